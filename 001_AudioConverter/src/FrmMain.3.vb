' Sets the main form's localized text and handles events from the rows of the file list, the panel
' behind the list and the row pulse timer. Each row control keeps its list index in its Tag. Row
' handlers copy that index into FileList_SelectedItemIndex before they open the player, properties
' or edit window, so that field must be set first. Right-clicking a row sets the context menu's
' enabled items and then shows the menu. The menu handler then reuses the index the click stored.
' Row data moves as a single string through FileList.GetFileData/SetFileData and is read or
' changed with MediaTools.GetMediaInfo/SetMediaInfo.
Imports System
Imports System.Drawing
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading.Thread
Imports System.Security.Permissions

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    '##### Apply language to display text #####
    Private Sub SetFormCtrlText()
        ' If any assignment throws, the empty Catch skips every later assignment without any
        ' message, so those controls keep their earlier text.
        Try
            Button_AddFiles.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AddVideo
            Button_AddMusic.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AddAudio
            Button_AddDVD.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AddDVD
            Button_AddURL.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AddURL
            Button_Output1.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToMP3
            Button_Output2.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToWAV
            Button_Output3.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToOGG
            Button_Output4.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToWMA
            Button_Output5.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToM4A
            Button_Output6.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToAAC
            Button_Output7.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToPlayer
            Button_Output8.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_More
            Button_Output9.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToFLAC
            Button_Search.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Search
            Button_Convert.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Stop
            'Drop button text
            Label_DragInstruction.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_DragYourFilesHere
            'Preference button
            Button_Preferences.FlatStyle = FlatStyle.Flat
            ' A flat style with a zero border size draws the preferences button with no border.
            Button_Preferences.FlatAppearance.BorderSize = 0
            'Insert data in FileList_Total status
            If FileList.Count = 1 Then
                ' One file gives "1" plus the singular resource word, and zero or several files
                ' (for example 0 or 3) use the plural word.
                Label_FileListTotal.Text = FileList.Count.ToString & " " & My.Resources.GlobalString.FrmMain_Form_ElementsStatus_Item
            Else
                Label_FileListTotal.Text = FileList.Count.ToString & " " & My.Resources.GlobalString.FrmMain_Form_ElementsStatus_Items
            End If
            'listview cap menu strip
            StripMenu_RenameAll.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_RenameAllMenu
            StripMenu_CapitalizeEachWord.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_CapitalizeEachWordMenu
            StripMenu_SentenceCase.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_SentenceCaseMenu
            StripMenu_Lowercase.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_LowercaseMenu
            StripMenu_UPPERCASE.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_UPPERCASEMenu
            StripMenu_Numbers123.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Numbers123Menu
            'listview context menu strip
            StripMenu_AddBeforeName.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AddBeforeNameMenu
            StripMenu_AddAfterName.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AddAfterNameMenu
            StripMenu_Replace.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ReplaceMenu
            StripMenu_ResetAll.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ResetAllChangesMenu
            'Add tooltip
            ToolTip_Main.SetToolTip(Button_FileListRemoveAll, My.Resources.GlobalString.FrmMain_FrmMain_Load_RemoveAllMenu)
            ToolTip_Main.SetToolTip(Button_FileListSetting, My.Resources.GlobalString.FrmMain_FrmMain_Load_RenameAllMenu)
            'File_List_Container menu strip text
            StripMenu_Duplicate.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_DuplicateMenu
            StripMenu_Play.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_PlayMenu
            StripMenu_Edit.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_EditMenu
            StripMenu_Rename.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Rename
            StripMenu_Remove.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_RemoveMenu
            'FileList Menu strip
            StripMenu_OpenFileLocation.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_OpenFileLocation
            StripMenu_Properties.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Properties
            'listview final menu strip
            StripMenu_FinalAction_DoNothing.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_DoNothing
            StripMenu_FinalAction_CloseApp.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_CloseApplication
            StripMenu_FinalAction_PlaySound.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_PlaySound
            StripMenu_FinalAction_Shutdown.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ShutdownPC
        Catch ex As Exception

        End Try
    End Sub

    '##### Add an audio track chosen from the row's audio list #####
    Private Sub FileList_Row_Audio_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The sender is the row's audio combo box, accessed late-bound. Its Tag holds the row
        ' index, and one of its entries is the literal "Add audio track...".
        Dim FolderDialog_Open As OpenFileDialog
        Dim strRowFile_NewFileData As String
        Try
            ' Only choosing that literal entry opens a file dialog. Picking any other entry just
            ' refreshes the row's edited flag below.
            If sender.Items(sender.SelectedIndex).ToString = "Add audio track..." Then
                FolderDialog_Open = New OpenFileDialog

                With FolderDialog_Open
                    'Open the last used audio folder
                    If My.Computer.FileSystem.DirectoryExists(My.Settings.History_OpenAudioFolder) Then _
                        .InitialDirectory = My.Settings.History_OpenAudioFolder
                    ' The filter list comes from MediaTools.AudioTrack_Input, and FilterIndex 1
                    ' selects its first entry.
                    .Filter = MediaTools.AudioTrack_Input
                    .FilterIndex = 1
                    .FileName = ""
                    .RestoreDirectory = True
                    .Multiselect = False
                    .CheckFileExists = True
                    .CheckPathExists = True
                    .ShowReadOnly = False
                    .Title = My.Resources.GlobalString.FrmBrowseDisc_FlowLayoutPanel_Childs_Click_Open

                    ' AllowToAddFile stays False while the modal dialog is open and is set back to
                    ' True after it closes, whether it was confirmed or cancelled.
                    AllowToAddFile = False

                    If .ShowDialog() = DialogResult.OK Then
                        'Remember the folder
                        My.Settings.History_OpenAudioFolder = Path.GetDirectoryName(.FileName)

                        'Copy previous data to new data
                        strRowFile_NewFileData = FileList.GetFileData(CInt(sender.Tag))
                        ' Takes the row's current data string and returns a new string with the
                        ' chosen file added as an audio track (EDIT_AUDIO_ADD).
                        strRowFile_NewFileData = MediaTools.SetMediaInfo(strRowFile_NewFileData, MediaTools.MediaInfoType.EDIT_AUDIO_ADD, .FileName)

                        ' Stores the updated data before the track name is added to the row's
                        ' visible audio list, so both hold the new track.
                        FileList.SetFileData(CInt(sender.Tag), strRowFile_NewFileData)
                        'Add Audio File Track
                        FileList.AddAudioTrack(CInt(sender.Tag), Path.GetFileName(.FileName))
                    Else
                        ' On cancel the combo box goes back to its first entry, so the "Add audio
                        ' track..." item doesn't stay selected.
                        sender.SelectedIndex = 0
                    End If

                    AllowToAddFile = True
                End With
            End If

            ' Runs on every selection change, not only after an added track, so the row's edited
            ' mark always follows MediaTools.IsFileEdited for that row.
            FileList.EditedTag(CInt(sender.Tag), MediaTools.IsFileEdited(CInt(sender.Tag)))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " -> FileList_Row_Audio_SelectedIndexChanged", LogsSection.ErrorMsg)
        End Try
    End Sub

    '##### Play the file #####
    Private Sub FileList_Image_Click(ByVal sender As Object, ByVal e As MouseEventArgs)
        Try
            ' The row control's Tag is its index; this late-bound assignment relies on Option
            ' Strict being off.
            FileList_SelectedItemIndex = sender.Tag           'Get selected row index
            ' ShowDialog blocks until the player closes, and the index stored above is already in
            ' place before it opens.
            FrmPlayer.ShowDialog(Me)                          'Load Player
        Catch ex As Exception
            LogsForm_Add(ex.Message & " -> FileList_Image_Click: " & sender.Name, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the properties window modally for the clicked row, after storing the row's index the
    ''' same way as the image click.
    ''' </summary>
    Private Sub FileList_Info_Click(ByVal sender As Object, ByVal e As MouseEventArgs)
        Try
            FileList_SelectedItemIndex = sender.Tag                       'Get selected row index
            FrmProperties.ShowDialog(Me)                                  'Load Properties
        Catch ex As Exception
            LogsForm_Add(ex.Message & " -> " & sender.Name, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FileList_Edit_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' There is no Try here, so an error raised by the edit window passes on to the caller.
        FileList_SelectedItemIndex = sender.Tag                    'Get selected row index
        ' Outside admin mode the edit window is modal. In admin mode Show opens it modeless, so
        ' the main form stays usable while it is open.
        If AdminMode = False Then
            FrmEdit.ShowDialog(Me)                                 'Rename window
        Else
            FrmEdit.Show()
        End If
    End Sub

    ''' <summary>
    ''' A click of any button selects the row, and only a right click opens the context menu.
    ''' </summary>
    Private Sub FileList_Row_Click(ByVal sender As Object, ByVal e As MouseEventArgs)
        Try            'Set selected file as row choosed
            FileList_SelectedItemIndex = sender.Tag         'Get selected row index

            Dim strRowFile_FilePath As String = FileList.GetFileData(FileList_SelectedItemIndex)
            ' The original path is read here because it decides whether "open file location" can
            ' be enabled.
            Dim strOriginalMediaPath As String = MediaTools.GetMediaInfo(strRowFile_FilePath, MediaTools.MediaInfoType.ORIGINAL_MEDIA_PATH)
            Dim mouse_Click As MouseButtons = e.Button

            '### Control if the event is a right click ###
            If mouse_Click = Windows.Forms.MouseButtons.Right Then
                ' Or evaluates both sides, so GetMediaType runs twice. DVD and Blu-ray entries get
                ' Remove disabled, and every other type gets it enabled.
                If MediaTools.GetMediaType(strRowFile_FilePath) = MediaTools.m_MediaType.MediaType_DVD Or
                   MediaTools.GetMediaType(strRowFile_FilePath) = MediaTools.m_MediaType.MediaType_BD Then
                    ContextMenu_FileList.Items(StripMenu_Remove.Name).Enabled = False          'Can't delete VIDEO_TS files
                Else : ContextMenu_FileList.Items(StripMenu_Remove.Name).Enabled = True           'Can delete a file
                End If                    'Enable or disable remove menu strip (disable if is DVD)

                'Disable open file location for temporary files
                If Path.GetDirectoryName(strOriginalMediaPath) = Path.Combine(Path.GetTempPath(), My.Settings.TempFolder) Then _
                    ContextMenu_FileList.Items(StripMenu_OpenFileLocation.Name).Enabled = False _
                Else ContextMenu_FileList.Items(StripMenu_OpenFileLocation.Name).Enabled = True

                ' The menu opens at the click point, relative to the row control that raised the
                ' event.
                ContextMenu_FileList.Show(CType(sender, Control), e.Location)             'Show contextual menu
            End If

            ' Every click, left or right, writes the row's full data string to the log.
            LogsForm_Add(FileList.GetFileData(FileList_SelectedItemIndex), LogsSection.FileInfo)
        Catch ex As Exception
            LogsForm_Add(ex.Message & " -> ", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' The status labels are refreshed whenever a row reports a change.
    ''' </summary>
    Private Sub FileList_Row_Changed(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Form_ElementsStatus()               'Update label data messages
    End Sub

    Private Sub Panel_FileListMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_FileListMain.Click
        ' Clicking the empty panel area clears the selection by passing -1 instead of a row index.
        FileList.SelectAll(-1)         'Disable file selection
    End Sub

    Private Sub Panel_FileListMain_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_FileListMain.MouseLeave
        FileList.ShowMouseHover(-1)           'Disable mouse hover
    End Sub

    Private Sub Panel_FileListMain_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_FileListMain.MouseEnter
        ' The panel takes focus when the mouse enters it, and any row hover highlight is cleared.
        Panel_FileListMain.Focus()
        FileList.ShowMouseHover(-1)
    End Sub

#Region "Timers events"

    ''' <summary>
    ''' The tick colours the row being converted (Converter_FileIndex) with one pixel from row 0 of
    ''' RowPulseColorImage. PulseColorIndex is the x position of that pixel.
    ''' </summary>
    Private Sub Timer_RowPulse_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_RowPulse.Tick
        Try            '### Control for the color width size ###
            ' The pixel is read before the index moves, so the colour shown on this tick uses the
            ' index left by the previous tick.
            FileList.SetRowBackColor(Converter_FileIndex, FileList.RowPulseColorImage.GetPixel(CInt(FileList.PulseColorIndex), 0))

            '### Add or remove pulse ###
            If FileList.PulseColorDirection = False Then FileList.PulseColorIndex = FileList.PulseColorIndex + 1
            ' The index moves up by one while the direction flag is False and down by one while it
            ' is True.
            If FileList.PulseColorDirection = True Then FileList.PulseColorIndex = FileList.PulseColorIndex - 1

            '### Control if RowPulse is higher or lower ###
            If FileList.PulseColorIndex >= FileList.RowPulseColorWidth - 1 Then FileList.PulseColorDirection = True
            ' The index bounces between 1 and RowPulseColorWidth - 1. For width 10 and index 8
            ' going up: the tick reads 8 and steps to 9, and 9 >= 9 flips the direction. The next
            ' tick reads 9 and steps to 8, and so on down to 1, where the direction flips back.
            If FileList.PulseColorIndex <= 1 Then FileList.PulseColorDirection = False

        Catch ex As Exception
            ' Turning the timer off keeps a failing tick from logging the same error on every
            ' interval.
            Timer_RowPulse.Enabled = False
            LogsForm_Add(ex.Message() & " -> Timer_RowPulse_Tick", LogsSection.ErrorMsg)
        End Try
    End Sub 'Handle the pulse colour

#End Region

    ''' <summary>
    ''' One handler serves seven context menu items and picks the action by comparing the sender's
    ''' Name with each item's Name.
    ''' </summary>
    Private Sub StripMenu_Properties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StripMenu_Play.Click, StripMenu_Duplicate.Click, StripMenu_OpenFileLocation.Click, StripMenu_Edit.Click, StripMenu_Remove.Click, StripMenu_Rename.Click, StripMenu_Properties.Click
        ' The integer index is held as a String and turned back into an integer with CInt for each
        ' FileList call.
        Dim strRowIndex As String
        Dim sender_ButtonName As Object
        Dim strOriginalMediaPath As String
        Try           'Get index of the selected file
            ' The row index the right click stored before it opened the menu (Mono's menu keeps no
            ' SourceControl when shown by Show).
            strRowIndex = FileList_SelectedItemIndex
            sender_ButtonName = sender.Name

            If sender_ButtonName = StripMenu_Play.Name Then                                'If click button is Play file
                FrmPlayer.ShowDialog(Me)                                                   'Load Player
            ElseIf sender_ButtonName = StripMenu_Duplicate.Name Then                        'If click button is Replace source file
                ' The original path field is split on "|" into an array, so a field that holds
                ' several paths adds each of them. The False is passed to AddFile along with that
                ' array.
                MediaTools.AddFile(Split(MediaTools.GetMediaInfo(FileList.GetFileData(CInt(strRowIndex)), MediaTools.MediaInfoType.ORIGINAL_MEDIA_PATH), "|", -1, CompareMethod.Text), False)
            ElseIf sender_ButtonName = StripMenu_Properties.Name Then
                FrmProperties.ShowDialog(Me)                                               'Load audio file properties info
            ElseIf sender_ButtonName = StripMenu_OpenFileLocation.Name Then
                strOriginalMediaPath = MediaTools.GetMediaInfo(FileList.GetFileData(CInt(strRowIndex)), MediaTools.MediaInfoType.ORIGINAL_MEDIA_PATH)
                ' The folder is quoted so xdg-open gets it as one argument even when it contains
                ' spaces.
                Process.Start("xdg-open", """" & Path.GetDirectoryName(strOriginalMediaPath) & """")   'Open current file location
            ElseIf sender_ButtonName = StripMenu_Edit.Name Then
                ' Unlike the row's edit button, the menu always opens the edit window modally,
                ' whatever AdminMode is.
                FrmEdit.ShowDialog(Me)
            ElseIf sender_ButtonName = StripMenu_Remove.Name Then                          'If click button is Remove
                ' This item is disabled for DVD and Blu-ray rows when the right click opens the
                ' menu, so those rows can't be removed from here.
                FileList.Remove(CInt(strRowIndex))                                    'Code run a remove the file
            ElseIf sender_ButtonName = StripMenu_Rename.Name Then                          'If click button is Rename
                ' The new title for the row is asked for through FileList.GetNewTitle.
                FileList.GetNewTitle(CInt(strRowIndex))                               'Start the message box whit the new file name
            End If
        Catch ex As Exception
            ' Errors from any of the actions are shown to the user and also written to the log.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " -> StripMenu_Properties_Click", LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
