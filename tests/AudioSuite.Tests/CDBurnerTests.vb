Imports System.IO
Imports Xunit
Imports CDBurner
Imports IMAPI2.Interop

''' <summary>
''' xunit builds a new instance of this class for each test, so every test gets its own folder, form
''' and answer timer, and Dispose tears them down afterwards.
''' </summary>
Public Class CDBurnerTests
    Implements IDisposable

    ''' <summary>
    ''' The "N" format gives a 32-digit GUID with no dashes, so no two instances share a folder or
    ''' its generated audio.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "cdburner-tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Form As New FrmBurnAudioCD
    ''' <summary>
    ''' This is a Windows Forms timer, so Tick runs on the UI thread and only while messages are
    ''' pumped. That happens inside a modal dialog's own loop or in WaitFor's DoEvents, which lets
    ''' it answer dialogs that block the click that opened them.
    ''' </summary>
    Private ReadOnly Answers As New Timer With {.Interval = 200}

    Public Sub New()
        Directory.CreateDirectory(Folder)
        ' Showing the form creates its handle and runs its load, so the tests see the state it has
        ' after startup: title, selected recorder and capacity line.
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is disposed before the form, so no late tick reaches a disposed window.
        Answers.Dispose()
        Form.Dispose()
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Generates a sine tone of the given length with ffmpeg. The extension of Name picks the
    ''' container and codec, and Options are placed just before the output name. For example,
    ''' MakeAudio("b.mp3", 2) gives a 2-second MP3. It waits for ffmpeg to exit, so the file is
    ''' complete before the form reads it.
    ''' </summary>
    Private Function MakeAudio(ByVal Name As String, ByVal Seconds As Integer, Optional ByVal Options As String = "") As String
        Dim FileName As String = Path.Combine(Folder, Name)
        Process.Start(New ProcessStartInfo("ffmpeg", "-v error -y -f lavfi -i sine=duration=" & Seconds & " " & Options & " """ & FileName & """") With {.UseShellExecute = False}).WaitForExit()
        Return FileName
    End Function

    ' Each tick hands every modal dialog of CDBurner open to Act (a dialog may open inside another).
    Private Sub OnDialogs(ByVal Act As Action(Of Form))
        ' Each call adds one more handler. The open forms are copied with ToArray because Act may
        ' close a dialog, which would change Application.OpenForms while it is being enumerated.
        AddHandler Answers.Tick, Sub()
                                     For Each Dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible AndAlso IsOurs(f)).ToArray()
                                         Act(Dialog)
                                     Next
                                 End Sub
        ' The timer starts before the click that opens a dialog, so the dialog's modal loop can
        ' run its ticks.
        Answers.Start()
    End Sub

    ' A dialog of CDBurner or one it opened (other tests may run beside these).
    Private Shared Function IsOurs(ByVal Dialog As Form) As Boolean
        ' Walks up the Owner chain, so a box from another assembly still counts when one of its
        ' owners is a CDBurner form.
        Return Dialog.GetType.Assembly Is GetType(FrmBurnAudioCD).Assembly OrElse (Dialog.Owner IsNot Nothing AndAlso IsOurs(Dialog.Owner))
    End Function

    ' Raises a control's event as typing would.
    Private Shared Sub Raise(ByVal Target As Control, ByVal Name As String, ByVal Args As EventArgs)
        ' Calls Control's protected On... method by name on the given args object, so the caller
        ' can read back fields such as Handled afterwards. Name must be a protected instance
        ' method of Control that takes one argument.
        GetType(Control).GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Args})
    End Sub

    ''' <summary>
    ''' Polls for up to 60 seconds, pumping messages so that timers and posted calls run. It returns
    ''' silently on timeout and leaves the failure to the assertions that follow.
    ''' </summary>
    Private Sub WaitFor(ByVal Done As Func(Of Boolean))
        Dim Limit As Date = Date.Now.AddSeconds(60)
        While Not Done() And Date.Now < Limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Answers the trial reminder with Continue, starts the burn and runs During while the burn is
    ''' under way. It then waits for the Back button, which shows on every end page here (success,
    ''' cancel, error), and returns the status text.
    ''' </summary>
    Private Function Burn(Optional ByVal During As Action = Nothing) As String
        OnDialogs(Sub(Dialog) CType(Dialog, FrmTrialReminder).Button_Continue.PerformClick())
        Form.Button_Burn.PerformClick()
        If During IsNot Nothing Then During()
        WaitFor(Function() Form.Button_Back.Visible)
        Return Form.Label_BurnStatus.Text
    End Function

    ''' <summary>
    ''' Takes the first recorder ID from MsftDiscMaster2 and opens its mounted volume. It sorts the
    ''' Track*.wav names so that Track01 comes before Track02, matching the order on disc.
    ''' </summary>
    Private Function DiscTracks() As String()
        Dim Recorder As New MsftDiscRecorder2
        Recorder.InitializeDiscRecorder(CStr(New MsftDiscMaster2().Cast(Of Object).First()))
        Return Directory.GetFiles(Recorder.VolumePathNames(0), "Track*.wav").OrderBy(Function(f) f).ToArray()
    End Function

    ''' <summary>
    ''' Returns one CSV line per stream with no section prefix, for example
    ''' "pcm_s16le,44100,2,2.000000".
    ''' </summary>
    Private Function Probe(ByVal FileName As String) As String
        Dim Info As New ProcessStartInfo("ffprobe", "-v error -show_entries stream=codec_name,sample_rate,channels,duration -of csv=p=0 """ & FileName & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Return Process.Start(Info).StandardOutput.ReadToEnd().Trim()
    End Function

    <Fact>
    Public Sub StartListsTheRecorderWithTheTrialTitle()
        Assert.Equal("Burn Audio CD - Non-activated", Form.Text)
        Assert.IsType(Of MsftDiscRecorder2)(Form.devicesComboBox.SelectedItem)
        ' The capacity line has the form "count tracks - used mm:ss / disc mm:ss".
        Assert.Equal("0 tracks - 00:00 / 80:00", Form.Label_Capacity.Text)
        Assert.False(Form.Button_Burn.Enabled)
    End Sub

    <Fact>
    Public Sub TrackListEditsKeepTheCapacityLine()
        ' The tones last 3 + 2 + 1 = 6 seconds in all.
        Form.AddFiles({MakeAudio("a.wav", 3), MakeAudio("b.mp3", 2), MakeAudio("c.ogg", 1)})
        Assert.Equal("3 tracks - 00:06 / 80:00", Form.Label_Capacity.Text)
        ' The selection follows the moved item. c goes up to a,c,b, then up to c,a,b, then down to
        ' a,c,b.
        Form.ListView_Tracks.Items(2).Selected = True
        Form.Button_MoveUp.PerformClick()
        Form.Button_MoveUp.PerformClick()
        Form.Button_MoveDown.PerformClick()
        Assert.Equal({"a.wav", "c.ogg", "b.mp3"}, Form.ListView_Tracks.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' Removes the still-selected c.ogg, which leaves 3 + 2 = 5 seconds.
        Form.Button_Remove.PerformClick()
        Assert.Equal("2 tracks - 00:05 / 80:00", Form.Label_Capacity.Text)
        Form.ListView_Tracks.Items(0).Selected = True
        Form.Button_Remove.PerformClick()
        ' The singular "track" is used for exactly one item.
        Assert.Equal("1 track - 00:02 / 80:00", Form.Label_Capacity.Text)
        Form.Button_RemoveAll.PerformClick()
        Assert.Equal("0 tracks - 00:00 / 80:00", Form.Label_Capacity.Text)
    End Sub

    <Fact>
    Public Sub TracksLongerThanTheDiscCanNotBeBurned()
        ' 4860 seconds is 81:00. A 1000 Hz, 8-bit unsigned mono tone keeps the file near 4.86 MB
        ' while its duration still exceeds the disc.
        Form.AddFiles({MakeAudio("long.wav", 4860, "-ar 1000 -c:a pcm_u8")})
        Assert.Equal("1 track - 81:00 / 80:00", Form.Label_Capacity.Text)
        Assert.False(Form.Button_Burn.Enabled)
    End Sub

    <Fact>
    Public Sub BurnWritesCDAudioTracksInListOrder()
        ' a.wav is 3 seconds at 22050 Hz mono and b.mp3 lasts 2 seconds. Moving b up gives the
        ' order b, a.
        Form.AddFiles({MakeAudio("a.wav", 3, "-ar 22050 -ac 1"), MakeAudio("b.mp3", 2)})
        Form.ListView_Tracks.Items(1).Selected = True
        Form.Button_MoveUp.PerformClick()
        Assert.Equal("Burned process completed successfully.", Burn())
        ' Both tracks come out as 16-bit 44.1 kHz stereo. The durations 2 then 3 show that the
        ' list order was kept.
        Assert.Equal({"pcm_s16le,44100,2,2.000000", "pcm_s16le,44100,2,3.000000"}, DiscTracks().Select(AddressOf Probe))
    End Sub

    <Fact>
    Public Sub CancelStopsTheBurn()
        ' A 60-second track leaves time to cancel mid-burn.
        Form.AddFiles({MakeAudio("long.ogg", 60)})
        Assert.Equal("Operation cancelled.", Burn(Sub()
                                                          ' A progress value above zero shows the burn has
                                                          ' begun before Cancel is pressed on the wait form.
                                                          WaitFor(Function() Form.ProgressBar_Burn.Value > 0)
                                                          CDBurner.My.MyProject.Forms.FrmWait.Cmd_Cancel.PerformClick()
                                                      End Sub))
        Assert.Empty(DiscTracks())
    End Sub

    <Fact>
    Public Sub UnreadableFileEndsOnTheErrorPage()
        ' The file exists while it is added, so the list accepts and measures it. It is deleted
        ' before the burn, so reading fails only during processing.
        Dim Gone As String = MakeAudio("gone.wav", 1)
        Form.AddFiles({Gone})
        File.Delete(Gone)
        Assert.StartsWith("An error occurred during processing.", Burn())
        Assert.False(Form.Button_Finish.Visible)
    End Sub

    <Fact>
    Public Sub ReminderClosedMeansNoBurn()
        Form.AddFiles({MakeAudio("a.wav", 1)})
        ' The reminder is closed instead of answered.
        OnDialogs(Sub(Dialog) Dialog.Close())
        Form.Button_Burn.PerformClick()
        ' The burn panel never showing means the burn never started.
        Assert.False(Form.Panel_Burn.Visible)
    End Sub

    <Fact>
    Public Sub ReminderActivateOpensTheActivationThatTheServerRefuses()
        Dim Server As New RefusingLicenceServer
        ' The activation request sent on Enter goes to the local server, whose Asked record is
        ' checked below.
        CDBurner.My.MySettings.Default("URL_Activation") = Server.Address & "activate"
        Form.AddFiles({MakeAudio("a.wav", 1)})
        Dim Typed As String = Nothing, Message As String = Nothing
        ' Per tick: the reminder gets Activate. The activation form is typed into once, and its
        ' Enter is posted. The box that follows is recorded and closed, and on a later tick the
        ' activation form is closed too.
        OnDialogs(Sub(Dialog)
                      If TypeOf Dialog Is FrmTrialReminder Then
                          CType(Dialog, FrmTrialReminder).Button_Activate.PerformClick()
                      ElseIf TypeOf Dialog Is FrmActivate Then
                          ' Once the answer box has been seen, the activation form is closed. The
                          ' Typed check keeps the typing to the first tick only.
                          If Message IsNot Nothing Then Dialog.Close()
                          If Typed IsNot Nothing Then Exit Sub
                          Dim Code As TextBox = CType(Dialog, FrmActivate).TextBox_Code
                          Dim Space As New KeyPressEventArgs(" "c)
                          Raise(Code, "OnKeyPress", Space)
                          ' Handled set to True means the key handler refused the space.
                          Typed = Space.Handled.ToString
                          Code.Text = "ABCD"
                          ' Posted, so that the message box it opens comes after this tick.
                          Dialog.BeginInvoke(New Action(Sub() Raise(Code, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
                      Else
                          Message = Dialog.Text
                          Dialog.Close()
                      End If
                  End Sub)
        Form.Button_Burn.PerformClick()
        WaitFor(Function() Form.Button_Back.Visible)
        ' The server is stopped before the assertions, so a failing assert does not leave it
        ' running.
        Server.Stop()
        Assert.Equal("True", Typed)
        Assert.Contains("key=ABCD", Server.Asked)
        Assert.Equal("Attention", Message)
        ' A refused activation leaves the licence state at Trial.
        Assert.Equal(CDBurner.Activate.LicenseReportType.Trial, CDBurner.Activate.IsAppActivated())
        ' After the activation form closed, the flow went on to the end page.
        Assert.True(Form.Button_Back.Visible)
    End Sub
End Class
