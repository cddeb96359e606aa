''' <summary>
''' Holds one dark colour scheme as public module-level fields and applies part of it to a form's
''' control tree. SkinColor_Update walks the tree once per control type through
''' FindControlRecursive, which appends matches to a list the caller owns, then sets colours and
''' flat styles on each match. The same list is reused for every pass and must be cleared in
''' between. Because the fields are public and writable, whatever values they hold when
''' SkinColor_Update runs are what it applies.
''' </summary>
Module SkinColors
#Region " Dark Theme "
    Public Color_Button As Color = Color.FromArgb(CType(CType(45, Byte), Integer),CType(CType(51, Byte), Integer),CType(CType(68, Byte), Integer))
    Public Color_ButtonText As Color = Color.White
    Public Color_ButtonDisable As Color = Color.DarkGray
    Public Color_ButtonBorder As Color = Color.FromArgb(CType(CType(75, Byte), Integer),CType(CType(86, Byte), Integer),CType(CType(112, Byte), Integer)) 'button border color
    Public Color_ButtonMouseOver As Color = Color.DodgerBlue
    Public Color_ButtonMouseDown As Color = Color.Gold
    Public Color_ButtonSelected As Color = Color.DodgerBlue
    Public Color_ButtonIcon As Color = Color.FromArgb(CType(CType(0, Byte), Integer),CType(CType(191, Byte), Integer),CType(CType(243, Byte), Integer)) 'button icon color
    Public Color_ButtonIconOriginal As Color = Color.FromArgb(CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer)) 'the original color of the button icon before changed
    Public Color_ButtonIconMouseOver As Color = Color.FromArgb(CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer))
    Public Color_ButtonIconSelected As Color = Color.FromArgb(CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer))
    Public Button_BorderSize As Integer = 1

    Public Color_Button_Add As Color = Color.DodgerBlue
    Public Color_Button_Remove As Color = Color.Red
    ''' <summary>
    ''' These two use the system default control colours rather than a fixed dark value, so format
    ''' buttons keep the standard Windows look inside the dark theme.
    ''' </summary>
    Public Color_Button_Format As Color = Control.DefaultBackColor
    Public Color_Button_FormatText As Color = Control.DefaultForeColor
    Public Color_Button_FormatSelected As Color = Color.DodgerBlue
    Public Color_Button_EffectMouseOver As Color = Color.Red
    Public Color_Button_EffectSelected As Color = Color.Red

    Public Color_Form As Color = Color.FromArgb(CType(CType(52, Byte), Integer),CType(CType(60, Byte), Integer),CType(CType(75, Byte), Integer))
    Public Color_TabPage As Color = Color.FromArgb(CType(CType(77, Byte), Integer),CType(CType(77, Byte), Integer),CType(CType(77, Byte), Integer))
    Public Color_Group As Color = Color.FromArgb(CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer))
    Public Color_Label As Color = Color.FromArgb(CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer))
    Public Color_LinkLabel As Color = Color.FromArgb(CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer))
    Public Color_CheckBox As Color = Color.FromArgb(CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer))
    Public Color_RadioButton As Color = Color.FromArgb(CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer))


    Public Color_MenuStrip As Color = Color.FromArgb(CType(CType(30, Byte), Integer),CType(CType(30, Byte), Integer),CType(CType(30, Byte), Integer)) 'Menu Strip Background Color
    Public Color_MenuStripText As Color = Color.FromArgb(CType(CType(201, Byte), Integer),CType(CType(201, Byte), Integer),CType(CType(201, Byte), Integer))

    Public Color_FileList As Color = Color.FromArgb(CType(CType(30, Byte), Integer),CType(CType(30, Byte), Integer),CType(CType(30, Byte), Integer)) 'File List Background Color
    Public Color_FileListInfoBar As Color = Color.FromArgb(CType(CType(37, Byte), Integer),CType(CType(43, Byte), Integer),CType(CType(56, Byte), Integer)) 'Info Bar Background Color
    Public Color_FlowLayoutPanel As Color = Color.FromArgb(CType(CType(30, Byte), Integer),CType(CType(30, Byte), Integer),CType(CType(30, Byte), Integer))

    Public Color_TrainingArrow As Color = Color.Yellow

    Public Color_Slider_HighA As Color = Color.DodgerBlue
    Public Color_Slider_HighB As Color = Color.DodgerBlue
    Public Color_Slider_LowA As Color = Color.DodgerBlue
    Public Color_Slider_LowB As Color = Color.DodgerBlue

    Public Color_FileList_ForeColor As Color = Color.FromArgb(CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer),CType(CType(255, Byte), Integer))
    Public Color_FileList_BackColor As Color = Color.FromArgb(CType(CType(30, Byte), Integer),CType(CType(30, Byte), Integer),CType(CType(30, Byte), Integer))
    Public Color_FileList_RowBackColor As Color = Color.FromArgb(CType(CType(62, Byte), Integer),CType(CType(70, Byte), Integer),CType(CType(89, Byte), Integer))
    Public Color_FileList_RowBackColorHover As Color = Color.FromArgb(CType(CType(71, Byte), Integer),CType(CType(81, Byte), Integer),CType(CType(103, Byte), Integer))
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
    ''' This one is a Brush rather than a Color, the type Graphics.DrawString takes for text colour.
    ''' </summary>
    Public Color_FileList_RowProgress_TextColor As Brush = Brushes.White
    Public Color_FileList_RowProgress_Current As Color = Color.White
    Public Color_FileList_RowProgress_Remain As Color = Color.Gray
    Public Color_FileList_RowEdit_BackColor As Color = Color.FromArgb(CType(CType(45, Byte), Integer),CType(CType(51, Byte), Integer),CType(CType(68, Byte), Integer))
    ''' <summary>
    ''' Color is a structure, so this copies Color_ButtonText's value once when the module
    ''' initialises; changing Color_ButtonText later does not change this field.
    ''' </summary>
    Public Color_FileList_RowEdit_ForeColor As Color = Color_ButtonText
    Public Color_FileList_RowEdit_MouseOver As Color = Color.DodgerBlue
