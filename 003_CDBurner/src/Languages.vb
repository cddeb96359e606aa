' The texts that AdjustDpiScale (Classes.vb) adds to its log lines.
Namespace Languages.Language
    Module LangTable
        Public ErrorDpiImage As String = " (Can not adjust the image to the DPI scale)"

        Function ErrorImageSize(ByVal Width As String, ByVal Height As String, ByVal PreserveAspectRatio As String) As String
            Return " (Can not resize the image to " & Width & "x" & Height & ", preserve aspect ratio: " & PreserveAspectRatio & ")"
        End Function
    End Module
End Namespace
