' Lets the user enter a video URL, checks the connection and the licence, asks a DownloadControl
' for the file names behind that URL, then downloads them one after another into a temp folder and
' passes each finished file to MediaTools. FormElementsStatus sets the controls from a FormStatus
' value. The Tag it writes on the download button decides whether a click starts or cancels.
' StartDownload analyzes the URL once and caches the name list in PlayList. Download_Completed
' then advances PlayListIndex and calls StartDownload again until the list is done, and closes the
' form. FrmDownload_Load creates Download and wires its events, so it must run before any start or
' close.
Imports System.ComponentModel

Public Class FrmDownload

#Region "Variables"
    ''' <summary>
    ''' Created in FrmDownload_Load; its progress, completion and log events feed the handlers
    ''' below.
    ''' </summary>
    Private Download As DownloadControl
    ''' <summary>
    ''' Set only when the form is closing, so errors raised while tearing down an active download
    ''' are logged or shown no more.
    ''' </summary>
    Private DownloadIsCancelled As Boolean = False
    ''' <summary>
    ''' Full temp path of the current item; Download_Completed swaps its extension to find the file
    ''' that was actually written.
    ''' </summary>
    Private DownloadFileName As String = ""
    Private TrialTotalDownload As Integer = 5
    ''' <summary>
    ''' True only in the Updating state, where FormClosing cancels every close request.
    ''' </summary>
    Private DoNotCloseForm As Boolean = False
    ''' <summary>
    ''' Newline-separated file names from GetInfo; an empty value means the URL has not been
    ''' analyzed yet.
    ''' </summary>
    Private PlayList As String
    ''' <summary>
    ''' Zero-based position of the item being downloaded within PlayList.
    ''' </summary>
    Private PlayListIndex As Integer = 0
    Private PlayListTotal As Integer = 0
#End Region

