' Rewrites a block of media tag text through a fixed chain of substring replacements, where the
' chain depends on a type key. It then patches individual fields through MediaTools.GetMediaInfo
' and SetMediaInfo, including turning a fractional frame rate into a decimal. Blank input and any
' failure both give back the caller's original string.
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports AudioConverter.FileHandler
Imports System.Data.SqlClient

Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable

    Private Function Translate_FFProbe_Tags(Data As String, DataType As String) As String
        Try
            Dim Translated As String = Data
            ' Whitespace-only input skips every rewrite and is returned exactly as passed in,
            ' untrimmed.
            If Trim(Translated) <> "" Then
                ' This replacement runs before the type-specific cases, so each later replacement
                ' sees its output.
                Translated = Replace(Translated, Module1.bh(Of String)(2917065434UI), Module1.bi(Of String)(3501722124UI))

                ' If DataType matches none of the three keys, only the common replacement above
                ' and the frame-rate step below run.
                Select Case DataType
                    Case Module1.bh(Of String)(15569729UI)
                        Translated = Replace(Translated, Module1.bh(Of String)(2407005112UI), Module1.bg(Of String)(1995934738UI))
                        Translated = Replace(Translated, Module1.bf(Of String)(1189015802UI), Module1.bj(Of String)(2176428716UI))
                        Translated = Replace(Translated, Module1.bj(Of String)(3850425743UI), Module1.bf(Of String)(3380497937UI))

                        ' The start time is overwritten only when its current value equals one
                        ' specific string; any other value is left alone.
                        If MediaTools.GetMediaInfo(Translated, MediaTools.MediaInfoType.START_TIME, "") = Module1.bg(Of String)(2793055317UI) Then
                            Translated = MediaTools.SetMediaInfo(Translated, MediaTools.MediaInfoType.START_TIME, Module1.bh(Of String)(1989340461UI))
                        End If

                        ' Same rule as the start time: LENGTH is replaced only on an exact match.
                        If MediaTools.GetMediaInfo(Translated, MediaTools.MediaInfoType.LENGTH, "") = Module1.bj(Of String)(1553813975UI) Then
                            Translated = MediaTools.SetMediaInfo(Translated, MediaTools.MediaInfoType.LENGTH, Module1.bi(Of String)(307630916UI))
                        End If

                    Case Module1.bg(Of String)(3190068320UI)
                        Translated = Replace(Translated, Module1.bj(Of String)(554636211UI), Module1.bg(Of String)(1198814159UI))
                        Translated = Replace(Translated, Module1.bh(Of String)(3057543072UI), Module1.bh(Of String)(1734310300UI))
                        Translated = Replace(Translated, Module1.bg(Of String)(498625901UI), Module1.bi(Of String)(2234164070UI))
                        Translated = Replace(Translated, Module1.bf(Of String)(2327911135UI), Module1.bh(Of String)(2965147401UI))
                        Translated = Replace(Translated, Module1.bi(Of String)(1916951593UI), Module1.bh(Of String)(2274064000UI))
                        ' The suffix is appended before the last replacement, so that replacement
                        ' also acts on the appended text.
                        Translated = Translated & Module1.bh(Of String)(1693764859UI)
                        Translated = Replace(Translated, Module1.bi(Of String)(2559129311UI), Module1.bh(Of String)(3830170081UI))

                    Case Module1.bf(Of String)(3465118025UI)
                        Translated = Replace(Translated, Module1.bi(Of String)(399370590UI), Module1.bg(Of String)(3996472618UI))
                        Translated = Replace(Translated, Module1.bg(Of String)(2996203678UI), Module1.bg(Of String)(204734365UI))
                        Translated = Replace(Translated, Module1.bf(Of String)(4248648576UI), Module1.bh(Of String)(1764003678UI))
                        Translated = Replace(Translated, Module1.bg(Of String)(4199620979UI), Module1.bg(Of String)(1702043202UI))
                        ' This reuses the search key from the second case but swaps in a different
                        ' replacement.
                        Translated = Replace(Translated, Module1.bg(Of String)(498625901UI), Module1.bf(Of String)(655968629UI))
                        Translated = Replace(Translated, Module1.bi(Of String)(1741870936UI), Module1.bf(Of String)(4252025462UI))
                        Translated = Replace(Translated, Module1.bg(Of String)(1405057093UI), Module1.bf(Of String)(3025133155UI))
                End Select

                ' Only a frame rate containing the separator is converted; the text before it is
                ' divided by the text after it, e.g. parts "30000" and "1001" give about 29.97.
                If InStr(MediaTools.GetMediaInfo(Translated, MediaTools.MediaInfoType.VIDEO_FPS, ""), Module1.bj(Of String)(1311601780UI), CompareMethod.Text) <> 0 Then
                    Dim FpsParts As String() = Split(MediaTools.GetMediaInfo(Translated, MediaTools.MediaInfoType.VIDEO_FPS, ""), Module1.bi(Of String)(1291571257UI), -1, CompareMethod.Text)
                    ' A zero denominator yields Infinity or NaN rather than an error, while
                    ' non-numeric parts throw and fall into the Catch.
                    Dim Fps As Double = CDbl(FpsParts(0)) / CDbl(FpsParts(1))
                    ' Double.ToString formats with the current culture, so the decimal separator
                    ' written back depends on the machine's settings.
                    Translated = MediaTools.SetMediaInfo(Translated, MediaTools.MediaInfoType.VIDEO_FPS, Fps.ToString())
                End If
            End If

            Return Translated

        Catch ex As Exception
            ' Any exception discards all rewrites made so far, not just the failing step.
            Return Data
        End Try

    End Function

End Class
