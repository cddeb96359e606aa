' Three timer handlers drive the edit form's player: one polls the playback position to update the
' time label and track bar, one reads the player process output and resets the controls once the
' process exits, and one seeks to a pending position. They share Player, TrackPosIsDown and
' Play_TempPos.
Imports AudioConverter.MediaTools

Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form

#Region "Player"

    Private Sub TimerGetPos_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerGetPos.Tick
        Try
            Dim Play_Pos As Double = Player.GetCurrentPos
            ' A zero reading skips the display update; the position is then read again, and the
            ' player stops only if that second reading exceeds Length.
            If Not Play_Pos = 0 Then
                Label_PlayTime.Text = Convert_TimeSecToHHMMSS(Play_Pos, False) + " / " + Convert_TimeSecToHHMMSS(Player.Length, False)
                Label_PlayTime.Refresh()
                ' While the user holds the track bar, its value is left alone so polling does not
                ' fight the drag; CInt rounds, so 12.6 becomes 13.
                If Not TrackPosIsDown Then
                    TrackBar_Play.Value = CInt(Play_Pos)
                End If
            ElseIf Not Player.GetCurrentPos <= Player.Length Then
                Player.StopPlayer()
            End If
        Catch ex As Exception
            ' On any exception the display falls back to zero elapsed time.
            Label_PlayTime.Text = "00:00:00 / " + Convert_TimeSecToHHMMSS(Player.Length, False)
            TrackBar_Play.Value = 0
        End Try
    End Sub

    Private Sub Timer_CmdReadLine_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_CmdReadLine.Tick
        Try
            Player.GetProcessOutputLine()
            If Player.HasExited Then

                ' All three timers stop, so no further ticks call into the exited player.
                TimerGetPos.Stop()
                Timer_CmdReadLine.Stop()
                Timer_SetPos.Stop()
                TrackPosIsDown = False
                Button_PlayPause.Text = "Play"
                Button_PlayPause.Image = My.Resources.edit_player_play
                AdjustDpiScale.AdjustButtonImageDpiScale(Button_PlayPause)
                TrackBar_Play.Value = 0
                TrackBar_Play.Enabled = False
                TrackBar_Volume.Enabled = False
                Button_Mute.Enabled = False
                TrackPosIsDown = False
                Label_PlayTime.Text = "00:00:00 / " + Convert_TimeSecToHHMMSS(Player.Length, False)

                Player.Status = PlayerControl.PlayStatus.Stopped

                Trim.Enabled(False)
                UpDown_TrimStart.Enabled = False
                UpDown_TrimEnd.Enabled = False

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Timer_SetPos_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_SetPos.Tick
        ' CInt rounds the pending position to a whole value before seeking.
        Player.Seek(CInt(Play_TempPos))
    End Sub


#End Region


End Class
