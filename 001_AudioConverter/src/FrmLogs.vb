''' <summary>
''' Lets the user edit the program's skin colors through fifteen swatch buttons and shows them as a
''' text string, next to a log text box and a box whose text can be sent to FileList. On Load,
''' LoadSkin copies the shared SkinColors fields into the swatches' BackColor and builds the skin
''' string. Clicking any swatch opens a ColorDialog. On OK the swatch takes the new color, and
''' UpdateSkin copies every swatch back into SkinColors, recolors icons on FrmMain's buttons,
''' rebuilds the string and then calls SkinColors.SkinColor_Update(FrmMain). The swatches are the
''' editing copy, and SkinColors holds the shared values.
''' </summary>
Public Class FrmLogs
    Private Sub Button_Clear_Click(sender As Object, e As EventArgs) Handles Button_Clear.Click
        Me.TextBox_ConversionLog.Text = ""
    End Sub
    ''' <summary>
    ''' One handler serves all fifteen swatches. Because sender is used late-bound, BackColor is
    ''' read from and written to whichever button was clicked. The dialog opens on that button's
    ''' current color, and cancelling leaves both the swatch and the skin unchanged.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click _
        , Button2.Click, Button9.Click, Button8.Click, Button10.Click, Button11.Click, Button12.Click, Button15.Click, Button13.Click, Button14.Click, Button1.Click
        With New ColorDialog
            .Color = sender.BackColor
            .FullOpen = True
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                sender.BackColor = .Color
                UpdateSkin()
            End If
        End With
    End Sub
    Private Sub FrmLogs_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Load runs before the form is first shown, so the swatches already hold the SkinColors
        ' values when the user first sees them.
        LoadSkin()
    End Sub
    Private Sub UpdateSkin()

        ' Each swatch maps to one SkinColors field, the reverse of the mapping in LoadSkin.
        ' Button15 is handled further down because the icon recolor still needs the old icon
        ' color.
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


        Dim FoundControls As New List(Of Control)
        ' Walks FrmMain's controls recursively and collects buttons into FoundControls. Four named
        ' buttons are skipped and keep their images. Every other button's image goes through
        ' ReplaceImageColor twice, once with the original icon color and once with the current
        ' icon color, each time with Button15's new color as the target.
        For Each item As Button In SkinColors.FindControlRecursive(FoundControls, FrmMain, GetType(Button))
            If item.Name <> "Button_GlobalVolume_Mute" And item.Name <> "Button_AdjustSynchro_Original" And item.Name <> "Button_AdjustSynchro_Test2" And item.Name <> "Button_AdjustSynchro_Zero" Then
                item.Image = MediaTools.ReplaceImageColor(item.Image, SkinColors.Color_ButtonIconOriginal, Button15.BackColor, 0)
                item.Image = MediaTools.ReplaceImageColor(item.Image, SkinColors.Color_ButtonIcon, Button15.BackColor, 0)
            End If
        Next
        ' The list only collects results for the search, so it is emptied once the loop ends.
        FoundControls.Clear()


        ' This must stay after the loop. The second ReplaceImageColor call reads Color_ButtonIcon
        ' and would receive the new color instead of the previous one if this assignment came
        ' first.
        SkinColors.Color_ButtonIcon = Button15.BackColor

        'Make skin string
        Me.TextBox_Skin.Text = ""
        ' Each entry is the swatch's Text, five spaces, Color.ToString and a tab. A color built
        ' from ARGB values prints as Color [A=255, R=10, G=20, B=30], and a named one as Color
        ' [Red]. Button4's entry follows Button10 here, while LoadSkin places it after Button3.
        Me.TextBox_Skin.AppendText(Button1.Text & Space(5) & Button1.BackColor.ToString & vbTab) 'Background color
        Me.TextBox_Skin.AppendText(Button8.Text & Space(5) & Button8.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button9.Text & Space(5) & Button9.BackColor.ToString & vbTab) 'Background color MenuStrip
        Me.TextBox_Skin.AppendText(Button10.Text & Space(5) & Button10.BackColor.ToString & vbTab) 'Text color MenuStrip
        Me.TextBox_Skin.AppendText(Button4.Text & Space(5) & Button4.BackColor.ToString & vbTab) 'Buttons border color
        Me.TextBox_Skin.AppendText(Button2.Text & Space(5) & Button2.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button3.Text & Space(5) & Button3.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button5.Text & Space(5) & Button5.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button6.Text & Space(5) & Button6.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button7.Text & Space(5) & Button7.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button11.Text & Space(5) & Button11.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button12.Text & Space(5) & Button12.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button13.Text & Space(5) & Button13.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button14.Text & Space(5) & Button14.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button15.Text & Space(5) & Button15.BackColor.ToString & vbTab)

        ' Strips these type-name substrings from the text. In each group the CustomColor form is
        ' removed before the shorter ColorDialog+C. That shorter text also matches the start of
        ' ColorDialog+CustomColor, so running it first would leave ustomColor behind.
        Me.TextBox_Skin.Text = Replace(Me.TextBox_Skin.Text, "Microsoft.VisualBasic.Compatibility." & "ColorDialog+G", "")
        Me.TextBox_Skin.Text = Replace(Me.TextBox_Skin.Text, "Microsoft.VisualBasic.Compatibility." & "ColorDialog+CustomColor", "")
        Me.TextBox_Skin.Text = Replace(Me.TextBox_Skin.Text, "Microsoft.VisualBasic.Compatibility." & "ColorDialog+C", "")
        Me.TextBox_Skin.Text = Replace(Me.TextBox_Skin.Text, "System.Windows.Forms." & "ColorDialog+CustomColor", "")
        Me.TextBox_Skin.Text = Replace(Me.TextBox_Skin.Text, "System.Windows.Forms." & "ColorDialog+G", "")
        Me.TextBox_Skin.Text = Replace(Me.TextBox_Skin.Text, "System.Windows.Forms." & "ColorDialog+C", "")




        ' Runs last so that SkinColors already holds every new value, including the icon color,
        ' when FrmMain is updated.
        SkinColors.SkinColor_Update(FrmMain)

    End Sub
    Private Sub LoadSkin()

        ' Copies the shared skin colors into the swatches so the dialog opens on the current
        ' values. FrmMain and button images are not touched here.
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
        Button15.BackColor = SkinColors.Color_ButtonIcon

        ' Builds the same kind of skin string as UpdateSkin and strips the same substrings in the
        ' same order, for the same reason.
        Me.TextBox_Skin.Text = ""
        Me.TextBox_Skin.AppendText(Button1.Text & Space(5) & Button1.BackColor.ToString & vbTab) 'Background color
        Me.TextBox_Skin.AppendText(Button8.Text & Space(5) & Button8.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button9.Text & Space(5) & Button9.BackColor.ToString & vbTab) 'Background color MenuStrip
        Me.TextBox_Skin.AppendText(Button10.Text & Space(5) & Button10.BackColor.ToString & vbTab) 'Text color MenuStrip
        Me.TextBox_Skin.AppendText(Button2.Text & Space(5) & Button2.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button3.Text & Space(5) & Button3.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button4.Text & Space(5) & Button4.BackColor.ToString & vbTab) 'Buttons border color
        Me.TextBox_Skin.AppendText(Button5.Text & Space(5) & Button5.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button6.Text & Space(5) & Button6.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button7.Text & Space(5) & Button7.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button11.Text & Space(5) & Button11.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button12.Text & Space(5) & Button12.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button13.Text & Space(5) & Button13.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button14.Text & Space(5) & Button14.BackColor.ToString & vbTab)
        Me.TextBox_Skin.AppendText(Button15.Text & Space(5) & Button15.BackColor.ToString & vbTab)

        Me.TextBox_Skin.Text = Replace(Me.TextBox_Skin.Text, "Microsoft.VisualBasic.Compatibility." & "ColorDialog+G", "")
        Me.TextBox_Skin.Text = Replace(Me.TextBox_Skin.Text, "Microsoft.VisualBasic.Compatibility." & "ColorDialog+CustomColor", "")
        Me.TextBox_Skin.Text = Replace(Me.TextBox_Skin.Text, "Microsoft.VisualBasic.Compatibility." & "ColorDialog+C", "")
        Me.TextBox_Skin.Text = Replace(Me.TextBox_Skin.Text, "System.Windows.Forms." & "ColorDialog+CustomColor", "")
        Me.TextBox_Skin.Text = Replace(Me.TextBox_Skin.Text, "System.Windows.Forms." & "ColorDialog+G", "")
        Me.TextBox_Skin.Text = Replace(Me.TextBox_Skin.Text, "System.Windows.Forms." & "ColorDialog+C", "")

    End Sub
    Private Sub Button_ReplaceFileData_Click(sender As Object, e As EventArgs) Handles Button_ReplaceFileData.Click
        ' Hands the file-info text to FileList.SetFileData with 0 as the first argument. The text
        ' is passed as it stands, with no check here.
        FileList.SetFileData(0, Me.TextBox_FileInfo.Text)
    End Sub


End Class
