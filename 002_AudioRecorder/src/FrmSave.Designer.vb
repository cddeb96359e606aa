<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSave
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
        Me.Label_Location = New System.Windows.Forms.Label()
        Me.ComboBox_Location = New System.Windows.Forms.ComboBox()
        Me.Button_Browse = New System.Windows.Forms.Button()
        Me.Label_FileName = New System.Windows.Forms.Label()
        Me.TextBox_FileName = New System.Windows.Forms.TextBox()
        Me.Label_Format = New System.Windows.Forms.Label()
        Me.ComboBox_Format = New System.Windows.Forms.ComboBox()
        Me.Label_SampleRate = New System.Windows.Forms.Label()
        Me.ComboBox_SampleRate = New System.Windows.Forms.ComboBox()
        Me.Label_Channels = New System.Windows.Forms.Label()
        Me.ComboBox_Channels = New System.Windows.Forms.ComboBox()
        Me.Label_BitDepth = New System.Windows.Forms.Label()
        Me.ComboBox_BitDepth = New System.Windows.Forms.ComboBox()
        Me.GroupBox_MP3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_MP3_CBR = New System.Windows.Forms.RadioButton()
        Me.RadioButton_MP3_VBR = New System.Windows.Forms.RadioButton()
        Me.Label_MP3Quality = New System.Windows.Forms.Label()
        Me.ComboBox_MP3Quality = New System.Windows.Forms.ComboBox()
        Me.Button_Save = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.GroupBox_MP3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label_Location
        '
        Me.Label_Location.Location = New System.Drawing.Point(12, 15)
        Me.Label_Location.Name = "Label_Location"
        Me.Label_Location.Size = New System.Drawing.Size(90, 13)
        Me.Label_Location.TabIndex = 0
        Me.Label_Location.AutoSize = True
        Me.Label_Location.Text = "Location"
        '
        'ComboBox_Location
        '
        Me.ComboBox_Location.Location = New System.Drawing.Point(110, 12)
        Me.ComboBox_Location.Name = "ComboBox_Location"
        Me.ComboBox_Location.Size = New System.Drawing.Size(260, 21)
        Me.ComboBox_Location.TabIndex = 1
        '
        'Button_Browse
        '
        Me.Button_Browse.Location = New System.Drawing.Point(376, 10)
        Me.Button_Browse.Name = "Button_Browse"
        Me.Button_Browse.Size = New System.Drawing.Size(80, 25)
        Me.Button_Browse.TabIndex = 2
        Me.Button_Browse.Text = "Browse"
        Me.Button_Browse.UseVisualStyleBackColor = True
        '
        'Label_FileName
        '
        Me.Label_FileName.Location = New System.Drawing.Point(12, 46)
        Me.Label_FileName.Name = "Label_FileName"
        Me.Label_FileName.Size = New System.Drawing.Size(90, 13)
        Me.Label_FileName.TabIndex = 3
        Me.Label_FileName.AutoSize = True
        Me.Label_FileName.Text = "File name"
        '
        'TextBox_FileName
        '
        Me.TextBox_FileName.Location = New System.Drawing.Point(110, 43)
        Me.TextBox_FileName.Name = "TextBox_FileName"
        Me.TextBox_FileName.Size = New System.Drawing.Size(346, 20)
        Me.TextBox_FileName.TabIndex = 4
        '
        'Label_Format
        '
        Me.Label_Format.Location = New System.Drawing.Point(12, 77)
        Me.Label_Format.Name = "Label_Format"
        Me.Label_Format.Size = New System.Drawing.Size(90, 13)
        Me.Label_Format.TabIndex = 5
        Me.Label_Format.AutoSize = True
        Me.Label_Format.Text = "Format"
        '
        'ComboBox_Format
        '
        Me.ComboBox_Format.Location = New System.Drawing.Point(110, 74)
        Me.ComboBox_Format.Name = "ComboBox_Format"
        Me.ComboBox_Format.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_Format.TabIndex = 6
        Me.ComboBox_Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label_SampleRate
        '
        Me.Label_SampleRate.Location = New System.Drawing.Point(12, 108)
        Me.Label_SampleRate.Name = "Label_SampleRate"
        Me.Label_SampleRate.Size = New System.Drawing.Size(90, 13)
        Me.Label_SampleRate.TabIndex = 7
        Me.Label_SampleRate.AutoSize = True
        Me.Label_SampleRate.Text = "Sample rate"
        '
        'ComboBox_SampleRate
        '
        Me.ComboBox_SampleRate.Location = New System.Drawing.Point(110, 105)
        Me.ComboBox_SampleRate.Name = "ComboBox_SampleRate"
        Me.ComboBox_SampleRate.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_SampleRate.TabIndex = 8
        Me.ComboBox_SampleRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label_Channels
        '
        Me.Label_Channels.Location = New System.Drawing.Point(12, 139)
        Me.Label_Channels.Name = "Label_Channels"
        Me.Label_Channels.Size = New System.Drawing.Size(90, 13)
        Me.Label_Channels.TabIndex = 9
        Me.Label_Channels.AutoSize = True
        Me.Label_Channels.Text = "Channels"
        '
        'ComboBox_Channels
        '
        Me.ComboBox_Channels.Location = New System.Drawing.Point(110, 136)
        Me.ComboBox_Channels.Name = "ComboBox_Channels"
        Me.ComboBox_Channels.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_Channels.TabIndex = 10
        Me.ComboBox_Channels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label_BitDepth
        '
        Me.Label_BitDepth.Location = New System.Drawing.Point(12, 170)
        Me.Label_BitDepth.Name = "Label_BitDepth"
        Me.Label_BitDepth.Size = New System.Drawing.Size(90, 13)
        Me.Label_BitDepth.TabIndex = 11
        Me.Label_BitDepth.AutoSize = True
        Me.Label_BitDepth.Text = "Bit depth"
        '
        'ComboBox_BitDepth
        '
        Me.ComboBox_BitDepth.Location = New System.Drawing.Point(110, 167)
        Me.ComboBox_BitDepth.Name = "ComboBox_BitDepth"
        Me.ComboBox_BitDepth.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_BitDepth.TabIndex = 12
        Me.ComboBox_BitDepth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'GroupBox_MP3
        '
        Me.GroupBox_MP3.Controls.Add(Me.RadioButton_MP3_CBR)
        Me.GroupBox_MP3.Controls.Add(Me.RadioButton_MP3_VBR)
        Me.GroupBox_MP3.Controls.Add(Me.Label_MP3Quality)
        Me.GroupBox_MP3.Controls.Add(Me.ComboBox_MP3Quality)
        Me.GroupBox_MP3.Location = New System.Drawing.Point(246, 74)
        Me.GroupBox_MP3.Name = "GroupBox_MP3"
        Me.GroupBox_MP3.Size = New System.Drawing.Size(210, 114)
        Me.GroupBox_MP3.TabIndex = 13
        Me.GroupBox_MP3.Text = "MP3"
        '
        'RadioButton_MP3_CBR
        '
        Me.RadioButton_MP3_CBR.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton_MP3_CBR.Name = "RadioButton_MP3_CBR"
        Me.RadioButton_MP3_CBR.Size = New System.Drawing.Size(190, 17)
        Me.RadioButton_MP3_CBR.TabIndex = 14
        Me.RadioButton_MP3_CBR.Checked = True
        Me.RadioButton_MP3_CBR.Text = "Constant (CBR)"
        '
        'RadioButton_MP3_VBR
        '
        Me.RadioButton_MP3_VBR.Location = New System.Drawing.Point(10, 40)
        Me.RadioButton_MP3_VBR.Name = "RadioButton_MP3_VBR"
        Me.RadioButton_MP3_VBR.Size = New System.Drawing.Size(190, 17)
        Me.RadioButton_MP3_VBR.TabIndex = 15
        Me.RadioButton_MP3_VBR.Text = "Variable (VBR)"
        '
        'Label_MP3Quality
        '
        Me.Label_MP3Quality.Location = New System.Drawing.Point(10, 66)
        Me.Label_MP3Quality.Name = "Label_MP3Quality"
        Me.Label_MP3Quality.Size = New System.Drawing.Size(190, 13)
        Me.Label_MP3Quality.TabIndex = 16
        Me.Label_MP3Quality.Text = "Bitrate"
        '
        'ComboBox_MP3Quality
        '
        Me.ComboBox_MP3Quality.Location = New System.Drawing.Point(10, 83)
        Me.ComboBox_MP3Quality.Name = "ComboBox_MP3Quality"
        Me.ComboBox_MP3Quality.Size = New System.Drawing.Size(190, 21)
        Me.ComboBox_MP3Quality.TabIndex = 17
        Me.ComboBox_MP3Quality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Button_Save
        '
        Me.Button_Save.Location = New System.Drawing.Point(290, 206)
        Me.Button_Save.Name = "Button_Save"
        Me.Button_Save.Size = New System.Drawing.Size(80, 28)
        Me.Button_Save.TabIndex = 18
        Me.Button_Save.Text = "Save"
        Me.Button_Save.UseVisualStyleBackColor = True
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Location = New System.Drawing.Point(376, 206)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(80, 28)
        Me.Button_Cancel.TabIndex = 19
        Me.Button_Cancel.Text = "Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'FrmSave
        '
        Me.AcceptButton = Me.Button_Save
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.Button_Cancel
        Me.ClientSize = New System.Drawing.Size(470, 246)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Button_Save)
        Me.Controls.Add(Me.GroupBox_MP3)
        Me.Controls.Add(Me.ComboBox_BitDepth)
        Me.Controls.Add(Me.Label_BitDepth)
        Me.Controls.Add(Me.ComboBox_Channels)
        Me.Controls.Add(Me.Label_Channels)
        Me.Controls.Add(Me.ComboBox_SampleRate)
        Me.Controls.Add(Me.Label_SampleRate)
        Me.Controls.Add(Me.ComboBox_Format)
        Me.Controls.Add(Me.Label_Format)
        Me.Controls.Add(Me.TextBox_FileName)
        Me.Controls.Add(Me.Label_FileName)
        Me.Controls.Add(Me.Button_Browse)
        Me.Controls.Add(Me.ComboBox_Location)
        Me.Controls.Add(Me.Label_Location)
        Me.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save"
        Me.GroupBox_MP3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_Location As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Location As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Browse As System.Windows.Forms.Button
    Friend WithEvents Label_FileName As System.Windows.Forms.Label
    Friend WithEvents TextBox_FileName As System.Windows.Forms.TextBox
    Friend WithEvents Label_Format As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Format As System.Windows.Forms.ComboBox
    Friend WithEvents Label_SampleRate As System.Windows.Forms.Label
    Friend WithEvents ComboBox_SampleRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Channels As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Channels As System.Windows.Forms.ComboBox
    Friend WithEvents Label_BitDepth As System.Windows.Forms.Label
    Friend WithEvents ComboBox_BitDepth As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_MP3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_MP3_CBR As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_MP3_VBR As System.Windows.Forms.RadioButton
    Friend WithEvents Label_MP3Quality As System.Windows.Forms.Label
    Friend WithEvents ComboBox_MP3Quality As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Save As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
End Class
