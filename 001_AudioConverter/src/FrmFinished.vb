' A dialog shown after a job ends. A caller sets ShowPath, FinalMessage and ShowOpenFolderButton
' before showing it, and Load applies them to the label and the open button. The open button hands
' ShowPath to an external program picked by its type, then closes the form. Failures are logged
' instead of raised.
Imports System.IO

Public Class FrmFinished
    Public ShowPath As String
    Public FinalMessage As String = ""
    Public ShowOpenFolderButton As Boolean = True

    Private Sub FrmFinished_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Dispose runs only when the close reason is UserClosing; any other close reason skips it.
        If e.CloseReason = CloseReason.UserClosing Then
            Call Me.Dispose()
        End If
    End Sub

    Private Sub FrmFinished_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Call Me.Close()
        End If
    End Sub

    Private Sub Button_OpenFolder_Click(sender As Object, e As EventArgs) Handles Button_OpenFolder.Click
        Try
            ' The Directory flag decides whether a folder or a file is opened. GetAttributes
            ' throws for a missing path, so that case ends in the Catch.
            If (File.GetAttributes(ShowPath) And FileAttributes.Directory) = FileAttributes.Directory Then
                Call Process.Start("xdg-open", ShowPath)
            Else
                ' A text file (a log) opens in the text editor; any other file (a merged output)
                ' with the desktop's program for it.
                If Path.GetExtension(ShowPath) = ".txt" Then
                    Call Process.Start("notepad.exe", "" & ShowPath)
                Else
                    Call Process.Start("xdg-open", ShowPath)
                End If
            End If
            Call Me.Close()
        Catch ex As Exception
            ' The error is logged and the dialog still closes, so it never stays open after a
            ' failed launch.
            MainModule.LogsForm_Add(ex.Message & ";", MainModule.LogsSection.ErrorMsg)
            Call Me.Close()
        End Try
    End Sub

    Private Sub Button_Close_Click(sender As Object, e As EventArgs) Handles Button_Close.Click
        Call Me.Close()
    End Sub

    Private Sub FrmFinished_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An empty FinalMessage falls back to the default completion text.
        If Not FinalMessage = "" Then
            Label_Message.Text = FinalMessage
        Else
            Label_Message.Text = My.Resources.GlobalString.FrmFinished_FrmFinished_Load_ConversionIsCompleted
        End If

        Button_OpenFolder.Visible = ShowOpenFolderButton
        Button_OpenFolder.Text = My.Resources.GlobalString.FrmFinished_FrmFinished_Load_OpenOutputFolder
        Button_Close.Text = My.Resources.GlobalString.FrmFinished_FrmFinished_Load_Close

        AdjustDpiScale.AdjustPictureBoxDpiScale(PictureBox_Sign)
    End Sub

End Class
