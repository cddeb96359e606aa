' Connects an audio editing control's events to the recorder window. WaveEditor_CreateNew builds
' the control on a panel and subscribes every handler. The handlers work on WaveEditor_Current,
' which is read here but set elsewhere. Loading, analysis, editing and export each follow the same
' pattern: the Started event opens the shared wait dialog, and the Perc event either updates it
' or, once its cancel flag is set, aborts that operation. Follow-up work after an operation is
' handed to timers, and the end of an export sets ExportedFileDone so that a save waiting on it
' can go on.
Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

    'var to save/restore current user selection 
    'for export file

    Private Sub Panel_Wave_Resize(sender As Object, e As EventArgs) Handles Panel_Wave.Resize
        ' Each child of the panel is stretched to fill it, and the waveform analyzer of the editor
        ' held as that child's first control is moved to the same rectangle. If a child's first
        ' control is not an AudioSoundEditor, the CType throws, and the catch both shows and logs
        ' the message.
        Try
            ' Until an editor exists there is nothing to resize.
            If WaveEditor_Current Is Nothing Then Return
            For i As Integer = 0 To Panel_Wave.Controls.Count - 1
                Panel_Wave.Controls(i).Size = New Size(Panel_Wave.Width, Panel_Wave.Height)
                ' For example, an 800x200 panel places the analyzer at 0,0 with size 800x200.
                CType(Panel_Wave.Controls(i).Controls(0), AudioSoundEditor.AudioSoundEditor).DisplayWaveformAnalyzer.Move(0, 0, Panel_Wave.Width, Panel_Wave.Height)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message + "!")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True once the control is created and every handler is attached. Any exception is
    ''' logged and turned into False so the caller can react.
    ''' </summary>
    Private Function WaveEditor_CreateNew(ByVal CanvasPanel As Panel) As Boolean
        Try
            ' The control starts at the panel origin with the panel's current size, and later
            ' resizes keep it filling the panel.
            WaveEditor = New WaveEditorControl(CanvasPanel, New Point(0, 0), New Size(CanvasPanel.Width, CanvasPanel.Height), Global_Variables.strApplicationTitle)

            'control and playback events
            With WaveEditor
                AddHandler .SoundPlaybackDone, AddressOf WaveEditor_SoundPlaybackDone
                AddHandler .SoundPlaybackPlaying, AddressOf WaveEditor_SoundPlaybackPlaying
                AddHandler .SoundPlaybackStopped, AddressOf WaveEditor_SoundPlaybackStopped
                AddHandler .SoundLoadingStarted, AddressOf WaveEditor_SoundLoadingStarted
                AddHandler .SoundLoadingPerc, AddressOf WaveEditor_SoundLoadingPerc
                AddHandler .SoundLoadingDone, AddressOf WaveEditor_SoundLoadingDone
                AddHandler .WaveAnalysisStart, AddressOf WaveEditor_WaveAnalysisStart
                AddHandler .WaveAnalysisPerc, AddressOf WaveEditor_WaveAnalysisPerc
                AddHandler .WaveAnalysisDone, AddressOf WaveEditor_WaveAnalysisDone
                AddHandler .WaveAnalyzerSelectionChange, AddressOf WaveEditor_WaveAnalyzerSelectionChange
                AddHandler .WaveAnalyzerMouseNotification, AddressOf WaveEditor_WaveAnalyzerMouseNotification
                AddHandler .SoundExportStarted, AddressOf WaveEditor_SoundExportStarted
                AddHandler .SoundExportPerc, AddressOf WaveEditor_SoundExportPerc
                AddHandler .SoundExportDone, AddressOf WaveEditor_SoundExportDone
                AddHandler .SoundEditStarted, AddressOf WaveEditor_SoundEditStarted
                AddHandler .SoundEditPerc, AddressOf WaveEditor_SoundEditPerc
                AddHandler .SoundEditDone, AddressOf WaveEditor_SoundEditDone

            End With
            Return True

        Catch ex As Exception
            LogsForm_Add(ex.Message & "!")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The analysis handlers follow the same show, update or abort, then hide sequence as load,
    ''' edit and export.
    ''' </summary>
    Private Sub WaveEditor_WaveAnalysisStart(sender As Object, e As EventArgs)
        WaitForm_Show(Me, 100, True)
    End Sub
    Private Sub WaveEditor_WaveAnalysisPerc(sender As Object, e As AudioSoundEditor.WaveAnalysisPercEventArgs)
        ' Cancel is checked before updating, so once the user cancels, the analysis is aborted and
        ' no further progress is shown.
        If WaitForm_PushedCancel Then
            WaveEditor_Current.WaveAnalysisAbort()
            Return
        End If

        WaitForm_Update(My.Resources.GlobalString.FrmMain_WaveEditor_WaveAnalysisPerc_AnalyzingWaveform & "", "", e.nPercentage)
    End Sub
    Private Sub WaveEditor_WaveAnalysisDone(sender As Object, e As AudioSoundEditor.WaveAnalysisDoneEventArgs)
        WaitForm_Hide()
        ' The tick handler for this timer only switches the timer off again, so enabling it here
        ' produces a single tick.
        Timer_RefreshWave.Enabled = True 'to adjust wave view
    End Sub

    Private Sub WaveEditor_SoundEditStarted(sender As Object, e As AudioSoundEditor.SoundEditStartedEventArgs)
        ' The view range as it was before the edit is saved into form-level fields before the wait
        ' dialog covers the window.
        WaveEditor_Current.DisplayWaveformAnalyzer.GetViewRange(BeforeEditing_BeginViewRangeInMs, BeforeEditing_EndViewRangeInMs)

        WaitForm_Show(Me, 100, True)
    End Sub
    Private Sub WaveEditor_SoundEditPerc(sender As Object, e As AudioSoundEditor.SoundEditPercEventArgs)
        If WaitForm_PushedCancel Then
            WaveEditor_Current.SoundEditAbort()
            Return
        End If

        WaitForm_Update(My.Resources.GlobalString.FrmMain_WaveEditor_SoundEditPerc_Applying & "", "", e.nPercentage)
    End Sub
    Private Sub WaveEditor_SoundEditDone(sender As Object, e As AudioSoundEditor.SoundEditDoneEventArgs)
        WaitForm_Hide()
        ' A failed edit is reported only when the editor's last error is something other than
        ' success. A false result with a success code shows no message.
        If e.bResult = False Then
            If WaveEditor_Current.SoundEditorGetLastError() <> AudioSoundEditor.enumErrorCodes.success Then
                MessageBox.Show(My.Resources.GlobalString.FrmMain_WaveEditor_SoundEditDone_EditingFailed, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Dim ecError As AudioSoundEditor.enumErrorCodes = WaveEditor_Current.SoundEditorGetLastError
                LogsForm_Add(ecError.ToString & "!")
            End If
        Else
            ' A successful edit does not refresh the view inside this event; the refresh is
            ' deferred to Timer_Reload.
            Timer_Reload.Enabled = True
        End If
    End Sub

    Private Sub WaveEditor_SoundExportStarted(sender As Object, e As EventArgs)
        WaitForm_Show(Me, 100, True)
    End Sub
    Private Sub WaveEditor_SoundExportPerc(sender As Object, e As AudioSoundEditor.SoundExportPercEventArgs)
        If WaitForm_PushedCancel Then
            WaveEditor_Current.SoundExportAbort()
            Return
        End If

        WaitForm_Update(My.Resources.GlobalString.FrmMain_WaveEditor_SoundExportPerc_Saving & "", "", e.nPercentage)
    End Sub
    Private Sub WaveEditor_SoundExportDone(sender As Object, e As AudioSoundEditor.SoundExportDoneEventArgs)
        Try
            WaitForm_Hide()
            ' The export has ended however it ended, so a save waiting for it goes on.
            ExportedFileDone = True
            ' On cancel the export still raises this event, so returning here skips both the error
            ' and success messages.
            If WaitForm_PushedCancel = True Then Return

            ' A non-success result shows a retry message and logs the error code's name.
            If e.nResult <> AudioSoundEditor.enumErrorCodes.success Then
                MessageBox.Show(My.Resources.GlobalString.FrmMain_WaveEditor_SoundExportDone_CannotSaveFile & vbCrLf &
                                My.Resources.GlobalString.FrmMain_WaveEditor_SoundExportDone_PleaseTryAgain, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                LogsForm_Add(e.nResult.ToString & "!")
            Else
                TextToSpeech(My.Resources.GlobalString.SoundExportDone)
                ' Even when the export reports success, the file at ExportedFile is checked. If it
                ' is absent, the user is told to try another directory or name.
                If My.Computer.FileSystem.FileExists(ExportedFile) = False Then
                    MessageBox.Show(My.Resources.GlobalString.FrmMain_WaveEditor_SoundExportDone_FailedToSaveSpecifiedFile & vbCrLf &
                                    My.Resources.GlobalString.FrmMain_WaveEditor_SoundExportDone_PleaseTryAgainUsingDifferentDirectory & SPACE & My.Resources.GlobalString.FrmMain_WaveEditor_SoundExportDone_OrDisplayName, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & "!")
            ' The catch also marks the export as finished and hides the dialog, so a waiting save
            ' is not left blocked by an exception in this handler.
            ExportedFileDone = True
            LogsForm_Add(My.Resources.GlobalString.Error & ":" & SPACE & ex.Message & "!" & SPACE & My.Resources.GlobalString.SoundExportDone & SPACE & ":" & SPACE & e.nResult.ToString)
            WaitForm_Hide()
        End Try

    End Sub

    Private Sub WaveEditor_SoundLoadingStarted(sender As Object, e As EventArgs)
        WaitForm_Show(Me, 100, True)
    End Sub
    Private Sub WaveEditor_SoundLoadingPerc(sender As Object, e As AudioSoundEditor.SoundLoadingPercEventArgs)
        If WaitForm_PushedCancel Then
            WaveEditor_Current.SoundLoadingAbort()
            Return
        End If

        WaitForm_Update(My.Resources.GlobalString.FrmMain_WaveEditor_SoundLoadingPerc_Loading & "", "", e.nPercentage)
    End Sub
    Private Sub WaveEditor_SoundLoadingDone(sender As Object, e As AudioSoundEditor.SoundLoadingDoneEventArgs)
        Try
            ' On a failed load the dialog is closed, and the error is shown only if the user did
            ' not cancel. The Return also keeps the Save button in its previous state.
            If e.bResult = False Then
                WaitForm_Hide()
                If WaitForm_PushedCancel = False Then
                    MessageBox.Show(My.Resources.GlobalString.FrmMain_WaveEditor_SoundLoadingDone_CannotOpenUnknownFormatOrFileCorrupted, My.Resources.GlobalString.FrmMain_WaveEditor_SoundLoadingDone_FailedToOpenFile, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Return
            Else
                Dim lmMode As AudioSoundEditor.enumLoadingModes = Nothing

                ' The loading mode decides the follow-up. A non-zero mode defers a reload to
                ' Timer_Reload; zero sets a selection from 0 to 0.
                AudioSoundEditor.AudioSoundEditor.GetLastSoundLoadingMode(WaveEditor_Current, lmMode)
                If lmMode <> 0 Then
                    Timer_Reload.Enabled = True
                Else
                    WaveEditor_Current.DisplayWaveformAnalyzer.SetSelection(True, 0, 0)
                End If
            End If

            ' Save becomes available only after a successful load, and its image is rescaled for
            ' the current DPI.
            Button_Save.Enabled = True
            Button_Save.Image = My.Resources.record_save
            AdjustDpiScale.AdjustButtonImageDpiScale(Button_Save)

        Catch ex As Exception
            LogsForm_Add(ex.Message & "")
        End Try
    End Sub


    Private Sub WaveEditor_SoundPlaybackDone(sender As Object, ByVal e As EventArgs)
        ' The position timer runs only between the Playing event and the Done or Stopped events.
        Timer_PlaybackPosition.Enabled = False
    End Sub
    Private Sub WaveEditor_SoundPlaybackPlaying(sender As Object, ByVal e As EventArgs)
        Timer_PlaybackPosition.Enabled = True
    End Sub
    Private Sub WaveEditor_SoundPlaybackStopped(sender As Object, ByVal e As EventArgs)
        Timer_PlaybackPosition.Enabled = False
    End Sub

    Private Sub WaveEditor_WaveAnalyzerSelectionChange(sender As Object, e As AudioSoundEditor.WaveAnalyzerSelectionChangeEventArgs)
        Try
            ' Selection labels are updated only when the editor holds data; an empty editor resets
            ' the selection view instead.
            If WaveEditor_Current.GetBytesTotal > 0 Then
                Dim bHasSelection As Boolean = True, lBeginMs As Integer = e.nBeginPosInMs
                ' A negative start is clamped, so -15 becomes 0. The end position is not clamped.
                If lBeginMs < 0 Then
                    lBeginMs = 0
                End If

                If e.bSelectionAvailable = True Then
                    ' The selection start is written to both the selection-start and
                    ' playback-position labels, so the position display jumps to where the
                    ' selection begins.
                    Label_SelectionStart.Text = WaveEditor_Current.AudioSoundFormatTime(lBeginMs, bHasSelection, True)
                    Label_SelectionStart.Refresh()
                    Label_PlaybackPosition.Text = WaveEditor_Current.AudioSoundFormatTime(lBeginMs, bHasSelection, True)
                    Label_PlaybackPosition.Refresh()

                    Label_SelectionEnd.Text = WaveEditor_Current.AudioSoundFormatTime(e.nEndPosInMs, bHasSelection, True)
                    Label_SelectionEnd.Refresh()
                Else
                    If bHasSelection = False Then
                        Label_SelectionStart.Text = "00:00:000"
                        Label_SelectionEnd.Text = "00:00:000"
                    Else
                        Label_SelectionStart.Text = "--:--:---"
                        Label_SelectionEnd.Text = "--:--:---"
                    End If
                End If
            Else
                Reset_SelectionView()
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & "")
        End Try
    End Sub
    Private Sub WaveEditor_WaveAnalyzerMouseNotification(sender As Object, e As AudioSoundEditor.WaveAnalyzerMouseNotificationEventArgs)
        Try
            ' A double click selects the whole sound through the shared WaveEdit routine.
            If e.nAction = AudioSoundEditor.enumMouseActions.mouseDblClick Then
                WaveEdit(EditType.edit_SelectAll)
            End If

            If e.nAction = AudioSoundEditor.enumMouseActions.mouseClick Then
                Dim bFlag As Boolean = False, lPos As Integer = 0, lValue As Integer = 0

                WaveEditor_Current.DisplayWaveformAnalyzer.GetSelectionView(bFlag, lPos, lValue)
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & "")
        End Try
    End Sub

    Private Sub Timer_PlaybackPosition_Tick(sender As Object, e As EventArgs) Handles Timer_PlaybackPosition.Tick
        Try
            ' While the timer runs, each tick writes the editor's current playback position, in
            ' milliseconds, to the label through the editor's time formatting.
            If WaveEditor_Current Is Nothing = False And WaveEditor_Current.GetBytesTotal > 0 Then
                Dim lCurrentPositionInMs As Integer = WaveEditor_Current.GetCurrentPosMs
                Dim bHasSelection As Boolean = True

                Label_PlaybackPosition.Text = WaveEditor_Current.AudioSoundFormatTime(lCurrentPositionInMs, bHasSelection, True)
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "")
        End Try
    End Sub

    Private Sub Timer_RefreshWave_Tick(sender As Object, e As EventArgs) Handles Timer_RefreshWave.Tick
        Try
            ' Disabling the timer on its first tick makes each enable fire it only once.
            Timer_RefreshWave.Enabled = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Timer_Reload_Tick(sender As Object, e As EventArgs) Handles Timer_Reload.Tick
        Try
            ' The timer is switched off first, so each enable triggers one reload even if the rest
            ' of the handler throws.
            Timer_Reload.Enabled = False

            ' The byte count is used as a Boolean. Any non-zero total clears the analyzer's range,
            ' while zero refreshes the control and resets the selection labels.
            If WaveEditor_Current.GetBytesTotal Then
                WaveEditor_Current.DisplayWaveformAnalyzer.ClearRange()
            Else
                WaveEditor_Current.Refresh()
                Reset_SelectionView()
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & "!")
        End Try
    End Sub

End Class
