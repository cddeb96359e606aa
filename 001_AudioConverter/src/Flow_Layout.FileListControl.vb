' Gives the rows of a file list their hover highlighting, move-up/down clicks and painted borders.
' Each row is a set of parallel controls (row panel, select checkbox, status label, screenshot,
' move-down, move-up, remove and edit-title icons) that share one position index, kept as text in
' each control's Tag. The handlers read that Tag to find their row, then either reorder rows
' through Move and SelectRow or call ShowMouseHover, which redraws the icons and colours of every
' row at once. Every handler except Row_Paint does nothing while CanvasIsLock is set, and all of
' them log caught exceptions instead of raising them.
Partial Public Class FileListControl

#Region "Mouse Down/Up/Enter/Leave"

    ''' <summary>
    ''' Puts the normal down-arrow back when the pointer leaves the button. With only one row
    ''' nothing can be reordered, so only the cursor is reset.
    ''' </summary>
    Private Sub FilePanelMoveDown_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        '### Check If Canvas Is Locked
        If CanvasIsLock = False Then
            Try
                '### Change Out Icon (If More Than 1 File Listed)
                If Me.FilePanelRow.Count > 1 Then
                    ' The icon is resized to the button's current width and height on each call,
                    ' so it follows the control's size.
                    Me.FilePanelMoveDown(CInt(sender.Tag)).Image = MediaTools.ResizeImage(My.Resources.row_move_down, New Size(Me.FilePanelMoveDown(CInt(sender.Tag)).Width, Me.FilePanelMoveDown(CInt(sender.Tag)).Height), MediaTools.ImageSizeStyle.AutoResize)
                Else
                    Me.FilePanelMoveDown(CInt(sender.Tag)).Cursor = Cursors.Default
                End If
            Catch ex As Exception
                MainModule.LogsForm_Add(ex.Message & "Unable To Hover-Enter On Row Move Down: " & sender.Tag & " Of " & Me.Count().ToString & ".", MainModule.LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Tag "2" gives Move(2, 3) and then SelectRow(3). The selection is cleared first so the moved
    ''' row is left as the only selected one. If Move throws, for example for the last row, the
    ''' exception is logged and the row is not reselected.
    ''' </summary>
    Private Sub FilePanelMoveDown_Click(ByVal sender As Object, ByVal e As EventArgs)
        '### Check If Canvas Is Locked
        If CanvasIsLock = False Then
            Try
                '### Deselect All Rows
                Me.SelectAll(-1)

                '### Move Down One (Based On Tag)
                Me.Move(CInt(Val(sender.Tag)), CInt(Val(sender.Tag) + 1))

                '### Select Row That Was Moved Down (Based On Tag)
                Me.SelectRow(CInt(Val(sender.Tag) + 1), False)
            Catch ex As Exception
                MainModule.LogsForm_Add(ex.Message & "Row Move Down Function Failed With Row: " & sender.Tag & " Of " & Me.Count().ToString & ".", MainModule.LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' ShowMouseHover must run before the hover icon is set, because it puts the plain row_move_up
    ''' image on the hovered row and would overwrite the hover variant if called afterwards.
    ''' </summary>
    Private Sub FilePanelMoveUp_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        '### Check If Canvas Is Locked
        If CanvasIsLock = False Then
            Try
                '### Change In Icon (If More Than 1 File Listed)
                If Me.FilePanelRow.Count > 1 Then
                    Me.ShowMouseHover(sender.Tag)
                    Me.FilePanelMoveUp(CInt(sender.Tag)).Image = MediaTools.ResizeImage(My.Resources.row_move_up_hover, New Size(Me.FilePanelMoveUp(CInt(sender.Tag)).Width, Me.FilePanelMoveUp(CInt(sender.Tag)).Height), MediaTools.ImageSizeStyle.AutoResize)
                Else
                    Me.FilePanelMoveUp(CInt(sender.Tag)).Cursor = Cursors.Default
                End If
            Catch ex As Exception
                MainModule.LogsForm_Add(ex.Message & "Unable To Hover-Enter On Row Move Up: " & sender.Tag & " Of " & Me.Count().ToString & ".", MainModule.LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same as the down-arrow leave handler: the plain up-arrow comes back, or with a single row
    ''' only the cursor is reset.
    ''' </summary>
    Private Sub FilePanelMoveUp_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        '### Check If Canvas Is Locked
        If CanvasIsLock = False Then
            Try
                '### Change Out Icon (If More Than 1 File Listed)
                If Me.FilePanelRow.Count > 1 Then
                    Me.FilePanelMoveUp(CInt(sender.Tag)).Image = MediaTools.ResizeImage(My.Resources.row_move_up, New Size(Me.FilePanelMoveUp(CInt(sender.Tag)).Width, Me.FilePanelMoveUp(CInt(sender.Tag)).Height), MediaTools.ImageSizeStyle.AutoResize)
                Else
                    Me.FilePanelMoveUp(CInt(sender.Tag)).Cursor = Cursors.Default
                End If
            Catch ex As Exception
                MainModule.LogsForm_Add(ex.Message & "Unable To Hover-Leave On Row Move Up: " & sender.Tag & " Of " & Me.Count().ToString & ".", MainModule.LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Tag "2" gives Move(2, 1) and then SelectRow(1). The steps follow the same order as the
    ''' move-down click handler.
    ''' </summary>
    Private Sub FilePanelMoveUp_Click(ByVal sender As Object, ByVal e As EventArgs)
        '### Check If Canvas Is Locked
        If CanvasIsLock = False Then
            Try
                '### Deselect All Rows
                Me.SelectAll(-1)

                '### Move Up One (Based On Tag)
                Me.Move(CInt(Val(sender.Tag)), CInt(Val(sender.Tag) - 1))

                '### Select Row That Was Moved Up (Based On Tag)
                Me.SelectRow(CInt(Val(sender.Tag) - 1), False)
            Catch ex As Exception
                MainModule.LogsForm_Add(ex.Message & "Row Move Up Function Failed With Row: " & sender.Tag & " Of " & Me.Count().ToString & ".", MainModule.LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Applies the hover look to RowIndex and resets every other row. RowIndex -1 matches no row,
    ''' so it just clears the hover from all rows. Indexes past the last row, an empty list or a
    ''' busy list return without changing anything.
    ''' </summary>
    Public Sub ShowMouseHover(ByVal RowIndex As Integer)
        '### If Canvas Is Locked/Busy/Empty, Return
        If CanvasIsLock = True Or Me.HostPanelName.Tag = CanvasStatus.List_Busy Or Me.Count() = 0 Then Exit Sub

        '### Check If Hover Index Is In Range Of Available Row(s)
        If RowIndex > (Me.Count() - 1) Then Exit Sub

        Dim FileStatus$

        Try
            '### Reset All Rows (Except Hovered Row)
            Dim MaxRowShow% = Me.FilePanelRow.Count - 1
            For x% = 0 To MaxRowShow%
                ' Checked rows keep their current back colour, so the hover reset never overwrites
                ' the selection look.
                If RowIndex <> x% Then
                    '### Reset Row (Unless Selected)
                    If Not Me.FilePanelSelect(x%).Checked Then
                        Me.FilePanelRow(x%).BackColor = Me.RowBackColor
                    End If

                    '### Get Task Status
                    FileStatus$ = Me.FilePanelStatus(x%).Text

                    '### Set Status Icon
                    Select Case FileStatus$
                        ' Status texts are compared as strings. "0" and "1" show no icon, "2" shows
                        ' done and "3" shows error. Any other text leaves the current image in
                        ' place.
                        Case CStr(0)
                            Me.FilePanelScreenShot(x%).Image = Nothing
                        Case CStr(2)
                            '### Item Done
                            Me.FilePanelScreenShot(x%).Image = MediaTools.ResizeImage(My.Resources.row_status_done, New Size(Me.FilePanelScreenShot(x%).Width, Me.FilePanelScreenShot(x%).Height), MediaTools.ImageSizeStyle.AutoResize)
                        Case CStr(3)
                            '### Item Error
                            Me.FilePanelScreenShot(x%).Image = MediaTools.ResizeImage(My.Resources.row_status_error, New Size(Me.FilePanelScreenShot(x%).Width, Me.FilePanelScreenShot(x%).Height), MediaTools.ImageSizeStyle.AutoResize)
                        Case CStr(1)
                            Me.FilePanelScreenShot(x%).Image = Nothing
                    End Select

                    '### Hide Icons Down/Up
                    Me.FilePanelMoveDown(x%).Image = Nothing
                    Me.FilePanelMoveUp(x%).Image = Nothing

                    '### Reset Icon Remove
                    Me.FilePanelRemove(x%).Image = MediaTools.ResizeImage(My.Resources.row_remove, New Size(Me.FilePanelRemove(x%).Width, Me.FilePanelRemove(x%).Height), MediaTools.ImageSizeStyle.AutoResize)

                    '### Reset Icon Edit
                    Me.FilePanelEditTitle(x%).Image = Nothing
                End If
            Next x%

            ' After the loop every other row is in its plain state. This block then draws the
            ' hovered row on top of that.
            If RowIndex <> -1 Then
                '### Set New Highlighted Row
                Me.FilePanelRow(RowIndex).BackColor = Me.RowBackColorHover

                '### Set Icon Play
                Me.FilePanelScreenShot(RowIndex).Image = MediaTools.ResizeImage(My.Resources.row_play_sign, New Size(Me.FilePanelScreenShot(RowIndex).Width, Me.FilePanelScreenShot(RowIndex).Height), MediaTools.ImageSizeStyle.AutoResize)

                '### Set Icon Remove
                Me.FilePanelRemove(RowIndex).Image = MediaTools.ResizeImage(My.Resources.row_remove, New Size(Me.FilePanelRemove(RowIndex).Width, Me.FilePanelRemove(RowIndex).Height), MediaTools.ImageSizeStyle.AutoResize)

                '### Set Icons Down/Up (If More Than 1 File Listed)
                If Me.FilePanelRow.Count > 1 Then
                    Me.FilePanelMoveDown(RowIndex).Cursor = Cursors.Default
                    Me.FilePanelMoveUp(RowIndex).Cursor = Cursors.Default
                    Me.FilePanelMoveDown(RowIndex).Image = MediaTools.ResizeImage(My.Resources.row_move_down, New Size(Me.FilePanelMoveDown(RowIndex).Width, Me.FilePanelMoveDown(RowIndex).Height), MediaTools.ImageSizeStyle.AutoResize)
                    Me.FilePanelMoveUp(RowIndex).Image = MediaTools.ResizeImage(My.Resources.row_move_up, New Size(Me.FilePanelMoveUp(RowIndex).Width, Me.FilePanelMoveUp(RowIndex).Height), MediaTools.ImageSizeStyle.AutoResize)
                End If
            End If
        Catch ex As Exception
            ' The message carries the requested index so a bad value such as -2 can be found in
            ' the log.
            MainModule.LogsForm_Add(ex.Message & "Unable To Show Mouse-Hover On Row Index: " & RowIndex.ToString & ".", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Val turns the text Tag into a number. Range and empty-list checks are left to
    ''' ShowMouseHover.
    ''' </summary>
    Private Sub Row_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        '### Check Canvas Status
        If CanvasIsLock = True Or Me.HostPanelName.Tag = CanvasStatus.List_Busy Then Exit Sub

        '### Show Row Hover-Effects
        Me.ShowMouseHover(CInt(Val(sender.Tag)))
    End Sub

    ''' <summary>
    ''' WinForms raises MouseLeave on a row when the pointer moves onto one of its child icons. So
    ''' this handler checks where the pointer is before clearing the hover.
    ''' </summary>
    Private Sub Row_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        '### Check For File(s) In List
        If CanvasIsLock = True Or Val(sender.Tag) > (Me.Count() - 1) Or Me.Count() = 0 Then Exit Sub

        Try
            '### Show Row Hover-Effects
            If Me.FilePanelRow(CInt(Val(sender.Tag))).Bounds.Contains(Me.FilePanelRow(CInt(Val(sender.Tag))).PointToClient(Cursor.Position)) Then
                Me.ShowMouseHover(CInt(Val(sender.Tag)))
            Else
                Me.ShowMouseHover(-1)
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "Unable To Hover-Leave On Row Tag: " & sender.Tag & " Of " & Me.Count().ToString & ".", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a border only when RowBorderSize is above zero and the list is idle. Unchecked rows
    ''' use RowBorderColor and checked rows use RowBackColorSelected, so a selected row's border
    ''' blends with its fill.
    ''' </summary>
    Public Sub Row_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Try
            If Me.RowBorderSize > 0 And Me.HostPanelName.Tag = CanvasStatus.List_Idle Then
                '### Add Row Border (Not Selected/List Idle)
                If Not Me.FilePanelSelect(sender.Tag).Checked Then
                    ' Using disposes the brush and pen at the end of every paint. Since this
                    ' handler runs on each repaint, they are never kept around.
                    Using BrushColor = New SolidBrush(Me.RowBorderColor), BorderPen = New Pen(BrushColor, Me.RowBorderSize)
                        ' The pen stroke is centred on the rectangle's edge, so the rectangle is
                        ' inset by half the border and shrunk by the full border. For size 4 on a
                        ' 200×40 row the rectangle is (2,2) 196×36, so the stroke spans 0 to 200
                        ' and stays inside the panel.
                        e.Graphics.DrawRectangle(
                            BorderPen, Me.RowBorderSize \ 2, Me.RowBorderSize \ 2,
                            sender.Width - Me.RowBorderSize, sender.Height - Me.RowBorderSize)
                    End Using
                Else
                    '### Add Row Border (Selected/List Idle)
                    Using BrushColor = New SolidBrush(Me.RowBackColorSelected), BorderPen = New Pen(BrushColor, Me.RowBorderSize)
                        e.Graphics.DrawRectangle(
                            BorderPen, Me.RowBorderSize \ 2, Me.RowBorderSize \ 2,
                            sender.Width - Me.RowBorderSize, sender.Height - Me.RowBorderSize)
                    End Using
                End If
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "Unable To Add Paint-Effect To Row Tag: " & sender.Tag & " Of " & Me.Count().ToString & ".", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
