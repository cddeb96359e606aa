''' <summary>
''' Overlays a draggable range selector on a host panel, built from picture boxes: four thin edge
''' lines, a left and a right handle, and a colored bar along the top. Every layout change goes
''' through SelectPixel, which positions all seven boxes and is the only writer of the current left,
''' width and right-gap pixel fields. The mouse handlers turn drags into new pixel ranges and call
''' SelectPixel. The Get methods read those fields back and scale them against the total time set by
''' SetTotalTime. The image swaps in Enabled and the handle handlers use bitmaps stored by
''' SetTrimImage, which are Nothing until it runs.
''' </summary>
Public Class TrimControl
    Implements IDisposable

    ''' <summary>
    ''' The handle events are raised from the private mouse handlers, with this control as sender
    ''' and the original MouseEventArgs. Each is raised after the handle image is swapped, and the
    ''' move events fire before SelectPixel applies the new range.
    ''' </summary>
    Public Event Trim_Right_MouseDown As EventHandler
    Public Event Trim_Right_MouseUp As EventHandler
    Public Event Trim_Right_MouseMove As EventHandler

    Public Event Trim_Left_MouseDown As EventHandler
    Public Event Trim_Left_MouseUp As EventHandler
    Public Event Trim_Left_MouseMove As EventHandler

    ''' <summary>
    ''' Every box is placed on this panel. Its width is the pixel scale for every time conversion,
    ''' and Dispose disposes it.
    ''' </summary>
    Private MainCanvas As Panel
    ''' <summary>
    ''' Holds the four edge lines in SizableLine order, so index i matches the enum value walked in
    ''' SelectPixel.
    ''' </summary>
    Private ResizeLine As CtrlPictureBox
    ''' <summary>
    ''' Holds the two handles in SizablePoint order, index 0 left and 1 right; SetTrimImage and
    ''' Enabled rely on that indexing.
    ''' </summary>
    Private ResizePoint As CtrlPictureBox
    ''' <summary>
    ''' Holds a single bar at index 0; dragging it moves the whole range once CanMovable has been
    ''' set True.
    ''' </summary>
    Private ResizeBack As CtrlPictureBox

    ''' <summary>
    ''' One flag serves both handles. It is set on a handle press and cleared on release, and while
    ''' it is set, MouseMove on the pressed handle resizes the range.
    ''' </summary>
    Private Trim_MouseDown As Boolean = False
    Private Trim_Back_MouseDown As Boolean = False

    ''' <summary>
    ''' Holds the grab point of the last press, in the coordinates of the pressed box. That box
    ''' moves with the selection edge, so e.X minus this X is the per-move offset.
    ''' </summary>
    Private Trim_XYSelection As XYPoint
    Private Trim_LineSize As Integer = 1
    Private Trim_LineColor As Color = Color.Transparent

    Private Trim_PointSize As Integer = 16 * dpivalue
    Private Trim_PointColor As Color = Color.Transparent
    Private Trim_PointColor_Selected As Color = Color.Transparent

    Private Trim_BarColor As Color = Color.Tomato
    Private Trim_BarTop As Integer = 2
    Private Trim_BarHeight As Integer = 10 * dpivalue

    ''' <summary>
    ''' Initialized after Trim_PointSize, so it equals two handle widths. Narrower ranges are
    ''' widened to it so both handles still fit inside the range.
    ''' </summary>
    Private Trim_MinWidth As Integer = Trim_PointSize * 2
    ''' <summary>
    ''' Defaults to False, so the bar ignores mouse input until CanMovable(True) is called.
    ''' </summary>
    Private Trim_CanMovable As Boolean = False

    ''' <summary>
    ''' Filled by SetTrimImage; the handlers swap between the normal, selected and disabled pairs.
    ''' </summary>
    Private Trim_LeftPoint, Trim_RightPoint, Trim_LeftPointSelected, Trim_RightPointSelected, Trim_LeftPointDisabled, Trim_RightPointDisabled As Bitmap

    Public Sub CanMovable(Value As Boolean)
        Trim_CanMovable = Value
    End Sub

    ''' <summary>
    ''' Walked with Enum.GetValues, which yields values in ascending order, both when creating the
    ''' lines and when laying them out, so names and indexes stay paired.
    ''' </summary>
    Private Enum SizableLine
        Top
        Left
        Bottom
        Right
    End Enum

    Private Enum SizablePoint
        Left
        Right
    End Enum

    Private Structure XYPoint
        Dim X As Integer
        Dim Y As Integer
    End Structure

    ''' <summary>
    ''' Pixel state of the selection, written only by SelectPixel. Right holds the gap between the
    ''' selection's right edge and the canvas's right edge, not an x-coordinate.
    ''' </summary>
    Private Trim_Current_Left As Integer = 0
    Private Trim_Current_Right As Integer = 0
    Private Trim_Current_Width As Integer = 0
    ''' <summary>
    ''' Total length in the caller's time units; GetStart, GetDuration, GetEnd and SelectPoint scale
    ''' against it.
    ''' </summary>
    Private Trim_Total_Time As Integer = 0

    ''' <summary>
    ''' Installs the normal handle images, centered in their boxes, and keeps all six bitmaps for
    ''' the later swaps. A failure shows a message box as well as logging.
    ''' </summary>
    Public Sub SetTrimImage(LeftPoint As Bitmap, RightPoint As Bitmap, LeftPointSelected As Bitmap, RightPointSelected As Bitmap, LeftPointDisabled As Bitmap, RightPointDisabled As Bitmap)
        Try
            ResizePoint.Item(0).Image = LeftPoint
            ResizePoint.Item(0).SizeMode = PictureBoxSizeMode.CenterImage
            AdjustDpiScale.AdjustPictureBoxDpiScale(ResizePoint.Item(0))
            ResizePoint.Item(1).Image = RightPoint
            ResizePoint.Item(1).SizeMode = PictureBoxSizeMode.CenterImage
            AdjustDpiScale.AdjustPictureBoxDpiScale(ResizePoint.Item(1))

            Trim_LeftPoint = LeftPoint
            Trim_RightPoint = RightPoint
            Trim_LeftPointSelected = LeftPointSelected
            Trim_RightPointSelected = RightPointSelected
            Trim_LeftPointDisabled = LeftPointDisabled
            Trim_RightPointDisabled = RightPointDisabled
        Catch ex As Exception
            Dim LogMsg = MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & "SetTrimImage", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Disabling also swaps in the disabled images, and enabling restores the normal ones rather
    ''' than the selected ones. The edge lines are left untouched.
    ''' </summary>
    Public Sub Enabled(Value As Boolean)
        Try
            ResizePoint.Item(0).Enabled = Value
            ResizePoint.Item(1).Enabled = Value
            ResizeBack.Item(0).Enabled = Value
            If Not Value Then
                ResizePoint.Item(0).Image = Trim_LeftPointDisabled
                ResizePoint.Item(1).Image = Trim_RightPointDisabled
            Else
                ResizePoint.Item(0).Image = Trim_LeftPoint
                ResizePoint.Item(1).Image = Trim_RightPoint
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Thumb_Setting", LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Sub SetTotalTime(Time As Integer)
        Try
            Trim_Total_Time = Time
        Catch ex As Exception
            LogsForm_Add(ex.Message & "SetTotalTimeï¼Ž" & Time.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the selection's left edge in canvas pixels, as last stored by SelectPixel.
    ''' </summary>
    Public Function GetLeft() As Integer
        Dim X As Integer
        Try
            X = Trim_Current_Left
        Catch ex As Exception
            X = 0
            LogsForm_Add(ex.Message & "GetLeft" & Trim_Current_Left.ToString, LogsSection.ErrorMsg)
        End Try
        Return X
    End Function

    Public Function GetWidth() As Integer
        Dim X As Integer
        Try
            X = Trim_Current_Width
        Catch ex As Exception
            X = 0
            LogsForm_Add(ex.Message & "GetWidth" & Trim_Current_Width.ToString, LogsSection.ErrorMsg)
        End Try
        Return X
    End Function

    ''' <summary>
    ''' Maps the left pixel to time against the canvas width minus Trim_MinWidth, the same scale
    ''' SelectPoint uses to place a start. Example: total 60000, canvas 832 and min width 32 with
    ''' left 400 give 60000 / 800 * 400 = 30000. A zero divisor yields a non-finite Double whose
    ''' conversion to Integer throws, so the catch returns 0.
    ''' </summary>
    Public Function GetStart() As Integer
        Dim X As Integer
        Try
            X = Math.Round(Trim_Total_Time / (MainCanvas.Width - Trim_MinWidth) * Trim_Current_Left)
        Catch ex As Exception
            X = 0
            LogsForm_Add(ex.Message & "GetStart", LogsSection.ErrorMsg)
        End Try
        Return X
    End Function

    ''' <summary>
    ''' Scales the pixel width against the full canvas width, e.g. 60000 / 832 * 208 = 15000. If the
    ''' conversion fails it falls back to the whole total time.
    ''' </summary>
    Public Function GetDuration() As Integer
        Dim X As Integer
        Try
            X = Math.Round(Trim_Total_Time / MainCanvas.Width * Trim_Current_Width)
        Catch ex As Exception
            X = Trim_Total_Time
            LogsForm_Add(ex.Message & "GetDuration", LogsSection.ErrorMsg)
        End Try
        Return X
    End Function

    ''' <summary>
    ''' Converts Trim_Current_Right, the pixel gap right of the selection, with the full-width
    ''' scale. With total 60000, canvas 832 and a gap of 224 it returns about 16154. A failure
    ''' returns the total time.
    ''' </summary>
    Public Function GetEnd() As Integer
        Dim X As Integer
        Try
            X = Math.Round(Trim_Total_Time / MainCanvas.Width * Trim_Current_Right)
        Catch ex As Exception
            X = Trim_Total_Time
            LogsForm_Add(ex.Message & "GetEnd", LogsSection.ErrorMsg)
        End Try
        Return X
    End Function

    ''' <summary>
    ''' Makes every line, handle and bar visible; Hide below clears the same set.
    ''' </summary>
    Public Sub Show()
        Try
            For i = 0 To ResizeLine.Count - 1
                ResizeLine(i).Visible = True
            Next
            For i = 0 To ResizePoint.Count - 1
                ResizePoint(i).Visible = True
            Next
            For i = 0 To ResizeBack.Count - 1
                ResizeBack(i).Visible = True
            Next
            ResizeBack.Item(0).Visible = True
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Show", LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Sub Hide()
        Try
            For i = 0 To ResizeLine.Count - 1
                ResizeLine(i).Visible = False
            Next
            For i = 0 To ResizePoint.Count - 1
                ResizePoint(i).Visible = False
            Next
            For i = 0 To ResizeBack.Count - 1
                ResizeBack(i).Visible = False
            Next
            ResizeBack.Item(0).Visible = False
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Hide", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the full canvas width as a pixel range starting at 0.
    ''' </summary>
    Public Sub SelectAll()
        SelectPixel(0, MainCanvas.Width)
    End Sub

    ''' <summary>
    ''' Converts times to pixels with the same two scales as GetStart and GetDuration and passes
    ''' them on. Example: canvas 832, handle 16, total 60000, start 30000 and duration 15000 give
    ''' left 800 / 60000 * 30000 = 400 and width 832 / 60000 * 15000 = 208. A duration of zero or
    ''' less leaves the selection unchanged.
    ''' </summary>
    Public Sub SelectPoint(StartTime As Integer, DurationTime As Integer)
        Try
            If DurationTime > 0 Then
                SelectPixel(((MainCanvas.Width - Trim_PointSize * 2) / Trim_Total_Time) * StartTime, (MainCanvas.Width / Trim_Total_Time) * DurationTime)
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "SelectPoint" & StartTime.ToString & "," & DurationTime.ToString & "Error", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Places every box for a selection starting at Left with the given Width and records the new
    ''' state; all drags and selections end here. With line size 1 and handle 16, (100, 200) puts
    ''' the top line at 100 with width 200, the right line at 300, the left handle at 101 and the
    ''' right handle at 284. It stores a right gap of canvas width minus 300. Only the width is
    ''' clamped here.
    ''' </summary>
    Public Sub SelectPixel(Left As Integer, Width As Integer, Optional CanvasSize As Boolean = True)
        Try
            Dim Height As Integer = MainCanvas.Height
            ' SelectAll re-enters with (0, MainCanvas.Width), so this branch is taken only when
            ' the canvas width is nonzero.
            If (Left = 0 And Width = 0 And MainCanvas.Width <> 0) Then
                SelectAll()
                Exit Sub
            End If
            ' With CanvasSize False both arguments are times, scaled here to pixels; assigning
            ' back to the Integer parameters rounds them.
            If CanvasSize = False Then
                Left = (Left / Trim_Total_Time) * MainCanvas.Width
                Width = (Width / Trim_Total_Time) * MainCanvas.Width
            End If
            ' Applied after any time conversion, so the minimum is always in pixels.
            If Width < Trim_MinWidth Then
                Width = Trim_MinWidth
            End If
            Dim i As Integer = 0
            For Each item As SizableLine In [Enum].GetValues(GetType(SizableLine))
                Select Case item
                    Case SizableLine.Top
                        ResizeLine.Item(i).Top = 0
                        ResizeLine.Item(i).Left = Left
                        ResizeLine.Item(i).Width = Width
                        ResizeLine.Item(i).Height = Trim_LineSize
                    Case SizableLine.Left
                        ResizeLine.Item(i).Top = 0
                        ResizeLine.Item(i).Left = Left
                        ResizeLine.Item(i).Width = Trim_LineSize
                        ResizeLine.Item(i).Height = Height
                    Case SizableLine.Bottom
                        ResizeLine.Item(i).Top = Height - Trim_LineSize
                        ResizeLine.Item(i).Left = Left
                        ' One pixel wider than the range so the bottom line reaches under the
                        ' right line at Left + Width.
                        ResizeLine.Item(i).Width = Width + Trim_LineSize
                        ResizeLine.Item(i).Height = Trim_LineSize
                    Case SizableLine.Right
                        ResizeLine.Item(i).Top = 0
                        ResizeLine.Item(i).Left = Left + Width
                        ResizeLine.Item(i).Width = Trim_LineSize
                        ResizeLine.Item(i).Height = Height
                End Select
                i += 1
            Next
            ' Stored after the lines are laid out and uses the possibly widened width; the drag
            ' handlers read these back through GetLeft and GetWidth.
            Trim_Current_Left = Left
            Trim_Current_Right = MainCanvas.Width - (Left + Width)
            Trim_Current_Width = Width
            ResizeBack(0).Left = Left
            ResizeBack(0).Width = Width
            ResizeBack(0).Top = Trim_BarTop
            ResizeBack(0).Height = Trim_BarHeight
            i = 0
            For Each item As SizablePoint In [Enum].GetValues(GetType(SizablePoint))
                ResizePoint.Item(i).Width = Trim_PointSize
                ResizePoint.Item(i).Height = Height
                If item = SizablePoint.Left Then
                    ' The left handle sits just inside the left line.
                    ResizePoint.Item(i).Left = Left + Trim_LineSize
                    ResizePoint.Item(i).Top = 0
                    ResizePoint.Item(i).Cursor = Cursors.SizeWE
                ElseIf item = SizablePoint.Right Then
                    ' The right handle ends flush at Left + Width, where the right line starts.
                    ResizePoint.Item(i).Left = Left + Width - Trim_PointSize
                    ResizePoint.Item(i).Top = 0
                    ResizePoint.Item(i).Cursor = Cursors.SizeWE
                End If
                i += 1
            Next
            ' Repaints at once so the lines' Paint handler redraws at the new positions.
            MainCanvas.Refresh()
        Catch ex As Exception
            Dim LogMsg = MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & "SelectPixel" & Left.ToString & "," & Width.ToString & "," & CanvasSize.ToString & "," & "Error", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the four lines, two handles and the bar on the given panel. Each line and handle is
    ''' named after its enum member because the paint and mouse handlers branch on Name. Lines get
    ''' only the paint handler; handles and bar get mouse handlers.
    ''' </summary>
    Public Sub New(MainCanvasControl As Panel)
        Try
            MainCanvas = MainCanvasControl
            ResizePoint = New CtrlPictureBox(MainCanvas)
            ResizeLine = New CtrlPictureBox(MainCanvas)
            ResizeBack = New CtrlPictureBox(MainCanvas)
            Dim i As Integer = 0
            For Each item As SizableLine In [Enum].GetValues(GetType(SizableLine))
                ResizeLine.Add()
                i = ResizeLine.Count - 1
                ResizeLine.Item(i).Name = item.ToString
                ResizeLine.Item(i).BackColor = Trim_LineColor
                AddHandler ResizeLine.Item(i).Paint, New PaintEventHandler(AddressOf ResizePoint_Paint)
                ResizeLine.Item(i).Visible = True
                MainCanvas.Controls.Add(ResizeLine.Item(i))
            Next
            i = 0
            For Each item As SizablePoint In [Enum].GetValues(GetType(SizablePoint))
                ResizePoint.Add()
                i = ResizePoint.Count - 1
                ResizePoint.Item(i).Name = item.ToString
                ResizePoint.Item(i).BackColor = Trim_PointColor
                AddHandler ResizePoint.Item(i).MouseDown, New MouseEventHandler(AddressOf ResizePoint_MouseDown)
                AddHandler ResizePoint.Item(i).MouseMove, New MouseEventHandler(AddressOf ResizePoint_MouseMove)
                AddHandler ResizePoint.Item(i).MouseUp, New MouseEventHandler(AddressOf ResizePoint_MouseUp)
                ResizePoint.Item(i).Visible = True
                MainCanvas.Controls.Add(ResizePoint.Item(i))
            Next
            ResizeBack.Add()
            ResizeBack.Item(0).BackColor = Trim_BarColor
            ResizeBack.Item(0).Visible = True
            AddHandler ResizeBack.Item(0).MouseDown, New MouseEventHandler(AddressOf ResizeBack_MouseDown)
            AddHandler ResizeBack.Item(0).MouseMove, New MouseEventHandler(AddressOf ResizeBack_MouseMove)
            AddHandler ResizeBack.Item(0).MouseUp, New MouseEventHandler(AddressOf ResizeBack_MouseUp)
            MainCanvas.Controls.Add(ResizeBack.Item(0))
            ResizeBack(0).Parent = MainCanvas
        Catch ex As Exception
            Dim LogMsg = MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & "New", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Records the grab point only when moving is allowed; otherwise MouseMove and MouseUp on the
    ''' bar do nothing.
    ''' </summary>
    Private Sub ResizeBack_MouseDown(sender As Object, e As MouseEventArgs)
        If Trim_CanMovable Then
            Try
                Trim_XYSelection.X = e.X
                Trim_XYSelection.Y = e.Y
                Trim_Back_MouseDown = True
            Catch ex As Exception
                LogsForm_Add(ex.Message & "ResizeBack_MouseDown" & "," & e.X.ToString & "," & e.Y.ToString & "," & "Error", LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shifts the whole range by the offset from the grab point, keeping its width and clamping it
    ''' to the canvas. Example: canvas 832, left 700, width 100 and offset +50 give 700 + 100 + 50
    ''' &gt; 832, so left becomes 732.
    ''' </summary>
    Private Sub ResizeBack_MouseMove(sender As Object, e As MouseEventArgs)
        If Trim_CanMovable Then
            Try
                If Trim_Back_MouseDown Then
                    Dim Left As Integer
                    Dim Width As Integer
                    Left = GetLeft()
                    Width = GetWidth()
                    If (Left + (e.X - Trim_XYSelection.X)) < 0 Then
                        Left = 0
                    ElseIf (Left + Width + (e.X - Trim_XYSelection.X)) > MainCanvas.Width Then
                        Left = MainCanvas.Width - Width
                    Else
                        Left = Left + (e.X - Trim_XYSelection.X)
                    End If
                    SelectPixel(Left, Width)
                Else
                End If
            Catch ex As Exception
                LogsForm_Add(ex.Message & "ResizeBack_MouseMove" & "," & e.X.ToString & "," & e.Y.ToString & "," & "Error", LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Ends the bar drag and repaints.
    ''' </summary>
    Private Sub ResizeBack_MouseUp(sender As Object, e As MouseEventArgs)
        If Trim_CanMovable Then
            Try
                Trim_Back_MouseDown = False
                MainCanvas.Refresh()
            Catch ex As Exception
                LogsForm_Add(ex.Message & "ResizeBack_MouseUp" & "Error", LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Attached to the edge lines, not the handles. It draws along the top edge of the Top and
    ''' Bottom boxes and the left edge of the Left and Right boxes with Trim_LineColor. sender is
    ''' late-bound, so this relies on the Name set in the constructor.
    ''' </summary>
    Private Sub ResizePoint_Paint(sender As Object, e As PaintEventArgs)
        Try
            Using LinePen As Pen = New Pen(Trim_LineColor, Trim_LineSize)
                Select Case sender.name
                    Case "Top", "Bottom"
                        e.Graphics.DrawLine(LinePen, 0, 0, sender.Width, 0)
                    Case "Left", "Right"
                        e.Graphics.DrawLine(LinePen, 0, 0, 0, sender.Height)
                End Select
            End Using
        Catch ex As Exception
            LogsForm_Add(ex.Message & "ResizePoint_Paint" & "," & sender.Name & "," & "Error", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a handle drag: highlights the pressed handle, remembers where it was grabbed and
    ''' tells listeners which side was pressed.
    ''' </summary>
    Private Sub ResizePoint_MouseDown(sender As Object, e As MouseEventArgs)
        Try
            Trim_MouseDown = True
            Trim_XYSelection.X = e.X
            Trim_XYSelection.Y = e.Y
            sender.BackColor = Trim_PointColor_Selected
            Dim objName = sender.Name
            If objName = "Left" Then
                sender.Image = Trim_LeftPointSelected
                RaiseEvent Trim_Left_MouseDown(Me, e)
            ElseIf objName = "Right" Then
                sender.Image = Trim_RightPointSelected
                RaiseEvent Trim_Right_MouseDown(Me, e)
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "ResizePoint_MouseDown" & sender.Name & "Error", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' For the left handle the right edge, Left + Width, stays fixed. If shrinking would go below
    ''' Trim_MinWidth, the left edge stops at the right edge minus the minimum. Past the canvas
    ''' start, left becomes 0 and the width absorbs the old left.
    ''' </summary>
    Private Sub ResizePoint_MouseMove(sender As Object, e As MouseEventArgs)
        Try
            If Trim_MouseDown Then
                Dim Left As Integer
                Dim Width As Integer
                Left = GetLeft()
                Width = GetWidth()
                Dim Height As Integer = MainCanvas.Height
                Dim objName = sender.Name
                If objName = "Left" Then
                    If (Width - (e.X - Trim_XYSelection.X)) >= Trim_MinWidth Then
                        If (Left + (e.X - Trim_XYSelection.X)) < 0 Then
                            Width = Width + Left
                            Left = 0
                        Else
                            Left = Left + (e.X - Trim_XYSelection.X)
                            Width = Width - (e.X - Trim_XYSelection.X)
                        End If
                    Else
                        ' Reduces to Left + Width - Trim_MinWidth. Example: left 100, width 50,
                        ' min 32 and offset +30 give left 118, width 32, with the right edge still
                        ' at 150.
                        Left = Left + (Left + Width) - (Left + (Trim_MinWidth))
                        Width = Trim_MinWidth
                    End If
                    RaiseEvent Trim_Left_MouseMove(Me, e)
                ElseIf objName = "Right" Then
                    ' For the right handle only the width changes: it is raised to Trim_MinWidth
                    ' if needed, then cut so Left + Width stays within the canvas.
                    If (Width + (e.X - Trim_XYSelection.X)) >= Trim_MinWidth Then
                        Width = Width + (e.X - Trim_XYSelection.X)
                    Else
                        Width = Trim_MinWidth
                    End If
                    If (Width + Left) <= MainCanvas.Width Then
                    Else
                        Width = MainCanvas.Width - Left
                    End If
                    RaiseEvent Trim_Right_MouseMove(Me, e)
                End If
                ' Both branches end here; a sender with any other name passes the unchanged range.
                SelectPixel(Left, Width)
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "ResizePoint_MouseMove" & sender.Name & "Error", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the normal image and background of the released handle and notifies listeners, then
    ''' clears the shared drag flag.
    ''' </summary>
    Private Sub ResizePoint_MouseUp(sender As Object, e As MouseEventArgs)
        Try
            sender.BackColor = Trim_PointColor
            Dim objName = sender.Name
            If objName = "Left" Then
                sender.Image = Trim_LeftPoint
                RaiseEvent Trim_Left_MouseUp(Me, e)
            ElseIf objName = "Right" Then
                sender.Image = Trim_RightPoint
                RaiseEvent Trim_Right_MouseUp(Me, e)
            End If
            Trim_MouseDown = False
            MainCanvas.Refresh()
        Catch ex As Exception
            LogsForm_Add(ex.Message & "ResizePoint_MouseUp" & sender.Name & "Error", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Set after the first call so the panel is disposed at most once.
    ''' </summary>
    Private disposedValue As Boolean
    ''' <summary>
    ''' Disposes the host panel passed to the constructor, and with it every control on that panel,
    ''' not only the boxes this class created.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
                MainCanvas.Dispose()
            End If
        End If
        disposedValue = True
    End Sub

    ''' <summary>
    ''' Typed list of picture boxes tied to one host panel; Add and Remove keep the list and the
    ''' panel's Controls in step.
    ''' </summary>
    Private Class CtrlPictureBox
        Inherits CollectionBase

        Private ReadOnly HostForm As Panel

        ''' <summary>
        ''' Creates a box, appends it to the list and places it on the host, returning it for setup.
        ''' </summary>
        Public Function Add() As PictureBox
            Dim cell As New PictureBox()
            Me.List.Add(cell)
            Me.HostForm.Controls.Add(cell)
            Return cell
        End Function

        Public Sub New(ByVal host As Panel)
            Me.HostForm = host
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As PictureBox
            Get
                Return CType(Me.List.Item(Index), PictureBox)
            End Get
        End Property

        ''' <summary>
        ''' Removes the most recently added box from both the panel and the list; does nothing when
        ''' the list is empty.
        ''' </summary>
        Public Sub Remove()
            If Count > 0 Then
                Me.HostForm.Controls.Remove(Item(Count - 1))
                Me.List.RemoveAt(Count - 1)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Public disposal entry; Dispose(Boolean) decides what is released.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
