' Reads one named field out of a block of preset text, given as lines, and returns that field's
' value as a string. GetPresetInfo splits the text into lines and checks each line against the
' marker string for the requested PresetValue. When a line contains that marker, the value is what
' remains after a second marker string is removed from the line. All marker and default strings
' come from ENC calls with ENC_KEY. Errors are written to the log through LogsForm_Add, and a
' blank result is replaced by a default string.
Imports AudioConverter.MainModule

Partial Module MediaTools


#Region "Preset Tools"

#Region "Preset Values"
    ''' <summary>
    ''' Get Preset Value From Preset Data
    ''' </summary>
    ''' <param name="PresetData">The preset data we want to get the preset value out of.</param>
    ''' <param name="ValueFrom">The preset value we want to get.</param>
    ''' <returns>a string, containing requested preset value</returns>
    Public Function GetPresetInfo(ByVal PresetData As String, ByVal ValueFrom As PresetValue) As String

        ' Gives the result a starting value. It is returned unchanged when no line matches the
        ' requested field, or when ValueFrom has no Case below.
        GetPresetInfo = ENC(4170944721, ENC_KEY)

        Try
            ' Split breaks the text only on the ControlChars.NewLine sequence, so lines separated
            ' by some other break stay joined as one entry. An empty PresetData still produces one
            ' empty entry, which the loop checks and which matches nothing that needs a non-empty
            ' marker.
            Dim PresetDataList() As String = Split(PresetData, ControlChars.NewLine)
            Dim ItemNumber As Integer = 0
            Dim PresetDataLineIndex As String
            Dim PresetInfoFrom As PresetValue

            ' The loop visits every line and does not stop at the first match. When several lines
            ' match the same field, each match overwrites the result, so the last matching line
            ' wins. For example, with two matching lines "A" and "B", the value from "B" is
            ' returned.
            Do Until ItemNumber >= PresetDataList.Length

                PresetDataLineIndex = PresetDataList(ItemNumber)
                ' ValueFrom never changes inside the loop, so the same Case runs for every line.
                PresetInfoFrom = ValueFrom

                ' Only the Case for the requested field runs. A PresetValue with no Case here
                ' leaves the result as the starting value from above.
                Select Case PresetInfoFrom
                    Case PresetValue.PRESET_ID
                        'Preset ID
                        If PresetDataLineIndex.Contains(ENC(3675975462, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(1746395705, ENC_KEY), "")
                    Case PresetValue.PRESET_DEVICE_TYPE
                        'Preset Device Type
                        If PresetDataLineIndex.Contains(ENC(2218751778, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(1838135379, ENC_KEY), "")
                    Case PresetValue.PRESET_FORMAT_TYPE
                        'Preset Format Type
                        If PresetDataLineIndex.Contains(ENC(3763972436, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(3763972436, ENC_KEY), "")
                    Case PresetValue.PRESET_FORMAT
                        'Preset Format
                        If PresetDataLineIndex.Contains(ENC(570250026, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(2010786728, ENC_KEY), "")
                    Case PresetValue.PRESET_MAKER
                        'Preset Maker
                        If PresetDataLineIndex.Contains(ENC(1801087127, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(1801087127, ENC_KEY), "")
                    Case PresetValue.PRESET_TITLE
                        'Preset Title
                        If PresetDataLineIndex.Contains(ENC(2607659634, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(4112583446, ENC_KEY), "")
                    Case PresetValue.PRESET_IMAGE
                        'Preset Image
                        If PresetDataLineIndex.Contains(ENC(470438960, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(410162539, ENC_KEY), "")
                    Case PresetValue.PRESET_REMOVABLE
                        'Preset Is Removable
                        If PresetDataLineIndex.Contains(ENC(895519006, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(895519006, ENC_KEY), "")
                    Case PresetValue.PRESET_EDITABLE
                        'Preset Is Editable
                        If PresetDataLineIndex.Contains(ENC(2447394712, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(2447394712, ENC_KEY), "")
                    Case PresetValue.PRESET_FAVORITE
                        'Preset Is Favorite
                        If PresetDataLineIndex.Contains(ENC(1507363800, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(1546056966, ENC_KEY), "")
                    ' The video size, frame rate, codec, bitrate and aspect fields are returned as
                    ' raw text. Any conversion to numbers is left to the caller.
                    Case PresetValue.PRESET_VIDEO_WIDTH
                        'Preset Video Size Width
                        If PresetDataLineIndex.Contains(ENC(1707417588, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(3305970163, ENC_KEY), "")
                    Case PresetValue.PRESET_VIDEO_HEIGHT
                        'Preset Video Size Height
                        If PresetDataLineIndex.Contains(ENC(1545005806, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(2755532119, ENC_KEY), "")
                    Case PresetValue.PRESET_VIDEO_FPS
                        'Preset Video FPS (Frame Rate Per Second)
                        If PresetDataLineIndex.Contains(ENC(3612223369, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(3504807107, ENC_KEY), "")
                    Case PresetValue.PRESET_VIDEO_CODEC
                        'Preset Video Codec
                        If PresetDataLineIndex.Contains(ENC(1810539055, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(2696957613, ENC_KEY), "")
                    Case PresetValue.PRESET_VIDEO_BITRATE
                        'Preset Video BitRate
                        If PresetDataLineIndex.Contains(ENC(2010592843, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(3050312817, ENC_KEY), "")
                    Case PresetValue.PRESET_VIDEO_ASPECT
                        'Preset Video Aspect Ratio
                        If PresetDataLineIndex.Contains(ENC(3371776876, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(3807982362, ENC_KEY), "")
                    Case PresetValue.PRESET_AUDIO_CODEC
                        'Preset Audio Codec
                        If PresetDataLineIndex.Contains(ENC(3318922237, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(750806607, ENC_KEY), "")
                    Case PresetValue.PRESET_AUDIO_SAMPLE_RATE
                        'Preset Audio SampleRate (SR)
                        If PresetDataLineIndex.Contains(ENC(2707686528, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(984146414, ENC_KEY), "")
                    Case PresetValue.PRESET_AUDIO_CHANNELS
                        'Preset Audio Channels
                        If PresetDataLineIndex.Contains(ENC(4046596139, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(1565736529, ENC_KEY), "")
                    Case PresetValue.PRESET_AUDIO_BITRATE
                        'Preset Audio BitRate
                        If PresetDataLineIndex.Contains(ENC(1776086632, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(3317233794, ENC_KEY), "")
                    Case PresetValue.PRESET_AUDIO_BITSIZE
                        'Preset Audio BitSize
                        If PresetDataLineIndex.Contains(ENC(3863485267, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(3711050041, ENC_KEY), "")
                    Case PresetValue.PRESET_DVD_DRIVE_NAME
                        'Preset Dvd Drive Name
                        If PresetDataLineIndex.Contains(ENC(2477008156, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(3493227742, ENC_KEY), "")
                    Case PresetValue.PRESET_DVD_TITLE
                        'Preset Dvd Title
                        If PresetDataLineIndex.Contains(ENC(4281149918, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(1127369630, ENC_KEY), "")
                    Case PresetValue.PRESET_DVD_OUTPUT_TYPE
                        'Preset Dvd Output Type
                        If PresetDataLineIndex.Contains(ENC(128191866, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(1988019963, ENC_KEY), "")
                    Case PresetValue.PRESET_DVD_QUALITY
                        'Preset Dvd Quality
                        If PresetDataLineIndex.Contains(ENC(2610754207, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(2610754207, ENC_KEY), "")
                    Case PresetValue.PRESET_DVD_DISC_SIZE
                        'Preset Dvd Disc Size
                        If PresetDataLineIndex.Contains(ENC(56421441, ENC_KEY)) Then GetPresetInfo = PresetDataLineIndex.Replace(ENC(2810807995, ENC_KEY), "")
                End Select

                ' Moves on to the next line. Without this step the Do Until loop would never reach
                ' PresetDataList.Length and would not end.
                ItemNumber += 1

            Loop

        Catch ex As Exception
            ' The log entry joins the exception text, the whole preset text and ValueFrom. With &,
            ' the enum appears as its underlying number, not its name.
            LogsForm_Add(ex.ToString & ": " & PresetData & ", " & ValueFrom & ENC(195722443, ENC_KEY), LogsSection.ErrorMsg)
            ' Any partial match found before the exception is discarded, and the starting value is
            ' restored. Control then continues to the blank-value check that follows the Try
            ' block. That check can still swap this value for another default if, after Trim, it
            ' is empty.
            GetPresetInfo = ENC(4170944721, ENC_KEY)
        End Try

        'Avoid Empty Value, Happen some times!, So We Will Select Default Value.
        If Trim(GetPresetInfo) = "" Then GetPresetInfo = ENC(248058387, ENC_KEY)

    End Function
#End Region

#End Region

End Module
