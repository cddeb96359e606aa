' Sets up the CD ripper form. On load, it reads the saved interface language from the registry and
' maps it to a culture, which it applies to the current thread before the control texts are set.
' It then fills the genre and output-format lists and applies skin colours. SetupRipper lists the
' available CD drives through AudioSoundRecorder1, reads the first drive's disc status into
' CD_Status and fills the track list. It releases the CD info on every path, including the error
' path. Exceptions in both routines are logged or displayed rather than rethrown.
Imports System.Globalization
Imports System.Threading
#Region "CD Ripper form"
Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

    'Current disc status

    Private Sub FrmCDRipper_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Any failure below is only logged, so the form still opens, with the steps after the
        ' failing line left undone.
        Try

            'Calculate the original OS language
            Original_OS_Language = My.Application.Culture.IetfLanguageTag
            ' Only the opening " (" is replaced, so an English name such as "English (United
            ' States)" becomes "English - United States)".
            Original_OS_LanguageName = Replace(My.Application.Culture.EnglishName, " (", " - ")

            'Default interface culture
            Dim UI_Culture As String = "en-US"

            ' If the value is missing, or holds a name not listed below, UI_Culture keeps its
            ' en-US default.
            Dim UI_Language As String = CStr(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "Language", ""))

            Select Case UI_Language
                Case "English"
                    UI_Culture = "en-US"
                Case "French"
                    UI_Culture = "fr-FR"
                Case "German"
                    UI_Culture = "de-DE"
                Case "Portuguese"
                    UI_Culture = "pt-PT"
                Case "Spanish"
                    UI_Culture = "es-ES"
                Case "Italian"
                    UI_Culture = "it-IT"
                Case "Dutch"
                    UI_Culture = "nl-NL"
                Case "Russian"
                    UI_Culture = "ru-RU"
                Case "Japanese"
                    UI_Culture = "ja-JP"
                Case "Chinese"
                    UI_Culture = "zh-CN"
                Case "Polish"
                    UI_Culture = "pl-PL"
                Case "Turkish"
                    UI_Culture = "tr-TR"
                Case "Arabic"
                    UI_Culture = "ar-SA"
            End Select

            'Applies the interface culture
            Thread.CurrentThread.CurrentCulture = New CultureInfo(UI_Culture)
            ' Both cultures are set before SetFormCtrlText, so control texts and number or date
            ' formatting follow the chosen language.
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(UI_Culture)

            SetFormCtrlText()

            ' The form starts in the empty-disc state until SetupRipper reads a drive.
            ShowDiscInfo(DiscInfoType.Disc_Empty)
            'Default language setup
            Setup_DataDictionary()

            ComboBox_Genre.Items.Clear()
            ' The blank first item allows no genre, so each combo index is one more than its
            ' position in Dictionary_ID3Genre.Values.
            ComboBox_Genre.Items.Add("")

            'Determines the maximum number of genre item
            Dim GenreCount As Integer = Dictionary_ID3Genre.Count - 1

            'Adds genre titles list to the combox Genre
            For InfiniteLoop As Integer = 0 To GenreCount Step 1
                'Adds ID3 standards genre
                ComboBox_Genre.Items.Add(Dictionary_ID3Genre.Values(InfiniteLoop))
            Next

            ' No genre is selected at start, including the blank item.
            ComboBox_Genre.SelectedIndex = -1
            ' Matches the eject button's size and position to the drive combo box so they line up.
            Button_Eject.Height = ComboBox_CDROM.Height
            Button_Eject.Top = ComboBox_CDROM.Top

            'Output file formats
            ComboBox_OutputFormat.Items.Clear()
            ComboBox_OutputFormat.Items.Add("WAV")
            ComboBox_OutputFormat.Items.Add("WMA")
            ComboBox_OutputFormat.Items.Add("MP3")
            ComboBox_OutputFormat.Items.Add("M4A")
            ' Item order is WAV, WMA, MP3, M4A, and WAV is the default at index 0.
            ComboBox_OutputFormat.SelectedIndex = 0

            SkinColors.SkinColor_Update(Me)
            AdjustDpiScale.AdjustControlImagesDpiScale(Me)

            ' These list and tag colours are set after SkinColor_Update, from the SkinColors
            ' values.
            ListView_CdTracks.ForeColor = SkinColors.Color_FileList
            ListView_CdTracks.BackColor = SkinColors.Color_FileList_RowTitleColor
            ListView_CdTracks.HideSelection = False
            ListView_CdTracks.GridLines = True
            Label_AuthorValue.BackColor = SkinColors.Color_FileList_BackColor
            Label_AlbumValue.BackColor = SkinColors.Color_FileList_BackColor
            ComboBox_Genre.BackColor = SkinColors.Color_FileList_BackColor
            Label_YearValue.BackColor = SkinColors.Color_FileList_BackColor
            Label_AuthorValue.ForeColor = SkinColors.Color_FileList_RowTitleColor
            Label_AlbumValue.ForeColor = SkinColors.Color_FileList_RowTitleColor
            ComboBox_Genre.ForeColor = SkinColors.Color_FileList_RowTitleColor
            Label_YearValue.ForeColor = SkinColors.Color_FileList_RowTitleColor

        Catch ex As Exception
            'Errors traces.
            LogsForm_Add("Error loading the CD Ripper: " & ex.Message, LogsSection.ErrorMsg)
        End Try

    End Sub
