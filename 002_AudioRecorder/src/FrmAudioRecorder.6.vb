Partial Public Class FrmAudioRecorder
    Inherits Form

    ''' <summary>
    ''' Sets up the recorder, fills the device and channel lists, and builds the VU meter and
    ''' spectrum bars.
    ''' </summary>
    Private Function SetupRecorder() As Boolean

        Try
            'Setup the recorder
            With Me.AudioRecorder

                .SetInputDeviceFormat = AudioSoundRecorder.enumEncodingFormats.ENCODING_FORMAT_WAV
                .SetInputDeviceFrequency = 44100
                .SetInputDeviceBits = 16

                Call .Setup()

            End With

            'Clear the device lists
            ComboBox_InputDevices.Items.Clear()
            ComboBox_InputChannels.Items.Clear()

            'Get the total input devices
            Me.REC_TotalInputDevices = Me.AudioRecorder.GetInputDevicesTotal()

            If Me.REC_TotalInputDevices = 0 Then
                'Let the user know that no recording device was found
                MessageBox.Show(My.Resources.GlobalString.FrmAudioRecorder_SetupRecorder_NoRecordingDevicesWereFound & "" & My.Resources.GlobalString.FrmAudioRecorder_SetupRecorder_PleaseEnableStereoMixToStartRecording, My.Resources.GlobalString.frmAudioRecorder_SetupRecorder_NoDeviceFound, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Call Form_ElementsStatus()

                'Keep checking for device changes
                Timer_CheckInputDevices.Enabled = True

                Me.AudioRecorder.CoreAudioDevices.EnableEndpointByName("")
                Me.Activate()
                Return False
            End If

            'Enable recorder ready check timer
            Timer_RecorderReady.Enabled = True

            'Enable the status timer
            Timer_GetStatus.Enabled = True

            'Enable this timer (so we always check for device changes)
            Timer_CheckInputDevices.Enabled = True

            ' Device indices are passed to the recorder as Short.
            For iDevice As Integer = 0 To Me.REC_TotalInputDevices - 1
                'Add this device to combobox
                ComboBox_InputDevices.Items.Add(Me.AudioRecorder.GetInputDeviceName(CShort(iDevice)))
            Next

            'Select the first input device
            Me.REC_CurrentInputDevice = 0
            ComboBox_InputDevices.SelectedIndex = Me.REC_CurrentInputDevice

            'Update the input channel
            Call UpdateInputChannels()

            'Setup the VU meter
            Me.AudioRecorder.DisplayVUMeter.Create(IntPtr.Zero)

            ' These handles are the targets of AudioSoundRecorder_VUMeterValueChange.
            Me.REC_hWndVuMeterRight = Me.CreateVuMeter(Label_R, TableLayoutPanel_VU.Handle)
            Me.REC_hWndVuMeterLeft = Me.CreateVuMeter(Label_L, TableLayoutPanel_VU.Handle)

            'Size the spectrum band to the black panel
            Label_Spectrum.Height = Panel_Black.Height
            ' Integer division drops the remainder; a 500-pixel panel gives 10-pixel bands.
            Label_Spectrum.Width = Panel_Black.Width \ 48
            Me.AudioRecorder.DisplaySpectrum.Create(Label_Spectrum.Handle)

            'First band
            REC_hWndSpectrumBands(0) = Me.CreateSpectrumBand(Label_Spectrum, Label_Spectrum.Left)

            Dim nSpectrumBandLeft As Integer = Label_Spectrum.Left + Label_Spectrum.Width
            ' Together with band 0 this makes 49 bands, indices 0 to 48. REC_hWndSpectrumBands and
            ' REC_BandsBuffer must hold 49 entries, and the stop and spectrum handlers use the
            ' same range.
            For iBand As Integer = 1 To 48
                'Create a spectrum band
                REC_hWndSpectrumBands(iBand) = Me.CreateSpectrumBand(Label_Spectrum, nSpectrumBandLeft)
                'Next spectrum band position
                nSpectrumBandLeft += Label_Spectrum.Width
            Next

            'Get the volume of the current input channel
            Dim nVolume As Integer = Me.AudioRecorder.GetInputDeviceChannelVolume(CShort(Me.REC_CurrentInputDevice), CShort(Me.REC_CurrentInputChannel))

            ' A negative result is not shown as a level; the slider falls back to 0.
            If nVolume >= 0 Then
                'Set this volume
                TrackBar_Volume.Value = nVolume
            Else
                TrackBar_Volume.Value = 0
            End If
            TrackBar_Volume.Update()

            Button_Rec.Text = "Record"

            'Set "Rec" image
            Button_Rec.Image = My.Resources.record_rec
            'Adjust the "Rec" button image to fit the dpi scale
            Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_Rec)

            ' True only when every step above ran; any exception is logged and returns False.
            Return True

        Catch ex As Exception
            'Log the error
            MainModule.LogsForm_Add("Failed to setup recorder." & ex.Message)
            'Return status
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fills the channels of REC_CurrentInputDevice and selects the system volume channel. Errors
    ''' are shown and logged, not rethrown.
    ''' </summary>
    Private Sub UpdateInputChannels()

        Try
            'Clear the input device channels
            ComboBox_InputChannels.Items.Clear()

            ' Last channel index; a device with no channels gives -1 and the loop adds nothing.
            Dim nChannelCount = Me.AudioRecorder.GetInputDeviceChannels(CShort(Me.REC_CurrentInputDevice)) - 1, iCount As Integer
            iCount = 0
            Do While (iCount <= nChannelCount)
                'Add the channel name
                ComboBox_InputChannels.Items.Add(Me.AudioRecorder.GetInputDeviceChannelName(CShort(REC_CurrentInputDevice), CShort(iCount)))
                'Next channel
                iCount = iCount + 1
            Loop

            'Select the current channel
            Me.REC_CurrentInputChannel = Me.AudioRecorder.GetSystemVolumeChannel(CShort(Me.REC_CurrentInputDevice))
            ' An index outside the channel list throws here and lands in the catch, so
            ' UpdateInputFormats is skipped.
            ComboBox_InputChannels.SelectedIndex = Me.REC_CurrentInputChannel

            'Show the channels only when there is a choice
            If ComboBox_InputChannels.Items.Count <= 1 Then
                ComboBox_InputChannels.Visible = False
            Else
                ComboBox_InputChannels.Visible = True
            End If

            'Update the available formats
            Call UpdateInputFormats()

        Catch ex As Exception
            'Show the user a message
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'Log the error
            MainModule.LogsForm_Add("Failed to update the input channels." & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the device from ComboBox_InputDevices.SelectedIndex, not REC_CurrentInputDevice, so
    ''' the device combo box selection must be set before this runs.
    ''' </summary>
    Private Sub UpdateInputFormats()

        Try
            'Get the selected device
            Dim nDevice As Integer = CShort(ComboBox_InputDevices.SelectedIndex)
            'Get the total device formats
            Dim nFormatsTotal As Integer = Me.AudioRecorder.GetInputDeviceFormatsTotal(CShort(nDevice))

            ComboBox_InputFormats.Items.Clear()

            ' A negative or zero total leaves one empty, disabled item, so the Count - 1 selection
            ' below picks index 0.
            If nFormatsTotal < 0 Then
                ComboBox_InputFormats.Items.Add("")
                ComboBox_InputFormats.Enabled = False
            ElseIf nFormatsTotal = 0 Then
                ComboBox_InputFormats.Items.Add("")
                ComboBox_InputFormats.Enabled = False
            Else
                ComboBox_InputFormats.Enabled = True

                Dim nFormatName As String
                ' If every format is above 48000 Hz the list stays empty, and selecting Count - 1
                ' below gives -1, meaning no selection.
                For nFormatsCount As Integer = 0 To nFormatsTotal - 1
                    ' A name shorter than six characters, or one whose first six characters are
                    ' not numeric, throws and ends the whole fill in the catch.
                    nFormatName = Me.AudioRecorder.GetInputDeviceFormatName(CShort(nDevice), CShort(nFormatsCount))
                    'Only formats up to 48000Hz are usable
                    If CLng(nFormatName.Substring(0, 6)) <= 48000 Then
                        ComboBox_InputFormats.Items.Add(nFormatName)
                    End If
                Next
            End If

            'Select the last format
            ComboBox_InputFormats.SelectedIndex = ComboBox_InputFormats.Items.Count - 1

        Catch ex As Exception
            'Show the user a message
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'Log the error
            MainModule.LogsForm_Add("" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Polls until the recorder status is no longer -1, then stops itself and fills the formats
    ''' once.
    ''' </summary>
    Private Sub Timer_RecorderReady_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_RecorderReady.Tick

        Try
            'Wait until the recorder is ready
            If Me.AudioRecorder.GetRecorderStatus() = -1 Then
                'Exit this routine
                Return
            End If

            'Stop this timer
            Timer_RecorderReady.Enabled = False

            'Update the available formats
            Call UpdateInputFormats()

        Catch ex As Exception
            'Log the error
            MainModule.LogsForm_Add("Failed to process the ready timer tick." & ex.Message)
        End Try

    End Sub

    Private Sub AudioSoundRecorder_RecordingDuration(ByVal sender As Object, ByVal e As AudioSoundRecorder.RecordingDurationEventArgs)

        'Set the recording duration
        Label_PlaybackPosition.Text = Me.AudioRecorder.GetFormattedTime(e.nDuration, True, True)

        'Without activation the recording stops after one minute
        If Not (Global.AudioRecorder.Activate.App_IsActivated = Global.AudioRecorder.Activate.LicenseReportType.Activated) And e.nDuration >= 60000 And Me.AudioRecorder.GetRecorderStatus() <> 0 Then
            Me.AudioRecorder.Stop()
            ' DoEvents handles queued window messages before the 500 ms sleep, and the sleep
            ' blocks the UI thread.
            My.Application.DoEvents()
            Threading.Thread.Sleep(500)
            ' A minimized window is restored so the stopped state is on screen.
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            End If
        End If

    End Sub

    ''' <summary>
    ''' The current sound is closed while recording and the recorded file is loaded again when
    ''' recording stops.
    ''' </summary>
    Private Sub AudioSoundRecorder_RecordingStarted(ByVal sender As Object, ByVal e As EventArgs)

        'Close the current sound
        WaveEditor_Current.CloseSound()

        'Show the spectrum
        Me.Label_Spectrum.Visible = True

        'Disable the playback length updates
        Timer_EnDis.Enabled = False

        Button_Stop.Enabled = True
        Me.Button_Stop.Image = My.Resources.record_stop
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_Stop)

        'Disable the "play button"
        Button_Play.Enabled = False
        ' Opacity 0.2 marks the button as disabled.
        Me.Button_Play.Image = ChangeOpacity(My.Resources.canvas_play, 0.2F)
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_Play)

        Button_Save.Enabled = False
        Button_Save.Image = ChangeOpacity(My.Resources.record_save, 0.2F)
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_Save)

        Button_SelectAll.Enabled = True
        Button_SelectAll.Image = My.Resources.record_select_wave
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_SelectAll)

        Button_RemoveSelection.Enabled = True
        Button_RemoveSelection.Image = My.Resources.record_remove_select_wave
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_RemoveSelection)

        Button_Copy.Enabled = True
        Button_Copy.Image = My.Resources.record_wave_copy
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_Copy)

        Button_Paste.Enabled = True
        Button_Paste.Image = My.Resources.record_wave_paste
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_Paste)

        Button_Delete.Enabled = True
        Me.Button_Delete.Image = My.Resources.record_wave_delete
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_Delete)

        Button_RemoveSilence.Enabled = True
        Button_RemoveSilence.Image = My.Resources.record_wave_delete_silence
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_RemoveSilence)

        Button_Amplify.Enabled = True
        Button_Amplify.Image = My.Resources.record_wave_amplify
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_Amplify)

        Button_Undo.Enabled = True
        Button_Undo.Image = My.Resources.record_undo
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_Undo)

        'Hide the wave controls while recording
        Panel_WaveControl.Visible = False
        ' Panel_Black is always the opposite of Panel_WaveControl.
        Panel_Black.Visible = Not Panel_WaveControl.Visible

    End Sub

    ''' <summary>
    ''' The recorded file is loaded even when bResult is False; the error message comes after the
    ''' load.
    ''' </summary>
    Private Sub AudioSoundRecorder_RecordingStopped(ByVal sender As Object, ByVal e As AudioSoundRecorder.RecordingStoppedEventArgs)

        'Hide the spectrum
        Me.Label_Spectrum.Visible = False

        Button_Play.Enabled = True
        Button_Play.Image = My.Resources.canvas_play
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_Play)
        Me.Button_Rec.Text = "Record"
        Me.Button_Rec.Tag = "ready"
        Me.Button_Rec.Image = My.Resources.record_rec
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_Rec)

        'Restore the record button color
        Button_Rec.BackColor = REC_Button_Color

        Me.Label_Spectrum.Refresh()
        Me.Label_L.Refresh()
        Me.Label_R.Refresh()

        'Disable the blink timer
        Timer_Blink.Enabled = False
        'Set the last record blink color
        Me.BlinkValue = True

        'Clear all spectrum bands
        For i As Integer = 0 To 48
            ' Sets the same 49 bands created in SetupRecorder back to zero.
            Me.AudioRecorder.GraphicBarsManager.SetValue(Me.REC_hWndSpectrumBands(i), 0)
        Next

        'Show the wave controls
        Panel_WaveControl.Visible = True
        Panel_Black.Visible = Not Panel_WaveControl.Visible
        Button_Delete.Refresh()

        'Enable the playback length updates
        Timer_EnDis.Enabled = True

        'Load the recorded file
        WaveEditor_Current.LoadSound(Me._FileName)

        If Not e.bResult Then
            'Let the user know that something went wrong
            MessageBox.Show(My.Resources.GlobalString.frmAudioRecorder_AudioSoundRecorder1_RecordingStopped_RecordingSessionWasTerminated, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'Save error to logs
            MainModule.LogsForm_Add("Audio recording session did fail.")
        End If

    End Sub

    ''' <summary>
    ''' Any exception is dropped without logging, so a failed update leaves the bars as they were.
    ''' </summary>
    Private Sub AudioSoundRecorder_SpectrumValueChange(ByVal sender As Object, ByVal e As EventArgs)

        Try
            'Get the spectrum values
            Me.AudioRecorder.DisplaySpectrum.GetTable(Me.REC_BandsBuffer, 48)

            'Process all 49 bands
            For i As Integer = 0 To 48
                Me.AudioRecorder.GraphicBarsManager.SetValue(Me.REC_hWndSpectrumBands(i), Me.REC_BandsBuffer(i))
            Next

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The blink timer stays on until resume or stop turns it off.
    ''' </summary>
    Private Sub AudioSoundRecorder_RecordingPaused(ByVal sender As Object, ByVal e As EventArgs)

        Me.Button_Rec.Text = ""
        Me.Button_Rec.Image = My.Resources.record_pause
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_Rec)

        'Enable the blink timer
        Timer_Blink.Enabled = True

    End Sub

    ''' <summary>
    ''' Color and BlinkValue are reset so the button is not left in a blink color.
    ''' </summary>
    Private Sub AudioSoundRecorder_RecordingResumed(ByVal sender As Object, ByVal e As EventArgs)

        'Set the pause text
        Me.Button_Rec.Text = "Pause"
        Me.Button_Rec.Image = My.Resources.record_pause
        Call AdjustDpiScale.AdjustButtonImageDpiScale(Button_Rec)

        'Restore the record button color
        Button_Rec.BackColor = REC_Button_Color

        'Disable the blink timer
        Timer_Blink.Enabled = False

        'Set the last record blink color
        Me.BlinkValue = True

    End Sub

    ''' <summary>
    ''' Writes the peaks to the bar handles stored in SetupRecorder.
    ''' </summary>
    Private Sub AudioSoundRecorder_VUMeterValueChange(ByVal sender As Object, ByVal e As AudioSoundRecorder.VUMeterValueChangeEventArgs)

        'Set the volume for this block
        Me.AudioRecorder.GraphicBarsManager.SetValue(REC_hWndVuMeterLeft, e.nPeakLeft)
        Me.AudioRecorder.GraphicBarsManager.SetValue(REC_hWndVuMeterRight, e.nPeakRight)

    End Sub

    ''' <summary>
    ''' Disabled before setup runs so it fires once; SetupRecorder can show a modal MessageBox, and
    ''' form timers keep ticking while it is open. The True/False result is not used here.
    ''' </summary>
    Private Sub Timer_SetupRecorder_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_SetupRecorder.Tick
        'Disable setup timer
        Timer_SetupRecorder.Enabled = False
        'Setup recorder
        Call SetupRecorder()
    End Sub

End Class
