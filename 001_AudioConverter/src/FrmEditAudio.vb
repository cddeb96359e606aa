' Sets up the audio editing dialog when it loads: it styles buttons, fills captions from the
' localized string resources, scales sliders to the screen DPI, and builds the player and trim
' controls that wrap existing panels. The load handler wires the trim handle drag events to form
' methods and opens the Trim tab before anything is shown. A resize handler later recenters the
' play canvas and redraws the trim selection from the two spin boxes. It does this only when
' FormIsLoaded is True, so any resize that comes before that flag is set skips this work.
' Exceptions in either handler are logged, and the load handler also shows a message box.
Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form


    Private Sub FrmEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With FormIsLoaded False, the SizeChanged handler does nothing, so resizes during setup
        ' cannot call Trim.SelectPoint before Trim is created further down.
        FormIsLoaded = False

        FormIsLoading = False
        Try

            SkinColor_Update(Me)
            AdjustControlImagesDpiScale(Me)

            Button_Forward.FlatAppearance.BorderSize = 0
            Button_Backward.FlatAppearance.BorderSize = 0
            Button_PlayPause.FlatAppearance.BorderSize = 0
            Button_Mute.FlatAppearance.BorderSize = 0
            Button_AddEQPreset.FlatAppearance.BorderSize = 0
            Button_RemoveEQPreset.FlatAppearance.BorderSize = 0

            Button_Forward.BackColor = Color.Transparent
            Button_Backward.BackColor = Color.Transparent
            Button_PlayPause.BackColor = Color.Transparent
            Button_Mute.BackColor = Color.Transparent
            Button_AddEQPreset.BackColor = Color.Transparent
            Button_RemoveEQPreset.BackColor = Color.Transparent
            ' These assignments come after the Transparent ones above, so the add and remove
            ' preset buttons end up with their own colors.
            Button_AddEQPreset.BackColor = Color_Button_Add
            Button_RemoveEQPreset.BackColor = Color_Button_Remove
            Button_RemoveEQPreset.FlatAppearance.MouseOverBackColor = Color_Button_Remove

            Button_TabAudio.FlatAppearance.BorderSize = 0
            Button_TabTrim.FlatAppearance.BorderSize = 0
            ' Captions come from resource keys named after other forms; only the string values
            ' matter here.
            Button_TabTrim.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Trim
            Button_TabAudio.Text = My.Resources.GlobalString.FileListControl_Add_Audio

            Button_Apply.Text = My.Resources.GlobalString.FrmEditSlideShow_FrmEditSlideShow_Load_Apply

            Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel

            Button_ResetTrim.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Reset

            Button_Audio_Stereo.Text = My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_Stereo
            Button_Audio_Mono.Text = My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_Mono
            Button_Audio_Karaoke.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Karaoke
            Button_Audio_ExtraStereo.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_ExtraStereo

            Button_AudioApplyToAll.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_ApplyToAll

            Button_AudioReset.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Reset
            Label_StartTime.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_StartTime
            Label_EndTime.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_EndTime

            Label_Duration.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Duration

            Label_EQ_Preset.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Preset
            Label_EQ_Vol.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Volume

            ' Each spin control is 18 pixels wide, matches its text box's height and sits flush
            ' against the box's right edge; for a box at X=100 with width 60, the spin control
            ' goes to X=160 at the same Y.
            UpDown_TrimStart.Size = New Size(18, TextBox_TrimStart.Height)
            UpDown_TrimStart.Location = New Point(TextBox_TrimStart.Location.X + TextBox_TrimStart.Size.Width, TextBox_TrimStart.Location.Y)
            UpDown_TrimEnd.Size = New Size(18, TextBox_TrimEnd.Height)
            UpDown_TrimEnd.Location = New Point(TextBox_TrimEnd.Location.X + TextBox_TrimEnd.Size.Width, TextBox_TrimEnd.Location.Y)

            ' Player and Trim wrap the designer's PlayCanvas and Panel_Trim, and both must exist
            ' before the Trim calls and handler wiring below.
            Player = New PlayerControl(PlayCanvas)
            Trim = New TrimControl(Panel_Trim)

            ' Six images set the left and right handle looks for the normal, selected and disabled
            ' states, in that order.
            Trim.SetTrimImage(My.Resources.trim_left, My.Resources.trim_right, My.Resources.trim_left_selected, My.Resources.trim_right_selected, My.Resources.trim_left_disabled, My.Resources.trim_right_disabled)

            ' The drag events of the two trim handles are routed to this form's handlers, which
            ' keep the trim selection in step with the user's drag.
            AddHandler Trim.Trim_Left_MouseDown, AddressOf Trim_Left_MouseDown
            AddHandler Trim.Trim_Left_MouseMove, AddressOf Trim_Left_MouseMove
            AddHandler Trim.Trim_Left_MouseUp, AddressOf Trim_Left_MouseUp
            AddHandler Trim.Trim_Right_MouseDown, AddressOf Trim_Right_MouseDown
            AddHandler Trim.Trim_Right_MouseMove, AddressOf Trim_Right_MouseMove
            AddHandler Trim.Trim_Right_MouseUp, AddressOf Trim_Right_MouseUp

            Trim.Hide()

            ' Apply to all makes sense only with more than one file, so it is disabled when the
            ' list has zero or one entry.
            If FileList.Count() <= 1 Then
                Button_AudioApplyToAll.Enabled = False
            Else
                Button_AudioApplyToAll.Enabled = True
            End If

            ' The Tag string holds the mute button's current state, which other code can read
            ' instead of the button image.
            Button_Mute.Tag = "play"
            Tab_Select("Trim")

            ' The slider sizes are base values of 8 and 18 times the form's DPI scale; at a scale
            ' of 1.5 the widths become 12 and the slider 27 by 27.
            TrackBar_Play.SliderWidthHigh = 8 * GetDpiScale(Me).Value
            TrackBar_Play.SliderWidthLow = 8 * GetDpiScale(Me).Value
            TrackBar_Play.SliderSize = New Size(18 * GetDpiScale(Me).Value, 18 * GetDpiScale(Me).Value)

            ' The same DPI scaling is applied to each of the eleven equalizer band sliders,
            ' numbered 0 to 10.
            TrackBar_EQ_0.SliderWidthHigh = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_0.SliderWidthLow = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_0.SliderSize = New Size(18 * GetDpiScale(Me).Value, 18 * GetDpiScale(Me).Value)
            TrackBar_EQ_1.SliderWidthHigh = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_1.SliderWidthLow = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_1.SliderSize = New Size(18 * GetDpiScale(Me).Value, 18 * GetDpiScale(Me).Value)
            TrackBar_EQ_2.SliderWidthHigh = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_2.SliderWidthLow = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_2.SliderSize = New Size(18 * GetDpiScale(Me).Value, 18 * GetDpiScale(Me).Value)
            TrackBar_EQ_3.SliderWidthHigh = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_3.SliderWidthLow = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_3.SliderSize = New Size(18 * GetDpiScale(Me).Value, 18 * GetDpiScale(Me).Value)
            TrackBar_EQ_4.SliderWidthHigh = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_4.SliderWidthLow = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_4.SliderSize = New Size(18 * GetDpiScale(Me).Value, 18 * GetDpiScale(Me).Value)
            TrackBar_EQ_5.SliderWidthHigh = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_5.SliderWidthLow = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_5.SliderSize = New Size(18 * GetDpiScale(Me).Value, 18 * GetDpiScale(Me).Value)
            TrackBar_EQ_6.SliderWidthHigh = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_6.SliderWidthLow = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_6.SliderSize = New Size(18 * GetDpiScale(Me).Value, 18 * GetDpiScale(Me).Value)
            TrackBar_EQ_7.SliderWidthHigh = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_7.SliderWidthLow = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_7.SliderSize = New Size(18 * GetDpiScale(Me).Value, 18 * GetDpiScale(Me).Value)
            TrackBar_EQ_8.SliderWidthHigh = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_8.SliderWidthLow = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_8.SliderSize = New Size(18 * GetDpiScale(Me).Value, 18 * GetDpiScale(Me).Value)
            TrackBar_EQ_9.SliderWidthHigh = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_9.SliderWidthLow = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_9.SliderSize = New Size(18 * GetDpiScale(Me).Value, 18 * GetDpiScale(Me).Value)
            TrackBar_EQ_10.SliderWidthHigh = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_10.SliderWidthLow = 8 * GetDpiScale(Me).Value
            TrackBar_EQ_10.SliderSize = New Size(18 * GetDpiScale(Me).Value, 18 * GetDpiScale(Me).Value)

        Catch ex As Exception
            ' If any setup step throws, the remaining steps are skipped, the error is shown and
            ' logged, and the form still opens.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " Loading form error.", LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the play canvas centered and redraws the trim selection after every resize, once the
    ''' form counts as loaded.
    ''' </summary>
    Private Sub FrmEditVideo_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        Try
            If FormIsLoaded = True Then
                MakePlayCanvasCenter()
                ' SelectPoint takes a start and a length, so the length is end minus start; with
                ' start 10 and end 25 it receives 10 and 15.
                Trim.SelectPoint(UpDown_TrimStart.Value, UpDown_TrimEnd.Value - UpDown_TrimStart.Value)
            End If
        Catch ex As Exception
            ' Resize errors are only logged, with no message box, because this handler can fire
            ' often while the user drags the window edge.
            LogsForm_Add(ex.Message & " FrmEditVideo - FrmEditVideo_SizeChanged()", LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
