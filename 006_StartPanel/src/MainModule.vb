' Shared helpers for the launcher: a message buffer, an uploaded diagnostic report, WMI queries
' for system facts, drive-space and size formatting, casing, resource extraction and image
' recoloring. LogsForm_Add sends each message either to the logs form or to a private buffer, and
' SendReport later uploads that buffer together with OS, screen, antivirus and activation details.
' SendReport reads a downloaded, decrypted key=value text through GetTag and sends only when that
' text lists the running product and version. GetDriveFreeSize and RoundObjectSize turn byte
' counts into short labels, and BytesConvert does their rounding.
Imports System.Management

Module MainModule

    Public TempFolder As String = ""

    ''' <summary>
    ''' Chooses where LogsForm_Add puts messages: True shows them in the logs form, False keeps them
    ''' for SendReport.
    ''' </summary>
    Public AdminMode As Boolean = False

    Public wm As Boolean = False

    ''' <summary>
    ''' Gathers messages while AdminMode is False; SendReport sends nothing while this holds only
    ''' whitespace.
    ''' </summary>
    Private Report_ErrorMsg As String = ""

    Public Original_OS_Language As String = ""
    Public Original_OS_LanguageName As String = ""

    ''' <summary>
    ''' Starts at 96 and is written into the report as it stands when SendReport runs.
    ''' </summary>
    Public screen_dpi_size As Integer = 96

    ' The programs the launcher's tiles start, found beside the launcher; the converter's mode is its argument.
    Public Const convert_pathfile As String = "AudioConverter.exe"
    Public Const convertaudio_file As String = ""
    Public Const extractaudio_file As String = "-ex"
    Public Const recordaudio_file As String = "AudioRecorder.exe"
    Public Const ripaudiocd_file As String = "CDRipper.exe"
    Public Const burnaudiocd_file As String = "CDBurner.exe"

    ''' <summary>
    ''' All exceptions are swallowed, so logging never interrupts the caller; each message gets its
    ''' own CRLF line in whichever target is chosen.
    ''' </summary>
    Public Sub LogsForm_Add(ByVal Text As String, ByVal SectionsName As LogsSection)
        Try
            If AdminMode = True Then

                FrmLogs.TextBox_ErrorMsg.Text = FrmLogs.TextBox_ErrorMsg.Text + Text + vbCrLf

            Else

                Report_ErrorMsg = Report_ErrorMsg & Text & vbCrLf

            End If

        Catch ex As Exception

        End Try
    End Sub

    Enum LogsSection
        ErrorMsg = 0
    End Enum

    ''' <summary>
    ''' Order matters: it needs an internet connection and a non-blank buffer, then a remote
    ''' settings text, then a version match, and only then builds and sends the report; any
    ''' exception ends it silently.
    ''' </summary>
    Sub SendReport()

        Try

            ' Or is not short-circuiting, so the buffer is checked even when the connection check
            ' already failed.
            If Not Activate.CheckInternetConnection() Or Trim(Report_ErrorMsg) = "" Then Exit Sub

            ' The main form is hidden before any network work, so it stays hidden if the method
            ' exits early below.
            FrmMain.Hide()

            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

            Dim DecryptedMAIL_WEBSET_PHPScript_Link As String = New System.Net.WebClient().DownloadString(My.Settings.SendEmailSettingLink)
            ' The first 20 characters of the downloaded text are passed as the second argument and
            ' the rest as the first; the result is the settings text that GetTag reads.
            DecryptedMAIL_WEBSET_PHPScript_Link = Activate.GetDecryptedString(Right(DecryptedMAIL_WEBSET_PHPScript_Link, Len(DecryptedMAIL_WEBSET_PHPScript_Link) - 20), Left(DecryptedMAIL_WEBSET_PHPScript_Link, 20))

            Dim _PsMon As String = ""
            Dim _count As Integer = 0

            Dim IsExOP As Boolean = False
            ' Reads SENDREPORTVERSION0, SENDREPORTVERSION1, and so on until one is missing or
            ' blank (GetTag then returns the empty default); a match with "ProductName Version"
            ' anywhere in that run allows sending.
            Do
                _PsMon = ""
                _PsMon = GetTag(DecryptedMAIL_WEBSET_PHPScript_Link, "SendReportVersion" & _count.ToString, "")

                If _PsMon = My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString Then
                    IsExOP = True
                End If

                _count += 1
            Loop While _PsMon <> ""

            If IsExOP = False Then Exit Sub

            Dim _Output As String = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width.ToString + "x" + System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height.ToString

            ' The report is one value per line: product and version, activation flag, activation
            ' info, OS caption with language code, Original_OS_Language, the registry region,
            ' resolution such as "1920x1080", DPI, antivirus names, then the buffered messages.
            Dim GetReport As String = My.Application.Info.ProductName & " Version: " & My.Application.Info.Version.ToString & vbCrLf _
                & Activate.IsAppActivated().ToString _
                & vbCrLf _
                & Activate.GetActivationInfo() _
                & vbCrLf _
                & GetOSVersion() _
                & vbCrLf _
                & Original_OS_Language _
                & vbCrLf _
                & Trim(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "InstallationLocalRegion", "")) _
                & vbCrLf _
                & _Output _
                & vbCrLf _
                & screen_dpi_size & vbCrLf _
                & GetAntivirus() & vbCrLf _
                & Report_ErrorMsg & vbCrLf

            ' The report is URL-encoded, with line breaks as %0a, so the whole report fits in one
            ' query-string parameter of a GET request.
            Dim r_PHPScript_Link As String = GetTag(DecryptedMAIL_WEBSET_PHPScript_Link, "SendReportLink", "") & "?input=" & System.Net.WebUtility.UrlEncode(Replace(GetReport, vbCrLf, vbLf))

            ' Only the request matters here; the server's reply is discarded.
            Call New System.Net.WebClient().DownloadString(r_PHPScript_Link)

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Uses root\SecurityCenter when the OS name contains "XP" and root\SecurityCenter2 otherwise.
    ''' Several products' names are joined with no separator, and both no product and a failed query
    ''' give the same fixed text.
    ''' </summary>
    Function GetAntivirus() As String
        Try
            Dim AntivirusName As String = System.String.Empty

            For Each Keyword As ManagementObject In (New ManagementObjectSearcher("root\SecurityCenter" & IIf(My.Computer.Info.OSFullName.Contains("XP"), "", "2").ToString, "SELECT * FROM AntiVirusProduct")).Get()

                AntivirusName = AntivirusName & Keyword("displayName").ToString

            Next

            If AntivirusName <> String.Empty Then
                GetAntivirus = AntivirusName
            Else
                GetAntivirus = "Windows Security Center"
            End If
        Catch ex As Exception
            GetAntivirus = "Windows Security Center"
        End Try
    End Function

    ''' <summary>
    ''' Same query pattern as GetAntivirus, but an empty result and a failed query return two
    ''' different fixed strings.
    ''' </summary>
    Function GetFirewall() As String
        Try
            Dim FirewallName As String = System.String.Empty

            For Each Keyword As ManagementObject In (New ManagementObjectSearcher("root\SecurityCenter" & IIf(My.Computer.Info.OSFullName.Contains("XP"), "", "2").ToString, "SELECT * FROM FirewallProduct")).Get()

                FirewallName = FirewallName & Keyword("displayName").ToString

            Next

            If FirewallName <> String.Empty Then
                GetFirewall = FirewallName
            Else
                GetFirewall = "Мониторинг безопасности Windows"
            End If
        Catch ex As Exception
            GetFirewall = "Неизвестно"
        End Try
    End Function

    Function GetOSVersion() As String
        Dim ResultOS As String = ""
        Dim OS_Language As String

        Try
            Dim mc As New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
            ' If WMI returns several instances, the last one wins; OSLanguage is WMI's numeric
            ' language code, not a name.
            For Each os As Object In mc.Get
                OS_Language = os("OSLanguage").ToString
                ResultOS = os("Caption").ToString & " " & OS_Language
            Next
        Catch ex As Exception
        End Try

        Return ResultOS
    End Function

    ''' <summary>
    ''' Uses late-bound COM WMI; gives one MaxClockSpeed value (MHz in WMI) per processor, separated
    ''' by CRLF, or an empty string on any failure.
    ''' </summary>
    Function ProcessorSpeed() As String
        Try
            Dim CPUspeedStr As String = ""

            Dim CPUInfo = GetObject("winmgmts:").ExecQuery("select * from Win32_Processor")

            For Each obj In CPUInfo
                If CPUspeedStr <> "" Then
                    CPUspeedStr = CPUspeedStr & vbCrLf
                End If
                CPUspeedStr = CPUspeedStr & obj.MaxClockSpeed.ToString
            Next
            ProcessorSpeed = CPUspeedStr
        Catch ex As Exception
            ProcessorSpeed = ""
        End Try
    End Function

    ''' <summary>
    ''' DriveName is matched case-insensitively against DriveInfo.Name, which includes the trailing
    ''' backslash, so callers pass a form like "C:\"; an unknown or not-ready drive counts as 0 free
    ''' bytes.
    ''' </summary>
    Function GetDriveFreeSize(ByVal DriveName As String, ByVal ShowSize As ShowDiscSize) As String
        Try
            Dim drives As System.IO.DriveInfo() = IO.DriveInfo.GetDrives()

            Dim TotalFreeSize As Long = 0

            For Each drive As IO.DriveInfo In drives
                If UCase(drive.Name) = UCase(DriveName) Then
                    If drive.IsReady Then
                        TotalFreeSize = drive.AvailableFreeSpace
                    End If
                End If
            Next

            If ShowSize = ShowDiscSize.ByteSize Then
                GetDriveFreeSize = TotalFreeSize.ToString
            Else
                ' ConvertedSize goes through RoundObjectSize, so 0 becomes "0" plus the Bytes
                ' label.
                GetDriveFreeSize = RoundObjectSize(TotalFreeSize.ToString)
            End If
        Catch ex As Exception
            GetDriveFreeSize = 0
        End Try
    End Function

    Enum ShowDiscSize
        ByteSize = 0
        ConvertedSize = 1
    End Enum

    ''' <summary>
    ''' Splits the text on CRLF and takes the first line containing the upper-cased name followed by
    ''' "=". The match is case-sensitive, so tag names in the text must be upper case.
    ''' </summary>
    Private Function GetTag(ByVal TagsListData As String, ByVal TagName As String, Optional ByVal DefaultValue As String = "-1") As String
        Dim TagValue As String = DefaultValue

        Try
            Dim sArr() As String

            sArr = Split(TagsListData, vbCrLf)

            Dim i As Integer
            Dim _IteratedString As String

            For i = 0 To sArr.Length - 1

                _IteratedString = sArr(i)

                If _IteratedString.Contains(UCase(TagName) & "=") Then

                    ' Every occurrence of "NAME=" in the line is removed, and whatever remains is
                    ' the value.
                    TagValue = _IteratedString.Replace(UCase(TagName) & "=", "")
                    Exit For
                End If

            Next
        Catch ex As Exception
            TagValue = Trim(DefaultValue)
        End Try

        ' A blank value counts as missing, so callers can use DefaultValue as an end marker, as
        ' SendReport's loop does with "".
        If Trim(TagValue) = "" Then TagValue = DefaultValue
        Return TagValue
    End Function

    ''' <summary>
    ''' Writes the named resource, which must be a Byte() resource, to DestPath. On any failure the
    ''' error is shown in a message box and logged, and the method returns False.
    ''' </summary>
    Public Function CopyFromRecources(ByVal ResFileName As String, ByVal DestPath As String) As Boolean
        Try
            System.IO.File.WriteAllBytes(DestPath, CType(My.Resources.ResourceManager.GetObject(ResFileName), Byte()))
            CopyFromRecources = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & vbCrLf & "File: " & ResFileName & vbCrLf & "Dest: " & DestPath & vbCrLf, LogsSection.ErrorMsg)
            CopyFromRecources = False
        End Try
    End Function

    ''' <summary>
    ''' ASCII counts one byte per character, while UTF-8 counts two or more for any character above
    ''' U+007F, so the counts differ exactly when such a character exists; "é" gives 1 against 2.
    ''' </summary>
    Function IsUnicode(ByVal input As String) As Boolean
        Dim asciiBytesCount As Integer = System.Text.Encoding.ASCII.GetByteCount(input)
        Dim unicodBytesCount As Integer = System.Text.Encoding.UTF8.GetByteCount(input)

        Return asciiBytesCount <> unicodBytesCount
    End Function

    ''' <summary>
    ''' A fixed en-US culture makes the result independent of the thread's current culture; the
    ''' input is returned unchanged if lowering fails.
    ''' </summary>
    Function LCaseTxt(ByVal InputStr As String) As String
        Try
            LCaseTxt = New System.Globalization.CultureInfo("en-US").TextInfo.ToLower(InputStr)
        Catch ex As Exception
            LCaseTxt = InputStr
        End Try
    End Function

    Function UCaseTxt(ByVal InputStr As String) As String
        Try
            UCaseTxt = New System.Globalization.CultureInfo("en-US").TextInfo.ToUpper(InputStr)
        Catch ex As Exception
            UCaseTxt = InputStr
        End Try
    End Function

    ''' <summary>
    ''' Val reads leading numeric text with a period as the decimal point, which is why callers
    ''' format with InvariantCulture. Format "#" rounds to a whole number and gives an empty string
    ''' for zero.
    ''' </summary>
    Function BytesConvert(ByVal value As String) As String
        Try
            If value.Contains("E") Then
                value = Replace(value, "E", "")
            End If

            Dim _value = Val(value)

            Return _value.ToString("#")
        Catch ex As Exception
            LogsForm_Add(ex.Message & vbCrLf & "val: " & value.ToString & vbCrLf, LogsSection.ErrorMsg)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Picks the unit from 1024-based ranges, rounds to a whole number, and moves up a unit at
    ''' 1000. For 1048000 bytes, 1048000/1024 = 1023.4375, which rounds to 1023; that is at least
    ''' 1000, so the result is "1 MB". Negative values and values of 1 PB or more fall through and
    ''' come back unchanged.
    ''' </summary>
    Function RoundObjectSize(ByVal ObjectSize As String) As String
        Try
            Dim i As Integer = 1 'Just a ByteSize iterator

            Dim kb As Integer = 1024
            Dim mb As Integer = 1048576
            Dim gb As Integer = 1073741824
            Dim tb As Long = 1099511627776
            Dim pb As Long = 1125899906842624

            Dim ObjectSizeVal = Val(ObjectSize)

            ' In the bytes range there is no space before the label, unlike the other ranges; 500
            ' gives "500" followed by RoundObjectSize_Bytes.
            If ObjectSizeVal >= 0 AndAlso ObjectSizeVal <= kb - 1 Then

                If Val(BytesConvert(CStr(CDec(ObjectSize) / i))) >= 1000 Then
                    ObjectSize = "1 " + GlobalString.RoundObjectSize_KB
                Else
                    ObjectSize = CStr(Val(ObjectSize) / 1) + GlobalString.RoundObjectSize_Bytes
                End If

            ElseIf ObjectSizeVal >= kb AndAlso ObjectSizeVal <= mb - 1 Then

                If Val(BytesConvert((CDec(ObjectSize) / kb).ToString(System.Globalization.CultureInfo.InvariantCulture))) >= 1000 Then
                    ObjectSize = "1 " + GlobalString.RoundObjectSize_MB
                Else
                    ObjectSize = BytesConvert((CDec(ObjectSize) / kb).ToString(System.Globalization.CultureInfo.InvariantCulture)) + " " + GlobalString.RoundObjectSize_KB
                End If

            ElseIf ObjectSizeVal >= mb AndAlso ObjectSizeVal <= gb - 1 Then

                If Val(BytesConvert((CDec(ObjectSize) / mb).ToString(System.Globalization.CultureInfo.InvariantCulture))) < 1000 Then
                    ObjectSize = BytesConvert((CDec(ObjectSize) / mb).ToString(System.Globalization.CultureInfo.InvariantCulture)) + " " + GlobalString.RoundObjectSize_MB
                Else
                    ObjectSize = "1 " + GlobalString.RoundObjectSize_GB
                End If

            ElseIf ObjectSizeVal >= gb AndAlso ObjectSizeVal <= tb - 1 Then

                If Val(BytesConvert((CDec(ObjectSize) / gb).ToString(System.Globalization.CultureInfo.InvariantCulture))) < 1000 Then
                    ObjectSize = BytesConvert((CDec(ObjectSize) / gb).ToString(System.Globalization.CultureInfo.InvariantCulture)) + " " + GlobalString.RoundObjectSize_GB
                Else
                    ObjectSize = "1 " + GlobalString.RoundObjectSize_TB
                End If

            ElseIf ObjectSizeVal >= tb AndAlso ObjectSizeVal <= pb - 1 Then

                If Val(BytesConvert((CDec(ObjectSize) / tb).ToString(System.Globalization.CultureInfo.InvariantCulture))) < 1000 Then
                    ObjectSize = BytesConvert((CDec(ObjectSize) / tb).ToString(System.Globalization.CultureInfo.InvariantCulture)) + " " + GlobalString.RoundObjectSize_TB
                Else
                    ObjectSize = "1 " + GlobalString.RoundObjectSize_PB
                End If

            End If

            RoundObjectSize = ObjectSize

        Catch ex As Exception

            ' On failure the input text is returned, so a caller always gets a string.
            LogsForm_Add(ex.Message & vbCrLf & "val: " & ObjectSize.ToString & vbCrLf, LogsSection.ErrorMsg)
            RoundObjectSize = ObjectSize

        End Try
    End Function

    ''' Colorize an image: change color on image.
    ''' <param name="Image">The image to change</param>
    ''' <param name="ColorOld">The current color</param>
    ''' <param name="ColorNew">The result color</param>
    ''' <param name="Tolerance">The variation from the old color to apply to the colorization [0-255]</param>
    Function ReplaceImageColor(
    Image As System.Drawing.Image,
    ColorOld As System.Drawing.Color,
    ColorNew As System.Drawing.Color,
    Tolerance As Integer) _
        As System.Drawing.Image
        'Crear bitmap y obtener los colores origen y destino
        Try

            Dim bitTemp = DirectCast(Image.Clone(), System.Drawing.Bitmap)
            Dim c As System.Drawing.Color

            ' Tolerance widens each channel into a range clamped to 0-255; for white with
            ' Tolerance 10 every channel must be 245-255. Alpha takes no part in matching.
            Dim minR As Integer = Math.Max(ColorOld.R - Tolerance, 0)
            Dim maxR As Integer = Math.Min(ColorOld.R + Tolerance, 255)
            Dim minG As Integer = Math.Max(ColorOld.G - Tolerance, 0)
            Dim maxG As Integer = Math.Min(ColorOld.G + Tolerance, 255)
            Dim minB As Integer = Math.Max(ColorOld.B - Tolerance, 0)
            Dim maxB As Integer = Math.Min(ColorOld.B + Tolerance, 255)

            Dim i As Integer
            Dim j As Integer

            'Process each pixel
            For i = 0 To bitTemp.Width - 1
                For j = 0 To bitTemp.Height - 1
                    c = bitTemp.GetPixel(i, j)
                    'If color is white (or whatever color is taken)  then change it 
                    If (c.R >= minR) AndAlso (c.R <= maxR) AndAlso (c.G >= minG) AndAlso (c.G <= maxG) AndAlso (c.B >= minB) AndAlso (c.B <= maxB) Then
                        ' A Transparent target gives alpha 0; any other target keeps the pixel's
                        ' own alpha, so partly transparent edges keep their opacity.
                        If ColorNew = System.Drawing.Color.Transparent Then
                            bitTemp.SetPixel(i, j, System.Drawing.Color.FromArgb(0, ColorNew.R, ColorNew.G, ColorNew.B))
                        Else
                            bitTemp.SetPixel(i, j, System.Drawing.Color.FromArgb(c.A, ColorNew.R, ColorNew.G, ColorNew.B))
                        End If
                    End If
                Next
            Next

            ReplaceImageColor = bitTemp
        Catch ex As Exception
            LogsForm_Add(ex.Message & vbCrLf & "Old: " & ColorOld.ToString & " New: " & ColorNew.ToString & " Tolerance: " & Tolerance.ToString & vbCrLf, LogsSection.ErrorMsg)
            ReplaceImageColor = Image
        End Try
    End Function

End Module
