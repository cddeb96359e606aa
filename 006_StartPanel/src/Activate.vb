' The licence module of the suite: written once here and linked into every part that calls it,
' so that it lands in each part's root namespace.
' The state is Activated only while the licence server (the setting URL_Activation) confirms the
' key that the program stored; everything else is the trial. GetDecryptedString is a stand-in for
' the code's hidden-string decoder: it decodes nothing and returns the empty string.
Module Activate

    Enum LicenseReportType
        Trial = 0
        Activated = 1
    End Enum

    Public App_IsActivated As LicenseReportType = LicenseReportType.Trial
    Public App_Sign As String = ""
    Public Action_DialogClosed As String = "DialogClosed"

    Private Const LicenseKeyValueName As String = "LicenseKey"

    ' Asks the licence server about a key; it answers VALID, DISABLED or anything else for a wrong key.
    Private Function AskLicenseServer(Key As String) As String
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        Using Client As New System.Net.WebClient()
            Return Trim(Client.DownloadString(My.Settings.URL_Activation & "?product=" & Uri.EscapeDataString(My.Application.Info.ProductName) & "&key=" & Uri.EscapeDataString(Key)))
        End Using
    End Function

    Function IsAppActivated() As LicenseReportType
        Dim Key As String = Trim(CStr(My.Computer.Registry.GetValue(My.Settings.RegistryPath, LicenseKeyValueName, "")))
        If Key = "" Then Return LicenseReportType.Trial
        Try
            If AskLicenseServer(Key) = "VALID" Then Return LicenseReportType.Activated
        Catch ex As Exception
        End Try
        Return LicenseReportType.Trial
    End Function

    Function UserActivate(UserName As String, Key As String) As Boolean
        Dim Answer As String
        Try
            Answer = AskLicenseServer(Trim(Key))
        Catch ex As System.Net.WebException
            MessageBox.Show(My.Resources.GlobalString.UserActivate_YouNeedToBeConnectedToTheInternetToActivateYourKey, My.Resources.GlobalString.UserActivate_Attention, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Catch ex As Exception
            MessageBox.Show(My.Resources.GlobalString.UserActivate_YourInternetConnectionIsNotValid, My.Resources.GlobalString.UserActivate_Attention, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

        Select Case Answer
            Case "VALID"
                My.Computer.Registry.SetValue(My.Settings.RegistryPath, LicenseKeyValueName, Trim(Key))
                App_IsActivated = LicenseReportType.Activated
                Return True
            Case "DISABLED"
                If MessageBox.Show(My.Resources.GlobalString.UserActivate_YourActivationKeyHasBeenDisabledDueToSecurityReasonsSomeoneMightHaveAttemptedToUseTheSameActivationKey & vbCrLf & My.Resources.GlobalString.UserActivate_DoYouWantToContactEvlaRixSupportTeamForFurtherAssistance, My.Resources.GlobalString.UserActivate_Attention, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                    Process.Start("xdg-open", My.Settings.URL_Support)
                End If
            Case Else
                MessageBox.Show(My.Resources.GlobalString.UserActivate_TheActivationKeyIsIncorrect, My.Resources.GlobalString.UserActivate_Attention, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
        Return False
    End Function

    ' The update file holds a line VERSION=<newest version>.
    Function GetNewestVersion(UpdateInfo As String) As Version
        For Each Line As String In Split(Replace(UpdateInfo, vbCr, ""), vbLf)
            If UCase(Trim(Line)).StartsWith("VERSION=") Then Return New Version(Trim(Mid(Trim(Line), 9)))
        Next
        Return Nothing
    End Function

    ' Manual = True when the user asked (answers "up to date" too); False for the check at start.
    Sub CheckUpdate(Manual As Boolean)
        Try
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            Dim Newest As Version
            Using Client As New System.Net.WebClient()
                Newest = GetNewestVersion(Client.DownloadString(My.Settings.URL_CheckUpdate))
            End Using

            If Newest IsNot Nothing AndAlso Newest > My.Application.Info.Version Then
                If MessageBox.Show(My.Application.Info.ProductName & " " & Newest.ToString & vbCrLf & My.Resources.GlobalString.CheckUpdate_WouldYouLikeToDownloadItNow, My.Resources.GlobalString.CheckUpdate_CheckForUpdates, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    Process.Start("xdg-open", My.Settings.URL_Home)
                End If
            ElseIf Manual Then
                MessageBox.Show(My.Resources.GlobalString.CheckUpdate_YourSoftwareIsUpToDate, My.Resources.GlobalString.CheckUpdate_CheckForUpdates, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            If Manual Then MessageBox.Show(My.Resources.GlobalString.UserActivate_YourInternetConnectionIsNotValid, My.Resources.GlobalString.CheckUpdate_CheckForUpdates, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Function CheckInternetConnection() As Boolean
        Try
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            System.Net.WebRequest.Create(My.Settings.URL_Home).GetResponse().Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Function GetActivationInfo() As String
        Return App_IsActivated.ToString
    End Function

    ' Stand-in for the hidden-string decoder: decodes nothing.
    Function GetDecryptedString(Data As String, Key As String) As String
        Return ""
    End Function

End Module
