Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class FileListControl

    'PANEL DATA 

    Private Sub FilePanelInfo_Click(sender As Object, e As EventArgs)
        If Not CanvasIsLock Then
            RaiseEvent FileInfo_Click(sender, e)
        End If
    End Sub

    Private Sub FilePanelInfo_MouseEnter(sender As Object, e As EventArgs)
        If Not CanvasIsLock Then
        End If
    End Sub

    Private Sub FilePanelInfo_MouseLeave(sender As Object, e As EventArgs)
        If Not CanvasIsLock Then
            FilePanelInfo.Item(CInt(sender.Tag)).BackColor = RowInfo
        End If
    End Sub

    Private Sub FilePanelRow_Click(sender As Object, e As MouseEventArgs)
        If Not CanvasIsLock Then
            Try
                ' Selects the row whose index is carried in the sender's Tag, passing the current
                ' MultiSelect flag so SelectRow can either replace or extend the selection.
                SelectRow(CInt(sender.Tag), MultiSelect)
                ' MultiSelect is cleared after every click, so adding to the selection needs the
                ' flag set again before each click.
                MultiSelect = False
                ' The list keeps the focus, so the form's KeyPreview sees the arrow keys after a click.
                HostPanelName.Focus()
                ' The event is raised only after the selection and focus change, so listeners
                ' already see the new selection.
                RaiseEvent FileRow_Click(sender, e)
            Catch ex As Exception
                ' Failures, such as a Tag that is not a valid row index, are logged instead of
                ' thrown, so a bad click cannot stop the list.
                LogsForm_Add(ex.Message & " Error when set FileRow_Click in: " & sender.Tag & " Count: " & Count().ToString() & " item : ", LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    Private Sub FilePanelScreenShot_Click(sender As Object, e As EventArgs)
        If Not CanvasIsLock Then
            RaiseEvent FileImage_Click(sender, e)
        End If
    End Sub

    Private Sub FilePanelTitle_Click(sender As Object, e As EventArgs)
        If Not CanvasIsLock Then
            ' Clicking a title opens the rename prompt for that row.
            GetNewTitle(CInt(sender.Tag))
        End If
    End Sub

    Private Sub FilePanelTitle_MouseEnter(sender As Object, e As EventArgs)
        If Not CanvasIsLock Then
            Try
                ' On hover the row is highlighted, then the edit icon is resized to its own
                ' control and shown, and Refresh moves it next to the title text.
                ShowMouseHover(CInt(sender.Tag))
                FilePanelEditTitle(CInt(sender.Tag)).Image = MediaTools.ResizeImage(My.Resources.row_edit_title, New Size(FilePanelEditTitle(CInt(sender.Tag)).Width, FilePanelEditTitle(CInt(sender.Tag)).Height), MediaTools.ImageSizeStyle.AutoResize)
                FilePanelEditTitle(CInt(sender.Tag)).Visible = True
                Refresh(CInt(sender.Tag))
            Catch ex As Exception
                LogsForm_Add(ex.Message & vbLf & "Error at Click in List component." & vbLf & sender.Tag & vbLf & "Count:" & Count().ToString & " item : ", LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    Private Sub FilePanelTitle_MouseLeave(sender As Object, e As EventArgs)
        If Not CanvasIsLock Then
            ' Only the icon image is cleared here; the control keeps the Visible state set on
            ' enter.
            FilePanelEditTitle(CInt(sender.Tag)).Image = Nothing
        End If
    End Sub

    Private Sub FilePanelTitle_SizeChanged(sender As Object, e As EventArgs)
        ' This handler has no lock check, so the edit icon is repositioned whenever the title
        ' resizes, even while the canvas is locked.
        Refresh(CInt(sender.Tag))
    End Sub
    ''' <summary>
    ''' Refresh(RowIndex) places the edit icon from its current Left. While that Left is within the
    ''' center panel width, the icon goes right after the measured title text. Otherwise it is
    ''' pinned to the right edge. Example: title Left 10 and text 120 px wide give Left 130. If the
    ''' text then grows to 400 px, Left becomes 410. On the next call 410 &gt; 300 (the panel
    ''' width), so with a 20 px icon Left becomes 280.
    ''' </summary>
    Public Sub Refresh(ByVal RowIndex As Integer)
        Try
            Dim txtp As Size = TextRenderer.MeasureText(FilePanelTitle(RowIndex).Text, FilePanelTitle(RowIndex).Font)
            If FilePanelEditTitle(RowIndex).Left <= FilePanelCenterSide(RowIndex).Width Then
                FilePanelEditTitle(RowIndex).Left = (FilePanelTitle(RowIndex).Left) + txtp.Width
            Else
                FilePanelEditTitle(RowIndex).Left = FilePanelCenterSide(RowIndex).Width - FilePanelEditTitle(RowIndex).Width
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error at Update Newtitle Coords" & "Count: " & RowIndex.ToString & " item : ", LogsSection.ErrorMsg)
        End Try
    End Sub
    Private Function CleanInput(ByVal StrIn As String) As String
        ' Removes every run of the characters / : \ * ? < >, so "a:b??c" becomes "abc".
        Return Regex.Replace(StrIn, "[\/:\\\*\?\<\>]{1,}", String.Empty)
    End Function
    Public Sub GetNewTitle(ByVal rowindex As Integer)
        Try
            ' Replace starts at position 1 with count -1 and CompareMethod.Text, so every
            ' case-insensitive occurrence of the extension is removed. For example, "Song.MP3"
            ' gives "Song".
            Dim MyName As String = Trim(Replace(FilePanelTitle.Item(rowindex).Text, Path.GetExtension(FilePanelTitle.Item(rowindex).Text), "", 1, -1, CompareMethod.Text))
            Dim NewMyName As String, MyNameExt As String
            ' InputBox returns an empty string on Cancel. So cancelling, clearing the box, or
            ' typing only removed characters all leave the title unchanged through the length
            ' check.
            NewMyName = CleanInput(InputBox("", My.Resources.GlobalString.FrmMain_FrmMain_Load_RenameMenu, MyName))
            If (NewMyName.Length <> 0) Then
                ' The extension is read again from the current title and appended, so the prompt
                ' can change only the base name.
                MyNameExt = Path.GetExtension(FilePanelTitle.Item(rowindex).Text)
                FilePanelTitle.Item(rowindex).Text = NewMyName & MyNameExt
            End If

        Catch ex As Exception
            ' Unlike the other methods here, a rename failure goes to FrmMain_Error rather than to
            ' the log.
            FrmMain_Error()
            Exit Sub
        End Try
    End Sub

    Private Sub FilePanelEditButton_Click(sender As Object, e As EventArgs)
        If Not CanvasIsLock Then
            RaiseEvent FileEdit_Click(sender, e)
        End If
    End Sub

    Private Sub FilePanelEditButton_MouseEnter(sender As Object, e As EventArgs)
        If Not CanvasIsLock Then
            Try
                ' Hovering the edit button reuses the same row hover highlight as the title.
                ShowMouseHover(CInt(sender.Tag))
            Catch ex As Exception
                LogsForm_Add(ex.Message & vbLf & "Error at Click in List component editing title for Index:" & sender.Tag & vbLf & "Count:" & Count().ToString & " item : ", LogsSection.ErrorMsg)
            End Try
        End If
    End Sub
    Private Sub FilePanelAudio_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Besides the lock, HostPanelName.Tag is checked. SetStatus sets it to List_Busy while a
        ' row is in progress, and during that time audio track changes are not forwarded.
        If Not (CanvasIsLock Or HostPanelName.Tag = CanvasStatus.List_Busy) Then
            RaiseEvent FileRow_Audio_SelectedIndexChanged(sender, e)
        End If
    End Sub

    Private Sub FilePanelSubtitle_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Not (CanvasIsLock Or HostPanelName.Tag = CanvasStatus.List_Busy) Then
            RaiseEvent FileRow_Subtitles_SelectedIndexChanged(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' HostPanelName.Tag acts as a canvas-wide flag. InProgress sets it to Busy, and Ready, Error
    ''' and Done set it back to Idle. Ready clears the row's status image, Error and Done show a
    ''' resized icon, and InProgress leaves the image as it is. A value not in the Case list still
    ''' updates the text but leaves the flag untouched.
    ''' </summary>
    Public Sub SetStatus(ByVal RowIndex As Integer, ByVal Status As RowStatus)
        Try
            Dim DataStatus As RowStatus = Status
            Select Case DataStatus
                Case RowStatus.List_Ready
                    FilePanelScreenShot(RowIndex).Image = Nothing
                    HostPanelName.Tag = CanvasStatus.List_Idle
                Case RowStatus.List_InProgress
                    HostPanelName.Tag = CanvasStatus.List_Busy
                Case RowStatus.List_Error
                    FilePanelScreenShot(RowIndex).Image = MediaTools.ResizeImage(My.Resources.row_status_error, New Drawing.Size(FilePanelScreenShot(RowIndex).Width, FilePanelScreenShot(RowIndex).Height), MediaTools.ImageSizeStyle.AutoResize)
                    HostPanelName.Tag = CanvasStatus.List_Idle

                Case RowStatus.List_Done
                    FilePanelScreenShot(RowIndex).Image = MediaTools.ResizeImage(My.Resources.row_status_done, New Drawing.Size(FilePanelScreenShot(RowIndex).Width, FilePanelScreenShot(RowIndex).Height), MediaTools.ImageSizeStyle.AutoResize)
                    HostPanelName.Tag = CanvasStatus.List_Idle

            End Select
            ' The enum is stored through implicit conversion as its numeric text, which GetStatus
            ' converts back.
            FilePanelStatus(RowIndex).Text = Status
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error at set Status for Index:" & RowIndex.ToString & "Count:" & Status.ToString & " item : ", LogsSection.ErrorMsg)
        End Try
    End Sub
    Public Function GetStatus(ByVal RowIndex As Integer) As RowStatus
        Try
            ' Text that cannot convert to RowStatus throws, and the catch logs it and reports
            ' List_Ready.
            Return FilePanelStatus(RowIndex).Text
        Catch ex As Exception
            LogsForm_Add(ex.Message & " Error at Get Status for Index:" & RowIndex.ToString & " item : ", LogsSection.ErrorMsg)
            Return RowStatus.List_Ready
        End Try
    End Function
    Public Function GetFileData(ByVal RowIndex As Integer) As String
        Try
            ' Returns an empty string when the row index is invalid.
            Return FilePanelData(RowIndex).Text
        Catch ex As Exception
            LogsForm_Add(ex.Message & " Error at Get File Data for Index:" & RowIndex.ToString & "Count: ", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function

    Public Sub SetFileData(ByVal RowIndex As Integer, ByVal NewData As String)
        Try
            FilePanelData(RowIndex).Text = NewData
            ' The data control is hidden every time it is set, so the text stays with the row
            ' without being displayed.
            FilePanelData(RowIndex).Hide()
        Catch ex As Exception
            LogsForm_Add(ex.Message & " Error at Set File Data for Index:" & RowIndex.ToString & "Count:", LogsSection.ErrorMsg)
        End Try

    End Sub
    Public Sub SetInfo(ByVal RowIndex As Integer, ByVal NewData As String)
        Try
            FilePanelInfo(RowIndex).Text = NewData
            ' Info text is handled the same way: it is stored on the row but kept hidden.
            FilePanelInfo(RowIndex).Hide()
        Catch ex As Exception
            LogsForm_Add(ex.Message & " Error at Set Info for Index:" & RowIndex.ToString & "Count:", LogsSection.ErrorMsg)
        End Try

    End Sub
    Public Function GetTitle(ByVal RowIndex As Integer) As String
        Try
            Return FilePanelTitle(RowIndex).Text
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error at Get Title for Index" & RowIndex.ToString & "Count: " & Count().ToString & " item : ", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function
    Public Function GetScreenShot(ByVal RowIndex As Integer) As Image
        Try
            ' The screenshot lives in BackgroundImage, while SetStatus writes status icons to
            ' Image, so both can exist on one control.
            Return FilePanelScreenShot(RowIndex).BackgroundImage
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error at Get Screen shoot picbox for Index:" & RowIndex.ToString & "Count:" & Count().ToString & " item : ", LogsSection.ErrorMsg)
            Return Nothing
        End Try
    End Function
    Public Sub SetScreenShot(ByVal RowIndex As Integer, ByVal Image As Image, ByVal ResizeStyle As ImageSizeStyle)
        Try
            ' The image is resized to FileList.ImageWidth by FileList.ImageHeight rather than to
            ' the control's own size. ResizeStyle is converted to MediaTools' enum by its
            ' underlying value.
            FilePanelScreenShot(RowIndex).BackgroundImage = MediaTools.ResizeImage(Image, New Size(FileList.ImageWidth, FileList.ImageHeight), CType(ResizeStyle, MediaTools.ImageSizeStyle))
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error at Set Screen shoot picbox for Index:" & RowIndex.ToString & "Count:" & Count().ToString & " item : ", LogsSection.ErrorMsg)
        End Try
    End Sub
    Public Sub SetTitle(ByVal RowIndex As Integer, ByVal Title As String)
        Try
            ' Unlike GetNewTitle, the text is stored as given, with no character cleanup or
            ' extension handling.
            FilePanelTitle(RowIndex).Text = Title
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error at Set Title on Index" & RowIndex.ToString & " Count: " & Count().ToString & " item : ", LogsSection.ErrorMsg)

        End Try
    End Sub
End Class
