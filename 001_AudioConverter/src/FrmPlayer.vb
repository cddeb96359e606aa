''' <summary>
''' Plays the selected row of the file list (FileList_SelectedItemIndex) in a window of its own
''' with the PlayerControl (mplayer); closing the window stops it.
''' </summary>
Public Class FrmPlayer
    Inherits Form

    Private ReadOnly PlayCanvas As New PictureBox With {.Dock = DockStyle.Fill, .BackColor = Color.Black}
    Private Player As PlayerControl

    Public Sub New()
        Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_PlayMenu
        Me.ClientSize = New Size(640, 360)
        Me.StartPosition = FormStartPosition.CenterParent
        ' KeyPreview lets the Escape key reach the form even though the canvas fills it.
        Me.KeyPreview = True
        Me.Controls.Add(PlayCanvas)
    End Sub

    ''' <summary>
    ''' Runs each time the form becomes visible and returns at once on hiding. A failure is logged,
    ''' and the window stays open with a black canvas.
    ''' </summary>
    Private Sub FrmPlayer_Shown(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Try
            Me.Text = FileList.GetTitle(CInt(FileList_SelectedItemIndex))
            Player = New PlayerControl(PlayCanvas)
            ' Playback starts only when Load reports that the file data was taken.
            If Player.Load(FileList.GetFileData(CInt(FileList_SelectedItemIndex))) Then Player.Play()
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (FrmPlayer_Shown)", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FrmPlayer_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmPlayer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The player is stopped before it is disposed. Setting it to Nothing makes a later close
        ' skip this step.
        If Player IsNot Nothing Then
            Player.StopPlayer()
            Player.Dispose()
            Player = Nothing
        End If
    End Sub
End Class
