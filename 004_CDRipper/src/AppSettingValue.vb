' Names the code calls that no file of the part held: the application's name, a log text, and the
' joining of the title with the licence notice.
Module AppSettingValue
    Public ReadOnly AppName As String = My.Application.Info.ProductName
End Module

Module Messages
    Public Const AnErrorOccurredInSubFunctionMsg As String = " - an error occurred in a sub function"
End Module

Module StringTools
    ''' <summary>
    ''' Joins Text, with Part taken out of it, and Addition, separated by Separator.
    ''' </summary>
    Function AjustCoupleofStringLenth(Text As String, Part As String, Addition As String, Separator As String) As String
        Return Trim(Replace(Text, Part, "", 1, 1)) & Separator & Addition
    End Function
End Module
