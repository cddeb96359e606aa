' Adds and removes equalizer presets on the edit form, keeping the AudioEQ table in the form's
' DataSet, the preset combo box and a per-user preset file in step. Removing deletes the selected
' row, commits the change and rewrites the file. Adding takes a name from FrmNewPreset and stores
' the ten track bar values as a new Custom row, replacing a same-named preset after confirmation
' unless it is ReadOnly. Both paths treat combo box indexes as AudioEQ row indexes, and any
' exception is logged, not raised.
Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form

    Private Sub Button_RemoveEQPreset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_RemoveEQPreset.Click, Button_AddEQPreset.Click
        Try
            ' Both branches write to this one file under the user's application data folder.
            Dim My_TestPreset_FileName As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\" & My.Settings.Preset_Folder_Name & "\" & My.Settings.Equalizer_User_Preset_Name
            ' The branch is chosen by control name, so a renamed button matches no case and the
            ' click does nothing.
            Select Case sender.Name
                Case "Button_RemoveEQPreset"
                    ' The default button is Button2, so pressing Enter answers No, and any answer
                    ' other than Yes leaves everything unchanged.
                    If MessageBox.Show(My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_AreYouSureYouWantToDelete & " " & ComboBox_EQ_Preset.Text & "?", My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_Delete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub

                    'Save
                    DataSet.Tables("AudioEQ").Rows(ComboBox_EQ_Preset.SelectedIndex).Delete()
                    ' The deleted row leaves the table at once, so its rows stay in the list's order.
                    DataSet.AcceptChanges()
                    ' The filter writes only Custom rows, so the other rows in the table are not
                    ' written to the user file.
                    SavePreset(DataSet, "AudioEQ", "Type = 'Custom'", My_TestPreset_FileName)

                    UpdateEQ_Volumes(ComboBox_EQ_Preset.SelectedIndex, "Equalizer_Remove")
                Case "Button_AddEQPreset"
                    Dim F As New FrmNewPreset
                    ' Cancelling the dialog leaves the table and the file untouched.
                    If F.ShowDialog(Me) <> DialogResult.OK Then Exit Sub

                    Dim My_New_Preset_Name As String = F.TextBox_Name.Text

                    Dim row As DataRow
                    Dim Index As Integer
                    ' FindStringExact returns the first item that matches the name, ignoring case,
                    ' or -1 when none does.
                    Index = ComboBox_EQ_Preset.FindStringExact(My_New_Preset_Name, 0)
                    If Index <> -1 Then
                        ' A ReadOnly preset can never be overwritten; the user is told the name is
                        ' taken and nothing changes.
                        If DataSet.Tables("AudioEQ").Rows(Index)(0) = "ReadOnly" Then
                            MessageBox.Show(My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_ThePreset & My_New_Preset_Name & My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_AlreadyExists, "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Sub
                        End If
                        If MessageBox.Show(My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_ThePreset & My_New_Preset_Name & My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_AlreadyExistsReplaceIt, My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_Confirmation, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
                        DataSet.Tables("AudioEQ").Rows(Index).Delete()
                    End If

                    ' Each band's track bar value is stored as text, with bands 1 to 10 going to
                    ' columns 1 to 10.
                    Dim Value1 As String = TrackBar_EQ_1.Value.ToString
                    Dim Value2 As String = TrackBar_EQ_2.Value.ToString
                    Dim Value3 As String = TrackBar_EQ_3.Value.ToString
                    Dim Value4 As String = TrackBar_EQ_4.Value.ToString
                    Dim Value5 As String = TrackBar_EQ_5.Value.ToString
                    Dim Value6 As String = TrackBar_EQ_6.Value.ToString
                    Dim Value7 As String = TrackBar_EQ_7.Value.ToString
                    Dim Value8 As String = TrackBar_EQ_8.Value.ToString
                    Dim Value9 As String = TrackBar_EQ_9.Value.ToString
                    Dim Value10 As String = TrackBar_EQ_10.Value.ToString

                    row = DataSet.Tables("AudioEQ").NewRow()
                    row(1) = Value1
                    row(2) = Value2
                    row(3) = Value3
                    row(4) = Value4
                    row(5) = Value5
                    row(6) = Value6
                    row(7) = Value7
                    row(8) = Value8
                    row(9) = Value9
                    row(10) = Value10
                    row("MyPrimaryKey") = My_New_Preset_Name
                    ' Column 0 holds the kind checked by the ReadOnly test, and Custom lets the
                    ' save filter pick this row up.
                    row(0) = "Custom"
                    DataSet.AudioEQ.AddAudioEQRow(CType(row, AudioConverter.DataSet.AudioEQRow))

                    SavePreset(DataSet, "AudioEQ", "Type = 'Custom'", My_TestPreset_FileName)

                    ' The new row is added last, so selecting the final item shows the preset just
                    ' saved.
                    ComboBox_EQ_Preset.SelectedIndex = ComboBox_EQ_Preset.Items.Count - 1
            End Select
        Catch ex As Exception
            ' The sender's name is logged so the entry shows which button failed; changes already
            ' made to the DataSet stay in place.
            LogsForm_Add(ex.Message & vbCrLf & sender.Name, LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
