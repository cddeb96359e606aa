' Handles the selection-time editing and saving for the recorder form. Clicking the selection
' start or end label hides it and shows a masked edit box holding the label's text. Pressing Enter
' converts the typed time to milliseconds and sends a new selection to the current editor's
' waveform analyzer, and losing focus hides the box and shows both labels again. SaveFile gets the
' range and encoding choices from a FrmSave dialog, applies them to the current editor's encode
' settings, makes sure the target folder exists and then calls Save. Every step works on the
' shared WaveEditor_Current, and SaveFile records the target path in ExportedFile and sets
' RecordFileIsSaved on success.
Imports System.IO

Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

#Region "Fields"

#End Region

#Region "Form Events"

#Region "Top Part"

#Region "Editor Labels and Edits"

#Region "Labels"

    Private Sub Label_Time_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_SelectionStart.Click, Label_SelectionEnd.Click
        ' Without a current editor there is no length to choose a mask from, so the click is
        ' ignored and the label stays visible.
        If IsNothing(WaveEditor_Current) Then Exit Sub

        ' Times under 3600000 ms (60 × 60 × 1000, one hour) are edited as minutes, seconds and
        ' milliseconds; anything longer adds the hours to the mask.
        Dim format As String = ""

        'define the time format
        If WaveEditor_Current.TotalTime < 3600000 Then
            ' Example: a TotalTime of 125000 ms is below the limit and gets this minutes form,
            ' while 4000000 ms gets the form with hours.
            format = "00:00.000"
        Else
            format = "00:00:00.000"
        End If

        ' The shared handler picks the edit box from the sender's control name, so these strings
        ' must match the labels' Name values.
        Select Case sender.Name

            Case "Label_SelectionStart"
                'Give the time into the edit field
                Edit_SelectionStart.Mask = format
                Edit_SelectionStart.Text = Label_SelectionStart.Text
                Edit_SelectionStart.Visible = True
                Edit_SelectionStart.Focus()
                ' Focusing the box is what later raises Edit_Time_LostFocus to restore the labels,
                ' and selecting all lets typing replace the whole time.
                Edit_SelectionStart.SelectAll()

            Case "Label_SelectionEnd"
                'Give the time into the edit field
                Edit_SelectionEnd.Mask = format
                Edit_SelectionEnd.Text = Label_SelectionEnd.Text
                Edit_SelectionEnd.Visible = True
                Edit_SelectionEnd.Focus()
                Edit_SelectionEnd.SelectAll()

        End Select

        ' The clicked label is hidden so the edit box shows in its place until it loses focus.
        sender.Visible = False
    End Sub

    ''' <summary>
    ''' Highlights the hovered time label, and Label_Time_MouseLeave puts back the skin's button
    ''' text color.
    ''' </summary>
    Private Sub Label_Time_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_SelectionStart.MouseEnter, Label_SelectionEnd.MouseEnter
        sender.ForeColor = Color.Black
        sender.ForeColor = Color.White
    End Sub

    Private Sub Label_Time_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_SelectionStart.MouseLeave, Label_SelectionEnd.MouseLeave
        sender.ForeColor = SkinColors.Color_ButtonText
    End Sub

#End Region

