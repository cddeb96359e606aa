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
    ''' The media information of a file (read by ffprobe), or of a title of a DVD / Blu-ray (Title ""
    ''' for the whole disc, read by mplayer -identify): the ID_ lines of mplayer -identify, the source
    ''' paths and the row's edit values still unset; "" when nothing could be read.
    ''' </summary>
    Public Function GetMediaInfo_RAW(ByVal InputType As InputTypeName, ByVal FilePath As String, ByVal Title As String) As String
        Try
            Dim Lines As New List(Of String)
            Select Case InputType
                Case InputTypeName.IsDVD, InputTypeName.IsBluray
                    Dim Target As String = "dvd://" & Title & " -dvd-device """ & FilePath & """"
                    If InputType = InputTypeName.IsBluray Then Target = "br://" & Title & " -bluray-device """ & FilePath & """"
                    For Each Line As String In Split(ReadProgramOutput(MPlayer, "-identify -frames 0 -vo null -ao null -nolirc -noconfig all " & Target), vbLf)
                        If Line.StartsWith("ID_") AndAlso Not Line.StartsWith("ID_EXIT") Then Lines.Add(Line.TrimEnd(vbCr))
                    Next
                    ' A disc is known by its VIDEO_TS.IFO / INDEX.BDMV (MediaTools.GetMediaType).
                    If Lines.Count > 0 Then Lines.Add(MediaLabel.FilenameIDLabel & IO.Path.Combine(FilePath, If(InputType = InputTypeName.IsDVD, "VIDEO_TS.IFO", "INDEX.BDMV")))
                Case Else
                    ' ffprobe's flat report: streams_stream_0_codec_type="audio", format_tags_title="..."
                    Dim Info As New Dictionary(Of String, String)
                    For Each Line As String In Split(ReadProgramOutput(FFProbe, "-v error -show_format -show_streams -of flat=s=_ """ & FilePath & """"), vbLf)
                        If Line.IndexOf("=") > 0 Then Info(Line.Substring(0, Line.IndexOf("="))) = Line.Substring(Line.IndexOf("=") + 1).Trim(CChar(vbCr), """"c)
                    Next
                    If Not Info.ContainsKey("format_duration") Then Return ""
                    Lines.AddRange({MediaLabel.FilenameIDLabel & FilePath, MediaLabel.DemuxerIDLabel & Info("format_format_name"), MediaLabel.LengthLABEL & Info("format_duration"), MediaLabel.SeekableLABEL & "1", MediaLabel.DVDCurrentTitleLABEL & "0"})
                    Dim AudioID As Integer = 0
                    Dim TagPrefix As String = "format_tags_"
                    For Each Key As String In Info.Keys.Where(Function(K) K.EndsWith("_codec_type")).ToList()
                        Dim S As String = Key.Replace("codec_type", "")
                        If Info(Key) = "audio" Then
                            Lines.AddRange({MediaLabel.AudioTrackIDLabel & AudioID, MediaLabel.AudioCodecLABEL & Info(S & "codec_name"), MediaLabel.AudioFormatLABEL & Info(S & "codec_tag_string"),
                                            MediaLabel.AudioBitRateLABEL & Val(If(IsNumeric(Info(S & "bit_rate")), Info(S & "bit_rate"), Info("format_bit_rate"))),
                                            MediaLabel.AudioRateLABEL & Info(S & "sample_rate"), MediaLabel.AudioNChLABEL & Info(S & "channels")})
                            ' Ogg keeps its tags (Vorbis comments) in the audio stream, not in the format.
                            If AudioID = 0 AndAlso Not Info.Keys.Any(Function(K) K.StartsWith("format_tags_")) Then TagPrefix = S & "tags_"
                            AudioID += 1
                        ElseIf Info(Key) = "video" AndAlso Info(S & "disposition_attached_pic") <> "1" Then
                            Lines.AddRange({MediaLabel.VideoFormatLABEL & Info(S & "codec_name"), MediaLabel.VideoCodecLABEL & Info(S & "codec_name"), MediaLabel.VideoWidthLABEL & Info(S & "width"),
                                            MediaLabel.VideoHeightLABEL & Info(S & "height"), MediaLabel.VideoFPSLABEL & Val(Info(S & "avg_frame_rate")), MediaLabel.VideoCodecASPECT & Info(S & "display_aspect_ratio")})
                        End If
                    Next
                    Dim Tags As List(Of String) = Info.Keys.Where(Function(K) K.StartsWith(TagPrefix)).ToList()
                    For i As Integer = 0 To Tags.Count - 1
                        Lines.Add(MediaLabel.ClipInfoNameLabel & i & MediaLabel.ClipInfoSuffixLABEL & Tags(i).Substring(TagPrefix.Length))
                        Lines.Add(MediaLabel.ClipInfoValueLABEL & i & MediaLabel.ClipInfoSuffixLABEL & Info(Tags(i)))
                    Next
                    Lines.Add(MediaLabel.ClipInfoTotalLABEL & Tags.Count)
            End Select
            If Lines.Count = 0 Then Return ""
            ' The row's edits, none yet (FrmEdit sets them with SetMediaInfo), for files and disc titles alike.
            Lines.AddRange({MediaLabel.AppTrimStartLABEL & "-1", MediaLabel.AppTrimDurationLABEL & "-1", MediaLabel.AppAudioVolumeLABEL & "0", MediaLabel.AppAudioEQValueLABEL & "-auto", MediaLabel.AppAudioEQPresetLABEL, MediaLabel.AppAudioChannelsLABEL & MediaTools.AudioChannels_Type.Stereo})
            Lines.AddRange({MediaLabel.SourceMediaPathLABEL & FilePath, MediaLabel.OriginalMediaPathLABEL & FilePath})
            Return String.Join(vbNewLine, Lines)
        Catch ex As Exception
            LogsForm_Add(ex.Message & " [GetMediaInfo_RAW(" & FilePath & ")]", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function

    ''' <summary>What a program prints on its standard output.</summary>
    Private Function ReadProgramOutput(ByVal Program As String, ByVal Arguments As String) As String
        Using Probe As New Process
            With Probe.StartInfo
                .FileName = Program
                .Arguments = Arguments
                .UseShellExecute = False
                .CreateNoWindow = True
                .RedirectStandardOutput = True
                .RedirectStandardError = True
            End With
            Probe.Start()
            Probe.StandardError.ReadToEndAsync()
            Dim Output As String = Probe.StandardOutput.ReadToEnd()
            Probe.WaitForExit()
            Return Output
        End Using
    End Function

End Class
