<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFeedback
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox_Feedback = New System.Windows.Forms.TextBox()
        Me.Button_Send = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBox_Feedback
        '
        Me.TextBox_Feedback.Location = New System.Drawing.Point(12, 12)
        Me.TextBox_Feedback.Multiline = True
        Me.TextBox_Feedback.Name = "TextBox_Feedback"
        Me.TextBox_Feedback.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_Feedback.Size = New System.Drawing.Size(469, 176)
        Me.TextBox_Feedback.TabIndex = 0
        '
        'Button_Send
        '
        Me.Button_Send.Location = New System.Drawing.Point(266, 199)
        Me.Button_Send.Name = "Button_Send"
        Me.Button_Send.Size = New System.Drawing.Size(105, 29)
        Me.Button_Send.TabIndex = 1
        Me.Button_Send.Text = "Send"
        Me.Button_Send.UseVisualStyleBackColor = True
        '
        'Button_Cancel
        '
        Me.Button_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Cancel.Location = New System.Drawing.Point(376, 199)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(105, 29)
        Me.Button_Cancel.TabIndex = 2
        Me.Button_Cancel.Text = "Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'FrmFeedback
        '
        Me.CancelButton = Me.Button_Cancel
        Me.ClientSize = New System.Drawing.Size(493, 240)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Button_Send)
        Me.Controls.Add(Me.TextBox_Feedback)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFeedback"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Feedback"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox_Feedback As TextBox
    Friend WithEvents Button_Send As Button
    Friend WithEvents Button_Cancel As Button
End Class
