' Draws a preview swatch for a ColorLinearGradient in the property grid. The bounds are cleared to
' white, filled with a horizontal gradient from ColorA on the left to ColorB on the right, and
' outlined in black.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Design
Imports System.Drawing.Drawing2D

Public Class ColorLinearGradientEditor
    Inherits UITypeEditor

    Public Overrides Function GetPaintValueSupported(context As ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Sub PaintValue(e As PaintValueEventArgs)
        ' // Clear the area
        e.Graphics.FillRectangle(Brushes.White, e.Bounds)

        Dim Gradient As ColorLinearGradient
        ' Without a context the value is not cast, and a default gradient is previewed instead.
        If IsNothing(e.Context) Then
            Gradient = New ColorLinearGradient
        Else
            Gradient = CType(e.Value, ColorLinearGradient)
        End If

        Using Pen As Pen = New Pen(Color.Black, 1.0F)

            Using MyBrush As New LinearGradientBrush(e.Bounds, Gradient.ColorA, Gradient.ColorB, LinearGradientMode.Horizontal)
                e.Graphics.FillRectangle(MyBrush, e.Bounds)
            End Using

            e.Graphics.DrawRectangle(Pen, 1, 1, e.Bounds.Width - 1, e.Bounds.Height - 1)

        End Using
    End Sub

End Class
