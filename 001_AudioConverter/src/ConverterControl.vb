' Holds the settings for one audio conversion as properties: input details, edit and trim choices,
' output format and process options. It also runs an external encoder process on a background
' worker. BW_DoWork reads the encoder's output one line at a time and turns each line into a
' progress percentage. It collects the nonblank lines after the parameter line into the result
' text, and a nonzero exit code or an error marks the run as cancelled. Paused and ProcessPriority
' act on that running loop: Paused stops the reading, and ProcessPriority changes the priority of
' the live process while the worker is busy. ConvertedFileInfoList keeps per-file tag values as
' indexed TAG[n]="value" lines, written only on the final pass.
Imports System.ComponentModel

Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable

    Public Event Converter_Progress As EventHandler
    Public Event Converter_Completed As EventHandler
    Public Event Converter_Log As Converter_LogEventHandler

#Region "FILE & ROOT PROGRAMS"

    Private disposedValue As Boolean

#End Region

    ''' <summary>
    ''' BW and PS are shared with BW_DoWork: the loop checks BW for cancellation, reports progress
    ''' through it, and reads the output stream and exit code of PS, so PS needs the matching stream
    ''' redirected for any lines to be read.
    ''' </summary>
    Private BW As BackgroundWorker
    Private BW2 As BackgroundWorker
    Private PS As Process
    Private PS2 As Process

#Region "INPUT & OUTPUT & INPUT-EDIT VARS"

    'Input Data Retreived From MPlayer Identification Process

    'Used By Convertion Processing

#End Region

#Region "CASE VARs"

    Public Property Edit_Audio_Selected As String
        Get
            Return _Edit_Audio_Selected
        End Get
        Set(ByVal value As String)
            _Edit_Audio_Selected = value
        End Set
    End Property

    Public Property Edit_Audio_Channels As String
        Get
            Return _Edit_Audio_Channels
        End Get
        Set(ByVal value As String)
            _Edit_Audio_Channels = value
        End Set
    End Property

    Public Property Edit_Audio_Volume As Int32
        Get
            Return _Edit_Audio_Volume
        End Get
        Set(ByVal value As Int32)
            _Edit_Audio_Volume = value
        End Set
    End Property

    Public Property Edit_Audio_Add As String
        Get
            Return _Edit_Audio_Add
        End Get
        Set(ByVal value As String)
            _Edit_Audio_Add = value
        End Set
    End Property

    Public Property Edit_AudioEqualizer As String
        Get
            Return _Edit_AudioEqualizer
        End Get
        Set(ByVal value As String)
            _Edit_AudioEqualizer = value
        End Set
    End Property

    Public Property Edit_Trim_Duration As Double
        Get
            Return _Edit_Trim_Duration
        End Get
        Set(ByVal value As Double)
            _Edit_Trim_Duration = value
        End Set
    End Property

    Public Property Edit_Trim_Start As Double
        Get
            Return _Edit_Trim_Start
        End Get
        Set(ByVal value As Double)
            _Edit_Trim_Start = value
        End Set
    End Property

#End Region

#Region "INPUT PROPERTIES"

    Public Property Input_AudioBitrate As String
        Get
            Return _Input_AudioBitrate
        End Get
        Set(ByVal value As String)
            _Input_AudioBitrate = value
        End Set
    End Property

    Public Property Input_AudioSampleRate As String
        Get
            Return _Input_AudioSampleRate
        End Get
        Set(ByVal value As String)
            _Input_AudioSampleRate = value
        End Set
    End Property

    Public Property Input_AudioChannels As String
        Get
            Return _Input_AudioChannels
        End Get
        Set(ByVal value As String)
            _Input_AudioChannels = value
        End Set
    End Property

    Public Property Input_AudioCodec As String
        Get
            Return _Input_AudioCodec
        End Get
        Set(ByVal value As String)
            _Input_AudioCodec = value
        End Set
    End Property

    Public Property Input_Length As Double
        Get
            Return _Input_Length
        End Get
        Set(ByVal value As Double)
            _Input_Length = value
        End Set
    End Property

    Public Property Input_DiscTitle As Int32
        Get
            Return _Input_DiscTitle
        End Get
        Set(ByVal value As Int32)
            _Input_DiscTitle = value
        End Set
    End Property

    Public Property Input_FormatType As InputTypeName
        Get
            Return _Input_FormatType
        End Get
        Set(ByVal value As InputTypeName)
            _Input_FormatType = value
        End Set
    End Property

    Public Property Input_FileName As String
        Get
            Return _Input_FileName
        End Get
        Set(ByVal value As String)
            _Input_FileName = value
        End Set
    End Property

#End Region

#Region "OUTPUT PROPERTIES"

    Public Property Output_DestFolder As String
        Get
            Return _Output_DestFolder
        End Get
        Set(ByVal value As String)
            _Output_DestFolder = value
        End Set
    End Property

    Public Property Output_DVD_Title As String
        Get
            Return _Output_DVD_Title
        End Get
        Set(ByVal value As String)
            _Output_DVD_Title = value
        End Set
    End Property

    Public Property Output_Merge As Boolean
        Get
            Return _Output_Merge
        End Get
        Set(ByVal value As Boolean)
            _Output_Merge = value
        End Set
    End Property

    Public Property Output_AudioBitSize As Int32
        Get
            Return _Output_AudioBitSize
        End Get
        Set(ByVal value As Int32)
            _Output_AudioBitSize = value
        End Set
    End Property

    Public Property Output_AudioBitrate As Int32
        Get
            Return _Output_AudioBitrate
        End Get
        Set(ByVal value As Int32)
            _Output_AudioBitrate = value
        End Set
    End Property

    Public Property Output_AudioSampleRate As String
        Get
            Return _Output_AudioSampleRate
        End Get
        Set(ByVal value As String)
            _Output_AudioSampleRate = value
        End Set
    End Property

    Public Property Output_AudioChannels As String
        Get
            Return _Output_AudioChannels
        End Get
        Set(ByVal value As String)
            _Output_AudioChannels = value
        End Set
    End Property

    Public Property Output_AudioCodec As String
        Get
            Return _Output_AudioCodec
        End Get
        Set(ByVal value As String)
            _Output_AudioCodec = value
        End Set
    End Property

    Public Property Output_FileNameAutoRename As Boolean
        Get
            Return _Output_FileNameAutoRename
        End Get
        Set(ByVal value As Boolean)
            _Output_FileNameAutoRename = value
        End Set
    End Property

    Public Property Output_FormatTitle As String
        Get
            Return _Output_FormatTitle
        End Get
        Set(ByVal value As String)
            _Output_FormatTitle = value
        End Set
    End Property

    Public Property Output_FormatType As String
        Get
            Return _Output_FormatType
        End Get
        Set(ByVal value As String)
            _Output_FormatType = value
        End Set
    End Property

    Public Property Output_Format As String
        Get
            Return _Output_Format
        End Get
        Set(ByVal value As String)
            _Output_Format = value
        End Set
    End Property

    Public Property Output_FileName As String
        Get
            Return _Output_FileName
        End Get
        Set(ByVal value As String)
            _Output_FileName = value
        End Set
    End Property

#End Region

#Region "OTHER PROPERTIES"


    Public Property ProcessPriority As ProcessPriorityClass
        Get
            Return _ProcessPriority
        End Get
        Set(ByVal value As ProcessPriorityClass)
            _ProcessPriority = value
            Try
                ' The priority is always stored first; it is pushed to the running PS only while
                ' BW is busy, and if that fails the stored value stays as set.
                If BW.IsBusy = True Then
                    PS.PriorityClass = value
                End If
            Catch
                'here is freze when converter is going to be stop so we need to ignore it completely
            End Try
        End Set
    End Property

    Public Property ProcessFileName As String
        Get
            Return _ProcessFileName
        End Get
        Set(ByVal value As String)
            _ProcessFileName = value
        End Set
    End Property

    ''' <summary>
    ''' While True, BW_DoWork reads no output lines but keeps looping, still checking for
    ''' cancellation and for the process exit, so a process that ends while paused also ends the
    ''' loop.
    ''' </summary>
    Public Property Paused As Boolean
        Get
            Return _ConverterPaused
        End Get
        Set(ByVal value As Boolean)
            _ConverterPaused = value
        End Set
    End Property

    ''' <summary>
    ''' BW_DoWork resets this to "" at the start of each run, so it never carries a message from an
    ''' earlier run.
    ''' </summary>
    Public Property ErrorResult As String
        Get
            Return _ProcessErrorMessage
        End Get
        Set(ByVal value As String)
            _ProcessErrorMessage = value
        End Set
    End Property

    Public Property ConvertPassTotal As Int32
        Get
            Return _ConvertPassTotal
        End Get
        Set(ByVal value As Int32)
            ' -1 is stored as 1. For example, setting -1 makes a single pass with
            ' ConvertPassCurrent = 1 count as the last pass in the ConvertedFileInfoList setter.
            If value = -1 Then
                _ConvertPassTotal = 1
            Else
                _ConvertPassTotal = value
            End If
        End Set
    End Property

    Public Property ConvertPassCurrent As Int32
        Get
            Return _ConvertPassCurrent
        End Get
        Set(ByVal value As Int32)
            _ConvertPassCurrent = value
        End Set
    End Property

    Public Property ConvertedFileInfoList(Optional ByVal FileIndex As Int64 = 0, _
                                          Optional ByVal TagInfo As String = "") As String
        Get
            Dim I As Int32 = 0
            Dim Data As String
            Dim DataV As String = ""
            ' The list holds one TAG[index]="value" entry per line; the value comes back without
            ' its quotes. The lookup upper-cases the tag, and when several lines match, the last
            ' one wins.
            Dim DataArray() As String = Split(_ConvertedFileInfoList, vbNewLine)

            While I < DataArray.Length
                Data = DataArray(I)
                ' Example: with the list holding FILE[0]="a.mp3" and FILE[1]="b.mp3", FileIndex 1
                ' with tag "file" matches only the second line. Removing FILE[1]=" and the closing
                ' quote gives b.mp3, and when no line matches the result is "".
                If Data.Contains(UCase(TagInfo) & "[" & FileIndex.ToString & "]=""") Then
                    DataV = Data.Replace(UCase(TagInfo) & "[" & FileIndex.ToString & "]=""", "").TrimEnd(""""c)
                End If
                I += 1
            End While

            Return DataV

        End Get
        Set(ByVal value As String)

            ' An empty value clears the whole list, whatever tag is passed.
            If value = "" Then
                _ConvertedFileInfoList = ""
                Exit Property
            End If
            ' Values are recorded only when the current pass equals the total, so a multi-pass
            ' conversion adds one entry per file rather than one per pass.
            If ConvertPassCurrent <> ConvertPassTotal Then
                Exit Property
            End If

            Dim NewFileIndex As Int64 = 0
            Dim I As Int32 = 0
            ' The setter does not use FileIndex; it takes the lowest index not yet present for
            ' this tag. With FILE[0] already stored, the next value becomes FILE[1]. If every
            ' index from 0 to 32768 is taken, NewFileIndex stays 0.
            While I <= 32768
                If InStr(_ConvertedFileInfoList, UCase(TagInfo) & "[" & I.ToString & "]=""") <= 0 Then
                    NewFileIndex = I
                    Exit While
                End If
                I += 1
            End While
            ' Each entry ends with vbNewLine, which the getter depends on when it splits the list
            ' back into lines.
            _ConvertedFileInfoList &= UCase(TagInfo) & "[" & NewFileIndex.ToString & "]=""" & value & """" & vbNewLine
        End Set
    End Property

    ''' <summary>
    ''' Reads TAG=value lines from a block of text; for example, a line "A=1" looked up with tag "a"
    ''' yields "1". The tag is upper-cased, only lines that start with it count, and the last
    ''' matching line wins. No match, or an exception while splitting, yields "".
    ''' </summary>
    Private Function GetTagInfo(ByVal Data As String, ByVal TagInfo As String) As String
        Dim I As Int32
        Dim V As String
        Dim DataV As String = ""
        Dim DataArray() As String

        Try
            DataArray = Split(Data, vbNewLine)
            I = 0
            While I < DataArray.Length
                V = DataArray(I)
                If V.StartsWith(UCase(TagInfo) & "=") Then
                    DataV = V.Replace(UCase(TagInfo) & "=", "")
                End If
                I += 1
            End While

        Catch
            DataV = ""
        End Try
        Return DataV
    End Function

#Region "BW WORKER"

    ''' <summary>
    ''' Runs on the worker thread and feeds the process output to the progress reports and the
    ''' result text. Its outcome reaches the completion handler only through e.Cancel, which is set
    ''' on a user cancel, a nonzero exit code or an exception.
    ''' </summary>
    Private Sub BW_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim PSData As String

        Try

            ' Both strings are cleared so nothing from an earlier run is kept, and the result then
            ' begins with the parameter line used for this run.
            _ProcessErrorMessage = ""
            _ProcessResult = ""
            _ProcessResult = _ProcessParameters & vbNewLine
            Do
                ' The check runs once per loop turn; because ReadLine blocks until a line arrives,
                ' a cancel request takes effect only after the current read returns.
                If BW.CancellationPending = True Then 'when cancel request is pending
                    e.Cancel = True
                    Exit Sub
                End If
                PSData = ""
                If _ConverterPaused = False Then
                    Try
                        ' MEncoder writes its progress to standard output and FFmpeg to standard
                        ' error. Any other program name reads nothing, so the loop only polls
                        ' HasExited until the process ends.
                        Select Case ProcessFileName
                            Case MEncoder, MEncoderBD
                                PSData = PS.StandardOutput.ReadLine
                                ' GetProcessPercent turns the line just read into the percentage
                                ' passed to the progress handler.
                                BW.ReportProgress(GetProcessPercent(PSData))
                            Case FFmpeg
                                PSData = PS.StandardError.ReadLine
                                BW.ReportProgress(GetProcessPercent(PSData))
                        End Select
                    Catch ex As Exception
                        ' A failed read or parse reports 0 percent and the loop continues rather
                        ' than ending the run.
                        BW.ReportProgress(0)
                    End Try
                End If

                ' Blank and empty lines are left out of the result text; PSData is also "" on
                ' every turn spent paused.
                If Trim(PSData) <> "" Then
                    _ProcessResult &= PSData & vbNewLine
                End If
            ' After the exit the lines still buffered are read too (ReadLine gives Nothing at the end).
            Loop Until PS.HasExited = True AndAlso PSData = ""

            ' The exit code is read only after the loop has seen HasExited, so it is available.
            ' Any nonzero value marks the run as cancelled, just as a user cancel does.
            If PS.ExitCode <> 0 Then
                e.Cancel = True
            End If
        Catch ex As Exception
            ' Errors are sent to the log instead of being rethrown, and the run is reported as
            ' cancelled, the same as an encoder failure.
            LogsForm_Add(ex.Message & " (An error occured while processing " & ProcessFileName & ")", LogsSection.ErrorMsg)
            e.Cancel = True
        End Try
    End Sub

#End Region

#End Region

End Class
