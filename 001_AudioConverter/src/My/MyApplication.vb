' Picks the program's run mode from command-line arguments at startup and reports any unhandled
' exception. The startup handler writes its choice to the shared AppTypeMode value; failures go to
' the message box and to LogsForm_Add.
Imports Microsoft.VisualBasic.ApplicationServices
Namespace My
    Class MyApplication
        Private Sub MyApplication_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup

            ' With no arguments the block is skipped, and AppTypeMode keeps whatever value it
            ' already held.
            If e.CommandLine.Count > 0 Then

            Try

                ' Select the AppTypeMode to determine which form should load and use.
                For Each arg As String In e.CommandLine

                    ' Each argument overwrites the previous choice, so only the last one counts.
                    ' For example, "-ex foo" ends as AppConverter, because "foo" matches neither
                    ' flag.
                    If arg = "-ex" Then
                        AppTypeMode = AppType.AppExtractor
                    ElseIf arg = "-dl" Then
                        AppTypeMode = AppType.AppDownloader
                    Else
                        AppTypeMode = AppType.AppConverter
                    End If
                Next

            Catch ex As Exception
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                LogsForm_Add(ex.Message + vbCrLf, LogsSection.ErrorMsg)
            End Try

            End If

        End Sub

        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' A failed start is shown and logged, then the program ends.
            Console.Error.WriteLine(e.Exception.ToString)
            ' The log gets the full exception text with its stack trace, while the message box
            ' shows only the short message.
            LogsForm_Add(e.Exception.ToString, LogsSection.ErrorMsg)
            MessageBox.Show(e.Exception.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Private Sub MyApplication_StartupNextInstance(sender As Object, e As StartupNextInstanceEventArgs) Handles Me.StartupNextInstance


        End Sub
    End Class
End Namespace
