<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRename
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
        Me.components = New System.ComponentModel.Container()
        Me.Label_Title = New System.Windows.Forms.Label()
        Me.Txt_Input = New System.Windows.Forms.TextBox()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Cmd_OK = New System.Windows.Forms.Button()
        Me.Timer_CheckEmptyTxt = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label_Title
        '
        Me.Label_Title.AutoSize = True
        Me.Label_Title.Location = New System.Drawing.Point(12, 9)
        Me.Label_Title.Name = "Label_Title"
        Me.Label_Title.Size = New System.Drawing.Size(34, 13)
        Me.Label_Title.TabIndex = 0
        Me.Label_Title.Text = "Text:"
        '
        'Txt_Input
        '
        Me.Txt_Input.Location = New System.Drawing.Point(15, 27)
        Me.Txt_Input.Name = "Txt_Input"
        Me.Txt_Input.Size = New System.Drawing.Size(312, 20)
        Me.Txt_Input.TabIndex = 0
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.Location = New System.Drawing.Point(222, 66)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(105, 30)
        Me.Cmd_Cancel.TabIndex = 2
        Me.Cmd_Cancel.Text = "OK"
        Me.Cmd_Cancel.UseVisualStyleBackColor = True
        '
        'Cmd_OK
        '
        Me.Cmd_OK.Location = New System.Drawing.Point(111, 66)
        Me.Cmd_OK.Name = "Cmd_OK"
        Me.Cmd_OK.Size = New System.Drawing.Size(105, 30)
        Me.Cmd_OK.TabIndex = 1
        Me.Cmd_OK.Text = "Annuler"
        Me.Cmd_OK.UseVisualStyleBackColor = True
        '
        'Timer_CheckEmptyTxt
        '
        '
        'FrmRename
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(341, 110)
        Me.Controls.Add(Me.Cmd_OK)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Controls.Add(Me.Txt_Input)
        Me.Controls.Add(Me.Label_Title)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRename"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_Title As System.Windows.Forms.Label
    Friend WithEvents Txt_Input As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_OK As System.Windows.Forms.Button
    Friend WithEvents Timer_CheckEmptyTxt As System.Windows.Forms.Timer
End Class
