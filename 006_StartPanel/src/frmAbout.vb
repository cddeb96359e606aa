''' <summary>
''' Shows the About dialog with localized text, custom colors and a shortened version number, and
''' opens configured web pages through xdg-open from the policy link and three buttons. Escape
''' closes the form, and a close by the user also disposes it. One click handler serves all three
''' buttons and picks the URL by the sender's control name.
''' </summary>
Public Class frmAbout

    Private Sub Label_EULA_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Label_EULA.LinkClicked
        Process.Start("xdg-open", My.Settings.URL_Policy)
    End Sub

    Private Sub FrmAbout_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only a user-initiated close disposes the form; other close reasons leave it intact.
        If e.CloseReason = CloseReason.UserClosing Then
            Dispose()
        End If
    End Sub

    Private Sub FrmAbout_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmAbout_Load(sender As Object, e As EventArgs) Handles Me.Load
        AdjustDpiScale.AdjustControlImagesDpiScale(Me)

        Me.Text = GlobalString.frmMain_frmMain_Load_About
        Me.BackColor = Color.FromArgb(255, 30, 30, 30)

        Button_Site.BackColor = Color.Green
        Button_Twitter.BackColor = Color.FromArgb(85, 172, 238)
        Button_FaceBook.BackColor = Color.FromArgb(59, 89, 152)

        Label_Ver.Text = Replace(My.Application.Info.Version.ToString(), ".0", "")

        Label_Copyright.Text = GlobalString.FrmAbout_Load_2018EvlaRixIncAllRightsReserved
        Label_Version.Text = GlobalString.frmAbout_FrmAbout_Load_Version

        Button_Site.FlatAppearance.BorderSize = 0
        Button_Twitter.FlatAppearance.BorderSize = 0
        Button_FaceBook.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub Button_FaceBook_Click(sender As Object, e As EventArgs) Handles _
    Button_Site.Click, Button_Twitter.Click, Button_FaceBook.Click

        ' The name is read late-bound; any other name opens nothing.
        Select Case sender.Name
            Case "Button_Site"
                Process.Start("xdg-open", My.Settings.URL_Home)
            Case "Button_Twitter"
                Process.Start("xdg-open", My.Settings.URL_Twitter)
            Case "Button_FaceBook"
                Process.Start("xdg-open", My.Settings.URL_Facebook)
        End Select
    End Sub
End Class
