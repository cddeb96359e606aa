' Runs the main form's toolbar buttons and its final-action menu. One shared click handler
' branches on the clicked control's name. It opens file pickers for video or audio, a disc
' browser, the URL download dialog or preferences, and it can toggle pause or cancel a running
' conversion through Converter. AllowToAddFile is cleared while a file picker is open and set back
' once the dialog closes. The final-action menu items act as a single-choice group, and the
' convert-more button drops that menu open beneath itself.
Partial Public Class FrmMain
    Inherits Form

    'Conversion Process checker

#Region "Buttons"

    ''' <summary>
    ''' sender is typed Object, so sender.Name is resolved late. Each Case string must match a
    ''' control's Name exactly; a name with no match falls into Case Else and the click does
    ''' nothing.
    ''' </summary>
    Private Sub Buttons_ClickAction(sender As Object, e As EventArgs) Handles Button_AddFiles.Click, Button_AddMusic.Click, Button_AddDVD.Click, Button_AddURL.Click, Button_Pause.Click, Button_Convert.Click, Button_Preferences.Click

        Select Case sender.Name
            Case "Button_AddFiles"

                Try

                    TrainingMotion.Hide()

                    Dim FileOpen As OpenFileDialog = New OpenFileDialog

                    ' If the remembered folder no longer exists, the dialog starts in the user's
                    ' My Videos folder instead.
                    If Not My.Computer.FileSystem.DirectoryExists(My.Settings.History_OpenFolder) Then
                        FileOpen.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyVideos)
                    Else
                        FileOpen.InitialDirectory = My.Settings.History_OpenFolder
                    End If
                    FileOpen.Filter = MediaTools.Format_Input
                    FileOpen.FilterIndex = 1
                    FileOpen.FileName = ""
                    FileOpen.CheckFileExists = True
                    FileOpen.CheckPathExists = True
                    FileOpen.Multiselect = True
                    FileOpen.RestoreDirectory = True
                    FileOpen.ShowReadOnly = False
                    FileOpen.Title = My.Resources.GlobalString.FrmMain_Buttons_ClickAction_AddVideo

                    ' Adding files stays blocked while the modal dialog is open. It is re-enabled
                    ' after the dialog returns, whether the user chose OK or cancelled.
                    AllowToAddFile = False
                    Select Case FileOpen.ShowDialog
                        Case Windows.Forms.DialogResult.OK

                            ' With Multiselect on, FileName holds the first selected file, so the
                            ' next video dialog opens in that file's folder.
                            My.Settings.History_OpenFolder = FileOpen.FileName.GetParentFolder

                            ' HideAddTitle is passed as False for this call.
                            MediaTools.AddFile(FileOpen.GetFiles, HideAddTitle:=False)

                        Case Else

                    End Select
                    AllowToAddFile = True

                Catch ex As Exception

                    ' The error is shown to the user and also written to the log. The log entry
                    ' carries the sender's name to tell the two file-picker branches apart.
                    MessageBox.Show(ex.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    MainModule.LogsForm_Add(ex.ToString & "Sub: [Buttons_ClickAction] Error sender name is " & sender.Name, LogsSection.ErrorMsg)

                End Try
            Case "Button_AddMusic"

                Try

                    TrainingMotion.Hide()

                    Dim FileOpen As OpenFileDialog = New OpenFileDialog

                    ' Audio keeps its own history setting and falls back to My Music, so the video
                    ' and audio pickers remember separate folders.
                    If Not My.Computer.FileSystem.DirectoryExists(My.Settings.History_OpenAudioFolder) Then
                        FileOpen.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
                    Else
                        FileOpen.InitialDirectory = My.Settings.History_OpenAudioFolder
                    End If
                    FileOpen.Filter = MediaTools.AudioTrack_Input
                    FileOpen.FilterIndex = 1
                    FileOpen.FileName = ""
                    FileOpen.CheckFileExists = True
                    FileOpen.CheckPathExists = True
                    FileOpen.Multiselect = True
                    FileOpen.RestoreDirectory = True
                    FileOpen.ShowReadOnly = False
                    FileOpen.Title = My.Resources.GlobalString.FrmMain_Buttons_ClickAction_AddAudio

                    AllowToAddFile = False
                    Select Case FileOpen.ShowDialog
                        Case Windows.Forms.DialogResult.OK

                            My.Settings.History_OpenAudioFolder = FileOpen.FileName.GetParentFolder

                            MediaTools.AddFile(FileOpen.GetFiles, HideAddTitle:=False)

                        Case Else

                    End Select
                    AllowToAddFile = True

                Catch ex As Exception

                    MessageBox.Show(ex.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    MainModule.LogsForm_Add(ex.ToString & "Sub [Buttons_ClickAction] Error sender name is " & sender.Name, LogsSection.ErrorMsg)

                End Try
            Case "Button_EventsSummary"

            Case "Button_AddDVD"

                TrainingMotion.Hide()

                ' The browse dialog receives its prompt text through Tag.
                Dim S As FrmBrowseDisc = New FrmBrowseDisc
                S.Tag = My.Resources.GlobalString.FrmMain_Buttons_ClickAction_PleaseChooseDVDSource
                If S.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                    ' A blank or whitespace-only selection is ignored even if the dialog returned
                    ' OK.
                    If Trim(S.SelectedPath) <> "" Then

                        ' A Blu-ray folder holds BDMV; anything else is read as a DVD.
                        If IO.Directory.Exists(IO.Path.Combine(S.SelectedPath, "BDMV")) Then MediaTools.AddBD(S.SelectedPath) Else MediaTools.AddDVD(S.SelectedPath)

                    End If

                End If
            Case "Button_Pause"

                ' Each click flips the pause state, and the button image is swapped to match the
                ' new value.
                Converter.Paused = Not Converter.Paused
                If Converter.Paused Then
                    Button_Pause.BackgroundImage = My.Resources.out_unpaused
                Else
                    Button_Pause.BackgroundImage = My.Resources.out_pause
                End If

            Case "Button_Convert"

                ' The click only acts while a conversion is running; otherwise nothing happens.
                If Converter.IsBusy() Then

                    ' The user-cancel flag is set before Cancel(False) is called, so it is already
                    ' true when the cancellation is handled.
                    Converter_UserCancelled = True

                    Converter.Cancel(False)

                    AllowToAddFile = True

                End If

            Case "Button_AddURL"

                TrainingMotion.Hide()

                ' In admin mode the download dialog is shown without an owner form; otherwise the
                ' main form owns it.
                If MainModule.AdminMode Then
                    FrmDownload.ShowDialog()
                Else
                    FrmDownload.ShowDialog(Me)
                End If

            Case "Button_Preferences"

                TrainingMotion.Hide()

                ' Preferences opens modelessly, so the main form stays usable.
                FrmPreferences.Show()

            Case Else

        End Select

    End Sub

#End Region

#Region "MenuStrip Sub-Menu"

    Private Sub DoNothingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StripMenu_FinalAction_DoNothing.Click, StripMenu_FinalAction_CloseApp.Click, StripMenu_FinalAction_PlaySound.Click, StripMenu_FinalAction_Shutdown.Click

        ' All four items are unchecked first and then only the clicked one is checked, so exactly
        ' one final action stays selected.
        StripMenu_FinalAction_DoNothing.Checked = False
        StripMenu_FinalAction_CloseApp.Checked = False
        StripMenu_FinalAction_PlaySound.Checked = False
        StripMenu_FinalAction_Shutdown.Checked = False

        sender.Checked = True

    End Sub

    Private Sub Button_ConvertMore_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button_ConvertMore.MouseDown

        ' The menu opens on mouse press, at offset (0, Height) from the button's top-left corner,
        ' which places it just below the button's bottom-left edge.
        ContextMenu_FinalActions.Show(Me.Button_ConvertMore, New Point(0, Me.Button_ConvertMore.Height))

    End Sub

#End Region

End Class
