Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button_Output5 As System.Windows.Forms.Button
    Friend WithEvents Button_Output7 As System.Windows.Forms.Button
    Friend WithEvents Button_Output6 As System.Windows.Forms.Button
    Friend WithEvents Panel_Bottom As System.Windows.Forms.Panel
    Friend WithEvents Timer_CommandLine As System.Windows.Forms.Timer
    Friend WithEvents NameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel_FileListMainInfo As System.Windows.Forms.Panel
    Friend WithEvents Button_FileListRemoveAll As System.Windows.Forms.Button
    Friend WithEvents Panel_Convert As System.Windows.Forms.Panel
    Friend WithEvents Button_Convert As System.Windows.Forms.Button
    Friend WithEvents Button_Pause As System.Windows.Forms.Button
    Friend WithEvents Button_ConvertMore As System.Windows.Forms.Button
    Friend WithEvents Panel_FileListMain As System.Windows.Forms.Panel
    Friend WithEvents PictureBox_Training1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label_DragInstruction As System.Windows.Forms.Label
    Friend WithEvents Panel_Top As System.Windows.Forms.Panel
    Friend WithEvents Panel_FileList As System.Windows.Forms.Panel
    Friend WithEvents Panel_Out As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button_Search As System.Windows.Forms.Button
    Friend WithEvents Button_Output9 As System.Windows.Forms.Button
    Friend WithEvents Button_AddURL As System.Windows.Forms.Button
    Friend WithEvents Label_ProgressTimeElapsed As System.Windows.Forms.Label

End Class
