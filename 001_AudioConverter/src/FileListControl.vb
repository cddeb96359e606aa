' Builds a list of file rows on a host panel, where each row is made of matching entries in many
' parallel control collections (panels, labels, picture boxes, combo boxes, a button, a text box
' and a check box), all created against the same canvas. The constructor creates every collection
' and fixes a set of DPI-scaled sizes. FixRowIndex walks the rows by position and stamps that
' position, as a string, into the Tag of each control at that index. This only works while every
' collection holds at least as many entries as FilePanelRow.
Partial Public Class FileListControl
    Event FileInfo_Click As EventHandler
    Event FileImage_Click As EventHandler
    Event FileEdit_Click As EventHandler
    Event FileRow_Click As MouseEventHandler
    Event FileRow_Subtitles_SelectedIndexChanged As EventHandler
    Event FileRow_Audio_SelectedIndexChanged As EventHandler
    ''' <summary>
    ''' Keeps the canvas passed to the constructor, which is also the panel every control collection
    ''' below is built with.
    ''' </summary>
    Private ReadOnly HostPanelName As Panel
    Private ReadOnly FilePanelRow As ThumbListView_Panel
    Private ReadOnly FilePanelRightSide As ThumbListView_Panel
    Private ReadOnly FilePanelLeftSide As ThumbListView_Panel
    Private ReadOnly FilePanelCenterSide As ThumbListView_Panel
    Private ReadOnly FilePanelTitle As ThumbListView_Label
    Private ReadOnly FilePanelScreenShot As ThumbListView_PictureBox
    Private ReadOnly FilePanelEditedTag As ThumbListView_PictureBox
    Private ReadOnly FilePanelSubtitle As ThumbListView_ComboBox
    Private ReadOnly FilePanelSubtitleTitle As ThumbListView_Label
    Private ReadOnly FilePanelAudio As ThumbListView_ComboBox
    Private ReadOnly FilePanelAudioTitle As ThumbListView_Label
    Private ReadOnly FilePanelEditButton As ThumbListView_Button
    Private ReadOnly FilePanelInfo As ThumbListView_Label
    Private ReadOnly FilePanelMoveUp As ThumbListView_PictureBox
    Private ReadOnly FilePanelMoveDown As ThumbListView_PictureBox
    Private ReadOnly FilePanelRemove As ThumbListView_PictureBox
    Private ReadOnly FilePanelData As ThumbListView_TextBox
    Private ReadOnly FilePanelSelect As ThumbListView_CheckBox
    Private ReadOnly FilePanelStatus As ThumbListView_Label
    Private ReadOnly FilePanelEditTitle As ThumbListView_PictureBox
    ''' <summary>
    ''' These read-only measures are assigned once, in the constructor, mostly as a base pixel value
    ''' times dpivalue; with dpivalue of 1.5, RowHeight becomes 100 * 1.5 = 150.
    ''' </summary>
    Private ReadOnly RowHeight As Integer
    Private ReadOnly RowLeft As Integer
    Private ReadOnly RowRight As Integer
    Private ReadOnly RowTop As Integer
    Private ReadOnly RowDistance As Integer
    Private ReadOnly ImageTop As Integer
    Private ReadOnly ImageLeft As Integer
    Private ReadOnly RemoveIconSize As Size
    Private ReadOnly RemoveIconTop As Integer
    Private ReadOnly MoveUpIconSize As Size
    Private ReadOnly MoveDownIconSize As Size
    Private ReadOnly EditTitleIconSize As Size
    Private ReadOnly EditButtonSize As Integer
    Private ReadOnly PanelRightSideSize As Integer
    Private ReadOnly ProgressTickness As Integer
    Private ReadOnly ProgressBorderDistance As Integer
    Private ReadOnly ProgressFontSize As Integer
    Private CanvasIsLock As Boolean = False
    Private MultiSelect As Boolean = False
    Private CurrentSelectedRow As Integer = 0
    Private RenameTitleVisible As Boolean = False
    ''' <summary>
    ''' The constructor assigns none of these appearance settings, so each Color stays Color.Empty,
    ''' the Brush stays Nothing and the integers stay at their initial values until set from outside
    ''' the class.
    ''' </summary>
    Public RowBackColor As Color
    Public RowBackColorHover As Color
    Public RowBackColorSelected As Color
    Public RowBorderSize As Integer = 0
    Public RowBorderColor As Color
    Public RowTitleColor As Color
    Public RowTitleTextBox_ForeColor As Color
    Public RowTitleTextBox_BackColor As Color
    Public RowInfo As Color
    Public RowSubtitle_BackColor As Color
    Public RowSubtitle_ForeColor As Color
    Public RowSubtitleTitle_ForeColor As Color
    Public RowAudio_BackColor As Color
    Public RowAudio_ForeColor As Color
    Public RowAudioTitle_ForeColor As Color
    Public RowProgress_TextColor As Brush
    Public RowProgress_Current As Color
    Public RowProgress_Remain As Color
    Public RowPulseColorWidth As Integer
    Public RowPulseColorImage As Drawing.Bitmap = Nothing
    Public RowEdit_ForeColor As Color
    Public RowEdit_BackColor As Color
    Public RowEdit_MouseOver As Color
    Public PulseColorIndex As Single = 1
    Public PulseColorDirection As Boolean = False
    ''' <summary>
    ''' Unlike the read-only sizes above, the image size is public and can be changed after
    ''' construction; the constructor starts it at 140 by 100 scaled by dpivalue.
    ''' </summary>
    Public ImageWidth As Integer
    Public ImageHeight As Integer
    Public Sub New(CanvasControl As Panel)
        ' If any step throws, the error is shown and logged, and the object is still constructed;
        ' read-only fields after the failing step keep their defaults (Nothing or 0).
        Try
            HostPanelName = CanvasControl

            ' Every collection receives the same canvas control.
            FilePanelRow = New ThumbListView_Panel(CanvasControl)

            FilePanelRightSide = New ThumbListView_Panel(CanvasControl)

            FilePanelCenterSide = New ThumbListView_Panel(CanvasControl)
            FilePanelLeftSide = New ThumbListView_Panel(CanvasControl)

            FilePanelScreenShot = New ThumbListView_PictureBox(CanvasControl)
            FilePanelEditedTag = New ThumbListView_PictureBox(CanvasControl)

            FilePanelTitle = New ThumbListView_Label(CanvasControl)
            FilePanelSubtitle = New ThumbListView_ComboBox(CanvasControl)
            FilePanelSubtitleTitle = New ThumbListView_Label(CanvasControl)
            FilePanelAudio = New ThumbListView_ComboBox(CanvasControl)
            FilePanelAudioTitle = New ThumbListView_Label(CanvasControl)
            FilePanelEditButton = New ThumbListView_Button(CanvasControl)
            FilePanelInfo = New ThumbListView_Label(CanvasControl)

            FilePanelMoveUp = New ThumbListView_PictureBox(CanvasControl)
            FilePanelMoveDown = New ThumbListView_PictureBox(CanvasControl)
            FilePanelRemove = New ThumbListView_PictureBox(CanvasControl)
            FilePanelData = New ThumbListView_TextBox(CanvasControl)
            FilePanelSelect = New ThumbListView_CheckBox(CanvasControl)

            FilePanelEditTitle = New ThumbListView_PictureBox(CanvasControl)

            FilePanelStatus = New ThumbListView_Label(CanvasControl)

            RowHeight = 100 * dpivalue
            RowLeft = 15 * dpivalue
            RowRight = 15 * dpivalue
            RowTop = 15 * dpivalue
            ' Sets the canvas auto-scroll margin to RowRight wide and RowTop high, so the
            ' scrollable area extends 15 * dpivalue past the right and bottom edges of the
            ' furthest controls.
            CanvasControl.SetAutoScrollMargin(RowRight, RowTop)
            RowDistance = 10 * dpivalue
            ImageWidth = 140 * dpivalue
            ImageHeight = 100 * dpivalue
            ImageTop = 0
            ImageLeft = 0

            RemoveIconSize = New Size(40 * dpivalue, 30 * dpivalue)
            RemoveIconTop = 4 * dpivalue

            MoveUpIconSize = New Size(35 * dpivalue, 30 * dpivalue)
            MoveDownIconSize = New Size(35 * dpivalue, 30 * dpivalue)
            EditTitleIconSize = New Size(24 * dpivalue, 24 * dpivalue)
            EditButtonSize = 110 * dpivalue
            PanelRightSideSize = 150 * dpivalue
            ProgressTickness = 10 * dpivalue
            ' These two values are not multiplied by dpivalue, so the progress font size stays 14
            ' and the border distance stays 30 at every display scale.
            ProgressFontSize = 14
            ProgressBorderDistance = 30

        Catch ex As Exception
            ' Reports the failure twice: once in a message box for the user and once in the error
            ' section of the log.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & bi(Of String)(2005463272UI), LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the Tag of each row's controls to the row's current position, so Tags stay in step
    ''' with positions after rows change. The loop runs to FilePanelRow.Count - 1. If another
    ''' collection is shorter, its indexer throws, the rest of the work stops and the error is only
    ''' logged.
    ''' </summary>
    Private Sub FixRowIndex()
        Try
            Dim Row As Integer
            For Row = 0 To FilePanelRow.Count - 1
                ' For example, after the loop every control at index 2 carries the Tag "2".
                FilePanelEditTitle(Row).Tag = Row.ToString
                FilePanelStatus(Row).Tag = Row.ToString
                FilePanelLeftSide(Row).Tag = Row.ToString
                FilePanelCenterSide(Row).Tag = Row.ToString
                FilePanelScreenShot(Row).Tag = Row.ToString
                FilePanelEditedTag(Row).Tag = Row.ToString
                FilePanelRightSide(Row).Tag = Row.ToString
                FilePanelInfo(Row).Tag = Row.ToString
                FilePanelRow(Row).Tag = Row.ToString
                FilePanelAudioTitle(Row).Tag = Row.ToString
                FilePanelEditButton(Row).Tag = Row.ToString
                FilePanelMoveUp(Row).Tag = Row.ToString
                FilePanelMoveDown(Row).Tag = Row.ToString
                FilePanelRemove(Row).Tag = Row.ToString
                FilePanelData(Row).Tag = Row.ToString
                FilePanelSelect(Row).Tag = Row.ToString
                ' Redraws the row panel once per row, after the row's Tag has been set.
                FilePanelRow(Row).Refresh()

                ' The title and combo box controls get their Tags after the refresh, in the same
                ' pass over the row.
                FilePanelTitle(Row).Tag = Row.ToString
                FilePanelSubtitle(Row).Tag = Row.ToString
                FilePanelSubtitleTitle(Row).Tag = Row.ToString
                FilePanelAudio(Row).Tag = Row.ToString
            Next
        Catch ex As Exception
            ' Unlike the constructor, a failure here shows no message box and is only written to
            ' the error log.
            LogsForm_Add(ex.Message & bi(Of String)(912985875UI), LogsSection.ErrorMsg)
        End Try
    End Sub
End Class
