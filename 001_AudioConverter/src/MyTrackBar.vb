Imports System.ComponentModel
Imports System.Drawing.Drawing2D

''' <summary>
''' The three colours of the slider button in one state (up, hover, down).
''' </summary>
<TypeConverter(GetType(ExpandableObjectConverter))>
Public Class ColorPack
    ''' <summary>
    ''' ToString joins the three names, so the defaults read "DimGray;White;White". Colours without
    ''' a name are written as their ARGB hex.
    ''' </summary>
    Public Property Border As Color = Color.DimGray
    Public Property Face As Color = Color.White
    Public Property Highlight As Color = Color.White

    Public Overrides Function ToString() As String
        Return Border.Name & ";" & Face.Name & ";" & Highlight.Name
    End Function
End Class

''' <summary>
''' Two colours painted as a linear gradient, written "ColorA;ColorB" (ColorLinearGradientConverter).
''' </summary>
<TypeConverter(GetType(ColorLinearGradientConverter)), Editor(GetType(ColorLinearGradientEditor), GetType(System.Drawing.Design.UITypeEditor))>
Public Class ColorLinearGradient
    ''' <summary>
    ''' Both ends default to the same colour, so the low part of the bar starts out as a flat fill.
    ''' </summary>
    Public Property ColorA As Color = Color.DeepSkyBlue
    Public Property ColorB As Color = Color.DeepSkyBlue

    Public Sub New()
    End Sub

    Public Sub New(ByVal ColorA As Color, ByVal ColorB As Color)
        Me.ColorA = ColorA
        Me.ColorB = ColorB
    End Sub

    Public Overrides Function ToString() As String
        Return ColorA.Name & ";" & ColorB.Name
    End Function
End Class

''' <summary>
''' A slider: a bar from MinValue to MaxValue (its lower part in SliderColorLow, the upper in
''' SliderColorHigh), a round button at Value, and an optional value box. Dragging or clicking
''' moves the button (JumpToMouse) and raises Scroll and ValueChanged.
''' </summary>
Public Class MyTrackBar
    Inherits Control

    ''' <summary>
    ''' Where the value box sits: Left and Right are on the sides of a horizontal bar, and at the
    ''' top and bottom of a vertical one.
    ''' </summary>
    Public Enum eValueBox
        None
        Left
        Right
    End Enum

    ''' <summary>
    ''' Value divided by this gives ValueAdjusted and the formatted box text; for example, 250 with
    ''' e100 gives 2.5.
    ''' </summary>
    Public Enum eValueDivisor
        e1 = 1
        e10 = 10
        e100 = 100
        e1000 = 1000
    End Enum

    Public Event Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Value always lies in MinValue..MaxValue and starts at 0 within 0..100.
    ''' </summary>
    Private _Value As Integer = 0
    Private _MinValue As Integer = 0
    Private _MaxValue As Integer = 100
    Private _Orientation As Orientation = Orientation.Horizontal
    ''' <summary>
    ''' Set by a left press and cleared on release. While it is set, mouse moves drag the button and
    ''' it is painted in ColorDown.
    ''' </summary>
    Private MouseIsDown As Boolean = False
    Private MouseIsOver As Boolean = False

    ''' <summary>
    ''' The colours of the button while the control is disabled. ColorDown, ColorHover and ColorUp
    ''' cover pressed, hovered and idle, in that priority.
    ''' </summary>
    Public Property AButColor As New ColorPack
    Public Property ColorDown As New ColorPack
    Public Property ColorHover As New ColorPack
    Public Property ColorUp As New ColorPack
    Public Property SliderColorHigh As New ColorLinearGradient(Color.DimGray, Color.DimGray)
    Public Property SliderColorLow As New ColorLinearGradient
    Public Property SliderSize As New Size(18, 18)
    Public Property SliderWidthHigh As Single = 8.0!
    Public Property SliderWidthLow As Single = 8.0!
    Public Property TickThickness As Single = 1.0!
    Public Property FloatValue As Boolean = False
    Public Property FloatValueFontColor As Color = Color.Lavender
    Public Property JumpToMouse As Boolean = True
    Public Property Label As String = ""
    Public Property LabelColor As Color = SystemColors.ControlText
    Public Property LabelFont As Font = New Font("Microsoft Sans Serif", 9.0!)
    Public Property LabelPadding As New Padding(3)
    Public Property ShowFocus As Boolean = False
    Public Property UpDownShow As Boolean = False
    ''' <summary>
    ''' Updated only by the Value setter. A value assigned here directly is overwritten at the next
    ''' change of Value.
    ''' </summary>
    Public Property ValueAdjusted As Single = 0.0!
    Public Property ValueBox As eValueBox = eValueBox.None
    Public Property ValueBoxBackColor As Color = Color.Transparent
    Public Property ValueBoxBorder As Color = Color.Transparent
    Public Property ValueBoxFont As Font = New Font("Microsoft Sans Serif", 8.25!)
    Public Property ValueBoxFontColor As Color = SystemColors.ControlText
    Public Property ValueBoxSize As New Size(24, 20)
    Public Property ValueDivisor As eValueDivisor = eValueDivisor.e1
    ''' <summary>
    ''' When left Nothing, the box shows the raw Value with no division.
    ''' </summary>
    Public Property ValueStrFormat As String

    Public Sub New()
        ' UserPaint with double buffering makes OnPaint draw the whole control without flicker.
        ' ResizeRedraw repaints after a resize, and the transparent style allows a
        ' Color.Transparent BackColor.
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Property MinValue As Integer
        Get
            Return _MinValue
        End Get
        Set(ByVal value As Integer)
            _MinValue = value
            ' A Value below the new minimum is pulled up through the setter, so ValueChanged is
            ' raised. For example, with Value 5 and MinValue set to 10, Value becomes 10.
            If _Value < value Then Me.Value = value
            Invalidate()
        End Set
    End Property

    Public Property MaxValue As Integer
        Get
            Return _MaxValue
        End Get
        Set(ByVal value As Integer)
            _MaxValue = value
            ' With Value 80 and MaxValue lowered to 50, Value becomes 50. If the new maximum lies
            ' below MinValue, the setter's Math.Max makes the minimum win.
            If _Value > value Then Me.Value = value
            Invalidate()
        End Set
    End Property

    Public Property Orientation As Orientation
        Get
            Return _Orientation
        End Get
        Set(ByVal value As Orientation)
            _Orientation = value
            Invalidate()
        End Set
    End Property

    Public Property Value As Integer
        Get
            Return _Value
        End Get
        Set(ByVal value As Integer)
            ' Clamped first: with a range of 0..100, setting 150 stores 100. Setting the current
            ' value returns before any repaint or event.
            value = Math.Max(_MinValue, Math.Min(_MaxValue, value))
            If value = _Value Then Exit Property
            _Value = value
            ValueAdjusted = CSng(value / ValueDivisor)
            Invalidate()
            ' ValueChanged fires only on a real change and after the repaint is queued, so
            ' handlers already read the new Value and ValueAdjusted.
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Set
    End Property

    ' The bar runs between the two half buttons, leaving room for the value box on its side.
    Private Function BarRect() As Rectangle
        ' For example, a horizontal bar 200 wide with an 18-wide button and a Right value box 24
        ' wide runs from 9 over 200 - 18 - 24 = 158 pixels. A Left box shifts the start to 33.
        ' Math.Max keeps the length at least 1, so PosToValue never divides by zero.
        Dim Box As Integer = If(ValueBox = eValueBox.None, 0, If(_Orientation = Orientation.Horizontal, ValueBoxSize.Width, ValueBoxSize.Height))
        If _Orientation = Orientation.Horizontal Then
            Return New Rectangle(SliderSize.Width \ 2 + If(ValueBox = eValueBox.Left, Box, 0), 0, Math.Max(1, Width - SliderSize.Width - Box), Height)
        End If
        Return New Rectangle(0, SliderSize.Height \ 2 + If(ValueBox = eValueBox.Left, Box, 0), Width, Math.Max(1, Height - SliderSize.Height - Box))
    End Function

    ' Horizontal bars grow to the right, vertical ones upwards.
    Private Function ValueToPos(ByVal Val As Integer) As Integer
        Dim R As Rectangle = BarRect()
        ' When MinValue equals MaxValue the button sits at the start. With range 0..100, value 25
        ' and the bar above, the position is 9 + CInt(39.5) = 49.
        Dim Part As Double = If(_MaxValue = _MinValue, 0, (Val - _MinValue) / (_MaxValue - _MinValue))
        If _Orientation = Orientation.Horizontal Then Return R.Left + CInt(Part * R.Width)
        Return R.Bottom - CInt(Part * R.Height)
    End Function

    Private Function PosToValue(ByVal P As Point) As Integer
        Dim R As Rectangle = BarRect()
        ' Outside the bar the fraction is clamped to 0..1, so dragging past either end gives
        ' MinValue or MaxValue. For example, X = 88 gives (88 - 9) / 158 = 0.5, which is value 50.
        Dim Part As Double = If(_Orientation = Orientation.Horizontal, (P.X - R.Left) / R.Width, (R.Bottom - P.Y) / R.Height)
        Part = Math.Max(0, Math.Min(1, Part))
        Return _MinValue + CInt(Math.Round(Part * (_MaxValue - _MinValue)))
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Dim R As Rectangle = BarRect()
        Dim Pos As Integer = ValueToPos(_Value)
        ' Low runs from the bar's start to the button, High from the button to the end. On a
        ' vertical bar Low is the part below the button.
        Dim Low, High As RectangleF
        If _Orientation = Orientation.Horizontal Then
            Dim Y As Single = R.Top + (R.Height - SliderWidthLow) / 2
            ' The widths are held at 1 or more because LinearGradientBrush refuses an empty
            ' rectangle; this covers the button sitting at either end.
            Low = New RectangleF(R.Left, Y, Math.Max(1, Pos - R.Left), SliderWidthLow)
            High = New RectangleF(Pos, R.Top + (R.Height - SliderWidthHigh) / 2, Math.Max(1, R.Right - Pos), SliderWidthHigh)
        Else
            Dim X As Single = R.Left + (R.Width - SliderWidthLow) / 2
            Low = New RectangleF(X, Pos, SliderWidthLow, Math.Max(1, R.Bottom - Pos))
            High = New RectangleF(R.Left + (R.Width - SliderWidthHigh) / 2, R.Top, SliderWidthHigh, Math.Max(1, Pos - R.Top))
        End If
        ' Both gradients run horizontally, even on a vertical bar.
        Using B As New LinearGradientBrush(Low, SliderColorLow.ColorA, SliderColorLow.ColorB, LinearGradientMode.Horizontal)
            e.Graphics.FillRectangle(B, Low)
        End Using
        Using B As New LinearGradientBrush(High, SliderColorHigh.ColorA, SliderColorHigh.ColorB, LinearGradientMode.Horizontal)
            e.Graphics.FillRectangle(B, High)
        End Using

        ' Disabled wins over pressed, pressed over hover, and hover over idle.
        Dim Pack As ColorPack = If(Not Enabled, AButColor, If(MouseIsDown, ColorDown, If(MouseIsOver, ColorHover, ColorUp)))
        Dim Button As Rectangle
        If _Orientation = Orientation.Horizontal Then
            ' The button is centred on Pos. Width and height are 1 less than SliderSize so the
            ' border pen stays inside the SliderSize square.
            Button = New Rectangle(Pos - SliderSize.Width \ 2, R.Top + (R.Height - SliderSize.Height) \ 2, SliderSize.Width - 1, SliderSize.Height - 1)
        Else
            Button = New Rectangle(R.Left + (R.Width - SliderSize.Width) \ 2, Pos - SliderSize.Height \ 2, SliderSize.Width - 1, SliderSize.Height - 1)
        End If
        Using B As New SolidBrush(Pack.Face), P As New Pen(Pack.Border, TickThickness)
            e.Graphics.FillEllipse(B, Button)
            e.Graphics.DrawEllipse(P, Button)
        End Using

        If Label <> "" Then
            ' The label is drawn last but one, at the padding's top-left corner, over the bar.
            TextRenderer.DrawText(e.Graphics, Label, LabelFont, New Point(LabelPadding.Left, LabelPadding.Top), LabelColor)
        End If
        If ValueBox <> eValueBox.None Then
            ' For example, Value 75 with e10 and format "0.0" shows "7.5".
            Dim Text As String = If(ValueStrFormat Is Nothing, CStr(_Value), CSng(_Value / ValueDivisor).ToString(ValueStrFormat))
            Dim BoxRect As Rectangle
            If _Orientation = Orientation.Horizontal Then
                BoxRect = New Rectangle(If(ValueBox = eValueBox.Left, 0, Width - ValueBoxSize.Width), (Height - ValueBoxSize.Height) \ 2, ValueBoxSize.Width, ValueBoxSize.Height)
            Else
                BoxRect = New Rectangle((Width - ValueBoxSize.Width) \ 2, If(ValueBox = eValueBox.Left, 0, Height - ValueBoxSize.Height), ValueBoxSize.Width, ValueBoxSize.Height)
            End If
            Using B As New SolidBrush(ValueBoxBackColor)
                e.Graphics.FillRectangle(B, BoxRect)
            End Using
            TextRenderer.DrawText(e.Graphics, Text, ValueBoxFont, BoxRect, ValueBoxFontColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End If
    End Sub

    ''' <summary>
    ''' OldValue is read before the change so the event carries both values. Scroll is raised even
    ''' when the value did not change, and after ValueChanged when it did.
    ''' </summary>
    Private Sub MoveTo(ByVal P As Point, ByVal Type As ScrollEventType)
        Dim OldValue As Integer = _Value
        Me.Value = PosToValue(P)
        RaiseEvent Scroll(Me, New ScrollEventArgs(Type, OldValue, _Value, If(_Orientation = Orientation.Horizontal, ScrollOrientation.HorizontalScroll, ScrollOrientation.VerticalScroll)))
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button <> MouseButtons.Left Then Exit Sub
        MouseIsDown = True
        ' With JumpToMouse off, a press only repaints in the pressed colours; moves while the
        ' button is held still drag the button to the pointer.
        If JumpToMouse Then MoveTo(e.Location, ScrollEventType.ThumbTrack) Else Invalidate()
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If MouseIsDown Then MoveTo(e.Location, ScrollEventType.ThumbTrack)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If Not MouseIsDown Then Exit Sub
        MouseIsDown = False
        ' The release raises EndScroll at the final pointer position. The extra Invalidate
        ' restores the hover or idle colours, because MoveTo repaints only when the value changes.
        MoveTo(e.Location, ScrollEventType.EndScroll)
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        MyBase.OnMouseEnter(e)
        ' Hover state only changes the button's colours, so a repaint is all it needs.
        MouseIsOver = True
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        MouseIsOver = False
        Invalidate()
    End Sub

End Class
