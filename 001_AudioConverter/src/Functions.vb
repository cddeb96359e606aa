''' <summary>
''' Free functions and names the converter, the editor and the file list call: the host programs
''' (looked up on the PATH, so IO.Path.Combine with the program folder keeps their full path), file
''' name parts and value parsing.
''' </summary>
Module Functions

    Public ReadOnly Prog_Name As String = HostProgram("mplayer")
    Public ReadOnly BD_Name As String = HostProgram("mplayer")
    Public ReadOnly MEncoder_Name As String = HostProgram("mencoder")
    Public ReadOnly MEncoderBD_Name As String = HostProgram("mencoder")
    Public ReadOnly FFmpeg_Name As String = HostProgram("ffmpeg")
    Public ReadOnly FFprobe_Name As String = HostProgram("ffprobe")

    ''' <summary>The full path of a program found on the PATH, else its bare name.</summary>
    Public Function HostProgram(ByVal Name As String) As String
        For Each Folder As String In Split(Environment.GetEnvironmentVariable("PATH") & "", IO.Path.PathSeparator)
            For Each Candidate As String In {Name, Name & ".exe"}
                If Folder <> "" AndAlso IO.File.Exists(IO.Path.Combine(Folder, Candidate)) Then Return IO.Path.Combine(Folder, Candidate)
            Next
        Next
        Return Name
    End Function

    Public Function GetFileExt(ByVal FilePath As String) As String
        Return IO.Path.GetExtension(FilePath)
    End Function

    Public Function GetFileNameWithOutExt(ByVal FilePath As String) As String
        Return IO.Path.GetFileNameWithoutExtension(FilePath)
    End Function

    ''' <summary>The path of a file name in a folder.</summary>
    Public Function GetNewDirectory(ByVal Folder As String, ByVal FileName As String) As String
        Return IO.Path.Combine(Folder, FileName)
    End Function

    Public Function Get_CurDirectory() As String
        Return Environment.CurrentDirectory
    End Function

    ''' <summary>A bare drive ("C:") becomes its root folder ("C:\"); other paths stay.</summary>
    Public Function Convert_DriveLetterToFolderPath(ByVal DrivePath As String) As String
        If DrivePath.EndsWith(":") Then Return DrivePath & IO.Path.DirectorySeparatorChar
        Return DrivePath
    End Function

    ''' <summary>Seconds written with a decimal point ("12.345"), whatever the culture.</summary>
    Public Function Convert_DecimalSecsFromString(ByVal Seconds As String) As Double
        Return Val(Trim(Seconds))
    End Function

    ''' <summary>The number of an equalizer band, written "value" or "name=value".</summary>
    Public Function Glob_GetValue(ByVal Text As String) As Double
        Return Val(Trim(Mid(Text, InStr(Text, "=") + 1)))
    End Function

    ''' <summary>The media information marks a seekable file with 1 (ID_SEEKABLE=1).</summary>
    Public Function Seekable(ByVal Value As String) As Boolean
        Return Trim(Value) = "1"
    End Function

    ''' <summary>Brings the main window back to the front when the editor closes (if there is one).</summary>
    Public Sub RestoreMainForm()
        If My.Forms.m_FrmMain Is Nothing OrElse My.Forms.m_FrmMain.IsDisposed Then Return
        If My.Forms.FrmMain.WindowState = FormWindowState.Minimized Then My.Forms.FrmMain.WindowState = FormWindowState.Normal
        My.Forms.FrmMain.Activate()
    End Sub

    ''' <summary>Signals a failed action on the main window.</summary>
    Public Sub FrmMain_Error()
        Media.SystemSounds.Hand.Play()
    End Sub

End Module

''' <summary>
''' Text written as hexadecimal byte pairs ("4572726F72" for "Error"); any other text stays as it is.
''' </summary>
Module Crypt
    Public Function FromHex(ByVal HexText As String) As String
        Dim Text As String = Trim(HexText)
        If Text = "" OrElse Text.Length Mod 2 <> 0 OrElse Not Text.All(AddressOf Uri.IsHexDigit) Then Return HexText
        Dim Bytes(Text.Length \ 2 - 1) As Byte
        For i As Integer = 0 To Bytes.Length - 1
            Bytes(i) = Convert.ToByte(Text.Substring(i * 2, 2), 16)
        Next
        Return System.Text.Encoding.UTF8.GetString(Bytes)
    End Function
End Module

Partial Module MediaTools
    ''' <summary>The channel modes an audio edit stores (PlayerControl.ChannelsType names).</summary>
    Public Class AudioChannels_Type
        Public Const Stereo As String = "Stereo"
        Public Const Mono As String = "Mono"
        Public Const Karaoke As String = "Karaoke"
        Public Const ExtraStereo As String = "ExtraStereo"
    End Class
End Module
