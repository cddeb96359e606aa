' Lets the user pick a display language and two on/off preferences, and turns them into stored
' values. On load, the form fills the language list, selects the entry matching the language code
' saved in the registry, sets the check boxes from My.Settings and applies localized captions. One
' click handler serves OK, Cancel and Default. The language list order must stay in step with the
' index-to-code tables in both the load and OK handlers, because positions are the only link
' between a list entry and its code.
Imports System.Globalization
Imports System.Threading

Public Class FrmPreferences

#Region "Form"

    ''' <summary>
    ''' Only a close started by the user disposes the form; other close reasons leave disposal to
    ''' whoever closes it.
    ''' </summary>
    Private Sub FrmPreferences_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If e.CloseReason = CloseReason.UserClosing Then

            ' Release the object.
            Dispose()
        End If
    End Sub

    Private Sub FrmPreferences_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs the whole setup inside one Try, so an error at any step skips every later step, such as
    ''' the captions, and is shown and logged.
    ''' </summary>
    Private Sub FrmPreferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Clear Combo.
            ComboBox_Languages.Items.Clear()

            ' Add Languages.
            ComboBox_Languages.Items.Add(My.Resources.Language_Arabic)
            ' Each entry's position is its index in both Select Case tables, so inserting or
            ' reordering entries here shifts every mapping after it.
            ComboBox_Languages.Items.Add(My.Resources.Language_English)
            ComboBox_Languages.Items.Add(My.Resources.Language_Spanish)
            ComboBox_Languages.Items.Add(My.Resources.Language_French)
            ComboBox_Languages.Items.Add(My.Resources.Language_Italian)
            ComboBox_Languages.Items.Add(My.Resources.Language_Japanese)
            ComboBox_Languages.Items.Add(My.Resources.Language_Chinese)
            ComboBox_Languages.Items.Add(My.Resources.Language_Russian)
            ComboBox_Languages.Items.Add(My.Resources.Language_Greek)
            ComboBox_Languages.Items.Add(My.Resources.Language_Portuguese_Brazil)
            ComboBox_Languages.Items.Add(My.Resources.Language_German)
            ComboBox_Languages.Items.Add(My.Resources.Language_Danish)
            ComboBox_Languages.Items.Add("")
            ComboBox_Languages.Items.Add("")

            ' Get Language Insall
            Dim LangValue As String = Trim(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "Language", "En-US"))
            If LangValue = "" Then LangValue = "En-US"

            ' Matching is case-sensitive and exact, so "En-US" and any unlisted code land in Case
            ' Else and select English at index 1. For example, "fr-FR" selects index 3, French.
            Select Case LangValue
                Case "ar-IQ"
                    ComboBox_Languages.SelectedIndex = 0

                Case "es-ES"
                    ComboBox_Languages.SelectedIndex = 2

                Case "fr-FR"
                    ComboBox_Languages.SelectedIndex = 3

                Case "it-IT"
                    ComboBox_Languages.SelectedIndex = 4

                Case "ja-JP"
                    ComboBox_Languages.SelectedIndex = 5

                Case "zh-CN"
                    ComboBox_Languages.SelectedIndex = 6

                Case "ru-RU"
                    ComboBox_Languages.SelectedIndex = 7

                Case "el-GR"
                    ComboBox_Languages.SelectedIndex = 8

                Case "pt-BR"
                    ComboBox_Languages.SelectedIndex = 9

                Case "de-DE"
                    ComboBox_Languages.SelectedIndex = 10

                Case "da-DK"
                    ComboBox_Languages.SelectedIndex = 11

                Case ""
                    ComboBox_Languages.SelectedIndex = 12

                Case ""
                    ComboBox_Languages.SelectedIndex = 13

                Case Else
                    ComboBox_Languages.SelectedIndex = 1
            End Select


            ' Send Report.
            Chk_SendReport.Checked = CBool(My.Settings.SendReport)

            ' The setting is compared as the text "True", so any other value, such as "true",
            ' leaves the box unchecked.
            If My.Settings.Setting_AutomaticallyCheckUpdate = "True" Then
                Chk_CheckUpdates.Checked = True
            Else
                Chk_CheckUpdates.Checked = False
            End If

            Me.Text = GlobalString.FrmPreferences_FrmPreferences_Load_Preferences

            Me.GroupBox1.Text = GlobalString.FrmPreferences_FrmPreferences_Load_Settings

            Me.GroupBox3.Text = GlobalString.FrmPreferences_FrmPreferences_Load_Languages

            Me.Chk_SendReport.Text = GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallySendErrorInfoToEvlaRix

            Me.Chk_CheckUpdates.Text = GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallyCheckForUpdates

            Me.Button_OK.Text = GlobalString.frmDVDSelectMenu_frmDVDSelectMenu_Load_OK

            Me.Button_Cancel.Text = GlobalString.FrmActivate_FrmActivateKey_Load_Cancel

            Me.Button_Default.Text = GlobalString.FrmPreferences_FrmPreferences_Load_Default
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            LogsForm_Add(ex.Message + My.Resources.FrmPreferences_FrmPreferences_Load, LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

#Region "Button"

    ''' <summary>
    ''' Tells the three buttons apart by the control's Name, read late-bound from sender.
    ''' </summary>
    Private Sub Cmd_OK_Click(sender As Object, e As EventArgs) Handles Button_Cancel.Click, Button_OK.Click, Button_Default.Click
        Try
            Select Case sender.Name
                Case Button_OK.Name
                    ' This value is kept only when SelectedIndex matches no case below, for
                    ' example -1 when nothing is selected.
                    Dim LanguageCode As String = "en-US"

                    Dim LanugaeIndex As Integer = Me.ComboBox_Languages.SelectedIndex

                    Select Case LanugaeIndex
                        Case 0
                            LanguageCode = "ar-IQ"
                        Case 1
                            LanguageCode = "En-US"
                        Case 2
                            LanguageCode = "es-ES"
                        Case 3
                            LanguageCode = "fr-FR"
                        Case 4
                            LanguageCode = "it-IT"
                        Case 5
                            LanguageCode = "ja-JP"
                        Case 6
                            LanguageCode = "zh-CN"
                        Case 7
                            LanguageCode = "ru-RU"
                        Case 8
                            LanguageCode = "el-GR"
                        Case 9
                            LanguageCode = "pt-BR"
                        Case 10
                            LanguageCode = "de-DE"
                        Case 11
                            LanguageCode = "da-DK"
                        Case 12
                            LanguageCode = ""
                        Case 13
                            LanguageCode = ""
                    End Select

                    ' Save Language.
                    My.Computer.Registry.SetValue(My.Settings.RegistryPath, "Language", LanguageCode)

                    ' Only the current thread's culture changes. Forms already showing keep their
                    ' text, and this one closes right after.
                    Thread.CurrentThread.CurrentCulture = New CultureInfo(LanguageCode)
                    Thread.CurrentThread.CurrentUICulture = New CultureInfo(LanguageCode)

                    ' Automatically Check for Updates
                    If Chk_CheckUpdates.Checked = True Then
                        ' Stored as the text "True" or "False", matching the text comparison made
                        ' on load.
                        My.Settings.Setting_AutomaticallyCheckUpdate = "True"
                    Else
                        My.Settings.Setting_AutomaticallyCheckUpdate = "False"
                    End If

                    ' Send Error Report.
                    If Chk_SendReport.Checked = True Then
                        My.Settings.SendReport = "True"
                    Else
                        My.Settings.SendReport = "False"
                    End If

                    Me.Close()

                ' Default only resets both check boxes to checked. It neither saves nor closes the
                ' form, and it leaves the language untouched.
                Case Button_Default.Name
                    Chk_CheckUpdates.Checked = True

                    Chk_SendReport.Checked = True

                Case Button_Cancel.Name
                    Me.Close()
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Adds the clicked button's name to the log text so the failing action can be
            ' identified.
            LogsForm_Add(ex.Message & " Cmd_OK_Click: " & sender.Name, LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

End Class
