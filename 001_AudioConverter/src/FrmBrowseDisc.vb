' Shows a modal picker that lists each optical drive as a large button, followed by a folder
' button and a disc-image file button, and returns the choice through SelectedPath and
' DialogResult. Load takes the title from Tag, counts the CD-ROM drives and has MakeDriveList
' build one button per drive through AddItem, then the two fixed buttons. Each button's Tag holds
' either a drive root or one of three sentinel strings, and the shared click handler branches on
' that Tag. The folder and file choices also store their directory in the History_OpenFolder
' setting, which seeds the next dialog.
Imports System.IO

Public Class FrmBrowseDisc

    ''' <summary>
    ''' Stays empty until a drive, folder or file is picked; the caller reads it once the dialog
    ''' returns OK.
    ''' </summary>
    Public SelectedPath As String = ""

    Private Sub FrmBrowseDisc_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes only when the close reason is UserClosing; for any other reason, disposal is
        ' left to whoever opened the form.
        If e.CloseReason = CloseReason.UserClosing Then
            Dispose()
        End If
    End Sub

    Private Sub FrmBrowseDisc_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape cancels and leaves SelectedPath as it was.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
        End Select
    End Sub

    Private Sub FrmBrowseDisc_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The caller hands the window's title on in Tag.
            Me.Text = CStr(Me.Tag)
            Dim AllDrive As IEnumerable(Of DriveInfo) = From drive In DriveInfo.GetDrives() Where drive.DriveType = DriveType.CDRom Select drive

            ' The count is passed on so the list builder walks exactly that many drives from its
            ' own fresh query.
            MakeDriveList(AllDrive.Count)

            ' With more than one drive, the window is resized by the DPI scale and recentred,
            ' because the new height shifts its middle.
            If AllDrive.Count > 1 Then
                Me.Height = Math.Round(600 * AdjustDpiScale.GetDpiScale(Me).Value)
                Me.Height = Math.Round(355 * AdjustDpiScale.GetDpiScale(Me).Value)
                CenterForm(Me)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & " : error while listing the disc drives.", MainModule.LogsSection.ErrorMsg)

            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Puts frm in the middle of the parent's client area, or of the working area of the screen
    ''' that holds frm's top-left corner when no parent is given.
    ''' </summary>
    Private Sub CenterForm(ByVal frm As Form, Optional ByVal parent As Form = Nothing)
        Try
            Dim screenBounds As Rectangle
            Dim x, Y As Integer

            If Not parent Is Nothing Then
                screenBounds = parent.RectangleToScreen(parent.ClientRectangle)
            Else
                screenBounds = Screen.FromPoint(frm.Location).WorkingArea
            End If

            ' Integer division keeps whole pixels: a 600 by 355 form on a 1920 by 1040 working
            ' area at the origin lands at (660, 342).
            x = screenBounds.Left + (screenBounds.Width - frm.Width) \ 2
            Y = screenBounds.Top + (screenBounds.Height - frm.Height) \ 2

            frm.Location = New System.Drawing.Point(x, Y)
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " : error while centering the form.", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub


    ''' <summary>
    ''' TotalDrive must not exceed the number of CD-ROM drives the second query finds, because
    ''' drives are read by index from 0 to TotalDrive - 1.
    ''' </summary>
    Private Sub MakeDriveList(ByVal TotalDrive As Integer)
        Try
            Dim AllDrive As IEnumerable(Of DriveInfo) = From drive In DriveInfo.GetDrives() Where drive.DriveType = DriveType.CDRom Select drive
            Dim DriveName As String = ""
            Dim TopCount As Integer = TotalDrive - 1
            Dim Count As Integer = 0

            Do Until Count > TopCount
                ' A drive with no media gets a grey icon and the NoDisc tag, so clicking it does
                ' nothing.
                If AllDrive(Count).IsReady Then
                    ' Name "D:\" gives "D:" (a mount point such as "/media/cdrom" under Linux), so
                    ' the label reads "(D:) " followed by the volume label. The button's tag is
                    ' the root "D:\", which Case Else returns as SelectedPath.
                    DriveName = "(" & AllDrive(Count).Name.TrimEnd(Path.DirectorySeparatorChar) & ") " & AllDrive(Count).VolumeLabel
                    AddItem(MediaTools.ReplaceImageColor(My.Resources.form_disc, Color.Black, SkinColors.Color_ButtonIcon, 50), DriveName, AllDrive(Count).Name, Color.Transparent)
                Else
                    DriveName = "(" & AllDrive(Count).Name.TrimEnd(Path.DirectorySeparatorChar) & ") " & My.Resources.GlobalString.FrmBrowseDisc_MakeDriveList_NoDisc
                    AddItem(MediaTools.ReplaceImageColor(My.Resources.form_disc_nodisc, Color.Black, Color.DarkGray, 50), DriveName, "AudioConverter_NoDisc", Color.Transparent)
                End If

                Count = Count + 1
            Loop

            ' The folder and disc-image buttons are added after the drives, so they sit last in
            ' the flow panel.
            AddItem(MediaTools.ReplaceImageColor(My.Resources.form_folder, Color.Black, SkinColors.Color_ButtonIcon, 50), My.Resources.GlobalString.FrmBrowseDisc_MakeDriveList_Browse, "AudioConverter_BrowseFolder", Color.Transparent)

            AddItem(MediaTools.ReplaceImageColor(My.Resources.form_iso_file, Color.Black, SkinColors.Color_ButtonIcon, 50), My.Resources.GlobalString.FrmBrowseDisc_MakeDriveList_ISOFile, "AudioConverter_ISOFile", Color.Transparent)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & " : error while listing the DVD drives.", MainModule.LogsSection.ErrorMsg)

            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Builds one square button, 150 pixels times the DPI scale on each side (225 at a scale of
    ''' 1.5), with the image above the text, and adds it to the flow panel with the shared click
    ''' handler.
    ''' </summary>
    Private Sub AddItem(ByVal Image As Image, ByVal Label As String, ByVal ItemID As String, ByVal BackColor As Color)
        Try
            Dim NewItemButt As Button = New Button

            NewItemButt.Size = New Size(Math.Round(150 * AdjustDpiScale.GetDpiScale(Me).Value), Math.Round(150 * AdjustDpiScale.GetDpiScale(Me).Value))
            NewItemButt.Tag = ItemID

            With NewItemButt
                .FlatAppearance.BorderSize = 0
                .FlatStyle = FlatStyle.Flat

                .ImageAlign = ContentAlignment.TopCenter
                ' The image is fitted to the full button size, and the text is drawn along the
                ' bottom over it.
                .Image = MediaTools.ResizeImage(Image, New Size(.Width, .Height), MediaTools.ImageSizeStyle.Center)
                .TextAlign = ContentAlignment.BottomCenter
                .TextImageRelation = TextImageRelation.ImageAboveText
                .Padding = New Padding(0, 0, 0, 0)

                ' Labels longer than 18 characters are cut short: "(D:) My Long Volume Label"
                ' becomes "(D:) My Long Volum...".
                If Len(Label) > 18 Then
                    Label = Strings.Left(Label, 18) & "..."
                End If

                .Text = Label
                .BackColor = BackColor

                AddHandler .Click, AddressOf FlowLayoutPanel_Childs_Click

                FlowLayoutPanel_Found.Controls.Add(NewItemButt)
                FlowLayoutPanel_Found.Refresh()

                ' Pending messages are processed so each button is painted as soon as it is added.
                My.Application.DoEvents()
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & " : error while adding an item to the window.", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FlowLayoutPanel_Childs_Click(sender As Object, e As EventArgs)
        Try
            ' Tag is read late bound; a drive root such as "D:\" never matches the sentinel
            ' strings and so falls through to Case Else.
            Select Case sender.Tag
                Case "AudioConverter_BrowseFolder"
                    Dim opf_Folder As New FolderBrowserDialog

                    ' Starts in the Videos folder, replaced by the last folder used when that
                    ' folder still exists.
                    opf_Folder.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyVideos)

                    If My.Computer.FileSystem.DirectoryExists(My.Settings.History_OpenFolder) Then
                        opf_Folder.SelectedPath = My.Settings.History_OpenFolder
                    End If

                    opf_Folder.ShowNewFolderButton = False
                    opf_Folder.Description = My.Resources.GlobalString.FrmBrowseDisc_FlowLayoutPanel_Childs_Click_ChooseDVDFolder

                    Try
                        ' AllowToAddFile is cleared while the folder dialog is open and set again
                        ' once it closes.
                        MainModule.AllowToAddFile = False

                        If opf_Folder.ShowDialog(Me) = DialogResult.OK Then
                            SelectedPath = opf_Folder.SelectedPath
                            My.Settings.History_OpenFolder = opf_Folder.SelectedPath
                        End If

                        MainModule.AllowToAddFile = True
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        MainModule.LogsForm_Add(ex.Message & " : error while opening the folder dialog.", MainModule.LogsSection.ErrorMsg)
                    End Try

                    ' The form closes with OK even when the folder dialog was cancelled;
                    ' SelectedPath then keeps its earlier value, which is empty on a first pick.
                    Me.DialogResult = DialogResult.OK
                    Me.Close()

                Case "AudioConverter_ISOFile"
                    Dim ofd_MedialFile As OpenFileDialog = New OpenFileDialog

                    If My.Computer.FileSystem.DirectoryExists(My.Settings.History_OpenFolder) Then
                        ofd_MedialFile.InitialDirectory = My.Settings.History_OpenFolder
                    Else
                        ofd_MedialFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyVideos)
                    End If

                    ofd_MedialFile.Filter = ""
                    ofd_MedialFile.FilterIndex = 1
                    ofd_MedialFile.FileName = ""
                    ofd_MedialFile.RestoreDirectory = True
                    ofd_MedialFile.Multiselect = False 'false pour un seuls élément de choix lors de l'affichage
                    ofd_MedialFile.CheckPathExists = True 'Vérification du Path
                    ofd_MedialFile.CheckFileExists = True 'Vérification de l'existence du fichier choisi
                    ofd_MedialFile.ReadOnlyChecked = False
                    ofd_MedialFile.Title = My.Resources.GlobalString.FrmBrowseDisc_FlowLayoutPanel_Childs_Click_Open

                    ' Cancelling the file dialog leaves this window open for another choice.
                    If ofd_MedialFile.ShowDialog() = DialogResult.OK Then
                        ' The folder of the chosen file is remembered, not the file itself.
                        My.Settings.History_OpenFolder = Path.GetDirectoryName(ofd_MedialFile.FileName)
                        SelectedPath = Trim(ofd_MedialFile.FileName)

                        Me.DialogResult = DialogResult.OK
                        Me.Close()
                    End If

                ' An empty drive is ignored and the window stays open.
                Case "AudioConverter_NoDisc"

                Case Else
                    ' A drive root is returned as it is, trailing separator included.
                    SelectedPath = CStr(sender.Tag)
                    Me.DialogResult = DialogResult.OK
            End Select
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " : error on the selected browse item.", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
End Class
