Imports System.Net
Imports System.Reflection

' What several test classes use: pumping window messages, answering a dialog, raising an event, a free port.
Friend Module TestSupport

    Sub Wait(Milliseconds As Integer)
        Dim Until As Date = Now.AddMilliseconds(Milliseconds)
        While Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ' Runs Action on the first visible form of that type name (its class name; "MessageBoxForm" for a message box
    ' under Mono) as soon as it shows, while the caller's modal loop runs.
    Function Answer(TypeName As String, Action As Action(Of Form)) As Timer
        Dim Tick As New Timer With {.Interval = 100}
        AddHandler Tick.Tick, Sub()
                                  For Each Open As Form In Application.OpenForms
                                      If Open.GetType.Name = TypeName AndAlso Open.Visible Then
                                          Tick.Stop()
                                          Action(Open)
                                          Exit For
                                      End If
                                  Next
                              End Sub
        Tick.Start()
        Return Tick
    End Function

    ' Raises a control's event as the window system would (OnActivated, OnKeyDown, ...).
    Sub Raise(Target As Control, Method As String, Args As EventArgs)
        Target.GetType.GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {Args.GetType}, Nothing).Invoke(Target, {Args})
    End Sub

    ' What a program prints on its standard output (VIDEO_FORMAT for dvdauthor).
    Function Tool(Name As String, Arguments As String) As String
        Dim Start As New ProcessStartInfo(Name, Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Start.EnvironmentVariables("VIDEO_FORMAT") = "PAL"
        Using P As Process = Process.Start(Start)
            P.StandardError.ReadToEndAsync()
            Dim Output As String = P.StandardOutput.ReadToEnd()
            P.WaitForExit()
            Return Output
        End Using
    End Function

    ' An address on a free port of 127.0.0.1.
    Function FreeAddress() As String
        Dim Port As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Port.Start()
        FreeAddress = "http://127.0.0.1:" & CType(Port.LocalEndpoint, IPEndPoint).Port & "/"
        Port.Stop()
    End Function

    ' A converter set up for one row's media information and a preset's row as FrmMain.StartConversion sets it; the
    ' caller sets the pass count and the output file name.
    Function Prepared(Data As String, Row As DataRow) As AudioConverter.ConverterControl
        Dim Converter As New AudioConverter.ConverterControl()
        With Converter
            .ResetAll()
            .Input_FormatType = AudioConverter.MediaTools.GetMediaType(Data)
            .Input_FileName = AudioConverter.MediaTools.GetMediaInfo(Data, AudioConverter.MediaTools.MediaInfoType.SOURCE_MEDIA_PATH, "")
            .Input_DiscTitle = CInt(CDbl(AudioConverter.MediaTools.GetMediaInfo(Data, AudioConverter.MediaTools.MediaInfoType.DVD_CURRENT_TITLE, "")))
            .Input_Length = CDbl(AudioConverter.MediaTools.GetMediaInfo(Data, If(.Input_FormatType = AudioConverter.ConverterControl.InputTypeName.IsDVD, AudioConverter.MediaTools.MediaInfoType.DVD_TITLE_LENGTH, AudioConverter.MediaTools.MediaInfoType.LENGTH), .Input_DiscTitle.ToString))
            .Input_AudioCodec = AudioConverter.MediaTools.GetMediaInfo(Data, AudioConverter.MediaTools.MediaInfoType.AUDIO_CODEC, "")
            .Input_AudioSampleRate = AudioConverter.MediaTools.GetMediaInfo(Data, AudioConverter.MediaTools.MediaInfoType.AUDIO_RATE, "")
            .Input_AudioBitrate = AudioConverter.MediaTools.GetMediaInfo(Data, AudioConverter.MediaTools.MediaInfoType.AUDIO_BITRATE, "")
            .Input_AudioChannels = AudioConverter.MediaTools.GetMediaInfo(Data, AudioConverter.MediaTools.MediaInfoType.AUDIO_NCH, "")
            .Edit_Trim_Start = CDbl(AudioConverter.MediaTools.GetMediaInfo(Data, AudioConverter.MediaTools.MediaInfoType.EDIT_TRIM_START, ""))
            .Edit_Trim_Duration = CDbl(AudioConverter.MediaTools.GetMediaInfo(Data, AudioConverter.MediaTools.MediaInfoType.EDIT_TRIM_DURATION, ""))
            .Edit_AudioEqualizer = AudioConverter.MediaTools.GetMediaInfo(Data, AudioConverter.MediaTools.MediaInfoType.EDIT_AUDIO_EQ_VALUE, "")
            .Edit_Audio_Volume = CInt(CDbl(AudioConverter.MediaTools.GetMediaInfo(Data, AudioConverter.MediaTools.MediaInfoType.EDIT_AUDIO_VOLUME, "")))
            .Edit_Audio_Channels = AudioConverter.MediaTools.GetMediaInfo(Data, AudioConverter.MediaTools.MediaInfoType.EDIT_AUDIO_CHANNELS, "")
            .Edit_Audio_Selected = AudioConverter.MediaTools.GetMediaInfo(Data, AudioConverter.MediaTools.MediaInfoType.AUDIO_ID, "")
            .Output_FormatType = CStr(Row("FormatSettingType"))
            .Output_FormatTitle = CStr(Row("FormatName"))
            .Output_Format = CStr(Row("FormatName"))
            .Output_AudioCodec = CStr(Row("AudioCodec"))
            .Output_AudioBitrate = CInt(CDbl(Row("AudioBitRate")))
            .Output_AudioChannels = CStr(Row("AudioChannels"))
            .Output_AudioSampleRate = CStr(Row("AudioSampleRate"))
            .Output_AudioBitSize = CInt(CDbl(Row("AudioBitSize")))
        End With
        Return Converter
    End Function

End Module

' The licence server's stand-in on a free port of 127.0.0.1: it refuses the first key it is asked about and
' keeps the query it was asked with.
Friend Class RefusingLicenceServer
    Public ReadOnly Address As String = FreeAddress()
    Public Asked As String
    Private ReadOnly Server As New HttpListener

    Sub New()
        Server.Prefixes.Add(Address)
        Server.Start()
        Server.BeginGetContext(Sub(Result)
                                   Dim Context As HttpListenerContext = Server.EndGetContext(Result)
                                   Asked = Context.Request.Url.Query
                                   Context.Response.OutputStream.Write(Text.Encoding.ASCII.GetBytes("REFUSED"), 0, 7)
                                   Context.Response.Close()
                               End Sub, Nothing)
    End Sub

    Sub [Stop]()
        Server.Stop()
    End Sub
End Class
