Option Strict Off
Option Explicit On
Option Infer Off

#Region "Image"

''' <summary>
''' Moves the Canvas one pixel per timer tick and reverses at Movement_Size pixels either side of
''' the start position. Canvas is late-bound, so it needs Location, Visible and
''' CurrentImageLocation.
''' </summary>
Public Class TrainingMotionImage
    Implements IDisposable

    Public Enum DirectionType
        UpDown
        DownUp
        LeftRight
        RightLeft
    End Enum


    Private Start_X As Integer
    Private Start_Y As Integer
    Private Movement_Size As Integer
    Private CurrentPos As Point

    Private Canvas As Object
    Private MoveDirection As DirectionType = DirectionType.DownUp

    Private Animation_Delay As Long
    Private TimerAnimation As Timer

    Public Sub New(
                      ByVal CanvasName As Object,
                      ByVal MovementDirection As DirectionType,
                      ByVal MovementSize As Integer,
                      ByVal StartDelay As Long,
                      ByVal AnimationDelay As Long
                  )
        ' A failure here is only logged, so an instance can be left without a timer.
        Try

            '// The control where the image will be drawn on
            Canvas = CanvasName

            '// The movement size
            Movement_Size = MovementSize

            '// The initial (X,Y)
            Start_X = CInt(CanvasName.Location.X)
            Start_Y = CInt(CanvasName.Location.Y)

            '// Whathever new value assigned to <Canvas.Location.XY> 
            '// now will be replaced by variable <CurrentPos>
            CurrentPos = CType(CanvasName.Location, Point)

            '// The movement direction
            MoveDirection = MovementDirection

            '// The delay between moving pixels movements a.k.a average speed
            Animation_Delay = AnimationDelay

            '// Then create the animation internal timer
            TimerAnimation = New Windows.Forms.Timer
            AddHandler TimerAnimation.Tick, AddressOf TimerAnimation_Tick
            ' Forms.Timer needs an Interval above zero, and CInt overflows on delays beyond
            ' Integer range. The first tick waits StartDelay; Show then switches the interval to
            ' Animation_Delay.
            TimerAnimation.Interval = CInt(StartDelay)

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " - New TrainingMotionImage", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub TimerAnimation_Tick(sender As Object, e As EventArgs)
        Show()
    End Sub

    ''' <summary>
    ''' -1 keeps the current interval, so after a Hide this resumes at animation speed from the last
    ''' position.
    ''' </summary>
    Public Sub Start(Optional StartDelay As Long = -1)
        If StartDelay <> -1 Then
            TimerAnimation.Interval = CInt(StartDelay)
        End If
        TimerAnimation.Enabled = True
    End Sub

    ''' <summary>
    ''' Called by each tick; a direct call moves one more step.
    ''' </summary>
    Public Sub Show()
        Try
            Canvas.Visible = True

            '// Restart the animation timer
            TimerAnimation.Interval = CInt(Animation_Delay)

            '// Check what kind of direction (moving action to do)
            Select Case MoveDirection
                Case DirectionType.DownUp
                    CurrentPos.Y -= 1
                Case DirectionType.LeftRight
                    CurrentPos.X += 1
                Case DirectionType.RightLeft
                    CurrentPos.X -= 1
                Case DirectionType.UpDown
                    CurrentPos.Y += 1
            End Select

            '// Set the <Canvas> new location
            Canvas.Location = CurrentPos

            '// If the image reached to end then of moving direction 
            '// then switch the direction from one direction to another.
            If MoveDirection = DirectionType.DownUp Then
                ' The check runs after the move, so the bound is drawn before turning. Start_Y
                ' 100, size 10: Y goes 99 to 90, turns, climbs to 110, turns again. Size 0 swings
                ' one pixel.
                If CurrentPos.Y <= Start_Y - Movement_Size Then
                    MoveDirection = DirectionType.UpDown
                End If
            ElseIf MoveDirection = DirectionType.LeftRight Then
                If CurrentPos.X >= Start_X + Movement_Size Then
                    MoveDirection = DirectionType.RightLeft
                End If
            ElseIf MoveDirection = DirectionType.RightLeft Then
                If CurrentPos.X <= Start_X - Movement_Size Then
                    MoveDirection = DirectionType.LeftRight
                End If
            ElseIf MoveDirection = DirectionType.UpDown Then
                If CurrentPos.Y >= Start_Y + Movement_Size Then
                    MoveDirection = DirectionType.DownUp
                End If
            End If

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " - Show", MainModule.LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' Only stops the timer; CurrentPos and the direction are kept.
    ''' </summary>
    Public Sub Hide()
        Try
            Canvas.Visible = False
            TimerAnimation.Enabled = False
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " - Hide TrainingMotionImage", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Only the timer is owned here; Canvas belongs to the caller. The flag keeps a
                ' second Dispose from touching the timer again.
                TimerAnimation.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Dieser Code wird von Visual Basic hinzugefügt, um das Dispose-Muster richtig zu implementieren.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie Bereinigungscode in die obige Dispose(disposing As Boolean)-Methode ein.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

#End Region
