''' <summary>
''' Members of ConverterControl its callers use and no fragment holds: the converted files' info
''' by index (the default property), the media information of an input, and the bitrate helpers.
''' </summary>
Partial Public Class ConverterControl

    Private Const CodecsAudioAutoText As String = "Auto"
    Private Wave32Rf64_Enable As Boolean = False
    ' Neither the iAPI encoder nor the VBR rate control is offered here, so both stay off.
    Private IsOpr_iAPI As Boolean = False
    Private Edit_RateControl_VBR As Boolean = False
    Private _Input_AudioBitSize As String = ""

    ''' <summary>Converter(i, "OUTPUT_FILE") reads the info of the i-th converted file.</summary>
    Default Public ReadOnly Property Item(ByVal FileIndex As Int64, ByVal TagInfo As String) As String
        Get
            Return ConvertedFileInfoList(FileIndex, TagInfo)
        End Get
    End Property

    ''' <summary>The requested audio bitrate (kbit/s) in bit/s, as ffmpeg's -b:a takes it.</summary>
    Public Function Get_AudioBitrate() As Long
        Return CLng(Val(_Output_AudioBitrate)) * 1000
    End Function

    Private ReadOnly Property Re_Get_AudioBitrate As Long
        Get
            Return Get_AudioBitrate()
        End Get
    End Property

    ''' <summary>
    ''' The media information of a file, or of a title of a DVD / Blu-ray (Title "" for the whole
    ''' disc): the ID_ lines of mplayer -identify, "" when nothing could be read.
    ''' </summary>
    Public Function GetMediaInfo_RAW(ByVal InputType As InputTypeName, ByVal FilePath As String, ByVal Title As String) As String
        Try
            Dim Target As String
            Select Case InputType
                Case InputTypeName.IsDVD
                    Target = "dvd://" & Title & " -dvd-device """ & FilePath & """"
                Case InputTypeName.IsBluray
                    Target = "br://" & Title & " -bluray-device """ & FilePath & """"
                Case Else
                    Target = """" & FilePath & """"
            End Select
            Using Identify As New Process
                With Identify.StartInfo
                    .FileName = MPlayer
                    .Arguments = "-identify -frames 0 -vo null -ao null -nolirc -noconfig all " & Target
                    .UseShellExecute = False
                    .CreateNoWindow = True
                    .RedirectStandardOutput = True
                    .RedirectStandardError = True
                End With
                Identify.Start()
                Identify.StandardError.ReadToEndAsync()
                Dim Lines As New List(Of String)
                For Each Line As String In Split(Identify.StandardOutput.ReadToEnd(), vbLf)
                    If Line.StartsWith("ID_") AndAlso Not Line.StartsWith("ID_EXIT") Then Lines.Add(Line.TrimEnd(vbCr))
                Next
                Identify.WaitForExit()
                Return String.Join(vbNewLine, Lines)
            End Using
        Catch ex As Exception
            LogsForm_Add(ex.Message & " [GetMediaInfo_RAW(" & FilePath & ")]", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function

End Class
