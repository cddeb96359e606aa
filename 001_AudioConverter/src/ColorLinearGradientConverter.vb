' Converts between text and ColorLinearGradient values for property grids, and lets the grid
' rebuild a gradient from its two expanded color sub-properties. Text is split on semicolons, each
' piece is parsed by the standard Color converter, and exactly two colors must result. Any failure
' is logged and rethrown as an ArgumentException. Conversion to text uses the gradient's own
' ToString, so that output and the semicolon split must agree for round trips.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.ComponentModel
Imports System.Globalization

Friend Class ColorLinearGradientConverter
    Inherits ExpandableObjectConverter

    Public Overrides Function GetCreateInstanceSupported(context As ITypeDescriptorContext) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The grid calls this after a sub-property edit because GetCreateInstanceSupported returns
    ''' True. The dictionary keys must match the property names ColorA and ColorB.
    ''' </summary>
    Public Overrides Function CreateInstance(context As ITypeDescriptorContext, propertyValues As System.Collections.IDictionary) As Object
        Dim NewClass As New ColorLinearGradient
        NewClass.ColorA = CType(propertyValues.Item("ColorA"), Color)
        NewClass.ColorB = CType(propertyValues.Item("ColorB"), Color)
        Return NewClass
    End Function

    Public Overrides Function CanConvertFrom(context As ITypeDescriptorContext, sourceType As Type) As Boolean
        If (sourceType Is GetType(String)) Then
            Return True
        End If
        Return MyBase.CanConvertFrom(context, sourceType)
    End Function

    Public Overrides Function ConvertFrom(context As ITypeDescriptorContext, culture As CultureInfo, value As Object) As Object
        If TypeOf value Is String Then
            Try
                Dim ColorList As New List(Of Color)
                ' For example, "Red;Blue" yields a two-color gradient, while "Red" or
                ' "Red;Green;Blue" fails the count check and ends in the catch.
                For Each Text As String In Split(CStr(value), ";")
                    ColorList.Add(CType(TypeDescriptor.GetConverter(GetType(Color)).ConvertFromString(Text), Color))
                Next
                If IsNothing(ColorList) Then Throw New ArgumentException
                If ColorList.Count <> 2 Then Throw New ArgumentException
                Return New ColorLinearGradient(ColorList(0), ColorList(1))
            Catch ex As Exception
                MainModule.LogsForm_Add(ex.Message & " - ConvertFrom StringToLinearGradient", MainModule.LogsSection.ErrorMsg)
                Throw New ArgumentException(String.Format("Cant convert from '{0}' to 'ColorLinearGradient'", CStr(value)))
            End Try
        End If
        ' Input that is not a string is not passed to the base converter; it yields a default
        ' gradient instead.
        Return New ColorLinearGradient
    End Function

    Public Overrides Function ConvertTo(context As ITypeDescriptorContext, culture As CultureInfo, value As Object,
                                        destinationType As Type) As Object
        If destinationType Is GetType(String) Then
            If TypeOf value Is ColorLinearGradient Then
                Return CType(value, ColorLinearGradient).ToString
            End If
        End If
        Return MyBase.ConvertTo(context, culture, value, destinationType)
    End Function

End Class
