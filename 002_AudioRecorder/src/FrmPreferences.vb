' Edits three saved settings that shape output audio file names (a timestamp kind, where it sits
' relative to a base name, and the base name itself) and shows a live preview of the result. Load
' fills both combo boxes from localized resources, restores their selections from settings and
' localizes the captions. Any change to either combo box or the name text box rebuilds the preview
' label. One click handler serves OK, Cancel and Default, telling them apart by the sender's
' control name, and only OK writes back to settings. Selection indices are stored as strings and
' read back with Val.
Imports System.Globalization

Public Class FrmPreferences

    Private Sub FrmAudioRecorderPreferences_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' The form is disposed here only when the close reason is UserClosing; other reasons, such
        ' as system shutdown, skip this call.
        If e.CloseReason = CloseReason.UserClosing Then

            Me.Dispose()

        End If

    End Sub

    Private Sub FrmAudioRecorderPreferences_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Escape closes without touching settings, the same as Cancel.
        If e.KeyCode = Keys.Escape Then

            Me.Close()

        End If

    End Sub

    Private Sub FrmAudioRecorderPreferences_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Try

            ComboBox_FileRenaming.Items.Clear()

            ' The order of these four items matches cases 0 to 3 in CreateOutputFileNameEx, and
            ' the saved setting is the index, so reordering them changes what stored values mean.
            ComboBox_FileRenaming.Items.Add(My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_OriginalName)
            ComboBox_FileRenaming.Items.Add(My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_Date)
            ComboBox_FileRenaming.Items.Add(My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_Time)
            ComboBox_FileRenaming.Items.Add(My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_DateAndTime)

            ' Val turns an empty or non-numeric setting into 0, the no-stamp option. An
            ' out-of-range index throws into the Catch below, which skips the remaining setup.
            ' Changing the index also fires the preview handler while ComboBox_Where is still
            ' empty, so that preview has index -1 and adds no stamp.
            Me.ComboBox_FileRenaming.SelectedIndex = CInt(Val(My.Settings.FileRenaimingType))

            ComboBox_Where.Items.Clear()

            ComboBox_Where.Items.Add(My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_AfterName)
            ComboBox_Where.Items.Add(My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_BeforeName)

            Me.ComboBox_Where.SelectedIndex = CInt(Val(My.Settings.FileRenaimingWhere))

            ' An empty saved name is replaced by the resource default and written to the setting
            ' at once, before the user confirms anything.
            If My.Settings.FileRenaimingFileName.Length = 0 Then

                My.Settings.FileRenaimingFileName = My.Resources.GlobalString.FileListControl_Add_Audio

            End If

            Me.TextBox_FileName.Text = My.Settings.FileRenaimingFileName

            ' Rebuilds the preview explicitly, since both combo boxes now hold their final
            ' selections.
            CreateOutputFileNameEx()

            Me.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Preferences

            GroupBox2.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_OutputFileName
            Button_OK.Text = My.Resources.GlobalString.frmDVDSelectMenu_frmDVDSelectMenu_Load_OK
            Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
            Button_Default.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Default

            Me.Label_FileRenaming.Text = My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_FileRenaming

            Me.Label_Where.Text = My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_Where

            Me.Label_FileName.Text = My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_FileName

        Catch ex As Exception

            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            MainModule.LogsForm_Add(ex.Message & " Error")

        End Try

    End Sub

    Private Sub Cmd_OK_Click(sender As System.Object, e As System.EventArgs) Handles Button_OK.Click, Button_Cancel.Click, Button_Default.Click

        Try

            ' The Name property is read late-bound from an Object sender, and the comparisons
            ' below are late-bound Object-to-string comparisons.
            Dim name As Object = sender.Name

            If name = "Button_OK" Then

                My.Settings.FileRenaimingType = Me.ComboBox_FileRenaming.SelectedIndex.ToString
                My.Settings.FileRenaimingWhere = Me.ComboBox_Where.SelectedIndex.ToString

                My.Settings.FileRenaimingFileName = Me.TextBox_FileName.Text

                Me.Close()

            ElseIf name = "Button_Default" Then

                ' Default only resets the controls; nothing is stored unless OK follows. Each
                ' index change refreshes the preview through the change handler.
                Me.ComboBox_Where.SelectedIndex = 0
                Me.ComboBox_FileRenaming.SelectedIndex = 0
                Me.TextBox_FileName.Text = My.Resources.GlobalString.FileListControl_Add_Audio

            ElseIf name = "Button_Cancel" Then

                Me.Close()

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            MainModule.LogsForm_Add(ex.Message & " Error: " & sender.name)

        End Try

    End Sub

    Private Sub ComboBox_FileRenaming_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox_Where.SelectedIndexChanged, ComboBox_FileRenaming.SelectedIndexChanged

        CreateOutputFileNameEx()

        ' Index 0 adds no stamp, so placement has no effect and its controls are disabled.
        If ComboBox_FileRenaming.SelectedIndex = 0 Then

            Me.Label_Where.Enabled = False
            Me.ComboBox_Where.Enabled = False

        Else

            Me.Label_Where.Enabled = True
            Me.ComboBox_Where.Enabled = True

        End If

    End Sub

    Private Sub CreateOutputFileNameEx()

        Try

            Dim sExample As String = ""

            Dim CDC As CultureInfo = CultureInfo.CurrentUICulture
            Dim sCDC As String = CDC.DateTimeFormat.ShortDatePattern

            ' The UI culture's short date pattern has dots and slashes turned into hyphens so the
            ' stamp can appear in a file name; for example "dd.MM.yyyy" becomes "dd-MM-yyyy".
            sCDC = Replace(sCDC, ".", "-")
            sCDC = Replace(sCDC, "/", "-")

            Dim sFileName As String = Me.TextBox_FileName.Text

            Dim iWhere As Integer = Me.ComboBox_Where.SelectedIndex

            Select Case Me.ComboBox_FileRenaming.SelectedIndex

                Case 0
                    sExample = ""

                Case 1
                    ' The adjusted pattern is spliced into a composite format item, giving for
                    ' example "{0:dd-MM-yyyy}".
                    sExample = String.Format("{0:" & sCDC & "}", DateTime.Now)

                Case 2
                    sExample = String.Format("{0:HH-mm-ss}", DateTime.Now)

                Case 3
                    sExample = String.Format("{0:" & sCDC & " HH-mm-ss}", DateTime.Now)

            End Select

            ' For example, base "Audio" with the time option placed after the name gives "Audio
            ' 14-05-09". An index of -1 matches neither branch and leaves the name unchanged.
            If iWhere = 0 Then
                sFileName = sFileName & " " & sExample
            ElseIf iWhere = 1 Then
                sFileName = sExample & " " & sFileName
            End If

            ' Trim removes the spare separator space that remains when the stamp is empty.
            Me.Label_Example.Text = My.Resources.GlobalString.frmAudioRecorderPreferences_CreateOutputFileNameEx_Example & "" & Trim(sFileName)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Every edit to the base name refreshes the preview.
    ''' </summary>
    Private Sub TextBox_FileName_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_FileName.TextChanged

        CreateOutputFileNameEx()

    End Sub

End Class
