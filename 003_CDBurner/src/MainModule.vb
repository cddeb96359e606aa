' Shared helpers for the burner's forms: error logging, error reports sent over the web, WMI
' queries for system facts, byte-size formatting, a hidden temp folder for each run, image
' recoloring and a single wait form. Error text builds up in the logs form in admin mode, or else
' in a private buffer that SendReport later sends as part of a URL. Module fields are shared
' state: TempFolder caches the folder once it exists, Report_ErrorMsg gathers text until
' SendReport runs, and WaitForm_ShowedForm links WaitForm_Show to WaitForm_Hide. Wait-form calls
' go Show, then any number of Update, then Hide, because Hide re-enables the form that Show
' disabled.
Imports System.IO
Imports System.Management
Imports System.Net
Imports System.Text

Module MainModule

    Public AllowToAddFile As Boolean = True
    ''' <summary>
    ''' Empty means no folder has been made yet; Create_TempFolder fills this in and reuses it while
    ''' the directory still exists.
    ''' </summary>
    Public TempFolder As String = ""
    Public AdminMode As Boolean = False
    ''' <summary>
    ''' Sent as one field of the report built in SendReport.
    ''' </summary>
    Public wm As Boolean = False
    ''' <summary>
    ''' Buffer of error text used when AdminMode is off; each entry ends with the underscore
    ''' separator line added by LogsForm_Add.
    ''' </summary>
    Private Report_ErrorMsg As String = ""
    Public Original_OS_Language As String = ""
    Public Original_OS_LanguageName As String = ""
    ''' <summary>
    ''' WaitForm_Show resets this to False each time it makes the wait form visible.
    ''' </summary>
    Public WaitForm_PushedCancel As Boolean
    Public WaitForm_ShowedForm As Form

    ''' <summary>
    ''' In admin mode the text goes straight into the logs form's text box, otherwise it is buffered
    ''' for SendReport. Every exception is swallowed, so logging itself never throws to the caller.
    ''' </summary>
    Public Sub LogsForm_Add(ByVal Text As String)
        Try
            If AdminMode Then
                With FrmLogs.TextBox_ErrorMsg
                    .Text = .Text & Text & "__________________"
                End With
            Else
                Report_ErrorMsg &= Text & "__________________"
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SendReport()
        Try
            ' Or evaluates both sides, so CheckInternetConnection runs even when the buffer is
            ' blank; nothing is sent when offline or when only whitespace was logged.
            If Not CheckInternetConnection() Or Trim(Report_ErrorMsg) = "" Then Exit Sub
            Dim TempURL As String
            ' The separators are stripped before sending, so entries reach the report joined
            ' directly.
            Report_ErrorMsg = Replace(Report_ErrorMsg, "__________________", "")
            Report_ErrorMsg = Replace(Report_ErrorMsg, "__________________", "")
            FrmBurnAudioCD.Hide()
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            ' The downloaded text holds a 20-character key followed by the payload; both go to
            ' GetDecryptedString, and the result is a CRLF list of NAME=value lines read with
            ' GetTag.
            TempURL = (New WebClient).DownloadString(My.MySettings.Default.SendEmailSettingLink)
            TempURL = GetDecryptedString(Right(TempURL, Len(TempURL) - 20), Left(TempURL, 20))
            Dim a As Integer = 0
            Dim VersionInFile As String = ""
            Dim NeedToSendReport As Boolean = False
            ' Reads Version_0, Version_1 and so on until GetTag returns its "" default, setting
            ' the flag if any value equals ProductName__Version. With two tags present, the third
            ' read at a = 2 is empty and ends the loop.
            While True
                VersionInFile = ""
                VersionInFile = GetTag(TempURL, "Version_" & a.ToString, "")
                If VersionInFile = My.Application.Info.ProductName & "__" & My.Application.Info.Version.ToString Then
                    NeedToSendReport = True
                End If
                a += 1
                If VersionInFile = "" Then Exit While
            End While
            If Not NeedToSendReport Then Exit Sub
            Dim RegValue As String = ""
            ' The registry ID gets a leading underscore; if the read fails, only the underscore is
            ' kept.
            Try
                RegValue = "_" & Trim(My.Computer.Registry.GetValue(My.MySettings.Default.RegistryPath, "ID", ""))
            Catch
                RegValue = "_"
            End Try
            ' Fields are joined by underscores, with the error text escaped first. RegValue's own
            ' leading underscore makes two separators in a row.
            Dim Info As String = My.Application.Info.ProductName & "_" & My.Application.Info.Version.ToString & "_" & IsAppActivated().ToString & "_" & GetActivationInfo() & "_" & GetOSVersion() & "_" & Original_OS_Language & "_" & Trim(My.Computer.Registry.GetValue(My.MySettings.Default.RegistryPath, "InstallDate", "")) & "_" & wm.ToString & "_" & RegValue & "_" & Uri.EscapeDataString(Report_ErrorMsg) & "_"
            ' Every underscore becomes an encoded space, including any inside field values, since
            ' Uri.EscapeDataString leaves underscores alone. The whole string is appended to the
            ' Text tag's value.
            Dim DownloadString As String = GetTag(TempURL, "Text", "") & Replace(Info, "_", "%20")
            Dim client As New WebClient
            ' The response is discarded, and any failure in the report path is swallowed by the
            ' outer Catch.
            client.DownloadString(DownloadString)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Joins the displayName of each returned instance with no separator. It returns "AntiVirus NOT
    ''' FOUND" when there are none and "Unknown" on any query error.
    ''' </summary>
    Public Function GetAntivirus() As String
        Dim TempStr As String
        Try
            TempStr = String.Empty
            For Each QueryObj As ManagementObject In New ManagementObjectSearcher("" & IIf(My.Computer.Info.OSFullName.Contains(""), "", "").ToString, "SELECT * FROM " & "AntiVirusProduct").Get
                TempStr &= QueryObj("displayName").ToString
            Next
            If TempStr <> String.Empty Then
                GetAntivirus = TempStr
            Else
                GetAntivirus = "AntiVirus NOT FOUND"
            End If
            Exit Function
        Catch ex As Exception
            GetAntivirus = "Unknown"
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as GetAntivirus, for the FirewallProduct class.
    ''' </summary>
    Public Function GetFirewall() As String
        Dim TempStr As String
        Try
            TempStr = String.Empty
            For Each QueryObj As ManagementObject In New ManagementObjectSearcher("" & IIf(My.Computer.Info.OSFullName.Contains(""), "", "").ToString, "SELECT * FROM " & "FirewallProduct").Get
                TempStr &= QueryObj("displayName").ToString
            Next
            If TempStr <> String.Empty Then
                GetFirewall = TempStr
            Else
                GetFirewall = "Firewall NOT FOUND"
            End If
            Exit Function
        Catch ex As Exception
            GetFirewall = "Unknown"
        End Try
    End Function

    ''' <summary>
    ''' Result is Caption, a space, then CSDVersion. If several instances come back, the last one
    ''' wins, and an error returns whatever was built so far, or "".
    ''' </summary>
    Public Function GetOSVersion() As String
        Dim TempStr As String = ""
        Try
            Dim Searcher As ManagementObjectSearcher = New ManagementObjectSearcher("select * from Win32_OperatingSystem")
            For Each queryObj As Object In Searcher.Get
                Dim SP As String
                SP = CStr(queryObj("CSDVersion"))
                TempStr = queryObj("Caption").ToString & " " & SP
            Next
        Catch ex As Exception
        End Try
        GetOSVersion = TempStr
    End Function

    ''' <summary>
    ''' Uses late-bound WMI through GetObject and joins each processor's CurrentClockSpeed with " -
    ''' ", so two processors at 3600 give "3600 - 3600". It returns "" on any error.
    ''' </summary>
    Public Function ProcessorSpeed() As String
        Dim ProcessorSpeed_aux As String = ""

        Try
            Dim colItems As Object
            Dim ObjWMIService As Object = GetObject("winmgmts:{impersonationLevel=impersonate}!\\.\root\cimv2")
            colItems = ObjWMIService.ExecQuery("Select * from Win32_Processor")
            For Each objItem In colItems
                If ProcessorSpeed_aux <> "" Then
                    ProcessorSpeed_aux &= (" - ")
                End If
                ProcessorSpeed_aux &= objItem.CurrentClockSpeed.ToString
            Next
            ProcessorSpeed = ProcessorSpeed_aux
            Exit Function
        Catch ex As Exception
            ProcessorSpeed = ""
        End Try
    End Function

    ''' <summary>
    ''' Chooses between a raw byte count string and a RoundObjectSize display string in
    ''' GetDriveFreeSize.
    ''' </summary>
    Enum ShowDiscSize
        ByteSize = 0
        ConvertedSize = 1
    End Enum

    ''' <summary>
    ''' DriveInfo.Name carries a trailing backslash, so DriveName must look like "C:\" (case is
    ''' ignored). An unmatched or not-ready drive leaves the free space at 0, shown as "0" or as the
    ''' bytes text for 0.
    ''' </summary>
    Public Function GetDriveFreeSize(ByVal DriveName As String, ByVal ShowSize As ShowDiscSize) As String
        Try
            Dim Drives() As System.IO.DriveInfo = System.IO.DriveInfo.GetDrives
            Dim Actual_Drive_Info As System.IO.DriveInfo
            Dim Free_Drive_Space As Long = 0
            For Each Actual_Drive_Info In Drives
                If UCase(Actual_Drive_Info.Name) = UCase(DriveName) Then
                    If Actual_Drive_Info.IsReady Then
                        Free_Drive_Space = Actual_Drive_Info.AvailableFreeSpace
                    End If
                End If
            Next

            If ShowSize = ShowDiscSize.ByteSize Then
                Return Free_Drive_Space.ToString
            Else
                Return RoundObjectSize(BytesConvert(Free_Drive_Space.ToString))
            End If
        Catch ex As Exception
            Return "0"
        End Try
    End Function

    ''' <summary>
    ''' Commas become dots because Val only reads a dot as the decimal point and stops at the first
    ''' character it can't parse, so "1,5" gives 1.5, formatted as "1.50". ToString uses the current
    ''' culture, so the output separator can still be a comma.
    ''' </summary>
    Public Function BytesConvert(ByVal value As String) As String
        Try
            If value.Contains(",") Then
                value = Replace(value, ",", ".")
            End If

            Dim NewValue As Double = Val(value)
            BytesConvert = NewValue.ToString("#0.00")
            Exit Function
        Catch ex As Exception
            LogsForm_Add(ex.Message & vbCrLf & "Error value: " & value.ToString & vbCrLf)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Picks the unit by byte range and keeps two decimals, e.g. "1536" is 1536 / 1024 = 1.5,
    ''' giving "1.50" &amp; "KB" &amp; the KB resource text. A value of 1000 or more in a unit
    ''' is shown in the next unit. Negative values or values of PB and over match
    ''' no case and come back unchanged.
    ''' </summary>
    Public Function RoundObjectSize(ByVal ObjectSize As String) As String
        Try
            Dim Counter As Integer = 1
            Dim KB As Integer = 1024
            Dim MB As Integer = 1048576
            Dim GB As Integer = 1073741824
            Dim TB As Long = 1099511627776
            Dim PB As Long = 1125899906842624
            ' Val reads only the leading number, so text such as "1536 bytes" still gives 1536 for
            ' the range test.
            Dim TmpValue2 As Double = Val(ObjectSize)
            Select Case TmpValue2
                Case 0 To KB - 1
                    If Val(BytesConvert(CType(ObjectSize, Decimal) / Counter)) < 1000 Then
                        ObjectSize = Val(ObjectSize) / 1 & My.Resources.GlobalString.RoundObjectSize_Bytes
                    Else
                        ObjectSize = BytesConvert(CType(ObjectSize, Decimal) / KB) & "KB" & My.Resources.GlobalString.RoundObjectSize_KB
                    End If
                Case KB To MB - 1
                    If Val(BytesConvert(CType(ObjectSize, Decimal) / KB)) < 1000 Then
                        ObjectSize = BytesConvert(CType(ObjectSize, Decimal) / KB) & "KB" & My.Resources.GlobalString.RoundObjectSize_KB
                    Else
                        ObjectSize = BytesConvert(CType(ObjectSize, Decimal) / MB) & "MB" & My.Resources.GlobalString.RoundObjectSize_MB
                    End If
                Case MB To GB - 1
                    If Val(BytesConvert(CType(ObjectSize, Decimal) / MB)) < 1000 Then
                        ObjectSize = BytesConvert(CType(ObjectSize, Decimal) / MB) & "MB" & My.Resources.GlobalString.RoundObjectSize_MB
                    Else
                        ObjectSize = BytesConvert(CType(ObjectSize, Decimal) / GB) & "GB" & My.Resources.GlobalString.RoundObjectSize_GB
                    End If
                Case GB To TB - 1
                    If Val(BytesConvert(CType(ObjectSize, Decimal) / GB)) < 1000 Then
                        ObjectSize = BytesConvert(CType(ObjectSize, Decimal) / GB) & "GB" & My.Resources.GlobalString.RoundObjectSize_GB
                    Else
                        ObjectSize = BytesConvert(CType(ObjectSize, Decimal) / TB) & "TB" & My.Resources.GlobalString.RoundObjectSize_TB
                    End If
                Case TB To PB - 1
                    If Val(BytesConvert(CType(ObjectSize, Decimal) / TB)) < 1000 Then
                        ObjectSize = BytesConvert(CType(ObjectSize, Decimal) / TB) & "TB" & My.Resources.GlobalString.RoundObjectSize_TB
                    Else
                        ObjectSize = BytesConvert(CType(ObjectSize, Decimal) / PB) & "PB" & My.Resources.GlobalString.RoundObjectSize_PB
                    End If
            End Select
            RoundObjectSize = ObjectSize
        Catch ex As Exception
            LogsForm_Add(ex.Message & vbCrLf & "Error value: " & ObjectSize.ToString & vbCrLf)
            RoundObjectSize = ObjectSize
        End Try
    End Function

    ''' <summary>
    ''' Splits the data on CRLF and looks for lines containing the upper-cased name followed by "=".
    ''' Tag names in the data must therefore be upper case, and a later matching line overrides an
    ''' earlier one. For example, "VERSION_0=X" with TagName "Version_0" gives "X". A blank or
    ''' missing value returns DefaultValue.
    ''' </summary>
    Private Function GetTag(ByVal TagsListData As String, ByVal TagName As String, Optional ByVal DefaultValue As String = "-1") As String
        Dim i As Integer
        Dim TagValue As String
        Dim ReturnValue As String = DefaultValue
        Try
            Dim TagData() As String = Split(TagsListData, vbCrLf)
            i = 0
            While i < TagData.Length
                TagValue = TagData(i)
                If TagValue.Contains(UCase(TagName) & "=") Then
                    ReturnValue = TagValue.Replace(UCase(TagName) & "=", "")
                End If
                i += 1
            End While
        Catch ex As Exception
            ReturnValue = Trim(DefaultValue)
        End Try
        If Trim(ReturnValue) = "" Then ReturnValue = DefaultValue
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Writes the named byte-array resource to DestPath, overwriting any file there. On failure it
    ''' shows a message box, logs the error and returns False.
    ''' </summary>
    Public Function CopyFromRecources(ByVal ResFileName As String, ByVal DestPath As String) As Boolean
        Try
            File.WriteAllBytes(DestPath, CType(My.Resources.ResourceManager.GetObject(ResFileName), Byte()))
            CopyFromRecources = True
            Exit Function
        Catch ex As Exception
            Dim ErrorMsg As String = ex.Message
            MessageBox.Show(ErrorMsg, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ErrorMsg & "Error on load file: " & ResFileName & " to " & DestPath & vbCrLf)
        End Try
        CopyFromRecources = False
    End Function

    ''' <summary>
    ''' Encoding.ASCII writes one byte per character, while UTF-8 needs two or more bytes for any
    ''' non-ASCII character. For "é" that is 1 against 2, so the counts differ and the result is
    ''' True.
    ''' </summary>
    Public Function IsUnicode(ByVal input As String) As Boolean
        Dim asciiBytesCount As Integer = Encoding.ASCII.GetByteCount(input)
        Dim unicodBytesCount As Integer = Encoding.UTF8.GetByteCount(input)
        Return asciiBytesCount <> unicodBytesCount
    End Function

    ''' <summary>
    ''' A fixed English culture keeps casing independent of the user's locale, so Turkish casing
    ''' rules for I, for example, don't apply.
    ''' </summary>
    Public Function LCaseTxt(ByVal InputStr As String) As String
        Try
            Return New Globalization.CultureInfo("en").TextInfo.ToLower(InputStr)
        Catch ex As Exception
            Return InputStr
        End Try
    End Function

    Public Function UCaseTxt(ByVal InputStr As String) As String
        Try
            Return New Globalization.CultureInfo("en").TextInfo.ToUpper(InputStr)
        Catch ex As Exception
            Return InputStr
        End Try
    End Function

    ''' <summary>
    ''' A temp path with non-ASCII characters is swapped for the root of the system drive. An
    ''' existing TempFolder is reused; otherwise a hidden parent named in settings gets a new hidden
    ''' random subfolder. If anything fails, the plain temp location is stored and returned instead.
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
                ' A fresh random name for each new folder keeps runs from sharing files inside the
                ' common hidden parent.
                TempFolder = Path.Combine(TempFolder, LCase(MakeRandomeName(20)))
                Directory.CreateDirectory(TempFolder).Attributes = FileAttributes.Hidden Or FileAttributes.Directory
            End If
            Create_TempFolder = TempFolder
        Catch ex As Exception
            LogsForm_Add(ex.Message & vbCrLf)
            TempFolder = RealTempFolder
            Create_TempFolder = TempFolder
        End Try
    End Function

    ''' <summary>
    ''' Builds the name by picking random entries from the table. Some letters appear twice in it,
    ''' so they come up more often. Randomize reseeds from the timer on each call.
    ''' </summary>
    Public Function MakeRandomeName(ByVal length As Integer) As String
        Dim output As New System.Text.StringBuilder
        Dim chars() As String = {
        "a", "b", "c", "d", "e", "f", "g",
        "h", "i", "j", "k", "l", "m", "n",
        "o", "p", "q", "r", "s", "t", "u",
        "v", "w", "x", "y", "z", "A", "B",
        "C", "D", "E", "F", "G", "H", "I",
        "J", "K", "L", "M", "N", "O", "P",
        "Q", "R", "S", "T", "U", "V", "W",
        "X", "Y", "Z", "_", "a", "b", "c",
        "d", "e", "f", "g", "h", "i"}
        Dim max As Integer = UBound(chars)
        Randomize()
        Dim i As Integer = 1
        Dim n As Integer
        Do While i <= length
            n = Int(Rnd() * max)
            output.Append(chars(n))
            i += 1
        Loop
        Return output.ToString
    End Function

    ''' <summary>
    ''' Works on a clone, so the input image is untouched, and the original comes back on error.
    ''' Tolerance is applied to each channel and clamped to 0-255, with alpha ignored. ColorOld
    ''' (250,10,10) with tolerance 10 matches R 240-255, G 0-20, B 0-20.
    ''' </summary>
    Public Function ReplaceImageColor(ByVal Image As Image, ByVal ColorOld As Color, ByVal ColorNew As Color, ByVal Tolerance As Integer) As Image
        Try
            Dim Bmp As Bitmap = Image.Clone
            Dim x As Integer
            Dim y As Integer
            Dim bitmapColor As Color

            Dim minR As Integer = Math.Max(ColorOld.R - Tolerance, 0)
            Dim maxR As Integer = Math.Min(ColorOld.R + Tolerance, 255)
            Dim minG As Integer = Math.Max(ColorOld.G - Tolerance, 0)
            Dim maxG As Integer = Math.Min(ColorOld.G + Tolerance, 255)
            Dim minB As Integer = Math.Max(ColorOld.B - Tolerance, 0)
            Dim maxB As Integer = Math.Min(ColorOld.B + Tolerance, 255)

            For x = 0 To Bmp.Width - 1
                For y = 0 To Bmp.Height - 1
                    bitmapColor = Bmp.GetPixel(x, y)
                    If (bitmapColor.R >= minR AndAlso bitmapColor.R <= maxR) _
                   AndAlso (bitmapColor.G >= minG AndAlso bitmapColor.G <= maxG) _
                   AndAlso (bitmapColor.B >= minB AndAlso bitmapColor.B <= maxB) Then
                        ' Matching pixels keep their own alpha and take the new RGB. When the
                        ' target is Color.Transparent they get alpha 0 instead.
                        If ColorNew <> Color.Transparent Then
                            Bmp.SetPixel(x, y, Color.FromArgb(bitmapColor.A, ColorNew.R, ColorNew.G, ColorNew.B))
                        Else
                            Bmp.SetPixel(x, y, Color.FromArgb(0, ColorNew.R, ColorNew.G, ColorNew.B))
                        End If
                    End If
                Next
            Next
            Return Bmp
        Catch ex As Exception
            LogsForm_Add(ex.Message & vbCrLf & "Error on Replace Color: " & ColorOld.ToString & vbCrLf & "Error on Replace with Color: " & ColorNew.ToString & vbCrLf & "Tolerance: " & Tolerance.ToString)
            Return Image
        End Try
    End Function

    ''' <summary>
    ''' Does nothing when the form is already visible, so nested calls don't reset progress. The
    ''' owner form stays disabled until WaitForm_Hide.
    ''' </summary>
    Public Sub WaitForm_Show(ByVal ShowOnForm As Form, Optional ByVal ProgressMaxValue As Long = 100, Optional ByVal EnabledCancelButton As Boolean = True)
        Dim Temp_WaitForm As FrmWait
        Try
            Temp_WaitForm = FrmWait
            With Temp_WaitForm
                If Not .Visible Then
                    WaitForm_PushedCancel = False
                    .Text = My.Resources.GlobalString.WaitForm_Show_PleaseWait
                    .ProgressBar1.Maximum = ProgressMaxValue
                    .lbl_WaitFile.Visible = True
                    .lbl_WaitFileNo.Visible = True
                    .Cmd_Cancel.Enabled = EnabledCancelButton
                    .ProgressBar1.Style = ProgressBarStyle.Continuous
                    WaitForm_ShowedForm = ShowOnForm
                    ShowOnForm.Enabled = False
                    .Show(ShowOnForm)
                    .Refresh()
                End If
            End With
            Temp_WaitForm = Nothing
        Catch ex As Exception
            LogsForm_Add(ex.Message & vbCrLf)
        End Try
    End Sub

    Public Sub WaitForm_Update(ByVal Title_1 As String, ByVal Title_2 As String, ByVal ProgressValue As Long)
        Dim Temp_WaitForm As FrmWait
        Try
            Temp_WaitForm = FrmWait
            With Temp_WaitForm
                .Text = My.Resources.GlobalString.WaitForm_Show_PleaseWait
                .lbl_WaitFile.Text = Title_1
                .lbl_WaitFileNo.Text = Title_2
                ' An out-of-range value switches the bar to marquee. That style stays until the
                ' next WaitForm_Show sets Continuous again.
                If ProgressValue <= .ProgressBar1.Maximum And ProgressValue >= .ProgressBar1.Minimum Then
                    .ProgressBar1.Value = ProgressValue
                Else
                    .ProgressBar1.Style = ProgressBarStyle.Marquee
                End If
                .Refresh()
                Temp_WaitForm = Nothing
            End With
        Catch ex As Exception
            LogsForm_Add(ex.Message & vbCrLf)
        End Try
    End Sub

    ''' <summary>
    ''' Dispose rather than Hide means the next use of the default FrmWait instance creates a fresh
    ''' form. The owner saved by WaitForm_Show is re-enabled and given focus.
    ''' </summary>
    Public Sub WaitForm_Hide()
        Try
            If FrmWait.Visible Then
                WaitForm_ShowedForm.Enabled = True
                FrmWait.Dispose()
                WaitForm_ShowedForm.Select()
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & vbCrLf)
        End Try
    End Sub

    ''' <summary>
    ''' Read from the resource strings when the module is first initialized.
    ''' </summary>
    Public BurnAudioCD_Input As String = My.Resources.GlobalString.AudioFiles
End Module
