' Declares part of a Windows Forms window class: its Dispose override, the control fields it
' exposes with events, and private fields that track CD media state, metadata availability and
' ripping progress. The constructor builds the controls through InitializeComponent, and Dispose
' releases the component container before handing off to the base form.
Imports System.Threading
Imports System.ComponentModel

Imports System.Windows.Forms
Imports System.Threading.Thread
Imports System.Media.SystemSounds

Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if releasing the component container
        ' throws.
        Try
            ' components stays Nothing when no container was created, so this check avoids a null
            ' dereference.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so handler methods can attach through Handles clauses; each field is
    ''' Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents Label_Title_Panel2 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label_YearValue As System.Windows.Forms.TextBox
    Friend WithEvents Label_AlbumValue As System.Windows.Forms.TextBox
    Friend WithEvents Label_AuthorValue As System.Windows.Forms.TextBox
    Friend WithEvents Button_Back2 As System.Windows.Forms.Button
    Friend WithEvents Button_Close As System.Windows.Forms.Button
    Friend WithEvents Panel_Finished As System.Windows.Forms.Panel
    Friend WithEvents Label_Done As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button_OpenFolder As System.Windows.Forms.Button
    Friend WithEvents Panel_Output As System.Windows.Forms.Panel
    Friend WithEvents ComboBox_OutputFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label_ConvertTo As System.Windows.Forms.Label
    Friend WithEvents TextBox_OutputPath As System.Windows.Forms.TextBox
    Friend WithEvents Button_OutputBrowse As System.Windows.Forms.Button
    Friend WithEvents Label_Output As System.Windows.Forms.Label
    Friend WithEvents Button_Convert As System.Windows.Forms.Button
    Friend WithEvents Button_OpenOutput As System.Windows.Forms.Button

    Private FormIsLoaded As Boolean = False

    ''' <summary>
    ''' Field initializers run before the constructor body, so the recorder exists before
    ''' InitializeComponent is called.
    ''' </summary>
    Private AudioSoundRecorder1 As New AudioSoundRecorder.AudioSoundRecorder

    ''' <summary>
    ''' A new form starts by assuming no disc is present, no metadata is available and no rip is in
    ''' progress, with all counters at zero.
    ''' </summary>
    Dim CD_Status As AudioSoundRecorder.enumCdStatus = AudioSoundRecorder.enumCdStatus.nomedia
    Dim m_bCddbInfoAvailable As Boolean = False

    Dim CD_RippingStatus As RippingStatus = RippingStatus.RippingIdle
    Dim CD_RippingStopped As Boolean = False

    Dim TotalTrackSelected As Integer = 0
    Dim CurrentTrackRipping As Integer = 0

    Dim TotalTrackSelectedList As String = ""
    Dim TotalProgressPercent As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because those fields are
    ''' Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
