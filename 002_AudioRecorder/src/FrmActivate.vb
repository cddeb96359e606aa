''' <summary>
''' Shows an activation dialog that takes a code, passes it trimmed to
''' AudioRecorder.Activate.UserActivate, and switches to a completed view when that call returns
''' True. Load applies the skin colour and localized texts, then scales the logo for DPI. All three
''' buttons share one click handler, and pressing Enter in the code box also starts activation.
''' While activation runs, every input is disabled; the inputs are enabled again only if it fails,
''' so the user can retry.
''' </summary>
Public Class FrmActivate
    Private Sub FrmActivateKey_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only a user-initiated close disposes the form; other close reasons leave the instance
        ' alive.
        If e.CloseReason = CloseReason.UserClosing Then Me.Dispose()
    End Sub

    Private Sub FrmActivateKey_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SkinColor_Update(Me)

        'Skin localization
        Me.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Activation
        Button_Activate.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Activate
        Button_BuyNow.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_BuyNow
        Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
        Label_ActivationCompleted.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_ActivationCompletedSuccessfully
        Label_Thankyou.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_ThankYouForChoosingAEvlaRixApplication
        Label_Activate.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_PleaseEnterYourActivationCode

        AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_Logo)
    End Sub

    Private Sub Button_Activate_Click(sender As Object, e As EventArgs) Handles Button_Activate.Click, Button_BuyNow.Click, Button_Cancel.Click
        ' Dispatch uses each control's Name string, so renaming a button in the designer silently
        ' stops its case from matching.
        Select Case sender.Name
            Case "Button_Activate"
                ActivateApp()
            Case "Button_BuyNow"
                Process.Start(My.Settings.URL_Buy_App)
            Case "Button_Cancel"
                Me.Close()
        End Select
    End Sub

    Private Sub ActivateApp()
        TextBox_Code.Enabled = False
        Button_Activate.Enabled = False
        Button_Cancel.Enabled = False
        Button_BuyNow.Enabled = False

        ' Lets the disabled controls repaint before UserActivate runs on the UI thread.
        My.Application.DoEvents()
        If AudioRecorder.Activate.UserActivate("", Trim(TextBox_Code.Text)) = True Then
            Label_Activate.Visible = False
            TextBox_Code.Visible = False
            Label_ActivationCompleted.Visible = True
            Label_Thankyou.Visible = True
            ' After success, Cancel becomes the Finish button and is the only control left enabled
            ' and visible.
            Button_Cancel.Text = My.Resources.GlobalString.frmActivate_ActivateApp_Finish
            Button_Cancel.Enabled = True
            Button_Activate.Visible = False
            Button_BuyNow.Visible = False
            PictureBox_Logo.Image = My.Resources.activated

            AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_Logo)
            ' Updates the main recorder window's title through its default form instance.
            FrmAudioRecorder.Text = "Audio Recorder" & My.Resources.GlobalString.frmAudioRecorder_frmAudioRecorder_Activated_RecordAudio
            Beep()
            Button_Cancel.Focus()
        Else
            ' On failure no message is shown here; the inputs are just unlocked for another
            ' attempt.
            TextBox_Code.Enabled = True
            Button_Activate.Enabled = True
            Button_Cancel.Enabled = True
            Button_BuyNow.Enabled = True
        End If
    End Sub

#Region "KEY"
    Private Sub TextBox_Code_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox_Code.KeyDown
        If e.KeyCode = Keys.Enter Then
            ActivateApp()
        End If
    End Sub

    Private Sub TextBox_Code_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox_Code.KeyPress
        ' Typed spaces are dropped, and Trim above removes any spaces at the ends of pasted text.
        If (e.KeyChar = ChrW(Keys.Space)) Then
            e.Handled = True
        End If
    End Sub
#End Region
End Class
