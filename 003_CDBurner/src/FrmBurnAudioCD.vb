Imports System.ComponentModel
Imports System.IO
Imports IMAPI2.Interop

''' <summary>
''' The main form: a list of audio files is burned, track at once, as an audio CD on the chosen
''' recorder. Each file is first decoded by ffmpeg to CD audio in the temp folder.
''' </summary>
Public Class FrmBurnAudioCD

    ''' <summary>
    ''' An animation on PictureBox_Training. UpdateCapacity starts it while the track list is empty
    ''' and hides it otherwise.
    ''' </summary>
    Private TrainingMotion As TrainingMotionImage
    ''' <summary>Playing time the disc in the recorder can still take, in seconds; 0 with no writable disc.</summary>
    Private MediaSeconds As Double = 0
    ''' <summary>The files of the burn, in list order, read by backgroundBurnWorker.</summary>
    Private BurnFiles As New List(Of String)

    ''' <summary>
    ''' Everything runs inside one Try. A failure is logged and skips the rest, so the recorder list
    ''' can end up partly filled with nothing selected.
    ''' </summary>
    Private Sub FrmBurnAudioCD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Original_OS_Language = My.Application.UICulture.Name
            TrainingMotion = New TrainingMotionImage(PictureBox_Training, TrainingMotionImage.DirectionType.DownUp, 10, 2000, 40)

            'Check if the application is activated
            Global.CDBurner.Activate.App_IsActivated = Global.CDBurner.Activate.IsAppActivated()
            ' The title is built in steps: the base text, then a suffix when not activated, then
            ' "(Admin)" in admin mode.
            Me.Text = My.Resources.GlobalString.FrmBurnAudioCD_FrmBurnAudioCD_Activated_BurnAudioCD
            If Global.CDBurner.Activate.App_IsActivated <> Global.CDBurner.Activate.LicenseReportType.Activated Then
                Me.Text += " - " + My.Resources.GlobalString.AppNonActivated
            End If
            If AdminMode Then Me.Text += " (Admin)"

            SetFormCtrlText()
            SkinColors.SkinColor_Update(Me)
            AdjustDpiScale.AdjustControlImagesDpiScale(Me)

            'List the recorders
            Dim discMaster As New MsftDiscMaster2
            ' The disc master lists recorder IDs. Each initialized recorder object itself becomes
            ' a list item, and devicesComboBox_Format supplies its text.
            For Each uniqueRecorderId As String In discMaster
                Dim discRecorder2 As New MsftDiscRecorder2
                discRecorder2.InitializeDiscRecorder(uniqueRecorderId)
                devicesComboBox.Items.Add(discRecorder2)
            Next
            ' The placeholder is a String, so TryCast in the other handlers yields Nothing and
            ' DetectMedia reports no disc.
            If devicesComboBox.Items.Count = 0 Then
                devicesComboBox.Items.Add(My.Resources.GlobalString.FrmBurnAudioCD_MainForm_Load_NoCDRecorderAvailable)
            End If
            ' Moving from -1 to 0 raises SelectedIndexChanged. That runs the support check and
            ' DetectMedia, which gives the first capacity display.
            devicesComboBox.SelectedIndex = 0
        Catch ex As Exception
            ' Log entries end with the method name in brackets, as in the other handlers.
            LogsForm_Add(ex.Message & "(FrmBurnAudioCD_Load)")
        End Try
    End Sub

    Private Sub SetFormCtrlText()
        Label_DiscRecorder.Text = My.Resources.GlobalString.FrmBurnAudioCD_MainForm_Load_DiscRecorder
        Button_AddAudio.Text = My.Resources.GlobalString.FrmMain_Buttons_ClickAction_AddAudio
        Button_AddAudio.Image = My.Resources.add
        Button_Remove.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_RemoveMenu
        Button_Remove.Image = My.Resources.remove
        Button_RemoveAll.Text = My.Resources.GlobalString.FrmBurnAudioCD_SetFormCtrlText_RemoveAll
        Button_RemoveAll.Image = My.Resources.burn_audio_removeall
        Button_MoveUp.Text = My.Resources.GlobalString.FrmBurnAudioCD_MainForm_Load_MoveUp
        Button_MoveUp.Image = My.Resources.move_up
        Button_MoveDown.Text = My.Resources.GlobalString.FrmBurnAudioCD_MainForm_Load_MoveDown
        Button_MoveDown.Image = My.Resources.move_down
        Button_Burn.Text = My.Resources.GlobalString.FrmBurnAudioCD_MainForm_Load_Burn
        Button_Burn.Image = My.Resources.burn
        Button_Back.Text = My.Resources.GlobalString.FrmBurnAudioCD_MainForm_Load_Back
        Button_Back.Image = My.Resources.burn_audio_back
        Button_Finish.Text = My.Resources.GlobalString.BurnDisc_Finish
        Button_Finish.Image = My.Resources.burn_audio_finish
        PictureBox_Training.Image = My.Resources.burn_audio_training
    End Sub

    ''' <summary>
    ''' A report is sent only when the setting's text is exactly "True".
    ''' </summary>
    Private Sub FrmBurnAudioCD_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Send a utilisation report
        If My.Settings.SendReport = "True" Then
            MainModule.SendReport()
        End If
    End Sub

#Region "Recorder"

    ''' <summary>
    ''' Display text is the first volume path followed by the product ID in brackets. The
    ''' placeholder string keeps its own text.
    ''' </summary>
    Private Sub devicesComboBox_Format(sender As Object, e As ListControlConvertEventArgs) Handles devicesComboBox.Format
        Dim discRecorder As MsftDiscRecorder2 = TryCast(e.ListItem, MsftDiscRecorder2)
        If discRecorder IsNot Nothing Then e.Value = discRecorder.VolumePathNames(0) & " [" & discRecorder.ProductId & "]"
    End Sub

    Private Sub devicesComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles devicesComboBox.SelectedIndexChanged
        Dim discRecorder As MsftDiscRecorder2 = TryCast(devicesComboBox.SelectedItem, MsftDiscRecorder2)
        Try
            ' An unsupported recorder only triggers a warning. It stays selected, and DetectMedia
            ' still runs below.
            If discRecorder IsNot Nothing AndAlso Not New MsftDiscFormat2TrackAtOnce().IsRecorderSupported(discRecorder) Then
                MessageBox.Show(My.Resources.GlobalString.frmBurnDisc_devicesComboBox_SelectedIndexChanged_RecorderNotSupported, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            MessageBox.Show(My.Resources.GlobalString.frmBurnDisc_devicesComboBox_SelectedIndexChanged_ErrorGettingSupportedTypes & vbCrLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        DetectMedia()
    End Sub

    ''' <summary>Reads the free playing time of the disc in the chosen recorder; False when there is no writable disc.</summary>
    Private Function DetectMedia() As Boolean
        Dim discRecorder As MsftDiscRecorder2 = TryCast(devicesComboBox.SelectedItem, MsftDiscRecorder2)
        MediaSeconds = 0
        Try
            Dim trackAtOnce As New MsftDiscFormat2TrackAtOnce
            If discRecorder IsNot Nothing AndAlso trackAtOnce.IsCurrentMediaSupported(discRecorder) Then
                ' The recorder is set so the free-sector count below refers to this drive. For
                ' example, 360000 free sectors give 4800 s, shown as 80:00.
                trackAtOnce.Recorder = discRecorder
                ' A CD plays 75 sectors a second.
                MediaSeconds = trackAtOnce.FreeSectorsOnMedia / 75
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "(DetectMedia)")
        End Try
        ' The label stays empty while a disc with room is present, and shows the insert-disc
        ' prompt otherwise.
        Label_Media.Text = IIf(MediaSeconds > 0, "", My.Resources.GlobalString.frmBurnDisc_DetectMedia_PleaseInsertAWritableDiscIntoDrive)
        ' Refreshes the capacity line and the Burn button against the new MediaSeconds.
        UpdateCapacity()
        Return MediaSeconds > 0
    End Function

