' Stand-ins for the code's hidden strings: Module1.bf/bg/bh/bi/bj(Of T)(id) and ENC(id, ENC_KEY)
' look up strings the program keeps encoded. They decode nothing and return the empty value.
' bwn joins a visible description with such a value into a file-dialog filter ("text|pattern").

Module Module1

    Private Function EmptyValue(Of T)() As T
        If GetType(T) Is GetType(String) Then Return CType(CObj(String.Empty), T)
        Return Nothing
    End Function

    Public Function bf(Of T)(ByVal Id As UInteger) As T
        Return EmptyValue(Of T)()
    End Function

    Public Function bg(Of T)(ByVal Id As UInteger) As T
        Return EmptyValue(Of T)()
    End Function

    Public Function bh(Of T)(ByVal Id As UInteger) As T
        Return EmptyValue(Of T)()
    End Function

    Public Function bi(Of T)(ByVal Id As UInteger) As T
        Return EmptyValue(Of T)()
    End Function

    Public Function bj(Of T)(ByVal Id As UInteger) As T
        Return EmptyValue(Of T)()
    End Function

    Public Const ENC_KEY As String = ""

    Public Function ENC(ByVal Id As Long, ByVal Key As String) As String
        Return ""
    End Function

    Public Function bwn(ByVal Description As String, ByVal Pattern As String) As String
        Return Description & "|" & Pattern
    End Function

End Module

''' <summary>
''' The hash the VB and C# compilers emit for a Select Case over strings: FNV-1a, 32 bits, over the
''' UTF-16 chars of the text (ConverterControl.7.vb compares its results with those constants).
''' </summary>
Module q
    Public Function ComputeStringHash(ByVal Text As String) As UInteger
        Dim Hash As UInteger = 2166136261UI
        If Text IsNot Nothing Then
            For Each C As Char In Text
                Hash = CUInt((CULng(Hash Xor CUInt(AscW(C))) * 16777619UL) And &HFFFFFFFFUL)
            Next
        End If
        Return Hash
    End Function
End Module
