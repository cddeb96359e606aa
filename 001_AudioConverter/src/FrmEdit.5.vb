' The audio section of the edit form: it ties the preview player's trim-only playback, volume,
' ten-band equalizer and channel mode to the form's buttons and track bars, and loads equalizer
' presets from the AudioEQ table. The track bar, reset and channel handlers act only while the
' player is not stopped, call PlayButtonAction first when it is paused, and set
' SomethingIsChanges. Presets reach the player indirectly: UpdateEQ_Volumes writes the track bars,
' and each write raises TrackBar_EQ_ValueChanged, which rebuilds the comma-separated equalizer
' string. Button BackColor doubles as selection state, which PlayTrimmed reads back to decide
' whether to toggle.
Partial Public Class FrmEdit
    Inherits Form

#Region "Audio"

    ''' <summary>
    ''' Enable/Disable Play Only Trimmed Audio
    ''' </summary>
    Private Sub PlayTrimmed(OnOff As Boolean)
        Try
            If OnOff = True Then
                ' The back colour is the toggle state, so calling again with the same OnOff does
                ' not swap the image twice or seek again.
                If Button_PlayTrimmed.BackColor = SkinColors.Color_Button Then
                    Button_PlayTrimmed.Image = My.Resources.trim_pause
                    AdjustDpiScale.AdjustButtonImageDpiScale(Button_PlayTrimmed)
                    Button_PlayTrimmed.BackColor = SkinColors.Color_ButtonSelected
                    ' Turning trimmed playback on jumps the player to the trim start, passed as
                    ' the up-down value in text form.
                    Player.Seek(UpDown_TrimStart.Value.ToString)
                End If
            Else
                If Button_PlayTrimmed.BackColor = SkinColors.Color_ButtonSelected Then
                    Button_PlayTrimmed.Image = My.Resources.trim_play
                    AdjustDpiScale.AdjustButtonImageDpiScale(Button_PlayTrimmed)
                    Button_PlayTrimmed.BackColor = SkinColors.Color_Button
                End If
            End If
            ' The flag is stored even when the button was already in the requested state.
            PlayOnlyTrimmed = OnOff
        Catch ex As Exception
            LogsForm_Add(ex.Message + " | Audio Trim", LogsSection.ErrorMsg)
            ' Any failure forces the flag off, so trimmed-only playback is not left on after an
            ' error.
            PlayOnlyTrimmed = False
        End Try
    End Sub

    ''' <summary>
    ''' When Any TrackBar Values Changed
    ''' </summary>
    Private Sub TrackBar_EQ_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar_EQ_10.ValueChanged, TrackBar_EQ_9.ValueChanged, TrackBar_EQ_8.ValueChanged, TrackBar_EQ_7.ValueChanged, TrackBar_EQ_6.ValueChanged, TrackBar_EQ_5.ValueChanged, TrackBar_EQ_4.ValueChanged, TrackBar_EQ_3.ValueChanged, TrackBar_EQ_2.ValueChanged, TrackBar_EQ_1.ValueChanged, TrackBar_EQ_0.ValueChanged
        ' While stopped, bar moves only change the controls; nothing reaches the player and
        ' SomethingIsChanges stays unset.
        If Player.Status <> PlayerControl.PlayStatus.Stopped Then
            If Player.Status = PlayerControl.PlayStatus.Paused Then
                PlayButtonAction()
            End If

            Try
                SomethingIsChanges = True
                ' Only the volume bar carries the Tag "Volume"; any other bar resends all ten
                ' equalizer bands at once.
                If sender.Tag = "Volume" Then
                    ' Negative volume is scaled by five and positive volume passes unchanged, so
                    ' -4 gives -20 and 4 gives 4.
                    If TrackBar_EQ_0.Value >= 0 Then
                        Player.VolumeFilter = TrackBar_EQ_0.Value
                    Else
                        Player.VolumeFilter = TrackBar_EQ_0.Value * 5
                    End If
                Else
                    ' Bands go out in order 1 to 10, for example "0,2,0,...,0"; bar 0 is volume
                    ' and is left out. This order must match the order UpdateEQ_Volumes reads a
                    ' value list in.
                    Player.AudioEqualizer = TrackBar_EQ_1.Value.ToString + "," +
                                        TrackBar_EQ_2.Value.ToString + "," +
                                        TrackBar_EQ_3.Value.ToString + "," +
                                        TrackBar_EQ_4.Value.ToString + "," +
                                        TrackBar_EQ_5.Value.ToString + "," +
                                        TrackBar_EQ_6.Value.ToString + "," +
                                        TrackBar_EQ_7.Value.ToString + "," +
                                        TrackBar_EQ_8.Value.ToString + "," +
                                        TrackBar_EQ_9.Value.ToString + "," +
                                        TrackBar_EQ_10.Value.ToString
                End If
            Catch ex As Exception
                LogsForm_Add(ex.Message & " | Audio Equalizer | " & sender.Tag, LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Two buttons share this handler and are told apart by Tag ("Reset" or "EditCmd"); because of
    ''' the stopped check, applying to all files also does nothing while the player is stopped.
    ''' </summary>
    Private Sub Button_AudioReset_Click(sender As Object, e As EventArgs) Handles Button_AudioReset.Click, Button_AudioApplyToAll.Click
        If Player.Status <> PlayerControl.PlayStatus.Stopped Then
            If Player.Status = PlayerControl.PlayStatus.Paused Then
                PlayButtonAction()
            End If

            Try
                Dim FilessCount As Integer
                Dim TempI As Integer

                Select Case sender.Tag
                    Case "Reset"
                        SomethingIsChanges = True
                        ' Changing the index runs the preset handler, but if it is already 0 no
                        ' event fires, so the explicit UpdateEQ_Volumes(0) below makes sure the
                        ' bars are reset either way.
                        ComboBox_EQ_Preset.SelectedIndex = 0
                        ' Setting the volume bar to 0 raises its ValueChanged, which sends the new
                        ' volume to the player when the value actually changes.
                        TrackBar_EQ_0.Value = 0

                        UpdateEQ_Volumes(0)

                        ' Stereo is highlighted to match the channel set below, using the same
                        ' colours the channel buttons use as their selection state.
                        Button_Audio_Stereo.BackColor = SkinColors.Color_ButtonSelected
                        Button_Audio_Mono.BackColor = SkinColors.Color_Button
                        Button_Audio_Karaoke.BackColor = SkinColors.Color_Button
                        Button_Audio_ExtraStereo.BackColor = SkinColors.Color_Button

                        Player.Channels = PlayerControl.ChannelsType.Stereo

                        Player.Refresh()
                    Case "EditCmd"
                        Button_AudioApplyToAll.Enabled = False

                        ' SaveFileInfo runs for each index from 0 to Count - 1; an empty list
                        ' gives -1 and the loop is skipped.
                        FilessCount = FileList.Count - 1
                        TempI = 0

                        Do While TempI <= FilessCount
                            SaveFileInfo(TempI)
                            TempI += 1
                        Loop

                        Button_AudioApplyToAll.Enabled = True
                End Select
            Catch ex As Exception
                LogsForm_Add(ex.Message & " | Audio Reset | " & sender.Tag, LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' All four highlights are cleared, the Tag picks the channel, and the clicked button is
    ''' highlighted; an unrecognised Tag leaves Channels unchanged but still highlights the sender.
    ''' </summary>
    Private Sub Button_Audio_Stereo_Click(sender As Object, e As EventArgs) Handles Button_Audio_Stereo.Click, Button_Audio_Mono.Click, Button_Audio_Karaoke.Click, Button_Audio_ExtraStereo.Click
        If Player.Status <> PlayerControl.PlayStatus.Stopped Then
            If Player.Status = PlayerControl.PlayStatus.Paused Then
                PlayButtonAction()
            End If

            Button_Audio_Stereo.BackColor = SkinColors.Color_Button
            Button_Audio_Mono.BackColor = SkinColors.Color_Button
            Button_Audio_Karaoke.BackColor = SkinColors.Color_Button
            Button_Audio_ExtraStereo.BackColor = SkinColors.Color_Button
            SomethingIsChanges = True

            Select Case sender.Tag
                Case "Stereo"
                    Player.Channels = PlayerControl.ChannelsType.Stereo
                Case "Mono"
                    Player.Channels = PlayerControl.ChannelsType.Mono
                Case "Karaoke"
                    Player.Channels = PlayerControl.ChannelsType.Karaoke
                Case "ExtraStereo"
                    Player.Channels = PlayerControl.ChannelsType.ExtraStereo
            End Select

            sender.BackColor = SkinColors.Color_ButtonSelected
        End If
    End Sub

#End Region

#Region "Audio EQ Presets"

    ''' <summary>
    ''' Update EQ Bars Status When Presets Changed
    ''' </summary>
    Private Sub ComboBox_EQ_Preset_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_EQ_Preset.SelectedIndexChanged
        ' The bars are loaded before the row Type is checked; each bar write triggers
        ' TrackBar_EQ_ValueChanged, so the player follows the preset only when it is not stopped.
        UpdateEQ_Volumes(ComboBox_EQ_Preset.SelectedIndex)

        Try
            ' The combo index is used directly as the row index, so the combo items must follow
            ' the table row order. Built-in presets have the Type "ReadOnly".
            If Me.DataSet.Tables("AudioEQ").Rows(ComboBox_EQ_Preset.SelectedIndex)("Type") = "ReadOnly" Then
                Button_RemoveEQPreset.Enabled = False
                Button_RemoveEQPreset.BackColor = SkinColors.Color_ButtonDisable
            Else
                Button_RemoveEQPreset.Enabled = True
                Button_RemoveEQPreset.BackColor = SkinColors.Color_Button_Remove
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message + " | Update EQ Presets", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Update EQ Bars Status When Presets Changed
    ''' </summary>
    Private Sub UpdateEQ_Volumes(Index As Integer, Optional Values As String = "")
        Try
            ' With no value list, the bars come from the AudioEQ row at Index; otherwise Values is
            ' read as a comma list in band order 1 to 10.
            If Values = "" Then
                TrackBar_EQ_1.Value = CInt(Me.DataSet.AudioEQ(Index).EQ1)
                TrackBar_EQ_2.Value = CInt(Me.DataSet.AudioEQ(Index).EQ2)
                TrackBar_EQ_3.Value = CInt(Me.DataSet.AudioEQ(Index).EQ3)
                TrackBar_EQ_4.Value = CInt(Me.DataSet.AudioEQ(Index).EQ4)
                TrackBar_EQ_5.Value = CInt(Me.DataSet.AudioEQ(Index).EQ5)
                TrackBar_EQ_6.Value = CInt(Me.DataSet.AudioEQ(Index).EQ6)
                TrackBar_EQ_7.Value = CInt(Me.DataSet.AudioEQ(Index).EQ7)
                TrackBar_EQ_8.Value = CInt(Me.DataSet.AudioEQ(Index).EQ8)
                TrackBar_EQ_9.Value = CInt(Me.DataSet.AudioEQ(Index).EQ9)
                TrackBar_EQ_10.Value = CInt(Me.DataSet.AudioEQ(Index).EQ10)
            ElseIf Values <> "" Then
                ' A list with fewer than ten items, or a value outside a bar's range, throws part
                ' way through; the Catch logs it and the bars already set keep their new values.
                Dim Value = Split(Values, ",", -1, CompareMethod.Text)
                TrackBar_EQ_1.Value = CInt(Glob_GetValue(Value(0)))
                TrackBar_EQ_2.Value = CInt(Glob_GetValue(Value(1)))
                TrackBar_EQ_3.Value = CInt(Glob_GetValue(Value(2)))
                TrackBar_EQ_4.Value = CInt(Glob_GetValue(Value(3)))
                TrackBar_EQ_5.Value = CInt(Glob_GetValue(Value(4)))
                TrackBar_EQ_6.Value = CInt(Glob_GetValue(Value(5)))
                TrackBar_EQ_7.Value = CInt(Glob_GetValue(Value(6)))
                TrackBar_EQ_8.Value = CInt(Glob_GetValue(Value(7)))
                TrackBar_EQ_9.Value = CInt(Glob_GetValue(Value(8)))
                TrackBar_EQ_10.Value = CInt(Glob_GetValue(Value(9)))
            End If


        Catch ex As Exception
            ' Errors are logged and not rethrown, so callers such as the preset handler carry on
            ' afterwards.
            LogsForm_Add(ex.Message + " | Update EQ Bars", LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

End Class
