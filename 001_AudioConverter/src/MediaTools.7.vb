' Loads the titles of a DVD or Blu-ray source into the shared FileList, one row per title that
' returns media info. Each routine creates one ConverterControl reader and reads the raw info text
' for the disc. It parses the title count from that text with GetMediaInfo, then loops over the
' titles, reading fresh info for every title after the first. For each title it picks a screenshot
' time, grabs a frame and adds a row with duration, audio and, for Blu-ray, resolution and
' subtitle data. A wait form shows progress and can cancel the loop. Errors are shown in a message
' box and written to the logs form.
Imports AudioConverter.AddMediaFile
Imports AudioConverter.ConverterControl
Imports AudioConverter.MediaConverter.Encode.Encoder
Imports AudioConverter.MediaConverter.Media
Imports AudioConverter.MediaConverter.Media.DiscCDISOReader
Imports AudioConverter.ProcessWindow
Imports AudioConverter.My.Resources
Imports Microsoft

Partial Module MediaTools



    ''' <summary>
    ''' For DVD the wait form is opened twice: first without a total while the disc is probed, then
    ''' with the title count once that is known.
    ''' </summary>
    Public Sub AddDVD(ByVal DVDPath As String)
        Dim DiscReader As New ConverterControl
        Dim DiscInfo As String
        Dim HasTitleNum As Integer
        Dim DiscTitle As String
        Dim FoundTitleNum As Integer
        Dim TitleNumCount As Integer
        Dim TitleLength As Double
        Dim AudioNameList As String

        Dim AudioID As String
        Dim Snapshot_Time As Double = 0   '截图时间

        Dim TObj_ScreenShot As Image
        Try
            WaitForm_Show(FrmMain, 0, True)

            ' The empty title argument fetches the disc-level info. The loop reuses this same text
            ' for title 1 and only reads again from title 2 on.
            DiscInfo = DiscReader.GetMediaInfo_RAW(ConverterControl.InputTypeName.IsDVD, DVDPath, "")
            ' Empty info ends the command quietly after the wait form and reader are released.
            If DiscInfo = "" Then
                WaitForm_Hide()
                DiscReader.Dispose()
                Exit Sub
            End If
            If DiscInfo = "" Then
                WaitForm_Hide()
                MessageBox.Show(GlobalString.ConverterControl_GetMediaInfo_RAW_TheDiscMayBeDirtyOrScratchedOrTheDiscManufacturerMayHaveEncodedTheDiscIncorrectly, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                LogsForm_Add(GlobalString.ConverterControl_GetMediaInfo_RAW_TheDiscMayBeDirtyOrScratchedOrTheDiscManufacturerMayHaveEncodedTheDiscIncorrectly, LogsSection.ErrorMsg)
                Exit Sub
            End If
            ' Val yields 0 for text that is not numeric, in which case the loop below does not run
            ' and nothing is added.
            HasTitleNum = Val(GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.DVD_TOTAL_TITLES, ""))

            WaitForm_Hide()
            ' Reopen the wait form now that the title count is known; the loop reports
            ' TitleNumCount as its progress value.
            WaitForm_Show(FrmMain, HasTitleNum, True)

            DiscTitle = GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.DVD_VOLUME_ID, "")
            ' A disc without a volume ID (a folder) has no usable disc name.
            If DiscTitle <> Language.M127 Then
                DiscTitle = DiscTitle & " "
            Else
                DiscTitle = ""
            End If

            ' FoundTitleNum counts only titles that returned info, so row names stay consecutive.
            ' If title 2 comes back empty, title 3 is named with number 2.
            FoundTitleNum = 0  '找到的可用标题数
            For TitleNumCount = 1 To HasTitleNum  '要找的标题数
                ' Cancel is checked before each title; rows already added stay in the list.
                If WaitForm_PushedCancel = True Then
                    WaitForm_Hide()
                    Exit For
                End If
                If TitleNumCount > 1 Then
                    DiscInfo = ""
                    DiscInfo = DiscReader.GetMediaInfo_RAW(ConverterControl.InputTypeName.IsDVD, DVDPath, TitleNumCount)
                End If

                ' A title whose info comes back empty is skipped and not counted.
                If DiscInfo <> "" And DiscInfo <> "" Then
                    '标题长度值
                    TitleLength = Val(GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.DVD_TITLE_LENGTH, TitleNumCount.ToString))

                    AudioID = GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.AUDIO_ID, "")
                    AudioNameList = GetAudioNameList(GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.AUDIO_ID, ""), DiscInfo)

                    FoundTitleNum += 1
                    WaitForm_Update(DiscTitle + GlobalString.AddDVD_Title_ + FoundTitleNum.ToString, "", TitleNumCount)
                    ' The frame is taken at DiscScreenShot_Time when the title is at least that
                    ' long, otherwise at half its length by integer division. With a 7-second
                    ' title and a setting of 10, the frame is taken at 7 \ 2 = 3.
                    If TitleLength >= DiscScreenShot_Time Then
                        Snapshot_Time = DiscScreenShot_Time
                    Else
                        Snapshot_Time = (TitleLength \ 2)
                    End If

                    TObj_ScreenShot = DiscReader.GetScreenShot(ConverterControl.InputTypeName.IsDVD, DVDPath, 1, Snapshot_Time, TitleNumCount)

                    ' The slots that AddBD fills with a subtitle name list and subtitle ID get
                    ' "ALL" and "" here. The thumbnail is cropped to the list's image size, and
                    ' the raw info text is stored with the row.
                    FileList.Add(DiscTitle + GlobalString.AddDVD_Title_ + FoundTitleNum.ToString, GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.DVD_TITLE_LENGTH_TIME_FORMAT, TitleNumCount) + " " + GetAudioFileInfo(DiscInfo), "ALL", "", AudioNameList, AudioID, GetThumbnail(MediaTools.m_MediaType.MediaType_DVD, TObj_ScreenShot, FileList.ImageWidth, FileList.ImageHeight, ImageSizeStyle.AutoCropping), DiscInfo)
                    ' DoEvents lets the UI repaint and process a Cancel click before the next
                    ' title is read.
                    My.Application.DoEvents()
                End If
            Next
            WaitForm_Hide()
            DiscReader.Dispose()
        Catch ex As Security.SecurityException
            DiscReader.Dispose()
            WaitForm_Hide()
            MessageBox.Show(GlobalString.AddFile_SecurityErrorPleaseContactYourAdministratorForDetails + vbCrLf + ex.Message + vbCrLf + ex.StackTrace, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message + " " + GlobalString.AddChapterFile_ThisCommandHasBeenTerminated_, LogsSection.ErrorMsg)

        Catch ex As Exception
            DiscReader.Dispose()
            WaitForm_Hide()
            MessageBox.Show(GlobalString.AddDVD_CannotReadTheFolder + DVDPath + ": " + ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message + " " + GlobalString.AddChapterFile_ThisCommandHasBeenTerminated_, LogsSection.ErrorMsg)

        End Try
    End Sub

    ''' <summary>
    ''' Follows the same per-title flow as AddDVD, but opens the wait form once with the title
    ''' count. It also records frame size and subtitle lists for each title.
    ''' </summary>
    Public Sub AddBD(ByVal BlurayPath As String)
        Dim DiscReader As New ConverterControl
        Dim DiscInfo As String
        Dim HasTitleNum As Integer
        Dim DiscTitle As String
        Dim FoundTitleNum As Integer
        Dim TitleNumCount As Integer
        Dim TitleLength As Double
        Dim AudioNameList As String
        Dim SubtitleNameList As String
        Dim AudioID As String
        Dim SubtitleID As String

        Dim OutputResolution As String        '总分辨率值
        Dim Snapshot_Time As Double = 0   '截图时间
        Dim TObj_ScreenShot As Image
        Try
            ' There is no early exit on empty info here; the parsed title count alone decides how
            ' many titles the loop visits.
            DiscInfo = DiscReader.GetMediaInfo_RAW(ConverterControl.InputTypeName.IsBluray, BlurayPath, "")
            HasTitleNum = Val(GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.BLURAY_TOTAL_TITLES, ""))

            WaitForm_Show(FrmMain, HasTitleNum, True)

            DiscTitle = ""
            If DiscTitle <> "" Then
                DiscTitle = DiscTitle & ""
            Else
                DiscTitle = ""
            End If

            FoundTitleNum = 0  '找到的可用标题数
            For TitleNumCount = 1 To HasTitleNum  '要找的当前标题数
                If WaitForm_PushedCancel = True Then
                    WaitForm_Hide()
                    Exit For
                End If
                ' Title 1 reuses the info read before the loop; later titles are read one by one
                ' by number.
                If TitleNumCount > 1 Then
                    DiscInfo = ""
                    DiscInfo = DiscReader.GetMediaInfo_RAW(ConverterControl.InputTypeName.IsBluray, BlurayPath, TitleNumCount)
                End If

                '检查是否可适用此标题
                If DiscInfo <> "" Then
                    '标题长度值
                    TitleLength = Val(GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.BLURAY_TITLE_LENGTH, TitleNumCount.ToString))

                    AudioID = GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.AUDIO_ID, "")

                    ' Width and height are joined with no separator between them.
                    OutputResolution = GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.VIDEO_WIDTH, "") + "" + GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.VIDEO_HEIGHT, "")
                    SubtitleID = GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.SUBTITLE_ID, "")
                    ' This is empty only when both width and height came back empty, and it is
                    ' then replaced by the unknown-size text.
                    If OutputResolution = "" Then
                        OutputResolution = GlobalString.AddMedia_FrameSize_Unknown
                    End If

                    AudioNameList = GetAudioNameList(GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.AUDIO_ID, ""), DiscInfo)
                    ' An empty subtitle ID becomes "ALL", the same value AddDVD passes in that
                    ' slot.
                    If SubtitleID <> "" Then
                        SubtitleID += ""
                    Else
                        SubtitleID = "ALL"
                    End If
                    ' The subtitle name list is built from the subtitle IDs as read, before the
                    ' "ALL" substitution above.
                    SubtitleNameList = GetSubtitleNameList(GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.SUBTITLE_ID, ""), DiscInfo, True)

                    FoundTitleNum += 1
                    WaitForm_Update(DiscTitle + GlobalString.GetMediaInfo_VideoStream_Title + FoundTitleNum.ToString, "", TitleNumCount)
                    ' This is the same rule as in AddDVD with the test reversed: half the length
                    ' for short titles, the configured time otherwise.
                    If TitleLength < DiscScreenShot_Time Then
                        Snapshot_Time = (TitleLength \ 2)
                    Else
                        Snapshot_Time = DiscScreenShot_Time
                    End If

                    TObj_ScreenShot = DiscReader.GetScreenShot(ConverterControl.InputTypeName.IsBluray, BlurayPath, 60, Snapshot_Time, TitleNumCount)

                    ' The row name puts a space between DiscTitle and the title label, and the
                    ' detail text is duration plus resolution instead of audio info.
                    FileList.Add(DiscTitle + " " + GlobalString.GetMediaInfo_VideoStream_Title + FoundTitleNum.ToString, GetMediaInfo(DiscInfo, MediaTools.MediaInfoType.BLURAY_TITLE_LENGTH_TIME_FORMAT, TitleNumCount) + " " + OutputResolution, SubtitleNameList, SubtitleID, AudioNameList, AudioID, GetThumbnail(MediaTools.m_MediaType.MediaType_BD, TObj_ScreenShot, FileList.ImageWidth, FileList.ImageHeight, ImageSizeStyle.AutoCropping), DiscInfo)
                    My.Application.DoEvents()
                End If
            Next

            WaitForm_Hide()
            ' The normal path hides the wait form before disposing the reader; both catch blocks
            ' dispose first.
            DiscReader.Dispose()
        Catch ex As Security.SecurityException
            DiscReader.Dispose()

            WaitForm_Hide()
            MessageBox.Show(GlobalString.AddFile_SecurityErrorPleaseContactYourAdministratorForDetails + vbCrLf + ex.Message + vbCrLf + ex.StackTrace, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message + " " + GlobalString.AddChapterFile_ThisCommandHasBeenTerminated_, LogsSection.ErrorMsg)

        Catch ex As Exception
            DiscReader.Dispose()
            WaitForm_Hide()
            MessageBox.Show(GlobalString.AddDVD_CannotReadTheFolder + BlurayPath + ": " + ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message + " " + GlobalString.AddChapterFile_ThisCommandHasBeenTerminated_, LogsSection.ErrorMsg)

        End Try
    End Sub

End Module
