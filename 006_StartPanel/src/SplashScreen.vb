Public NotInheritable Class SplashScreen
    Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)
        Try
            ' Stretches the picture over the whole form, including the caption strip.
            Using splashImage As System.Drawing.Image = My.Resources.Splash
                pevent.Graphics.DrawImage(splashImage, New Rectangle(0, 0, Width, Height))
            End Using
        Catch ex As Exception
            ' The suffix marks which form the logged error came from.
            LogsForm_Add(ex.Message & " (SplashScreen)", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Label_Info.Text = GlobalString.frmAbout_FrmAbout_Load_Version & "Version " & System.Text.RegularExpressions.Regex.Replace(My.Application.Info.Version.ToString, "(\.0)+$", "") & vbCrLf & GlobalString.SplashScreen_SplashScreen_Load_Copyright
            Label_Info.BackColor = System.Drawing.Color.Transparent
            Label_Info.ForeColor = Color.FromArgb(255, 219, 219, 219)
        Catch ex As Exception
        End Try
    End Sub

End Class
