' Extracts one item of media information from line-based text, such as ffmpeg or other media tool
' output and labelled lines the application writes for its edit settings. GetMediaInfo splits the
' text on CR LF and runs the Select Case branch chosen by InfType on every line. A branch that
' finds its MediaLabel text in a line takes that line with the label removed. Because the loop
' never stops early, the last matching line decides most results, while the audio and subtitle ID
' types collect values from every matching line. A few branches reshape the value through the two
' time conversion helpers or through Dictionary_LngCultureName; an exception yields
' Language.MediaSearchErrorLABEL, and a blank result is replaced by Language.M127.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports AudioConverter.CyvaZaAVLib
Imports AudioConverter.Language
Imports AudioConverter.MySQL_DB
Imports MediaInfoLib
Imports XMLDB = AudioConverter.SmartDB.SmartDB

Partial Module MediaTools


#Region "Get Media Info"
    ''' <summary>
    '''     Get Media Info
    ''' </summary>
    ''' <param name="DataStr">Original Formatted string from ffmpeg or application reponse from a Media Tool.</param>
    ''' <param name="InfType">Type of Information to Retrieve</param>
    ''' <param name="ExParam">Track, title or clip number used by some information types</param>
    ''' <returns>(string) Requested Information</returns>
    Public Function GetMediaInfo(ByVal DataStr As String, ByVal InfType As MediaInfoType, Optional ByVal ExParam As String = "") As String
        ' RetVal is not reset between lines. This lets a later match overwrite an earlier one and
        ' lets the ID branches append to what earlier lines collected.
        Dim RetVal As String = ""         ' Return Value
        Dim LineValue As String = ""      ' Info found on Line
        Dim InfTyp As MediaInfoType       ' Needed to perform multiple Select
        Dim LineArray() As String
        Dim VarArray() As String
        Try
            ' Only the CR LF pair splits lines. Text with bare LF endings stays a single entry, so
            ' a match there returns the label-stripped remainder with all following lines still
            ' attached. An empty DataStr gives one empty entry, no branch matches, and M127 comes
            ' back.
            LineArray = Split(DataStr, vbCrLf)
            Dim LineCount As Integer = 0 ' Line counter
            ' The loop visits every line even after a match; only an exception leaves it early.
            ' For example, if two lines both contain VideoWidthLABEL, the value from the second
            ' one is returned.
            Do Until LineCount >= LineArray.Length 'Loop through each line
                LineValue = LineArray(LineCount)
                InfTyp = InfType
                ' Each branch tests with InStr, which returns the 1-based position of the label or
                ' 0, and the If treats any non-zero position as True. The label may therefore sit
                ' anywhere in the line, not only at its start. Unless Option Compare Text is in
                ' effect, this test is case-sensitive.
                Select Case InfTyp
                    Case MediaInfoType.VIDEO_FORMAT
                        ' String.Replace strips every occurrence of the label and keeps all other
                        ' characters, including spaces and any text before the label. A line made
                        ' of VideoFormatLABEL followed by a value returns just the value, and the
                        ' result is not trimmed.
                        If InStr(LineValue, MediaLabel.VideoFormatLABEL) Then
                            'We have a Video Format
                            RetVal = LineValue.Replace(MediaLabel.VideoFormatLABEL, "")
                            ' Exit Select leaves only this Select Case, not the Do loop. Scanning
                            ' carries on, and a later line with the same label replaces this
                            ' value. Every single-value branch below behaves the same way.
                            Exit Select
                        End If
                    Case MediaInfoType.VIDEO_CODEC
                        If InStr(LineValue, MediaLabel.VideoCodecLABEL) Then
                            'We have a Video Codec
                            RetVal = LineValue.Replace(MediaLabel.VideoCodecLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.VIDEO_WIDTH
                        If InStr(LineValue, MediaLabel.VideoWidthLABEL) Then
                            'We have a Video Width
                            RetVal = LineValue.Replace(MediaLabel.VideoWidthLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.VIDEO_HEIGHT
                        If InStr(LineValue, MediaLabel.VideoHeightLABEL) Then
                            'We have a Video Height
                            RetVal = LineValue.Replace(MediaLabel.VideoHeightLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.VIDEO_BITRATE
                        If InStr(LineValue, MediaLabel.VideoBitRateLABEL) Then
                            'We have a Video Bit Rate
                            RetVal = LineValue.Replace(MediaLabel.VideoBitRateLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.VIDEO_FPS
                        If InStr(LineValue, MediaLabel.VideoFPSLABEL) Then
                            'We have a Video Frames Per Second
                            RetVal = LineValue.Replace(MediaLabel.VideoFPSLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.VIDEO_ASPECT
                        If InStr(LineValue, MediaLabel.VideoCodecASPECT) Then
                            'We have a Video Aspect Ratio
                            RetVal = LineValue.Replace(MediaLabel.VideoCodecASPECT, "")
                            Exit Select
                        End If

                    Case MediaInfoType.AUDIO_FORMAT
                        If InStr(LineValue, MediaLabel.AudioFormatLABEL) Then
                            'We have Found an audio format
                            RetVal = LineValue.Replace(MediaLabel.AudioFormatLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.AUDIO_CODEC
                        If InStr(LineValue, MediaLabel.AudioCodecLABEL) Then
                            'We have found an audio codec
                            RetVal = LineValue.Replace(MediaLabel.AudioCodecLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.AUDIO_BITRATE
                        If InStr(LineValue, MediaLabel.AudioBitRateLABEL) Then
                            'We have found an audio bitrate
                            RetVal = LineValue.Replace(MediaLabel.AudioBitRateLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.AUDIO_RATE
                        If InStr(LineValue, MediaLabel.AudioRateLABEL) Then
                            'We have an audio rate
                            Dim Value As String = LineValue.Replace(MediaLabel.AudioRateLABEL, "")
                            ' Rates, bitrates, sizes and counts come back as raw text from the
                            ' line, with no numeric parsing, so callers must convert and validate
                            ' them. A matched line with nothing after the label gives blank text,
                            ' which becomes M127 at the end unless a later line supplies a value.
                            RetVal = Value
                            Exit Select
                        End If
                    Case MediaInfoType.AUDIO_NCH 'N Channels
                        ' The channel count is read the same way, and nothing checks that the text
                        ' after AudioNChLABEL is a number.
                        If InStr(LineValue, MediaLabel.AudioNChLABEL) Then
                            'We have Audio NChanels
                            RetVal = LineValue.Replace(MediaLabel.AudioNChLABEL, "")
                            Exit Select
                        End If


                    ' START_TIME and START_TIME_FORMAT look for the same StartTimeLABEL line. This
                    ' branch returns the seconds text as printed. The next one passes that text
                    ' through Convert_DecimalSecsFromString and then Convert_TimeSecToHHMMSS.
                    Case MediaInfoType.START_TIME
                        If InStr(LineValue, MediaLabel.StartTimeLABEL) Then
                            'We have start time: value of secs.msec
                            RetVal = LineValue.Replace(MediaLabel.StartTimeLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.START_TIME_FORMAT
                        ' Both helpers run inside the Try. If either one throws, the Catch below
                        ' replaces the result with MediaSearchErrorLABEL instead of leaving the
                        ' raw seconds.
                        If InStr(LineValue, MediaLabel.StartTimeLABEL) Then
                            'We have start time value of STR format HH:MM:SS
                            RetVal = Convert_TimeSecToHHMMSS(Convert_DecimalSecsFromString(LineValue.Replace(MediaLabel.StartTimeLABEL, "")))
                            Exit Select
                        End If
                    Case MediaInfoType.LENGTH
                        If InStr(LineValue, MediaLabel.LengthLABEL) Then
                            'We have Length duration: value of secs.msec
                            RetVal = LineValue.Replace(MediaLabel.LengthLABEL, "")
                            Exit Select
                        End If
                    ' Length uses the same pairing as start time. LENGTH returns the raw text
                    ' after LengthLABEL, and this type converts that same text to a clock string.
                    Case MediaInfoType.LENGTH_TIME_FORMAT
                        If InStr(LineValue, MediaLabel.LengthLABEL) Then
                            'We have Length value of STR format HH:MM:SS
                            RetVal = Convert_TimeSecToHHMMSS(Convert_DecimalSecsFromString(LineValue.Replace(MediaLabel.LengthLABEL, "")))
                            Exit Select
                        End If

                    ' The seekable flag comes back exactly as the line held it; it is not turned
                    ' into a Boolean here.
                    Case MediaInfoType.SEEKABLE
                        If InStr(LineValue, MediaLabel.SeekableLABEL) Then
                            'SEEKABLE
                            RetVal = LineValue.Replace(MediaLabel.SeekableLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.CHAPTERS
                        If InStr(LineValue, MediaLabel.Chapters) Then
                            RetVal = LineValue.Replace(MediaLabel.Chapters, "")
                            Exit Select
                        End If

                        '// MKV Clip File Info
                    Case MediaInfoType.CLIP_INFO_TOTAL
                        ' The total clip count is returned as text, like every other count in this
                        ' function.
                        If InStr(LineValue, MediaLabel.ClipInfoTotalLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ClipInfoTotalLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.CLIP_INFO_NAME
                        ' With a blank ExParam only ClipInfoNameLabel itself is searched for and
                        ' removed, and the last line containing it wins; if lines carry a clip
                        ' number and ClipInfoSuffixLABEL after the label, those stay in the
                        ' result. With ExParam set, the key is ClipInfoNameLabel, ExParam and
                        ' ClipInfoSuffixLABEL joined, so ExParam 2 matches only the line for clip
                        ' 2 and the whole key is removed. Trim makes an ExParam of spaces count as
                        ' blank.
                        If Trim(ExParam) = "" Then
                            If InStr(LineValue, MediaLabel.ClipInfoNameLabel) Then
                                RetVal = LineValue.Replace(MediaLabel.ClipInfoNameLabel, "")
                                Exit Select
                            End If
                        ElseIf InStr(LineValue, MediaLabel.ClipInfoNameLabel & ExParam & MediaLabel.ClipInfoSuffixLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ClipInfoNameLabel & ExParam & MediaLabel.ClipInfoSuffixLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.CLIP_INFO_VALUE
                        ' This uses the same two modes as CLIP_INFO_NAME, with ClipInfoValueLABEL
                        ' and the shared ClipInfoSuffixLABEL. A clip's name and value are
                        ' therefore fetched by two calls with the same ExParam.
                        If Trim(ExParam) = "" Then
                            If InStr(LineValue, MediaLabel.ClipInfoValueLABEL) Then
                                RetVal = LineValue.Replace(MediaLabel.ClipInfoValueLABEL, "")
                                Exit Select
                            End If
                        ElseIf InStr(LineValue, MediaLabel.ClipInfoValueLABEL & ExParam & MediaLabel.ClipInfoSuffixLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ClipInfoValueLABEL & ExParam & MediaLabel.ClipInfoSuffixLABEL, "")
                            Exit Select
                        End If

                        '// MKV TRACK INFO


                    Case MediaInfoType.AUDIO_ID
                        ' AUDIO_ID collects IDs from every matching line, each written as
                        ' AudioLanguageLabel followed by the ID, so the result starts with that
                        ' separator. Two lines with IDs 1 and 2 give AudioLanguageLabel, 1,
                        ' AudioLanguageLabel, 2 run together.
                        If InStr(LineValue, MediaLabel.AudioTrackIDLabel) Then
                            'We have an Audio track ID
                            If RetVal = Language.MediaSearchErrorLABEL Then
                                RetVal = LineValue.Replace(MediaLabel.AudioTrackIDLabel, "")
                            ElseIf InStr(RetVal, LineValue.Replace(MediaLabel.AudioTrackIDLabel, ""), CompareMethod.Text) = 0 Then
                                ' The default ID is kept only when nothing has been collected yet.
                                ' Lines with IDs 3, the default and 4 give a list of 3 and 4.
                                ' Lines with the default and then 3 give a list of the default and
                                ' 3.
                                If LineValue.Replace(MediaLabel.AudioTrackIDLabel, "") <> MediaLabel.AudioTrackIDDefault Then
                                    RetVal = RetVal & MediaLabel.AudioLanguageLabel & LineValue.Replace(MediaLabel.AudioTrackIDLabel, "")
                                ElseIf Trim(RetVal) = "" Then
                                    RetVal = RetVal & MediaLabel.AudioLanguageLabel & LineValue.Replace(MediaLabel.AudioTrackIDLabel, "")
                                End If
                            End If
                            Exit Select
                        End If
                    Case MediaInfoType.AUDIO_ID_LANG
                        ' The key is MediaLabel.Audio, then ". ", then ExParam, then ":", so
                        ' ExParam 1 requires the line to contain MediaLabel.Audio & ". 1:".
                        ' ExParam is neither trimmed nor checked for blank here, so an empty
                        ' ExParam searches for MediaLabel.Audio & ". :".
                        If InStr(LineValue, MediaLabel.Audio + ". " + ExParam + ":") Then
                            ' After the key is removed, the rest is split case-insensitively on
                            ' AudioLanguageLabel and only the first piece is used. If the
                            ' separator does not occur, that piece is the whole remainder, spaces
                            ' included.
                            VarArray = Split(LineValue.Replace(MediaLabel.Audio + ". " + ExParam + ":", ""), MediaLabel.AudioLanguageLabel, -1, CompareMethod.Text)
                            ' TryGetValue writes its output argument even on a miss, so RetVal is
                            ' overwritten. For a Dictionary the miss value is Nothing, which VB's
                            ' = treats as equal to "", so the test below falls back to the raw
                            ' first piece. A piece with stray spaces will not match a key and also
                            ' falls back.
                            Dictionary_LngCultureName.TryGetValue(CStr(VarArray(0)), RetVal)
                            If RetVal = "" Then
                                RetVal = VarArray(0)
                            End If
                            Exit Select
                        End If

                    Case MediaInfoType.SUBTITLE_ID
                        ' Subtitle IDs are appended from every matching line, without the
                        ' duplicate or default-ID filtering that AUDIO_ID applies, so a repeated
                        ' ID appears twice. The same AudioLanguageLabel separator is used, so both
                        ' lists split the same way.
                        If InStr(LineValue, MediaLabel.SubtitleTrackIDLabel) Then
                            'We have a Subtitle track ID
                            If RetVal = Language.MediaSearchErrorLABEL Then
                                RetVal = LineValue.Replace(MediaLabel.SubtitleTrackIDLabel, "")
                            Else
                                RetVal = RetVal & MediaLabel.AudioLanguageLabel & LineValue.Replace(MediaLabel.SubtitleTrackIDLabel, "")
                            End If
                            Exit Select
                        End If
                    Case MediaInfoType.SUBTITLE_ID_LANG
                        ' This is the AUDIO_ID_LANG lookup with SubTitleLabel as the prefix: the
                        ' text is cut at the first AudioLanguageLabel, mapped through
                        ' Dictionary_LngCultureName, and falls back to the raw text.
                        If InStr(LineValue, MediaLabel.SubTitleLabel + ". " + ExParam + ":") Then
                            VarArray = Split(LineValue.Replace(MediaLabel.SubTitleLabel + ". " + ExParam + ":", ""), MediaLabel.AudioLanguageLabel, -1, CompareMethod.Text)
                            Dictionary_LngCultureName.TryGetValue(CStr(VarArray(0)), RetVal)
                            If RetVal = "" Then
                                RetVal = VarArray(0)
                            End If
                            Exit Select
                        End If

                    Case MediaInfoType.FILENAME_ID
                        ' Filename and demuxer entries are single-value lookups, and the last line
                        ' carrying the label supplies the result.
                        If InStr(LineValue, MediaLabel.FilenameIDLabel) Then
                            RetVal = LineValue.Replace(MediaLabel.FilenameIDLabel, "")
                            Exit Select
                        End If

                    Case MediaInfoType.DEMUXER_ID
                        If InStr(LineValue, MediaLabel.DemuxerIDLabel) Then
                            RetVal = LineValue.Replace(MediaLabel.DemuxerIDLabel, "")
                            Exit Select
                        End If

                        '// DVD TRACK INFO

                    Case MediaInfoType.DVD_TOTAL_TITLES
                        If InStr(LineValue, MediaLabel.DVDTotalTitlesLABEL) Then
                            'We have DVD titles NUM
                            RetVal = LineValue.Replace(MediaLabel.DVDTotalTitlesLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.DVD_TITLE_CHAPTERS
                        ' DVD title queries have two modes. A blank ExParam matches the generic
                        ' DVDTitleChaptersLABEL on any line. Otherwise the key is DVDTitleLABEL,
                        ' ExParam and TitleChaptersLABEL joined, so ExParam 3 picks only the
                        ' chapter line of title 3 and removes that whole key.
                        If Trim(ExParam) = "" Then
                            If InStr(LineValue, MediaLabel.DVDTitleChaptersLABEL) Then
                                RetVal = LineValue.Replace(MediaLabel.DVDTitleChaptersLABEL, "")
                                Exit Select
                            End If
                        ElseIf InStr(LineValue, MediaLabel.DVDTitleLABEL & ExParam & MediaLabel.TitleChaptersLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.DVDTitleLABEL & ExParam & MediaLabel.TitleChaptersLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.DVD_TITLE_ANGLES
                        ' Angles use the same two modes, with DVDTitleAnglesLABEL when ExParam is
                        ' blank.
                        If Trim(ExParam) = "" Then
                            If InStr(LineValue, MediaLabel.DVDTitleAnglesLABEL) Then
                                RetVal = LineValue.Replace(MediaLabel.DVDTitleAnglesLABEL, "")
                                Exit Select
                            End If
                        ElseIf InStr(LineValue, MediaLabel.DVDTitleLABEL & ExParam & MediaLabel.TitleAnglesLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.DVDTitleLABEL & ExParam & MediaLabel.TitleAnglesLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.DVD_TITLE_LENGTH
                        ' Title length is returned as printed in either mode; the next type
                        ' converts the same text.
                        If Trim(ExParam) = "" Then
                            If InStr(LineValue, MediaLabel.DVDTitleLengthLABEL) Then
                                RetVal = LineValue.Replace(MediaLabel.DVDTitleLengthLABEL, "")
                                Exit Select
                            End If
                        ElseIf InStr(LineValue, MediaLabel.DVDTitleLABEL & ExParam & MediaLabel.TitleLengthLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.DVDTitleLABEL & ExParam & MediaLabel.TitleLengthLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.DVD_TITLE_LENGTH_TIME_FORMAT
                        ' This finds exactly the line DVD_TITLE_LENGTH would find, then converts
                        ' its text with Convert_DecimalSecsFromString followed by
                        ' Convert_TimeSecToHHMMSS.
                        If Trim(ExParam) = "" Then
                            If InStr(LineValue, MediaLabel.DVDTitleLengthLABEL) Then
                                RetVal = Convert_TimeSecToHHMMSS(Convert_DecimalSecsFromString(LineValue.Replace(MediaLabel.DVDTitleLengthLABEL, "")))
                                Exit Select
                            End If
                        ElseIf InStr(LineValue, MediaLabel.DVDTitleLABEL & ExParam & MediaLabel.TitleLengthLABEL) Then
                            RetVal = Convert_TimeSecToHHMMSS(Convert_DecimalSecsFromString(LineValue.Replace(MediaLabel.DVDTitleLABEL & ExParam & MediaLabel.TitleLengthLABEL, "")))
                            Exit Select
                        End If
                    Case MediaInfoType.DVD_DISC_ID
                        ' Disc ID, volume ID, current title and chapters are plain single-value
                        ' lookups under the usual last-match rule.
                        If InStr(LineValue, MediaLabel.DVDDiscIDLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.DVDDiscIDLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.DVD_VOLUME_ID
                        If InStr(LineValue, MediaLabel.DVDVolumeIDLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.DVDVolumeIDLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.DVD_CURRENT_TITLE
                        If InStr(LineValue, MediaLabel.DVDCurrentTitleLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.DVDCurrentTitleLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.DVD_CHAPTERS
                        If InStr(LineValue, MediaLabel.DVDChaptersLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.DVDChaptersLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.DRM_Protected
                        ' Any one of the three labels marks the file, and the result is the fixed
                        ' MediaLabel.DRMProtectedValue rather than text from the line. Each InStr
                        ' is compared with > 0, so Or works on Booleans and evaluates all three
                        ' tests. When no line matches, the result becomes M127, so
                        ' DRMProtectedValue is the only positive answer.
                        If InStr(LineValue, MediaLabel.DRMProtectedLABEL1) > 0 Or InStr(LineValue, MediaLabel.DRMProtectedLABEL2) > 0 Or InStr(LineValue, MediaLabel.DRMProtectedLABEL3) > 0 Then
                            RetVal = MediaLabel.DRMProtectedValue
                            Exit Select
                        End If
                    Case MediaInfoType.ORIGINAL_MEDIA_PATH
                        ' Paths are returned untrimmed, exactly as they follow the label, so a
                        ' path with trailing spaces keeps them.
                        If InStr(LineValue, MediaLabel.OriginalMediaPathLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.OriginalMediaPathLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.SOURCE_MEDIA_PATH
                        If InStr(LineValue, MediaLabel.SourceMediaPathLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.SourceMediaPathLABEL, "")
                            Exit Select
                        End If

                        '// BLURAY TRACK INFO

                    Case MediaInfoType.BLURAY_TOTAL_TITLES
                        If InStr(LineValue, MediaLabel.BluRayTotalTitlesLABEL) Then
                            'We have BD titles NUM
                            RetVal = LineValue.Replace(MediaLabel.BluRayTotalTitlesLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.BLURAY_TITLE_CHAPTERS
                        ' Blu-ray title queries mirror the DVD ones. A blank ExParam uses the
                        ' generic BluRay label. Otherwise the key is BluRayTitleLABEL, ExParam and
                        ' the shared Title suffix joined, so ExParam 5 selects title 5.
                        If Trim(ExParam) = "" Then
                            If InStr(LineValue, MediaLabel.BluRayTitleChaptersLABEL) Then
                                'We have BD chapters NUM
                                RetVal = LineValue.Replace(MediaLabel.BluRayTitleChaptersLABEL, "")
                                Exit Select
                            End If
                        ElseIf InStr(LineValue, MediaLabel.BluRayTitleLABEL & ExParam & MediaLabel.TitleChaptersLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.BluRayTitleLABEL & ExParam & MediaLabel.TitleChaptersLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.BLURAY_TITLE_ANGLES
                        If Trim(ExParam) = "" Then
                            If InStr(LineValue, MediaLabel.BluRayTitleAnglesLABEL) Then
                                'We have BD angles NUM
                                RetVal = LineValue.Replace(MediaLabel.BluRayTitleAnglesLABEL, "")
                                Exit Select
                            End If
                        ElseIf InStr(LineValue, MediaLabel.BluRayTitleLABEL & ExParam & MediaLabel.TitleAnglesLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.BluRayTitleLABEL & ExParam & MediaLabel.TitleAnglesLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.BLURAY_TITLE_LENGTH
                        If Trim(ExParam) = "" Then
                            If InStr(LineValue, MediaLabel.BluRayTitleLengthLABEL) Then
                                'We have BD Length duration: value of secs.msec
                                RetVal = LineValue.Replace(MediaLabel.BluRayTitleLengthLABEL, "")
                                Exit Select
                            End If
                        ElseIf InStr(LineValue, MediaLabel.BluRayTitleLABEL & ExParam & MediaLabel.TitleLengthLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.BluRayTitleLABEL & ExParam & MediaLabel.TitleLengthLABEL, "")
                            Exit Select
                        End If
                    Case MediaInfoType.BLURAY_TITLE_LENGTH_TIME_FORMAT
                        ' This reads the same line as BLURAY_TITLE_LENGTH in each mode and
                        ' converts it through the two time helpers. An exception from either
                        ' helper turns the result into MediaSearchErrorLABEL.
                        If Trim(ExParam) = "" Then
                            If InStr(LineValue, MediaLabel.BluRayTitleLengthLABEL) Then
                                'We have BD Length value of STR format HH:MM:SS
                                RetVal = Convert_TimeSecToHHMMSS(Convert_DecimalSecsFromString(LineValue.Replace(MediaLabel.BluRayTitleLengthLABEL, "")))
                                Exit Select
                            End If
                        ElseIf InStr(LineValue, MediaLabel.BluRayTitleLABEL & ExParam & MediaLabel.TitleLengthLABEL) Then
                            RetVal = Convert_TimeSecToHHMMSS(Convert_DecimalSecsFromString(LineValue.Replace(MediaLabel.BluRayTitleLABEL & ExParam & MediaLabel.TitleLengthLABEL, "")))
                            Exit Select
                        End If
                    Case MediaInfoType.BLURAY_CURRENT_TITLE
                        If InStr(LineValue, MediaLabel.BluRayCurrentTitleLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.BluRayCurrentTitleLABEL, "")
                            Exit Select
                        End If

                        '//IMAGE

                    Case MediaInfoType.IMAGE_WIDTH
                        ' Every image type from here on follows the single-value pattern: find the
                        ' label, strip it, keep the rest as text, and let the last matching line
                        ' win.
                        If InStr(LineValue, MediaLabel.ImageWidthLABEL) Then
                            'We have an Image Width
                            RetVal = LineValue.Replace(MediaLabel.ImageWidthLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_HEIGHT
                        If InStr(LineValue, MediaLabel.ImageHeightLABEL) Then
                            'We have an Image Height
                            RetVal = LineValue.Replace(MediaLabel.ImageHeightLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_ORIENTATION
                        ' Orientation text is returned as found and is not mapped to an angle or
                        ' enum here.
                        If InStr(LineValue, MediaLabel.ImageOrientationLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageOrientationLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_TITLE
                        If InStr(LineValue, MediaLabel.ImageTitleLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageTitleLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_DESCRIPTION
                        If InStr(LineValue, MediaLabel.ImageDescriptionLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageDescriptionLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_COPYRIGHT
                        If InStr(LineValue, MediaLabel.ImageCopyrightLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageCopyrightLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_MAKER
                        If InStr(LineValue, MediaLabel.ImageMakerLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageMakerLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_MODEL
                        If InStr(LineValue, MediaLabel.ImageModelLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageModelLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_SOFTWARE
                        If InStr(LineValue, MediaLabel.ImageSoftwareLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageSoftwareLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_GENERAL
                        If InStr(LineValue, MediaLabel.ImageGeneralLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageGeneralLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_ORIGINAL
                        ' Original and digitized entries are returned as raw text, with no date
                        ' parsing here.
                        If InStr(LineValue, MediaLabel.ImageOriginalLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageOriginalLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_DIGITIZED
                        If InStr(LineValue, MediaLabel.ImageDigitizedLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageDigitizedLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_EXPOSURE_TIME
                        ' Exposure time, program and mode use separate labels. Because matching is
                        ' by substring, any of these labels found inside another line would match
                        ' that line as well.
                        If InStr(LineValue, MediaLabel.ImageExposureTimeLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageExposureTimeLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_EXPOSURE_PROGRAM
                        If InStr(LineValue, MediaLabel.ImageExposureProgLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageExposureProgLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_EXPOSURE_MODE
                        If InStr(LineValue, MediaLabel.ImageExposureModeLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageExposureModeLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_ISO_SENSITIVITY
                        If InStr(LineValue, MediaLabel.ImageISOSensitivityLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageISOSensitivityLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_SUBJECT_DISTANCE
                        ' Subject distance and focal length keep whatever follows the label, units
                        ' included if present.
                        If InStr(LineValue, MediaLabel.ImageSubjectDistLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageSubjectDistLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_FOCAL_LENGTH
                        If InStr(LineValue, MediaLabel.ImageFocalLengthLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageFocalLengthLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.IMAGE_FLASH
                        ' Flash and light source values are returned as text and are not decoded.
                        If InStr(LineValue, MediaLabel.ImageFlashLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageFlashLABEL, "")
                            Exit Select
                        End If


                    Case MediaInfoType.IMAGE_LIGHT_SOURCE
                        If InStr(LineValue, MediaLabel.ImageLightsourceLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.ImageLightsourceLABEL, "")
                            Exit Select
                        End If

                        '//APPLICATION LABEL

                    Case MediaInfoType.EDIT_TRIM_START
                        ' Application settings are read back the same way. Trim start and duration
                        ' come back as stored, with none of the conversion that the *_TIME_FORMAT
                        ' types apply.
                        If InStr(LineValue, MediaLabel.AppTrimStartLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppTrimStartLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_TRIM_DURATION
                        If InStr(LineValue, MediaLabel.AppTrimDurationLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppTrimDurationLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_ROTATION
                        ' Rotation and deinterlace settings are the text after their labels, and
                        ' no validation happens here.
                        If InStr(LineValue, MediaLabel.AppVideoRotateLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppVideoRotateLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_DEINTERLACE
                        If InStr(LineValue, MediaLabel.AppVideoDeinterlaceLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppVideoDeinterlaceLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_ASPECT_RATIO
                        If InStr(LineValue, MediaLabel.AppAspectRatioLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppAspectRatioLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_ADJUST_BRIGHTNESS
                        ' Each colour adjustment and gamma is read from its own label and returned
                        ' untouched. A missing setting gives M127, not zero.
                        If InStr(LineValue, MediaLabel.AppVideoBrightnessLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppVideoBrightnessLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_ADJUST_CONTRAST
                        If InStr(LineValue, MediaLabel.AppVideoContrastLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppVideoContrastLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_ADJUST_SATURATION
                        If InStr(LineValue, MediaLabel.AppVideoSaturationLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppVideoSaturationLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_ADJUST_HUE
                        If InStr(LineValue, MediaLabel.AppVideoHueLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppVideoHueLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_ADJUST_GAMMA
                        If InStr(LineValue, MediaLabel.AppVideoGammaLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppVideoGammaLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_VIDEO_FILTER
                        ' The whole filter text after AppVideoFiltersLABEL comes back as one
                        ' string; several filters on one line are not split apart.
                        If InStr(LineValue, MediaLabel.AppVideoFiltersLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppVideoFiltersLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_AUDIO_EQ_PRESET
                        If InStr(LineValue, MediaLabel.AppAudioEQPresetLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppAudioEQPresetLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_AUDIO_EQ_VALUE
                        ' Preset and value are separate lookups, and the value line is returned
                        ' unsplit.
                        If InStr(LineValue, MediaLabel.AppAudioEQValueLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppAudioEQValueLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_AUDIO_CHANNELS
                        If InStr(LineValue, MediaLabel.AppAudioChannelsLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppAudioChannelsLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_AUDIO_VOLUME
                        If InStr(LineValue, MediaLabel.AppAudioVolumeLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppAudioVolumeLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_AUDIO_ADD
                        ' Added audio and subtitle file entries come back as the single text on
                        ' their line; several files on one line are not separated here.
                        If InStr(LineValue, MediaLabel.AppAudioAddFilesLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppAudioAddFilesLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_ADD
                        If InStr(LineValue, MediaLabel.AppSubtitleAddFilesLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppSubtitleAddFilesLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_FONT_FILE
                        If InStr(LineValue, MediaLabel.AppSubtitleFontFileLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppSubtitleFontFileLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_FONT_NAME
                        If InStr(LineValue, MediaLabel.AppSubtitleFontNameLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppSubtitleFontNameLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_FONT_SIZE
                        ' Font size and position are plain text. A missing entry returns M127,
                        ' which is not a number.
                        If InStr(LineValue, MediaLabel.AppSubtitleFontSizeLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppSubtitleFontSizeLABEL, "")
                            Exit Select
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_FONT_POS
                        If InStr(LineValue, MediaLabel.AppSubtitleFontPosLABEL) Then
                            RetVal = LineValue.Replace(MediaLabel.AppSubtitleFontPosLABEL, "")
                            Exit Select
                        End If
                End Select

                'Goto next line
                LineCount += 1

            Loop

        Catch ex As Exception
            ' The Do with an immediate Exit Do runs its body once. Its only effect is to set
            ' RetVal to MediaSearchErrorLABEL, which discards any partial result, such as IDs
            ' collected before the exception.
            Do
                RetVal = Language.MediaSearchErrorLABEL
                Exit Do
            Loop
        End Try

        ' Empty or whitespace-only results become Language.M127, including the case where no line
        ' matched at all. A non-blank value is returned without trimming.
        If Trim(RetVal) = "" Then
            RetVal = Language.M127
        End If
        Return RetVal
    End Function
#End Region

End Module
