' Lets the user pick an output folder, a maker and one preset row from a preset DataTable, then
' hands the chosen preset back to the caller as a settings string in SettingValues. The caller
' fills SettingValues first. The first Activated event reads its maker and device type, loads the
' preset files through DataMod.OpenPreset and builds the maker buttons with AddMaker. SelectMaker
' then filters the table's DefaultView and rebinds ComboBox_Preset. DrawItem, SelectPreset, the
' remove button and GetCurrentPresetFormatSettingData all index the shared foundRows array, which
' is refilled by table.Select with the same filter string, so a combo index addresses the matching
' row. Adding or removing a preset sets DataIsChanged, and FormClosing then writes the preset file
' back.
Imports System.IO

''' <summary>
''' Dialog form whose result is DialogResult.OK plus the updated SettingValues string when Convert
''' succeeds.
''' </summary>
Public Class FrmFormatSetting
    ''' <summary>
    ''' Guards the one-time setup in Activated, because Activated is raised every time the form
    ''' regains focus.
    ''' </summary>
    Dim FormIsLoaded As Boolean = False
    ''' <summary>
    ''' Base size for preset combo items. Activated replaces it once with the DPI-scaled height.
    ''' MeasureItem uses it for each item's height and width, and DrawItem uses it for the icon size
    ''' (value minus 2) and the text offset.
    ''' </summary>
    Dim PresetComboSize As Integer = 40
    ''' <summary>
    ''' Set when a preset is added or removed; FormClosing saves the preset file only when this is
    ''' True.
    ''' </summary>
    Dim DataIsChanged As Boolean = False
    ''' <summary>
    ''' Upper-cased maker name from SelectMaker. It is part of the row filter and is written as the
    ''' maker value in the returned settings string.
    ''' </summary>
    Dim Selected_Maker As String = ""
    ''' <summary>
    ''' Format type of the selected row, set in SelectPreset; it decides whether the info label
    ''' shows video parts.
    ''' </summary>
    Dim Selected_Format_Type As String = ""
    ''' <summary>
    ''' Set once in Activated from the maker category and never changed afterwards. It is the second
    ''' half of every row filter.
    ''' </summary>
    Dim Selected_Device_Type As String = ""
    ''' <summary>
    ''' In/out value. The caller's string is read on the first activation; Convert replaces it with
    ''' the selected preset's settings string.
    ''' </summary>
    Public SettingValues As String = ""
    ''' <summary>
    ''' Assigned in Activated before SelectMaker runs; every table.Select call in the form depends
    ''' on it being set.
    ''' </summary>
    Dim table As DataTable
    ''' <summary>
    ''' Rows matching the current maker/device filter. DrawItem and SelectPreset refresh it, and the
    ''' remove button and GetCurrentPresetFormatSettingData read it by combo index.
    ''' </summary>
    Dim foundRows() As DataRow

    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' All real setup happens here rather than in Load, because it needs the SettingValues set by
    ''' the caller. Load has already applied skin colours and texts by this point.
    ''' </summary>
    Private Sub FormatSetting_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            ' Later activations skip straight to re-enabling Convert.
            If Not FormIsLoaded Then
                Dim ResizeSize As Size
                Dim ResizeMakerWidth As Integer
                Dim ResizeMakerLogoSize As Size
                Dim New_MakerLogoSize As Size
                Dim FormTitle As String
                Dim DefaultPresetPath As String
                Dim UserPresetFolder As String
                Dim UserPresetPath As String

                ' Convert stays disabled until setup finishes. If setup throws, the next
                ' activation re-enables it, because FormIsLoaded is already True.
                Button_Convert.Enabled = False 'block convert button
                ' The flag is set before DoEvents, so an Activated event raised while messages are
                ' pumped skips the setup instead of running it twice.
                FormIsLoaded = True
                My.Application.DoEvents()

                'output folder
                If My.Settings.History_SaveMusicFolder = "" Then
                    ' With no saved history, output defaults to the user's Music folder.
                    TextBox_OutputPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
                Else
                    TextBox_OutputPath.Text = My.Settings.History_SaveMusicFolder
                End If

                ' Later code expects the folder text to end with a path separator. The browse
                ' button keeps the same rule.
                If Microsoft.VisualBasic.Right(TextBox_OutputPath.Text, 1) <> Path.DirectorySeparatorChar Then
                    TextBox_OutputPath.Text = TextBox_OutputPath.Text & Path.DirectorySeparatorChar
                End If

                ' This replaces the video-oriented merge text set in Load with the audio wording.
                ' The box starts from the global merge flag.
                Chk_Merge.Text = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_MergeAllAudiosIntoOneFile
                Chk_Merge.Checked = MainModule.MergeOutputFiles

                'form title
                Select Case MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_MAKER)
                    Case Gdata.Maker_Player
                        FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToPlayer
                    Case Gdata.Maker_MP3_Player
                        FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Load_ConvertTo
                    Case Gdata.Maker_MP3
                        FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToMP3
                    Case Gdata.Maker_AAC
                        FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToAAC
                    Case Gdata.Maker_M4A
                        FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToM4A
                    Case Gdata.Maker_OGG
                        FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToOGG
                    Case Gdata.Maker_WMA
                        FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToWMA
                    Case Gdata.Maker_FLAC
                        FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToFLAC
                    Case Gdata.Maker_WAV
                        FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToWAV
                    Case Else
                        FormTitle = ""
                End Select
                Me.Text = FormTitle

                ' Both dimensions are scaled by the form's DPI scale, but only the height is kept.
                ' Because this runs once, the scaling never compounds across activations.
                ResizeSize = AdjustDpiScale.ScaleSize(New Size(PresetComboSize, PresetComboSize), AdjustDpiScale.GetDpiScale(Me).Value) 'size combo item base on dpi (PresetComboSize)
                PresetComboSize = ResizeSize.Height
                ComboBox_Preset.DropDownStyle = ComboBoxStyle.DropDownList
                ' OwnerDrawVariable makes the combo call MeasureItem and DrawItem for every entry.
                ' DropDownList keeps the user from typing a preset name.
                ComboBox_Preset.DrawMode = DrawMode.OwnerDrawVariable
                ComboBox_Preset.ItemHeight = PresetComboSize
                ComboBox_Preset.MaxDropDownItems = 6
                ' Any earlier binding is dropped before the preset table is cleared and reloaded.
                ComboBox_Preset.DataSource = Nothing
                ComboBox_Preset.DisplayMember = Nothing

                'preset files
                DefaultPresetPath = Path.Combine(My.Application.Info.DirectoryPath & "\" & My.Settings.Preset_Folder_Name & "\", My.Settings.Format_Preset_Name)

                ' In admin mode only the default file is loaded; an empty user path is passed
                ' instead.
                If MainModule.AdminMode Then
                    UserPresetPath = ""
                Else
                    ' The per-user preset folder is ApplicationData\CompanyName\ProductName\preset
                    ' folder. It is created here so a later save in FormClosing has a place to
                    ' write.
                    UserPresetFolder = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\" & My.Settings.Preset_Folder_Name & "\"
                    If Not My.Computer.FileSystem.DirectoryExists(UserPresetFolder) Then
                        My.Computer.FileSystem.CreateDirectory(UserPresetFolder)
                    End If
                    UserPresetPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\" & My.Settings.Preset_Folder_Name & "\" & My.Settings.Format_User_Preset_Name
                End If

                ' The table is emptied before loading, so a reload into this DataSet does not
                ' stack duplicate rows.
                Me.DataSet.Tables(Gdata.SettingTableName).Clear()

                ' If the presets cannot be loaded, the form disposes itself and setup stops.
                If Not DataMod.OpenPreset(Me.DataSet, Gdata.SettingTableName, DefaultPresetPath, UserPresetPath) Then
                    Me.Dispose()
                    Exit Sub
                End If

                'makers
                Select Case MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_MAKER)
                    Case Gdata.Maker_MP3_Player
                        ResizeMakerWidth = CInt(FlowLayoutPanel_PresetName.Width / 8 - 7)
                        ResizeMakerLogoSize = AdjustDpiScale.ScaleSize(New Size(75, 80), AdjustDpiScale.GetDpiScale(Me).Value) 'size the maker logo base on dpi
                        New_MakerLogoSize = New Size(ResizeMakerWidth, ResizeMakerLogoSize.Height)
                        ' Music-player logos are shown without text (ShowText False), in a
                        ' scrolling panel, and recoloured.
                        AddMaker(FlowLayoutPanel_PresetName, Gdata.Maker_MP3_Player_List, MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New_MakerLogoSize, False, True, True)
                        ' The device type is fixed by the maker category and becomes half of every
                        ' preset filter.
                        Selected_Device_Type = Gdata.Device_Type_Music_Player

                    Case Gdata.Maker_Player
                        ' Players use 7 buttons per row: a 700 px panel gives 700 / 7 - 7 = 93 px
                        ' each.
                        ResizeMakerWidth = CInt(FlowLayoutPanel_PresetName.Width / 7 - 7)
                        ResizeMakerLogoSize = AdjustDpiScale.ScaleSize(New Size(86, 80), AdjustDpiScale.GetDpiScale(Me).Value) 'size the maker logo base on dpi
                        New_MakerLogoSize = New Size(ResizeMakerWidth, ResizeMakerLogoSize.Height)
                        ' Player buttons show their name under the logo and keep the icon's
                        ' original colours.
                        AddMaker(FlowLayoutPanel_PresetName, Gdata.Maker_Player_List, MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New_MakerLogoSize, True, True, False)
                        Selected_Device_Type = Gdata.Device_Type_Player

                    Case Gdata.Maker_MP3
                        ' A format maker is passed as its own single-entry list. The zero size
                        ' hides the maker panel and shrinks the form.
                        AddMaker(FlowLayoutPanel_PresetName, Gdata.Maker_MP3, MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                        Selected_Device_Type = Gdata.Device_Type_Audio

                    Case Gdata.Maker_AAC
                        AddMaker(FlowLayoutPanel_PresetName, Gdata.Maker_AAC, MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                        Selected_Device_Type = Gdata.Device_Type_Audio

                    Case Gdata.Maker_M4A
                        AddMaker(FlowLayoutPanel_PresetName, Gdata.Maker_M4A, MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                        Selected_Device_Type = Gdata.Device_Type_Audio

                    Case Gdata.Maker_OGG
                        AddMaker(FlowLayoutPanel_PresetName, Gdata.Maker_OGG, MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                        Selected_Device_Type = Gdata.Device_Type_Audio

                    Case Gdata.Maker_WMA
                        AddMaker(FlowLayoutPanel_PresetName, Gdata.Maker_WMA, MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                        Selected_Device_Type = Gdata.Device_Type_Audio

                    Case Gdata.Maker_FLAC
                        AddMaker(FlowLayoutPanel_PresetName, Gdata.Maker_FLAC, MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                        Selected_Device_Type = Gdata.Device_Type_Audio

                    Case Gdata.Maker_WAV
                        AddMaker(FlowLayoutPanel_PresetName, Gdata.Maker_WAV, MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                        Selected_Device_Type = Gdata.Device_Type_Audio
                End Select

                ' table must be assigned before SelectMaker, because SelectMaker calls
                ' SelectPreset, which runs table.Select.
                table = Me.DataSet.Tables(Gdata.SettingTableName)
                ' Filters the list to the incoming maker, highlights a button whose tag matches
                ' it, and shows the first preset's info.
                SelectMaker(MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_MAKER))

                ' Reselects the caller's previous preset by title. FindString does a
                ' case-insensitive prefix match on the displayed tooltip column and returns -1
                ' when nothing matches, which leaves no selection. Format_Input titles are not
                ' looked up.
                If MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_TITLE) <> Gdata.Format_Input Then
                    ComboBox_Preset.SelectedIndex = ComboBox_Preset.FindString(MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_TITLE))
                End If

                ' Lets pending paints run after the panels were rebuilt.
                My.Application.DoEvents()
            End If

            ' Runs on every activation, including those after the first.
            Button_Convert.Enabled = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Setup errors are shown to the user and also logged.
            MainModule.LogsForm_Add(ex.Message & vbCrLf, MainModule.LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' Only a user-initiated close disposes here. Other close reasons leave the form to the code
    ''' that showed it, which reads SettingValues afterwards.
    ''' </summary>
    Private Sub FormatSetting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Runs before FormClosed. Presets are saved only after an add or remove. Admin mode writes the
    ''' shared default file next to the application, and otherwise the user file under
    ''' ApplicationData is written. A save error is logged and the close continues.
    ''' </summary>
    Private Sub FrmVideoFormatSetting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If DataIsChanged = True Then
                Dim DefaultPresetPath As String
                Dim UserPresetPath As String

                If MainModule.AdminMode Then
                    DefaultPresetPath = Path.Combine(My.Application.Info.DirectoryPath & "\" & My.Settings.Preset_Folder_Name & "\", My.Settings.Format_Preset_Name)
                    DataMod.SavePreset(Me.DataSet, Gdata.Default_Preset_Path, "", DefaultPresetPath)
                Else
                    UserPresetPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\" & My.Settings.Preset_Folder_Name & "\" & My.Settings.Format_User_Preset_Name
                    DataMod.SavePreset(Me.DataSet, Gdata.User_Preset_Path, Gdata.Format_Preset_Name, UserPresetPath)
                End If
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "FormatSetting_FormClosing", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FormatSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Closing without setting DialogResult means the caller does not get OK, so SettingValues
        ' is not treated as a new choice.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Runs before the first Activated. It applies skin colours and localized captions, and matches
    ''' the two folder buttons to the text box height plus 2 px.
    ''' </summary>
    Private Sub FormatSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Reskin
        SkinColors.SkinColor_Update(Me)
        Button_AddPreset.BackColor = SkinColors.Color_Button_Add
        Button_RemovePreset.BackColor = SkinColors.Color_Button_Remove

        Button_OpenOutput.Text = My.Resources.GlobalString.frmDVDFormatSetting_frmDVDFormatSetting_Load_OpenFolder
        Button_Convert.Text = My.Resources.GlobalString.Button_Convert


        Label_Output.Text = My.Resources.GlobalString.frmDVDFormatSetting_frmDVDFormatSetting_Load_Destination
        ' Activated overwrites this caption with the audio merge text.
        Chk_Merge.Text = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Load_MergeAllVideosIntoOneFile
        FlowLayoutPanel_PresetName.BackColor = SkinColors.Color_Form
        Label_Preset.Text = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Load_ConvertTo

        Button_AddPreset.FlatAppearance.MouseOverBackColor = Nothing
        Button_OutputBrowse.Height = TextBox_OutputPath.Height + 2

        Button_OpenOutput.Height = TextBox_OutputPath.Height + 2
        'adjust button open output icon
        AdjustDpiScale.AdjustControlImagesDpiScale(Me)

        Button_RemovePreset.FlatAppearance.MouseOverBackColor = Nothing

    End Sub

    ''' <summary>
    ''' Paints one preset entry: an icon on the left and the localized tooltip text to its right.
    ''' foundRows is re-queried with the current filter on every draw, so e.Index maps to the same
    ''' row the bound list shows at that position.
    ''' </summary>
    Private Sub ComboBox_Preset_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ComboBox_Preset.DrawItem
        Try
            ' e.Index is -1 when the closed combo has no selection; nothing is drawn then.
            If Not e.Index = -1 And ComboBox_Preset.Items.Count > 0 Then

                Dim IconName As String = ""
                Dim PresetIcon As Image
                Dim PresetTooltips As String = ""

                Dim brush As Brush = New SolidBrush(e.BackColor)
                ' Clears the item background first, so text from a previous paint of the same area
                ' does not show through.
                e.Graphics.FillRectangle(brush, e.Bounds) 'cleaning combo item for redraw text 
                brush.Dispose()

                foundRows = table.Select(Gdata.Filter_Maker & Selected_Maker & Gdata.Filter_Device_Type & Selected_Device_Type & Gdata.Filter_End)

                IconName = foundRows(e.Index)(Gdata.Preset_Icon_Name_Value)

                ' This matches how icon resources are named: a leading digit gets a "_" prefix and
                ' commas become "__". An empty name stays "" (Replace would give Nothing) and is a
                ' missing icon.
                If IsNumeric(Microsoft.VisualBasic.Left(IconName, 1)) Then
                    IconName = "_" & IconName
                End If
                IconName = IconName.Replace(",", "__")

                PresetIcon = CType(My.Resources.ResourceManager.GetObject(IconName), Image)
                ' A preset without a matching icon resource gets a blank 10x10 bitmap, so the text
                ' still lines up.
                If PresetIcon Is Nothing Then
                    PresetIcon = New Bitmap(10, 10)
                End If

                ' Icons are fitted into a square 2 px smaller than the item; with PresetComboSize
                ' 60 that square is 58 px.
                PresetIcon = MediaTools.ResizeImage(PresetIcon, New Size(PresetComboSize - 2, PresetComboSize - 2), MediaTools.ImageSizeStyle.AutoResize)


                e.Graphics.DrawImage(PresetIcon, e.Bounds.Left, e.Bounds.Top)
                PresetIcon.Dispose()

                PresetTooltips = CStr(foundRows(e.Index)(Gdata.Preset_Tooltips_Value))

                ' Known English phrases inside the stored tooltip are swapped for localized
                ' strings before drawing.
                PresetTooltips = Replace(PresetTooltips, "Same as Input", My.Resources.GlobalString.FrmFormatSetting_ComboBox_Preset_DrawItem_SameAsInput)
                PresetTooltips = Replace(PresetTooltips, "High Quality", My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_HighQuality)
                PresetTooltips = Replace(PresetTooltips, "Medium Quality", My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_MediumQuality)
                PresetTooltips = Replace(PresetTooltips, "Low Quality", My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_LowQuality)

                ' Text starts PresetComboSize pixels right of the item's left edge, past the icon,
                ' and 5 px below its top.
                e.Graphics.DrawString(PresetTooltips, ComboBox_Preset.Font, Brushes.Black, New RectangleF(e.Bounds.X + PresetComboSize, e.Bounds.Y + 5, e.Bounds.Width, e.Bounds.Height))

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & "ComboBox_Preset_DrawItem - ", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Every entry gets the same size. OwnerDrawVariable still asks for each item, so this value
    ''' alone sets the item height.
    ''' </summary>
    Private Sub ComboBox_Preset_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles ComboBox_Preset.MeasureItem
        Try

            e.ItemHeight = PresetComboSize
            e.ItemWidth = PresetComboSize
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "ComboBox_Preset_MeasureItem", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Fires on user picks and also when binding changes the index. It refreshes the info label and
    ''' the remove button for the new row.
    ''' </summary>
    Private Sub ComboBox_Preset_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Preset.SelectedIndexChanged
        Try
            If ComboBox_Preset.Items.Count > 0 Then SelectPreset(sender.SelectedIndex)


        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "ComboBox_Preset_SelectedIndexChanged", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the output folder and free space, stores the folder in the settings, and returns
    ''' the selected preset to the caller with DialogResult.OK.
    ''' </summary>
    Private Sub Button_Convert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Convert.Click
        'Button start to convert the tracks
        Try
            ' If presets exist but none is selected, focus moves to the list and the form stays
            ' open. With an empty list it continues, and the preset values in the string are left
            ' empty.
            If ComboBox_Preset.Items.Count > 0 AndAlso ComboBox_Preset.SelectedIndex = -1 Then
                ComboBox_Preset.Focus()
                Exit Sub
            End If
            ' Path.Combine returns the text unchanged when it is already rooted. A relative entry
            ' is placed under the last saved folder, e.g. history "C:\Music\" and text "Out\" give
            ' "C:\Music\Out\".
            TextBox_OutputPath.Text = Path.Combine(My.Settings.History_SaveMusicFolder, TextBox_OutputPath.Text)

            ' A missing output folder is created. If that fails, the error is shown with the path
            ' and the form stays open on the path box.
            If My.Computer.FileSystem.DirectoryExists(TextBox_OutputPath.Text) = False Then
                Try
                    My.Computer.FileSystem.CreateDirectory(TextBox_OutputPath.Text)
                Catch ex As Exception
                    MessageBox.Show(TextBox_OutputPath.Text & vbCrLf & "Error: " & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TextBox_OutputPath.Focus()
                    Exit Sub
                End Try
            End If

            ' Paths starting with "\\" skip the drive check. For local paths, the drive root's
            ' free space must be at least 1,000,000 bytes.
            If Microsoft.VisualBasic.Left(TextBox_OutputPath.Text, 2) <> "\\" Then

                If My.Computer.FileSystem.GetDriveInfo(My.Computer.FileSystem.GetDriveInfo(TextBox_OutputPath.Text).Name).AvailableFreeSpace < 1000000 Then
                    MessageBox.Show(My.Resources.GlobalString.frmDVDFormatSetting_Button_Convert_Click_NotEnoughDiskSpaceAvailable & vbCrLf & My.Resources.GlobalString.frmDVDFormatSetting_Button_Convert_Click_YouCanFreeUpSpaceOnTheHardDriveOrChooseAnotherOutputFolder, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            My.Settings.History_SaveMusicFolder = TextBox_OutputPath.Text

            ' SettingValues is rebuilt from the selected row before DialogResult is set, so the
            ' caller reads it once ShowDialog returns OK.
            SettingValues = GetCurrentPresetFormatSettingData()
            Me.DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Any other failure closes the dialog by disposing it, without an OK result.
            Me.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both buttons and branches on the sender's Name.
    ''' </summary>
    Private Sub Button_AddPreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AddPreset.Click, Button_RemovePreset.Click
        Try
            Select Case sender.Name
                Case "Button_AddPreset" 'add the new preset to the datatable
                    Dim frmNewFormat As FrmNewFormatSetting
                    Dim FormatData As String
                    Dim NewRow As DataRow

                    frmNewFormat = New FrmNewFormatSetting()
                    ' The new-preset dialog starts from the currently selected preset's settings
                    ' string.
                    frmNewFormat.FormatData = GetCurrentPresetFormatSettingData()
                    If frmNewFormat.ShowDialog(Me) = DialogResult.OK Then

                        FormatData = frmNewFormat.FormatData
                        ' The combo is unbound while the new row is built and added.
                        ComboBox_Preset.DataSource = Nothing

                        NewRow = table.NewRow

                        ' Each column of the new row is filled from the field of the same meaning
                        ' in the dialog's returned settings string.
                        NewRow.Item(Gdata.Preset_ID_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_ID)
                        NewRow.Item(Gdata.Preset_Device_Type_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_DEVICE_TYPE)
                        NewRow.Item(Gdata.Preset_FormatName_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_FORMAT)
                        NewRow.Item(Gdata.Preset_Format_Setting_Type_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_FORMAT_TYPE)
                        NewRow.Item(Gdata.Preset_Tooltips_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_TITLE)
                        NewRow.Item(Gdata.Preset_Icon_Name_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_IMAGE)
                        NewRow.Item(Gdata.Preset_Maker_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_MAKER)
                        NewRow.Item(Gdata.Preset_Setting__Video_Size_Width_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_VIDEO_WIDTH)
                        NewRow.Item(Gdata.Preset_Setting__Video_Size_Height_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_VIDEO_HEIGHT)
                        NewRow.Item(Gdata.Preset_Setting__Video_FPS_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_VIDEO_FPS)
                        NewRow.Item(Gdata.Preset_Setting__Video_Codec_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_VIDEO_CODEC)
                        NewRow.Item(Gdata.Preset_Setting__Video_BitRate_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_VIDEO_BITRATE)
                        NewRow.Item(Gdata.Preset_Setting_Audio_Codec_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_AUDIO_CODEC)
                        NewRow.Item(Gdata.Preset_Setting_Audio_Channels_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_AUDIO_CHANNELS)
                        NewRow.Item(Gdata.Preset_Setting_Audio_BitRate_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_AUDIO_BITRATE)
                        NewRow.Item(Gdata.Preset_Setting_Audio_SampleRate_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_AUDIO_SAMPLE_RATE)
                        NewRow.Item(Gdata.Preset_Setting_Audio_BitSize_Value) = MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_AUDIO_BITSIZE)

                        ' Admin presets are flagged default and locked and appended through the
                        ' typed table. User presets are flagged neither default, locked nor
                        ' hidden, and are inserted as the first row.
                        If MainModule.AdminMode Then
                            NewRow.Item(Gdata.Preset_Default_Value) = Gdata.Value_True
                            NewRow.Item(Gdata.Preset_Locked_Value) = Gdata.Value_True
                            Me.DataSet.Preset.AddPresetRow(CType(NewRow, Global.AudioConverter.DataSet.PresetRow))
                        Else
                            NewRow.Item(Gdata.Preset_Default_Value) = Gdata.Value_False
                            NewRow.Item(Gdata.Preset_Locked_Value) = Gdata.Value_False
                            NewRow.Item(Gdata.Preset_Hidden_Value) = Gdata.Value_False
                            Me.DataSet.Tables(Gdata.SettingTableName).Rows.InsertAt(NewRow, 0)
                        End If

                        ' The change is saved to the preset file when the form closes.
                        DataIsChanged = True
                        ComboBox_Preset.DataSource = Me.DataSet.Tables(Gdata.SettingTableName)

                        If ComboBox_Preset.Items.Count > 0 Then
                            ' After rebinding, the last entry of the filtered list is selected.
                            ComboBox_Preset.SelectedIndex = ComboBox_Preset.Items.Count - 1
                        End If
                    End If


                Case "Button_RemovePreset" 'REMOVE
                    ' The delete prompt defaults to No (Button2). The remove button is disabled
                    ' for default presets outside admin mode, as set in SelectPreset.
                    If MessageBox.Show(My.Resources.GlobalString.FrmFormatSetting_Button_AddPreset_Click_AreYouSureYouWantToDelete & ComboBox_Preset.Text & My.Resources.GlobalString.FrmFormatSetting_Button_AddPreset_Click_Preset, My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_Delete, _
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        'remove from datatable & combobox
                        foundRows(ComboBox_Preset.SelectedIndex).Delete()
                        SelectPreset(ComboBox_Preset.SelectedIndex)
                        DataIsChanged = True
                    End If

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.FrmFormatSetting_Button_AddPreset_Click_At & sender.Name, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both folder buttons and branches on the sender's Name.
    ''' </summary>
    Private Sub Button_OpenOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OpenOutput.Click, Button_OutputBrowse.Click
        Try
            Select Case sender.Name

                Case "Button_OpenOutput"
                    ' Hands the folder to xdg-open, the desktop opener, to show it in a file
                    ' manager.
                    Process.Start("xdg-open", TextBox_OutputPath.Text)


                Case "Button_OutputBrowse"

                    ' The browser starts at the current output folder and allows creating new
                    ' folders.
                    Dim foldlg = New System.Windows.Forms.FolderBrowserDialog
                    foldlg.ShowNewFolderButton = True
                    foldlg.SelectedPath = TextBox_OutputPath.Text
                    foldlg.Description = My.Resources.GlobalString.frmDVDFormatSetting_Button_OpenOutput_Click_PleaseSelectAFolder

                    Try
                        ' MainModule.AllowToAddFile is switched off while the folder dialog is
                        ' open and switched back on after it returns.
                        MainModule.AllowToAddFile = False

                        If foldlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                            ' The chosen path is given a trailing separator, the same rule
                            ' Activated applies.
                            If Microsoft.VisualBasic.Right(foldlg.SelectedPath, 1) = Path.DirectorySeparatorChar Then
                                TextBox_OutputPath.Text = foldlg.SelectedPath
                            Else
                                TextBox_OutputPath.Text = foldlg.SelectedPath & Path.DirectorySeparatorChar
                            End If
                        End If

                        MainModule.AllowToAddFile = True

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.frmDVDFormatSetting_Button_OpenOutput_Click_At & sender.Name, MainModule.LogsSection.ErrorMsg)
                    End Try

            End Select

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.FormatSetting_Button_OpenOutput_Click & sender.Name, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Chk_Merge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Merge.CheckedChanged
        ' The merge flag is global and is what Activated loads into the box. When SelectPreset
        ' unchecks the box for a format that cannot merge, this handler clears the global flag
        ' too.
        MainModule.MergeOutputFiles = Chk_Merge.Checked
    End Sub

    ''' <summary>
    ''' Click handler attached to every maker button in AddMaker. The Tag holds the raw maker name,
    ''' not the localized caption.
    ''' </summary>
    Private Sub BrandNameButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectMaker(CStr(sender.Tag))
    End Sub

    ''' <summary>
    ''' Refreshes the merge option, the remove button and the info label for the filtered row at
    ''' Index. It refills foundRows with the same filter as the combo's view, so Index addresses the
    ''' row shown at that position.
    ''' </summary>
    Private Sub SelectPreset(ByVal Index As Integer)
        'this sub will set the preset info label and the buttons
        Try

            Dim Preset_Format As String
            Dim Preset_Vcodec As String
            Dim Preset_Vreso As String
            Dim Preset_Vbitrate As String
            Dim Preset_VFps As String
            Dim Preset_Acodec As String
            Dim PresetSamplerate As String
            Dim Preset_audio_bitsize As String
            Dim Preset_audio_channels As String
            Dim SampleRate_kHz As Long

            foundRows = table.Select(Gdata.Filter_Maker & Selected_Maker & Gdata.Filter_Device_Type & Selected_Device_Type & Gdata.Filter_End)

            ' With no matching rows or no selection (-1), the controls keep their previous state.
            If foundRows.Length = 0 Or Index = -1 Then
                Exit Sub
            End If

            Selected_Format_Type = CStr(foundRows(Index)(Gdata.Preset_Format_Setting_Type_Value))

            'merge option only for the formats that can merge
            Preset_Format = CStr(foundRows(Index)(Gdata.Preset_FormatName_Value))
            ' The merge box is shown only for formats whose format info says they can merge.
            ' Hiding it also unchecks it, which clears the global merge flag.
            If MediaTools.GetFormatInfo(Preset_Format, Gdata.Format_Info_Merge) = Gdata.Value_True Then
                Chk_Merge.Visible = True
            Else
                Chk_Merge.Visible = False
                Chk_Merge.Checked = False
            End If

            'default presets can be removed only in admin mode
            If foundRows(Index)(Gdata.Preset_Default_Value) = Gdata.Value_True And Not MainModule.AdminMode Then
                Button_RemovePreset.Enabled = False
                Button_RemovePreset.BackColor = SkinColors.Color_ButtonDisable
            Else
                Button_RemovePreset.Enabled = True
                Button_RemovePreset.BackColor = SkinColors.Color_Button_Remove
            End If

            'video info
            Preset_Vcodec = CStr(foundRows(Index)(Gdata.Preset_Setting__Video_Codec_Value))
            Preset_VFps = CStr(foundRows(Index)(Gdata.Preset_Setting__Video_FPS_Value))
            Preset_Vbitrate = CStr(foundRows(Index)(Gdata.Preset_Setting__Video_BitRate_Value))
            ' Joins width, separator and height, e.g. 1280 and 720. If both are empty, only the
            ' separator remains, and that case is blanked below.
            Preset_Vreso = CStr(foundRows(Index)(Gdata.Preset_Setting__Video_Size_Width_Value) & Gdata.Info_Size_Separator & foundRows(Index)(Gdata.Preset_Setting__Video_Size_Height_Value))

            If Preset_Vreso = Gdata.Info_Size_Separator Then
                Preset_Vreso = ""
            Else
                Preset_Vreso = Gdata.Info_Separator & Preset_Vreso
            End If

            ' A zero bitrate or frame rate is left out of the label; other values get the
            ' separator and a unit suffix.
            If Preset_Vbitrate = Gdata.Value_Zero Then
                Preset_Vbitrate = ""
            Else
                Preset_Vbitrate = Gdata.Info_Separator & Preset_Vbitrate & Gdata.Info_Kbps
            End If

            If Preset_VFps = Gdata.Value_Zero Then
                Preset_VFps = ""
            Else
                Preset_VFps = Gdata.Info_Separator & Preset_VFps & Gdata.Info_Fps
            End If

            'audio info
            Preset_Acodec = CStr(foundRows(Index)(Gdata.Preset_Setting_Audio_Codec_Value))
            PresetSamplerate = CStr(foundRows(Index)(Gdata.Preset_Setting_Audio_SampleRate_Value))
            Preset_audio_bitsize = CStr(foundRows(Index)(Gdata.Preset_Setting_Audio_BitSize_Value))
            Preset_audio_channels = CStr(foundRows(Index)(Gdata.Preset_Setting_Audio_Channels_Value))

            ' Zero or Auto sample rates are left out.
            If PresetSamplerate = Gdata.Value_Zero Or PresetSamplerate = Gdata.Value_Auto Then
                PresetSamplerate = ""
            Else
                ' Val reads the leading number, and integer division by 1000 truncates: "44100"
                ' shows as 44 and "48000" as 48.
                SampleRate_kHz = CLng(Val(PresetSamplerate)) \ 1000
                PresetSamplerate = Gdata.Info_Separator & SampleRate_kHz.ToString & Gdata.Info_kHz
            End If

            If Preset_audio_bitsize = Gdata.Value_Auto Or Preset_audio_bitsize = Gdata.Value_Zero Then
                Preset_audio_bitsize = ""
            Else
                Preset_audio_bitsize = Gdata.Info_Separator & Preset_audio_bitsize & Gdata.Info_Bit
            End If

            ' Known channel values become localized names; any other value is left out.
            Select Case Preset_audio_channels
                Case Gdata.Value_Mono
                    Preset_audio_channels = Gdata.Info_Separator & My.Resources.GlobalString.FrmNewFormatSetting_ValueMono
                Case Gdata.Value_Stereo
                    Preset_audio_channels = Gdata.Info_Separator & My.Resources.GlobalString.FrmNewFormatSetting_ValueStereo
                Case Gdata.Value_Surround
                    Preset_audio_channels = Gdata.Info_Separator & My.Resources.GlobalString.FrmNewFormatSetting_ValueSurround
                Case Else
                    Preset_audio_channels = ""
            End Select

            ' Audio-type presets show only audio parts. Other types show video parts, followed by
            ' audio parts unless the audio codec is None.
            If Selected_Format_Type <> Gdata.Device_Type_Audio Then
                If Preset_Acodec = Gdata.Value_None Then
                    Label_PresetInfo.Text = Preset_Vcodec & Preset_Vreso & Preset_Vbitrate & Preset_VFps
                Else
                    Label_PresetInfo.Text = Preset_Vcodec & Preset_Vreso & Preset_Vbitrate & Preset_VFps & Gdata.Info_Audio_Separator & Preset_Acodec & PresetSamplerate & Preset_audio_bitsize & Preset_audio_channels
                End If
            Else
                Label_PresetInfo.Text = Preset_Acodec & PresetSamplerate & Preset_audio_bitsize & Preset_audio_channels
            End If

            ' A label under 10 characters is cleared, e.g. a bare 3-character codec with no other
            ' parts.
            If Len(Label_PresetInfo.Text) < 10 Then
                Label_PresetInfo.Text = ""
            End If

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.FormatSetting_SelectPreset & Index.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the maker buttons in PanelName from a comma-separated name list. A zero width or
    ''' height switches the form to single-format mode, with the maker panel hidden and the form
    ''' shrunk. Each button's Tag keeps the raw maker name for SelectMaker.
    ''' </summary>
    Private Sub AddMaker(ByVal PanelName As FlowLayoutPanel, ByVal ButtonsName As String, ByVal DeviceName As String, ByVal ButSize As Size, Optional ByVal ShowText As Boolean = True, _
                         Optional ByVal AutoScroll As Boolean = False, Optional ByVal ChangeIconColor As Boolean = True)
        'this sub add the Maker buttons on screen
        Try
            ' ButtonsName is the list of makers separated by ","

            Dim ButtonsArray() As String

            ' Old buttons are removed, so repeated calls do not stack them.
            PanelName.Controls.Clear()
            PanelName.AutoScroll = AutoScroll

            ' Both width and height must be non-zero for the maker panel to show.
            If ButSize.Width <> 0 And ButSize.Height <> 0 Then
                Panel_Maker.Visible = True
            Else
                'no maker to choose: hide the maker panel and shrink the form
                Panel_Maker.Visible = False
                Panel_Format.Height = Panel_Maker.Height
                ' The form height becomes Panel_1 + Panel_2 + Panel_Buttom plus 40 px scaled by
                ' DPI; at scale 1.25 the extra is 50 px. The form is then recentred over the main
                ' form.
                Me.Size = New Size(Me.Width, CInt(Panel_1.Height + Panel_2.Height + (Panel_Buttom.Height + 40 * AdjustDpiScale.GetDpiScale(Me).Value)))
                CenterForm(Me, My.Forms.FrmMain)
            End If

            ButtonsArray = Split(ButtonsName, ",")

            Dim TagHighValue As Integer = UBound(ButtonsArray)
            Dim TagArrayPosition As Integer
            For TagArrayPosition = 0 To TagHighValue

                Dim btn As Button
                Dim PresetIcon As Image
                ' The icon resource name is built from the device name, "_" and the maker name via
                ' MainModule.LCaseTxt. It then gets the same digit and comma rewriting that
                ' DrawItem applies.
                Dim IconName As String = MainModule.LCaseTxt(DeviceName & "_" & ButtonsArray(TagArrayPosition))

                'use "_" at begin name for number name
                If IsNumeric(Microsoft.VisualBasic.Left(IconName, 1)) Then
                    IconName = "_" & IconName
                End If

                btn = New Button

                IconName = Replace(IconName, ",", "__")
                PresetIcon = CType(My.Resources.ResourceManager.GetObject(IconName), Image)

                ' The raw name is kept for the Tag before "More" is replaced by its localized
                ' caption, so SelectMaker still matches the raw value.
                Dim ButtonTag As String = ButtonsArray(TagArrayPosition)
                If ButtonTag = Gdata.Maker_More Then
                    ButtonsArray(TagArrayPosition) = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_More
                End If

                btn.Size = ButSize
                btn.FlatStyle = FlatStyle.Flat
                btn.FlatAppearance.BorderSize = SkinColors.Button_BorderSize
                btn.FlatAppearance.BorderColor = SkinColors.Color_ButtonBorder
                btn.FlatAppearance.MouseOverBackColor = SkinColors.Color_ButtonMouseOver
                btn.FlatAppearance.MouseDownBackColor = SkinColors.Color_ButtonMouseDown

                'size the maker logo base on dpi
                If ShowText Then
                    btn.Text = ButtonsArray(TagArrayPosition)
                    btn.ImageAlign = ContentAlignment.TopCenter
                    If ChangeIconColor Then
                        btn.Image = MediaTools.ReplaceImageColor(MediaTools.ResizeImage(PresetIcon, New Size(CInt(50 * AdjustDpiScale.GetDpiScale(Me).Value), CInt(50 * AdjustDpiScale.GetDpiScale(Me).Value)), MediaTools.ImageSizeStyle.AutoResize), Color.Black, Color.White, 50)
                    Else
                        btn.Image = MediaTools.ResizeImage(PresetIcon, New Size(CInt(50 * AdjustDpiScale.GetDpiScale(Me).Value), CInt(50 * AdjustDpiScale.GetDpiScale(Me).Value)), MediaTools.ImageSizeStyle.AutoResize)
                    End If
                Else
                    btn.Text = ""
                    btn.ImageAlign = ContentAlignment.MiddleCenter
                    If ChangeIconColor Then
                        btn.Image = MediaTools.ReplaceImageColor(MediaTools.ResizeImage(PresetIcon, New Size(CInt(60 * AdjustDpiScale.GetDpiScale(Me).Value), CInt(60 * AdjustDpiScale.GetDpiScale(Me).Value)), MediaTools.ImageSizeStyle.AutoResize), Color.Black, Color.White, 50)
                    Else
                        btn.Image = MediaTools.ResizeImage(PresetIcon, New Size(CInt(60 * AdjustDpiScale.GetDpiScale(Me).Value), CInt(60 * AdjustDpiScale.GetDpiScale(Me).Value)), MediaTools.ImageSizeStyle.AutoResize)
                    End If
                End If

                btn.UseVisualStyleBackColor = True
                btn.BackColor = SkinColors.Color_Button
                btn.ForeColor = SkinColors.Color_ButtonText
                btn.TextAlign = ContentAlignment.BottomCenter

                'Add tags info
                btn.Tag = ButtonTag

                ' A click reaches SelectMaker with the button's Tag.
                AddHandler btn.Click, AddressOf BrandNameButton_Click
                PanelName.Controls.Add(btn)

            Next

            PanelName.Refresh()

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & vbCrLf, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Highlights the maker's button and filters the preset list to that maker and the fixed device
    ''' type. SelectPreset(0) then refreshes the info for the first row.
    ''' </summary>
    Private Sub SelectMaker(ByVal BrandName As String)
        'this sub will select the maker and show its presets
        Try
            Dim ButtonsInFlowPanel As Integer = FlowLayoutPanel_PresetName.Controls.Count - 1

            ' All buttons are reset to the normal colour before one is highlighted.
            For ButtonsInFlowPanelFound As Integer = 0 To ButtonsInFlowPanel
                FlowLayoutPanel_PresetName.Controls(ButtonsInFlowPanelFound).BackColor = SkinColors.Color_Button
            Next

            ' The upper-cased name is what the filter and the returned settings string use.
            Selected_Maker = UCase(BrandName)
            ' The combo is unbound while the view filter changes, then rebound, also when no
            ' button matches (as adding a preset rebinds it): the list always holds the rows that
            ' DrawItem and SelectPreset index.
            ComboBox_Preset.DataSource = Nothing
            Me.DataSet.Tables(Gdata.SettingTableName).DefaultView.RowFilter = Gdata.Filter_Maker & Selected_Maker & Gdata.Filter_Device_Type & Selected_Device_Type & Gdata.Filter_End
            ComboBox_Preset.DataSource = Me.DataSet.Tables(Gdata.SettingTableName)
            ComboBox_Preset.DisplayMember = Gdata.Preset_Tooltips_Value

            Dim ButtonsTotal As Integer = FlowLayoutPanel_PresetName.Controls.Count - 1

            For TagPosition As Integer = 0 To ButtonsTotal

                ' Tags are compared case-insensitively; the first match is highlighted and given
                ' focus.
                If UCase(FlowLayoutPanel_PresetName.Controls(TagPosition).Tag) = UCase(BrandName) Then
                    FlowLayoutPanel_PresetName.Controls(TagPosition).BackColor = SkinColors.Color_ButtonSelected
                    FlowLayoutPanel_PresetName.Controls(TagPosition).Select()
                    Exit For
                End If
            Next 'TagPosition

            SelectPreset(0)

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.FormatSetting_SelectMaker & BrandName, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Serializes the selected preset as name/value pairs, one per table column in column order.
    ''' The maker comes from Selected_Maker. The device type comes from Selected_Device_Type, except
    ''' that music players get an empty value. ID and the default, locked and hidden flags are
    ''' always empty. Every other column is read from foundRows at the combo's selected index, or
    ''' left empty when the list has no entries. On error it logs and returns "".
    ''' </summary>
    Private Function GetCurrentPresetFormatSettingData() As String 'this function will get the setting data of the selected preset

        Dim count As Integer
        Dim resultdata As String
        Dim ColumnsCollectionCount As Integer
        Dim PresetColumnsName As String

        Try
            resultdata = ""
            ColumnsCollectionCount = Me.table.Columns.Count - 1

            For count = 0 To ColumnsCollectionCount
                PresetColumnsName = Me.table.Columns(count).ColumnName

                Select Case PresetColumnsName
                    Case Gdata.Preset_Maker_Value
                        resultdata = resultdata & PresetColumnsName & Gdata.Setting_Equal & Selected_Maker & Gdata.Setting_End

                    Case Gdata.Preset_Device_Type_Value
                        If Selected_Device_Type <> Gdata.Device_Type_Music_Player Then
                            resultdata = resultdata & PresetColumnsName & Gdata.Setting_Equal & Selected_Device_Type & Gdata.Setting_End
                        Else
                            resultdata = resultdata & PresetColumnsName & Gdata.Setting_Empty
                        End If

                    Case Gdata.Preset_ID_Value, Gdata.Preset_Default_Value, Gdata.Preset_Locked_Value, Gdata.Preset_Hidden_Value
                        resultdata = resultdata & PresetColumnsName & Gdata.Setting_Empty

                    Case Else
                        If ComboBox_Preset.Items.Count > 0 Then
                            resultdata = resultdata & PresetColumnsName & Gdata.Setting_Equal & foundRows(ComboBox_Preset.SelectedIndex)(PresetColumnsName) & Gdata.Setting_End
                        Else
                            resultdata = resultdata & PresetColumnsName & Gdata.Setting_Empty
                        End If
                End Select
            Next

            Return resultdata

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "GetCurrentPresetFormatSettingData", MainModule.LogsSection.ErrorMsg)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Centres frm on the parent's client area in screen coordinates, or on the working area of the
    ''' screen containing frm. Example: a client area starting at left 100 and 1000 px wide, with a
    ''' 400 px form, gives X = 100 + (600 \ 2) = 400.
    ''' </summary>
    Private Sub CenterForm(ByVal frm As Form, Optional parent As Form = Nothing)
        Try
            Dim cr As Rectangle

            If parent IsNot Nothing Then
                cr = parent.RectangleToScreen(parent.ClientRectangle)
            Else
                cr = Screen.FromPoint(frm.Location).WorkingArea
            End If

            Dim X As Integer = cr.Left + ((cr.Width - frm.Width) \ 2)
            Dim Y As Integer = cr.Top + ((cr.Height - frm.Height) \ 2)
            frm.Location = New Point(X, Y)
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & vbCrLf, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
