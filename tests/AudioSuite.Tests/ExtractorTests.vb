Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports AudioConverter
Imports AudioConverter.ConverterControl
Imports Xunit

' 001_AudioConverter's extractor (-ex): video files dropped on the main window, the titles of a DVD (a VIDEO_TS
' folder and an ISO of it, made here with ffmpeg, dvdauthor and genisoimage) from Add DVD, and their audio
' extracted by ConverterControl set up as FrmMain.StartConversion sets it (a DVD title: MEncoder, then ffmpeg).
Public Class ExtractorTests
    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "ExtractorTests_" & Process.GetCurrentProcess().Id)
    Private Shared ReadOnly Videos As String() = {Path.Combine(Folder, "clip one.mp4"), Path.Combine(Folder, "clip2.mkv")}
    Private Shared ReadOnly Dvd As String = Path.Combine(Folder, "dvd")
    Private Shared ReadOnly Iso As String = Path.Combine(Folder, "dvd.iso")

    Shared Sub New()
        Directory.CreateDirectory(Folder)
        Tool("ffmpeg", "-y -f lavfi -i testsrc=d=10:s=320x240 -f lavfi -i sine=f=440:d=10 -c:v mpeg4 -c:a aac """ & Videos(0) & """")
        Tool("ffmpeg", "-y -f lavfi -i smptebars=d=6:s=320x240 -f lavfi -i sine=f=660:d=6 -c:v mpeg4 -c:a libvorbis """ & Videos(1) & """")
        For Each Seconds As Integer In {12, 8}
            Dim Title As String = Path.Combine(Folder, Seconds & ".mpg")
            Tool("ffmpeg", "-y -f lavfi -i testsrc=d=" & Seconds & ":s=720x576:r=25 -f lavfi -i sine=d=" & Seconds & " -target pal-dvd -aspect 4:3 """ & Title & """")
            Tool("dvdauthor", "-o """ & Dvd & """ -t """ & Title & """")
        Next
        Tool("dvdauthor", "-o """ & Dvd & """ -T")
        Tool("genisoimage", "-quiet -dvd-video -V TESTDVD -o """ & Iso & """ """ & Dvd & """")
        MediaTools.Setup_DataDictionary()
        If MainModule.FileList Is Nothing Then MainModule.FileList = New FileListControl(New Panel)
    End Sub


    ' The codecs of a file's streams and its duration, as ffprobe reads them ("mp3/10.031000").
    Private Shared Function Probe(File As String) As String
        Return String.Join("/", Tool("ffprobe", "-v error -show_entries stream=codec_name:format=duration -of csv=p=0 """ & File & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    ' The width of a row's thumbnail: a frame is as wide as the list's images, the placeholder 16 pixels.
    Private Shared Function Thumbnail(Row As Integer) As Integer
        Return GetType(FileListControl).GetField("FilePanelScreenShot", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(FileList)(Row).BackgroundImage.Width
    End Function

    ' The main window of -ex, loaded and activated as at the program's start, with an empty list.
    Private Shared Function MainWindow() As FrmMain
        MainModule.AppTypeMode = MainModule.AppType.AppExtractor
        AudioConverter.My.MyProject.Forms.FrmMain = Nothing
        Dim Main As FrmMain = AudioConverter.My.MyProject.Forms.FrmMain
        Main.Show()
        GetType(FrmMain).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, {EventArgs.Empty})
        Application.DoEvents()
        Return Main
    End Function

    ' Sets the converter up for a row's data as FrmMain.StartConversion does, with the MP3 preset "mp3_2".
    Private Shared Function Prepare(Data As String, OutFolder As String) As ConverterControl
        Dim Presets As New AudioConverter.DataSet
        DataMod.OpenPreset(Presets, Gdata.SettingTableName, Path.Combine(Path.GetDirectoryName(GetType(ConverterControl).Assembly.Location), "Preset", "format_preset.xml"), "")
        Dim Row As DataRow = Presets.Preset.Select("ID = 'mp3_2'")(0)
        Dim Converter As ConverterControl = Prepared(Data, Row)
        With Converter
            .ConvertPassTotal = If(.Input_FormatType = InputTypeName.IsDVD, 2, 1)
            .Output_FileName = Path.Combine(OutFolder, "extracted")
        End With
        Return Converter
    End Function

    ' Starts the converter and waits for its Converter_Completed; the result must not be cancelled.
    Private Shared Sub Run(Converter As ConverterControl)
        Dim Result As ComponentModel.RunWorkerCompletedEventArgs = Nothing
        Dim Done As EventHandler = Sub(s, e) Result = CType(e, ComponentModel.RunWorkerCompletedEventArgs)
        AddHandler Converter.Converter_Completed, Done
        Assert.True(Converter.Start())
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        Do While Result Is Nothing AndAlso Watch.Elapsed.TotalSeconds < 60
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        RemoveHandler Converter.Converter_Completed, Done
        Assert.False(Result.Cancelled, Converter.ErrorResult)
    End Sub

    <Fact>
    Public Sub DroppedVideoFilesGetRowsWithInfoAndThumbnails()
        Dim Main As FrmMain = MainWindow()
        ' One drop after the other (the wait window of the first stays hidden among the open forms).
        For Each Video As String In Videos
            Dim Drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, {Video}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
            GetType(FrmMain).GetMethod("FrmMain_DragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, {Main, Drop})
        Next
        Assert.Equal(2, FileList.Count())
        For i As Integer = 0 To 1
            Assert.Equal(Path.GetFileName(Videos(i)), FileList.GetTitle(i))
            Assert.Equal(MediaTools.m_MediaType.MediaType_VIDEO, MediaTools.GetMediaType(FileList.GetFileData(i)))
            Assert.Equal({"10", "6"}(i), MediaTools.GetMediaInfo(FileList.GetFileData(i), MediaTools.MediaInfoType.LENGTH, "").Split("."c)(0))
            Assert.Equal(FileList.ImageWidth, Thumbnail(i))
        Next
        Main.Close()
    End Sub

    <Fact>
    Public Sub ExtractsTheAudioOfAVideoFile()
        Dim Out As String = Path.Combine(Folder, "video_out")
        Dim Converter As ConverterControl = Prepare(New ConverterControl().GetMediaInfo_RAW(InputTypeName.IsVideo, Videos(0), ""), Out)
        Run(Converter)
        Assert.Matches("^mp3/10\.", Probe(Path.Combine(Out, "extracted.mp3")))
    End Sub

    <Theory>
    <InlineData("dvd", "Title 1")>
    <InlineData("dvd.iso", "TESTDVD Title 1")>
    Public Sub AddDvdGivesARowPerTitleWithInfoAndThumbnail(Source As String, FirstTitle As String)
        Dim Main As FrmMain = MainWindow()
        ' The folder or ISO file is chosen in Add DVD's window.
        Dim Answer As New System.Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
        AddHandler Answer.Tick, Sub()
                                    For Each Open As Form In Application.OpenForms
                                        ' Once listed: with no drive here, Browse and ISO file.
                                        If TypeOf Open Is FrmBrowseDisc AndAlso CType(Open, FrmBrowseDisc).FlowLayoutPanel_Found.Controls.Count = 2 Then
                                            Answer.Stop()
                                            Assert.Equal("Please choose DVD source", Open.Text)
                                            CType(Open, FrmBrowseDisc).SelectedPath = Path.Combine(Folder, Source)
                                            Open.DialogResult = DialogResult.OK
                                            Exit For
                                        End If
                                    Next
                                End Sub
        GetType(FrmMain).GetMethod("Buttons_ClickAction", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, {Main.Button_AddDVD, EventArgs.Empty})
        Assert.Equal(2, FileList.Count())
        Assert.Equal(FirstTitle, FileList.GetTitle(0))
        For i As Integer = 0 To 1
            Assert.Equal(MediaTools.m_MediaType.MediaType_DVD, MediaTools.GetMediaType(FileList.GetFileData(i)))
            Assert.Equal({"12.000", "8.000"}(i), MediaTools.GetMediaInfo(FileList.GetFileData(i), MediaTools.MediaInfoType.DVD_TITLE_LENGTH, (i + 1).ToString))
            Assert.Equal(FileList.ImageWidth, Thumbnail(i))
        Next
        ' A folder that holds no disc adds no row, and says nothing.
        MediaTools.AddDVD(Folder)
        Assert.Equal(2, FileList.Count())
        Main.Close()
    End Sub

    <Fact>
    Public Sub ExtractsADiscTitlesAudioInTwoPasses()
        Dim Out As String = Path.Combine(Folder, "dvd_out")
        Dim Converter As ConverterControl = Prepare(New ConverterControl().GetMediaInfo_RAW(InputTypeName.IsDVD, Iso, "2"), Out)
        Dim Seen As New HashSet(Of Integer)
        AddHandler Converter.Converter_Progress, Sub(s, e)
                                                     SyncLock Seen : Seen.Add(CType(e, ComponentModel.ProgressChangedEventArgs).ProgressPercentage) : End SyncLock
                                                 End Sub
        Run(Converter)
        ' MEncoder's progress follows its "(N%)"
        Seen.ExceptWith({-1, 0})
        Assert.True(Seen.Count > 2)
        Dim FirstPass As String = Converter.Output_FileName
        Assert.Matches("^mpeg2video,?/ac3/2\.", Probe(FirstPass))
        ' StartConversion's second pass: the trim is reset and the output named again.
        Converter.ConvertPassCurrent = 2
        Converter.Edit_Trim_Duration = -1
        Converter.Output_FileName = Path.Combine(Out, "extracted")
        Run(Converter)
        ' Not activated: a third of the 8 s title.
        Assert.Matches("^mp3/2\.", Probe(Path.Combine(Out, "extracted.mp3")))
        Converter.Clear_Temp(ClearTempPart.File)
        Assert.False(File.Exists(FirstPass))
    End Sub

    <Theory>
    <InlineData("clip one.mp4", "MediaType_VIDEO", InputTypeName.IsVideo)>
    <InlineData("dvd", "MediaType_DVD", InputTypeName.IsDVD)>
    <InlineData("dvd.iso", "MediaType_DVD", InputTypeName.IsDVD)>
    Public Sub MediaTypeComesFromThePath(Name As String, Expected As String, ProbeAs As InputTypeName)
        Assert.Equal(Expected, MediaTools.GetMediaType(New ConverterControl().GetMediaInfo_RAW(ProbeAs, Path.Combine(Folder, Name), "")).ToString)
    End Sub

    <Fact>
    Public Sub DiscPassCommands()
        Dim Converter As ConverterControl = Prepare(New ConverterControl().GetMediaInfo_RAW(InputTypeName.IsDVD, Dvd, "1"), Folder)
        Dim Pass1 As String = Converter.GetProcessParameter()
        Assert.Equal("mencoder", Path.GetFileName(Converter.ProcessFileName))
        Dim TempFile As String = Converter.Output_FileName
        Assert.Equal(Path.Combine(Path.GetTempPath(), AudioConverter.My.Settings.TempFolder), Path.GetDirectoryName(TempFile))
        Assert.Equal(" -dvd-device """ & Dvd & """ dvd://1 -ovc copy -oac copy -of lavf -aid 128 -endpos 00:00:04 -o """ & TempFile & """", Pass1)
        Converter.ConvertPassCurrent = 2
        Assert.StartsWith(" -hide_banner -y -i """ & TempFile & """", Converter.GetProcessParameter())
        Assert.Equal("ffmpeg", Path.GetFileName(Converter.ProcessFileName))
        Converter.Input_FormatType = InputTypeName.IsBluray
        Converter.Input_FileName = Folder
        Converter.ConvertPassCurrent = 1
        Assert.StartsWith(" -bluray-device """ & Folder & """ br://1 ", Converter.GetProcessParameter())
    End Sub
End Class
