' Gathers media files for the converter's file list. AddFolder walks a folder tree and returns the
' paths that match one or more patterns. AddFile reads each path's media information through one
' ConverterControl, builds a summary line with GetAudioFileInfo and a thumbnail, and adds one
' entry to MainModule.FileList. Both methods drive the shared wait form and check
' WaitForm_PushedCancel between steps.
Imports System.IO

Partial Module MediaTools
#Region "Properties"
#End Region

    ''' <summary>
    ''' Walks the tree depth first, using an explicit stack instead of recursion. The count is
    ''' checked only after a whole folder's matches for one pattern are added, so the result can
    ''' pass MaxFileNumber: with a limit of 100, 90 found and 30 matches in the next folder, 120
    ''' paths come back. FilePattern holds patterns joined by "|", such as "*.mp3|*.wav", and a file
    ''' matching two patterns is listed twice.
    ''' </summary>
    Public Function AddFolder(DirName As String, MaxFileNumber As Long, Optional FilePattern As String = "*.*") As List(Of String)
        Dim foundFiles As New List(Of String)
        Try
            Dim folders As New Stack(Of String)
            folders.Push(DirName)
            While folders.Count > 0
                Dim currentFolder As String = folders.Pop()
                ' A folder that throws, for example on access denied, is skipped silently and the
                ' walk goes on with the rest of the stack.
                Try
                    For Each pattern As String In FilePattern.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries)
                        foundFiles.AddRange(Directory.GetFiles(currentFolder, pattern))
                        If foundFiles.Count >= MaxFileNumber Then
                            Return foundFiles
                        End If
                    Next
                    For Each subFolder As String In Directory.GetDirectories(currentFolder)
                        folders.Push(subFolder)
                    Next
                    WaitForm_Show(My.Forms.FrmMain, 100, True)
                    ' Int(Rnd() * 10) + 1 is 1 to 10, so the folder label is refreshed on about
                    ' one folder in ten, chosen at random.
                    If CInt(Int(Rnd() * 10)) + 1 = 5 Then
                        WaitForm_Update(currentFolder, foundFiles.Count.ToString() & "", -1)
                    End If
                    ' On cancel the list is emptied, so the caller gets no files rather than a
                    ' partial set.
                    If WaitForm_PushedCancel Then
                        WaitForm_Hide()
                        foundFiles.Clear()
                        Exit While
                    End If
                Catch ex As Exception
                End Try
                ' Lets the form process events between folders, which is how a click on the wait
                ' form's cancel can be seen by the next check.
                My.Application.DoEvents()
            End While
            WaitForm_Hide()
            Return foundFiles
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "" & DirName & "", MainModule.LogsSection.ErrorMsg)
            WaitForm_Hide()
            Return foundFiles
        End Try
    End Function

    ''' <summary>
    ''' Builds text such as "44 kHz 128 kbps Stereo". A rate of "44100" becomes 44100 \ 1000 = 44,
    ''' giving "44 kHz ". If any lookup throws, the whole result becomes the Unknown resource text.
    ''' </summary>
    Private Function GetAudioFileInfo(FileData As String) As String
        Dim result As String
        Dim bitRate As String
        Dim channels As String
        Try
            Dim sampleRate As String = GetMediaInfo(FileData, MediaInfoType.AUDIO_RATE, "")
            bitRate = GetMediaInfo(FileData, MediaInfoType.AUDIO_BITRATE, "")
            channels = GetMediaInfo(FileData, MediaInfoType.AUDIO_NCH, "")
            If Val(sampleRate) <> 0 Then
                sampleRate = CLng(Val(sampleRate)) \ 1000 & " kHz "
            Else
                sampleRate = ""
            End If
            ' Only channel counts of 1 or 2 get a label. Zero, non-numeric text and counts of 3 or
            ' more all give empty text.
            If Val(channels) = 0 Then
                channels = ""
            ElseIf channels = "1" Then
                channels = My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_Mono
            ElseIf channels = "2" Then
                channels = My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_Stereo
            Else
                channels = ""
            End If
            If Val(bitRate) = 0 Then
                bitRate = ""
            ElseIf Len(bitRate) > 3 Then
                bitRate = CLng(Val(bitRate)) \ 1000 & " kbps "
            End If
            result = sampleRate & bitRate & channels
        Catch ex As Exception
            result = My.Resources.GlobalString.FrmProperties_GetFileAttribute_Unknown
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Directories in the list are skipped. The whole loop stops at the first unsupported
    ''' extension, on cancel, or when the raw media info is empty, so later paths are not added. An
    ''' exception while reading one file shows a message, logs the error and moves on to the next
    ''' path.
    ''' </summary>
    Public Sub AddFile(FilePathList As String(), Optional HideAddTitle As Boolean = False)
        Dim inputType As ConverterControl.InputTypeName
        Dim rawInfo As String
        Dim sourceInfo As FileInfo
        Dim duration As Double
        Dim audioId As String
        Dim audioNames As String
        Dim videoImage As Image
        Dim lengthText As String
        Dim audioImage As Image
        Dim fileCount As Integer = FilePathList.Length
        Dim info As String = ""
        Dim fileIndex As Long = 0

        Dim converter As New ConverterControl()
        Dim position As Double = 0
        If FilePathList.Count() = 0 Then
            Return
        End If
        For Each filePath As String In FilePathList
            If (File.GetAttributes(filePath) And FileAttributes.Directory) <> FileAttributes.Directory Then
                Try
                    Dim formatName As String = ""
                    ' Lowercases the extension with its dot, for example ".MP3" to ".mp3", and
                    ' looks it up. A missing key leaves formatName as Nothing, which VB compares
                    ' equal to "", so the file counts as Undefined.
                    Dictionary_Input_Format.TryGetValue(LCase(Replace(Path.GetExtension(filePath), "", "", 1, -1, CompareMethod.Text)), formatName)
                    ' A listed extension is taken as audio until the media information below shows a
                    ' picture stream (GetMediaType).
                    If formatName = "" Then
                        inputType = ConverterControl.InputTypeName.Undefined
                    Else
                        inputType = ConverterControl.InputTypeName.IsAudio
                    End If

                    If inputType = ConverterControl.InputTypeName.Undefined Then
                        WaitForm_Hide()
                        MessageBox.Show(filePath & "" & My.Resources.GlobalString.AddFile_ThisIsAnUnsupportedFileFormat, My.Resources.GlobalString.AddFile_NotSupported, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        If filePath <> "" And filePath <> "" And Trim(filePath) <> "" Then
                            MainModule.LogsForm_Add("" & filePath & "", MainModule.LogsSection.ErrorMsg)
                        End If
                        Exit For
                    End If

                    fileIndex += 1
                    WaitForm_Show(My.Forms.FrmMain, fileCount, True)
                    ' With HideAddTitle only the progress index is shown. A single file shows its
                    ' path, and several files show a counter such as "3/10" plus the resource
                    ' suffix.
                    If HideAddTitle Then
                        WaitForm_Update("", "", fileIndex)
                    ElseIf fileCount = 1 Then
                        WaitForm_Update(filePath, "", fileIndex)
                    Else
                        WaitForm_Update(filePath, fileIndex.ToString() & "/" & fileCount.ToString() & My.Resources.GlobalString.AddFile_FilesCount, fileIndex)
                    End If
                    If WaitForm_PushedCancel Then
                        WaitForm_Hide()
                        Exit For
                    End If

                    rawInfo = converter.GetMediaInfo_RAW(inputType, filePath, "")
                    If rawInfo = "" Then
                        Exit For
                    End If
                    ' The extension only suggests audio. The media info decides, and a picture
                    ' stream turns the entry into video with a screenshot and audio stream names.
                    If GetMediaType(rawInfo) = m_MediaType.MediaType_VIDEO Then inputType = ConverterControl.InputTypeName.IsVideo
                    sourceInfo = New FileInfo(filePath)
                    duration = Val(GetMediaInfo(rawInfo, MediaInfoType.LENGTH, fileIndex.ToString()))
                    If inputType = ConverterControl.InputTypeName.IsVideo Then
                        audioId = GetMediaInfo(rawInfo, MediaInfoType.AUDIO_ID, "")
                        audioNames = GetAudioNameList(GetMediaInfo(rawInfo, MediaInfoType.AUDIO_ID, ""), rawInfo)
                        ' The screenshot is taken at 8 when the length is at least 8. Otherwise it
                        ' is taken at half the length, after CLng rounding: a length of 5.6 rounds
                        ' to 6 and gives 3.
                        If duration >= 8 Then
                            position = 8
                        Else
                            position = CLng(duration) \ 2
                        End If
                        videoImage = converter.GetScreenShot(ConverterControl.InputTypeName.IsVideo, filePath, 1, position, 0)
                        lengthText = GetMediaInfo(rawInfo, MediaInfoType.LENGTH_TIME_FORMAT, "")
                        If lengthText = "" Then
                            lengthText = ""
                        End If
                        ' The second line of the entry reads "length | audio details | size".
                        info = lengthText & " | " & GetAudioFileInfo(rawInfo) & " | " & RoundObjectSize(BytesConvert(CStr(sourceInfo.Length)))
                        ' The video frame is cropped to fill the list's image size, while the
                        ' audio image below is resized to fit 250 by 250.
                        MainModule.FileList.Add(Path.GetFileName(filePath), info, "", "", audioNames, audioId, GetThumbnail(CType(inputType, m_MediaType), videoImage, MainModule.FileList.ImageWidth, MainModule.FileList.ImageHeight, ImageSizeStyle.AutoCropping), rawInfo)
                    ElseIf inputType = ConverterControl.InputTypeName.IsAudio Then
                        info = GetMediaInfo(rawInfo, MediaInfoType.LENGTH_TIME_FORMAT, "") & " | " & GetAudioFileInfo(rawInfo) & " | " & RoundObjectSize(BytesConvert(CStr(sourceInfo.Length)))
                        audioImage = converter.GetScreenShot(ConverterControl.InputTypeName.IsAudio, filePath, 1, 0, 0)
                        MainModule.FileList.Add(Path.GetFileName(filePath), info, "", "", "", "", GetThumbnail(CType(inputType, m_MediaType), audioImage, 250, 250, ImageSizeStyle.AutoResize), rawInfo)
                    End If
                    My.Application.DoEvents()
                Catch ex As System.Security.SecurityException
                    WaitForm_Hide()
                    MessageBox.Show(My.Resources.GlobalString.AddFile_SecurityErrorPleaseContactYourAdministratorForDetails & "" & ex.Message & "" & ex.StackTrace, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    MainModule.LogsForm_Add(ex.Message & "" & filePath & "", MainModule.LogsSection.ErrorMsg)
                Catch ex As Exception
                    WaitForm_Hide()
                    MessageBox.Show(My.Resources.GlobalString.AddFile_CannotReadTheFile & " " & Path.GetFileName(filePath) & " " & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    MainModule.LogsForm_Add(ex.Message & "" & filePath & "", MainModule.LogsSection.ErrorMsg)
                End Try
            End If
        Next
        WaitForm_Hide()
        ' The one ConverterControl serves every file in the loop and is released here.
        converter.Dispose()
    End Sub

End Module
