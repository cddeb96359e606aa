' Builds the audio filter option and picks the output audio codec for a conversion, and releases
' the object's held resources. AddAudioFilter turns a "|"-separated filter list into one " -af"
' option. Get_AudioAutoCodeName matches the input audio codec against the codec list reported for
' the output format. It returns "copy" only when the input codec is in that list and no channel,
' sample rate or bitrate override is set. Both functions log errors and return an empty string
' rather than throw.
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Management
Imports Microsoft.VisualBasic.FileIO

Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable

#Region "Variables"

#End Region

#Region "Types"
    Public Enum ClearTempPart As Integer
        All = 0
        Folder = 1
        File = 2
        UnSuccessful = 3
        Wipe = 4
    End Enum

    Public Delegate Sub Converter_LogEventHandler(ByVal Log As String)

    Public Enum InputTypeName As Integer
        Undefined = -1
        IsVideo = 0
        IsAudio = 1
        IsDVD = 2
        IsBluray = 3
        IsImage = 4
        IsPSP = 5
    End Enum

    Public Enum ProcessReadLineMethod As Integer
        ReadLine = 1
        ReadToEnd = 2
    End Enum
#End Region

#Region "Primary functions"
    ''' <summary>
    ''' Joins the non-blank "|" segments with commas. For example "volume=2| |atempo=1.5" gives "
    ''' -af volume=2,atempo=1.5". Blank or whitespace-only input gives "".
    ''' </summary>
    Private Function AddAudioFilter(ByVal Param As String) As String
        Dim ParamC As String
        Try
            If Trim(Param) = "" Then
                ParamC = ""
                Return ParamC
            End If
            Dim ParamA() As String = Split(Param, "|", -1, CompareMethod.Text)
            ParamC = ""

            For i = 0 To UBound(ParamA)
                ' A comma goes in only when text has already been collected and the current
                ' segment is non-blank, so blank segments add no empty items.
                If ParamC <> "" And Trim(ParamA(i)) <> "" Then
                    ParamC = ParamC + ","
                End If

                ParamC = ParamC + Trim(ParamA(i))
            Next

            ' Removes one trailing comma, which can come from a segment that itself ends in a
            ' comma, such as "a,|".
            If Right(ParamC, 1) = "," Then
                ParamC = Left(ParamC, Len(ParamC) - 1)
            End If

            If ParamC <> "" Then
                ParamC = " -af " + ParamC
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message + " (" + Param + ")", LogsSection.ErrorMsg)
            ParamC = ""
        End Try

        Return ParamC
    End Function
    Private Function Get_AudioAutoCodeName() As String
        Try
            Dim Temp As String = MediaTools.GetFormatInfo(_Output_Format, "audio codec")
            ' Asks for the codec list of the format's own audio codec, upper-cases it, strips the
            ' "AUDIO CODECS: " or "AUDIO CODEC: " label and splits it on commas.
            Dim CodecList As String() = Split(Replace(Replace(UCase(MediaTools.GetFormatInfo(_Output_Format, "audio codec " & UCase(Temp))), "AUDIO CODECS: ", ""), "AUDIO CODEC: ", ""), ",")
            Dim SearchCode As String

            SearchCode = _Input_AudioCodec

            ' Upper-cased so it can be compared exactly with the upper-cased list entries.
            SearchCode = UCase(SearchCode)
            SearchCode = Replace(SearchCode, "*", "")
            SearchCode = Replace(SearchCode, ") ", "")
            SearchCode = Replace(SearchCode, "", "")

            Dim GotDefault As Boolean = False
            Dim CodecListE As Integer = UBound(CodecList)

            For i = 0 To CodecListE

                If CodecList(i) = SearchCode Then
                    GotDefault = True
                    Exit For
                End If

            Next

            If GotDefault = True Then

                ' With no channel, sample rate or bitrate override, the stream can pass through
                ' unchanged.
                If _Output_AudioChannels = "" And _Output_AudioSampleRate = "" And _Output_AudioBitrate = "" Then
                    Return "copy"
                End If

                ' A "COPY" entry is never returned as a real codec, so the next entry is used
                ' instead.
                If CodecList(0) <> "COPY" Then
                    Return CodecList(0)
                Else
                    Return CodecList(1)
                End If

            Else

                If CodecList(0) = "COPY" Then
                    Return CodecList(1)
                Else
                    Return CodecList(0)
                End If

            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message + " (Get_AudioAutoCodeName)", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function
#End Region

#Region "IDisposable"
    ''' <summary>
    ''' The four fields are disposed only on an explicit Dispose call, and only the first time.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
                PS.Dispose()
                PS2.Dispose()
                BW.Dispose()
                BW2.Dispose()
            End If
        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
