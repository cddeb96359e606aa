Imports System.IO
Imports System.Reflection
Imports AudioConverter
Imports AudioConverter.MediaTools
Imports Xunit

' 001_AudioConverter's edit dialog (FrmEdit) opened on rows of the file list as FrmMain opens it, its preview
' in mplayer, its equalizer presets, and the ffmpeg options the converter makes of the edits it stores.
Public Class EditTests
    Implements IDisposable
    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "EditTests_" & Process.GetCurrentProcess().Id)
    Private Shared ReadOnly Tone As String = Path.Combine(Folder, "tone.mp3")
    Private Shared ReadOnly UserPresets As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), AudioConverter.My.MyProject.Application.Info.CompanyName, AudioConverter.My.MyProject.Application.Info.ProductName, "Preset", "eq_user_preset.xml")

    Shared Sub New()
        Directory.CreateDirectory(Folder)
        Process.Start(New ProcessStartInfo("ffmpeg", "-loglevel error -y -f lavfi -i sine=f=440:d=20 -ac 2 """ & Tone & """") With {.UseShellExecute = False}).WaitForExit()
        MediaTools.Setup_DataDictionary()
    End Sub

    Private ReadOnly OtherList As FileListControl = MainModule.FileList

    ' A list of two rows of the tone, with the media information the probe gives when a file is added
    ' (the other tests' list comes back afterwards).
    Public Sub New()
        MainModule.FileList = New FileListControl(New Panel)
        For Row As Integer = 0 To 1
            MainModule.FileList.Add("tone.mp3", "", "", "", "", "", Nothing, New ConverterControl().GetMediaInfo_RAW(ConverterControl.InputTypeName.IsAudio, Tone, ""))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MainModule.FileList = OtherList
    End Sub

    ' Opens the editor on a row as the row's Trim button does, and lets it start the preview.
    Private Shared Function Open(Row As Integer) As FrmEdit
        MainModule.FileList_SelectedItemIndex = Row
        Dim Edit As New FrmEdit
        Edit.Show()
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Edit, {EventArgs.Empty})
        Wait(800)
        Return Edit
    End Function

    Private Shared Function Player(Edit As FrmEdit) As PlayerControl
        Return CType(GetType(FrmEdit).GetField("Player", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Edit), PlayerControl)
    End Function

    Private Shared Function Edits(Row As Integer) As String
        Dim Data As String = MainModule.FileList.GetFileData(Row)
        Return String.Join(" ", {MediaInfoType.EDIT_TRIM_START, MediaInfoType.EDIT_TRIM_DURATION, MediaInfoType.EDIT_AUDIO_EQ_VALUE, MediaInfoType.EDIT_AUDIO_VOLUME, MediaInfoType.EDIT_AUDIO_CHANNELS}.Select(Function(T) GetMediaInfo(Data, T, "")))
    End Function

    ' Trim by the number boxes, two bands, the volume and Mono: the preview gets them, Cancel drops them, Apply stores them.
    <Fact>
    Public Sub ApplyStoresTheEditsInTheRowAndCancelLeavesIt()
        For Each Apply As Boolean In {False, True}
            Dim Edit As FrmEdit = Open(1)
            Assert.Equal(PlayerControl.PlayStatus.Playing, Player(Edit).Status)
            Edit.UpDown_TrimStart.Value = 3
            Edit.UpDown_TrimEnd.Value = 9
            Edit.TrackBar_EQ_1.Value = 6
            Edit.TrackBar_EQ_10.Value = -4
            Edit.TrackBar_EQ_0.Value = 50
            Edit.Button_TabAudio.PerformClick()
            Edit.Button_Audio_Mono.PerformClick()
            Assert.Equal("6,0,0,0,0,0,0,0,0,-4", Player(Edit).AudioEqualizer)
            Assert.Equal(PlayerControl.ChannelsType.Mono, Player(Edit).Channels)
            If Apply Then Edit.Button_Apply.PerformClick() Else Edit.Button_Cancel.PerformClick()
            Assert.True(Edit.IsDisposed)
            Assert.Equal(If(Apply, "3 6 6,0,0,0,0,0,0,0,0,-4 50 Mono", "-1 -1 -auto 0 Stereo"), Edits(1))
            Assert.Equal(Apply, MainModule.FileList.IsEdited(1))
        Next
        Assert.Equal("-1 -1 -auto 0 Stereo", Edits(0))
        ' The preview takes the volume slider's level, and Reset goes on from where it played.
        Dim Preview As FrmEdit = Open(0)
        Preview.Button_TabAudio.PerformClick()
        Preview.TrackBar_Volume.Value = 30
        GetType(FrmEdit).GetMethod("TrackBar_Volume_Scroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Preview, {Preview.TrackBar_Volume, New ScrollEventArgs(ScrollEventType.ThumbPosition, 30)})
        Player(Preview).Pause()
        Wait(300)
        Player(Preview).SendCommand("pausing_keep_force get_property volume")
        Wait(300)
        Assert.StartsWith("ANS_volume=30", Player(Preview).GetProcessOutputLine())
        Player(Preview).Pause()
        Wait(2500)
        Preview.Button_AudioReset.PerformClick()
        Wait(800)
        Assert.InRange(Player(Preview).GetCurrentPos(), 2, 6)
        Preview.Button_Cancel.PerformClick()
    End Sub

    ' The saved edits come back when the row is opened again, each channel mode with its own button.
    <Theory>
    <InlineData("Mono")>
    <InlineData("Karaoke")>
    <InlineData("ExtraStereo")>
    <InlineData("Stereo")>
    Public Sub EachChannelModeIsStoredAndReadBack(Mode As String)
        Dim Edit As FrmEdit = Open(0)
        Edit.Button_TabAudio.PerformClick()
        CType(Edit.Controls.Find("Button_Audio_" & Mode, True)(0), Button).PerformClick()
        Edit.UpDown_TrimStart.Value = 2
        Edit.Button_Apply.PerformClick()
        Edit = Open(0)
        Assert.Equal(Mode, Player(Edit).Channels.ToString)
        Assert.Equal(SkinColors.Color_ButtonSelected, Edit.Controls.Find("Button_Audio_" & Mode, True)(0).BackColor)
        Assert.Equal(2D, Edit.UpDown_TrimStart.Value)
        Edit.Button_Cancel.PerformClick()
    End Sub

    ' Dragging the right handle of the trim bar moves the end time; the selection loops in the preview.
    <Fact>
    Public Sub TheHandlesTrimAndTheSelectionLoops()
        Dim Edit As FrmEdit = Open(0)
        ' Narrowed until the trim bar has no width, and widened again, the editor goes on.
        Dim Wide As Integer = Edit.Width
        Edit.Width = 120
        Wait(300)
        Edit.Width = Wide
        Dim Handle As PictureBox = Edit.Panel_Trim.Controls.OfType(Of PictureBox).Last(Function(P) P.Name = "Right")
        Dim Mouse = Sub(Method As String, X As Integer) GetType(Control).GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Handle, {New MouseEventArgs(MouseButtons.Left, 1, X, 5, 0)})
        Mouse("OnMouseDown", 0)
        For Each X As Integer In {-40, -80, -120}
            Mouse("OnMouseMove", X)
        Next
        Mouse("OnMouseUp", -120)
        Assert.InRange(Edit.UpDown_TrimEnd.Value, 10D, 19D)
        Edit.UpDown_TrimEnd.Value = 3
        Edit.UpDown_TrimStart.Value = 1
        Edit.Button_PlayTrimmed.PerformClick()
        Wait(3500)
        Assert.InRange(Player(Edit).GetCurrentPos(), 1, 3.5)
        Edit.Button_Cancel.PerformClick()
    End Sub

    ' Forward and Backward keep each row's edits; Apply to all gives every row the dialog's edits.
    <Fact>
    Public Sub PreviousNextAndApplyToAll()
        Dim Edit As FrmEdit = Open(0)
        Edit.UpDown_TrimStart.Value = 4
        Edit.Button_Forward.PerformClick()
        Assert.False(Edit.Button_Forward.Enabled)
        Assert.Equal("4", GetMediaInfo(MainModule.FileList.GetFileData(0), MediaInfoType.EDIT_TRIM_START, ""))
        Assert.Equal(0D, Edit.UpDown_TrimStart.Value)
        Edit.Button_Backward.PerformClick()
        Assert.Equal(4D, Edit.UpDown_TrimStart.Value)
        Edit.Button_TabAudio.PerformClick()
        Edit.Button_Audio_Karaoke.PerformClick()
        Edit.Button_AudioApplyToAll.PerformClick()
        Assert.Equal(Edits(0), Edits(1))
        Assert.EndsWith("Karaoke", Edits(1))
        Edit.Button_Cancel.PerformClick()
    End Sub

    ' A preset saved in the dialog lands in the user's preset file as Custom, comes back in the list, and is deleted.
    <Fact>
    Public Sub APresetIsSavedLoadedAndDeleted()
        Dim Name As String = "Mine" & Process.GetCurrentProcess().Id
        Dim Edit As FrmEdit = Open(0)
        Edit.TrackBar_EQ_3.Value = 7
        Edit.Button_TabAudio.PerformClick()
        Dim Answer As New Timer With {.Interval = 200}
        AddHandler Answer.Tick, Sub()
                                    For Each Dialog As FrmNewPreset In Application.OpenForms.OfType(Of FrmNewPreset).ToList()
                                        Answer.Stop()
                                        Dialog.TextBox_Name.Text = Name
                                        Dialog.Button_OK.PerformClick()
                                    Next
                                End Sub
        Answer.Start()
        Edit.Button_AddEQPreset.PerformClick()
        Assert.Equal(Name, Edit.ComboBox_EQ_Preset.Text)
        Edit.Button_Cancel.PerformClick()

        Dim Data As New AudioConverter.DataSet
        Assert.True(DataMod.OpenPreset(Data, "AudioEQ", Path.Combine(Path.GetDirectoryName(GetType(FrmEdit).Assembly.Location), "Preset", "eq_preset.xml"), UserPresets))
        Dim Mine As AudioConverter.DataSet.AudioEQRow = Data.AudioEQ.Rows.Find(Name)
        Assert.Equal("Custom 7", Mine("Type") & " " & Mine.EQ3)
        Assert.Equal("ReadOnly", Data.AudioEQ(0)("Type"))

        Mine.Delete()
        DataMod.SavePreset(Data, "AudioEQ", "Type = 'Custom'", UserPresets)
        Data = New AudioConverter.DataSet
        DataMod.OpenPreset(Data, "AudioEQ", Path.Combine(Path.GetDirectoryName(GetType(FrmEdit).Assembly.Location), "Preset", "eq_preset.xml"), UserPresets)
        Assert.Null(Data.AudioEQ.Rows.Find(Name))
    End Sub

    ' The stored edits turn into the converter's ffmpeg options, and ffmpeg writes the trimmed, filtered file.
    <Fact>
    Public Sub TheStoredEditsBecomeFfmpegOptions()
        Dim Converter As New ConverterControl()
        With Converter
            .ResetAll()
            .Input_FormatType = ConverterControl.InputTypeName.IsAudio
            .Input_FileName = Tone
            .Input_Length = 20
            .Output_Format = "WAV"
            .Output_AudioCodec = "PCM_S16LE"
            .Output_AudioChannels = "2"
            .Output_FileName = Path.Combine(Folder, "edited.wav")
            .Edit_Trim_Start = 3
            .Edit_Trim_Duration = 6
            .Edit_AudioEqualizer = "6,0,0,0,0,0,0,0,0,-4"
            .Edit_Audio_Volume = 50
            .Edit_Audio_Channels = "Mono"
        End With
        Dim Command As String = Converter.GetProcessParameter()
        Assert.Contains(" -af equalizer=f=31.25:t=o:w=1:g=6,equalizer=f=62.5:t=o:w=1:g=0,", Command)
        Assert.Contains(",equalizer=f=16000:t=o:w=1:g=-4,aformat=channel_layouts=mono,volume=1.5 -t 00:00:06 -ss 00:00:03 ", Command)
        Process.Start(New ProcessStartInfo("ffmpeg", "-loglevel error" & Command) With {.UseShellExecute = False}).WaitForExit()
        Dim Probe As Process = Process.Start(New ProcessStartInfo("ffprobe", "-v error -show_entries format=duration -of csv=p=0 """ & Converter.Output_FileName & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.InRange(Val(Probe.StandardOutput.ReadToEnd()), 5.9, 6.1)
    End Sub
End Class
