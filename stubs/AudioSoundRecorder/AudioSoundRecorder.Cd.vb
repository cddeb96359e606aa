' Stands in for the CD members of the audio recorder control (used by 004_CDRipper).
' The CD drive is a device: its plain stand-in is one drive (letter D) whose disc is the audio files of the
' folder CdDriveFolder, one track each in name order, with their real lengths (ffprobe). No folder set means
' no drive; a missing folder, or one without audio files, means no disc. Eject opens the tray (no disc until
' it is closed again). Ripping decodes the track's file as CD audio and encodes it with ffmpeg to the chosen
' format. The CD database can't be had: its replacement answers from the tags of the disc's own files
' (artist, album, title, genre, date) and answers "not found" when they carry none; the cover picture is an
' image file in the disc folder, where there is one.
Imports System.IO
Imports System.Threading

Namespace AudioSoundRecorder

    Public Enum enumCdStatus
        nomedia = 0
        cdsStopped = 1
        cdsPaused = 2
        cdsEmpty = 3
        cdsPlaying = 4
    End Enum

    Public Enum enumCdActions
        cdaOpen = 0
        cdaClose = 1
        cdaStop = 2
    End Enum

    Public Enum enumCdCoverSizes
        COVER_SIZE_SMALL = 0
        COVER_SIZE_MEDIUM = 1
        COVER_SIZE_LARGE = 2
    End Enum

    Public Enum enumCddbAlbumInfo
        Author = 0
        Album = 1
        Genre = 2
        Year = 3
    End Enum

    Partial Public Class CdPlayerEventArgs
        Inherits EventArgs
        Public nCdDriveIndex As Short
    End Class

    Partial Public Class CdPlayerStatusChangedEventArgs
        Inherits CdPlayerEventArgs
    End Class

    Partial Public Class CddbInfoEventArgs
        Inherits CdPlayerEventArgs
        Public bSuccess As Boolean
    End Class

    Partial Public Class CddbServersListAvailableEventArgs
        Inherits EventArgs
        Public nServersCount As Short
    End Class

    Partial Public Class CdCoverPictureFileAvailableExEventArgs
        Inherits CdPlayerEventArgs
        Public nSize As enumCdCoverSizes
    End Class

    Partial Public Class CdRippingPercEventArgs
        Inherits CdPlayerEventArgs
        Public nCdRippingPercentage As Integer
    End Class

    Partial Public Class CdRippingEventArgs
        Inherits CdPlayerEventArgs
    End Class

    Partial Public Class AudioSoundRecorder

        Public Event CdPlayerStatusChanged(sender As Object, e As CdPlayerStatusChangedEventArgs)
        Public Event CddbServersListAvailable(sender As Object, e As CddbServersListAvailableEventArgs)
        Public Event CddbAlbumInfoAvailable(sender As Object, e As CddbInfoEventArgs)
        Public Event CdCoverPictureFileAvailableEx(sender As Object, e As CdCoverPictureFileAvailableExEventArgs)
        Public Event CdRippingPercentage(sender As Object, e As CdRippingPercEventArgs)
        Public Event CdRippingTrackExtractPercentage(sender As Object, e As CdRippingPercEventArgs)
        Public Event CdRippingNormalizePercentage(sender As Object, e As CdRippingPercEventArgs)
        Public Event CdRippingEncodePercentage(sender As Object, e As CdRippingPercEventArgs)
        Public Event CdRippingStarted(sender As Object, e As CdRippingEventArgs)
        Public Event CdRippingStopped(sender As Object, e As CdRippingEventArgs)

        ''' <summary>The folder whose audio files are the disc in the stand-in drive ("" = no drive).</summary>
        Public Property CdDriveFolder As String = ""
        Public Property UseCddbInfo As Boolean

        Private Shared ReadOnly AudioExtensions As String() = {".wav", ".mp3", ".flac", ".ogg", ".oga", ".m4a", ".aac", ".wma", ".aif", ".aiff", ".opus"}
        Private Shared ReadOnly CoverExtensions As String() = {".jpg", ".jpeg", ".png", ".bmp"}

        ' One track of the disc: its file, length and tags.
        Private Class CdTrack
            Public File As String
            Public Seconds As Integer
            Public Tags As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        End Class

        Private TrayOpen As Boolean
        Private DiscKey As String = Nothing
        Private Disc As New List(Of CdTrack)
        Private LastStatus As Integer = -1
        Private WithEvents DetectionTimer As System.Windows.Forms.Timer
        Private RipProcess As Process
        Private RipOutput As String
        Private RipCancelled As Boolean

        Private ReadOnly Property HasDrive As Boolean
            Get
                Return Not String.IsNullOrEmpty(CdDriveFolder)
            End Get
        End Property

        ' The audio files of the disc folder, in name order ("" when there is no disc).
        Private Function DiscFiles() As String()
            If TrayOpen OrElse Not HasDrive OrElse Not Directory.Exists(CdDriveFolder) Then Return New String() {}
            Dim Files As String() = Directory.GetFiles(CdDriveFolder).Where(Function(f) AudioExtensions.Contains(Path.GetExtension(f).ToLowerInvariant())).ToArray()
            Array.Sort(Files, StringComparer.OrdinalIgnoreCase)
            Return Files
        End Function

        ' Reads the disc again when its files changed: lengths and tags from ffprobe.
        Private Function ReadDisc() As List(Of CdTrack)
            Dim Files As String() = DiscFiles()
            Dim Key As String = String.Join("|", Files.Select(Function(f) f & ":" & New FileInfo(f).Length & ":" & File.GetLastWriteTimeUtc(f).Ticks))
            If Key <> DiscKey Then
                Dim Tracks As New List(Of CdTrack)
                For Each FileName As String In Files
                    Dim Track As New CdTrack With {.File = FileName}
                    ' Ogg keeps its tags in the audio stream; ffprobe prints them before the format's, which win.
                    For Each Line As String In RunProgram("ffprobe", "-v error -select_streams a:0 -show_entries format=duration:format_tags:stream_tags -of default=nw=1 " & Quote(FileName)).Split(New Char() {ChrW(10), ChrW(13)}, StringSplitOptions.RemoveEmptyEntries)
                        Dim Pair As String() = Line.Split(New Char() {"="c}, 2)
                        If Pair.Length < 2 Then Continue For
                        If Pair(0) = "duration" Then
                            Dim Seconds As Double
                            If Double.TryParse(Pair(1), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Seconds) Then Track.Seconds = CInt(Math.Round(Seconds))
                        ElseIf Pair(0).StartsWith("TAG:", StringComparison.OrdinalIgnoreCase) Then
                            Track.Tags(Pair(0).Substring(4)) = Pair(1).Trim()
                        End If
                    Next
                    Tracks.Add(Track)
                Next
                Disc = Tracks
                DiscKey = Key
            End If
            Return Disc
        End Function

        Private Shared Function Quote(Text As String) As String
            Return """" & Text.Replace("\", "\\").Replace("""", "\""") & """"
        End Function

        Private Shared Function RunProgram(FileName As String, Arguments As String) As String
            Dim Info As New ProcessStartInfo(FileName, Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .CreateNoWindow = True}
            Using Program As Process = Process.Start(Info)
                Dim Output As String = Program.StandardOutput.ReadToEnd()
                Program.WaitForExit()
                Return Output
            End Using
        End Function

        ' A path the code builds with "\" separators, made fit for this system.
        Private Shared Function LocalPath(FileName As String) As String
            Return If(Path.DirectorySeparatorChar = "/"c, FileName.Replace("\", "/"), FileName)
        End Function

        Private Function Track(nCdDriveIndex As Short, nTrack As Short) As CdTrack
            Dim Tracks As List(Of CdTrack) = ReadDisc()
            If nCdDriveIndex <> 0 OrElse nTrack < 1 OrElse nTrack > Tracks.Count Then Return Nothing
            Return Tracks(nTrack - 1)
        End Function

        Private Function Tag(Item As CdTrack, ParamArray Names As String()) As String
            If Item Is Nothing Then Return ""
            For Each Name As String In Names
                If Item.Tags.ContainsKey(Name) AndAlso Item.Tags(Name) <> "" Then Return Item.Tags(Name)
            Next
            Return ""
        End Function

        ' Raises an event on the thread of the control's window (the form's), or here when it has none.
        Private Sub RaiseOnWindow(Action As Action)
            If IsHandleCreated Then BeginInvoke(Action) Else Action()
        End Sub

#Region "Drives and disc"
        Public Function InitCDInfo() As enumErrorCodes
            Return enumErrorCodes.Success
        End Function

        Public Function GetCDInfoCount() As Short
            Return CShort(If(HasDrive, 1, 0))
        End Function

        Public Function GetCDInfoDriveLetter(nIndex As Short) As String
            Return "D"
        End Function

        Public Function ReleaseCDInfo() As enumErrorCodes
            Return enumErrorCodes.Success
        End Function

        ''' <summary>While True, the drive is watched (each second) and a change of its status is raised.</summary>
        Public Property EnableCDAutoDetection As Boolean
            Get
                Return DetectionTimer IsNot Nothing
            End Get
            Set(value As Boolean)
                If value AndAlso DetectionTimer Is Nothing Then
                    DetectionTimer = New System.Windows.Forms.Timer With {.Interval = 1000, .Enabled = True}
                ElseIf Not value AndAlso DetectionTimer IsNot Nothing Then
                    DetectionTimer.Dispose()
                    DetectionTimer = Nothing
                End If
            End Set
        End Property

        Private Sub DetectionTimer_Tick(sender As Object, e As EventArgs) Handles DetectionTimer.Tick
            CheckStatus()
        End Sub

        ' Raises CdPlayerStatusChanged when the status changed; a disc just read is then looked up
        ' (CddbServersListAvailable: one server, the disc's own tags).
        Private Sub CheckStatus()
            Dim OldKey As String = DiscKey
            Dim Status As enumCdStatus = CdGetStatus(0)
            If Status = LastStatus AndAlso OldKey = DiscKey Then Exit Sub
            LastStatus = Status
            RaiseEvent CdPlayerStatusChanged(Me, New CdPlayerStatusChangedEventArgs With {.nCdDriveIndex = 0})
            If Status = enumCdStatus.cdsStopped Then RaiseEvent CddbServersListAvailable(Me, New CddbServersListAvailableEventArgs With {.nServersCount = 1})
        End Sub

        Public Function GetCDDiskStatus(nCdDriveIndex As Short) As enumCdStatus
            Return CdGetStatus(nCdDriveIndex)
        End Function

        Public Function CdGetStatus(nCdDriveIndex As Short) As enumCdStatus
            If TrayOpen OrElse ReadDisc().Count = 0 Then Return enumCdStatus.cdsEmpty
            Return enumCdStatus.cdsStopped
        End Function

        Public Function CdRemoveTraysStatus() As enumErrorCodes
            Return enumErrorCodes.Success
        End Function

        ''' <summary>Opens or closes the tray, or stops the drive.</summary>
        Public Function CdPerformAction(nCdDriveIndex As Short, nAction As enumCdActions) As enumErrorCodes
            If Not HasDrive OrElse nCdDriveIndex <> 0 Then Return enumErrorCodes.ERR_INVALID_PARAMETER
            Select Case nAction
                Case enumCdActions.cdaOpen
                    CdRippingStop()
                    TrayOpen = True
                Case enumCdActions.cdaClose
                    TrayOpen = False
                Case enumCdActions.cdaStop
                    CdRippingStop()
            End Select
            CheckStatus()
            Return enumErrorCodes.Success
        End Function

        Public Function CdActionEx(nCdDriveIndex As Short, nAction As enumCdActions) As enumErrorCodes
            Return CdPerformAction(nCdDriveIndex, nAction)
        End Function

        ''' <summary>The number of tracks, or ERR_CD_NOT_READY (-36) when there is no disc.</summary>
        Public Function CdGetNumberOfTracks(nCdDriveIndex As Short) As Short
            If nCdDriveIndex <> 0 OrElse CdGetStatus(nCdDriveIndex) <> enumCdStatus.cdsStopped Then Return CShort(enumErrorCodes.ERR_CD_NOT_READY)
            Return CShort(ReadDisc().Count)
        End Function

        ''' <summary>The length of a track in seconds.</summary>
        Public Function GetCdTrackDuration(nCdDriveIndex As Short, nTrack As Short) As Integer
            Dim Item As CdTrack = Track(nCdDriveIndex, nTrack)
            Return If(Item Is Nothing, 0, Item.Seconds)
        End Function

        Public Function GetCdTrackPathname(nCdDriveIndex As Short, nTrack As Short) As String
            Return GetCDInfoDriveLetter(nCdDriveIndex) & ":\Track" & nTrack.ToString("00") & ".cda"
        End Function
#End Region

#Region "CD database"
        Public Function CddbAlbumInfoGet(nCdDriveIndex As Short, nServerIndex As Short) As enumErrorCodes
            Dim Tracks As List(Of CdTrack) = ReadDisc()
            Dim Found As Boolean = Tracks.Any(Function(t) Tag(t, "artist", "album_artist", "album", "title") <> "")
            RaiseEvent CddbAlbumInfoAvailable(Me, New CddbInfoEventArgs With {.nCdDriveIndex = nCdDriveIndex, .bSuccess = Found})
            If Found AndAlso GetCdCoverPictureFileName(nCdDriveIndex, enumCdCoverSizes.COVER_SIZE_LARGE) <> "" Then
                RaiseEvent CdCoverPictureFileAvailableEx(Me, New CdCoverPictureFileAvailableExEventArgs With {.nCdDriveIndex = nCdDriveIndex, .nSize = enumCdCoverSizes.COVER_SIZE_LARGE})
            End If
            Return If(Found, enumErrorCodes.Success, enumErrorCodes.ERR_GENERIC)
        End Function

        Public Function CddbGetAlbumInfo(nCdDriveIndex As Short, nInfo As enumCddbAlbumInfo) As String
            Dim First As CdTrack = Track(nCdDriveIndex, 1)
            Select Case nInfo
                Case enumCddbAlbumInfo.Author : Return Tag(First, "album_artist", "artist")
                Case enumCddbAlbumInfo.Album : Return Tag(First, "album")
                Case enumCddbAlbumInfo.Genre : Return Tag(First, "genre")
                Case Else : Return Strings.Left(Tag(First, "date", "year"), 4)
            End Select
        End Function

        Public Function CddbGetTrackTitle(nCdDriveIndex As Short, nTrack As Short) As String
            Dim Item As CdTrack = Track(nCdDriveIndex, nTrack)
            Return If(Tag(Item, "title") <> "" Or Item Is Nothing, Tag(Item, "title"), Path.GetFileNameWithoutExtension(Item.File))
        End Function

        ''' <summary>An image file in the disc folder, or "".</summary>
        Public Function GetCdCoverPictureFileName(nCdDriveIndex As Short, nSize As enumCdCoverSizes) As String
            If DiscFiles().Length = 0 Then Return ""
            Dim Images As String() = Directory.GetFiles(CdDriveFolder).Where(Function(f) CoverExtensions.Contains(Path.GetExtension(f).ToLowerInvariant())).ToArray()
            Array.Sort(Images, StringComparer.OrdinalIgnoreCase)
            Return If(Images.Length = 0, "", Images(0))
        End Function
