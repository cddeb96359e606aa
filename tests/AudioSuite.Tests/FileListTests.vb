Imports System.IO
Imports System.Reflection
Imports AudioConverter
Imports Xunit

' 001_AudioConverter's file list: files added through MediaTools.AddFile to the list of the main window,
' driven through its rows, its menus and the dialogs they open.
Public Class FileListTests
    Implements IDisposable
    ''' <summary>
    ''' The folder name carries the process id, so two test runs at once generate and read their
    ''' media in different folders.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "FileListTests_" & Process.GetCurrentProcess().Id)
    ''' <summary>
    ''' The titles sort as a, b, c in the order they are added, and only the third file is a video;
    ''' the tests' row indexes depend on this, for example row 2 for the audio-track combo, the
    ''' player and the thumbnail.
    ''' </summary>
    Private Shared ReadOnly Files As String() = {Path.Combine(Folder, "a_song.mp3"), Path.Combine(Folder, "b_track.wav"), Path.Combine(Folder, "c_clip.mp4")}
    Private Shared Main As FrmMain

    ''' <summary>
    ''' Runs once, before the class is first used, and creates every media file the tests add.
    ''' WaitForExit makes each file complete before any test reads it. The third input splices a
    ''' second "-f lavfi -i sine=d=3" source into the arguments, giving a video with sound, and
    ''' -shortest ends it with the shorter stream. For example, "sine=f=660:d=2" gives a 660 Hz tone
    ''' two seconds long.
    ''' </summary>
    Shared Sub New()
        Directory.CreateDirectory(Folder)
        Dim Inputs As String() = {"sine=d=3", "sine=f=660:d=2", "testsrc=d=3:s=160x120 -f lavfi -i sine=d=3 -pix_fmt yuv420p -shortest"}
        For i As Integer = 0 To 2
            ' The argument line reads, for example, -v error -y -f lavfi -i sine=d=3
            ' "<Folder>/a_song.mp3". -y overwrites a file left by an earlier run with the same id,
            ' and UseShellExecute False starts ffmpeg directly from the PATH.
            Process.Start(New ProcessStartInfo("ffmpeg", "-v error -y -f lavfi -i " & Inputs(i) & " """ & Files(i) & """") With {.UseShellExecute = False}).WaitForExit()
        Next
    End Sub

    ' A main window as the program starts it, with an empty list (its FileList), then with the three files
    ' added. Each test takes a new one: Mono stretches the window's drop panel a little more with each row
    ' that scrolls the list.
    Private Shared Sub Emptied()
        ' The first is the default instance, which the program's wait window also names.
        Main = If(Main Is Nothing, AudioConverter.My.MyProject.Forms.FrmMain, New FrmMain)
        ' The window is shown and activated before any file is added.
        Main.Show()
        Main.Activate()
        Wait(500)
    End Sub

    ' Each test's window is hidden after it, out of the other tests' way.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit calls this after each test on that test's own instance, so Main is still the
        ' window that test used.
        Main.Hide()
    End Sub

    ''' <summary>
    ''' The three files go in through one AddFile call, in array order, so the list reads
    ''' "a_song.mp3,b_track.wav,c_clip.mp4".
    ''' </summary>
    Private Shared Sub Started()
        Emptied()
        MediaTools.AddFile(Files)
    End Sub

    ' Control Index of the row collection Name (FilePanelRow, FilePanelRemove, ...).
    Private Shared Function Row(Name As String, Index As Integer) As Control
        ' Reflection reads the private instance field Name of the control held in FileList, treats
        ' it as an IList and casts item Index to a Control. A misspelt Name makes GetField return
        ' Nothing, so the call fails instead of returning a wrong row.
        Return CType(CType(GetType(FileListControl).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(FileList), IList)(Index), Control)
    End Function

    Private Shared Sub Click(Target As Control, Optional Button As MouseButtons = MouseButtons.Left)
        ' The protected OnClick is invoked with a MouseEventArgs for one click at (2, 2), so
        ' handlers that cast their EventArgs can read the button. Passing MouseButtons.Right is
        ' how the tests reach a row's menu.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {New MouseEventArgs(Button, 1, 2, 2, 0)})
    End Sub

    Private Shared Function Titles() As String
        ' Joins the titles in row order with commas. An empty list gives "".
        Return String.Join(",", Enumerable.Range(0, FileList.Count).Select(Function(i) FileList.GetTitle(i)))
    End Function

    ' The command lines of the mplayer processes that play this test's video.
    Private Shared Function Playing() As String
        ' Reads each mplayer process's /proc/<id>/cmdline, which works only on Linux and keeps its
        ' arguments NUL-separated; Contains still finds the video's path there. Only processes
        ' whose command line names Files(2) are kept, so the result is "" when none plays it.
        Return String.Join(" ", Process.GetProcessesByName("mplayer").Select(Function(P) File.ReadAllText("/proc/" & P.Id & "/cmdline")).Where(Function(C) C.Contains(Files(2))))
    End Function

    <Fact>
    Public Sub RowsAreSelectedMovedAndRemoved()
        Started()
        Assert.Equal("a_song.mp3,b_track.wav,c_clip.mp4", Titles())
        ' A left click on row 1 selects b_track.wav.
        Click(Row("FilePanelRow", 1))
        Assert.True(FileList.Selected(1))
        ' The list holds the focus, so the window's KeyPreview sees the keys that follow the click.
        Assert.True(Main.Panel_FileListMain.Focused)
        ' The shared selected index follows the clicked row.
        Assert.Equal(1, CInt(FileList_SelectedItemIndex))
        ' End moves the selection to the last row, 2, and clears row 1.
        FileList.WhenKeyPressed(New KeyEventArgs(Keys.End))
        Assert.True(FileList.Selected(2) And Not FileList.Selected(1))
        FileList.WhenKeyPressed(New KeyEventArgs(Keys.Up))
        Assert.True(FileList.Selected(1))
        ' Moving row 0 down swaps a_song and b_track. The selection stays on index 1, which now
        ' holds a_song, not on b_track.
        Click(Row("FilePanelMoveDown", 0))
        Assert.Equal("b_track.wav,a_song.mp3,c_clip.mp4", Titles())
        Assert.True(FileList.Selected(1))
        ' Moving row 2 up swaps c_clip with the row above it: "b,a,c" becomes "b,c,a".
        Click(Row("FilePanelMoveUp", 2))
        Assert.Equal("b_track.wav,c_clip.mp4,a_song.mp3", Titles())
        ' The thumbnail object of a_song, now row 2, is kept so that Assert.Same can check by
        ' reference that the same image moves up with its row after row 1 is removed.
        Dim Thumbnail As Image = CType(Row("FilePanelScreenShot", 2), PictureBox).BackgroundImage
        Click(Row("FilePanelRemove", 1))
        Assert.Equal("b_track.wav,a_song.mp3", Titles())
        Assert.Same(Thumbnail, CType(Row("FilePanelScreenShot", 1), PictureBox).BackgroundImage)
        ' The total label counts the rows that are left: two after the removal.
        Assert.StartsWith("2 ", Main.Label_FileListTotal.Text)
        ' A selected row keeps its selection when a row above it is removed and it moves up.
        Click(Row("FilePanelRow", 1))
        ' Row 1 (a_song) was just selected; removing row 0 shifts it to index 0, and its selection
        ' goes with it.
        Click(Row("FilePanelRemove", 0))
        Assert.True(FileList.Selected(0))
        Main.Button_FileListRemoveAll.PerformClick()
        Assert.Equal(0, FileList.Count)
    End Sub

    <Fact>
    Public Sub TitlesAreRenamedFromTheMenusAndDialogs()
        Started()
        ' Answer is set up with the dialog's type name before the call that opens that dialog, so
        ' the handler is ready when it appears. The title box is matched by the plain type name
        ' "Form".
        Answer("Form", Sub(Box)
                           Box.Controls.OfType(Of TextBox)().First().Text = "My Song: take 2"
                           Box.Controls.OfType(Of Button)().First(Function(B) B.Text = "OK").PerformClick()
                       End Sub)
        FileList.GetNewTitle(0)
        ' "My Song: take 2" becomes "My Song take 2.mp3": the colon is dropped and the old
        ' extension is kept.
        Assert.Equal("My Song take 2.mp3", FileList.GetTitle(0))
        ' UPPERCASE changes each name but leaves the extensions as they are.
        Main.StripMenu_UPPERCASE.PerformClick()
        Assert.Equal("MY SONG TAKE 2.mp3,B_TRACK.wav,C_CLIP.mp4", Titles())
        Answer("FrmReplace", Sub(Box)
                                 CType(Box, FrmReplace).Txt_Find.Text = "_"
                                 CType(Box, FrmReplace).Txt_Replace.Text = "-"
                                 ' Cancel leaves every title unchanged, as the next assertion
                                 ' shows, even though both boxes were filled.
                                 CType(Box, FrmReplace).Cmd_Cancel.PerformClick()
                             End Sub)
        Main.StripMenu_Replace.PerformClick()
        Assert.Equal("MY SONG TAKE 2.mp3,B_TRACK.wav,C_CLIP.mp4", Titles())
        Answer("FrmReplace", Sub(Box)
                                 CType(Box, FrmReplace).Txt_Find.Text = "_"
                                 ' Replacing "_" with " no " gives "BnoTRACK.wav" and
                                 ' "CnoCLIP.mp4": the replacement's spaces do not reach the
                                 ' titles, and the name without "_" is left as it is.
                                 CType(Box, FrmReplace).Txt_Replace.Text = " no "
                                 Wait(500)
                                 CType(Box, FrmReplace).Cmd_Replace.PerformClick()
                             End Sub)
        Main.StripMenu_Replace.PerformClick()
        Assert.Equal("MY SONG TAKE 2.mp3,BnoTRACK.wav,CnoCLIP.mp4", Titles())
        Answer("FrmRename", Sub(Box)
                                CType(Box, FrmRename).Txt_Input.Text = "7"
                                Wait(500)
                                CType(Box, FrmRename).Cmd_OK.PerformClick()
                            End Sub)
        ' Numbering starts at the typed 7 and counts up one per row (7, 8, 9), keeping each
        ' extension.
        Main.StripMenu_Numbers123.PerformClick()
        Assert.Equal("7.mp3,8.wav,9.mp4", Titles())
        ' ResetAll brings back the original file names.
        Main.StripMenu_ResetAll.PerformClick()
        Assert.Equal("a_song.mp3,b_track.wav,c_clip.mp4", Titles())
    End Sub

    ''' <summary>
    ''' Each case starts from the same title, "my  OLD song.MP3" (with a double space), and applies
    ''' one RenameAll rule with up to two values. The double space survives every rule.
    ''' CapitalizeEachWord and SentenceCase also lower the extension to ".mp3", while LowerCase and
    ''' UpperCase leave it as ".MP3". Replace matches "old" against "OLD" regardless of case.
    ''' </summary>
    <Theory>
    <InlineData(FileListControl.Rename_All.CapitalizeEachWord, "", "", "My  Old Song.mp3")>
    <InlineData(FileListControl.Rename_All.SentenceCase, "", "", "My  old song.mp3")>
    <InlineData(FileListControl.Rename_All.LowerCase, "", "", "my  old song.MP3")>
    <InlineData(FileListControl.Rename_All.UpperCase, "", "", "MY  OLD SONG.MP3")>
    <InlineData(FileListControl.Rename_All.Numbers, "4", "", "4.MP3")>
    <InlineData(FileListControl.Rename_All.AddBeforeName, "01 ", "", "01 my  OLD song.MP3")>
    <InlineData(FileListControl.Rename_All.AddAfterName, " (live)", "", "my  OLD song (live).MP3")>
    <InlineData(FileListControl.Rename_All.Replace, "old", "new", "my  new song.MP3")>
    Public Sub RenameRules(Rule As FileListControl.Rename_All, Value1 As String, Value2 As String, Expected As String)
        Emptied()
        ' The row is added with empty fields and no image, and SetTitle then sets its title
        ' explicitly.
        FileList.Add("my  OLD song.MP3", "", "", "", "", "", Nothing, "")
        FileList.SetTitle(0, "my  OLD song.MP3")
        FileList.RenameAll(Rule, Value1, Value2)
        Assert.Equal(Expected, FileList.GetTitle(0))
    End Sub

    <Fact>
    Public Sub AnAudioTrackIsAddedToAVideoRow()
        Started()
        ' Row 2 is the video, so its audio combo is shown, and it ends with the item that adds a
        ' track.
        Dim Audio As ComboBox = CType(Row("FilePanelAudio", 2), ComboBox)
        Assert.True(Audio.Visible)
        Assert.Equal("Add audio track...", Audio.Items(Audio.Items.Count - 1).ToString)
        ' The combo shows the added track, but SelectedAudio(2) still reports "Auto-Select".
        FileList.AddAudioTrack(2, "voice.wav")
        Assert.Equal("voice.wav", Audio.Text)
        Assert.Equal("Auto-Select", FileList.SelectedAudio(2))
        Assert.False(CType(Row("FilePanelAudio", 0), ComboBox).Visible)
    End Sub

    <Fact>
    Public Sub RowMenuPlaysShowsPropertiesDuplicatesAndRemoves()
        Started()
        ' A right click on row 2 makes it the row the menu acts on. The menu is closed at once
        ' because its items are used through PerformClick.
        Click(Row("FilePanelRow", 2), MouseButtons.Right)
        Main.ContextMenu_FileList.Close()
        Dim Played As String = ""
        ' The handler waits 1.5 seconds so that mplayer has started, records its command lines,
        ' and then closes the player.
        Answer("FrmPlayer", Sub(Player)
                                Wait(1500)
                                Played = Playing()
                                Player.Close()
                            End Sub)
        Main.StripMenu_Play.PerformClick()
        Assert.Contains(Files(2), Played)
        ' mplayer is started with -wid, the option that takes a window id to draw into.
        Assert.Contains("-wid", Played)
        ' Once the player window is closed, no mplayer process plays the video any more.
        Assert.Equal("", Playing())
        Dim Shown As New List(Of String)
        Answer("FrmProperties", Sub(Box)
                                    Dim Properties As FrmProperties = CType(Box, FrmProperties)
                                    ' As the window manager activates a shown window (xvfb has none).
                                    GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Properties, {EventArgs.Empty})
                                    Shown.Add(Properties.Text)
                                    ' ReadBackItemInfo moves the dialog from row 2 to the row
                                    ' before it, so the title changes from "c_clip.mp4" to
                                    ' "b_track.wav".
                                    GetType(FrmProperties).GetMethod("ReadBackItemInfo", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Properties, Nothing)
                                    Shown.Add(Properties.Text)
                                    Properties.CopyAllMenuItem.PerformClick()
                                    Shown.Add(Clipboard.GetText())
                                    Properties.Close()
                                End Sub)
        Main.StripMenu_Properties.PerformClick()
        Assert.Equal({"c_clip.mp4", "b_track.wav"}, Shown.Take(2))
        Assert.Contains(": = b_track", Shown(2))
        ' Duplicate appends a copy of row 2, the row last chosen through the menu, at the end of
        ' the list.
        Main.StripMenu_Duplicate.PerformClick()
        Assert.Equal("a_song.mp3,b_track.wav,c_clip.mp4,c_clip.mp4", Titles())
        ' A right click on row 0 retargets the menu, so Remove drops a_song.mp3.
        Click(Row("FilePanelRow", 0), MouseButtons.Right)
        Main.ContextMenu_FileList.Close()
        Main.StripMenu_Remove.PerformClick()
        Assert.Equal("b_track.wav,c_clip.mp4,c_clip.mp4", Titles())
    End Sub

    <Fact>
    Public Sub AnOggFilesTagsReachItsRowAndAnUnreadableFileEndsTheAdd()
        Emptied()
        Dim Ogg As String = Path.Combine(Folder, "tagged.ogg")
        ' The Ogg file carries a title tag, so the test can tell tag data apart from the row's
        ' title, which stays the file name.
        Process.Start(New ProcessStartInfo("ffmpeg", "-v error -y -f lavfi -i sine=d=2 -metadata title=""Ogg Title"" """ & Ogg & """") With {.UseShellExecute = False}).WaitForExit()
        ' A text file with an .mp3 extension, which the add cannot read as audio.
        File.WriteAllText(Path.Combine(Folder, "unreadable.mp3"), "not audio")
        ' Only the Ogg file gets a row. After the add, the wait window is hidden and
        ' WaitForm_ShowedForm is enabled.
        MediaTools.AddFile({Ogg, Path.Combine(Folder, "unreadable.mp3")})
        Assert.Equal("tagged.ogg", Titles())
        Assert.Contains("Ogg Title", FileList.GetFileData(0))
        Assert.False(AudioConverter.My.MyProject.Forms.FrmWait.Visible)
        Assert.True(MediaTools.WaitForm_ShowedForm.Enabled)
    End Sub

    <Fact>
    Public Sub RowStatusShowsOnItsOwnRow()
        Started()
        ' Reporting 40 on row 0 puts it in progress.
        FileList.Progress(0, 40)
        Assert.Equal(FileListControl.RowStatus.List_InProgress, FileList.GetStatus(0))
        FileList.SetStatus(0, FileListControl.RowStatus.List_Done)
        FileList.SetStatus(1, FileListControl.RowStatus.List_Error)
        ' -1 passes no row index, and the checks that follow read each row's status Image, which
        ' is kept apart from the thumbnail held in BackgroundImage.
        FileList.ShowMouseHover(-1)
        Assert.NotNull(CType(Row("FilePanelScreenShot", 0), PictureBox).Image)
        Assert.NotNull(CType(Row("FilePanelScreenShot", 1), PictureBox).Image)
        ' Row 2's status was never set, so it has no status image.
        Assert.Null(CType(Row("FilePanelScreenShot", 2), PictureBox).Image)
    End Sub

End Class
