' Stands in for the third-party audio recorder control (namespace AudioSoundRecorder), which can't be had here.
' This file is the core that 002_AudioRecorder and 004_CDRipper share: the control itself, the enums both use,
' the encoder settings, Stop and GetFormattedTime. Each part's own members are in the files beside it
' (AudioSoundRecorder.Cd.vb for the CD drive). Encoding is handed on to ffmpeg.
Namespace AudioSoundRecorder

    Public Enum enumErrorCodes
        Success = 0
        ERR_GENERIC = -1
        ERR_INVALID_PARAMETER = -2
        ERR_CD_NOT_READY = -36
    End Enum

    Public Enum enumEncodingFormats
        ENCODING_FORMAT_NOCHANGE = 0
        ENCODING_FORMAT_WAV = 1
        ENCODING_FORMAT_MP3 = 2
        ENCODING_FORMAT_WMA = 3
        ENCODING_FORMAT_AAC = 4
        ENCODING_FORMAT_M4A = 5
        ENCODING_FORMAT_AIFF = 6
        ENCODING_FORMAT_FLAC = 8
        ENCODING_FORMAT_OGG = 19
    End Enum

    Public Enum enumMp3EncodeModes
        MP3_ENCODE_PRESETS = 0
        MP3_ENCODE_CBR = 1
    End Enum

    Public Enum enumMp3EncodePresets
        MP3_PRESET_STANDARD = 0
        MP3_PRESET_MEDIUM = 1
        MP3_PRESET_EXTREME = 2
    End Enum

    ''' <summary>The MP3 encoder settings.</summary>
    Partial Public Class EncodeMp3Settings
        Public Property EncodeMode As enumMp3EncodeModes = enumMp3EncodeModes.MP3_ENCODE_PRESETS
        Public Property Preset As enumMp3EncodePresets = enumMp3EncodePresets.MP3_PRESET_STANDARD
        Public Property CBR As Integer = 128

        ' ffmpeg arguments for these settings (presets as LAME's VBR qualities).
        Friend Function FfmpegArguments() As String
            If EncodeMode = enumMp3EncodeModes.MP3_ENCODE_CBR Then Return "-c:a libmp3lame -b:a " & CBR & "k"
            Select Case Preset
                Case enumMp3EncodePresets.MP3_PRESET_MEDIUM : Return "-c:a libmp3lame -q:a 4"
                Case enumMp3EncodePresets.MP3_PRESET_EXTREME : Return "-c:a libmp3lame -q:a 0"
                Case Else : Return "-c:a libmp3lame -q:a 2"
            End Select
        End Function
    End Class

    ''' <summary>The output formats and their settings.</summary>
    Partial Public Class EncodeFormatsSettings
        Public Property ForCdRipping As enumEncodingFormats = enumEncodingFormats.ENCODING_FORMAT_WAV
        Public ReadOnly Property MP3 As New EncodeMp3Settings

        ' ffmpeg codec arguments for a format.
        Friend Function FfmpegArguments(Format As enumEncodingFormats) As String
            Select Case Format
                Case enumEncodingFormats.ENCODING_FORMAT_MP3 : Return MP3.FfmpegArguments()
                Case enumEncodingFormats.ENCODING_FORMAT_WMA : Return "-c:a wmav2 -b:a 128k"
                Case enumEncodingFormats.ENCODING_FORMAT_AAC, enumEncodingFormats.ENCODING_FORMAT_M4A : Return "-c:a aac -b:a 192k"
                Case enumEncodingFormats.ENCODING_FORMAT_AIFF : Return "-c:a pcm_s16be -f aiff"
                Case enumEncodingFormats.ENCODING_FORMAT_FLAC : Return "-c:a flac"
                Case enumEncodingFormats.ENCODING_FORMAT_OGG : Return "-c:a libvorbis -q:a 5"
                Case Else : Return "-c:a pcm_s16le -f wav"
            End Select
        End Function
    End Class

    ''' <summary>The control. The forms add it with Controls.Add; it draws nothing of its own.</summary>
    Partial Public Class AudioSoundRecorder
        Inherits Control

        Public ReadOnly Property EncodeFormats As New EncodeFormatsSettings

        ' Recording's stop (002) and CD ripping's stop (004) are each implemented in their own file.
        Partial Private Sub OnStopping()
        End Sub
        Partial Private Sub OnCdStopping()
        End Sub

        ''' <summary>Stops what the control is doing: a recording or a CD rip.</summary>
        Public Function [Stop]() As enumErrorCodes
            OnStopping()
            OnCdStopping()
            Return enumErrorCodes.Success
        End Function

        ''' <summary>Formats milliseconds as mm:ss, hh:mm:ss with ShowHours, and .fff with ShowMilliseconds.</summary>
        Public Function GetFormattedTime(nTimeMs As Integer, bShowHours As Boolean, bShowMilliseconds As Boolean) As String
            Dim Time As TimeSpan = TimeSpan.FromMilliseconds(Math.Max(nTimeMs, 0))
            Dim Text As String = If(bShowHours, CInt(Math.Floor(Time.TotalHours)).ToString("00") & ":" & Time.Minutes.ToString("00"), CInt(Math.Floor(Time.TotalMinutes)).ToString("00")) & ":" & Time.Seconds.ToString("00")
            If bShowMilliseconds Then Text &= "." & Time.Milliseconds.ToString("000")
            Return Text
        End Function

    End Class

End Namespace
