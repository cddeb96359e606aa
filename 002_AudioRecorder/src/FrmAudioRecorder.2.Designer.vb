Partial Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_SelectionEnd As System.Windows.Forms.Label
    Friend WithEvents Label_SelectionStart As System.Windows.Forms.Label
    Friend WithEvents Label_Player_End As System.Windows.Forms.Label
    Friend WithEvents Edit_SelectionEnd As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Edit_SelectionStart As System.Windows.Forms.MaskedTextBox

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Button_Open_Recording_ControlPanel As System.Windows.Forms.Button
    Friend WithEvents Button_Save As System.Windows.Forms.Button
    Private WithEvents ComboBox_OutputCBR As System.Windows.Forms.ComboBox
    Private WithEvents ComboBox_InputFormats As System.Windows.Forms.ComboBox
    Friend WithEvents Button_SelectAll As System.Windows.Forms.Button
    Friend WithEvents Button_RemoveSelection As System.Windows.Forms.Button
    Friend WithEvents Button_RemoveSilence As System.Windows.Forms.Button
    Friend WithEvents Button_Amplify As System.Windows.Forms.Button
    Friend WithEvents Button_Delete As System.Windows.Forms.Button
    Friend WithEvents Button_Paste As System.Windows.Forms.Button
    Friend WithEvents Button_Copy As System.Windows.Forms.Button
    Friend WithEvents Button_Rec_Options As System.Windows.Forms.Button
    Friend WithEvents Button_Undo As System.Windows.Forms.Button
End Class
