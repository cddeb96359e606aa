' Turns raw media numbers into display strings: an aspect-ratio label computed from width and
' height, and a byte count string reformatted to two decimals. Both functions convert numbers to
' strings through the current culture and compare or parse those strings. Neither function lets an
' exception escape. Instead, each one passes the error message to LogsForm_Add under
' LogsSection.ErrorMsg and returns a fixed fallback string.
Partial Module MediaTools
    ''' <summary>
    ''' Calculates file/media Aspect Ratio from given dimensions
    ''' </summary>
    Public Function CalculateAspectRatio(Width As Integer, Height As Integer, ShowType As AspectShow) As String
        Try
            ' Dividing two Integers with / gives a Double, so the ratio keeps its fraction, and a
            ' zero Height yields Infinity or NaN rather than an exception. For example, 1920/1080
            ' = 1.777… rounds to 1.78 and falls through to "16:9".
            Dim RS As String = Math.Round(Width / Height, 2)
            Dim final As String = ""
            Select Case ShowType
                Case AspectShow.Modern
                    ' The labels are compared as text and use a comma decimal separator, so they
                    ' match only when the current culture formats the rounded Double that way. A
                    ' zero Width gives "0", which maps to an empty string.
                    Select Case RS
                        Case "0"
                            final = ""
                        Case "2,22"
                            final = "2.21:1"
                        Case "2,23"
                            final = "2.21:1"
                        Case "2,38"
                            final = "2.39:1"
                        Case "2,39"
                            final = "2.39:1"
                        Case "2,34"
                            final = "2.35:1"
                        Case "1,76"
                            final = "16:9"
                        Case "1,78"
                            final = "16:9"
                        Case "1,77"
                            final = "16:9"
                        Case "1,85"
                            final = "1.85:1"
                        Case "1,33"
                            final = "4:3"
                        Case "1,3"
                            final = "4:3"
                        Case "1,37"
                            final = "4:3"
                        Case Else
                            ' A ratio with no matching label is returned as the plain rounded
                            ' number, for example "2" for 2000x1000.
                            final = RS
                    End Select
                    Return final
                ' This branch uses the same table and the same results as Modern.
                Case AspectShow.ModernNo
                    Select Case RS
                        Case "0"
                            final = ""
                        Case "2,22"
                            final = "2.21:1"
                        Case "2,23"
                            final = "2.21:1"
                        Case "2,38"
                            final = "2.39:1"
                        Case "2,39"
                            final = "2.39:1"
                        Case "2,34"
                            final = "2.35:1"
                        Case "1,76"
                            final = "16:9"
                        Case "1,78"
                            final = "16:9"
                        Case "1,77"
                            final = "16:9"
                        Case "1,85"
                            final = "1.85:1"
                        Case "1,33"
                            final = "4:3"
                        Case "1,3"
                            final = "4:3"
                        Case "1,37"
                            final = "4:3"
                        Case Else
                            final = RS
                    End Select
                    Return final
                Case Else
                    ' Any other ShowType skips the label table and returns the rounded ratio
                    ' unchanged.
                    Return RS
            End Select
        Catch ex As Exception
            ' The log entry records the inputs so the failing dimensions can be seen. Callers
            ' receive the literal "ERROR!" rather than a ratio.
            LogsForm_Add(ex.Message & " (Inputs: " & Width.ToString & "x" & Height.ToString & "; Show:" & ShowType.ToString & ")", LogsSection.ErrorMsg)
            Return "ERROR!"
        End Try
    End Function

    ''' <summary>
    ''' Formats Bytes to usable value (kb, mb, gb,...)
    ''' </summary>
    Public Function BytesConvert(value As String) As String
        Try
            ' Spaces are stripped so a grouped value such as "1 024" parses as a single number.
            If value.Contains(" ") Then
                value = Replace(value, " ", "")
            End If
            ' The text is parsed and formatted with the current culture and is only rounded to two
            ' decimals, not scaled to other units.
            Dim tmp As Double = Double.Parse(value)
            Return tmp.ToString("0.00")
        Catch ex As Exception
            LogsForm_Add(ex.Message & ": " & value.ToString, LogsSection.ErrorMsg)
            ' The Integer 0 is implicitly converted, so callers receive the string "0" on any
            ' parse failure.
            Return 0
        End Try
    End Function
End Module
