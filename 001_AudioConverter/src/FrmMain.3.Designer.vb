Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_ProgressMessage As Windows.Forms.Label
    Friend WithEvents Panel_TotalProgressMain As Windows.Forms.Panel
    Friend WithEvents Panel_TotalProgress As Windows.Forms.Panel
    Friend WithEvents Panel_Progress As Windows.Forms.Panel
    Friend WithEvents Timer_Elapsed As Windows.Forms.Timer
    Friend WithEvents Label_TotalProgressPercent As System.Windows.Forms.Label
    Friend WithEvents Label_FileListTotal As System.Windows.Forms.Label
    Friend WithEvents Button_FileListSetting As System.Windows.Forms.Button
    Friend WithEvents Timer_Progress As System.Windows.Forms.Timer
    Friend WithEvents Button_Preferences As System.Windows.Forms.Button
    Friend WithEvents ToolTip_Main As ToolTip
    Friend WithEvents Panel_DragFile As Panel
    Friend WithEvents Button_AddMusic As Button
    Friend WithEvents StripMenu_Duplicate As ToolStripMenuItem
    Friend WithEvents StripMenu_Play As ToolStripMenuItem
    Friend WithEvents StripMenu_RenameAll As ContextMenuStrip
    Friend WithEvents StripMenu_CapitalizeEachWord As ToolStripMenuItem
    Friend WithEvents StripMenu_SentenceCase As ToolStripMenuItem
    Friend WithEvents StripMenu_Lowercase As ToolStripMenuItem
    Friend WithEvents StripMenu_UPPERCASE As ToolStripMenuItem
    Friend WithEvents StripMenu_Numbers123 As ToolStripMenuItem
    Friend WithEvents Line_1 As ToolStripSeparator
    Friend WithEvents StripMenu_AddBeforeName As ToolStripMenuItem
End Class
