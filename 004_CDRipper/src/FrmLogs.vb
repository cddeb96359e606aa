''' <summary>
''' Declares a class whose body adds no members or behaviour of its own.
''' </summary>
Public Class FrmLogs

End Class