#End Region

#Region "Ripping"
        Public Function CdRippingNormalizationEnable(bEnable As Boolean, fNormalizeLevel As Single, fMinLevel As Single, fMaxLevel As Single) As enumErrorCodes
            Return If(bEnable, enumErrorCodes.ERR_INVALID_PARAMETER, enumErrorCodes.Success)
        End Function

        ''' <summary>Rips one track to a file in the format EncodeFormats.ForCdRipping; raises the started,
        ''' percentage and stopped events.</summary>
        Public Function CdRippingStart(nCdDriveIndex As Short, nTrack As Short, strOutputPathname As String) As enumErrorCodes
            Dim Item As CdTrack = If(CdGetStatus(nCdDriveIndex) = enumCdStatus.cdsStopped, Track(nCdDriveIndex, nTrack), Nothing)
            If Item Is Nothing OrElse RipProcess IsNot Nothing Then Return enumErrorCodes.ERR_CD_NOT_READY
            RipOutput = LocalPath(strOutputPathname)
            RipCancelled = False
            Dim Arguments As String = "-y -nostdin -v error -i " & Quote(Item.File) & " -vn -ar 44100 -ac 2 -map_metadata " & If(UseCddbInfo, "0", "-1") & " " &
                EncodeFormats.FfmpegArguments(EncodeFormats.ForCdRipping) & " -progress pipe:1 " & Quote(RipOutput)
            Dim Program As Process = Process.Start(New ProcessStartInfo("ffmpeg", Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .CreateNoWindow = True})
            RipProcess = Program
            RaiseEvent CdRippingStarted(Me, New CdRippingEventArgs With {.nCdDriveIndex = nCdDriveIndex})
            Dim Length As Double = Math.Max(Item.Seconds, 1) * 1000000.0
            ' ffmpeg's progress lines are read until it ends; then the stopped event follows.
            Dim Reader As New Thread(
                Sub()
                    Dim Line As String = Program.StandardOutput.ReadLine()
                    While Line IsNot Nothing
                        Dim Done As Double
                        If Line.StartsWith("out_time_ms=") AndAlso Double.TryParse(Line.Substring(12), Done) Then
                            Dim Args As New CdRippingPercEventArgs With {.nCdDriveIndex = nCdDriveIndex, .nCdRippingPercentage = CInt(Math.Min(100, Math.Max(0, Done * 100 / Length)))}
                            RaiseOnWindow(Sub() RaiseEvent CdRippingPercentage(Me, Args))
                        End If
                        Line = Program.StandardOutput.ReadLine()
                    End While
                    Program.WaitForExit()
                    If (RipCancelled OrElse Program.ExitCode <> 0) AndAlso File.Exists(RipOutput) Then File.Delete(RipOutput)
                    Program.Dispose()
                    RipProcess = Nothing
                    RaiseOnWindow(Sub() RaiseEvent CdRippingStopped(Me, New CdRippingEventArgs With {.nCdDriveIndex = nCdDriveIndex}))
                End Sub) With {.IsBackground = True}
            Reader.Start()
            Return enumErrorCodes.Success
        End Function

        ''' <summary>Cancels the rip under way; its partial file is removed and CdRippingStopped is raised.</summary>
        Public Function CdRippingStop() As enumErrorCodes
            Dim Program As Process = RipProcess
            If Program IsNot Nothing Then
                RipCancelled = True
                Try
                    Program.Kill()
                Catch ex As InvalidOperationException
                End Try
            End If
            Return enumErrorCodes.Success
        End Function

        Private Sub OnCdStopping()
            CdRippingStop()
        End Sub
#End Region

    End Class

End Namespace
