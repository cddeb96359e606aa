' Draws a circular progress overlay on each row's screenshot, locks or unlocks the row editing
' controls, colors rows, builds a one-pixel gradient strip and manages each row's audio and
' subtitle track lists. Rows are addressed by index into parallel collections
' (FilePanelScreenShot, FilePanelRow, FilePanelEditButton, FilePanelAudio, FilePanelSubtitle), so
' a RowIndex must be valid in every collection a method touches. Progress computes a centered
' square and passes it to CircleProgress, which draws into a fresh bitmap and swaps it into the
' picture box. AddAudioTrack and AddSubtitle follow the same sequence: remove the old
' "Auto-Select" entry, insert the new one before the first "Original:" entry, resize the dropdown,
' reload, then select it. Each method wraps its work in a Try block and reports failures through
' LogsForm_Add.
Imports System.Drawing.Drawing2D
Imports System.Threading

Partial Public Class FileListControl

    'Progress
#Region "Progress"

#End Region

#Region "Lock"
#End Region

#Region "Progress"

    ''' <summary>
    ''' The circle diameter is the picture box height minus ProgressBorderDistance, centered in both
    ''' axes; e.g. a 200x100 box with distance 20 gives an 80-pixel circle at (60,10).
    ''' CircleProgress catches its own drawing errors, so the row is still marked in progress when
    ''' drawing fails.
    ''' </summary>
    Public Sub Progress(ByVal RowIndex As Integer, ByVal Percent As Single)
        Dim circleSize% = FilePanelScreenShot(RowIndex).Height - ProgressBorderDistance

        Try
            CircleProgress(FilePanelScreenShot(RowIndex),
                           New Rectangle((FilePanelScreenShot(RowIndex).Width \ 2) - (circleSize \ 2), (FilePanelScreenShot(RowIndex).Height \ 2) - (circleSize \ 2), circleSize,
                                         circleSize),
                           Percent, ProgressTickness, "Arial", FontStyle.Bold, ProgressFontSize, True, RowProgress_TextColor,
                           RowProgress_Current,
                           RowProgress_Remain)
            SetStatus(RowIndex, RowStatus.List_InProgress)
        Catch ex As Exception
            ' The message includes the row index and the current Count() so an index that is out
            ' of range can be spotted in the log.
            LogsForm_Add(ex.Message & "-" & RowIndex.ToString & "On Count:" & Count().ToString & " On Progress", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Percentage is treated as 0 to 100, because it becomes the sweep angle and is also printed as
    ''' the label. Because the label is built with ToString, a fractional value such as 42.5 shows
    ''' as "42.5%".
    ''' </summary>
    Private Sub CircleProgress(ByVal PicBox As PictureBox,
                               ByVal rect As Rectangle,
                               ByVal percentage As Single,
                               ByVal Tickness As Single,
                               ByVal FontName As String,
                               ByVal FontStyle As FontStyle,
                               ByVal FontSize As Single,
                               ByVal ShowPercentSign As Boolean,
                               ByVal FontColor As Brush,
                               ByVal CurrentProgressColor As Color,
                               ByVal RemainProgressColor As Color)
        Try

            ' Each percent is 3.6 degrees, so 25 gives a 90-degree quarter arc and 100 gives a
            ' full circle.
            Dim progressAngle As Single = 3.6 * percentage

            ' A new bitmap the size of the picture box is built on every call. Ownership passes to
            ' the picture box when it is assigned at the end.
            Dim percent_image = New Bitmap(PicBox.Width, PicBox.Height)
            Using drawing = Graphics.FromImage(percent_image)

            Using currentPen = New Pen(CurrentProgressColor, Tickness),
                        remainPen = New Pen(RemainProgressColor, Tickness)
                ' Variables for enabling AntiAlias to Progress Circles
                drawing.SmoothingMode = SmoothingMode.AntiAlias

                ' Gray background
                Using backBrush = New SolidBrush(Color.FromArgb(130, 00, 00, 00))
                    ' The whole bitmap is covered in black at alpha 130, so the ring and text sit
                    ' on a dimmed, partly transparent layer.
                    drawing.FillRectangle(backBrush, 0, 0, PicBox.Width, PicBox.Height)
                End Using
                ' Draw remaining progress

                drawing.DrawArc(remainPen, rect, 360, 360)
                ' Draw current progress
                drawing.DrawArc(currentPen, rect, -90, progressAngle)

            End Using

            ' The font is created and disposed on each call.
            Using fontToDraw = New Font(FontName, FontSize, FontStyle)
                Dim percentText = percentage.ToString()
                If ShowPercentSign Then
                    percentText += "%"
                End If
                Dim stringSize = drawing.MeasureString(percentText, fontToDraw)
                ' The text is centered on the circle, not on the picture box; e.g. rect left 60,
                ' width 80 and text width 30 gives x = 60 + 40 - 15 = 85.
                Dim coord = New Point(CType((rect.Left + (rect.Width / 2) - (stringSize.Width / 2)), Integer),
                                      CType((rect.Top + (rect.Height / 2) - (stringSize.Height / 2)), Integer))
                drawing.DrawString(percentText, fontToDraw, FontColor, coord)
            End Using
            End Using

            Dim cur_Pos As New Point With {.X = 10, .Y = 10}
            ' The previous frame's bitmap is disposed before it is replaced, so repeated progress
            ' updates do not pile up undisposed images.
            If PicBox.Image IsNot Nothing Then PicBox.Image.Dispose()
            PicBox.Image = percent_image
        Catch ex As Exception
            LogsForm_Add(ex.Message & "-ProgressFunc", LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

#Region "Lock/Unlock"

    ''' <summary>
    ''' While Value is True, the edit button, subtitle control and audio control of every row are
    ''' disabled; False enables them again. The loop runs to FilePanelRow.Count, so the other
    ''' collections need at least that many entries.
    ''' </summary>
    Public Sub Lock(ByVal Value As Boolean)
        Try

            CanvasIsLock = Value

            For index As Integer = 0 To FilePanelRow.Count - 1

                FilePanelEditButton(index).Enabled = Not CanvasIsLock
                FilePanelSubtitle(index).Enabled = Not CanvasIsLock
                FilePanelAudio(index).Enabled = Not CanvasIsLock

            Next
        Catch ex As Exception
            LogsForm_Add(ex.Message & " On Lock/Unlock Row Command", LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' If setting the color throws, the error is logged and the row is set back to RowBackColor.
    ''' </summary>
    Public Sub SetRowBackColor(ByVal RowIndex As Integer, ByVal Color As Color)
        Try
            FilePanelRow(RowIndex).BackColor = Color
        Catch ex As Exception
            LogsForm_Add(ex.Message & "-" & RowIndex.ToString & " On Count:" & Count().ToString & " Irow", LogsSection.ErrorMsg)
            FilePanelRow(RowIndex).BackColor = RowBackColor
        End Try
    End Sub

    ''' <summary>
    ''' Builds a strip one pixel high that blends from Color1 on the left to Color2 on the right.
    ''' The caller owns the returned bitmap. Nothing is returned if creation fails, for example when
    ''' WidthSize is zero or negative.
    ''' </summary>
    Public Shared Function MakePulseColor(ByVal WidthSize As Integer, ByVal Color1 As Color, ByVal Color2 As Color) As Bitmap
        Try

            Dim PicBitmap As New Bitmap(WidthSize, 1)
            Using linGrBrush As New LinearGradientBrush(New PointF(0, 0), New PointF(PicBitmap.Width, PicBitmap.Height), Color1, Color2),
                  pGraph As Graphics = Graphics.FromImage(PicBitmap)
                pGraph.FillRectangle(linGrBrush, New RectangleF(0, 0, PicBitmap.Width, PicBitmap.Height))
            End Using
            Return PicBitmap
        Catch ex As Exception
            LogsForm_Add(ex.Message & "-MakePulseColor", LogsSection.ErrorMsg)
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' Returns the ItemData of the selected entry when the combo has a value. It returns an empty
    ''' string when there is no selection or when any error occurs.
    ''' </summary>
    Public Function SelectedAudio(ByVal RowIndex As Integer) As String

        Try
            If FilePanelAudio(RowIndex).HasValue Then
                Return CType(FilePanelAudio(RowIndex).ListItem(FilePanelAudio(RowIndex).SelectedIndex),
                             MyList).ItemData

            Else
                Return ""
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "-" & RowIndex.ToString & "On Count:" & Count().ToString & " Row", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function


    Public Sub AudioComboSelectIndex(ByVal RowIndex As Integer, ByVal ComboItemIndex As Integer)
        Try
            ' Only the upper bound is checked here; an index past the end of the list is ignored
            ' without any message.
            If ComboItemIndex <= FilePanelAudio(RowIndex).ListItem.Count - 1 Then

                FilePanelAudio(RowIndex).SelectedIndex = ComboItemIndex

            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "-" & RowIndex.ToString & "On Count:" & Count().ToString & " On Select", LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the row's single "Auto-Select" audio entry with a new one named Name, then makes it
    ''' the selected entry.
    ''' </summary>
    Public Sub AddAudioTrack(ByVal RowIndex As Integer, ByVal Name As String)

        Try
            Dim DefaultItemIndex As Integer = -1

            Dim c = FilePanelAudio(RowIndex).ListItem.Count - 1

            ' The loop does not stop at the first match, so the last "Auto-Select" entry is the
            ' one removed.
            For i = 0 To c
                If CType(FilePanelAudio(RowIndex).ListItem(i), MyList).ItemData = "Auto-Select" Then
                    DefaultItemIndex = i
                End If
            Next

            If DefaultItemIndex <> -1 Then
                FilePanelAudio(RowIndex).ListItem.RemoveAt(DefaultItemIndex)
                FilePanelAudio(RowIndex).LoadListItem()
            End If

            Dim newAudioTrack As Integer = 0
            Dim itemCount = FilePanelAudio(RowIndex).ListItem.Count - 1

            ' If there is no "Original:" entry, the insert position stays 0 and the new entry goes
            ' at the top. E.g. [old Auto-Select, B, Original:] becomes [B, Original:] after
            ' removal, then the new entry is inserted at index 1.
            For ix As Integer = 0 To itemCount
                If CType(FilePanelAudio(RowIndex).ListItem(ix), MyList).ItemData = "Original:" Then
                    newAudioTrack = ix
                    Exit For
                End If
            Next

            FilePanelAudio(RowIndex).ListItem.Insert(newAudioTrack, New MyList(Name, "Auto-Select"))

            Dim wid As Integer = 0

            For iw As Integer = 0 To FilePanelAudio(RowIndex).ListItem.Count - 1
                ' Measures the longest entry by the character count of its ToString text, not by
                ' its drawn pixel width.
                wid = Math.Max(wid, FilePanelAudio(RowIndex).ListItem(iw).ToString().Length)
            Next

            If wid > 0 Then
                ' The width is characters times (font size - 3) pixels; e.g. 20 characters at size
                ' 9 gives 120. Any result over 300 becomes 350, so 40 characters at size 12 (360)
                ' also ends at 350.
                wid = wid * (CInt(FilePanelAudio(RowIndex).Font.Size) - 3)

                If wid > 300 Then
                    wid = 350
                End If

                FilePanelAudio(RowIndex).DropDownWidth = wid
            End If

            FilePanelAudio(RowIndex).LoadListItem()
            ' The list is reloaded after the insert so the combo shows it; the new entry is then
            ' selected by the index where it was placed.
            FilePanelAudio(RowIndex).SelectedIndex = newAudioTrack

        Catch ex As Exception
            ' Errors here are both shown to the user in a message box and written to the log.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            LogsForm_Add(ex.Message & "-" & RowIndex.ToString & "On Count:" & Count().ToString & " Name:" & Name & " Row",
                         LogsSection.ErrorMsg)
        End Try


    End Sub

    ''' <summary>
    ''' Same steps as AddAudioTrack applied to the subtitle list; newAudioTrack here holds the
    ''' subtitle insert position.
    ''' </summary>
    Public Sub AddSubtitle(ByVal RowIndex As Integer, ByVal Name As String)

        Try
            Dim DefaultItemIndex As Integer = -1
            Dim itemCount = FilePanelSubtitle(RowIndex).ListItem.Count - 1

            For i = 0 To itemCount
                If CType(FilePanelSubtitle(RowIndex).ListItem(i), MyList).ItemData = "Auto-Select" Then
                    DefaultItemIndex = i
                End If
            Next

            If DefaultItemIndex <> -1 Then
                FilePanelSubtitle(RowIndex).ListItem.RemoveAt(DefaultItemIndex)
                FilePanelSubtitle(RowIndex).LoadListItem()
            End If

            Dim newAudioTrack As Integer = 0

            For ix As Integer = 0 To FilePanelSubtitle(RowIndex).ListItem.Count - 1
                If CType(FilePanelSubtitle(RowIndex).ListItem(ix), MyList).ItemData = "Original:" Then
                    newAudioTrack = ix
                    Exit For
                End If
            Next

            FilePanelSubtitle(RowIndex).ListItem.Insert(newAudioTrack, New MyList(Name, "Auto-Select"))

            Dim wid As Integer = 0

            For iw As Integer = 0 To FilePanelSubtitle(RowIndex).ListItem.Count - 1
                wid = Math.Max(wid, FilePanelSubtitle(RowIndex).ListItem(iw).ToString().Length)
            Next

            If wid > 0 Then
                wid = wid * (CInt(FilePanelSubtitle(RowIndex).Font.Size) - 3)

                If wid > 300 Then
                    wid = 350
                End If

                FilePanelSubtitle(RowIndex).DropDownWidth = wid
            End If

            FilePanelSubtitle(RowIndex).LoadListItem()
            FilePanelSubtitle(RowIndex).SelectedIndex = newAudioTrack

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & "-" & RowIndex.ToString & "On Count:" & Count().ToString & " Name:" & Name & " Row",
                         LogsSection.ErrorMsg)
        End Try

    End Sub

End Class
