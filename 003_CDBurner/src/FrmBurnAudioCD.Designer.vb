<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBurnAudioCD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel_Tracks = New System.Windows.Forms.Panel()
        Me.PictureBox_Training = New System.Windows.Forms.PictureBox()
        Me.ListView_Tracks = New System.Windows.Forms.ListView()
        Me.ColumnHeader_Name = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader_Length = New System.Windows.Forms.ColumnHeader()
        Me.FlowLayoutPanel_Buttons = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button_AddAudio = New System.Windows.Forms.Button()
        Me.Button_Remove = New System.Windows.Forms.Button()
        Me.Button_RemoveAll = New System.Windows.Forms.Button()
        Me.Button_MoveUp = New System.Windows.Forms.Button()
        Me.Button_MoveDown = New System.Windows.Forms.Button()
        Me.Panel_Recorder = New System.Windows.Forms.Panel()
        Me.Label_Media = New System.Windows.Forms.Label()
        Me.devicesComboBox = New System.Windows.Forms.ComboBox()
        Me.Label_DiscRecorder = New System.Windows.Forms.Label()
        Me.Panel_Bottom = New System.Windows.Forms.Panel()
        Me.Label_Capacity = New System.Windows.Forms.Label()
        Me.Button_Burn = New System.Windows.Forms.Button()
        Me.Panel_Burn = New System.Windows.Forms.Panel()
        Me.Button_Finish = New System.Windows.Forms.Button()
        Me.Button_Back = New System.Windows.Forms.Button()
        Me.ProgressBar_Burn = New System.Windows.Forms.ProgressBar()
        Me.Label_BurnStatus = New System.Windows.Forms.Label()
        Me.PictureBox_Disc = New System.Windows.Forms.PictureBox()
        Me.backgroundBurnWorker = New System.ComponentModel.BackgroundWorker()
        Me.OpenFileDialog_Audio = New System.Windows.Forms.OpenFileDialog()
        Me.Panel_Tracks.SuspendLayout()
        CType(Me.PictureBox_Training, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel_Buttons.SuspendLayout()
        Me.Panel_Recorder.SuspendLayout()
        Me.Panel_Bottom.SuspendLayout()
        Me.Panel_Burn.SuspendLayout()
        CType(Me.PictureBox_Disc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_Tracks
        '
        Me.Panel_Tracks.Controls.Add(Me.PictureBox_Training)
        Me.Panel_Tracks.Controls.Add(Me.ListView_Tracks)
        Me.Panel_Tracks.Controls.Add(Me.FlowLayoutPanel_Buttons)
        Me.Panel_Tracks.Controls.Add(Me.Panel_Recorder)
        Me.Panel_Tracks.Controls.Add(Me.Panel_Bottom)
        Me.Panel_Tracks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Tracks.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Tracks.Name = "Panel_Tracks"
        Me.Panel_Tracks.Size = New System.Drawing.Size(624, 441)
        Me.Panel_Tracks.TabIndex = 0
        '
        'PictureBox_Training
        '
        Me.PictureBox_Training.Location = New System.Drawing.Point(40, 100)
        Me.PictureBox_Training.Name = "PictureBox_Training"
        Me.PictureBox_Training.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox_Training.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Training.TabIndex = 4
        Me.PictureBox_Training.TabStop = False
        Me.PictureBox_Training.Visible = False
        '
        'ListView_Tracks
        '
        Me.ListView_Tracks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader_Name, Me.ColumnHeader_Length})
        Me.ListView_Tracks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Tracks.FullRowSelect = True
        Me.ListView_Tracks.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView_Tracks.HideSelection = False
        Me.ListView_Tracks.Location = New System.Drawing.Point(0, 84)
        Me.ListView_Tracks.MultiSelect = False
        Me.ListView_Tracks.Name = "ListView_Tracks"
        Me.ListView_Tracks.Size = New System.Drawing.Size(624, 307)
        Me.ListView_Tracks.TabIndex = 2
        Me.ListView_Tracks.UseCompatibleStateImageBehavior = False
        Me.ListView_Tracks.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader_Name
        '
        Me.ColumnHeader_Name.Width = 500
        '
        'ColumnHeader_Length
        '
        Me.ColumnHeader_Length.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader_Length.Width = 100
        '
        'FlowLayoutPanel_Buttons
        '
        Me.FlowLayoutPanel_Buttons.Controls.Add(Me.Button_AddAudio)
        Me.FlowLayoutPanel_Buttons.Controls.Add(Me.Button_Remove)
        Me.FlowLayoutPanel_Buttons.Controls.Add(Me.Button_RemoveAll)
        Me.FlowLayoutPanel_Buttons.Controls.Add(Me.Button_MoveUp)
        Me.FlowLayoutPanel_Buttons.Controls.Add(Me.Button_MoveDown)
        Me.FlowLayoutPanel_Buttons.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel_Buttons.Location = New System.Drawing.Point(0, 40)
        Me.FlowLayoutPanel_Buttons.Name = "FlowLayoutPanel_Buttons"
        Me.FlowLayoutPanel_Buttons.Padding = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel_Buttons.Size = New System.Drawing.Size(624, 44)
        Me.FlowLayoutPanel_Buttons.TabIndex = 1
        '
        'Button_AddAudio
        '
        Me.Button_AddAudio.Name = "Button_AddAudio"
        Me.Button_AddAudio.Size = New System.Drawing.Size(112, 32)
        Me.Button_AddAudio.TabIndex = 0
        Me.Button_AddAudio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'Button_Remove
        '
        Me.Button_Remove.Name = "Button_Remove"
        Me.Button_Remove.Size = New System.Drawing.Size(112, 32)
        Me.Button_Remove.TabIndex = 1
        Me.Button_Remove.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'Button_RemoveAll
        '
        Me.Button_RemoveAll.Name = "Button_RemoveAll"
        Me.Button_RemoveAll.Size = New System.Drawing.Size(112, 32)
        Me.Button_RemoveAll.TabIndex = 2
        Me.Button_RemoveAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'Button_MoveUp
        '
        Me.Button_MoveUp.Name = "Button_MoveUp"
        Me.Button_MoveUp.Size = New System.Drawing.Size(112, 32)
        Me.Button_MoveUp.TabIndex = 3
        Me.Button_MoveUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'Button_MoveDown
        '
        Me.Button_MoveDown.Name = "Button_MoveDown"
        Me.Button_MoveDown.Size = New System.Drawing.Size(112, 32)
        Me.Button_MoveDown.TabIndex = 4
        Me.Button_MoveDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'Panel_Recorder
        '
        Me.Panel_Recorder.Controls.Add(Me.Label_Media)
        Me.Panel_Recorder.Controls.Add(Me.devicesComboBox)
        Me.Panel_Recorder.Controls.Add(Me.Label_DiscRecorder)
        Me.Panel_Recorder.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Recorder.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Recorder.Name = "Panel_Recorder"
        Me.Panel_Recorder.Size = New System.Drawing.Size(624, 40)
        Me.Panel_Recorder.TabIndex = 0
        '
        'Label_Media
        '
        Me.Label_Media.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Media.Location = New System.Drawing.Point(416, 12)
        Me.Label_Media.Name = "Label_Media"
        Me.Label_Media.Size = New System.Drawing.Size(200, 20)
        Me.Label_Media.TabIndex = 2
        '
        'devicesComboBox
        '
        Me.devicesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.devicesComboBox.FormattingEnabled = True
        Me.devicesComboBox.Location = New System.Drawing.Point(120, 9)
        Me.devicesComboBox.Name = "devicesComboBox"
        Me.devicesComboBox.Size = New System.Drawing.Size(290, 23)
        Me.devicesComboBox.TabIndex = 1
        '
        'Label_DiscRecorder
        '
        Me.Label_DiscRecorder.Location = New System.Drawing.Point(8, 12)
        Me.Label_DiscRecorder.Name = "Label_DiscRecorder"
        Me.Label_DiscRecorder.Size = New System.Drawing.Size(110, 20)
        Me.Label_DiscRecorder.TabIndex = 0
        '
        'Panel_Bottom
        '
        Me.Panel_Bottom.Controls.Add(Me.Label_Capacity)
        Me.Panel_Bottom.Controls.Add(Me.Button_Burn)
        Me.Panel_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Bottom.Location = New System.Drawing.Point(0, 391)
        Me.Panel_Bottom.Name = "Panel_Bottom"
        Me.Panel_Bottom.Size = New System.Drawing.Size(624, 50)
        Me.Panel_Bottom.TabIndex = 3
        '
        'Label_Capacity
        '
        Me.Label_Capacity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Capacity.Location = New System.Drawing.Point(8, 16)
        Me.Label_Capacity.Name = "Label_Capacity"
        Me.Label_Capacity.Size = New System.Drawing.Size(480, 20)
        Me.Label_Capacity.TabIndex = 0
        '
        'Button_Burn
        '
        Me.Button_Burn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Burn.Location = New System.Drawing.Point(496, 8)
        Me.Button_Burn.Name = "Button_Burn"
        Me.Button_Burn.Size = New System.Drawing.Size(120, 36)
        Me.Button_Burn.TabIndex = 1
        Me.Button_Burn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'Panel_Burn
        '
        Me.Panel_Burn.Controls.Add(Me.Button_Finish)
        Me.Panel_Burn.Controls.Add(Me.Button_Back)
        Me.Panel_Burn.Controls.Add(Me.ProgressBar_Burn)
        Me.Panel_Burn.Controls.Add(Me.Label_BurnStatus)
        Me.Panel_Burn.Controls.Add(Me.PictureBox_Disc)
        Me.Panel_Burn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Burn.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Burn.Name = "Panel_Burn"
        Me.Panel_Burn.Size = New System.Drawing.Size(624, 441)
        Me.Panel_Burn.TabIndex = 1
        Me.Panel_Burn.Visible = False
        '
        'Button_Finish
        '
        Me.Button_Finish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Finish.Location = New System.Drawing.Point(496, 397)
        Me.Button_Finish.Name = "Button_Finish"
        Me.Button_Finish.Size = New System.Drawing.Size(120, 36)
        Me.Button_Finish.TabIndex = 4
        Me.Button_Finish.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'Button_Back
        '
        Me.Button_Back.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Back.Location = New System.Drawing.Point(368, 397)
        Me.Button_Back.Name = "Button_Back"
        Me.Button_Back.Size = New System.Drawing.Size(120, 36)
        Me.Button_Back.TabIndex = 3
        Me.Button_Back.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ProgressBar_Burn
        '
        Me.ProgressBar_Burn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar_Burn.Location = New System.Drawing.Point(40, 300)
        Me.ProgressBar_Burn.Name = "ProgressBar_Burn"
        Me.ProgressBar_Burn.Size = New System.Drawing.Size(544, 23)
        Me.ProgressBar_Burn.TabIndex = 2
        '
        'Label_BurnStatus
        '
        Me.Label_BurnStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_BurnStatus.Location = New System.Drawing.Point(40, 240)
        Me.Label_BurnStatus.Name = "Label_BurnStatus"
        Me.Label_BurnStatus.Size = New System.Drawing.Size(544, 50)
        Me.Label_BurnStatus.TabIndex = 1
        Me.Label_BurnStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox_Disc
        '
        Me.PictureBox_Disc.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox_Disc.Location = New System.Drawing.Point(232, 40)
        Me.PictureBox_Disc.Name = "PictureBox_Disc"
        Me.PictureBox_Disc.Size = New System.Drawing.Size(160, 160)
        Me.PictureBox_Disc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Disc.TabIndex = 0
        Me.PictureBox_Disc.TabStop = False
        '
        'backgroundBurnWorker
        '
        Me.backgroundBurnWorker.WorkerReportsProgress = True
        Me.backgroundBurnWorker.WorkerSupportsCancellation = True
        '
        'OpenFileDialog_Audio
        '
        Me.OpenFileDialog_Audio.Multiselect = True
        '
        'FrmBurnAudioCD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(624, 441)
        Me.Controls.Add(Me.Panel_Tracks)
        Me.Controls.Add(Me.Panel_Burn)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.MinimumSize = New System.Drawing.Size(640, 480)
        Me.Name = "FrmBurnAudioCD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Burn Audio CD"
        Me.Panel_Tracks.ResumeLayout(False)
        CType(Me.PictureBox_Training, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel_Buttons.ResumeLayout(False)
        Me.Panel_Recorder.ResumeLayout(False)
        Me.Panel_Bottom.ResumeLayout(False)
        Me.Panel_Burn.ResumeLayout(False)
        CType(Me.PictureBox_Disc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_Tracks As System.Windows.Forms.Panel
    Friend WithEvents PictureBox_Training As System.Windows.Forms.PictureBox
    Friend WithEvents ListView_Tracks As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader_Name As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader_Length As System.Windows.Forms.ColumnHeader
    Friend WithEvents FlowLayoutPanel_Buttons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button_AddAudio As System.Windows.Forms.Button
    Friend WithEvents Button_Remove As System.Windows.Forms.Button
    Friend WithEvents Button_RemoveAll As System.Windows.Forms.Button
    Friend WithEvents Button_MoveUp As System.Windows.Forms.Button
    Friend WithEvents Button_MoveDown As System.Windows.Forms.Button
    Friend WithEvents Panel_Recorder As System.Windows.Forms.Panel
    Friend WithEvents Label_Media As System.Windows.Forms.Label
    Friend WithEvents devicesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label_DiscRecorder As System.Windows.Forms.Label
    Friend WithEvents Panel_Bottom As System.Windows.Forms.Panel
    Friend WithEvents Label_Capacity As System.Windows.Forms.Label
    Friend WithEvents Button_Burn As System.Windows.Forms.Button
    Friend WithEvents Panel_Burn As System.Windows.Forms.Panel
    Friend WithEvents Button_Finish As System.Windows.Forms.Button
    Friend WithEvents Button_Back As System.Windows.Forms.Button
    Friend WithEvents ProgressBar_Burn As System.Windows.Forms.ProgressBar
    Friend WithEvents Label_BurnStatus As System.Windows.Forms.Label
    Friend WithEvents PictureBox_Disc As System.Windows.Forms.PictureBox
    Friend WithEvents backgroundBurnWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents OpenFileDialog_Audio As System.Windows.Forms.OpenFileDialog
End Class
