' Converts one queued audio or disc item and reports progress on the main form. StartConversion
' reads the data string stored for the current file index, checks that the source file or disc
' folder exists, then copies source properties, trim and audio edits and the current output preset
' onto Converter before calling Start. Each failed path check, and any exception, shows a message,
' sets AllowToAddFile and refreshes the controls through Form_ElementsStatus. The total progress
' bar is driven by explicit values or by a timer that advances it one point per tick, and a second
' timer counts elapsed seconds.
Imports LorsaTroV735
Imports mars.MediaTools
Imports System.ComponentModel
Imports System.IO
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing one of the
        ' owned objects throws.
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If

                ' TrainingMotion and Converter are released only on an explicit dispose, not
                ' during finalization.
                TrainingMotion.Dispose()
                Converter.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms

#Region "Declarations: Input"
#End Region

#Region "Declarations: Other"
#End Region

#Region "Code: Convertion"

    Sub StartConversion()
        ' This is declared outside the Try so the Catch block can write the data of the failing
        ' item to the log.
        Dim FileData As String = ""
        Try
            For FileIndex As Integer = 0 To FileList.Count() - 1
                FileList.SetTitle(FileIndex, Replace(FileList.GetTitle(FileIndex), "", ""))
            Next

            ' Every GetMediaInfo call below parses this one string, so all input and edit values
            ' come from the same item at Converter_FileIndex.
            FileData = FileList.GetFileData(Converter_FileIndex)
            ' The flag is cleared before each run so a cancel from an earlier run does not stop
            ' this one.
            Converter_UserCancelled = False
            ShowProgressMessage(My.Resources.GlobalString.FrmMain_StartConversion_Converting)
            With Converter
                .Input_FormatType = MediaTools.GetMediaType(FileData)
                Dim InputFileName As String = MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH, "")
                Select Case .Input_FormatType
                    Case ConverterControl.InputTypeName.IsDVD, ConverterControl.InputTypeName.IsBluray
                        ' Disc sources are either an image whose path ends in "iso" in any case,
                        ' such as "movie.iso", which must exist as a file, or any other path,
                        ' which must exist as a folder.
                        If UCase(Strings.Right(InputFileName, 3)) = "ISO" Then
                            If Not My.Computer.FileSystem.FileExists(InputFileName) Then
                                MessageBox.Show(InputFileName & " " & My.Resources.GlobalString.FrmMain_StartConversion_ThePathOfFileSpecifiedIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                LogsForm_Add("File not found: " & InputFileName, LogsSection.ErrorMsg)
                                AllowToAddFile = True    'После добавление проверку можно запускать еще раз
                                Form_ElementsStatus()
                                Return
                            End If
                        Else
                            If Not My.Computer.FileSystem.DirectoryExists(InputFileName) Then
                                MessageBox.Show(InputFileName & " " & My.Resources.GlobalString.FrmMain_StartConversion_ThePathOfFolderSpecifiedIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                LogsForm_Add("File not found: " & InputFileName, LogsSection.ErrorMsg)
                                AllowToAddFile = True    'После добавление проверку можно запускать еще раз
                                Form_ElementsStatus()
                                Return
                            End If
                        End If
                    ' Every non-disc source must be an existing file.
                    Case Else
                        If Not My.Computer.FileSystem.FileExists(InputFileName) Then
                            MessageBox.Show(InputFileName & " " & My.Resources.GlobalString.FrmMain_StartConversion_ThePathOfFileSpecifiedIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            AllowToAddFile = True    'После добавление проверку можно запускать еще раз
                            Form_ElementsStatus()
                            Return
                        End If
                End Select

                .Input_FileName = MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH, "")
                ' Going through CDbl lets a text value such as "2.0" become the integer 2. An
                ' empty or non-numeric value throws here, and the Catch block reports it.
                .Input_DiscTitle = CInt(CDbl(MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.DVD_CURRENT_TITLE, "")))
                Select Case .Input_FormatType
                    Case ConverterControl.InputTypeName.IsDVD
                        .Input_Length = CDbl(MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.DVD_TITLE_LENGTH, MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.DVD_CURRENT_TITLE, "")))
                    Case ConverterControl.InputTypeName.IsBluray
                        .Input_Length = CDbl(MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.BLURAY_TITLE_LENGTH, MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.BLURAY_CURRENT_TITLE, "")))
                    Case Else
                        .Input_Length = CDbl(MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.LENGTH, ""))
                End Select

                .Input_AudioCodec = MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.AUDIO_CODEC, "")
                .Input_AudioSampleRate = MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.AUDIO_RATE, "")
                .Input_AudioBitrate = MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.AUDIO_BITRATE, "")
                .Input_AudioChannels = MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.AUDIO_NCH, "")

                'Trim
                .Edit_Trim_Start = CDbl(MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_TRIM_START, ""))
                .Edit_Trim_Duration = CDbl(MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_TRIM_DURATION, ""))

                'Audio
                .Edit_AudioEqualizer = MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_AUDIO_EQ_VALUE, "")
                .Edit_Audio_Volume = CInt(CDbl(MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_AUDIO_VOLUME, "")))
                .Edit_Audio_Channels = MediaTools.GetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_AUDIO_CHANNELS, "")
                .Edit_Audio_Selected = FileList.SelectedAudio(Converter_FileIndex)
                .Edit_Audio_Add = ""

                ' The title and the format both come from PRESET_FORMAT of the current preset.
                .Output_FormatType = MediaTools.GetPresetInfo(OutputFormatSetting_Current, PresetValue.PRESET_FORMAT_TYPE)
                .Output_FormatTitle = MediaTools.GetPresetInfo(OutputFormatSetting_Current, PresetValue.PRESET_FORMAT)
                .Output_Format = MediaTools.GetPresetInfo(OutputFormatSetting_Current, PresetValue.PRESET_FORMAT)

                .Output_AudioCodec = MediaTools.GetPresetInfo(OutputFormatSetting_Current, PresetValue.PRESET_AUDIO_CODEC)
                ' Numeric preset values arrive as text and are parsed through Double before
                ' rounding to Integer.
                .Output_AudioBitrate = CInt(CDbl(MediaTools.GetPresetInfo(OutputFormatSetting_Current, PresetValue.PRESET_AUDIO_BITRATE)))
                .Output_AudioChannels = MediaTools.GetPresetInfo(OutputFormatSetting_Current, PresetValue.PRESET_AUDIO_CHANNELS)
                .Output_AudioSampleRate = MediaTools.GetPresetInfo(OutputFormatSetting_Current, PresetValue.PRESET_AUDIO_SAMPLE_RATE)
                .Output_AudioBitSize = CInt(CDbl(MediaTools.GetPresetInfo(OutputFormatSetting_Current, PresetValue.PRESET_AUDIO_BITSIZE)))

                ' This is the number of passes the output format declares.
                .ConvertPassTotal = CInt(CDbl(MediaTools.GetFormatInfo(MediaTools.GetPresetInfo(OutputFormatSetting_Current, PresetValue.PRESET_FORMAT), "convert_pass_total")))
                .Output_Merge = MergeOutputFiles

                ' Disc input gets one pass more than the format declares. For example, a format
                ' value of 1 gives 2 passes.
                If .Input_FormatType = ConverterControl.InputTypeName.IsDVD Or .Input_FormatType = ConverterControl.InputTypeName.IsBluray Then
                    .ConvertPassTotal = CInt(CDbl(MediaTools.GetFormatInfo(MediaTools.GetPresetInfo(OutputFormatSetting_Current, PresetValue.PRESET_FORMAT), "convert_pass_total")) + 1)
                    ' On pass 2, -1 means a trim value is unset. The input length is reduced to
                    ' what the trim kept, for example a length of 600 with start 30 and no
                    ' duration gives 570. The trim values are then cleared so the converter
                    ' receives no trim on this pass.
                    If .ConvertPassCurrent = 2 Then
                        If .Edit_Trim_Duration <> -1 And .Edit_Trim_Start <> -1 Then
                            .Input_Length = .Edit_Trim_Duration
                        ElseIf .Edit_Trim_Duration = -1 And .Edit_Trim_Start <> -1 Then
                            .Input_Length = .Input_Length - .Edit_Trim_Start
                        ElseIf .Edit_Trim_Duration <> -1 And .Edit_Trim_Start = -1 Then
                            .Input_Length = .Edit_Trim_Duration
                        End If
                        .Edit_Trim_Start = -1
                        .Edit_Trim_Duration = -1
                        .Edit_Audio_Add = ""
                    End If
                End If

                ' The output path is the saved music folder joined with the item's current title.
                .Output_FileName = IO.Path.Combine(My.Settings.History_SaveMusicFolder, FileList.GetTitle(Converter_FileIndex))
                If MergeOutputFiles Then
                    FileList.GetFileData(0)
                End If

                .ProcessPriority = ProcessPriorityClass.Normal  'Для некоторых форматов динамическая смена приоритета процесса во время выполнения вызывает ошибку

                ' Any value other than "AutoRename" (Preferences) turns auto-rename off.
                If My.Settings.Setting_OutputFileNameAction <> "AutoRename" Then
                    ' This line is reached for every setting value other than "AutoRename", so any
                    ' other action disables automatic renaming.
                    .Output_FileNameAutoRename = False
                Else
                    .Output_FileNameAutoRename = True
                End If

                ' The controls are refreshed here only when Start reports success.
                If .Start() Then
                    Form_ElementsStatus()
                End If
            End With
        Catch ex As Exception
            ' A failure anywhere above, including an unparsable numeric value, lands here and is
            ' both shown and logged.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            LogsForm_Add(ex.Message & " " & FileData, LogsSection.ErrorMsg)
            ' As on the other stops above: files can be added and converted again.
            AllowToAddFile = True
            Form_ElementsStatus()
        End Try
    End Sub

    Private Sub ShowProgressMessage(ByVal Name As String)
        Label_ProgressMessage.Text = Name
    End Sub

    ''' <summary>
    ''' In manual mode Value is read on a scale of 100 points per file. In automatic mode Value is
    ''' ignored and the last percentage goes up by one.
    ''' </summary>
    Private Sub TotalProgreesbar(ByVal Value As Integer, Optional ByVal CountAutomatically As Boolean = False)
        Try
            Dim FilesCount As Integer = FileList.Count()
            ' Audio output reserves one extra 100-point slot. For example, 3 files give 400 points
            ' in total.
            If Converter.Output_FormatType = "Audio" Then
                FilesCount = FilesCount + 1
            End If
            Dim TotalValue As Long = FilesCount * 100
            ' This keeps the divisor from being zero when the list is empty.
            If TotalValue <= 0 Then
                TotalValue = 1
            End If
            Dim ValueInPercent As Integer
            If CountAutomatically = True Then
                ' Automatic steps stop at 100 so the label never goes past 100%.
                ValueInPercent = TotalProgressPercent + 1
                If ValueInPercent > 100 Then
                    ValueInPercent = 100
                End If
            Else
                ' For example, Value 200 out of a total of 400 gives 200 / 4 = 50%.
                ValueInPercent = CInt(Value / (TotalValue / 100))
            End If

            Label_TotalProgressPercent.Text = ValueInPercent.ToString & "%"
            ' The stored percentage is the starting point for the next automatic step.
            TotalProgressPercent = ValueInPercent
            ' The bar width scales with the outer panel. For example, 50% of a 300-pixel panel
            ' gives 150 pixels.
            Panel_TotalProgress.Width = CInt(ValueInPercent * (Panel_TotalProgressMain.Width / 100))
        Catch ex As Exception
            ' A failure here is only logged, so a progress glitch never interrupts the conversion.
            LogsForm_Add(ex.Message & " " & Value.ToString & " " & CountAutomatically.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Each tick adds one point to the bar. Below 80% a tick comes every 350 ms, so going from 0 to
    ''' 80 takes about 28 seconds; after that a tick comes every 1500 ms.
    ''' </summary>
    Private Sub Timer_Progress_Tick(sender As Object, e As EventArgs) Handles Timer_Progress.Tick
        TotalProgreesbar(0, True)
        If TotalProgressPercent < 80 Then
            Timer_Progress.Interval = 350
        Else
            Timer_Progress.Interval = 1500
        End If
    End Sub
#End Region

#Region "Code: ElapsedTime"
    ''' <summary>
    ''' The counter and label are always reset, while ShowTime only decides whether counting runs.
    ''' </summary>
    Private Sub ShowElapsedTime(ByVal ShowTime As Boolean)
        ElapsedTime = 0
        Label_ProgressTimeElapsed.Text = My.Resources.GlobalString.FrmMain_ShowElapsedTime_Elapsed & Environment.NewLine
        Timer_Elapsed.Enabled = ShowTime
    End Sub

    Private Sub Timer_Elapsed_Tick(sender As Object, e As EventArgs) Handles Timer_Elapsed.Tick
        Try
            ' Each tick counts as one second. For example, a count of 3725 is shown as
            ' 01h:02m:05s.
            ElapsedTime = ElapsedTime + 1
            Dim t As TimeSpan = TimeSpan.FromSeconds(ElapsedTime)
            Label_ProgressTimeElapsed.Text = My.Resources.GlobalString.FrmMain_ShowElapsedTime_Elapsed & " " & String.Format("{0:D2}h:{1:D2}m:{2:D2}s", t.Hours, t.Minutes, t.Seconds)
        Catch
        End Try

    End Sub
#End Region

End Class
