' Swaps and decorates rows of a file list whose cells live in parallel control collections
' (FilePanelTitle, FilePanelAudio and so on), all indexed by the same row number. Move exchanges
' every cell of two rows by saving one row in locals and temporary combo boxes, copying the other
' row over it, then writing the saved values back. HostPanelName.Tag works as a busy flag, so a
' second Move that arrives during a swap returns at once. CanvasIsLock is raised while combo text
' and visibility change, which makes handlers that test it, such as those below, ignore events.
' The mouse handlers find their row through the sender's Tag and change button images on hover.
Partial Public Class FileListControl

    ''' <summary>
    ''' Swaps the display state of rows FromIndex and ToIndex. For example, Move(2, 3) on four rows
    ''' saves row 3, copies row 2 into row 3, then writes the saved values into row 2. Move(3, 4) on
    ''' four rows changes nothing, because 4 fails the range check.
    ''' </summary>
    Public Sub Move(ByVal FromIndex As Integer, ByVal ToIndex As Integer)

        ' A call that arrives while another swap is running is dropped, not queued.
        If HostPanelName.Tag = CanvasStatus.List_Busy Then Exit Sub

        Try


            HostPanelName.Tag = CanvasStatus.List_Busy

            Dim FromRow, ToRow As Integer

            Dim FromTitle, FromInfo, FromStatus As String

            Dim FromData As String

            Dim FromSelect, FromEditTag As Boolean

            Dim FromScreenShot, FromEditedTag As Image

            Dim FromEditButton As Image

            ' Only ToIndex is range-checked here. An out-of-range ToIndex skips the swap but still
            ' clears the busy flag.
            If ToIndex < FilePanelRow.Count And ToIndex >= 0 Then

                FromRow = FilePanelRow(FromIndex).Top
                ToRow = FilePanelRow(ToIndex).Top

                ' Despite the From prefix, these locals hold row ToIndex, because that row is
                ' overwritten first and must be saved before that happens.
                FromTitle = FilePanelTitle(ToIndex).Text
                FromInfo = FilePanelInfo(ToIndex).Text
                FromData = FilePanelData(ToIndex).Text
                FromSelect = FilePanelSelect(ToIndex).Checked
                FromStatus = FilePanelStatus(ToIndex).Text
                FromScreenShot = FilePanelScreenShot(ToIndex).Image
                FromEditedTag = FilePanelScreenShot(ToIndex).BackgroundImage
                FromEditTag = FilePanelEditedTag(ToIndex).Visible
                FromEditButton = FilePanelEditButton(ToIndex).Image

                ' Throwaway combo boxes hold the item lists, text and visibility. Items are copied
                ' as new MyList objects, so the two rows never share entries.
                Dim FromSubtitleTmp, FromAudioTmp As ComboBox
                FromSubtitleTmp = New ComboBox()
                For Each FromItem As MyList In FilePanelSubtitle(ToIndex).Items
                    FromSubtitleTmp.Items.Add(New MyList(FromItem.Name, FromItem.ItemData))
                Next
                FromSubtitleTmp.Text = FilePanelSubtitle(ToIndex).Text
                FromSubtitleTmp.Visible = FilePanelSubtitle(ToIndex).Visible

                FromAudioTmp = New ComboBox()
                For Each FromItem As MyList In FilePanelAudio(ToIndex).Items
                    FromAudioTmp.Items.Add(New MyList(FromItem.Name, FromItem.ItemData))
                Next
                FromAudioTmp.Text = FilePanelAudio(ToIndex).Text

                FilePanelInfo(ToIndex).Text = FilePanelInfo(FromIndex).Text
                FilePanelData(ToIndex).Text = FilePanelData(FromIndex).Text


                FilePanelSelect(ToIndex).Checked = FilePanelSelect(FromIndex).Checked

                FilePanelStatus(ToIndex).Text = FilePanelStatus(FromIndex).Text
                Call EditedTag(ToIndex, FilePanelEditedTag(FromIndex).Visible)

                ' This value is captured here, before ToIndex's audio visibility is overwritten
                ' further down, so the original survives for the write-back.
                FromAudioTmp.Visible = FilePanelAudio(ToIndex).Visible

                FilePanelScreenShot(ToIndex).Image = FilePanelScreenShot(FromIndex).Image
                FilePanelScreenShot(ToIndex).BackgroundImage = FilePanelScreenShot(FromIndex).BackgroundImage
                FilePanelTitle(ToIndex).Text = FilePanelTitle(FromIndex).Text

                FilePanelEditButton(ToIndex).Image = FilePanelEditButton(FromIndex).Image


                ' The list is cleared before refilling; otherwise the copied items would be
                ' appended to ToIndex's old list.
                FilePanelSubtitle(ToIndex).Items.Clear()
                For Each FromItem As MyList In FilePanelSubtitle(FromIndex).Items
                    FilePanelSubtitle(ToIndex).Items.Add(New MyList(FromItem.Name, FromItem.ItemData))
                Next

                FilePanelAudio(ToIndex).Items.Clear()
                For Each FromItem As MyList In FilePanelAudio(FromIndex).Items
                    FilePanelAudio(ToIndex).Items.Add(New MyList(FromItem.Name, FromItem.ItemData))
                Next


                ' Combo Text and Visible are set under the lock, so handlers that test
                ' CanvasIsLock stay quiet while the rows are half swapped.
                CanvasIsLock = True

                FilePanelSubtitle(ToIndex).Text = FilePanelSubtitle(FromIndex).Text

                FilePanelAudio(ToIndex).Text = FilePanelAudio(FromIndex).Text
                FilePanelSubtitle(ToIndex).Visible = FilePanelSubtitle(FromIndex).Visible

                ' The caption label takes the combo's visibility, so label and combo show or hide
                ' together.
                FilePanelSubtitleTitle(ToIndex).Visible = FilePanelSubtitle(FromIndex).Visible
                FilePanelAudio(ToIndex).Visible = FilePanelAudio(FromIndex).Visible

                FilePanelAudioTitle(ToIndex).Visible = FilePanelAudio(FromIndex).Visible

                CanvasIsLock = False

                ' Second half of the swap: the saved ToIndex values now go to FromIndex.
                FilePanelScreenShot(FromIndex).Image = FromScreenShot
                FilePanelScreenShot(FromIndex).BackgroundImage = FromEditedTag
                FilePanelTitle(FromIndex).Text = FromTitle
                FilePanelInfo(FromIndex).Text = FromInfo
                FilePanelData(FromIndex).Text = FromData
                FilePanelSelect(FromIndex).Checked = FromSelect
                FilePanelStatus(FromIndex).Text = FromStatus
                Call EditedTag(FromIndex, FromEditTag)
                FilePanelEditButton(FromIndex).Image = FromEditButton

                FilePanelSubtitle(FromIndex).Items.Clear()
                For Each FromItem As MyList In FromSubtitleTmp.Items
                    FilePanelSubtitle(FromIndex).Items.Add(New MyList(FromItem.Name, FromItem.ItemData))
                Next
                FilePanelAudio(FromIndex).Items.Clear()
                For Each FromItem As MyList In FromAudioTmp.Items
                    FilePanelAudio(FromIndex).Items.Add(New MyList(FromItem.Name, FromItem.ItemData))
                Next

                CanvasIsLock = True


                FilePanelSubtitle(FromIndex).Text = FromSubtitleTmp.Text

                FilePanelAudio(FromIndex).Text = FromAudioTmp.Text
                FilePanelSubtitle(FromIndex).Visible = FromSubtitleTmp.Visible

                FilePanelSubtitleTitle(FromIndex).Visible = FromSubtitleTmp.Visible

                FilePanelAudio(FromIndex).Visible = FromAudioTmp.Visible
                FilePanelAudioTitle(FromIndex).Visible = FromAudioTmp.Visible

                ' Both rows are redrawn while still locked, and FixRowIndex runs only after the
                ' lock is released.
                FilePanelRow(FromIndex).Refresh()
                FilePanelRow(ToIndex).Refresh()


                CanvasIsLock = False
                FixRowIndex()

            End If

            ' The flag is reset to idle on both the normal and the failed path, so later moves are
            ' not blocked.
            HostPanelName.Tag = CanvasStatus.List_Idle

        Catch ex As Exception
            ' Errors are shown to the user and logged together with both indices.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & " MoveFromindex:" & FromIndex.ToString & " ToIndex:" & ToIndex.ToString & " 752", LogsSection.ErrorMsg)

            HostPanelName.Tag = CanvasStatus.List_Idle

        End Try

    End Sub
    ''' <summary>
    ''' Shows the hover image on a row's remove button. The row index comes from the sender's Tag,
    ''' converted through a string. Events are ignored while locked, when the list is empty, or when
    ''' the Tag is past the last row.
    ''' </summary>
    Private Sub FilePanelRemove_MouseEnter(sender As Object, e As EventArgs)

        If CanvasIsLock = True Or Count() = 0 Or CInt(CStr(sender.Tag)) > (Count() - 1) Then Exit Sub

        Try

            ShowMouseHover(sender.Tag)
            ' The hover bitmap is resized to the button's current size on every entry.
            FilePanelRemove(sender.Tag).Image = MediaTools.ResizeImage(My.Resources.row_remove_hover, New Size(FilePanelRemove(sender.Tag).Width, FilePanelRemove(sender.Tag).Height), MediaTools.ImageSizeStyle.AutoResize)

        Catch ex As Exception
            LogsForm_Add(ex.Message & " 730:" & sender.Name & " " & Count().ToString & " 731", LogsSection.ErrorMsg)

        End Try

    End Sub
    ''' <summary>
    ''' Restores the normal remove image when the pointer leaves, provided the Tag still points at
    ''' an existing button.
    ''' </summary>
    Private Sub FilePanelRemove_MouseLeave(sender As Object, e As EventArgs)

        If CanvasIsLock = True Then Exit Sub

        Try
            If (FilePanelRemove.Count - 1) >= CInt(CStr(sender.Tag)) Then
                FilePanelRemove(sender.Tag).Image = MediaTools.ResizeImage(My.Resources.row_remove, New Size(FilePanelRemove(sender.Tag).Width, FilePanelRemove(sender.Tag).Height), MediaTools.ImageSizeStyle.AutoResize)
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & " 750:" & sender.Tag & " " & Count().ToString & " 752", LogsSection.ErrorMsg)

        End Try

    End Sub

    ''' <summary>
    ''' Removes the row whose index is held in the clicked button's Tag, unless the canvas is
    ''' locked.
    ''' </summary>
    Private Sub FilePanelRemove_Click(sender As Object, e As EventArgs)
        If CanvasIsLock = True Then
            Exit Sub
        End If

        Remove(sender.Tag)

    End Sub
    ''' <summary>
    ''' With one row or none there is nothing to move, so the cursor stays default and no hover
    ''' image is shown. Otherwise, the hand cursor and hover image mark the button as active.
    ''' </summary>
    Private Sub FilePanelMoveDown_MouseEnter(sender As Object, e As EventArgs)
        If CanvasIsLock = True Then Exit Sub

        Try

            If FilePanelRow.Count <= 1 Then
                FilePanelMoveDown(sender.Tag).Cursor = Cursors.Default
            Else
                ShowMouseHover(sender.Tag)
                FilePanelMoveDown(sender.Tag).Cursor = Cursors.Hand
                FilePanelMoveDown(sender.Tag).Image = MediaTools.ResizeImage(My.Resources.row_move_down_hover, New Size(FilePanelMoveDown(sender.Tag).Width, FilePanelMoveDown(sender.Tag).Height), MediaTools.ImageSizeStyle.AutoResize)
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & " 774:" & sender.Tag & " " & Count().ToString & " 775", LogsSection.ErrorMsg)

        End Try


    End Sub
End Class
