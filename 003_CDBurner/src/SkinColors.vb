''' <summary>
''' Holds the application's theme as shared, writable color and size values, and applies them to a
''' form's controls. SkinColor_Update takes one control type at a time, asks FindControlRecursive
''' for every control of exactly that type under the given root, and sets that type's colors. One
''' list is reused and cleared between passes. The values are module-level, so code can change them
''' and call SkinColor_Update again to restyle an open form.
''' </summary>
Module SkinColors

    'Skin light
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


    ''' <summary>
    ''' Copied into FlatAppearance.BorderSize for every restyled button, so 0 draws flat buttons
    ''' with no border.
    ''' </summary>
    Public Button_BorderSize As Integer = 1
    Public Color_Button_Add As Color = Color.DodgerBlue
    Public Color_Button_Remove As Color = Color.Red

    ''' <summary>
    ''' Takes the system default control color once, when the module is initialized, not each time
    ''' it is read.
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
    ''' Unlike its neighbours this is a Brush, not a Color, so it cannot be assigned to a Color
    ''' property. Brushes.White is a shared system brush and must not be disposed.
    ''' </summary>
    Public Color_FileList_RowProgress_TextColor As Brush = Brushes.White
    Public Color_FileList_RowProgress_Current As Color = Color.White
    Public Color_FileList_RowProgress_Remain As Color = Color.Gray
    Public Color_FileList_RowEdit_BackColor As Color = Color.FromArgb(255, 45, 51, 68)
    ''' <summary>
    ''' Fields initialize in textual order, so this copies White from Color_ButtonText. Color is a
    ''' value type, so later changes to Color_ButtonText do not reach this field.
    ''' </summary>
    Public Color_FileList_RowEdit_ForeColor As Color = Color_ButtonText
    Public Color_FileList_RowEdit_MouseOver As Color = Color.DodgerBlue

    ''' <summary>
    ''' Te permite iterar entre los objetos del formulario, seleccionando uno por uno de la forma que más se adecue a tus necesidades.
    ''' Puedes usar esta función en el botón de tus opciones personalizables, para que los cambios se reflejen al instante.
    ''' </summary>
    Sub SkinColor_Update(ByVal Form As Control)

        ' An exception in any pass skips all later passes, but changes already made stay.
        Try

            ' FindControlRecursive appends to this list rather than building a new one. Each pass
            ' must clear it, or the next For Each would also hold the previous type's controls and
            ' its typed loop variable would fail with an InvalidCastException.
            Dim Controls As New List(Of Control)

            'Pintamos el formulario
            Form.BackColor = Color_Form

            'Botones
            For Each ClassButton As Button In FindControlRecursive(Controls, Form, GetType(Button))
                ' These two named buttons are left out, so they keep their own styling. Every
                ' other Button gets the theme.
                If ClassButton.Name <> "Output_Button" And ClassButton.Name <> "Footer_OutputButton" Then
                    ' FlatAppearance colors and border only take effect when FlatStyle is Flat, so
                    ' this must be set for the lines below to be visible.
                    ClassButton.FlatStyle = FlatStyle.Flat
                    ClassButton.BackColor = Color_Button
                    ClassButton.ForeColor = Color_ButtonText
                    ClassButton.FlatAppearance.BorderColor = Color_ButtonBorder
                    ClassButton.FlatAppearance.BorderSize = Button_BorderSize
                    ClassButton.FlatAppearance.MouseOverBackColor = Color_ButtonMouseOver
                    ClassButton.FlatAppearance.MouseDownBackColor = Color_ButtonMouseDown
                End If
            Next
            ' Empties the shared list before the next type is collected.
            Controls.Clear()

            'MenuStrip
            For Each ClassMenuStrip As MenuStrip In FindControlRecursive(Controls, Form, GetType(MenuStrip))
                ClassMenuStrip.BackColor = Color_MenuStrip
                ClassMenuStrip.ForeColor = Color_MenuStripText
            Next
            Controls.Clear()

            'Label
            For Each ClassLabel As Label In FindControlRecursive(Controls, Form, GetType(Label))
                ' Matching is on exact type, so LinkLabels are not collected here even though they
                ' derive from Label. Their ForeColor is untouched, and they get only LinkColor in
                ' the next pass.
                ClassLabel.ForeColor = Color_Label
            Next
            Controls.Clear()

            'LinkLabel
            For Each ClassLinkLabel As LinkLabel In FindControlRecursive(Controls, Form, GetType(LinkLabel))
                ClassLinkLabel.LinkColor = Color_LinkLabel
            Next
            Controls.Clear()

            'TabPage
            For Each ClassTabPage As TabPage In FindControlRecursive(Controls, Form, GetType(TabPage))
                ClassTabPage.BackColor = Color_TabPage
            Next
            Controls.Clear()

            'TabControl
            For Each ClassTabControl As TabControl In FindControlRecursive(Controls, Form, GetType(TabControl))
                ' TabControls reuse the TabPage color so the strip behind the tabs matches the
                ' pages.
                ClassTabControl.BackColor = Color_TabPage
            Next
            Controls.Clear()

            'CheckBox
            For Each ClassCheckBox As CheckBox In FindControlRecursive(Controls, Form, GetType(CheckBox))
                ClassCheckBox.ForeColor = Color_CheckBox
            Next
            Controls.Clear()

            'GroupBox
            For Each ClassGroupBox As GroupBox In FindControlRecursive(Controls, Form, GetType(GroupBox))
                ClassGroupBox.ForeColor = Color_Group
                ' Besides the text color, GroupBox is switched to flat style to match the buttons.
                ClassGroupBox.FlatStyle = FlatStyle.Flat
            Next
            Controls.Clear()

            'RadioButtons
            For Each ClassRadioButton As RadioButton In FindControlRecursive(Controls, Form, GetType(RadioButton))
                ClassRadioButton.ForeColor = Color_RadioButton
            Next
            Controls.Clear()

            'ComboBox
            For Each ClassComboBox As ComboBox In FindControlRecursive(Controls, Form, GetType(ComboBox))
                ' Only the style changes for ComboBoxes; their colors stay at their own defaults.
                ClassComboBox.FlatStyle = FlatStyle.Flat
            Next
            Controls.Clear()

            'TextBox
            For Each ClassTextBox As TextBox In FindControlRecursive(Controls, Form, GetType(TextBox))

            Next
            Controls.Clear()

            'FlowLayoutPanel
            For Each ClassFlowLayoutPanel As FlowLayoutPanel In FindControlRecursive(Controls, Form, GetType(FlowLayoutPanel))
                ' Gives container panels the same dark background as the file list.
                ClassFlowLayoutPanel.BackColor = Color_FlowLayoutPanel
            Next
            Controls.Clear()

        Catch ex As Exception
            ' Shows the error to the user and also logs it with a suffix naming the skin step.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " (Can not load the skin colors...)")
        End Try

    End Sub


    'Encuentra todos los controles dentro de otro, generalmente suele usarse para un formulario o un panel
    Function FindControlRecursive(ByVal list As List(Of Control), ByVal parent As Control, ByVal ctrlType As System.Type) As List(Of Control)
        Try
            ' A missing parent adds nothing and hands back the list unchanged.
            If parent Is Nothing Then
                Return list
            End If
            ' Compares the exact runtime type, so a class derived from ctrlType is not matched.
            ' For example, a custom control inheriting from Button is skipped in the Button pass.
            If parent.[GetType] Is ctrlType Then
                list.Add(parent)
            End If
            ' Depth-first, parent before children. For a form holding a panel with buttons b1 and
            ' b2, searching for Button yields [b1, b2] in child order.
            For Each child As Control In parent.Controls
                ' The return value is ignored because every level adds into the same list
                ' instance.
                FindControlRecursive(list, child, ctrlType)
            Next
            Return list
        Catch ex As Exception
            ' On failure the caller still receives whatever was collected before the error.
            LogsForm_Add(ex.Message & " (Recursive Control...)")
            Return list
        End Try
    End Function

End Module
