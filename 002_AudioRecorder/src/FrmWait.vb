' A wait dialog where the Cancel button or Escape sets the shared WaitForm_PushedCancel flag and
' shows a canceling message through WaitForm_Update. Closes the form reports as user-initiated are
' refused.
Imports System.ComponentModel, System.Windows.Forms
Public Class FrmWait
    Private Sub Cmd_Cancel_Click(sender As Object, e As EventArgs) Handles Cmd_Cancel.Click
        WaitForm_PushedCancel = True : WaitForm_Update(My.Resources.GlobalString.FrmWait_Cmd_Cancel_Click_CancelingProcess, "", -1L)
    End Sub

    Private Sub FrmWait_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape only cancels while Cmd_Cancel is enabled, so disabling the button also blocks
        ' keyboard cancel.
        If e.KeyCode = Keys.Escape And Cmd_Cancel.Enabled Then WaitForm_PushedCancel = True : WaitForm_Update(My.Resources.GlobalString.FrmWait_Cmd_Cancel_Click_CancelingProcess, "", -1L)
    End Sub
    Private Sub FrmWait_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.Text = My.Resources.GlobalString.FrmWait_FrmWait_Load_PleaseWait & Module1.bh(Of String)(776524805UI)
        Cmd_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
    End Sub

    Private Sub FrmWait_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only UserClosing is cancelled, so the X button and Alt+F4 are refused.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub
End Class
