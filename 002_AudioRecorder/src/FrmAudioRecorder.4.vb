' Sets up and tears down the audio recorder form. On load it sets the thread culture from a
' registry locale name, fills in localized control text, subscribes to the recorder's events,
' hosts the recorder and a new waveform editor, and dims the Save, Play and Stop buttons. On
' closing it ends any capture, offers to save an unsaved take, waits on the shared
' ExportedFileDone flag until the export finishes, then disposes the editor and empties the
' temporary folder. A timer tick flips BlinkValue to alternate the Rec button's text color.
' RecordFileIsSaved and WaveEditor_Current tie closing to state set elsewhere.
Imports AudioSoundRecorder
Imports Microsoft.VisualBasic.FileIO
Imports System.Globalization
Imports System.IO
Imports System.Threading

Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

    '—————————————————————————————————————
    ' Form Load
    '—————————————————————————————————————
    Private Sub FrmAudioRecorder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any exception is logged with a form prefix through LogsForm_Add, and every step after
        ' the failing one is skipped, so later handlers and buttons may not be set up.
        Try
            '—————————————————————————————————————

            Original_OS_Language = My.Application.Culture.ToString
            Original_OS_LanguageName = Replace(My.Application.Culture.DisplayName, "", "")

            Dim AppLanguage As String = ""

            ' The locale name is read from the path held in settings, not from the culture that
            ' was just recorded above.
            Dim ThisComputerLanguage As String = My.Computer.Registry.GetValue(My.Settings.RegistryPath, "LocaleName", "")

            Select Case ThisComputerLanguage

                ' Full locale names map to neutral culture names, so "en-US" becomes "en" and
                ' "fr-FR" becomes "fr".
                Case "en-US" : AppLanguage = "en"
                Case "fr-FR" : AppLanguage = "fr"
                Case "" : AppLanguage = ""
                Case "" : AppLanguage = ""
                Case "" : AppLanguage = ""
                Case "" : AppLanguage = ""
                Case "" : AppLanguage = ""
                Case "" : AppLanguage = ""
                Case "" : AppLanguage = ""
                Case "" : AppLanguage = ""
                Case "" : AppLanguage = ""
                Case "" : AppLanguage = ""
                Case "" : AppLanguage = ""

            End Select

            ' Both the formatting culture and the UI culture are set before SetFormCtrlText runs,
            ' because the resource strings it reads resolve against the current UI culture.
            Thread.CurrentThread.CurrentCulture = New CultureInfo(AppLanguage)
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(AppLanguage)

            ' Must come after the culture change; called earlier, every label would keep the old
            ' language.
            SetFormCtrlText()

            '—————————————————————————————————————

            With AudioRecorder

                ' The handlers are attached before the recorder is added to the form, so its first
                ' duration, spectrum and VU events already reach this form.
                AddHandler .RecordingDuration, AddressOf AudioSoundRecorder_RecordingDuration
                AddHandler .RecordingStarted, AddressOf AudioSoundRecorder_RecordingStarted
                AddHandler .RecordingStopped, AddressOf AudioSoundRecorder_RecordingStopped
                AddHandler .SpectrumValueChange, AddressOf AudioSoundRecorder_SpectrumValueChange
                AddHandler .RecordingPaused, AddressOf AudioSoundRecorder_RecordingPaused
                AddHandler .RecordingResumed, AddressOf AudioSoundRecorder_RecordingResumed
                AddHandler .VUMeterValueChange, AddressOf AudioSoundRecorder_VUMeterValueChange

            End With

            ' The recorder is a control and only becomes part of the form once it joins
            ' Me.Controls.
            Me.Controls.Add(AudioRecorder)

            '—————————————————————————————————————

            If WaveEditor_CreateNew(Panel_Wave) = False Then CType(Panel_Wave.Controls.Item(Panel_Wave.Controls.Count - 1).Controls.Item(0), AudioSoundEditor.AudioSoundEditor).Dispose()

            ' The current editor is taken as the first control inside the first child of
            ' Panel_Wave, which is how WaveEditor_CreateNew nests it.
            WaveEditor_Current = Panel_Wave.Controls.Item(0).Controls.Item(0)

            '—————————————————————————————————————

            Button_Save.Enabled = False
            ' 20 / 100 gives an opacity of 0.2, so each disabled button shows a faint copy of its
            ' usual image.
            Button_Save.Image = ChangeOpacity(My.Resources.record_save, 20 / 100)
            Button_Play.Enabled = False

            Button_Play.Image = ChangeOpacity(My.Resources.canvas_play, 20 / 100)
            Button_Stop.Enabled = False

            Button_Stop.Image = ChangeOpacity(My.Resources.record_stop, 20 / 100)

            '—————————————————————————————————————

            AdjustControlImagesDpiScale(Me)

        Catch ex As Exception : LogsForm_Add("FrmAudioRecorder: " & ex.ToString)

        End Try
    End Sub

    '—————————————————————————————————————
    ' Form Closing
    '—————————————————————————————————————
    Private Sub FrmAudioRecorder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Unlike the load handler, any failure while closing is swallowed without logging and the
        ' form still closes.
        Try
            ' The window leaves the minimized state before any save prompt below is shown.
            If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Maximized

            ' Both the recording and the paused states count as an open capture; stopping here
            ' ends it before the sample count is checked.
            If AudioRecorder.RecorderState = enumRecorderStates.enumRecording Or AudioRecorder.RecorderState = enumRecorderStates.enumPaused Then AudioRecorder.Stop()

            '—————————————————————————————————————

            If RecordFileIsSaved = False And WaveEditor_Current.SamplesCount > 0 Then

                ' Cancel keeps the form open, No closes without saving, and Yes opens a Save As
                ' dialog.
                Dim DialogBoxResult As DialogResult = MessageBox.Show(Me, My.Resources.GlobalString.FrmAudioRecorder_FrmAudioRecorder_FormClosing_SaveChanges, My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_Confirmation, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                If DialogBoxResult = System.Windows.Forms.DialogResult.Cancel Then

                    ' Setting e.Cancel aborts the close, and exiting here also skips disposing the
                    ' editor and clearing temp files, so the form stays usable.
                    e.Cancel = True
                    Exit Sub

                End If

                '—————————————————————————————————————

                If DialogBoxResult = System.Windows.Forms.DialogResult.Yes Then

                    ' Reset before saving so the wait loop cannot end early on a True left over
                    ' from an earlier export.
                    ExportedFileDone = False

                    ' Only a True value of ExportedFileDone ends this loop, and nothing in
                    ' this method sets it. DoEvents keeps messages flowing, so the export can
                    ' run while closing waits; a cancelled or failed save has nothing to wait for.
                    If SaveFile(SaveType.SaveAs, True) = DialogResult.OK Then
                        Do
                            My.Application.DoEvents()
                        Loop Until ExportedFileDone
                    End If

                End If

            End If

            ' Disposal comes only after any save and its wait have finished.
            WaveEditor_Current.Dispose()

            '—————————————————————————————————————

            Dim TempFolder As String = Path.Combine(Path.GetTempPath, My.Settings.TempFolder)

            ' Only the contents are removed: files first, then each subdirectory with everything
            ' inside it, while the temp folder itself is kept.
            If My.Computer.FileSystem.DirectoryExists(TempFolder) Then

                For Each TempFile As String In Directory.GetFiles(TempFolder)

                    My.Computer.FileSystem.DeleteFile(TempFile)

                Next

                For Each TempFile_Dir As String In Directory.GetDirectories(TempFolder)

                    My.Computer.FileSystem.DeleteDirectory(TempFile_Dir, DeleteDirectoryOption.DeleteAllContents)

                Next

            End If

            '—————————————————————————————————————

            If IsUnicode(Path.GetTempPath) Then My.Computer.FileSystem.DeleteDirectory(Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), My.Settings.TempFolder), DeleteDirectoryOption.DeleteAllContents)

            '—————————————————————————————————————

            If My.Settings.SendReport = "True" Then SendReport()

            '—————————————————————————————————————

        Catch ex As Exception

        End Try
    End Sub

    '—————————————————————————————————————
    ' Blinker
    '—————————————————————————————————————
    Private Sub Timer_Blink_Tick(sender As Object, e As EventArgs) Handles Timer_Blink.Tick

        ' Each tick flips the flag, so one full red-then-normal cycle spans two timer intervals.
        BlinkValue = Not BlinkValue

        If BlinkValue Then

            Button_Rec.ForeColor = REC_Button_Color

        Else

            Button_Rec.ForeColor = SkinColors.Color_Button

        End If

    End Sub

    '—————————————————————————————————————
    ' Set Ctrl text and Language to the ctrl
    '—————————————————————————————————————
    Private Sub SetFormCtrlText()
        ' Failures here are swallowed silently, so a missing resource leaves the rest of the
        ' controls without their localized text.
        Try
            '—————————————————————————————————————
            ' Label
            Label_ChannelVolume.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Volume

            ToolTip1.SetToolTip(Button_RemoveSelection, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_RemoveSelection)
            ToolTip1.SetToolTip(Button_SelectAll, My.Resources.GlobalString.FrmMain_FrmMain_Load_SelectAllMenu)

            Button_Save.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Save
            Button_Open_Recording_ControlPanel.Text = My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_WindowsRecordingControl

            Label_Player_Start.Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_StartRip
            Label_Player_End.Text = My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_End

            Record_MenuItem1.Text = My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_SoundActivatedRecording
            Record_MenuItem2.Text = My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Manual

            '—————————————————————————————————————
            ' Caption forms
            App_IsActivated = IsAppActivated()
            ' The caption always begins with the form's name followed by the localized record
            ' text.
            Dim Caption_Text As String = "FrmAudioRecorder " & My.Resources.GlobalString.frmAudioRecorder_frmAudioRecorder_Activated_RecordAudio

            ' Only the Activated report gives a plain caption; any other license state adds the
            ' non-activated suffix.
            If App_IsActivated = LicenseReportType.Activated Then

                Me.Text = Caption_Text

            Else

                Me.Text = Caption_Text & " " & My.Resources.GlobalString.AppNonActivated & ""

            End If

            '—————————————————————————————————————
            ' ToolTip 1

            ToolTip1.SetToolTip(Button_Setting, My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Preferences)

            ToolTip1.SetToolTip(Button_Save, My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Save)
            ToolTip1.SetToolTip(Button_Stop, My.Resources.GlobalString.FrmMain_FrmMain_Load_Stop)
            ToolTip1.SetToolTip(Button_Play, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Playback)

            '—————————————————————————————————————
            ' Button 3

            ToolTip1.SetToolTip(Button_Undo, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Undo)
            ' Copy, Paste, Delete, Amplify and the other edit buttons receive only tooltips, so
            ' their text is not localized here.
            ToolTip1.SetToolTip(Button_Copy, My.Resources.GlobalString.FrmProperties_FrmProperties_Load_Copy)
            ToolTip1.SetToolTip(Button_Paste, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Paste)
            ToolTip1.SetToolTip(Button_RemoveSilence, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_RemoveSilence)
            ToolTip1.SetToolTip(Button_Delete, My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_Delete)
            ToolTip1.SetToolTip(Button_Amplify, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Amplify)

            '—————————————————————————————————————
            ' Button

            ToolTip1.SetToolTip(Button_Rec, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Record)

            '—————————————————————————————————————
            ' Label 2

            Label_InputDevices.Text = My.Resources.GlobalString.frmAudioRecorder_SetFormCtrlText_InputDevices

            '—————————————————————————————————————

        Catch ex As Exception

        End Try
    End Sub

End Class
