' Declares the controls, timers and menu items of the audio recorder form, along with state for a
' wave editor, the recorder engine, the VU-meter and spectrum window handles, the recording
' format, and a saved flag. The constructor creates the controls through InitializeComponent.
' Dispose releases the component container and then the base form.
Imports System.ComponentModel
Imports AudioSoundEditor
Imports AudioSoundRecorder
Imports System.Drawing.Drawing2D
Imports System.Management
Imports System.Media

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

#Region "Fields"
#Region "Components"
    Friend WithEvents Button_Rec                       As Button
    Friend WithEvents Label_InputDevices               As Label
    Friend WithEvents Label_ChannelVolume              As Label
    Friend WithEvents CheckBox_DiscardSilence          As CheckBox
    Friend WithEvents Timer_Blink                      As Timer
    Friend WithEvents Panel_Top                        As Panel
    Friend WithEvents Button_Setting                   As Button
    Friend WithEvents ToolTip1                         As ToolTip
    Friend WithEvents Panel_Wave                       As Panel
    Friend WithEvents Timer_RefreshWave                As Timer
    Friend WithEvents Label_PlaybackPosition           As Label
    Friend WithEvents Button_Play                      As Button
    Friend WithEvents Panel_WaveControl                As Panel
    Friend WithEvents Label_Player_Start               As Label
    Friend WithEvents Timer_EnDis                      As Timer
    Friend WithEvents Timer_SetupRecorder              As Timer
    ''' <summary>
    ''' Holds the designer-created components that Dispose releases; it stays Nothing when none were
    ''' added.
    ''' </summary>
    Private components                                 As IContainer
    Friend WithEvents Panel_Black                      As Panel
    Friend WithEvents RecordToolStripMenuItem          As ToolStripMenuItem
    Friend WithEvents Record_MenuItem1                 As ToolStripMenuItem
    Friend WithEvents Record_MenuItem2                 As ToolStripMenuItem
    Friend WithEvents Panel_Bottom                     As Panel
    Friend WithEvents TableLayoutPanel_VU              As TableLayoutPanel
    Friend WithEvents TableLayoutPanel1                As TableLayoutPanel
#End Region 'Components
    Dim FormIsLoaded As Boolean
    Dim WaveEditor As WaveEditorControl
    Dim WaveEditor_Current As AudioSoundEditor.AudioSoundEditor
    Dim BeforeEditing_BeginViewRangeInMs As Integer = 0
    Dim BeforeEditing_EndViewRangeInMs As Integer = -1
    Dim ExportedFile As String = ""
    Dim ExportedFileDone As Boolean = False
    ''' <summary>
    ''' The recorder engine is created once along with the form, and ReadOnly keeps this reference
    ''' fixed for the form's lifetime.
    ''' </summary>
    ReadOnly AudioRecorder As AudioSoundRecorder.AudioSoundRecorder = New AudioSoundRecorder.AudioSoundRecorder
    ''' <summary>
    ''' The device total starts at -1 rather than 0. The array bounds are upper indices, so the
    ''' spectrum array holds 49 handles (0 to 48) and the bands buffer holds 64 values (0 to 63).
    ''' </summary>
    Dim REC_TotalSoundDevices As Integer = -1,
        REC_TotalInputDevices As Integer = 0,
        REC_hWndVuMeterLeft,
        REC_hWndVuMeterRight As IntPtr,
        REC_hWndSpectrumBands() As IntPtr = New IntPtr(48) {},
        REC_BandsBuffer() As Int16 = New Int16(63) {}

    ReadOnly REC_Button_Color As Color = Color.Red
    Dim BlinkValue As Boolean = True


    Dim _SampleRate             As Integer
    Dim _Channels               As Int16
    Dim _BitDepth               As Int16
    Dim _FileName               As String

    Dim RecordFileIsSaved As Boolean = True
#End Region 'Fields

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field is Nothing until
    ''' it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The Finally block ensures MyBase.Dispose runs even if releasing the components throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing is True) and
            ' only when it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
