' Stands in for the commercial audio editor control (namespace AudioSoundEditor) that
' 002_AudioRecorder hosts in its wave panel. Only the members the recorder calls are here.
' The sound is held in memory as Single samples per channel: loading, the waveform view and
' selection, copy, paste, delete, remove silence, undo and amplify work on those samples in
' managed code. WAV files (PCM 8/16/24/32 bits, float) are read here; other formats are decoded by
' ffmpeg, and every export is encoded by ffmpeg with the settings in EncodeFormats.
' Playback needs an output device: its stand-in sends no sound anywhere, it runs the playback
' position through the range in real time and raises the playback events.
Imports System.IO

Namespace AudioSoundEditor

    Public Enum enumErrorCodes
        ERR_NOERROR = 0
        success = 0
        ERR_INVALID_PARAMETER = -1
        ERR_SOUND_NOT_AVAILABLE = -2
        ERR_LOAD_FAILED = -3
        ERR_ENCODING_FAILED = -4
        ERR_CLIPBOARD_EMPTY = -5
        ERR_NOTHING_TO_UNDO = -6
        ERR_ABORTED = -7
    End Enum

    Public Enum enumPlaybackStatus
        PLAYBACK_STOPPED = 0
        PLAYBACK_PLAYING = 1
    End Enum

    Public Enum enumLoadingModes
        LOAD_MODE_NEW = 0
        LOAD_MODE_APPEND = 1
        LOAD_MODE_INSERT = 2
    End Enum

    Public Enum enumMouseActions
        mouseClick = 0
        mouseDblClick = 1
    End Enum

    Public Enum enumChannelMasks
        CHANNEL_MASK_ALL = -1
    End Enum

    Public Enum enumVolumeScales
        SCALE_LOG = 1
    End Enum

    Public Enum enumSoundFileInfo
        SampleRate = 0
        Channels = 1
        BitDepth = 2
    End Enum

    Public Enum enumEncodingFormats
        ENCODING_FORMAT_WAV = 0
        ENCODING_FORMAT_MP3 = 1
        ENCODING_FORMAT_OGG = 2
        ENCODING_FORMAT_AIFF = 3
        ENCODING_FORMAT_FLAC = 4
    End Enum

    Public Enum enumWavEncodeModes
        WAV_ENCODE_PCM_U8 = 0
        WAV_ENCODE_PCM_S16 = 1
        WAV_ENCODE_PCM_S24 = 2
        WAV_ENCODE_FLOAT32 = 3
    End Enum

    Public Enum enumMp3EncodeModes
        MP3_ENCODE_CBR = 0
        MP3_ENCODE_ABR = 1
        MP3_ENCODE_PRESETS = 2
    End Enum

    ' The lame presets: medium, standard and extreme are variable bitrates, insane is 320 kbps.
    Public Enum enumMp3EncodePresets
        MP3_PRESET_MEDIUM = 0
        MP3_PRESET_STANDARD = 1
        MP3_PRESET_EXTREME = 2
        MP3_PRESET_INSANE = 3
    End Enum

    Public Enum enumOggEncodeModes
        OGG_ENCODE_QUALITY = 0
    End Enum

    Public Enum enumAIFFEncodeModes
        AIFF_ENCODE_PCM_S8 = 0
        AIFF_ENCODE_PCM_S16 = 1
        AIFF_ENCODE_PCM_S24 = 2
        AIFF_ENCODE_FLOAT32 = 3
    End Enum

    Public Enum enumFLACEncodeModes
        FLAC_ENCODE_8BITS = 0
        FLAC_ENCODE_16BITS = 1
        FLAC_ENCODE_24BITS = 2
    End Enum

    Public Class PercEventArgs
        Inherits EventArgs
        Public nPercentage As Short
    End Class
    Public Class WaveAnalysisPercEventArgs
        Inherits PercEventArgs
    End Class
    Public Class SoundEditPercEventArgs
        Inherits PercEventArgs
    End Class
    Public Class SoundExportPercEventArgs
        Inherits PercEventArgs
    End Class
    Public Class SoundLoadingPercEventArgs
        Inherits PercEventArgs
    End Class
    Public Class WaveAnalysisDoneEventArgs
        Inherits EventArgs
    End Class
    Public Class SoundEditStartedEventArgs
        Inherits EventArgs
    End Class
    Public Class SoundEditDoneEventArgs
        Inherits EventArgs
        Public bResult As Boolean
    End Class
    Public Class SoundLoadingDoneEventArgs
        Inherits EventArgs
        Public bResult As Boolean
    End Class
    Public Class SoundExportDoneEventArgs
        Inherits EventArgs
        Public nResult As enumErrorCodes
    End Class
    Public Class WaveAnalyzerSelectionChangeEventArgs
        Inherits EventArgs
        Public bSelectionAvailable As Boolean
        Public nBeginPosInMs As Integer
        Public nEndPosInMs As Integer
    End Class
    Public Class WaveAnalyzerMouseNotificationEventArgs
        Inherits EventArgs
        Public nAction As enumMouseActions
    End Class

    Partial Public Class EncodeFormatsSettings
        Public ForSave As enumEncodingFormats = enumEncodingFormats.ENCODING_FORMAT_WAV
        Public ReadOnly WAV As New WavSettings
        Public ReadOnly MP3 As New Mp3Settings
        Public ReadOnly OGG As New OggSettings
        Public ReadOnly AIFF As New AiffSettings
        Public ReadOnly FLAC As New FlacSettings
        Public Class WavSettings
            Public EncodeMode As enumWavEncodeModes = enumWavEncodeModes.WAV_ENCODE_PCM_S16
        End Class
        Public Class Mp3Settings
            Public EncodeMode As enumMp3EncodeModes = enumMp3EncodeModes.MP3_ENCODE_CBR
            Public CBR As Integer = 128
            Public Preset As enumMp3EncodePresets = enumMp3EncodePresets.MP3_PRESET_STANDARD
        End Class
        Public Class OggSettings
            Public EncodeMode As enumOggEncodeModes = enumOggEncodeModes.OGG_ENCODE_QUALITY
            Public Quality As Single = 5
        End Class
        Public Class AiffSettings
            Public EncodeMode As enumAIFFEncodeModes = enumAIFFEncodeModes.AIFF_ENCODE_PCM_S16
        End Class
        Public Class FlacSettings
            Public EncodeMode As enumFLACEncodeModes = enumFLACEncodeModes.FLAC_ENCODE_16BITS
        End Class

        ' The ffmpeg arguments that encode to the chosen format.
        Friend Function CodecArguments() As String
            Select Case ForSave
                Case enumEncodingFormats.ENCODING_FORMAT_MP3
                    Select Case MP3.EncodeMode
                        Case enumMp3EncodeModes.MP3_ENCODE_PRESETS
                            If MP3.Preset = enumMp3EncodePresets.MP3_PRESET_INSANE Then Return "-c:a libmp3lame -b:a 320k -f mp3"
                            Return "-c:a libmp3lame -q:a " & {4, 2, 0}(MP3.Preset) & " -f mp3"
                        Case enumMp3EncodeModes.MP3_ENCODE_ABR
                            Return "-c:a libmp3lame -abr 1 -b:a " & MP3.CBR & "k -f mp3"
                        Case Else
                            Return "-c:a libmp3lame -b:a " & MP3.CBR & "k -f mp3"
                    End Select
                Case enumEncodingFormats.ENCODING_FORMAT_OGG
                    Return "-c:a libvorbis -q:a " & OGG.Quality.ToString(Globalization.CultureInfo.InvariantCulture) & " -f ogg"
                Case enumEncodingFormats.ENCODING_FORMAT_AIFF
                    Return "-c:a " & {"pcm_s8", "pcm_s16be", "pcm_s24be", "pcm_f32be"}(AIFF.EncodeMode) & " -f aiff"
                Case enumEncodingFormats.ENCODING_FORMAT_FLAC
                    Return "-c:a flac " & {"-sample_fmt s16", "-sample_fmt s16", "-sample_fmt s32 -bits_per_raw_sample 24"}(FLAC.EncodeMode) & " -f flac"
                Case Else
                    Return "-c:a " & {"pcm_u8", "pcm_s16le", "pcm_s24le", "pcm_f32le"}(WAV.EncodeMode) & " -f wav"
            End Select
        End Function
    End Class

    ' The waveform view and its selection, all in milliseconds.
    Partial Public Class WaveformAnalyzer
        Private ReadOnly Editor As AudioSoundEditor
        Friend SelectionAvailable As Boolean
        Friend SelBegin, SelEnd As Integer
        Friend ViewBegin As Integer, ViewEnd As Integer = -1
        Friend VisibleAmplitude As Single = 1.0F

        Friend Sub New(Owner As AudioSoundEditor)
            Editor = Owner
        End Sub

        Public Sub Move(x As Integer, y As Integer, w As Integer, h As Integer)
            Editor.SetBounds(x, y, w, h)
        End Sub

        ' End -1 stands for the end of the sound.
        Public Sub SetSelection(bSelect As Boolean, nBeginInMs As Integer, nEndInMs As Integer)
            Dim Total As Integer = Editor.TotalTime
            If nEndInMs < 0 OrElse nEndInMs > Total Then nEndInMs = Total
            nBeginInMs = Math.Max(0, Math.Min(nBeginInMs, nEndInMs))
            SelectionAvailable = bSelect
            SelBegin = If(bSelect, nBeginInMs, 0)
            SelEnd = If(bSelect, nEndInMs, 0)
            Editor.Invalidate()
            Editor.RaiseSelectionChange()
        End Sub

        Public Sub GetSelection(ByRef bSelectionAvailable As Boolean, ByRef nBeginInMs As Integer, ByRef nEndInMs As Integer)
            bSelectionAvailable = SelectionAvailable
            nBeginInMs = SelBegin
            nEndInMs = SelEnd
        End Sub

        Public Sub GetSelectionView(ByRef bSelectionAvailable As Boolean, ByRef nBeginInMs As Integer, ByRef nEndInMs As Integer)
            GetSelection(bSelectionAvailable, nBeginInMs, nEndInMs)
        End Sub

        Public Sub GetViewRange(ByRef nBeginInMs As Integer, ByRef nEndInMs As Integer)
            nBeginInMs = ViewBegin
            nEndInMs = If(ViewEnd < 0, Editor.TotalTime, ViewEnd)
        End Sub

        Public Sub GetDisplayRange(ByRef nBeginInMs As Integer, ByRef nEndInMs As Integer)
            GetViewRange(nBeginInMs, nEndInMs)
        End Sub

        ' Shows the whole sound again.
        Public Sub ClearRange()
            ViewBegin = 0
            ViewEnd = -1
            Editor.Invalidate()
        End Sub

        Public Sub SetVisibleAmplitudeValue(nValue As Integer, nChannels As Integer)
            VisibleAmplitude = Math.Max(1, nValue) / 32767.0F
            Editor.Invalidate()
        End Sub
    End Class

    Partial Public Class EffectsManager
        Private ReadOnly Editor As AudioSoundEditor
        Friend Sub New(Owner As AudioSoundEditor)
            Editor = Owner
        End Sub

        ' Changes the volume of the range by nValue dB (end -1 or at the begin = to the end).
        Public Function ApplyVolume(nBeginInMs As Integer, nEndInMs As Integer, nChannels As enumChannelMasks, nValue As Single, nScale As enumVolumeScales) As enumErrorCodes
            ' nChannels and nScale are ignored here, so every channel gets the gain and nValue is
            ' always read as decibels, unlike the real control, which applies the change to the
            ' channels in the mask.
            Dim Gain As Single = CSng(10 ^ (nValue / 20))
            Return Editor.Edit(nBeginInMs, nEndInMs, True,
                               Function(Data, First, Last)
                                   For Each Channel In Data
                                       For i As Integer = First To Last - 1
                                           Channel(i) = Math.Max(-1.0F, Math.Min(1.0F, Channel(i) * Gain))
                                       Next
                                   Next
                                   Return Data
                               End Function)
        End Function
    End Class

    Partial Public Class SoundComposerManager
        Private ReadOnly Editor As AudioSoundEditor
        Friend Sub New(Owner As AudioSoundEditor)
            Editor = Owner
        End Sub

        ' Starts an empty sound with this format.
        Public Function Create_NewSignal(nSampleRate As Integer, nChannels As Integer) As enumErrorCodes
            Editor.SetSound(Editor.NewChannels(nChannels, 0), nSampleRate, 16)
            Return enumErrorCodes.ERR_NOERROR
        End Function
    End Class

    Partial Public Class AudioSoundEditor
        Inherits UserControl

        Public Event SoundLoadingStarted As EventHandler
        Public Event SoundLoadingPerc(sender As Object, e As SoundLoadingPercEventArgs)
        Public Event SoundLoadingDone(sender As Object, e As SoundLoadingDoneEventArgs)
        Public Event WaveAnalysisStart As EventHandler
        Public Event WaveAnalysisPerc(sender As Object, e As WaveAnalysisPercEventArgs)
        Public Event WaveAnalysisDone(sender As Object, e As WaveAnalysisDoneEventArgs)
        Public Event WaveAnalyzerSelectionChange(sender As Object, e As WaveAnalyzerSelectionChangeEventArgs)
        Public Event WaveAnalyzerMouseNotification(sender As Object, e As WaveAnalyzerMouseNotificationEventArgs)
        Public Event SoundEditStarted(sender As Object, e As SoundEditStartedEventArgs)
        Public Event SoundEditPerc(sender As Object, e As SoundEditPercEventArgs)
        Public Event SoundEditDone(sender As Object, e As SoundEditDoneEventArgs)
        Public Event SoundExportStarted As EventHandler
        Public Event SoundExportPerc(sender As Object, e As SoundExportPercEventArgs)
        Public Event SoundExportDone(sender As Object, e As SoundExportDoneEventArgs)
        Public Event SoundPlaybackPlaying As EventHandler
        Public Event SoundPlaybackDone As EventHandler
        Public Event SoundPlaybackStopped As EventHandler

        Public ReadOnly DisplayWaveformAnalyzer As WaveformAnalyzer
        Public ReadOnly EncodeFormats As New EncodeFormatsSettings
        Public ReadOnly Effects As EffectsManager
        Public ReadOnly SoundComposer As SoundComposerManager

        ' The samples, one array per channel, between -1 and 1.
        Private Samples As Single()() = {}
        Private Rate As Integer = 44100
        Private Bits As Integer = 16
        Private LoadingMode As enumLoadingModes = enumLoadingModes.LOAD_MODE_NEW
        Private LastLoadingMode As enumLoadingModes = enumLoadingModes.LOAD_MODE_NEW
        Private InsertPosInMs As Integer
        Private LastError As enumErrorCodes = enumErrorCodes.ERR_NOERROR
        Private Aborted As Boolean
        Private ReadOnly UndoList As New Stack(Of Single()())
        Private Shared ClipboardSamples As Single()()
        Private Shared ClipboardRate As Integer

        Private ReadOnly PlayTimer As New Timer With {.Interval = 40}
        Private ReadOnly PlayClock As New Stopwatch
        Private PlayBegin, PlayEnd As Integer
        Private PlayStatus As enumPlaybackStatus = enumPlaybackStatus.PLAYBACK_STOPPED
        Private MouseAnchor As Integer = -1

        Private _IsInMode_LoadingDisk As Boolean
        Public ReadOnly Property IsInMode_LoadingDisk As Boolean
            Get
                Return _IsInMode_LoadingDisk
            End Get
        End Property

        Public Sub New()
            DisplayWaveformAnalyzer = New WaveformAnalyzer(Me)
            Effects = New EffectsManager(Me)
            SoundComposer = New SoundComposerManager(Me)
            DoubleBuffered = True
            BackColor = Color.FromArgb(30, 30, 30)
            AddHandler PlayTimer.Tick, AddressOf PlayTimer_Tick
        End Sub

        Public Sub InitEditor()
            CloseSound()
        End Sub

