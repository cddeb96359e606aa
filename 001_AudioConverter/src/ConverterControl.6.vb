' Builds the MEncoder argument string that remuxes a DVD title, Blu-ray title or other input into
' a temporary MKV, and cleans start-time data for DVD and PSP input. The builder reads the input,
' trim and audio fields. It writes back _Input_FileName and _Edit_Trim_Duration, sets
' _Output_FileName and _ConvertPass1_FileName, and sets MainModule.IsTrialMode.
Imports System.IO

Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable


#Region "MEncoder"
    ''' <summary>
    ''' On any exception this shows the message, logs it together with the arguments built so far,
    ''' and returns an empty string instead of arguments.
    ''' </summary>
    Private Function Get_MEncoderParameter() As String
        Dim cOutput As String = ""
        Try
            ' Drops one trailing backslash so the quoted device path does not end with it, for
            ' example "D:\" becomes "D:".
            If Right(_Input_FileName, 1) = "\" Then
                _Input_FileName = Left(_Input_FileName, Len(_Input_FileName) - 1)
            End If
            Select Case _Input_FormatType
                Case InputTypeName.IsDVD
                    cOutput = cOutput & " -dvd-device " & Chr(34) & _Input_FileName & Chr(34) & " dvd://" & _Input_DiscTitle.ToString
                Case InputTypeName.IsBluray
                    cOutput = cOutput & " -bluray-device " & Chr(34) & _Input_FileName & Chr(34) & " br://" & _Input_DiscTitle.ToString
            End Select
            'Get Edit
            Dim xTrimStart As String = ""
            Dim xTrimDuration As String = ""
            ' -1 means no trim start was set; zero or a negative start adds no -ss option.
            If _Edit_Trim_Start <> -1 Then
                If _Edit_Trim_Start <= 0 Then
                    xTrimStart = ""
                Else
                    xTrimStart = " -ss " & MediaTools.Convert_TimeSecToHHMMSS(_Edit_Trim_Start, False)
                End If
            End If
            If _Edit_Trim_Duration <> -1 Then
                If _Edit_Trim_Duration > 0 Then
                    ' IsTrialMode is recalculated on every call. When the app is not activated, a
                    ' set duration is cut to a third by integer division, so 90 seconds becomes
                    ' 30.
                    MainModule.IsTrialMode = False
                    If Activate.App_IsActivated <> Activate.LicenseReportType.Activated Then
                        MainModule.IsTrialMode = True
                        _Edit_Trim_Duration = CLng(_Edit_Trim_Duration) \ 3
                    End If
                    xTrimDuration = " -endpos " & MediaTools.Convert_TimeSecToHHMMSS(_Edit_Trim_Duration, False)
                Else
                    xTrimDuration = ""
                End If
            Else
                ' With no trim duration set and the app not activated, the output is limited to a
                ' third of _Input_Length, so 100 seconds gives 33. An unknown length of zero or
                ' less gives 1 second.
                MainModule.IsTrialMode = False
                If Activate.App_IsActivated <> Activate.LicenseReportType.Activated Then
                    MainModule.IsTrialMode = True
                    If _Input_Length <= 0 Then
                        _Edit_Trim_Duration = 1
                    Else
                        _Edit_Trim_Duration = CLng(_Input_Length) \ 3
                    End If
                    xTrimDuration = " -endpos " & MediaTools.Convert_TimeSecToHHMMSS(_Edit_Trim_Duration, False)
                End If
            End If
            Dim cAudio As String = ""
            ' -10 keeps the default audio, -30 replaces it with the external file in
            ' _Edit_Audio_Add encoded by mp3lame, and any other value is passed to -aid as a track
            ' id.
            Select Case _Edit_Audio_Selected
                Case -10
                    cAudio = ""
                Case -30
                    cAudio = " -oac mp3lame -audiofile " & Chr(34) & _Edit_Audio_Add & Chr(34)
                Case Else
                    cAudio = " -aid " & _Edit_Audio_Selected.ToString
            End Select
            ' Video and audio streams are copied and written through the lavf muxer.
            cOutput = cOutput & " -ovc copy -oac copy -of lavf" & cAudio & xTrimStart & xTrimDuration
            ' A random ten-character lowercase name inside the temp subfolder becomes the output,
            ' which is also recorded as the first-pass file.
            _Output_FileName = IO.Path.Combine(IO.Path.GetTempPath, My.Settings.TempFolder, LCase(MediaTools.MakeRandomeName(10)) & ".mkv")
            _ConvertPass1_FileName = _Output_FileName
            cOutput = cOutput & " -o " & Chr(34) & Output_FileName & Chr(34)
            Return cOutput
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            MainModule.LogsForm_Add(ex.Message & ControlChars.NewLine & cOutput & "\", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function
#End Region

#Region "Fix"
    Private Function Fix_InputFileDataIssue(ByVal InputFileData As String, ByVal InputType As InputTypeName) As String
        Try
            Dim cOutput As String = InputFileData

            '>>>DVD need to match Length with Start Time
            Select Case InputType
                Case InputTypeName.IsDVD, InputTypeName.IsPSP
                    ' Val reads non-numeric text as 0. A start time greater than the length, or an
                    ' empty start time, is cleared. Any exception returns the input data
                    ' unchanged.
                    If Val(MediaTools.GetMediaInfo(InputFileData, MediaTools.MediaInfoType.START_TIME, "")) > Val(MediaTools.GetMediaInfo(InputFileData, MediaTools.MediaInfoType.LENGTH, "")) Then
                        cOutput = MediaTools.SetMediaInfo(InputFileData, MediaTools.MediaInfoType.START_TIME, "")
                    End If
                    If MediaTools.GetMediaInfo(InputFileData, MediaTools.MediaInfoType.START_TIME, "") = "" Then
                        cOutput = MediaTools.SetMediaInfo(InputFileData, MediaTools.MediaInfoType.START_TIME, "")
                    End If
            End Select
            Return cOutput
        Catch ex As Exception
            Return InputFileData
        End Try
    End Function
#End Region

End Class
