' Drives the CD ripper window's own lifecycle: showing the disc state, one-time setup on first
' activation, guarding close while a rip runs, and an admin-only log shortcut. Activation builds
' the title from the license and admin status, and chooses the output folder. It then adds the
' recorder control to the form and attaches its event handlers, which is how recorder progress and
' disc status reach the form. Setup ends by resetting the steps and starting the startup timer.
' Exceptions in each handler except KeyDown are written to the main module's error log instead of
' being shown.
Imports System.Threading
Imports System.IO
Imports System.Management

Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The four info fields are cleared on every call. Empty and error discs force step 1, reset
    ''' the steps and disable Next. A ready disc activates the steps and enables Next. A value
    ''' matching none of the three cases only clears the fields.
    ''' </summary>
    Private Sub ShowDiscInfo(ByVal Show As DiscInfoType)
        Try
            'Empty the controls
            Label_AuthorValue.Text = ""
            Label_AlbumValue.Text = ""
            ComboBox_Genre.Text = ""
            Label_YearValue.Text = ""

            Select Case Show
                Case DiscInfoType.Disc_Empty 'The disc is empty
                    PictureBox_CD.Image = My.Resources.cdripper_notready
                    PictureBox_CD.AccessibleDescription = ""
                    ListView_CdTracks.Items.Clear()

                    'Executes the first initialization step to show the disc contents
                    Button_Step_Click(Button_Step1, Nothing)

                    'Reset the next button and steps to make them inactive
                    ResetSteps()
                    Button_Next1.Enabled = False
                Case DiscInfoType.Disc_Error 'The disc contains an error
                    PictureBox_CD.Image = My.Resources.cdripper_error
                    PictureBox_CD.AccessibleDescription = ""
                    Button_Step_Click(Button_Step1, Nothing)
                    ResetSteps()
                    Button_Next1.Enabled = False
                Case DiscInfoType.Disc_ReadyNoCDDB 'The disc contains valid information
                    PictureBox_CD.Image = My.Resources.cdripper_audiocd
                    PictureBox_CD.AccessibleDescription = ""

                    'Make the next button accessible
                    ActiveSteps()
                    Button_Next1.Enabled = True
            End Select

            ' Runs after any image change, whichever case was taken.
            AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_CD)

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
    Private Sub FrmCDRipper_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Try
            ' Activated fires each time the window regains focus, so this flag limits setup to the
            ' first time. It is set before the work, so a re-entrant Activated raised during
            ' DoEvents below skips the setup.
            If Not FormIsLoaded Then
                FormIsLoaded = True

                'Check if the application is activated
                Global.CDRipper.Activate.App_IsActivated = Global.CDRipper.Activate.IsAppActivated()
                Dim strTitle As String = My.Resources.GlobalString.frmCDRipper_frmCDRipper_Activated_RipAudioCD
                ' Any license report other than Activated adds the non-activated suffix to the
                ' title.
                If Global.CDRipper.Activate.App_IsActivated <> Global.CDRipper.Activate.LicenseReportType.Activated Then
                    Me.Text = strTitle + " - " + My.Resources.GlobalString.AppNonActivated
                Else
                    Me.Text = strTitle
                End If

                If MainModule.AdminMode Then
                    Me.Text += " (Admin)"
                End If

                'Setting the default output path
                If Len(My.Settings.History_SaveMusicFolder) <> 0 Then
                    TextBox_OutputPath.Text = My.Settings.History_SaveMusicFolder
                Else
                    'Default path: in the music folder
                    TextBox_OutputPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
                End If

                'Completes the output path with a "\" if it is missing
                If Not TextBox_OutputPath.Text.EndsWith("\") Then
                    TextBox_OutputPath.Text += "\"
                End If

                ' Processes pending window messages, such as painting the new title, before the
                ' recorder control is set up.
                My.Application.DoEvents()

                'AudioSoundRecorder events
                Me.Controls.Add(AudioSoundRecorder1)
                AddHandler AudioSoundRecorder1.CdPlayerStatusChanged, AddressOf AudioSoundRecorder1_CdPlayerStatusChanged
                AddHandler AudioSoundRecorder1.CddbServersListAvailable, AddressOf AudioSoundRecorder1_CddbServersListAvailable
                AddHandler AudioSoundRecorder1.CddbAlbumInfoAvailable, AddressOf AudioSoundRecorder1_CddbAlbumInfoAvailable
                AddHandler AudioSoundRecorder1.CdCoverPictureFileAvailableEx, AddressOf AudioSoundRecorder1_CdCoverPictureFileAvailableEx
                AddHandler AudioSoundRecorder1.CdRippingPercentage, AddressOf AudioSoundRecorder1_CdRippingPercentage
                AddHandler AudioSoundRecorder1.CdRippingTrackExtractPercentage, AddressOf AudioSoundRecorder1_CdRippingTrackExtractPercentage
                AddHandler AudioSoundRecorder1.CdRippingNormalizePercentage, AddressOf AudioSoundRecorder1_CdRippingNormalizePercentage
                AddHandler AudioSoundRecorder1.CdRippingEncodePercentage, AddressOf AudioSoundRecorder1_CdRippingEncodePercentage
                AddHandler AudioSoundRecorder1.CdRippingStarted, AddressOf AudioSoundRecorder1_CdRippingStarted
                AddHandler AudioSoundRecorder1.CdRippingStopped, AddressOf AudioSoundRecorder1_CdRippingStopped

                ResetSteps()

                ' Enabled last, so the timer starts only after the handlers are attached and the
                ' steps are reset.
                Timer_Startup.Enabled = True
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FrmCDRipper_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            'Checks if ripping is started
            If CD_RippingStatus = RippingStatus.RippingStarted Then
                If MessageBox.Show(My.Resources.GlobalString.ConverterControl_Cancel_ConversionIsNotCompleted + vbCrLf _
                                   + My.Resources.GlobalString.ConverterControl_Cancel_AreYouSureYouWantToTerminateIt, "",
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                    ' Cancelling also skips saving the settings and sending the report below.
                    e.Cancel = True 'Do not close the form
                    Exit Sub
                Else
                    'Stop the CD ripping
                    AudioSoundRecorder1.CdRippingStop()
                End If
            End If

            ' Reached on every close that is not cancelled, including after a rip has been
            ' stopped.
            My.Settings.Save()

            'Send a utilisation report
            If My.Settings.SendReport = "True" Then
                MainModule.SendReport()
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
    Private Sub FrmCDRipper_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' The log window opens only in admin mode; BringToFront raises it even if it is already
        ' open.
        If e.KeyCode = Keys.F12 And MainModule.AdminMode Then
            FrmLogs.Show()
            FrmLogs.BringToFront()
        End If

    End Sub
End Class