#Region "Sound and its format"

        Public ReadOnly Property SamplesCount As Integer
            Get
                Return If(Samples.Length = 0, 0, Samples(0).Length)
            End Get
        End Property

        Public ReadOnly Property TotalTime As Integer
            Get
                Return FramesToMs(SamplesCount)
            End Get
        End Property

        Public Function GetSoundDuration() As Integer
            Return TotalTime
        End Function

        Public Function GetBytesTotal() As Long
            Return CLng(SamplesCount) * Samples.Length * (Bits \ 8)
        End Function

        Public Function GetSoundInfo(nInfo As enumSoundFileInfo) As Integer
            Select Case nInfo
                Case enumSoundFileInfo.SampleRate : Return Rate
                Case enumSoundFileInfo.Channels : Return Samples.Length
                Case Else : Return Bits
            End Select
        End Function

        Friend Function FramesToMs(nFrames As Long) As Integer
            Return CInt(nFrames * 1000L \ Rate)
        End Function

        Friend Function MsToFrames(nMs As Integer) As Integer
            Return CInt(Math.Max(0, Math.Min(SamplesCount, CLng(nMs) * Rate \ 1000L)))
        End Function

        Friend Function NewChannels(nChannels As Integer, nFrames As Integer) As Single()()
            Dim Data(nChannels - 1)() As Single
            For c As Integer = 0 To nChannels - 1
                Data(c) = New Single(nFrames - 1) {}
            Next
            Return Data
        End Function

        Friend Sub SetSound(Data As Single()(), nRate As Integer, nBits As Integer)
            Samples = Data
            Rate = nRate
            Bits = nBits
            UndoList.Clear()
            DisplayWaveformAnalyzer.SelectionAvailable = False
            DisplayWaveformAnalyzer.ClearRange()
        End Sub

        Public Sub CloseSound()
            StopSound()
            SetSound({}, Rate, Bits)
            LoadingMode = enumLoadingModes.LOAD_MODE_NEW
            RaiseSelectionChange()
        End Sub

        Public Function SoundEditorGetLastError() As enumErrorCodes
            Return LastError
        End Function

