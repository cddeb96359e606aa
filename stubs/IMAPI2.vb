' Stands in for IMAPI2 (Windows' disc burning COM interfaces, imapi2.dll), namespace IMAPI2.Interop,
' with only the members CDBurner's FrmBurnAudioCD calls: the recorder list (MsftDiscMaster2), a
' recorder (MsftDiscRecorder2) and the track-at-once audio writer (MsftDiscFormat2TrackAtOnce).
' The CD recorder is a device and is not rebuilt: the plain stand-in presents one recorder that always
' holds a blank audio CD (80 minutes). Writing a track stores its CD audio (44.1 kHz, 16-bit, stereo)
' as TrackNN.wav in the folder named by the setting CDRecorderFolder (appSettings of the program's
' .config file; when empty, "CD Recorder" in the user's music folder). PrepareMedia blanks the disc
' (removes the Track*.wav of the last burn). The writer goes at the pace of a 24x recorder and raises
' Update, as IMAPI2 does, for each block of sectors written.
Imports System.IO

Namespace IMAPI2.Interop

    Public Enum IMAPI_FORMAT2_TAO_WRITE_ACTION
        IMAPI_FORMAT2_TAO_WRITE_ACTION_UNKNOWN = 0
        IMAPI_FORMAT2_TAO_WRITE_ACTION_PREPARING = 1
        IMAPI_FORMAT2_TAO_WRITE_ACTION_WRITING = 2
        IMAPI_FORMAT2_TAO_WRITE_ACTION_FINISHING = 3
        IMAPI_FORMAT2_TAO_WRITE_ACTION_VERIFYING = 4
    End Enum

    ''' <summary>The recorders of the machine, by unique id: the stand-in has one.</summary>
    Partial Public Class MsftDiscMaster2
        Implements IEnumerable

        Friend Const StandInRecorderId As String = "{STAND-IN-CD-RECORDER}"

        Public ReadOnly Property IsSupportedEnvironment As Boolean
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return 1
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return New String() {StandInRecorderId}.GetEnumerator()
        End Function
    End Class

    Partial Public Class MsftDiscRecorder2
        Private RecorderId As String

        Public Sub InitializeDiscRecorder(ByVal recorderUniqueId As String)
            If recorderUniqueId <> MsftDiscMaster2.StandInRecorderId Then Throw New ArgumentException("No recorder with the id " & recorderUniqueId)
            RecorderId = recorderUniqueId
        End Sub

        Public ReadOnly Property ActiveDiscRecorder As String
            Get
                Return RecorderId
            End Get
        End Property

        Public ReadOnly Property VendorId As String
            Get
                Return "STAND-IN"
            End Get
        End Property

        Public ReadOnly Property ProductId As String
            Get
                Return "CD-R Recorder"
            End Get
        End Property

        ''' <summary>Where the recorder's disc is: the folder its tracks are written to.</summary>
        Public ReadOnly Property VolumePathNames As String()
            Get
                Dim Folder As String = System.Configuration.ConfigurationManager.AppSettings("CDRecorderFolder")
                If String.IsNullOrEmpty(Folder) Then Folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyMusic), "CD Recorder")
                Return New String() {Folder}
            End Get
        End Property
    End Class

    Partial Public Class IDiscFormat2TrackAtOnceEventArgs
        Public CurrentAction As IMAPI_FORMAT2_TAO_WRITE_ACTION
        Public CurrentTrackNumber, ElapsedTime, RemainingTime As Integer
        Public StartLba, SectorCount, LastReadLba, LastWrittenLba As Integer
        Public TotalSystemBuffer, UsedSystemBuffer, FreeSystemBuffer As Integer
    End Class

    Public Delegate Sub DiscFormat2TrackAtOnce_EventHandler(ByVal sender As Object, ByVal progress As Object)

    ''' <summary>Writes audio tracks track-at-once onto the recorder's disc.</summary>
    Partial Public Class MsftDiscFormat2TrackAtOnce
        Public Const SectorSize As Integer = 2352
        Public Const DiscSectors As Integer = 80 * 60 * 75
        ' 24x: 24 times the 75 sectors a second of playing.
        Private Const SectorsPerSecond As Integer = 24 * 75

        Public Event Update As DiscFormat2TrackAtOnce_EventHandler

        Public Property Recorder As MsftDiscRecorder2
        Public Property ClientName As String
        Private Folder As String
        Private WrittenSectors As Integer
        Private TrackNumber As Integer
        Private Cancelled As Boolean

        Public Function IsRecorderSupported(ByVal discRecorder As MsftDiscRecorder2) As Boolean
            Return discRecorder IsNot Nothing AndAlso discRecorder.ActiveDiscRecorder = MsftDiscMaster2.StandInRecorderId
        End Function

        ''' <summary>The stand-in recorder always holds a blank CD.</summary>
        Public Function IsCurrentMediaSupported(ByVal discRecorder As MsftDiscRecorder2) As Boolean
            Return IsRecorderSupported(discRecorder)
        End Function

        Public ReadOnly Property FreeSectorsOnMedia As Integer
            Get
                Return DiscSectors - WrittenSectors
            End Get
        End Property

        Public Sub PrepareMedia()
            If Not IsRecorderSupported(Recorder) Then Throw New InvalidOperationException("No recorder")
            Folder = Recorder.VolumePathNames(0)
            Directory.CreateDirectory(Folder)
            For Each OldTrack As String In Directory.GetFiles(Folder, "Track*.wav")
                File.Delete(OldTrack)
            Next
            WrittenSectors = 0
            TrackNumber = 0
        End Sub

        ''' <summary>data holds CD audio samples (44.1 kHz, 16-bit, stereo); the last sector is padded with silence.</summary>
        Public Sub AddAudioTrack(ByVal data As Stream)
            If Folder Is Nothing Then Throw New InvalidOperationException("PrepareMedia was not called")
            Cancelled = False
            TrackNumber += 1
            Dim Sectors As Integer = CInt((data.Length - data.Position + SectorSize - 1) \ SectorSize)
            If Sectors > FreeSectorsOnMedia Then Throw New IOException("The track does not fit on the disc")
            Dim TrackFile As String = Path.Combine(Folder, "Track" & TrackNumber.ToString("00") & ".wav")
            Dim Progress As New IDiscFormat2TrackAtOnceEventArgs With {.CurrentTrackNumber = TrackNumber, .StartLba = WrittenSectors, .SectorCount = Sectors, .TotalSystemBuffer = SectorSize * SectorsPerSecond}
            Dim Started As Date = Date.Now
            Using Output As New BinaryWriter(File.Create(TrackFile))
                WriteWaveHeader(Output, CLng(Sectors) * SectorSize)
                Dim Block(SectorSize * (SectorsPerSecond \ 10) - 1) As Byte
                Dim Done As Integer = 0
                While Done < Sectors
                    If Cancelled Then
                        Output.Close()
                        File.Delete(TrackFile)
                        Throw New OperationCanceledException("The track was cancelled")
                    End If
                    Array.Clear(Block, 0, Block.Length)
                    Dim Count As Integer = Math.Min(Block.Length \ SectorSize, Sectors - Done)
                    ReadFull(data, Block, Count * SectorSize)
                    Output.Write(Block, 0, Count * SectorSize)
                    Done += Count
                    ' Keeps the pace of the recorder: a tenth of a second for each block.
                    Threading.Thread.Sleep(Math.Max(0, CInt(Started.AddSeconds(Done / SectorsPerSecond).Subtract(Date.Now).TotalMilliseconds)))
                    Progress.CurrentAction = IMAPI_FORMAT2_TAO_WRITE_ACTION.IMAPI_FORMAT2_TAO_WRITE_ACTION_WRITING
                    Progress.LastReadLba = WrittenSectors + Done
                    Progress.LastWrittenLba = WrittenSectors + Done
                    Progress.ElapsedTime = CInt(Date.Now.Subtract(Started).TotalSeconds)
                    Progress.RemainingTime = (Sectors - Done) \ SectorsPerSecond
                    RaiseEvent Update(Me, Progress)
                End While
            End Using
            WrittenSectors += Sectors
        End Sub

        ''' <summary>Called from an Update handler: the track being written stops and is removed.</summary>
        Public Sub CancelAddTrack()
            Cancelled = True
        End Sub

        Public Sub ReleaseMedia()
            Folder = Nothing
        End Sub

        Private Shared Sub ReadFull(ByVal data As Stream, ByVal buffer As Byte(), ByVal count As Integer)
            Dim Offset As Integer = 0
            While Offset < count
                Dim Read As Integer = data.Read(buffer, Offset, count - Offset)
                If Read <= 0 Then Exit While
                Offset += Read
            End While
        End Sub

        Private Shared Sub WriteWaveHeader(ByVal Output As BinaryWriter, ByVal DataBytes As Long)
            Output.Write(Text.Encoding.ASCII.GetBytes("RIFF"))
            Output.Write(CInt(36 + DataBytes))
            Output.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            Output.Write(16)
            Output.Write(CShort(1))
            Output.Write(CShort(2))
            Output.Write(44100)
            Output.Write(44100 * 4)
            Output.Write(CShort(4))
            Output.Write(CShort(16))
            Output.Write(Text.Encoding.ASCII.GetBytes("data"))
            Output.Write(CInt(DataBytes))
        End Sub
    End Class

End Namespace
