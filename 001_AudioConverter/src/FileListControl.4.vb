' Manages row selection, keyboard navigation and removal for a list of file rows, where several
' per-row control lists (FilePanelRow, FilePanelSelect, FilePanelMoveUp, FilePanelMoveDown,
' FilePanelRemove) share one index. SelectRow toggles a row's checkbox and records
' CurrentSelectedRow. SelectAll either checks every unchecked row through SelectRow or clears the
' whole list. WhenKeyPressed maps keys onto these two calls and scrolls the host panel. Errors are
' written to LogsForm_Add instead of being raised.
Imports System.ComponentModel
Imports AudioConverter.MediaTools

Partial Public Class FileListControl
    Public Sub SelectRow(ByVal Index As Integer, ByVal MultiSelect As Boolean)
        ' While the host panel's Tag equals List_Busy, selection requests are ignored.
        If HostPanelName.Tag = CanvasStatus.List_Busy Then Exit Sub
        Try
            ' In single-select mode every checked row is first reset: its back colour is restored,
            ' its move arrows are cleared and its remove icon is redrawn. CurrentSelectedRow then
            ' returns to 0.
            If MultiSelect = False Then
                Dim I As Integer
                For I = 0 To FilePanelRow.Count - 1
                    If FilePanelSelect(I).Checked Then
                        FilePanelSelect(I).Checked = False
                        FilePanelRow(I).BackColor = RowBackColor
                        FilePanelMoveDown(I).Image = Nothing
                        FilePanelMoveUp(I).Image = Nothing
                        FilePanelRemove(I).Image = ResizeImage((My.Resources.row_remove), New Size(FilePanelRemove(I).Width, FilePanelRemove(I).Height), ImageSizeStyle.AutoResize)
                        FilePanelRow(I).Refresh()
                    End If
                Next
                CurrentSelectedRow = 0
            End If

            ' An Index of -1 only clears the list, and with MultiSelect True it does nothing at
            ' all.
            If Index = -1 Then Exit Sub
            ' An Index past the last row is ignored.
            If Index <= FilePanelRow.Count - 1 Then
                ' This is a toggle, so selecting a row that is already checked unchecks it, yet
                ' CurrentSelectedRow still becomes Index.
                If FilePanelSelect(Index).Checked = False Then
                    FilePanelSelect(Index).Checked = True
                Else
                    FilePanelSelect(Index).Checked = False
                End If
                FilePanelRow(Index).Refresh()
                FilePanelMoveDown(Index).Image = Nothing
                FilePanelMoveUp(Index).Image = Nothing
                FilePanelRemove(Index).Image = ResizeImage((My.Resources.row_remove), New Size(FilePanelRemove(Index).Width, FilePanelRemove(Index).Height), ImageSizeStyle.AutoResize)
                CurrentSelectedRow = Index
            End If

        Catch ex As Exception
            LogsForm_Add($"{ex.Message} (In SelectRow({Index.ToString}, {MultiSelect.ToString} Rows Count={FilePanelRow.Count.ToString}))", LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Sub SelectAll(ByVal index As Integer)
        If HostPanelName.Tag = CanvasStatus.List_Busy Then Exit Sub
        Try
            If index <> -1 Then
                Dim Total As Integer = FilePanelRow.Count
                Dim I As Integer = 0
                ' Walks indices 0 through Count. Index Count is one past the last row and is
                ' skipped. Only unchecked rows are passed to SelectRow, so rows that were
                ' already checked stay checked.
                Do While I <= Total
                    If I < Total AndAlso Not FilePanelSelect(I).Checked Then SelectRow(I, True)
                    I += 1
                Loop
            Else
                SelectRow(-1, False)
            End If
            ' Both branches end with CurrentSelectedRow at 0.
            CurrentSelectedRow = 0
        Catch ex As Exception
            LogsForm_Add(ex.Message & $" (In SelectAll({index.ToString}))", LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Sub WhenKeyPressed(ByVal KeyCode As KeyEventArgs)
        If CanvasIsLock Or RenameTitleVisible Then Exit Sub
        Try
            MultiSelect = KeyCode.Control

            If KeyCode.KeyCode = Keys.Escape Then  ' clear
                SelectAll(-1)
            End If

            If KeyCode.KeyCode = Keys.Up And FilePanelRow.Count > 1 Then  ' select previous row
                Dim scroll As Integer = 0
                ' The current row is read before SelectAll(-1), because that call resets
                ' CurrentSelectedRow to 0.
                Dim current As Integer = CurrentSelectedRow

                SelectAll(-1)

                ' At row 0 the selection stays on row 0. For example, from row 3 with row height
                ' 30 and RowDistance 5, row 2 is selected and scroll = 35 * 2 = 70.
                If current <= FilePanelRow.Count - 1 And current > 0 Then
                    SelectRow(current - 1, False)
                Else
                    SelectRow(current, False)
                End If

                ' The scroll offset uses the current row's height for every row above it.
                scroll = (FilePanelRow(current).Height + RowDistance) * (current - 1)
                HostPanelName.AutoScrollPosition = New Point(0, scroll)
                HostPanelName.Refresh()
            End If

            If KeyCode.KeyCode = Keys.Down And FilePanelRow.Count > 1 Then  ' select the next row
                Dim scroll As Integer = 0
                Dim current As Integer = CurrentSelectedRow

                ' On the last row, Down leaves the selection unchanged but still scrolls. For
                ' example, from row 2 with height 30 and distance 5, row 3 is selected and scroll
                ' = 35 * 3 = 105.
                If current < (FilePanelRow.Count - 1) Then
                    SelectAll(-1)
                    SelectRow(current + 1, False)
                End If

                scroll = (FilePanelRow(current).Height + RowDistance) * (current + 1)
                HostPanelName.AutoScrollPosition = New Point(0, scroll)
                HostPanelName.Refresh()
            End If

            If KeyCode.KeyCode = Keys.Home And FilePanelRow.Count > 1 Then  ' select the top row
                Dim current As Integer = CurrentSelectedRow
                SelectAll(-1)
                SelectRow(0, False)
                HostPanelName.AutoScrollPosition = New Point(0, 0)
            End If

            If KeyCode.KeyCode = Keys.End And FilePanelRow.Count > 1 Then  ' select the lowest row
                Dim scroll As Integer = 0
                Dim last As Integer = 0
                last = FilePanelRow.Count - 1
                SelectAll(-1)
                SelectRow(FilePanelRow.Count - 1, False)
                ' The offset of (last + 1) rows lies below the top of the last row.
                scroll = (FilePanelRow(last).Height + RowDistance) * (last + 1)
                HostPanelName.AutoScrollPosition = New Point(0, scroll)
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & $" (In WhenKeyPressed({KeyCode.ToString}))", LogsSection.ErrorMsg)
        End Try

    End Sub

    Public Sub RemoveSelected()
        Try
            Dim currentLast As Integer = FilePanelRow.Count - 1
            Dim current As Integer = CurrentSelectedRow
            ' Rows are walked from last to first, so removing a row cannot disturb the indices of
            ' rows not yet visited.
            Dim I As Integer = currentLast
            Do While I >= 0
                ' Remove receives the row's Tag, not its index.
                If Selected(I) = True Then Remove(FilePanelRow(I).Tag)
                I -= 1
            Loop

            ' Afterwards the leftover selection is cleared and DoEvents lets pending UI messages
            ' run.
            SelectAll(-1)
            My.Application.DoEvents()

        Catch ex As Exception
            LogsForm_Add(ex.Message & $" (In RemoveSelectedRow(All))", LogsSection.ErrorMsg)
        End Try
    End Sub

    ' TOTAL NUMBERS OF ITEMS SELECTED
    Public Function GetTotalSelected() As Integer
        Try
            Dim total As Integer = 0
            ' The row count here comes from Me.Count rather than FilePanelRow.Count.
            Dim totalRows As Integer = Me.Count - 1

            Dim K As Integer = 0
            Do While K <= totalRows
                ' Only rows for which Selected returns True are counted.
                If Me.Selected(K) = True Then total += 1
                K += 1
            Loop
            Return total
        Catch ex As Exception
            LogsForm_Add(ex.Message & $" (In GetTotalSelected)", LogsSection.ErrorMsg)
        End Try
        ' After a logged error the function reports 0.
        Return 0
    End Function
End Class
