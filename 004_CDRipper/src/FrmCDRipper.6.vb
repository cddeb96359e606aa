' Nests two enums in the form, one for ripping progress states and one for disc-status outcomes.
Imports System.Resources
Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

    'list of CdRipping status
    Public Enum RippingStatus
        RippingIdle = 0
        RippingStarted = 1
        RippingStopped = 2
        RippingCompleted = 3
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so an unassigned DiscInfoType value is 0, which matches no named
    ''' member.
    ''' </summary>
    Public Enum DiscInfoType
        Disc_Empty = 1
        Disc_Error = 2
        Disc_ReadyNoCDDB = 3
    End Enum

End Class
