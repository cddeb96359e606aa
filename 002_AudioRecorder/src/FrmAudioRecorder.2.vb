' Declares the form's two combo boxes, stop button, volume track bar, spectrum label and five
' timers as WithEvents fields, so class methods with Handles clauses get their events. Assigning a
' new object to one of these fields moves those handlers to that object.
Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

    Private WithEvents ComboBox_InputChannels As System.Windows.Forms.ComboBox
    Private WithEvents ComboBox_InputDevices As System.Windows.Forms.ComboBox
    Private WithEvents Button_Stop As System.Windows.Forms.Button
    Private WithEvents Timer_GetStatus As System.Windows.Forms.Timer
    Private WithEvents Timer_RecorderReady As System.Windows.Forms.Timer
    Private WithEvents TrackBar_Volume As System.Windows.Forms.TrackBar
    Private WithEvents Timer_CheckInputDevices As System.Windows.Forms.Timer
    Private WithEvents Label_Spectrum As System.Windows.Forms.Label
    Private WithEvents Timer_PlaybackPosition As System.Windows.Forms.Timer
    Private WithEvents Timer_Reload As System.Windows.Forms.Timer
End Class
