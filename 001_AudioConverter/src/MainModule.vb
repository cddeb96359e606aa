Imports System.IO

''' <summary>
''' The program-wide state and helpers of the converter, adapted from 004_CDRipper's MainModule
''' (the same log sections, modes, report and text helpers), with what 001 adds: the file list,
''' the output presets per button, the trial flag, the DPI value and the temp folder.
''' </summary>
Module MainModule
    Private Report_ErrorMsg As String = ""
    Public Enum LogsSection
        FileInfo
        ConversionLog
        DownloadLog
        ErrorMsg
        InputLog
    End Enum
    Public Original_OS_Language As String = ""
    Public Original_OS_LanguageName As String = ""
    Enum AppType
        AppConverter
        AppExtractor
        AppDownloader
        AppBurner
        AppRecorder
        AppCDRipper
    End Enum
    Public FileList_SelectedItemIndex As Long
    Public AllowToAddFile As Boolean = True
    Public FileList As FileListControl
    Public IsTrialMode As Boolean = False
    Public dpivalue As Single = 1
    ' The preset last chosen for each output button, and the one being converted.
    Public OutputFormatSetting_Current As String = ""
    Public OutputFormatSetting_MP3 As String = ""
    Public OutputFormatSetting_WAV As String = ""
    Public OutputFormatSetting_OGG As String = ""
    Public OutputFormatSetting_WMA As String = ""
    Public OutputFormatSetting_M4A As String = ""
    Public OutputFormatSetting_AAC As String = ""
    Public OutputFormatSetting_PLAYER As String = ""
    Public OutputFormatSetting_FLAC As String = ""
    Public OutputFormatSetting_MORE As String = ""

    Public Sub LogsForm_Add(ByVal Text As String, Optional ByVal SectionsName As LogsSection = LogsSection.ErrorMsg)

        Try
            ' In AdminMode every section goes to its box of the log window and nothing is kept for
            ' the report. Otherwise only ErrorMsg text is kept, and the other sections are dropped.
            If AdminMode = True Then
                With AudioConverter.FrmLogs
                    Select Case SectionsName
                        Case LogsSection.FileInfo
                            .TextBox_FileInfo.Text = .TextBox_FileInfo.Text + Text + vbNewLine
                        Case LogsSection.ConversionLog
                            .TextBox_ConversionLog.Text = .TextBox_ConversionLog.Text + Text + vbNewLine
                        Case LogsSection.DownloadLog
                            .TextBox_DownloadLog.Text = .TextBox_DownloadLog.Text + Text + vbNewLine
                        Case LogsSection.InputLog
                            .TextBox_InputLog.Text = .TextBox_InputLog.Text + Text + vbNewLine
                        Case Else
                            .TextBox_ErrorMsg.Text = .TextBox_ErrorMsg.Text + Text + vbNewLine
                    End Select
                End With
            Else
                Select Case SectionsName
                    Case LogsSection.ErrorMsg
                        Report_ErrorMsg = Report_ErrorMsg + Text + vbNewLine
                End Select
            End If
        Catch _
            egError_LogsForm_Add As Exception
        End Try
    End Sub
    Public AdminMode As Boolean = False
    Public MergeOutputFiles As Boolean = False
    Public TempFolder As String = ""
    Public wm As Boolean = False
    Public AppTypeMode As AppType = AppType.AppConverter
    Sub SendReport()
        Try
            ' Nothing is sent when the user turned the report off, when there is no connection or
            ' no error text. Report_ErrorMsg only fills when AdminMode is False.
            If Not CBool(My.Settings.SendReport) OrElse Trim(Report_ErrorMsg) = "" OrElse CheckInternetConnection() = False Then
                Exit Sub
            Else
                ' Every "&" is removed because it would start a new query parameter in the GET
                ' request built below. Every uppercase "X" is also removed from the whole report.
                Report_ErrorMsg = Replace(Report_ErrorMsg, "X", "")
                Report_ErrorMsg = Replace(Report_ErrorMsg, "&", "")
                My.Forms.FrmMain.Hide()
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
                ' The first 20 characters of the downloaded text are the key of the rest.
                Dim URL_SendReports As String = ""
                Using settingsClient As New System.Net.WebClient()
                    URL_SendReports = settingsClient.DownloadString(My.Settings.SendEmailSettingLink)
                End Using
                URL_SendReports =
                    GetDecryptedString(
                        Microsoft.VisualBasic.Right(
                            URL_SendReports,
                            Len(URL_SendReports) - 20),
                        Microsoft.VisualBasic.Left(URL_SendReports, 20))
                Dim Index As Integer = 0
                Dim SendEmailSetting As String = ""
                Dim endforce As Boolean = False
                Do
                    SendEmailSetting = ""
                    SendEmailSetting = GetTag(URL_SendReports, "IsEnable" + Index.ToString(), "")
                    If SendEmailSetting = My.Application.Info.ProductName + " v" + My.Application.Info.Version.ToString() Then
                        endforce = True
                    End If
                    Index = Index + 1
                    If SendEmailSetting = "" Then
                        Exit Do
                    End If
                Loop
                If endforce = False Then
                    Exit Sub
                End If

                Dim SendBodyData As String =
                    My.Application.Info.ProductName +
                    " " +
                    My.Application.Info.Version.ToString() +
                    vbNewLine +
                    IsAppActivated().ToString() +
                    " v" +
                    GetActivationInfo() +
                    vbNewLine + "OS : " +
                    My.Computer.Info.OSFullName +
                    "e" +
                    Original_OS_Language +
                    vbCrLf + "wm =" +
                    wm.ToString() +
                    vbNewLine +
                    Report_ErrorMsg +
                    vbNewLine
                Dim SendData As String = GetTag(URL_SendReports, "SubmitURL", "") + "submit=" + Replace(Uri.EscapeDataString(SendBodyData), Uri.EscapeDataString(vbNewLine), "%2e%2e%2d%2d%2e%2e")
                Using webClient As New System.Net.WebClient
                    webClient.DownloadString(SendData)
                End Using
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The text is split on line breaks. A line matches when it contains the tag name in uppercase
    ''' followed by ":". When several lines match, the last one wins. A blank result falls back to
    ''' DefaultValue.
    ''' </summary>
    Private Function GetTag(ByVal TagsListData As String, ByVal TagName As String, Optional ByVal DefaultValue As String = "-1") As String
        Dim GetTagValue As String = DefaultValue
        Try
            Dim TagsList() = Split(TagsListData, vbNewLine)
            For Each FoundItem As String In TagsList
                If FoundItem.Contains(UCase(TagName) + ":") Then
                    GetTagValue = FoundItem.Replace(UCase(TagName) + ":", "")
                End If
            Next
        Catch ex As Exception
            GetTagValue = Trim(DefaultValue)
        End Try
        If Trim(GetTagValue) = "" Then
            GetTagValue = DefaultValue
        End If
        Return GetTagValue
    End Function

    ''' <summary>
    ''' Makes (once) the private temp folder: [temp]\[My.Settings.TempFolder]\[20 random letters].
    ''' </summary>
    Public Function Create_TempFolder() As String
        Dim RealTempFolder As String = Path.GetTempPath
        If IsUnicode(RealTempFolder) Then
            RealTempFolder = Path.GetPathRoot(Environment.SystemDirectory)
        End If
        Try
            If TempFolder = "" Or Not My.Computer.FileSystem.DirectoryExists(TempFolder) Then
                TempFolder = Path.Combine(RealTempFolder, My.MySettings.Default.TempFolder)
                If Not My.Computer.FileSystem.DirectoryExists(TempFolder) Then
                    Directory.CreateDirectory(TempFolder).Attributes = FileAttributes.Hidden Or FileAttributes.Directory
                End If
                TempFolder = Path.Combine(TempFolder, LCase(MediaTools.MakeRandomeName(20)))
                Directory.CreateDirectory(TempFolder).Attributes = FileAttributes.Hidden Or FileAttributes.Directory
            End If
            Create_TempFolder = TempFolder
        Catch ex As Exception
            LogsForm_Add(ex.Message & vbCrLf, LogsSection.ErrorMsg)
            ' On failure the plain temp root is used, not a private subfolder.
            TempFolder = RealTempFolder
            Create_TempFolder = TempFolder
        End Try
    End Function

    ''' <summary>
    ''' This is True when any character is outside ASCII.
    ''' </summary>
    Public Function IsUnicode(ByVal input As String) As Boolean
        Dim asciiBytesCount As Integer = System.Text.Encoding.ASCII.GetByteCount(input)
        Dim unicodBytesCount As Integer = System.Text.Encoding.UTF8.GetByteCount(input)
        Return Not (asciiBytesCount = unicodBytesCount)
    End Function
    Function LCaseTxt(ByVal InputStr As String) As String
        Try
            Return (New Globalization.CultureInfo("en-US")).TextInfo.ToLower(InputStr)
        Catch egLCaseTxt As Exception
            Return InputStr
        End Try
    End Function
    Function UCaseTxt(ByVal InputStr As String) As String
        Try
            Return (New Globalization.CultureInfo("en-US")).TextInfo.ToUpper(InputStr)
        Catch egUCaseTxt As Exception
            Return InputStr
        End Try
    End Function
End Module