#End Region

#Region "Track list"

    Private Sub Buttons_ClickAction(sender As Object, e As EventArgs) Handles Button_AddAudio.Click, Button_Remove.Click, Button_RemoveAll.Click, Button_MoveUp.Click, Button_MoveDown.Click
        If sender Is Button_AddAudio Then
            ' The flag is cleared while the file dialog is open and set again afterwards, so a
            ' second click in the meantime does nothing.
            If Not AllowToAddFile Then Exit Sub
            AllowToAddFile = False
            OpenFileDialog_Audio.Filter = BurnAudioCD_Input
            OpenFileDialog_Audio.InitialDirectory = My.Settings.History_OpenAudioFolder
            If OpenFileDialog_Audio.ShowDialog(Me) = DialogResult.OK Then
                ' Remembers the folder of the first selected file for the next dialog.
                My.Settings.History_OpenAudioFolder = Path.GetDirectoryName(OpenFileDialog_Audio.FileName)
                AddFiles(OpenFileDialog_Audio.FileNames)
            End If
            AllowToAddFile = True
        ElseIf sender Is Button_Remove Then
            For Each Item As ListViewItem In ListView_Tracks.SelectedItems
                Item.Remove()
            Next
        ElseIf sender Is Button_RemoveAll Then
            ListView_Tracks.Items.Clear()
        ElseIf ListView_Tracks.SelectedItems.Count > 0 Then
            Dim Item As ListViewItem = ListView_Tracks.SelectedItems(0)
            ' Up gives -1 and down gives +1. The first track moving up gets -1, which the bounds
            ' test below rejects.
            Dim NewIndex As Integer = Item.Index + IIf(sender Is Button_MoveUp, -1, 1)
            If NewIndex >= 0 And NewIndex < ListView_Tracks.Items.Count Then
                Item.Remove()
                ' The item is removed and inserted at the new index, then selected again so
                ' repeated clicks keep moving the same track.
                ListView_Tracks.Items.Insert(NewIndex, Item)
                Item.Selected = True
            End If
        End If
        ' Every action ends here, so the track count, total length and Burn button stay current.
        UpdateCapacity()
    End Sub

    ''' <summary>Adds each file that holds audio as a track (its path in Name, its length in seconds in Tag).</summary>
    Friend Sub AddFiles(ByVal FileNames As String())
        For Each FileName As String In FileNames
            Dim Length As Double = GetAudioLength(FileName)
            If Length <= 0 Then
                MessageBox.Show(My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_CanNotOpenThisFile & FileName, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Continue For
            End If
            ' The full path becomes the item's key (Name), which the burn reads back, and the file
            ' name alone is the visible text.
            Dim Item As ListViewItem = ListView_Tracks.Items.Add(FileName, Path.GetFileName(FileName), "")
            Item.SubItems.Add(FormatLength(Length))
            Item.Tag = Length
        Next
        UpdateCapacity()
    End Sub

    ''' <summary>Length in seconds as ffprobe reads it; 0 when the file can't be read.</summary>
    Private Function GetAudioLength(ByVal FileName As String) As Double
        Try
            ' With csv=p=0, ffprobe prints only the container's duration in seconds, such as
            ' "215.320000".
            Dim Info As New ProcessStartInfo("ffprobe", "-v error -select_streams a:0 -show_entries format=duration -of csv=p=0 """ & FileName & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .CreateNoWindow = True}
            Using Probe As Process = Process.Start(Info)
                ' Standard output is read to the end before WaitForExit, so the process cannot
                ' stall on a full pipe.
                Dim Output As String = Probe.StandardOutput.ReadToEnd
                Probe.WaitForExit()
                ' Val reads a dot decimal whatever the culture, so "215.320000" gives 215.32. Text
                ' such as "N/A" or empty output gives 0.
                Return Val(Output)
            End Using
        Catch ex As Exception
            LogsForm_Add(ex.Message & "(GetAudioLength)")
            ' A failure to start ffprobe is logged and counts as an unreadable file.
            Return 0
        End Try
    End Function

    Private Function FormatLength(ByVal Seconds As Double) As String
        ' Minutes are not wrapped into hours. For example, 215.32 s gives Int(3.59) = 3 and
        ' Int(35.32) = 35, shown as "03:35", and 6000 s gives "100:00".
        Return Int(Seconds / 60).ToString("00") & ":" & Int(Seconds Mod 60).ToString("00")
    End Function

    ''' <summary>Shows the number of tracks and their length against the disc; Burn only while they fit.</summary>
    Friend Sub UpdateCapacity()
        Dim TotalSeconds As Double = 0
        For Each Item As ListViewItem In ListView_Tracks.Items
            ' Tag holds the Double length stored by AddFiles.
            TotalSeconds += Item.Tag
        Next
        Dim Count As Integer = ListView_Tracks.Items.Count
        ' The track count takes the singular word only when it is exactly 1.
        Label_Capacity.Text = Count & " " & IIf(Count = 1, My.Resources.GlobalString.FrmBurnAudioCD_UpdateCapacity_Track, My.Resources.GlobalString.FrmBurnAudioCD_UpdateCapacity_Tracks) & " - " & FormatLength(TotalSeconds) & " / " & FormatLength(MediaSeconds)
        ' Burn is enabled only for a non-empty list that fits the disc. With no disc, MediaSeconds
        ' is 0, so it stays disabled. For example, 79:50 of tracks fits 80:00.
        Button_Burn.Enabled = Count > 0 And TotalSeconds <= MediaSeconds
        If Count = 0 Then TrainingMotion.Start() Else TrainingMotion.Hide()
    End Sub

#End Region

#Region "Burn"

    Private Sub Button_Burn_Click(sender As Object, e As EventArgs) Handles Button_Burn.Click
        ' Or evaluates both tests. Either an empty list or a burn already running stops the click.
        If ListView_Tracks.Items.Count = 0 Or backgroundBurnWorker.IsBusy Then Exit Sub
        ' Checks the disc again right before burning, because it may have changed since the list
        ' was built.
        If Not DetectMedia() Then
            MessageBox.Show(My.Resources.GlobalString.frmBurnDisc_DetectMedia_PleaseInsertAWritableDiscIntoDrive, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' A trial user sees the reminder first: Retry opens the activation, Cancel (window closed)
        ' stops, and the burn goes on after Continue or the activation.
        If Global.CDBurner.Activate.App_IsActivated <> Global.CDBurner.Activate.LicenseReportType.Activated Then
            Select Case New FrmTrialReminder().ShowDialog(Me)
                Case DialogResult.Retry
                    My.Forms.FrmActivate.ShowDialog(Me)
                Case DialogResult.Cancel
                    Exit Sub
            End Select
        End If

        ' The paths are copied in list order here, so the worker reads BurnFiles and never touches
        ' the ListView.
        BurnFiles.Clear()
        For Each Item As ListViewItem In ListView_Tracks.Items
            BurnFiles.Add(Item.Name)
        Next
        ' Only the recorder's ID is passed. The worker builds its own recorder object from it. The
        ' first reports carry the Preparing task.
        Dim Data As New BurnData With {.uniqueRecorderId = CType(devicesComboBox.SelectedItem, MsftDiscRecorder2).ActiveDiscRecorder, .totalTracks = BurnFiles.Count, .task = BURN_MEDIA_TASK.BURN_MEDIA_TASK_PREPARING}

        ' The burn page opens without Back or Finish; RunWorkerCompleted shows them.
        ShowBurnPage(My.Resources.disc_rotate_laser, "", False)
        ProgressBar_Burn.Value = 0
        WaitForm_Show(Me, 100)
        backgroundBurnWorker.RunWorkerAsync(Data)
    End Sub

    ''' <summary>
    ''' Swaps the track panel for the burn panel. Done controls whether Back and Finish are shown.
    ''' </summary>
    Private Sub ShowBurnPage(ByVal Image As Image, ByVal Status As String, ByVal Done As Boolean)
        PictureBox_Disc.Image = Image
        AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_Disc)
        Label_BurnStatus.Text = Status
        Button_Back.Visible = Done
        Button_Finish.Visible = Done
        Panel_Burn.Visible = True
        Panel_Tracks.Visible = False
    End Sub

    Private Sub Button_Page_Click(sender As Object, e As EventArgs) Handles Button_Back.Click, Button_Finish.Click
        ' Finish starts a new disc; Back keeps the tracks for another burn.
        If sender Is Button_Finish Then ListView_Tracks.Items.Clear()
        Panel_Tracks.Visible = True
        Panel_Burn.Visible = False
        ' Re-reads the disc, which also refreshes the capacity line for the tracks that remain.
        DetectMedia()
    End Sub

    ''' <summary>Decodes every file to CD audio in the temp folder, then writes them as tracks in list order.</summary>
    Private Sub backgroundBurnWorker_DoWork(sender As Object, e As DoWorkEventArgs) Handles backgroundBurnWorker.DoWork
        Dim Data As BurnData = e.Argument
        Dim TrackFiles As New List(Of String)
        Try
            ' Every track is decoded before anything is written, so a bad file fails before the
            ' disc is prepared.
            Dim Folder As String = Create_TempFolder()
            For i As Integer = 0 To BurnFiles.Count - 1
                ' Cancel is checked before each decode. Exit Sub still runs the outer Finally,
                ' which deletes the tracks decoded so far.
                If WaitForm_PushedCancel Then e.Cancel = True : Exit Sub
                Data.filename = BurnFiles(i)
                Data.currentTrackNumber = i + 1
                ' Progress 0 with the Preparing task shows the track number while the progress bar
                ' stays at 0.
                backgroundBurnWorker.ReportProgress(0, Data)
                ' The path is added before decoding, so the Finally also deletes a partly written
                ' track. The first track is "track1.pcm".
                TrackFiles.Add(Path.Combine(Folder, "track" & (i + 1).ToString & ".pcm"))
                ' A decoding failure throws out of DoWork and reaches RunWorkerCompleted as
                ' e.Error.
                DecodeToCDAudio(BurnFiles(i), TrackFiles(i))
            Next

            ' From here on every report is treated as writing, which fills the progress bar.
            Data.task = BURN_MEDIA_TASK.BURN_MEDIA_TASK_WRITING
            Dim discRecorder As New MsftDiscRecorder2
            discRecorder.InitializeDiscRecorder(Data.uniqueRecorderId)
            ' ClientName names this program to the recorder while the disc is in use.
            Dim trackAtOnce As New MsftDiscFormat2TrackAtOnce With {.Recorder = discRecorder, .ClientName = My.Application.Info.ProductName}
            ' The Update event is raised on this worker thread while AddAudioTrack runs.
            AddHandler trackAtOnce.Update, AddressOf trackAtOnce_Update
            ' PrepareMedia must precede the first AddAudioTrack, and the Finally below always
            ' pairs it with ReleaseMedia.
            trackAtOnce.PrepareMedia()
            Try
                For i As Integer = 0 To TrackFiles.Count - 1
                    ' Cancel is also checked between tracks. Exit Sub passes through both Finally
                    ' blocks, so the disc is released and the temp tracks are deleted.
                    If WaitForm_PushedCancel Then e.Cancel = True : Exit Sub
                    Data.filename = BurnFiles(i)
                    Data.currentTrackNumber = i + 1
                    backgroundBurnWorker.ReportProgress(0, Data)
                    ' Each decoded file stays open only while its track is written.
                    Using Track As FileStream = File.OpenRead(TrackFiles(i))
                        trackAtOnce.AddAudioTrack(Track)
                    End Using
                Next
            Catch ex As OperationCanceledException
                ' An OperationCanceledException is reported as a cancelled burn rather than an
                ' error.
                e.Cancel = True
            Finally
                trackAtOnce.ReleaseMedia()
            End Try
        Finally
            ' Each decoded track that still exists is deleted, whether the burn finished, failed
            ' or was cancelled.
            For Each TrackFile As String In TrackFiles
                If File.Exists(TrackFile) Then File.Delete(TrackFile)
            Next
        End Try
    End Sub

    ''' <summary>ffmpeg decodes the file to CD audio: raw 44.1 kHz, 16-bit, stereo samples.</summary>
    Private Sub DecodeToCDAudio(ByVal FileName As String, ByVal TrackFile As String)
        ' -nostdin keeps ffmpeg from waiting on input, -y overwrites the target, -vn drops video,
        ' and s16le writes headerless samples.
        Dim Info As New ProcessStartInfo("ffmpeg", "-nostdin -v error -y -i """ & FileName & """ -vn -f s16le -acodec pcm_s16le -ar 44100 -ac 2 """ & TrackFile & """") With {.UseShellExecute = False, .RedirectStandardError = True, .CreateNoWindow = True}
        Using Decoder As Process = Process.Start(Info)
            ' Standard error is read to the end before waiting, so a full pipe cannot block
            ' ffmpeg.
            Dim ErrorText As String = Decoder.StandardError.ReadToEnd
            Decoder.WaitForExit()
            ' A non-zero exit becomes an IOException that carries the file name and ffmpeg's error
            ' text.
            If Decoder.ExitCode <> 0 Then Throw New IOException(My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_CanNotOpenThisFile & FileName & vbCrLf & ErrorText)
        End Using
    End Sub

    ''' <summary>Raised by the recorder while it writes a track (on the worker's thread).</summary>
    Private Sub trackAtOnce_Update(ByVal sender As Object, ByVal progress As Object)
        ' Cancelling here stops the track being written, and no progress is reported for it.
        If WaitForm_PushedCancel Then
            CType(sender, MsftDiscFormat2TrackAtOnce).CancelAddTrack()
            Exit Sub
        End If
        Dim eventArgs As IDiscFormat2TrackAtOnceEventArgs = progress
        ' CurrentTrackNumber starts at 1, so subtracting 1 gives the index into BurnFiles.
        Dim Data As New BurnData With {.uniqueRecorderId = CType(sender, MsftDiscFormat2TrackAtOnce).Recorder.ActiveDiscRecorder, .totalTracks = BurnFiles.Count, .task = BURN_MEDIA_TASK.BURN_MEDIA_TASK_WRITING,
            .filename = BurnFiles(eventArgs.CurrentTrackNumber - 1), .currentTrackNumber = eventArgs.CurrentTrackNumber, .currentAction = eventArgs.CurrentAction,
            .elapsedTime = eventArgs.ElapsedTime, .remainingTime = eventArgs.RemainingTime, .startLba = eventArgs.StartLba, .sectorCount = eventArgs.SectorCount,
            .lastReadLba = eventArgs.LastReadLba, .lastWrittenLba = eventArgs.LastWrittenLba, .totalSystemBuffer = eventArgs.TotalSystemBuffer,
            .usedSystemBuffer = eventArgs.UsedSystemBuffer, .freeSystemBuffer = eventArgs.FreeSystemBuffer}
        ' Gives the current track's percentage. For example, startLba 0, lastWrittenLba 5000 and
        ' sectorCount 20000 give 25. Max(1, ...) avoids dividing by 0 when the count is 0.
        backgroundBurnWorker.ReportProgress(CInt(100 * (Data.lastWrittenLba - Data.startLba) / Math.Max(1, Data.sectorCount)), Data)
    End Sub

    Private Sub backgroundBurnWorker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles backgroundBurnWorker.ProgressChanged
        Dim Data As BurnData = e.UserState
        Dim Status As String = Data.currentTrackNumber & "/" & Data.totalTracks & " " & My.Resources.GlobalString.FrmBurnAudioCD_UpdateCapacity_Tracks
        ' Gives the overall percentage across tracks by integer division. For example, track 2 of
        ' 3 at 50% gives (100 + 50) \ 3 = 50, and the last track at 100% gives 100.
        Dim Percent As Integer = (100 * (Data.currentTrackNumber - 1) + e.ProgressPercentage) \ Data.totalTracks
        If Data.task = BURN_MEDIA_TASK.BURN_MEDIA_TASK_WRITING Then
            ' While writing, 100 or more reads as completed and anything lower is shown as a
            ' percentage.
            If e.ProgressPercentage >= 100 Then
                Status &= " " & My.Resources.GlobalString.frmBurnDisc_backgroundBurnWorker_ProgressChanged_Completed
            Else
                Status &= " - " & e.ProgressPercentage & "% " & My.Resources.GlobalString.frmBurnDisc_backgroundBurnWorker_ProgressChanged_Complete
            End If
        End If
        Label_BurnStatus.Text = Path.GetFileName(Data.filename) & vbCrLf & Status
        ' Preparing reports carry track 1..n with 0%, so the bar is held at 0 until writing
        ' starts.
        ProgressBar_Burn.Value = IIf(Data.task = BURN_MEDIA_TASK.BURN_MEDIA_TASK_WRITING, Percent, 0)
        WaitForm_Update(Path.GetFileName(Data.filename), Status, Percent)
    End Sub

    Private Sub backgroundBurnWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles backgroundBurnWorker.RunWorkerCompleted
        ' The wait form is hidden first so the result page is not covered.
        WaitForm_Hide()
        If e.Error IsNot Nothing Then
            LogsForm_Add(e.Error.Message & "(backgroundBurnWorker)")
            ShowBurnPage(My.Resources.burn_audio_disc_error, My.Resources.GlobalString.frmBurnDisc_backgroundBurnWorker_RunWorkerCompleted_AnErrorOccurredDuringProcessing & vbCrLf & e.Error.Message, True)
        ElseIf e.Cancelled Then
            ShowBurnPage(My.Resources.burn_audio_disc_idle, My.Resources.GlobalString.frmBurnDisc_backgroundBurnWorker_RunWorkerCompleted_OperationCancelled, True)
        Else
            ShowBurnPage(My.Resources.burn_audio_disc_finished, My.Resources.GlobalString.frmBurnDisc_backgroundBurnWorker_RunWorkerCompleted_BurnedProcessCompletedSuccessfully, True)
        End If
        ' Back stays visible for every outcome, but Finish, which clears the list, appears only
        ' after a successful burn.
        Button_Finish.Visible = e.Error Is Nothing And Not e.Cancelled
    End Sub

#End Region

End Class