#End Region

    ''' <summary>
    ''' Skins the passed control and every descendant. Each pass asks FindControlRecursive for one
    ''' exact type, then sets that type's properties. Any exception stops all remaining passes,
    ''' shows a message box and logs the error, so one failing pass can leave a form partly skinned.
    ''' </summary>
    Sub SkinColor_Update(ByVal Form As Control)
        Try
            ' This is one shared buffer for all passes. FindControlRecursive appends to it and
            ' returns the same object, so each loop iterates this list.
            Dim ControlList As New List(Of Control)
            Form.BackColor = Color_Form

            ' buttons
            For Each b As Button In FindControlRecursive(ControlList, Form, GetType(Button))
                ' These four buttons keep their own colours. The Step buttons only get a white
                ' ForeColor further down, and only when the form is Form_Sections.
                If b.Name <> "Button_Step1" And b.Name <> "Button_Step2" And b.Name <> "Button_Step3" And b.Name <> "Button_NoSkin" Then
                    b.BackColor = Color_Button
                    b.ForeColor = Color_ButtonText
                    b.FlatAppearance.BorderColor = Color_ButtonBorder
                    b.FlatStyle = Windows.Forms.FlatStyle.Flat
                    b.FlatAppearance.BorderSize = Button_BorderSize
                    b.FlatAppearance.MouseDownBackColor = Color_ButtonMouseDown
                    b.FlatAppearance.MouseOverBackColor = Color_ButtonMouseOver
                End If
            Next
            ' Clearing is required before the next pass. Otherwise the buttons would still be in
            ' the list, and the typed For Each over MenuStrip would fail its cast on the first
            ' button, jumping to the Catch.
            ControlList.Clear()

            ' menustrip
            For Each ms As MenuStrip In FindControlRecursive(ControlList, Form, GetType(MenuStrip))
                ms.BackColor = Color_MenuStrip
                ms.ForeColor = Color_MenuStripText
            Next
            ControlList.Clear()

            ' labels
            For Each d In FindControlRecursive(ControlList, Form, GetType(Label))
                ' Matching is by exact type, so LinkLabel controls (a Label subclass) are not
                ' collected here and keep their ForeColor; only the next pass touches them, and
                ' only their LinkColor.
                DirectCast(d, Label).ForeColor = Color_Label
            Next
            ControlList.Clear()

            ' linklabels
            For Each d In FindControlRecursive(ControlList, Form, GetType(LinkLabel))
                DirectCast(d, LinkLabel).LinkColor = Color_LinkLabel
            Next
            ControlList.Clear()

            ' tabpages
            For Each d In FindControlRecursive(ControlList, Form, GetType(TabPage))
                DirectCast(d, TabPage).BackColor = Color_TabPage
            Next
            ControlList.Clear()

            ' tabcontrols
            For Each d In FindControlRecursive(ControlList, Form, GetType(TabControl))
                ' The TabControl gets the same colour as its pages, so the strip behind the tabs
                ' matches the page background.
                DirectCast(d, TabControl).BackColor = Color_TabPage
            Next
            ControlList.Clear()

            ' checkboxes
            For Each d In FindControlRecursive(ControlList, Form, GetType(CheckBox))
                DirectCast(d, CheckBox).ForeColor = Color_CheckBox
            Next
            ControlList.Clear()

            ' groupboxes
            For Each gb As GroupBox In FindControlRecursive(ControlList, Form, GetType(GroupBox))
                gb.ForeColor = Color_Group
                gb.FlatStyle = Windows.Forms.FlatStyle.Flat
            Next
            ControlList.Clear()

            ' radiobuttons
            For Each r As RadioButton In FindControlRecursive(ControlList, Form, GetType(RadioButton))
                r.ForeColor = Color_RadioButton
            Next
            ControlList.Clear()

            ' combobox
            For Each cb As ComboBox In FindControlRecursive(ControlList, Form, GetType(ComboBox))
                cb.FlatStyle = Windows.Forms.FlatStyle.Flat
            Next
            ControlList.Clear()

            ' textboxes
            For Each tb As TextBox In FindControlRecursive(ControlList, Form, GetType(TextBox))
            Next
            ControlList.Clear()

            ' flowlayoutpanel
            For Each p As FlowLayoutPanel In FindControlRecursive(ControlList, Form, GetType(FlowLayoutPanel))
                p.BackColor = Color_FlowLayoutPanel
            Next
            ControlList.Clear()

            ' find the main form
            If Form.Name = "Form_Sections" Then
                Dim theform As FrmCDRipper = FrmCDRipper
                theform.Button_Step1.ForeColor = Color.White
                theform.Button_Step2.ForeColor = Color.White
                theform.Button_Step3.ForeColor = Color.White
            End If
        Catch ex As Exception
            ' Shows the message, then writes it to the log tagged with this method's name.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " ""SkinColor_Update""", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Does a depth-first, pre-order walk from parent, adding every control whose runtime type is
    ''' exactly ctrlType. Derived types do not match. The list passed in is both filled and
    ''' returned. Example: a Form holding a GroupBox with Label A and Label B, searched with
    ''' GetType(Label), checks Form, GroupBox, A, then B, and appends A and B in that order to
    ''' whatever the list already held.
    ''' </summary>
    Public Function FindControlRecursive(list As List(Of Control), parent As Control, ByVal ctrlType As System.Type) As List(Of Control)
        ' 
        ' usage:
        '
        ' retrieve all labels recursively, including those within groupboxes
        ' dim myLabels as List(Of Control) = FindControlRecursive(myList, myForm, GetType(Label))
        '
        ' retrieve all textboxes recursively, including those within panels inside groupboxes
        ' dim myTextBoxes as List(Of Control) = FindControlRecursive(myList, myForm, GetType(TextBox))
        '
        ' Don't forget to Clear() the List(of Control) before calling this function.
        '
        Try
            ' A Nothing parent adds nothing and returns the list unchanged, which also ends the
            ' recursion safely.
            If parent Is Nothing Then Return list
            ' The parent itself is tested, not only its children, so searching for the root's own
            ' type returns the root as the first entry.
            If parent.GetType Is ctrlType Then
                list.Add(parent)
            End If
            For Each ctl As Control In parent.Controls
                ' The return value is ignored because every level appends to the same list object.
                FindControlRecursive(list, ctl, ctrlType)
            Next
            Return list
        Catch ex As Exception
            ' On error the exception is logged, and whatever was collected before the failure is
            ' returned as if the walk had finished.
            LogsForm_Add(ex.Message & " ""FindControlRecursive""", LogsSection.ErrorMsg)
            Return list
        End Try
    End Function

End Module
