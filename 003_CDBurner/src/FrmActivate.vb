''' <summary>
''' Runs the activation dialog. Load applies the skin and localized captions. The Activate button or
''' the Enter key sends the trimmed code to CDBurner.Activate.UserActivate. On success the form
''' switches to a completed state and retitles the audio-burning form. On failure the controls
''' unlock for another try.
''' </summary>
Public Class FrmActivate

    Private Sub FrmActivateKey_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes only on a user close. Closes for other reasons leave the instance undisposed.
        If (e.CloseReason = CloseReason.UserClosing) Then
            Me.Dispose()
        End If
    End Sub

    Private Sub FrmActivateKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SkinColors.SkinColor_Update(Me)

        Me.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Activation

        Label_Thankyou.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_ThankYouForChoosingAEvlaRixApplication
        Label_Activate.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_PleaseEnterYourActivationCode
        Label_ActivationCompleted.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_ActivationCompletedSuccessfully

        Button_BuyNow.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_BuyNow
        Button_Activate.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Activate
        Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel

        AdjustDpiScale.AdjustPictureBoxDpiScale(Me.PictureBox_Logo)

    End Sub

    ''' <summary>
    ''' One handler serves three buttons and picks the action by the late-bound sender.Name, so a
    ''' renamed button matches no case and does nothing.
    ''' </summary>
    Private Sub Button_Activate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_BuyNow.Click, Button_Activate.Click, Button_Cancel.Click

        Select Case sender.Name

            Case "Button_Activate": ActivateApp()

            Case "Button_Cancel": Me.Close()

            Case "Button_BuyNow": Process.Start(My.Settings.URL_Buy_App)

        End Select

    End Sub

    Private Sub ActivateApp()

        ' Locking every input before the call, then letting DoEvents repaint, keeps a second
        ' activation from starting while UserActivate runs.
        Me.TextBox_Code.Enabled = False
        Me.Button_Activate.Enabled = False
        Me.Button_Cancel.Enabled = False
        Me.Button_BuyNow.Enabled = False
        My.Application.DoEvents()

        ' Only a True result counts as success. The first argument is always an empty string.
        If CDBurner.Activate.UserActivate("", Trim(Me.TextBox_Code.Text)) = True Then

            Me.Label_Activate.Visible = False
            Me.TextBox_Code.Visible = False

            Me.Label_ActivationCompleted.Visible = True
            Me.Label_Thankyou.Visible = True

            ' Cancel is relabeled and is the only control left enabled, but its click still calls
            ' Me.Close.
            Me.Button_Cancel.Text = My.Resources.GlobalString.frmActivate_ActivateApp_Finish
            Me.Button_Cancel.Enabled = True

            Me.Button_Activate.Visible = False
            Me.Button_BuyNow.Visible = False

            Me.PictureBox_Logo.Image = My.Resources.activated
            AdjustDpiScale.AdjustPictureBoxDpiScale(Me.PictureBox_Logo)

            ' Reading My.Forms.FrmBurnAudioCD creates that default instance if none exists yet.
            My.Forms.FrmBurnAudioCD.Text = "" & My.Resources.GlobalString.FrmBurnAudioCD_FrmBurnAudioCD_Activated_BurnAudioCD
            Beep()

            Me.Button_Cancel.Focus()

        Else

            ' On failure no message is shown. The unlocked controls let the user retry.
            Me.TextBox_Code.Enabled = True
            Me.Button_Activate.Enabled = True
            Me.Button_Cancel.Enabled = True
            Me.Button_BuyNow.Enabled = True

        End If

    End Sub

    Private Sub TextBox_Code_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_Code.KeyDown

        If (e.KeyCode = Keys.Enter) Then
            ActivateApp()
        End If

    End Sub

    Private Sub TextBox_Code_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Code.KeyPress

        ' This blocks typed spaces only. A pasted code can still hold inner spaces, because Trim
        ' removes them only at the ends.
        If e.KeyChar() = Microsoft.VisualBasic.ChrW(Keys.Space) Then
            e.Handled = True
        End If

    End Sub

End Class
