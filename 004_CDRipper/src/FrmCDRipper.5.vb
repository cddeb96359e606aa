' Handles the CD side of the ripper form. Drive selection and CD player status events rebuild the
' track list from the selected drive, and a CDDB lookup, started once a server list arrives,
' replaces that list with titled tracks and fills the album labels. A recorder event is acted on
' only when its drive index equals the drive combo's SelectedIndex, which is also the drive index
' used for every query. m_bCddbInfoAvailable records whether the current list came from CDDB,
' while CD_Status and CD_RippingStatus hold the last drive state and the ripping stage. The
' ripping events map per-track percentages onto one cumulative progress value, and SetFormCtrlText
' loads localized captions and the licence-dependent window title.
Option Strict On
Option Explicit On

Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when a CDDB album lookup finishes. On success it reads author, album, genre and year
    ''' through CddbGetAlbumInfo with the matching enum value, then rebuilds the track list with
    ''' titles. A result for another drive only clears the CDDB flag.
    ''' </summary>
    Private Sub AudioSoundRecorder1_CddbAlbumInfoAvailable(ByVal sender As Object, ByVal e As AudioSoundRecorder.CddbInfoEventArgs)
        Try
            ' The event args are cast to CdPlayerEventArgs to reach nCdDriveIndex, so a lookup for
            ' a drive the user has since switched away from is not shown.
            If CType(e, AudioSoundRecorder.CdPlayerEventArgs).nCdDriveIndex = Me.ComboBox_CDROM.SelectedIndex Then
                If e.bSuccess Then
                    Me.Label_AuthorValue.Text = Me.AudioSoundRecorder1.CddbGetAlbumInfo(CType(e, AudioSoundRecorder.CdPlayerEventArgs).nCdDriveIndex, AudioSoundRecorder.enumCddbAlbumInfo.Author)
                    Me.Label_AlbumValue.Text = Me.AudioSoundRecorder1.CddbGetAlbumInfo(CType(e, AudioSoundRecorder.CdPlayerEventArgs).nCdDriveIndex, AudioSoundRecorder.enumCddbAlbumInfo.Album)
                    Me.ComboBox_Genre.Text = Me.AudioSoundRecorder1.CddbGetAlbumInfo(CType(e, AudioSoundRecorder.CdPlayerEventArgs).nCdDriveIndex, AudioSoundRecorder.enumCddbAlbumInfo.Genre)
                    Me.Label_YearValue.Text = Me.AudioSoundRecorder1.CddbGetAlbumInfo(CType(e, AudioSoundRecorder.CdPlayerEventArgs).nCdDriveIndex, AudioSoundRecorder.enumCddbAlbumInfo.Year)
                    If Me.Label_YearValue.Text = "" Then
                        Me.Label_YearValue.Text = ""
                    End If

                    'Fill track names
                    FillNamedTracksList(CShort(CType(e, AudioSoundRecorder.CdPlayerEventArgs).nCdDriveIndex))

                    ' Set only after the list is rebuilt. If any call above throws, the flag keeps
                    ' its earlier value and the catch shows the no-CDDB display.
                    Me.m_bCddbInfoAvailable = True

                Else
                    ' A failed lookup keeps the track list filled by FillTracksList, changes the
                    ' disc display and forgets an earlier disc's info.
                    ShowDiscInfo(DiscInfoType.Disc_ReadyNoCDDB)
                    Me.m_bCddbInfoAvailable = False
                End If
            Else
                Me.m_bCddbInfoAvailable = False
            End If
        Catch ex As Exception
            ' Any exception falls back to the no-CDDB display, so the form still shows a disc
            ' state the user can work with.
            ShowDiscInfo(DiscInfoType.Disc_ReadyNoCDDB)
            LogsForm_Add(ex.Message & "<CddbInfoAvailable> code Failed", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Fires when the CDDB server list is known. With at least one server it starts the album query
    ''' for the selected drive against server index 0, and the answer comes back through
    ''' AudioSoundRecorder1_CddbAlbumInfoAvailable. With zero servers no lookup starts and the plain
    ''' track list stays.
    ''' </summary>
    Private Sub AudioSoundRecorder1_CddbServersListAvailable(ByVal sender As Object, ByVal e As AudioSoundRecorder.CddbServersListAvailableEventArgs)
        Try
            If e.nServersCount <> 0 Then
                Me.AudioSoundRecorder1.CddbAlbumInfoGet(CShort(Me.ComboBox_CDROM.SelectedIndex), 0)        ' get new info from first server in list
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "<CddbInfoAvailable> code Failed", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the eject button and disc display in step with the selected drive, ignoring events
    ''' from other drives. The status is read again through CdGetStatus rather than taken from the
    ''' event args, and is kept in CD_Status.
    ''' </summary>
    Private Sub AudioSoundRecorder1_CdPlayerStatusChanged(ByVal sender As Object, ByVal e As AudioSoundRecorder.CdPlayerStatusChangedEventArgs)
        Try
            If CType(e, AudioSoundRecorder.CdPlayerEventArgs).nCdDriveIndex = CShort(Me.ComboBox_CDROM.SelectedIndex) Then

                Me.CD_Status = Me.AudioSoundRecorder1.CdGetStatus(CType(e, AudioSoundRecorder.CdPlayerEventArgs).nCdDriveIndex)

                Select Case Me.CD_Status
                    ' With the drive empty, the button shows the close image and stays enabled.
                    Case AudioSoundRecorder.enumCdStatus.cdsEmpty
                        Me.Button_Eject.Image = My.Resources.cdripper_close
                        Me.Button_Eject.Enabled = True
                        AdjustDpiScale.AdjustButtonImageDpiScale(Me.Button_Eject)
                        ShowDiscInfo(DiscInfoType.Disc_Empty)

                    ' Stopped or paused means the disc can be read, so the plain track list is
                    ' rebuilt and the no-CDDB display shows until a lookup succeeds.
                    Case AudioSoundRecorder.enumCdStatus.cdsStopped,
                         AudioSoundRecorder.enumCdStatus.cdsPaused
                        Me.Button_Eject.Image = My.Resources.cdripper_eject
                        AdjustDpiScale.AdjustButtonImageDpiScale(Me.Button_Eject)
                        ShowDiscInfo(DiscInfoType.Disc_ReadyNoCDDB)
                        Me.Button_Eject.Enabled = True
                        FillTracksList()
                        Me.AudioSoundRecorder1.CdRemoveTraysStatus()

                    ' Eject is disabled while playing. Statuses not listed here leave the button
                    ' and the list unchanged.
                    Case AudioSoundRecorder.enumCdStatus.cdsPlaying
                        Me.Button_Eject.Enabled = False

                End Select

            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "<CdPlayerStatusChanged> code Failed", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the list for the selected drive with number, duration and the pathname from
    ''' GetCdTrackPathname. Every row starts checked, so all tracks are selected for ripping by
    ''' default.
    ''' </summary>
    Private Sub FillTracksList()
        Try
            Dim nNumberOfTracks As Short

            ' The list is cleared first so that row i-1 is always track i.
            EmptyTracksList()

            nNumberOfTracks = Me.AudioSoundRecorder1.CdGetNumberOfTracks(CShort(Me.ComboBox_CDROM.SelectedIndex))

            If nNumberOfTracks > 0 Then
                Dim i As Short

                i = 1
                While i <= nNumberOfTracks

                    'In tracks of audio tracks list view
                    Dim nDuration As Integer
                    Dim sTrackNumber As String
                    Dim sTrackDuration As String
                    Dim sPathname As String
                    ' An upper bound of 2 gives three strings, one per column: number, duration,
                    ' pathname.
                    Dim FieldValues(2) As String

                    sTrackNumber = i.ToString()
                    ' The duration is scaled by 1000 before formatting, so 215 becomes 215000.
                    nDuration = Me.AudioSoundRecorder1.GetCdTrackDuration(CShort(Me.ComboBox_CDROM.SelectedIndex), i) * 1000
                    sTrackDuration = Me.AudioSoundRecorder1.GetFormattedTime(nDuration, False, False)
                    sPathname = Me.AudioSoundRecorder1.GetCdTrackPathname(CShort(Me.ComboBox_CDROM.SelectedIndex), i)

                    FieldValues(0) = sTrackNumber
                    FieldValues(1) = sTrackDuration
                    FieldValues(2) = sPathname

                    ' An image index of -1 gives the row no image.
                    Dim ListItem As New System.Windows.Forms.ListViewItem(FieldValues, -1)

                    Me.ListView_CdTracks.Items.Add(ListItem)
                    ' Tracks are numbered from 1 while rows start at 0. Because the list was
                    ' emptied, index i-1 is the row just added, for example track 1 at row 0.
                    Me.ListView_CdTracks.Items.Item(i - 1).Checked = True

                    i += CShort(1)
                End While

                Me.CheckBox_Tracks.Checked = True
                Me.ListView_CdTracks.Select()

            ElseIf nNumberOfTracks = -36 Then
                ' Only a count of -36 reaches this branch; zero or other negative counts leave the
                ' list empty with nothing else changed. Here the form shows the not-ready image,
                ' stops the drive, returns the wizard to step 1 with Next disabled, and resets the
                ' steps.
                Me.PictureBox_CD.Image = My.Resources.cdripper_notready
                Me.PictureBox_CD.Text = ""
                AdjustDpiScale.AdjustPictureBoxDpiScale(Me.PictureBox_CD)
                Me.AudioSoundRecorder1.CdPerformAction(CShort(Me.ComboBox_CDROM.SelectedIndex), AudioSoundRecorder.enumCdActions.cdaStop)

                ' Button_Step_Click is called directly with Nothing as event args to switch to
                ' step 1 as if the button had been clicked.
                Button_Step_Click(Me.Button_Step1, Nothing)
                Me.Button_Next1.Enabled = False
                ResetSteps()
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & "<FillTracksList> code Failed", LogsSection.ErrorMsg)
        End Try


    End Sub

    ''' <summary>
    ''' Removes rows from the last index down to 0, so each RemoveAt index still exists when it is
    ''' used. An empty list skips the loop.
    ''' </summary>
    Private Sub EmptyTracksList()
        Try
            Dim sTotalNumberOfTracks As Integer
            Dim nNumberOfTracks As Integer

            sTotalNumberOfTracks = Me.ListView_CdTracks.Items.Count

            If sTotalNumberOfTracks > 0 Then
                nNumberOfTracks = sTotalNumberOfTracks - 1

                While nNumberOfTracks >= 0

                    Me.ListView_CdTracks.Items.RemoveAt(nNumberOfTracks)

                    nNumberOfTracks -= 1
                End While
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & "<EmptyTracksList> code Failed", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Same layout as FillTracksList, but the third column holds the CDDB title, and track queries
    ''' use the passed drive index. It selects the first row instead of setting CheckBox_Tracks.
    ''' </summary>
    Private Sub FillNamedTracksList(ByVal nCdDriveIndex As Short)
        Try
            Dim nNumberOfTracks As Short

            EmptyTracksList()

            nNumberOfTracks = Me.AudioSoundRecorder1.CdGetNumberOfTracks(nCdDriveIndex)

            If nNumberOfTracks > 0 Then
                Dim i As Short

                i = 1
                While i <= nNumberOfTracks
                    Dim sTrackNumber As String
                    Dim sTrackDuration As String
                    Dim nDuration As Integer
                    Dim sTrackTitle As String

                    Dim FieldValues(2) As String

                    sTrackNumber = i.ToString()
                    nDuration = Me.AudioSoundRecorder1.GetCdTrackDuration(nCdDriveIndex, i) * 1000
                    sTrackDuration = Me.AudioSoundRecorder1.GetFormattedTime(nDuration, False, False)
                    sTrackTitle = Me.AudioSoundRecorder1.CddbGetTrackTitle(nCdDriveIndex, i)

                    FieldValues(0) = sTrackNumber
                    FieldValues(1) = sTrackDuration
                    FieldValues(2) = sTrackTitle

                    Dim ListItem As New System.Windows.Forms.ListViewItem(FieldValues, -1)

                    Me.ListView_CdTracks.Items.Add(ListItem)
                    Me.ListView_CdTracks.Items.Item(i - 1).Checked = True

                    i += CShort(1)
                End While

                ' Reached only when the count is above 0, so row 0 exists.
                Me.ListView_CdTracks.Items.Item(0).Selected = True
                Me.ListView_CdTracks.Select()

            ElseIf nNumberOfTracks = -36 Then
                Me.PictureBox_CD.Image = My.Resources.cdripper_notready
                Me.PictureBox_CD.Text = ""
                AdjustDpiScale.AdjustPictureBoxDpiScale(Me.PictureBox_CD)
                ' The stop action uses the combo's SelectedIndex, not nCdDriveIndex. The only
                ' caller shown passes an index it has already matched to the selection.
                Me.AudioSoundRecorder1.CdPerformAction(CShort(Me.ComboBox_CDROM.SelectedIndex), AudioSoundRecorder.enumCdActions.cdaStop)

                Button_Step_Click(Me.Button_Step1, Nothing)
                Me.Button_Next1.Enabled = False
                ResetSteps()
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & "<FillNamedTracksList> code Failed", LogsSection.ErrorMsg)
        End Try


    End Sub

    ''' <summary>
    ''' Switching drives clears the disc display and the CDDB flag first. DoEvents lets pending
    ''' messages, such as repaints, run so the empty state shows before the track count is read, and
    ''' then the list is refilled.
    ''' </summary>
    Private Sub ComboBox_CDROM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_CDROM.SelectedIndexChanged
        Try
            ShowDiscInfo(DiscInfoType.Disc_Empty)
            Me.m_bCddbInfoAvailable = False
            My.Application.DoEvents()
            FillTracksList()
            Me.AudioSoundRecorder1.CdRemoveTraysStatus()
        Catch ex As Exception
            LogsForm_Add(ex.Message & "<ComboBox_CDROM_SelectedIndexChanged> code Failed", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the column 0 header sets every row's check to the opposite of the first row's. If
    ''' the first row is checked, all rows become unchecked; otherwise all become checked, even when
    ''' the checks were mixed. Other columns are ignored, and exceptions are swallowed without
    ''' logging.
    ''' </summary>
    Private Sub ListView_CdTracks_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView_CdTracks.ColumnClick

        Try
            Dim bCheckState As Boolean
            If e.Column = 0 Then
                Dim nItemCount As Integer
                Dim nRowIndex As Integer

                nItemCount = Me.ListView_CdTracks.Items.Count - 1
                nRowIndex = 0
                bCheckState = Me.ListView_CdTracks.Items.Item(0).Checked

                While nRowIndex <= nItemCount
                    Me.ListView_CdTracks.Items.Item(nRowIndex).Checked = Not bCheckState

                    nRowIndex += 1
                End While
            End If
        Catch ex As Exception
        End Try

    End Sub

#Region "Standard CD Ripping"

    ''' <summary>
    ''' Loads every caption from the localized resources and builds the window title from the
    ''' activation state.
    ''' </summary>
    Private Sub SetFormCtrlText()
        Try
            Me.Label_Author.Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_Author
            Dim LicenseTitle As String = "Rip Audio CD " & My.Resources.GlobalString.frmCDRipper_frmCDRipper_Activated_RipAudioCD
            ' The activation state is read again and stored each time captions are set.
            CDRipper.Activate.App_IsActivated = CDRipper.Activate.IsAppActivated()
            If CDRipper.Activate.App_IsActivated = CDRipper.Activate.LicenseReportType.Activated Then
            Else
                ' When the app is not Activated, the title is rebuilt by AjustCoupleofStringLenth
                ' from the prefix, the AppNonActivated text and a space.
                LicenseTitle = AjustCoupleofStringLenth(LicenseTitle, "Rip Audio CD ", My.Resources.GlobalString.AppNonActivated, " ")

            End If
            Me.Text = LicenseTitle
            Me.Label_ConvertTo.Text = My.Resources.GlobalString.SetFormCtrlText_ConvertTo
            Me.Label_Done.Text = My.Resources.GlobalString.SetFormCtrlText_Done

            Me.Button_OpenFolder.Text = My.Resources.GlobalString.OpenFolder

            Me.Label_Drive.Text = My.Resources.GlobalString.CDDVDDrive & ":"

            Me.Button_Close.Text = My.Resources.GlobalString.FrmFinished_FrmFinished_Load_Close

            Me.Label_Genre.Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_Genre

            Me.Label_Year.Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_Year


            ' Columns 0 to 2 follow the field order used by both fill methods: number, duration,
            ' then title or pathname.
            Me.ListView_CdTracks.Columns(0).Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_No
            Me.ListView_CdTracks.Columns(1).Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_Duration
            Me.ListView_CdTracks.Columns(2).Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Title


            Me.Button_Convert.Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_StartRip
            Me.Button_Stop.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Stop
            Me.Button_Eject.Text = My.Resources.GlobalString.Eject

            Me.Label_Album.Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_Album

            Me.Button_Step3.Text = My.Resources.GlobalString.SetFormCtrlText_RipCD

            Me.Label_Title_Panel1.Text = My.Resources.GlobalString.PleaseInsertAudioDiscIntoYourCDDVDDriveAndClickNext
            Me.Label_Title_Panel2.Text = My.Resources.GlobalString.PleaseSelectTheAudioTracksForConversion
            Me.Label_Title_Panel3.Text = My.Resources.GlobalString.PleaseChooseDestinationFolder

            Me.Button_Next1.Text = My.Resources.GlobalString.Button_Next
            Me.Button_Next2.Text = My.Resources.GlobalString.Button_Next

            Me.Button_Back2.Text = My.Resources.GlobalString.Back

            Me.Button_Step1.Text = My.Resources.GlobalString.SetFormCtrlText_CDDVD
            Me.Button_Step2.Text = My.Resources.GlobalString.SetFormCtrlText_AudioTracks

            Me.Label_Output.Text = My.Resources.GlobalString.frmDVDFormatSetting_frmDVDFormatSetting_Load_Destination
            Me.Button_OpenOutput.Text = My.Resources.GlobalString.frmDVDFormatSetting_frmDVDFormatSetting_Load_OpenFolder

        Catch ex As Exception
            LogsForm_Add(ex.Message & "<SetFormCtrlText> code Failed", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the current track's percentage onto a cumulative value in which each track takes 100
    ''' units, with CurrentTrackRipping counted from 1. For example, track 3 at 40% gives 40 + 2 *
    ''' 100 = 240.
    ''' </summary>
    Private Sub AudioSoundRecorder1_CdRippingPercentage(ByVal sender As Object, ByVal e As AudioSoundRecorder.CdRippingPercEventArgs)
        Me.TotalProgreesbar(e.nCdRippingPercentage + (Me.CurrentTrackRipping - 1) * 100, False)
    End Sub

    ''' <summary>
    ''' Extraction, normalization and encoding use the same formula, so each stage moves within the
    ''' same 100-unit band of the current track.
    ''' </summary>
    Private Sub AudioSoundRecorder1_CdRippingTrackExtractPercentage(ByVal sender As Object, ByVal e As AudioSoundRecorder.CdRippingPercEventArgs)
        Me.TotalProgreesbar(e.nCdRippingPercentage + (Me.CurrentTrackRipping - 1) * 100, False)
    End Sub

    Private Sub AudioSoundRecorder1_CdRippingNormalizePercentage(ByVal sender As Object, ByVal e As AudioSoundRecorder.CdRippingPercEventArgs)
        Me.TotalProgreesbar(e.nCdRippingPercentage + (Me.CurrentTrackRipping - 1) * 100, False)
    End Sub

    Private Sub AudioSoundRecorder1_CdRippingEncodePercentage(ByVal sender As Object, ByVal e As AudioSoundRecorder.CdRippingPercEventArgs)
        Me.TotalProgreesbar(e.nCdRippingPercentage + (Me.CurrentTrackRipping - 1) * 100, False)
    End Sub

    ''' <summary>
    ''' When ripping starts, this records the stage, locks the step buttons, swaps the output panel
    ''' for the progress panel, and sets the panel title to PleaseWait.
    ''' </summary>
    Private Sub AudioSoundRecorder1_CdRippingStarted(ByVal sender As Object, ByVal e As AudioSoundRecorder.CdRippingEventArgs)
        Me.CD_RippingStatus = RippingStatus.RippingStarted

        Me.TableLayoutPanel_Steps.Enabled = False
        Me.Panel_Progress.Visible = True
        Me.Panel_Output.Visible = False

        Me.Label_Title_Panel3.Text = My.Resources.GlobalString.PleaseWait
    End Sub

#End Region

End Class
