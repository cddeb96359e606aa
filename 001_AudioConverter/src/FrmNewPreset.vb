''' <summary>
''' Asks the name of a new equalizer preset (FrmEdit): OK with a name in TextBox_Name, or Cancel.
''' </summary>
Public Class FrmNewPreset
    Inherits Form

    ''' <summary>
    ''' MaxLength caps a typed name at 50 characters. The caller reads Text as typed, surrounding
    ''' spaces included, because only the enabling test trims it.
    ''' </summary>
    Friend WithEvents TextBox_Name As New TextBox With {.Location = New Point(12, 32), .Width = 260, .MaxLength = 50}
    Private ReadOnly Label_Name As New Label With {.Location = New Point(12, 10), .AutoSize = True}
    ''' <summary>
    ''' OK starts disabled. Its DialogResult closes a modal dialog with OK when it is clicked.
    ''' </summary>
    Friend WithEvents Button_OK As New Button With {.Location = New Point(116, 66), .DialogResult = DialogResult.OK, .Enabled = False}
    Private ReadOnly Button_Cancel As New Button With {.Location = New Point(197, 66), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(284, 101)
        Me.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Preset
        Label_Name.Text = My.Resources.GlobalString.FrmNewPreset_FrmNewPreset_Load_Name & ":"
        Button_OK.Text = My.Resources.GlobalString.frmDVDSelectMenu_frmDVDSelectMenu_Load_OK
        Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
        Me.Controls.AddRange({Label_Name, TextBox_Name, Button_OK, Button_Cancel})
        ' Enter presses OK and Escape presses Cancel, which closes the dialog with Cancel.
        Me.AcceptButton = Button_OK
        Me.CancelButton = Button_Cancel
    End Sub

    Private Sub TextBox_Name_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Name.TextChanged
        ' A name made only of spaces keeps OK disabled, because "   " trims to "".
        Button_OK.Enabled = Trim(TextBox_Name.Text) <> ""
    End Sub
End Class
