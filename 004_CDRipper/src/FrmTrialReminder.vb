''' <summary>
''' A trial reminder dialog that fills its captions with localized text on load and reports the
''' user's choice through DialogResult: Activate returns OK, Continue returns Retry, and a user
''' close with no choice returns Cancel. Buy Now opens the purchase address and leaves the dialog
''' open. The caller reads the result to decide whether to activate or keep running in trial mode.
''' </summary>
Public Class FrmTrialReminder

    Private Sub FrmTrialReminder_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only a user close with no result chosen forces Cancel; a result a button already set is
        ' kept (Mono reports the close that follows a set DialogResult as UserClosing too).
        If e.CloseReason = CloseReason.UserClosing And Me.DialogResult = Windows.Forms.DialogResult.None Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three buttons and picks its branch from the sender's Name string,
    ''' read late-bound because sender is typed Object. Each literal must match the designer's
    ''' control name exactly, or the click does nothing.
    ''' </summary>
    Private Sub Button_Activate_Click(sender As Object, e As EventArgs) Handles Button_Activate.Click, Button_BuyNow.Click, Button_Continue.Click

        Dim b = sender.Name

        If b = "Button_Activate" Then

            ' The result is set before Dispose so the caller can still tell OK apart from Retry.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Dispose()

        ElseIf b = "Button_Continue" Then

            Me.DialogResult = Windows.Forms.DialogResult.Retry

            Me.Dispose()

        ElseIf b = "Button_BuyNow" Then

            ' No DialogResult is set here, so the dialog stays open after the purchase address
            ' from settings is started.
            Process.Start(My.Settings.URL_Buy_App)

        End If


    End Sub

    ''' <summary>
    ''' Any exception is only logged, so the dialog still appears, with designer text on every
    ''' control not yet assigned.
    ''' </summary>
    Private Sub FrmTrialReminder_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            AdjustDpiScale.AdjustControlImagesDpiScale(Me)

            Me.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_TrialReminder

            Label_1.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ThisIsANonActivatedVersion
            Label_2.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_AtMost30OfEveryFileWillBeConverted
            ' The application name is added after the localized sentence with one space between
            ' them.
            Label_3.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_BenefitsForActivatedUsersInclude + " " + AppSettingValue.AppName


            Label_Feature_1.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ConvertAudioBetweenPopularFormats
            Label_Feature_2.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_DownloadVideosFrom1000OnlineVideoSites
            Label_Feature_3.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_RecordMusicVoicesAndOtherAudioSources
            Label_Feature_4.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ExtractAudioFromUnprotectedDVDsAndVideo
            Label_Feature_5.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_BurnAudioCDsForCDPlayersAndMusicCenters
            Label_Feature_6.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_RipUnprotectedAudioCDs
            Label_Feature_7.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ConvertFileWithHighSpeedConversion
            Label_Feature_8.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_FreeTechnicalSupport

            Label_Trial.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_Trial
            Label_Activated.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_Activated

            Label_MainFeature.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_MainFeature

            ' The Activate and Buy Now captions use strings that belong to other forms.
            Button_Activate.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Activate
            Button_BuyNow.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_BuyNow
            Button_Continue.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_Continue


        Catch ex As Exception

            LogsForm_Add(ex.Message + Messages.AnErrorOccurredInSubFunctionMsg, MainModule.LogsSection.ErrorMsg)

        End Try

    End Sub

End Class
