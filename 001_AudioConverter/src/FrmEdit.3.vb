' Drives the edit form's preview player, its two tab panels, and the form's load and close
' lifecycle. The play, seek, volume and mute handlers act only when Player is not stopped, and
' they resume a paused player through PlayButtonAction before changing anything. Backward and
' Forward save the current item, shift MediaFileIndex, read the new item and clear
' SomethingIsChanges. Activated loads the equalizer presets and the current item once, and
' FormClosing offers to save and then stops the player and timers before FormClosed restores the
' main form. Button_Mute.Tag holds "True" or "False" as the mute state shared by the mute, volume
' and trackbar handlers.
Option Explicit On
Option Infer Off


Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form

#Region "Preview"


    ''' <summary>
    ''' One handler serves three buttons, and each button's Tag ("Play", "Backward" or "Forward")
    ''' picks the action; any other Tag does nothing. When the player is stopped, trimmed playback
    ''' is switched off and three timers are disabled before the action runs.
    ''' </summary>
    Private Sub Button_PlayPause_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_PlayPause.Click, Button_Backward.Click, Button_Forward.Click
        Try
            If Player.Status = PlayerControl.PlayStatus.Stopped Then
                PlayTrimmed(False)
                Timer_CmdReadLine.Enabled = False
                Timer_SetPos.Enabled = False
                Timer_TrimPlay.Enabled = False
            End If
            Select Case sender.Tag
                Case "Play"
                    PlayButtonAction()
                Case "Backward"
                    ' The edits are saved under the old index before it is decremented, so
                    ' SaveFileInfo and ReadFileInfo address different items. SomethingIsChanges is
                    ' then cleared because the newly read item has no edits yet.
                    Button_Backward.Enabled = False
                    Player.StopPlayer()
                    SaveFileInfo(MediaFileIndex)
                    MediaFileIndex -= 1
                    ReadFileInfo(MediaFileIndex)
                    SomethingIsChanges = False
                Case "Forward"
                    ' Same sequence as Backward, moving one item ahead instead.
                    Button_Forward.Enabled = False
                    Player.StopPlayer()
                    SaveFileInfo(MediaFileIndex)
                    MediaFileIndex += 1
                    ReadFileInfo(MediaFileIndex)
                    SomethingIsChanges = False
                Case Else
            End Select
        Catch ex As Exception : LogsForm_Add(ex.Message & " : " & sender.Name, LogsSection.ErrorMsg) : End Try
    End Sub

    ''' <summary>
    ''' Seeking works only while the player is not stopped. A paused player is resumed first and
    ''' trimmed playback is cancelled, then Seek jumps to the trackbar value. Timer_SetPos starts
    ''' and TrackPosIsDown marks the drag until MouseUp.
    ''' </summary>
    Private Sub TrackBar_Play_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TrackBar_Play.MouseDown
        Try
            With Player
                If .Status <> PlayerControl.PlayStatus.Stopped Then
                    If .Status = PlayerControl.PlayStatus.Paused Then PlayButtonAction()
                    PlayTrimmed(False)
                    ' Unmutes only when the mute button's Tag shows the user has not muted.
                    If Button_Mute.Tag = "False" Then .Mute = False
                    .Seek(TrackBar_Play.Value)
                    Timer_SetPos.Start()
                    TrackPosIsDown = True
                End If
            End With
        Catch ex As Exception : LogsForm_Add(ex.Message & " (TrackBar_Play_MouseDown)", LogsSection.ErrorMsg) : End Try
    End Sub
    ''' <summary>
    ''' Ends the drag begun in MouseDown. It stops Timer_SetPos and clears TrackPosIsDown even when
    ''' the player is stopped.
    ''' </summary>
    Private Sub TrackBar_Play_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TrackBar_Play.MouseUp
        Try
            If Button_Mute.Tag = "False" Then Player.Mute = False
            Timer_SetPos.Stop()
            TrackPosIsDown = False
        Catch ex As Exception : LogsForm_Add(ex.Message & " (TrackBar_Play_MouseUp)", LogsSection.ErrorMsg) : End Try
    End Sub

    Private Sub TrackBar_Play_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles TrackBar_Play.Scroll
        ' Only records the scrolled position in Play_TempPos; the seek happens in the mouse
        ' handlers.
        Play_TempPos = TrackBar_Play.Value
    End Sub

    ''' <summary>
    ''' Moving the volume while muted flips the Tag back to "False" and shows the volume-on icon.
    ''' </summary>
    Private Sub TrackBar_Volume_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles TrackBar_Volume.Scroll
        Try
            If Player.Status <> PlayerControl.PlayStatus.Stopped Then
                If Player.Status = PlayerControl.PlayStatus.Paused Then PlayButtonAction()
                Player.Volume = TrackBar_Volume.Value
                If Button_Mute.Tag = "True" Then
                    Button_Mute.Tag = "False"
                    Button_Mute.BackgroundImage = My.Resources.edit_player_vol_on
                End If
            End If

        Catch ex As Exception : LogsForm_Add(ex.Message & " (TrackBar_Volume_Scroll)", LogsSection.ErrorMsg) : End Try
    End Sub
    ''' <summary>
    ''' Toggles the mute state stored in the Tag. When unmuting at zero volume, the trackbar is
    ''' raised to its maximum first. For example, a volume of 0 becomes MaxValue, and that value is
    ''' then sent to Player.Volume, so unmuting is audible.
    ''' </summary>
    Private Sub Button_Mute_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Mute.Click
        If Player.Status <> PlayerControl.PlayStatus.Stopped Then
            If Player.Status = PlayerControl.PlayStatus.Paused Then PlayButtonAction()
            If Button_Mute.Tag = "False" Then
                Button_Mute.Tag = "True"
                Button_Mute.BackgroundImage = My.Resources.edit_player_vol_off
                Player.Mute = True
            Else
                Button_Mute.Tag = "False"
                Button_Mute.BackgroundImage = My.Resources.edit_player_vol_on
                If TrackBar_Volume.Value = 0 Then TrackBar_Volume.Value = TrackBar_Volume.MaxValue
                Player.Mute = False
                Player.Volume = TrackBar_Volume.Value
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' A Tag other than "Audio" or "Trim" selects nothing, and exceptions are swallowed.
    ''' </summary>
    Private Sub Button_TabAdjust_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_TabTrim.Click, Button_TabAudio.Click
        Try
            ' Each tab button's Tag names its tab.
            Select Case sender.Tag
                Case "Audio"
                    Tab_Select("Audio")
                Case "Trim"
                    Tab_Select("Trim")
            End Select
        Catch ex As Exception : End Try
    End Sub
    ''' <summary>
    ''' Both panels are hidden, both buttons reset to Color_Button and Trim is hidden, and then only
    ''' the named tab is shown. An unknown name leaves everything hidden. Choosing Audio also
    ''' cancels trimmed playback.
    ''' </summary>
    Private Sub Tab_Select(ByVal TabName As String)
        Try
            Panel_TabTrim.Visible = False
            Panel_TabAudio.Visible = False : Button_TabTrim.BackColor = Color_Button
            Button_TabAudio.BackColor = Color_Button
            Trim.Hide()
            Select Case TabName
                Case "Audio"
                    Panel_TabAudio.Visible = True : Button_TabAudio.BackColor = Color_ButtonSelected
                    PlayTrimmed(False)
                Case "Trim"
                    Panel_TabTrim.Visible = True
                    Button_TabTrim.BackColor = Color_ButtonSelected
                    Trim.Show()
                Case Else
            End Select
        Catch ex As Exception : End Try
    End Sub
    ''' <summary>
    ''' Status enables the panel but sets the visibility of the tab button, so a disabled tab's
    ''' button disappears.
    ''' </summary>
    Private Sub Tab_EnDis(ByVal TabName As String, ByVal Status As Boolean)
        Try
            Select Case TabName
                Case "Audio"
                    Panel_TabAudio.Enabled = Status
                    Button_TabAudio.Visible = Status
                Case "Trim"
                    Panel_TabTrim.Enabled = Status
                    Button_TabTrim.Visible = Status
                Case Else
            End Select
        Catch ex As Exception : End Try
    End Sub

