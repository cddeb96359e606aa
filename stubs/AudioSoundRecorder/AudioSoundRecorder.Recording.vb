' Stands in for the recording side of the third-party audio recorder control (used by
' 002_AudioRecorder): input devices, recording into a file, VU meter and spectrum bars.
' The sound input is a device, so it has a plain stand-in: one input device with one channel whose
' signal is a generated 440 Hz tone, at the channel's volume. Recording writes those samples into a
' real WAV file (rate, channels and sample format from EncodeFormats) for as long as it records,
' with pause and resume; the VU and spectrum values are computed from the samples written. Where
' the format set is not WAV, the finished take is handed on to ffmpeg with the encoder settings.
' The bars are managed controls put in the window whose handle the caller gives.
Imports System.IO

Namespace AudioSoundRecorder

    ''' <summary>
    ''' Records a generated tone as if it came from an input device. OpenInputDevice copies rate,
    ''' channels, sample format and encoding from EncodeFormats into the Take fields, so later
    ''' changes to EncodeFormats do not alter a take already running. It writes a WAV header with
    ''' zero sizes, then starts the clock and the 50 ms timer. The Tick handler is only attached by
    ''' Setup. On each tick, WriteDue converts the clock's elapsed time, minus the delay, into a
    ''' target frame count and writes only the frames still owed: 50 ms at 44100 Hz is 2205 frames.
    ''' Pause calls WriteDue before stopping the clock, so time spent paused adds no samples.
    ''' OnStopping writes the last owed frames, rewrites the header with the final sizes, and, for
    ''' formats other than WAV, converts the file with ffmpeg before deleting the temporary WAV.
    ''' </summary>
    Public Enum enumRecorderStates
        Stopped = 0
        Recording = 1
        Paused = 2
        enumStopped = Stopped
        enumRecording = Recording
        enumPaused = Paused
        RECORD_STATUS_STOPPED = Stopped
        RECORD_STATUS_RECORDING = Recording
        RECORD_STATUS_PAUSED = Paused
    End Enum

    Public Enum enumResampleModes
        RESAMPLE_MODE_NORMAL = 0
    End Enum

    Public Enum enumWavEncodeModes
        e8bitsUnsignedInteger = 8
        e16bitsSignedInteger = 16
        e24bitsSignedInteger = 24
        e32bitsFloat = 32
    End Enum

    Public Enum enumGraphicBarOrientations
        ORIENTATION_HORIZONTAL = 0
        ORIENTATION_VERTICAL = 1
    End Enum

    Public Structure GRAPHIC_BAR_SETTINGS
        Public bAutomaticDrop As Integer
        Public nOrientation As enumGraphicBarOrientations
        Public bAppearance3d As Integer
    End Structure

    Public Class RecordingDurationEventArgs
        Inherits EventArgs
        Public nDuration As Integer
    End Class

    Public Class RecordingStoppedEventArgs
        Inherits EventArgs
        Public bResult As Boolean
    End Class

    Public Class VUMeterValueChangeEventArgs
        Inherits EventArgs
        Public nPeakLeft As Short
        Public nPeakRight As Short
    End Class

    Partial Public Class EncodeWavSettings
        Friend SubFormat As enumWavEncodeModes = enumWavEncodeModes.e16bitsSignedInteger
        Public Sub SetEncodeSubFormat(nMode As enumWavEncodeModes)
            SubFormat = nMode
        End Sub
    End Class

    Partial Public Class EncodeMp3Settings
        Private Shared ReadOnly CBRs() As Integer = {32, 40, 48, 56, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320}

        Public Function GetCBRCount(nDevice As Integer, nFormat As Integer) As Integer
            Return CBRs.Length
        End Function

        Public Function GetCBR(nDevice As Integer, nFormat As Integer, nIndex As Integer) As Integer
            Return CBRs(nIndex)
        End Function
    End Class

    Partial Public Class EncodeFormatsSettings
        Public ReadOnly Property WAV As New EncodeWavSettings
        Friend RecordingFormat As enumEncodingFormats = enumEncodingFormats.ENCODING_FORMAT_WAV
        Friend SampleRate As Integer = 44100
        Friend Channels As Short = 2

        Public Sub SetFormat(nFormat As enumEncodingFormats)
            RecordingFormat = nFormat
        End Sub
        Public Sub SetResampleMode(nMode As enumResampleModes)
        End Sub
        Public Sub SetSampleRate(nRate As Integer)
            SampleRate = nRate
        End Sub
        Public Sub SetChannels(nChannels As Short)
            Channels = nChannels
        End Sub
    End Class

    ' The input device's stand-in has nothing to enable, and no control panel of its own.
    Partial Public Class CoreAudioDevicesManager
        Public Function EnableEndpointByName(strName As String) As enumErrorCodes
            Return enumErrorCodes.Success
        End Function
        Public Function OpenControlPanel(strName As String) As enumErrorCodes
            Return enumErrorCodes.ERR_GENERIC
        End Function
    End Class

    Partial Public Class DisplayVUMeterManager
        Public Function Create(hWndParent As IntPtr) As enumErrorCodes
            Return enumErrorCodes.Success
        End Function
    End Class

    ' 49 bands spread evenly up to half the sample rate, 0 to 100 each, from the last samples.
    Partial Public Class DisplaySpectrumManager
        Friend Bands(63) As Short
        Public Function Create(hWnd As IntPtr) As enumErrorCodes
            Return enumErrorCodes.Success
        End Function
        Public Function GetTable(ByRef Values() As Short, nLastBand As Integer) As enumErrorCodes
            Array.Copy(Bands, Values, Math.Min(nLastBand + 1, Values.Length))
            Return enumErrorCodes.Success
        End Function
        Friend Sub Compute(Block() As Single, nRate As Integer)
            Dim N As Integer = Math.Min(Block.Length, 1024)
            If N = 0 Then Return
            For Band As Integer = 0 To 48
                Dim Frequency As Double = (Band + 0.5) * nRate / 2 / 49, Re As Double = 0, Im As Double = 0
                For i As Integer = 0 To N - 1
                    Re += Block(i) * Math.Cos(2 * Math.PI * Frequency * i / nRate)
                    Im += Block(i) * Math.Sin(2 * Math.PI * Frequency * i / nRate)
                Next
                Bands(Band) = CShort(Math.Min(100, 200 * Math.Sqrt(Re * Re + Im * Im) / N))
            Next
        End Sub
    End Class

    ' A level bar: filled along its longer side, from the left or from the bottom.
    Friend Class GraphicBar
        Inherits Control
        Friend Minimum As Integer, Maximum As Integer = 100, Value As Integer
        Friend Settings As GRAPHIC_BAR_SETTINGS
        Friend Sub New()
            DoubleBuffered = True
            BackColor = Color.Black
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim Part As Double = (Value - Minimum) / Math.Max(1, Maximum - Minimum)
            If Width >= Height Then
                e.Graphics.FillRectangle(Brushes.LimeGreen, 0, 0, CInt(Width * Part), Height)
            Else
                e.Graphics.FillRectangle(Brushes.LimeGreen, 0, Height - CInt(Height * Part), Width, CInt(Height * Part))
            End If
        End Sub
    End Class

    Partial Public Class GraphicBarsManager
        Private ReadOnly Bars As New Dictionary(Of IntPtr, GraphicBar)

        Public Function CreateGraphicBar(hWndParent As IntPtr, nLeft As Integer, nTop As Integer, nWidth As Integer, nHeight As Integer) As IntPtr
            Dim Parent As Control = Control.FromHandle(hWndParent)
            If Parent Is Nothing Then Return IntPtr.Zero
            Dim Bar As New GraphicBar With {.Bounds = New Rectangle(nLeft, nTop, nWidth, nHeight)}
            Parent.Controls.Add(Bar)
            Bar.BringToFront()
            Bars(Bar.Handle) = Bar
            Return Bar.Handle
        End Function

        Public Function SetGraphicBarRangeValues(hWnd As IntPtr, nMin As Integer, nMax As Integer) As enumErrorCodes
            If Not Bars.ContainsKey(hWnd) Then Return enumErrorCodes.ERR_INVALID_PARAMETER
            Bars(hWnd).Minimum = nMin
            Bars(hWnd).Maximum = nMax
            Return enumErrorCodes.Success
        End Function

        Public Function GetGraphicBarSettings(hWnd As IntPtr, ByRef Settings As GRAPHIC_BAR_SETTINGS) As enumErrorCodes
            If Not Bars.ContainsKey(hWnd) Then Return enumErrorCodes.ERR_INVALID_PARAMETER
            Settings = Bars(hWnd).Settings
            Return enumErrorCodes.Success
        End Function

        Public Function SetGraphicBarSettings(hWnd As IntPtr, Settings As GRAPHIC_BAR_SETTINGS) As enumErrorCodes
            If Not Bars.ContainsKey(hWnd) Then Return enumErrorCodes.ERR_INVALID_PARAMETER
            Bars(hWnd).Settings = Settings
            Return enumErrorCodes.Success
        End Function

        Public Function SetValue(hWnd As IntPtr, nValue As Integer) As enumErrorCodes
            If Not Bars.ContainsKey(hWnd) Then Return enumErrorCodes.ERR_INVALID_PARAMETER
            Bars(hWnd).Value = Math.Max(Bars(hWnd).Minimum, Math.Min(Bars(hWnd).Maximum, nValue))
            Bars(hWnd).Invalidate()
            Return enumErrorCodes.Success
        End Function
    End Class

    Partial Public Class AudioSoundRecorder

        Public Event RecordingStarted As EventHandler
        Public Event RecordingPaused As EventHandler
        Public Event RecordingResumed As EventHandler
        Public Event RecordingStopped(sender As Object, e As RecordingStoppedEventArgs)
        Public Event RecordingDuration(sender As Object, e As RecordingDurationEventArgs)
        Public Event VUMeterValueChange(sender As Object, e As VUMeterValueChangeEventArgs)
        Public Event SpectrumValueChange As EventHandler

        Public ReadOnly Property CoreAudioDevices As New CoreAudioDevicesManager
        Public ReadOnly Property DisplayVUMeter As New DisplayVUMeterManager
        Public ReadOnly Property DisplaySpectrum As New DisplaySpectrumManager
        Public ReadOnly Property GraphicBarsManager As New GraphicBarsManager

        Public Property SetInputDeviceFormat As Integer
        Public Property SetInputDeviceFrequency As Integer
        Public Property SetInputDeviceBits As Integer

        Private Const ToneFrequency As Double = 440
        Private Const DeviceName As String = "Tone generator (stand-in input device)"
        Private Const ChannelName As String = "Tone 440 Hz"
        Private ReadOnly DeviceRates() As Integer = {11025, 22050, 44100, 48000}

        Private IsSetUp As Boolean
        Private State As enumRecorderStates = enumRecorderStates.Stopped
        Private InputVolume As Integer = 100
        Private DelayTime As Integer
        Private ReadOnly RecordTimer As New Timer With {.Interval = 50}
        Private ReadOnly RecordClock As New Stopwatch
        Private Writer As BinaryWriter
        Private TakePath, TargetPath As String
        Private FramesWritten As Long
        Private TakeRate As Integer, TakeChannels As Short, TakeFormat As enumWavEncodeModes, TakeEncoding As enumEncodingFormats

        Public Sub Setup()
            If Not IsSetUp Then AddHandler RecordTimer.Tick, AddressOf RecordTimer_Tick
            IsSetUp = True
        End Sub

        Public ReadOnly Property AudioRecorderState As enumRecorderStates
            Get
                Return State
            End Get
        End Property

        Public ReadOnly Property RecorderState As enumRecorderStates
            Get
                Return State
            End Get
        End Property

        Public Function GetStatus() As enumRecorderStates
            Return State
        End Function

        ' -1 until Setup, then 0 when stopped, 1 recording, 2 paused.
        Public Function GetRecorderStatus() As Integer
            Return If(IsSetUp, CInt(State), -1)
        End Function

#Region "Input device stand-in"

        Public Function GetInputDevicesTotal() As Integer
            Return 1
        End Function

        Public Function GetInputDeviceName(nDevice As Short) As String
            Return If(nDevice = 0, DeviceName, "")
        End Function

        Public Function GetInputDeviceChannels(nDevice As Short) As Integer
            Return If(nDevice = 0, 1, 0)
        End Function

        Public Function GetInputDeviceChannelName(nDevice As Short, nChannel As Short) As String
            Return If(nDevice = 0 And nChannel = 0, ChannelName, "")
        End Function

        Public Function GetSystemVolumeChannel(nDevice As Short) As Integer
            Return 0
        End Function

        Public Function GetInputDeviceFormatsTotal(nDevice As Short) As Integer
            Return If(nDevice = 0, DeviceRates.Length, 0)
        End Function

        Public Function GetInputDeviceFormatName(nDevice As Short, nFormat As Short) As String
            Return DeviceRates(nFormat) & " Hz, 16 bits, mono"
        End Function

        Public Function TestInputDevice(nDevice As Short) As enumErrorCodes
            Return If(nDevice = 0, enumErrorCodes.Success, enumErrorCodes.ERR_INVALID_PARAMETER)
        End Function

        Public Function TestInputChannel(nDevice As Integer, nChannel As Integer) As enumErrorCodes
            Return If(nDevice = 0 And nChannel = 0, enumErrorCodes.Success, enumErrorCodes.ERR_INVALID_PARAMETER)
        End Function

        Public Function GetInputDeviceChannelVolume(nDevice As Short, nChannel As Short) As Integer
            Return GetInputVolume(nDevice, nChannel)
        End Function

        Public Function GetInputVolume(nDevice As Integer, nChannel As Integer) As Integer
            Return If(TestInputChannel(nDevice, nChannel) = enumErrorCodes.Success, InputVolume, -1)
        End Function

        Public Function SetInputVolume(nDevice As Integer, nChannel As Integer, nVolume As Integer) As enumErrorCodes
            If TestInputChannel(nDevice, nChannel) <> enumErrorCodes.Success Then Return enumErrorCodes.ERR_INVALID_PARAMETER
            InputVolume = Math.Max(0, Math.Min(100, nVolume))
            Return enumErrorCodes.Success
        End Function

        Public Sub RefreshInputDevices()
        End Sub

        Public Sub RefreshInputDeviceChannels()
        End Sub

#End Region

#Region "Recording"

        Public Sub SetFrameTime(bEnable As Boolean)
        End Sub

        ' Recording starts writing after this delay.
        Public Sub SetDelayTime(nDelayMs As Integer)
            DelayTime = Math.Max(0, nDelayMs)
        End Sub

        Public Function OpenInputDevice(nDevice As Integer, nChannel As Integer, strOutputPath As String) As enumErrorCodes
            If State <> enumRecorderStates.Stopped OrElse TestInputChannel(nDevice, nChannel) <> enumErrorCodes.Success Then Return enumErrorCodes.ERR_INVALID_PARAMETER
            TakeRate = EncodeFormats.SampleRate
            TakeChannels = EncodeFormats.Channels
            TakeFormat = EncodeFormats.WAV.SubFormat
            TakeEncoding = EncodeFormats.RecordingFormat
            TargetPath = strOutputPath
            TakePath = If(TakeEncoding = enumEncodingFormats.ENCODING_FORMAT_WAV, strOutputPath, strOutputPath & ".wav")
            Writer = New BinaryWriter(File.Create(TakePath))
            WriteHeader()
            FramesWritten = 0
            State = enumRecorderStates.Recording
            RecordClock.Restart()
            RecordTimer.Start()
            RaiseEvent RecordingStarted(Me, EventArgs.Empty)
            Return enumErrorCodes.Success
        End Function

        Public Function Pause() As enumErrorCodes
            If State <> enumRecorderStates.Recording Then Return enumErrorCodes.ERR_GENERIC
            WriteDue()
            If State <> enumRecorderStates.Recording Then Return enumErrorCodes.ERR_GENERIC
            RecordClock.Stop()
            State = enumRecorderStates.Paused
            RaiseEvent RecordingPaused(Me, EventArgs.Empty)
            Return enumErrorCodes.Success
        End Function

        Public Function [Resume]() As enumErrorCodes
            If State <> enumRecorderStates.Paused Then Return enumErrorCodes.ERR_GENERIC
            RecordClock.Start()
            State = enumRecorderStates.Recording
            RaiseEvent RecordingResumed(Me, EventArgs.Empty)
            Return enumErrorCodes.Success
        End Function

        Private Sub OnStopping()
            If State = enumRecorderStates.Stopped Then Return
            ' Stopped first, so that a Stop from a handler of the last events finds nothing to stop.
            Dim WasRecording As Boolean = State = enumRecorderStates.Recording
            State = enumRecorderStates.Stopped
            RecordTimer.Stop()
            If WasRecording Then WriteDue()
            Dim Result As Boolean = True
            Try
                WriteHeader()
                Writer.Close()
                If TakePath <> TargetPath Then
                    Dim Info As New ProcessStartInfo("ffmpeg", "-nostdin -loglevel error -y -i """ & TakePath & """ " & EncodeFormats.FfmpegArguments(TakeEncoding) & " """ & TargetPath & """") With {.UseShellExecute = False, .CreateNoWindow = True}
                    Using Encoder As Process = Process.Start(Info)
                        Encoder.WaitForExit()
                        Result = Encoder.ExitCode = 0
                    End Using
                    File.Delete(TakePath)
                End If
            Catch ex As Exception
                Result = False
            End Try
            RaiseEvent RecordingStopped(Me, New RecordingStoppedEventArgs With {.bResult = Result})
        End Sub

        Private Sub RecordTimer_Tick(sender As Object, e As EventArgs)
            If State = enumRecorderStates.Recording Then WriteDue()
        End Sub

        ' Writes the tone samples due since the last write, then the meters' values.
        Private Sub WriteDue()
            Dim Due As Long = Math.Max(0, RecordClock.ElapsedMilliseconds - DelayTime) * TakeRate \ 1000 - FramesWritten
            If Due <= 0 Then Return
            Dim Block(CInt(Due) - 1) As Single, Peak As Single = 0
            For i As Integer = 0 To Block.Length - 1
                Block(i) = CSng(0.5 * InputVolume / 100 * Math.Sin(2 * Math.PI * ToneFrequency * (FramesWritten + i) / TakeRate))
                Peak = Math.Max(Peak, Math.Abs(Block(i)))
                For c As Integer = 1 To TakeChannels
                    WriteSample(Block(i))
                Next
            Next
            FramesWritten += Due
            RaiseEvent VUMeterValueChange(Me, New VUMeterValueChangeEventArgs With {.nPeakLeft = CShort(Peak * 32767), .nPeakRight = CShort(Peak * 32767)})
            DisplaySpectrum.Compute(Block, TakeRate)
            RaiseEvent SpectrumValueChange(Me, EventArgs.Empty)
            RaiseEvent RecordingDuration(Me, New RecordingDurationEventArgs With {.nDuration = CInt(FramesWritten * 1000 \ TakeRate)})
        End Sub

        Private Sub WriteSample(Value As Single)
            Select Case TakeFormat
                Case enumWavEncodeModes.e8bitsUnsignedInteger : Writer.Write(CByte(Math.Round(Value * 127 + 128)))
                Case enumWavEncodeModes.e24bitsSignedInteger
                    Dim Sample As Integer = CInt(Math.Round(Value * 8388607))
                    Writer.Write(CByte(Sample And &HFF)) : Writer.Write(CByte((Sample >> 8) And &HFF)) : Writer.Write(CByte((Sample >> 16) And &HFF))
                Case enumWavEncodeModes.e32bitsFloat : Writer.Write(Value)
                Case Else : Writer.Write(CShort(Math.Round(Value * 32767)))
            End Select
        End Sub

        ' The RIFF header, with the sizes of what has been written so far.
        Private Sub WriteHeader()
            Dim Width As Integer = CInt(TakeFormat) \ 8, DataSize As Integer = CInt(FramesWritten * TakeChannels * Width)
            Writer.Seek(0, SeekOrigin.Begin)
            Writer.Write("RIFF".ToCharArray) : Writer.Write(36 + DataSize) : Writer.Write("WAVEfmt ".ToCharArray)
            Writer.Write(16) : Writer.Write(CShort(If(TakeFormat = enumWavEncodeModes.e32bitsFloat, 3, 1))) : Writer.Write(TakeChannels)
            Writer.Write(TakeRate) : Writer.Write(TakeRate * TakeChannels * Width) : Writer.Write(CShort(TakeChannels * Width)) : Writer.Write(CShort(TakeFormat))
            Writer.Write("data".ToCharArray) : Writer.Write(DataSize)
            Writer.Seek(0, SeekOrigin.End)
        End Sub

#End Region

    End Class

End Namespace
