Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents StripMenu_AddAfterName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StripMenu_Replace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Line_2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StripMenu_ResetAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenu_FinalActions As ContextMenuStrip
    Friend WithEvents StripMenu_FinalAction_DoNothing As ToolStripMenuItem
    Friend WithEvents StripMenu_FinalAction_CloseApp As ToolStripMenuItem
    Friend WithEvents StripMenu_FinalAction_PlaySound As ToolStripMenuItem
    Friend WithEvents StripMenu_FinalAction_Shutdown As ToolStripMenuItem
    Friend WithEvents TableLayoutPanel_Percent As TableLayoutPanel
End Class
