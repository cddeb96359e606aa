' Builds the ffmpeg command-line arguments for one conversion from this control's input, output
' and edit fields, and returns them as one string. Options are added in a fixed order: the input,
' format flags, audio filters, trim, audio codec, channels, sample rate, bitrate, stream
' selection, and finally the quoted output path. Along the way it overwrites several fields in
' place: the MediaInfo-style input sample rate and channels, the output codec name, the trim
' duration and Wave32Rf64_Enable. A later call therefore starts from these changed values. Any
' exception is shown in a message box and logged, and the method returns an empty string.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports RsABHsftQWPoXaHuuLKJXRHuKiYM

Partial Public Class ConverterControl : Inherits EventArgs : Implements IDisposable

#Region "   FFMpeg  "
    ''' <summary>
    ''' Every option is added with a leading space, so the pieces join without separators. The catch
    ''' block below turns any failure, such as a non-numeric value passed to Convert.ToInt32, into a
    ''' logged error and an empty result.
    ''' </summary>
    Private Function Get_FFMpegParameter() As String
        Dim FFMpegParameter As String = ""

        Try
            Dim FFMpeg_Video_Audio As String
            Dim FFMpeg_Video_Audio_Map As String
            Dim FFMpeg_Video_Codec As String
            Dim FFMpeg_Audio_Codec As String
            Dim FFMpeg_Audio_Channels As String
            Dim FFMpeg_Trim_Duration As String
            Dim FFMpeg_Trim_Start As String
            Dim FFMpeg_AudioFilters As String
            Dim FFMpeg_Video_Format As String
            Dim FFMpeg_Video_FPS As String
            Dim FFMpeg_Other_Args As String
            Dim FFMpeg_AudioEQ As String
            Dim AudioChannels As String
            Dim MP4Box_Segments As String
            Dim AudioEffects() As String
            Dim sngVolume As Double
            Dim AudioChannelsString As String
            Dim BitSize As Integer
            Dim IntRateOutput As Integer
            Dim strCodecOutput As UInteger
            Dim AuthorsIsActivate As Activate.LicenseReportType
            Dim CheckerStr As String
            Dim IndexSplit As Integer

            ' The input comes first, so every option appended below applies to the output; -y
            ' overwrites an existing output, as nothing answers ffmpeg's question.
            FFMpegParameter += String.Concat(" -hide_banner -y -i """, _Input_FileName, """")

            ' Only WAV and MP4 get extra container flags. For MP4, "-movflags faststart" is
            ' ffmpeg's option for moving the index to the front of the file.
            Select Case _Output_Format
                Case "WAV"
                    FFMpegParameter += " -fflags +bitexact"
                Case "MP4"
                    FFMpegParameter += " -fflags +bitexact"
                    FFMpegParameter += " -movflags faststart"
            End Select

            'MediaInfo option commands
            If _Input_AudioSampleRate.IndexOf("Hz or kHz") <> -1 Then
                ' Keeps the text before the last space, so only the part before the trailing unit
                ' word remains in the field.
                CheckerStr = _Input_AudioSampleRate
                IndexSplit = CheckerStr.LastIndexOf(" ")
                CheckerStr = CheckerStr.Substring(0, IndexSplit)
                _Input_AudioSampleRate = CheckerStr
            End If
            ' Same trimming for channels, e.g. "2 Channels" becomes "2". This lets the value be
            ' passed to -ac later.
            If _Input_AudioChannels.IndexOf(" Channels") <> -1 Then
                CheckerStr = _Input_AudioChannels
                IndexSplit = CheckerStr.LastIndexOf(" ")
                CheckerStr = CheckerStr.Substring(0, IndexSplit)
                _Input_AudioChannels = CheckerStr
            End If

            ' The auto choice is replaced here by a concrete codec name. The codec branches below
            ' match on concrete names, not on the auto text.
            If _Output_AudioCodec = CodecsAudioAutoText Then
                _Output_AudioCodec = Get_AudioAutoCodeName()
            End If

            'Is microsoft wave64 format
            If _Edit_Trim_Duration > 0 Then
                ' Applies only when a trim duration is set and the codec is one of these PCM or
                ' ADPCM names. For a .w64 or .rf64 output, the duration is integer-divided by 3,
                ' e.g. 90 becomes 30, and Wave32Rf64_Enable is set.
                If _Output_AudioCodec = "PCM Signed 16" _
                OrElse _Output_AudioCodec = "PCM Signed 24" _
                OrElse _Output_AudioCodec = "PCM Signed 32" _
                OrElse _Output_AudioCodec = "PCM Unsigned 8" _
                OrElse _Output_AudioCodec = "PCM Float 32" _
                OrElse _Output_AudioCodec = "PCM Float 64" _
                OrElse _Output_AudioCodec = "ADPCM IMA WAV" Then
                    If Output_FileName.EndsWith(".w64") Then
                        _Edit_Trim_Duration = CLng(_Edit_Trim_Duration) \ 3
                        Wave32Rf64_Enable = True
                    ElseIf Output_FileName.EndsWith(".rf64") Then
                        _Edit_Trim_Duration = CLng(_Edit_Trim_Duration) \ 3
                        Wave32Rf64_Enable = True
                    End If
                End If
            End If

            'Utils and options
            Select Case _Output_Format
                ' For FLAC, "Keep Ori" takes the bit size and sample rate from the input fields.
                ' Other values must parse as integers, or the catch below handles the exception.
                Case "FLAC Encoder"
                    strCodecOutput = q.ComputeStringHash(_Output_AudioCodec)
                    Select Case CStr(_Output_AudioBitSize)
                        Case "Keep Ori"
                            If _Output_AudioCodec = "Vorbis Encoder" Then
                                BitSize = Convert.ToInt32(_Output_AudioBitSize)
                            Else
                                BitSize = Convert.ToInt32(_Input_AudioBitSize)
                            End If
                        Case CodecsAudioAutoText
                            BitSize = "16"
                        Case Else
                            BitSize = Convert.ToInt32(_Output_AudioBitSize)
                    End Select

                    If _Output_AudioSampleRate = "Keep Ori" Then
                        IntRateOutput = Convert.ToInt32(_Input_AudioSampleRate)
                    Else
                        IntRateOutput = Convert.ToInt32(_Output_AudioSampleRate)
                    End If
                Case "M4A Encoder"
                    If CStr(_Output_AudioBitrate) = "Keep Ori" Then
                        IntRateOutput = Convert.ToInt32(_Input_AudioBitrate)
                    Else
                        IntRateOutput = Convert.ToInt32(_Output_AudioBitrate)
                    End If

                Case Else
                    ' strCodecOutput, computed here or in the FLAC branch, picks the codec case
                    ' further down.
                    strCodecOutput = q.ComputeStringHash(_Output_AudioCodec)
            End Select

            FFMpeg_Video_Codec = "copy"
            FFMpeg_Audio_Codec = ""
            FFMpeg_Audio_Channels = ""
            FFMpeg_AudioFilters = ""
            ' The channel mode the editor stored; Stereo keeps the sound as it is.
            Select Case _Edit_Audio_Channels
                Case AudioChannels_Type.Mono : FFMpeg_AudioFilters = "aformat=channel_layouts=mono"
                Case AudioChannels_Type.Karaoke : FFMpeg_AudioFilters = "stereotools=mlev=0.015625"
                Case AudioChannels_Type.ExtraStereo : FFMpeg_AudioFilters = "extrastereo"
            End Select
            FFMpeg_Video_Format = ""
            FFMpeg_Video_FPS = ""
            FFMpeg_Other_Args = ""
            AudioChannelsString = ""
            AudioChannels = _Output_AudioChannels
            MP4Box_Segments = ""

            'Filters for the audio transformation
            If _Edit_AudioEqualizer <> "" AndAlso _Edit_AudioEqualizer.IndexOf("-auto") = -1 Then
                ' The ten gains (dB) the editor stores, "b1,...,b10", for MPlayer's ten octave bands
                ' from 31.25 Hz to 16 kHz, each an octave wide; fewer than 10 values throw.
                AudioEffects = Split(_Edit_AudioEqualizer, ",", -1, CompareMethod.Text)
                FFMpeg_AudioEQ = ""
                For Band As Integer = 0 To 9
                    ' Band n is centred at 31.25 × 2^n Hz, e.g. band 3 gives
                    ' "equalizer=f=250:t=o:w=1:g=" followed by the fourth stored gain. The
                    ' invariant culture keeps the decimal point in "31.25" whatever the system
                    ' locale.
                    FFMpeg_AudioEQ = String.Concat(FFMpeg_AudioEQ, If(Band = 0, "", ","), "equalizer=f=", (31.25 * 2 ^ Band).ToString(Globalization.CultureInfo.InvariantCulture), ":t=o:w=1:g=", AudioEffects(Band))
                Next
                If FFMpeg_AudioEQ Is Nothing Then FFMpeg_AudioEQ = ""
            End If

            If _Edit_Audio_Volume > 0 Then
                ' Converts a percentage boost to a gain factor, e.g. 50 gives 150 / 100 = 1.5.
                ' Zero or negative input keeps the level (1).
                sngVolume = Convert.ToDouble(_Edit_Audio_Volume + 100) / Convert.ToDouble(100)
            Else
                sngVolume = 1
            End If

            'Trim option
            FFMpeg_Trim_Start = ""
            FFMpeg_Trim_Duration = ""
            ' -ss is added only for a positive start time; a start of 0 adds nothing.
            If _Edit_Trim_Start > 0.0 Then FFMpeg_Trim_Start = String.Concat(" -ss ", MediaTools.Convert_TimeSecToHHMMSS(_Edit_Trim_Start, False))

            ' A duration of -1 means no limit, so no -t option is added.
            If _Edit_Trim_Duration <> -1 Then FFMpeg_Trim_Duration = String.Concat(" -t ", MediaTools.Convert_TimeSecToHHMMSS(_Edit_Trim_Duration, False))

            ' Read once here; the licence state is used only when the bitrate for audio input is
            ' chosen below.
            AuthorsIsActivate = Activate.App_IsActivated

            ' Empty parts are skipped by AddAudioFilter, e.g. no equalizer and volume 50 pass
            ' "||volume=1.5", which gives " -af volume=1.5".
            Dim NewAudioFilters1 As String = AddAudioFilter(String.Concat(FFMpeg_AudioEQ, "|", FFMpeg_AudioFilters, "|volume=", sngVolume.ToString(Globalization.CultureInfo.InvariantCulture)))
            Dim NewAudioFilters2 As String
            Dim NewVideoFilters As String
            Dim GetInputFormatType As InputTypeName = _Input_FormatType

            NewAudioFilters2 = NewAudioFilters1
            NewVideoFilters = ""

            'Method custom
            FFMpegParameter += NewAudioFilters2
            ' Duration is appended before start; both apply to the output.
            FFMpegParameter += FFMpeg_Trim_Duration
            FFMpegParameter += FFMpeg_Trim_Start
            FFMpegParameter += NewVideoFilters
            FFMpegParameter += FFMpeg_Other_Args

            'Codec Video
            Select Case GetInputFormatType
                Case InputTypeName.IsVideo, InputTypeName.IsImage
                    If InputTypeName.IsImage = _Input_FormatType Then
                        FFMpeg_Video_Codec = "-vn"
                        FFMpeg_Video_Audio_Map = ""
                        FFMpeg_Video_FPS = ""
                        FFMpeg_Trim_Start = " -ss 00:00:00.000"
                        FFMpeg_Trim_Duration = " -t 00:00:01.500"
                    End If
            End Select

            Dim BitRateEQ_Output As Boolean = False
            Dim CodecsInsteadOfCodecs As Boolean = False
            ' The branch depends on the value computed earlier from the codec name. A value
            ' matching no case adds no -c:a, and ffmpeg then uses its default encoder for the
            ' output's extension.
            Select Case strCodecOutput
                Case 1861143258UI 'Audio Codecs AAC
                    FFMpegParameter += " -c:a aac"

                    ' When not IsOpr_iAPI, the AAC bitrate is handled here. BitRateEQ_Output is
                    ' then set so that the audio-input step below does not add a second -b:a.
                    ' "Keep Ori", VBR rate control and the auto choice add no -b:a.
                    If IsOpr_iAPI = False Then
                        BitRateEQ_Output = True

                        If CStr(_Output_AudioBitrate) = "Keep Ori" Then
                        ElseIf Edit_RateControl_VBR Then
                        Else
                            If CStr(_Output_AudioBitrate) = CodecsAudioAutoText Then
                            Else
                                FFMpegParameter += String.Concat(" -b:a ", CStr(Me.Get_AudioBitrate) & "")
                            End If
                        End If

                    End If

                Case 2167361649UI 'Audio Codecs MP3
                    FFMpegParameter += " -c:a libmp3lame"

                Case 3540447563UI 'Audio Codecs Others
                    ' The codec name is lowercased and passed to ffmpeg as the encoder name as it
                    ' stands.
                    FFMpegParameter += " -c:a " & LCase(_Output_AudioCodec)

                Case 3701776333UI, 3706716075UI, 88055096UI 'Audio Codecs WAV
                    ' Only "-c:a " is written here; the encoder name is mapped and appended after
                    ' this Select.
                    FFMpegParameter += " -c:a "
                    CodecsInsteadOfCodecs = True
            End Select

            If CodecsInsteadOfCodecs Then
                ' Spaces become underscores before the name is mapped, e.g. "PCM Signed 24"
                ' becomes "PCM_Signed_24", then "PCM_S24LE". The field itself keeps the mapped
                ' name.
                _Output_AudioCodec = Replace(_Output_AudioCodec, " ", "_")
                Select Case _Output_AudioCodec
                    Case "ADPCM_IMA_WAV"
                        _Output_AudioCodec = "ADPCM_IMA_WAV"
                    Case "PCM_Float_32"
                        _Output_AudioCodec = "PCM_F32LE"
                    Case "PCM_Float_64"
                        _Output_AudioCodec = "PCM_F64LE"
                    Case "PCM_Signed_16"
                        _Output_AudioCodec = "PCM_S16LE"
                    Case "PCM_Signed_24"
                        _Output_AudioCodec = "PCM_S24LE"
                    Case "PCM_Signed_32"
                        _Output_AudioCodec = "PCM_S32LE"
                    Case "PCM_Unsigned_8"
                        _Output_AudioCodec = "PCM_U8"
                    Case Else
                        If _Output_AudioCodec.StartsWith("PCM") Then
                            _Output_AudioCodec = Mid$(_Output_AudioCodec, 5)
                            _Output_AudioCodec = "PCM_" & _Output_AudioCodec
                        End If
                End Select
                ' ffmpeg's encoder names are lower case ("pcm_s24le").
                FFMpegParameter += LCase(_Output_AudioCodec)
            End If

            'Audio bitrate Freq Bit_Size Channels
            If _Output_Format = "FLAC Encoder" Then  'FFMpeg
                ' For FLAC, "Keep Ori" copies the input channel count, which was already trimmed
                ' to a number above. An empty or auto value leaves channels out.
                If AudioChannels = "Keep Ori" Then
                    AudioChannelsString = _Input_AudioChannels
                ElseIf AudioChannels = "" Or AudioChannels = CodecsAudioAutoText Then
                Else
                    AudioChannelsString = AudioChannels
                End If

            ElseIf _Output_Format = "WAV" Then 'MW5 or FFMpeg
                ' Val turns "2" into 2, giving " -ac 2". "Keep Ori", the auto text or an empty
                ' value give 0, so no -ac is added and ffmpeg keeps the source layout.
                AudioChannels = If(Val(AudioChannels) > 0, String.Concat(" -ac ", AudioChannels), "")

            ElseIf _Output_Format = "M4A Encoder" Then 'FFMpeg
                AudioChannels = If(Val(AudioChannels) > 0, String.Concat(" -ac ", AudioChannels), "")
            ElseIf _Output_Format = "MKV" Then
                AudioChannels = If(Val(AudioChannels) > 0, String.Concat(" -ac ", AudioChannels), "")

            Else 'MW5 or FFMpeg
                ' For the remaining formats, an empty choice falls back to the input channel
                ' count. Any other value is passed to -ac as written.
                If AudioChannels = "" Then
                    AudioChannelsString = _Input_AudioChannels
                Else
                    AudioChannels = String.Concat(" -ac ", AudioChannels)
                End If
            End If

            ' Adds the " -ac" text built by the non-FLAC branches; the auto text is filtered out
            ' here.
            If AudioChannels <> "" And AudioChannels <> CodecsAudioAutoText Then FFMpegParameter += AudioChannels

            ' Adds the channel count chosen in the FLAC or fallback branch.
            If AudioChannelsString <> "" Then
                FFMpegParameter += String.Concat(" -ac ", AudioChannelsString)
            End If
            ' -ar is added only for a positive numeric rate, e.g. "44100" gives " -ar 44100".
            ' "Keep Ori" gives 0, so the input rate is kept.
            If Val(_Output_AudioSampleRate) > 0 Then FFMpegParameter += String.Concat(" -ar ", CLng(Val(_Output_AudioSampleRate)))

            FFMpegParameter += FFMpeg_Other_Args

            'The case is to Audio Format
            Select Case GetInputFormatType

                ' For audio input, -vn drops video streams such as embedded cover art. The bitrate
                ' is added here unless the AAC branch already added it.
                Case InputTypeName.IsAudio
                    FFMpeg_Video_Audio = " -vn "
                    FFMpeg_Video_Audio_Map = ""
                    If BitRateEQ_Output = False Then

                        ' Both licence states add -b:a from Re_Get_AudioBitrate. "Keep Ori" and
                        ' the auto choice add none.
                        If AuthorsIsActivate = Activate.LicenseReportType.Activated Then
                            If CStr(_Output_AudioBitrate) = "Keep Ori" Then
                            Else
                                If CStr(_Output_AudioBitrate) = CodecsAudioAutoText Then
                                Else
                                    FFMpegParameter += String.Concat(" -b:a ", CStr(Re_Get_AudioBitrate) & "")
                                End If
                            End If

                        Else
                            If CStr(_Output_AudioBitrate) = "Keep Ori" Then
                            Else
                                If CStr(_Output_AudioBitrate) = CodecsAudioAutoText Then
                                Else
                                    FFMpegParameter += String.Concat(" -b:a ", CStr(Re_Get_AudioBitrate) & "")
                                End If
                            End If
                        End If
                    End If

                Case Else
                    ' Video and image inputs also get -vn, so only audio reaches the output.
                    FFMpeg_Video_Audio = " -vn"

                    FFMpeg_Video_Audio_Map = ""
                    FFMpeg_Video_FPS = ""
            End Select


            FFMpegParameter += FFMpeg_Video_Format
            FFMpegParameter += FFMpeg_Video_Audio
            FFMpegParameter += FFMpeg_Video_Audio_Map

            'Output File
            FFMpegParameter += String.Concat(" """, _Output_FileName, """")

            Return FFMpegParameter

        Catch ex As Exception
            ' The log entry holds the partial argument string built so far, which shows how far
            ' the build got before the failure.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(String.Concat(ex.Message, vbNewLine, FFMpegParameter, vbNewLine), MainModule.LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function
#End Region

End Class