#Region "Voids"

    ''' <summary>
    ''' Each state sets every control it touches, so states can follow each other in any order
    ''' without leftovers.
    ''' </summary>
    Private Sub FormElementsStatus(Status As FormStatus)
        Try
            Select Case Status
                Case FormStatus.Idle
                    ' Only Idle runs the link-check timer, so the timer cannot re-enable the
                    ' button while a download or analysis is running.
                    Timer_CheckLink.Enabled = True
                    Label_Percent.Text = ""
                    Label_Percent.Visible = False
                    ProgressBar_Download.Visible = False
                    Button_Download.Text = My.Resources.GlobalString.FrmDownload_FrmDownload_Load_Download
                    ' Button_Download_Click reads this Tag to decide between starting and
                    ' cancelling.
                    Button_Download.Tag = "NotCancel"
                    Button_Download.Enabled = True
                    TextBox_URL.Enabled = True
                    DoNotCloseForm = False

                Case FormStatus.Downloading
                    Timer_CheckLink.Enabled = False
                    If PlayListTotal = 1 Then
                        Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_Downloading & " 0%"
                    Else
                        ' The label shows the one-based position, e.g. index 0 of 3 shows "1 (3)".
                        Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_DownloadingPlaylist & " " & PlayListIndex + 1.ToString & " (" & PlayListTotal.ToString & ")"
                    End If

                    Label_Percent.Visible = True
                    ' reset the progressbar back to 0 to show download is working on next file in playlist
                    ProgressBar_Download.Value = 0
                    ProgressBar_Download.Style = ProgressBarStyle.Blocks
                    ProgressBar_Download.Visible = True
                    Button_Download.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
                    Button_Download.Tag = "Cancel"
                    Button_Download.Enabled = True
                    TextBox_URL.Enabled = False
                    DoNotCloseForm = False

                Case FormStatus.Analyzing
                    Timer_CheckLink.Enabled = False
                    Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_Analyzing
                    Label_Percent.Visible = True
                    ' Marquee mode is used while the total is unknown; Downloading switches back
                    ' to Blocks so percentages can be shown.
                    ProgressBar_Download.MarqueeAnimationSpeed = 30
                    ProgressBar_Download.Style = ProgressBarStyle.Marquee
                    ProgressBar_Download.Visible = True
                    Button_Download.Enabled = False
                    TextBox_URL.Enabled = False
                    DoNotCloseForm = False
                Case FormStatus.Updating
                    Timer_CheckLink.Enabled = False
                    Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_Updating
                    Label_Percent.Visible = True
                    ProgressBar_Download.MarqueeAnimationSpeed = 30
                    ProgressBar_Download.Style = ProgressBarStyle.Marquee
                    ProgressBar_Download.Visible = True
                    Button_Download.Enabled = False
                    TextBox_URL.Enabled = False
                    DoNotCloseForm = True

            End Select

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns False only for a WebException; any other failure propagates to StartDownload's
    ''' handler.
    ''' </summary>
    Private Function CheckInternetConnection() As Boolean

        Try
            ' check if connection to the website is ok
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(My.MySettings.Default.URL_Home)
            Dim response As System.Net.WebResponse = request.GetResponse()
            ' Closing the response releases the connection; only reachability matters, not the
            ' content.
            response.Close()

        Catch ex As System.Net.WebException
            LogsForm_Add(ex.Message & " - Can't connect to the Internet.", LogsSection.ErrorMsg)
            Return False

        End Try

        Return True

    End Function

    Private Sub Button_Download_Click(sender As Object, e As EventArgs) Handles Button_Download.Click

        Try
            Select Case sender.Tag
                Case "NotCancel"
                    StartDownload()
                Case "Cancel"
                    ' Cancel comes first, then Idle, then Close; FormClosing then finds the
                    ' download no longer busy.
                    Download.Cancel(False)
                    FormElementsStatus(FormStatus.Idle)
                    Me.Close() ' FormClosing disposes it; Mono leaves the owner disabled after a bare Dispose
            End Select
        Catch ex As Exception
            ' Suppresses the message when the form is already closing.
            If DownloadIsCancelled = False Then
                FormElementsStatus(FormStatus.Idle)
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                LogsForm_Add(ex.Message & " - Download Button Click Error", LogsSection.ErrorMsg)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' StartAt 0 means a start by the user, and the trial reminder runs only then.
    ''' Download_Completed passes the next index (always 1 or more), which skips the reminder and
    ''' reuses the cached PlayList.
    ''' </summary>
    Private Sub StartDownload(Optional StartAt As Integer = 0)

        Try
            If CheckInternetConnection() = True Then

                Dim URL As String = TextBox_URL.Text
                Dim ID As String = ""

                If URL.Length < 12 Then
                    MessageBox.Show(My.Resources.GlobalString.FrmDownload_StartDownload_TheURLIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                ' OK opens activation and goes on only if activation now succeeds; Cancel aborts;
                ' any other reminder result goes on with the download.
                If App_IsActivated <> LicenseReportType.Activated And StartAt = 0 Then
                    Dim Reminder As DialogResult = New FrmTrialReminder().ShowDialog(Me)
                    If Reminder = DialogResult.OK Then
                        My.Forms.FrmActivate.ShowDialog(Me)
                        If IsAppActivated() <> LicenseReportType.Activated Then Exit Sub
                    ElseIf Reminder = DialogResult.Cancel Then
                        Exit Sub
                    End If
                End If

                If PlayList = "" Then
                    FormElementsStatus(FormStatus.Analyzing)

                    ' The analysis runs only for a fresh URL; later items reuse this cached text.
                    PlayList = Download.GetInfo(DownloadControl.DownloadInfo.FileName, URL, ID)

                    Dim FileInfo() As String
                    FileInfo = Split(PlayList, vbNewLine)

                    ' An empty first name means no information came back, so the state is reset to
                    ' force a new analysis on the next attempt.
                    If Trim(FileInfo(0)) = "" Then
                        If DownloadIsCancelled = False Then
                            FormElementsStatus(FormStatus.Idle)
                            MessageBox.Show(My.Resources.GlobalString.FrmDownload_StartDownload_FailedToObtainVideoInformation, "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            LogsForm_Add("the URL " & URL & " isn't valid.", LogsSection.ErrorMsg)
                            TextBox_URL.SelectAll()
                            TextBox_URL.Focus()
                            PlayList = ""
                            PlayListTotal = 0
                            PlayListIndex = 0
                        End If
                        Exit Sub
                    End If

                    ' One less than the pieces, because a trailing newline leaves an empty last
                    ' piece: "a\r\nb\r\n" splits into 3 and gives a total of 2.
                    PlayListTotal = FileInfo.Count - 1
                    PlayListIndex = 0
                End If

                If DownloadIsCancelled = False Then
                    Dim PlayListFiles() As String = Split(PlayList, vbNewLine)

                    If StartAt <> 0 Then PlayListIndex = StartAt

                    ' Removes stray line feeds left inside a name; a blank entry starts nothing.
                    Dim name As String = Replace(PlayListFiles(PlayListIndex), vbLf, "", 1, -1, CompareMethod.Text)
                    If Trim(name) <> "" Then

                        Dim TempFolder As String = IO.Path.Combine(IO.Path.GetTempPath, My.MySettings.Default.TempFolder)

                        ' Check if the download temp folder exist, if not create it
                        If My.Computer.FileSystem.DirectoryExists(TempFolder) = False Then
                            My.Computer.FileSystem.CreateDirectory(TempFolder)
                        End If

                        ' The counter is stored as text; Val turns a non-numeric value into 0, so
                        ' it then becomes "1".
                        My.MySettings.Default.DownloadTime = CStr(Val(My.MySettings.Default.DownloadTime) + 1)

                        DownloadFileName = IO.Path.Combine(TempFolder, name)

                        If PlayListTotal = 1 Then
                            ' A single item passes an empty position; a playlist item passes its
                            ' one-based position.
                            Download.Start(URL, DownloadFileName, ID, "")
                        Else
                            Download.Start(URL, DownloadFileName, ID, PlayListIndex + 1.ToString)
                        End If

                        FormElementsStatus(FormStatus.Downloading)

                    End If
                End If

            Else

                MessageBox.Show(My.Resources.GlobalString.FrmDownload_StartDownload_YouNeedToBeConnectedToTheInternet, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

        Catch ex As Exception
            ' Playlist state is cleared even when the message is suppressed, so any retry analyzes
            ' the URL again.
            If DownloadIsCancelled = False Then
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                LogsForm_Add(ex.Message & " - Check Internet Connectivity", LogsSection.ErrorMsg)
                FormElementsStatus(FormStatus.Idle)
            End If
            PlayList = ""
            PlayListTotal = 0
            PlayListIndex = 0
        End Try

    End Sub

    Private Sub FrmDownload_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' Blocks closing only while updating; other states let closing cancel the download.
            If DoNotCloseForm = True Then
                e.Cancel = True
                Exit Sub
            End If

            ' Set before Cancel so that errors raised by the cancellation are not shown to the
            ' user.
            DownloadIsCancelled = True

            'cancel download process
            If Download.IsBusy() = True Then Download.Cancel(False)
            Timer_CheckLink.Enabled = False
            ' Disposes explicitly; the Cancel path in Button_Download_Click relies on this when it
            ' calls Close.
            Me.Dispose()

        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Download Form Closing error", LogsSection.ErrorMsg)
        End Try

    End Sub

    Private Sub FrmDownload_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub FrmDownload_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call AdjustDpiScale.AdjustControlImagesDpiScale(Me)
            Download = New DownloadControl()

            AddHandler Download.Download_Progress, AddressOf Download_ProgressChanged
            AddHandler Download.Download_Completed, AddressOf Download_Completed
            AddHandler Download.Download_Log, AddressOf Download_Log
            FormElementsStatus(FormStatus.Idle)

            Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AddURLMenu

            If InStr(Clipboard.GetText, "http://", CompareMethod.Text) <> 0 Or InStr(Clipboard.GetText, "https://", CompareMethod.Text) <> 0 Then
                TextBox_URL.Text = Clipboard.GetText
                Label_Example.Visible = False
            End If

            Button_Download.Text = My.Resources.GlobalString.FrmDownload_FrmDownload_Load_Download
            Label_URL.Text = My.Resources.GlobalString.FrmDownload_FrmDownload_Load_EnterTheURLOfTheVideoYouWantToDownload

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            LogsForm_Add(ex.Message & " - Download form load error", LogsSection.ErrorMsg)
        End Try

    End Sub

    Private Sub Download_Log(LogString As String)
        Try

            LogsForm_Add(LogString, LogsSection.DownloadLog)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A cancelled run does nothing here; closing or the cancel button has already reset the form.
    ''' </summary>
    Private Sub Download_Completed(sender As Object, e As RunWorkerCompletedEventArgs)

        Try
            If e.Cancelled = False Then

                If PlayListTotal = 1 Then
                    Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_Downloading & " 100 %"
                Else
                    Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_DownloadingPlaylist & " " & PlayListIndex + 1.ToString & " (" & PlayListTotal.ToString & ")"
                End If

                ProgressBar_Download.Value = 100
                ' The downloader may write any of these containers, so each is probed:
                ' temp\clip.webm is checked as temp\clip.avi, temp\clip.wmv and so on.
                Dim allExtension() As String = Split(".avi|.wmv|.mpg|.mpeg|.mp4|.m4v|.mov|.flv|.3gp|.3g2|.webm|.vob|.mts", "|", -1, CompareMethod.Text)
                For index As Integer = 0 To UBound(allExtension)
                    Dim nextFile As String = IO.Path.ChangeExtension(DownloadFileName, allExtension(index))
                    If My.Computer.FileSystem.FileExists(nextFile) = True Then
                        ' add all files
                        MediaTools.AddFile(Split(nextFile, "|", -1, CompareMethod.Text), True)
                    End If
                Next index

                ' if this was a playlist, continue to download the rest of the video
                If PlayListIndex + 1 >= PlayListTotal Then
                    ' With a total of 3, finishing index 2 gives 3 >= 3 and closes; finishing
                    ' index 0 moves to index 1.
                    FormElementsStatus(FormStatus.Idle)
                    Me.Close()
                Else
                    'lets download the next playlist video
                    PlayListIndex += 1
                    ' PlayListIndex is at least 1 here, so StartDownload treats this as a
                    ' continuation.
                    StartDownload(PlayListIndex)
                End If

            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & "- Download Completed Error", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Download_ProgressChanged(sender As Object, e As ProgressChangedEventArgs)
        Try
            Dim PercentDone As Integer

            PercentDone = e.ProgressPercentage

            ' ProgressBar.Value throws outside its 0–100 range, so -5 becomes 0 and 130 becomes
            ' 100.
            If PercentDone < 0 Then

                PercentDone = 0

            Else

                If PercentDone > 100 Then PercentDone = 100

            End If

            ProgressBar_Download.Value = PercentDone

            If PlayListTotal = 1 Then
                Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_Downloading & " " & PercentDone.ToString & " %"
            Else
                Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_DownloadingPlaylist & " " & PlayListIndex + 1.ToString & " (" & PlayListTotal.ToString & ") " & PercentDone.ToString & " %"
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Download Progress Changed Error", LogsSection.ErrorMsg)
        End Try

    End Sub

    Private Sub Timer_CheckLink_Tick(sender As Object, e As EventArgs) Handles Timer_CheckLink.Tick
        Try
            ' Changes the button only when its state disagrees with the text, so ticks with
            ' nothing to change touch no controls.
            If Trim(TextBox_URL.Text) = "" And Button_Download.Enabled = True Then
                Button_Download.Enabled = False
                Label_Example.Visible = True
            ElseIf Not Trim(TextBox_URL.Text) = "" And Button_Download.Enabled = False Then
                Button_Download.Enabled = True
                Label_Example.Visible = False
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Timer CheckLink Error.", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub TextBox_URL_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox_URL.KeyDown
        ' Enter acts like the download button, but only when some URL text is present.
        If e.KeyCode = Keys.Enter And Trim(TextBox_URL.Text) <> "" Then
            StartDownload()
        End If

    End Sub
#End Region

#Region "Enum"
    ''' <summary>
    ''' Updating is the only state that blocks closing of the form.
    ''' </summary>
    Enum FormStatus
        Idle
        Downloading
        Analyzing
        Updating
    End Enum
#End Region

End Class
