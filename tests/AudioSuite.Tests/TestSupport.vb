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
