''' <summary>
''' The wave editor of the recorder: a panel added to the canvas panel, whose one child is the
''' AudioSoundEditor. It passes the editor's events on, with the editor as sender.
''' </summary>
Public Class WaveEditorControl
    Inherits Panel

    ''' <summary>
    ''' Each event mirrors the editor event of the same name and is raised from it with the same
    ''' sender and arguments.
    ''' </summary>
    Public Event SoundPlaybackDone As EventHandler
    Public Event SoundPlaybackPlaying As EventHandler
    Public Event SoundPlaybackStopped As EventHandler
    Public Event SoundLoadingStarted As EventHandler
    Public Event SoundLoadingPerc(sender As Object, e As AudioSoundEditor.SoundLoadingPercEventArgs)
    Public Event SoundLoadingDone(sender As Object, e As AudioSoundEditor.SoundLoadingDoneEventArgs)
    Public Event WaveAnalysisStart As EventHandler
    Public Event WaveAnalysisPerc(sender As Object, e As AudioSoundEditor.WaveAnalysisPercEventArgs)
    Public Event WaveAnalysisDone(sender As Object, e As AudioSoundEditor.WaveAnalysisDoneEventArgs)
    Public Event WaveAnalyzerSelectionChange(sender As Object, e As AudioSoundEditor.WaveAnalyzerSelectionChangeEventArgs)
    Public Event WaveAnalyzerMouseNotification(sender As Object, e As AudioSoundEditor.WaveAnalyzerMouseNotificationEventArgs)
    Public Event SoundExportStarted As EventHandler
    Public Event SoundExportPerc(sender As Object, e As AudioSoundEditor.SoundExportPercEventArgs)
    Public Event SoundExportDone(sender As Object, e As AudioSoundEditor.SoundExportDoneEventArgs)
    Public Event SoundEditStarted(sender As Object, e As AudioSoundEditor.SoundEditStartedEventArgs)
    Public Event SoundEditPerc(sender As Object, e As AudioSoundEditor.SoundEditPercEventArgs)
    Public Event SoundEditDone(sender As Object, e As AudioSoundEditor.SoundEditDoneEventArgs)

    ''' <summary>
    ''' ReadOnly and created together with the panel, so callers reach the editor's own methods
    ''' through this one reference.
    ''' </summary>
    Public ReadOnly Editor As New AudioSoundEditor.AudioSoundEditor

    ''' <summary>
    ''' Places and titles the panel, puts the editor inside it, wires the forwarding, and joins the
    ''' canvas last.
    ''' </summary>
    Public Sub New(CanvasPanel As Panel, Location As Point, Size As Size, Title As String)
        Me.Location = Location
        Me.Size = Size
        Me.Text = Title
        ' The editor covers the panel from its top-left corner, at the size given here.
        Editor.Bounds = New Rectangle(Point.Empty, Size)
        Controls.Add(Editor)

        ' There is one forwarding lambda per event. A new event needs both a declaration above and
        ' a line here, or callers never see it.
        AddHandler Editor.SoundPlaybackDone, Sub(s, e) RaiseEvent SoundPlaybackDone(s, e)
        AddHandler Editor.SoundPlaybackPlaying, Sub(s, e) RaiseEvent SoundPlaybackPlaying(s, e)
        AddHandler Editor.SoundPlaybackStopped, Sub(s, e) RaiseEvent SoundPlaybackStopped(s, e)
        AddHandler Editor.SoundLoadingStarted, Sub(s, e) RaiseEvent SoundLoadingStarted(s, e)
        ' Typed argument objects pass through as they are, so handlers read the editor's own
        ' progress and result values.
        AddHandler Editor.SoundLoadingPerc, Sub(s, e) RaiseEvent SoundLoadingPerc(s, e)
        AddHandler Editor.SoundLoadingDone, Sub(s, e) RaiseEvent SoundLoadingDone(s, e)
        AddHandler Editor.WaveAnalysisStart, Sub(s, e) RaiseEvent WaveAnalysisStart(s, e)
        AddHandler Editor.WaveAnalysisPerc, Sub(s, e) RaiseEvent WaveAnalysisPerc(s, e)
        AddHandler Editor.WaveAnalysisDone, Sub(s, e) RaiseEvent WaveAnalysisDone(s, e)
        AddHandler Editor.WaveAnalyzerSelectionChange, Sub(s, e) RaiseEvent WaveAnalyzerSelectionChange(s, e)
        AddHandler Editor.WaveAnalyzerMouseNotification, Sub(s, e) RaiseEvent WaveAnalyzerMouseNotification(s, e)
        AddHandler Editor.SoundExportStarted, Sub(s, e) RaiseEvent SoundExportStarted(s, e)
        AddHandler Editor.SoundExportPerc, Sub(s, e) RaiseEvent SoundExportPerc(s, e)
        AddHandler Editor.SoundExportDone, Sub(s, e) RaiseEvent SoundExportDone(s, e)
        AddHandler Editor.SoundEditStarted, Sub(s, e) RaiseEvent SoundEditStarted(s, e)
        AddHandler Editor.SoundEditPerc, Sub(s, e) RaiseEvent SoundEditPerc(s, e)
        AddHandler Editor.SoundEditDone, Sub(s, e) RaiseEvent SoundEditDone(s, e)

        ' Joining the canvas after the wiring means the panel appears with its editor already
        ' sized and every event forwarded.
        CanvasPanel.Controls.Add(Me)
    End Sub

End Class