#End Region

#Region "Loading"

        Public Function SetLoadingMode(nMode As enumLoadingModes) As enumErrorCodes
            LoadingMode = nMode
            Return enumErrorCodes.ERR_NOERROR
        End Function

        Public Shared Sub GetLastSoundLoadingMode(Editor As AudioSoundEditor, ByRef nMode As enumLoadingModes)
            nMode = Editor.LastLoadingMode
        End Sub

        Public Sub SetInsertPos(nPosInMs As Integer)
            InsertPosInMs = nPosInMs
        End Sub

        Public Sub SoundLoadingAbort()
            Aborted = True
        End Sub

        Public Sub WaveAnalysisAbort()
            Aborted = True
        End Sub

        Public Sub SoundExportAbort()
            Aborted = True
        End Sub

        Public Sub SoundEditAbort()
            Aborted = True
        End Sub

        ' Loads a file in the current loading mode: WAV here, any other format through ffmpeg.
        Public Function LoadSound(strPathname As String) As enumErrorCodes
            Aborted = False
            _IsInMode_LoadingDisk = True
            RaiseEvent SoundLoadingStarted(Me, EventArgs.Empty)
            RaiseEvent SoundLoadingPerc(Me, New SoundLoadingPercEventArgs With {.nPercentage = 0})
            Dim Data As Single()() = Nothing, FileRate, FileBits As Integer
            Try
                If Not ReadWave(strPathname, Data, FileRate, FileBits) Then
                    Dim Decoded As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".wav")
                    Try
                        If RunFFmpeg("-i """ & strPathname & """ -vn -c:a pcm_f32le -f wav """ & Decoded & """") AndAlso ReadWave(Decoded, Data, FileRate, FileBits) Then FileBits = 16
                    Finally
                        File.Delete(Decoded)
                    End Try
                End If
            Catch ex As Exception
                Data = Nothing
            End Try
            RaiseEvent SoundLoadingPerc(Me, New SoundLoadingPercEventArgs With {.nPercentage = 100})
            Dim Result As enumErrorCodes = If(Data Is Nothing, enumErrorCodes.ERR_LOAD_FAILED, If(Aborted, enumErrorCodes.ERR_ABORTED, AddLoaded(Data, FileRate, FileBits)))
            _IsInMode_LoadingDisk = False
            RaiseEvent SoundLoadingDone(Me, New SoundLoadingDoneEventArgs With {.bResult = (Result = enumErrorCodes.ERR_NOERROR)})
            If Result = enumErrorCodes.ERR_NOERROR Then Analyze()
            Return Result
        End Function

        Public Function LoadSoundFromClipboard() As enumErrorCodes
            If ClipboardSamples Is Nothing Then Return enumErrorCodes.ERR_CLIPBOARD_EMPTY
            RaiseEvent SoundLoadingStarted(Me, EventArgs.Empty)
            Dim Result As enumErrorCodes = AddLoaded(ClipboardSamples, ClipboardRate, Bits)
            RaiseEvent SoundLoadingDone(Me, New SoundLoadingDoneEventArgs With {.bResult = (Result = enumErrorCodes.ERR_NOERROR)})
            Analyze()
            Return Result
        End Function

        ' Puts loaded samples in place as the loading mode says; other modes than new keep the
        ' format of the sound already there.
        Private Function AddLoaded(Data As Single()(), nRate As Integer, nBits As Integer) As enumErrorCodes
            LastLoadingMode = LoadingMode
            If LoadingMode = enumLoadingModes.LOAD_MODE_NEW OrElse Samples.Length = 0 Then
                StopSound()
                SetSound(Data, nRate, nBits)
                Return enumErrorCodes.ERR_NOERROR
            End If
            Dim At As Integer = If(LoadingMode = enumLoadingModes.LOAD_MODE_APPEND, SamplesCount, MsToFrames(InsertPosInMs))
            UndoList.Push(Samples)
            Samples = Splice(Samples, At, At, FitChannels(Data, Samples.Length))
            Return enumErrorCodes.ERR_NOERROR
        End Function

        Private Shared Function FitChannels(Data As Single()(), nChannels As Integer) As Single()()
            Dim Fit(nChannels - 1)() As Single
            For c As Integer = 0 To nChannels - 1
                Fit(c) = Data(Math.Min(c, Data.Length - 1))
            Next
            Return Fit
        End Function

        ' The samples with [First, Last) replaced by Insert (Nothing inserts nothing).
        Private Shared Function Splice(Data As Single()(), First As Integer, Last As Integer, Insert As Single()()) As Single()()
            Dim Result(Data.Length - 1)() As Single
            For c As Integer = 0 To Data.Length - 1
                Dim Added As Integer = If(Insert Is Nothing, 0, Insert(c).Length)
                Result(c) = New Single(Data(c).Length - (Last - First) + Added - 1) {}
                Array.Copy(Data(c), 0, Result(c), 0, First)
                If Added > 0 Then Array.Copy(Insert(c), 0, Result(c), First, Added)
                Array.Copy(Data(c), Last, Result(c), First + Added, Data(c).Length - Last)
            Next
            Return Result
        End Function

        ' Reads a RIFF WAVE file of integer PCM (8 bits unsigned, 16, 24, 32) or 32-bit float.
        Friend Shared Function ReadWave(strPathname As String, ByRef Data As Single()(), ByRef nRate As Integer, ByRef nBits As Integer) As Boolean
            Using Reader As New BinaryReader(File.OpenRead(strPathname))
                If Reader.BaseStream.Length < 12 OrElse New String(Reader.ReadChars(4)) <> "RIFF" Then Return False
                Reader.ReadInt32()
                If New String(Reader.ReadChars(4)) <> "WAVE" Then Return False
                Dim Format, Channels As Integer
                Do While Reader.BaseStream.Position + 8 <= Reader.BaseStream.Length
                    Dim Id As String = New String(Reader.ReadChars(4))
                    Dim Size As Long = Reader.ReadUInt32()
                    Dim NextChunk As Long = Reader.BaseStream.Position + Size + (Size And 1)
                    If Id = "fmt " Then
                        Format = Reader.ReadUInt16()
                        Channels = Reader.ReadUInt16()
                        nRate = Reader.ReadInt32()
                        Reader.ReadInt32()
                        Reader.ReadUInt16()
                        nBits = Reader.ReadUInt16()
                        If Format = &HFFFE AndAlso Size >= 40 Then
                            Reader.ReadBytes(8)
                            Format = Reader.ReadUInt16()
                        End If
                    ElseIf Id = "data" Then
                        If Channels = 0 OrElse Not ((Format = 1 AndAlso nBits Mod 8 = 0 AndAlso nBits <= 32) OrElse (Format = 3 AndAlso nBits = 32)) Then Return False
                        Dim Bytes() As Byte = Reader.ReadBytes(CInt(Math.Min(Size, Reader.BaseStream.Length - Reader.BaseStream.Position)))
                        Dim Width As Integer = nBits \ 8, Frames As Integer = Bytes.Length \ (Width * Channels)
                        Data = New Single(Channels - 1)() {}
                        For c As Integer = 0 To Channels - 1
                            Data(c) = New Single(Frames - 1) {}
                        Next
                        For f As Integer = 0 To Frames - 1
                            For c As Integer = 0 To Channels - 1
                                Dim p As Integer = (f * Channels + c) * Width
                                Select Case If(Format = 3, 0, nBits)
                                    Case 0 : Data(c)(f) = BitConverter.ToSingle(Bytes, p)
                                    Case 8 : Data(c)(f) = (Bytes(p) - 128) / 128.0F
                                    Case 16 : Data(c)(f) = BitConverter.ToInt16(Bytes, p) / 32768.0F
                                    Case 24 : Data(c)(f) = ((CInt(Bytes(p + 2)) << 24 Or CInt(Bytes(p + 1)) << 16 Or CInt(Bytes(p)) << 8) >> 8) / 8388608.0F
                                    Case 32 : Data(c)(f) = CSng(BitConverter.ToInt32(Bytes, p) / 2147483648.0)
                                End Select
                            Next
                        Next
                        Return True
                    End If
                    Reader.BaseStream.Position = NextChunk
                Loop
            End Using
            Return False
        End Function

        Private Sub Analyze()
            RaiseEvent WaveAnalysisStart(Me, EventArgs.Empty)
            RaiseEvent WaveAnalysisPerc(Me, New WaveAnalysisPercEventArgs With {.nPercentage = 100})
            Invalidate()
            RaiseEvent WaveAnalysisDone(Me, New WaveAnalysisDoneEventArgs)
        End Sub

#End Region

#Region "Editing"

        ' Runs one edit on the frames of a range: raises the edit events, keeps the former samples
        ' for undo. CursorToEnd: a range that ends at (or before) its begin runs to the end.
        Friend Function Edit(nBeginInMs As Integer, nEndInMs As Integer, CursorToEnd As Boolean, Work As Func(Of Single()(), Integer, Integer, Single()())) As enumErrorCodes
            If SamplesCount = 0 Then LastError = enumErrorCodes.ERR_SOUND_NOT_AVAILABLE : Return LastError
            If nEndInMs < 0 OrElse (CursorToEnd AndAlso nEndInMs <= nBeginInMs) Then nEndInMs = TotalTime
            Dim First As Integer = MsToFrames(nBeginInMs), Last As Integer = MsToFrames(nEndInMs)
            If Last < First Then LastError = enumErrorCodes.ERR_INVALID_PARAMETER : Return LastError
            RaiseEvent SoundEditStarted(Me, New SoundEditStartedEventArgs)
            StopSound()
            Dim Copy(Samples.Length - 1)() As Single
            For c As Integer = 0 To Samples.Length - 1
                Copy(c) = CType(Samples(c).Clone, Single())
            Next
            UndoList.Push(Samples)
            Samples = Work(Copy, First, Last)
            LastError = enumErrorCodes.ERR_NOERROR
            Aborted = False
            RaiseEvent SoundEditPerc(Me, New SoundEditPercEventArgs With {.nPercentage = 100})
            If Aborted Then Samples = UndoList.Pop : LastError = enumErrorCodes.ERR_ABORTED
            RaiseEvent SoundEditDone(Me, New SoundEditDoneEventArgs With {.bResult = Not Aborted})
            Analyze()
            Return LastError
        End Function

        Public Function EditCopy(nBeginInMs As Integer, nEndInMs As Integer) As enumErrorCodes
            If SamplesCount = 0 Then Return enumErrorCodes.ERR_SOUND_NOT_AVAILABLE
            If nEndInMs < 0 Then nEndInMs = TotalTime
            Dim First As Integer = MsToFrames(nBeginInMs), Last As Integer = MsToFrames(nEndInMs)
            If Last <= First Then Return enumErrorCodes.ERR_INVALID_PARAMETER
            ClipboardSamples = NewChannels(Samples.Length, Last - First)
            For c As Integer = 0 To Samples.Length - 1
                Array.Copy(Samples(c), First, ClipboardSamples(c), 0, Last - First)
            Next
            ClipboardRate = Rate
            Return enumErrorCodes.ERR_NOERROR
        End Function

        Public Function EditDelete(nBeginInMs As Integer, nEndInMs As Integer) As enumErrorCodes
            Return Edit(nBeginInMs, nEndInMs, False, Function(Data, First, Last) Splice(Data, First, Last, Nothing))
        End Function

        ' Removes every stretch of the range quieter than nThresholdPercent % of full scale on all
        ' channels that lasts at least nMinimumSilenceInMs.
        Public Function Remove_Silence(nBeginInMs As Integer, nEndInMs As Integer, nMinimumSilenceInMs As Integer, nThresholdPercent As Single) As enumErrorCodes
            Dim MinFrames As Integer = CInt(CLng(nMinimumSilenceInMs) * Rate \ 1000L)
            Dim Threshold As Single = nThresholdPercent / 100.0F
            Return Edit(nBeginInMs, nEndInMs, True,
                        Function(Data, First, Last)
                            Dim f As Integer = Last - 1
                            Do While f >= First
                                Dim RunEnd As Integer = f + 1
                                Do While f >= First AndAlso Data.All(Function(Channel) Math.Abs(Channel(f)) < Threshold)
                                    f -= 1
                                Loop
                                If RunEnd - (f + 1) >= MinFrames AndAlso RunEnd > f + 1 Then Data = Splice(Data, f + 1, RunEnd, Nothing)
                                f -= 1
                            Loop
                            Return Data
                        End Function)
        End Function

        Public Function UndoApply() As enumErrorCodes
            If UndoList.Count = 0 Then LastError = enumErrorCodes.ERR_NOTHING_TO_UNDO : Return LastError
            RaiseEvent SoundEditStarted(Me, New SoundEditStartedEventArgs)
            StopSound()
            Samples = UndoList.Pop
            LastError = enumErrorCodes.ERR_NOERROR
            DisplayWaveformAnalyzer.SetSelection(False, 0, 0)
            RaiseEvent SoundEditPerc(Me, New SoundEditPercEventArgs With {.nPercentage = 100})
            RaiseEvent SoundEditDone(Me, New SoundEditDoneEventArgs With {.bResult = True})
            Analyze()
            Return LastError
        End Function

#End Region

#Region "Export"

        ' Encodes the range [begin, end) (end -1 = to the end) into a file through ffmpeg, with the
        ' format set in EncodeFormats, at the given rate and channels (0 keeps the sound's own).
        Public Function ExportToFile(strPathname As String, nBeginInMs As Integer, nEndInMs As Integer, nSampleRate As Integer, nChannels As Integer) As enumErrorCodes
            Aborted = False
            RaiseEvent SoundExportStarted(Me, EventArgs.Empty)
            RaiseEvent SoundExportPerc(Me, New SoundExportPercEventArgs With {.nPercentage = 0})
            Dim Result As enumErrorCodes = enumErrorCodes.ERR_ENCODING_FAILED
            Dim Source As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".wav")
            Try
                If SamplesCount = 0 Then
                    Result = enumErrorCodes.ERR_SOUND_NOT_AVAILABLE
                Else
                    If nEndInMs < 0 OrElse nEndInMs > TotalTime Then nEndInMs = TotalTime
                    WriteFloatWave(Source, MsToFrames(nBeginInMs), MsToFrames(nEndInMs))
                    RaiseEvent SoundExportPerc(Me, New SoundExportPercEventArgs With {.nPercentage = 50})
                    If Aborted Then
                        Result = enumErrorCodes.ERR_ABORTED
                    ElseIf RunFFmpeg("-i """ & Source & """" & If(nSampleRate > 0, " -ar " & nSampleRate, "") & If(nChannels > 0, " -ac " & nChannels, "") & " " & EncodeFormats.CodecArguments() & " """ & strPathname & """") Then
                        Result = enumErrorCodes.ERR_NOERROR
                    End If
                End If
            Catch ex As Exception
                Result = enumErrorCodes.ERR_ENCODING_FAILED
            Finally
                File.Delete(Source)
            End Try
            RaiseEvent SoundExportPerc(Me, New SoundExportPercEventArgs With {.nPercentage = 100})
            RaiseEvent SoundExportDone(Me, New SoundExportDoneEventArgs With {.nResult = Result})
            Return Result
        End Function

        Private Sub WriteFloatWave(strPathname As String, First As Integer, Last As Integer)
            Dim DataSize As Integer = (Last - First) * Samples.Length * 4
            Using Writer As New BinaryWriter(File.Create(strPathname))
                Writer.Write("RIFF".ToCharArray) : Writer.Write(36 + DataSize) : Writer.Write("WAVEfmt ".ToCharArray)
                Writer.Write(16) : Writer.Write(CShort(3)) : Writer.Write(CShort(Samples.Length)) : Writer.Write(Rate)
                Writer.Write(Rate * Samples.Length * 4) : Writer.Write(CShort(Samples.Length * 4)) : Writer.Write(CShort(32))
                Writer.Write("data".ToCharArray) : Writer.Write(DataSize)
                For f As Integer = First To Last - 1
                    For c As Integer = 0 To Samples.Length - 1
                        Writer.Write(Samples(c)(f))
                    Next
                Next
            End Using
        End Sub

        Friend Shared Function RunFFmpeg(Arguments As String) As Boolean
            Dim Info As New ProcessStartInfo("ffmpeg", "-nostdin -hide_banner -loglevel error -y " & Arguments) With {.UseShellExecute = False, .CreateNoWindow = True, .RedirectStandardError = True}
            Using Encoder As Process = Process.Start(Info)
                Encoder.StandardError.ReadToEnd()
                Encoder.WaitForExit()
                Return Encoder.ExitCode = 0
            End Using
        End Function

#End Region

#Region "Playback stand-in"

        Public Function GetPlaybackStatus() As enumPlaybackStatus
            Return PlayStatus
        End Function

        Public Function PlaySound() As enumErrorCodes
            Return PlaySoundRange(0, -1)
        End Function

        ' A range that ends at (or before) its begin plays to the end.
        Public Function PlaySoundRange(nBeginInMs As Integer, nEndInMs As Integer) As enumErrorCodes
            If SamplesCount = 0 Then Return enumErrorCodes.ERR_SOUND_NOT_AVAILABLE
            StopSound()
            PlayBegin = Math.Max(0, nBeginInMs)
            PlayEnd = If(nEndInMs <= nBeginInMs OrElse nEndInMs > TotalTime, TotalTime, nEndInMs)
            PlayStatus = enumPlaybackStatus.PLAYBACK_PLAYING
            PlayClock.Restart()
            PlayTimer.Start()
            RaiseEvent SoundPlaybackPlaying(Me, EventArgs.Empty)
            Return enumErrorCodes.ERR_NOERROR
        End Function

        Public Function StopSound() As enumErrorCodes
            If PlayStatus = enumPlaybackStatus.PLAYBACK_PLAYING Then
                PlayTimer.Stop()
                PlayStatus = enumPlaybackStatus.PLAYBACK_STOPPED
                Invalidate()
                RaiseEvent SoundPlaybackStopped(Me, EventArgs.Empty)
            End If
            Return enumErrorCodes.ERR_NOERROR
        End Function

        Public Function GetPlaybackPosition() As Integer
            If PlayStatus <> enumPlaybackStatus.PLAYBACK_PLAYING Then Return 0
            Return CInt(Math.Min(PlayEnd, PlayBegin + PlayClock.ElapsedMilliseconds))
        End Function

        Public Function GetCurrentPosMs() As Integer
            Return GetPlaybackPosition()
        End Function

        Private Sub PlayTimer_Tick(sender As Object, e As EventArgs)
            Invalidate()
            If PlayBegin + PlayClock.ElapsedMilliseconds >= PlayEnd Then
                PlayTimer.Stop()
                PlayStatus = enumPlaybackStatus.PLAYBACK_STOPPED
                RaiseEvent SoundPlaybackDone(Me, EventArgs.Empty)
            End If
        End Sub

#End Region

#Region "Waveform view"

        ' "mm:ss.fff", with hours in front from one hour on.
        Public Function AudioSoundFormatTime(nTimeInMs As Integer, ByRef bSelectionAvailable As Boolean, bShowMs As Boolean) As String
            Dim Time As TimeSpan = TimeSpan.FromMilliseconds(Math.Max(0, nTimeInMs))
            Return If(Time.TotalHours >= 1, Time.ToString("hh\:"), "") & Time.ToString(If(bShowMs, "mm\:ss\.fff", "mm\:ss"))
        End Function

        Public Function FromMsToFormattedTime(nTimeInMs As Integer, ByRef bSelectionAvailable As Boolean, bShowMs As Boolean) As String
            Return AudioSoundFormatTime(nTimeInMs, bSelectionAvailable, bShowMs)
        End Function

        Friend Sub RaiseSelectionChange()
            Dim View As WaveformAnalyzer = DisplayWaveformAnalyzer
            RaiseEvent WaveAnalyzerSelectionChange(Me, New WaveAnalyzerSelectionChangeEventArgs With {.bSelectionAvailable = View.SelectionAvailable, .nBeginPosInMs = View.SelBegin, .nEndPosInMs = View.SelEnd})
        End Sub

        Private Function XToMs(x As Integer) As Integer
            Dim b, e As Integer
            DisplayWaveformAnalyzer.GetViewRange(b, e)
            Return b + CInt(CLng(e - b) * Math.Max(0, Math.Min(x, Width)) \ Math.Max(1, Width))
        End Function

        Private Function MsToX(nMs As Integer) As Integer
            Dim b, e As Integer
            DisplayWaveformAnalyzer.GetViewRange(b, e)
            Return CInt(CLng(nMs - b) * Width \ Math.Max(1, e - b))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If SamplesCount = 0 OrElse Width < 2 Then Return
            With DisplayWaveformAnalyzer
                If .SelectionAvailable AndAlso .SelEnd > .SelBegin Then
                    e.Graphics.FillRectangle(Brushes.DimGray, MsToX(.SelBegin), 0, Math.Max(1, MsToX(.SelEnd) - MsToX(.SelBegin)), Height)
                End If
                Dim Middle As Single = Height / 2.0F, Scale As Single = Middle / .VisibleAmplitude
                For x As Integer = 0 To Width - 1
                    Dim First As Integer = MsToFrames(XToMs(x)), Last As Integer = Math.Max(First + 1, MsToFrames(XToMs(x + 1)))
                    Dim Low As Single = 0, High As Single = 0
                    For Each Channel In Samples
                        For f As Integer = First To Math.Min(Last, Channel.Length) - 1
                            Low = Math.Min(Low, Channel(f)) : High = Math.Max(High, Channel(f))
                        Next
                    Next
                    e.Graphics.DrawLine(Pens.LimeGreen, x, Middle - High * Scale, x, Middle - Low * Scale + 1)
                Next
            End With
            If PlayStatus = enumPlaybackStatus.PLAYBACK_PLAYING Then e.Graphics.DrawLine(Pens.Yellow, MsToX(GetPlaybackPosition), 0, MsToX(GetPlaybackPosition), Height)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left AndAlso SamplesCount > 0 AndAlso e.Clicks = 1 Then
                MouseAnchor = XToMs(e.X)
                DisplayWaveformAnalyzer.SetSelection(True, MouseAnchor, MouseAnchor)
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If MouseAnchor >= 0 AndAlso e.Button = MouseButtons.Left Then
                Dim Here As Integer = XToMs(e.X)
                DisplayWaveformAnalyzer.SetSelection(True, Math.Min(MouseAnchor, Here), Math.Max(MouseAnchor, Here))
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If MouseAnchor >= 0 Then
                MouseAnchor = -1
                RaiseEvent WaveAnalyzerMouseNotification(Me, New WaveAnalyzerMouseNotificationEventArgs With {.nAction = enumMouseActions.mouseClick})
            End If
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent WaveAnalyzerMouseNotification(Me, New WaveAnalyzerMouseNotificationEventArgs With {.nAction = enumMouseActions.mouseDblClick})
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then PlayTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

#End Region

    End Class

End Namespace
