Imports System.IO
Imports System.Net
Imports System.Reflection
Imports AudioConverter
Imports Xunit

''' <summary>
''' Each test gets a new instance, so Requests starts empty and the constructor clears earlier
''' downloads first; the shared constructor makes the media once for the whole class.
''' </summary>
Public Class DownloaderTests
    Private Shared ReadOnly Media As String = Path.Combine(Path.GetTempPath(), "DownloaderTests")
    ''' <summary>
    ''' Downloaded files are looked for in this temp subfolder, named by the TempFolder setting;
    ''' CancelStopsTheDownload checks that no file is left here.
    ''' </summary>
    Private Shared ReadOnly Downloads As String = Path.Combine(Path.GetTempPath(), AudioConverter.My.MySettings.Default.TempFolder)
    ''' <summary>
    ''' Paths the listener was asked for, in order; the listener task adds to it while the test
    ''' reads it, hence the SyncLock.
    ''' </summary>
    Private ReadOnly Requests As New List(Of String)

    ''' <summary>
    ''' The two-second clips give the ID_LENGTH=2.0 that the row test expects; the long clip at 400
    ''' kbit/s for 8 s comes to roughly 400 KB, about 100 chunks of 4 KiB, so Slow serving lasts
    ''' around ten seconds and leaves time to cancel.
    ''' </summary>
    Shared Sub New()
        Directory.CreateDirectory(Media)
        Directory.CreateDirectory(Downloads)
        For Each Made In {"-t 2 -c:v libx264 dl_clip.mp4", "-t 2 -c:v libvpx dl_song.webm", "-t 8 -c:v libx264 -b:v 400k dl_long.mp4"}
            ' WaitForExit makes sure each file exists before any test serves it; -y overwrites
            ' files left by an earlier run.
            Process.Start(New ProcessStartInfo("ffmpeg", "-v error -y -f lavfi -i sine -f lavfi -i testsrc=s=320x240 " & Made) With {.WorkingDirectory = Media, .UseShellExecute = False}).WaitForExit()
        Next
    End Sub

    ''' <summary>
    ''' Removes dl_ files left in the download folder, so a file found there can only come from the
    ''' running test.
    ''' </summary>
    Public Sub New()
        For Each Name In Directory.GetFiles(Downloads, "dl_*")
            File.Delete(Name)
        Next
    End Sub

    ' Serves Media on a free port of 127.0.0.1 (404 for a missing file; Slow: 4 KiB every 100 ms) and points the
    ' connection check there, or (Reachable False) at that port closed.
    Private Function Serve(Optional Slow As Boolean = False, Optional Reachable As Boolean = True) As HttpListener
        Dim Prefix = FreeAddress()
        ' Writing the prefix into URL_Home makes the program's connection check use this address,
        ' and tests build their media URLs from the same setting.
        AudioConverter.My.MySettings.Default("URL_Home") = Prefix
        Dim Listener As New HttpListener()
        Listener.Prefixes.Add(Prefix)
        ' When Reachable is False the listener is never started, so GetContext throws at once and
        ' the outer Catch ends the task.
        If Reachable Then Listener.Start()
        Task.Run(Sub()
                     Try
                         Do
                             ' GetContext blocks until a request comes; once the listener is
                             ' closed by the caller's Using, it throws and the loop ends.
                             Dim Context = Listener.GetContext()
                             Try
                                 SyncLock Requests : Requests.Add(Context.Request.Url.AbsolutePath) : End SyncLock
                                 ' Substring(1) drops the leading slash, so "/dl_clip.mp4" maps to
                                 ' Media\dl_clip.mp4; "/" maps to the folder itself, which
                                 ' File.Exists rejects.
                                 Dim FilePath = Path.Combine(Media, Context.Request.Url.AbsolutePath.Substring(1))
                                 If File.Exists(FilePath) Then
                                     Dim Bytes = File.ReadAllBytes(FilePath)
                                     ' The length is set before the body is written, so the client
                                     ' knows how many bytes to expect from the chunked writes.
                                     Context.Response.ContentLength64 = Bytes.Length
                                     For Offset = 0 To Bytes.Length - 1 Step 4096
                                         ' Math.Min trims the last chunk: a 10000-byte file goes
                                         ' out as 4096, 4096 and 1808 bytes.
                                         Context.Response.OutputStream.Write(Bytes, Offset, Math.Min(4096, Bytes.Length - Offset))
                                         If Slow Then Threading.Thread.Sleep(100)
                                     Next
                                 ElseIf Context.Request.Url.AbsolutePath <> "/" Then
                                     Context.Response.StatusCode = 404
                                 End If
                                 ' Closing sends the response; without it the client would wait
                                 ' for more data.
                                 Context.Response.Close()
                             Catch ' the client went away
                             End Try
                         Loop
                     Catch ' the listener was closed
                     End Try
                 End Sub)
        Return Listener
    End Function

    ' Runs Show while a timer plays the user: it types the next of URLs into each download form and clicks Download,
    ' answers the trial reminder with Continue (Refuse: closes it), notes and closes each message box, cancels
    ' once the bar moves (CancelOnProgress) and closes a download form left idle. Returns what it saw.
    Private Shared Function Play(Show As Action, URLs As Queue(Of String), Optional Refuse As Boolean = False, Optional CancelOnProgress As Boolean = False) As List(Of String)
        ' Events in the order the timer saw them, which the tests compare as whole sequences.
        Dim Seen As New List(Of String)
        ' A Windows Forms timer ticks on this thread, so its handler keeps running inside the
        ' modal loop of the dialog that Show opens.
        Using Clock As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler Clock.Tick, Sub()
                                       ' The array is a snapshot, because closing forms inside the
                                       ' loop changes Application.OpenForms.
                                       For Each Shown As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                           If TypeOf Shown Is FrmTrialReminder Then
                                               Seen.Add("reminder")
                                               If Refuse Then Shown.Close() Else CType(Shown, FrmTrialReminder).Button_Continue.PerformClick()
                                           ElseIf Shown.GetType().Name = "MessageBoxForm" Then
                                               ' The message box form's text is held in a private
                                               ' field, so it is read by reflection.
                                               Seen.Add(CStr(Shown.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Shown)))
                                               Shown.Close()
                                           ElseIf TypeOf Shown Is FrmDownload Then
                                               Dim Form = CType(Shown, FrmDownload)
                                               ' A form whose Tag is Nothing has not been filled in
                                               ' yet; setting "played" stops the next tick from
                                               ' typing again before the posted click has run.
                                               If Form.Tag Is Nothing AndAlso URLs.Count > 0 Then
                                                   Form.Tag = "played"
                                                   Form.TextBox_URL.Text = URLs.Dequeue()
                                                   ' Posted, as Mono's timer does not tick again inside its own handler.
                                                   Form.BeginInvoke(Sub()
                                                                        Form.Button_Download.PerformClick()
                                                                        Form.Tag = "done"
                                                                    End Sub)
                                               ElseIf CancelOnProgress AndAlso Form.ProgressBar_Download.Value > 0 AndAlso Form.Button_Download.Tag = "Cancel" Then
                                                   Seen.Add("cancel")
                                                   Form.Button_Download.PerformClick()
                                               ElseIf Form.Tag = "done" AndAlso Form.Button_Download.Tag = "NotCancel" Then
                                                   Form.Close()
                                               End If
                                           End If
                                       Next
                                   End Sub
            Clock.Start()
            Show()
        End Using
        Return Seen
    End Function

    Private Function Download(URL As String, Optional Slow As Boolean = False, Optional Reachable As Boolean = True, Optional Refuse As Boolean = False) As List(Of String)
        Using Server = Serve(Slow, Reachable)
            ' CancelOnProgress is given Slow, so every slow download is cancelled once progress
            ' shows; the server is closed only after the dialog has returned.
            Return Play(Sub() Call New FrmDownload().ShowDialog(), New Queue(Of String)({CStr(AudioConverter.My.MySettings.Default.URL_Home) & URL}), Refuse, Slow)
        End Using
    End Function

    <Fact>
    Public Sub TwoURLsInARowBecomeRowsWithTheirMediaInfo()
        ' The counter is read first, because each finished download is expected to add one to it.
        Dim Count = Val(AudioConverter.My.MySettings.Default.DownloadTime)
        MainModule.AppTypeMode = MainModule.AppType.AppDownloader
        ' Setting the default instance to Nothing makes My.Forms build a new FrmMain on the next
        ' read, so no earlier state carries over.
        AudioConverter.My.MyProject.Forms.FrmMain = Nothing
        Dim Main As FrmMain = AudioConverter.My.MyProject.Forms.FrmMain
        Main.Show()
        ' Runs the activation handling directly, as at the program's start.
        Main.GetType().GetMethod("OnActivated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Main, {EventArgs.Empty})
        Using Server = Serve()
            Dim URL = CStr(AudioConverter.My.MySettings.Default.URL_Home)
            ' Two reminders and nothing else: each Add URL click shows one download dialog, and no
            ' message box appears.
            Assert.Equal({"reminder", "reminder"}, Play(Sub()
                                                            Main.Button_AddURL.PerformClick()
                                                            Main.Button_AddURL.PerformClick()
                                                        End Sub, New Queue(Of String)({URL & "dl_clip.mp4", URL & "dl_song.webm"})))
        End Using
        Assert.Equal(2, MainModule.FileList.Count())
        For Each Row In {0, 1}
            ' Rows follow the order of the queued URLs.
            Assert.Equal({"dl_clip.mp4", "dl_song.webm"}(Row), MainModule.FileList.GetTitle(Row))
            Assert.Contains("ID_LENGTH=2.0", MainModule.FileList.GetFileData(Row))
        Next
        Assert.Equal(Count + 2, Val(AudioConverter.My.MySettings.Default.DownloadTime))
        Main.Close()
    End Sub

    <Fact>
    Public Sub CancelStopsTheDownload()
        Assert.Equal({"reminder", "cancel"}, Download("dl_long.mp4", Slow:=True))
        ' The pause gives the cancelled download time to finish and remove its partial file before
        ' the check.
        Threading.Thread.Sleep(1500)
        Assert.False(File.Exists(Path.Combine(Downloads, "dl_long.mp4")))
    End Sub

    <Fact>
    Public Sub AFailedURLEndsInTheCodesMessage()
        Assert.Equal({"reminder", AudioConverter.My.Resources.GlobalString.FrmDownload_StartDownload_FailedToObtainVideoInformation}, Download("nosuch.mp4"))
    End Sub

    <Fact>
    Public Sub NoConnectionGivesTheNoInternetMessage()
        ' No reminder is seen: the failed connection check ends the attempt before the reminder
        ' can appear.
        Assert.Equal({AudioConverter.My.Resources.GlobalString.FrmDownload_StartDownload_YouNeedToBeConnectedToTheInternet}, Download("dl_clip.mp4", Reachable:=False))
    End Sub

    <Fact>
    Public Sub AClosedTrialReminderDownloadsNothing()
        Dim Count = AudioConverter.My.MySettings.Default.DownloadTime
        Assert.Equal({"reminder"}, Download("dl_clip.mp4", Refuse:=True))
        ' Only the connection check reached the server; closing the reminder meant the media was
        ' never requested.
        Assert.Equal({"/"}, Requests)
        Assert.Equal(Count, AudioConverter.My.MySettings.Default.DownloadTime)
    End Sub

    <Fact>
    Public Sub ProgressIsTheNumberBeforePercentAndStays100AfterIt()
        Dim Control As New DownloadControl()
        Dim Percent = GetType(DownloadControl).GetMethod("GetProcessPercent", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim Lines = {"[info] clip: Downloading 1 format(s): 0", "[download] Destination: /tmp/clip.mp4", "[download]   5.0% of   50.65KiB", "[download]  61.2% of   50.65KiB at  Unknown B/s", "[download] 100.0% of   50.65KiB", "[download] 100% of   50.65KiB in 00:00:00"}
        Assert.Equal({-1, 0, 5, 61, 100, 100}, Lines.Select(Function(Line) CInt(Percent.Invoke(Control, {Line}))))
    End Sub

    <Fact>
    Public Sub InfoGivesTitleDotExtensionOrReadsTheError()
        Dim Log As String = ""
        ' A Windows Forms synchronization context is set on this thread, as it would be on the
        ' form's thread, before DownloadControl raises its events.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext()) ' as on the form's thread
        Using Server = Serve(), Control As New DownloadControl()
            AddHandler Control.Download_Log, Sub(Text) Log = Text
            Dim URL = CStr(AudioConverter.My.MySettings.Default.URL_Home)
            ' A found file gives its title and extension followed by a line break; a 404 gives an
            ' empty string, and the error goes to the log.
            Assert.Equal("dl_song.webm" & vbCrLf, Control.GetInfo(DownloadControl.DownloadInfo.FileName, URL & "dl_song.webm"))
            Assert.Equal("", Control.GetInfo(DownloadControl.DownloadInfo.FileName, URL & "nosuch.mp4"))
            Assert.Contains("ERROR:", Log)
            Assert.Contains("404", Log)
        End Using
    End Sub
End Class
