' Animates a control by bobbing it back and forth along one axis, driven by a Windows Forms timer
' whose ticks run on the UI thread. The constructor records the control's starting location,
' travel distance and delays. Start enables the timer, and each tick calls Show, which reveals the
' control, moves it one pixel and reverses direction at either bound. Hide stops the timer and
' hides the control, and Dispose releases the timer.
Imports System.Drawing
Imports System.Windows.Forms
Public Class TrainingMotionImage
    Implements IDisposable

    'EXAMPLE : TrainingMotionImage = new TrainingMotionImage(picImage, TrainingMotionImage.DirectionType.UpDown, 10, 100, 10)
    'EXAMPLE : TrainingMotionImage.Start()

    Enum DirectionType
        UpDown = 0
        DownUp = 1
        LeftRight = 2
        RightLeft = 3
    End Enum

    Dim Start_X As Integer
    Dim Start_Y As Integer
    Dim Movement_Size As Integer
    Dim CurrentPos As Point
    ''' <summary>
    ''' Untyped and late-bound, so any object exposing Location and Visible works; a missing member
    ''' fails at run time and is caught and logged.
    ''' </summary>
    Dim Canvas
    Dim MoveDirection As DirectionType = DirectionType.DownUp
    Dim Animation_Delay As Long
    Dim TimerAnimation As Timer

#Region " Training Motion Image "

    Sub New(ByVal CanvasName As Object, ByVal MovementDirection As DirectionType, ByVal MovementSize As Integer, ByVal StartDelay As Int64, ByVal AnimationDelay As Int64)

        Try
            Canvas = CanvasName
            Movement_Size = MovementSize
            Start_X = CanvasName.Location.X
            Start_Y = CanvasName.Location.Y

            CurrentPos = CanvasName.Location

            MoveDirection = MovementDirection
            Animation_Delay = AnimationDelay
            TimerAnimation = New Timer
            AddHandler TimerAnimation.Tick, AddressOf TimerAnimation_Tick
            ' The first tick waits StartDelay, after which Show switches the interval to
            ' Animation_Delay. A value below 1 or beyond Integer range throws here and is logged.
            TimerAnimation.Interval = StartDelay



        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error#81")
        End Try

    End Sub

    Private Sub TimerAnimation_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Show()
    End Sub

    ''' <summary>
    ''' The -1 sentinel keeps whatever interval is already set.
    ''' </summary>
    Sub Start(Optional ByVal StartDelay As Int64 = -1)
        If StartDelay <> -1 Then
            TimerAnimation.Interval = StartDelay
        End If

        TimerAnimation.Enabled = True
    End Sub

    Sub Show()

        Try

            Canvas.Visible = True

            TimerAnimation.Interval = Animation_Delay

            ' With Start_Y 100 and size 10 moving DownUp, Y steps 99 to 90, flips, then climbs to
            ' 110 and flips again, so the control swings between Start minus size and Start plus
            ' size.
            If MoveDirection = TrainingMotionImage.DirectionType.DownUp Then
                CurrentPos.Y -= 1
            ElseIf MoveDirection = TrainingMotionImage.DirectionType.UpDown Then
                CurrentPos.Y += 1
            ElseIf MoveDirection = TrainingMotionImage.DirectionType.LeftRight Then
                CurrentPos.X += 1
            ElseIf MoveDirection = TrainingMotionImage.DirectionType.RightLeft Then
                CurrentPos.X -= 1
            End If

            ' Position comes only from CurrentPos, so any outside move of the control is
            ' overwritten on the next tick.
            Canvas.Location = CurrentPos

            Select Case MoveDirection
                Case TrainingMotionImage.DirectionType.UpDown
                    If CurrentPos.Y >= Start_Y + Movement_Size Then
                        MoveDirection = TrainingMotionImage.DirectionType.DownUp
                    End If

                Case TrainingMotionImage.DirectionType.DownUp
                    If CurrentPos.Y <= Start_Y - Movement_Size Then
                        MoveDirection = TrainingMotionImage.DirectionType.UpDown
                    End If

                Case TrainingMotionImage.DirectionType.LeftRight
                    If CurrentPos.X >= Start_X + Movement_Size Then
                        MoveDirection = TrainingMotionImage.DirectionType.RightLeft
                    End If

                Case TrainingMotionImage.DirectionType.RightLeft
                    If CurrentPos.X <= Start_X - Movement_Size Then
                        MoveDirection = TrainingMotionImage.DirectionType.LeftRight
                    End If

            End Select

        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error#83")
        End Try

    End Sub

    ''' <summary>
    ''' Position and direction are kept, so a later Start resumes the motion where it paused.
    ''' </summary>
    Sub Hide()

        Try

            Canvas.Visible = False
            TimerAnimation.Enabled = False

        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error#82")
        End Try

    End Sub

#End Region

#Region "IDisposible Support"
    ' To detect redundant calls to IDisposable
    Private disposedValue As Boolean
    ''' <summary>
    ''' Only the timer is released; the control passed in is left to its owner.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                Me.TimerAnimation.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region
End Class
