' Handles the CD ripper's buttons (drive action, output folder choice, opening the folder,
' stopping, and starting a rip), turns the checked tracks into a first ripping call, and reacts to
' cover-picture events from the recorder component. The click handler fills shared fields
' (TotalTrackSelected, TotalTrackSelectedList, CurrentTrackRipping, CD_RippingStopped), and
' StartRipping reads them together with TextBox_OutputPath and m_bCddbInfoAvailable. StartRipping
' picks the encoder, builds the output file name, and passes it through GetOutputFileName when
' auto-rename is set. The cover event sets m_bCddbInfoAvailable, the pictures, and the Next
' button.
Imports System.IO
Imports AudioSoundRecorder

Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

#Region "OK button to start and complete ripping"
    ''' <summary>
    ''' One handler serves several buttons and dispatches on which button sent the click.
    ''' </summary>
    Private Sub Button_Setting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Eject.Click, Button_OutputBrowse.Click, Button_OpenFolder.Click, Button_OpenOutput.Click, Button_Stop.Click, Button_Convert.Click
        Dim FolderBrowserDialog1 As FolderBrowserDialog
        Dim tracks() As String
        Dim TrialResult As DialogResult
        Dim i As Integer
        Try
            If sender Is Button_Eject Then

                ' Status 1 or 2 sends action 0 to the drive selected in the combo box, and any
                ' other status sends action 1, so this one button switches between two drive
                ' actions depending on CD_Status.
                If CD_Status = CType(1, AudioSoundRecorder.enumCdStatus) Or CD_Status = CType(2, AudioSoundRecorder.enumCdStatus) Then
                    AudioSoundRecorder1.CdActionEx(ComboBox_CDROM.SelectedIndex, CType(0, AudioSoundRecorder.enumCdActions))
                Else
                    AudioSoundRecorder1.CdActionEx(ComboBox_CDROM.SelectedIndex, CType(1, AudioSoundRecorder.enumCdActions))
                End If

            ElseIf sender Is Button_OutputBrowse Then

                FolderBrowserDialog1 = New FolderBrowserDialog
                FolderBrowserDialog1.ShowNewFolderButton = True
                FolderBrowserDialog1.SelectedPath = TextBox_OutputPath.Text
                FolderBrowserDialog1.Description = My.Resources.GlobalString.frmDVDFormatSetting_Button_OpenOutput_Click_PleaseSelectAFolder
                Try
                    ' AllowToAddFile is cleared only while the folder dialog is open and is set
                    ' back after it closes.
                    AllowToAddFile = False

                    If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' The chosen path always gets a trailing backslash, e.g. "C:\Music"
                        ' becomes "C:\Music\"; the open-folder branch trims it off again.
                        If Strings.Right(FolderBrowserDialog1.SelectedPath, 1) = "\" Then
                            TextBox_OutputPath.Text = FolderBrowserDialog1.SelectedPath
                        Else
                            TextBox_OutputPath.Text = FolderBrowserDialog1.SelectedPath & "\"
                        End If
                    End If

                    AllowToAddFile = True
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    LogsForm_Add(ex.Message & My.Resources.GlobalString.Button_Setting_Click & sender.ToString(), LogsSection.ErrorMsg)
                End Try

            ElseIf sender Is Button_OpenFolder Or sender Is Button_OpenOutput Then

                ' Quoting keeps a path with spaces as one argument; the folder opens through xdg-open.
                Process.Start("xdg-open", """" & TextBox_OutputPath.Text.TrimEnd("\"c) & """")

            ElseIf sender Is Button_Stop Then

                ' The flag is raised before the recorder is halted, so the stop is marked as
                ' user-requested; Convert clears it before each new run.
                CD_RippingStopped = True
                AudioSoundRecorder1.Stop()

            ElseIf sender Is Button_Convert Then

                If ListView_CdTracks.Items.Count <> 0 Then
                    CD_RippingStopped = False
                    ' Path.Combine returns its second argument unchanged when that argument is
                    ' rooted, so an absolute path in the box replaces the saved folder, while a
                    ' relative one is resolved against it, e.g. "C:\Music\" with "Rips" gives
                    ' "C:\Music\Rips".
                    TextBox_OutputPath.Text = Path.Combine(My.Settings.History_SaveMusicFolder, TextBox_OutputPath.Text)

                    If Not My.Computer.FileSystem.DirectoryExists(TextBox_OutputPath.Text) Then
                        ' If the folder cannot be created, the handler stops before the setting is
                        ' saved or any track starts, and focus goes back to the box for
                        ' correction.
                        Try
                            My.Computer.FileSystem.CreateDirectory(TextBox_OutputPath.Text)
                        Catch ex As Exception
                            MessageBox.Show(TextBox_OutputPath.Text & " - " & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            LogsForm_Add(ex.Message & " - " & TextBox_OutputPath.Text, LogsSection.ErrorMsg)
                            TextBox_OutputPath.Focus()
                            Exit Sub
                        End Try
                    End If

                    ' The folder is remembered only once it is known to exist.
                    My.Settings.History_SaveMusicFolder = TextBox_OutputPath.Text

                    ' An activated copy keeps the user's own track selection.
                    If App_IsActivated = LicenseReportType.Activated Then

                    Else
                        ' On OK the activation form opens and the run then continues, Cancel
                        ' aborts, and any other result continues; in every case that continues,
                        ' all tracks are unchecked and only the first is checked, so this path
                        ' rips track 1 alone.
                        TrialResult = New FrmTrialReminder().ShowDialog(Me)
                        If TrialResult = Windows.Forms.DialogResult.OK Then
                            My.Forms.FrmActivate.ShowDialog(Me)
                        ElseIf TrialResult = Windows.Forms.DialogResult.Cancel Then
                            Exit Sub
                        End If

                        For i = 1 To ListView_CdTracks.Items.Count
                            ListView_CdTracks.Items(i - 1).Checked = False
                        Next i
                        ListView_CdTracks.Items(0).Checked = True
                    End If

                    ' Builds the 1-based numbers of the checked items as a space-separated list,
                    ' e.g. items 2 and 5 checked give "2 5" and a count of 2. When nothing is
                    ' checked, every item is checked and the pass repeats, so a non-empty list
                    ' ends the loop on the second pass at the latest.
                    Do
                        TotalTrackSelected = 0
                        TotalTrackSelectedList = ""

                        For i = 1 To ListView_CdTracks.Items.Count
                            If ListView_CdTracks.Items(i - 1).Checked = True Then
                                TotalTrackSelected = TotalTrackSelected + 1

                                If TotalTrackSelectedList <> "" Then
                                    TotalTrackSelectedList = TotalTrackSelectedList & " "
                                End If
                                TotalTrackSelectedList = TotalTrackSelectedList & i.ToString()
                            End If
                        Next i

                        If TotalTrackSelected <> 0 Then
                            Exit Do
                        End If

                        For i = 1 To ListView_CdTracks.Items.Count
                            ListView_CdTracks.Items(i - 1).Checked = True
                        Next i
                    Loop

                    Label_ProgressPercent.Text = ""
                    ProgressBar_Rip.Value = 0

                    ' "2 5" splits into "2" and "5"; only the first is started here, with Val
                    ' turning it into CD track 2, and CurrentTrackRipping = 1 marks its place in
                    ' the selection.
                    tracks = Split(TotalTrackSelectedList, " ", -1, CompareMethod.Text)
                    CurrentTrackRipping = 1

                    StartRipping(CShort(Val(tracks(CurrentTrackRipping - 1))))
                Else
                    ' An empty track list is taken as no audio disc: the drive gets action 0 and
                    ' the user is asked to insert a CD.
                    AudioSoundRecorder1.CdActionEx(ComboBox_CDROM.SelectedIndex, CType(0, AudioSoundRecorder.enumCdActions))
                    MessageBox.Show(My.Resources.GlobalString.frmCDRipper_Button_Setting_Click_PleaseInsertAudioCD, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & My.Resources.GlobalString.frmCDRipper_Button_Setting_Click_Because & sender.GetType().ToString(),
                         LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the encoder from the format box, where MP3 also gets encode mode 0 and preset 1, and
    ''' format text that matches no branch leaves ForCdRipping as it was. Then names the file,
    ''' optionally avoids overwriting, and starts ripping nTrack on the selected drive.
    ''' </summary>
    Private Sub StartRipping(ByVal nTrack As Short)
        Dim Call_StartRipping As String, Call_CdDriveIndex As Short
        Dim strFormat As String
        Try
            ' The name is compared in upper case.
            strFormat = ComboBox_OutputFormat.Text.ToUpper()

            If strFormat = "MP3" Then
                AudioSoundRecorder1.EncodeFormats.ForCdRipping = CType(2, AudioSoundRecorder.enumEncodingFormats)
                AudioSoundRecorder1.EncodeFormats.MP3.EncodeMode = CType(0, AudioSoundRecorder.enumMp3EncodeModes)
                AudioSoundRecorder1.EncodeFormats.MP3.Preset = CType(1, AudioSoundRecorder.enumMp3EncodePresets)
            ElseIf strFormat = "WAV" Then
                AudioSoundRecorder1.EncodeFormats.ForCdRipping = CType(1, AudioSoundRecorder.enumEncodingFormats)
            ElseIf strFormat = "FLAC" Then
                AudioSoundRecorder1.EncodeFormats.ForCdRipping = CType(8, AudioSoundRecorder.enumEncodingFormats)
            ElseIf strFormat = "OGG" Then
                AudioSoundRecorder1.EncodeFormats.ForCdRipping = CType(19, AudioSoundRecorder.enumEncodingFormats)
            ElseIf strFormat = "WMA" Then
                AudioSoundRecorder1.EncodeFormats.ForCdRipping = CType(3, AudioSoundRecorder.enumEncodingFormats)
            ElseIf strFormat = "M4A" Then
                AudioSoundRecorder1.EncodeFormats.ForCdRipping = CType(5, AudioSoundRecorder.enumEncodingFormats)
            End If

            Call_StartRipping = ""
            Call_CdDriveIndex = ComboBox_CDROM.SelectedIndex

            Call_StartRipping = Call_StartRipping & Label_AuthorValue.Text
            ' The " - " separator is added only when the author label is not blank.
            If Label_AuthorValue.Text.Trim() <> "" Then
                Call_StartRipping = Call_StartRipping & " - "
            End If

            ' With CDDB info the name becomes author plus track title. Without it the whole string
            ' is replaced, so the author prefix is dropped and the name is the resource label plus
            ' the track number, e.g. "<label> 3".
            If m_bCddbInfoAvailable = True Then
                AudioSoundRecorder1.UseCddbInfo = True
                Call_StartRipping = Call_StartRipping & AudioSoundRecorder1.CddbGetTrackTitle(Call_CdDriveIndex, nTrack)
            Else
                AudioSoundRecorder1.UseCddbInfo = False
                Call_StartRipping = My.Resources.GlobalString.frmCDRipper_StartRipping_AudioTrack & " " & nTrack.ToString()
            End If

            ' The extension is the format text in lower case, e.g. author "A", track title "B" and
            ' "MP3" give "A - B.mp3".
            Call_StartRipping = Call_StartRipping & "." & ComboBox_OutputFormat.Text.ToLower()
            Call_StartRipping = Path.Combine(TextBox_OutputPath.Text, Call_StartRipping)

            ' Outside "AutoRename" mode an existing file's path is passed on unchanged.
            If My.Settings.Setting_OutputFileNameAction = "AutoRename" Then
                Call_StartRipping = GetOutputFileName(Call_StartRipping)
            End If

            ' Normalization is switched off, with zero arguments, before every rip start.
            AudioSoundRecorder1.CdRippingNormalizationEnable(False, 0.0F, 0.0F, 0.0F)

            AudioSoundRecorder1.CdRippingStart(Call_CdDriveIndex, nTrack, Call_StartRipping)

            ' The label counts position within the selection, not the CD track number: ripping CD
            ' track 5 as the second of two selected reads "... 2 of 2".
            Label_TrackName.Text = My.Resources.GlobalString.frmCDRipper_StartRipping_AudioTrack & " " & CurrentTrackRipping.ToString() & " of " & TotalTrackSelected.ToString()

        Catch ex As Exception
            LogsForm_Add(ex.Message & " - StartRipping", LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' When the file exists, tries "name.1.ext", "name.2.ext", and so on until a free name is
    ''' found; e.g. with "A - B.mp3" and "A - B.1.mp3" both present, the result is "A - B.2.mp3". A
    ''' name not yet present comes back unchanged, and any exception also returns the input after
    ''' logging.
    ''' </summary>
    Private Function GetOutputFileName(ByVal FileName As String) As String
        Dim strPathName As String
        Dim strFolder As String
        Dim nCount As Long
        Try
            strPathName = FileName
            strFolder = Path.GetDirectoryName(FileName)

            If My.Computer.FileSystem.FileExists(FileName) = True Then
                nCount = 1
                Do
                    strPathName = Path.Combine(strFolder, Path.GetFileNameWithoutExtension(FileName) & "." & nCount.ToString() & Path.GetExtension(FileName))
                    nCount = nCount + 1
                Loop While My.Computer.FileSystem.FileExists(strPathName) = True
            End If

            GetOutputFileName = strPathName
        Catch ex As Exception
            LogsForm_Add("GetOutputFileName " & FileName & " - " & ex.Message, LogsSection.ErrorMsg)
            GetOutputFileName = FileName
        End Try
    End Function

#End Region

#Region "CD_Cover"
    ''' <summary>
    ''' A cover event for a drive other than the selected one resets the default picture, clears
    ''' m_bCddbInfoAvailable, and still shows Next and refreshes the steps. For the selected drive,
    ''' only size-2 events go on to load a picture.
    ''' </summary>
    Private Sub AudioSoundRecorder1_CdCoverPictureFileAvailableEx(sender As Object, e As AudioSoundRecorder.CdCoverPictureFileAvailableExEventArgs)

        Dim FileName As String, CoverPic As Bitmap

        Try
            If e.nCdDriveIndex <> ComboBox_CDROM.SelectedIndex Then
                m_bCddbInfoAvailable = False
                PictureBox_CD.BackgroundImage = My.Resources.cdripper_audiocd
                AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_CD)
                Button_Next1.Visible = True
                Call ActiveSteps()
                Exit Sub
            End If

            If e.nSize <> CType(2, AudioSoundRecorder.enumCdCoverSizes) Then
                Exit Sub
            End If

            FileName = AudioSoundRecorder1.GetCdCoverPictureFileName(e.nCdDriveIndex, CType(2, AudioSoundRecorder.enumCdCoverSizes))

            If My.Computer.FileSystem.FileExists(FileName) = True Then
                ' A Bitmap built from a file keeps that file open for as long as the bitmap is
                ' alive.
                CoverPic = New Bitmap(FileName)
                PictureBox_CD.BackgroundImage = CoverPic
                PictureBox_CD.ImageLocation = FileName
                AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_CD)
            Else
                ' When the cover file is missing, the default picture returns and ImageLocation is
                ' cleared, so no stale path remains.
                PictureBox_CD.BackgroundImage = My.Resources.cdripper_audiocd
                PictureBox_CD.ImageLocation = ""
                AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_CD)
            End If

            Button_Next1.Visible = True
            Call ActiveSteps()
        Catch ex As Exception
            LogsForm_Add(ex.Message & My.Resources.GlobalString.Button_Setting_Click_Because, LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

End Class
