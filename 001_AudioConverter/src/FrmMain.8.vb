' Handles the converter's completion and progress events on the main form, driving a queue of
' files that may each need several conversion passes. Converter_Completed reads the outcome and
' then reports an error, starts the next pass or file through StartConversion, merges outputs, or
' runs the chosen final actions. It shares Converter_FileIndex and the converter's
' ConvertPassCurrent and ConvertPassTotal counters with Converter_ProgressChanged.
' Converter_ProgressChanged turns each pass percentage into a row percentage and an overall value
' that counts 100 per file.
Imports System.Data.OleDb
Imports System.Threading
Imports ExtensionsLib
Imports System.IO
Imports System.ComponentModel

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Converter Events"

    Private Sub Converter_Completed(sender As Object, e As RunWorkerCompletedEventArgs)
        Dim IsCancelled As Boolean
        Dim Result As String
        Dim outFile As String, outTemp As String
        Dim MergedFiles As String
        Try
            IsCancelled = e.Cancelled

            'changing file status
            outFile = ""
            Timer_RowPulse.Stop()
            ' The row pulse stops first, so the restored back colour is not overwritten by the
            ' next timer tick.
            FileList.SetRowBackColor(Converter_FileIndex, FileList.RowBackColor)

' This label is re-entered with IsCancelled set to True when the converter reports an ErrorResult
' or a merge fails. Those failures then go through the cancelled branch, which clears temp files
' and shows the message.
CheckCancelled:
            If IsCancelled = False Then
                If e.Error IsNot Nothing Then
                    FileList.SetStatus(Converter_FileIndex, FileListControl.RowStatus.List_Error)
                ElseIf Converter.ErrorResult <> "" Then
                    IsCancelled = True
                    GoTo CheckCancelled
                Else
                    If Converter.ConvertPassCurrent = Converter.ConvertPassTotal Then 'if all passes done
                        FileList.SetStatus(Converter_FileIndex, FileListControl.RowStatus.List_Done)

                        'Merging
                        If MergeOutputFiles And Converter_FileIndex >= 1 Then
                            Result = ""
                            outTemp = ""
                            outTemp = GetNewDirectory(TempFolder, "" & GetFileExt(Converter(0, UCase("Output_File"))))

                            If Converter_FileIndex = 1 Then
                                Result = Converter.MergeMedia(Converter(0, UCase("Output_File")), Converter(1, UCase("Output_File")), outTemp, True)
                            Else
                                Result = Converter.MergeMedia(outTemp, Converter(Converter_FileIndex, UCase("Output_File")), outTemp, True)
                            End If

                            If Result = "" Then
                                ' The merged result is moved only after the last row. It goes to
                                ' the music folder, named after the first row's title with the
                                ' merged file's extension, and MoveFile overwrites any existing
                                ' file.
                                If Converter_FileIndex >= FileList.Count() - 1 Then
                                    outFile = GetNewDirectory(My.Settings.History_SaveMusicFolder, GetFileNameWithOutExt(FileList.GetTitle(0)) & GetFileExt(outTemp))
                                    outFile = Converter.GetOutputFileName(outFile)
                                    My.Computer.FileSystem.MoveFile(outTemp, outFile, True)
                                End If
                            Else
                                IsCancelled = True
                                Converter.ErrorResult = Result
                                GoTo CheckCancelled
                            End If
                        End If
                    End If

                    ' This runs only on success. Example: with ConvertPassTotal 2, the counter
                    ' becomes 2 after the first pass, so the same file restarts and the early
                    ' Return skips the rest. After the second pass it becomes 3 and falls through.
                    Converter.ConvertPassCurrent += 1 'next pass
                    If Converter.ConvertPassCurrent <= Converter.ConvertPassTotal Then
                        StartConversion()
                        Return
                    End If

                    ' The counter is reset so the next file starts at its first pass.
                    Converter.ConvertPassCurrent = 1
                    If Converter_FileIndex < (FileList.Count() - 1) Then 'if there are more items to convert
                        Converter_FileIndex += 1 'convert next
                        Converter.Clear_Temp(ConverterControl.ClearTempPart.File)
                        StartConversion()
                    Else 'All items converted
                        Converter.Cancel(False)
                        Converter.Clear_Temp(ConverterControl.ClearTempPart.File)
                        Converter.Clear_Temp(ConverterControl.ClearTempPart.Folder)
                        Form_ElementsStatus()

                        If StripMenu_FinalAction_DoNothing.Checked Then
                            Dim FinishedForm As New FrmFinished()
                            MergedFiles = ""
                            ' The finished dialog shows one of three paths: the moved merged file,
                            ' the first output when no merged file was moved, or the destination
                            ' folder when merging is off.
                            If MergeOutputFiles Then
                                If outFile <> "" Then
                                    MergedFiles = outFile
                                Else
                                    MergedFiles = Converter(0, UCase("Output_File"))
                                End If
                            Else
                                MergedFiles = Converter.Output_DestFolder
                            End If

                            If WindowState = FormWindowState.Minimized Then
                                WindowState = FormWindowState.Normal
                            End If

                            FinishedForm.ShowPath = MergedFiles
                            FinishedForm.Owner = Me
                            FinishedForm.ShowDialog()
                        End If

                        ' The shutdown command runs without a window, and its output streams are
                        ' redirected.
                        If StripMenu_FinalAction_Shutdown.Checked Then
                            Dim ShutdownProcess As New Process()
                            ShutdownProcess.StartInfo.UseShellExecute = False
                            ShutdownProcess.StartInfo.CreateNoWindow = True
                            ShutdownProcess.StartInfo.RedirectStandardOutput = True
                            ShutdownProcess.StartInfo.RedirectStandardError = True
                            ShutdownProcess.StartInfo.FileName = "shutdown"
                            ShutdownProcess.StartInfo.Arguments = "-h now"
                            ShutdownProcess.Start()
                        End If

                        If StripMenu_FinalAction_CloseApp.Checked Then
                            Me.Close()
                        End If

                        If StripMenu_FinalAction_PlaySound.Checked Then
                            My.Computer.Audio.Play(My.Resources.sound, AudioPlayMode.Background)
                        End If
                    End If
                End If

            Else 'if cancelled
                Converter.Clear_Temp(ConverterControl.ClearTempPart.All)
                Form_ElementsStatus()

                ' A user cancel clears temp files silently. A message and a log entry appear only
                ' when an error text exists and the user did not cancel.
                If Converter.ErrorResult <> "" And Not Converter_UserCancelled Then
                    FileList.SetStatus(Converter_FileIndex, FileListControl.RowStatus.List_Error)
                    MessageBox.Show(Converter.ErrorResult, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MainModule.LogsForm_Add("" & Converter.ErrorResult, MainModule.LogsSection.ErrorMsg)
                End If
            End If

            MainModule.AllowToAddFile = True
        Catch ex As Exception
            ' Any exception restores the form's controls before it is shown and logged.
            Form_ElementsStatus()
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & "", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub


    Private Sub Converter_ProgressChanged(sender As Object, e As ProgressChangedEventArgs)
        Try
            Dim percent As Integer = e.ProgressPercentage
            Dim PercentFile As Single

            ' Values over 100 are clamped, and -1 is ignored entirely.
            If percent > 100 Then percent = 100
            If percent = -1 Then Exit Sub

            'One Pass
            If Converter.ConvertPassTotal = 1 Then
                FileList.Progress(Converter_FileIndex, percent)
                ' The overall bar gives each file 100 units. Example: file index 2 at 40% gives
                ' 240.
                TotalProgreesbar((Converter_FileIndex * 100) + percent, False)
            Else
                ' Integer division splits the row's 100 evenly across passes. Example: with 3
                ' passes, on pass 2 at 60%, the result is 33 × 1 + 60 \ 3 = 53. With file index 2,
                ' the overall value is then 253.
                PercentFile = (100 \ Converter.ConvertPassTotal) * (Converter.ConvertPassCurrent - 1) + (percent \ Converter.ConvertPassTotal)

                FileList.Progress(Converter_FileIndex, PercentFile)
                TotalProgreesbar(CInt((Converter_FileIndex * 100) + PercentFile), False)
            End If

        Catch ex As Exception
            ' Progress errors are only logged, so a failed update never interrupts the conversion
            ' with a dialog.
            MainModule.LogsForm_Add(ex.Message & "", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region
End Class
