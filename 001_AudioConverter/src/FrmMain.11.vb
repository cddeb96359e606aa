' Names the states an output button can be put in: hover, leave, selected, all cleared.
Imports Microsoft.VisualBasic.FileIO

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Public Enum OutButtonEvent As Integer
        MouseEnter = 0
        MouseLeave = 1
        Selected = 2
        DeselectAll = 3
    End Enum

End Class
