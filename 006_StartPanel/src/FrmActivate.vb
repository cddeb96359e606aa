''' <summary>
''' Lets the user enter an activation code, check it, and on success switch both this form and the
''' main form into an activated state. On load, the form applies skin colours, sets localized
''' captions and scales the logo for DPI. The three buttons share one click handler that picks its
''' branch from the sender's name. Pressing Enter in the code box takes the same path as the
''' Activate button, and typed spaces are rejected. ActivateApp locks the input, checks the trimmed
''' code, and then either rebuilds the form as a finished screen or unlocks everything for another
''' try.
''' </summary>
Public Class FrmActivate

    '#######################################################################################################
    '#   Form Open & Close
    '#######################################################################################################
    Private Sub FrmActivateKey_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        '----------------------------------------------------------------
        '   [Close Application] For User Cancel activation
        '----------------------------------------------------------------
        If e.CloseReason = CloseReason.UserClosing Then
            ' Only a close started by the user disposes the form; other close reasons skip this
            ' call.
            Me.Dispose()
        End If
    End Sub

    Private Sub FrmActivateKey_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '----------------------------------------------------------------
        '   [Form Color]
        '----------------------------------------------------------------
        '   Update Form Color
        SkinColors.SkinColor_Update(Me)

        '----------------------------------------------------------------
        '   [Language Strings]
        '----------------------------------------------------------------
        Me.Text = GlobalString.FrmActivate_FrmActivateKey_Load_Activation
        ' The caption comes from a main-form string key, so it matches the main form's own
        ' Activate button.
        Button_Activate.Text = GlobalString.frmMain_frmMain_Load_Activate
        Button_BuyNow.Text = GlobalString.FrmActivate_FrmActivateKey_Load_BuyNow
        Button_Cancel.Text = GlobalString.FrmActivate_FrmActivateKey_Load_Cancel
        Label_ActivationCompleted.Text = GlobalString.FrmActivate_FrmActivateKey_Load_ActivationCompletedSuccessfully
        Label_Thankyou.Text = GlobalString.FrmActivate_FrmActivateKey_Load_ThankYouForChoosingAProgram4PcApplication
        Label_Activate.Text = GlobalString.FrmActivate_FrmActivateKey_Load_PleaseEnterYourActivationCode

        '----------------------------------------------------------------
        '   [Adjust Form DPI]
        '----------------------------------------------------------------
        AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_Logo)
    End Sub

    ''' <summary>
    ''' The branch is chosen by the late-bound Name of the sender, so renaming a button in the
    ''' designer silently drops its case.
    ''' </summary>
    Private Sub Button_Activate_Click(sender As Object, e As EventArgs) Handles Button_Activate.Click, Button_BuyNow.Click, Button_Cancel.Click
        Select Case sender.Name
            Case "Button_BuyNow"
                '----------------------------------------------------------------
                '   Activate Link
                '----------------------------------------------------------------
                Process.Start("xdg-open", My.Settings.URL_Buy_App)
            Case "Button_Activate"
                '----------------------------------------------------------------
                '   Activate Application
                '----------------------------------------------------------------
                ActivateApp()
            Case "Button_Cancel"
                '----------------------------------------------------------------
                '   Close Window
                '----------------------------------------------------------------
                Me.Close()
        End Select
    End Sub

    '#######################################################################################################
    '#   Form Activation
    '#######################################################################################################
    Private Sub ActivateApp()
        '   Disable Activate & Cancel Button
        TextBox_Code.Enabled = False
        ' With the text box and all buttons disabled, neither a click nor Enter can start a second
        ' check while one is running.
        Button_Activate.Enabled = False
        Button_Cancel.Enabled = False
        Button_BuyNow.Enabled = False

        '   Escape for execute Application
        My.Application.DoEvents()

        '   Get activation key
        Dim ActivateCode As String = Trim(TextBox_Code.Text)

        '   Generate activation code from user serial
        If Global.StartPanel.Activate.UserActivate("", ActivateCode) Then
            '   Activated
            Label_Activate.Visible = False
            TextBox_Code.Visible = False

            '   Show Activated Message
            Label_ActivationCompleted.Visible = True
            Label_Thankyou.Visible = True
            ' Cancel becomes the only remaining button, and its click still closes the form.
            Button_Cancel.Text = GlobalString.FrmActivate_ActivateApp_Finish

            '   CleanUp Form Item
            Button_Cancel.Enabled = True

            'Disable Activate & BuyNow Button
            Button_Activate.Visible = False
            Button_BuyNow.Visible = False
            ' The logo image is replaced, so the DPI scaling must be run again for the new
            ' picture.
            PictureBox_Logo.Image = My.Resources.activated
            AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_Logo)

            '   Change Main Form Text
            Dim FrmObject As FrmMain = My.Forms.FrmMain
            FrmObject.Text = My.Settings.App_Activated_Title
            FrmObject.Button_Activate.Visible = False

            ' Focus on the finish button means a following Enter press closes the form.
            Beep()
            Button_Cancel.Focus()
        Else
            '   Wrong Activation Code
            TextBox_Code.Enabled = True
            ' On failure all four controls are enabled again and the typed code stays in place so
            ' it can be corrected.
            Button_Activate.Enabled = True
            Button_Cancel.Enabled = True
            Button_BuyNow.Enabled = True
        End If
    End Sub

    Private Sub TextBox_Code_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox_Code.KeyDown
        '   Key Down Enter
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same check as the Activate button.
            ActivateApp()
        End If
    End Sub

    Private Sub TextBox_Code_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox_Code.KeyPress
        '   Not permit Space Press
        If e.KeyChar = CChar(" ") Then
            ' Marking the key as handled drops the typed space; spaces at either end are also
            ' trimmed before the check.
            e.Handled = True
        End If
    End Sub

End Class
