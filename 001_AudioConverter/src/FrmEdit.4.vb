' Drives the edit dialog's player and trim controls through a play/pause state machine,
' trim-handle mouse events, the start and end number boxes, and a timer that loops playback.
' Dragging a trim handle moves TrackBar_Play and Play_TempPos while Timer_SetPos runs.
' TrackPosIsDown is held during a drag so the number-box handler only refreshes its text and never
' calls Trim.SelectPoint back. Typing in the boxes works the other way and pushes the new range
' into Trim. PlayOnlyTrimmed decides whether Timer_TrimPlay loops the selected range or restarts
' the whole media once it stops, and SomethingIsChanges is set by trim edits and cleared when the
' dialog closes.
Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form

    Private Sub Button_Apply_Click(sender As System.Object, e As System.EventArgs) Handles Button_Apply.Click, Button_Cancel.Click

        ' Only Button_Apply saves. Any other sender still stops playback and all timers. Either
        ' way the dialog closes with nothing left to ask about.
        If sender.Name = "Button_Apply" Then

            SaveFileInfo(MediaFileIndex)

        End If
        SomethingIsChanges = False

        PlayCanvas.Enabled = False
        Timer_TrimPlay.Stop()

        Player.StopPlayer()
        Timer_CmdReadLine.Enabled = False
        Timer_SetPos.Enabled = False
        TimerGetPos.Enabled = False

        ' Runs pending window messages only after every timer and the player have been stopped, so
        ' none of them act on the form while it closes.
        Application.DoEvents()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Steps the player through a toggle: Playing pauses it and stops the timers, Paused resumes
    ''' it, and Stopped sets up the controls and starts playback. The trim handlers call it to
    ''' resume a paused player, and the loop timer calls it to restart a stopped one.
    ''' </summary>
    Private Sub PlayButtonAction()
        Try

            Dim Status As PlayerControl.PlayStatus = Player.Status

            Select Case Status

                Case PlayerControl.PlayStatus.Playing

                    Button_PlayPause.Image = My.Resources.edit_player_play
                    AdjustDpiScale.AdjustButtonImageDpiScale(Button_PlayPause)

                    Timer_CmdReadLine.Stop()
                    TimerGetPos.Stop()

                    Player.Pause()
                    Timer_TrimPlay.Stop()

                Case PlayerControl.PlayStatus.Paused

                    PlayCanvas.Enabled = True

                    Button_PlayPause.Image = My.Resources.edit_player_pause
                    AdjustDpiScale.AdjustButtonImageDpiScale(Button_PlayPause)

                    ' The same Pause call used to pause is used here to resume, so the pause image
                    ' and the restarted timers match a playing state.
                    Player.Pause()

                    Timer_CmdReadLine.Start()
                    TimerGetPos.Start()
                    Timer_TrimPlay.Start()

                Case PlayerControl.PlayStatus.Stopped

                    PlayCanvas.Enabled = True

                    If MediaTools.GetMediaType(MediaData) <> MediaTools.m_MediaType.MediaType_AUDIO Then
                        PlayCanvas.Image = Nothing
                    End If

                    Label_PlayTime.Text = "Time: " & MediaTools.Convert_TimeSecToHHMMSS(Player.Length(), False)

                    Button_PlayPause.Image = My.Resources.edit_player_pause
                    AdjustDpiScale.AdjustButtonImageDpiScale(Button_PlayPause)

                    Button_Mute.Enabled = True

                    TrackBar_Volume.Enabled = True

                    ' The trim handles, both boxes and the seek bar are enabled only when the
                    ' media reports itself seekable.
                    Trim.Enabled(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.SEEKABLE, ""))

                    UpDown_TrimStart.Enabled = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.SEEKABLE, "")
                    UpDown_TrimEnd.Enabled = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.SEEKABLE, "")
                    TrackBar_Play.Enabled = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.SEEKABLE, "")

                    ' CInt rounds a fractional length to a whole number for the bar's maximum.
                    TrackBar_Play.MaxValue = CInt(Player.Length())
                    TrackBar_Play.Value = 0

                    Player.Play("", "")

                    TimerGetPos.Start()
                    Timer_CmdReadLine.Start()
                    Timer_TrimPlay.Start()

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & " <PlayStatus: " & Player.Status.ToString, LogsSection.ErrorMsg)

        End Try
    End Sub

    ''' <summary>
    ''' Pass -1 for the side to derive. The / operator on Int64 values gives a Double, so 1920x1080
    ''' scaled to height 360 gives 360 / 1080 * 1920 = 640 before the result is converted back to
    ''' Int64. A zero original size gives a non-finite quotient whose conversion throws, and the
    ''' catch then returns 0.
    ''' </summary>
    Private Function Scale_Proportional(OriginalWidth As Int64, OriginalHeight As Int64, NewWidth As Int64, NewHeight As Int64) As Int64
        Try
            If NewHeight = -1 Then
                Return (NewWidth / OriginalWidth) * OriginalHeight
            Else
                Return (NewHeight / OriginalHeight) * OriginalWidth
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " <OriginalWidth: " & OriginalWidth.ToString & ", OriginalHeight: " & OriginalHeight.ToString & ", NewWidth: " & NewWidth.ToString & ", OriginalHeight: " & NewHeight.ToString, LogsSection.ErrorMsg)
            Return -0
        End Try
    End Function

    ''' <summary>
    ''' Fits the canvas to the height first, limits the width to the panel, then derives the height
    ''' from that width. For example, media of 1920x1080 on a canvas 400 high gives a width of 711;
    ''' in a panel 600 wide the width is cut to 600 and the height becomes 338.
    ''' </summary>
    Private Sub MakePlayCanvasCenter()
        Try
            If MediaWidth >= MainCanvas.Width Or MediaHeight >= MainCanvas.Height Then

                MainCanvas.Width = Scale_Proportional(MediaWidth, MediaHeight, -1, MainCanvas.Height)

                If MainCanvas.Width > PanelBase.Width Then
                    MainCanvas.Width = PanelBase.Width
                End If

                MainCanvas.Height = Scale_Proportional(MediaWidth, MediaHeight, MainCanvas.Width, -1)

            End If

            ' \ is integer division, so an odd leftover puts the extra pixel on the right or
            ' bottom.
            MainCanvas.Left = (PanelBase.Width - MainCanvas.Width) \ 2
            MainCanvas.Top = (PanelBase.Height - MainCanvas.Height) \ 2

        Catch ex As Exception
            LogsForm_Add(ex.Message & " <MainCanvusSize: ", LogsSection.ErrorMsg)

        End Try
    End Sub

    ''' <summary>
    ''' Resumes a paused player first, then jumps the seek bar to the trim start and runs
    ''' Timer_SetPos until MouseUp stops it.
    ''' </summary>
    Private Sub Trim_Left_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        If Player.Status = PlayerControl.PlayStatus.Paused Then
            PlayButtonAction()
        End If

        Try

            SomethingIsChanges = True

            If Button_Mute.Text = "M" Then
                Player.Mute = False
            End If

            TrackBar_Play.Value = Trim.GetStart
            Play_TempPos = TrackBar_Play.Value
            Timer_SetPos.Start()

            ' While this is True, the box handler skips Trim.SelectPoint, so box updates caused by
            ' the drag do not reshape the selection.
            TrackPosIsDown = True

        Catch ex As Exception
            LogsForm_Add(ex.Message & " <PlayerStatus: ", LogsSection.ErrorMsg)

        End Try
    End Sub

    Private Sub Trim_Left_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        Try

            UpDown_TrimStart.Value = Trim.GetStart
            TrackBar_Play.Value = Trim.GetStart
            Play_TempPos = TrackBar_Play.Value

        Catch ex As Exception
            LogsForm_Add(ex.Message & " <SenderName: ", LogsSection.ErrorMsg)

        End Try
    End Sub

    Private Sub Trim_Left_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        ' The move events come before the handle moves, so the boxes take its last place here.
        Trim_Left_MouseMove(sender, e)

        If Button_Mute.Text = "M" Then
            Player.Mute = False
        End If

        Timer_SetPos.Stop()
        TrackPosIsDown = False
    End Sub

    Private Sub Trim_Right_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        If Player.Status = PlayerControl.PlayStatus.Paused Then
            PlayButtonAction()
        End If

        Try

            SomethingIsChanges = True

            If Button_Mute.Text = "M" Then
                Player.Mute = False
            End If

            ' The right handle's position is taken as start plus duration here, while MouseMove
            ' reads it as Length minus GetEnd.
            TrackBar_Play.Value = Trim.GetDuration + Trim.GetStart
            Play_TempPos = TrackBar_Play.Value
            Timer_SetPos.Start()

            TrackPosIsDown = True

        Catch ex As Exception
            LogsForm_Add(ex.Message & " <PlayerStatus: ", LogsSection.ErrorMsg)

        End Try
    End Sub

    Private Sub Trim_Right_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        Try

            With UpDown_TrimEnd
                ' The box is set only when the value fits under its Maximum. For example, a length
                ' of 300 with GetEnd at 60 gives 240.
                If .Maximum >= Player.Length - Trim.GetEnd Then
                    .Value = Player.Length - Trim.GetEnd
                End If
            End With

            TrackBar_Play.Value = CInt(Player.Length - Trim.GetEnd)
            Play_TempPos = TrackBar_Play.Value

        Catch ex As Exception
            LogsForm_Add(ex.Message & " <SenderName:  >", LogsSection.ErrorMsg)

        End Try
    End Sub

    Private Sub Trim_Right_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        ' The move events come before the handle moves, so the boxes take its last place here.
        Trim_Right_MouseMove(sender, e)

        If Button_Mute.Text = "M" Then
            Player.Mute = False
        End If

        Timer_SetPos.Stop()
        TrackPosIsDown = False
    End Sub

    ''' <summary>
    ''' Keeps start below end by at least 1, updates the time text, and, when no drag is in
    ''' progress, pushes the range into Trim.
    ''' </summary>
    Private Sub UpDown_TrimEnd_ValueChanged(sender As System.Object, e As System.EventArgs) Handles UpDown_TrimStart.ValueChanged, UpDown_TrimEnd.ValueChanged
        Try

            Select Case sender.Name

                Case UpDown_TrimStart.Name

                    ' With end at 100, a start of 100 is reset to 99. That assignment raises this
                    ' event again and the nested call does the update, so Exit Try skips the rest
                    ' of this pass.
                    If UpDown_TrimStart.Value >= UpDown_TrimEnd.Value Then
                        UpDown_TrimStart.Value = UpDown_TrimEnd.Value - 1
                        Exit Try
                    End If

                    TextBox_TrimStart.Text = MediaTools.Convert_TimeSecToHHMMSS(CDbl(UpDown_TrimStart.Value), False)

                    If TrackPosIsDown = False Then
                        Trim.SelectPoint(UpDown_TrimStart.Value, UpDown_TrimEnd.Value - UpDown_TrimStart.Value)
                        SomethingIsChanges = True
                    End If

                Case UpDown_TrimEnd.Name

                    If UpDown_TrimEnd.Value <= UpDown_TrimStart.Value Then
                        UpDown_TrimEnd.Value = UpDown_TrimStart.Value + 1
                        Exit Try
                    End If

                    TextBox_TrimEnd.Text = MediaTools.Convert_TimeSecToHHMMSS(CDbl(UpDown_TrimEnd.Value), False)

                    If TrackPosIsDown = False Then
                        ' The range start comes from Trim.GetStart, not from the start box.
                        Trim.SelectPoint(Trim.GetStart, UpDown_TrimEnd.Value - Trim.GetStart)
                        SomethingIsChanges = True
                    End If

            End Select

            Label_DurationValue.Text = MediaTools.Convert_TimeSecToHHMMSS(UpDown_TrimEnd.Value - UpDown_TrimStart.Value, False)

        Catch ex As Exception
            LogsForm_Add(ex.Message & " <SenderName: " & sender.Name, LogsSection.ErrorMsg)

        End Try
    End Sub

    Private Sub Button_ResetTrim_Click(sender As System.Object, e As System.EventArgs) Handles Button_ResetTrim.Click
        Try
            SomethingIsChanges = True
            PlayTrimmed(False)
            ' Trim.SelectAll has already set the range, so TrackPosIsDown keeps the two box
            ' assignments from calling SelectPoint again.
            TrackPosIsDown = True
            Trim.SelectAll()
            UpDown_TrimStart.Value = UpDown_TrimStart.Minimum
            UpDown_TrimEnd.Value = UpDown_TrimEnd.Maximum

            TrackPosIsDown = False

        Catch ex As Exception
            LogsForm_Add(ex.Message & " <>", LogsSection.ErrorMsg)

        End Try
    End Sub

    ''' <summary>
    ''' Acts only once playback has begun. A paused player is resumed before PlayTrimmed gets the
    ''' flipped PlayOnlyTrimmed value.
    ''' </summary>
    Private Sub Button_PlayTrimmed_Click(sender As System.Object, e As System.EventArgs) Handles Button_PlayTrimmed.Click
        If Player.Status <> PlayerControl.PlayStatus.Stopped Then

            If Player.Status = PlayerControl.PlayStatus.Paused Then
                PlayButtonAction()
            End If

            PlayTrimmed(Not PlayOnlyTrimmed)

        End If
    End Sub

    ''' <summary>
    ''' Outside trimmed mode, a stopped player is restarted from the beginning. In trimmed mode,
    ''' reaching the end box while playing seeks back to the start box, so the selection loops.
    ''' </summary>
    Private Sub Timer_TrimPlay_Tick(sender As System.Object, e As System.EventArgs) Handles Timer_TrimPlay.Tick
        If PlayOnlyTrimmed = False Then

            If Player.Status = PlayerControl.PlayStatus.Stopped Then
                PlayButtonAction()
            End If

            Exit Sub

        End If

        If Player.Status = PlayerControl.PlayStatus.Playing Then
            If Player.GetCurrentPos >= UpDown_TrimEnd.Value Then
                Player.Seek(UpDown_TrimStart.Value.ToString)
            End If
        End If
    End Sub

End Class
