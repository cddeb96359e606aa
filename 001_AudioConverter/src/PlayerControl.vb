''' <summary>
''' Runs an external MPlayer process that draws into a PictureBox, to preview media described by a
''' MediaTools descriptor string. Load reads the descriptor, picks the normal or Blu-ray player
''' executable, checks that the source path exists and prepares a Process with redirected streams.
''' Play builds the command line and starts that process in slave mode, while a background task
''' keeps the latest line of its output. SendCommand writes runtime commands to the player's stdin,
''' and the audio, volume and speed properties use it; while the status is Stopped those setters
''' only store their value, and Play sends them again once the player runs. GetCurrentPos turns the
''' last output line into seconds, and Play uses that value to restart at the same point when it is
''' called during playback.
''' </summary>
Public Class PlayerControl
    Implements IDisposable

#Region "Construct"
    ''' <summary>
    ''' Full path of the player used for every media type except Blu-ray; it sits in the
    ''' application's own folder.
    ''' </summary>
    Private MPlayer As String = IO.Path.Combine(My.Application.Info.DirectoryPath, Prog_Name)
    ''' <summary>
    ''' Full path of the player used only when Load finds a Blu-ray source.
    ''' </summary>
    Private MPlayerBD As String = IO.Path.Combine(My.Application.Info.DirectoryPath, BD_Name)
    ''' <summary>
    ''' Created by Load and started by Play; it stays Nothing until the first Load, so the methods
    ''' that touch it either check it or catch the resulting exception.
    ''' </summary>
    Dim ps As Process = Nothing
    ''' <summary>
    ''' Written by the reader task that Play starts and read by GetProcessOutputLine; it holds only
    ''' the newest line, so older lines are lost.
    ''' </summary>
    Private LastOutputLine As String = ""
    Dim PlayCanvas As PictureBox
    ''' <summary>
    ''' The descriptor passed to Load; every later lookup goes through MediaTools.GetMediaInfo on
    ''' this string.
    ''' </summary>
    Private MediaInfo_Data As String = ""
    Private MediaInfo_Type As MediaTools.m_MediaType = MediaTools.m_MediaType.MediaType_Unkown
    Private MediaInfo_Length As Double = 0
    ''' <summary>
    ''' Seconds reached so far, as last parsed by GetCurrentPos; Play restarts from here and
    ''' StopPlayer resets it to 0.
    ''' </summary>
    Private MediaInfo_PlayCurrentPosition As Double = 0
    Private MediaInfo_ImageSizeMode As ImageSize = PlayerControl.ImageSize.FitToWindow
    ''' <summary>
    ''' Holds " -wid " followed by the canvas window handle, built in Load, so the player draws
    ''' inside the PictureBox instead of opening its own window.
    ''' </summary>
    Private CanvasWnd As String = ""
    Private _Volume As Integer = 100
    ''' <summary>
    ''' -1 means Play passes no -loop option.
    ''' </summary>
    Private _PlayLoop As Integer = -1
    Private _Mute As Boolean = False
    Private _AudioFilter As String = ""
    ''' <summary>
    ''' Starts as Stereo, the first enum member, and Load keeps the previous value when the
    ''' descriptor names no known channel mode.
    ''' </summary>
    Private _Channels As ChannelsType
    Private _Speed As SpeedMode = PlayerControl.SpeedMode.Normal
    Private _Status As PlayStatus = PlayerControl.PlayStatus.Stopped
    Private _SelectAudio As String = ""
    Private _VolumeFilter As Integer = 0
    Private _VideoOutputDriver As VideoDrivers = PlayerControl.VideoDrivers.OpenGL
    Private _AudioOutputDriver As AudioDrivers = PlayerControl.AudioDrivers.Win32
    Private _AudioEqualizer As String = ""
    ''' <summary>
    ''' Set to 4 by every Load.
    ''' </summary>
    Private _CPUThreads As Integer = 0
    Private _MediaFile As String = ""
    Public Sub New(ByVal PlayCanvasControl As PictureBox)
        Try
            ' Only the canvas is kept here; the player process is not created until Load.
            PlayCanvas = PlayCanvasControl
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " - PlayerControl[Const New]", LogsSection.ErrorMsg)
            Exit Sub
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Ore播放
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Refresh()
        ' Play without arguments restarts a running or paused player at the position last read by
        ' GetCurrentPos; when stopped it starts from the beginning.
        Me.Play()
    End Sub
    ''' <summary>
    ''' Ore将影片快转/倒退到指定时间
    ''' </summary>
    ''' <param name="TimePos"></param>
    ''' <remarks></remarks>
    Public Sub Seek(ByVal TimePos As String)
        Try
            ' In slave mode, type 2 makes TimePos an absolute position in seconds; nothing is sent
            ' while the status is Stopped.
            SendCommand("seek " & TimePos & " 2")
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - PlayerControl[Public Sub Seek]", LogsSection.ErrorMsg)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Ore取得目前开启的影片之播放长度
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Length() As Double
        Try
            ' The length fixed by Load, in seconds; it is 0 for unknown media and when the
            ' descriptor reports -1.
            Return MediaInfo_Length
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - PlayerControl[Public Sub Length]", LogsSection.ErrorMsg)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' 取得目前正在播放的程式參數
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetParameters() As String
        Try
            ' These are the arguments Play built; before the first Load ps is Nothing, and the
            ' catch below returns an empty string.
            Return ps.StartInfo.Arguments
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - PlayerControl[Public function GetParameters]", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' 讀取目前播放的內容
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetProcessOutputLine() As String
        Try
            ' The player's output is read as it comes (Play), so this returns its last line at once.
            Return LastOutputLine
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - PlayerControl[Protected Function GetOutput]", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Derives the play position in seconds from the player's last status line and stores it for
    ''' Play to resume from.
    ''' </summary>
    Public Function GetCurrentPos() As Double
        Try
            ' Only the newest line is parsed, so the result is only as fresh as the player's
            ' output; a line without "A:" or "V:" gives 0.
            Dim line = GetProcessOutputLine()
            Dim Tmp_CurPos As Double = 0
            Dim Tmp_Pos As Double = 0
            Dim Tmp As Double = 0

            ' InStr returns the 1-based position or 0, and any nonzero position counts as True
            ' here.
            If InStr(line, "V:") Then
                ' Takes the text after "V:" up to a "%"; Val reads the leading number and stops at
                ' the first other character, so for "A:  12.3 V:  12.4" this gives 12.4.
                Tmp_CurPos = Val(Split(Trim(line.Substring(line.IndexOf("V:") + 2)), "%", -1, CompareMethod.Text)(0))
            End If

            If InStr(line, "A:") Then
                ' Takes the text after the first "A:" up to a "("; for the same line Val stops at
                ' the letter V and gives 12.3.
                Tmp_Pos = Val(Split(Trim(line.Substring(line.IndexOf("A:") + 2)), "(", -1, CompareMethod.Text)(0))
            End If

            ' The larger of the two readings wins, so the example returns 12.4; audio-only output
            ' has no "V:", and its "A:" value is used.
            If (Tmp_CurPos > Tmp_Pos) Then
                Tmp = Tmp_CurPos
            Else
                Tmp = Tmp_Pos
            End If

            ' Play reads this value when it restarts the player.
            MediaInfo_PlayCurrentPosition = Tmp
            Return Tmp
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - PlayerControl[Protected Function GetPos]", LogsSection.ErrorMsg)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' 是否已结束播放
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function HasExited() As Boolean
        Try
            ' ps.HasExited throws when ps is Nothing or was never started, and the catch then
            ' reports True.
            Return ps.HasExited
        Catch ex As Exception
            HasExited = True
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Send command to MPlayer STDIN
    ''' </summary>
    ''' <param name="cmd"></param>
    ''' <remarks></remarks>
    Public Sub SendCommand(ByVal cmd As String)
        ' While stopped every command is dropped, so property setters called then only store their
        ' values.
        If Status = PlayerControl.PlayStatus.Stopped Then
            Exit Sub
        End If
        Try
            If Not ps Is Nothing Then
                If Not ps.HasExited Then
                    ' Slave mode reads one command per line, so each command ends with a line
                    ' feed.
                    ps.StandardInput.Write(cmd & vbLf)
                End If
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - PlayerControl[Public Sub SendCommand]", LogsSection.ErrorMsg)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the player for one descriptor without starting it; Play must follow a call that
    ''' returned True.
    ''' </summary>
    Public Function Load(ByVal FileData As String) As Boolean
        Try
            Dim idR As MediaTools.m_MediaType, Path As String, PathX As String

            ' Input and output are redirected because commands go to MPlayer's stdin and position
            ' lines come from its stdout. Redirection requires UseShellExecute to be False. A
            ' player still running from an earlier Load is stopped and released first.
            If ps IsNot Nothing Then StopPlayer() : ps.Dispose()
            ' A fresh Process is needed for each load, since the redirect settings and executable
            ' below are tied to it.
            ps = New Process
            ps.StartInfo.ErrorDialog = False
            ps.StartInfo.UseShellExecute = False
            ps.StartInfo.RedirectStandardInput = True
            ps.StartInfo.RedirectStandardOutput = True
            ps.StartInfo.CreateNoWindow = True

            MediaInfo_Data = FileData

            '取得播放器類型
            MediaInfo_Type = MediaTools.GetMediaType(MediaInfo_Data)

            If (MediaInfo_Type = MediaTools.m_MediaType.MediaType_BD) Then
                ps.StartInfo.FileName = MPlayerBD  '設定為mplayer BD播放
            Else
                ps.StartInfo.FileName = MPlayer
            End If

            ' The handle is taken as a 32-bit number for the -wid option.
            CanvasWnd = " -wid " & PlayCanvas.Handle.ToInt32
            ' Drivers and threads are reset on every Load, so values set before Load are
            ' overwritten; change them after Load and before Play.
            VideoOutputDriver = PlayerControl.VideoDrivers.OpenGL
            AudioOutputDriver = PlayerControl.AudioDrivers.Win32
            CPUThreads = 4

            AudioFilter = ""

            Speed = PlayerControl.SpeedMode.Normal
            ' Status is Stopped at this point, so this and the channel setter below only store
            ' values; Play sends them once the process runs.
            AudioEqualizer = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.EDIT_AUDIO_EQ_VALUE)

            PathX = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.EDIT_AUDIO_CHANNELS)
            ' When the descriptor matches none of the four modes, Channels keeps whatever it held
            ' before.
            If PathX = MediaTools.AudioChannels_Type.Stereo Then
                Channels = PlayerControl.ChannelsType.Stereo
            ElseIf PathX = MediaTools.AudioChannels_Type.Mono Then
                Channels = PlayerControl.ChannelsType.Mono
            ElseIf PathX = MediaTools.AudioChannels_Type.Karaoke Then
                Channels = PlayerControl.ChannelsType.Karaoke
            ElseIf PathX = MediaTools.AudioChannels_Type.ExtraStereo Then
                Channels = PlayerControl.ChannelsType.ExtraStereo
            End If

            Select Case MediaInfo_Type
                ' Unknown media still gets its path here, so the message below can show it before
                ' Load fails.
                Case MediaTools.m_MediaType.MediaType_Unkown
                    MediaInfo_Length = 0
                    PlayCanvas.BackColor = Color.Black
                    MediaFile = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH)
                Case MediaTools.m_MediaType.MediaType_VIDEO
                    MediaInfo_Length = Val(MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.LENGTH))
                    MediaFile = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH)
                    PlayCanvas.BackColor = Color.Black
                    PlayCanvas.Image = My.Resources.player_sign_video
                Case MediaTools.m_MediaType.MediaType_AUDIO
                    MediaInfo_Length = Val(MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.LENGTH))
                    MediaFile = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH)
                    PlayCanvas.BackColor = Color.Black
                    PlayCanvas.Image = My.Resources.player_sign_audio
                Case MediaTools.m_MediaType.MediaType_DVD '是視訊DVD
                    ' For a DVD the length is that of the descriptor's current title, looked up by
                    ' passing the title id as an extra argument.
                    MediaInfo_Length = Val(MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.DVD_TITLE_LENGTH, MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.DVD_CURRENT_TITLE)))
                    ' For discs MediaFile holds a title id, not a path; Play appends it after the
                    ' disc URL.
                    MediaFile = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.FILENAME_ID)
                    PlayCanvas.BackColor = Color.Black
                    PlayCanvas.Image = My.Resources.player_sign_dvd
                Case MediaTools.m_MediaType.MediaType_BD '是視訊Blu-ray
                    MediaInfo_Length = Val(MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.BLURAY_TITLE_LENGTH, MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.BLURAY_CURRENT_TITLE)))
                    MediaFile = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.FILENAME_ID)
                    PlayCanvas.BackColor = Color.Black
                    PlayCanvas.Image = My.Resources.player_sign_bluray  'BD圖案
            End Select

            ' A length of -1 is stored as 0, so Length never returns -1.
            If MediaInfo_Length = -1 Then
                MediaInfo_Length = 0
            End If

            Path = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.ORIGINAL_MEDIA_PATH)
            idR = MediaInfo_Type

            Select Case idR
                ' Discs are normally folders, but a path ending in "CDA", in any letter case, is
                ' checked as a file.
                Case MediaTools.m_MediaType.MediaType_DVD, MediaTools.m_MediaType.MediaType_BD
                    If UCase(Right(Path, 3)) = "CDA" Then
                        If Not My.Computer.FileSystem.FileExists(Path) Then
                            MessageBox.Show(Path & vbCrLf & My.Resources.GlobalString.FrmMain_StartConversion_ThePathOfFileSpecifiedIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            LogsForm_Add("Not exists Path: " & Path, LogsSection.ErrorMsg)
                            ' Load returns False without starting anything; ps has already been
                            ' created, but it holds no arguments yet.
                            Load = False : Exit Function 'mm_FILE_DOES_NOT_EXIST
                        End If
                    Else
                        If Not My.Computer.FileSystem.DirectoryExists(Path) Then
                            MessageBox.Show(Path & vbCrLf & My.Resources.GlobalString.FrmMain_StartConversion_ThePathOfFolderSpecifiedIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            LogsForm_Add("Not exists Path: " & Path, LogsSection.ErrorMsg)
                            Load = False : Exit Function
                        End If
                    End If
                Case Else
                    ' Audio, video and unknown sources must each be an existing file.
                    If Not My.Computer.FileSystem.FileExists(Path) Then
                        MessageBox.Show(Path & vbCrLf & My.Resources.GlobalString.FrmMain_StartConversion_ThePathOfFileSpecifiedIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        LogsForm_Add("File not exist: " & Path, LogsSection.ErrorMsg)
                        Load = False : Exit Function 'mm_FILE_DOES_NOT_EXIST
                    End If
            End Select

            ' The type is checked only after the path, so a missing file is reported before an
            ' unsupported format.
            If MediaInfo_Type = MediaTools.m_MediaType.MediaType_Unkown Then
                MessageBox.Show(My.Resources.GlobalString.PlayerControl_Load_CanNotPlayThisFile & vbCrLf & MediaFile.ToString & vbCrLf & My.Resources.GlobalString.PlayerControl_Load_TryPlayingSomethingElseThisItemSFileFormatMayBeUnsupportedTheFileExtensionMayBeIncorrectOrTheFileMayBeCorrupted, My.Resources.GlobalString.PlayerControl_Load_Play, MessageBoxButtons.OK, MessageBoxIcon.Error)
                LogsForm_Add("Can not play this file: " & Path, LogsSection.ErrorMsg)
                Load = False : Exit Function
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " - PlayerControl[Public Function Load]", LogsSection.ErrorMsg)
            Return False
        End Try
        ' Success only means the descriptor and path passed; no process is running yet.
        Return True
    End Function

    ''' <summary>
    ''' Starts the player with the current settings; StartTime and DurationTime are seconds as text,
    ''' passed straight to -ss and -endpos.
    ''' </summary>
    Public Sub Play(Optional ByVal StartTime As String = "", Optional ByVal DurationTime As String = "")
        Dim PRM As String
        Dim AudioDriver As String
        Dim AudioPreDriverParameters As String
        Dim PreCmd As String
        Dim PreAudioFilter As String
        Dim CmdArguments As String

        Try

            ' A second Play while playing or paused restarts at the last position parsed by
            ' GetCurrentPos and ignores the StartTime passed in.
            If Status = PlayerControl.PlayStatus.Playing Or Status = PlayerControl.PlayStatus.Paused Then
                StartTime = CStr(MediaInfo_PlayCurrentPosition)
                StopPlayer()
            End If

            PRM = ""
            ' Each video driver value maps to a -vo list; an empty list leaves the option out.
            Select Case VideoOutputDriver
                Case PlayerControl.VideoDrivers.Null : PRM = "null"
                Case PlayerControl.VideoDrivers.OpenGL : PRM = "xv,x11" '高質播放
                Case PlayerControl.VideoDrivers.DirectX : PRM = "xv" '一般直接輸出
                Case PlayerControl.VideoDrivers.Direct3D : PRM = "direct3d" '高速播放
                Case PlayerControl.VideoDrivers.PNG_File : PRM = "PNG"
                Case PlayerControl.VideoDrivers.JPEG_File : PRM = "jpeg"
                Case PlayerControl.VideoDrivers.TGA_File : PRM = "tga"
                Case PlayerControl.VideoDrivers.PNM_File : PRM = "pnm"
                Case PlayerControl.VideoDrivers.GIF89a_File : PRM = "gif89a" '限制輸出調整大小
            End Select
            If PRM <> "" Then
                PRM = " -vo " & PRM
            End If

            AudioDriver = ""
            ' Each audio driver value maps to a -ao list in the same way.
            Select Case AudioOutputDriver
                Case PlayerControl.AudioDrivers.Null : AudioDriver = "null"
                Case PlayerControl.AudioDrivers.Win32 : AudioDriver = "pulse,alsa,null"
                Case PlayerControl.AudioDrivers.DSound : AudioDriver = "dsound"
                Case PlayerControl.AudioDrivers.PCM : AudioDriver = "pcm"
            End Select
            If AudioDriver <> "" Then
                AudioDriver = " -ao " & AudioDriver
            End If

            AudioPreDriverParameters = ""

            PreCmd = ""
            ' Mute and not Mute are each handled, so exactly one of -nosound or -volume with
            ' software volume is added.
            If Mute Then
                PreCmd &= " -nosound"
            End If
            If Not Mute Then
                PreCmd = PreCmd & " -volume " & Volume.ToString & " -softvol"
            End If

            If StartTime <> "" Then
                ' A start later than the duration falls back to 0: StartTime "90" with
                ' DurationTime "60" becomes "-ss 0 -endpos 60".
                If DurationTime <> "" AndAlso Val(StartTime) > Val(DurationTime) Then
                    StartTime = "0"
                End If
                PreCmd = PreCmd & " -ss " & StartTime
            End If

            If DurationTime <> "" Then
                PreCmd = PreCmd & " -endpos " & DurationTime
            End If

            If PlayLoop <> -1 Then
                PreCmd = PreCmd & " -loop " & PlayLoop.ToString
            End If

            ' Slave mode makes the player read commands from stdin, which SendCommand relies on.
            PreCmd &= " -slave"
            ' scaletempo always comes first, so tempo follows speed changes; an extra filter
            ' "volnorm" yields " -af scaletempo,volnorm".
            PreAudioFilter = " -af scaletempo,"
            If AudioFilter <> "" Then
                PreAudioFilter = PreAudioFilter & AudioFilter & ","
            End If
            ' PreAudioFilter is never empty here, so the trailing comma is always removed.
            If Trim(PreAudioFilter) <> "" Then
                PreAudioFilter = Left(PreAudioFilter, PreAudioFilter.Length - 1)
            End If

            CmdArguments = ""
            ' Unknown media leaves the arguments empty; Load does not allow that type through.
            Select Case MediaInfo_Type
                Case MediaTools.m_MediaType.MediaType_VIDEO, MediaTools.m_MediaType.MediaType_AUDIO
                    ' Options come first and the quoted file path comes last.
                    CmdArguments = " -framedrop -identify -autosync 0 -subfont-text-scale 100 " & PRM & AudioDriver & AudioPreDriverParameters & CanvasWnd & PreCmd & PreAudioFilter & " """ & MediaFile & """"
                Case MediaTools.m_MediaType.MediaType_DVD
                    ' The DVD source path gets forward slashes inside the dvdnav URL, followed by
                    ' the title id held in MediaFile.
                    CmdArguments = """dvdnav://" & Replace(MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH), "\", "/", 1, -1, CompareMethod.Text) & """ " & MediaFile & " " & PRM & AudioDriver & AudioPreDriverParameters & CanvasWnd & PreCmd & PreAudioFilter
                Case MediaTools.m_MediaType.MediaType_BD
                    ' For Blu-ray, forward slashes in the source path become backslashes inside
                    ' the bd URL, and the options differ from those used for DVD.
                    CmdArguments = """bd://" & Replace(MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH), "/", "\", 1, -1, CompareMethod.Text) & """ -msgmodule -vf-add yadif=0 -msglevel identify=4 " & MediaFile & " -idx -sub-fuzziness 2 " & PRM & AudioDriver & CanvasWnd & PreCmd & PreAudioFilter
            End Select

            ' The full command line goes to the conversion log, with "mplayer" shown as the
            ' program name.
            LogsForm_Add("mplayer " & CmdArguments, LogsSection.ConversionLog)
            ps.StartInfo.Arguments = CmdArguments

            ps.Start()
            ' The output is read on a thread of its own as it comes, so reading never holds the window.
            Dim Output As IO.StreamReader = ps.StandardOutput
            Threading.Tasks.Task.Run(Sub()
                                         Dim Line As String = Output.ReadLine()
                                         Do While Line IsNot Nothing
                                             LastOutputLine = Line
                                             Line = Output.ReadLine()
                                         Loop
                                     End Sub)
            ' Status must be Playing before the setters below, or SendCommand would drop what they
            ' send.
            Status = PlayerControl.PlayStatus.Playing

            ' Values stored while stopped are now sent to the running player; Volume and Mute are
            ' left out because the command line already carries them.
            SelectAudio = _SelectAudio
            ' The equalizer goes before Channels because an empty equalizer sends af_clr, which
            ' would remove a channel filter added before it.
            AudioEqualizer = _AudioEqualizer
            Channels = _Channels
            ' A new process starts at normal speed, so the speed factor is sent again here.
            Speed = _Speed
            Exit Sub

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The start and duration written here are the values after the adjustments above.
            LogsForm_Add(ex.Message & " - PlayerControl[Public Sub Play]" & " StartTime:" & StartTime.ToString & " DurationTime:" & DurationTime.ToString & " Arguments:" & ps.StartInfo.Arguments & """", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Ore停止播放
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub StopPlayer()
        Try
            ' The inner Try swallows the error when ps is Nothing or was never started, so the
            ' status is still reset.
            Try
                If ps.HasExited = False Then '此處不能用Not語法出錯
                    ps.Kill()
                    ' Waiting makes sure the old process is gone before Load disposes it or Play
                    ' starts it again.
                    ps.WaitForExit()
                End If
            Catch ex As Exception
            End Try
            Status = PlayerControl.PlayStatus.Stopped
            MediaInfo_PlayCurrentPosition = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " - PlayerControl[Public Sub StopPlayer]", LogsSection.ErrorMsg)
            Exit Sub
        End Try
    End Sub

    Public Sub Pause()
        ' The pause command toggles the player, and the status below flips with it.
        SendCommand("pause")
        If Status = PlayerControl.PlayStatus.Playing Then
            Status = PlayerControl.PlayStatus.Paused
        Else
            Status = PlayerControl.PlayStatus.Playing
        End If
    End Sub
    ''' <summary>
    ''' 設定目前影片的顯示模式
    ''' </summary>
    ''' <param name="SizeMode">0.實際大小,1.依視窗大小縮放</param>
    ''' <remarks></remarks>
    Public Sub SetImageSizeMode(ByVal SizeMode As ImageSize)
        ' This changes only how the PictureBox lays out its own image, such as the placeholder
        ' sign from Load.
        Select Case SizeMode
            Case PlayerControl.ImageSize.FitToWindow
                PlayCanvas.Dock = DockStyle.Fill
                PlayCanvas.SizeMode = PictureBoxSizeMode.Zoom
            Case PlayerControl.ImageSize.ActualSize
                PlayCanvas.Dock = DockStyle.None
                PlayCanvas.SizeMode = PictureBoxSizeMode.CenterImage
        End Select
        MediaInfo_ImageSizeMode = SizeMode
    End Sub
    ''' <summary>
    ''' 建立暫時目錄
    ''' </summary>
    ''' <returns>回傳暫存資料夾路徑</returns>
    ''' <remarks></remarks>
    Public Function Create_TempFolder() As String
        ' The base folder is the user's temp path, or the system drive root when IsUnicode reports
        ' that path.
        Dim tmpTempFolder As String = System.IO.Path.GetTempPath

        If IsUnicode(tmpTempFolder) Then
            tmpTempFolder = IO.Path.GetPathRoot(Environment.SystemDirectory) '磁碟代號
        End If

        Try
            ' The folder is made once; later calls return the same TempFolder for as long as it is
            ' not empty.
            If TempFolder = "" Then
                TempFolder = System.IO.Path.Combine(tmpTempFolder, My.Settings.TempFolder)
                If Not My.Computer.FileSystem.DirectoryExists(TempFolder) Then
                    With New IO.DirectoryInfo(TempFolder)
                        .Create()
                        ' The shared parent folder, named by the settings, is created hidden.
                        .Attributes = .Attributes Or IO.FileAttributes.Hidden
                    End With
                End If
                ' Each run gets its own hidden subfolder with a 20-character random lowercase
                ' name.
                TempFolder = System.IO.Path.Combine(TempFolder, LCase(MediaTools.MakeRandomeName(20)))
                System.IO.Directory.CreateDirectory(TempFolder).Attributes = IO.FileAttributes.Hidden Or IO.FileAttributes.Directory
            End If
            Return TempFolder
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - PlayerControl[Public Function Create_TempFolder][1]" & " """ & TempFolder & """", LogsSection.ErrorMsg)
            ' On any failure the base folder chosen above is returned and kept in TempFolder.
            TempFolder = tmpTempFolder : Return TempFolder
        End Try
    End Function
#Region "IDisposable Support"
    Private disposedValue As Boolean ' 偵測多餘的呼叫

    ''' <summary>
    ''' Only the Process object is released here; StopPlayer is not called.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If ps IsNot Nothing Then
                    ps.Dispose()
                End If
            End If
        End If
        ' The flag makes any later call do nothing.
        Me.disposedValue = True
    End Sub

    ' 由以上程式碼加入 Dispose 以正確實作可處置物件。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' 請勿變更這個程式碼。請將清除程式碼放入上面的 Dispose (disposing As Boolean) 中。
        Dispose(True)
        ' No finalizer is declared here, so this only keeps the standard dispose pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#Region "Property"
    ''' <summary>
    ''' Play, Pause and StopPlayer are the only members shown that change the status.
    ''' </summary>
    Public Enum PlayStatus As Integer
        Playing = 0
        Paused = 1
        Stopped = 2
    End Enum
    ''' <summary>
    ''' Speed sends each value as a factor: Low 0.8, Normal 1.0, Fast 1.25.
    ''' </summary>
    Public Enum SpeedMode As Integer
        Low = 0
        Normal = 1
        Fast = 2
    End Enum
    ''' <summary>
    ''' Load picks a member from the descriptor's channel setting; Stereo adds no filter.
    ''' </summary>
    Public Enum ChannelsType As Integer
        Stereo
        Mono
        Karaoke
        ExtraStereo
    End Enum
    ''' <summary>
    ''' SetImageSizeMode maps ActualSize to a centred, undocked canvas and FitToWindow to a docked,
    ''' zoomed one.
    ''' </summary>
    Public Enum ImageSize As Integer
        ActualSize 'reseved
        FitToWindow
    End Enum
    ''' <summary>
    ''' Sets video out driver
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum VideoDrivers As Integer
        ''' <summary>
        ''' Null gives "-vo null", so no video is shown.
        ''' </summary>
        Null = -1
        OpenGL = 0
        DirectX = 1
        Direct3D = 2
        PNG_File = 3
        JPEG_File = 4
        TGA_File = 5
        PNM_File = 6
        GIF89a_File = 7
    End Enum
    ''' <summary>
    ''' Sets audio out driver
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum AudioDrivers As Integer
        ''' <summary>
        ''' Null gives "-ao null"; Win32 gives a list that ends in null.
        ''' </summary>
        Null = -1
        Win32 = 0
        DSound = 1
        PCM = 2
    End Enum
    ''' <summary>
    ''' The filter is added while the player runs; a new Play does not send it again.
    ''' </summary>
    Public Property VolumeFilter() As Integer
        Get
            Return _VolumeFilter
        End Get
        Set(ByVal value As Integer)
            SendCommand("af_del volnorm")
            ' The value is divided by 10, so 25 sends "af_add volnorm=2.5:0.25". The previous
            ' volnorm is removed first; the equalizer and the channel mode stay.
            SendCommand("af_add volnorm=" & (value / 10).ToString(Globalization.CultureInfo.InvariantCulture) & ":0.25")
            _VolumeFilter = value
        End Set
    End Property
    Public Property SelectAudio() As String
        Get
            Return _SelectAudio
        End Get
        Set(ByVal value As String)
            _SelectAudio = value
            ' The value is sent as the stream id; it is also kept so Play can send it again after
            ' a restart.
            SendCommand("switch_audio " & value)
        End Set
    End Property
    ''' <summary>
    ''' Set output volume
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Volume() As Integer
        Get
            Return _Volume
        End Get
        Set(ByVal value As Integer)
            ' Mode 1 sets an absolute level; the stored value also becomes the -volume option of
            ' the next Play.
            SendCommand("volume " & value.ToString & " 1")
            _Volume = value
        End Set
    End Property
    Public Property PlayLoop() As Integer
        Get
            Return _PlayLoop
        End Get
        Set(ByVal value As Integer)
            ' Read only when Play builds its arguments, so a change takes effect on the next
            ' start.
            _PlayLoop = value
        End Set
    End Property
    ''' <summary>
    ''' Silents output
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Mute() As Boolean
        Get
            Return _Mute
        End Get
        Set(ByVal value As Boolean)
            ' The mute command toggles the running player, while the stored value picks -nosound
            ' or -volume at the next Play.
            SendCommand("mute")
            _Mute = value
        End Set
    End Property
    ''' <summary>
    ''' Sets audio equalizer
    ''' </summary>
    ''' <remarks></remarks>
    Public Property AudioEqualizer() As String
        Get
            Return _AudioEqualizer
        End Get
        Set(ByVal value As String)
            ' An empty value clears every runtime audio filter, not only the equalizer. MPlayer takes
            ' one equalizer at a time, its ten gains separated by colons ("b1,...,b10" is stored).
            If value = "" Then
                SendCommand("af_clr")
            Else
                SendCommand("af_del equalizer")
                ' A stored "1,2,3,4,5,6,7,8,9,10" is sent as "equalizer=1:2:3:4:5:6:7:8:9:10".
                SendCommand("af_add equalizer=" & Replace(value.ToString, ",", ":"))
            End If
            _AudioEqualizer = value
        End Set
    End Property
    ''' <summary>
    ''' Sets additional audio filters
    ''' </summary>
    ''' <remarks></remarks>
    Public Property AudioFilter() As String
        Get
            Return _AudioFilter
        End Get
        Set(ByVal value As String)
            ' Read only by Play, which adds it after scaletempo when the player starts.
            _AudioFilter = value
        End Set
    End Property
    ''' <summary>
    ''' 更換聲道音訊輸出模式
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Channels() As ChannelsType
        Get
            Return _Channels
        End Get
        Set(ByVal value As ChannelsType)
            ' The filter of the previous channel mode is removed first (Stereo adds none); the
            ' equalizer stays.
            SendCommand("af_del pan,karaoke,extrastereo")
            Select Case value
                ' pan=2 with four gains of 0.5 mixes the two input channels equally into each of
                ' the two outputs.
                Case PlayerControl.ChannelsType.Mono : SendCommand("af_add pan=2:0.5:0.5:0.5:0.5")
                Case PlayerControl.ChannelsType.Karaoke : SendCommand("af_add karaoke")
                Case PlayerControl.ChannelsType.ExtraStereo : SendCommand("af_add extrastereo")
            End Select
            _Channels = value
        End Set
    End Property
    Public Property Speed() As SpeedMode
        Get
            Return _Speed
        End Get
        Set(ByVal value As SpeedMode)
            ' A value outside the three modes sends nothing but is still stored.
            Select Case value
                Case PlayerControl.SpeedMode.Low : SendCommand("speed_mult 0.8")
                Case PlayerControl.SpeedMode.Normal : SendCommand("speed_mult 1.0")
                Case PlayerControl.SpeedMode.Fast : SendCommand("speed_mult 1.25")
            End Select
            _Speed = value
        End Set
    End Property

    Public Property Status() As PlayStatus
        Get
            Return _Status
        End Get
        Set(ByVal value As PlayStatus)
            ' A plain store: SendCommand reads it to decide whether to send, so setting it from
            ' outside changes which commands reach the player.
            _Status = value
        End Set
    End Property
    Public Property VideoOutputDriver() As VideoDrivers
        Get
            Return _VideoOutputDriver
        End Get
        Set(ByVal value As VideoDrivers)
            ' Read only by Play; Load resets it to OpenGL.
            _VideoOutputDriver = value
        End Set
    End Property
    Public Property AudioOutputDriver() As AudioDrivers
        Get
            Return _AudioOutputDriver
        End Get
        Set(ByVal value As AudioDrivers)
            ' Read only by Play; Load resets it to Win32.
            _AudioOutputDriver = value
        End Set
    End Property
    Public Property CPUThreads() As Integer
        Get
            Return _CPUThreads
        End Get
        Set(ByVal value As Integer)
            ' Load sets it to 4 on every call.
            _CPUThreads = value
        End Set
    End Property
    Public Property MediaFile() As String
        Get
            Return _MediaFile
        End Get
        Set(ByVal value As String)
            ' Set by Load: a file path for audio and video, a title id for discs; Play puts it
            ' into the command line.
            _MediaFile = value
        End Set
    End Property

#End Region
End Class
