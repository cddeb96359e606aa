' Holds the settings and state for one audio conversion job and runs it through an external
' encoder process. The constructor prepares two background workers and two processes whose streams
' are redirected and which open no window. Start settles the output folder and file name, stops
' any running job, and asks GetProcessParameter for the arguments. GetProcessParameter also picks
' the executable and the stderr redirection from the input type and pass number. Start then
' launches PS and BW together. Cancel kills PS and waits for BW to finish, and GetOutputFileName
' and CreateOutputFolder add numeric suffixes so existing files and folders are not reused.
Imports System.ComponentModel

Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable

    ''' <summary>
    ''' Each tool path is resolved inside the application's own folder; GetProcessParameter chooses
    ''' among these paths for each pass.
    ''' </summary>
    Private MPlayer As String = IO.Path.Combine(My.Application.Info.DirectoryPath, Prog_Name)
    Private MPlayerBD As String = IO.Path.Combine(My.Application.Info.DirectoryPath, BD_Name)
    Private MEncoder As String = IO.Path.Combine(My.Application.Info.DirectoryPath, MEncoder_Name)
    Private MEncoderBD As String = IO.Path.Combine(My.Application.Info.DirectoryPath, MEncoderBD_Name)
    Private FFmpeg As String = IO.Path.Combine(My.Application.Info.DirectoryPath, FFmpeg_Name)
    Private FFProbe As String = IO.Path.Combine(My.Application.Info.DirectoryPath, FFprobe_Name)
    Private PS2_DataString As String = ""
    Private PS2_ReadMethod As ProcessReadLineMethod = ProcessReadLineMethod.ReadLine
    Private _ConverterPaused As Boolean = False
    Private _ProcessPriority As ProcessPriorityClass = ProcessPriorityClass.Normal
    ''' <summary>
    ''' Until GetProcessParameter runs, the process file name is the MEncoder path; instance
    ''' initializers run in order, so MEncoder is already set here.
    ''' </summary>
    Private _ProcessFileName As String = MEncoder
    Private _ProcessResult As String = ""
    Private _ProcessParameters As String = ""
    Private _ProcessErrorMessage As String = ""
    Private _ConvertedFileInfoList As String = ""
    ''' <summary>
    ''' GetProcessParameter runs the disc-specific first pass only when this equals 1. Any other
    ''' value, including the initial 0, takes the FFmpeg branch for DVD and Blu-ray input.
    ''' </summary>
    Private _ConvertPassCurrent As Integer = 0
    Private _ConvertPassTotal As Integer = 1
    Private _ConvertPass1_FileName As String = ""
    Private _ConvertPass2_FileName As String = ""
    Private _ConvertPass3_FileName As String = ""
    ''' <summary>
    ''' -1 marks a movie count that has not been determined; ResetAll puts it back to -1.
    ''' </summary>
    Private _DVD_MovieCount As Integer = -1
    Private _Output_FileName As String = ""
    Private _Output_FileNameAutoRename As Boolean = True
    Private _Output_FormatTitle As String = ""
    Private _Output_FormatType As String = ""
    Private _Output_Format As String = ""
    Private _Output_AudioCodec As String = ""
    Private _Output_AudioChannels As String = ""
    Private _Output_AudioSampleRate As String = ""
    Private _Output_AudioBitrate As Integer = 0
    Private _Output_AudioBitSize As Integer = 0
    Private _Output_Merge As Boolean = False
    Private _Output_DVD_Title As String = ""
    Private _Output_DestFolder As String = ""
    Private _Input_FileName As String = ""
    Private _Input_FormatType As InputTypeName = InputTypeName.Undefined
    Private _Input_DiscTitle As Integer = 1
    Private _Input_Length As Double = 0
    Private _Input_AudioCodec As String = ""
    Private _Input_AudioChannels As String = ""
    Private _Input_AudioSampleRate As String = ""
    Private _Input_AudioBitrate As String = ""
    Private _Edit_Trim_Start As Double = -1
    Private _Edit_Trim_Duration As Double = -1
    Private _Edit_Audio_Add As String = ""
    Private _Edit_Audio_Selected As String = ""
    Private _Edit_AudioEqualizer As String = ""
    Private _Edit_Audio_Volume As Integer = 0
    Private _Edit_Audio_Channels As String = ""

    ''' <summary>
    ''' Both workers support progress and cancellation so Cancel can call CancelAsync. An exception
    ''' during setup is only logged, so construction itself never throws.
    ''' </summary>
    Sub New()
        Try
            BW = New BackgroundWorker
            BW.WorkerReportsProgress = True
            BW.WorkerSupportsCancellation = True
            AddHandler BW.DoWork, AddressOf BW_DoWork
            AddHandler BW.ProgressChanged, AddressOf BW_ProgressChanged
            AddHandler BW.RunWorkerCompleted, AddressOf BW_RunWorkerCompleted

            BW2 = New BackgroundWorker
            BW2.WorkerReportsProgress = True
            BW2.WorkerSupportsCancellation = True
            AddHandler BW2.DoWork, AddressOf BW2_DoWork
            AddHandler BW2.ProgressChanged, AddressOf BW2_ProgressChanged
            AddHandler BW2.RunWorkerCompleted, AddressOf BW2_RunWorkerCompleted

            ' Redirecting the standard streams requires UseShellExecute to be False.
            PS = New Process
            PS.StartInfo.UseShellExecute = False
            PS.StartInfo.ErrorDialog = False
            PS.StartInfo.RedirectStandardError = True
            PS.StartInfo.RedirectStandardOutput = True
            PS.StartInfo.RedirectStandardInput = True
            PS.StartInfo.CreateNoWindow = True

            PS2 = New Process
            PS2.StartInfo.UseShellExecute = False
            PS2.StartInfo.ErrorDialog = False
            PS2.StartInfo.RedirectStandardError = True
            PS2.StartInfo.RedirectStandardOutput = True
            PS2.StartInfo.RedirectStandardInput = True
            PS2.StartInfo.CreateNoWindow = True

        Catch ex As Exception
            LogsForm_Add(ex.Message & ControlChars.NewLine, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the pass counters to pass 1 of 1 and clears the destination folder and converted-file
    ''' list. Input, output and edit settings are left as they are for the next job.
    ''' </summary>
    Public Sub ResetAll() ' reset all variables
        Me._DVD_MovieCount = -1
        Me.ConvertPassCurrent = 1
        Me.ConvertPassTotal = 1
        Me.Output_DestFolder = ""
        Me.ConvertedFileInfoList = ""

    End Sub

    ''' <summary>
    ''' Returns Yes when nothing is running or the job was stopped, No when the user declines, and
    ''' None if an exception was shown and logged.
    ''' </summary>
    Public Function Cancel(Optional ByVal AsktoCancel As Boolean = False) As DialogResult
        Try
            If IsBusy() Then
                If AsktoCancel Then

                    ' While the question is open the job is paused. If the user answers anything
                    ' but Yes, the pause is lifted again.
                    If Paused = False Then ' pause while waiting for the answer
                        Paused = True
                    End If

                    If MessageBox.Show(My.Resources.GlobalString.ConverterControl_Cancel_ConversionIsNotCompleted & ControlChars.NewLine & My.Resources.GlobalString.ConverterControl_Cancel_AreYouSureYouWantToTerminateIt, Prog_Name,
                        MessageBoxButtons.YesNo,
                        MessageBoxIcon.Question) <> DialogResult.Yes Then
                        If Paused = True Then
                            Paused = False
                        End If
                        Return DialogResult.No
                    End If

                End If

                ' Paused is cleared on every path that goes on to terminate, including when no
                ' question was asked.
                Paused = False

                ' Only a process that has not exited is killed and waited for. The loop then pumps
                ' messages until the worker reports it is no longer busy, because a plain wait on
                ' the UI thread could block the worker's completion from being processed.
                If Not PS.HasExited Then
                    PS.Kill()
                    PS.WaitForExit()
                    BW.CancelAsync()
                    Do
                        My.Application.DoEvents()
                    Loop While BW.IsBusy
                End If

            Else
                Return DialogResult.Yes
            End If

            Return DialogResult.Yes

        Catch ex As Exception
            MessageBox.Show(ex.Message, Prog_Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & ControlChars.NewLine, LogsSection.ErrorMsg)
        End Try
        Return DialogResult.None

    End Function

    ''' <summary>
    ''' Returns True once the process and worker are started. It returns False if the output folder
    ''' cannot be made, or after an exception is shown and logged together with the parameters and
    ''' the executable path.
    ''' </summary>
    Public Function Start() As Boolean
        Try

            Paused = False

            Dim iProcessPath As String
            Dim iProcessFileName As String
            Dim iOutputExt As String

            ' With no destination folder set, the requested output file's own folder is used and
            ' stored in Output_DestFolder, so later calls reuse it until ResetAll clears it.
            iProcessPath = IO.Path.GetDirectoryName(_Output_FileName)
            If Output_DestFolder <> "" Then
                ' With an empty folder name, the unique-name branch of CreateOutputFolder is
                ' skipped. The folder is only created if missing, and "" means it failed.
                iProcessPath = CreateOutputFolder(Output_DestFolder, "", True, False)
                If iProcessPath = "" Then
                    Return False
                End If
            Else
                iProcessPath = CreateOutputFolder(iProcessPath, "", True, False)
                If iProcessPath = "" Then
                    Return False
                End If
                Output_DestFolder = iProcessPath
            End If

            ' The extension always comes from the output format. For example, "C:\out\song.wav"
            ' with format "MP3" becomes "C:\out\song.mp3".
            iProcessFileName = IO.Path.GetFileNameWithoutExtension(_Output_FileName)
            iOutputExt = _Output_Format.ToLower()

            ' With auto-rename on, an existing song.mp3 gives song_1.mp3; with it off, an existing
            ' file keeps its name.
            If _Output_FileNameAutoRename Then
                Output_FileName = GetOutputFileName(IO.Path.Combine(iProcessPath, iProcessFileName & "." & iOutputExt))
            Else
                Output_FileName = IO.Path.Combine(iProcessPath, iProcessFileName & "." & iOutputExt)
            End If

            If MergeOutputFiles And FileList.Count() > 1 Then
                Create_TempFolder()
                ' When several files are merged, each part goes to the temp folder instead, e.g.
                ' for "mp3" a name ending in "_000.mp3".
                Output_FileName = IO.Path.Combine(TempFolder, MediaTools.MakeRandomeName(20) & "_000." & iOutputExt)
            End If
            ' The merge reads the outputs back as Converter(i, "OUTPUT_FILE").
            ConvertedFileInfoList(, "OUTPUT_FILE") = Output_FileName

            ' Creating and closing with DeleteOnClose removes the file again at once. The step
            ' only proves that the path can be created, and a failure throws into the Catch.
            If Not My.Computer.FileSystem.FileExists(Output_FileName) Then
                IO.File.Create(Output_FileName, 1, IO.FileOptions.DeleteOnClose).Close()
            End If

            ' Any still-running process is stopped without asking, so PS can be started again.
            Cancel(False)

            ' GetProcessParameter must run before ProcessFileName is read, because it sets the
            ' executable and stderr redirection. For disc passes after the first, it also replaces
            ' the input file. The arguments are kept for the error log.
            PS.StartInfo.Arguments = GetProcessParameter()
            _ProcessParameters = PS.StartInfo.Arguments
            PS.StartInfo.FileName = ProcessFileName
            PS.Start()
            ' PriorityClass can only be set on a running process, so it follows PS.Start.
            PS.PriorityClass = ProcessPriority

            ' The worker is started only once PS is running.
            BW.RunWorkerAsync()

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, Prog_Name,
            MessageBoxButtons.OK, MessageBoxIcon.Error)

            LogsForm_Add(ex.Message & " " & My.Resources.GlobalString.ConverterControl_Start__Function & " " &
            _ProcessParameters & " " & My.Resources.GlobalString.X_Function_Error & " " & ProcessFileName &
             ControlChars.NewLine, LogsSection.ErrorMsg)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Tries name_1, name_2 and so on, in the same folder with the same extension, until one does
    ''' not exist. For example, if "a.mp3" and "a_1.mp3" exist, the result is "a_2.mp3". On an
    ''' exception the error is logged and the unchanged name is returned.
    ''' </summary>
    Public Function GetOutputFileName(ByVal FileName As String) As String
        Dim iCount As Long
        Try
            Dim iNewFileName As String = FileName
            Dim iFolder As String = IO.Path.GetDirectoryName(FileName)

            If My.Computer.FileSystem.FileExists(FileName) Then
                iCount = 1
                Do
                    iNewFileName = IO.Path.Combine(iFolder, IO.Path.GetFileNameWithoutExtension(FileName) & "_" & iCount.ToString() & IO.Path.GetExtension(FileName))
                    iCount += 1
                Loop While My.Computer.FileSystem.FileExists(iNewFileName)
            End If

            Return iNewFileName

        Catch ex As Exception
            LogsForm_Add(ex.Message & " - " & FileName & ControlChars.NewLine, LogsSection.ErrorMsg)
            Return FileName
        End Try
    End Function

    ''' <summary>
    ''' A suffix is added only when the folder exists, CreateUniqueName is True and FolderName is
    ''' not empty. For example, if "Out" and "Out_1" exist, the result is "Out_2".
    ''' DonNotCreateFolder returns the path without creating it, and any failure is shown, logged
    ''' and returned as "".
    ''' </summary>
    Public Function CreateOutputFolder(ByVal PathStr As String, Optional ByVal FolderName As String = "", Optional ByVal CreateUniqueName As Boolean = True, Optional ByVal DonNotCreateFolder As Boolean = False) As String
        Dim iCount As Long
        Dim iFolder As String = IO.Path.Combine(PathStr, FolderName)
        Try
            If My.Computer.FileSystem.DirectoryExists(iFolder) And CreateUniqueName And FolderName <> "" Then
                iCount = 0
                Do
                    iCount += 1
                    iFolder = IO.Path.Combine(PathStr, FolderName & "_" & iCount.ToString())
                Loop While My.Computer.FileSystem.DirectoryExists(iFolder)

                If DonNotCreateFolder = False Then
                    My.Computer.FileSystem.CreateDirectory(iFolder)
                End If
            Else
                If Not My.Computer.FileSystem.DirectoryExists(iFolder) Then
                    If DonNotCreateFolder = False Then
                        My.Computer.FileSystem.CreateDirectory(iFolder)
                    End If
                End If
            End If

            Return iFolder

        Catch ex As Exception
            MessageBox.Show(iFolder & ControlChars.NewLine & ex.Message, Prog_Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " - " & PathStr & ControlChars.NewLine, LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Besides returning the arguments, this sets ProcessFileName and PS's stderr redirection as
    ''' side effects. For disc passes after the first, it also overwrites _Input_FileName.
    ''' </summary>
    Public Function GetProcessParameter() As String
        Select Case _Input_FormatType
            Case InputTypeName.IsVideo
                ProcessFileName = FFmpeg
                PS.StartInfo.RedirectStandardError = True
                Return Get_FFMpegParameter()

            Case InputTypeName.IsAudio
                ProcessFileName = FFmpeg
                PS.StartInfo.RedirectStandardError = True
                Return Get_FFMpegParameter()

            Case InputTypeName.IsDVD
                ' For DVD input, pass 1 runs MEncoder on the disc. Every later pass runs FFmpeg on
                ' the file pass 1 produced.
                If _ConvertPassCurrent = 1 Then
                    ProcessFileName = MEncoder
                    PS.StartInfo.RedirectStandardError = False
                    Return Get_MEncoderParameter()
                Else
                    ProcessFileName = FFmpeg
                    PS.StartInfo.RedirectStandardError = True
                    ' Later passes read what pass 1 wrote.
                    _Input_FileName = _ConvertPass1_FileName
                    Return Get_FFMpegParameter()
                End If

            Case InputTypeName.IsBluray
                ' Blu-ray uses the separate MEncoderBD executable for pass 1.
                If _ConvertPassCurrent = 1 Then
                    ProcessFileName = MEncoderBD
                    PS.StartInfo.RedirectStandardError = False
                    Return Get_MEncoderParameter()
                Else
                    ProcessFileName = FFmpeg
                    PS.StartInfo.RedirectStandardError = True
                    ' Later passes read what pass 1 wrote.
                    _Input_FileName = _ConvertPass1_FileName
                    Return Get_FFMpegParameter()
                End If

            ' An undefined input type leaves an empty executable name, so PS.Start in Start throws
            ' and is reported through its Catch.
            Case Else
                ProcessFileName = ""
                Return ""
        End Select
    End Function

End Class
