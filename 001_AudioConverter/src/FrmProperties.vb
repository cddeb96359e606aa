' Shows a properties window for one entry of the shared FileList: a two-column ListView lists
' file, video, audio and content details read through MediaTools, and a side panel holds a
' thumbnail. On first activation the form reads the selected index and calls ShowInfo. ShowInfo
' clears the list and thumbnail, picks a layout by media type (video, audio, DVD or Blu-ray) and
' emits every row through AddLine. FileIndex is the shared cursor that the Back/Next buttons and
' the Left/Right keys move through ReadBackItemInfo and ReadNextItemInfo, which rely on ShowInfo
' to set the button state at the list ends. Clicking a thumbnail, when more than one is shown,
' swaps the list for image EXIF details through ShowImageInfo, and a context menu copies one row
' or all rows as text.
Imports System.IO

Public Class FrmProperties

    ''' <summary>
    ''' Guards the one-time initial fill in the Activated handler; Load resets it to False so the
    ''' first activation after each load fills the list.
    ''' </summary>
    Private FormLoaded As Boolean
    ''' <summary>
    ''' Current position in FileList. It is set from the selected index on first activation, then
    ''' moved only by ReadNextItemInfo and ReadBackItemInfo, and passed to ShowInfo to choose which
    ''' entry is displayed.
    ''' </summary>
    Private FileIndex As Integer
    ''' <summary>
    ''' One bold font instance shared by every title row that AddLine styles, so each title row does
    ''' not create its own font.
    ''' </summary>
    Private TitleFont As New Font("Microsoft Sans Serif", 8, FontStyle.Bold)

    ''' <summary>
    ''' Activated fires every time the window regains focus. The flag makes the read of the selected
    ''' index and the first ShowInfo call happen once, so switching back to this window does not
    ''' reset navigation to the originally selected entry.
    ''' </summary>
    Private Sub FrmProperties_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not FormLoaded Then
            FormLoaded = True

            FileIndex = FileList_SelectedItemIndex
            ShowInfo(FileIndex)
        End If
    End Sub

    Private Sub FrmProperties_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only a close started by the user disposes the form here; other close reasons skip this
        ' call.
        If e.CloseReason = CloseReason.UserClosing Then
            MyBase.Dispose()
        End If
    End Sub

    Private Sub FrmProperties_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Left and Right navigate only while the matching button is enabled. ShowInfo sets that
        ' state, so the keys cannot move past the first or last entry or act while a fill has the
        ' buttons disabled.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Left And Button_Back.Enabled Then
            ReadBackItemInfo()
        ElseIf e.KeyCode = Keys.Right And Button_Next.Enabled Then
            ReadNextItemInfo()
        End If
    End Sub

    ''' <summary>
    ''' Converts a bit rate in bits per second to whole kilobits: Val parses the leading number and
    ''' integer division drops the remainder, so "1411200" gives 1411. "N/A" and "N/D" give "",
    ''' which AddLine renders as the not-available text. A rate below 1000 gives "0", which AddLine
    ''' treats the same way.
    ''' </summary>
    Private Function Show_VideoBitrate_Kbps(ByVal BitRate As String) As String
        Try
            If BitRate = "N/A" Or BitRate = "N/D" Then Return ""
            Return Val(BitRate) \ 1000
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Same conversion as the video version, used for audio rates: "128000" gives 128, and
    ''' placeholder values give "".
    ''' </summary>
    Private Function Show_AudioBitrate_Kbps(ByVal BitRate As String) As String
        Try
            If BitRate = "N/A" Or BitRate = "N/D" Then Return ""
            Return Val(BitRate) \ 1000
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Maps a channel count to display text. "1" and "2" get the mono and stereo resource strings,
    ''' and blank or "N/A" gives "". Any other text, for example "6", is trimmed and followed by the
    ''' plural channels suffix.
    ''' </summary>
    Private Function Show_AudioChannels_Name(ByVal TotalChannel As String) As String
        Try
            Dim ch As String = Trim(TotalChannel)
            If ch = "" OrElse ch = "N/A" Then
                Return ""
            ElseIf ch = "1" Then
                Return My.Resources.GlobalString.FrmProperties_Show_AudioChannels_Name_1ChannelMono
            ElseIf ch <> "2" Then
                Return Trim(TotalChannel) & My.Resources.GlobalString.FrmProperties_Show_AudioChannels_Name_Channels
            Else
                Return My.Resources.GlobalString.FrmProperties_Show_AudioChannels_Name_2ChannelsStereo
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Builds a readable list of the file's attribute flags. The hidden, read-only and normal
    ''' labels each end with a space, and the system label ends with a comma. Example: Hidden plus
    ''' System builds "Hidden System," and returns "Hidden System". When none of the four tested
    ''' flags is set, for example a file with only the archive bit, the archive label is returned.
    ''' Any failure, such as a path that cannot be read, returns the unknown label.
    ''' </summary>
    Private Function GetFileAttribute(ByVal FileName As String) As String
        Dim FileAttr As FileAttributes
        Try
            Dim TotalAttribuTExt As String = ""

            FileAttr = File.GetAttributes(FileName)

            If (FileAttr And FileAttributes.Hidden) = FileAttributes.Hidden Then
                TotalAttribuTExt = TotalAttribuTExt & My.Resources.GlobalString.FrmProperties_GetFileAttribute_Hidden & " "
            End If
            If (FileAttr And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                TotalAttribuTExt = TotalAttribuTExt & My.Resources.GlobalString.FrmProperties_GetFileAttribute_ReadOnly & " "
            End If
            If (FileAttr And FileAttributes.System) = FileAttributes.System Then
                TotalAttribuTExt = TotalAttribuTExt & My.Resources.GlobalString.FrmProperties_GetFileAttribute_System & ","
            End If
            If (FileAttr And FileAttributes.Normal) = FileAttributes.Normal Then
                TotalAttribuTExt = TotalAttribuTExt & My.Resources.GlobalString.FrmMain_FrmMain_Load_Normal & " "
            End If
            ' Reached only when no tested flag matched, which covers files whose flags all lie
            ' outside the four checked above.
            If TotalAttribuTExt = "" Then
                TotalAttribuTExt = My.Resources.GlobalString.FrmProperties_GetFileAttribute_Archive
            End If
            ' Only the system label ends with a comma, so this trims it when system was the last
            ' label appended; any comma left inside is widened to ", " below.
            If Strings.Right(TotalAttribuTExt, 1) = "," Then
                TotalAttribuTExt = Strings.Left(TotalAttribuTExt, Len(TotalAttribuTExt) - 1)
            End If
            Return Replace(TotalAttribuTExt, ",", ", ", 1, -1, CompareMethod.Text)
        Catch ex As Exception
            Return My.Resources.GlobalString.FrmProperties_GetFileAttribute_Unknown
        End Try
    End Function

    ''' <summary>
    ''' Appends one row to ListView_Info and is the only place rows are created; ShowInfo and
    ''' ShowImageInfo build their lists entirely through it. PropertyName goes in the first column
    ''' with a leading space, and Value and UnitStr go in the second, joined by a space. Title rows
    ''' get the highlight colors and TitleFont. Errors are logged with the row's name and value and
    ''' are not rethrown, so one failing row does not stop the caller.
    ''' </summary>
    Private Sub AddLine(ByVal PropertyName As String, ByVal Value As String, Optional ByVal IsTitle As Boolean = False, _
                               Optional ByVal UnitStr As String = "")
        Try
            ListView_Info.View = View.Details
            ListView_Info.FullRowSelect = True

            ' Columns are created lazily on the first row, each 194 pixels times the DPI scale
            ' (291 at a scale of 1.5). The Resize handler adjusts them only once they exist.
            If ListView_Info.Columns.Count = 0 Then
                ListView_Info.Columns.Add(My.Resources.GlobalString.FrmProperties_AddLine_Property, CInt(194 * AdjustDpiScale.GetDpiScale(Me).Value), HorizontalAlignment.Left)
                ListView_Info.Columns.Add(My.Resources.GlobalString.FrmProperties_AddLine_Value, CInt(194 * AdjustDpiScale.GetDpiScale(Me).Value), HorizontalAlignment.Left)
            End If

            ' Placeholder values ("", "N/A", "N/D" and "0") become the not-available text and lose
            ' their unit, so "0 Kbps" never appears. Title rows and rows with no name are exempt:
            ' AddLine("", "") therefore stays a blank separator row, and title rows keep an empty
            ' value column.
            If Value = "" Or Value = "N/A" Or Value = "N/D" Or Value = "0" Then
                If Not IsTitle And PropertyName <> "" Then
                    UnitStr = ""
                    Value = My.Resources.GlobalString.FrmProperties_AddLine_NotAvailable
                End If
            End If

            ListView_Info.Items.Add(" " & PropertyName)
            ' The row just added is always the last item, so Count - 1 addresses it here and in
            ' the title styling below.
            ListView_Info.Items(ListView_Info.Items.Count - 1).SubItems.Add(Value & " " & UnitStr)

            If IsTitle Then
                ListView_Info.Items(ListView_Info.Items.Count - 1).BackColor = _
                    System.Drawing.Color.FromArgb(255, 0, 191, 243)
                ListView_Info.Items(ListView_Info.Items.Count - 1).ForeColor = System.Drawing.Color.White
                ListView_Info.Items(ListView_Info.Items.Count - 1).Font = TitleFont
            End If

            ' Lets pending window messages, such as paints and clicks, be handled between rows
            ' while a long list is built. ShowInfo disables the navigation buttons beforehand, so
            ' clicks handled here cannot start another fill.
            My.Application.DoEvents()

        Catch ex As Exception
            LogsForm_Add(ex.Message & " | " & "Add Line --> " & PropertyName & "_" & "Value --> " & Value, LogsSection.ErrorMsg)
        End Try

    End Sub

    Private Sub FrmProperties_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Reset so the Activated handler performs the initial fill for this load.
        Me.FormLoaded = False

        ' Back and Next are shown only when FileList holds another entry to move to.
        If FileList.Count() > 1 Then
            Button_Back.Visible = True
            Button_Next.Visible = True
        Else
            Button_Back.Visible = False
            Button_Next.Visible = False
        End If

        Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_PropertiesMenu

        CopyMenuItem.Text = My.Resources.GlobalString.FrmProperties_FrmProperties_Load_Copy
        CopyAllMenuItem.Text = My.Resources.GlobalString.FrmProperties_FrmProperties_Load_CopyAll

        TabControl1.TabPages(0).Text = My.Resources.GlobalString.FrmProperties_FrmProperties_Load_Details

        Button_Close.Text = My.Resources.GlobalString.FrmFinished_FrmFinished_Load_Close

        ' Runs after all texts are set, scaling the control images to the form's DPI.
        AdjustDpiScale.AdjustControlImagesDpiScale(Me)
    End Sub
    Private Sub Button_Close_Click(sender As Object, e As System.EventArgs) Handles Button_Close.Click
        Me.Close()
    End Sub

    Private Sub FrmProperties_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Try
            ' Columns exist only after the first AddLine call, so resizes before that are skipped.
            ' Each column takes half the list width less 11 pixels; a 500-pixel-wide list gives
            ' two 239-pixel columns.
            If ListView_Info.Columns.Count > 0 Then
                With Me.ListView_Info
                    .Columns(0).Width = CInt(.Width * 0.5) - 11
                    .Columns(1).Width = CInt(.Width * 0.5) - 11
                End With
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " | Resize", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the whole display for FileList entry Index. It resolves the entry's original path
    ''' and media type, then clears, hides and locks the list. It fills rows through AddLine
    ''' according to the type, sets the window caption, and finally enables Back and Next according
    ''' to the index position. MediaTools lookups are keyed by the FileList entry (MFileName), while
    ''' file-system details and the thumbnail Tag use the resolved path. Any exception is shown in a
    ''' message box and logged with the index.
    ''' </summary>
    Private Sub ShowInfo(ByVal Index As Integer)
        Dim FilePath As String
        Dim FileInfo As IO.FileInfo
        Dim MediaType As MediaTools.m_MediaType
        Dim BitmapW As Single
        Dim BitmapH As Single
        Try
            Dim MFileName As String = FileList.GetFileData(Index)

            ' The path used for FileInfo, the folder row and the thumbnail comes from the entry's
            ' ORIGINAL_MEDIA_PATH, not from the FileList entry string itself.
            FilePath = MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.ORIGINAL_MEDIA_PATH, "")
            FileInfo = New IO.FileInfo(FilePath)
            MediaType = MediaTools.GetMediaType(MFileName)
            ' The thumbnail box is 103 by 80 at a scale of 1.0. At 1.25 the values 128.75 and 100
            ' are rounded when passed to AddThumbnailImage's Integer parameters, giving 129 by
            ' 100.
            BitmapW = 103 * AdjustDpiScale.GetDpiScale(Me).Value
            BitmapH = 80 * AdjustDpiScale.GetDpiScale(Me).Value

            ' The list stays hidden while rows are added and is shown again after the Select Case.
            ' Both buttons stay disabled until the end, so navigation cannot interrupt a fill in
            ' progress.
            ListView_Info.Items.Clear()
            ListView_Info.Visible = False
            Button_Back.Enabled = False
            Button_Next.Enabled = False

            Select Case MediaType
                ' An unrecognised media type closes the window instead of showing details.
                Case MediaTools.m_MediaType.MediaType_Unkown
                    Me.Close()

                Case MediaTools.m_MediaType.MediaType_VIDEO
                    ' Undocking lets the explicit size take effect; the panel becomes 130 by 157
                    ' pixels scaled by DPI.
                    Panel_Left.Dock = DockStyle.None
                    Panel_Left.Size = New Drawing.Size(130 * AdjustDpiScale.GetDpiScale(Me).Value, 157 * AdjustDpiScale.GetDpiScale(Me).Value)
                    ' Cleared before adding so the thumbnail area holds only the current entry's
                    ' image.
                    ClearThumbnaillist()
                    AddThumbnailImage(FilePath, FileList.GetScreenShot(Index), MediaTools.ImageSizeStyle.AutoCropping, BitmapW, BitmapH, New Padding(0, 0, 0, 0))

                    AddLine(My.Resources.GlobalString.FrmMain_FrmMain_Load_File, "", True)
                    AddLine(My.Resources.GlobalString.FrmNewPreset_FrmNewPreset_Load_Name & ":", Path.GetFileNameWithoutExtension(FilePath))
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Extention & ":", Replace(UCase(Path.GetExtension(FilePath)), ".", "", 1, -1, CompareMethod.Text))
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Type & ":", My.Resources.GlobalString.FrmProperties_ShowInfo_Video)
                    ' The folder row is omitted when the file sits directly in the temporary
                    ' folder formed from the system temp path and the TempFolder setting.
                    If Path.GetDirectoryName(FilePath) <> Path.Combine(Path.GetTempPath(), My.Settings.TempFolder) Then
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_FolderPath & ":", Path.GetDirectoryName(FilePath))
                    End If
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Size & ":", _
                        MediaTools.RoundObjectSize(MediaTools.BytesConvert(FileInfo.Length)))
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_DateCreated & ":", _
                        FileInfo.CreationTime)
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_DateModified & ":", _
                        FileInfo.LastWriteTime)
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Attributes & ":", GetFileAttribute(FilePath))

                    ' The video section appears only when a video codec is reported; the lookup
                    ' returns "N/A" for files without a video stream.
                    If MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_CODEC, "") <> "N/A" Then
                        AddLine("", "")
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Video, "", True)
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Length & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.LENGTH_TIME_FORMAT, ""))
                        ' Codec names are shown in capitals with underscores removed, so "h_264"
                        ' is displayed as "H264".
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Codec & ":", UCase(Replace(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_CODEC, ""), "_", "", 1, -1, CompareMethod.Text)))
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_FrameWidth & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_WIDTH, ""), False, My.Resources.GlobalString.FrmProperties_ShowInfo_Pixels)
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_FrameHeight & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_HEIGHT, ""), False, My.Resources.GlobalString.FrmProperties_ShowInfo_Pixels)
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_BitRate & ":", Show_VideoBitrate_Kbps(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_BITRATE, "")), False, "Kbps")
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_FrameRate & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_FPS, ""), False, My.Resources.GlobalString.FrmProperties_ShowInfo_FramesSecond)
                        ' The width and height strings are converted with CInt and passed to
                        ' CalculateAspectRatio, which returns the full-description text.
                        AddLine(My.Resources.GlobalString.frmDVDFormatSetting_frmDVDFormatSetting_Load_AspectRatio & ":", MediaTools.CalculateAspectRatio(CInt(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_WIDTH, "")), CInt(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_HEIGHT, "")), MediaTools.AspectShow.FullDescription))
                    End If

                    If MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_CODEC, "") <> "N/A" Then
                        AddLine("", "")
                        AddLine(My.Resources.GlobalString.FileListControl_Add_Audio, "", True)
                        ' Length is already listed in the video section when one exists, so it is
                        ' repeated under audio only for files without video.
                        If MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_CODEC, "") = "N/A" Then
                            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Length & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.LENGTH_TIME_FORMAT, ""))
                        End If
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Codec & ":", UCase(Replace(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_CODEC, ""), "_", "", 1, -1, CompareMethod.Text)))
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_BitRate & ":", Show_AudioBitrate_Kbps(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_BITRATE, "")), False, "Kbps")
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_SampleRate & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_RATE, ""), False, "Hz")
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Channels & ":", Show_AudioChannels_Name(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_NCH, "")))
                    End If

                    AddLine("", "")
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Content, "", True)
                    Dim ClipName As String = ""
                    Dim ClipValue As String = ""
                    ' Content rows come from indexed clip-info pairs: a total count, then a name
                    ' and a value for each zero-based index passed as text. With a total of 3, the
                    ' indices "0", "1" and "2" are read.
                    If MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.CLIP_INFO_TOTAL, "") <> "N/A" Then
                        Dim ClipTotal As Integer = CInt(Val(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.CLIP_INFO_TOTAL, "")))
                        For Counter As Integer = 1 To ClipTotal
                            ClipName = MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.CLIP_INFO_NAME, (Counter - 1).ToString())
                            ClipValue = MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.CLIP_INFO_VALUE, (Counter - 1).ToString())
                            ' Uppercases only the first character. "N/A" already starts with a
                            ' capital, so the check below still recognises it after this step.
                            ClipName = UCase(Strings.Left(ClipName, 1)) & Strings.Right(ClipName, Len(ClipName) - 1)
                            ' Names reported as "N/A" are skipped entirely, while a valid name
                            ' with a missing value shows the not-available text.
                            If ClipName <> "N/A" Then
                                If ClipValue = "N/A" Then
                                    ClipValue = My.Resources.GlobalString.FrmProperties_AddLine_NotAvailable
                                End If
                                AddLine(ClipName & ":", ClipValue)
                            End If
                        Next
                    End If

                    Dim TotalLanguageText As String = ""
                    ' The audio name list is split on ";" and every element except the last two is
                    ' rejoined with a trailing ";". For "A;B;C;" the split gives four items
                    ' (UBound 3), the loop runs for indices 0 and 1, and the text becomes "A;B;".
                    ' An empty list gives one item, the loop does not run, and AddLine shows not
                    ' available.
                    Dim AudioNames() As String = Split(MediaTools.GetAudioNameList(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_ID, ""), MFileName), ";")
                    For i As Integer = 0 To UBound(AudioNames) - 2
                        TotalLanguageText = TotalLanguageText & AudioNames(i) & ";"
                    Next
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Language & ":", TotalLanguageText)

                    Dim TotalSubtitleText As String = ""
                    ' Subtitle names are split and rejoined the same way as the audio names above,
                    ' dropping the last two split elements.
                    Dim SubtitleNames() As String = Split(MediaTools.GetSubtitleNameList(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.SUBTITLE_ID, ""), MFileName, False), ";")
                    For i As Integer = 0 To UBound(SubtitleNames) - 2
                        TotalSubtitleText = TotalSubtitleText & SubtitleNames(i) & ";"
                    Next
                    AddLine(My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Subtitle & ":", TotalSubtitleText)

                    ' The window caption shows the entry's title from FileList.
                    Text = FileList.GetTitle(Index)

                Case MediaTools.m_MediaType.MediaType_AUDIO
                    Panel_Left.Dock = DockStyle.None
                    Panel_Left.Size = New Drawing.Size(130 * AdjustDpiScale.GetDpiScale(Me).Value, 157 * AdjustDpiScale.GetDpiScale(Me).Value)

                    ClearThumbnaillist()
                    ' Audio thumbnails use AutoResize instead of the AutoCropping style used for
                    ' video, DVD and Blu-ray.
                    AddThumbnailImage(FilePath, FileList.GetScreenShot(Index), MediaTools.ImageSizeStyle.AutoResize, BitmapW, BitmapH, New Padding(0, 0, 0, 0))
                    AddLine(My.Resources.GlobalString.FrmMain_FrmMain_Load_File, "", True)
                    AddLine(My.Resources.GlobalString.FrmNewPreset_FrmNewPreset_Load_Name & ":", Path.GetFileNameWithoutExtension(FilePath))
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Extention & ":", Replace(UCase(Path.GetExtension(FilePath)), ".", "", 1, -1, CompareMethod.Text))
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Type & ":", My.Resources.GlobalString.FileListControl_Add_Audio)
                    ' Unlike the video case, the folder row is always shown for audio files.
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_FolderPath & ":", Path.GetDirectoryName(FilePath))
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Size & ":", MediaTools.RoundObjectSize(MediaTools.BytesConvert(FileInfo.Length)))
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_DateCreated & ":", FileInfo.CreationTime)
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_DateModified & ":", FileInfo.LastWriteTime)
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Attributes & ":", GetFileAttribute(FilePath))

                    If MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_CODEC, "") <> "N/A" Then
                        AddLine("", "")
                        AddLine(My.Resources.GlobalString.FileListControl_Add_Audio, "", True)
                        ' Same rule as in the video case: length is listed here only when no video
                        ' codec is reported.
                        If MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_CODEC, "") = "N/A" Then
                            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Length & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.LENGTH_TIME_FORMAT, ""))
                        End If
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Codec & ":", UCase(Replace(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_CODEC, ""), "_", "", 1, -1, CompareMethod.Text)))
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_BitRate & ":", Show_AudioBitrate_Kbps(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_BITRATE, "")), False, "Kbps")
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_SampleRate & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_RATE, ""), False, "Hz")
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Channels & ":", Show_AudioChannels_Name(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_NCH, "")))
                    End If

                    'Read ID3 Tag
                    AddLine("", "")
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Content, "", True)
                    Dim ID3Title As String = ""
                    Dim ID3Data As String
                    Dim ID3Name As String
                    ' Tag rows use the same indexed clip-info pairs as the video content section.
                    If MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.CLIP_INFO_TOTAL, "") <> "N/A" Then
                        ID3Data = ""
                        Dim TagTotal As Integer = CInt(Val(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.CLIP_INFO_TOTAL, "")))
                        For TagCounter As Integer = 1 To TagTotal
                            ID3Title = MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.CLIP_INFO_NAME, (TagCounter - 1).ToString())
                            ' Here the "N/A" name check runs before capitalisation. Values
                            ' containing "N/A" or "N/D" anywhere are replaced, not only exact
                            ' matches.
                            If ID3Title <> "N/A" Then
                                ID3Title = UCase(Strings.Left(ID3Title, 1)) & Strings.Right(ID3Title, Len(ID3Title) - 1)
                                ID3Data = MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.CLIP_INFO_VALUE, (TagCounter - 1).ToString())
                                If InStr(ID3Data, "N/A") <> 0 Or InStr(ID3Data, "N/D") <> 0 Then
                                    ID3Data = My.Resources.GlobalString.FrmProperties_AddLine_NotAvailable
                                End If
                                Try
                                    ID3Name = ""
                                    ' Maps a raw tag name to a display label. When the key is
                                    ' missing, TryGetValue sets ID3Name to Nothing, and Nothing =
                                    ' "" is True in Visual Basic, so the capitalised raw name is
                                    ' used. An exception during the lookup also falls back to the
                                    ' raw name.
                                    MediaTools.Dictionary_ID3Tag.TryGetValue(ID3Title, ID3Name)
                                    If ID3Name = "" Then
                                        ID3Name = ID3Title
                                    End If
                                    AddLine(ID3Name & ":", ID3Data)
                                Catch exTag As Exception
                                    AddLine(ID3Title & ":", ID3Data)
                                End Try
                            End If
                        Next
                    End If

                    Text = FileList.GetTitle(Index)

                Case MediaTools.m_MediaType.MediaType_DVD
                    ' For DVDs the panel is undocked but keeps its existing size; no DPI-scaled
                    ' size is set in this case.
                    Panel_Left.Dock = DockStyle.None
                    ClearThumbnaillist()
                    AddThumbnailImage(FilePath, FileList.GetScreenShot(Index), MediaTools.ImageSizeStyle.AutoCropping, BitmapW, BitmapH, New Padding(0, 0, 0, 0))

                    ' Disc rows start with the title, path and volume, instead of the name, size,
                    ' dates and attributes shown for files.
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_DVD, "", True)
                    AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Title & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.DVD_CURRENT_TITLE, ""))
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_FolderPath & ":", FilePath)
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_DiscVolume & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.DVD_VOLUME_ID, ""))

                    ' For DVD entries the marker for a missing stream is "N/D", not the "N/A"
                    ' tested for files.
                    If MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_CODEC, "") <> "N/D" Then
                        AddLine("", "")
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Video, "", True)
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Length & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.LENGTH_TIME_FORMAT, ""))
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Codec & ":", UCase(Replace(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_CODEC, ""), "_", "", 1, -1, CompareMethod.Text)))
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_FrameWidth & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_WIDTH, ""), False, My.Resources.GlobalString.FrmProperties_ShowInfo_Pixels)
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_FrameHeight & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_HEIGHT, ""), False, My.Resources.GlobalString.FrmProperties_ShowInfo_Pixels)
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_BitRate & ":", Show_VideoBitrate_Kbps(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_BITRATE, "")), False, "Kbps")
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_FrameRate & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_FPS, ""), False, My.Resources.GlobalString.FrmProperties_ShowInfo_FramesSecond)
                        AddLine(My.Resources.GlobalString.frmDVDFormatSetting_frmDVDFormatSetting_Load_AspectRatio & ":", MediaTools.CalculateAspectRatio(CInt(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_WIDTH, "")), CInt(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_HEIGHT, "")), MediaTools.AspectShow.FullDescription))
                    End If

                    If MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_CODEC, "") <> "N/D" Then
                        AddLine("", "")
                        AddLine(My.Resources.GlobalString.FileListControl_Add_Audio, "", True)
                        ' Length is repeated under audio only when no video stream was reported.
                        If MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_CODEC, "") = "N/D" Then
                            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Length & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.LENGTH_TIME_FORMAT, ""))
                        End If
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Codec & ":", UCase(Replace(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_CODEC, ""), "_", "", 1, -1, CompareMethod.Text)))
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_BitRate & ":", Show_AudioBitrate_Kbps(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_BITRATE, "")), False, "Kbps")
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_SampleRate & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_RATE, ""), False, "Hz")
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Channels & ":", Show_AudioChannels_Name(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_NCH, "")))
                    End If

                    AddLine("", "")
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Content, "", True)
                    Dim TitleName As String = ""
                    Dim TitleValue As String
                    If MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.CLIP_INFO_TOTAL, "") <> "N/A" Then
                        Dim TitleTotal As Integer = CInt(Val(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.CLIP_INFO_TOTAL, "")))
                        For TitleCounter As Integer = 1 To TitleTotal
                            TitleName = MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.CLIP_INFO_NAME, (TitleCounter - 1).ToString())
                            ' Unlike the file cases, a name of "N/A" still produces a row. Its
                            ' value is set to "", which AddLine then turns into the not-available
                            ' text because the name is non-empty.
                            TitleName = UCase(Strings.Left(TitleName, 1)) & Strings.Right(TitleName, Len(TitleName) - 1)
                            TitleValue = MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.CLIP_INFO_VALUE, (TitleCounter - 1).ToString())
                            If TitleName = "N/A" Then
                                TitleValue = ""
                            ElseIf TitleValue = "N/D" Then
                                TitleValue = My.Resources.GlobalString.FrmProperties_AddLine_NotAvailable
                            End If
                            AddLine(TitleName & ":", TitleValue)
                        Next
                    End If

                    Dim TotalDiscLanguageText As String = ""
                    ' Languages and subtitles are joined as in the video case, dropping the last
                    ' two split elements.
                    Dim DiscAudioNames() As String = Split(MediaTools.GetAudioNameList(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_ID, ""), MFileName), ";")
                    For i As Integer = 0 To UBound(DiscAudioNames) - 2
                        TotalDiscLanguageText = TotalDiscLanguageText & DiscAudioNames(i) & ";"
                    Next
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Language & ":", TotalDiscLanguageText)

                    Dim TotalDiscSubtitleText As String = ""
                    Dim DiscSubtitleNames() As String = Split(MediaTools.GetSubtitleNameList(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.SUBTITLE_ID, ""), MFileName, False), ";")
                    For i As Integer = 0 To UBound(DiscSubtitleNames) - 2
                        TotalDiscSubtitleText = TotalDiscSubtitleText & DiscSubtitleNames(i) & ";"
                    Next
                    AddLine(My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Subtitle & ":", TotalDiscSubtitleText)

                    ' The caption is prefixed with "DVD - " so disc entries read differently from
                    ' files.
                    Text = "DVD - " & FileList.GetTitle(Index)

                Case MediaTools.m_MediaType.MediaType_BD
                    Panel_Left.Dock = DockStyle.None
                    Panel_Left.Size = New Drawing.Size(130 * AdjustDpiScale.GetDpiScale(Me).Value, 157 * AdjustDpiScale.GetDpiScale(Me).Value)
                    ClearThumbnaillist()

                    AddThumbnailImage(FilePath, FileList.GetScreenShot(Index), MediaTools.ImageSizeStyle.AutoCropping, BitmapW, BitmapH, New Padding(0, 0, 0, 0))
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_BluRay, "", True)
                    AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Title & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.BLURAY_CURRENT_TITLE, ""))
                    AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_FolderPath & ":", FilePath)

                    ' Blu-ray entries test VIDEO_FORMAT against "N/D" to decide on the video
                    ' section, while the codec row still shows VIDEO_CODEC.
                    If MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_FORMAT, "") <> "N/D" Then
                        AddLine("", "")
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Video, "", True)
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Length & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.LENGTH_TIME_FORMAT, ""))
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Codec & ":", UCase(Replace(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_CODEC, ""), "_", "", 1, -1, CompareMethod.Text)))
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_FrameWidth & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_WIDTH, ""), False, My.Resources.GlobalString.FrmProperties_ShowInfo_Pixels)
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_FrameHeight & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_HEIGHT, ""), False, My.Resources.GlobalString.FrmProperties_ShowInfo_Pixels)
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_BitRate & ":", Show_VideoBitrate_Kbps(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_BITRATE, "")), False, "Kbps")
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_FrameRate & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_FPS, ""), False, My.Resources.GlobalString.FrmProperties_ShowInfo_FramesSecond)
                        AddLine(My.Resources.GlobalString.frmDVDFormatSetting_frmDVDFormatSetting_Load_AspectRatio & ":", MediaTools.CalculateAspectRatio(CInt(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_WIDTH, "")), CInt(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.VIDEO_HEIGHT, "")), MediaTools.AspectShow.FullDescription))
                    End If

                    ' The Blu-ray audio section always lists length, even when the video section
                    ' already did. No content, language or subtitle rows follow for this type.
                    If MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_CODEC, "") <> "N/D" Then
                        AddLine("", "")
                        AddLine(My.Resources.GlobalString.FileListControl_Add_Audio, "", True)
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Length & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.LENGTH_TIME_FORMAT, ""))
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Codec & ":", UCase(Replace(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_CODEC, ""), "_", "", 1, -1, CompareMethod.Text)))
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_BitRate & ":", Show_AudioBitrate_Kbps(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_BITRATE, "")), False, "Kbps")
                        AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_SampleRate & ":", MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_RATE, ""), False, "Hz")
                        AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Channels & ":", Show_AudioChannels_Name(MediaTools.GetMediaInfo(MFileName, MediaTools.MediaInfoType.AUDIO_NCH, "")))
                    End If

                    Text = "Blu-ray - " & FileList.GetTitle(Index)
            End Select

            ' Shown and refreshed once all rows exist, so the list paints once after the hidden
            ' fill.
            ListView_Info.Visible = True
            ListView_Info.Refresh()

            ' Button state marks the ends of FileList. With three entries, index 0 enables only
            ' Next, index 2 enables only Back, and index 1 enables both; with a single entry both
            ' stay disabled.
            If Index = 0 Then
                Button_Back.Enabled = False
            Else
                Button_Back.Enabled = True
            End If
            If Index = FileList.Count() - 1 Then
                Button_Next.Enabled = False
            Else
                Button_Next.Enabled = True
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & " | " & Index.ToString, LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the list with file details and EXIF fields for an image path taken from a
    ''' thumbnail's Tag. Failures are shown in a message box and logged with the path. The thumbnail
    ''' area and the navigation buttons are left as they are.
    ''' </summary>
    Private Sub ShowImageInfo(ByVal ImageFile As String)
        Try
            Dim FileInfo As IO.FileInfo = New IO.FileInfo(ImageFile)
            Dim ImageExiv As String

            ListView_Info.Items.Clear()
            ListView_Info.Visible = False

            Dim ImageData As New ImageExif(ImageFile)
            ' Only the string form of the EXIF data is used below, so the reader is disposed right
            ' after. That string is passed to GetMediaInfo in place of a FileList entry to extract
            ' each image field.
            ImageExiv = ImageData.ToString

            ImageData.Dispose()

            ' "N/D" is mapped to "N/A" so each field lookup below yields a placeholder that
            ' AddLine renders as not available.
            If ImageExiv = "N/D" Then
                ImageExiv = "N/A"
            End If

            AddLine(My.Resources.GlobalString.FrmMain_FrmMain_Load_File, "", True)
            AddLine(My.Resources.GlobalString.FrmNewPreset_FrmNewPreset_Load_Name & ":", Path.GetFileNameWithoutExtension(ImageFile))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Extention & ":", Replace(UCase(Path.GetExtension(ImageFile)), ".", "", 1, -1, CompareMethod.Text))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Type & ":", My.Resources.GlobalString.FrmProperties_ShowImageInfo_Image)
            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_FolderPath & ":", Path.GetDirectoryName(ImageFile))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Size & ":",
                MediaTools.RoundObjectSize(MediaTools.BytesConvert(FileInfo.Length)))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_DateCreated & ":", FileInfo.CreationTime)
            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_DateModified & ":", FileInfo.LastWriteTime)
            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Attributes & ":", GetFileAttribute(ImageFile))
            AddLine("", "")

            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_Image, "", True)
            AddLine(My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Width & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_WIDTH, ""), False, My.Resources.GlobalString.FrmProperties_ShowInfo_Pixels)
            AddLine(My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Height & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_HEIGHT, ""), False, My.Resources.GlobalString.FrmProperties_ShowInfo_Pixels)
            AddLine(My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Title & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_TITLE, ""))
            AddLine(My.Resources.GlobalString.FrmEditVideo_FrmEditVideo_Activated_Original & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_ORIGINAL, ""))
            AddLine("", "")

            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_Camera, "", True)
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_Maker & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_MAKER, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_Model & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_MODEL, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_Software & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_SOFTWARE, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_ISOSensitivity & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_ISO_SENSITIVITY, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_Copyright & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_COPYRIGHT, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_Orientation & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_ORIENTATION, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_General & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_GENERAL, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_Description & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_DESCRIPTION, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_Digitized & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_DIGITIZED, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_ExposureTime & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_EXPOSURE_TIME, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_ExposureProgram & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_EXPOSURE_PROGRAM, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_ExposureMode & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_EXPOSURE_MODE, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_FocalLength & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_FOCAL_LENGTH, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_Flash & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_FLASH, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_SubjectDistance & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_SUBJECT_DISTANCE, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowImageInfo_LightSource & ":", MediaTools.GetMediaInfo(ImageExiv, MediaTools.MediaInfoType.IMAGE_LIGHT_SOURCE, ""))

            ListView_Info.Visible = True
            ListView_Info.Refresh()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & " | " & "Error while getting image information in:" & " " & ImageFile, LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves both buttons and dispatches on the sender's Name, resolved at run time;
    ''' the direction methods do the bounds checks. Exceptions here are discarded.
    ''' </summary>
    Private Sub Button_Back_Click(sender As Object, e As System.EventArgs) Handles Button_Back.Click, Button_Next.Click

        Try
            Select Case sender.Name

                Case "Button_Next"

                    ReadNextItemInfo()

                Case "Button_Back"

                    ReadBackItemInfo()

            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ReadNextItemInfo()
        Try
            ' Moves forward only while a later entry exists. At the end the index is clamped to
            ' the last entry and nothing is redisplayed.
            If FileIndex < (FileList.Count() - 1) Then
                FileIndex += 1
                ShowInfo(FileIndex)
            Else
                FileIndex = FileList.Count() - 1
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " | " & "Error, No Next FileIndex " & " -> " & FileIndex.ToString(), LogsSection.ErrorMsg)
        End Try

    End Sub
    Private Sub ReadBackItemInfo()
        Try
            ' Moves back only while an earlier entry exists. At the start the index stays at 0 and
            ' nothing is redisplayed.
            If FileIndex > 0 Then
                FileIndex -= 1
                ShowInfo(FileIndex)
            Else
                FileIndex = 0
            End If
        Catch ex As Exception

            LogsForm_Add(ex.Message & " | " & "Error, No Back FileIndex " & " -> " & FileIndex.ToString(), LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' Copies rows as "Property = Value" text. The property keeps the leading space AddLine added,
    ''' and the value includes its unit.
    ''' </summary>
    Private Sub CopyMenuItem_Click(sender As Object, e As EventArgs) Handles CopyMenuItem.Click, CopyAllMenuItem.Click
        Try
            Select Case sender.Name

                Case "CopyMenuItem"
                    ' Uses the focused row, not the selection. When no row has focus, FocusedItem
                    ' is Nothing and the resulting exception is reported by the message box below.
                    Dim SelectedItemLine As Integer = ListView_Info.FocusedItem.Index

                    ' The clipboard is cleared first, so only the new text is left on it.
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetText(ListView_Info.Items(SelectedItemLine).Text & " = " & _
                            ListView_Info.Items(SelectedItemLine).SubItems(1).Text)

                Case "CopyAllMenuItem"
                    Dim StrText As String = ""
                    ' Every row, including titles and blank separator rows, is copied as one line
                    ' ending in vbNewLine.
                    For i = 0 To ListView_Info.Items.Count - 1 Step 1

                        StrText = StrText & ListView_Info.Items(i).Text & " = " & _
                            ListView_Info.Items(i).SubItems(1).Text & vbNewLine
                    Next
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetText(StrText)

            End Select
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & " | " & "Copy All / Line", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a resized thumbnail in a background panel and appends it to FlowLayoutPanel_Thumbnail.
    ''' The panel starts with the flow panel's own back color, which is the unselected state that
    ''' BackgroundImageDeselectAll restores and Crimson replaces on selection. The picture box's Tag
    ''' keeps MediaFileName, which the MouseDown handler and SelectBackgroundImage read to know
    ''' which file a thumbnail stands for.
    ''' </summary>
    Private Sub AddThumbnailImage(ByVal MediaFileName As String,
                                  ByVal ThumbnailImage As System.Drawing.Image,
                                  ByVal ImageStyle As MediaTools.ImageSizeStyle,
                                  ByVal BGWidth As Integer,
                                  ByVal BGHeight As Integer,
                                  ByVal ImagePadding As Padding)

        Try

            Dim SelImgPictureBox As PictureBox
            Dim FrmBackgroundPanel As New Panel
            FrmBackgroundPanel.Size = New Drawing.Size(BGWidth, BGHeight)
            FrmBackgroundPanel.BackColor = Me.FlowLayoutPanel_Thumbnail.BackColor

            FrmBackgroundPanel.Padding = New Padding(ImagePadding.Left, ImagePadding.Top, ImagePadding.Right, ImagePadding.Bottom)

            ' The image is resized to the box size in the requested style before it is assigned;
            ' CenterImage then places it without further scaling.
            SelImgPictureBox = New PictureBox With {
                    .Size = New Drawing.Size(BGWidth, BGHeight),
                    .Tag = MediaFileName,
                    .BorderStyle = BorderStyle.FixedSingle,
                    .BackColor = System.Drawing.Color.Black,
                    .SizeMode = PictureBoxSizeMode.CenterImage,
                    .Image = MediaTools.ResizeImage(ThumbnailImage, New Drawing.Size(BGWidth, BGHeight), ImageStyle)
                    }

            ' Every thumbnail is wired to the same MouseDown handler, which reaches the panel
            ' through the picture box's Parent.
            AddHandler SelImgPictureBox.MouseDown, AddressOf FlowLayoutPanel_Thumbnail_Childs_MouseDown

            FrmBackgroundPanel.Controls.Add(SelImgPictureBox)
            ' Docked after being added, so the box fills its panel inside the panel's padding.
            SelImgPictureBox.Dock = DockStyle.Fill

            Me.FlowLayoutPanel_Thumbnail.Controls.Add(FrmBackgroundPanel)
            Me.FlowLayoutPanel_Thumbnail.Refresh()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & " | MediaFileName --> " & MediaFileName, LogsSection.ErrorMsg)

        End Try

    End Sub

    ''' <summary>
    ''' Removes and disposes every thumbnail panel together with its picture box images. The
    ''' controls are copied to an array first, because Clear empties the collection that would
    ''' otherwise be iterated. With no thumbnails the array is declared with upper bound -1, which
    ''' yields an empty array, so the loop does nothing.
    ''' </summary>
    Private Sub ClearThumbnaillist()
        Try

            Dim OldPanels(Me.FlowLayoutPanel_Thumbnail.Controls.Count - 1) As Control
            Me.FlowLayoutPanel_Thumbnail.Controls.CopyTo(OldPanels, 0)
            Me.FlowLayoutPanel_Thumbnail.Controls.Clear()
            For Each OldPanel As Control In OldPanels
                For Each OldChild As Control In OldPanel.Controls
                    ' Disposing a control does not dispose the Image assigned to a PictureBox, so
                    ' each image is disposed here before its panel.
                    If TypeOf OldChild Is PictureBox AndAlso CType(OldChild, PictureBox).Image IsNot Nothing Then
                        CType(OldChild, PictureBox).Image.Dispose()
                    End If
                Next
                OldPanel.Dispose()
            Next
            Me.FlowLayoutPanel_Thumbnail.Refresh()
        Catch ex As Exception
            LogsForm_Add(ex.Message & " | Clear Thumbnail", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every thumbnail panel to the flow panel's back color, clearing any Crimson highlight.
    ''' Each child is cast to Panel, matching what AddThumbnailImage adds, and errors are ignored.
    ''' </summary>
    Private Sub BackgroundImageDeselectAll()
        Try

            Dim TotalFlowLayoutPanel_Thumbnail As Integer = Me.FlowLayoutPanel_Thumbnail.Controls.Count - 1
            Dim CurrentFlowLayoutPanel_Thumbnail As Integer = 0

            While CurrentFlowLayoutPanel_Thumbnail <= TotalFlowLayoutPanel_Thumbnail

                CType(Me.FlowLayoutPanel_Thumbnail.Controls(CurrentFlowLayoutPanel_Thumbnail), Panel).BackColor = Me.FlowLayoutPanel_Thumbnail.BackColor
                CurrentFlowLayoutPanel_Thumbnail += 1

            End While
            Me.FlowLayoutPanel_Thumbnail.Refresh()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears all highlights, then highlights the thumbnail whose picture box Tag equals
    ''' ImageFileName and scrolls it into view. Each panel's first child is taken as its picture
    ''' box. An empty name or "NoScreenshoot" never highlights, so a match on either leaves every
    ''' thumbnail unselected.
    ''' </summary>
    Private Sub SelectBackgroundImage(ByVal ImageFileName As String)
        Try
            BackgroundImageDeselectAll()

            Dim TotalFlowLayoutPanel_Thumbnail As Integer = Me.FlowLayoutPanel_Thumbnail.Controls.Count - 1
            Dim CurrentFlowLayoutPanel_Thumbnail As Integer = 0
            Dim CurrentThumbnailPictureBox As PictureBox

            While CurrentFlowLayoutPanel_Thumbnail <= TotalFlowLayoutPanel_Thumbnail

                CurrentThumbnailPictureBox = CType(Me.FlowLayoutPanel_Thumbnail.Controls(CurrentFlowLayoutPanel_Thumbnail).Controls(0), PictureBox)

                If CurrentThumbnailPictureBox.Tag = ImageFileName Then

                    If ImageFileName <> "" And ImageFileName <> "NoScreenshoot" Then
                        CurrentThumbnailPictureBox.Parent.BackColor = Color.Crimson
                        Me.FlowLayoutPanel_Thumbnail.ScrollControlIntoView(CurrentThumbnailPictureBox.Parent)
                    End If
                End If
                CurrentFlowLayoutPanel_Thumbnail += 1
            End While

        Catch ex As Exception
            LogsForm_Add(ex.Message & " | Select Image | Error, image not selected --> " & ImageFileName, LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' Acts only when more than one thumbnail is present. Clicking the already-highlighted
    ''' thumbnail does nothing. Clicking another one highlights its panel in Crimson and replaces
    ''' the list with image details for the path stored in its Tag.
    ''' </summary>
    Private Sub FlowLayoutPanel_Thumbnail_Childs_MouseDown(sender As Object, e As MouseEventArgs)
        Try
            If Me.FlowLayoutPanel_Thumbnail.Controls.Count > 1 Then
                Dim CurrentPictureBox As Control = CType(sender, Control)

                If CurrentPictureBox.Parent.BackColor <> Drawing.Color.Crimson Then
                    BackgroundImageDeselectAll()
                    CurrentPictureBox.Parent.BackColor = Drawing.Color.Crimson

                    Me.FlowLayoutPanel_Thumbnail.Refresh()

                    ShowImageInfo(CStr(CurrentPictureBox.Tag))
                End If

            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & " | Thumbnail MouseDown", LogsSection.ErrorMsg)
        End Try

    End Sub
End Class
