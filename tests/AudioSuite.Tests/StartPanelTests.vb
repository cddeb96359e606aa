Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32
Imports Xunit

Public Class StartPanelTests
    ''' <summary>
    ''' HttpListener prefixes end in "/", so Server &amp; Name gives request paths such as
    ''' "/URL_Support?...", which the tests look for.
    ''' </summary>
    Private Shared ReadOnly Server As String = FreeAddress()
    ''' <summary>
    ''' Shared by every test and written from the listener tasks under a lock. It is never cleared,
    ''' so the tests only check that a path is contained in it.
    ''' </summary>
    Private Shared ReadOnly Requests As New List(Of String)

    ' The addresses of the settings point at a listener on this machine that answers every request with Answer.
    Private Shared Function Serve(Answer As String) As HttpListener
        For Each Name In {"URL_Activation", "URL_CheckUpdate", "URL_Support"}
            ' The addresses are overwritten on the launcher's default settings object, in memory.
            StartPanel.My.MySettings.Default(Name) = Server & Name
        Next
        Dim Listener As New HttpListener()
        Listener.Prefixes.Add(Server)
        Listener.Start()
        ' The background loop answers every request with the same UTF-8 body and no content type.
        ' Once the listener is disposed, GetContext throws and the empty Catch ends the loop.
        Tasks.Task.Run(Sub()
                           Try
                               Do
                                   Dim Context = Listener.GetContext()
                                   SyncLock Requests : Requests.Add(Context.Request.Url.PathAndQuery) : End SyncLock
                                   Dim Bytes = Text.Encoding.UTF8.GetBytes(Answer)
                                   Context.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
                                   Context.Response.Close()
                               Loop
                           Catch
                           End Try
                       End Sub)
        Return Listener
    End Function

    ' Runs Action, closes the message box it shows with No/Cancel and returns the box's text.
    Private Shared Function MessageOf(Action As Action) As String
        Dim Message As String = ""
        ' A WinForms timer ticks on the UI thread every 200 ms. Because the message box runs its
        ' own message loop, the tick fires while the box is open, reads its private text field and
        ' closes it. If no box appears, Message stays "".
        Using Closer As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Closer.Tick, Sub()
                                        For Each Box As Form In Application.OpenForms
                                            If Box.GetType().Name = "MessageBoxForm" Then
                                                Message = CStr(Box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Box))
                                                Box.Close()
                                                Exit For
                                            End If
                                        Next
                                    End Sub
            Closer.Start()
            Action()
        End Using
        Return Message
    End Function

    ' Puts a registry value of the launcher back as it was (Nothing: there was none).
    Private Shared Sub Restore(Name As String, Saved As Object)
        ' The "HKEY_CURRENT_USER\" prefix and any trailing "\" are stripped from the settings path
        ' to get the subkey, which CreateSubKey opens or creates. DeleteValue is passed False, so
        ' a missing value raises no error.
        Using Key = Registry.CurrentUser.CreateSubKey(StartPanel.My.MySettings.Default.RegistryPath.Substring("HKEY_CURRENT_USER\".Length).TrimEnd("\"c))
            If Saved Is Nothing Then Key.DeleteValue(Name, False) Else Key.SetValue(Name, Saved)
        End Using
    End Sub

    <Fact>
    Public Sub EachTileStartsItsProgramWithItsArgument()
        ' A copy of the launcher in a folder beside stand-in programs that write down how they were started.
        Dim Folder = Path.Combine(Path.GetTempPath(), "StartPanelTiles" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(Folder)
        File.Copy(GetType(StartPanel.FrmMain).Assembly.Location, Path.Combine(Folder, "StartPanel.exe"), True)
        For Each Program In {"AudioConverter.exe", "AudioRecorder.exe", "CDRipper.exe", "CDBurner.exe"}
            ' Each script appends its own name and its arguments in brackets to started.txt; chmod
            ' +x makes the script runnable.
            File.WriteAllText(Path.Combine(Folder, Program), "#!/bin/sh" & vbLf & "echo ""$(basename ""$0"") [$*]"" >> """ & Folder & "/started.txt""" & vbLf)
            Process.Start("chmod", "+x """ & Path.Combine(Folder, Program) & """").WaitForExit()
        Next

        ' LoadFile loads the copy from the temp folder, and the form is created from that copy
        ' rather than from the referenced assembly.
        Using Launcher As Form = Activator.CreateInstance(Assembly.LoadFile(Path.Combine(Folder, "StartPanel.exe")).GetType("StartPanel.FrmMain"))
            Launcher.Show()
            Dim Gear = Launcher.Controls.Find("Button_Setting", True)(0)
            Dim Top = Gear.Top
            For Each Tile In {"Button_App1", "Button_App2", "Button_App3", "Button_App4", "Button_App5", "Button_App6"}
                ' Each tile is clicked in order, and the launcher must still be visible after each
                ' one.
                CType(Launcher.Controls.Find(Tile, True)(0), Button).PerformClick()
                Assert.True(Launcher.Visible)
            Next
            ' The buttons at the top right keep their place while the launcher hides and shows again.
            Assert.Equal(Top, Gear.Top)
        End Using

        Dim Started = File.ReadAllLines(Path.Combine(Folder, "started.txt"))
        Directory.Delete(Folder, True)
        ' The expected lines follow the tile order. Tile 4 starts AudioConverter with -ex, tile 6
        ' starts it with -dl, and the other tiles pass no arguments.
        Assert.Equal({"AudioConverter.exe []", "AudioRecorder.exe []", "CDRipper.exe []", "AudioConverter.exe [-ex]", "CDBurner.exe []", "AudioConverter.exe [-dl]"}, Started)
    End Sub

    <Fact>
    Public Sub LauncherStartsInTheLanguagePreferencesStored()
        ' Registry.GetValue returns the given default, Nothing, when the value is missing, and
        ' Restore then deletes the value instead of writing it.
        Dim Saved = Registry.GetValue(StartPanel.My.MySettings.Default.RegistryPath, "Language", Nothing)
        Try
            Using Preferences As New StartPanel.FrmPreferences
                Preferences.Show()
                Preferences.ComboBox_Languages.SelectedIndex = 2
                Preferences.Button_OK.PerformClick()
            End Using
            ' Resetting the UI culture means the es-ES checked below can only come from the
            ' launcher reading the stored preference.
            Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture

            Using Launcher As New StartPanel.FrmMain
                Launcher.Show()
                Assert.Equal("es-ES", Thread.CurrentThread.CurrentUICulture.Name)
                Assert.Equal("Where would you like to start?", Launcher.Label_Title.Text)
                Assert.EndsWith("(30-day Trial)", Launcher.Text)
            End Using
        Finally
            Restore("Language", Saved)
            ' Both cultures are reset so that later tests do not run in Spanish.
            Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
            Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture
        End Try
    End Sub

    <Fact>
    Public Sub UpdateCheckIsOnByDefaultAndOffersOnlyANewerVersion()
        Using Launcher As New StartPanel.FrmMain, Listener = Serve("VERSION=99.0")
            ' The private Activated handler is invoked directly. The check timer it enables is
            ' then stopped, so only the explicit CheckUpdate calls below reach the listener.
            GetType(StartPanel.FrmMain).GetMethod("FrmMain_Activated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Launcher, {Launcher, EventArgs.Empty})
            Assert.True(Launcher.Timer_CheckUpdate.Enabled)
            Launcher.Timer_CheckUpdate.Enabled = False

            ' A served VERSION of 99.0 is newer than the launcher, so the box offers the download.
            Assert.Contains("Would you like to download it now?", MessageOf(Sub() StartPanel.Activate.CheckUpdate(False)))
        End Using
        Using Listener = Serve("VERSION=" & GetType(StartPanel.FrmMain).Assembly.GetName().Version.ToString())
            ' With the launcher's own version served, a check called with False shows nothing, and
            ' one called with True reports that the software is up to date.
            Assert.Equal("", MessageOf(Sub() StartPanel.Activate.CheckUpdate(False)))
            Assert.Equal("Your software is up to date.", MessageOf(Sub() StartPanel.Activate.CheckUpdate(True)))
        End Using
    End Sub

    <Fact>
    Public Sub LicenceServerRefusesTheKeySoTheLauncherStaysInTrial()
        Dim KeyPath = StartPanel.My.MySettings.Default.RegistryPath
        Dim Saved = Registry.GetValue(KeyPath, "LicenseKey", Nothing)
        ' The server's answer is read from a stub file found by walking four folders up from the
        ' test assembly's folder.
        Using Listener = Serve(File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(StartPanelTests).Assembly.Location), "../../../../stubs/licence-server/activate"))), Dialog As New StartPanel.FrmActivate
            Dialog.Show()
            Dialog.TextBox_Code.Text = "ABCD-1234"
            Assert.Equal("The activation key is incorrect.", MessageOf(Sub() Dialog.Button_Activate.PerformClick()))
            ' The activation request carries the product and the typed key in its query string.
            Assert.Contains("/URL_Activation?product=StartPanel&key=ABCD-1234", Requests)
            Assert.True(Dialog.Button_Activate.Visible)

            ' Even with the refused key written to the registry, IsAppActivated still reports
            ' Trial.
            Registry.SetValue(KeyPath, "LicenseKey", "ABCD-1234")
            Assert.Equal(StartPanel.Activate.LicenseReportType.Trial, StartPanel.Activate.IsAppActivated())
        End Using
        Restore("LicenseKey", Saved)
    End Sub

    <Fact>
    Public Sub FeedbackHandsTheTextOnToTheSupportAddress()
        ' An empty answer is enough here, since only the request the dialog sends is checked.
        Using Listener = Serve(""), Feedback As New StartPanel.FrmFeedback
            Feedback.Show()
            Feedback.TextBox_Feedback.Text = "tiles work"
            Feedback.Button_Send.PerformClick()
            ' The feedback text reaches the query string percent-encoded: the space becomes %20.
            Assert.Contains("/URL_Support?input=tiles%20work", Requests)
        End Using
    End Sub
End Class
