' Drives the look of the main form's output strip: hover highlighting, selection and clearing of
' the nine output buttons and the search button. All of it goes through one method keyed by a
' control name and an event kind. Icons are recolored by passing each button's current image to
' MediaTools.ReplaceImageColor and storing the returned image. Each state change is therefore a
' swap from one skin color to another, and it depends on which color the icon carries right now.
' The field OutSelectedButton holds the selected name: the leave handling reads it, and the select
' and deselect handling write it. Errors from any step are caught and sent to the form's log
' instead of being raised.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Output Buttons"

    ''' <summary>
    ''' Name is a control name, which for selection can also be a label or icon name. EventName
    ''' picks one of four branches, and an event value that no Case matches does nothing. Each
    ''' branch reassigns the buttons' Image properties with recolored images, so it relies on the
    ''' icon pixels being in the source color of each swap at that moment.
    ''' </summary>
    Private Sub OutputButtons(ByVal Name As String, ByVal EventName As OutButtonEvent)
        Try
            ' The MouseEnter and MouseLeave branches only recognise the bare names "Output1" to
            ' "Output9" and "Search". Any other name falls through their inner Select and leaves
            ' every button unchanged.
            Select Case EventName
                Case OutButtonEvent.MouseEnter
                    ' Hover swaps the icon from the normal icon color to the original icon color
                    ' and passes 0 as the last argument.
                    Select Case Name
                        Case "Output1"
                            Button_Output1.Image = MediaTools.ReplaceImageColor(Button_Output1.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case "Output2"
                            Button_Output2.Image = MediaTools.ReplaceImageColor(Button_Output2.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case "Output3"
                            Button_Output3.Image = MediaTools.ReplaceImageColor(Button_Output3.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case "Output4"
                            Button_Output4.Image = MediaTools.ReplaceImageColor(Button_Output4.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case "Output5"
                            Button_Output5.Image = MediaTools.ReplaceImageColor(Button_Output5.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case "Output6"
                            Button_Output6.Image = MediaTools.ReplaceImageColor(Button_Output6.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case "Output7"
                            Button_Output7.Image = MediaTools.ReplaceImageColor(Button_Output7.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case "Output8"
                            Button_Output8.Image = MediaTools.ReplaceImageColor(Button_Output8.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case "Output9"
                            Button_Output9.Image = MediaTools.ReplaceImageColor(Button_Output9.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case "Search"
                            Button_Search.Image = MediaTools.ReplaceImageColor(Button_Search.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                    End Select

                ' Leaving is the reverse swap of entering: the original icon color goes back to
                ' the normal icon color.
                Case OutButtonEvent.MouseLeave
                    Select Case Name
                        Case "Output1"
                            ' The selected button keeps its look when the pointer leaves. Only a
                            ' name that differs from the stored selection gets its icon turned
                            ' back, and the comparison is an exact string match against what the
                            ' Selected branch stored.
                            If Name <> OutSelectedButton Then
                                Button_Output1.Image = MediaTools.ReplaceImageColor(Button_Output1.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case "Output2"
                            If Name <> OutSelectedButton Then
                                Button_Output2.Image = MediaTools.ReplaceImageColor(Button_Output2.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case "Output3"
                            If Name <> OutSelectedButton Then
                                Button_Output3.Image = MediaTools.ReplaceImageColor(Button_Output3.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case "Output4"
                            If Name <> OutSelectedButton Then
                                Button_Output4.Image = MediaTools.ReplaceImageColor(Button_Output4.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case "Output5"
                            If Name <> OutSelectedButton Then
                                Button_Output5.Image = MediaTools.ReplaceImageColor(Button_Output5.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case "Output6"
                            If Name <> OutSelectedButton Then
                                Button_Output6.Image = MediaTools.ReplaceImageColor(Button_Output6.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case "Output7"
                            If Name <> OutSelectedButton Then
                                Button_Output7.Image = MediaTools.ReplaceImageColor(Button_Output7.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case "Output8"
                            If Name <> OutSelectedButton Then
                                Button_Output8.Image = MediaTools.ReplaceImageColor(Button_Output8.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case "Output9"
                            If Name <> OutSelectedButton Then
                                Button_Output9.Image = MediaTools.ReplaceImageColor(Button_Output9.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case "Search"
                            If Name <> OutSelectedButton Then
                                Button_Search.Image = MediaTools.ReplaceImageColor(Button_Search.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                    End Select

                Case OutButtonEvent.Selected
                    ' Every child of TableLayoutPanel_Output gets the plain button background, not
                    ' only the ten buttons. For a panel with 12 controls, MaxB is 11 and indices 0
                    ' through 11 are visited. With no children, MaxB is -1 and the loop does not
                    ' run.
                    Dim MaxB As Integer = TableLayoutPanel_Output.Controls.Count - 1
                    Dim CountB As Integer = 0

                    While CountB <= MaxB
                        'Update color
                        TableLayoutPanel_Output.Controls(CountB).BackColor = SkinColors.Color_Button
                        CountB += 1
                    End While

                    'Icon
                    Button_Output1.Image = MediaTools.ReplaceImageColor(Button_Output1.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    ' This reset must come before the selected-color swap below. The clicked
                    ' button is normally still in its hover color, and that later swap only
                    ' replaces the normal icon color. Together these lines also clear the hover
                    ' tint from any other button.
                    Button_Output2.Image = MediaTools.ReplaceImageColor(Button_Output2.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output3.Image = MediaTools.ReplaceImageColor(Button_Output3.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output4.Image = MediaTools.ReplaceImageColor(Button_Output4.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output5.Image = MediaTools.ReplaceImageColor(Button_Output5.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output6.Image = MediaTools.ReplaceImageColor(Button_Output6.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output7.Image = MediaTools.ReplaceImageColor(Button_Output7.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output8.Image = MediaTools.ReplaceImageColor(Button_Output8.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output9.Image = MediaTools.ReplaceImageColor(Button_Output9.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Search.Image = MediaTools.ReplaceImageColor(Button_Search.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)

                    ' The name is stored exactly as passed, so it can be a label or icon name
                    ' instead of the button name. MouseLeave compares against this value, and
                    ' DeselectAll clears it.
                    OutSelectedButton = Name

                    ' Label and icon names map to the same button as the button name, so clicking
                    ' any part of an output entry highlights that entry's button. Each case sets
                    ' the selected icon color and then the selected background, and that
                    ' background survives because the loop above has already finished resetting
                    ' every child.
                    Select Case Name
                        Case "Output1", "Label_Output1", "Icon_Output1"
                            ' After the reset above, this icon is in the normal color, so the swap
                            ' to the selected icon color finds pixels to replace.
                            Button_Output1.Image = MediaTools.ReplaceImageColor(Button_Output1.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output1.BackColor = SkinColors.Color_ButtonSelected
                        Case "Output2", "Label_Output2", "Icon_Output2"
                            Button_Output2.Image = MediaTools.ReplaceImageColor(Button_Output2.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output2.BackColor = SkinColors.Color_ButtonSelected
                        Case "Output3", "Label_Output3", "Icon_Output3"
                            Button_Output3.Image = MediaTools.ReplaceImageColor(Button_Output3.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output3.BackColor = SkinColors.Color_ButtonSelected
                        Case "Output4", "Label_Output4", "Icon_Output4"
                            Button_Output4.Image = MediaTools.ReplaceImageColor(Button_Output4.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output4.BackColor = SkinColors.Color_ButtonSelected
                        Case "Output5", "Label_Output5", "Icon_Output5"
                            Button_Output5.Image = MediaTools.ReplaceImageColor(Button_Output5.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output5.BackColor = SkinColors.Color_ButtonSelected
                        Case "Output6", "Label_Output6", "Icon_Output6"
                            Button_Output6.Image = MediaTools.ReplaceImageColor(Button_Output6.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output6.BackColor = SkinColors.Color_ButtonSelected
                        Case "Output7", "Label_Output7", "Icon_Output7"
                            Button_Output7.Image = MediaTools.ReplaceImageColor(Button_Output7.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output7.BackColor = SkinColors.Color_ButtonSelected
                        Case "Output9", "Label_Output9", "Icon_Output9"
                            Button_Output9.Image = MediaTools.ReplaceImageColor(Button_Output9.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output9.BackColor = SkinColors.Color_ButtonSelected
                        Case "Search"
                            Button_Search.Image = MediaTools.ReplaceImageColor(Button_Search.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Search.BackColor = SkinColors.Color_ButtonSelected
                        ' Button_Output8 is reached only through Case Else. This means "Output8",
                        ' "Label_Output8", "Icon_Output8" and any other name not listed above all
                        ' highlight it, including an empty string.
                        Case Else
                            Button_Output8.Image = MediaTools.ReplaceImageColor(Button_Output8.Image, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output8.BackColor = SkinColors.Color_ButtonSelected
                    End Select

                Case OutButtonEvent.DeselectAll
                    ' Clearing the selection mirrors the first half of the Selected branch: every
                    ' panel child returns to the plain background, and every icon is swapped from
                    ' the original color to the normal icon color. Here 50 is passed as the last
                    ' argument of ReplaceImageColor instead of the 0 used in the other branches.
                    Dim MaxOut As Integer = TableLayoutPanel_Output.Controls.Count - 1
                    Dim Count As Integer = 0

                    While Count <= MaxOut
                        TableLayoutPanel_Output.Controls(Count).BackColor = SkinColors.Color_Button
                        Count += 1
                    End While

                    'Icon
                    Button_Output1.Image = MediaTools.ReplaceImageColor(Button_Output1.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 50)
                    Button_Output2.Image = MediaTools.ReplaceImageColor(Button_Output2.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 50)
                    Button_Output3.Image = MediaTools.ReplaceImageColor(Button_Output3.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 50)
                    Button_Output4.Image = MediaTools.ReplaceImageColor(Button_Output4.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 50)
                    Button_Output5.Image = MediaTools.ReplaceImageColor(Button_Output5.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 50)
                    Button_Output6.Image = MediaTools.ReplaceImageColor(Button_Output6.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 50)
                    Button_Output7.Image = MediaTools.ReplaceImageColor(Button_Output7.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 50)
                    Button_Output8.Image = MediaTools.ReplaceImageColor(Button_Output8.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 50)
                    Button_Output9.Image = MediaTools.ReplaceImageColor(Button_Output9.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 50)
                    Button_Search.Image = MediaTools.ReplaceImageColor(Button_Search.Image, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 50)

                    ' An empty OutSelectedButton matches none of the button names. After a
                    ' deselect, MouseLeave therefore restores the icon of whichever button the
                    ' pointer leaves.
                    OutSelectedButton = ""
            End Select

        Catch ex As Exception
            ' Failures are logged, not rethrown, so buttons may be left partly recolored if an
            ' exception stops a branch midway. The entry joins the exception text, a fixed tag,
            ' the control name, a label and the event value with the default space separator. It
            ' is filed under the error section of the log.
            LogsForm_Add(Join(New String() {ex.ToString, "ErrorMsg_OutputButtons", Name, "Eventname=", EventName}), LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

End Class
