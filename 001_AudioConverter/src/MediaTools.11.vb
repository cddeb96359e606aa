' Declares enums for aspect display, image sizing and media-information keys, plus two standalone
' helpers that share no state. SetPresetInfo rewrites one tagged field inside a preset string
' whose segments are separated by "||". ConvertTimetoMillisecond turns a clock-style time string
' into a millisecond count. Neither helper lets an exception escape: the preset helper logs the
' error and returns its input unchanged, and the time helper returns 0.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Module MediaTools

    Enum AspectShow
        ClassicNo
        ModernNo
        FullDescription
        Modern
    End Enum

    Enum ImageSizeStyle
        AutoResize
        AutoCropping
        Stretch
        Center
    End Enum

    ''' <summary>
    ''' Members take implicit values from 0 in declaration order: VIDEO_FORMAT is 0, DEMUXER_ID is
    ''' 26, IMAGE_WIDTH is 45 and EDIT_TRIM_DURATION is 66. Inserting or reordering a member shifts
    ''' every implicit value after it.
    ''' </summary>
    Enum MediaInfoType
        VIDEO_FORMAT
        VIDEO_CODEC
        VIDEO_WIDTH
        VIDEO_HEIGHT
        VIDEO_BITRATE
        VIDEO_FPS
        VIDEO_ASPECT
        AUDIO_FORMAT
        AUDIO_CODEC
        AUDIO_BITRATE
        AUDIO_RATE
        AUDIO_NCH
        START_TIME
        START_TIME_FORMAT
        LENGTH
        LENGTH_TIME_FORMAT
        SEEKABLE
        CHAPTERS
        CLIP_INFO_TOTAL
        CLIP_INFO_NAME
        CLIP_INFO_VALUE
        AUDIO_ID
        AUDIO_ID_LANG
        SUBTITLE_ID
        SUBTITLE_ID_LANG
        FILENAME_ID
        DEMUXER_ID

        'DVD Properties
        DVD_TOTAL_TITLES
        DVD_TITLE_CHAPTERS
        DVD_TITLE_ANGLES
        DVD_TITLE_LENGTH
        DVD_TITLE_LENGTH_TIME_FORMAT
        DVD_DISC_ID
        DVD_VOLUME_ID
        DVD_CURRENT_TITLE
        DVD_CHAPTERS

        'DRM Properties
        DRM_Protected
        ORIGINAL_MEDIA_PATH
        SOURCE_MEDIA_PATH

        'Blu-ray Properties
        BLURAY_TOTAL_TITLES
        BLURAY_TITLE_CHAPTERS
        BLURAY_TITLE_ANGLES
        BLURAY_TITLE_LENGTH
        BLURAY_TITLE_LENGTH_TIME_FORMAT
        BLURAY_CURRENT_TITLE

        ' Image Properties
        IMAGE_WIDTH
        IMAGE_HEIGHT
        IMAGE_ORIENTATION
        IMAGE_TITLE
        IMAGE_DESCRIPTION
        IMAGE_COPYRIGHT
        IMAGE_MAKER
        IMAGE_MODEL
        IMAGE_SOFTWARE
        IMAGE_GENERAL
        IMAGE_ORIGINAL
        IMAGE_DIGITIZED
        IMAGE_EXPOSURE_TIME
        IMAGE_EXPOSURE_PROGRAM
        IMAGE_EXPOSURE_MODE
        IMAGE_ISO_SENSITIVITY
        IMAGE_SUBJECT_DISTANCE
        IMAGE_FOCAL_LENGTH
        IMAGE_FLASH
        IMAGE_LIGHT_SOURCE

        ' Edit Properties
        EDIT_TRIM_START
        EDIT_TRIM_DURATION
        ''' <summary>
        ''' The explicit 71 leaves 67 to 70 unused, and the members after it continue from 72 up to
        ''' EDIT_SUBTITLE_FONT_POS at 89. If five members are added above this point,
        ''' EDIT_TRIM_DURATION becomes 71 and silently shares its value with EDIT_ROTATION, because
        ''' Visual Basic allows duplicate enum values.
        ''' </summary>
        EDIT_ROTATION = 71
        EDIT_DEINTERLACE
        EDIT_ASPECT_RATIO
        EDIT_ADJUST_BRIGHTNESS
        EDIT_ADJUST_CONTRAST
        EDIT_ADJUST_SATURATION
        EDIT_ADJUST_HUE
        EDIT_ADJUST_GAMMA
        EDIT_VIDEO_FILTER
        EDIT_AUDIO_EQ_PRESET
        EDIT_AUDIO_EQ_VALUE
        EDIT_AUDIO_CHANNELS
        EDIT_AUDIO_VOLUME
        EDIT_AUDIO_ADD
        EDIT_SUBTITLE_ADD
        EDIT_SUBTITLE_FONT_FILE
        EDIT_SUBTITLE_FONT_NAME
        EDIT_SUBTITLE_FONT_SIZE
        EDIT_SUBTITLE_FONT_POS
    End Enum

    ''' <summary>
    ''' Replaces the segment tagged for InfType with that tag followed by NewValue. Every other
    ''' segment and the segment order are kept. If no segment carries the tag, or InfType has no
    ''' Case, the data comes back unchanged.
    ''' </summary>
    Public Function SetPresetInfo(ByVal PresetData As String, ByVal InfType As PresetValue,
                                  ByVal NewValue As String) As String
        Try
            ' Split here is the Visual Basic function, and it treats "||" as one two-character
            ' delimiter.
            Dim AllPresets() As String = Split(PresetData, "||")
            ' For Each gives no index, so i starts at its default of 0 and tracks the position of
            ' PresetInfo so the matching array slot can be overwritten.
            Dim i As Integer

            For Each PresetInfo As String In AllPresets
                Select Case InfType
                    Case PresetValue.PRESET_ID
                        ' Contains lets the tag sit anywhere in the segment, and the whole segment
                        ' is rebuilt from the tag, so any text before it is dropped. Every segment
                        ' that matches is replaced, not just the first.
                        If PresetInfo.Contains("<ID<") Then
                            AllPresets(i) = "<ID<" + NewValue
                        End If
                    Case PresetValue.PRESET_DEVICE_TYPE
                        If PresetInfo.Contains("<DT<") Then
                            AllPresets(i) = "<DT<" + NewValue
                        End If
                    Case PresetValue.PRESET_FORMAT_TYPE
                        If PresetInfo.Contains("<FT<") Then
                            AllPresets(i) = "<FT<" + NewValue
                        End If
                    Case PresetValue.PRESET_FORMAT
                        If PresetInfo.Contains("<FM<") Then
                            AllPresets(i) = "<FM<" + NewValue
                        End If
                    Case PresetValue.PRESET_MAKER
                        If PresetInfo.Contains("<MK<") Then
                            AllPresets(i) = "<MK<" + NewValue
                        End If
                    Case PresetValue.PRESET_TITLE
                        If PresetInfo.Contains("<TL<") Then
                            AllPresets(i) = "<TL<" + NewValue
                        End If
                    Case PresetValue.PRESET_IMAGE
                        If PresetInfo.Contains("<IM<") Then
                            AllPresets(i) = "<IM<" + NewValue
                        End If
                    Case PresetValue.PRESET_REMOVABLE
                        If PresetInfo.Contains("<RM<") Then
                            AllPresets(i) = "<RM<" + NewValue
                        End If
                    Case PresetValue.PRESET_EDITABLE
                        If PresetInfo.Contains("<ED<") Then
                            AllPresets(i) = "<ED<" + NewValue
                        End If
                    Case PresetValue.PRESET_FAVORITE
                        If PresetInfo.Contains("<FV<") Then
                            AllPresets(i) = "<FV<" + NewValue
                        End If
                    Case PresetValue.PRESET_VIDEO_WIDTH
                        If PresetInfo.Contains("<VW<") Then
                            AllPresets(i) = "<VW<" + NewValue
                        End If
                    Case PresetValue.PRESET_VIDEO_HEIGHT
                        If PresetInfo.Contains("<VH<") Then
                            AllPresets(i) = "<VH<" + NewValue
                        End If
                    Case PresetValue.PRESET_VIDEO_FPS
                        If PresetInfo.Contains("<VF<") Then
                            AllPresets(i) = "<VF<" + NewValue
                        End If
                    Case PresetValue.PRESET_VIDEO_CODEC
                        If PresetInfo.Contains("<VC<") Then
                            AllPresets(i) = "<VC<" + NewValue
                        End If
                    Case PresetValue.PRESET_VIDEO_BITRATE
                        If PresetInfo.Contains("<VR<") Then
                            AllPresets(i) = "<VR<" + NewValue
                        End If
                    Case PresetValue.PRESET_VIDEO_ASPECT
                        If PresetInfo.Contains("<VA<") Then
                            AllPresets(i) = "<VA<" + NewValue
                        End If
                    Case PresetValue.PRESET_AUDIO_CODEC
                        If PresetInfo.Contains("<AC<") Then
                            AllPresets(i) = "<AC<" + NewValue
                        End If
                    Case PresetValue.PRESET_AUDIO_CHANNELS
                        If PresetInfo.Contains("<AH<") Then
                            AllPresets(i) = "<AH<" + NewValue
                        End If
                    Case PresetValue.PRESET_AUDIO_SAMPLE_RATE
                        If PresetInfo.Contains("<AR<") Then
                            AllPresets(i) = "<AR<" + NewValue
                        End If
                    Case PresetValue.PRESET_AUDIO_BITRATE
                        If PresetInfo.Contains("<AB<") Then
                            AllPresets(i) = "<AB<" + NewValue
                        End If
                    Case PresetValue.PRESET_AUDIO_BITSIZE
                        If PresetInfo.Contains("<AD<") Then
                            AllPresets(i) = "<AD<" + NewValue
                        End If
                    Case PresetValue.PRESET_DVD_TITLE
                        If PresetInfo.Contains("<DS<") Then
                            AllPresets(i) = "<DS<" + NewValue
                        End If
                    Case PresetValue.PRESET_DVD_OUTPUT_TYPE
                        If PresetInfo.Contains("<DO<") Then
                            AllPresets(i) = "<DO<" + NewValue
                        End If
                    Case PresetValue.PRESET_DVD_QUALITY
                        If PresetInfo.Contains("<DQ<") Then
                            AllPresets(i) = "<DQ<" + NewValue
                        End If
                    Case PresetValue.PRESET_DVD_DISC_SIZE
                        If PresetInfo.Contains("<DC<") Then
                            AllPresets(i) = "<DC<" + NewValue
                        End If
                    Case PresetValue.PRESET_DVD_DRIVE_NAME
                        If PresetInfo.Contains("<WI<") Then
                            AllPresets(i) = "<WI<" + NewValue
                        End If
                End Select
                ' The increment sits outside the Select so that i advances for every segment,
                ' matched or not. Moving it inside a Case would misalign later writes.
                i += 1
            Next

            ' Joining with the same delimiter restores the original layout. For example,
            ' "<ID<5||<TL<Old" with PRESET_TITLE and "New" returns "<ID<5||<TL<New".
            Return Join(AllPresets, "||")

        Catch ex As Exception
            ' The log records the preset type as its numeric value rather than its name. The
            ' embedded doubled quotes wrap each value in literal quote marks.
            LogsForm_Add(ex.Message +
                         """ for Preset Data: """ + PresetData +
                         """ and Preset Information: """ + CStr(CInt(InfType)) +
                         """ with New Value: """ + NewValue + """!",
                         LogsSection.ErrorMsg)
            ' On failure the caller gets the input back untouched, so a failed update looks the
            ' same as one that matched nothing.
            Return PresetData
        End Try
    End Function

    ''' <summary>
    ''' Returns the total of the hour, minute, second and millisecond parts of the parsed time. The
    ''' result is 0 for an empty string and also for any input that fails to parse, so the two cases
    ''' can't be told apart.
    ''' </summary>
    Public Function ConvertTimetoMillisecond(ByVal time As String) As Long
        Try
            ' A Nothing argument throws here and lands in the Catch, which also yields 0.
            Select Case time.Length
                Case Is = 0
                    ' Nothing converted to Long is 0.
                    Return Nothing
                Case Is = 9
                    ' A 9-character value gets a leading zero, so "1:02:03.4" becomes
                    ' "01:02:03.4".
                    time = "0" + time
            End Select

            ' TimeValue parses the string again for each component. Hour is a DateTime field in
            ' the range 0 to 23, so durations of a day or longer can't be represented.
            Dim Hours As Double = TimeSpan.FromHours(TimeValue(time).Hour).TotalMilliseconds
            Dim Minutes As Double = TimeSpan.FromMinutes(TimeValue(time).Minute).TotalMilliseconds
            Dim Seconds As Double = TimeSpan.FromSeconds(TimeValue(time).Second).TotalMilliseconds
            Dim milliSeconds As Double = TimeValue(time).Millisecond
            ' For "01:02:03" with no fraction, the result is 3,600,000 + 120,000 + 3,000 + 0 =
            ' 3,723,000.
            Return Hours + Minutes + Seconds + milliSeconds

        Catch ex As Exception
            ' Any parse error is swallowed and the result is 0.
            Return Nothing
        End Try
    End Function

End Module
