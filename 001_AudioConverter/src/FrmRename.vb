' Dialog that asks the user for a name fragment or a starting number, depending on
' Rename_FormInputStyle, which Load and KeyPress both read. Load sets the captions for that mode
' and starts a timer that keeps OK disabled while the input is blank. KeyPress filters what can be
' typed. OK, Enter in number mode, and Cancel each set DialogResult, which closes the form when it
' is shown with ShowDialog.
Imports System.Text.RegularExpressions

Public Class FrmRename

    Enum RenameFormInputStyle
        AddAfterName = 0
        AddBeforeName = 1
        RenameToNumber = 2
    End Enum
    ''' <summary>
    ''' Must be set before the form loads. Left unset, it defaults to AddAfterName because that
    ''' member is 0.
    ''' </summary>
    Public Rename_FormInputStyle As RenameFormInputStyle


    Private Sub FrmRename_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes only when the close reason is UserClosing; any other reason leaves disposal to
        ' the code that owns the form.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If
    End Sub

    Private Sub FrmRename_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmRename_Load(sender As Object, e As EventArgs) Handles Me.Load
        Select Case Rename_FormInputStyle
            Case RenameFormInputStyle.AddBeforeName
                Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AddBeforeNameMenu
                Cmd_OK.Text = My.Resources.GlobalString.FrmEditSlideShow_FrmEditSlideShow_Load_Add
                Label_Title.Text = My.Resources.GlobalString.FrmRename_FrmRename_Load_Text + Module1.bf(Of String)(370027948UI)
            Case RenameFormInputStyle.AddAfterName
                Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AddAfterNameMenu
                Cmd_OK.Text = My.Resources.GlobalString.FrmEditSlideShow_FrmEditSlideShow_Load_Add
                Label_Title.Text = My.Resources.GlobalString.FrmRename_FrmRename_Load_Text + Module1.bj(Of String)(3898790742UI)
            Case RenameFormInputStyle.RenameToNumber
                Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Numbers123Menu
                Cmd_OK.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_RenameMenu
                Label_Title.Text = My.Resources.GlobalString.FrmRename_FrmRename_Load_StartAt + Module1.bh(Of String)(936210902UI)
        End Select
        Cmd_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
        ' Blank input is handled by polling rather than by a text-change handler, so OK is
        ' re-evaluated on every tick.
        Timer_CheckEmptyTxt.Enabled = True
    End Sub

    Private Sub Txt_Input_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_Input.KeyPress
        Try
            Select Case Rename_FormInputStyle
                Case RenameFormInputStyle.RenameToNumber
                    ' Control characters such as Backspace and Enter still pass, so the user can
                    ' edit and submit. Anything else that is not a digit is swallowed.
                    If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
                        e.Handled = True
                    End If
                    ' Enter confirms only when the text is non-blank, which matches the timer's
                    ' rule for enabling OK.
                    If e.KeyChar = ControlChars.Cr AndAlso Trim(Txt_Input.Text) <> "" Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End If
                Case Else
                    ' The typed Char becomes a one-character string. If the regex removes it, the
                    ' result is empty and the keystroke is dropped.
                    If CleanInput(e.KeyChar) = "" Then
                        e.Handled = True
                    End If
            End Select
        Catch ex As Exception
            LogsForm_Add(ex.Message + Module1.bj(Of String)(3851587343UI), LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Cmd_OK_Click(sender As Object, e As EventArgs) Handles Cmd_OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Cmd_Cancel_Click(sender As Object, e As EventArgs) Handles Cmd_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Timer_CheckEmptyTxt_Tick(sender As Object, e As EventArgs) Handles Timer_CheckEmptyTxt.Tick
        ' Whitespace-only text such as "  " trims to "", so OK stays disabled.
        If Trim(Txt_Input.Text) = "" Then
            Cmd_OK.Enabled = False
        Else
            Cmd_OK.Enabled = True
        End If
    End Sub
    Private Function CleanInput(ByVal StrIn As String) As String
        Return Regex.Replace(StrIn, Module1.bi(Of String)(492405398UI), "")
    End Function


End Class
