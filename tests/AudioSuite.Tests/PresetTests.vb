Imports System.IO
Imports System.Reflection
Imports AudioConverter
Imports Xunit

' 001_AudioConverter's preset jobs: a new preset (FrmNewFormatSetting) added to the list and kept in the user
' preset file, a user preset removed, a default one refused, and FrmSearch. The preset text the program hands
' on is read through hidden markers (MediaTools.GetPresetInfo gives ""), so a new preset has empty values and
' the dialog starts with no maker; where a test needs a maker it sets one as FrmFormatSetting's start would.
Public Class PresetTests
    Implements IDisposable

    ''' <summary>
    ''' An instance field, so each test gets its own folder name, which carries the process id; the
    ''' constructor points XDG_CONFIG_HOME at it, so the user preset file is written there.
    ''' </summary>
    Private ReadOnly Config As String = Path.Combine(Path.GetTempPath(), "PresetTests_" & Process.GetCurrentProcess().Id)
    ''' <summary>
    ''' Field initializers run before the constructor body, so this reads the value in place before
    ''' the test overwrites it.
    ''' </summary>
    Private ReadOnly OldConfig As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")

    Public Sub New()
        ' the user preset file goes to a folder of this test's own
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Config)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", OldConfig)
        ' Deleting the folder means the next test starts with no user presets; the counts of 1 and
        ' 0 in the tests below depend on this.
        If Directory.Exists(Config) Then Directory.Delete(Config, True)
    End Sub

    Private Shared Function OpenPresets() As FrmFormatSetting
        Dim Presets As New FrmFormatSetting
        Presets.Show()
        ' Raises Activated by hand, as a window manager would when the window is shown.
        Raise(Presets, "OnActivated", EventArgs.Empty)
        Return Presets
    End Function

    Private Shared Function UserRows(Presets As FrmFormatSetting) As Integer
        ' The DataTable filter keeps only rows whose Default column is False, that is, user
        ' presets.
        Return Presets.DataSet.Preset.Select("Default = 'False'").Length
    End Function

    <Fact>
    Public Sub ANewPresetIsListedAndKeptInTheUserFile()
        Dim Presets As FrmFormatSetting = OpenPresets()
        ' Before anything is added, the table holds 28 rows.
        Assert.Equal(28, Presets.DataSet.Preset.Rows.Count)
        ' Save is pressed with the dialog's fields untouched, which adds a preset with empty
        ' values.
        Answer("FrmNewFormatSetting", Sub(NewPreset) CType(NewPreset, FrmNewFormatSetting).Button_Save.PerformClick())
        Presets.Button_AddPreset.PerformClick()
        Assert.Equal(1, UserRows(Presets))
        Assert.Equal(1, Presets.ComboBox_Preset.Items.Count)
        Presets.Close()

        ' A fresh dialog reads the user file back from the XDG folder; still one user row means
        ' the preset was written to disk.
        Presets = OpenPresets()
        Assert.Equal(1, UserRows(Presets))
        Assert.Equal(1, Presets.ComboBox_Preset.Items.Count)
        Presets.Close()
    End Sub

    <Fact>
    Public Sub AUserPresetIsRemovedAndADefaultOneRefused()
        Dim Presets As FrmFormatSetting = OpenPresets()
        Answer("FrmNewFormatSetting", Sub(NewPreset) CType(NewPreset, FrmNewFormatSetting).Button_Save.PerformClick())
        Presets.Button_AddPreset.PerformClick()
        Assert.True(Presets.Button_RemovePreset.Enabled)
        ' The confirmation is answered by the button whose text, with the mnemonic "&" removed,
        ' reads "Yes".
        Answer("MessageBoxForm", Sub(Box) Box.Controls.OfType(Of Button).First(Function(B) B.Text.Replace("&", "") = "Yes").PerformClick())
        Presets.Button_RemovePreset.PerformClick()
        Assert.Equal(0, UserRows(Presets))
        Presets.Close()
        Presets = OpenPresets()
        ' The reopened dialog has no maker selected, so the preset combo is empty.
        Assert.Equal(0, Presets.ComboBox_Preset.Items.Count)

        ' the MP3 maker, as the dialog's start sets it up for an MP3 preset
        Dim Setting As Type = GetType(FrmFormatSetting)
        ' Reflection sets the device type, adds the MP3 maker's button and selects it, with the
        ' same arguments the dialog's start would use.
        Setting.GetField("Selected_Device_Type", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Presets, Gdata.Device_Type_Audio)
        Setting.GetMethod("AddMaker", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Presets, {Presets.FlowLayoutPanel_PresetName, Gdata.Maker_MP3, Gdata.Device_Type_Audio, New Size(70, 80), True, False, True})
        Setting.GetMethod("SelectMaker", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Presets, {Gdata.Maker_MP3})
        ' With the user preset gone, the MP3 maker lists three presets, and Remove stays disabled.
        Assert.Equal(3, Presets.ComboBox_Preset.Items.Count)
        Assert.False(Presets.Button_RemovePreset.Enabled)
        Presets.Close()
    End Sub

    <Theory>
    <InlineData("MP3", "mp3", "44100|48000|32000|22050", "Mono|Stereo", "320|256|192|160|128|96|64")>
    <InlineData("WAV", "pcm", "44100|48000|22050|96000", "Mono|Stereo", "704000")>
    Public Sub TheListsFollowTheCodecOfTheFormat(Format As String, Codec As String, SampleRates As String, Channels As String, Bitrates As String)
        ' The format combo gets a single item, and selecting it fills the codec, sample rate,
        ' channel, bit size and bitrate combos. Each combo is compared as its items joined by "|".
        ' For example, WAV gives the codec "pcm" and the single bitrate 704000.
        Dim NewPreset As New FrmNewFormatSetting
        NewPreset.Show()
        NewPreset.ComboBox_Format.Items.Add(Format)
        NewPreset.ComboBox_Format.SelectedIndex = 0
        Dim Items = Function(Box As ComboBox) String.Join("|", Box.Items.Cast(Of Object))
        Assert.Equal(Codec, Items(NewPreset.ComboBox_AudioCodec))
        Assert.Equal(SampleRates, Items(NewPreset.ComboBox_Samplerate))
        Assert.Equal(Channels, Items(NewPreset.ComboBox_Channels))
        Assert.Equal("16", Items(NewPreset.ComboBox_AudioBitSize))
        Assert.Equal(Bitrates, Items(NewPreset.ComboBox_Audiobitrate))
        ' another format's codec keeps the chosen channels
        NewPreset.ComboBox_Channels.SelectedIndex = 1
        ' Switching to FLAC refills the lists, but the channel choice of Stereo (index 1) is kept.
        NewPreset.ComboBox_Format.Items.Add("FLAC")
        NewPreset.ComboBox_Format.SelectedIndex = 1
        Assert.Equal("Stereo", NewPreset.ComboBox_Channels.Text)
        NewPreset.Close()
    End Sub

    <Theory>
    <InlineData("sony", "Sony player")>
    <InlineData(".mp3", "MP3 audio|Samsung player|Sony player|SanDisk player|Creative player|Philips player")>
    <InlineData("FLAC", "FLAC audio")>
    <InlineData("", "")>
    Public Sub SearchFindsDevicesAndFormats(Text As String, Found As String)
        Dim Search As New FrmSearch
        Search.Show()
        Raise(Search, "OnActivated", EventArgs.Empty)
        Search.TextBox_Search.Text = Text
        ' The search runs from the box's KeyUp event, so one is raised after the text is set.
        Raise(Search.TextBox_Search, "OnKeyUp", New KeyEventArgs(Keys.P))
        ' The texts of the result buttons are joined in order. ".mp3" finds "MP3 audio" and six
        ' players, and "" finds nothing.
        Assert.Equal(Found, String.Join("|", Search.FlowLayoutPanel_Found.Controls.Cast(Of Control).Select(Function(C) C.Text)))
        ' The info label is shown only while the search text is empty.
        Assert.Equal(Text = "", Search.Label_Info.Visible)
        If Found <> "" Then
            ' Clicking the first result closes the dialog with OK and puts "DeviceName=<its
            ' text>;" into SettingValues, for example "DeviceName=Sony player;".
            CType(Search.FlowLayoutPanel_Found.Controls(0), Button).PerformClick()
            Assert.Equal(DialogResult.OK, Search.DialogResult)
            Assert.Contains("DeviceName=" & Found.Split("|"c)(0) & ";", Search.SettingValues)
        End If
        Search.Close()
    End Sub

End Class
