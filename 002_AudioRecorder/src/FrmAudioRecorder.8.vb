' Connects the waveform editor's buttons and a refresh timer to whatever editor WaveEditor_Current
' points at. Button clicks go through a name-based dispatcher to WaveEdit, RemoveSilence, an
' amplify dialog or the player. Each of these first reads the selection from the editor's
' DisplayWaveformAnalyzer and then calls the matching editor operation. Most operations do nothing
' while the editor is loading from disk. Failures go to LogsForm_Add, and some are also shown in a
' message box. On each Timer_EnDis tick, the selection and playback-position labels are refreshed
' from the same editor.
Partial Public Class FrmAudioRecorder
    Inherits Form

#Region "Delegate For MultiThreading"

#End Region

#Region "Wave Editor Methods"



#End Region

#Region "Methods WaveEditor Functions"


    ''' <summary>
    ''' Create a new Audio Signal
    ''' </summary>
    ''' <param name="_Name">Name for saving WavFile</param>
    ''' <param name="_SampleRate">Recording SampleRate</param>
    ''' <param name="_Channels">Recording Number of Channels</param>
    ''' <param name="_BitDepth">Recording NBitsPerSample</param>
    ''' <returns></returns>
    Private Function NewCanvas(_Name As String, _SampleRate As Integer, _Channels As Integer, _BitDepth As Integer) As Boolean
        Try
            ' If the host control cannot be created, the method returns False before any editor is
            ' touched.
            If Not WaveEditor_CreateNew(Panel_Wave) Then Return False

            ' The new editor is found positionally: the last control in Panel_Wave, then that
            ' control's first child. This depends on WaveEditor_CreateNew appending its host last.
            ' Any other layout raises an exception, which the Catch turns into a False result.
            Dim wavecanvas As AudioSoundEditor.AudioSoundEditor = CType(Panel_Wave.Controls(Panel_Wave.Controls.Count - 1).Controls(0), AudioSoundEditor.AudioSoundEditor)
            wavecanvas.InitEditor()

            ' LOAD_MODE_NEW makes the upcoming signal replace the editor content instead of
            ' appending to it.
            wavecanvas.SetLoadingMode(AudioSoundEditor.enumLoadingModes.LOAD_MODE_NEW)


            ' These two calls go through WaveEditor_Current rather than wavecanvas, so they only
            ' affect the new canvas if WaveEditor_Current already refers to it.
            WaveEditor_Current.DisplayWaveformAnalyzer.SetVisibleAmplitudeValue(20000, _Channels)
            WaveEditor_Current.SoundComposer.Create_NewSignal(_SampleRate, _Channels)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & "Function NewCanvas() : ")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Get the Range From the Wave Editor's Display Waveform Analyzer
    ''' </summary>
    ''' <param name="nBeginSelectionInMs">Begin Selection</param>
    ''' <param name="nEndSelectionInMs">End Selection</param>
    Private Sub GetSelectedRange(ByRef nBeginSelectionInMs As Integer, ByRef nEndSelectionInMs As Integer)
        ' If an exception is swallowed here, the ByRef arguments keep whatever values the analyzer
        ' call had written before it failed.
        Try
            Dim selectionExists As Boolean = False
            WaveEditor_Current.DisplayWaveformAnalyzer.GetSelection(selectionExists, nBeginSelectionInMs, nEndSelectionInMs)
            ' Normalizes the range so callers always get a usable pair. With no selection the
            ' result is 0 and -1. A zero-width selection such as 1500..1500 becomes 1500 and -1,
            ' the same end value SelectAll passes to SetSelection.
            If Not selectionExists Then
                nBeginSelectionInMs = 0
                nEndSelectionInMs = -1
            End If
            ' Assigning Invalid Values ( -1 ) to End if Begin Selection Is Equal Whit End Selection  
            If nBeginSelectionInMs = nEndSelectionInMs Then nEndSelectionInMs = -1

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Starts Wave Editing Process 
    ''' </summary>
    ''' <param name="edit">FrmAplayer.EditType</param>
    Private Sub WaveEdit(edit As FrmAudioRecorder.EditType)

        ' Cases that never assign errorCode, such as the selection changes and Undo, leave it at
        ' the enum's default value for the check after the Select.
        Dim errorCode As AudioSoundEditor.enumErrorCodes = Nothing
        Try
            ' All edits are ignored while the editor is still loading a file from disk.
            If WaveEditor_Current.IsInMode_LoadingDisk Then Exit Sub

            Select Case edit
                Case FrmAudioRecorder.EditType.edit_Cut
                    Dim selectionExists As Boolean = False
                    Dim beginSel As Integer = 0, endSel As Integer = 0
                    WaveEditor_Current.DisplayWaveformAnalyzer.GetSelection(selectionExists, beginSel, endSel)
                    ' Cut needs a non-empty selection. The copy runs before the delete so the
                    ' clipboard holds the removed audio. Only the delete's status is kept for
                    ' logging.
                    If Not selectionExists Or beginSel = endSel Then Exit Sub
                    WaveEditor_Current.EditCopy(beginSel, endSel)
                    errorCode = WaveEditor_Current.EditDelete(beginSel, endSel)
                    ' The old range no longer exists after the delete, so the selection is
                    ' cleared.
                    WaveEditor_Current.DisplayWaveformAnalyzer.SetSelection(False, 0, 0)
                Case FrmAudioRecorder.EditType.edit_Copy
                    Dim selectionExists As Boolean = False
                    Dim beginSel As Integer = 0, endSel As Integer = 0
                    WaveEditor_Current.DisplayWaveformAnalyzer.GetSelection(selectionExists, beginSel, endSel)
                    If Not selectionExists Or beginSel = endSel Then Exit Sub
                    errorCode = WaveEditor_Current.EditCopy(beginSel, endSel)
                Case FrmAudioRecorder.EditType.edit_PasteAppend
                    ' An empty sound is filled with LOAD_MODE_NEW, otherwise the clipboard audio
                    ' is appended. errorCode records the SetLoadingMode result; a clipboard
                    ' failure is only shown to the user.
                    If WaveEditor_Current.GetSoundDuration() <= 0 Then
                        errorCode = WaveEditor_Current.SetLoadingMode(AudioSoundEditor.enumLoadingModes.LOAD_MODE_NEW)
                    Else
                        errorCode = WaveEditor_Current.SetLoadingMode(AudioSoundEditor.enumLoadingModes.LOAD_MODE_APPEND)
                    End If
                    If WaveEditor_Current.LoadSoundFromClipboard() <> AudioSoundEditor.enumErrorCodes.ERR_NOERROR Then
                        MessageBox.Show(My.Resources.GlobalString.FrmMain_WaveEdit_CannotPasteFromClipboard, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Case FrmAudioRecorder.EditType.edit_PasteInsert
                    Dim selectionExists As Boolean = False
                    Dim startp As Integer = 0, endp As Integer = 0
                    WaveEditor_Current.DisplayWaveformAnalyzer.GetSelection(selectionExists, startp, endp)
                    ' The clipboard audio goes in at the selection start, or at position 0 when
                    ' nothing is selected, so pasting without a selection prepends.
                    If selectionExists Then
                        WaveEditor_Current.SetInsertPos(startp)
                    Else
                        WaveEditor_Current.SetInsertPos(0)
                    End If
                    errorCode = WaveEditor_Current.SetLoadingMode(AudioSoundEditor.enumLoadingModes.LOAD_MODE_INSERT)
                    If WaveEditor_Current.LoadSoundFromClipboard() <> AudioSoundEditor.enumErrorCodes.ERR_NOERROR Then
                        MessageBox.Show(My.Resources.GlobalString.FrmMain_WaveEdit_CannotPasteFromClipboard, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                Case FrmAudioRecorder.EditType.edit_DeleteSelection
                    Dim canSel As Boolean = False
                    Dim startp As Integer = 0, endp As Integer = 0
                    WaveEditor_Current.DisplayWaveformAnalyzer.GetSelection(canSel, startp, endp)
                    ' Unlike Cut and Copy, Delete only requires that a selection exists and does
                    ' not reject a zero-width range. Its status code is not stored, so it is never
                    ' logged.
                    If Not canSel Then Exit Sub
                    WaveEditor_Current.EditDelete(startp, endp)
                    WaveEditor_Current.DisplayWaveformAnalyzer.SetSelection(False, 0, 0)
                Case FrmAudioRecorder.EditType.edit_SelectAll
                    ' A begin of 0 and an end of -1 select the entire sound.
                    WaveEditor_Current.DisplayWaveformAnalyzer.SetSelection(True, 0, -1)
                Case FrmAudioRecorder.EditType.edit_SelectCurrentViewTime
                    Dim startP As Integer = 0, endP As Integer = 0
                    ' Selects exactly the time window currently visible in the waveform display.
                    WaveEditor_Current.DisplayWaveformAnalyzer.GetDisplayRange(startP, endP)
                    WaveEditor_Current.DisplayWaveformAnalyzer.SetSelection(True, startP, endP)

                Case FrmAudioRecorder.EditType.edit_Undo
                    WaveEditor_Current.UndoApply()

                Case FrmAudioRecorder.EditType.edit_DeSelect
                    WaveEditor_Current.DisplayWaveformAnalyzer.SetSelection(False, 0, -1)

            End Select

            ' A non-success status is logged rather than shown, tagged with the edit type name.
            If errorCode <> AudioSoundEditor.enumErrorCodes.ERR_NOERROR Then
                LogsForm_Add(edit.ToString & " - Status Code { " & errorCode.ToString)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " ( ERROR EDIT / " & edit.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Remove the Silence within a Selected Array
    ''' </summary>
    Private Sub RemoveSilence()

        Try
            Dim nBeginSel As Integer = 0, nEnd As Integer = 0
            GetSelectedRange(nBeginSel, nEnd)
            ' The normalized range from GetSelectedRange is used here. With no selection it is 0
            ' to -1, the same range SelectAll uses; the two numeric arguments are passed as fixed
            ' values.
            Call WaveEditor_Current.Remove_Silence(nBeginSel, nEnd, 800, 1)

        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & vbNewLine)

        End Try

    End Sub

    Private Sub Button_Play_Click(sender As Object, e As EventArgs) Handles Button_Play.Click
        WaveEditorPlayer(FrmAudioRecorder.PlayType.Play, False)
    End Sub

    Private Sub Button_Wave_Edit_Click(sender As Object, e As EventArgs) Handles Button_Delete.Click, Button_SelectAll.Click, Button_RemoveSelection.Click, Button_Copy.Click, Button_Paste.Click, Button_RemoveSilence.Click, Button_Undo.Click, Button_Amplify.Click
        Try
            ' sender is typed Object, so .Name is resolved late at run time. A button name not
            ' listed here falls through and does nothing.
            Select Case sender.Name
                Case "Button_Delete"
                    WaveEdit(FrmAudioRecorder.EditType.edit_DeleteSelection)
                Case "Button_SelectAll"
                    WaveEdit(FrmAudioRecorder.EditType.edit_SelectAll)
                Case "Button_RemoveSelection"
                    WaveEdit(FrmAudioRecorder.EditType.edit_DeSelect)
                Case "Button_Copy"
                    WaveEdit(FrmAudioRecorder.EditType.edit_Copy)
                Case "Button_Paste"
                    WaveEdit(FrmAudioRecorder.EditType.edit_PasteInsert)
                Case "Button_RemoveSilence"
                    RemoveSilence()
                Case "Button_Undo"
                    WaveEdit(FrmAudioRecorder.EditType.edit_Undo)
                Case "Button_Amplify"
                    Dim amplifyForm As New FrmAmplify()
                    ' Cancelling disposes the dialog and exits without changing the audio.
                    If amplifyForm.ShowDialog(Me) = DialogResult.Cancel Then
                        amplifyForm.Dispose()
                        Exit Sub
                    End If
                    ' An amplification of 0 is skipped. Otherwise the volume change covers all
                    ' channels and uses the logarithmic scale.
                    If amplifyForm.fx_amplify_all_channel <> 0 Then
                        Dim selectionExists As Boolean = False
                        Dim nBeginSel As Integer = 0, nEndSel As Integer = 0
                        WaveEditor_Current.DisplayWaveformAnalyzer.GetSelection(selectionExists, nBeginSel, nEndSel)
                        ' If GetSelection returns 0 as the end, that end becomes -1. For example,
                        ' no selection reported as 0,0 becomes 0,-1, the range SelectAll uses.
                        If nEndSel = 0 Then nEndSel = -1
                        WaveEditor_Current.Effects.ApplyVolume(nBeginSel, nEndSel, AudioSoundEditor.enumChannelMasks.CHANNEL_MASK_ALL, amplifyForm.fx_amplify_all_channel, AudioSoundEditor.enumVolumeScales.SCALE_LOG)
                    End If
                    amplifyForm.Dispose()
            End Select

        Catch ex As Exception
            ' Errors from any dispatched action are only logged here, without a message box.
            LogsForm_Add(ex.Message & " ( ERROR EDIT / " & sender.Name)
        End Try
    End Sub

    Private Sub Button_Open_Recording_ControlPanel_Click(sender As Object, e As EventArgs) Handles Button_Open_Recording_ControlPanel.Click
        ' Opening the device control panel is delegated to the recorder's CoreAudioDevices object.
        Me.AudioRecorder.CoreAudioDevices.OpenControlPanel("")
    End Sub

    ''' <summary>
    ''' Starts or Stops the Wave Editor Player
    ''' </summary>
    ''' <param name="_playerfunction">FrmAplayer.PlayType</param>
    ''' <param name="OnOff">Start True, Stop False</param>
    Private Sub WaveEditorPlayer(_playerfunction As FrmAudioRecorder.PlayType, Optional OnOff As Boolean = Nothing)
        Try
            ' Play and Stop are both ignored while loading from disk or when the sound has no
            ' duration. VB's And evaluates both conditions.
            If Not WaveEditor_Current.IsInMode_LoadingDisk And WaveEditor_Current.GetSoundDuration() > 0 Then

                Select Case _playerfunction
                    Case FrmAudioRecorder.PlayType.Play
                        'We want to check if there is a selection then use the selection start otherwise play from the begining of the wave sample
                        Dim selectionExists As Boolean = False
                        Dim nBeginSel As Integer = 0, nEndSel As Integer = 0
                        WaveEditor_Current.DisplayWaveformAnalyzer.GetSelection(selectionExists, nBeginSel, nEndSel)
                        ' With a selection only that range plays; otherwise the whole sound plays
                        ' from the start.
                        If selectionExists Then
                            WaveEditor_Current.PlaySoundRange(nBeginSel, nEndSel)
                        Else
                            WaveEditor_Current.PlaySound()
                        End If
                    Case FrmAudioRecorder.PlayType.Stop
                        WaveEditor_Current.StopSound()
                End Select
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & " ( ERROR WAVE EDITOR Player " & _playerfunction.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Reset Labels Text Selection
    ''' </summary>
    Private Sub Reset_SelectionView()

        Label_SelectionStart.Text = "None"

        Label_SelectionEnd.Text = "None"

        Label_PlaybackPosition.Text = "None"

        ' The nested block assigns the same "None" values already set above, so the labels end up
        ' as "None" whatever the editor state or duration.
        If Not WaveEditor_Current.IsInMode_LoadingDisk Then
            If WaveEditor_Current.GetSoundDuration() < 3600000 Then
                Label_SelectionStart.Text = "None"
                Label_SelectionEnd.Text = "None"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Update Label Selection and Playback Position within the WaveEditor Media PLayer execution
    ''' </summary>
    Private Sub UpdateSelectionView()

        Try

            ' With no audio, the labels are reset instead of formatted, which avoids asking for
            ' positions in an empty sound.
            If WaveEditor_Current.GetSoundDuration() > 0 Then
                ' This flag starts as True and is passed into every FromMsToFormattedTime call.
                ' The real selection state is held separately in timerSelectionExists_2.
                Dim timerSelectionExists As Boolean = True
                Dim selectionBeginInMs As Integer = 0, selectionEndInMs As Integer = 0
                Dim timerSelectionExists_2 As Boolean = False
                WaveEditor_Current.DisplayWaveformAnalyzer.GetSelection(timerSelectionExists_2, selectionBeginInMs, selectionEndInMs)
                ' Transfer Label Selection 
                If timerSelectionExists_2 Then
                    Label_SelectionStart.Text = WaveEditor_Current.FromMsToFormattedTime(selectionBeginInMs, timerSelectionExists, True)
                    Label_SelectionEnd.Text = WaveEditor_Current.FromMsToFormattedTime(selectionEndInMs, timerSelectionExists, True)
                ElseIf timerSelectionExists Then
                    Label_SelectionStart.Text = "None"
                    Label_SelectionEnd.Text = "None"
                Else
                    Label_SelectionStart.Text = "None"
                    Label_SelectionEnd.Text = "None"
                End If

                ' The playback position is refreshed on every call, whether or not a selection
                ' exists, so the label follows the player while it runs.
                Dim playbackPositionMs As Integer = WaveEditor_Current.GetPlaybackPosition()
                Label_PlaybackPosition.Text = WaveEditor_Current.FromMsToFormattedTime(playbackPositionMs, timerSelectionExists, True)
            Else
                Reset_SelectionView()
            End If

        Catch ex As Exception
            ' Errors are only logged, because this runs repeatedly from the timer and a message
            ' box would reappear on each tick.
            LogsForm_Add(ex.Message & " ( ERROR DSPTime Update / Label DSP DATA Transfer ")

        End Try

    End Sub

    Private Sub Timer_EnDis_Tick(sender As Object, e As EventArgs) Handles Timer_EnDis.Tick
        ' Each tick re-reads the selection and playback position, so the labels track mouse
        ' selection and playback at the timer's interval.
        UpdateSelectionView()
    End Sub

#End Region


End Class
