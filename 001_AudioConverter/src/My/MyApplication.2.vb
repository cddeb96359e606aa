' Adds a version string to the application object and marks debug builds with a test suffix.
Imports System.ComponentModel
Imports System.Security.Principal

Namespace My

Partial Friend Class MyApplication
    Public ReadOnly Property Ver() As String
        Get
#If DEBUG Then
            Return My.Application.Info.Version.ToString & " " & "-------- For Test --------"
#End If
            Return My.Application.Info.Version.ToString
        End Get
    End Property

End Class
End Namespace
