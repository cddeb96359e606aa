''' <summary>
''' Lets the user edit the application's skin palette through fifteen swatch buttons, each of which
''' mirrors one SkinColors value. On load, LoadSkin copies the SkinColors values into the swatches
''' and writes a text listing of them. Clicking any swatch opens a color picker, and on OK,
''' UpdateSkin writes every swatch back to SkinColors, recolors the button icons on FrmMain,
''' rebuilds the listing and restyles FrmMain. The swatch-to-field pairing must stay identical in
''' LoadSkin and UpdateSkin, or a color would be saved to a different field than the one it was
''' loaded from.
''' </summary>
Public Class FrmLogs

    ' Button Color
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click
        ' The picker opens on the clicked swatch's current color, read late-bound because sender
        ' is typed Object. Cancelling leaves both the swatch and the skin untouched.
        With New ColorDialog
            .Color = sender.backcolor
            .FullOpen = True
            If .ShowDialog() = DialogResult.OK Then
                sender.backcolor = .Color
                ' UpdateSkin pushes all fifteen swatches, not only the one just changed.
                UpdateSkin()
            End If
        End With
    End Sub

    Private Sub FrmLogs_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Load only reads SkinColors, so FrmMain is not restyled until a swatch is changed.
        LoadSkin()
    End Sub

#Region "Skin"

    ''' <summary>
    ''' Copies the swatches into SkinColors, recolors the FrmMain icons, rebuilds the listing and
    ''' then applies the skin to FrmMain.
    ''' </summary>
    Private Sub UpdateSkin()
        ' Update Skin
        SkinColors.Color_Button = Button1.BackColor
        SkinColors.Color_ButtonText = Button2.BackColor
        SkinColors.Color_ButtonDisable = Button3.BackColor
        SkinColors.Color_ButtonBorder = Button4.BackColor
        SkinColors.Color_ButtonMouseOver = Button5.BackColor
        SkinColors.Color_ButtonMouseDown = Button6.BackColor
        SkinColors.Color_ButtonSelected = Button7.BackColor
        SkinColors.Color_Form = Button8.BackColor
        SkinColors.Color_MenuStrip = Button9.BackColor
        SkinColors.Color_MenuStripText = Button10.BackColor
        SkinColors.Color_FileList = Button11.BackColor
        SkinColors.Color_FileListInfoBar = Button12.BackColor
        SkinColors.Color_FileList_RowBackColor = Button13.BackColor
        SkinColors.Color_FileList_RowBackColorHover = Button14.BackColor

        ' Button Icon original color
        Dim ControlCollection As New List(Of Control) ' Store Controls
        Dim buttoncolor As Button
        ' Walks the Buttons collected from FrmMain and skips the four named btn1secure to
        ' btn4secure. Each comparison reads as (Name = "...") = False, which means the name
        ' differs.
        For Each buttoncolor In SkinColors.FindControlRecursive(ControlCollection, My.Forms.FrmMain, GetType(Button))
            If buttoncolor.Name = "btn1secure" = False And buttoncolor.Name = "btn2secure" = False And buttoncolor.Name = "btn3secure" = False And buttoncolor.Name = "btn4secure" = False Then
                ' Two passes, one for icons still in the original icon color and one for icons
                ' already painted in the current icon color, so that both end up in the new
                ' Button15 color.
                buttoncolor.Image = MainModule.ReplaceImageColor(buttoncolor.Image, SkinColors.Color_ButtonIconOriginal, Button15.BackColor, 0)
                ' SkinColors.Color_ButtonIcon still holds the previous icon color here, because it
                ' is only updated after the loop. Moving that assignment above the loop would stop
                ' this pass from matching icons that were recolored earlier.
                buttoncolor.Image = MainModule.ReplaceImageColor(buttoncolor.Image, SkinColors.Color_ButtonIcon, Button15.BackColor, 0)
            End If
        Next
        ControlCollection.Clear()
        ' Storing the new icon color lets the next call match the pixels painted in this one.
        SkinColors.Color_ButtonIcon = Button15.BackColor
        ' Update Skin Textbox
        TextBox_Skin.Text = ""
        ' Each line is the swatch caption, five spaces, Color.ToString (for example "Color
        ' [Red]"), and a suffix of "color", except swatches 4, 11 and 12, which get "line".
        TextBox_Skin.AppendText(Button1.Text & Space(5) & Button1.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button2.Text & Space(5) & Button2.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button3.Text & Space(5) & Button3.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button4.Text & Space(5) & Button4.BackColor.ToString & "line" & vbNewLine)
        TextBox_Skin.AppendText(Button5.Text & Space(5) & Button5.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button6.Text & Space(5) & Button6.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button7.Text & Space(5) & Button7.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button8.Text & Space(5) & Button8.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button9.Text & Space(5) & Button9.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button10.Text & Space(5) & Button10.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button11.Text & Space(5) & Button11.BackColor.ToString & "line" & vbNewLine)
        TextBox_Skin.AppendText(Button12.Text & Space(5) & Button12.BackColor.ToString & "line" & vbNewLine)
        TextBox_Skin.AppendText(Button13.Text & Space(5) & Button13.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button14.Text & Space(5) & Button14.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button15.Text & Space(5) & Button15.BackColor.ToString & "color" & vbNewLine)
        ' These case-sensitive replacements reshape the captions. For example, a caption of
        ' "Button Mouse Over" becomes " Mouse Over", then " Over", then " HoverBack". "File "
        ' loses its space, so it joins the next word.
        TextBox_Skin.Text = Replace(TextBox_Skin.Text, "Button", "")
        TextBox_Skin.Text = Replace(TextBox_Skin.Text, "Mouse ", "")
        TextBox_Skin.Text = Replace(TextBox_Skin.Text, "Button", "")
        TextBox_Skin.Text = Replace(TextBox_Skin.Text, "Over", "HoverBack")
        TextBox_Skin.Text = Replace(TextBox_Skin.Text, "File ", "File")
        TextBox_Skin.Text = Replace(TextBox_Skin.Text, "File ", "File")

        ' Update Skin Color
        SkinColors.SkinColor_Update(My.Forms.FrmMain)
    End Sub

    ''' <summary>
    ''' The reverse of UpdateSkin's first block: it fills the swatches from SkinColors and leaves
    ''' FrmMain and its icons alone.
    ''' </summary>
    Private Sub LoadSkin()
        Button1.BackColor = SkinColors.Color_Button
        Button2.BackColor = SkinColors.Color_ButtonText
        Button3.BackColor = SkinColors.Color_ButtonDisable
        Button4.BackColor = SkinColors.Color_ButtonBorder
        Button5.BackColor = SkinColors.Color_ButtonMouseOver
        Button6.BackColor = SkinColors.Color_ButtonMouseDown
        Button7.BackColor = SkinColors.Color_ButtonSelected
        Button8.BackColor = SkinColors.Color_Form
        Button9.BackColor = SkinColors.Color_MenuStrip
        Button10.BackColor = SkinColors.Color_MenuStripText
        Button11.BackColor = SkinColors.Color_FileList
        Button12.BackColor = SkinColors.Color_FileListInfoBar
        Button13.BackColor = SkinColors.Color_FileList_RowBackColor
        Button14.BackColor = SkinColors.Color_FileList_RowBackColorHover
        ' Button15 is filled from the current icon color, which UpdateSkin later treats as the
        ' color to replace.
        Button15.BackColor = SkinColors.Color_ButtonIcon

        ' This listing and its replacements duplicate those in UpdateSkin, so a format change must
        ' be made in both places to keep the text the same after load and after an edit.
        TextBox_Skin.Text = ""
        TextBox_Skin.AppendText(Button1.Text & Space(5) & Button1.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button2.Text & Space(5) & Button2.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button3.Text & Space(5) & Button3.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button4.Text & Space(5) & Button4.BackColor.ToString & "line" & vbNewLine)
        TextBox_Skin.AppendText(Button5.Text & Space(5) & Button5.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button6.Text & Space(5) & Button6.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button7.Text & Space(5) & Button7.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button8.Text & Space(5) & Button8.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button9.Text & Space(5) & Button9.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button10.Text & Space(5) & Button10.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button11.Text & Space(5) & Button11.BackColor.ToString & "line" & vbNewLine)
        TextBox_Skin.AppendText(Button12.Text & Space(5) & Button12.BackColor.ToString & "line" & vbNewLine)
        TextBox_Skin.AppendText(Button13.Text & Space(5) & Button13.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button14.Text & Space(5) & Button14.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.AppendText(Button15.Text & Space(5) & Button15.BackColor.ToString & "color" & vbNewLine)
        TextBox_Skin.Text = Replace(TextBox_Skin.Text, "Button", "")
        TextBox_Skin.Text = Replace(TextBox_Skin.Text, "Mouse ", "")
        TextBox_Skin.Text = Replace(TextBox_Skin.Text, "Button", "")
        TextBox_Skin.Text = Replace(TextBox_Skin.Text, "Over", "HoverBack")
        TextBox_Skin.Text = Replace(TextBox_Skin.Text, "File ", "File")
        TextBox_Skin.Text = Replace(TextBox_Skin.Text, "File ", "File")
    End Sub

#End Region

End Class
