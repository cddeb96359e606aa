''' <summary>
''' A wait dialog whose Cancel button or Escape key sets MediaTools.WaitForm_PushedCancel and shows
''' a canceling message via MediaTools.WaitForm_Update, while user attempts to close it are refused.
''' </summary>
Public Class FrmWait
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        MediaTools.WaitForm_PushedCancel = True : MediaTools.WaitForm_Update(My.Resources.GlobalString.FrmWait_Cmd_Cancel_Click_CancelingProcess, "", -1L)
    End Sub

    Private Sub FrmWait_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape counts only while Cmd_Cancel is enabled, so it cannot cancel once the button is
        ' disabled.
        If e.KeyCode = Keys.Escape And Cmd_Cancel.Enabled = True Then MediaTools.WaitForm_PushedCancel = True : MediaTools.WaitForm_Update(My.Resources.GlobalString.FrmWait_Cmd_Cancel_Click_CancelingProcess, "", -1L)
    End Sub

    Private Sub FrmWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.GlobalString.FrmWait_FrmWait_Load_PleaseWait & " "
        Me.Cmd_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
    End Sub

    Private Sub FrmWait_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes such as the title-bar button or Alt+F4 are blocked; closes
        ' from code still proceed.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
End Class
