Imports System.Runtime.InteropServices
Imports System.IO
Imports AudioConverter.VideoTools
Imports AudioConverter.MediaTools

Partial Module MediaTools


#Region "Media info main"

    ''' <summary>
    ''' Set a new value on a specified item from the media info data string
    ''' </summary>
    ''' <param name="DataStr">A string with the media info data</param>
    ''' <param name="InfType">The type of the media info item, inside a MediaInfoType value</param>
    ''' <param name="NewValue">A string with the new value for the media info item</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetMediaInfo(ByVal DataStr As String, ByVal InfType As MediaInfoType, ByVal NewValue As String) As String
        Try
            ' Items are lines (as GetMediaInfo reads them), so NewValue must not hold a line break
            ' or the stored text would split into extra items on the next read.
            Dim InfoDataArr() As String = Split(DataStr, vbCrLf)
            Dim i As Integer = 0

            ' Every item whose text starts with the key's prefix is replaced, not only the first.
            ' If no item matches, the text comes back unchanged, because a missing item is never
            ' appended.
            For Each InfoDataItem As String In InfoDataArr

                Select Case InfType

                    Case MediaInfoType.VIDEO_FPS
                        If InfoDataItem.StartsWith("VIDEO_FPS=") Then
                            InfoDataArr(i) = "VIDEO_FPS=" + NewValue
                        End If

                    Case MediaInfoType.START_TIME
                        If InfoDataItem.StartsWith("START_TIME=") Then
                            InfoDataArr(i) = "START_TIME=" + NewValue
                        End If

                    Case MediaInfoType.EDIT_TRIM_START
                        ' Matching is by prefix only, so if one prefix text began with another,
                        ' setting the shorter one would also overwrite the longer one's item.
                        If InfoDataItem.StartsWith(Lang_EditMod_TrimStart) Then
                            InfoDataArr(i) = Lang_EditMod_TrimStart + NewValue
                        End If

                    Case MediaInfoType.EDIT_TRIM_DURATION
                        If InfoDataItem.StartsWith(Lang_EditMod_TrimDuration) Then
                            InfoDataArr(i) = Lang_EditMod_TrimDuration + NewValue
                        End If

                    Case MediaInfoType.EDIT_ROTATION
                        If InfoDataItem.StartsWith(Lang_EditMod_Rotation) Then
                            InfoDataArr(i) = Lang_EditMod_Rotation + NewValue
                        End If

                    Case MediaInfoType.EDIT_DEINTERLACE
                        If InfoDataItem.StartsWith(Lang_EditMod_Deinterlace) Then
                            InfoDataArr(i) = Lang_EditMod_Deinterlace + NewValue
                        End If

                    Case MediaInfoType.EDIT_ASPECT_RATIO
                        If InfoDataItem.StartsWith(Lang_EditMod_AspectRatio) Then
                            InfoDataArr(i) = Lang_EditMod_AspectRatio + NewValue
                        End If

                    Case MediaInfoType.EDIT_ADJUST_BRIGHTNESS
                        If InfoDataItem.StartsWith(Lang_EditMod_Brightness) Then
                            InfoDataArr(i) = Lang_EditMod_Brightness + NewValue
                        End If

                    Case MediaInfoType.EDIT_ADJUST_CONTRAST
                        If InfoDataItem.StartsWith(Lang_EditMod_Contrast) Then
                            InfoDataArr(i) = Lang_EditMod_Contrast + NewValue
                        End If

                    Case MediaInfoType.EDIT_ADJUST_SATURATION
                        If InfoDataItem.StartsWith(Lang_EditMod_Saturation) Then
                            InfoDataArr(i) = Lang_EditMod_Saturation + NewValue
                        End If

                    Case MediaInfoType.EDIT_ADJUST_HUE
                        If InfoDataItem.StartsWith(Lang_EditMod_Hue) Then
                            InfoDataArr(i) = Lang_EditMod_Hue + NewValue
                        End If

                    Case MediaInfoType.EDIT_ADJUST_GAMMA
                        If InfoDataItem.StartsWith(Lang_EditMod_Gamma) Then
                            InfoDataArr(i) = Lang_EditMod_Gamma + NewValue
                        End If

                    Case MediaInfoType.EDIT_VIDEO_FILTER
                        If InfoDataItem.StartsWith(Lang_EditMod_VideoFilter) Then
                            InfoDataArr(i) = Lang_EditMod_VideoFilter + NewValue
                        End If

                    Case MediaInfoType.EDIT_AUDIO_EQ_PRESET
                        If InfoDataItem.StartsWith(MediaLabel.AppAudioEQPresetLABEL) Then
                            InfoDataArr(i) = MediaLabel.AppAudioEQPresetLABEL + NewValue
                        End If

                    Case MediaInfoType.EDIT_AUDIO_EQ_VALUE
                        If InfoDataItem.StartsWith(Lang_EditMod_AudioEqualizer) Then
                            InfoDataArr(i) = Lang_EditMod_AudioEqualizer + NewValue
                        End If

                    Case MediaInfoType.EDIT_AUDIO_CHANNELS
                        If InfoDataItem.StartsWith(Lang_EditMod_AudioChannels) Then
                            InfoDataArr(i) = Lang_EditMod_AudioChannels + NewValue
                        End If

                    Case MediaInfoType.EDIT_AUDIO_VOLUME
                        If InfoDataItem.StartsWith(Lang_EditMod_AudioVolume) Then
                            InfoDataArr(i) = Lang_EditMod_AudioVolume + NewValue
                        End If

                    Case MediaInfoType.EDIT_AUDIO_ADD
                        If InfoDataItem.StartsWith(Lang_EditMod_AudioAdd) Then
                            InfoDataArr(i) = Lang_EditMod_AudioAdd + NewValue
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_ADD
                        If InfoDataItem.StartsWith(Lang_EditMod_SubtitleAdd) Then
                            InfoDataArr(i) = Lang_EditMod_SubtitleAdd + NewValue
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_FONT_FILE
                        If InfoDataItem.StartsWith(Lang_EditMod_SubtitleFont) Then
                            InfoDataArr(i) = Lang_EditMod_SubtitleFont + NewValue
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_FONT_NAME
                        If InfoDataItem.StartsWith(Lang_EditMod_SubtitleFontName) Then
                            InfoDataArr(i) = Lang_EditMod_SubtitleFontName + NewValue
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_FONT_SIZE
                        If InfoDataItem.StartsWith(Lang_EditMod_SubtitleFontSize) Then
                            InfoDataArr(i) = Lang_EditMod_SubtitleFontSize + NewValue
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_FONT_POS
                        If InfoDataItem.StartsWith(Lang_EditMod_SubtitleFontPos) Then
                            InfoDataArr(i) = Lang_EditMod_SubtitleFontPos + NewValue
                        End If

                End Select

                ' This tracks the array index for writing back, because the loop variable cannot
                ' be assigned. It must advance for every item, matched or not.
                i = i + 1
            Next

            ' For example, the lines "A=1", "VIDEO_FPS=25", "B=2" with VIDEO_FPS set to "30" give
            ' "A=1", "VIDEO_FPS=30", "B=2".
            Return Join(InfoDataArr, vbCrLf)
        Catch ex As Exception
            ' Any failure, such as a prefix that is Nothing, leaves the caller's data untouched.
            Return DataStr
        End Try
    End Function


    ''' <summary>
    ''' Convert a second value to a TimeSpan HHMMSS format, specially created for readibility when displaying the time
    ''' </summary>
    ''' <param name="TimeInSeconds">The value as seconds, for example 7200, to be coverted</param>
    ''' <param name="ShowMilisecound">True to also show the miliseconds</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Convert_TimeSecToHHMMSS(ByVal TimeInSeconds As Double, Optional ByVal ShowMilisecound As Boolean = False) As String
        Dim ts As TimeSpan
        Dim tms As TimeSpan
        Dim timestring As String

        If ShowMilisecound = True Then
            timestring = "00:00:00.000"
        Else
            timestring = "00:00:00"
        End If

        Try
            ' A negative input keeps the all-zero default.
            If TimeInSeconds >= 0 Then
                If ShowMilisecound = True Then
                    ts = TimeSpan.FromSeconds(TimeInSeconds)
                    ' "hh" is the hours part within a day, so whole days are dropped: 90000 s (25
                    ' h) shows as "01:00:00". For example, 3725.5 s with milliseconds shows as
                    ' "01:02:05.500".
                    timestring = ts.ToString("hh':'mm':'ss'.'fff")
                Else
                    tms = TimeSpan.FromSeconds(TimeInSeconds)
                    timestring = tms.ToString("hh':'mm':'ss")
                End If
            End If
        Catch ex As Exception
            ' NaN or out-of-range values make TimeSpan.FromSeconds throw, and the zero default is
            ' returned after logging.
            LogsForm_Add(ex.Message + " - Time value:" + TimeInSeconds.ToString + " sec", LogsSection.ErrorMsg)
        End Try


        Return timestring
    End Function

    ''' <summary>
    ''' Creates a thumbnail, based on the specified media's thumbnail
    ''' </summary>
    ''' <param name="MediaType">The video file type</param>
    ''' <param name="Image">The Image of the media to be used as the thumbnail</param>
    ''' <param name="ThumbWidth">Should have as value the Thumbnail Width to be used in creating the thumbnail</param>
    ''' <param name="ThumbHeight">Should have as value the Thumbnail Height to be used in creating the thumbnail</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetThumbnail(ByVal MediaType As m_MediaType, ByVal Image As Image, ByVal ThumbWidth As Integer, ByVal ThumbHeight As Integer, ByVal ResizeType As ImageSizeStyle) As System.Drawing.Image
        Try
            If Image Is Nothing Then
                Select Case MediaType
                    Case m_MediaType.MediaType_VIDEO
                        Return My.Resources.row_video_sign
                    Case m_MediaType.MediaType_AUDIO
                        Return My.Resources.row_audio_sign
                    Case m_MediaType.MediaType_DVD
                        Return My.Resources.row_dvd_sign
                    Case m_MediaType.MediaType_BD
                        Return My.Resources.row_bluray_sign
                    ' Unknown media types share the video placeholder.
                    Case Else
                        Return My.Resources.row_video_sign
                End Select
            Else
                ' A resize failure falls through to the video placeholder, whatever the media
                ' type.
                Return ResizeImage(Image, New Size(ThumbWidth, ThumbHeight), ResizeType)
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message + " - GetThumbnail", LogsSection.ErrorMsg)
            Return My.Resources.row_video_sign
        End Try
    End Function

    ''' <summary>
    ''' Retrieve a audi name list in a specific format suitable for outputing it on the interface
    ''' </summary>
    ''' <param name="AudioIDList">The audio ID list</param>
    ''' <param name="FileInfoStr">A string with media info data, containing also the audio id language</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetAudioNameList(ByVal AudioIDList As String, ByVal FileInfoStr As String) As String
        Try
            ' An empty ID list still splits into one empty ID, which is looked up like any other.
            Dim s As String() = Split(AudioIDList, ", ", -1, CompareMethod.Text)
            Dim TextStr As String = ""
            Dim InfoDataItem As String
            For Each InfoDataItem In s
                ' The separator is added before each item after the first non-empty text. An ID
                ' with no language therefore contributes only a separator.
                If Not TextStr = "" Then
                    TextStr = TextStr + ", "
                End If
                If Not GetMediaInfo(FileInfoStr, MediaInfoType.AUDIO_ID_LANG, InfoDataItem) = "" Then
                    TextStr = TextStr + GetMediaInfo(FileInfoStr, MediaInfoType.AUDIO_ID_LANG, InfoDataItem)
                End If
            Next
            ' The audio list reports "N/A" when nothing was found, unlike the subtitle list, which
            ' returns an empty string.
            If TextStr = "" Then
                TextStr = "N/A"
            End If
            Return TextStr
        Catch ex As Exception
            LogsForm_Add(ex.Message + " - GetAudioNameList", LogsSection.ErrorMsg)
            ' On error, the fixed text "Text Lang" is returned instead of a language list.
            Return "Text Lang"
        End Try
    End Function

    ''' <summary>
    ''' Retrieve a subtitle name list in a specific format suitable for outputing it on the interface
    ''' </summary>
    ''' <param name="SubtitleIDList">The subtitle ID list</param>
    ''' <param name="FileInfoStr">A string with media info data, containing also the subtitle id language</param>
    ''' <param name="AddNoneItem">Also add an NONE item</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetSubtitleNameList(ByVal SubtitleIDList As String, ByVal FileInfoStr As String, Optional ByVal AddNoneItem As Boolean = True) As String
        Try
            Dim s As String() = Split(SubtitleIDList, ", ", -1, CompareMethod.Text)
            Dim TempStr As String
            Dim TextStr As String = ""
            Dim InfoDataItem As String

            For Each InfoDataItem In s

                If Not TextStr = "" Then
                    TextStr = TextStr + ", "
                End If
                TempStr = GetMediaInfo(FileInfoStr, MediaInfoType.SUBTITLE_ID_LANG, InfoDataItem)
                ' A lookup result of exactly "[s" is left out of the text, but the separator
                ' before it has already been added.
                If Not TempStr = "[s" Then
                    TextStr = TextStr + TempStr
                End If

            Next

            Return TextStr

        Catch ex As Exception
            LogsForm_Add(ex.Message + " - GetSubtitleNameList", LogsSection.ErrorMsg)
            ' An empty string is returned on error, the same as when no subtitle language is
            ' found.
            Return ""
        End Try
    End Function

#End Region

End Module
