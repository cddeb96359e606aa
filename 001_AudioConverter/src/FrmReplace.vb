Imports System.Text.RegularExpressions

Public Class FrmReplace
    ''' <summary>
    ''' Form Closed
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmRename_Replace_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Only a UserClosing close disposes the form here; a close for any other reason leaves
        ' disposal to other code.
        If e.CloseReason = CloseReason.UserClosing Then
            MyBase.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Cerrar los formularios si presionan la tecla ESC
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmRename_Replace_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so Escape reaches this handler even while a text box has focus.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
	''' <summary>
	''' Al cargar el Form
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks></remarks>
    Private Sub FrmRename_Replace_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    
        'Traducción
        Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ReplaceMenu
        Cmd_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
        Cmd_Replace.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ReplaceMenu
        Label_Replace.Text = My.Resources.GlobalString.FrmReplace_FrmRename_Replace_Load_ReplaceWith & " &"
        Label_Find.Text = My.Resources.GlobalString.FrmReplace_FrmRename_Replace_Load_FindWhat & ""

        'Tick
        Timer_CheckEmptyTxt.Enabled = True
        
       
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Txt_Find_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Find.KeyPress
        ' A character that a file name can't hold is stripped by CleanInput and swallowed.
        If CleanInput(e.KeyChar) = "" Then
            e.Handled = True
        End If
    End Sub

    Private Sub Txt_Replace_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Replace.KeyPress
        ' Same filter as the Find box.
        If CleanInput(e.KeyChar) = "" Then
            e.Handled = True
        End If
    End Sub

    Private Sub Cmd_Replace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Replace.Click
        ' Setting DialogResult closes the form when it was shown with ShowDialog.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub Timer_CheckEmptyTxt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_CheckEmptyTxt.Tick
        ' Trim removes only spaces, so a field holding just spaces counts as empty and keeps
        ' Replace disabled.
        If Trim(Txt_Find.Text) <> "" And Trim(Txt_Replace.Text) <> "" Then
            Cmd_Replace.Enabled = True
        Else
            Cmd_Replace.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Strips the characters a file name can't hold; "a/b" becomes "ab" and "?" becomes "".
    ''' </summary>
    Private Function CleanInput(ByVal StrIn As String) As String
        Return Regex.Replace(StrIn, "[\/:\\\*\?\<\>]{1,}", "")
    End Function
End Class
