Public Class FrmActivate

    ' Window is closed
    Private Sub FrmActivateKey_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' If the user closed this window, release it
        If e.CloseReason = CloseReason.UserClosing Then
            ' Close the window
            Me.Dispose()

            ' Terminate ourself
            Exit Sub
        End If
    End Sub

    ' Key will be initialized
    Private Sub FrmActivateKey_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' For current skin
        SkinColors.SkinColor_Update(Me)

        ' Set titlebar translation
        Me.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Activation
        ' This text comes from a key the main form also uses.
        Me.Button_Activate.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Activate
        Me.Button_BuyNow.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_BuyNow
        Me.Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel

        ' These labels start hidden and are only shown after a successful activation.
        Me.Label_ActivationCompleted.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_ActivationCompletedSuccessfully
        Me.Label_Thankyou.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_ThankYouForChoosingAEvlaRixApplication
        Me.Label_Activate.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_PleaseEnterYourActivationCode

        AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_Logo)
    End Sub

    ' Buttons "Activate", "Buy Now" and "Cancel"
    Private Sub Button_Activate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_BuyNow.Click, Button_Cancel.Click, Button_Activate.Click
        ' Dispatch goes by the control's Name string, so renaming a button in the designer
        ' silently stops its click from doing anything.
        Select Case sender.name
            Case "Button_Activate"
                ' Activate software
                ActivateApp()
            Case "Button_BuyNow"
                ' Buy AudioConverter
                Process.Start(My.Settings.URL_Buy_App)
            Case "Button_Cancel"
                ' Close the window
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' On success only the renamed Cancel button stays enabled; on failure all four input controls
    ''' are enabled again.
    ''' </summary>
    Private Sub ActivateApp()
        ' Disable the input, avoiding pressing twice
        Me.TextBox_Code.Enabled = False
        Me.Button_Activate.Enabled = False

        ' Disable the other buttons
        Me.Button_Cancel.Enabled = False
        Me.Button_BuyNow.Enabled = False
        ' Pump pending messages so the disabled controls repaint before the activation check runs.
        My.Application.DoEvents()

        ' Activate software
        If AudioConverter.Activate.UserActivate("", Trim(TextBox_Code.Text)) = True Then
            ' Hide some component
            Me.Label_Activate.Visible = False
            Me.TextBox_Code.Visible = False

            ' Show the completion message
            Me.Label_ActivationCompleted.Visible = True
            Me.Label_Thankyou.Visible = True

            ' Change button name from cancel to finish
            Me.Button_Cancel.Text = My.Resources.GlobalString.frmActivate_ActivateApp_Finish
            ' Cancel was disabled above, so it must be re-enabled here or the dialog could only be
            ' closed from the title bar.
            Me.Button_Cancel.Enabled = True

            ' Hide the activation buttons
            Me.Button_Activate.Visible = False
            Me.Button_BuyNow.Visible = False

            ' Show activated image
            Me.PictureBox_Logo.Image = My.Resources.activated
            ' The new image has not been scaled yet, so the DPI adjustment from Load has to run
            ' again.
            AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_Logo)

            ' Update title name of main form
            FrmMain.Text = My.Settings.App_Activated_Title

            ' Play sound
            Beep()

            ' set focus to cancel button
            Me.Button_Cancel.Focus()

            ' Exit now
            Exit Sub
        Else
            ' Enable the input, so people can try again
            Me.TextBox_Code.Enabled = True
            Me.Button_Activate.Enabled = True

            ' Enable the other buttons
            Me.Button_Cancel.Enabled = True
            Me.Button_BuyNow.Enabled = True
        End If
    End Sub

    Private Sub TextBox_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_Code.KeyDown
        ' Try to activate ourself
        If e.KeyCode = Keys.Enter Then
            ' Activate software
            ActivateApp()
        End If
    End Sub

    Private Sub TextBox_Code_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Code.KeyPress
        If e.KeyChar = " "c Then
            e.Handled = True
        End If
    End Sub

End Class
