' Adds one row to a file list that is built from WinForms controls. The row has a thumbnail panel
' on the left. The center panel holds the file title, an info line, and subtitle and audio
' pickers. The right panel holds a trim button and remove, move-up and move-down icons. Each
' control goes into its own collection at the same index i and gets Tag = i, so the shared event
' handlers can tell which row raised them. The host panel's Tag serves as a busy flag while the
' row is built, then the host scrolls to the bottom and FileRow_Changed is raised.
Imports System.IO
Partial Public Class FileListControl
    ''' <summary>
    ''' Appends the new row at the end of the list. SubtitleList and AudioList are display names
    ''' separated by ", ". SubtitleListID and AudioListID are the matching IDs in the same format.
    ''' FileData is kept in a hidden text box on the row. Any exception in the build is logged, and
    ''' the busy flag goes back to idle, so the list never stays locked. FileRow_Changed is raised
    ''' after both a successful and a failed build, but not when the busy guard returns early.
    ''' </summary>
    Public Sub Add(ByVal Title As String, ByVal FileInfo As String, ByVal SubtitleList As String, ByVal SubtitleListID As String, ByVal AudioList As String, ByVal AudioListID As String, ByVal ThumbnailImage As Image, ByVal FileData As String)
        ' Returns if another Add is still building a row. The DoEvents call further down can pump
        ' a second Add request while this one is running, and this guard turns that call into a
        ' no-op.
        If HostPanelName.Tag = CanvasStatus.List_Busy Then Exit Sub
        Try
            HostPanelName.Tag = CanvasStatus.List_Busy

            Dim i As Integer = 0
            Dim subtitleNames() As String = Split(SubtitleList, ", ", -1, CompareMethod.Text)
            Dim audioNames() As String = Split(AudioList, ", ", -1, CompareMethod.Text)
            Dim centerPadding As Padding
            Dim titlePadding As Padding
            Dim infoPadding As Padding
            Dim comboMargin As Integer
            Dim scrollPosition As Point
            Dim subtitleIndex As Integer

            ' From here on, every collection gains one entry per call, so index i points at the
            ' same row in all of them. Each handler relies on that through the Tag values set
            ' below.
            FilePanelRow.Add()
            i = FilePanelRow.Count - 1
            FilePanelRow(i).Tag = i
            FilePanelRow(i).BorderStyle = BorderStyle.None
            FilePanelRow(i).Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            FilePanelRow(i).Height = RowHeight
            ' Rows stack downward with a RowDistance gap. Each row is placed from the previous
            ' row's Top rather than from i times a fixed pitch, so the new row lines up with rows
            ' that are already shown, even after the host has scrolled.
            If i = 0 Then
                FilePanelRow(i).Top = RowDistance
            Else
                FilePanelRow(i).Top = FilePanelRow(i - 1).Top + RowHeight + RowDistance
            End If
            FilePanelRow(i).Left = RowLeft
            ' The 17 pixels leave room for the host's vertical scrollbar when it is showing, so
            ' the row does not slide under it.
            If HostPanelName.VerticalScroll.Visible Then
                FilePanelRow(i).Width = HostPanelName.Width - RowLeft * 2 - 17
            Else
                FilePanelRow(i).Width = HostPanelName.Width - RowLeft * 2
            End If
            FilePanelRow(i).BackColor = RowBackColor
            ' The row and its side panels stay hidden until all their children are added, so the
            ' user never sees a half-built row.
            FilePanelRow(i).Visible = False
            FilePanelRow(i).Padding = New Padding(RowBorderSize)
            AddHandler FilePanelRow(i).MouseEnter, AddressOf Row_MouseEnter
            AddHandler FilePanelRow(i).MouseLeave, AddressOf Row_MouseLeave
            AddHandler FilePanelRow(i).Paint, AddressOf Row_Paint
            AddHandler FilePanelRow(i).Click, AddressOf FilePanelRow_Click

            FilePanelLeftSide.Add()
            FilePanelLeftSide(i).Dock = DockStyle.Left
            FilePanelLeftSide(i).Width = ImageWidth
            FilePanelLeftSide(i).Tag = i
            FilePanelLeftSide(i).BorderStyle = BorderStyle.None
            FilePanelLeftSide(i).BackColor = Color.Black
            AddHandler FilePanelLeftSide(i).Click, AddressOf FilePanelRow_Click
            AddHandler FilePanelLeftSide(i).MouseEnter, AddressOf Row_MouseEnter
            AddHandler FilePanelLeftSide(i).MouseLeave, AddressOf Row_MouseLeave
            FilePanelLeftSide(i).Visible = False
            FilePanelRow(i).Controls.Add(FilePanelLeftSide(i))

            ' The thumbnail docks to Fill inside the left panel, so the Top, Left, Width and
            ' Height set here are replaced by the panel's size once docking applies. The image is
            ' drawn as a zoomed background, and the Image slot is left empty.
            FilePanelScreenShot.Add()
            FilePanelScreenShot(i).Top = ImageTop
            FilePanelScreenShot(i).Left = ImageLeft
            FilePanelScreenShot(i).Width = ImageWidth
            FilePanelScreenShot(i).Height = ImageHeight
            FilePanelScreenShot(i).Tag = i
            FilePanelScreenShot(i).BackColor = Color.Black
            FilePanelScreenShot(i).SizeMode = PictureBoxSizeMode.CenterImage
            FilePanelScreenShot(i).Cursor = Cursors.Default
            FilePanelScreenShot(i).BorderStyle = BorderStyle.None
            FilePanelScreenShot(i).Image = Nothing
            FilePanelScreenShot(i).BackgroundImageLayout = ImageLayout.Zoom
            FilePanelScreenShot(i).BackgroundImage = ThumbnailImage
            FilePanelScreenShot(i).Dock = DockStyle.Fill
            AddHandler FilePanelScreenShot(i).Click, AddressOf FilePanelScreenShot_Click
            AddHandler FilePanelScreenShot(i).MouseEnter, AddressOf Row_MouseEnter
            FilePanelLeftSide(i).Controls.Add(FilePanelScreenShot(i))

            ' A hidden 32x32 (scaled by dpivalue) overlay sits in the corner of the thumbnail. It
            ' draws the edited icon over a centered copy of the same thumbnail and is shown only
            ' when other code makes it visible.
            FilePanelEditedTag.Add()
            FilePanelEditedTag(i).Top = 0
            FilePanelEditedTag(i).Left = 0
            FilePanelEditedTag(i).Size = New Size(32 * dpivalue, 32 * dpivalue)
            FilePanelEditedTag(i).Tag = i
            FilePanelEditedTag(i).BackColor = Color.Transparent
            FilePanelEditedTag(i).SizeMode = PictureBoxSizeMode.CenterImage
            FilePanelEditedTag(i).BorderStyle = BorderStyle.None
            FilePanelEditedTag(i).Image = My.Resources.row_edited_tag
            FilePanelEditedTag(i).BackgroundImageLayout = ImageLayout.Center
            FilePanelEditedTag(i).BackgroundImage = ThumbnailImage
            FilePanelEditedTag(i).Visible = False
            FilePanelLeftSide(i).Controls.Add(FilePanelEditedTag(i))
            FilePanelEditedTag(i).BringToFront()
            ' Pumps pending window messages in the middle of the build. The busy Tag set above is
            ' what keeps a re-entrant Add out during this call.
            My.Application.DoEvents()

            FilePanelTitle.Add()
            FilePanelTitle(i).Tag = i
            FilePanelTitle(i).Height = 25 * dpivalue
            FilePanelTitle(i).ForeColor = RowTitleColor
            FilePanelTitle(i).Font = New Font("Segoe UI", 11, FontStyle.Regular)
            FilePanelTitle(i).AutoEllipsis = True
            ' Shows only the file name, with its extension lowercased. For example, "Movie.MKV" is
            ' shown as "Movie.mkv".
            FilePanelTitle(i).Text = Path.GetFileNameWithoutExtension(Title) + LCase(Path.GetExtension(Title))
            titlePadding.Right = 15 * dpivalue
            FilePanelTitle(i).Padding = titlePadding
            AddHandler FilePanelTitle(i).DoubleClick, AddressOf FilePanelTitle_Click
            AddHandler FilePanelTitle(i).MouseEnter, AddressOf FilePanelTitle_MouseEnter
            AddHandler FilePanelTitle(i).MouseLeave, AddressOf FilePanelTitle_MouseLeave

            ' The center panel is brought to the front before it docks to Fill. WinForms docks
            ' controls from the back of the z-order forward, so the right and left panels take
            ' their widths first and the center gets only the space between them.
            FilePanelCenterSide.Add()
            FilePanelCenterSide(i).BorderStyle = BorderStyle.None
            FilePanelCenterSide(i).Tag = i
            FilePanelCenterSide(i).BackColor = Color.Transparent
            FilePanelCenterSide(i).Left = FilePanelLeftSide(i).Width
            centerPadding.Left = 7
            FilePanelCenterSide(i).Padding = centerPadding
            AddHandler FilePanelCenterSide(i).Click, AddressOf FilePanelRow_Click
            AddHandler FilePanelCenterSide(i).MouseEnter, AddressOf Row_MouseEnter
            AddHandler FilePanelCenterSide(i).MouseLeave, AddressOf Row_MouseLeave
            FilePanelCenterSide(i).Visible = False
            FilePanelRow(i).Controls.Add(FilePanelCenterSide(i))
            FilePanelCenterSide(i).BringToFront()
            FilePanelCenterSide(i).Dock = DockStyle.Fill

            AddHandler FilePanelTitle(i).SizeChanged, AddressOf FilePanelTitle_SizeChanged
            FilePanelCenterSide(i).Controls.Add(FilePanelTitle(i))

            FilePanelEditTitle.Add()
            FilePanelEditTitle(i).Tag = i
            FilePanelEditTitle(i).SizeMode = PictureBoxSizeMode.CenterImage
            FilePanelEditTitle(i).Image = Nothing
            FilePanelEditTitle(i).Cursor = Cursors.Default
            FilePanelEditTitle(i).BackColor = Color.Transparent
            ' The pencil icon starts at the center panel's right edge at the title's height. Its
            ' Image is empty here and it stays hidden, so hover or size handlers must set it
            ' before it shows.
            FilePanelEditTitle(i).Size = EditTitleIconSize
            FilePanelEditTitle(i).Top = FilePanelTitle(i).Top
            FilePanelEditTitle(i).Left = FilePanelCenterSide(i).Width
            FilePanelEditTitle(i).BorderStyle = BorderStyle.None
            FilePanelEditTitle(i).Visible = False
            AddHandler FilePanelEditTitle(i).Click, AddressOf FilePanelTitle_Click
            AddHandler FilePanelEditTitle(i).MouseEnter, AddressOf FilePanelTitle_MouseEnter
            FilePanelCenterSide(i).Controls.Add(FilePanelEditTitle(i))

            FilePanelInfo.Add()
            FilePanelInfo(i).Cursor = Cursors.Default
            FilePanelInfo(i).Dock = DockStyle.Top
            FilePanelInfo(i).Text = FileInfo
            FilePanelInfo(i).Font = New Font("", 8, FontStyle.Regular)
            FilePanelInfo(i).ForeColor = RowInfo
            infoPadding.Left = 3 * dpivalue
            infoPadding.Top = 3 * dpivalue
            FilePanelInfo(i).Padding = infoPadding
            FilePanelInfo(i).AutoSize = True
            FilePanelInfo(i).Tag = i
            AddHandler FilePanelInfo(i).Click, AddressOf FilePanelInfo_Click
            AddHandler FilePanelInfo(i).MouseEnter, AddressOf FilePanelInfo_MouseEnter
            AddHandler FilePanelInfo(i).MouseLeave, AddressOf FilePanelInfo_MouseLeave
            FilePanelCenterSide(i).Controls.Add(FilePanelInfo(i))

            ' The right panel is a fixed PanelRightSideSize wide. Inside it, the trim button docks
            ' to the left, and the remove and move icons are anchored to its right edge.
            FilePanelRightSide.Add()
            FilePanelRightSide(i).BackColor = Color.Transparent
            FilePanelRightSide(i).Width = PanelRightSideSize
            FilePanelRightSide(i).Tag = i
            FilePanelRightSide(i).BorderStyle = BorderStyle.None
            AddHandler FilePanelRightSide(i).Click, AddressOf FilePanelRow_Click
            AddHandler FilePanelRightSide(i).MouseEnter, AddressOf Row_MouseEnter
            AddHandler FilePanelRightSide(i).MouseLeave, AddressOf Row_MouseLeave
            FilePanelRightSide(i).Visible = False
            FilePanelRow(i).Controls.Add(FilePanelRightSide(i))
            FilePanelRightSide(i).Dock = DockStyle.Right

            FilePanelEditButton.Add()
            FilePanelEditButton(i).Width = EditButtonSize
            FilePanelEditButton(i).Top = 0
            FilePanelEditButton(i).Tag = i
            FilePanelEditButton(i).Cursor = Cursors.Default
            ' Scales the trim icon to the button's width and the row height, each minus 10 pixels,
            ' so the caption below the image still fits.
            FilePanelEditButton(i).Image = MediaTools.ResizeImage(My.Resources.edit_trim, New Size(FilePanelEditButton(i).Width - 10, FilePanelRow(i).Height - 10), MediaTools.ImageSizeStyle.Center)
            FilePanelEditButton(i).Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Trim
            FilePanelEditButton(i).Font = New Font("", 8, FontStyle.Regular)
            FilePanelEditButton(i).ForeColor = RowEdit_ForeColor
            FilePanelEditButton(i).BackColor = RowEdit_BackColor
            FilePanelEditButton(i).FlatAppearance.MouseOverBackColor = RowEdit_MouseOver
            FilePanelEditButton(i).FlatStyle = FlatStyle.Flat
            FilePanelEditButton(i).FlatAppearance.BorderSize = 0
            FilePanelEditButton(i).ImageAlign = ContentAlignment.MiddleCenter
            FilePanelEditButton(i).TextAlign = ContentAlignment.BottomCenter
            FilePanelEditButton(i).TextImageRelation = TextImageRelation.ImageAboveText
            FilePanelEditButton(i).Dock = DockStyle.Left
            ' The trim button and both pickers start disabled when CanvasIsLock is set, so a row
            ' added while the list is locked matches the rows already shown.
            FilePanelEditButton(i).Enabled = Not CanvasIsLock
            AddHandler FilePanelEditButton(i).Click, AddressOf FilePanelEditButton_Click
            AddHandler FilePanelEditButton(i).MouseEnter, AddressOf FilePanelEditButton_MouseEnter
            FilePanelRightSide(i).Controls.Add(FilePanelEditButton(i))

            comboMargin = 12 * dpivalue
            FilePanelSubtitle.Add()
            FilePanelSubtitle(i).Visible = False
            FilePanelSubtitle(i).Font = New Font("Segoe UI", 9, FontStyle.Regular)
            FilePanelSubtitle(i).Width = 100 * dpivalue
            FilePanelSubtitle(i).DropDownStyle = ComboBoxStyle.DropDownList
            FilePanelSubtitle(i).Tag = i
            FilePanelSubtitle(i).FlatStyle = FlatStyle.Flat
            FilePanelSubtitle(i).BackColor = RowSubtitle_BackColor
            FilePanelSubtitle(i).ForeColor = RowSubtitle_ForeColor
            ' Places the subtitle combo comboMargin above the bottom of the row. For example, with
            ' dpivalue 1, a 110-pixel row and a 23-pixel combo, Top = 110 - 23 - 12 = 75.
            FilePanelSubtitle(i).Top = FilePanelRow(i).Height - FilePanelSubtitle(i).Height - comboMargin
            FilePanelSubtitle(i).Left = comboMargin
            AddHandler FilePanelSubtitle(i).SelectedIndexChanged, AddressOf FilePanelSubtitle_SelectedIndexChanged
            FilePanelCenterSide(i).Controls.Add(FilePanelSubtitle(i))
            ' "0" or an empty SubtitleListID means no subtitle picker. The combo keeps no items and
            ' is hidden further down.
            If SubtitleListID <> "0" And SubtitleListID <> "" Then
                FilePanelSubtitle(i).Enabled = Not CanvasIsLock
                FilePanelSubtitle(i).TabStop = False
                FilePanelSubtitle(i).Items.Clear()
                ' Items take their ID from subtitleIDs at the position equal to the current item
                ' count. That means IDs are matched to items in the order they are added, not to
                ' the index of the name in the split list. SubtitleListID therefore needs an entry
                ' for every item the loop adds, or the lookup throws and the build ends in the
                ' Catch.
                Dim subtitleIDs() As String = Split(SubtitleListID, ", ", -1, CompareMethod.Text)
                subtitleIndex = 0
                For Each subtitleName As String In subtitleNames
                    If Trim(subtitleName) <> "" Then
                        FilePanelSubtitle(i).Items.Add(New MyList(subtitleName, subtitleIDs(FilePanelSubtitle(i).Items.Count).ToString))
                        ' If the ID slot for the next item exists and is empty, that next item
                        ' becomes the preselected one. For example, names "English, French, " with
                        ' IDs "3, 4, " add English(3) and French(4), then set subtitleIndex to 2.
                        ' The blank name then adds an empty entry, and index 2 is selected.
                        If FilePanelSubtitle(i).Items.Count <= UBound(subtitleIDs) AndAlso subtitleIDs(FilePanelSubtitle(i).Items.Count).ToString = "" Then subtitleIndex = FilePanelSubtitle(i).Items.Count
                    Else
                        ' A blank name adds an empty entry only once at least two real items
                        ' exist. With zero or one items, blank names are skipped.
                        If FilePanelSubtitle(i).Items.Count > 1 Then
                            FilePanelSubtitle(i).Items.Add(New MyList("", subtitleIDs(FilePanelSubtitle(i).Items.Count).ToString))
                        End If
                    End If
                Next
                ' If subtitleIndex points past the last item, the first item is selected instead.
                ' Setting SelectedIndex here already fires FilePanelSubtitle_SelectedIndexChanged
                ' while the host Tag still reads List_Busy.
                If subtitleIndex <= FilePanelSubtitle(i).Items.Count - 1 Then
                    FilePanelSubtitle(i).SelectedIndex = subtitleIndex
                Else
                    FilePanelSubtitle(i).SelectedIndex = 0
                End If
            End If

            FilePanelSubtitleTitle.Add()
            FilePanelSubtitleTitle(i).Text = My.Resources.GlobalString.FileListControl_Add_Subtitles
            FilePanelSubtitleTitle(i).Font = New Font("", 8, FontStyle.Regular)
            ' Each caption label sits 16 pixels (scaled) above its combo and 2 pixels (scaled) to
            ' the left of it, so the text lines up with the combo's inner edge.
            FilePanelSubtitleTitle(i).Top = FilePanelSubtitle(i).Top - 16 * dpivalue
            FilePanelSubtitleTitle(i).Left = FilePanelSubtitle(i).Left - 2 * dpivalue
            FilePanelSubtitleTitle(i).AutoSize = True
            FilePanelSubtitleTitle(i).Tag = i
            FilePanelSubtitleTitle(i).ForeColor = RowSubtitleTitle_ForeColor
            FilePanelCenterSide(i).Controls.Add(FilePanelSubtitleTitle(i))

            FilePanelAudio.Add()
            FilePanelAudio(i).Visible = False
            FilePanelAudio(i).Font = New Font("", 9, FontStyle.Regular)
            FilePanelAudio(i).Width = 100 * dpivalue
            FilePanelAudio(i).DropDownStyle = ComboBoxStyle.DropDownList
            FilePanelAudio(i).FlatStyle = FlatStyle.Flat
            FilePanelAudio(i).BackColor = RowAudio_BackColor
            FilePanelAudio(i).ForeColor = RowAudio_ForeColor
            FilePanelAudio(i).Top = FilePanelSubtitle(i).Top
            ' Places the audio combo to the right of the subtitle combo. With dpivalue 1, Left =
            ' 100 + 35 = 135, which leaves a 23-pixel gap after the subtitle combo that starts at
            ' 12.
            FilePanelAudio(i).Left = FilePanelSubtitle(i).Width + 35 * dpivalue
            AddHandler FilePanelAudio(i).SelectedIndexChanged, AddressOf FilePanelAudio_SelectedIndexChanged
            FilePanelCenterSide(i).Controls.Add(FilePanelAudio(i))
            FilePanelAudio(i).Enabled = Not CanvasIsLock
            FilePanelAudio(i).TabStop = False
            FilePanelAudio(i).Tag = i
            If AudioListID <> "" Then
                FilePanelAudio(i).Items.Clear()
                Dim audioIDs() As String = Split(AudioListID, ", ", -1, CompareMethod.Text)
                For Each audioName As String In audioNames
                    If Trim(audioName) <> "" Then
                        ' As with subtitles, an audio ID is taken by item count, so blank names in
                        ' AudioList shift which ID each later name receives.
                        FilePanelAudio(i).Items.Add(New MyList(audioName, audioIDs(FilePanelAudio(i).Items.Count).ToString))
                    End If
                Next
                ' The last entry lets the user add an audio track from a file (FrmMain).
                FilePanelAudio(i).Items.Add(New MyList("Add audio track...", ""))
                ' Selects the first track. When every name is blank, the only item is the
                ' add-track entry, and index 0 selects that entry. The audio SelectedIndexChanged
                ' handler runs at this point.
                FilePanelAudio(i).SelectedIndex = 0
            End If

            FilePanelAudioTitle.Add()
            FilePanelAudioTitle(i).Text = My.Resources.GlobalString.FileListControl_Add_Audio
            FilePanelAudioTitle(i).Font = New Font("Segoe UI", 8, FontStyle.Regular)
            FilePanelAudioTitle(i).Top = FilePanelAudio(i).Top - 16 * dpivalue
            FilePanelAudioTitle(i).Left = FilePanelAudio(i).Left - 2 * dpivalue
            FilePanelAudioTitle(i).AutoSize = True
            FilePanelAudioTitle(i).Tag = i
            FilePanelAudioTitle(i).ForeColor = RowAudioTitle_ForeColor
            FilePanelCenterSide(i).Controls.Add(FilePanelAudioTitle(i))

            FilePanelRemove.Add()
            FilePanelRemove(i).Size = New Size(RemoveIconSize)
            FilePanelRemove(i).Left = FilePanelRightSide(i).Width - FilePanelRemove(i).Width
            ' The remove icon is anchored Top|Right, so it stays in the upper-right corner of the
            ' right panel if that panel is resized.
            FilePanelRemove(i).Top = RemoveIconTop
            FilePanelRemove(i).Tag = i
            FilePanelRemove(i).SizeMode = PictureBoxSizeMode.CenterImage
            FilePanelRemove(i).Image = Nothing
            FilePanelRemove(i).Cursor = Cursors.Default
            AddHandler FilePanelRemove(i).Click, AddressOf FilePanelRemove_Click
            AddHandler FilePanelRemove(i).MouseEnter, AddressOf FilePanelRemove_MouseEnter
            AddHandler FilePanelRemove(i).MouseLeave, AddressOf FilePanelRemove_MouseLeave
            FilePanelRemove(i).Anchor = AnchorStyles.Top Or AnchorStyles.Right
            FilePanelRightSide(i).Controls.Add(FilePanelRemove(i))

            FilePanelMoveDown.Add()
            FilePanelMoveDown(i).Size = New Size(MoveUpIconSize)
            ' Both move icons are anchored Bottom|Right, so they stay in the lower-right corner of
            ' the right panel, with move-up placed above move-down.
            FilePanelMoveDown(i).Top = FilePanelRightSide(i).Height - FilePanelMoveDown(i).Height * dpivalue
            FilePanelMoveDown(i).Left = FilePanelRightSide(i).Width - FilePanelMoveDown(i).Width - 2 * dpivalue
            FilePanelMoveDown(i).Tag = i
            FilePanelMoveDown(i).SizeMode = PictureBoxSizeMode.CenterImage
            FilePanelMoveDown(i).Image = Nothing
            FilePanelMoveDown(i).Cursor = Cursors.Default
            AddHandler FilePanelMoveDown(i).Click, AddressOf FilePanelMoveDown_Click
            AddHandler FilePanelMoveDown(i).MouseEnter, AddressOf FilePanelMoveDown_MouseEnter
            AddHandler FilePanelMoveDown(i).MouseLeave, AddressOf FilePanelMoveDown_MouseLeave
            FilePanelRightSide(i).Controls.Add(FilePanelMoveDown(i))
            FilePanelMoveDown(i).Anchor = AnchorStyles.Bottom Or AnchorStyles.Right

            FilePanelMoveUp.Add()
            FilePanelMoveUp(i).Size = New Size(MoveDownIconSize)
            FilePanelMoveUp(i).Top = FilePanelRightSide(i).Height - FilePanelMoveDown(i).Height - FilePanelMoveDown(i).Height * dpivalue
            FilePanelMoveUp(i).Left = FilePanelRightSide(i).Width - FilePanelMoveUp(i).Width - 2 * dpivalue
            FilePanelMoveUp(i).Tag = i
            FilePanelMoveUp(i).SizeMode = PictureBoxSizeMode.CenterImage
            FilePanelMoveUp(i).Image = Nothing
            FilePanelMoveUp(i).Cursor = Cursors.Default
            AddHandler FilePanelMoveUp(i).Click, AddressOf FilePanelMoveUp_Click
            AddHandler FilePanelMoveUp(i).MouseEnter, AddressOf FilePanelMoveUp_MouseEnter
            AddHandler FilePanelMoveUp(i).MouseLeave, AddressOf FilePanelMoveUp_MouseLeave
            FilePanelRightSide(i).Controls.Add(FilePanelMoveUp(i))
            FilePanelMoveUp(i).Anchor = AnchorStyles.Bottom Or AnchorStyles.Right

            ' A hidden multiline text box that holds the row's FileData string at index i, next to
            ' the visible controls for the same row.
            FilePanelData.Add()
            FilePanelData(i).Visible = False
            FilePanelData(i).Width = 150
            FilePanelData(i).Height = RowHeight
            FilePanelData(i).Top = RowHeight - 5
            FilePanelData(i).Left = 0
            FilePanelData(i).Tag = i
            FilePanelData(i).Multiline = True
            FilePanelData(i).WordWrap = False
            FilePanelData(i).ScrollBars = ScrollBars.Both
            FilePanelData(i).Text = FileData
            FilePanelRow(i).Controls.Add(FilePanelData(i))

            ' A hidden 13x13 check box that holds the row's selection state. It always starts
            ' unchecked.
            FilePanelSelect.Add()
            FilePanelSelect(i).Width = 13
            FilePanelSelect(i).Height = 13
            FilePanelSelect(i).Top = 0
            FilePanelSelect(i).Left = 0
            FilePanelSelect(i).Tag = i
            FilePanelSelect(i).Checked = False
            FilePanelSelect(i).Visible = False
            FilePanelRow(i).Controls.Add(FilePanelSelect(i))

            ' A hidden status field. Its text starts at "0" for each new row.
            FilePanelStatus.Add()
            FilePanelStatus(i).Width = 13
            FilePanelStatus(i).Height = 13
            FilePanelStatus(i).Top = 10
            FilePanelStatus(i).Left = 0
            FilePanelStatus(i).Tag = i
            FilePanelStatus(i).Text = CStr(0)
            FilePanelStatus(i).Visible = False
            FilePanelRow(i).Controls.Add(FilePanelStatus(i))

            FilePanelLeftSide(i).Visible = True
            FilePanelRightSide(i).Visible = True
            FilePanelCenterSide(i).Visible = True
            ' The row is repainted while it is still hidden and then shown, so it appears in one
            ' step with its side panels already visible.
            FilePanelRow(i).Refresh()
            FilePanelRow(i).Visible = True

            ' "0" and an empty string both hide the subtitle picker and its caption. Any other
            ' value shows them, even if the loop added no items.
            If SubtitleListID = "0" Or SubtitleListID = "" Then
                FilePanelSubtitleTitle(i).Visible = False
                FilePanelSubtitle(i).Visible = False
            Else
                FilePanelSubtitle(i).Visible = True
                FilePanelSubtitleTitle(i).Visible = True
            End If

            If AudioListID <> "" Then
                FilePanelAudio(i).Visible = True
                FilePanelAudioTitle(i).Visible = True
            Else
                FilePanelAudio(i).Visible = False
                FilePanelAudioTitle(i).Visible = False
            End If

            ' Only an empty SubtitleListID moves the audio picker into the subtitle slot. With
            ' "0", the subtitle slot stays blank and the audio picker keeps its place to the
            ' right.
            If SubtitleListID = "" Then
                FilePanelAudio(i).Left = FilePanelSubtitle(i).Left
                FilePanelAudioTitle(i).Left = FilePanelSubtitleTitle(i).Left
            End If

            ' The title is sent to the back as it docks Top. Because docking starts from the back
            ' of the z-order, the title takes the topmost strip and the info label, also docked
            ' Top, falls just below it.
            FilePanelTitle(i).Dock = DockStyle.Top
            FilePanelTitle(i).SendToBack()
            ' The list is marked idle before the scroll below, so any events that scroll raises
            ' are not blocked by the busy guard.
            HostPanelName.Tag = CanvasStatus.List_Idle

            HostPanelName.Refresh()
            ' Asks for a scroll offset past the end of the content, and the host clamps it to its
            ' maximum, which brings the new row into view. For example, with three 80-pixel rows
            ' and RowDistance 5, Y = 85 * 3 = 255.
            scrollPosition.Y = (FilePanelRow(i).Height + RowDistance) * FilePanelRow.Count
            HostPanelName.AutoScrollPosition = scrollPosition

        Catch ex As Exception
            LogsForm_Add(ex.Message + vbCrLf +
                           " -> DesktopFrameWork.FilePanelAudio_SelectedIndexChanged()",
                           LogsSection.ErrorMsg)
            ' Resets the busy flag on failure as well. Otherwise every later Add would return at
            ' the guard.
            HostPanelName.Tag = CanvasStatus.List_Idle
        End Try

        ' The event carries no mouse data. Listeners get Nothing for the arguments and should rely
        ' only on the sender.
        Dim e As MouseEventArgs = Nothing
        RaiseEvent FileRow_Changed(Me, e)
    End Sub

End Class
