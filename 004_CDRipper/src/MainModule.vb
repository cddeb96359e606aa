''' <summary>
''' Holds the application's shared state and helpers: an ID3 genre table from names to numeric
''' codes, an error log, a remote error report, WMI queries about the machine, and drive-size
''' formatting. LogsForm_Add sends messages to the logs window when AdminMode is True; otherwise it
''' keeps only ErrorMsg lines in a private buffer. SendReport reads that buffer and submits it to an
''' address it fetches and decrypts at run time. Setup_DataDictionary must run before genre lookups.
''' GetDriveFreeSize passes a raw byte count through BytesConvert and then RoundObjectSize to get
''' readable text.
''' </summary>
Module MainModule
    ''' <summary>
    ''' Buffer of error lines that LogsForm_Add appends to when AdminMode is False. SendReport
    ''' strips characters from it and sends it; nothing in this module empties it.
    ''' </summary>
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
    ''' <summary>
    ''' Keys are genre names and values are their numeric codes as strings, so finding a name from a
    ''' code means searching the values.
    ''' </summary>
    Public Dictionary_ID3Genre As New Dictionary(Of String, String)
    Public Enum ShowDiscSize
        ByteSize
        ConvertedSize
    End Enum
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
    Public Sub Setup_DataDictionary()
        Try
            ' Clearing first lets this method run more than once, because Dictionary.Add throws on
            ' a duplicate key.
            Dictionary_ID3Genre.Clear()

            ' Codes run without gaps from "0" to "125", one per name, in the order they are added.
            Dictionary_ID3Genre.Add("Blues", "0")
            Dictionary_ID3Genre.Add("Classic Rock", "1")
            Dictionary_ID3Genre.Add("Country", "2")
            Dictionary_ID3Genre.Add("Dance", "3")
            Dictionary_ID3Genre.Add("Disco", "4")
            Dictionary_ID3Genre.Add("Funk", "5")
            Dictionary_ID3Genre.Add("Grunge", "6")
            Dictionary_ID3Genre.Add("Hip-Hop", "7")
            Dictionary_ID3Genre.Add("Jazz", "8")
            Dictionary_ID3Genre.Add("Metal", "9")
            Dictionary_ID3Genre.Add("New Age", "10")
            Dictionary_ID3Genre.Add("Oldies", "11")
            Dictionary_ID3Genre.Add("Other", "12")
            Dictionary_ID3Genre.Add("Pop", "13")
            Dictionary_ID3Genre.Add("R&B", "14")
            Dictionary_ID3Genre.Add("Rap", "15")
            Dictionary_ID3Genre.Add("Reggae", "16")
            Dictionary_ID3Genre.Add("Rock", "17")
            Dictionary_ID3Genre.Add("Techno", "18")
            Dictionary_ID3Genre.Add("Industrial", "19")
            Dictionary_ID3Genre.Add("Alternative", "20")
            Dictionary_ID3Genre.Add("Ska", "21")
            Dictionary_ID3Genre.Add("Death Metal", "22")
            Dictionary_ID3Genre.Add("Pranks", "23")
            Dictionary_ID3Genre.Add("Soundtrack", "24")
            Dictionary_ID3Genre.Add("Euro-Techno", "25")
            Dictionary_ID3Genre.Add("Ambient", "26")
            Dictionary_ID3Genre.Add("Trip-Hop", "27")
            Dictionary_ID3Genre.Add("Vocal", "28")
            Dictionary_ID3Genre.Add("Jazz+Funk", "29")
            Dictionary_ID3Genre.Add("Fusion", "30")
            Dictionary_ID3Genre.Add("Trance", "31")
            Dictionary_ID3Genre.Add("Classical", "32")
            Dictionary_ID3Genre.Add("Instrumental", "33")
            Dictionary_ID3Genre.Add("Acid", "34")
            Dictionary_ID3Genre.Add("House", "35")
            Dictionary_ID3Genre.Add("Game", "36")
            Dictionary_ID3Genre.Add("Sound Clip", "37")
            Dictionary_ID3Genre.Add("Gospel", "38")
            Dictionary_ID3Genre.Add("Noise", "39")
            Dictionary_ID3Genre.Add("AlternRock", "40")
            Dictionary_ID3Genre.Add("Bass", "41")
            Dictionary_ID3Genre.Add("Soul", "42")
            Dictionary_ID3Genre.Add("Punk", "43")
            Dictionary_ID3Genre.Add("Space", "44")
            Dictionary_ID3Genre.Add("Meditative", "45")
            Dictionary_ID3Genre.Add("Instrumental Pop", "46")
            Dictionary_ID3Genre.Add("Instrumental Rock", "47")
            Dictionary_ID3Genre.Add("Ethnic", "48")
            Dictionary_ID3Genre.Add("Gothic", "49")
            Dictionary_ID3Genre.Add("Darkwave", "50")
            Dictionary_ID3Genre.Add("Techno-Industrial", "51")
            Dictionary_ID3Genre.Add("Electronic", "52")
            Dictionary_ID3Genre.Add("Pop-Folk", "53")
            Dictionary_ID3Genre.Add("Eurodance", "54")
            Dictionary_ID3Genre.Add("Dream", "55")
            Dictionary_ID3Genre.Add("Southern Rock", "56")
            Dictionary_ID3Genre.Add("Comedy", "57")
            Dictionary_ID3Genre.Add("Cult", "58")
            Dictionary_ID3Genre.Add("Gangsta", "59")
            Dictionary_ID3Genre.Add("Top 40", "60")
            Dictionary_ID3Genre.Add("Christian Rap", "61")
            Dictionary_ID3Genre.Add("Pop/Funk", "62")
            Dictionary_ID3Genre.Add("Jungle", "63")
            Dictionary_ID3Genre.Add("Native American", "64")
            Dictionary_ID3Genre.Add("Cabaret", "65")
            Dictionary_ID3Genre.Add("New Wave", "66")
            Dictionary_ID3Genre.Add("Psychadelic", "67")
            Dictionary_ID3Genre.Add("Rave", "68")
            Dictionary_ID3Genre.Add("Showtunes", "69")
            Dictionary_ID3Genre.Add("Trailer", "70")
            Dictionary_ID3Genre.Add("Lo-Fi", "71")
            Dictionary_ID3Genre.Add("Tribal", "72")
            Dictionary_ID3Genre.Add("Acid Punk", "73")
            Dictionary_ID3Genre.Add("Acid Jazz", "74")
            Dictionary_ID3Genre.Add("Polka", "75")
            Dictionary_ID3Genre.Add("Retro", "76")
            Dictionary_ID3Genre.Add("Musical", "77")
            Dictionary_ID3Genre.Add("Rock & Roll", "78")
            Dictionary_ID3Genre.Add("Hard Rock", "79")
            '   std 3.0 max = 79
            Dictionary_ID3Genre.Add("Folk", "80")
            Dictionary_ID3Genre.Add("Folk-Rock", "81")
            Dictionary_ID3Genre.Add("National Folk", "82")
            Dictionary_ID3Genre.Add("Swing", "83")
            Dictionary_ID3Genre.Add("Fast Fusion", "84")
            Dictionary_ID3Genre.Add("Bebob", "85")
            Dictionary_ID3Genre.Add("Latin", "86")
            Dictionary_ID3Genre.Add("Revival", "87")
            Dictionary_ID3Genre.Add("Celtic", "88")
            Dictionary_ID3Genre.Add("Bluegrass", "89")
            Dictionary_ID3Genre.Add("Avantgarde", "90")
            Dictionary_ID3Genre.Add("Gothic Rock", "91")
            Dictionary_ID3Genre.Add("Progressive Rock", "92")
            Dictionary_ID3Genre.Add("Psychedelic Rock", "93")
            Dictionary_ID3Genre.Add("Symphonic Rock", "94")
            Dictionary_ID3Genre.Add("Slow Rock", "95")
            Dictionary_ID3Genre.Add("Big Band", "96")
            Dictionary_ID3Genre.Add("Chorus", "97")
            Dictionary_ID3Genre.Add("Easy Listening", "98")
            Dictionary_ID3Genre.Add("Acoustic", "99")
            Dictionary_ID3Genre.Add("Humour", "100")
            Dictionary_ID3Genre.Add("Speech", "101")
            Dictionary_ID3Genre.Add("Chanson", "102")
            Dictionary_ID3Genre.Add("Opera", "103")
            Dictionary_ID3Genre.Add("Chamber Music", "104")
            Dictionary_ID3Genre.Add("Sonata", "105")
            Dictionary_ID3Genre.Add("Symphony", "106")
            Dictionary_ID3Genre.Add("Booty Brass", "107")
            Dictionary_ID3Genre.Add("Primus", "108")
            Dictionary_ID3Genre.Add("Porn Groove", "109")
            Dictionary_ID3Genre.Add("Satire", "110")
            Dictionary_ID3Genre.Add("Slow Jam", "111")
            Dictionary_ID3Genre.Add("Club", "112")
            Dictionary_ID3Genre.Add("Tango", "113")
            Dictionary_ID3Genre.Add("Samba", "114")
            Dictionary_ID3Genre.Add("Folklore", "115")
            Dictionary_ID3Genre.Add("Ballad", "116")
            Dictionary_ID3Genre.Add("Power Ballad", "117")
            Dictionary_ID3Genre.Add("Rhythmic Soul", "118")
            Dictionary_ID3Genre.Add("Freestyle", "119")
            Dictionary_ID3Genre.Add("Duet", "120")
            Dictionary_ID3Genre.Add("Punk Rock", "121")
            Dictionary_ID3Genre.Add("Drum Solo", "122")
            Dictionary_ID3Genre.Add("A Capela", "123")
            Dictionary_ID3Genre.Add("Euro-House", "124")
            Dictionary_ID3Genre.Add("Dance Hall", "125")
            Catch eSetupDataDictioanry As Exception
                ' An exception here leaves the table holding only the entries added before the
                ' failure.
                LogsForm_Add(eSetupDataDictioanry.Message + " (Setup_DataDictionary)", LogsSection.ErrorMsg)
            End Try
    End Sub

    ''' <summary>
    ''' Created when the module loads and not attached to any form in this module.
    ''' </summary>
    Public CommandList As New ListBox
    ''' <summary>
    ''' Records a log line. In admin mode, text from every section goes to the logs window;
    ''' otherwise only ErrorMsg text is kept, for SendReport, and the rest is dropped.
    ''' </summary>
    Public Sub LogsForm_Add(ByVal Text As String, ByVal SectionsName As LogsSection)

        ' Any exception from logging is swallowed, so callers in Catch blocks never get a second
        ' exception from here.
        Try
            If AdminMode = True Then
                With CDRipper.FrmLogs
                    ' Appends the text and a newline to the error text box, ignoring SectionsName,
                    ' so all sections appear together.
                    .TextBox_ErrorMsg.Text = .TextBox_ErrorMsg.Text + Text + vbNewLine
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
    ''' <summary>
    ''' Read on every LogsForm_Add call to choose between the visible log and the report buffer.
    ''' </summary>
    Public AdminMode As Boolean = False
    Public MergeOutputFiles As Boolean = False
    Public TempFolder As String = ""
    ''' <summary>
    ''' Included in the report body as a "wm =" line.
    ''' </summary>
    Public wm As Boolean = False
    Public AppTypeMode As AppType = AppType.AppCDRipper
    ''' <summary>
    ''' Sends the buffered errors with machine details as a GET request. It only sends when the
    ''' fetched settings list the running product and version. Every failure ends silently in the
    ''' outer Catch.
    ''' </summary>
    Sub SendReport()
        Try
            ' `Or` does not short-circuit, so the connection check runs even when the buffer is
            ' blank.
            If CheckInternetConnection() = False Or Trim(Report_ErrorMsg) = "" Then
                Exit Sub
            Else
                ' Replace is case-sensitive here: every uppercase "X" and every "&" is removed,
                ' and lowercase "x" stays.
                Report_ErrorMsg = Replace(Report_ErrorMsg, "X", "")
                Report_ErrorMsg = Replace(Report_ErrorMsg, "&", "")
                My.Forms.FrmCDRipper.Hide()
                ' Sets TLS 1.2 for the whole process, which affects later connections made through
                ' ServicePointManager.
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
                Dim URL_SendReports As String = ""
                Using settingsClient As New System.Net.WebClient()
                    ' The response is a settings text whose first 20 characters are kept apart
                    ' from the rest.
                    URL_SendReports = settingsClient.DownloadString(My.Settings.SendEmailSettingLink)
                End Using
                ' The first 20 characters become the second argument of GetDecryptedString, and
                ' the remainder becomes the first. If the response is shorter than 20 characters,
                ' Len minus 20 is negative, Right throws, and the outer Catch ends the method
                ' without sending.
                URL_SendReports =
                    GetDecryptedString(
                        Microsoft.VisualBasic.Right(
                            URL_SendReports,
                            Len(URL_SendReports) - 20),
                        Microsoft.VisualBasic.Left(URL_SendReports, 20))
                ' The loop probes tags IsEnable0, IsEnable1, and so on, and stops at the first one
                ' that is missing or blank. For example, with ISENABLE0 and ISENABLE1 present, it
                ' runs three times. Any matching value sets endforce, no matter its position.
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
                ' Without a listed match, nothing is sent and the buffer keeps its contents.
                If endforce = False Then
                    Exit Sub
                End If

                Dim RegSMTP As String = ""
                ' An exception while reading the SMTP registry value gives the fixed text
                ' "SMTP=none" instead.
                Try
                    RegSMTP = "SMTP=" + Trim(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "SMTP", ""))
                Catch
                    RegSMTP = "SMTP=none"
                End Try
                ' Builds the body from lines of text: product and version, activation flag and
                ' info, then a line made of GetOSVersion, "e", the OS language and the registry
                ' AdminMode value. The wm flag, the SMTP value and the error buffer follow. The
                ' AdminMode registry read has no inner Try, so an exception there abandons the
                ' report.
                Dim SendBodyData As String =
                    My.Application.Info.ProductName +
                    " " +
                    My.Application.Info.Version.ToString() +
                    vbNewLine +
                    IsAppActivated().ToString() +
                    " v" +
                    GetActivationInfo() +
                    vbNewLine + "OS : " +
                    GetOSVersion() +
                    "e" +
                    Original_OS_Language +
                    " " +
                    Trim(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "AdminMode", "")) +
                    vbCrLf + "wm =" +
                    wm.ToString() +
                    vbCrLf +
                    RegSMTP +
                    vbNewLine +
                    Report_ErrorMsg +
                    vbNewLine
                ' The whole body is percent-encoded, and each encoded line break ("%0D%0A", since
                ' vbNewLine and vbCrLf are both CR LF) is replaced by a fixed token. The result is
                ' appended after the SubmitURL tag's value and "submit=", and the server's
                ' response is ignored.
                Dim SendData As String = GetTag(URL_SendReports, "SubmitURL", "") + "submit=" + Replace(Uri.EscapeDataString(SendBodyData), Uri.EscapeDataString(vbNewLine), "%2e%2e%2d%2d%2e%2e")
                Using webClient As New System.Net.WebClient
                    webClient.DownloadString(SendData)
                End Using
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lists the display names of registered antivirus products through WMI, joined with no
    ''' separator. It returns "Not Installed" when none exist and a fixed text on any exception.
    ''' </summary>
    Function GetAntivirus() As String
        Try
            Dim Antivirus As String = String.Empty
            'ROOT\SecurityCenter2
            Dim su As New System.Management.ManagementObjectSearcher("root\SecurityCenter" + IIf(My.Computer.Info.OSFullName.Contains("XP"), "", "2").ToString(), "SELECT * FROM AntivirusProduct")
            Dim u As System.Management.ManagementObject
            For Each u In su.Get()
                Antivirus = Antivirus + u("displayName").ToString()
            Next
            If Antivirus <> String.Empty Then
                Return Antivirus
            Else
                Return "Not Installed"
            End If
        Catch egGetAntivirus As Exception
            Return "Unrecognizes"
        End Try
    End Function
    ''' <summary>
    ''' Works the same way as GetAntivirus, but queries the FireWallProduct class.
    ''' </summary>
    Function GetFirewall() As String
        Try
            Dim Firewall As String = String.Empty
            'ROOT\SecurityCenter2
            Dim su As New System.Management.ManagementObjectSearcher("root\SecurityCenter" + IIf(My.Computer.Info.OSFullName.Contains("XP"), "", "2").ToString(), "SELECT * FROM FireWallProduct")
            Dim u As System.Management.ManagementObject
            For Each u In su.Get()
                Firewall = Firewall + u("displayName").ToString()
            Next
            If Firewall <> String.Empty Then
                Return Firewall
            Else
                Return "Not Installed"
            End If
        Catch egGetFirewall As Exception
            Return "Unrecognizes"
        End Try
    End Function

    ''' <summary>
    ''' Returns the computer manufacturer and its AdminPasswordStatus value from
    ''' Win32_ComputerSystem, separated by a space. It does not return an operating system version.
    ''' With several instances the last one wins, and on an exception it keeps whatever was built
    ''' before it.
    ''' </summary>
    Function GetOSVersion() As String
        Dim objItem
        Dim Version As String = ""
        Try
            Dim objWMIService As System.Management.ManagementObjectSearcher =
                New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem")
            For Each objItem In objWMIService.Get()
                ' objItem is late-bound Object, so a missing or null property fails at run time
                ' and lands in the empty Catch.
                Dim AdminsPassword As String = objItem("AdminPasswordStatus").ToString()
                Version = objItem("Manufacturer").ToString() +
                          " " +
                          AdminsPassword
            Next objItem
        Catch er As Exception
        End Try
        Return Version
    End Function
    ''' <summary>
    ''' Uses the late-bound "winmgmts:" moniker and joins each processor's CurrentClockSpeed, which
    ''' is in MHz, with newlines. For example, two processors at 2400 give "2400", a newline, then
    ''' "2400"; any error gives "".
    ''' </summary>
    Function ProcessorSpeed() As String
        Dim Procspeed As String = ""

        Try
            Dim objE As Object
            Dim clockSpeed As Object

            objE = GetObject("winmgmts:").InstancesOf("win32_processor")

            'Looking for Properties of the processor
            For Each clockSpeed In objE
                If Procspeed <> "" Then
                    Procspeed = Procspeed + vbNewLine
                End If
                Procspeed = Procspeed + clockSpeed.CurrentClockSpeed().ToString()
            Next
        Catch ex As Exception
            Procspeed = ""
        End Try
        Return Procspeed
    End Function
    ''' <summary>
    ''' Finds the ready drive whose Name matches DriveName, ignoring case, and returns the free
    ''' space available to the current user. DriveInfo.Name ends in a backslash, so "C:\" matches
    ''' and "C:" does not. If no drive matches, the loop ends and the function returns Nothing.
    ''' </summary>
    Public Function GetDriveFreeSize(ByVal DriveName As String, ByVal ShowSize As ShowDiscSize) As String
        Try
            Dim DriveInformation As IO.DriveInfo() = IO.DriveInfo.GetDrives()
            Dim TotalSize As Long = 0
            For Each DriveData As IO.DriveInfo In DriveInformation
                ': Sort out only valid drives.
                If DriveData.IsReady = True Then
                    If UCase(DriveData.Name) = UCase(DriveName) Then
                        TotalSize = DriveData.AvailableFreeSpace
                        ' ConvertedSize goes through BytesConvert and RoundObjectSize. For
                        ' example, 5368709120 bytes falls in the GB band, divides to 5 and gives
                        ' "5 " plus the GB resource text.
                        If ShowSize <> ShowDiscSize.ByteSize Then
                            Return RoundObjectSize(BytesConvert(TotalSize.ToString()))
                        Else
                            Return TotalSize.ToString()
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' The integer 0 is converted to the string "0".
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Reads "NAME:value" lines separated by CR LF. The tag name is uppercased, so only uppercase
    ''' names in the data match, and the test is a substring test. When several lines match, the
    ''' last one wins. Every occurrence of the marker is removed from the line, and any text before
    ''' it is kept. For example, "SUBMITURL:abc?" read with tag "SubmitURL" gives "abc?".
    ''' </summary>
    Private Function GetTag(ByVal TagsListData As String, ByVal TagName As String, Optional ByVal DefaultValue As String = "-1") As String
        Dim GetTagValue As String = DefaultValue
        Try
            Dim TagsList() = Split(TagsListData, vbNewLine)
            Dim FoundItem As String
            Dim Indx As Integer = 0
            While Indx < TagsList.Length
                FoundItem = TagsList(Indx)
                If FoundItem.Contains(UCase(TagName) + ":") Then
                    GetTagValue = FoundItem.Replace(UCase(TagName) + ":", "")
                End If
                Indx = Indx + 1
            End While

        Catch ex As Exception
            GetTagValue = Trim(DefaultValue)
        End Try
        ' A blank or whitespace-only result falls back to DefaultValue, so callers passing "" can
        ' test for "".
        If Trim(GetTagValue) = "" Then
            GetTagValue = DefaultValue
        End If
        Return GetTagValue
    End Function
    ''' <summary>
    ''' Writes the named resource to DestPath as bytes. On any failure it shows a message box, logs
    ''' the error and returns False.
    ''' </summary>
    Public Function CopyFromRecources(ByVal ResFileName As String, ByVal DestPath As String) As Boolean
        Try
            IO.File.WriteAllBytes(DestPath, My.Resources.ResourceManager.GetObject(ResFileName))
            CopyFromRecources = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message + " Can NOT extract resource file " + ResFileName + "into:" + DestPath + vbNewLine, LogsSection.ErrorMsg)
            CopyFromRecources = False
        End Try
    End Function
    ''' <summary>
    ''' ASCII counts one byte per character, including each character it cannot encode, while UTF-8
    ''' uses two to four bytes for each non-ASCII character. The counts therefore differ exactly
    ''' when the text has a non-ASCII character: "abc" gives 3 and 3, so False, while "é" gives 1
    ''' and 2, so True.
    ''' </summary>
    Public Function IsUnicode(ByVal input As String) As Boolean
        Dim asciiBytesCount As Integer = System.Text.Encoding.ASCII.GetByteCount(input)
        Dim unicodBytesCount As Integer = System.Text.Encoding.UTF8.GetByteCount(input)
        Return Not (asciiBytesCount = unicodBytesCount)
    End Function
    ''' <summary>
    ''' Using a fixed en-US culture makes lowercasing independent of the user's culture, for example
    ''' Turkish dotted and dotless i. On an exception it returns the input unchanged.
    ''' </summary>
    Function LCaseTxt(ByVal InputStr As String) As String
        Try
            Return (New Globalization.CultureInfo("en-US")).TextInfo.ToLower(InputStr)
        Catch egLCaseTxt As Exception
            Return InputStr
        End Try
    End Function
    ''' <summary>
    ''' Uppercase counterpart of LCaseTxt, with the same fixed culture and the same fallback to the
    ''' input.
    ''' </summary>
    Function UCaseTxt(ByVal InputStr As String) As String
        Try
            Return (New Globalization.CultureInfo("en-US")).TextInfo.ToUpper(InputStr)
        Catch egUCaseTxt As Exception
            Return InputStr
        End Try
    End Function
    ''' <summary>
    ''' Turns numeric text into a whole number without decimals. It removes "e+" when the text
    ''' contains a lowercase "e", then parses with Val, which stops at the first non-numeric
    ''' character. F0 then rounds, for example "1536.7" to "1537". On an exception it returns "0".
    ''' </summary>
    Public Function BytesConvert(value As String) As String
        Try
            Dim bytes As Double
            If value.Contains("e") Then
                value = Replace(value, "e+", "")
            End If
            bytes = Val(value)

            Return bytes.ToString("F0")
        Catch exp As Exception
            LogsForm_Add(exp.Message + "Error001:" + value.ToString() + " can NOT convert", LogsSection.ErrorMsg)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Picks a band using powers of 1024 and divides by that band's unit. It rounds the result to a
    ''' whole number with BytesConvert, and moves up one unit when the rounded value reaches 1000.
    ''' Values of OnePB or more, and negative values, are returned unchanged.
    ''' </summary>
    Public Function RoundObjectSize(ByVal ObjectSize As String) As String
        Try
            Dim i As Integer = 1
            Dim OneKB As Integer = 1024
            Dim OneMB As Integer = 1048576
            Dim OneGB As Integer = 1073741824
            Dim OneTB As Long = 1099511627776
            Dim OnePB As Long = 1125899906842624
            Dim Size As Double = Val(ObjectSize)
            ' In the bytes band, 0 to 999 bytes keep their count with the Bytes text, and 1000 to
            ' 1023 bytes give "1 KB".
            If Size >= 0 AndAlso Size <= OneKB - 1 Then
                If Val(BytesConvert((CDec(ObjectSize) / i))) < 1000 Then
                    ObjectSize = CStr(Val(ObjectSize) / 1) + My.Resources.GlobalString.RoundObjectSize_Bytes
                Else
                    ObjectSize = "1 " + My.Resources.GlobalString.RoundObjectSize_KB
                End If
            ElseIf Size >= OneKB AndAlso Size <= OneMB - 1 Then
                ' For example, 1048000 bytes divides to 1023.4 and rounds to 1023, which is at
                ' least 1000, so the result is "1 MB".
                If Val(BytesConvert((CDec(ObjectSize) / OneKB))) >= 1000 Then
                    ObjectSize = "1 " + My.Resources.GlobalString.RoundObjectSize_MB
                Else
                    ObjectSize = BytesConvert((CDec(ObjectSize) / OneKB)) + " " + My.Resources.GlobalString.RoundObjectSize_KB
                End If
            ElseIf Size >= OneMB AndAlso Size <= OneGB - 1 Then
                ' For example, 3500000 bytes divides to 3.34 and rounds to 3, so the result is "3
                ' " plus the MB text.
                If Val(BytesConvert((CDec(ObjectSize) / OneMB))) < 1000 Then
                    ObjectSize = BytesConvert((CDec(ObjectSize) / OneMB)) + " " + My.Resources.GlobalString.RoundObjectSize_MB
                Else
                    ObjectSize = "1 " + My.Resources.GlobalString.RoundObjectSize_GB
                End If
            ElseIf Size >= OneGB AndAlso Size <= OneTB - 1 Then
                If Val(BytesConvert((CDec(ObjectSize) / OneGB))) >= 1000 Then
                    ObjectSize = "1 " + My.Resources.GlobalString.RoundObjectSize_TB
                Else
                    ObjectSize = BytesConvert((CDec(ObjectSize) / OneGB)) + " " + My.Resources.GlobalString.RoundObjectSize_GB
                End If
            ElseIf Size >= OneTB AndAlso Size <= OnePB - 1 Then
                If Val(BytesConvert((CDec(ObjectSize) / OneTB))) >= 1000 Then
                    ObjectSize = "1 " + My.Resources.GlobalString.RoundObjectSize_PB
                Else
                    ObjectSize = BytesConvert((CDec(ObjectSize) / OneTB)) + " " + My.Resources.GlobalString.RoundObjectSize_TB
                End If
            End If
            Return ObjectSize
        Catch ex As Exception
            ' Non-numeric input such as "abc" gives 0 from Val, enters the bytes band, and then
            ' CDec throws. The text is logged here and returned unchanged.
            LogsForm_Add(ex.Message + "Error002:" + ObjectSize.ToString() + " can NOT convert", LogsSection.ErrorMsg)
            Return ObjectSize
        End Try
    End Function
End Module
