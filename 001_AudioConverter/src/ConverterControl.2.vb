' Runs external command-line tools and turns their console output into progress, results and error
' messages. GetProcessPercent parses one output line into a percentage, measured against the
' trimmed span when a trim start or duration is set. The BW completion handler stops the process
' if it is still running, looks for an error line in _ProcessResult, then raises the log event and
' the completed event. Run_PS2 starts PS2, lets BW2_DoWork read its output until the process
' exits, and pumps the UI with DoEvents until BW2 finishes, returning the last text read.
Imports System.ComponentModel

Partial Public Class ConverterControl : Inherits EventArgs : Implements IDisposable

#Region "Declarations"


#End Region

    ''' <summary>
    ''' Returns -1 when the line has no progress marker and 0 when parsing throws. A trim value of
    ''' -1 means unset, and Input_Length and the trim values are combined as the same time unit.
    ''' </summary>
    Private Function GetProcessPercent(ByVal ProcessLine As String) As Integer
        Dim Percent As Integer
        Dim Current As Integer = 0
        Try
            Dim Cmd As String = ProcessFileName
            If Cmd = MEncoder OrElse Cmd = MEncoderBD Then
                'Độ tiến độ xử lý biểu thị bằng phần trăm (%)
                If InStr(ProcessLine, "Pos:") = 0 Then
                    Current = -1
                Else
                    ' Reads the number between "(" and "%)". For "Pos: 12.0s (25%)", Mid starts
                    ' just after "(" and takes the characters up to "%)", giving "25"; Val ignores
                    ' any trailing text.
                    Current = CInt(Val(Mid(ProcessLine, InStr(ProcessLine, "(") + 1, InStr(ProcessLine, "%)") - 1 - InStr(ProcessLine, "("))))
                    Percent = 0
                    If _Edit_Trim_Duration <> -1 And _Edit_Trim_Start <> -1 Then ' (Có cả thời gian bắt đầu và thời lượng video)
                        ' Rescales the whole-file percent to the trimmed span. With Input_Length
                        ' 120, start 30 and duration 60, Current_Post is 25 and Duration is 50, so
                        ' a reported 50% becomes (50-25)*2 = 50. A span under one percent rounds
                        ' Duration to 0, the Integer assignment overflows, and the Catch returns
                        ' 0.
                        Dim Current_Post As Long = _Edit_Trim_Start / (Input_Length / 100.0)
                        Dim Duration As Long = _Edit_Trim_Duration / (Input_Length / 100.0)
                        Percent = (Current - Current_Post) * (100.0 / Duration)
                    ElseIf _Edit_Trim_Duration = -1 And _Edit_Trim_Start <> -1 Then 'có thời gian bắt đầu cắt. và kết thúc là hết.
                        Dim Current_Post As Long = _Edit_Trim_Start / (Input_Length / 100.0)
                        Dim Duration As Long = (Input_Length - _Edit_Trim_Start) / (Input_Length / 100.0)
                        Percent = (Current - Current_Post) * (100.0 / Duration)
                    ElseIf _Edit_Trim_Duration <> -1 And _Edit_Trim_Start = -1 Then
                        Dim Current_Post As Long = _Edit_Trim_Start / (Input_Length / 100.0)
                        Dim Duration As Long = _Edit_Trim_Duration / (Input_Length / 100.0)
                        Percent = (Current - Current_Post) * (100.0 / Duration)
                    ElseIf _Edit_Trim_Duration = -1 And _Edit_Trim_Start = -1 Then
                        Percent = Current
                    End If
                    ' Positions before the trim start clamp to 0; there is no upper clamp, so
                    ' output past the trimmed end can exceed 100.
                    If Percent < 0 Then Percent = 0
                    Current = Percent
                End If
            ElseIf Cmd = FFmpeg Then
                If InStr(ProcessLine, "time") = 0 Then
                    Current = -1
                Else
                    ' Takes the 8 characters after "time=" as hh:mm:ss and splits them on colons.
                    ' Fewer than three parts throws and ends in the Catch, which returns 0.
                    Dim Resolve As String() = Split(Mid(ProcessLine, InStr(ProcessLine, "time") + 5, 8), ":")

                    ' Val returns Doubles that are converted to hours, minutes and seconds, so
                    ' "time=00:01:30" becomes 90 seconds.
                    Dim Current_S As New TimeSpan(Val(Resolve(0)), Val(Resolve(1)), Val(Resolve(2)))
                    If _Edit_Trim_Duration <> -1 And _Edit_Trim_Start <> -1 Then
                        ' Elapsed time is divided by the trimmed length alone, without subtracting
                        ' the start as the MEncoder branch does.
                        Current = CInt(Current_S.TotalSeconds / _Edit_Trim_Duration * 100)
                    ElseIf _Edit_Trim_Duration = -1 And _Edit_Trim_Start <> -1 Then
                        Current = CInt(Current_S.TotalSeconds / (Input_Length - _Edit_Trim_Start) * 100)
                    ElseIf _Edit_Trim_Duration <> -1 And _Edit_Trim_Start = -1 Then
                        Current = CInt(Current_S.TotalSeconds / _Edit_Trim_Duration * 100)
                    Else
                        ' With no trim, 90 seconds into a 180-second input gives 50.
                        Current = CInt(Current_S.TotalSeconds / Input_Length * 100)
                    End If
                End If
            End If

            Return Current
        Catch ex As Exception : Return 0
        End Try
    End Function

    Private Sub BW_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs)
        RaiseEvent Converter_Progress(sender, e)
    End Sub

    Private Sub BW_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        Try
            ' The process is stopped first so that ExitCode can be read in
            ' CheckProcessErrorResult; any failure here is ignored.
            If Not PS.HasExited Then PS.Kill() : PS.WaitForExit()
        Catch ex As Exception
        End Try

        CheckProcessErrorResult()

        ' The log event fires before the completed event, so listeners already have the output
        ' when completion arrives.
        RaiseEvent Converter_Log(_ProcessResult)
        RaiseEvent Converter_Completed(sender, e)
    End Sub

    Private Sub CheckProcessErrorResult()
        Try
            Dim Resolve As String() = Split(_ProcessResult, vbNewLine, -1, CompareMethod.Text)
            Dim Cmd As String
            ' Walks from the last line back to index 1, so the first line is never examined, and
            ' stops at the first line whose decoded text is non-blank.
            For i = UBound(Resolve) To 1 Step -1
                Cmd = Trim(Crypt.FromHex(Resolve(i)))
                If Cmd <> "" Then
                    ' The stored message is the raw line, not the decoded Cmd. Later checks on the
                    ' same line overwrite earlier ones.
                    If InStr(Cmd, "Error:", CompareMethod.Text) <> 0 Then _ProcessErrorMessage = Resolve(i)
                    If InStr(Cmd, "Processing:", CompareMethod.Text) <> 0 Then _ProcessErrorMessage = Resolve(i)
                    If InStr(Cmd, "Extracting:", CompareMethod.Text) <> 0 Then _ProcessErrorMessage = Resolve(i)
                    If InStr(Cmd, "Invalid:", CompareMethod.Text) <> 0 Then _ProcessErrorMessage = Resolve(i)
                    ' A tool that failed reports its last line (ffmpeg: "x.mp3: Invalid data found").
                    If PS.ExitCode <> 0 Then _ProcessErrorMessage = Resolve(i)
                    _ProcessErrorMessage = Replace(_ProcessErrorMessage, "%appname%", My.Application.Info.ProductName)
                    _ProcessErrorMessage = Replace(_ProcessErrorMessage, "%output_filename%", "Pos:" & My.Application.Info.ProductName & "")
                    Exit For
                End If
            Next
            ' The whole result is logged only when a message was picked.
            If _ProcessErrorMessage <> "" Then LogsForm_Add("" & _ProcessResult & "]", LogsSection.ErrorMsg)
        Catch ex As Exception
            LogsForm_Add(ex.Message & " " & "[CheckErrorResult]", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Reports whether BW is still running.
    ''' </summary>
    Public Function IsBusy() As Boolean
        Return BW.IsBusy
    End Function

#Region "Process 2"

    Private Sub BW2_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Try
            Do
                ' Cancellation is checked once before each read.
                If BW2.CancellationPending Then e.Cancel = True : Exit Do

                Dim DataString As String = ""
                Try
                    ' FFmpeg is read from standard output and every other tool from standard
                    ' error. ReadToEnd blocks until the stream closes, so that mode reads
                    ' everything in one pass.
                    If Not PS2.StartInfo.FileName = FFmpeg Then
                        If PS2_ReadMethod = ProcessReadLineMethod.ReadLine Then
                            DataString = PS2.StandardError.ReadLine
                        Else
                            DataString = PS2.StandardError.ReadToEnd
                        End If
                    Else
                        With PS2.StandardOutput
                            If PS2_ReadMethod = ProcessReadLineMethod.ReadLine Then
                                DataString = .ReadLine
                            Else
                                DataString = .ReadToEnd
                            End If
                        End With
                    End If
                    PS2_DataString = DataString
                Catch ex As Exception : PS2_DataString = ""
                End Try

                ' PS2_DataString takes every read, even a blank one, while _ProcessResult changes
                ' only on non-blank text and so keeps the last meaningful output.
                If Not Trim(PS2_DataString) = "" Then _ProcessResult = PS2_DataString & ""
            Loop Until PS2.HasExited

            ' The loop ends only after the process exits, so ExitCode is available here; a nonzero
            ' code marks the run as cancelled.
            If PS2.ExitCode <> 0 Then e.Cancel = True
        Catch ex As Exception
            LogsForm_Add(ex.Message & " " & "[RunProcess2_BW2_DoWork - " & PS2.StartInfo.FileName & "]", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub BW2_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs)
    End Sub

    Private Sub BW2_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        Try
            If Not PS2.HasExited Then PS2.Kill() : PS2.WaitForExit()
        Catch ex As Exception
        End Try

        ' Logs the arguments together with the last text read.
        LogsForm_Add(PS2.StartInfo.Arguments.Trim & vbNewLine & PS2_DataString, LogsSection.InputLog)
    End Sub

    Private Function Run_PS2(ByVal FileName As String, ByVal ArgumentsStr As String,
                             Optional ByVal ReadResultMethod As ProcessReadLineMethod = ProcessReadLineMethod.ReadLine,
                             Optional ByVal ShowWaitForm As Boolean = False, Optional RedirectStandardError As Boolean = True) As String
        Try
            ' Clears any cancel left over from an earlier run before this run's loop checks the
            ' flag.
            WaitForm_PushedCancel = False

            If ShowWaitForm = True Then WaitForm_Show(FrmMain, 100, True)

            ' StartInfo must be filled in before Start; BW2 reads PS2_ReadMethod, so it is set
            ' before the worker starts.
            PS2.StartInfo.RedirectStandardError = RedirectStandardError
            PS2_ReadMethod = ReadResultMethod : PS2_DataString = ""
            PS2.StartInfo.FileName = FileName
            PS2.StartInfo.Arguments = ArgumentsStr
            PS2.Start()
            BW2.RunWorkerAsync()

            Dim _Percent As Integer = 0
            ' Blocks the caller while DoEvents keeps the UI responsive. The wait-form value cycles
            ' from 0 to 99, then restarts at 1, as an activity indicator rather than real
            ' progress.
            Do While BW2.IsBusy
                My.Application.DoEvents()
                If ShowWaitForm = True Then
                    WaitForm_Update("", "", _Percent)
                    _Percent += 1 : If (_Percent >= 100) Then _Percent = 1
                End If
                If WaitForm_PushedCancel = True Then
                    ' In a single-line If, every statement after Then is conditional, so
                    ' CancelAsync runs only when the process had not yet exited.
                    If Not PS2.HasExited Then PS2.Kill() : PS2.WaitForExit() : BW2.CancelAsync()
                End If
            Loop

            If ShowWaitForm = True Then WaitForm_Hide()
            ' The trimmed last read can be blank, for example when the last ReadLine returned
            ' nothing.
            Return Trim(PS2_DataString)
        Catch ex As Exception
            LogsForm_Add(ex.Message & " " & "[Run_PS2(" & ArgumentsStr & ")]", LogsSection.ErrorMsg)
            Try
                ' Thông báo đến người sử dụng là đã dừng lại. Chờ trạng thái vào lớp Conversion xử lý.
                WaitForm_PushedCancel = True
                'Dừng lại...
                If Not PS2.HasExited Then PS2.Kill() : PS2.WaitForExit()
                ' Requests worker cancellation after a failure so that BW2_DoWork leaves its loop.
                BW2.CancelAsync()
                If ShowWaitForm = True Then WaitForm_Hide()
            Catch ex2 As Exception
            End Try
            ' An empty string signals failure to the caller.
            Return ""
        End Try
    End Function

#End Region

End Class
