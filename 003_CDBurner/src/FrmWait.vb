''' <summary>
''' Wait dialog whose Cancel button and Escape key both set the shared flag WaitForm_PushedCancel
''' and show a canceling message through WaitForm_Update, so code that reads that flag can stop its
''' work.
''' </summary>
Public Class FrmWait

    Private Sub Cmd_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Cancel.Click
        WaitForm_PushedCancel = True

        WaitForm_Update(My.Resources.GlobalString.FrmWait_Cmd_Cancel_Click_CancelingProcess, "", -1)
    End Sub

    Private Sub FrmWait_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape counts only while the Cancel button is enabled, so disabling the button also
        ' blocks cancelling from the keyboard.
        If e.KeyCode = Keys.Escape And Cmd_Cancel.Enabled = True Then
            WaitForm_PushedCancel = True

            WaitForm_Update(My.Resources.GlobalString.FrmWait_Cmd_Cancel_Click_CancelingProcess, "", -1)
        End If
    End Sub

    Private Sub FrmWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.GlobalString.FrmWait_FrmWait_Load_PleaseWait & "DV CDBurnerXP"
        Cmd_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
    End Sub

    Private Sub FrmWait_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The user cannot close the window from the title bar or with Alt+F4, so only program code
        ' can close it.
        If e.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then e.Cancel = True
    End Sub
End Class
