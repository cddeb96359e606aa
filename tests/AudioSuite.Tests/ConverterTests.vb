Imports System.IO
Imports System.Threading
Imports AudioConverter
Imports AudioConverter.ConverterControl
Imports Xunit

' 001_AudioConverter's conversion: ConverterControl set up as FrmMain.StartConversion sets it, from the media
' information of the probe and a preset of the shipped Preset/format_preset.xml, running ffmpeg on short files.
Public Class ConverterTests
    ''' <summary>
    ''' The process ID in the name keeps concurrent runs apart, while all tests of this class share
    ''' the folder.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "ConverterTests_" & Process.GetCurrentProcess().Id)
    Private Shared ReadOnly Wav As String = Path.Combine(Folder, "tone.wav")
    Private Shared ReadOnly Mp3 As String = Path.Combine(Folder, "voice.mp3")
    Private Shared ReadOnly LongMp3 As String = Path.Combine(Folder, "long.mp3")

    ''' <summary>
    ''' Runs once before the first test. It creates the three inputs, fills the media dictionaries
    ''' and gives MainModule a file list on a panel that belongs to no form.
    ''' </summary>
    Shared Sub New()
        Directory.CreateDirectory(Folder)
        Tool("ffmpeg", "-y -f lavfi -i sine=f=440:d=10 -ac 2 -ar 48000 """ & Wav & """")
        Tool("ffmpeg", "-y -f lavfi -i sine=f=660:d=12 -ac 1 -ar 44100 -b:a 96k """ & Mp3 & """")
        ' 1200 seconds at 16 kbit/s is about 2.4 MB. That is long enough for the pause and cancel
        ' tests to act mid-run.
        Tool("ffmpeg", "-y -f lavfi -i sine=f=220:d=1200 -ac 1 -ar 22050 -b:a 16k """ & LongMp3 & """")
        MediaTools.Setup_DataDictionary()
        MainModule.FileList = New FileListControl(New Panel)
        ' The servers the main window calls on closing point at a closed port of this machine.
        For Each Name As String In {"URL_Home", "SendEmailSettingLink"}
            AudioConverter.My.Settings(Name) = "http://127.0.0.1:9/"
        Next
    End Sub


    ' codec, sample rate, channels and duration of a file's first audio stream, as ffprobe reads them
    Private Shared Function Probe(File As String) As String
        ' The stream fields and the format duration come out on separate lines with "/" as
        ' separator. Joining the lines and trimming gives, for example,
        ' "flac/22050/1/1200.000000".
        Return Tool("ffprobe", "-v error -select_streams a:0 -show_entries stream=codec_name,sample_rate,channels:format=duration -of csv=p=0:s=/ """ & File & """").Replace(vbLf, "/").Trim("/"c)
    End Function

    ''' <summary>
    ''' Loads the preset file shipped next to the assembly into a new DataSet each call and asserts
    ''' that it loaded. It returns the first row with that ID, and indexing at 0 throws if there is
    ''' none.
    ''' </summary>
    Private Shared Function Preset(ID As String) As DataRow
        Dim Data As New AudioConverter.DataSet
        Assert.True(DataMod.OpenPreset(Data, Gdata.SettingTableName, Path.Combine(Path.GetDirectoryName(GetType(ConverterControl).Assembly.Location), "Preset", "format_preset.xml"), ""))
        Return Data.Preset.Select("ID = '" & ID & "'")(0)
    End Function

    ' Sets the converter up for one input as FrmMain.StartConversion does, with the preset's values.
    Private Shared Function Prepare(Input As String, PresetID As String, OutFolder As String) As ConverterControl
        Dim Row As DataRow = Preset(PresetID)
        ' The workers report to this thread's window messages, as in the program (not to xunit's busy threads).
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ' The raw probe data of the input is combined with the preset row.
        Dim Converter As ConverterControl = Prepared(New ConverterControl().GetMediaInfo_RAW(InputTypeName.IsAudio, Input, ""), Row)
        With Converter
            ' The format table gives the pass count as text, which is converted through Double,
            ' for example "1" to 1.
            .ConvertPassTotal = CInt(CDbl(MediaTools.GetFormatInfo(.Output_Format, "convert_pass_total")))
            ' Keeps the input's own name. Before a run the command still ends in that name, while
            ' after a run Output_FileName carries the format's extension.
            .Output_FileName = Path.Combine(OutFolder, Path.GetFileName(Input))
            .Output_FileNameAutoRename = True
        End With
        Return Converter
    End Function

    ' Starts the converter and waits for its Converter_Completed, pumping the window messages its worker posts.
    Private Shared Function Run(Converter As ConverterControl, Optional Progress As List(Of Integer) = Nothing, Optional WhileRunning As Action = Nothing) As ComponentModel.RunWorkerCompletedEventArgs
        ' The completed event sets Result when DoEvents delivers it on this thread, which ends the
        ' wait loop.
        Dim Result As ComponentModel.RunWorkerCompletedEventArgs = Nothing
        AddHandler Converter.Converter_Completed, Sub(s, e) Result = CType(e, ComponentModel.RunWorkerCompletedEventArgs)
        AddHandler Converter.Converter_Progress, Sub(s, e)
                                                     ' Locked because the pause test reads the list's
                                                     ' Count while reports keep arriving.
                                                     If Progress IsNot Nothing Then SyncLock Progress : Progress.Add(CType(e, ComponentModel.ProgressChangedEventArgs).ProgressPercentage) : End SyncLock
                                                 End Sub
        Assert.True(Converter.Start())
        ' WhileRunning runs at once after Start, on this thread. It only sees events that its own
        ' DoEvents calls deliver.
        If WhileRunning IsNot Nothing Then WhileRunning()
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        ' Waits up to 60 seconds. After a timeout, NotNull fails the test.
        Do While Result Is Nothing AndAlso Watch.Elapsed.TotalSeconds < 60
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Assert.NotNull(Result)
        Return Result
    End Function

    Private Shared Function NewFolder(Name As String) As String
        Dim Out As String = Path.Combine(Folder, Name)
        If Directory.Exists(Out) Then Directory.Delete(Out, True)
        Directory.CreateDirectory(Out)
        Return Out
    End Function

    ''' <summary>
    ''' The expected prefix is the same for both inputs, although one is 48 kHz stereo and the other
    ''' 44.1 kHz mono, so the preset sets the codec, rate and channels.
    ''' </summary>
    <Theory>
    <InlineData("mp3_2", "mp3/44100/2")>
    <InlineData("wav_3", "pcm_s16le/22050/1")>
    <InlineData("ogg_2", "vorbis/44100/2")>
    <InlineData("wma_2", "wmav2/44100/2")>
    <InlineData("m4a_2", "aac/44100/2")>
    <InlineData("aac_3", "aac/44100/2")>
    <InlineData("flac_1", "flac/48000/2")>
    Public Sub ConvertsFilesToEachOfferedFormatWithProgress(PresetID As String, Expected As String)
        Dim Out As String = NewFolder(PresetID)
        For Each Input As String In {Wav, Mp3}
            Dim Progress As New List(Of Integer)
            Dim Converter As ConverterControl = Prepare(Input, PresetID, Out)
            Dim Result = Run(Converter, Progress)
            ' ErrorResult is shown as the failure message.
            Assert.False(Result.Cancelled, Converter.ErrorResult)
            ' For example, voice.mp3 through preset ogg_2 becomes voice.ogg in that preset's
            ' folder, using the lowercased FormatName.
            Dim Output As String = Path.Combine(Out, Path.GetFileNameWithoutExtension(Input) & "." & LCase(Preset(PresetID)("FormatName")))
            Assert.Equal(Output, Converter.Output_FileName)
            Assert.StartsWith(Expected & "/", Probe(Output))
            ' At least one report lands between 90 and 100.
            Assert.InRange(Progress.Max(), 90, 100)
        Next
    End Sub

    <Fact>
    Public Sub PauseHoldsTheProgressAndResumeGoesOn()
        Dim Progress As New List(Of Integer)
        Dim Converter As ConverterControl = Prepare(LongMp3, "flac_3", NewFolder("pause"))
        Dim Seen As Integer
        Dim Result = Run(Converter, Progress, Sub()
                                                  ' Waiting 300 ms lets reports already in flight
                                                  ' arrive before counting. No new ones in the next
                                                  ' 1.5 seconds shows that the pause holds.
                                                  Converter.Paused = True
                                                  Thread.Sleep(300)
                                                  Application.DoEvents()
                                                  Seen = Progress.Count
                                                  Thread.Sleep(1500)
                                                  Application.DoEvents()
                                                  Assert.Equal(Seen, Progress.Count)
                                                  Converter.Paused = False
                                              End Sub)
        Assert.False(Result.Cancelled, Converter.ErrorResult)
        ' After resuming, the whole 1200 seconds is written at the input's 22050 Hz mono.
        Assert.StartsWith("flac/22050/1/1200", Probe(Converter.Output_FileName))
    End Sub

    <Fact>
    Public Sub CancelStopsTheConversion()
        Dim Converter As ConverterControl = Prepare(LongMp3, "wav_1", NewFolder("cancel"))
        ' Cancel is asked right after Start and must answer Yes.
        Dim Result = Run(Converter, Nothing, Sub() Assert.Equal(DialogResult.Yes, Converter.Cancel(False)))
        Assert.True(Result.Cancelled)
        Assert.False(Converter.IsBusy())
    End Sub

    <Fact>
    Public Sub AutoRenameWritesBesideAnExistingFileElseItIsOverwritten()
        Dim Out As String = NewFolder("rename")
        ' A text placeholder takes the target name.
        File.WriteAllText(Path.Combine(Out, "tone.mp3"), "existing")
        Dim Converter As ConverterControl = Prepare(Wav, "mp3_3", Out)
        Assert.False(Run(Converter).Cancelled)
        ' The new output gets the suffix "_1" and the placeholder stays untouched.
        Assert.Equal(Path.Combine(Out, "tone_1.mp3"), Converter.Output_FileName)
        Assert.Equal("existing", File.ReadAllText(Path.Combine(Out, "tone.mp3")))

        Converter = Prepare(Wav, "mp3_3", Out)
        ' With renaming off, the placeholder is replaced by a real MP3.
        Converter.Output_FileNameAutoRename = False
        Assert.False(Run(Converter).Cancelled)
        Assert.StartsWith("mp3/44100/2", Probe(Path.Combine(Out, "tone.mp3")))
    End Sub

    <Fact>
    Public Sub MergesTheConvertedFilesIntoOne()
        Dim Out As String = NewFolder("merge")
        ' Shared module state is reset in Finally so that other tests see the defaults.
        MainModule.MergeOutputFiles = True
        Try
            MainModule.FileList.Add("tone.wav", "", "", "", "", "", Nothing, "")
            MainModule.FileList.Add("voice.mp3", "", "", "", "", "", Nothing, "")
            ' as FrmMain.Converter_Completed: each output is listed, then the two are joined in the temp folder
            Dim Converter As ConverterControl = Prepare(Wav, "mp3_2", Out)
            Assert.False(Run(Converter).Cancelled)
            ' The converter keeps a record per conversion, read by index and key.
            Dim First As String = Converter(0, "OUTPUT_FILE")
            ' The same converter is reused for the second input, and its 12-second length is set
            ' by hand.
            Converter.Output_FileName = Path.Combine(Out, "voice.mp3")
            Converter.Input_FileName = Mp3
            Converter.Input_Length = 12
            Assert.False(Run(Converter).Cancelled)
            ' With merging on, this output goes to the temp folder.
            Assert.Equal(MainModule.TempFolder, Path.GetDirectoryName(Converter(1, "OUTPUT_FILE")))
            Dim Merged As String = Path.Combine(MainModule.TempFolder, "merged.mp3")
            ' An empty result means the merge succeeded.
            Assert.Equal("", Converter.MergeMedia(First, Converter(1, "OUTPUT_FILE"), Merged, True))
            ' The fourth field is the duration: 10 + 12 = 22 seconds, with a small margin on each
            ' side.
            Assert.InRange(Val(Probe(Merged).Split("/"c)(3)), 21.9, 22.2)
            ' a merge that gives no file keeps its inputs
            Dim Bad As String = Path.Combine(Out, "bad.mp3")
            File.WriteAllText(Bad, "not audio")
            Assert.NotEqual("", Converter.MergeMedia(Bad, Bad, Path.Combine(Out, "none.mp3"), True))
            Assert.True(File.Exists(Bad))
        Finally
            MainModule.MergeOutputFiles = False
            MainModule.FileList.RemoveAll()
        End Try
    End Sub

    <Fact>
    Public Sub AnInputFfmpegCannotReadEndsInTheErrorStatus()
        Dim Bad As String = Path.Combine(Folder, "bad.mp3")
        File.WriteAllText(Bad, "not audio at all")
        ' An input ffmpeg cannot read yields empty media info.
        Assert.Equal("", New ConverterControl().GetMediaInfo_RAW(InputTypeName.IsAudio, Bad, ""))
        Dim Converter As ConverterControl = Prepare(Wav, "mp3_2", NewFolder("bad"))
        ' The converter is set up from a readable file, then its input is swapped, so setup
        ' succeeds and only the run fails.
        Converter.Input_FileName = Bad
        Assert.True(Run(Converter).Cancelled)
        Assert.StartsWith(Bad & ": ", Converter.ErrorResult)
    End Sub

    <Fact>
    Public Sub DroppingAFolderOnTheMainWindowAddsItsAudioFilesWithTheirInformation()
        Dim Dropped As String = NewFolder("dropped")
        Directory.CreateDirectory(Path.Combine(Dropped, "sub"))
        File.Copy(Wav, Path.Combine(Dropped, "sub", "deep.wav"))
        File.Copy(Mp3, Path.Combine(Dropped, "top.mp3"))
        ' A file with an unknown extension, which the drop must skip.
        File.WriteAllText(Path.Combine(Dropped, "notes.xyz"), "")
        ' dropped on the main window, through its own drop handler
        Dim Kept As FileListControl = MainModule.FileList
        MainModule.AppTypeMode = MainModule.AppType.AppConverter
        ' Setting the default instance to Nothing makes My.Forms build a new main window on the
        ' next access.
        AudioConverter.My.MyProject.Forms.FrmMain = Nothing
        Dim Main As FrmMain = AudioConverter.My.MyProject.Forms.FrmMain
        Main.Show()
        ' Calls the window's private drop handler with a file-drop DataObject holding one path.
        Dim Drop = Sub(Item As String) GetType(FrmMain).GetMethod("FrmMain_DragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main, {Main, New DragEventArgs(New DataObject(DataFormats.FileDrop, {Item}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
        Try
            Drop(Dropped)
            ' Two files: the .xyz file is left out and the subfolder is scanned.
            Assert.Equal(2, MainModule.FileList.Count())
            Assert.Equal("top.mp3", MainModule.FileList.GetTitle(0))
            ' The 12-second MP3 reports a length beginning "12.0".
            Assert.StartsWith("12.0", MediaTools.GetMediaInfo(MainModule.FileList.GetFileData(0), MediaTools.MediaInfoType.LENGTH))
            Assert.Equal(MediaTools.m_MediaType.MediaType_AUDIO, MediaTools.GetMediaType(MainModule.FileList.GetFileData(1)))
            ' a hidden folder is scanned as well
            MainModule.FileList.RemoveAll()
            Dim Hidden As String = NewFolder(".hidden")
            File.Copy(Mp3, Path.Combine(Hidden, "top.mp3"))
            ' Any message box the drop opens is closed so that the drop call returns.
            Dim Refused = Answer("MessageBoxForm", Sub(Box) Box.Close())
            Drop(Hidden)
            Refused.Stop()
            Assert.Equal("top.mp3", MainModule.FileList.GetTitle(0))
        Finally
            Main.Close()
            ' The shared list is restored for the other tests.
            MainModule.FileList = Kept
        End Try
    End Sub

    <Fact>
    Public Sub TheFfmpegCommandOfAPresetPutsTheInputFirstAndTheSettingsAfterIt()
        Dim Converter As ConverterControl = Prepare(Wav, "mp3_1", Folder)
        Converter.Edit_Audio_Volume = 50
        Dim Command As String = Converter.GetProcessParameter()
        ' A volume setting of 50 gives the factor 1.5, and the input comes before every setting.
        Assert.StartsWith(" -hide_banner -y -i """ & Wav & """ -af volume=1.5", Command)
        ' The mp3_1 preset sets stereo at 44.1 kHz and a bitrate of 320000 bits per second, and
        ' -vn leaves out video.
        Assert.Contains(" -ac 2 -ar 44100 -b:a 320000 -vn ", Command)
        Assert.EndsWith(" """ & Path.Combine(Folder, "tone.wav") & """", Command)
        Converter.Edit_Audio_Volume = 0
        ' At 0, the only filter allowed is the neutral volume=1.
        Assert.DoesNotContain("-af", Converter.GetProcessParameter().Replace(" -af volume=1 ", " "))
        ' a WAV preset with no channel count keeps the input's channels
        Converter = Prepare(Wav, "wav_3", Folder)
        Converter.Output_AudioChannels = ""
        Assert.DoesNotContain(" -ac ", Converter.GetProcessParameter())
    End Sub

    <Fact>
    Public Sub TheProbeAndTheExtensionTableTellAudioFromVideoAndRefuseUnknownFiles()
        Dim Video As String = Path.Combine(Folder, "clip.mp4")
        ' A 1-second 160x120 test picture with a tone.
        Tool("ffmpeg", "-y -f lavfi -i testsrc=d=1:s=160x120 -f lavfi -i sine=d=1 -shortest """ & Video & """")
        Dim Unknown As String = Path.Combine(Folder, "tone.xyz")
        ' This is WAV content under an unknown extension, and it is refused as Unkown.
        File.Copy(Wav, Unknown, True)
        Dim Converter As New ConverterControl()
        Dim Data As String = Converter.GetMediaInfo_RAW(InputTypeName.IsAudio, Wav, "")
        Assert.Equal(MediaTools.m_MediaType.MediaType_AUDIO, MediaTools.GetMediaType(Data))
        ' The 10-second 48 kHz stereo tone reads back as "48000/2/10.000000".
        Assert.Equal("48000/2/10.000000", MediaTools.GetMediaInfo(Data, MediaTools.MediaInfoType.AUDIO_RATE) & "/" & MediaTools.GetMediaInfo(Data, MediaTools.MediaInfoType.AUDIO_NCH) & "/" & MediaTools.GetMediaInfo(Data, MediaTools.MediaInfoType.LENGTH))
        Assert.Equal(MediaTools.m_MediaType.MediaType_VIDEO, MediaTools.GetMediaType(Converter.GetMediaInfo_RAW(InputTypeName.IsAudio, Video, "")))
        Assert.Equal(MediaTools.m_MediaType.MediaType_Unkown, MediaTools.GetMediaType(Converter.GetMediaInfo_RAW(InputTypeName.IsAudio, Unknown, "")))
    End Sub
End Class
