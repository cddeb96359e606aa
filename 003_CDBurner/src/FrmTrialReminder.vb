''' <summary>
''' Shows a trial reminder dialog whose title, button captions and feature labels are filled from
''' localized resources at load, and reports the user's choice to its caller through DialogResult.
''' Activate sets Retry and Continue sets OK, each then disposing the form. Buy Now opens the
''' purchase URL from settings and leaves the dialog open. Closing the window by the user before any
''' choice sets Cancel.
''' </summary>
Public Class FrmTrialReminder

#Region "Form Closing"

    Private Sub FrmTrialReminder_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Only a close by the user with no answer given maps to Cancel; a close for any other
        ' reason, or by a button (Mono reports it as UserClosing too), keeps the DialogResult set.
        If e.CloseReason = CloseReason.UserClosing And Me.DialogResult = DialogResult.None Then
            Me.DialogResult = DialogResult.Cancel
            Me.Dispose()
        End If
    End Sub
#End Region

#Region "Button Events"
    Private Sub Button_Activate_Click(sender As Object, e As System.EventArgs) Handles Button_Activate.Click, Button_Continue.Click, Button_BuyNow.Click
        ' The cast relies on sender being one of the three buttons listed in the Handles clause,
        ' and the branches below compare it by reference.
        Dim ch = CType(sender, Button)

        If ch Is Button_Activate Then
            Me.DialogResult = DialogResult.Retry
        ElseIf ch Is Button_BuyNow Then
            Process.Start(My.Settings.URL_Buy_App)
            ' Exit Sub skips the Dispose below, so the dialog stays open with DialogResult still
            ' unset while the purchase page opens.
            Exit Sub
        ElseIf ch Is Button_Continue Then
            Me.DialogResult = DialogResult.OK
        End If

        ' Reached only after Activate or Continue has set a result, so the form is disposed with
        ' that result in place.
        Me.Dispose()
    End Sub
#End Region

    Private Sub FrmTrialReminder_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Any exception from a resource lookup or the DPI scaling is logged with the handler name,
        ' and controls assigned after the failing step keep their designer text.
        Try
            '窗体标题
            Me.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_TrialReminder

            '按钮标题
            Button_Activate.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Activate
            Button_BuyNow.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_BuyNow
            Button_Continue.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_Continue

            '列表项
            Label_Feature_1.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ConvertAudioBetweenPopularFormats
            Label_Feature_2.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_DownloadVideosFrom1000OnlineVideoSites
            Label_Feature_3.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_RecordMusicVoicesAndOtherAudioSources
            Label_Feature_4.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ExtractAudioFromUnprotectedDVDsAndVideo
            Label_Feature_5.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_BurnAudioCDsForCDPlayersAndMusicCenters
            Label_Feature_6.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_RipUnprotectedAudioCDs
            Label_Feature_7.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ConvertFileWithHighSpeedConversion

            Label_Feature_8.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_FreeTechnicalSupport

            Label_MainFeature.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_MainFeature
            Label_Trial.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_Trial
            Label_Activated.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_Activated

            Label_1.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ThisIsANonActivatedVersion
            Label_2.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_AtMost30OfEveryFileWillBeConverted
            ' The appended line break leaves an empty line under the benefits heading.
            Label_3.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_BenefitsForActivatedUsersInclude & vbNewLine
            ' Scaling comes after all text assignments, so a failure in any lookup above also
            ' skips it.
            AdjustDpiScale.AdjustControlImagesDpiScale(Me)
        Catch ex As Exception
            LogsForm_Add(ex.Message & "(FrmTrialReminder_Load)")
        End Try
    End Sub
End Class
