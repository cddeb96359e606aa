' Shared module state for media tools: per-media screenshot time constants, lookup dictionaries
' that start empty, wait-form fields, and default format and input strings computed once when the
' module initializes.
Partial Module MediaTools
    ''' <summary>
    ''' The three screenshot times differ by source kind: zero for audio, 8 for video, 60 for disc.
    ''' </summary>
    Private Const AudioScreenShot_Time As Double = 0
    Private Const VideoScreenShot_Time As Double = 8
    Private Const DiscScreenShot_Time As Double = 60

#Region "DICTIONARIES"
    ''' <summary>
    ''' Every dictionary here is public and shared module-wide.
    ''' </summary>
    Public Dictionary_LngCultureName As New Dictionary(Of String, String)
    Public Dictionary_Input_Format As New Dictionary(Of String, String)
    Public Dictionary_ID3Tag As New Dictionary(Of String, String)
    Public Dictionary_FilterValue As New Dictionary(Of String, String)
#End Region

#Region "STRING_VARIABLES"
    Public WaitForm_PushedCancel As Boolean = False
    Public WaitForm_ShowedForm As Form
    Public AudioFormat_Output As String = Module1.bf(Of String)(573933675UI)
    Public AudioTrack_Input As String = bwn(My.Resources.GlobalString.AudioFiles, Module1.bj(Of String)(612616256UI))
    Public BurnAudioCD_Input As String = bwn(My.Resources.GlobalString.AudioFiles, Module1.bh(Of String)(3629253780UI))
    Public Format_Input As String = bwn(My.Resources.GlobalString.AllSupportedVideoFiles, Module1.bi(Of String)(2511324153UI))
#End Region

End Module
