<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPreferences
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Default = New System.Windows.Forms.Button()
        Me.RadioButton_Overwrite = New System.Windows.Forms.RadioButton()
        Me.RadioButton_AutoRename = New System.Windows.Forms.RadioButton()
        Me.Chk_SendReport = New System.Windows.Forms.CheckBox()
        Me.Chk_CheckUpdates = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Chk_SendReport)
        Me.GroupBox1.Controls.Add(Me.Chk_CheckUpdates)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 113)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(471, 94)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.RadioButton_AutoRename)
        Me.GroupBox2.Controls.Add(Me.RadioButton_Overwrite)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(471, 97)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox1"
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Cancel.Location = New System.Drawing.Point(379, 219)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(105, 29)
        Me.Button_Cancel.TabIndex = 1
        Me.Button_Cancel.Text = "Button2"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(268, 219)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(105, 29)
        Me.Button_OK.TabIndex = 0
        Me.Button_OK.Text = "Button1"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Default
        '
        Me.Button_Default.Location = New System.Drawing.Point(11, 219)
        Me.Button_Default.Name = "Button_Default"
        Me.Button_Default.Size = New System.Drawing.Size(105, 29)
        Me.Button_Default.TabIndex = 2
        Me.Button_Default.Text = "Default"
        Me.Button_Default.UseVisualStyleBackColor = True
        '
        'RadioButton_Overwrite
        '
        Me.RadioButton_Overwrite.AutoSize = True
        Me.RadioButton_Overwrite.Location = New System.Drawing.Point(40, 34)
        Me.RadioButton_Overwrite.Name = "RadioButton_Overwrite"
        Me.RadioButton_Overwrite.Size = New System.Drawing.Size(124, 17)
        Me.RadioButton_Overwrite.TabIndex = 7
        Me.RadioButton_Overwrite.Text = "RadioButton_Overwrite"
        Me.RadioButton_Overwrite.UseVisualStyleBackColor = True
        '
        'RadioButton_AutoRename
        '
        Me.RadioButton_AutoRename.AutoSize = True
        Me.RadioButton_AutoRename.Location = New System.Drawing.Point(40, 59)
        Me.RadioButton_AutoRename.Name = "RadioButton_AutoRename"
        Me.RadioButton_AutoRename.Size = New System.Drawing.Size(146, 17)
        Me.RadioButton_AutoRename.TabIndex = 8
        Me.RadioButton_AutoRename.Text = "RadioButton_AutoRename"
        Me.RadioButton_AutoRename.UseVisualStyleBackColor = True
        '
        'Chk_SendReport
        '
        Me.Chk_SendReport.AutoSize = True
        Me.Chk_SendReport.Location = New System.Drawing.Point(40, 57)
        Me.Chk_SendReport.Name = "Chk_SendReport"
        Me.Chk_SendReport.Size = New System.Drawing.Size(231, 17)
        Me.Chk_SendReport.TabIndex = 4
        Me.Chk_SendReport.Text = "Check_SendReport"
        Me.Chk_SendReport.UseVisualStyleBackColor = True
        '
        'Chk_CheckUpdates
        '
        Me.Chk_CheckUpdates.AutoSize = True
        Me.Chk_CheckUpdates.Location = New System.Drawing.Point(40, 32)
        Me.Chk_CheckUpdates.Name = "Chk_CheckUpdates"
        Me.Chk_CheckUpdates.Size = New System.Drawing.Size(177, 17)
        Me.Chk_CheckUpdates.TabIndex = 3
        Me.Chk_CheckUpdates.Text = "Check_AutomaticallyCheckUpdate"
        Me.Chk_CheckUpdates.UseVisualStyleBackColor = True
        '
        'FrmPreferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(495, 260)
        Me.Controls.Add(Me.Button_Default)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPreferences"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FrmPreferences"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_CheckUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_AutoRename As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Overwrite As System.Windows.Forms.RadioButton
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Default As System.Windows.Forms.Button
    Friend WithEvents Chk_SendReport As System.Windows.Forms.CheckBox
End Class