#Region "FrmClosed"

    ''' <summary>
    ''' Activated fires on every activation, so the two flags confine loading to the first time the
    ''' form is neither loaded nor loading. On failure the error is shown and logged and the main
    ''' form is restored.
    ''' </summary>
    Private Sub FrmEditVideo_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        If FormIsLoaded = False And FormIsLoading = False Then
            FormIsLoading = True
            Try
                With My.Application
                    ' Creates the per-user preset folder under
                    ' ApplicationData\CompanyName\ProductName\Preset_Folder_Name if it does not
                    ' exist.
                    Dim Eq_Preset_Folder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & .Info.CompanyName & "\" & .Info.ProductName & "\" & My.Settings.Preset_Folder_Name & "\"
                    If Not My.Computer.FileSystem.DirectoryExists(Eq_Preset_Folder) Then My.Computer.FileSystem.CreateDirectory(Eq_Preset_Folder)

                    Dim Eq_Preset_User As String = ""
                    ' In admin mode the user preset path stays empty, and OpenPreset receives only
                    ' the preset from the application directory.
                    If AdminMode = False Then Eq_Preset_User = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & .Info.CompanyName & "\" & .Info.ProductName & "\" & My.Settings.Preset_Folder_Name & "\" & My.Settings.Equalizer_User_Preset_Name

                    Dim Eq_Preset As String = .Info.DirectoryPath & "\" & My.Settings.Preset_Folder_Name & "\" & My.Settings.Equalizer_Preset_Name

                    ' The combo box is bound to the AudioEQ table, showing its MyPrimaryKey
                    ' column, only when OpenPreset returns True.
                    If OpenPreset(DataSet, "AudioEQ", Eq_Preset, Eq_Preset_User) Then
                        ComboBox_EQ_Preset.DataSource = DataSet.Tables("AudioEQ") : ComboBox_EQ_Preset.DisplayMember = "MyPrimaryKey"
                    End If
                End With

                ReadFileInfo(MediaFileIndex)

                ' SomethingIsChanges is cleared after ReadFileInfo, so any change flagged while
                ' the controls were filled is discarded.
                FormIsLoaded = True : SomethingIsChanges = False
                FormIsLoading = False
            Catch ex As Exception
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                LogsForm_Add(ex.Message & " (FrmEditVideo_Activated)", LogsSection.ErrorMsg)
                RestoreMainForm()
            End Try
        End If
    End Sub

    Private Sub FrmEditVideo_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        RestoreMainForm()
        ' A closed dialog is disposed (with its player), so the next opening loads the row chosen then.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Only user-initiated closes prompt to save; Yes saves the current item, and either answer
    ''' lets the close proceed. The canvas is then hidden and the player and all four timers are
    ''' stopped. Other close reasons skip this block.
    ''' </summary>
    Private Sub FrmEditVideo_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If e.CloseReason = CloseReason.UserClosing Then
                If SomethingIsChanges = True Then
                    If MessageBox.Show(My.Resources.GlobalString.FrmEditSlideShow_FrmEditSlideShow_FormClosing_DoYouWantToSaveChanges, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then SaveFileInfo(MediaFileIndex)
                End If
                PlayCanvas.Visible = False
                Timer_TrimPlay.Enabled = False
                Player.StopPlayer()
                Timer_CmdReadLine.Enabled = False
                Timer_SetPos.Enabled = False
                TimerGetPos.Enabled = False
            End If
        Catch ex As Exception : LogsForm_Add(ex.Message & " (FrmEditVideo_FormClosing)", LogsSection.ErrorMsg) : End Try
    End Sub

#End Region

End Class
