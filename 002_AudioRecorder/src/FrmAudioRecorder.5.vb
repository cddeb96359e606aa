' Partial form code that drives recording from the UI. The record button either starts a new WAV
' capture or, once a capture is open, toggles pause and resume; the stop button ends the capture
' and any editor playback. Before a new capture starts, unsaved editor content can be saved and
' the wave format is chosen in a dialog. The input device and channel combo handlers validate each
' choice and store it in the two shared fields. Those fields are then used by the volume trackbar,
' the status timer and OpenInputDevice. A second timer polls the sound device count and rebuilds
' the recorder setup when it changes.
Imports System.Management
Imports AudioSoundRecorder
Imports AudioSoundEditor

Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

#Region "Global Variables"


    '-------------------------------------------

    ''' <summary>
    ''' Contains the current working soundcard
    ''' </summary>
    Dim REC_CurrentInputDevice As Integer

    ''' <summary>
    ''' Contains the current working channel of the soundcard
    ''' </summary>
    Dim REC_CurrentInputChannel As Integer

#End Region

#Region "Button Rec Click"


    ''' <summary>
    ''' One handler serves three buttons and dispatches on the sender's Name, so renaming a button
    ''' silently disables its case. Exceptions are logged with the button name and never shown to
    ''' the user.
    ''' </summary>
    Private Sub Button_Rec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Rec.Click, Button_Setting.Click, Button_Stop.Click

        Try

            Select Case sender.Name

                Case "Button_Rec"

                    ' A Tag of "ready" means no capture is open. After OpenInputDevice the Tag
                    ' becomes "recording", and later clicks fall to the pause/resume branch.
                    If Button_Rec.Tag = "ready" Then

                        ' Uses And, not AndAlso, so GetSoundDuration is called even when the file
                        ' is already saved. The prompt appears only for unsaved content longer
                        ' than zero.
                        If Not RecordFileIsSaved And WaveEditor_Current.GetSoundDuration() > 0 Then

                            Dim Result As DialogResult = MessageBox.Show(Me, My.Resources.GlobalString.FrmAudioRecorder_FrmAudioRecorder_FormClosing_SaveChanges, My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_Confirmation, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                            ' Cancel abandons the new recording entirely. No falls through and
                            ' discards the unsaved content.
                            If Result = Windows.Forms.DialogResult.Cancel Then
                                Exit Sub
                            End If

                            If Result = Windows.Forms.DialogResult.Yes Then
                                ExportedFileDone = False
                                ' The loop pumps window messages so the form keeps responding
                                ' during the save, and it ends only when ExportedFileDone becomes
                                ' True, which the export's done event sets; a cancelled or failed
                                ' save has nothing to wait for.
                                If SaveFile(SaveType.SaveAs, True) = DialogResult.OK Then
                                    Do
                                        My.Application.DoEvents()
                                    Loop Until ExportedFileDone
                                End If
                            End If

                        End If

                        ' The dialog supplies bit depth, channels and sample rate. It is disposed
                        ' further down whether the user confirms it or not.
                        Dim FrmNewWave As New FrmNewWave

                        If FrmNewWave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                            ' Without activation, the trial reminder is shown and Retry opens
                            ' activation. Recording continues in every outcome.
                            If Global.AudioRecorder.Activate.App_IsActivated <> Global.AudioRecorder.Activate.LicenseReportType.Activated Then
                                Dim FrmTrial As New FrmTrialReminder
                                If FrmTrial.ShowDialog(Me) = DialogResult.Retry Then
                                    FrmActivate.ShowDialog(Me)
                                End If
                                FrmTrial.Dispose()
                            End If

                            Me._BitDepth = FrmNewWave._BitDepth
                            Me._Channels = FrmNewWave._Channels
                            Me._SampleRate = FrmNewWave._SampleRate

                            ' Record_MenuItem1 turns on frame time with an 800 delay; otherwise
                            ' the delay is 0. The two menu items are kept mutually exclusive by
                            ' Record_MenuItem1_Click.
                            AudioRecorder.SetFrameTime(Record_MenuItem1.Checked)

                            If Record_MenuItem1.Checked Then
                                AudioRecorder.SetDelayTime(800)
                            Else
                                AudioRecorder.SetDelayTime(0)
                            End If

                            ' The capture is always WAV, whatever ComboBox_InputFormats shows.
                            AudioRecorder.EncodeFormats.SetFormat(AudioSoundRecorder.enumEncodingFormats.ENCODING_FORMAT_WAV)

                            AudioRecorder.EncodeFormats.SetResampleMode(AudioSoundRecorder.enumResampleModes.RESAMPLE_MODE_NORMAL)

                            AudioRecorder.EncodeFormats.SetSampleRate(Me._SampleRate)

                            AudioRecorder.EncodeFormats.SetChannels(Me._Channels)

                            ' Maps 8 bits to unsigned integer, 16 and 24 bits to signed integer,
                            ' and 32 bits to float. Any other value leaves the WAV sub-format from
                            ' the previous setting in place.
                            Select Case _BitDepth


                                Case 8

                                    AudioRecorder.EncodeFormats.WAV.SetEncodeSubFormat(AudioSoundRecorder.enumWavEncodeModes.e8bitsUnsignedInteger)


                                Case 16

                                    AudioRecorder.EncodeFormats.WAV.SetEncodeSubFormat(AudioSoundRecorder.enumWavEncodeModes.e16bitsSignedInteger)

                                Case 24

                                    AudioRecorder.EncodeFormats.WAV.SetEncodeSubFormat(AudioSoundRecorder.enumWavEncodeModes.e24bitsSignedInteger)

                                Case 32

                                    AudioRecorder.EncodeFormats.WAV.SetEncodeSubFormat(AudioSoundRecorder.enumWavEncodeModes.e32bitsFloat)
                            End Select

                            ' The temp folder must exist before the path is built and the recorder
                            ' writes into it.
                            Create_TempFolder()

                            ' The file is named with 20 random characters plus ".wav" inside
                            ' TempFolder, which keeps successive captures from overwriting each
                            ' other.
                            _FileName = IO.Path.Combine(TempFolder, (MakeRandomeName(20) & ".wav"))

                            ' Uses the device and channel indices stored by the combo handlers,
                            ' not the combos' current selection.
                            AudioRecorder.OpenInputDevice(REC_CurrentInputDevice, REC_CurrentInputChannel, _FileName)

                            ' Switches the button to pause mode and marks the content unsaved. A
                            ' later Rec click with a nonzero duration will then offer to save.
                            Button_Rec.Tag = "recording"
                            Button_Rec.Image = My.Resources.record_pause
                            AdjustDpiScale.AdjustButtonImageDpiScale(Button_Rec)
                            RecordFileIsSaved = False

                        End If

                        FrmNewWave.Dispose()

                    Else

                        ' Any state other than paused pauses the capture, and paused resumes it.
                        ' The ElseIf reads the status a second time.
                        If AudioRecorder.GetStatus() <> AudioSoundRecorder.enumRecorderStates.RECORD_STATUS_PAUSED Then
                            AudioRecorder.Pause()
                        ElseIf AudioRecorder.GetStatus() = AudioSoundRecorder.enumRecorderStates.RECORD_STATUS_PAUSED Then
                            AudioRecorder.Resume()
                        End If

                    End If

                Case "Button_Setting"

                    FrmPreferences.Show()

                Case "Button_Stop"

                    ' Stopping the recorder also halts editor playback if it is playing, so
                    ' capture and playback end together.
                    AudioRecorder.Stop()

                    If WaveEditor_Current.GetPlaybackStatus() = AudioSoundEditor.enumPlaybackStatus.PLAYBACK_PLAYING Then
                        WaveEditorPlayer(PlayType.StopPlaying, False)
                    End If

            End Select


        Catch ex As Exception
            LogsForm_Add("Button_Rec_Click " & sender.Name & ": " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Only a left press opens the record options. Clearing OwnerItem detaches the dropdown from
    ''' its menu item so it can be shown just below Button_Rec, at its height.
    ''' </summary>
    Private Sub Button_Rec_Options_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button_Rec_Options.MouseDown
        Try

            If e.Button = Windows.Forms.MouseButtons.Left Then
                RecordToolStripMenuItem.DropDown.OwnerItem = Nothing
                RecordToolStripMenuItem.DropDown.Show(Button_Rec, New Point(0, Button_Rec.Height))
            End If

        Catch ex As Exception
            LogsForm_Add("Button_Rec_Options_MouseDown" & vbNewLine & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Behaves like a radio pair, with exactly one item checked afterwards. Any sender other than
    ''' Record_MenuItem1 checks item 2.
    ''' </summary>
    Private Sub Record_MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Record_MenuItem1.Click, Record_MenuItem2.Click

        Select Case sender.Name

            Case "Record_MenuItem1"

                Record_MenuItem1.Checked = True
                Record_MenuItem2.Checked = False


            Case Else

                Record_MenuItem1.Checked = False
                Record_MenuItem2.Checked = True


        End Select


    End Sub

#End Region


#Region "Create_Graphic_Bars"
    ''' <summary>
    ''' Builds a vertical VU meter inside nWndParent at the label's bounds, with a range of 0 to
    ''' 32767. Settings are read first and then only three fields are changed, so the rest keep
    ''' their defaults. Returns the bar handle, or Nothing after logging a failure.
    ''' </summary>
    Private Function CreateVuMeter(ByVal ctrlPosition As Label, ByVal nWndParent As IntPtr) As IntPtr
        Try

            'Create a GraphicBar into the Control_Bar Panel 
            Dim nWndBar As IntPtr = Me.AudioRecorder.GraphicBarsManager.CreateGraphicBar(nWndParent, ctrlPosition.Left, ctrlPosition.Top, ctrlPosition.Width, ctrlPosition.Height)

            'Set the range of values to the graphic bar
            Me.AudioRecorder.GraphicBarsManager.SetGraphicBarRangeValues(nWndBar, 0, 32767)

            'Get the Graphic Bar Settings
            Dim Bar_Settings As New AudioSoundRecorder.GRAPHIC_BAR_SETTINGS
            Me.AudioRecorder.GraphicBarsManager.GetGraphicBarSettings(nWndBar, Bar_Settings)

            'The graphic bar will not drop automaticly
            Bar_Settings.bAutomaticDrop = 0 'False

            'Set the graphic bar orientation, 0 = horizontal, 1 = vertical
            Bar_Settings.nOrientation = AudioSoundRecorder.enumGraphicBarOrientations.ORIENTATION_VERTICAL

            'Remove the 3d appearance
            Bar_Settings.bAppearance3d = 0 'False

            'Set new settings
            Me.AudioRecorder.GraphicBarsManager.SetGraphicBarSettings(nWndBar, Bar_Settings)
            Return nWndBar

        Catch ex As Exception
            LogsForm_Add("Create_VuMeter" & vbNewLine & ex.ToString)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Places a spectrum band in Panel_Black at nLeftPosition. The band takes its top and width
    ''' from the label and spans the full panel height. Values range from 0 to 100 and the bar is
    ''' horizontal, unlike the vertical VU meter.
    ''' </summary>
    Private Function CreateSpectrumBand(ByVal ctrlPosition As Label, ByVal nLeftPosition As Integer) As IntPtr
        Try

            'Create a Graphic bar for the spectrum
            Dim nWndBar As IntPtr = Me.AudioRecorder.GraphicBarsManager.CreateGraphicBar(Panel_Black.Handle, nLeftPosition, ctrlPosition.Top, ctrlPosition.Width, Panel_Black.Height)

            'Set the range of values
            Me.AudioRecorder.GraphicBarsManager.SetGraphicBarRangeValues(nWndBar, 0, 100)

            'Get the Spectrum bar settings
            Dim Bar_Settings As New AudioSoundRecorder.GRAPHIC_BAR_SETTINGS
            Me.AudioRecorder.GraphicBarsManager.GetGraphicBarSettings(nWndBar, Bar_Settings)

            'The graphic bar will not drop
            Bar_Settings.bAutomaticDrop = 0 'False

            'The orientation is horizontal, 0 = horizontal, 1 = vertical
            Bar_Settings.nOrientation = AudioSoundRecorder.enumGraphicBarOrientations.ORIENTATION_HORIZONTAL

            'Set new settings
            Me.AudioRecorder.GraphicBarsManager.SetGraphicBarSettings(nWndBar, Bar_Settings)
            Return nWndBar
        Catch ex As Exception
            LogsForm_Add("CreateSpectrumBand" & vbNewLine & ex.ToString)
            Return Nothing
        End Try
    End Function

#End Region

#Region "ComboBox_InputDevices"

    ''' <summary>
    ''' A device is stored only after TestInputDevice succeeds. On failure an error is shown and the
    ''' combo is reset to the last good index, which raises this event again for that device.
    ''' </summary>
    Private Sub ComboBox_InputDevices_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_InputDevices.SelectedIndexChanged
        Try
            Dim Input_Device_Index As Short = ComboBox_InputDevices.SelectedIndex

            Dim RESULT As AudioSoundRecorder.enumErrorCodes

            RESULT = AudioRecorder.TestInputDevice(Input_Device_Index)

            If RESULT = AudioSoundRecorder.enumErrorCodes.Success Then

                REC_CurrentInputDevice = CShort(ComboBox_InputDevices.SelectedIndex)

                ' Channels are refreshed only after the device index is stored, because the
                ' channel handler reads REC_CurrentInputDevice.
                UpdateInputChannels()

            Else
                MessageBox.Show(My.Resources.GlobalString.frmAudioRecorder_ComboBox_InputDevices_SelectedIndexChanged_TheSelectedDeviceIsNotAccessible, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ComboBox_InputDevices.SelectedIndex = REC_CurrentInputDevice
            End If


        Catch ex As Exception
            LogsForm_Add("ComboBox_InputDevices_SelectedIndexChanged" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The channel index is stored before it is tested, so a failed test still leaves it current;
    ''' only the volume sync is skipped.
    ''' </summary>
    Private Sub ComboBox_InputChannels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_InputChannels.SelectedIndexChanged
        Try

            Dim volume As Integer

            REC_CurrentInputChannel = CShort(ComboBox_InputChannels.SelectedIndex)

            If AudioRecorder.TestInputChannel(REC_CurrentInputDevice, REC_CurrentInputChannel) = AudioSoundRecorder.enumErrorCodes.Success Then


                volume = AudioRecorder.GetInputVolume(REC_CurrentInputDevice, REC_CurrentInputChannel)

                ' A negative volume is taken as no reading and shows as 0 on the trackbar.
                If volume >= 0 Then
                    TrackBar_Volume.Value = volume
                Else
                    TrackBar_Volume.Value = 0
                End If

            End If

        Catch ex As Exception
            LogsForm_Add("ComboBox_InputChannels_SelectedIndexChanged" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "Timer_GetStatus"
    'refreshes the input volume and the status of the form elements
    Private Sub Timer_GetStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_GetStatus.Tick
        Try


            ' Reading the volume on every tick keeps the trackbar in step with changes made
            ' outside the form.
            Dim volume As Integer = AudioRecorder.GetInputVolume(REC_CurrentInputDevice, REC_CurrentInputChannel)

            If volume >= 0 Then
                TrackBar_Volume.Value = volume
            Else
                TrackBar_Volume.Value = 0
            End If

            ' Errors in this tick are swallowed without logging, so a failing device cannot flood
            ' the log on every interval.
            Form_ElementsStatus()

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Timer_CheckInputDevices"

    ''' <summary>
    ''' Polls WMI Win32_SoundDevice. The first tick, marked by the -1 value, only records a
    ''' baseline; a later count change refreshes devices and channels and reruns SetupRecorder. For
    ''' example, a baseline of 3 that drops to 2 on unplugging triggers a rebuild, but swapping one
    ''' device for another at the same count goes unnoticed.
    ''' </summary>
    Private Sub Timer_CheckInputDevices_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_CheckInputDevices.Tick
        Try

            Using Searcher As New ManagementObjectSearcher("SELECT * FROM Win32_SoundDevice"), DevicesList As System.Management.ManagementObjectCollection = Searcher.Get()

            If REC_TotalSoundDevices = -1 Then

                REC_TotalSoundDevices = DevicesList.Count

            End If

            If DevicesList.Count <> REC_TotalSoundDevices Then

                REC_TotalSoundDevices = DevicesList.Count

                Me.AudioRecorder.RefreshInputDevices()
                Me.AudioRecorder.RefreshInputDeviceChannels()

                SetupRecorder()
            End If
            End Using

        Catch ex As Exception
        End Try
    End Sub
#End Region


    Private Sub ComboBox_InputFormats_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_InputFormats.SelectedIndexChanged
        Try
            ComboBox_OutputCBR.Items.Clear()

            ' The MP3 bitrate list depends on both the device index and the format index. When the
            ' count is zero the combo stays empty and nothing is selected.
            Dim nCBRCount As Integer = AudioRecorder.EncodeFormats.MP3.GetCBRCount(ComboBox_InputDevices.SelectedIndex, ComboBox_InputFormats.SelectedIndex)
            If nCBRCount > 0 Then

                ComboBox_OutputCBR.Items.Clear()

                For index As Integer = 0 To nCBRCount - 1
                    ComboBox_OutputCBR.Items.Add(AudioRecorder.EncodeFormats.MP3.GetCBR(ComboBox_InputDevices.SelectedIndex, ComboBox_InputFormats.SelectedIndex, index))
                Next

                ' The first bitrate is selected so the combo never shows a blank choice while
                ' entries exist.
                ComboBox_OutputCBR.SelectedIndex = 0

            End If
        Catch ex As Exception
            LogsForm_Add("ComboBox_InputFormats_SelectedIndexChanged" & vbNewLine & ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Sets the input volume from the volume track bar
    ''' </summary>
    Private Sub TrackBar_Volume_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_Volume.Scroll
        Try

            ' The trackbar value is written straight into the current device and channel, and the
            ' status timer reads it back on its next tick.
            AudioRecorder.SetInputVolume(REC_CurrentInputDevice, REC_CurrentInputChannel, TrackBar_Volume.Value)

        Catch ex As Exception
            LogsForm_Add("TrackBar_Volume_Scroll" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
