' Removes, enables and queries rows of a file list whose per-row controls are held in parallel
' collections that all share one row index. Remove copies every row below the removed one up by
' one slot and then calls the parameterless Remove once on each collection, while RemoveAll calls
' those Remove methods once per row. HostPanelName.Tag acts as a shared busy flag: both removal
' methods return at once if it is List_Busy, set it while they work and reset it to List_Idle
' afterwards. Each removal that gets past the busy check raises FileRow_Changed, even after a
' logged failure.
Partial Public Class FileListControl

    ''' <summary>
    ''' Raised with Nothing as its event argument, so handlers must not read the argument.
    ''' </summary>
    Public Event FileRow_Changed As EventHandler

#Region " ------------------ ThumbListView Structure  --------------------"
#End Region

    Public Sub Remove(ByVal RowIndex As Int32)
        ' A Remove or RemoveAll already in progress makes this call return silently, without
        ' raising FileRow_Changed.
        If HostPanelName.Tag = CanvasStatus.List_Busy Then Return

        Try
            HostPanelName.Tag = CanvasStatus.List_Busy

            If RowIndex < FilePanelRow.Count - 1 Then

                For I As Integer = RowIndex To FilePanelRow.Count - 1 - 1

                    If I + 1 <= FilePanelRow.Count - 1 Then

                        ' The screenshot Tag is copied before EditedTag is called below, because
                        ' EditedTag copies FilePanelScreenShot(I).Tag into the edited marker.
                        FilePanelScreenShot(I).Tag = FilePanelScreenShot(I + 1).Tag
                        FilePanelScreenShot(I).Image = FilePanelScreenShot(I + 1).Image
                        FilePanelScreenShot(I).BackgroundImage = FilePanelScreenShot(I + 1).BackgroundImage
                        FilePanelTitle(I).Text = FilePanelTitle(I + 1).Text
                        FilePanelInfo(I).Text = FilePanelInfo(I + 1).Text
                        FilePanelData(I).Text = FilePanelData(I + 1).Text
                        FilePanelStatus(I).Text = FilePanelStatus(I + 1).Text
                        ' Shifted rows take the moved row's check state; rows above RowIndex keep
                        ' their check state.
                        FilePanelSelect(I).Checked = FilePanelSelect(I + 1).Checked
                        EditedTag(I, FilePanelEditedTag(I + 1).Visible)
                        FilePanelEditButton(I).Text = FilePanelEditButton(I + 1).Text

                        ' The selected index is captured so it can be restored after the items are
                        ' rebuilt; setting SelectedIndex only works once the items exist.
                        Dim SelectedItem As Int32 = FilePanelSubtitle(I + 1).SelectedIndex
                        FilePanelSubtitle(I).Items.Clear()

                        For Each Str As MyList In FilePanelSubtitle(I + 1).Items
                            ' Each copied item is a new MyList with the same Name and ItemData, so
                            ' the two combo boxes do not share item instances.
                            FilePanelSubtitle(I).Items.Add(New MyList(Str.Name, Str.ItemData))
                        Next Str

                        FilePanelSubtitle(I).SelectedIndex = SelectedItem
                        FilePanelSubtitle(I).Visible = FilePanelSubtitle(I + 1).Visible
                        ' The caption label follows the visibility of its combo box.
                        FilePanelSubtitleTitle(I).Visible = FilePanelSubtitle(I).Visible

                        Dim SelectedItem1 As Int32 = FilePanelAudio(I + 1).SelectedIndex
                        FilePanelAudio(I).Items.Clear()

                        For Each Str As MyList In FilePanelAudio(I + 1).Items
                            FilePanelAudio(I).Items.Add(New MyList(Str.Name, Str.ItemData))
                        Next Str

                        FilePanelAudio(I).SelectedIndex = SelectedItem1
                        FilePanelAudio(I).Visible = FilePanelAudio(I + 1).Visible
                        FilePanelAudioTitle(I).Visible = FilePanelAudio(I).Visible
                        FilePanelRow(I).Refresh()

                    End If

                Next I

            End If

            FilePanelTitle.Remove()
            FilePanelSubtitle.Remove()
            FilePanelSubtitleTitle.Remove()
            FilePanelAudio.Remove()
            FilePanelAudioTitle.Remove()
            FilePanelEditButton.Remove()
            FilePanelInfo.Remove()
            FilePanelMoveUp.Remove()
            FilePanelMoveDown.Remove()
            FilePanelRemove.Remove()
            FilePanelData.Remove()
            FilePanelSelect.Remove()
            FilePanelEditedTag.Remove()
            FilePanelStatus.Remove()
            FilePanelScreenShot.Remove()
            FilePanelEditTitle.Remove()
            FilePanelCenterSide.Remove()
            FilePanelRow.Remove()
            FilePanelRightSide.Remove()
            FilePanelLeftSide.Remove()

            ' Runs once, after every collection has shrunk.
            FixRowIndex()

            ' The selection is cleared because the old selected row may have moved or gone.
            CurrentSelectedRow = Nothing

        Catch ex As Exception
            ' The error is logged with the row index, and execution continues, so the busy flag
            ' below is still reset.
            LogsForm_Add(ex.Message & " Custom List Remove : Row index " & RowIndex.ToString() & " ..",
                         LogsSection.ErrorMsg)
        End Try

        ' This reset sits outside the Try, so a failed removal does not leave the list stuck in
        ' the busy state.
        HostPanelName.Tag = CanvasStatus.List_Idle
        HostPanelName.Refresh()

        Dim e As MouseEventArgs = Nothing
        RaiseEvent FileRow_Changed(Me, e)

    End Sub

    ''' <summary>
    ''' When shown, the marker takes its row's screenshot Tag and a freshly loaded, DPI-scaled
    ''' image; when hidden, only Visible changes and the old image and Tag stay.
    ''' </summary>
    Public Sub EditedTag(ByVal RowIndex As Int32, ByVal Visibility As Boolean)
        Try
            If Visibility = True Then

                FilePanelEditedTag(RowIndex).Image = Nothing
                FilePanelEditedTag(RowIndex).Tag = FilePanelScreenShot(RowIndex).Tag
                FilePanelEditedTag(RowIndex).Image = My.Resources.row_edited_tag
                AdjustDpiScale.AdjustPictureBoxDpiScale(FilePanelEditedTag(RowIndex))
                FilePanelEditedTag(RowIndex).Refresh()
            End If

            FilePanelEditedTag(RowIndex).Visible = Visibility

        Catch ex As Exception
            LogsForm_Add(ex.Message & " EditedTag : Row index " & RowIndex.ToString() & " ..",
                         LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' This has no Try, so an invalid index throws to the caller, unlike Selected.
    ''' </summary>
    Public Function IsEdited(ByVal RowIndex As Int32) As Boolean
        IsEdited = FilePanelEditedTag(RowIndex).Visible
    End Function

    Public Sub RemoveAll()
        If HostPanelName.Tag = CanvasStatus.List_Busy Then Return
        ' Count returns -1 on failure, so this check stops on both an empty list and an unreadable
        ' one.
        If Count() <= 0 Then Return

        Try
            HostPanelName.Tag = CanvasStatus.List_Busy

            ' Index is not used in the loop body; the loop simply runs Count() times and removes
            ' one element from each collection per pass.
            For Index As Integer = Count() - 1 To 0 Step -1
                FilePanelTitle.Remove()
                FilePanelSubtitle.Remove()
                FilePanelSubtitleTitle.Remove()
                FilePanelAudio.Remove()
                FilePanelAudioTitle.Remove()
                FilePanelEditButton.Remove()
                FilePanelInfo.Remove()
                FilePanelMoveUp.Remove()
                FilePanelMoveDown.Remove()
                FilePanelRemove.Remove()
                FilePanelData.Remove()
                FilePanelSelect.Remove()
                FilePanelCenterSide.Remove()
                FilePanelRow.Remove()
                FilePanelStatus.Remove()
                FilePanelScreenShot.Remove()
                FilePanelEditedTag.Remove()
                FilePanelEditTitle.Remove()
                FilePanelRightSide.Remove()
                FilePanelLeftSide.Remove()
            Next Index

            FixRowIndex()

            CurrentSelectedRow = Nothing

        Catch ex As Exception
            LogsForm_Add(ex.Message & " : Custom List RemoveAll", LogsSection.ErrorMsg)
        End Try

        HostPanelName.Tag = CanvasStatus.List_Idle
        HostPanelName.Refresh()

        RaiseEvent FileRow_Changed(Me, Nothing)
    End Sub

    Public Sub Enabled(ByVal Value As Boolean)
        Try
            ' An exception at any row is logged and ends the loop, so later rows keep their
            ' previous Enabled state.
            For I As Integer = 0 To Count() - 1
                FilePanelRow(I).Enabled = Value
            Next I

        Catch ex As Exception
            LogsForm_Add(ex.Message & " : Custom List Enabled", LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Function Count() As Int32
        Try
            Return FilePanelRow.Count
        Catch ex As Exception
            LogsForm_Add(ex.Message & " : Custom List Count", LogsSection.ErrorMsg)
            ' -1 tells callers the count could not be read; RemoveAll treats it like an empty
            ' list.
            Return -1
        End Try
    End Function

    Public Function Selected(ByVal RowIndex As Integer) As Boolean
        Try
            Return FilePanelSelect(RowIndex).Checked
        Catch ex As Exception
            LogsForm_Add(ex.Message & " Selected : Row index " & RowIndex.ToString() & " ..",
                         LogsSection.ErrorMsg)
            ' An out-of-range index is logged and reported as not selected.
            Return False
        End Try
    End Function

End Class
