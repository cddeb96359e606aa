' Manages the converter's temporary files and runs the external tools for two jobs: taking one
' picture from a video, audio, DVD or Blu-ray source, and joining two media files into one. Both
' jobs call Create_TempFolder first and write their intermediate files into TempFolder, then
' delete them after use. Clear_Temp undoes that state: it removes the pass files, the temp folder,
' failed output or the whole configured temp area, and it resets the matching fields. After
' Clear_Temp clears the folder, TempFolder is blank, so any later work must call Create_TempFolder
' again before it writes temp files.
Imports System.IO
Imports System.Text
Imports Microsoft.VisualBasic.FileIO

Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable

    ''' <summary>
    ''' Each part is tested on its own, so All runs the File, Folder and UnSuccessful branches but
    ''' never Wipe. Any exception ends the work without a message, and the steps after it are
    ''' skipped.
    ''' </summary>
    Public Sub Clear_Temp(ClearPart As ClearTempPart)

        Try
            If ClearPart = ClearTempPart.File Or ClearPart = ClearTempPart.All Then

                If My.Computer.FileSystem.FileExists(_ConvertPass1_FileName) Then My.Computer.FileSystem.DeleteFile(_ConvertPass1_FileName)

                If My.Computer.FileSystem.FileExists(_ConvertPass2_FileName) Then My.Computer.FileSystem.DeleteFile(_ConvertPass2_FileName)

                If My.Computer.FileSystem.FileExists(_ConvertPass3_FileName) Then My.Computer.FileSystem.DeleteFile(_ConvertPass3_FileName)

                ' The names are reset, so the next call does not try to delete the same files
                ' again.
                _ConvertPass1_FileName = ""
                _ConvertPass2_FileName = ""
                _ConvertPass3_FileName = ""

            End If

            ' Deletes the folder with all its contents and blanks TempFolder; Create_TempFolder
            ' has to run again before the next job that needs temp files.
            If ClearPart = ClearTempPart.Folder Or ClearPart = ClearTempPart.All Then

                If My.Computer.FileSystem.DirectoryExists(TempFolder) Then
                    My.Computer.FileSystem.DeleteDirectory(TempFolder, DeleteDirectoryOption.DeleteAllContents)
                End If
                TempFolder = ""

            End If

            ' Removes output from a failed run; when MergeOutputFiles is set, it also removes the
            ' file that the default property returns for (0, "").
            If ClearPart = ClearTempPart.UnSuccessful Or ClearPart = ClearTempPart.All Then

                If My.Computer.FileSystem.FileExists(Output_FileName) Then My.Computer.FileSystem.DeleteFile(Output_FileName)

                If MergeOutputFiles Then

                    If My.Computer.FileSystem.FileExists(Me(0, "")) Then My.Computer.FileSystem.DeleteFile(Me(0, ""))

                End If
            End If

            ' Only an exact Wipe reaches this branch, because All is not included here.
            If ClearPart = ClearTempPart.Wipe Then

                ' Wipe empties the configured temp folder (Create_TempFolder makes it in the system
                ' temp path) but keeps the folder itself.
                Dim DelTmp_Path As String = IO.Path.Combine(IO.Path.GetTempPath, My.Settings.TempFolder)
                If My.Computer.FileSystem.DirectoryExists(DelTmp_Path) Then

                    For Each Tmp_File As String In Directory.GetFiles(DelTmp_Path)
                        My.Computer.FileSystem.DeleteFile(Tmp_File)
                    Next

                    For Each Tmp_Path As String In Directory.GetDirectories(DelTmp_Path)
                        My.Computer.FileSystem.DeleteDirectory(Tmp_Path, DeleteDirectoryOption.DeleteAllContents)
                    Next

                    ' Unlike the system temp folder, which is only emptied, this second temp
                    ' folder is deleted along with everything in it.
                    If IsUnicode(Application.StartupPath) Then
                        My.Computer.FileSystem.DeleteDirectory(IO.Path.Combine(Convert_DriveLetterToFolderPath(Get_CurDirectory), My.Settings.TempFolder), DeleteDirectoryOption.DeleteAllContents)
                    End If

                End If

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs ffmpeg, MPlayer or MPlayerBD to write a jpg into the temp folder, then returns an
    ''' in-memory copy of it. It returns Nothing for an unsupported type, when no picture was
    ''' produced, or on error.
    ''' </summary>
    Public Function GetScreenShot(InputType As InputTypeName,
                      PathStr As String,
                      TotalFrame As Long,
                      FrameSecond As Double,
                      Optional TitleNo As Integer = 0) As Image

        Dim Tmp_OutputVideoFileName As String
        Dim Tmp_OutputFolder As String
        Dim Input_NamePath As String
        Dim Input_Type As InputTypeName
        Dim Tmp_Pic1_Bmp, Tmp_Pic2 As Bitmap
        Dim i As Integer

        Try

            ' Makes sure TempFolder exists before the tools write into it.
            Create_TempFolder()

            Tmp_OutputFolder = "" & Replace(TempFolder, "", "", 1, -1, CompareMethod.Text) & ""
            Tmp_OutputVideoFileName = ""

            Input_NamePath = PathStr
            If Left(Input_NamePath, 1) = "" Then Input_NamePath = Right(Input_NamePath, Len(Input_NamePath) - 1)
            ' The quoted form is used only for the DVD and Blu-ray device arguments.
            Input_NamePath = """" & Input_NamePath & """"

            Input_Type = InputType

            Select Case Input_Type
                Case InputTypeName.IsVideo
                    Tmp_OutputVideoFileName = Path.Combine(TempFolder, MediaTools.MakeRandomeName(10) & ".jpg")
                    ' Seeks to FrameSecond and writes TotalFrame frames through the image2 muxer
                    ' to the one random name.
                    Run_PS2(FFmpeg, " -y -i """ & PathStr & """ -ss " & MediaTools.Convert_TimeSecToHHMMSS(FrameSecond, False) & " -vframes " & TotalFrame.ToString & " -f image2 -qscale:v 1 " & Tmp_OutputVideoFileName & " ", ProcessReadLineMethod.ReadLine, False, True)
                Case InputTypeName.IsAudio
                    Tmp_OutputVideoFileName = Path.Combine(TempFolder, MediaTools.MakeRandomeName(10) & ".jpg")
                    ' The cover picture of the audio file, if it has one.
                    Run_PS2(FFmpeg, " -y -i """ & PathStr & """ -an -frames:v 1 """ & Tmp_OutputVideoFileName & """", ProcessReadLineMethod.ReadLine, False, True)
                Case InputTypeName.IsDVD
                    ' MPlayer starts 1500 seconds into the title and steps FrameSecond seconds
                    ' between frames, writing numbered jpgs to outdir.
                    Run_PS2(MPlayer, " -ss 1500 -dvd-device " & Input_NamePath & " dvd://" & TitleNo.ToString & " -frames " & TotalFrame.ToString & " -sstep " & FrameSecond.ToString & " -vo jpeg:outdir=" & Tmp_OutputFolder, ProcessReadLineMethod.ReadLine, False, True)
                    ' The frame with number TotalFrame is taken as the picture; for example,
                    ' TotalFrame 5 gives 00000005.jpg.
                    Tmp_OutputVideoFileName = Path.Combine(TempFolder, String.Format("{0:00000000}", TotalFrame) & ".jpg")
                Case InputTypeName.IsBluray
                    Run_PS2(MPlayerBD, " -ss 1500 -bluray-device " & Input_NamePath & " bluray://" & TitleNo.ToString & " -frames " & TotalFrame.ToString & " -framedrop -sstep " & FrameSecond.ToString & " -vo jpeg:outdir=" & Tmp_OutputFolder, ProcessReadLineMethod.ReadLine, False, True)
                    Tmp_OutputVideoFileName = Path.Combine(TempFolder, String.Format("{0:00000000}", TotalFrame) & ".jpg")
                ' Any other input type returns Nothing without starting a process.
                Case Else
                    GetScreenShot = Nothing
                    Exit Function
            End Select

            If My.Computer.FileSystem.FileExists(Tmp_OutputVideoFileName) Then

                Tmp_Pic1_Bmp = New Bitmap(Tmp_OutputVideoFileName)

                ' The pixels are drawn into a separate bitmap, and the file-backed one is
                ' disposed, because GDI+ keeps the source file locked while that bitmap is alive;
                ' without this, the deletes below would fail.
                Tmp_Pic2 = New Bitmap(Tmp_Pic1_Bmp.Width, Tmp_Pic1_Bmp.Height)
                Graphics.FromImage(Tmp_Pic2).DrawImage(Tmp_Pic1_Bmp, 0, 0)
                Tmp_Pic1_Bmp.Dispose()
                If InputType = InputTypeName.IsDVD Or InputType = InputTypeName.IsBluray Then
                    ' Removes every numbered frame from 1 to TotalFrame, not only the one that was
                    ' kept.
                    For i = 1 To TotalFrame
                        If My.Computer.FileSystem.FileExists(Path.Combine(TempFolder, String.Format("{0:00000000}", i) & ".jpg")) Then
                            My.Computer.FileSystem.DeleteFile(Path.Combine(TempFolder, String.Format("{0:00000000}", i) & ".jpg"))
                        End If
                    Next
                Else
                    If My.Computer.FileSystem.FileExists(Tmp_OutputVideoFileName) Then My.Computer.FileSystem.DeleteFile(Tmp_OutputVideoFileName)
                End If

                GetScreenShot = Tmp_Pic2

            Else
                GetScreenShot = Nothing

            End If

        Catch ex As Exception
            ' The error is logged and Nothing is returned, so callers only need to check for
            ' Nothing.
            LogsForm_Add(ex.Message & " Errort to load up the frame from " & PathStr & "!!", LogsSection.ErrorMsg)
            Return Nothing
        End Try


    End Function

    ''' <summary>
    ''' Merge Media file(audioFile or VideoFile)
    ''' can Dispose inputFile. following OutputFileName Only 
    ''' </summary>
    ''' <param name="InputFile_1"></param>
    ''' <param name="InputFile_2"></param>
    ''' <param name="OutputFileName">must include fullPath</param>
    ''' <returns>return  staue  (success to empty,otherwise failure</returns>
    Public Function MergeMedia(InputFile_1 As String, InputFile_2 As String,
                               OutputFileName As String,
                               Optional DeleteInputFile As Boolean = False) As String

        ' Returns an empty string on success and a localized failure message otherwise.
        Try

            Dim Tmp_OutputFileName As String
            ' For example, C:\out\a.mp4 becomes C:\out\a_merged.mp4; the merged file is written
            ' there first and renamed at the end.
            Tmp_OutputFileName = Path.Combine(Path.GetDirectoryName(OutputFileName), Path.GetFileNameWithoutExtension(OutputFileName) & "_merged" & Path.GetExtension(OutputFileName))

            Dim fileContent_ffmpeg As String
            ' A random lowercase name keeps the list file from clashing with other temp files, so
            ' opening it in append mode still starts an empty file.
            fileContent_ffmpeg = Path.Combine(Create_TempFolder(), LCase(MediaTools.MakeRandomeName(10)) & ".txt")

            ' Without a byte order mark, which the concat demuxer would take for part of a keyword.
            Dim SW_ffmpeg As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(fileContent_ffmpeg, True, New UTF8Encoding(False))
            ' Each entry is one concat-demuxer line, and the files are joined in this order.
            SW_ffmpeg.WriteLine("file '" & InputFile_1 & "'")
            SW_ffmpeg.WriteLine("file '" & InputFile_2 & "'")
            SW_ffmpeg.Close()

            ' The concat demuxer reads the list; "-c copy" copies the streams without re-encoding.
            Run_PS2(FFmpeg, " -y -f concat -safe 0 -i """ & fileContent_ffmpeg & """ -c copy """ & Tmp_OutputFileName & """", ProcessReadLineMethod.ReadLine, False, True)

            ' The list file is only needed while ffmpeg runs.
            If My.Computer.FileSystem.FileExists(fileContent_ffmpeg) Then
                My.Computer.FileSystem.DeleteFile(fileContent_ffmpeg)
            End If

            ' Runs only when the merge produced an output file.
            If DeleteInputFile AndAlso My.Computer.FileSystem.FileExists(Tmp_OutputFileName) Then
                If My.Computer.FileSystem.FileExists(InputFile_1) Then My.Computer.FileSystem.DeleteFile(InputFile_1)
                If My.Computer.FileSystem.FileExists(InputFile_2) Then My.Computer.FileSystem.DeleteFile(InputFile_2)
            End If

            If My.Computer.FileSystem.FileExists(Tmp_OutputFileName) Then
                ' RenameFile takes only the new file name, so the file stays in the same folder.
                ' If OutputFileName already exists, the rename throws, and the catch below reports
                ' a failure.
                My.Computer.FileSystem.RenameFile(Tmp_OutputFileName, Path.GetFileName(OutputFileName))
                Return ""
            Else
                ' ffmpeg's error output is added to the log to show why no merged file was
                ' written.
                LogsForm_Add(": can't merge video file! " & PS2.StandardError.ReadToEnd, LogsSection.ErrorMsg)
                Return My.Resources.GlobalString.ConverterControl_MergeMedia_UnableToMergeVideoFiles & ":" & My.Resources.GlobalString.ConverterControl_MergeMedia_AnUnexpectedErrorOccurred
            End If

        Catch ex As Exception
            ' The full exception text is both logged and returned to the caller.
            LogsForm_Add(ex.ToString & ": can't merge video file! ", LogsSection.ErrorMsg)
            Return My.Resources.GlobalString.ConverterControl_MergeMedia_UnableToMergeVideoFiles & ":" & ex.ToString
        End Try
    End Function

End Class
