' Runs a start panel that opens six audio tools as child processes. While a tool runs, the panel
' hides and blocks, then shows itself again with its text rebuilt. SetFormCtrlText is the shared
' refresh step: it reads the language code from the registry, sets the thread cultures, fills
' every caption from GlobalString and builds the title from the activation state. Load applies the
' skin and DPI before that first refresh, the first Activated starts a one-shot update-check
' timer, and closing shows an offer dialog and may send a report.
Imports System.Globalization
Imports System.Threading

Public Class FrmMain

    ''' <summary>
    ''' Activated fires every time the window regains focus, so this flag limits the
    ''' first-activation work to a single run.
    ''' </summary>
    Private FormIsLoaded As Boolean = False

    Private Sub FrmMain_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Try
            If FormIsLoaded = False Then
                ' The flag is set before the timer is enabled, so a re-entrant activation cannot
                ' start the timer a second time.
                FormIsLoaded = True

                'Check update
                If My.Settings.Setting_AutomaticallyCheckUpdate = "True" Then
                    ' The settings value is compared as the string "True". The timer defers the
                    ' update check until after the form is up, and its Tick handler switches it
                    ' off again.
                    Timer_CheckUpdate.Enabled = True
                End If
            End If
        Catch ex As Exception
            ' Errors here are only logged; no message box interrupts activation.
            LogsForm_Add(ex.Message & "Error on FrmMain_Activated", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FrmMain_FormClosing _
(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
Handles Me.FormClosing
        Try
            ' The offer dialog is modal, so closing waits until it is dismissed, and Using
            ' disposes the dialog afterwards.
            Using NewFrmOffer As New FrmNewOffer
                NewFrmOffer.ShowDialog(Me)
            End Using

            If My.Settings.SendReport = "True" Then
                ' This block swallows all exceptions, so a failing dialog or report can never
                ' cancel or crash the close.
                SendReport()
            End If
        Catch ex As Exception
        End Try
    End Sub

    'Key pressed
    Private Sub FrmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The logs window opens on F12 only in AdminMode. The And operator evaluates both sides,
        ' which is harmless here.
        If e.KeyCode = Keys.F12 And AdminMode Then
            FrmLogs.Show()
            FrmLogs.Focus()
        End If
    End Sub

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            'Get default Screen DPI size
            Using g As Graphics = Me.CreateGraphics
                ' The horizontal DPI of the form's graphics is stored in the shared
                ' screen_dpi_size before the image scaling below runs, for example 96 at 100%
                ' scaling or 144 at 150%.
                screen_dpi_size = CInt(g.DpiX)
            End Using

            'Color
            SkinColors.SkinColor_Update(Me)

            Call AdjustDPIScale.AdjustControlImagesDpiScale(Me)

            Button_CompanyLogo.BackColor = SkinColors.Color_Button
            Panel_Bottom.BackColor = SkinColors.Color_Button
            Button_Activate.BackColor = Color.Transparent
            Button_Activate.FlatStyle = FlatStyle.Flat
            Button_Activate.FlatAppearance.BorderSize = 0

            Button_Help.BackColor = SkinColors.Color_Form
            Button_Help.FlatAppearance.BorderSize = 0

            Button_Setting.BackColor = SkinColors.Color_Form
            Button_Setting.FlatAppearance.BorderSize = 0
            ' This later assignment replaces the Transparent set above, so Button_Activate ends
            ' with the form color.
            Button_Activate.BackColor = SkinColors.Color_Form
            Button_Activate.FlatAppearance.BorderSize = 0

            ' Captions are set after skinning. This call also switches the thread culture to the
            ' stored language.
            SetFormCtrlText()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & "Error on FrmMain_Load", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Buttons_Click(sender As Object, e As EventArgs) Handles Button_Setting.Click,
                                                                        Button_Activate.Click,
                                                                        Button_App6.Click,
                                                                        Button_App5.Click,
                                                                        Button_App4.Click,
                                                                        Button_App3.Click,
                                                                        Button_App1.Click,
                                                                        Button_App2.Click,
                                                                        Button_CompanyLogo.Click

        Try
            ' Tool paths are resolved against the directory of the running assembly, so launching
            ' does not depend on the current working directory.
            Dim Folder As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.ToString)
            ' Dispatch uses the control's Name through late binding on Object. The strings must
            ' match the designer names exactly, and a renamed control simply matches no case and
            ' does nothing.
            Select Case sender.Name
                Case "Button_Setting"
                    FrmPreferences.ShowDialog()
                    ' Captions are rebuilt after Preferences closes, so a language chosen there
                    ' shows at once.
                    SetFormCtrlText()

                Case "Button_Activate"
                    FrmActivate.ShowDialog(Me)

                Case "Button_App1"
                    ' App1, App4 and App6 all run convert_pathfile through RunApp2 and differ only
                    ' in the argument passed. App6, for example, passes "-dl".
                    RunApp2(convertaudio_file)

                Case "Button_App2"
                    RunApp(System.IO.Path.Combine(Folder, recordaudio_file))

                Case "Button_App3"
                    RunApp(System.IO.Path.Combine(Folder, ripaudiocd_file))

                Case "Button_App4"
                    RunApp2(extractaudio_file)

                Case "Button_App5"
                    RunApp(System.IO.Path.Combine(Folder, burnaudiocd_file))

                Case "Button_App6"
                    RunApp2("-dl")

                Case "Button_CompanyLogo"
                    ' xdg-open hands the URL to the desktop's default handler. If that command
                    ' cannot be started, the exception lands in the Catch below.
                    Process.Start("xdg-open", My.Settings.URL_Home)
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & "Error on Buttons_Click: " & sender.Name, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub RunApp2(ByVal arg As String)
        Try
            ' The form is hidden and DoEvents is pumped so the hide is painted before the blocking
            ' wait below freezes the UI thread.
            Me.Hide()
            My.Application.DoEvents()

            Using RunApp As New Process
                Dim Folder As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.ToString)
                With RunApp.StartInfo
                    ' The executable is always convert_pathfile next to the assembly, and only the
                    ' arguments vary between callers.
                    .FileName = System.IO.Path.Combine(Folder, convert_pathfile)
                    .Arguments = arg
                    .CreateNoWindow = True
                    .UseShellExecute = False
                End With
                RunApp.Start()
                ' WaitForExit blocks the UI thread until the tool exits, which is why the form is
                ' hidden for that time.
                RunApp.WaitForExit()
            End Using

            ' After the child exits, the captions and title are recomputed, which re-reads the
            ' registry language and the activation state.
            SetFormCtrlText()
            Me.Show()
        Catch ex As Exception
            ' The form is shown again first so a failed start never leaves the app with no visible
            ' window. The user sees a generic missing-files message, while the real exception text
            ' goes to the log.
            Me.Show()
            MessageBox.Show(GlobalString.frmMain_RunApp_SomeFilesAreMissingPleaseReinstallProgram, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & "Error on RunApp2: " & arg, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' RunApp takes a full path and passes no arguments, but otherwise follows the same hide, wait,
    ''' refresh and show cycle as RunApp2.
    ''' </summary>
    Private Sub RunApp(ByVal file As String)
        Try
            Me.Hide()
            My.Application.DoEvents()
            Using RunApp As New Process
                With RunApp.StartInfo
                    .FileName = file
                    .CreateNoWindow = True
                    .UseShellExecute = False
                End With
                RunApp.Start()
                RunApp.WaitForExit()
            End Using
            SetFormCtrlText()
            Me.Show()
        Catch ex As Exception
            Me.Show()
            MessageBox.Show(GlobalString.frmMain_RunApp_SomeFilesAreMissingPleaseReinstallProgram, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & "Error on RunApp: " & file, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Timer_CheckUpdate_Tick(sender As Object, e As EventArgs) Handles Timer_CheckUpdate.Tick
        ' The timer is disabled before the check, so the check runs once instead of on every
        ' interval. The Help menu calls the same check with True.
        Timer_CheckUpdate.Enabled = False
        Global.StartPanel.Activate.CheckUpdate(False)
    End Sub

    Private Sub Button_Help_MouseDown(sender As Object, e As MouseEventArgs) _
    Handles Button_Help.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Clearing OwnerItem detaches the dropdown from its menu item so it can pop up on
                ' its own. Point(0, Height) puts its top-left corner at the button's bottom-left
                ' corner.
                Me.HelpToolStripMenuItem.DropDown.OwnerItem = Nothing
                Me.HelpToolStripMenuItem.DropDown.Show(Me.Button_Help, New Point(0, Me.Button_Help.Height))
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "Error in Button_Help_MouseDown", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub HelpMenu_Click(sender As Object, e As EventArgs) Handles HelpMenu.Click,
                                                                        ContactSupportMenu.Click,
                                                                        EvlaRixMoreProductMenu.Click,
                                                                        FeedbackMenu.Click,
                                                                        CheckForUpdatesMenu.Click,
                                                                        AboutMenu.Click
        Try
            ' This uses the same name-based dispatch as Buttons_Click, so the case strings must
            ' match the menu item names.
            Select Case sender.Name
                Case "HelpMenu"
                    Process.Start("xdg-open", My.Settings.URL_Help)

                Case "ContactSupportMenu"
                    Process.Start("xdg-open", My.Settings.URL_Support)

                Case "EvlaRixMoreProductMenu"
                    Process.Start("xdg-open", My.Settings.URL_MoreProduct)

                Case "FeedbackMenu"
                    FrmFeedback.ShowDialog()

                Case "CheckForUpdatesMenu"
                    Global.StartPanel.Activate.CheckUpdate(True)

                Case "AboutMenu"
                    frmAbout.ShowDialog()

            End Select
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "Error on Buttons_Click: " & sender.Name, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub SetFormCtrlText()
        Try

            'Get Original System Language
            Original_OS_Language = My.Application.Culture.TwoLetterISOLanguageName
            ' The English culture name is stored with any underscores removed.
            Original_OS_LanguageName = Replace(My.Application.Culture.EnglishName, "_", "")

            Dim DefaultTxt As String = "Back"

            'Language chosen by the user
            Dim LanguageSetting As String = Trim(CStr(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "Language", "")))

            Select Case LanguageSetting
                Case "es"
                    DefaultTxt = "Atrás"

                Case "fr"
                    DefaultTxt = "Dos"

                Case "de"
                    DefaultTxt = "Zurtic"

                Case "LANGUAGE_04"
                    DefaultTxt = "Prapa"

                Case "LANGUAGE_05"
                    DefaultTxt = "CULTURE_05"

                Case "LANGUAGE_06"
                    DefaultTxt = "CULTURE_06"

                Case "LANGUAGE_07"
                    DefaultTxt = "CULTURE_07"

                Case "LANGUAGE_08"
                    DefaultTxt = "CULTURE_08"

                Case "CULTURE_09"
                    DefaultTxt = "CULTURE_09"

                Case "CULTURE_10"
                    DefaultTxt = "CULTURE_10"

                Case "CULTURE_11"
                    DefaultTxt = "CULTURE_11"

                Case "CULTURE_12"
                    DefaultTxt = "CULTURE_12"

                Case "CULTURE_13"
                    DefaultTxt = "CULTURE_13"
            End Select

            ' The culture must be set before the GlobalString lookups below so they resolve in the
            ' chosen language: the culture code that FrmPreferences stored.
            Thread.CurrentThread.CurrentCulture = New CultureInfo(LanguageSetting)
            ' CurrentCulture governs formatting, while CurrentUICulture decides which resource set
            ' GlobalString reads, so both are set.
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(LanguageSetting)

            Label_Title.Text = GlobalString.frmMain_SetFormCtrlText_WhereWouldYouLikeToStart

            Button_App1.Text = GlobalString.frmMain_frmMain_Activated_ConvertAudio
            Button_App2.Text = GlobalString.frmAudioRecorder_frmAudioRecorder_Activated_RecordAudio
            Button_App3.Text = GlobalString.frmCDRipper_frmCDRipper_Activated_RipAudioCD
            Button_App4.Text = GlobalString.frmMain_frmMain_Activated_ExtractAudio
            Button_App5.Text = GlobalString.frmBurnAudioCD_frmBurnAudioCD_Activated_BurnAudioCD
            Button_App6.Text = GlobalString.frmMain_frmMain_Activated_DownloadAudio

            ToolTip1.SetToolTip(Button_Activate, GlobalString.frmMain_frmMain_Load_Activate)
            ToolTip1.SetToolTip(Button_Setting, GlobalString.frmPreferences_FrmPreferences_Load_Preferences)
            ToolTip1.SetToolTip(Button_Help, GlobalString.frmMain_frmMain_Load_Help)
            ToolTip1.SetToolTip(Button_CompanyLogo, GlobalString.frmMain_frmMain_Load_WwwEvlarixCom)

            'Menu
            Me.HelpMenu.Text = GlobalString.frmMain_frmMain_Load_Help
            Me.ContactSupportMenu.Text = GlobalString.frmMain_frmMain_Load_ContactSupport
            Me.EvlaRixMoreProductMenu.Text = GlobalString.frmMain_frmMain_Load_GetMoreEvlaRixSoftware
            Me.FeedbackMenu.Text = GlobalString.frmMain_frmMain_Load_Feedback
            Me.CheckForUpdatesMenu.Text = GlobalString.frmMain_frmMain_Load_CheckForUpdates
            Me.AboutMenu.Text = GlobalString.frmMain_frmMain_Load_About
            ' The activation state is queried only while it is not yet Activated, so once
            ' activation succeeds, later refreshes skip the check.
            If Global.StartPanel.Activate.App_IsActivated <> Global.StartPanel.Activate.LicenseReportType.Activated Then
                Global.StartPanel.Activate.App_IsActivated = Global.StartPanel.Activate.IsAppActivated()
            End If

            If Global.StartPanel.Activate.App_IsActivated = Global.StartPanel.Activate.LicenseReportType.Activated Then
                Me.Text = My.Settings.App_Activated_Title
                ' When activated, the title is the plain settings title and the Activate button is
                ' hidden. Otherwise the non-activated text is appended and the button stays
                ' visible.
                Button_Activate.Visible = False
            Else
                Me.Text = My.Settings.App_Activated_Title & " " & GlobalString.AppNonActivated & "(30-day Trial)"
                Button_Activate.Visible = True
            End If

            My.Application.DoEvents()
            If AdminMode Then
                ' The title is rebuilt from scratch on every call before this suffix is added, so
                ' repeated refreshes never stack "(Admin)".
                Me.Text = Me.Text & " (Admin)"
            End If

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "Error in SetFormCtrlText", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is attached to a process's Exited
    ''' event with AddHandler.
    ''' </summary>
    Private Sub PS_Exited(ByVal sender As Object, ByVal e As EventArgs)
        Me.Show()
    End Sub

End Class
