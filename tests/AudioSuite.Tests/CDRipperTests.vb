Imports System.IO
Imports System.Reflection
Imports Xunit

' Runs alone: Mono's drawing is not safe for forms of two tests drawn on two threads at once.
<CollectionDefinition("CDRipper", DisableParallelization:=True)>
Public Class CDRipperCollection
End Class

''' <summary>
''' Joins the collection defined above, so these tests never run at the same time as tests of other
''' collections.
''' </summary>
<Collection("CDRipper")>
Public Class CDRipperTests
    ''' <summary>
    ''' A fixed name under the temp folder, shared by all tests and reused across runs.
    ''' </summary>
    Private Shared ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "CDRipperTests")

    ' The disc of the drive stand-in: two tagged tracks and one without tags.
    Private Shared ReadOnly Disc As String = MakeDisc()

    ''' <summary>
    ''' Each string is appended after "sine=duration=", so its first token is the length and the
    ''' quoted name is resolved in WorkingDirectory. For example, "2 -metadata ... ""01 a.mp3"""
    ''' gives a 2-second MP3 tagged Artist, Album, One. The last entry is a 1-second WAV with no
    ''' tags.
    ''' </summary>
    Private Shared Function MakeDisc() As String
        Dim Folder = Path.Combine(Root, "disc")
        Directory.CreateDirectory(Folder)
        For Each Track In {"2 -metadata artist=Artist -metadata album=Album -metadata title=One ""01 a.mp3""", "3 -metadata artist=Artist -metadata title=Two ""02 b.flac""", "1 ""03 c.wav"""}
            Process.Start(New ProcessStartInfo("ffmpeg", "-y -v error -f lavfi -i sine=duration=" & Track) With {.UseShellExecute = False, .WorkingDirectory = Folder}).WaitForExit()
        Next
        Return Folder
    End Function

    ''' <summary>
    ''' Pumps messages until Condition holds or Seconds pass. On timeout it returns silently and the
    ''' assertions report the failure.
    ''' </summary>
    Private Shared Sub WaitFor(Condition As Func(Of Boolean), Optional Seconds As Integer = 20)
        Dim Until = Date.Now.AddSeconds(Seconds)
        While Not Condition() And Date.Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ' Starts the ripper as the program does: its form shown, then activated (the window manager's part), its drive
    ' the folder DriveFolder.
    Private Shared Function Start(DriveFolder As String, Optional Output As String = "") As CDRipper.FrmCDRipper
        ' Set before the form is built, so its startup reads this drive folder and output folder.
        ' An empty output is the default.
        CDRipper.My.MySettings.Default("CdDriveFolder") = DriveFolder
        CDRipper.My.MySettings.Default.History_SaveMusicFolder = Output
        Dim Form As New CDRipper.FrmCDRipper()
        Form.Show()
        GetType(Form).GetMethod("OnActivated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form, {EventArgs.Empty})
        Return Form
    End Function

    Private Shared Function Tracks(Form As Form) As ListView
        ' Searches nested controls at any depth and takes the first match.
        Return CType(Form.Controls.Find("ListView_CdTracks", True)(0), ListView)
    End Function

    <Fact>
    Public Sub StartReadsTheDiscAndLooksItUp()
        Using Form = Start(Disc)
            ' Waits for both the looked-up author and all three rows before reading them.
            WaitFor(Function() Form.Label_AuthorValue.Text <> "" And Tracks(Form).Items.Count = 3)
            Dim Rows = Tracks(Form).Items.Cast(Of ListViewItem)()
            ' Column 1 is the duration as mm:ss and column 2 the title. The untagged track shows
            ' its file name without extension, "03 c".
            Assert.Equal({"00:02 One", "00:03 Two", "00:01 03 c"}, Rows.Select(Function(Row) Row.SubItems(1).Text & " " & Row.SubItems(2).Text))
            Assert.Equal("Album", Form.Label_AlbumValue.Text)
            Assert.True(Form.Button_Next1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TrialRipGivesTrackOneInTheChosenFormatAndRenamesATakenName()
        Dim Output = Path.Combine(Root, "out")
        If Directory.Exists(Output) Then Directory.Delete(Output, True)
        Directory.CreateDirectory(Output)
        ' The Using block disposes both the form and the timer at the end.
        Using Form = Start(Disc, Output), Continuer As New Timer With {.Interval = 100}
            ' The trial reminder is answered with Continue.
            AddHandler Continuer.Tick, Sub()
                                           For Each Reminder In Application.OpenForms.OfType(Of CDRipper.FrmTrialReminder)().ToList()
                                               Reminder.Button_Continue.PerformClick()
                                           Next
                                       End Sub
            Continuer.Start()
            WaitFor(Function() Form.Label_AuthorValue.Text <> "" And Tracks(Form).Items.Count = 3)
            Form.Button_Next1.PerformClick()
            Form.Button_Next2.PerformClick()
            Form.ComboBox_OutputFormat.SelectedItem = "M4A"
            ' The same track is ripped twice. The first pass writes "Artist - One.m4a", and the
            ' second finds that name taken and adds ".1".
            For Each Name In {"Artist - One.m4a", "Artist - One.1.m4a"}
                Form.Button_Step3.PerformClick()
                Form.Button_Convert.PerformClick()
                WaitFor(Function() Form.Panel_Finished.Visible)
                Assert.True(File.Exists(Path.Combine(Output, Name)), Name)
            Next
            Assert.Equal(100, Form.ProgressBar_Rip.Value)
            ' Only two files exist, one per pass: track one alone is ripped each time.
            Assert.Equal(2, Directory.GetFiles(Output).Length)
            Dim Probe = Process.Start(New ProcessStartInfo("ffprobe", "-v error -show_entries stream=codec_name -of csv=p=0 """ & Path.Combine(Output, "Artist - One.m4a") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' The M4A output holds AAC audio.
            Assert.Equal("aac", Probe.StandardOutput.ReadToEnd().Trim())
        End Using
    End Sub

    <Fact>
    Public Sub EjectEmptiesTheListAndASecondEjectReadsTheDiscAgain()
        Using Form = Start(Disc)
            WaitFor(Function() Form.Label_AuthorValue.Text <> "" And Tracks(Form).Items.Count = 3)
            Form.Button_Eject.PerformClick()
            WaitFor(Function() Tracks(Form).Items.Count = 0)
            Assert.Equal(0, Tracks(Form).Items.Count)
            Assert.False(Form.Button_Next1.Enabled)
            Form.Button_Eject.PerformClick()
            WaitFor(Function() Tracks(Form).Items.Count = 3 And Form.Button_Next1.Enabled)
            Assert.Equal("Album", Form.Label_AlbumValue.Text)
        End Using
    End Sub

    ' An Ogg disc keeps its tags in the audio streams; a disc without tags put in after it is not found, so its
    ' tracks are ripped under their numbers.
    <Fact>
    Public Sub AnOggDiscIsFoundAndADiscNotFoundAfterItRipsUnderTheTrackNumber()
        Dim Drive = Path.Combine(Root, "ogg")
        Dim Output = Path.Combine(Root, "out-ogg")
        ' Both folders are emptied or created, so earlier runs leave nothing behind.
        For Each Folder In {Drive, Output}
            If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
            Directory.CreateDirectory(Folder)
        Next
        ' A 2-second Ogg tagged Singer / Song.
        Process.Start(New ProcessStartInfo("ffmpeg", "-y -v error -f lavfi -i sine=duration=2 -metadata artist=Singer -metadata title=Song ""01.ogg""") With {.UseShellExecute = False, .WorkingDirectory = Drive}).WaitForExit()
        Answer("FrmTrialReminder", Sub(Reminder) CType(Reminder, CDRipper.FrmTrialReminder).Button_Continue.PerformClick())
        Using Form = Start(Drive, Output)
            WaitFor(Function() Form.Label_AuthorValue.Text <> "" And Tracks(Form).Items.Count = 1)
            Assert.Equal("Singer", Form.Label_AuthorValue.Text)
            Assert.Equal("Song", Tracks(Form).Items(0).SubItems(2).Text)
            ' The disc is changed for one whose file carries no tags.
            File.Delete(Path.Combine(Drive, "01.ogg"))
            File.Copy(Path.Combine(Disc, "03 c.wav"), Path.Combine(Drive, "01.wav"))
            ' The form rereads the changed folder by itself. The wait ends when its single row no
            ' longer shows Song.
            WaitFor(Function() Tracks(Form).Items.Count = 1 AndAlso Tracks(Form).Items(0).SubItems(2).Text <> "Song")
            Form.Button_Next1.PerformClick()
            Form.Button_Next2.PerformClick()
            Form.ComboBox_OutputFormat.SelectedItem = "WAV"
            Form.Button_Convert.PerformClick()
            WaitFor(Function() Form.Panel_Finished.Visible)
            ' With no tags found, the track is named from its number: "Audio Track 1".
            Assert.Equal({"Audio Track 1.wav"}, Directory.GetFiles(Output).Select(Function(F) Path.GetFileName(F)))
        End Using
    End Sub

    <Fact>
    Public Sub NoDriveAndNoDiscLeaveNothingToRip()
        ' An empty drive setting means no drive, so the drive table hides and the title shows the
        ' no-drive text.
        Using Form = Start("")
            WaitFor(Function() Not Form.TableLayoutPanel_Drive.Visible)
            Assert.Equal(CDRipper.My.Resources.GlobalString.frmCDRipper_SetupRipper_NoCDDriveAvailable, Form.Label_Title_Panel1.Text)
        End Using
        Dim Empty = Path.Combine(Root, "empty")
        Directory.CreateDirectory(Empty)
        Using Form = Start(Empty)
            ' The empty folder still counts as one drive in the list.
            WaitFor(Function() Form.ComboBox_CDROM.Items.Count = 1)
            ' Pumps messages for 2 seconds, so a late disc read would show before the list is
            ' checked.
            WaitFor(Function() False, 2)
            Assert.Equal(0, Tracks(Form).Items.Count)
            Assert.False(Form.Button_Next1.Enabled)
        End Using
    End Sub
End Class
