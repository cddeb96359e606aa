''' <summary>
''' Holds one program-wide set of skin colors and applies part of it to a control tree. A Module's
''' Sub New acts as its shared constructor, so every field gets its default before any member is
''' first used. Callers can then overwrite fields and call SkinColor_Update. SkinColor_Update paints
''' the root control, then for each control type asks FindControlRecursive to collect matching
''' descendants into one reused list and styles each match. Many fields, such as the file-list row
''' colors, are only assigned here and are not applied by SkinColor_Update.
''' </summary>
Module SkinColors
    ''' <summary>
    ''' These are the button colors; Color_ButtonText is also copied into
    ''' Color_FileList_RowEdit_ForeColor during initialization.
    ''' </summary>
    Public Color_Button, _
        Color_ButtonText, _
        Color_ButtonDisable, _
        Color_ButtonBorder, _
        Color_ButtonMouseOver, _
        Color_ButtonMouseDown, _
        Color_ButtonSelected, _
        Color_ButtonIcon, _
        Color_ButtonIconOriginal, _
        Color_ButtonIconMouseOver, _
        Color_ButtonIconSelected As Color
    ''' <summary>
    ''' This is applied as FlatAppearance.BorderSize, which is measured in pixels; 1 draws a thin
    ''' border and 0 would hide it.
    ''' </summary>
    Public Button_BorderSize As Integer
    Public Color_Button_Add As Color
    Public Color_Button_Remove As Color
    Public Color_Button_Format, Color_Button_FormatText As Color
    Public Color_Button_FormatSelected As Color
    Public Color_Button_EffectMouseOver, _
        Color_Button_EffectSelected As Color

    Public Color_Form, _
        Color_TabPage, _
        Color_Group, _
        Color_Label, _
        Color_LinkLabel, _
        Color_CheckBox, _
        Color_RadioButton As Color
    Public Color_MenuStrip, _
    Color_MenuStripText As Color
    Public Color_FileList,
        Color_FileListInfoBar As Color
    Public Color_FlowLayoutPanel As Color
    Public Color_TrainingArrow As Color
    Public Color_Slider_HighA, _
        Color_Slider_HighB, _
        Color_Slider_LowA, _
        Color_Slider_LowB As Color
    Public Color_FileList_RowBackColor, _
        Color_FileList_RowBackColorHover, _
        Color_FileList_RowSelected, _
        Color_FileList_RowTitleColor, _
        Color_FileList_RowTitleTextBox_ForeColor, _
        Color_FileList_RowTitleTextBox_BackColor, _
        Color_FileList_RowInfo As Color
    Public Color_FileList_RowSubtitle_BackColor, _
        Color_FileList_RowSubtitle_ForeColor, _
        Color_FileList_RowSubtitleTitle_ForeColor As Color

    Public Color_FileList_RowAudio_BackColor, _
        Color_FileList_RowAudio_ForeColor, _
        Color_FileList_RowAudioTitle_ForeColor As Color
    ''' <summary>
    ''' Unlike its neighbors this is a Brush, ready for drawing text directly; it holds a shared
    ''' system brush from Brushes, which this module does not create.
    ''' </summary>
    Public Color_FileList_RowProgress_TextColor As Brush
    Public Color_FileList_RowProgress_Current, _
        Color_FileList_RowProgress_Remain As Color
    Public Color_FileList_RowEdit_BackColor, _
        Color_FileList_RowEdit_ForeColor, _
        Color_FileList_RowEdit_MouseOver As Color
    ''' <summary>
    ''' This runs once, before the first access to any member of the module, so every skin field has
    ''' its default before SkinColor_Update or any other reader sees it.
    ''' </summary>
    Sub New()
        Color_Button = Color.FromArgb(255, 45, 51, 68)

        Color_ButtonText = Color.White
        Color_ButtonDisable = Color.DarkGray
        Color_ButtonBorder = Color.FromArgb(255, 75, 86, 112)
        Color_ButtonMouseOver = Color.FromArgb(255, 85, 91, 108)
        Color_ButtonMouseDown = Color.Gold
        Color_ButtonSelected = Color.DodgerBlue
        Color_ButtonIcon = Color.FromArgb(255, 0, 191, 243)
        Color_ButtonIconOriginal = Color.FromArgb(255, 255, 255, 255)
        Color_ButtonIconMouseOver = Color.FromArgb(255, 255, 255, 255)
        Color_ButtonIconSelected = Color.FromArgb(255, 255, 255, 255)
        Button_BorderSize = 1
        Color_Button_Add = Color.DodgerBlue
        Color_Button_Remove = Color.Red
        ' The format button colors follow the system control defaults rather than the dark values
        ' used elsewhere.
        Color_Button_Format = Control.DefaultBackColor
        Color_Button_FormatText = Control.DefaultForeColor
        Color_Button_FormatSelected = Color.DodgerBlue
        Color_Button_EffectMouseOver = Color.Red
        Color_Button_EffectSelected = Color.Red
        Color_Form = Color.FromArgb(255, 52, 60, 75)

        Color_TabPage = Color.FromArgb(255, 77, 77, 77)
        Color_Group = Color.FromArgb(255, 255, 255, 255)
        Color_Label = Color.FromArgb(255, 255, 255, 255)
        Color_LinkLabel = Color.FromArgb(255, 255, 255, 255)
        Color_CheckBox = Color.FromArgb(255, 255, 255, 255)
        Color_RadioButton = Color.FromArgb(255, 255, 255, 255)
        Color_MenuStrip = Color.FromArgb(255, 30, 30, 30)
        Color_MenuStripText = Color.FromArgb(255, 201, 201, 201)
        Color_FileList = Color.FromArgb(255, 30, 30, 30)
        Color_FileListInfoBar = Color.FromArgb(255, 37, 43, 56)
        Color_FlowLayoutPanel = Color.FromArgb(255, 30, 30, 30)
        Color_TrainingArrow = Color.Yellow
        Color_Slider_HighA = Color.DodgerBlue
        Color_Slider_HighB = Color.DodgerBlue
        Color_Slider_LowA = Color.DodgerBlue
        Color_Slider_LowB = Color.DodgerBlue
        Color_FileList_RowBackColor = Color.FromArgb(255, 62, 70, 89)
        Color_FileList_RowBackColorHover = Color.FromArgb(255, 71, 81, 103)
        Color_FileList_RowSelected = Color.Yellow
        Color_FileList_RowTitleColor = Color.White
        Color_FileList_RowTitleTextBox_ForeColor = Color.Black
        Color_FileList_RowTitleTextBox_BackColor = Color.White
        Color_FileList_RowInfo = Color.Yellow
        Color_FileList_RowSubtitle_BackColor = Color.White
        Color_FileList_RowSubtitle_ForeColor = Color.Black
        Color_FileList_RowSubtitleTitle_ForeColor = Color.White
        Color_FileList_RowAudio_BackColor = Color.White
        Color_FileList_RowAudio_ForeColor = Color.Black
        Color_FileList_RowAudioTitle_ForeColor = Color.White
        Color_FileList_RowProgress_TextColor = Brushes.White
        Color_FileList_RowProgress_Current = Color.White
        Color_FileList_RowProgress_Remain = Color.Gray
        Color_FileList_RowEdit_BackColor = Color.FromArgb(255, 45, 51, 68)
        ' This must stay after Color_ButtonText is assigned. Color is a structure, so this copies
        ' the current value (White) once, and later changes to Color_ButtonText do not carry over.
        Color_FileList_RowEdit_ForeColor = Color_ButtonText
        Color_FileList_RowEdit_MouseOver = Color.DodgerBlue
    End Sub

    ''' <summary>
    ''' This takes any Control as the root, not only a Form. Each section fills the shared list and
    ''' clears it afterwards; without Clear, the next typed For Each would meet controls of the
    ''' previous type, fail the cast and jump to the Catch. Any exception stops all later sections,
    ''' so controls styled earlier keep their new colors while the rest stay unchanged.
    ''' </summary>
    Public Sub SkinColor_Update(Form As Control)

        Try
            Dim list As New List(Of Control)
            'Form
            Form.BackColor = Color_Form

            'Button
            For Each Button As Button In FindControlRecursive(list, Form, GetType(Button))
                ' FlatAppearance colors and border size take effect only while FlatStyle is Flat,
                ' so this must be set for the following lines to show.
                Button.FlatStyle = FlatStyle.Flat
                Button.BackColor = Color_Button
                Button.ForeColor = Color_ButtonText
                Button.FlatAppearance.BorderColor = Color_ButtonBorder
                Button.FlatAppearance.BorderSize = Button_BorderSize
                Button.FlatAppearance.MouseOverBackColor = Color_ButtonMouseOver
                Button.FlatAppearance.MouseDownBackColor = Color_ButtonMouseDown
                If Button.Name <> "btnFormatA" And Button.Name <> "btnFormatB" And Button.Name <> "btnFormatC" And Button.Name <> "btnFormatD" Then
                End If

            Next
            list.Clear()

            'MenuStrip
            For Each MenuStrip As MenuStrip In FindControlRecursive(list, Form, GetType(MenuStrip))
                MenuStrip.BackColor = Color_MenuStrip
                MenuStrip.ForeColor = Color_MenuStripText
            Next
            list.Clear()


            'Label
            For Each Label As Label In FindControlRecursive(list, Form, GetType(Label))
                ' Matching is by exact type, so LinkLabel controls are not collected here even
                ' though they derive from Label; they only get the LinkColor set below, not this
                ' ForeColor.
                Label.ForeColor = Color_Label
            Next
            list.Clear()

            'LinkLabel
            For Each LinkLabel As LinkLabel In FindControlRecursive(list, Form, GetType(LinkLabel))
                LinkLabel.LinkColor = Color_LinkLabel
            Next
            list.Clear()

            'TabPage
            For Each TabPage As TabPage In FindControlRecursive(list, Form, GetType(TabPage))
                TabPage.BackColor = Color_TabPage
            Next
            list.Clear()

            'TabControl
            For Each TabControl As TabControl In FindControlRecursive(list, Form, GetType(TabControl))
                ' The TabControl gets the same color as its pages.
                TabControl.BackColor = Color_TabPage
            Next
            list.Clear()

            'CheckBox
            For Each CheckBox As CheckBox In FindControlRecursive(list, Form, GetType(CheckBox))
                CheckBox.ForeColor = Color_CheckBox
            Next
            list.Clear()

            'GroupBox
            For Each GroupBox As GroupBox In FindControlRecursive(list, Form, GetType(GroupBox))
                ' Only the group box text color and flat border style change; its background is
                ' left as it was.
                GroupBox.ForeColor = Color_Group
                GroupBox.FlatStyle = FlatStyle.Flat
            Next
            list.Clear()

            'RadioButton
            For Each RadioButton As RadioButton In FindControlRecursive(list, Form, GetType(RadioButton))
                RadioButton.ForeColor = Color_RadioButton
            Next
            list.Clear()

            'ComboBox
            For Each ComboBox As ComboBox In FindControlRecursive(list, Form, GetType(ComboBox))
                ComboBox.FlatStyle = FlatStyle.Flat
            Next
            list.Clear()

            'TextBox
            For Each TextBox As TextBox In FindControlRecursive(list, Form, GetType(TextBox))
            Next
            list.Clear()


            'Panel
            For Each FlowLayoutPanel As FlowLayoutPanel In FindControlRecursive(list, Form, GetType(FlowLayoutPanel))
                FlowLayoutPanel.BackColor = Color_FlowLayoutPanel
            Next
            list.Clear()
        Catch ex As Exception
            ' Errors are shown to the user rather than rethrown, so a skinning failure does not
            ' propagate to the caller.
            MessageBox.Show(ex.Message, "SkinExeption", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' This walks the tree depth-first, adding a control before its descendants, and includes
    ''' parent itself when it matches. The match uses Is on the runtime type, so subclasses of
    ''' ctrlType are skipped. For example, a form holding a Panel with two Buttons and one custom
    ''' class derived from Button yields only the two Buttons. Results accumulate in the caller's
    ''' list, which is also the return value.
    ''' </summary>
    Public Function FindControlRecursive(ByVal list As List(Of Control), ByVal parent As Control, ByVal ctrlType As System.Type) As List(Of Control)
        Try
            ' A Nothing root adds nothing and hands back the list unchanged.
            If parent Is Nothing Then Return list
            If parent.GetType Is ctrlType Then
                list.Add(parent)
            End If
            For Each ctl As Control In parent.Controls
                ' The return value is ignored here because every call appends to the same list
                ' instance.
                FindControlRecursive(list, ctl, ctrlType)
            Next
        Catch ex As Exception
            ' On an exception at any level, this call stops walking its remaining children and
            ' returns what has been gathered so far; the outer calls continue with their next
            ' child.
            Return list
        End Try
        Return list
    End Function

End Module