#Region "Method SetupRipper()"
    ''' <summary>
    '''Installs the CD sound recorder and recovery of audio tracks
    ''' </summary>
    Private Sub SetupRipper()
        Try
            '------------
            'Search for CD/Dvd music discs reader drive
            '------------
            AudioSoundRecorder1.InitCDInfo()

            ' This is the number of drives found by InitCDInfo, and it is zero when no drive is
            ' present.
            Dim CdInfoList_Max As Int16 = AudioSoundRecorder1.GetCDInfoCount

            If CdInfoList_Max > 0 Then
                'Populate comboBox number of CD/Dvd music disks drives
                For CdInfoList_Progress As Int16 = 0 To CdInfoList_Max - 1 Step 1
                    ' Each entry reads like Drive "D:\", and its combo index equals the drive
                    ' index passed to GetCDDiskStatus.
                    ComboBox_CDROM.Items.Add(My.Resources.GlobalString.Drive & " """ & AudioSoundRecorder1.GetCDInfoDriveLetter(CdInfoList_Progress) & ":\""")
                Next CdInfoList_Progress

                ' The first drive is selected so its status can be read straight away.
                ComboBox_CDROM.SelectedIndex = 0
                AudioSoundRecorder1.EnableCDAutoDetection = True

                'Reads the disc status of the selected drive
                CD_Status = AudioSoundRecorder1.GetCDDiskStatus(CShort(ComboBox_CDROM.SelectedIndex))

                ' Runs after CD_Status is set, while the CD info from InitCDInfo is still loaded.
                FillTracksList()

                ' The CD info is released only after the track list is filled.
                AudioSoundRecorder1.ReleaseCDInfo()

            Else

                ' With no drive, a maroon message replaces the title, and the drive selector panel
                ' is hidden.
                Label_Title_Panel1.Text = My.Resources.GlobalString.frmCDRipper_SetupRipper_NoCDDriveAvailable
                Label_Title_Panel1.ForeColor = Color.Maroon
                ShowDiscInfo(DiscInfoType.Disc_Error)
                TableLayoutPanel_Drive.Visible = False
                AudioSoundRecorder1.ReleaseCDInfo()
                ' Lets the form repaint the error state at once.
                Application.DoEvents()

            End If
            '------------
        Catch ex As Exception

            ' The exception message is shown in the title label, and the CD info is still
            ' released.
            ShowDiscInfo(DiscInfoType.Disc_Error)
            'Displays infoMsg in in the error tex bloc
            Label_Title_Panel1.Text = ex.Message
            AudioSoundRecorder1.ReleaseCDInfo()
            MainModule.LogsForm_Add("Error setting up the CD Ripper: " & ex.Message, LogsSection.ErrorMsg)
            Application.DoEvents()
        End Try
    End Sub
#End Region

End Class
#End Region
