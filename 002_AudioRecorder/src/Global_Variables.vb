''' <summary>
''' Values and helpers the recorder's forms share.
''' </summary>
Module Global_Variables

    Public strApplicationTitle As String = My.Application.Info.Title

    Public Const SPACE As String = " "

    ''' <summary>
    ''' Reads one property of the sound in the editor (rate in Hz, channels, bits per sample).
    ''' </summary>
    Public Function GetAudioSoundInfomation(Editor As AudioSoundEditor.AudioSoundEditor, Info As AudioSoundEditor.enumSoundFileInfo) As Integer
        Return Editor.GetSoundInfo(Info)
    End Function

    ''' <summary>
    ''' Exports BeginMs to EndMs of the editor's sound into FileName, in the format set in its
    ''' EncodeFormats. BitDepth 0 keeps the depth that the encode mode gives.
    ''' </summary>
    Public Function Save(Editor As AudioSoundEditor.AudioSoundEditor, SampleRate As Integer, Channels As Short, BitDepth As Short, BeginMs As Integer, EndMs As Integer, FileName As String) As AudioSoundEditor.enumErrorCodes
        Return Editor.ExportToFile(FileName, BeginMs, EndMs, SampleRate, Channels)
    End Function

    ''' <summary>
    ''' The message of the exception that started the chain.
    ''' </summary>
    Public Function GetFirstException(ex As Exception) As String
        Do While ex.InnerException IsNot Nothing
            ex = ex.InnerException
        Loop
        Return ex.Message
    End Function

    ''' <summary>
    ''' Speaks the text with espeak-ng where it is installed; without it nothing is said.
    ''' </summary>
    Public Sub TextToSpeech(Text As String)
        Try
            Process.Start("espeak-ng", """" & Replace(Text, """", "") & """")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Milliseconds in a time typed as [hh:]mm:ss[.fff]; text that holds no time gives 0.
    ''' </summary>
    Public Function ConvertTimetoMillisecond(ByVal time As String) As Long
        Dim Total As Double = 0
        For Each Part As String In Split(Replace(time, ",", "."), ":")
            Total = Total * 60 + Val(Part)
        Next
        Return CLng(Total * 1000)
    End Function

    ''' <summary>
    ''' The linked MainModule (written for the CD burner) hides its part's main form by that
    ''' form's name while it sends the error report; here that form is the recorder.
    ''' </summary>
    Public ReadOnly Property FrmBurnAudioCD As Form
        Get
            Return FrmAudioRecorder
        End Get
    End Property

End Module
