' Drives the output-format buttons and the conversion they start, with Converter_Log forwarding
' converter messages to the log window. Hover and click handlers are shared by the nine format
' buttons and the Search button, and each passes the button's Tag to OutputButtons so it knows
' which button to highlight or clear. A click runs a fixed sequence: it rejects the click when the
' converter is busy or the file list is empty, offers an optional preset search, opens the preset
' dialog, and runs a licence check. It then saves the chosen preset back into its per-format
' field, resets every row to ready and starts the conversion. Cancelling at any dialog clears all
' button highlights and leaves the stored presets untouched.
Partial Class FrmMain
    Inherits Form

    ''' <summary>
    ''' One handler serves all ten buttons; the sender's Tag selects which button OutputButtons
    ''' highlights.
    ''' </summary>
    Private Sub Button_Output1_MouseEnter(sender As Object, e As EventArgs) Handles Button_Output1.MouseEnter, Button_Output2.MouseEnter, Button_Output3.MouseEnter, Button_Output4.MouseEnter, Button_Output5.MouseEnter, Button_Output6.MouseEnter, Button_Output7.MouseEnter, Button_Output8.MouseEnter, Button_Output9.MouseEnter, Button_Search.MouseEnter
        OutputButtons(sender.Tag, OutButtonEvent.MouseEnter)
    End Sub

    ''' <summary>
    ''' Mirrors the enter handler so the highlight is removed for the same Tag.
    ''' </summary>
    Private Sub Button_Output1_MouseLeave(sender As Object, e As EventArgs) Handles Button_Output1.MouseLeave, Button_Output2.MouseLeave, Button_Output3.MouseLeave, Button_Output4.MouseLeave, Button_Output5.MouseLeave, Button_Output6.MouseLeave, Button_Output7.MouseLeave, Button_Output8.MouseLeave, Button_Output9.MouseLeave, Button_Search.MouseLeave
        OutputButtons(sender.Tag, OutButtonEvent.MouseLeave)
    End Sub

    Private Sub Button_Output1_Click(sender As Object, e As EventArgs) Handles Button_Output1.Click, Button_Output2.Click, Button_Output3.Click, Button_Output4.Click, Button_Output5.Click, Button_Output6.Click, Button_Output7.Click, Button_Output8.Click, Button_Output9.Click, Button_Search.Click

        ' Any exception from the dialogs or from starting the conversion is shown to the user and
        ' logged with the button's Tag, so the form keeps running.
        Try
            TrainingMotion.Hide()
            ' Clicks during a running conversion are ignored so the current preset and file
            ' statuses are not replaced mid-run.
            If Converter.IsBusy() Then Exit Sub

            ' The empty-list message differs between downloader mode and file mode, and
            ' TrainingMotion, hidden above, is restarted only on this path.
            If FileList.Count() = 0 Then
                If AppTypeMode = AppType.AppDownloader Then
                    MessageBox.Show(My.Resources.GlobalString.FrmMain_Button_Output1_Click_PleaseAddURLBeforeConverting, "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Else
                    MessageBox.Show(My.Resources.GlobalString.FrmMain_Button_Output1_Click_PleaseAddInputFilesBeforeConverting, My.Resources.GlobalString.FrmMain_Button_Output1_Click_NoInputFiles, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
                TrainingMotion.Start(500)
                Exit Sub
            End If

            ' Created before the Search branch because that branch seeds its SettingValues with
            ' the searched preset.
            Dim FrmPresetSelect As New FrmFormatSetting

            ' The Search button has no case in the Select below, so the searched preset is the one
            ' the dialog opens with.
            If sender.Tag = "Search" Then
                OutputButtons("Search", OutButtonEvent.Selected)
                Dim FrmPresetSearch As New FrmSearch
                If FrmPresetSearch.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                    FrmPresetSearch.Dispose()
                    OutputButtons("", OutButtonEvent.DeselectAll)
                    Exit Sub
                End If
                Dim PresetSearch As String = FrmPresetSearch.SettingValues
                FrmPresetSelect.SettingValues = PresetSearch
                FrmPresetSearch.Dispose()
                Dim SearchDeviceType As String = MediaTools.GetPresetInfo(PresetSearch, MediaTools.PresetValue.PRESET_DEVICE_TYPE)
                ' Player presets are highlighted by device type; other presets are highlighted by
                ' their format value.
                If SearchDeviceType = "Player" Then
                    OutputButtons(MediaTools.GetPresetInfo(PresetSearch, MediaTools.PresetValue.PRESET_DEVICE_TYPE), OutButtonEvent.Selected)
                Else
                    OutputButtons(MediaTools.GetPresetInfo(PresetSearch, MediaTools.PresetValue.PRESET_FORMAT), OutButtonEvent.Selected)
                End If
            End If

            ' Button 9 maps to the FLAC slot and button 8 to the MORE slot, so the mapping does
            ' not follow the button numbers.
            Select Case sender.Name
                Case Button_Output1.Name
                    FrmPresetSelect.SettingValues = OutputFormatSetting_MP3
                    OutputButtons(sender.Tag, OutButtonEvent.Selected)
                Case Button_Output2.Name
                    FrmPresetSelect.SettingValues = OutputFormatSetting_WAV
                    OutputButtons(sender.Tag, OutButtonEvent.Selected)
                Case Button_Output3.Name
                    FrmPresetSelect.SettingValues = OutputFormatSetting_OGG
                    OutputButtons(sender.Tag, OutButtonEvent.Selected)
                Case Button_Output4.Name
                    FrmPresetSelect.SettingValues = OutputFormatSetting_WMA
                    OutputButtons(sender.Tag, OutButtonEvent.Selected)
                Case Button_Output5.Name
                    FrmPresetSelect.SettingValues = OutputFormatSetting_M4A
                    OutputButtons(sender.Tag, OutButtonEvent.Selected)
                Case Button_Output6.Name
                    FrmPresetSelect.SettingValues = OutputFormatSetting_AAC
                    OutputButtons(sender.Tag, OutButtonEvent.Selected)
                Case Button_Output7.Name
                    FrmPresetSelect.SettingValues = OutputFormatSetting_PLAYER
                    OutputButtons(sender.Tag, OutButtonEvent.Selected)
                Case Button_Output9.Name
                    FrmPresetSelect.SettingValues = OutputFormatSetting_FLAC
                    OutputButtons(sender.Tag, OutButtonEvent.Selected)
                Case Button_Output8.Name
                    FrmPresetSelect.SettingValues = OutputFormatSetting_MORE
                    OutputButtons(sender.Tag, OutButtonEvent.Selected)
            End Select

            ' Repaints so the selected button shows before the modal dialog blocks the UI thread.
            Refresh()

            If FrmPresetSelect.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                OutputButtons("", OutButtonEvent.DeselectAll)
                Exit Sub
            End If

            ' The reminder appears when the app is not activated or when the registry LicenseKey
            ' is blank after trimming. OK opens activation, Cancel aborts, and any other result
            ' carries on to the conversion.
            If Not (Global.AudioConverter.Activate.App_IsActivated = Global.AudioConverter.Activate.LicenseReportType.Activated) Or Trim(CStr(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "LicenseKey", ""))) = "" Then
                Dim dr_result As DialogResult = New FrmTrialReminder().ShowDialog(Me)
                If dr_result = Windows.Forms.DialogResult.OK Then
                    My.Forms.FrmActivate.ShowDialog(Me)
                ElseIf dr_result = Windows.Forms.DialogResult.Cancel Then
                    OutputButtons("", OutButtonEvent.DeselectAll)
                    Exit Sub
                End If
            End If

            ' The preset that will actually be converted with is whatever the dialog returned,
            ' which may differ from the button's stored preset.
            OutputFormatSetting_Current = FrmPresetSelect.SettingValues

            ' The result is written back to a per-format slot so the next click reopens with the
            ' last-used settings. Player presets are routed by device type, and the rest by maker:
            ' a maker of "Microsoft" fills the WMA slot, and any unlisted maker fills MORE.
            If MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_DEVICE_TYPE) = "Player" Then
                OutputFormatSetting_PLAYER = FrmPresetSelect.SettingValues
            Else
                Dim PresetType As String = MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_MAKER)
                Select Case PresetType
                    Case "MP3"
                        OutputFormatSetting_MP3 = FrmPresetSelect.SettingValues
                    Case "Microsoft"
                        OutputFormatSetting_WMA = FrmPresetSelect.SettingValues
                    Case "Apple"
                        OutputFormatSetting_M4A = FrmPresetSelect.SettingValues
                    Case "AAC"
                        OutputFormatSetting_AAC = FrmPresetSelect.SettingValues
                    Case "Ogg Vorbis"
                        OutputFormatSetting_OGG = FrmPresetSelect.SettingValues
                    Case "FLAC"
                        OutputFormatSetting_FLAC = FrmPresetSelect.SettingValues
                    Case "WAV"
                        OutputFormatSetting_WAV = FrmPresetSelect.SettingValues
                    Case Else
                        OutputFormatSetting_MORE = FrmPresetSelect.SettingValues
                End Select
            End If

            FrmPresetSelect.Dispose()

            ' Every row is reset to ready so files finished in a previous run are converted again.
            For i As Integer = 0 To FileList.Count() - 1
                FileList.SetStatus(i, FileListControl.RowStatus.List_Ready)
            Next

            FileList.SelectAll(-1)
            ' File adding is switched off before the conversion begins.
            AllowToAddFile = False

            ' Conversion restarts from the first row, and the converter state is cleared before
            ' StartConversion reads it.
            Converter_FileIndex = 0
            Converter.ResetAll()

            ' The overall progress bar is reset to zero before the first file begins.
            TotalProgreesbar(0, False)
            StartConversion()

            ShowElapsedTime(True)
            Windows.Forms.Cursor.Current = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & " - " & sender.Tag, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Prefixes converter messages for the conversion log and swallows any logging failure, so an
    ''' error in the log window never reaches the converter that raised the message.
    ''' </summary>
    Private Sub Converter_Log(LogString As String)
        Try
            LogsForm_Add("Converter: " & LogString, LogsSection.ConversionLog)
        Catch ex As Exception
        End Try
    End Sub

End Class
