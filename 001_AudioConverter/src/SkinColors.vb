''' <summary>
''' Holds the application's theme as module-level colors and applies them to a form and every
''' control inside it. SkinColor_Update first sets the form's background, then makes one pass per
''' control type: it fills a single shared list with FindControlRecursive, styles each match, and
''' clears the list before the next type. A form named "FrmMain" also gets the file-list row colors
''' pushed onto FileList, plus overrides for a few named panels, buttons and a picture. Failures in
''' the update are shown in a message box and logged, while the recursive search only logs and
''' returns the matches gathered so far.
''' </summary>
Module SkinColors
    ''' <summary>
    ''' Base button theme that the Button pass in SkinColor_Update copies onto every plain Button's
    ''' colors and flat appearance.
    ''' </summary>
    Public Color_Button As Color = Color.FromArgb(255, 45, 51, 68)
    Public Color_ButtonText As Color = Color.White
    Public Color_ButtonDisable As Color = Color.DarkGray
    Public Color_ButtonBorder As Color = Color.FromArgb(255, 75, 86, 112)
    Public Color_ButtonMouseOver As Color = Color.DodgerBlue
    Public Color_ButtonMouseDown As Color = Color.Gold
    Public Color_ButtonSelected As Color = Color.DodgerBlue
    Public Color_ButtonIcon As Color = Color.FromArgb(255, 0, 191, 243)
    Public Color_ButtonIconOriginal As Color = Color.FromArgb(255, 255, 255, 255)
    Public Color_ButtonIconMouseOver As Color = Color.FromArgb(255, 255, 255, 255)
    Public Color_ButtonIconSelected As Color = Color.FromArgb(255, 255, 255, 255)
    Public Button_BorderSize As Integer = 1
    'Button
    Public Color_Button_Add As Color = Color.DodgerBlue
    Public Color_Button_Remove As Color = Color.Red
    ''' <summary>
    ''' Reads the platform's default control colors once, when the module's fields are first
    ''' initialized.
    ''' </summary>
    Public Color_Button_Format As Color = Control.DefaultBackColor
    Public Color_Button_FormatText As Color = Control.DefaultForeColor
    Public Color_Button_FormatSelected As Color = Color.DodgerBlue
    Public Color_Button_EffectMouseOver As Color = Color.Red
    Public Color_Button_EffectSelected As Color = Color.Red

    Public Color_Form As Color = Color.FromArgb(255, 52, 60, 75)
    Public Color_TabPage As Color = Color.FromArgb(255, 77, 77, 77)
    Public Color_Group As Color = Color.FromArgb(255, 255, 255, 255)
    Public Color_Label As Color = Color.FromArgb(255, 255, 255, 255)
    Public Color_LinkLabel As Color = Color.FromArgb(255, 255, 255, 255)
    Public Color_CheckBox As Color = Color.FromArgb(255, 255, 255, 255)
    Public Color_RadioButton As Color = Color.FromArgb(255, 255, 255, 255)
    Public Color_MenuStrip As Color = Color.FromArgb(255, 30, 30, 30)
    Public Color_MenuStripText As Color = Color.FromArgb(255, 201, 201, 201)
    Public Color_FileList As Color = Color.FromArgb(255, 30, 30, 30)
    Public Color_FileListInfoBar As Color = Color.FromArgb(255, 37, 43, 56)
    Public Color_FlowLayoutPanel As Color = Color.FromArgb(255, 30, 30, 30)
    Public Color_TrainingArrow As Color = Color.Yellow
    Public Color_Slider_HighA As Color = Color.DodgerBlue
    Public Color_Slider_HighB As Color = Color.DodgerBlue
    Public Color_Slider_LowA As Color = Color.DodgerBlue
    Public Color_Slider_LowB As Color = Color.DodgerBlue

#Region "File List"
    Public Color_FileList_ForeColor As Color = Color.FromArgb(255, 255, 255, 255)

    Public Color_FileList_BackColor As Color = Color.FromArgb(255, 30, 30, 30)
    Public Color_FileList_RowBackColor As Color = Color.FromArgb(255, 62, 70, 89)
    Public Color_FileList_RowBackColorHover As Color = Color.FromArgb(255, 71, 81, 103)
    Public Color_FileList_RowSelected As Color = Color.Yellow

    Public Color_FileList_RowTitleColor As Color = Color.White
    Public Color_FileList_RowTitleTextBox_ForeColor As Color = Color.Black
    Public Color_FileList_RowTitleTextBox_BackColor As Color = Color.White

    Public Color_FileList_RowInfo As Color = Color.Yellow

    Public Color_FileList_RowSubtitle_BackColor As Color = Color.White
    Public Color_FileList_RowSubtitle_ForeColor As Color = Color.Black
    Public Color_FileList_RowSubtitleTitle_ForeColor As Color = Color.White

    Public Color_FileList_RowAudio_BackColor As Color = Color.White
    Public Color_FileList_RowAudio_ForeColor As Color = Color.Black

    Public Color_FileList_RowAudioTitle_ForeColor As Color = Color.White
    ''' <summary>
    ''' Unlike its neighbours this is a Brush, so it is passed straight to
    ''' FileList.RowProgress_TextColor rather than as a Color.
    ''' </summary>
    Public Color_FileList_RowProgress_TextColor As Brush = Brushes.White
    Public Color_FileList_RowProgress_Current As Color = Color.White
    Public Color_FileList_RowProgress_Remain As Color = Color.Gray

    Public Color_FileList_RowEdit_BackColor As Color = Color.FromArgb(255, 45, 51, 68)
    ''' <summary>
    ''' Fields initialize in declaration order and Color is a structure, so this takes the value
    ''' Color_ButtonText has at that moment; assigning Color_ButtonText later does not change it.
    ''' </summary>
    Public Color_FileList_RowEdit_ForeColor As Color = Color_ButtonText
    Public Color_FileList_RowEdit_MouseOver As Color = Color.DodgerBlue
#End Region

    ''' <summary>
    ''' Re-applies the current skin values to Form's whole control tree, so it can be run again
    ''' after any of the fields above change.
    ''' </summary>
    Public Sub SkinColor_Update(ByVal Form As Control)
        Try
            Dim allControls As New List(Of Control)
            Form.BackColor = Color_Form

            ' FindControlRecursive appends to allControls and returns that same list, so the Clear
            ' after each pass is required; without it the next loop would meet leftover controls
            ' of another type, fail the cast, and jump to the Catch, skipping all later styling.
            For Each con As Button In SkinColors.FindControlRecursive(allControls, Form, GetType(Button))
                con.ForeColor = SkinColors.Color_ButtonText
                con.BackColor = SkinColors.Color_Button
                con.FlatStyle = Windows.Forms.FlatStyle.Flat
                con.FlatAppearance.BorderColor = SkinColors.Color_ButtonBorder
                con.FlatAppearance.BorderSize = SkinColors.Button_BorderSize
                con.FlatAppearance.MouseOverBackColor = SkinColors.Color_ButtonMouseOver
                con.FlatAppearance.MouseDownBackColor = SkinColors.Color_ButtonMouseDown

                If con.Name <> "Button_FileListAdd" And con.Name <> "Button_FileListRemove" And con.Name <> "Button_FileListMerge" And con.Name <> "Button_FileListUnmerge" Then
                End If
            Next
            ' Emptied so the MenuStrip search starts from nothing.
            allControls.Clear()

            For Each con As MenuStrip In SkinColors.FindControlRecursive(allControls, Form, GetType(MenuStrip))
                con.BackColor = SkinColors.Color_MenuStrip
                con.ForeColor = SkinColors.Color_MenuStripText
            Next
            allControls.Clear()

            ' Matching is by exact type, so LinkLabels, which derive from Label, are not picked up
            ' here; they get only their LinkColor from the next pass.
            For Each con As Label In SkinColors.FindControlRecursive(allControls, Form, GetType(Label))
                con.ForeColor = SkinColors.Color_Label
            Next
            allControls.Clear()

            For Each con As LinkLabel In SkinColors.FindControlRecursive(allControls, Form, GetType(LinkLabel))
                con.LinkColor = SkinColors.Color_LinkLabel
            Next
            allControls.Clear()

            For Each con As TabPage In SkinColors.FindControlRecursive(allControls, Form, GetType(TabPage))
                con.BackColor = SkinColors.Color_TabPage
            Next
            allControls.Clear()

            For Each con As TabControl In SkinColors.FindControlRecursive(allControls, Form, GetType(TabControl))
                con.BackColor = SkinColors.Color_TabPage
            Next
            allControls.Clear()

            For Each con As CheckBox In SkinColors.FindControlRecursive(allControls, Form, GetType(CheckBox))
                con.ForeColor = SkinColors.Color_CheckBox
            Next
            allControls.Clear()

            For Each con As GroupBox In SkinColors.FindControlRecursive(allControls, Form, GetType(GroupBox))
                con.ForeColor = SkinColors.Color_Group
                con.FlatStyle = Windows.Forms.FlatStyle.Flat
            Next
            allControls.Clear()

            For Each con As RadioButton In SkinColors.FindControlRecursive(allControls, Form, GetType(RadioButton))
                con.ForeColor = SkinColors.Color_RadioButton
            Next
            allControls.Clear()

            For Each con As ComboBox In SkinColors.FindControlRecursive(allControls, Form, GetType(ComboBox))
                con.FlatStyle = Windows.Forms.FlatStyle.Flat
            Next
            allControls.Clear()

            For Each con As TextBox In SkinColors.FindControlRecursive(allControls, Form, GetType(TextBox))
            Next
            allControls.Clear()

            ' Only controls whose type is exactly MyTrackBar are styled here; the label and
            ' value-box text reuse the button text color.
            For Each con As MyTrackBar In SkinColors.FindControlRecursive(allControls, Form, GetType(MyTrackBar))
                con.LabelColor = SkinColors.Color_ButtonText
                con.ValueBoxFontColor = SkinColors.Color_ButtonText
                con.SliderColorHigh.ColorA = SkinColors.Color_Slider_HighA
                con.SliderColorHigh.ColorB = SkinColors.Color_Slider_HighB
                con.SliderColorLow.ColorA = SkinColors.Color_Slider_LowA
                con.SliderColorLow.ColorB = SkinColors.Color_Slider_LowB
            Next
            allControls.Clear()

            For Each con As FlowLayoutPanel In SkinColors.FindControlRecursive(allControls, Form, GetType(FlowLayoutPanel))
                con.BackColor = SkinColors.Color_FlowLayoutPanel
            Next
            allControls.Clear()

            'File List
            If Form.Name = "FrmMain" Then
                ' With targets the FrmMain form object, not the Form argument; only Form's name is
                ' compared, so the two are assumed to be the same window.
                With FrmMain
                    .Panel_FileListMain.BackColor = Color_FileList
                    .Panel_FileListMainInfo.BackColor = Color_FileListInfoBar

                    ' These row colors are set before the pulse image below, which is built from
                    ' RowBackColor.
                    FileList.RowBackColor = Color_FileList_RowBackColor
                    FileList.RowBackColorSelected = Color_FileList_RowSelected

                    FileList.RowBorderSize = 1
                    FileList.RowBorderColor = Color_ButtonBorder

                    FileList.RowBackColorHover = Color_FileList_RowBackColorHover

                    FileList.RowTitleColor = Color_FileList_RowTitleColor
                    FileList.RowTitleTextBox_ForeColor = Color_FileList_RowTitleTextBox_ForeColor
                    FileList.RowTitleTextBox_BackColor = Color_FileList_RowTitleTextBox_BackColor

                    FileList.RowInfo = Color_FileList_RowInfo

                    FileList.RowSubtitle_BackColor = Color_FileList_RowSubtitle_BackColor
                    FileList.RowSubtitle_ForeColor = Color_FileList_RowSubtitle_ForeColor
                    FileList.RowSubtitleTitle_ForeColor = Color_FileList_RowSubtitleTitle_ForeColor

                    FileList.RowAudio_BackColor = Color_FileList_RowAudio_BackColor
                    FileList.RowAudio_ForeColor = Color_FileList_RowAudio_ForeColor

                    FileList.RowAudioTitle_ForeColor = Color_FileList_RowAudioTitle_ForeColor

                    FileList.RowProgress_TextColor = Color_FileList_RowProgress_TextColor

                    FileList.RowProgress_Current = Color_FileList_RowProgress_Current
                    FileList.RowProgress_Remain = Color_FileList_RowProgress_Remain

                    FileList.RowEdit_BackColor = Color_FileList_RowEdit_BackColor
                    FileList.RowEdit_ForeColor = Color_FileList_RowEdit_ForeColor
                    FileList.RowEdit_MouseOver = Color_FileList_RowEdit_MouseOver

                    ' Order matters: the width and the RowBackColor set above are read when the
                    ' pulse image is made, so moving this after a later RowBackColor change would
                    ' build the image from stale values.
                    FileList.RowPulseColorWidth = 30
                    FileList.RowPulseColorImage = FileListControl.MakePulseColor(FileList.RowPulseColorWidth, FileList.RowBackColor, Color.DarkGreen)

                    ' Runs after the Button pass, so it overrides the generic button color for
                    ' this one button.
                    .Button_Preferences.BackColor = Color_Form

                    ' These two buttons had a border and a solid background set by the Button
                    ' pass; here the border is removed and the background made transparent.
                    .Button_FileListRemoveAll.FlatAppearance.BorderSize = 0
                    .Button_FileListSetting.FlatAppearance.BorderSize = 0

                    .Button_FileListRemoveAll.BackColor = Color.Transparent
                    .Button_FileListSetting.BackColor = Color.Transparent

                    ' The current image is replaced by a recoloured one, with white swapped for
                    ' the training arrow color and 50 passed through to ReplaceImageColor.
                    .PictureBox_Training1.Image =
                        MediaTools.ReplaceImageColor(.PictureBox_Training1.Image, Color.White, Color_TrainingArrow, 50)
                End With
            End If
        Catch ex As Exception
            ' Any exception ends the whole update, so the passes after the failing one are not
            ' applied; the message is both shown to the user and logged.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & "", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first, testing the node before its children, and adds each control
    ''' whose runtime type is exactly ctrlType to list, then returns that same list. Example: a form
    ''' holding a Panel with two Buttons, searched for Button: the form and the Panel do not match,
    ''' and the recursion into the Panel adds both buttons, giving two entries. A Nothing parent
    ''' returns list unchanged.
    ''' </summary>
    Public Function FindControlRecursive(ByVal list As List(Of Control), ByVal parent As Control, ByVal ctrlType As System.Type) As List(Of Control)
        Try
            If parent Is Nothing Then Return list
            If parent.GetType Is ctrlType Then
                list.Add(parent)
            End If
            ' The return value of the recursive call is ignored because every level adds into the
            ' same list instance.
            For Each child As Control In parent.Controls
                FindControlRecursive(list, child, ctrlType)
            Next
            Return list
        Catch ex As Exception
            ' On an error only the log entry is written, and the caller still receives and styles
            ' whatever matches were collected before the failure.
            MainModule.LogsForm_Add(ex.Message & "", LogsSection.ErrorMsg)

            Return list
        End Try
    End Function

End Module
