' Shows the trial reminder dialog and reports the user's choice through DialogResult. Load scales
' the images and fills every caption from the localized resource strings. Activate returns OK,
' Continue returns Retry, and a title-bar close returns Cancel. Buy Now opens the purchase page
' and leaves the dialog open.
Imports AudioConverter.My.Resources

Public Class FrmTrialReminder

#Region "Form Events"

#Region "Form Closed"

    Private Sub FrmTrialReminder_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only a user close (title bar, Alt+F4) maps to Cancel. Mono reports the buttons' Dispose as a
        ' user close too, so a result a button has set stays.
        If e.CloseReason = CloseReason.UserClosing AndAlso Me.DialogResult = DialogResult.None Then
            ' Cancel lets the caller tell a plain close apart from Retry, which the Continue
            ' button sets.
            Me.DialogResult = DialogResult.Cancel
            Me.Dispose()
        End If
    End Sub

#End Region

#Region "Button Activate"

    'OK Activate Now form button
    Private Sub Button_Activate_Click(sender As Object, e As EventArgs) Handles Button_Activate.Click, Button_Continue.Click, Button_BuyNow.Click
        ' Reads the name late-bound and dispatches on it, so renaming a button in the designer
        ' makes its click match no branch and do nothing.
        Dim button_sender As Object = sender.Name
        If button_sender = "Button_Activate" Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Dispose()
        ElseIf button_sender = "Button_BuyNow" Then
            ' Sets no result and does not close, so the user can still pick Activate or Continue
            ' after visiting the purchase page.
            Process.Start(My.Settings.URL_Buy_App)
        ElseIf button_sender = "Button_Continue" Then
            ' Retry stands for continuing in trial mode, so it stays distinct from OK (activate)
            ' and Cancel (closed).
            Me.DialogResult = Windows.Forms.DialogResult.Retry
            Me.Dispose()
        End If
    End Sub

#End Region

#Region "08-10-13 This form is used for converting/ripping trial reminder form"

    Private Sub FrmTrialReminder_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Try

            ' Scales the control images first so the layout is final before the captions are set.
            AdjustDpiScale.AdjustControlImagesDpiScale(Me)

            Button_Activate.Text = GlobalString.FrmMain_FrmMain_Load_Activate
            Button_BuyNow.Text = GlobalString.frmActivate_frmActivateKey_Load_BuyNow
            Button_Continue.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_Continue

            Me.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_TrialReminder
            Label_1.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ThisIsANonActivatedVersion
            Label_2.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_AtMost30OfEveryFileWillBeConverted

            Label_3.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_BenefitsForActivatedUsersInclude & "(Main Feature)"
            Label_MainFeature.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_MainFeature
            Label_Trial.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_Trial
            Label_Activated.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_Activated

            Label_Feature_1.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ConvertAudioBetweenPopularFormats
            Label_Feature_2.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_DownloadVideosFrom1000OnlineVideoSites
            Label_Feature_3.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_RecordMusicVoicesAndOtherAudioSources
            Label_Feature_4.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ExtractAudioFromUnprotectedDVDsAndVideo
            Label_Feature_5.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_BurnAudioCDsForCDPlayersAndMusicCenters
            Label_Feature_6.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_RipUnprotectedAudioCDs
            Label_Feature_7.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ConvertFileWithHighSpeedConversion
            Label_Feature_8.Text = GlobalString.FrmTrialReminder_FrmTrialReminder_Load_FreeTechnicalSupport

        Catch ex As Exception
            ' Any failure is logged with the method tag and swallowed. The dialog still opens, and
            ' captions not yet set keep their designer text.
            LogsForm_Add(ex.Message & " FrmTrialReminder_Load", LogsSection.ErrorMsg)
        End Try

    End Sub

#End Region

#End Region
End Class
