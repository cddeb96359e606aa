''' <summary>
''' Edits an audio conversion preset held as a string in FormatData. The caller sets FormatData, the
''' dialog fills its combo boxes from it, and on save it writes the chosen values back into the same
''' string and returns OK. Filling runs as a cascade of SelectedIndexChanged events: a format fills
''' the codec list, a codec fills the sample rate, channel and bit size lists, and each of those
''' rebuilds the bitrate list. FillComboData loads every list, turns stored tokens into localized
''' display text and picks a selection, while SavePreset maps display text back to stored tokens.
''' Data setup runs once, on the first activation, after Load has set the captions.
''' </summary>
Public Class FrmNewFormatSetting
    ''' <summary>
    ''' Activated fires each time the window regains focus, so this flag limits the data setup to
    ''' the first activation.
    ''' </summary>
    Private FormIsLoaded As Boolean = False
    ''' <summary>
    ''' Localized text shown for an automatic choice; the bitrate logic and SavePreset compare combo
    ''' text with it to detect or store "auto".
    ''' </summary>
    Private Value_Auto As String = My.Resources.GlobalString.FrmNewFormatSetting_ValueAuto
    Private Value_Custom As String = My.Resources.GlobalString.FrmNewFormatSetting_ValueCustom
    ''' <summary>
    ''' Preset string read on first activation and replaced by SavePreset; it keeps its input value
    ''' when the user cancels or saves with an empty title.
    ''' </summary>
    Public FormatData As String = ""

    Private Sub FrmNewFormatSetting_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If Not FormIsLoaded Then
            FormIsLoaded = True
            Try
                ' Draw image to list
                If AdminMode = True Then
                    ' In admin mode the image picker lists the Bitmap resources and the format
                    ' list offers all output formats, with the preset's own format preselected by
                    ' prefix match. Otherwise the list holds only the preset's format, so
                    ' FillComboData disables it.
                    Panel_AdminPanel.Visible = True
                    ComboBox_ImageList.Items.Clear()
                    ' tryParents True lets the lookup fall back to parent cultures; only entries
                    ' whose value is a Bitmap become choices.
                    Dim resourceSet As System.Resources.ResourceSet = My.Resources.ResourceManager.GetResourceSet(Globalization.CultureInfo.CurrentCulture, False, True)
                    Dim carpet As DictionaryEntry
                    For Each carpet In resourceSet
                        If (carpet.Value.GetType Is GetType(Bitmap)) Then
                            ComboBox_ImageList.Items.Add(carpet.Key)
                        End If
                    Next
                    ' Turning Sorted on after adding reorders the existing items alphabetically.
                    ComboBox_ImageList.Sorted = True
                    ' Selecting the format raises ComboBox_Format_SelectedIndexChanged, which
                    ' fills the codecs and, through the codec handler, the remaining lists before
                    ' the FindComboData calls below pick the stored values.
                    FillComboData(ComboBox_Format, AudioFormat_Output, 0, "", GetPresetInfo(FormatData, PresetValue.PRESET_FORMAT))
                Else
                    Panel_AdminPanel.Visible = False
                    FillComboData(ComboBox_Format, GetPresetInfo(FormatData, PresetValue.PRESET_FORMAT), 0, "", "")
                End If

                ' Find and set data
                FindComboData(ComboBox_Audiobitrate, GetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_BITRATE))
                ' Each FindComboData selects the first item that starts with the stored value, or
                ' the first item if none does. Choosing a codec refills the three lists below,
                ' which is why they are matched after it.
                FindComboData(ComboBox_AudioCodec, GetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_CODEC))
                FindComboData(ComboBox_Samplerate, GetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_SAMPLE_RATE))
                FindComboData(ComboBox_Channels, GetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_CHANNELS))

                FindComboData(ComboBox_AudioBitSize, GetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_BITSIZE))
                ' Example: device type "Phone" and maker "X 1" give "phone_x 1", which becomes
                ' "phone_x_1" once spaces turn into underscores. A key starting with a digit, such
                ' as "4k_tv", becomes "num_4k_tv".
                Dim PresetImage As String = LCase(GetPresetInfo(FormatData, PresetValue.PRESET_DEVICE_TYPE) & "_" & GetPresetInfo(FormatData, PresetValue.PRESET_MAKER))
                If IsNumeric(Strings.Left(PresetImage, 1)) Then PresetImage = "num_" & PresetImage
                PresetImage = Replace(PresetImage, " ", "_")
                ' The icon box measures 75 pixels per side times the form's DPI scale, so a scale
                ' of 2 gives 150 by 150. A key with no resource makes GetObject return Nothing.
                PictureBox_PresetIcon.Image = ResizeImage(My.Resources.ResourceManager.GetObject(PresetImage), New Size(75 * AdjustDpiScale.GetDpiScale(Me).Value, 75 * AdjustDpiScale.GetDpiScale(Me).Value), ImageSizeStyle.AutoResize)

                'Set Tag of Picturebox
                PictureBox_PresetIcon.Tag = LCase(GetPresetInfo(FormatData, PresetValue.PRESET_DEVICE_TYPE) & "_" & GetPresetInfo(FormatData, PresetValue.PRESET_MAKER))
            Catch ex As Exception
                ' Any failure during setup is only logged; the form stays open with whatever lists
                ' were already filled.
                LogsForm_Add(ex.Message & ". FrmNewFormatSetting_Activated.", LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    Private Sub FrmNewFormatSetting_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only a close by the user, including the Escape key path that calls Close, disposes the
        ' instance here; other close reasons leave it undisposed.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If
    End Sub

    Private Sub FrmNewFormatSetting_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmNewFormatSetting_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Load runs before the first Activated, so captions and the default title are in place
        ' before the preset data is loaded.
        Me.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_NewPreset
        TextBox_Title.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Custom
        Label_Name.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Title
        Label_Format.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Format
        Label_TitleInfo.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_MaximumTitleLengthIs50Characters
        Button_Save.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Save
        Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
        Label_Samplerate.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_SampleRate
        Label_AudioBitrate.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_BitRate
        Label_Audiocodec.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Codec
        Label_Channels.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Channels
        Label_AudioBitSize.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_BitSize
        TabControl_Settings.TabPages(0).Text = My.Resources.GlobalString.FileListControl_Add_Audio
    End Sub

    Private Sub TextBox_Title_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox_Title.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the title box saves directly, the same way the Save button does.
            SavePreset()
        End If
    End Sub

    Private Sub TextBox_Title_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Title.TextChanged
        ' Typing clears the empty-title error that SavePreset sets.
        ErrorProvider1.SetError(TextBox_Title, "")
    End Sub
    
    Private Sub ComboBox_Format_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Format.SelectedIndexChanged
        Try
            Dim Formatxml As String = ComboBox_Format.Text
            ' The loop body runs once. The codec list comes from the format's CODEC_NAME entry,
            ' and filling it raises the codec handler that rebuilds the other lists.
            Do
                ' Audio Codec
                FillComboData(ComboBox_AudioCodec, GetFormatInfo(Formatxml, "CODEC_NAME"))
                Exit Do
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & ". ComboBox_Format_SelectedIndexChanged.", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub ComboBox_ImageList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_ImageList.SelectedIndexChanged
        Try
            PictureBox_PresetIcon.Image = My.Resources.ResourceManager.GetObject(ComboBox_ImageList.Text)
            PictureBox_PresetIcon.Tag = ComboBox_ImageList.Text
            PictureBox_PresetIcon.SizeMode = PictureBoxSizeMode.Zoom
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & ". ComboBox_ImageList_SelectedIndexChanged.", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' This handler serves four combo boxes, and sender decides the path. Only a codec change
    ''' refills lists; any other change recomputes the bitrate list from the current codec,
    ''' channels, sample rate and bit size.
    ''' </summary>
    Private Sub ComboBox_Channels_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_AudioCodec.SelectedIndexChanged, ComboBox_Channels.SelectedIndexChanged, ComboBox_Samplerate.SelectedIndexChanged, ComboBox_AudioBitSize.SelectedIndexChanged
        Dim Max_tmp As Integer
        Dim ChannelsName_tmp As String, NodeName_tmp As String, Channels_tmp As String, Bitrate_tmp As String
        Dim Multi_tmp As Integer
        Dim BitrateInt As Long
        Dim BitSize_tmp As String, Codec_tmp As String
        Try
            Dim Formatxml As String = ComboBox_Format.Text
            'Find channel multiples
            ChannelsName_tmp = ""
            Channels_tmp = ComboBox_Channels.Text
            ' Channel text maps to a channel count (mono 1, stereo 2, surround 6, anything else 0)
            ' and to the token that names the bitrate node.
            Select Case Channels_tmp
                Case My.Resources.GlobalString.FrmNewFormatSetting_ValueMono
                    Max_tmp = 1
                    ChannelsName_tmp = " Mono"
                Case My.Resources.GlobalString.FrmNewFormatSetting_ValueStereo
                    Max_tmp = 2
                    ChannelsName_tmp = " Stereo"
                Case My.Resources.GlobalString.FrmNewFormatSetting_ValueSurround
                    Max_tmp = 6
                    ChannelsName_tmp = " Surround"
                Case Else
                    Max_tmp = 0
                    ChannelsName_tmp = "auto"
            End Select

            ' Only a Codec change refills the sample rate, channels and bit size lists for the
            ' current codec, keeping the current choices by prefix match. Each refill raises this
            ' handler again, and the last one has found the bitrates of the new lists.
            If sender.name = "ComboBox_AudioCodec" Then
                ' Available sampling frequency, channels and bit sizes
                FillComboData(ComboBox_Samplerate, GetFormatInfo(Formatxml, "CODEC_SAMPLERATES_" & ComboBox_AudioCodec.Text), 0, "", ComboBox_Samplerate.Text)
                FillComboData(ComboBox_Channels, GetFormatInfo(Formatxml, "CODEC_CHANNELS_" & ComboBox_AudioCodec.Text), 0, "", Channels_tmp)
                FillComboData(ComboBox_AudioBitSize, GetFormatInfo(Formatxml, "CODEC_BITSIZES_" & ComboBox_AudioCodec.Text), 0, "", ComboBox_AudioBitSize.Text)
                Exit Sub
            End If

            ' Find bitrate node
            If ComboBox_AudioCodec.Text = Value_Auto Then
                NodeName_tmp = "CODEC_BITRATES_AUTO"
            Else
                ' Example: Stereo, codec "aac" and "44100 Hz" give "CODEC_BITRATES_
                ' STEREO_aacnum_44100". The leading space of the channel token stays in the key,
                ' and an unmatched channel gives "CODEC_BITRATES_AUTO_aacnum_44100".
                NodeName_tmp = "CODEC_BITRATES_" & UCase(ChannelsName_tmp) & "_" & ComboBox_AudioCodec.Text & "num_" & Trim(Replace(UCase(ComboBox_Samplerate.Text), " HZ", ""))
            End If

            ' A node value of "auto" leaves a single Auto item, which FillComboData disables.
            If GetFormatInfo(Formatxml, NodeName_tmp) = "auto" Then
                FillComboData(ComboBox_Audiobitrate, Value_Auto, 0, "", "")
            Else
                Bitrate_tmp = GetFormatInfo(Formatxml, NodeName_tmp)
                ' A value without "*" is a ready "|"-separated bitrate list; a value with "*" is a
                ' base that is multiplied below.
                If InStr(Bitrate_tmp, "*", CompareMethod.Text) = 0 Then
                    ' Bitrate list
                    FillComboData(ComboBox_Audiobitrate, Bitrate_tmp, 0, "", "")
                Else
                    'Find bit multiples
                    BitSize_tmp = ComboBox_AudioBitSize.Text
                    ' Only the exact texts "8", "16", "24" and "32" give a byte multiplier of 1 to
                    ' 4; any other text, including Auto, gives 0.
                    Select Case BitSize_tmp
                        Case "8"
                            Multi_tmp = 1
                        Case "16"
                            Multi_tmp = 2
                        Case "24"
                            Multi_tmp = 3
                        Case "32"
                            Multi_tmp = 4
                        Case Else
                            Multi_tmp = 0
                    End Select
                    ' Calculate bitrate
                    Codec_tmp = ComboBox_AudioCodec.Text
                    ' pcm and alac scale by bytes per sample and by channel count, while aac and
                    ' mp3 scale by channel count only. Any other codec leaves BitrateInt at its
                    ' initial 0. Example: a base of "48*" with 16-bit stereo pcm gives 48 × 2 × 2
                    ' = 192.
                    Select Case Codec_tmp
                        Case "pcm"
                            BitrateInt = CLng(Val(Replace(Bitrate_tmp, "*", "")) * Multi_tmp * Max_tmp)
                        Case "alac"
                            BitrateInt = CLng(Val(Replace(Bitrate_tmp, "*", "")) * Multi_tmp * Max_tmp)
                        Case "aac"
                            BitrateInt = CLng(Val(Replace(Bitrate_tmp, "*", "")) * Max_tmp)
                        Case "mp3"
                            BitrateInt = CLng(Val(Replace(Bitrate_tmp, "*", "")) * Max_tmp)
                        Case Else

                    End Select
                    ' Appending "000" gives the listed value, so 192 becomes "192000" and an
                    ' unhandled codec gives "0000". The result is always a single item, so the box
                    ' is disabled.
                    FillComboData(ComboBox_Audiobitrate, BitrateInt.ToString & "000", 0, "", "")
                End If
            End If
        Catch ex As Exception
            ' Failures here are logged with the sender's text and show no message box.
            LogsForm_Add(ex.Message & ". ComboBox_Channels_SelectedIndexChanged." & sender.Text, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Button_Save_Click(sender As Object, e As EventArgs) Handles Button_Save.Click, Button_Cancel.Click
        Try
            ' Save and Cancel share this handler and are told apart by control name through late
            ' binding, so a renamed button matches neither case and does nothing.
            Select Case sender.name
                Case "Button_Save"
                    SavePreset()
                Case "Button_Cancel"
                    ' Setting DialogResult on a form shown with ShowDialog closes it without
                    ' touching FormatData.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & ". Button_Save_Click.", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub SavePreset()
        Dim AViSamprate As String
        Dim AViBitrate As String
        Dim BitsValue As String
        Dim AViChannels As String
        Dim AVioCodec As String
        Dim Channels_tmp As String
        Try
            ' The Do ... Loop While 1 = 1 is a block left by Exit Do. An empty title leaves it
            ' before any field of FormatData changes, and the success path leaves it after setting
            ' DialogResult.
            Do
                ' Check title
                If Trim(TextBox_Title.Text) = "" Then
                    Beep()
                    ErrorProvider1.SetError(TextBox_Title, My.Resources.GlobalString.FrmNewFormatSetting_SavePreset_PleaseEnterATitle)
                    Exit Do
                Else
                    ErrorProvider1.SetError(TextBox_Title, "")
                End If

                ' Codec
                Select Case ComboBox_AudioCodec.Text
                    Case Value_Auto
                        AVioCodec = "auto"
                    Case Else
                        AVioCodec = ComboBox_AudioCodec.Text
                End Select

                ' Channels
                Channels_tmp = ComboBox_Channels.Text
                ' Channels are stored as the same leading-space tokens that FillComboData replaces
                ' with localized text, so a saved preset shows the right name when reopened; any
                ' other text stores "auto".
                Select Case Channels_tmp
                    Case My.Resources.GlobalString.FrmNewFormatSetting_ValueMono
                        AViChannels = " Mono"
                    Case My.Resources.GlobalString.FrmNewFormatSetting_ValueStereo
                        AViChannels = " Stereo"
                    Case My.Resources.GlobalString.FrmNewFormatSetting_ValueSurround
                        AViChannels = " Surround"
                    Case Else
                        AViChannels = "auto"
                End Select

                ' BitSize
                Select Case ComboBox_AudioBitSize.Text
                    Case Value_Auto
                        BitsValue = "auto"
                    Case Else
                        ' Units are stripped for storage: "16 bit" becomes "16", and the sample
                        ' rate and bitrate below lose " Hz" and " KBPS" the same way.
                        BitsValue = Trim(Replace(ComboBox_AudioBitSize.Text, " bit", ""))
                End Select

                ' Sample Rate
                Select Case ComboBox_Samplerate.Text
                    Case Value_Auto
                        AViSamprate = "auto"
                    Case Else
                        AViSamprate = Trim(Replace(ComboBox_Samplerate.Text, " Hz", ""))
                End Select

                ' Bitrate
                Select Case ComboBox_Audiobitrate.Text
                    Case Value_Auto
                        AViBitrate = "auto"
                    Case Else
                        ' Only the exact suffix " KBPS" is removed, so computed values such as
                        ' "192000" pass through unchanged.
                        AViBitrate = Trim(Replace(ComboBox_Audiobitrate.Text, " KBPS", ""))
                End Select

                ' Save infomation
                ' Preset meta
                If AdminMode Then
                    ' Make type to "audio"
                    FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_FORMAT_TYPE, "audio")
                End If

                ' Preset ID
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_ID, UCase(MakeRandomeName(20)))

                ' Preset Image
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_IMAGE, PictureBox_PresetIcon.Tag)

                ' Title
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_TITLE, TextBox_Title.Text)

                ' Format
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_FORMAT, ComboBox_Format.Text)

                ' Audio
                ' Codec
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_CODEC, AVioCodec)

                ' Channels and Sample Rate
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_CHANNELS, AViChannels)
                ' Each SetPresetInfo call takes the string returned by the previous call, so the
                ' fields build up in FormatData one after another.
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_SAMPLE_RATE, AViSamprate)

                ' Bitrate and BitSize
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_BITRATE, AViBitrate)
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_BITSIZE, BitsValue)

                ' Reached only after every field is written. Each save also stores a new random
                ' 20-character upper-cased ID and the picture box Tag as the image key, so saving
                ' an opened preset gives it a fresh ID.
                Me.DialogResult = Windows.Forms.DialogResult.OK

                ' Finished
                Exit Do
            Loop While 1 = 1
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & ". SavePreset.", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FindComboData(ComboBoxName As ComboBox, ItemText As String)
        Try
            ' FindString is a case-insensitive prefix search, so a stored "44100" selects "44100
            ' Hz". No match falls back to index 0, and an empty list leaves the selection alone.
            Dim i As Integer = ComboBoxName.FindString(ItemText)
            Do
                If i = -1 Then
                    ' Try select first index
                    i = 0
                End If
                ' Sanity check
                If ComboBoxName.Items.Count <= 0 Then
                    Exit Do
                End If
                ComboBoxName.SelectedIndex = i
                Exit Do
            Loop While 1 = 1
        Catch ex As Exception
            LogsForm_Add(ex.Message & ". FindComboData. " & ComboBoxName.Name & ":" & ItemText, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a list and selects an item. A prefix match on FindString, falling back to index 0,
    ''' takes priority over SelectedIndex. Setting the index after Clear raises
    ''' SelectedIndexChanged, which drives the cascade between the handlers.
    ''' </summary>
    Private Sub FillComboData(ComboBoxName As ComboBox, DataStr As String, Optional SelectedIndex As Integer = 0, Optional AddString As String = "", Optional FindString As String = "")
        Try
            Dim LineArray_tmp() As String, LineStr_tmp As String
            Dim ub As Integer, i As Integer
            Dim FindStrIndex As Integer
            ' Clear combobox
            ComboBoxName.Items.Clear()
            ' Add setting data
            LineArray_tmp = Split(DataStr, "|")
            ' Split on an empty string yields one empty element, so an empty DataStr gives a
            ' single blank item that the count check below disables.
            ub = UBound(LineArray_tmp)
            For i = 0 To ub
                ' "-" entries are skipped. Leading-space tokens such as " Stereo" become localized
                ' text, and AddString is appended to each item.
                If LineArray_tmp(i) <> "-" Then
                    LineStr_tmp = LineArray_tmp(i)
                    LineStr_tmp = Replace(LineStr_tmp, " Auto", My.Resources.GlobalString.FrmNewFormatSetting_ValueAuto)
                    LineStr_tmp = Replace(LineStr_tmp, " Custom", My.Resources.GlobalString.FrmNewFormatSetting_ValueCustom)
                    LineStr_tmp = Replace(LineStr_tmp, " Mono", My.Resources.GlobalString.FrmNewFormatSetting_ValueMono)
                    LineStr_tmp = Replace(LineStr_tmp, " Stereo", My.Resources.GlobalString.FrmNewFormatSetting_ValueStereo)
                    LineStr_tmp = Replace(LineStr_tmp, " Surround", My.Resources.GlobalString.FrmNewFormatSetting_ValueSurround)
                    ComboBoxName.Items.Add(LineStr_tmp & AddString)
                End If
            Next
            ' Find data
            If ComboBoxName.Items.Count > 0 Then
                If FindString <> "" Then
                    FindStrIndex = ComboBoxName.FindString(FindString)
                    If FindStrIndex < 0 Then FindStrIndex = 0
                    ComboBoxName.SelectedIndex = FindStrIndex
                Else
                    ' A SelectedIndex beyond the item count throws, and the exception is caught
                    ' and logged below.
                    ComboBoxName.SelectedIndex = SelectedIndex
                End If
                ' Refresh combobox
                ComboBoxName.Refresh()
            End If
            ' A single item leaves nothing to choose, so the box is disabled; an empty box stays
            ' enabled.
            If ComboBoxName.Items.Count = 1 Then
                ComboBoxName.Enabled = False
            Else
                ComboBoxName.Enabled = True
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & ". FillComboData. " & ComboBoxName.Name, LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