#Region "Edits"

    ''' <summary>
    ''' The edit box hides and both labels are shown again, not only the one that was replaced by this edit box.
    ''' </summary>
    Private Sub Edit_Time_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit_SelectionStart.LostFocus, Edit_SelectionEnd.LostFocus
        sender.ReadOnly = False
        sender.Visible = False

        'Show the labels again
        Label_SelectionStart.Visible = True
        Label_SelectionEnd.Visible = True
    End Sub

    Private Sub Edit_Time_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Edit_SelectionStart.KeyDown, Edit_SelectionEnd.KeyDown
        ' Handle Enter key
        If e.KeyCode = Keys.Enter Then
            Dim rangeStart As Integer = 0
            Dim rangeEnd As Integer = 0
            WaveEditor_Current.DisplayWaveformAnalyzer.GetDisplayRange(rangeStart, rangeEnd)
            ' start and last receive the current selection bounds, on the same scale as the
            ' converted time and TotalTime. The end branches reuse start, and the start branch
            ' compares against last.
            Dim start As Integer = 0
            Dim last As Integer = 0
            'Update the variables
            WaveEditor_Current.DisplayWaveformAnalyzer.GetSelection(False, start, last)

            ' The typed text is turned into milliseconds so it can be compared with TotalTime and
            ' the selection bounds.
            Dim time As Long = ConvertTimetoMillisecond(CStr(sender.Text))
            sender.ReadOnly = False

            Select Case sender.Name

                Case "Edit_SelectionStart"
                    ' A zero or too large value clears the selection
                    If time = 0 Or time >= WaveEditor_Current.TotalTime Then
                        WaveEditor_Current.DisplayWaveformAnalyzer.SetSelection(True, 0, 0)
                    ElseIf time >= last Then
                        ' The start reaches the end
                        WaveEditor_Current.DisplayWaveformAnalyzer.SetSelection(True, CInt(time), CInt(time))
                    Else
                        ' Example: with a selection of 2000 to 5000, typing 3000 gives 3000 to
                        ' 5000, while typing 7000 takes the branch above and gives an empty
                        ' selection at 7000.
                        WaveEditor_Current.DisplayWaveformAnalyzer.SetSelection(True, CInt(time), last)
                    End If

                Case "Edit_SelectionEnd"
                    ' A zero or too large value keeps the selection
                    If time = 0 Or time >= WaveEditor_Current.TotalTime Then
                        ' Re-applying the bounds read above leaves the selection unchanged.
                        WaveEditor_Current.DisplayWaveformAnalyzer.SetSelection(True, start, last)
                    Else
                        ' Only the end moves here. Example: a selection of 2000 to 5000 with 8000
                        ' typed becomes 2000 to 8000.
                        WaveEditor_Current.DisplayWaveformAnalyzer.SetSelection(True, start, CInt(time))
                    End If

                Case "Edit_SelectionLength"
                    ' A zero or too large value clears the selection
                    If time = 0 Or time >= WaveEditor_Current.TotalTime Then
                        WaveEditor_Current.DisplayWaveformAnalyzer.SetSelection(True, 0, 0)
                    Else
                        ' Here the typed time is a length, so the end is start plus time. Example:
                        ' start 2000 with 1500 typed gives 2000 to 3500.
                        WaveEditor_Current.DisplayWaveformAnalyzer.SetSelection(True, start, CInt(start + time))
                    End If

            End Select
        End If
    End Sub

#End Region
#End Region

    ''' <summary>
    ''' Click the SaveAs Button
    ''' </summary>
    Private Sub Button_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Save.Click
        ' Saves the whole recording through the dialog and ignores the DialogResult that comes
        ' back.
        SaveFile(SaveType.SaveAs)
    End Sub


    ''' <summary>
    ''' To save-as
    ''' </summary>
    ''' <param name="SaveMode">Save or Save as</param>
    Private Function SaveFile(ByVal SaveMode As SaveType, Optional ByVal ShowTrialReminder As Boolean = True) As DialogResult

        ' Returns OK only when Save reports ERR_NOERROR. A cancelled dialog, a folder that cannot
        ' be created, an error code from Save or any exception all return Cancel. The defaults
        ' below (WAV, ABR, medium preset, zero rate, channels and depth) are used as they stand
        ' when SaveMode is neither SaveAs nor SaveSelectionAs, because the dialog is then skipped.
        Dim SelectionCurrent As Boolean = False
        Dim start As Integer = 0, last As Integer = 0
        Dim filename As String = ""
        Dim samplerate As Integer = 0
        Dim channels As Short = 0
        Dim bitrate As Integer = 0
        Dim bitdepth As Short = 0
        Dim format As AudioSoundEditor.enumEncodingFormats = AudioSoundEditor.enumEncodingFormats.ENCODING_FORMAT_WAV
        Dim mp3encoding As AudioSoundEditor.enumMp3EncodeModes = AudioSoundEditor.enumMp3EncodeModes.MP3_ENCODE_ABR
        Dim vbrbitrate As AudioSoundEditor.enumMp3EncodePresets = AudioSoundEditor.enumMp3EncodePresets.MP3_PRESET_MEDIUM

        Try

            If SaveMode = SaveType.SaveAs Or SaveMode = SaveType.SaveSelectionAs Then
                Dim SaveDialog As New FrmSave

                With SaveDialog

                    ' --- Set the title ---
                    If SaveMode = SaveType.SaveAs Then
                        'save as
                        .FormTitleString = My.Resources.GlobalString.FrmAudioRecorder_SaveFile_SaveAs
                        'the whole file
                        start = 0
                        ' start and last share TotalTime's scale, so the whole recording runs from
                        ' 0 to its total length.
                        last = WaveEditor_Current.TotalTime
                    ElseIf SaveMode = SaveType.SaveSelectionAs Then
                        'save selection as
                        .FormTitleString = My.Resources.GlobalString.FrmAudioRecorder_SaveFile_SaveSelectionAs
                        ' --- Get the selection / cursor position ---
                        WaveEditor_Current.DisplayWaveformAnalyzer.GetSelection(SelectionCurrent, start, last)
                        'if there is no selection, take the whole file
                        If SelectionCurrent = False Then
                            start = 0
                            ' GetSelection reports in its first argument whether a selection
                            ' exists. Without one, the save falls back to the whole recording.
                            last = WaveEditor_Current.TotalTime
                        End If
                    End If

                    'Passes a reference of current editor
                    .WaveSoundEditorTemp = WaveEditor_Current
                    ' The dialog gets the recording's own sample rate, channel count and bit depth
                    ' as its starting values.
                    .SampleRate = CInt(GetAudioSoundInfomation(WaveEditor_Current, AudioSoundEditor.enumSoundFileInfo.SampleRate))
                    .Channels = CShort(GetAudioSoundInfomation(WaveEditor_Current, AudioSoundEditor.enumSoundFileInfo.Channels))
                    .BitDepth = CShort(GetAudioSoundInfomation(WaveEditor_Current, AudioSoundEditor.enumSoundFileInfo.BitDepth))

                End With

                'ShowDialog
                If SaveDialog.ShowDialog(Me) = DialogResult.OK Then
                    ' --- Get the information from the dialog ---
                    filename = SaveDialog.FileName
                    ' The user's choices are copied back only on OK. These locals drive both the
                    ' encoder setup and the Save call below.
                    samplerate = SaveDialog.SampleRate
                    channels = SaveDialog.Channels
                    bitdepth = SaveDialog.BitDepth
                    format = SaveDialog.Format
                    bitrate = CInt(SaveDialog.Bitrate)
                    mp3encoding = SaveDialog.MP3Encoding
                    vbrbitrate = SaveDialog.MP3Preset
                    SaveDialog.Dispose()
                Else
                    'Return Cancel
                    Return System.Windows.Forms.DialogResult.Cancel
                End If

            End If

            ' --- Limit the length in the trial version ---
            If Not (Global.AudioRecorder.Activate.App_IsActivated = Global.AudioRecorder.Activate.LicenseReportType.Activated) And last - start > 60000 Then
                ' Unless the app reports Activated, the saved span is capped at 60000 ms from
                ' start. Example: start 5000 and last 90000 span 85000, so last becomes 65000.
                last = start + 60000
            End If

            ' --- Set the encoding format ---
            With WaveEditor_Current

                ' The encode settings are set on the shared editor before Save is called with it.
                .EncodeFormats.ForSave = format

                Select Case format

                    Case AudioSoundEditor.enumEncodingFormats.ENCODING_FORMAT_WAV
                        ' WAV maps 8 bits to unsigned PCM, 16 and 24 bits to signed PCM and 32
                        ' bits to float. Any other depth leaves the WAV mode as it was.
                        Select Case bitdepth
                            Case 8
                                .EncodeFormats.WAV.EncodeMode = AudioSoundEditor.enumWavEncodeModes.WAV_ENCODE_PCM_U8
                            Case 16
                                .EncodeFormats.WAV.EncodeMode = AudioSoundEditor.enumWavEncodeModes.WAV_ENCODE_PCM_S16
                            Case 24
                                .EncodeFormats.WAV.EncodeMode = AudioSoundEditor.enumWavEncodeModes.WAV_ENCODE_PCM_S24
                            Case 32
                                .EncodeFormats.WAV.EncodeMode = AudioSoundEditor.enumWavEncodeModes.WAV_ENCODE_FLOAT32
                        End Select

                    Case AudioSoundEditor.enumEncodingFormats.ENCODING_FORMAT_MP3
                        'Change the mp3 encode mode
                        .EncodeFormats.MP3.EncodeMode = mp3encoding
                        ' Only CBR takes the bitrate and only presets take the preset. ABR keeps
                        ' whatever values the editor already holds.
                        If mp3encoding = AudioSoundEditor.enumMp3EncodeModes.MP3_ENCODE_CBR Then
                            .EncodeFormats.MP3.CBR = bitrate
                        ElseIf mp3encoding = AudioSoundEditor.enumMp3EncodeModes.MP3_ENCODE_PRESETS Then
                            .EncodeFormats.MP3.Preset = vbrbitrate
                        End If

                    Case AudioSoundEditor.enumEncodingFormats.ENCODING_FORMAT_OGG
                        ' OGG ignores the dialog's bit depth and bitrate and always encodes in
                        ' quality mode at 10.
                        .EncodeFormats.OGG.EncodeMode = AudioSoundEditor.enumOggEncodeModes.OGG_ENCODE_QUALITY
                        .EncodeFormats.OGG.Quality = 10.0F

                    Case AudioSoundEditor.enumEncodingFormats.ENCODING_FORMAT_AIFF
                        Select Case bitdepth
                            Case 8
                                ' Unlike WAV, 8-bit AIFF is written as signed PCM.
                                .EncodeFormats.AIFF.EncodeMode = AudioSoundEditor.enumAIFFEncodeModes.AIFF_ENCODE_PCM_S8
                            Case 16
                                .EncodeFormats.AIFF.EncodeMode = AudioSoundEditor.enumAIFFEncodeModes.AIFF_ENCODE_PCM_S16
                            Case 24
                                .EncodeFormats.AIFF.EncodeMode = AudioSoundEditor.enumAIFFEncodeModes.AIFF_ENCODE_PCM_S24
                            Case 32
                                .EncodeFormats.AIFF.EncodeMode = AudioSoundEditor.enumAIFFEncodeModes.AIFF_ENCODE_FLOAT32
                        End Select

                    Case AudioSoundEditor.enumEncodingFormats.ENCODING_FORMAT_FLAC
                        Select Case bitdepth
                            Case 8
                                .EncodeFormats.FLAC.EncodeMode = AudioSoundEditor.enumFLACEncodeModes.FLAC_ENCODE_8BITS
                            Case 16
                                .EncodeFormats.FLAC.EncodeMode = AudioSoundEditor.enumFLACEncodeModes.FLAC_ENCODE_16BITS
                            Case Else
                                ' FLAC has no 32-bit mode here, so 24 bits and any other depth,
                                ' such as 32, are written as 24-bit.
                                .EncodeFormats.FLAC.EncodeMode = AudioSoundEditor.enumFLACEncodeModes.FLAC_ENCODE_24BITS
                        End Select

                End Select

            End With

            ' --- Validate the file's name ---
            ExportedFile = filename

            'Create the target folder if it doesn't exist
            If Not My.Computer.FileSystem.DirectoryExists(Path.GetDirectoryName(ExportedFile)) Then
                ' The path is held in the ExportedFile field, which the log messages below also
                ' read. Folder creation has its own Try, so a failure shows the text from
                ' GetFirstException and returns Cancel without adding the outer handler's log
                ' entry.
                Try
                    My.Computer.FileSystem.CreateDirectory(Path.GetDirectoryName(ExportedFile))
                Catch ex As Exception
                    MessageBox.Show(GetFirstException(ex), "",
                                    MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    'Cancel
                    Return System.Windows.Forms.DialogResult.Cancel
                End Try
            End If

            ' --- Process the save ---
            Dim result As AudioSoundEditor.enumErrorCodes = Save(WaveEditor_Current, samplerate, channels, 0, start, last, ExportedFile)

            Select Case result

                Case AudioSoundEditor.enumErrorCodes.ERR_NOERROR 'sucess
                    ' RecordFileIsSaved is set only here, after a successful save.
                    RecordFileIsSaved = True

                    Return System.Windows.Forms.DialogResult.OK

                ' Any other code is logged with the rate, channels, range and path, then shown in
                ' a message box.
                Case Else
                    'Log the error
                    LogsForm_Add(result.ToString & My.Resources.GlobalString.Forms_Logs_ExportFile_SaveFileLOG_3 & samplerate.ToString & "," & channels.ToString & My.Resources.GlobalString.Forms_Logs_ExportFile_SaveFileLOG_4 & start.ToString & My.Resources.GlobalString.Forms_Logs_ExportFile_SaveFileLOG_1 & last.ToString & My.Resources.GlobalString.Forms_Logs_ExportFile_SaveFileLOG_2 & ExportedFile.ToString)
                    'Show the error message to users
                    MessageBox.Show(Me, My.Resources.GlobalString.FrmMain_SaveFile_CannotSaveThisFile & " " & ExportedFile & " " & My.Resources.GlobalString.FrmMain_SaveFile_PleaseChangeTheCurrentFormatSettingsAndTryItAgain, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    'Return Cancel
                    Return System.Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            ' Exceptions from the dialog, the encoder setup or Save end up here. The values
            ' gathered so far are logged, so the defaults appear when the failure came early.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            'Log the error
            LogsForm_Add(ex.Message & My.Resources.GlobalString.FrmMain_SaveFile_FileFormatErrorLog & samplerate.ToString & My.Resources.GlobalString.Forms_Logs_ExportFile_SaveFileLOG_2 & channels.ToString & "," & start.ToString & "," & last.ToString & My.Resources.GlobalString.Forms_Logs_ExportFile_SaveFileLOG_1 & ExportedFile.ToString)
            'Return Cancel
            Return System.Windows.Forms.DialogResult.Cancel
        End Try

    End Function

#End Region

#End Region

End Class
