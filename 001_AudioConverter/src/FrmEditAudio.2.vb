' Moves one file's edit settings between the file list and the audio edit form. ReadFileInfo takes
' the entry's media data string, loads it into the player, and fills the trim controls, the
' equalizer preset and sliders, the volume and the channel buttons from its edit fields.
' SaveFileInfo writes those controls and the player's settings back into the same entry. The two
' methods share MediaData and MediaType, so SaveFileInfo relies on an earlier ReadFileInfo for the
' same index. Both treat -1 as an untrimmed start or duration, and both catch any exception by
' showing its message and disposing the form.
Imports Microsoft.Win32

Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every edit control for the entry at FileIndex and caches its data in MediaData and
    ''' MediaType for SaveFileInfo.
    ''' </summary>
    Private Sub ReadFileInfo(ByVal FileIndex As Integer)
        Try
            MediaData = FileList.GetFileData(FileIndex)

            ' Channels is read here but applied only near the end, after the channel buttons have
            ' been reset to the plain color.
            Dim Channels = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_AUDIO_CHANNELS, "")
            Dim I As Integer

            MediaType = MediaTools.GetMediaType(MediaData)
            Me.Text = FileList.GetTitle(FileIndex)

            'Reset the buttons colors
            Button_Audio_Stereo.BackColor = SkinColors.Color_Button
            Button_Audio_Mono.BackColor = SkinColors.Color_Button
            Button_Audio_Karaoke.BackColor = SkinColors.Color_Button
            Button_Audio_ExtraStereo.BackColor = SkinColors.Color_Button
            Button_ResetTrim.BackColor = SkinColors.Color_Button
            Button_AudioReset.BackColor = SkinColors.Color_Button
            Button_AudioApplyToAll.BackColor = SkinColors.Color_Button
            Button_PlayTrimmed.BackColor = SkinColors.Color_Button

            ' The last entry disables Forward and index 0 or below disables Backward, so a
            ' one-file list disables both.
            If FileIndex = FileList.Count() - 1 Then
                Button_Forward.Enabled = False
                Button_Forward.Image = My.Resources.edit_player_forward_disabled
            Else
                Button_Forward.Enabled = True
                Button_Forward.Image = My.Resources.edit_player_forward
            End If
            AdjustButtonImageDpiScale(Button_Forward)

            If FileIndex <= 0 Then
                Button_Backward.Enabled = False
                Button_Backward.Image = My.Resources.edit_player_backward_disabled
            Else
                Button_Backward.Enabled = True
                Button_Backward.Image = My.Resources.edit_player_backward
            End If
            AdjustButtonImageDpiScale(Button_Backward)

            ' If the player cannot load the file, the form is disposed, and the early Return keeps
            ' the code from touching the disposed controls.
            If Not Player.Load(MediaData) Then
                Me.Dispose()
                Return
            End If

            MakePlayCanvasCenter()
            ' Everything from here on depends on Player.Length, so it must come after a successful
            ' Load.
            Trim.SetTotalTime(Player.Length)
            Trim.Enabled(Seekable(GetMediaInfo(MediaData, MediaInfoType.SEEKABLE, "")))
            Trim.CanMovable(False)
            ' The maxima are set before any Value is assigned, because a NumericUpDown throws on a
            ' value outside its range.
            UpDown_TrimEnd.Maximum = Player.Length

            UpDown_TrimEnd.Minimum = 0
            UpDown_TrimStart.Maximum = Player.Length
            UpDown_TrimStart.Minimum = 0

            'Read the trim start
            If GetMediaInfo(MediaData, MediaInfoType.EDIT_TRIM_START, "") <> "-1" Then
                MediaTrim_Start = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_TRIM_START, "")
            Else
                Select Case MediaType
                    Case MediaTools.m_MediaType.MediaType_VIDEO,
                         MediaTools.m_MediaType.MediaType_AUDIO
                        MediaTrim_Start = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.START_TIME, "")
                    Case MediaTools.m_MediaType.MediaType_DVD
                        MediaTrim_Start = "0"
                    Case MediaTools.m_MediaType.MediaType_BD
                        MediaTrim_Start = "0"
                End Select
                ' A negative source start time is clamped to 0.
                If Val(MediaTrim_Start) < 0 Then MediaTrim_Start = "0"
            End If

            'Read the trim duration
            If GetMediaInfo(MediaData, MediaInfoType.EDIT_TRIM_DURATION, "") = "-1" Then
                Select Case MediaType
                    Case MediaTools.m_MediaType.MediaType_VIDEO,
                         MediaTools.m_MediaType.MediaType_AUDIO
                        MediaTrim_End = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.LENGTH, "")
                    Case MediaTools.m_MediaType.MediaType_DVD
                        MediaTrim_End = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.DVD_TITLE_LENGTH, MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.DVD_CURRENT_TITLE, ""))
                    Case MediaTools.m_MediaType.MediaType_BD
                        MediaTrim_End = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.BLURAY_TITLE_LENGTH, MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.BLURAY_CURRENT_TITLE, ""))
                End Select
            Else
                MediaTrim_End = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_TRIM_DURATION, "")
            End If

            ' The control holds an end point, not a duration. A stored start of 10 and duration of
            ' 30 give an end of 40 when the length is above 40. If the sum reaches the length or
            ' is negative, the end falls back to the full length.
            If Val(MediaTrim_End) + Val(MediaTrim_Start) < Player.Length And Val(MediaTrim_End) + Val(MediaTrim_Start) >= 0 Then
                UpDown_TrimEnd.Value = Val(MediaTrim_End) + Val(MediaTrim_Start)
            Else
                UpDown_TrimEnd.Value = Player.Length
            End If
            ' A start above Player.Length throws here, and the Catch block then shows the message
            ' and disposes the form.
            UpDown_TrimStart.Value = Val(MediaTrim_Start)
            TextBox_TrimStart.Text = MediaTools.Convert_TimeSecToHHMMSS(CDbl(UpDown_TrimStart.Value), False)
            ' The selection is given as a start and a length in whole seconds; a start of 10 and
            ' an end of 40 call SelectPoint(10, 30).
            Trim.SelectPoint(CInt(UpDown_TrimStart.Value), CInt(UpDown_TrimEnd.Value - UpDown_TrimStart.Value))

            ' Both maxima are zero only when Player.Length is 0, and such a file is refused after
            ' its values have already been set.
            If UpDown_TrimStart.Maximum = 0 And UpDown_TrimEnd.Maximum = 0 Then
                MessageBox.Show(My.Resources.GlobalString.FrmEditVideo_ReadFileInfo_TheTimeDurationOfThisFileIsNotCorrect & vbCrLf & My.Resources.GlobalString.FrmEditVideo_ReadFileInfo_PleaseConvertItFirstThenYouCanEditYourConvertedFile, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Dispose()
                Return
            End If

            'Load the equalizer presets
            If GetMediaInfo(MediaData, MediaInfoType.EDIT_AUDIO_EQ_PRESET, "") <> "" Then
                ' FindStringExact matches the first item equal to the saved name, ignoring
                ' case, and returns -1 when none does.
                I = ComboBox_EQ_Preset.FindStringExact(GetMediaInfo(MediaData, MediaInfoType.EDIT_AUDIO_EQ_PRESET, ""))
                If I < 0 Then I = 0 'If not Found then Select the first Preset
                ComboBox_EQ_Preset.SelectedIndex = I
            Else
                ComboBox_EQ_Preset.SelectedIndex = 0
            End If

            ' The table row is picked by the combo index, so rows must stay in the same order as
            ' the preset items. Remove is enabled only for a preset that is not built in.
            If DataSet.Tables("AudioEQ").Rows(ComboBox_EQ_Preset.SelectedIndex)("Type") = "ReadOnly" Then
                Button_RemoveEQPreset.Enabled = False
                Button_RemoveEQPreset.BackColor = SkinColors.Color_ButtonDisable
            Else
                Button_RemoveEQPreset.Enabled = True
                Button_RemoveEQPreset.BackColor = SkinColors.Color_Button_Remove
            End If

            ' The saved EQ value string is handed on unchanged, so its format is whatever
            ' SaveFileInfo stored from Player.AudioEqualizer.
            UpdateEQ_Volumes(0, GetMediaInfo(MediaData, MediaInfoType.EDIT_AUDIO_EQ_VALUE, ""))

            ' Negative volumes are stored five times larger than the slider value, so a stored -50
            ' puts the slider at -10. Positive values map one to one. SaveFileInfo applies the
            ' reverse scaling.
            If Val(GetMediaInfo(MediaData, MediaInfoType.EDIT_AUDIO_VOLUME, "")) < 0 Then
                TrackBar_EQ_0.Value = CInt(Val(GetMediaInfo(MediaData, MediaInfoType.EDIT_AUDIO_VOLUME, "")) / 5)
            Else
                TrackBar_EQ_0.Value = CInt(Val(GetMediaInfo(MediaData, MediaInfoType.EDIT_AUDIO_VOLUME, "")))
            End If

            'Set the audio channels mode
            Select Case Channels
                Case AudioChannels_Type.Stereo : Button_Audio_Stereo.BackColor = SkinColors.Color_ButtonSelected
                Case AudioChannels_Type.ExtraStereo : Button_Audio_ExtraStereo.BackColor = SkinColors.Color_ButtonSelected
                Case AudioChannels_Type.Karaoke : Button_Audio_Karaoke.BackColor = SkinColors.Color_ButtonSelected
                Case AudioChannels_Type.Mono : Button_Audio_Mono.BackColor = SkinColors.Color_ButtonSelected
            End Select

            Player.SelectAudio = FileList.SelectedAudio(FileIndex)

            PlayButtonAction()
            Tab_EnDis("Video", True)
            Tab_EnDis("", False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & ": " & MediaData, LogsSection.ErrorMsg)
            Me.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the updated entry from the current controls and player state, then stores it back at
    ''' FileIndex. The comparisons use the MediaData cached by ReadFileInfo, while the written
    ''' string starts from a fresh copy of the list entry.
    ''' </summary>
    Private Sub SaveFileInfo(ByVal FileIndex As Integer)
        Try
            Dim FileData = FileList.GetFileData(FileIndex)

            'Save the trim start
            Select Case MediaType
                Case MediaTools.m_MediaType.MediaType_VIDEO,
                     MediaTools.m_MediaType.MediaType_AUDIO
                    ' A start at or before the source start time counts as untrimmed and is saved
                    ' as -1 (the converter's "no trim"). ReadFileInfo then restores it as the source start time.
                    If CDec(UpDown_TrimStart.Value) <= Val(GetMediaInfo(MediaData, MediaInfoType.START_TIME, "")) Then
                        FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_TRIM_START, "-1")
                    Else
                        FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_TRIM_START, UpDown_TrimStart.Value.ToString)
                    End If
                ' For disc titles, only a start of exactly 0 counts as untrimmed, which matches
                ' the "0" that ReadFileInfo uses in place of -1.
                Case MediaTools.m_MediaType.MediaType_DVD,
                     MediaTools.m_MediaType.MediaType_BD
                    If UpDown_TrimStart.Value = 0 Then
                        FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_TRIM_START, "-1")
                    Else
                        FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_TRIM_START, UpDown_TrimStart.Value.ToString)
                    End If
            End Select

            'Save the trim duration
            Select Case MediaType
                Case MediaTools.m_MediaType.MediaType_VIDEO,
                     MediaTools.m_MediaType.MediaType_AUDIO
                    ' An end at or past the full length is saved as -1 (no trim).
                    ' Otherwise the saved value is the duration, e.g. end 40 and start 10 save 30.
                    If CInt(UpDown_TrimEnd.Value) >= Val(GetMediaInfo(MediaData, MediaInfoType.LENGTH, "")) Then
                        FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_TRIM_DURATION, "-1")
                    Else
                        FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_TRIM_DURATION, (UpDown_TrimEnd.Value - UpDown_TrimStart.Value).ToString)
                    End If
                Case MediaTools.m_MediaType.MediaType_DVD
                    ' Here the test is inverted compared with the other cases, but the outcome is
                    ' the same: an end below the title length saves a duration, and otherwise -1
                    ' is saved.
                    If CInt(UpDown_TrimEnd.Value) < Val(GetMediaInfo(MediaData, MediaInfoType.DVD_TITLE_LENGTH, GetMediaInfo(MediaData, MediaInfoType.DVD_CURRENT_TITLE, ""))) Then
                        FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_TRIM_DURATION, (UpDown_TrimEnd.Value - UpDown_TrimStart.Value).ToString)
                    Else
                        FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_TRIM_DURATION, "-1")
                    End If
                Case MediaTools.m_MediaType.MediaType_BD
                    If CInt(UpDown_TrimEnd.Value) >= Val(GetMediaInfo(MediaData, MediaInfoType.BLURAY_TITLE_LENGTH, GetMediaInfo(MediaData, MediaInfoType.BLURAY_CURRENT_TITLE, ""))) Then
                        FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_TRIM_DURATION, "-1")
                    Else
                        FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_TRIM_DURATION, (UpDown_TrimEnd.Value - UpDown_TrimStart.Value).ToString)
                    End If
            End Select

            ' The preset is saved by its display text, which ReadFileInfo later looks up by name,
            ' falling back to the first preset.
            FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_AUDIO_EQ_PRESET, ComboBox_EQ_Preset.Text) 'Save also the used Equalizer if there is any selected
            ' The EQ and channel values come from the player rather than the form controls, so the
            ' player must already reflect the user's choices.
            FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_AUDIO_EQ_VALUE, Player.AudioEqualizer.ToString)
            FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_AUDIO_CHANNELS, Player.Channels.ToString) 'Save which channel has been used to which audio will be applied

            If TrackBar_EQ_0.Value >= 0 Then
                FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_AUDIO_VOLUME, TrackBar_EQ_0.Value.ToString)
            Else
                ' A negative slider value is scaled by five, so -10 is saved as -50, which
                ' ReadFileInfo divides back to -10.
                FileData = SetMediaInfo(FileData, MediaInfoType.EDIT_AUDIO_VOLUME, (TrackBar_EQ_0.Value * 5).ToString)
            End If

            ' Every SetMediaInfo call above returns a new string, and nothing is stored until this
            ' call.
            FileList.SetFileData(FileIndex, FileData)
            ' The edited mark is computed after SetFileData, so it reflects the data just saved.
            FileList.EditedTag(FileIndex, IsFileEdited(FileIndex))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & ": MediaType_Compatibility_SaveEditSavings", LogsSection.ErrorMsg)
            Me.Dispose()
        End Try
    End Sub

End Class
