Imports System.IO
Imports Xunit
Imports AudioRecorder
Imports Editor = AudioSoundEditor

''' <summary>
''' xUnit creates a new instance for each test, so every test gets its own folder, form and dialog
''' timer, and Dispose removes them afterwards.
''' </summary>
Public Class AudioRecorderTests
    Implements IDisposable

    ''' <summary>
    ''' The "N" format gives 32 hex digits with no dashes, so each instance gets a folder name of
    ''' its own.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "recorder-tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Form As New FrmAudioRecorder
    ''' <summary>
    ''' A WinForms Timer ticks on the UI thread only while messages are pumped. A modal dialog's own
    ''' message loop pumps them, so the timer can still answer a dialog while a PerformClick that
    ''' opened it has not returned.
    ''' </summary>
    Private ReadOnly Answers As New Timer With {.Interval = 150}

    Public Sub New()
        Directory.CreateDirectory(Folder)
        ' Takes go to a folder of the tests' own (other programs empty the shared one when they close).
        MainModule.TempFolder = Folder
        AddHandler Answers.Tick, Sub()
                                     ' ToArray takes a snapshot first, because clicking or closing
                                     ' a dialog changes Application.OpenForms during the loop.
                                     For Each Dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible).ToArray()
                                         Act(Dialog)
                                     Next
                                 End Sub
        Form.Show()
        ' Activated (which sets the recorder up) comes from a window manager; xvfb-run has none.
        Raise(Form, "OnActivated", EventArgs.Empty)
        ' A Rec button that reads "Record" is taken as the sign that the form is ready; WaitFor
        ' gives up after its default 30 seconds without failing.
        WaitFor(Function() Form.Button_Rec.Text = "Record")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answers.Dispose()
        Form.Dispose()
        ' Deleting recursively also removes the takes and the saved files inside the folder.
        Directory.Delete(Folder, True)
    End Sub

    Private ReadOnly Property Wave As Editor.AudioSoundEditor
        Get
            ' The editor is reached through the first control of Panel_Wave, which must be a
            ' WaiveEditorControl, or the cast throws.
            Return CType(Form.Panel_Wave.Controls(0), WaveEditorControl).Editor
        End Get
    End Property

    ' A sound made by ffmpeg from a lavfi source, e.g. "sine=d=1".
    Private Function MakeAudio(Name As String, Source As String) As String
        Dim FileName As String = Path.Combine(Folder, Name)
        ' The lavfi input lets ffmpeg generate the sound itself. -y overwrites an earlier
        ' "in.wav", and WaitForExit makes sure the file is finished before it is loaded.
        Process.Start(New ProcessStartInfo("ffmpeg", "-v error -y -f lavfi -i """ & Source & """ """ & FileName & """") With {.UseShellExecute = False}).WaitForExit()
        Return FileName
    End Function

    Private Function Load(Source As String) As Editor.AudioSoundEditor
        Form.Panel_WaveControl.Visible = True
        Wave.LoadSound(MakeAudio("in.wav", Source))
        Return Wave
    End Function

    Private Shared Function Probe(FileName As String, Entries As String) As String
        ' csv=p=0 prints only the values, separated by commas, e.g. "pcm_s16le,44100" for
        ' stream=codec_name,sample_rate or "60.000000" for format=duration.
        Dim Info As New ProcessStartInfo("ffprobe", "-v error -show_entries " & Entries & " -of csv=p=0 """ & FileName & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Return Process.Start(Info).StandardOutput.ReadToEnd().Trim()
    End Function

    Private Shared Function Peak(FileName As String) As Single
        ' The file is decoded to raw signed 16-bit little-endian samples on standard output, and
        ' all of it is read into memory.
        Dim Info As New ProcessStartInfo("ffmpeg", "-v error -i """ & FileName & """ -f s16le -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim Data As New MemoryStream
        Process.Start(Info).StandardOutput.BaseStream.CopyTo(Data)
        Dim Bytes() As Byte = Data.ToArray()
        ' The result is the largest absolute sample divided by 32768, so a sample of 16384 gives
        ' 0.5; widening to Integer before Abs keeps -32768 from overflowing.
        Return Enumerable.Range(0, Bytes.Length \ 2).Max(Function(i) Math.Abs(CInt(BitConverter.ToInt16(Bytes, i * 2)))) / 32768.0F
    End Function

    Private ReadOnly Property Button_Stop As Button
        Get
            Return CType(Form.Panel_Bottom.Controls("Button_Stop"), Button)
        End Get
    End Property

    ' Each tick hands every modal dialog that is open to the last Act given.
    Private Act As Action(Of Form)
    ''' <summary>
    ''' The timer keeps passing every open modal dialog to this action until it is stopped, so
    ''' callers stop it as soon as the click that opens the dialogs returns.
    ''' </summary>
    Private Sub OnDialogs(Act As Action(Of Form))
        Me.Act = Act
        Answers.Start()
    End Sub

    ''' <summary>
    ''' The search walks every descendant depth-first and strips "&amp;" so that "&amp;No" matches
    ''' "No". The last match found wins, and no match ends in a null reference on PerformClick.
    ''' </summary>
    Private Shared Sub Click(Dialog As Form, Text As String)
        Dim Found As Button = Nothing
        Dim Look As Action(Of Control) = Sub(Parent)
                                             For Each Child As Control In Parent.Controls
                                                 If TypeOf Child Is Button AndAlso Child.Text.Replace("&", "") = Text Then Found = Child
                                                 Look(Child)
                                             Next
                                         End Sub
        Look(Dialog)
        Found.PerformClick()
    End Sub

    Private Shared Sub Raise(Target As Object, Name As String, ParamArray Args() As Object)
        ' Reflection reaches non-public instance methods, such as a control's protected OnKeyDown
        ' or a form's private handlers, and calls them with the arguments given.
        Target.GetType().GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, Args)
    End Sub

    Private Shared Sub WaitFor(Done As Func(Of Boolean), Optional Seconds As Integer = 30)
        Dim Limit As Date = Date.Now.AddSeconds(Seconds)
        ' The loop ends when the condition holds or time runs out, and never fails by itself; the
        ' tests assert afterwards.
        While Not Done() And Date.Now < Limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Private Shared Sub Pump(Milliseconds As Integer)
        Dim Until As Date = Date.Now.AddMilliseconds(Milliseconds)
        ' Unlike Thread.Sleep, this wait keeps pumping messages, so timers, dialog answers and
        ' recorder events go on during the pause.
        WaitFor(Function() Date.Now >= Until)
    End Sub

    ' Starts a recording through the new-file dialog and the trial reminder's Continue.
    Private Sub StartRecording()
        ' Clicking Rec opens the new-file dialog and then the trial reminder, both modal;
        ' answering OK and Continue lets the click return with the recording under way.
        OnDialogs(Sub(Dialog)
                      If TypeOf Dialog Is FrmNewWave Then CType(Dialog, FrmNewWave).Button_OK.PerformClick()
                      If TypeOf Dialog Is FrmTrialReminder Then CType(Dialog, FrmTrialReminder).Button_Continue.PerformClick()
                  End Sub)
        Form.Button_Rec.PerformClick()
        Answers.Stop()
    End Sub

    Private Function SaveAs(Name As String, Format As Integer) As String
        OnDialogs(Sub(Dialog)
                      Dim Save As FrmSave = TryCast(Dialog, FrmSave)
                      If Save Is Nothing Then Exit Sub
                      Save.ComboBox_Location.Text = Folder
                      Save.TextBox_FileName.Text = Name
                      ' Format indices map as SaveWritesEachFormat shows: 0 WAV, 1 MP3, 2 Ogg
                      ' Vorbis, 3 big-endian PCM, 4 FLAC.
                      Save.ComboBox_Format.SelectedIndex = Format
                      Save.ComboBox_SampleRate.SelectedItem = "44100"
                      Save.Button_Save.PerformClick()
                  End Sub)
        Form.Button_Save.PerformClick()
        Answers.Stop()
        ' Single throws unless exactly one file matches Name and an extension, so each save in a
        ' test needs a name of its own.
        Return Directory.GetFiles(Folder, Name & ".*").Single()
    End Function

    <Fact>
    Public Sub TakeRecordedWithAPauseLandsInTheEditor()
        Assert.Equal("Record Audio (Not activated)", Form.Text)
        Dim Volume As TrackBar = CType(Form.Panel_Top.Controls("TrackBar_Volume"), TrackBar)
        Volume.Value = 50
        ' Setting Value does not raise Scroll, so the scroll handler is called by hand to apply
        ' the volume.
        Raise(Volume, "OnScroll", EventArgs.Empty)
        StartRecording()
        Pump(1000)
        ' The second press of Rec pauses and the third resumes: about one second recorded, one
        ' paused and one recorded, so the take should be near 2000 ms, allowing for timing slack.
        Form.Button_Rec.PerformClick()
        Pump(1000)
        Form.Button_Rec.PerformClick()
        Pump(1000)
        Button_Stop.PerformClick()
        WaitFor(Function() Form.Button_Save.Enabled)
        Assert.InRange(Wave.TotalTime, 1800, 2600)
        Assert.Equal({37800, 2, 16}, {Wave.GetSoundInfo(0), Wave.GetSoundInfo(1), Wave.GetSoundInfo(2)})
        ' The take is the only WAV file in the test's folder.
        Assert.InRange(Peak(Directory.GetFiles(Folder, "*.wav").Single()), 0.24, 0.26)
        Assert.Equal("ready", Form.Button_Rec.Tag)
    End Sub

    <Fact>
    Public Sub TrialRecordingStopsAtOneMinute()
        StartRecording()
        ' A duration of 60000 ms, the one-minute trial limit, is reported without waiting a
        ' minute; the stop shows as Save becoming enabled.
        Raise(Form, "AudioSoundRecorder_RecordingDuration", Nothing, New AudioSoundRecorder.RecordingDurationEventArgs With {.nDuration = 60000})
        WaitFor(Function() Form.Button_Save.Enabled)
        Assert.True(Form.Button_Save.Enabled)
    End Sub

    <Fact>
    Public Sub EditButtonsCopyPasteDeleteAndUndoOnALoadedFile()
        ' The source is 3 s at 8 kHz. Select all, copy, remove the selection and paste give 6000
        ' ms; deleting 1000 to 2500 removes 1500 ms, leaving 4500; two undos bring it back to
        ' 3000.
        Load("sine=d=3:sample_rate=8000")
        Form.Button_SelectAll.PerformClick()
        Form.Button_Copy.PerformClick()
        Form.Button_RemoveSelection.PerformClick()
        Form.Button_Paste.PerformClick()
        Assert.Equal(6000, Wave.TotalTime)
        Wave.DisplayWaveformAnalyzer.SetSelection(True, 1000, 2500)
        Form.Button_Delete.PerformClick()
        Assert.Equal(4500, Wave.TotalTime)
        Form.Button_Undo.PerformClick()
        Form.Button_Undo.PerformClick()
        Assert.Equal(3000, Wave.TotalTime)
    End Sub

    <Fact>
    Public Sub RemoveSilenceAndAmplifyChangeTheSamples()
        ' The 440 Hz tone at amplitude 0.5 sounds only in the first second of every two (the
        ' commas are escaped with backslashes for the filter), so 3 s holds sound in 0–1 and 2–3
        ' and removing the silence leaves about 2000 ms.
        Load("aevalsrc=0.5*sin(2*PI*440*t)*lt(mod(t\,2)\,1):d=3:s=8000")
        Form.Button_RemoveSilence.PerformClick()
        Assert.InRange(Wave.TotalTime, 1990, 2010)
        ' Amplify is applied with the dialog's own values, which must take the 0.5 peak to between
        ' 0.7 and 0.72.
        OnDialogs(Sub(Dialog) CType(Dialog, FrmAmplify).Button_Apply.PerformClick())
        Form.Button_Amplify.PerformClick()
        Answers.Stop()
        Dim Saved As String = SaveAs("loud", 0)
        Assert.InRange(Peak(Saved), 0.7, 0.72)
    End Sub

    <Fact>
    Public Sub SaveWritesEachFormat()
        Load("sine=d=2")
        ' Formats 0 to 4 are saved as take0 to take4, and each saved file is probed for its codec
        ' and sample rate.
        Dim Probed = Enumerable.Range(0, 5).Select(Function(f) Probe(SaveAs("take" & f, f), "stream=codec_name,sample_rate")).ToArray()
        Assert.Equal({"pcm_s16le,44100", "mp3,44100", "vorbis,44100", "pcm_s16be,44100", "flac,44100"}, Probed)
    End Sub

    <Fact>
    Public Sub TrialSaveIsCutToOneMinute()
        Load("sine=d=65:sample_rate=8000")
        ' A 65-second sound must be saved at exactly 60 seconds on trial.
        Assert.Equal("60.000000", Probe(SaveAs("long", 0), "format=duration"))
    End Sub

    <Fact>
    Public Sub TypedTimesSetTheSelection()
        Load("sine=d=3")
        ' Clicking the time label shows the edit box in its place; Enter after "00:01.250" sets
        ' the selection start to 1250 ms.
        Raise(Form, "Label_Time_Click", Form.Label_SelectionStart, EventArgs.Empty)
        Form.Edit_SelectionStart.Text = "00:01.250"
        Raise(Form.Edit_SelectionStart, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        ' Leaving the box shows the label again, readable, with the selection's start.
        Raise(Form.Edit_SelectionStart, "OnLostFocus", EventArgs.Empty)
        Raise(Form.Label_SelectionStart, "OnMouseLeave", EventArgs.Empty)
        Assert.False(Form.Edit_SelectionStart.Visible)
        Assert.Equal("00:01.250", Form.Label_SelectionStart.Text)
        Assert.Equal(SkinColors.Color_ButtonText, Form.Label_SelectionStart.ForeColor)
        Raise(Form, "Label_Time_Click", Form.Label_SelectionEnd, EventArgs.Empty)
        Form.Edit_SelectionEnd.Text = "00:02.500"
        Raise(Form.Edit_SelectionEnd, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Dim Selected As Boolean, First, Last As Integer
        Wave.DisplayWaveformAnalyzer.GetSelection(Selected, First, Last)
        Assert.Equal({1250, 2500}, {First, Last})
        ' "01:02:03.500" reads as 3600000 + 120000 + 3000 + 500 = 3723500 ms, and the empty mask "
        ' :  .   " gives 0.
        Assert.Equal({1250L, 3723500L, 0L}, {ConvertTimetoMillisecond("00:01.250"), ConvertTimetoMillisecond("01:02:03.500"), ConvertTimetoMillisecond("  :  .   ")})
    End Sub

    <Fact>
    Public Sub PlaybackRunsThroughTheSelectionOfTheTake()
        StartRecording()
        Pump(1200)
        Button_Stop.PerformClick()
        WaitFor(Function() Form.Button_Save.Enabled)
        ' Only the 500 ms selection should play, so the time until playback stops must fall
        ' between 450 and 1500 ms.
        Wave.DisplayWaveformAnalyzer.SetSelection(True, 500, 1000)
        Dim Started As Date = Date.Now
        Form.Button_Play.PerformClick()
        ' The status is checked right after the click, so playback must have started by the time
        ' Play's click returns.
        Assert.Equal(Editor.enumPlaybackStatus.PLAYBACK_PLAYING, Wave.GetPlaybackStatus())
        WaitFor(Function() Wave.GetPlaybackStatus() <> Editor.enumPlaybackStatus.PLAYBACK_PLAYING)
        Assert.InRange((Date.Now - Started).TotalMilliseconds, 450, 1500)
    End Sub

    <Fact>
    Public Sub PreferencesNameTheSavedFile()
        Form.Button_Setting.PerformClick()
        Dim Preferences = Global.AudioRecorder.My.MyProject.Forms.FrmPreferences
        ' Renaming type 2 puts the time before the name when Where is 1. The expected names below
        ' show type 0 as the name alone, type 1 adding the date, and type 3 adding date and time.
        Preferences.ComboBox_FileRenaming.SelectedIndex = 2
        Preferences.ComboBox_Where.SelectedIndex = 1
        Preferences.TextBox_FileName.Text = "Take"
        Preferences.Button_OK.PerformClick()
        Dim Time As New Date(2026, 3, 4, 5, 6, 7)
        ' Now is used here, so only the form is checked: three two-digit groups, then the name.
        Assert.Matches("^\d\d-\d\d-\d\d Take$", FrmSave.OutputFileName(Global.AudioRecorder.My.MySettings.Default.FileRenaimingFileName, Global.AudioRecorder.My.MySettings.Default.FileRenaimingType, Global.AudioRecorder.My.MySettings.Default.FileRenaimingWhere, Now))
        Assert.Equal({"Take", "Take 03-04-2026", "05-06-07 Take", "Take 03-04-2026 05-06-07"}, {FrmSave.OutputFileName("Take", 0, 1, Time), FrmSave.OutputFileName("Take", 1, 0, Time), FrmSave.OutputFileName("Take", 2, 1, Time), FrmSave.OutputFileName("Take", 3, 0, Time)})
        ' An evening time keeps its hour, so it names no file of the morning.
        Assert.Equal("17-06-07 Take", FrmSave.OutputFileName("Take", 2, 1, Time.AddHours(12)))
    End Sub

    <Fact>
    Public Sub RecordingModeMenuOffersManual()
        ' Pressing the mouse on the options button must open the Record menu's drop-down.
        Raise(Form, "Button_Rec_Options_MouseDown", Form.Button_Rec_Options, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.True(Form.RecordToolStripMenuItem.DropDown.Visible)
        Form.Record_MenuItem2.PerformClick()
        Assert.Equal({False, False, True}, {Form.Record_MenuItem1.Enabled, Form.Record_MenuItem1.Checked, Form.Record_MenuItem2.Checked})
    End Sub

    <Fact>
    Public Sub ReminderActivateOpensTheActivationThatTheServerRefuses()
        Dim Server As New RefusingLicenceServer
        ' The activation URL points at the refusing server, so the key the form sends can be read
        ' from Server.Asked.
        Global.AudioRecorder.My.MySettings.Default("URL_Activation") = Server.Address & "activate"
        Dim Typed As Boolean, Message As String = Nothing
        OnDialogs(Sub(Dialog)
                      If TypeOf Dialog Is FrmNewWave Then
                          CType(Dialog, FrmNewWave).Button_OK.PerformClick()
                      ElseIf TypeOf Dialog Is FrmTrialReminder Then
                          CType(Dialog, FrmTrialReminder).Button_Activate.PerformClick()
                      ElseIf TypeOf Dialog Is FrmActivate Then
                          ' Once the message has been seen, the activation dialog is closed, which
                          ' ends the chain of modal dialogs; Typed makes later ticks enter the
                          ' code only once.
                          If Message IsNot Nothing Then Dialog.Close()
                          If Typed Then Exit Sub
                          Typed = True
                          Dim Code As TextBox = CType(Dialog, FrmActivate).TextBox_Code
                          Code.Text = "ABCD-1234"
                          ' Posted, so that the message box it opens comes after this tick.
                          Dialog.BeginInvoke(New Action(Sub() Raise(Code, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
                      Else
                          ' Any other modal dialog is taken to be the refusal's message box; its
                          ' title is kept for the check and it is closed.
                          Message = Dialog.Text
                          Dialog.Close()
                      End If
                  End Sub)
        Form.Button_Rec.PerformClick()
        Answers.Stop()
        Server.Stop()
        Assert.Contains("key=ABCD-1234", Server.Asked)
        Assert.Equal("Attention", Message)
        Assert.Equal(Activate.LicenseReportType.Trial, Activate.IsAppActivated())
        Assert.Equal("Record Audio (Not activated)", Form.Text)
        Button_Stop.PerformClick()
    End Sub

    <Fact>
    Public Sub ClosingAsksToSaveThenEmptiesTheTempFolder()
        ' TempFolder is cleared so the recording sets up a temp folder itself; the take is then
        ' looked for in whatever MainModule.TempFolder holds.
        MainModule.TempFolder = ""
        StartRecording()
        Pump(500)
        Button_Stop.PerformClick()
        WaitFor(Function() Form.Button_Save.Enabled)
        ' The file written last in the temp folder is taken to be the take.
        Dim Take As String = Directory.GetFiles(MainModule.TempFolder).OrderBy(Function(f) File.GetLastWriteTime(f)).Last()
        ' The home URL points at a closed port of this machine, as in the converter tests.
        Global.AudioRecorder.My.MySettings.Default("URL_Home") = "http://127.0.0.1:9/"
        ' "No" is the answer to the save prompt, so the take is not saved and the close goes on;
        ' then the form must be disposed and the take file gone.
        OnDialogs(Sub(Dialog) Click(Dialog, "No"))
        Form.Close()
        Assert.True(Form.IsDisposed)
        Assert.False(File.Exists(Take))
    End Sub

End Class
