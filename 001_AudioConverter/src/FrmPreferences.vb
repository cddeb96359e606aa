''' <summary>
''' Lets the user view and change three preferences: automatic update checks, whether existing
''' output files are renamed or overwritten, and automatic error reports. On load, stored settings
''' are mapped onto the controls and every caption is filled from localized resources. One click
''' handler serves all three buttons and tells them apart by control name. Only OK writes control
''' states back to settings. Any exception in loading or clicking is shown in a message box and
''' logged.
''' </summary>
Public Class FrmPreferences

    Private Sub FrmPreferences_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The form is disposed only when the close reason is UserClosing; it is left undisposed
        ' for other close reasons.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If
    End Sub

    Private Sub FrmPreferences_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmPreferences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            'SET IF USE REG
            If My.Settings.Setting_AutomaticallyCheckUpdate = "True" Then
                Chk_CheckUpdates.Checked = True
            Else
                Chk_CheckUpdates.Checked = False
            End If

            'SET SETTING NAME AND CHECKED OR NOT
            If My.Settings.Setting_OutputFileNameAction = "AutoRename" Then
                RadioButton_AutoRename.Checked = True
            Else
                RadioButton_Overwrite.Checked = True
            End If

            ' A value that can't convert to Boolean throws here, so the catch runs and the caption
            ' assignments below are skipped.
            Chk_SendReport.Checked = CType(My.Settings.SendReport, Boolean)

            'UPDATE LANGUAGE
            Me.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Preferences
            GroupBox1.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Settings
            RadioButton_AutoRename.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallyRenameFiles
            RadioButton_Overwrite.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_OverwriteExistingFile
            Chk_CheckUpdates.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallyCheckForUpdates
            Chk_SendReport.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallySendErrorInfoToEvlaRix

            GroupBox2.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_OutputFileName

            Button_OK.Text = My.Resources.GlobalString.frmDVDSelectMenu_frmDVDSelectMenu_Load_OK
            Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
            Button_Default.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Default


        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & " FrmPreferences, Load()", MainModule.LogsSection.ErrorMsg)
        End Try


    End Sub


    Private Sub Cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click, Button_Cancel.Click, Button_Default.Click

        Try
            ' The late-bound Name lookup must match the designer names exactly. A renamed button
            ' matches no case and its click is silently ignored.
            Select Case sender.Name

                Case "Button_OK"

                    'CHECK CHECKBOXES
                    If Chk_CheckUpdates.Checked = True Then
                        My.Settings.Setting_AutomaticallyCheckUpdate = "True"
                    Else
                        My.Settings.Setting_AutomaticallyCheckUpdate = "False"
                    End If

                    If RadioButton_AutoRename.Checked = True Then
                        My.Settings.Setting_OutputFileNameAction = "AutoRename"
                    Else
                        My.Settings.Setting_OutputFileNameAction = "Overwrite"
                    End If

                    If Chk_SendReport.Checked = True Then
                        ' The flag is stored as a string, which the Load handler converts back
                        ' with CType.
                        My.Settings.SendReport = "True"
                    Else
                        My.Settings.SendReport = "False"
                    End If


                    ' Settings are assigned before closing, so closing via Escape or Cancel
                    ' discards unsaved control changes.
                    Me.Close()

                    Return

                Case "Button_Cancel"

                    Me.Close()

                    Return

                Case "Button_Default"

                    ' Default resets only the controls and leaves the form open, so the defaults
                    ' are stored only if OK is pressed afterwards.
                    Chk_CheckUpdates.Checked = True
                    RadioButton_AutoRename.Checked = True
                    Chk_SendReport.Checked = True

                    Return

            End Select


        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & " FrmPreferences, Click: " & sender.Name, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
