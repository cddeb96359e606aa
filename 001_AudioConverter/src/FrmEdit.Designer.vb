<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                Trim.Dispose()
                Player.Dispose()
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelBase As System.Windows.Forms.Panel
    Friend WithEvents MainCanvas As System.Windows.Forms.Panel
    Friend WithEvents PlayCanvas As System.Windows.Forms.PictureBox
    Friend WithEvents TrackBar_Play As MyTrackBar
    Friend WithEvents TimerGetPos As System.Windows.Forms.Timer
    Friend WithEvents Timer_SetPos As System.Windows.Forms.Timer
    Friend WithEvents Panel_PlayerCenter As System.Windows.Forms.Panel
    Friend WithEvents Panel_Bottom As System.Windows.Forms.Panel
    Friend WithEvents Timer_CmdReadLine As System.Windows.Forms.Timer
    Friend WithEvents Panel_FormButton As System.Windows.Forms.Panel
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents Button_Apply As System.Windows.Forms.Button
    Friend WithEvents Button_ResetTrim As System.Windows.Forms.Button
    Friend WithEvents Timer_TrimPlay As System.Windows.Forms.Timer
    Friend WithEvents Panel_Player As System.Windows.Forms.Panel
    Friend WithEvents Button_Forward As System.Windows.Forms.Button
    Friend WithEvents Button_Backward As System.Windows.Forms.Button
    Friend WithEvents Button_PlayPause As System.Windows.Forms.Button
    Friend WithEvents TrackBar_Volume As MyTrackBar
    Friend WithEvents Button_Mute As System.Windows.Forms.Button
    Friend WithEvents Panel_Trim As System.Windows.Forms.Panel
    Friend WithEvents Label_PlayTime As System.Windows.Forms.Label
    Friend WithEvents TrackBar_EQ_1 As MyTrackBar
    Friend WithEvents TrackBar_EQ_10 As MyTrackBar
    Friend WithEvents TrackBar_EQ_9 As MyTrackBar
    Friend WithEvents TrackBar_EQ_8 As MyTrackBar
    Friend WithEvents TrackBar_EQ_7 As MyTrackBar
    Friend WithEvents TrackBar_EQ_6 As MyTrackBar
    Friend WithEvents TrackBar_EQ_5 As MyTrackBar
    Friend WithEvents TrackBar_EQ_4 As MyTrackBar
    Friend WithEvents TrackBar_EQ_3 As MyTrackBar
    Friend WithEvents TrackBar_EQ_2 As MyTrackBar
    Friend WithEvents TrackBar_EQ_0 As MyTrackBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label_EQ_Vol As System.Windows.Forms.Label
    Friend WithEvents Button_AudioReset As System.Windows.Forms.Button
    Friend WithEvents Button_AudioApplyToAll As System.Windows.Forms.Button
    Friend WithEvents Label_EQ_Preset As System.Windows.Forms.Label
    Friend WithEvents ComboBox_EQ_Preset As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Audio_ExtraStereo As System.Windows.Forms.Button
    Friend WithEvents Button_Audio_Karaoke As System.Windows.Forms.Button
    Friend WithEvents Button_Audio_Mono As System.Windows.Forms.Button
    Friend WithEvents Button_Audio_Stereo As System.Windows.Forms.Button
    Friend WithEvents DataSet As Global.AudioConverter.DataSet
    Friend WithEvents Button_RemoveEQPreset As System.Windows.Forms.Button
    Friend WithEvents Button_AddEQPreset As System.Windows.Forms.Button
    Friend WithEvents Panel_TabTrim As System.Windows.Forms.Panel
    Friend WithEvents Panel_TabAudio As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel_TabButtons As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel_Tab As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button_TabTrim As System.Windows.Forms.Button
    Friend WithEvents Button_TabAudio As System.Windows.Forms.Button
    Friend WithEvents UpDown_TrimStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_TrimStart As System.Windows.Forms.TextBox
    Friend WithEvents Label_StartTime As System.Windows.Forms.Label
    Friend WithEvents Label_DurationValue As System.Windows.Forms.Label
    Friend WithEvents Label_Duration As System.Windows.Forms.Label
    Friend WithEvents TextBox_TrimEnd As System.Windows.Forms.TextBox
    Friend WithEvents Button_PlayTrimmed As System.Windows.Forms.Button
    Friend WithEvents UpDown_TrimEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_EndTime As System.Windows.Forms.Label
End Class
