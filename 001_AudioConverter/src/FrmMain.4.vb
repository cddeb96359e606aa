' Applies the bulk-rename commands from the file list's menu, switches the form's controls between
' the idle and converting layouts, and recolours the add-button icons on mouse hover. The rename
' handler reads text from a modal dialog where one is needed, strips characters with CleanInput,
' and passes the mode and text to FileList.RenameAll. Form_ElementsStatus reads Converter.IsBusy
' and sets every affected control, so it can be called again whenever the list or the converter
' state changes.
Imports System.Threading
Imports Microsoft.Win32
Imports System.Text.RegularExpressions

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all nine menu items and picks the action by the sender's Name string.
    ''' Renaming a menu item without changing its matching Case makes that click do nothing, with no
    ''' error. Any exception is logged with the item's name, not shown to the user.
    ''' </summary>
    Private Sub StripMenu_CapitalizeEachWord_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StripMenu_CapitalizeEachWord.Click, StripMenu_SentenceCase.Click, StripMenu_Lowercase.Click, StripMenu_UPPERCASE.Click, StripMenu_Numbers123.Click, StripMenu_AddBeforeName.Click, StripMenu_AddAfterName.Click, StripMenu_Replace.Click, StripMenu_ResetAll.Click

        Try

            Select Case sender.Name

                Case "StripMenu_CapitalizeEachWord"

                    ' The case-changing modes take no user text, so both text arguments are passed
                    ' as empty strings.
                    FileList.RenameAll(FileListControl.Rename_All.CapitalizeEachWord, "", "")

                Case "StripMenu_SentenceCase"

                    FileList.RenameAll(FileListControl.Rename_All.SentenceCase, "", "")

                Case "StripMenu_Lowercase"

                    FileList.RenameAll(FileListControl.Rename_All.LowerCase, "", "")

                Case "StripMenu_UPPERCASE"

                    FileList.RenameAll(FileListControl.Rename_All.UpperCase, "", "")

                Case "StripMenu_Numbers123"

                    ' The dialog is modal and only an OK result applies the rename. Using disposes
                    ' the form whether the user confirms or cancels.
                    Using Rename As New FrmRename With {.Rename_FormInputStyle = FrmRename.RenameFormInputStyle.RenameToNumber}
                    If Rename.ShowDialog(Me) = DialogResult.OK Then
                        ' The input is trimmed and then cleaned, so "  a/b " becomes "a/b" and
                        ' then "ab" before it reaches RenameAll.
                        Dim CleanedTxtNumber As String = CleanInput(Trim(Rename.Txt_Input.Text))
                        FileList.RenameAll(FileListControl.Rename_All.Numbers, CleanedTxtNumber, "")
                    End If
                    End Using

                Case "StripMenu_AddBeforeName"

                    Using Rename As New FrmRename With {.Rename_FormInputStyle = FrmRename.RenameFormInputStyle.AddBeforeName}
                    If Rename.ShowDialog(Me) = DialogResult.OK Then
                        Dim CleanedTxtAdd As String = CleanInput(Trim(Rename.Txt_Input.Text))
                        FileList.RenameAll(FileListControl.Rename_All.AddBeforeName, CleanedTxtAdd, "")
                    End If
                    End Using

                Case "StripMenu_AddAfterName"

                    Using Rename As New FrmRename With {.Rename_FormInputStyle = FrmRename.RenameFormInputStyle.AddAfterName}
                    If Rename.ShowDialog(Me) = DialogResult.OK Then
                        Dim CleanedTxtAdd As String = CleanInput(Trim(Rename.Txt_Input.Text))
                        FileList.RenameAll(FileListControl.Rename_All.AddAfterName, CleanedTxtAdd, "")
                    End If
                    End Using

                Case "StripMenu_Replace"

                    Using Rename As New FrmReplace
                    If Rename.ShowDialog(Me) = DialogResult.OK Then
                        ' The find text and the replacement text are each trimmed and cleaned the
                        ' same way, so neither can carry the characters CleanInput removes.
                        Dim CleanedTxtFind As String = CleanInput(Trim(Rename.Txt_Find.Text))
                        Dim CleanedTxtReplace As String = CleanInput(Trim(Rename.Txt_Replace.Text))
                        FileList.RenameAll(FileListControl.Rename_All.Replace, CleanedTxtFind, CleanedTxtReplace)
                    End If
                    End Using

                Case "StripMenu_ResetAll"

                    ' The upper bound is Count - 1. An empty list gives -1, so the loop runs zero
                    ' times.
                    Dim FileListTotal As Integer = FileList.Count - 1

                    For FileId As Integer = 0 To FileListTotal
                        ' Each title is reset to the final path segment, extension included, of
                        ' the value GetMediaInfo returns for FILENAME_ID on that item's data.
                        FileList.SetTitle(FileId, IO.Path.GetFileName(CStr(MediaTools.GetMediaInfo(FileList.GetFileData(FileId), MediaTools.MediaInfoType.FILENAME_ID, ""))))
                    Next

            End Select

        Catch ex As Exception
            LogsForm_Add(ex.Message & " (StripMenu_ClickRename_ItemClicked)" & sender.Name, LogsSection.ErrorMsg)
        End Try


    End Sub

    ''' <summary>
    ''' Removes every run of one or more of the characters / : \ * ? &lt; &gt; from the string. For
    ''' example, "AC/DC: Live?" becomes "ACDC Live". If the regex call throws, the error is logged
    ''' and the input comes back unchanged.
    ''' </summary>
    Private Function CleanInput(ByVal StrIn As String) As String

        Try

            Return Regex.Replace(StrIn, "[\/:\\\*\?\<\>]{1,}", String.Empty)

        Catch ex As Exception
            LogsForm_Add(ex.Message & " (CleanInput:" & StrIn, LogsSection.ErrorMsg)
            Return StrIn
        End Try

    End Function

    Private Sub Button_FileListRemoveAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_FileListRemoveAll.Click

        ' RemoveAll is only called when the list holds at least one item.
        If FileList.Count > 0 Then
            FileList.RemoveAll()
        End If

    End Sub

    Private Sub Button_FileListSetting_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Button_FileListSetting.MouseDown
        ' Opens the rename menu with its top-left corner at the button's bottom-left corner, so it
        ' drops down under the button. It opens on the press of any mouse button, not on click.
        StripMenu_RenameAll.Show(Button_FileListSetting, New Point(0, Button_FileListSetting.Height))
    End Sub

    ''' <summary>
    ''' Both branches set the same panels and buttons to opposite states. The shared code after them
    ''' updates the item-count label and the drag-and-drop hint for either state.
    ''' </summary>
    Public Sub Form_ElementsStatus()

        Try

            If Not Converter.IsBusy Then

                Button_AddFiles.Enabled = True
                Button_AddDVD.Enabled = True
                Button_AddMusic.Enabled = True
                Button_AddURL.Enabled = True
                Panel_FileListMain.Tag = FileListControl.CanvasStatus.List_Idle
                Panel_Bottom.Visible = False
                Panel_Out.Visible = True

                OutputButtons("", OutButtonEvent.DeselectAll)

                ' With an empty list, the convert panel and the list tools are disabled. Otherwise
                ' they are enabled, and the Convert button gets its convert text and image back
                ' after a run.
                If FileList.Count = 0 Then
                    Panel_Convert.Enabled = False
                    Button_FileListRemoveAll.Enabled = False
                    Button_FileListSetting.Enabled = False
                Else
                    Panel_Convert.Enabled = True
                    Button_FileListRemoveAll.Enabled = True
                    Button_FileListSetting.Enabled = True
                    Button_ConvertMore.Visible = False
                    Button_Convert.Text = My.Resources.GlobalString.FrmMain_Form_ElementsStatus_Convert
                    Button_Convert.Image = My.Resources.Resources.out_convert
                    Button_Convert.Enabled = True
                    Button_Convert.Refresh()
                    ' The image was just replaced, so DPI scaling is applied again. The busy
                    ' branch does the same after it sets the stop image.
                    AdjustDpiScale.AdjustButtonImageDpiScale(Button_Convert)
                    FileList.Lock(False)
                    FileList.ShowMouseHover(-1)
                End If

                ShowElapsedTime(False)
                ShowProgressMessage(My.Resources.GlobalString.FrmMain_Form_ElementsStatus_Converting)
                TotalProgreesbar(0, False)
                Timer_Progress.Enabled = False
                Panel_Progress.Visible = False
                Label_FileListTotal.Visible = True
                Button_FileListSetting.Visible = True
                Button_FileListRemoveAll.Visible = True

            Else

                ' While converting, the list is locked and the same button becomes Stop. It stays
                ' enabled and takes focus so the run can be cancelled.
                FileList.Lock(True)
                Button_ConvertMore.Visible = True
                Button_Convert.Text = My.Resources.GlobalString.FrmMain_Form_ElementsStatus_Stop
                Button_Convert.Image = My.Resources.Resources.out_stop
                Button_Convert.Select()
                Button_Convert.Enabled = True
                AdjustDpiScale.AdjustButtonImageDpiScale(Button_Convert)
                ' The pulse index and direction are reset before Timer_RowPulse starts, so every
                ' run pulses from the same starting state.
                FileList.PulseColorIndex = 1
                FileList.PulseColorDirection = True
                Timer_RowPulse.Enabled = True
                Panel_Out.Visible = False
                Panel_Bottom.Visible = True
                Panel_FileListMain.Tag = FileListControl.CanvasStatus.List_Busy
                Label_FileListTotal.Visible = False
                Button_FileListSetting.Visible = False
                Button_FileListRemoveAll.Visible = False
                Panel_Progress.Visible = True
                Button_AddFiles.Enabled = False
                Button_AddDVD.Enabled = False
                Button_AddMusic.Enabled = False
                Button_AddURL.Enabled = False

            End If

            ' Exactly one item uses the singular resource, as in "1 " plus Item. Zero or two or
            ' more use the plural Items resource.
            If FileList.Count = 1 Then
                Label_FileListTotal.Text = FileList.Count.ToString & " " & My.Resources.GlobalString.FrmMain_Form_ElementsStatus_Item
            Else
                Label_FileListTotal.Text = FileList.Count.ToString & " " & My.Resources.GlobalString.FrmMain_Form_ElementsStatus_Items
            End If

            Label_FileListTotal.Refresh()

            ' The drag hint shows only for an empty list outside downloader mode. In every other
            ' case it is hidden, along with TrainingMotion.
            If FileList.Count = 0 And Not AppTypeMode = AppType.AppDownloader Then
                Panel_DragFile.Visible = True
            Else
                Panel_DragFile.Visible = False
                TrainingMotion.Hide()
            End If

            ' Pending window messages are processed here, so the changed controls repaint before
            ' the method returns.
            My.Application.DoEvents()

        Catch ex As Exception
            LogsForm_Add(ex.Message & " (Form_ElementsStatus)", LogsSection.ErrorMsg)
        End Try


    End Sub

    Private Sub Button_AddFiles_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AddFiles.MouseEnter, Button_AddDVD.MouseEnter, Button_AddMusic.MouseEnter, Button_AddURL.MouseEnter
        ' On enter, pixels near the skin's icon colour are redrawn white, with 50 passed to
        ' ReplaceImageColor as its last argument. sender is used late-bound, so each handled
        ' control must expose an Image property.
        sender.Image = MediaTools.ReplaceImageColor(CType(sender.Image, Image), SkinColors.Color_ButtonIcon, Color.White, 50)
    End Sub

    Private Sub Button_AddFiles_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AddFiles.MouseLeave, Button_AddDVD.MouseLeave, Button_AddMusic.MouseLeave, Button_AddURL.MouseLeave
        ' On leave, the same swap runs in reverse and turns white pixels back to the skin colour.
        ' This depends on the enter handler having run first on the same image.
        sender.Image = MediaTools.ReplaceImageColor(CType(sender.Image, Image), Color.White, SkinColors.Color_ButtonIcon, 50)
    End Sub

End Class
