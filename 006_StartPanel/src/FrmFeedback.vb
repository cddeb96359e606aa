''' <summary>
''' Feedback dialog: takes the user's text and hands it on to the support address in settings.
''' </summary>
Public Class FrmFeedback

    Private Sub FrmFeedback_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = GlobalString.frmMain_frmMain_Load_Feedback
        Button_Cancel.Text = GlobalString.FrmActivate_FrmActivateKey_Load_Cancel
    End Sub

    Private Sub Button_Send_Click(sender As Object, e As EventArgs) Handles Button_Send.Click
        ' Text that is empty or only blanks sends nothing and leaves the dialog open.
        If Trim(TextBox_Feedback.Text) = "" Then Exit Sub
        Try
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            ' The text goes out escaped as the input parameter of a GET request to the support
            ' URL, and the reply is discarded.
            Call New System.Net.WebClient().DownloadString(My.Settings.URL_Support & "?input=" & Uri.EscapeDataString(TextBox_Feedback.Text))
            ' The dialog closes only after the request succeeds; on any failure it stays open and
            ' keeps the text.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(GlobalString.UserActivate_YourInternetConnectionIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & "Error on FrmFeedback Send", LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
