Imports System.Globalization
Imports System.IO

''' <summary>
''' The save dialog: the caller sets the title, the editor and the sound's own format, and reads
''' back the file, format and encoder choices when it returns OK.
''' </summary>
Public Class FrmSave

    ''' <summary>
    ''' The caller sets this before showing the dialog, and Load copies it into the window title.
    ''' </summary>
    Public FormTitleString As String = ""
    Public WaveSoundEditorTemp As AudioSoundEditor.AudioSoundEditor
    ''' <summary>
    ''' On the way in, Load preselects this rate if SampleRates holds it and 8000 otherwise. After
    ''' OK it holds the chosen rate.
    ''' </summary>
    Public SampleRate As Integer
    ''' <summary>
    ''' On the way in, 1 preselects Mono and any other value preselects Stereo. After OK it is 1 or
    ''' 2.
    ''' </summary>
    Public Channels As Short
    ''' <summary>
    ''' On the way in, Load preselects the matching BitDepths entry, or 8 when there is none. After
    ''' OK it holds the chosen depth, even when the bit depth box was disabled.
    ''' </summary>
    Public BitDepth As Short
    ''' <summary>
    ''' Stays empty until OK. Then it holds the full path: the folder, the name and the format's
    ''' extension.
    ''' </summary>
    Public FileName As String = ""
    Public Format As AudioSoundEditor.enumEncodingFormats = AudioSoundEditor.enumEncodingFormats.ENCODING_FORMAT_WAV
    ''' <summary>
    ''' In kbps. OK changes it only when CBR is chosen, so under VBR it keeps its earlier value.
    ''' </summary>
    Public Bitrate As Integer = 128
    Public MP3Encoding As AudioSoundEditor.enumMp3EncodeModes = AudioSoundEditor.enumMp3EncodeModes.MP3_ENCODE_CBR
    ''' <summary>
    ''' OK changes it only when VBR is chosen.
    ''' </summary>
    Public MP3Preset As AudioSoundEditor.enumMp3EncodePresets = AudioSoundEditor.enumMp3EncodePresets.MP3_PRESET_STANDARD

    ' In the order of enumEncodingFormats.
    Private ReadOnly Extensions() As String = {".wav", ".mp3", ".ogg", ".aiff", ".flac"}
    ''' <summary>
    ''' A rate's index in ComboBox_SampleRate equals its index here, so Button_Click maps the
    ''' selection back with SampleRates(index).
    ''' </summary>
    Private ReadOnly SampleRates() As Integer = {8000, 11025, 16000, 22050, 32000, 37800, 44100, 48000, 96000}
    Private ReadOnly BitDepths() As Short = {8, 16, 24, 32}
    ''' <summary>
    ''' The CBR quality list uses the same index mapping. 128 sits at index 2 and is the default.
    ''' </summary>
    Private ReadOnly CBRs() As Integer = {64, 96, 128, 160, 192, 256, 320}

    ''' <summary>
    ''' The file name the preferences make of FileName: RenamingType 0 keeps it, 1 adds the date,
    ''' 2 the time, 3 both; Where 0 puts them after the name, 1 before it.
    ''' </summary>
    Friend Shared Function OutputFileName(FileName As String, RenamingType As Integer, Where As Integer, Time As Date) As String
        ' Both "." and "/" become "-", so a pattern such as "dd.MM.yyyy" becomes "dd-MM-yyyy" and
        ' the date is written with hyphens.
        Dim DatePattern As String = Replace(Replace(CultureInfo.CurrentUICulture.DateTimeFormat.ShortDatePattern, ".", "-"), "/", "-")
        Dim Added As String = ""
        ' Any RenamingType other than 1, 2 or 3 leaves Added empty, and the name is returned
        ' unchanged apart from trimming.
        Select Case RenamingType
            Case 1 : Added = String.Format("{0:" & DatePattern & "}", Time)
            Case 2 : Added = String.Format("{0:HH-mm-ss}", Time)
            Case 3 : Added = String.Format("{0:" & DatePattern & " HH-mm-ss}", Time)
        End Select
        If Added = "" Then Return Trim(FileName)
        ' Any Where other than 1 puts the stamp after the name. For example, "Audio" with type 2
        ' and Where 0 at 14:05:09 gives "Audio 14-05-09", and Where 1 gives "14-05-09 Audio".
        Return Trim(If(Where = 1, Added & " " & FileName, FileName & " " & Added))
    End Function

    Private Sub FrmSave_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = FormTitleString
        Label_Location.Text = My.Resources.GlobalString.FrmSave_FrmSave_Load_Location
        Label_FileName.Text = My.Resources.GlobalString.FrmSave_FrmSave_Load_FileName
        Label_Format.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Format
        Label_SampleRate.Text = My.Resources.GlobalString.FrmProperties_ShowInfo_SampleRate
        Label_Channels.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Channels
        Label_BitDepth.Text = My.Resources.GlobalString.FrmNewWave_FrmNewWave_Load_BitDepth
        RadioButton_MP3_CBR.Text = My.Resources.GlobalString.FrmSave_FrmSave_Load_ConstantCBR
        RadioButton_MP3_VBR.Text = My.Resources.GlobalString.FrmSave_FrmSave_Load_VariableVBR
        Button_Browse.Text = My.Resources.GlobalString.FrmBrowseDisc_MakeDriveList_Browse
        Button_Save.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Save
        Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel

        ' The history stays Nothing until the first OK in Button_Click creates it.
        If My.Settings.Save_LocationHistory IsNot Nothing Then
            For Each Folder As String In My.Settings.Save_LocationHistory
                ComboBox_Location.Items.Add(Folder)
            Next
        End If
        ' An empty saved location falls back to the user's Music folder.
        ComboBox_Location.Text = If(My.Settings.Save_LocationCurrent <> "", My.Settings.Save_LocationCurrent, My.Computer.FileSystem.SpecialDirectories.MyMusic)
        ' Val turns a missing or non-numeric setting into 0. Type 0 keeps the name unchanged, and
        ' Where 0 places any stamp after it.
        TextBox_FileName.Text = OutputFileName(If(My.Settings.FileRenaimingFileName <> "", My.Settings.FileRenaimingFileName, My.Resources.GlobalString.FileListControl_Add_Audio), CInt(Val(My.Settings.FileRenaimingType)), CInt(Val(My.Settings.FileRenaimingWhere)), Now)

        ComboBox_Format.Items.AddRange({"WAV", "MP3", "OGG", "AIFF", "FLAC"})
        ' Clamps the remembered index to 0..4 so a stale setting cannot throw. Setting it raises
        ' ComboBox_Format_SelectedIndexChanged, which enables or disables the MP3 group and the
        ' bit depth box.
        ComboBox_Format.SelectedIndex = Math.Max(0, Math.Min(My.Settings.Save_FormatIndex, ComboBox_Format.Items.Count - 1))
        For Each Rate As Integer In SampleRates
            ComboBox_SampleRate.Items.Add(Rate.ToString)
        Next
        ' IndexOf returns -1 for a rate not in the list, and Max turns that into the first entry.
        ' For example, 44100 selects index 6.
        ComboBox_SampleRate.SelectedIndex = Math.Max(0, Array.IndexOf(SampleRates, SampleRate))
        ComboBox_Channels.Items.Add(My.Resources.GlobalString.FrmNewFormatSetting_ValueMono)
        ComboBox_Channels.Items.Add(My.Resources.GlobalString.FrmNewFormatSetting_ValueStereo)
        ComboBox_Channels.SelectedIndex = If(Channels = 1, 0, 1)
        For Each Depth As Short In BitDepths
            ComboBox_BitDepth.Items.Add(Depth.ToString)
        Next
        ComboBox_BitDepth.SelectedIndex = Math.Max(0, Array.IndexOf(BitDepths, BitDepth))
        ' Called directly to fill the quality list for whichever mode is checked at load, because
        ' no CheckedChanged has fired yet.
        RadioButton_MP3_CBR_CheckedChanged(Nothing, Nothing)
        SkinColors.SkinColor_Update(Me)
    End Sub

    Private Sub ComboBox_Format_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Format.SelectedIndexChanged
        ' Compares the list index with the enum, so ComboBox_Format must keep the order of
        ' enumEncodingFormats.
        GroupBox_MP3.Enabled = ComboBox_Format.SelectedIndex = AudioSoundEditor.enumEncodingFormats.ENCODING_FORMAT_MP3
        ' Bit depth is offered only for WAV, AIFF and FLAC. The first test disables it for MP3 and
        ' the second for OGG.
        ComboBox_BitDepth.Enabled = Not GroupBox_MP3.Enabled And ComboBox_Format.SelectedIndex <> AudioSoundEditor.enumEncodingFormats.ENCODING_FORMAT_OGG
    End Sub

    ''' <summary>
    ''' Wired only to CBR, but CheckedChanged fires both when CBR becomes checked and when it
    ''' becomes unchecked, so every switch rebuilds the list.
    ''' </summary>
    Private Sub RadioButton_MP3_CBR_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_MP3_CBR.CheckedChanged
        ' Cleared first so that switching modes replaces the entries instead of adding to them.
        ComboBox_MP3Quality.Items.Clear()
        If RadioButton_MP3_CBR.Checked Then
            Label_MP3Quality.Text = My.Resources.GlobalString.FrmSave_RadioButton_MP3_CBR_CheckedChanged_Bitrate
            For Each Kbps As Integer In CBRs
                ComboBox_MP3Quality.Items.Add(Kbps & " " & My.Resources.GlobalString.FrmSave_FrmSave_Load_Kbps)
            Next
            ComboBox_MP3Quality.SelectedIndex = Array.IndexOf(CBRs, 128)
        Else
            ' In the order of enumMp3EncodePresets.
            Label_MP3Quality.Text = My.Resources.GlobalString.FrmSave_RadioButton_MP3_CBR_CheckedChanged_Quality
            ComboBox_MP3Quality.Items.Add(My.Resources.GlobalString.FrmSave_RadioButton_MP3_CBR_CheckedChanged_MediumQuality)
            ComboBox_MP3Quality.Items.Add(My.Resources.GlobalString.FrmSave_RadioButton_MP3_CBR_CheckedChanged_StandardQuality)
            ComboBox_MP3Quality.Items.Add(My.Resources.GlobalString.FrmSave_RadioButton_MP3_CBR_CheckedChanged_HighQuality)
            ComboBox_MP3Quality.Items.Add(My.Resources.GlobalString.FrmSave_RadioButton_MP3_CBR_CheckedChanged_VeryHighQuality)
            ComboBox_MP3Quality.SelectedIndex = AudioSoundEditor.enumMp3EncodePresets.MP3_PRESET_STANDARD
        End If
    End Sub

    Private Sub Button_Browse_Click(sender As Object, e As EventArgs) Handles Button_Browse.Click
        ' The browser opens at the folder typed in the box, and Cancel leaves the box as it was.
        Using Dialog As New FolderBrowserDialog With {.Description = My.Resources.GlobalString.FrmSave_Button_Browse_Click_PleaseSelectAFolder, .SelectedPath = ComboBox_Location.Text}
            If Dialog.ShowDialog(Me) = DialogResult.OK Then ComboBox_Location.Text = Dialog.SelectedPath
        End Using
    End Sub

    Private Sub Button_Click(sender As Object, e As EventArgs) Handles Button_Save.Click, Button_Cancel.Click
        ' Cancel returns without writing any public field, so the caller still sees the values it
        ' passed in.
        If sender Is Button_Cancel Then
            Me.DialogResult = DialogResult.Cancel
            Return
        End If

        ' A folder or name that is blank after trimming keeps the dialog open and shows a message.
        If Trim(ComboBox_Location.Text) = "" Or Trim(TextBox_FileName.Text) = "" Then
            MessageBox.Show(Me, My.Resources.GlobalString.FrmSave_Button_Browse_Click_PleaseSelectAFolder, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        ' The extension comes from the format index. For example, the name "Audio 14-05-09" with
        ' FLAC chosen becomes "Audio 14-05-09.flac" inside the chosen folder.
        Dim Target As String = Path.Combine(Trim(ComboBox_Location.Text), Trim(TextBox_FileName.Text) & Extensions(ComboBox_Format.SelectedIndex))
        ' When the file already exists, any answer but Yes returns and leaves the dialog open for
        ' another name.
        If File.Exists(Target) AndAlso MessageBox.Show(Me, Target & vbCrLf & My.Resources.GlobalString.FrmSave_Button_Click_TheFileAlreadyExists & vbCrLf & My.Resources.GlobalString.FrmSave_Button_Click_WouldYouLikeToOverwriteIt, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return

        FileName = Target
        ' Takes the list index as the enumEncodingFormats value, which relies on the same order
        ' rule as Extensions.
        Format = ComboBox_Format.SelectedIndex
        SampleRate = SampleRates(ComboBox_SampleRate.SelectedIndex)
        ' Index 0 (Mono) gives 1 channel, and index 1 (Stereo) gives 2.
        Channels = ComboBox_Channels.SelectedIndex + 1
        BitDepth = BitDepths(ComboBox_BitDepth.SelectedIndex)
        If RadioButton_MP3_CBR.Checked Then
            MP3Encoding = AudioSoundEditor.enumMp3EncodeModes.MP3_ENCODE_CBR
            ' Maps the selection back through CBRs. For example, index 2 gives 128.
            Bitrate = CBRs(ComboBox_MP3Quality.SelectedIndex)
        Else
            MP3Encoding = AudioSoundEditor.enumMp3EncodeModes.MP3_ENCODE_PRESETS
            ' Takes the index as the preset value, so the four quality names must keep the enum's
            ' order.
            MP3Preset = ComboBox_MP3Quality.SelectedIndex
        End If

        My.Settings.Save_LocationCurrent = Trim(ComboBox_Location.Text)
        If My.Settings.Save_LocationHistory Is Nothing Then My.Settings.Save_LocationHistory = New Specialized.StringCollection
        ' A new folder goes to the front of the history. A folder already listed keeps its place,
        ' so the history holds no duplicates.
        If Not My.Settings.Save_LocationHistory.Contains(My.Settings.Save_LocationCurrent) Then My.Settings.Save_LocationHistory.Insert(0, My.Settings.Save_LocationCurrent)
        ' Load reads this back to preselect the format next time.
        My.Settings.Save_FormatIndex = ComboBox_Format.SelectedIndex
        ' Set last, after every output field, so a caller that gets OK finds all of them filled.
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
