Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.Management

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Events/Methods"

#Region "Buttons"

#Region "Main"


#End Region

#End Region

#End Region

End Class
