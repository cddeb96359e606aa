' Holds the edit form's state: player and trim controls, load and change flags, playback position
' and details of the chosen media file. The file index is read from FileList_SelectedItemIndex
' when the form is created, and the constructor only runs designer setup.
Partial Public Class FrmEdit

    Private Player As PlayerControl
    Private Trim As TrimControl
    Private FormIsLoaded As Boolean
    Private FormIsLoading As Boolean
    Private SomethingIsChanges As Boolean = False
    Private Play_TempPos As Double = 0
    Private TrackPosIsDown As Boolean = False
    Private PlayOnlyTrimmed As Boolean = False
    'START Workaround Variable
    Private MediaFileIndex As Integer = CInt(FileList_SelectedItemIndex)
    ''' <summary>
    ''' Media details start empty, at zero size and with an unknown type.
    ''' </summary>
    Private MediaData As String = ""
    Private MediaWidth As Integer = 0
    Private MediaHeight As Integer = 0
    Private MediaType As MediaTools.m_MediaType = MediaTools.m_MediaType.MediaType_Unkown
    ''' <summary>
    ''' Trim start and end begin as resource strings, so they are held as String.
    ''' </summary>
    Private MediaTrim_Start As String = My.Resources.str0125
    Private MediaTrim_End As String = My.Resources.str0126
    'END Workaround

    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub


End Class
