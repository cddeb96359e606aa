''' <summary>
''' A dialog that reads an activation code, passes it trimmed to CDRipper.Activate.UserActivate, and
''' on success switches to a completed layout and retitles the main window. All three buttons share
''' one click handler, and Enter in the code box runs the same activation path. Input is locked
''' during the check and restored on failure so the user can retry.
''' </summary>
Public Class FrmActivate

    Private Sub FrmActivateKey_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If
    End Sub

    Private Sub FrmActivateKey_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '為當前窗體初始化顏色和顏色方案
        SkinColors.SkinColor_Update(Me)

        Me.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Activation
        Button_Activate.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Activate
        Button_BuyNow.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_BuyNow
        Label_Activate.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_PleaseEnterYourActivationCode
        Label_ActivationCompleted.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_ActivationCompletedSuccessfully
        Label_Thankyou.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_ThankYouForChoosingAEvlaRixApplication
        Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel

        AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_Logo)
    End Sub

    Private Sub Button_Activate_Click(sender As Object, e As EventArgs) Handles Button_Activate.Click, Button_BuyNow.Click, Button_Cancel.Click
        ' Dispatch is late-bound on the control's Name string, so renaming a button in the
        ' designer silently stops its case from matching.
        Select Case sender.name
            Case "Button_Activate"
                ActivateApp()
            Case "Button_BuyNow"
                Process.Start(My.Settings.URL_Buy_App)
            Case "Button_Cancel"
                Me.Close()
        End Select
    End Sub

    Private Sub ActivateApp()
        ' Every input is disabled before the check so a second click or Enter cannot start another
        ' activation meanwhile.
        TextBox_Code.Enabled = False
        Button_Activate.Enabled = False

        Button_Cancel.Enabled = False
        Button_BuyNow.Enabled = False

        ' DoEvents lets the disabled state repaint before the possibly slow activation call blocks
        ' the UI thread.
        My.Application.DoEvents()
        ' Trim removes only leading and trailing spaces; spaces inside a pasted code reach
        ' UserActivate unchanged.
        If CDRipper.Activate.UserActivate("", Trim(TextBox_Code.Text)) = True Then
            Button_Cancel.Enabled = True
            Button_Activate.Visible = False
            Button_BuyNow.Visible = False
            PictureBox_Logo.Image = My.Resources.activated
            AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_Logo)
            My.Forms.FrmCDRipper.Text = "" & My.Resources.GlobalString.frmCDRipper_frmCDRipper_Activated_RipAudioCD
            Label_Activate.Visible = False
            TextBox_Code.Visible = False
            Label_ActivationCompleted.Visible = True
            Label_Thankyou.Visible = True
            ' After success Cancel is the only visible button, relabelled as Finish, and closes
            ' the form.
            Button_Cancel.Text = My.Resources.GlobalString.frmActivate_ActivateApp_Finish
            Button_Cancel.Focus()
        Else
            Beep()
            TextBox_Code.Enabled = True
            Button_Activate.Enabled = True

            Button_Cancel.Enabled = True
            Button_BuyNow.Enabled = True
        End If
    End Sub

    Private Sub TextBox_Code_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox_Code.KeyDown
        If e.KeyCode = Keys.Enter Then
            ActivateApp()
        End If
    End Sub

    Private Sub TextBox_Code_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox_Code.KeyPress
        ' Typed spaces are swallowed here, but pasting can still insert them.
        If e.KeyChar = Chr(Keys.Space) Then
            e.Handled = True
        End If
    End Sub
End Class
