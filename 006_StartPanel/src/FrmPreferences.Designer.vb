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
        Me.Chk_CheckUpdates = New System.Windows.Forms.CheckBox()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Default = New System.Windows.Forms.Button()
        Me.Chk_SendReport = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_Languages = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Chk_SendReport)
        Me.GroupBox1.Controls.Add(Me.Chk_CheckUpdates)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(469, 94)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'Chk_CheckUpdates
        '
        Me.Chk_CheckUpdates.AutoSize = True
        Me.Chk_CheckUpdates.Location = New System.Drawing.Point(40, 32)
        Me.Chk_CheckUpdates.Name = "Chk_CheckUpdates"
        Me.Chk_CheckUpdates.Size = New System.Drawing.Size(197, 19)
        Me.Chk_CheckUpdates.TabIndex = 3
        Me.Chk_CheckUpdates.Text = "CheckBox1"
        Me.Chk_CheckUpdates.UseVisualStyleBackColor = True
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Cancel.Location = New System.Drawing.Point(377, 199)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(105, 29)
        Me.Button_Cancel.TabIndex = 1
        Me.Button_Cancel.Text = "Button2"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(266, 199)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(105, 29)
        Me.Button_OK.TabIndex = 0
        Me.Button_OK.Text = "Button1"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Default
        '
        Me.Button_Default.Location = New System.Drawing.Point(11, 199)
        Me.Button_Default.Name = "Button_Default"
        Me.Button_Default.Size = New System.Drawing.Size(105, 29)
        Me.Button_Default.TabIndex = 2
        Me.Button_Default.Text = "Button1"
        Me.Button_Default.UseVisualStyleBackColor = True
        '
        'Chk_SendReport
        '
        Me.Chk_SendReport.AutoSize = True
        Me.Chk_SendReport.Location = New System.Drawing.Point(40, 57)
        Me.Chk_SendReport.Name = "Chk_SendReport"
        Me.Chk_SendReport.Size = New System.Drawing.Size(262, 19)
        Me.Chk_SendReport.TabIndex = 4
        Me.Chk_SendReport.Text = "CheckBox1"
        Me.Chk_SendReport.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ComboBox_Languages)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(469, 83)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'ComboBox_Languages
        '
        Me.ComboBox_Languages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Languages.FormattingEnabled = True
        Me.ComboBox_Languages.Location = New System.Drawing.Point(40, 36)
        Me.ComboBox_Languages.Name = "ComboBox_Languages"
        Me.ComboBox_Languages.Size = New System.Drawing.Size(132, 23)
        Me.ComboBox_Languages.TabIndex = 0
        '
        'FrmPreferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(493, 240)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Default)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPreferences"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferences"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Chk_CheckUpdates As CheckBox
    Friend WithEvents Button_Cancel As Button
    Friend WithEvents Button_OK As Button
    Friend WithEvents Button_Default As Button
    Friend WithEvents Chk_SendReport As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents ComboBox_Languages As ComboBox
End Class
