' Runs the yt-dlp executable next to the application as a child process, either to download a URL
' in the background or to answer a single query synchronously. Start and InfoProcess both set the
' shared StartInfo arguments, call StartProcess to launch a fresh Process, then start the
' BackgroundWorker, whose DoWork reads stdout line by line while an async handler gathers stderr.
' Download lines are turned into percentages and raised as Download_Progress. When the worker
' ends, RunWorkerCompleted kills any leftover process, checks the output's last line for errors
' and raises Download_Log and, unless a query is running, Download_Completed. Every run shares PS,
' the output buffers and the one worker, so runs go one after another.
Imports System.ComponentModel

Public Class DownloadControl
    Inherits EventArgs
    Implements IDisposable

    ''' <summary>
    ''' Carries the worker's ProgressChangedEventArgs: a percentage for "[download]" lines, -1 for
    ''' any other stdout line, 0 when reading or parsing fails.
    ''' </summary>
    Public Event Download_Progress As EventHandler
    ''' <summary>
    ''' Carries the worker's RunWorkerCompletedEventArgs, whose Cancelled is True both after Cancel
    ''' and when the process exits with a nonzero code.
    ''' </summary>
    Public Event Download_Completed As EventHandler
    ''' <summary>
    ''' Raised after every run, downloads and queries alike, with the stdout text followed by the
    ''' stderr text.
    ''' </summary>
    Public Event Download_Log(Log As String)

    Private YoutubeDownloader As String

    Private BW As BackgroundWorker
    Private PS As Process
    ''' <summary>
    ''' Set by the stderr handler once stderr reaches end of stream, so DoWork knows _ProcessErrors
    ''' is complete; StartProcess resets it for each run.
    ''' </summary>
    Private ErrorsRead As New Threading.ManualResetEvent(False)

    Private _ProcessPriority As ProcessPriorityClass
    Private _ProcessResult As String
    Private _ProcessErrorMessage As String
    Private _ProcessErrors As String
    Private _ProcessParameters As String
    ''' <summary>
    ''' Latch that sticks once a download line reports 100, so later "[download]" lines also report
    ''' 100; cleared by Start and InfoProcess.
    ''' </summary>
    Private _DownloadCompleted As Boolean
    ''' <summary>
    ''' True only while InfoProcess runs a query, so a query never raises Download_Completed.
    ''' </summary>
    Private _DisableCompleteEvent As Boolean
    Private _DownloadOutputFile As String

    ''' <summary>
    ''' Runs on the worker thread. ReadLine blocks until a line arrives or stdout closes, so
    ''' cancellation is only seen between lines; killing the process closes the pipe and ends the
    ''' loop.
    ''' </summary>
    Private Sub BW_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Try
            _ProcessErrorMessage = ""
            _ProcessResult = ""

            Do
                ' Checked once per line at the top of the loop, so a cancel request takes effect
                ' after the current line.
                If BW.CancellationPending Then
                    e.Cancel = True
                    Exit Do
                End If

                'Get the Process Line
                Dim ProcessLine As String = ""
                Try
                    ProcessLine = PS.StandardOutput.ReadLine()
                    'Get the progress percent
                    BW.ReportProgress(GetProcessPercent(ProcessLine))
                Catch ex As Exception
                    ' A failed read still reports a value so subscribers keep getting one progress
                    ' event per loop pass.
                    BW.ReportProgress(0)
                End Try

                ' Trim turns a Nothing line (closed stream) into "", so end of stream adds nothing
                ' to the result.
                If Trim(ProcessLine) <> "" Then
                    _ProcessResult &= ProcessLine & vbCrLf 'Add them to the result
                End If
            Loop Until PS.HasExited

            ' Draining is skipped on cancel, since a killed process leaves nothing worth keeping.
            If Not e.Cancel Then
                'Read the lines left after the process has exited
                Dim RemainingLine As String = PS.StandardOutput.ReadLine()
                While RemainingLine IsNot Nothing
                    If Trim(RemainingLine) <> "" Then _ProcessResult &= RemainingLine & vbCrLf
                    RemainingLine = PS.StandardOutput.ReadLine()
                End While
                ErrorsRead.WaitOne() 'and for the last stderr lines (a second WaitForExit would race Cancel's)
            End If

            ' A nonzero exit code is reported as a cancellation, so RunWorkerCompleted's Cancelled
            ' flag covers failed runs too.
            If PS.ExitCode <> 0 Then
                e.Cancel = True
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " => DoWork", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Parses the number just before "%". For "[download]  45.3% of ..." the "%" is at position 17,
    ''' so Mid takes 4 characters from position 12, " 45.", and Val gives 45. A download line
    ''' without "%" makes Mid start below 1 and throw, which returns 0.
    ''' </summary>
    Private Function GetProcessPercent(ProcessLine As String) As Integer
        Try

            'Get the Process Percent
            Dim PercentLine As Integer = 0
            If InStr(ProcessLine, "[download]") <> 0 Then
                ' Once 100 has been seen, every later download line reports 100 without being
                ' parsed.
                If _DownloadCompleted Then
                    PercentLine = 100
                Else
                    'Get the Line containing Percent
                    Dim iPercent As Integer = InStr(ProcessLine, "%")
                    Dim PercentValue As String = Mid(ProcessLine, iPercent - 5, 4)
                    PercentLine = CInt(Val(PercentValue))
                    If PercentLine = 100 Then
                        _DownloadCompleted = True
                    End If
                End If
            Else
                PercentLine = -1
            End If

            Return PercentLine
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Private Sub BW_ProgressChanged(sender As Object, e As ProgressChangedEventArgs)
        RaiseEvent Download_Progress(sender, e)
    End Sub
    ''' <summary>
    ''' Raised on the thread that called RunWorkerAsync, after DoWork returns or throws.
    ''' </summary>
    Private Sub BW_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            ' The process may still be running if DoWork left the loop on cancellation or an
            ' exception; killing it here means no child outlives the run.
            If Not PS.HasExited Then
                PS.Kill()
                PS.WaitForExit()
            End If
        Catch ex As Exception
        End Try

        ' Must run before the events so _ProcessErrorMessage matches the output being logged.
        CheckProcessErrorResult() 'Check the ProcessErrorResult

        'Raise Events
        RaiseEvent Download_Log(_ProcessResult & _ProcessErrors)
        If _DisableCompleteEvent = False Then
            RaiseEvent Download_Completed(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Only the last non-empty line of stdout plus stderr is checked. Because the text ends with
    ''' vbCrLf, the final split element is "" and is skipped; the loop leaves after the first
    ''' non-empty line, whether or not it matched. CompareMethod.Text makes the mixed-case patterns
    ''' match the lowered line.
    ''' </summary>
    Private Sub CheckProcessErrorResult()
        Try
            Dim iError As Integer
            Dim CheckError As String
            Dim ProcessLog As String() = Split(_ProcessResult & _ProcessErrors, vbCrLf, -1, CompareMethod.Text)
            For iError = UBound(ProcessLog) To 1 Step -1
                CheckError = Trim(LCase(ProcessLog(iError)))
                If CheckError <> "" Then
                    If InStr(CheckError, "ERROR:", CompareMethod.Text) <> 0 Then
                        _ProcessErrorMessage = ProcessLog(iError)
                    End If
                    If InStr(CheckError, "You have requested merging of multiple formats but ffmpeg is not installed", CompareMethod.Text) <> 0 Then
                        _ProcessErrorMessage = ProcessLog(iError)
                    End If
                    If InStr(CheckError, "requested format not available", CompareMethod.Text) <> 0 Then
                        _ProcessErrorMessage = ProcessLog(iError)
                    End If
                    If InStr(CheckError, "[download] Destination:", CompareMethod.Text) <> 0 Then
                        _ProcessErrorMessage = ProcessLog(iError) 'Add them to the error message
                    End If
                    ' Applied to whatever message is already held, then the loop exits with no
                    ' more lines checked.
                    _ProcessErrorMessage = Replace(_ProcessErrorMessage, " [download] Destination:", "", 1, -1, CompareMethod.Binary)
                    Exit For
                End If
            Next iError

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " => CheckProcessErrorResult", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Function IsBusy() As Boolean
        Return BW.IsBusy
    End Function

    ''' <summary>
    ''' The worker and the process template are made once here; each run reuses them.
    ''' </summary>
    Sub New()
        _DisableCompleteEvent = False
        _DownloadCompleted = False
        YoutubeDownloader = IO.Path.Combine(My.Application.Info.DirectoryPath, HostProgram("yt-dlp"))
        _ProcessPriority = ProcessPriorityClass.Normal
        _ProcessResult = ""
        _ProcessErrorMessage = ""
        _ProcessParameters = ""
        _DownloadOutputFile = ""

        Try
            BW = New BackgroundWorker With {
                .WorkerReportsProgress = True,
                .WorkerSupportsCancellation = True
            }
            AddHandler BW.DoWork, AddressOf BW_DoWork
            AddHandler BW.ProgressChanged, AddressOf BW_ProgressChanged
            AddHandler BW.RunWorkerCompleted, AddressOf BW_RunWorkerCompleted
            ' StartProcess makes a new Process with this StartInfo for every download and info call.
            ' Only StartInfo arguments change between runs.
            PS = New Process
            With PS.StartInfo
                .ErrorDialog = False
                .UseShellExecute = False
                .RedirectStandardError = True
                .RedirectStandardInput = True
                .RedirectStandardOutput = True
                .CreateNoWindow = True
                .WorkingDirectory = My.Application.Info.DirectoryPath ' where ".\cookies.txt" goes
            End With
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " => New", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Returns Yes when idle or cancelled, No when the user declines, and None if an exception is
    ''' caught. Killing the process first unblocks DoWork's ReadLine so the worker can finish.
    ''' </summary>
    Public Function Cancel(Optional AsktoCancel As Boolean = False) As DialogResult
        Try
            If IsBusy() Then
                If AsktoCancel Then
                    If MessageBox.Show(My.Resources.GlobalString.DownloadControl_Cancel_AreYouSureYouWantToDeleteTheDownloadingFile, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        'Cancel the Process first
                        If Not PS.HasExited Then
                            If BW.IsBusy Then
                                PS.Kill()
                                PS.WaitForExit()
                                BW.CancelAsync()
                            End If
                            ' Pumps messages until the worker's completion has been dispatched, so
                            ' RunWorkerCompleted and its events have run before Cancel returns
                            ' Yes.
                            Do
                                My.Application.DoEvents()
                            Loop While BW.IsBusy
                        End If
                        Cancel = DialogResult.Yes
                    Else
                        Cancel = DialogResult.No
                        Exit Function
                    End If
                Else
                    'Cancel the Process first
                    If Not PS.HasExited Then
                        PS.Kill()
                        PS.WaitForExit()
                        'Cancel the BackgroundWorker
                        BW.CancelAsync()
                    End If
                    ' Without the prompt, Cancel returns at once and the completion events arrive
                    ' later through the message loop.
                    Cancel = DialogResult.Yes
                End If
            Else
                Cancel = DialogResult.Yes
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error) 'Throw Error
            MainModule.LogsForm_Add(ex.Message & " => Cancel", MainModule.LogsSection.ErrorMsg)
            Cancel = DialogResult.None
        End Try
    End Function
    ''' <summary>
    ''' Returns True as soon as the process and worker are started; the result arrives through
    ''' Download_Progress, Download_Log and Download_Completed. A caught exception shows a message
    ''' box and returns False.
    ''' </summary>
    Public Function Start(URL As String, OutputDestination As String, Optional FormatCode As String = "", Optional PlaylistIndex As String = "") As Boolean
        Try
            'Check the OutputDestination Directory exists
            If My.Computer.FileSystem.DirectoryExists(IO.Path.GetDirectoryName(OutputDestination)) = False Then
                'If the OutputDestination Directory not exists
                'Create Directory
                My.Computer.FileSystem.CreateDirectory(IO.Path.GetDirectoryName(OutputDestination))
            End If

            _DownloadOutputFile = OutputDestination 'Save OutputDestination

            'Start
            Dim FormatList As String = ""
            If FormatCode <> "" Then
                FormatList = " -f " & FormatCode & " "
            End If
            Dim PlaylistCommand As String = ""
            If PlaylistIndex <> "" Then
                ' The same index is given as start and end, so only that playlist entry is
                ' downloaded; for "3" this adds " --playlist-start 3 --playlist-end 3 ".
                PlaylistCommand = " --playlist-start " & PlaylistIndex & " --playlist-end " & PlaylistIndex & " "
            End If

            ' The URL goes through QuoteArgument; OutputDestination is wrapped in quotes as given.
            _ProcessParameters = " " & PlaylistCommand & FormatList & QuoteArgument(URL) & " -o """ & OutputDestination & """ --ffmpeg-location """ & IO.Path.Combine(My.Application.Info.DirectoryPath, FFmpeg_Name) & """"
            ' These arguments are set on the current PS's StartInfo, which StartProcess then moves
            ' to the new Process.
            With PS.StartInfo
                .Arguments = _ProcessParameters
            End With
            _DownloadCompleted = False

            With PS.StartInfo
                .FileName = YoutubeDownloader
            End With
            ' The process must be started before the worker, since DoWork reads PS straight away.
            StartProcess()
            BW.RunWorkerAsync()

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error) 'Throw Error
            MainModule.LogsForm_Add(ex.Message & vbCrLf & " <= " & _ProcessParameters & " => Start", MainModule.LogsSection.ErrorMsg)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The same StartInfo object is moved onto each new Process, so arguments set beforehand carry
    ''' over and the previous process is disposed first.
    ''' </summary>
    Private Sub StartProcess()
        Dim Info As ProcessStartInfo = PS.StartInfo
        PS.Dispose()
        PS = New Process With {.StartInfo = Info}
        ' youtube-dl writes its warnings and errors to stderr; it is read as it comes, so its pipe never fills.
        _ProcessErrors = ""
        ErrorsRead.Reset()
        ' Runs on a thread-pool thread for each stderr line; the Nothing line that ends the stream
        ' sets ErrorsRead, which DoWork waits on.
        AddHandler PS.ErrorDataReceived, Sub(sender, e) If e.Data Is Nothing Then ErrorsRead.Set() Else If Trim(e.Data) <> "" Then _ProcessErrors &= e.Data & vbCrLf
        PS.Start()
        ' Async stderr reading starts only after Start, as Process requires.
        PS.BeginErrorReadLine()
        Try
            ' PriorityClass can only be set on a started process, which may have ended already.
            PS.PriorityClass = _ProcessPriority
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Strips every double quote, then wraps the value in quotes: ab"c becomes "abc".
    ''' </summary>
    Private Shared Function QuoteArgument(Value As String) As String
        Return """" & Replace(Value, """", "") & """"
    End Function

    Public Enum DownloadInfo
        Version
        Title
        ID
        URL_Thumbnail
        URL_VideoAudio
        Description
        Duration
        FileName
        Format
        FormatList
    End Enum
    ''' <summary>
    ''' Runs synchronously through InfoProcess and returns the trimmed stdout. A format selection is
    ''' put in front of the query options, and Version ignores URL and FormatCode.
    ''' </summary>
    Public Function GetInfo(Param As DownloadInfo, Optional URL As String = "", Optional FormatCode As String = "") As String
        'Get the requested information of the URL
        Try
            Dim FormatList As String = ""
            If FormatCode <> "" Then
                FormatList = " -f " & FormatCode & " "
            End If
            Select Case Param
                Case DownloadInfo.Version
                    _ProcessParameters = " --version"
                Case DownloadInfo.Title
                    ' The relative cookies path resolves against the WorkingDirectory set in New.
                    _ProcessParameters = " --get-title " & QuoteArgument(URL) & " --cookies "".\cookies.txt"""
                Case DownloadInfo.ID
                    _ProcessParameters = " --get-id " & QuoteArgument(URL) & " --cookies "".\cookies.txt"""
                Case DownloadInfo.URL_Thumbnail
                    _ProcessParameters = " --get-thumbnail " & QuoteArgument(URL) & " --cookies "".\cookies.txt"""
                Case DownloadInfo.URL_VideoAudio
                    _ProcessParameters = " --get-url " & QuoteArgument(URL) & " --cookies "".\cookies.txt"""
                Case DownloadInfo.Description
                    _ProcessParameters = " --get-description " & QuoteArgument(URL) & " --cookies "".\cookies.txt"""
                Case DownloadInfo.Duration
                    _ProcessParameters = " --get-duration " & QuoteArgument(URL) & " --cookies "".\cookies.txt"""
                Case DownloadInfo.FileName
                    ' The output template makes yt-dlp print the title and extension it would save
                    ' under.
                    _ProcessParameters = " --get-filename " & QuoteArgument(URL) & " -o ""%(title)s.%(ext)s"" --cookies "".\cookies.txt"""
                Case DownloadInfo.Format
                    _ProcessParameters = " --get-format " & QuoteArgument(URL) & " --cookies "".\cookies.txt"""
                Case DownloadInfo.FormatList
                    _ProcessParameters = " -F " & QuoteArgument(URL) & " --cookies "".\cookies.txt"""
            End Select

            'Set InfoProcess
            GetInfo = Trim(InfoProcess(FormatList & " " & _ProcessParameters))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error) 'Throw Error
            MainModule.LogsForm_Add(ex.Message & " => GetInfo", MainModule.LogsSection.ErrorMsg)
            GetInfo = ""
        End Try
    End Function

    ''' <summary>
    ''' Removes the two status phrases from yt-dlp's self-update output, leaving whatever text
    ''' surrounded them.
    ''' </summary>
    Public Function Update() As String
        Try
            Dim Updateinfo As String = Trim(InfoProcess(" -U"))
            Update = Updateinfo
            Update = Replace(Update, "Updating to version", "", 1, -1, CompareMethod.Binary)
            Update = Replace(Update, "is up-to-date", "", 1, -1, CompareMethod.Binary)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error) 'Throw Error
            MainModule.LogsForm_Add(ex.Message & vbCrLf & " <= Update", MainModule.LogsSection.ErrorMsg)
            Update = ""
        End Try
    End Function
    ''' <summary>
    ''' Blocks the caller while pumping messages; BackgroundWorker.IsBusy clears only once its
    ''' completion has been dispatched on this thread, so without DoEvents the loop would never end.
    ''' Download_Log is still raised for the query.
    ''' </summary>
    Private Function InfoProcess(Param As String) As String
        'Parse the String Param with a process, output a string result
        Try
            _DisableCompleteEvent = True
            _DownloadCompleted = False

            With PS.StartInfo
                .Arguments = Param
            End With

            With PS.StartInfo
                .FileName = YoutubeDownloader
            End With
            StartProcess()
            BW.RunWorkerAsync()

            Do
                My.Application.DoEvents()
            Loop While IsBusy()

            _DisableCompleteEvent = False
            ' Read after the worker has finished, so the stdout buffer holds the whole reply.
            InfoProcess = _ProcessResult
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error) 'Throw Error
            MainModule.LogsForm_Add(ex.Message & vbCrLf & "<= " & Param & " => InfoProcess", MainModule.LogsSection.ErrorMsg)
            InfoProcess = ""
        End Try
    End Function

    ''' <summary>
    ''' Disposes the last process and the worker only on the first call with disposing True.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
                PS.Dispose()
                BW.Dispose()
            End If

        End If
        disposedValue = True
    End Sub

#Region " IDisposable Support "
    Private disposedValue As Boolean ' To detect redundant calls.

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
