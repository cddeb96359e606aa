' On its first activation the form does one-time setup. It recolours the add-button icons to the
' current skin, shows the buttons and sets the icon and title for the active app mode, and marks
' the title with activation and admin state. It also makes sure the music save folder exists and
' starts the motion image. On closing, a busy converter can veto the close. Otherwise the form
' saves settings, cancels and cleans up the converter, disposes both helpers and sends a report.
' Both handlers log exceptions instead of raising them.
Imports System.ComponentModel
Imports System.Management
Imports AudioConverter.ConverterControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Converter As ConverterControl
    Private TrainingMotion As TrainingMotionImage
    Private Converter_FileIndex As Integer = -1
    Private Converter_UserCancelled As Boolean = False
    ''' <summary>
    ''' Activated fires every time the form regains focus, so this flag limits the setup in
    ''' FrmMain_Activated to the first time.
    ''' </summary>
    Private FormIsLoaded As Boolean = False
    Private ElapsedTime As Long = 0
    Private TotalProgressPercent As Integer = 0
    Private OutSelectedButton As String = ""

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button_AddFiles As System.Windows.Forms.Button
    Friend WithEvents Button_AddDVD As System.Windows.Forms.Button
    Friend WithEvents Panel_TopMenu As System.Windows.Forms.Panel
    Friend WithEvents ContextMenu_FileList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents StripMenu_OpenFileLocation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Line1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StripMenu_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Line2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StripMenu_Remove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StripMenu_Rename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Line4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StripMenu_Properties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer_RowPulse As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel_Output As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button_Output2 As System.Windows.Forms.Button
    Friend WithEvents Button_Output1 As System.Windows.Forms.Button
    Friend WithEvents Button_Output4 As System.Windows.Forms.Button
    Friend WithEvents Button_Output3 As System.Windows.Forms.Button
    Friend WithEvents Button_Output8 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmMain_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        'Will be run once, after the form loads.
        Try
            If FormIsLoaded = False Then
                Form_ElementsStatus()

                ' The flag is set before the rest of the setup runs, so if a later step throws,
                ' the setup is still not retried on the next activation.
                FormIsLoaded = True

                SkinColors.SkinColor_Update(Me)

                ' This runs after SkinColor_Update, so the white parts of each icon take the
                ' freshly applied button icon colour.
                Button_AddFiles.Image = MediaTools.ReplaceImageColor(Button_AddFiles.Image, Color.White, SkinColors.Color_ButtonIcon, 50)
                Button_AddDVD.Image = MediaTools.ReplaceImageColor(Button_AddDVD.Image, Color.White, SkinColors.Color_ButtonIcon, 50)
                Button_AddMusic.Image = MediaTools.ReplaceImageColor(Button_AddMusic.Image, Color.White, SkinColors.Color_ButtonIcon, 50)
                Button_AddURL.Image = MediaTools.ReplaceImageColor(Button_AddURL.Image, Color.White, SkinColors.Color_ButtonIcon, 50)

                Dim Tmp_Version As String = ""
                ' Each mode reveals only its own input buttons. A mode outside these three cases
                ' leaves Tmp_Version empty, so the title carries just the suffixes below.
                Select Case AppTypeMode
                    Case AppType.AppConverter
                        'APP IS Audio Converter
                        Tmp_Version = " " + My.Resources.GlobalString.FrmMain_FrmMain_Activated_ConvertAudio
                        Button_AddMusic.Visible = True
                        Me.Icon = My.Resources.App_icon_Convert_Audio

                    Case AppType.AppExtractor
                        'APP IS Audio Extractor
                        Tmp_Version = " " + My.Resources.GlobalString.FrmMain_FrmMain_Activated_ExtractAudio
                        Button_AddDVD.Visible = True
                        Panel1.Visible = True
                        Button_AddFiles.Visible = True
                        Me.Icon = My.Resources.App_icon_Extract_Audio

                    Case AppType.AppDownloader
                        'APP IS Audio Downloader
                        Tmp_Version = " " + My.Resources.GlobalString.FrmMain_FrmMain_Activated_DownloadAudio
                        Panel_DragFile.Visible = False
                        Button_AddURL.Visible = True
                        Me.Icon = My.Resources.App_icon_Download_Audio
                End Select

                ' DoEvents lets queued window messages be processed before the activation check
                ' runs.
                My.Application.DoEvents()
                Global.AudioConverter.Activate.App_IsActivated = Global.AudioConverter.Activate.IsAppActivated()

                ' Any result other than Activated adds the non-activated text, for example " Mode
                ' - NotActivated".
                If Global.AudioConverter.Activate.App_IsActivated <> Global.AudioConverter.Activate.LicenseReportType.Activated Then
                    Me.Text = Tmp_Version & " - " & My.Resources.GlobalString.AppNonActivated & ""
                Else
                    Me.Text = Tmp_Version
                End If

                ' The admin marker comes after any activation suffix, so the title reads " Mode -
                ' NotActivated (Admin)".
                If AdminMode = True Then
                    Me.Text = Me.Text & " (Admin)"
                End If

                ' "Or" evaluates both sides, which is harmless here. An empty or vanished folder
                ' makes the setting fall back to the user's Music folder.
                If My.Settings.History_SaveMusicFolder = "" Or My.Computer.FileSystem.DirectoryExists(My.Settings.History_SaveMusicFolder) = False Then
                    My.Settings.History_SaveMusicFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
                End If

                TrainingMotion.Start(-1)

                Button_AddFiles.Focus()
            End If

        Catch ex As Exception
            ' Errors are only logged, so a failed setup step leaves the form open with whatever
            ' has been applied so far.
            MainModule.LogsForm_Add(ex.ToString() & "", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If Converter.IsBusy = True Then
                ' Cancel(True) returns a DialogResult. Only No stops the close; any other answer
                ' lets shutdown continue.
                Select Case Converter.Cancel(True)
                    Case DialogResult.No
                        'Don't do anything
                        e.Cancel = True
                        Exit Sub
                End Select
            End If

            'Save all settings before exiting
            My.Settings.Save()

            'Cancel it
            Converter.Cancel(False)

            ' Temp files are wiped before Converter is disposed, because the wipe goes through the
            ' converter.
            Converter.Clear_Temp(ConverterControl.ClearTempPart.Wipe)
            TrainingMotion.Dispose()
            Converter.Dispose()

            MainModule.SendReport()

        Catch ex As Exception
            ' A caught exception does not set e.Cancel, so the form still closes.
            MainModule.LogsForm_Add(ex.ToString() & "", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
