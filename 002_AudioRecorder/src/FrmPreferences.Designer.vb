<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPreferences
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Default = New System.Windows.Forms.Button()
        Me.Label_Where = New System.Windows.Forms.Label()
        Me.ComboBox_Where = New System.Windows.Forms.ComboBox()
        Me.Label_FileRenaming = New System.Windows.Forms.Label()
        Me.ComboBox_FileRenaming = New System.Windows.Forms.ComboBox()
        Me.Label_FileName = New System.Windows.Forms.Label()
        Me.TextBox_FileName = New System.Windows.Forms.TextBox()
        Me.Label_Example = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TextBox_FileName)
        Me.GroupBox2.Controls.Add(Me.Label_FileName)
        Me.GroupBox2.Controls.Add(Me.ComboBox_FileRenaming)
        Me.GroupBox2.Controls.Add(Me.Label_FileRenaming)
        Me.GroupBox2.Controls.Add(Me.Label_Where)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Where)
        Me.GroupBox2.Controls.Add(Me.Label_Example)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(451, 207)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Output File Name"
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Cancel.Location = New System.Drawing.Point(359, 229)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(105, 29)
        Me.Button_Cancel.TabIndex = 1
        Me.Button_Cancel.Text = "&Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(248, 229)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(105, 29)
        Me.Button_OK.TabIndex = 0
        Me.Button_OK.Text = "&OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Default
        '
        Me.Button_Default.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Default.Location = New System.Drawing.Point(11, 229)
        Me.Button_Default.Name = "Button_Default"
        Me.Button_Default.Size = New System.Drawing.Size(105, 29)
        Me.Button_Default.TabIndex = 2
        Me.Button_Default.Text = "&Default"
        Me.Button_Default.UseVisualStyleBackColor = True
        '
        'Label_Where
        '
        Me.Label_Where.AutoSize = True
        Me.Label_Where.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Where.Location = New System.Drawing.Point(38, 72)
        Me.Label_Where.Name = "Label_Where"
        Me.Label_Where.Size = New System.Drawing.Size(39, 13)
        Me.Label_Where.TabIndex = 3
        Me.Label_Where.Text = "Where"
        '
        'ComboBox_Where
        '
        Me.ComboBox_Where.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_Where.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Where.FormattingEnabled = True
        Me.ComboBox_Where.Location = New System.Drawing.Point(41, 91)
        Me.ComboBox_Where.Name = "ComboBox_Where"
        Me.ComboBox_Where.Size = New System.Drawing.Size(372, 21)
        Me.ComboBox_Where.TabIndex = 2
        '
        'Label_FileRenaming
        '
        Me.Label_FileRenaming.AutoSize = True
        Me.Label_FileRenaming.Location = New System.Drawing.Point(37, 25)
        Me.Label_FileRenaming.Name = "Label_FileRenaming"
        Me.Label_FileRenaming.Size = New System.Drawing.Size(69, 13)
        Me.Label_FileRenaming.TabIndex = 1
        Me.Label_FileRenaming.Text = "File renaming"
        '
        'ComboBox_FileRenaming
        '
        Me.ComboBox_FileRenaming.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_FileRenaming.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_FileRenaming.FormattingEnabled = True
        Me.ComboBox_FileRenaming.Location = New System.Drawing.Point(40, 44)
        Me.ComboBox_FileRenaming.Name = "ComboBox_FileRenaming"
        Me.ComboBox_FileRenaming.Size = New System.Drawing.Size(373, 21)
        Me.ComboBox_FileRenaming.TabIndex = 0
        '
        'Label_FileName
        '
        Me.Label_FileName.AutoSize = True
        Me.Label_FileName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_FileName.Location = New System.Drawing.Point(38, 120)
        Me.Label_FileName.Name = "Label_FileName"
        Me.Label_FileName.Size = New System.Drawing.Size(52, 13)
        Me.Label_FileName.TabIndex = 5
        Me.Label_FileName.Text = "File Name"
        '
        'TextBox_FileName
        '
        Me.TextBox_FileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_FileName.Location = New System.Drawing.Point(41, 138)
        Me.TextBox_FileName.MaxLength = 100
        Me.TextBox_FileName.Name = "TextBox_FileName"
        Me.TextBox_FileName.Size = New System.Drawing.Size(372, 20)
        Me.TextBox_FileName.TabIndex = 4
        '
        'Label_Example
        '
        Me.Label_Example.AutoEllipsis = True
        Me.Label_Example.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label_Example.Location = New System.Drawing.Point(38, 177)
        Me.Label_Example.Name = "Label_Example"
        Me.Label_Example.Size = New System.Drawing.Size(358, 15)
        Me.Label_Example.TabIndex = 6
        Me.Label_Example.Text = "Example"
        '
        'FrmPreferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(475, 269)
        Me.Controls.Add(Me.Button_Default)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAudioRecorderPreferences"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferences"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Default As System.Windows.Forms.Button
    Friend WithEvents Label_Where As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Where As System.Windows.Forms.ComboBox
    Friend WithEvents Label_FileRenaming As System.Windows.Forms.Label
    Friend WithEvents ComboBox_FileRenaming As System.Windows.Forms.ComboBox
    Friend WithEvents Label_FileName As System.Windows.Forms.Label
    Friend WithEvents TextBox_FileName As System.Windows.Forms.TextBox
    Friend WithEvents Label_Example As System.Windows.Forms.Label
End Class
