' Shows a downloaded offer image with configurable buttons in a form, and reports to a remote
' address when the offer is viewed or its link is followed. Load checks connectivity, downloads a
' tagged text list, finds this form's slot by APP_NAME, and reads the image, link, button and
' checkbox settings for the current language. Any failure or missing setting closes the form
' before it becomes visible. The click handler and FormClosing share OffersViewed, so each
' instance sends at most one report between them, and FormClosing also saves the "don't show"
' choice that Load checks next time.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Threading

Public Class FrmNewOffer
    ''' <summary>
    ''' Used both as the registry value name for the "don't show" flag and as the value that Load
    ''' matches against each slot's _AN tag.
    ''' </summary>
    Dim APP_NAME As String = "vLpvNbxaldZX"
    ''' <summary>
    ''' Stays 0 when no slot matches APP_NAME, so slot 0's settings are then used.
    ''' </summary>
    Dim APP_ID_NO As Integer = 0
    Dim APP_BG As String = ""
    Dim APP_LINK As String = ""
    Dim APP_DONTSHOW As String = ""
    Dim APP_Button_Link_Text As String = ""
    Dim APP_Button_Close_Text As String = ""
    Dim OffersViewed As Boolean = False
    ''' <summary>
    ''' Upper-case two-letter language code, used to set the thread culture and as the suffix of
    ''' every per-language tag name, e.g. "EN" gives "_BGEN".
    ''' </summary>
    Dim OffersLng As String = UCase(My.Application.Culture.TwoLetterISOLanguageName)
    Dim ReportStr As String = ""
    Dim ActivateStatus As String = ""

    ''' <summary>
    ''' Runs on every close, including the early Close calls in Load, so it must tolerate unset
    ''' fields; any exception is swallowed.
    ''' </summary>
    Private Sub FrmNewOffer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' Load treats a stored "1" as "don't show", but only while the checkbox is visible.
            If (CheckBox_DontShow.Checked) Then
                My.Computer.Registry.SetValue(My.Settings.RegistryPath, APP_NAME, "1")
            End If

            If (Global.StartPanel.Activate.App_IsActivated = Global.StartPanel.Activate.LicenseReportType.Activated) Then
                ActivateStatus = "AC"
            Else
                ActivateStatus = "NC"
            End If

            ' A view is reported on close only if the form was shown and the link button has not
            ' already reported one. OffersViewed keeps each form instance to a single report.
            If (OffersViewed = False AndAlso Me.Opacity > 0) Then
                ' TLS 1.2 is set again before every request here, because the setting is
                ' process-wide.
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
                ' Unlike the link-click report, this one uses the literal "{sep}" and "DontShow"
                ' as its markers, and AC or NC as the status.
                ReportStr = String.Concat(Global.StartPanel.Activate.App_Sign, APP_NAME, ActivateStatus, "{sep}", MainModule.Original_OS_Language, "DontShow", Replace(Replace(APP_LINK, "{lng}", ""), "/r/", ""))

                Dim Report As Net.WebClient = New Net.WebClient
                Report.DownloadString("#xrv*ztrhrt~~hyd~irlcyztnr{qrh>#sry=" + ReportStr)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each missing setting, network failure or parse error leads to Close, so the form only
    ''' becomes visible if every step succeeds.
    ''' </summary>
    Private Sub FrmNewOffer_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            Thread.CurrentThread.CurrentCulture = New CultureInfo(OffersLng)
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(OffersLng)

            If (CheckInternetConnection()) Then
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
                Dim client As New WebClient
                Dim InitCode As String
                client.Encoding = System.Text.Encoding.UTF8
                InitCode = client.DownloadString("#xrv*hastfyarabcfa<qryqgn:8$tZa{I~}_1a=~Z`}")

                If (Trim(InitCode) <> "") Then
                    ' Tries 101 slots, 0 through 100; the first slot whose _AN tag equals APP_NAME
                    ' wins.
                    For i As Integer = 0 To 100
                        ' For i = 3 the name is "#w3_AN>"; GetTag upper-cases it and searches each
                        ' line for "#W3_AN>_|".
                        If (GetTag(InitCode, "#w" + i.ToString() + "_AN>", "") = APP_NAME) Then
                            APP_ID_NO = i
                            Exit For
                        End If
                    Next

                    ' Both branches read the same tags; the LK, BL and BCX names end in "." while
                    ' BG and DS do not.
                    If (Global.StartPanel.Activate.App_IsActivated = Global.StartPanel.Activate.LicenseReportType.Activated) Then
                        APP_BG = GetTag(InitCode, "#w" + APP_ID_NO.ToString() + "_BG" + OffersLng + ">", "")
                        ' Without a background image there is nothing to show, so the form closes
                        ' at once.
                        If (APP_BG = "") Then
                            Close()
                            Exit Sub
                        End If

                        APP_LINK = GetTag(InitCode, "#w" + APP_ID_NO.ToString() + "_LK" + OffersLng + ">.", "")
                        APP_DONTSHOW = GetTag(InitCode, "#w" + APP_ID_NO.ToString() + "_DS" + OffersLng + ">", "")
                        APP_Button_Link_Text = GetTag(InitCode, "#w" + APP_ID_NO.ToString() + "_BL" + OffersLng + ">.", "")
                        APP_Button_Close_Text = GetTag(InitCode, "#w" + APP_ID_NO.ToString() + "_BCX" + OffersLng + ">.", "")
                    Else
                        APP_BG = GetTag(InitCode, "#w" + APP_ID_NO.ToString() + "_BG" + OffersLng + ">", "")
                        If (APP_BG = "") Then
                            Close()
                            Exit Sub
                        End If

                        APP_LINK = GetTag(InitCode, "#w" + APP_ID_NO.ToString() + "_LK" + OffersLng + ">.", "")
                        APP_DONTSHOW = GetTag(InitCode, "#w" + APP_ID_NO.ToString() + "_DS" + OffersLng + ">", "")
                        APP_Button_Link_Text = GetTag(InitCode, "#w" + APP_ID_NO.ToString() + "_BL" + OffersLng + ">.", "")
                        APP_Button_Close_Text = GetTag(InitCode, "#w" + APP_ID_NO.ToString() + "_BCX" + OffersLng + ">.", "")
                    End If

                    Dim imgAds As Bitmap = System.Drawing.Bitmap.FromStream(New MemoryStream(client.DownloadData(APP_BG)))

                    PictureBox_Ads.Image = imgAds
                    PictureBox_Ads.SizeMode = PictureBoxSizeMode.Zoom
                    PictureBox_Ads.BackColor = Me.BackColor

                    ' The form takes the image's size times the DPI scale, e.g. a 600x400 image at
                    ' scale 1.5 gives 900x600.
                    Me.Size = New Size(CInt(PictureBox_Ads.Image.Width * AdjustDpiScale.GetDpiScale(Me).Value), CInt(PictureBox_Ads.Image.Height * AdjustDpiScale.GetDpiScale(Me).Value))

                    ' Expected as "text{sep}forecolor{sep}backcolor"; fewer than three parts
                    ' raises an index error, which the outer Catch turns into Close.
                    Dim ButtonLinkText() As String = Split(APP_Button_Link_Text, "{sep}")

                    Button_Link.Text = ButtonLinkText(0)
                    Button_Link.ForeColor = Drawing.ColorTranslator.FromHtml(ButtonLinkText(1))
                    Button_Link.BackColor = Drawing.ColorTranslator.FromHtml(ButtonLinkText(2))

                    Dim ButtonCloseText() As String = Split(APP_Button_Close_Text, "{sep}")

                    Button_Close.Text = ButtonCloseText(0)
                    Button_Close.ForeColor = Drawing.ColorTranslator.FromHtml(ButtonCloseText(1))
                    Button_Close.BackColor = Drawing.ColorTranslator.FromHtml(ButtonCloseText(2))

                    Dim DontShowText() As String = Split(APP_DONTSHOW, "{sep}")

                    CheckBox_DontShow.Text = DontShowText(0)
                    CheckBox_DontShow.ForeColor = Drawing.ColorTranslator.FromHtml(DontShowText(1))
                    ' The third part is converted implicitly to Boolean, so it must read as True
                    ' or False.
                    CheckBox_DontShow.Visible = DontShowText(2)

                    ' A stored flag is ignored when the server hides the checkbox, so the offer
                    ' can reappear.
                    If (My.Computer.Registry.GetValue(My.Settings.RegistryPath, APP_NAME, "") = "1" And CheckBox_DontShow.Visible) Then
                        Close()
                        Exit Sub
                    End If
                Else
                    Close()
                    Exit Sub
                End If
            Else
                Close()
                Exit Sub
            End If

            ' Only here, once every step has succeeded, is Opacity raised; FormClosing's Opacity >
            ' 0 test relies on this to report only forms that got this far.
            Me.Opacity = 100
            Me.CenterToParent()
        Catch ex As Exception
            Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only a WebException yields False; any other exception reaches Load's Catch, which closes the
    ''' form.
    ''' </summary>
    Private Function CheckInternetConnection() As Boolean
        Try
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            Dim request As WebRequest = WebRequest.Create("#xxzeqczw&--#pv(w|z&fw")
            Dim response As WebResponse = request.GetResponse()
            response.Close()
        Catch ex As WebException
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Splits on line feeds only and upper-cases the tag name; a line matches if it contains the
    ''' name plus "_|" anywhere. The last matching line wins, and a blank result becomes
    ''' DefaultValue, e.g. "X_|abc" for "x" gives "abc".
    ''' </summary>
    Private Function GetTag(TagsListData As String, TagName As String, Optional DefaultValue As String = "-1") As String
        Dim Result As String = DefaultValue
        Try
            Dim TagsList() As String = TagsListData.Split(Chr(10))
            Dim itm As String = ""
            For TagI As Integer = 0 To TagsList.Length - 1
                itm = TagsList(TagI)
                If (itm.Contains(UCase(TagName) + "_|")) Then Result = itm.Replace(UCase(TagName) + "_|", "")
            Next
        Catch ex As Exception
            ' Trimmed here, but a later blank result falls back to the untrimmed default.
            Result = Trim(DefaultValue)
        End Try
        If (Trim(Result) = "") Then Result = DefaultValue
        Return Result
    End Function

    ''' <summary>
    ''' Handles both buttons; their Tag values, "ShowLink" or "CloseButton", tell them apart.
    ''' </summary>
    Private Sub Button_Close_Click(sender As Object, e As EventArgs) Handles Button_Close.Click, Button_Link.Click
        Try
            Dim OriginalSender As Object

            ' The status codes here ("" or "1") differ from the AC/NC used by FormClosing.
            If (Global.StartPanel.Activate.App_IsActivated = Global.StartPanel.Activate.LicenseReportType.Activated) Then
                ActivateStatus = ""
            Else
                ActivateStatus = "1"
            End If

            OriginalSender = sender.Tag

            If (OriginalSender = "ShowLink") Then
                ' Only http and https links are opened; other values skip the launch but are still
                ' reported.
                If (APP_LINK.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse APP_LINK.StartsWith("https://", StringComparison.OrdinalIgnoreCase)) Then
                    Process.Start(APP_LINK)
                End If

                If (OffersViewed = False) Then
                    System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
                    ReportStr = String.Concat(Global.StartPanel.Activate.App_Sign, APP_NAME, ActivateStatus, Global.StartPanel.Activate.Action_DialogClosed, MainModule.Original_OS_Language, "ShowLink", Replace(Replace(APP_LINK, "{lng}", ""), "/r/", ""))

                    Dim Report As Net.WebClient = New Net.WebClient
                    Report.DownloadString("#xrv*ztrhrt~~hyd~irlcyztnr{qrh>#sry=" + ReportStr)
                End If

                ' Set after every link click, so neither later clicks nor FormClosing send another
                ' report.
                OffersViewed = True
            ElseIf (OriginalSender = "CloseButton") Then
                ' Closing raises FormClosing, which still saves the checkbox choice.
                Close()
            End If

        Catch ex As Exception
        End Try
    End Sub

End Class
