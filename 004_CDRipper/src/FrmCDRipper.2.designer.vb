Partial Class FrmCDRipper
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox_CDROM As System.Windows.Forms.ComboBox
    Friend WithEvents Panel_CDInfo As System.Windows.Forms.Panel
    Friend WithEvents Label_Drive As System.Windows.Forms.Label
    Friend WithEvents Button_Eject As System.Windows.Forms.Button
    Private WithEvents ListView_CdTracks As System.Windows.Forms.ListView
    Private WithEvents columnIndex1 As System.Windows.Forms.ColumnHeader
    Private WithEvents columnDuration1 As System.Windows.Forms.ColumnHeader
    Private WithEvents columnTitle1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer_Startup As System.Windows.Forms.Timer
    Friend WithEvents Label_Author As System.Windows.Forms.Label
    Friend WithEvents Label_Album As System.Windows.Forms.Label
    Friend WithEvents Label_Year As System.Windows.Forms.Label
    Friend WithEvents Label_Genre As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Genre As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel_Steps As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button_Step3 As System.Windows.Forms.Button
    Friend WithEvents Button_Step2 As System.Windows.Forms.Button
    Friend WithEvents Button_Step1 As System.Windows.Forms.Button
    Friend WithEvents Label_SelectStep3 As System.Windows.Forms.Label
    Friend WithEvents Label_SelectStep2 As System.Windows.Forms.Label
    Friend WithEvents Label_SelectStep1 As System.Windows.Forms.Label
    Friend WithEvents Panel_Step1 As System.Windows.Forms.Panel
    Friend WithEvents Panel_Step2 As System.Windows.Forms.Panel
    Friend WithEvents Panel_Step3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox_CD As System.Windows.Forms.PictureBox
    Friend WithEvents Label_Title_Panel1 As System.Windows.Forms.Label
    Friend WithEvents Button_Next1 As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel_Drive As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel_Progress As System.Windows.Forms.Panel
    Friend WithEvents Label_TrackName As System.Windows.Forms.Label
    Friend WithEvents Label_ProgressPercent As System.Windows.Forms.Label
    Friend WithEvents ProgressBar_Rip As System.Windows.Forms.ProgressBar
    Friend WithEvents Button_Stop As System.Windows.Forms.Button
    Friend WithEvents Button_Next2 As System.Windows.Forms.Button
    Friend WithEvents Label_Title_Panel3 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Tracks As System.Windows.Forms.CheckBox
End Class
