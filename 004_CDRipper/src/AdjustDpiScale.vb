' Resizes the images on buttons and picture boxes to fit each control's current size, walking a
' container's whole control tree. The public AdjustControlImagesDpiScale reads the DPI ratio once
' through GetDpiScale, then recurses depth first, sending each ButtonBase to
' AdjustButtonImageDpiScale and each PictureBox to AdjustPictureBoxDpiScale. Both derive a target
' box from the control's width and height and replace the image with the Bitmap that ResizeImage
' returns. ResizeImage returns Nothing for a null image or on any failure, and logs failures
' through LogsForm_Add.
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

Public Module AdjustDpiScale

    ''' <summary>
    ''' Get DPI Scale = ratio of current DPI to 96
    ''' </summary>
    Function GetDpiScale(ByVal control As Control) As Lazy(Of Single)
        ' The Graphics object is created only when Value is first read, and the result is cached
        ' after that; 96 is the base DPI, so 120 DPI gives 1.25.
        Return New Lazy(Of Single)(Function()
                                       Dim g As Graphics = control.CreateGraphics()
                                       Try
                                           Return (g.DpiX / 96)
                                       Finally
                                           ' Finally disposes the Graphics object even if reading
                                           ' DpiX throws.
                                           g.Dispose()
                                       End Try
                                   End Function)
    End Function


    ''' <summary>
    ''' Image scale factor for 120 DPI : 1.25, for 144 DPI : 1.5
    ''' </summary>
    Private Function ScaleImage(ByVal image As Image, ByVal dpiScale As Single) As Image
        Try
            ' A 32x32 image at scale 1.5 becomes a 48x48 target.
            Dim scaledSize As Size = ScaleSize(image.Size, dpiScale)
            Dim bmp As Bitmap = New Bitmap(scaledSize.Width, scaledSize.Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                Dim mode = InterpolationMode.HighQualityBicubic
                ' At a ratio of 2 or more, nearest neighbour keeps pixel edges hard instead of
                ' blurring them; smaller ratios use bicubic smoothing.
                If dpiScale >= 2.0 Then
                    mode = InterpolationMode.NearestNeighbor
                End If
                g.InterpolationMode = mode
                g.DrawImage(image, New Rectangle(New Point(), scaledSize))
            End Using
            Return bmp
        Catch ex As Exception
            ' On failure it returns Nothing, so callers must handle a null image.
            LogsForm_Add(ex.Message & " -> ScaleImage ", LogsSection.ErrorMsg)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Scale the picture box image
    ''' </summary>
    Public Sub AdjustPictureBoxDpiScale(picture As PictureBox)
        Try
            Dim srcimage As Image = picture.Image

            If IsNothing(srcimage) Then Return 'image not assigned

            Dim wAdjust As Integer = 1

            ' With Option Strict off, the Double result rounds into an Integer; a width of 250
            ' gives 25, so the target width is 225 at full height.
            wAdjust = picture.Width / 100 * 10

            ' Each call starts from the current Image, so calling it again shrinks the already
            ' resized copy.
            picture.Image = ResizeImage(srcimage, New Size(picture.Width - wAdjust, picture.Height), ImageSizeStyle.AutoResize)
        Catch : End Try
    End Sub

    ''' <summary>
    ''' Scale the given size to target dpi
    ''' </summary>
    Private Function ScaleSize(ByVal size As Size, ByVal scale As Single) As Size
        ' CInt rounds to the nearest integer, with ties going to the even value.
        Return New Size(CInt(size.Width * scale), CInt(size.Height * scale))
    End Function

    ''' <summary>
    ''' Resize image
    ''' </summary>
    ''' <remarks>Any image aspect can be calculated</remarks>
    Public Function ResizeImage(ByVal image As Image, ByVal size As Size, Optional ByVal PreserveAspectRatio As ImageSizeStyle = ImageSizeStyle.AutoResize) As Image
        Try
            Dim newWidth As Integer
            Dim newHeight As Integer
            Dim originalWidth As Integer
            Dim originalHeight As Integer

            If IsNothing(image) = False Then
                originalWidth = image.Width
                originalHeight = image.Height

                Select Case PreserveAspectRatio
                    Case ImageSizeStyle.AutoResize      'calculates the image aspect and resize image. no cropping
                        Dim percentWidth As Single = CSng(size.Width) / CSng(originalWidth)
                        Dim percentHeight As Single = CSng(size.Height) / CSng(originalHeight)
                        Dim percent As Single
                        ' Taking the smaller ratio makes the whole image fit inside the box; a
                        ' 200x100 image in a 100x100 box gives ratios 0.5 and 1, so the result is
                        ' 100x50.
                        If percentHeight < percentWidth Then
                            percent = percentHeight
                        Else
                            percent = percentWidth
                        End If
                        newWidth = CInt(originalWidth * percent)
                        newHeight = CInt(originalHeight * percent)

                    Case ImageSizeStyle.AutoCropping
                        'scales the image to cover the given size, keeping the aspect
                        Dim percentWidth As Single = CSng(size.Width) / CSng(originalWidth)
                        Dim percentHeight As Single = CSng(size.Height) / CSng(originalHeight)
                        Dim percent As Single
                        ' Taking the larger ratio makes the image cover the box; the same 200x100
                        ' image stays 200x100. Nothing is cut off here, so one side ends up larger
                        ' than the box.
                        If percentHeight < percentWidth Then
                            percent = percentWidth
                        Else
                            percent = percentHeight
                        End If
                        newWidth = CInt(originalWidth * percent)
                        newHeight = CInt(originalHeight * percent)

                    Case ImageSizeStyle.Stretch         'Stretch image to the given size
                        newWidth = size.Width
                        newHeight = size.Height

                    Case ImageSizeStyle.Center          'Resize image to two thirds of the given size, keeping aspect
                        Dim ScaleIt As Single
                        Dim pWidth As Integer = image.Width
                        Dim pHeight As Integer = image.Height

                        ' Dividing by 1.5 gives a box two thirds of the requested size; a 60x60
                        ' image in 150x90 gives ratios 1.667 and 1, so it stays 60x60.
                        Dim ScaleIt1 As Single = CSng(size.Width / 1.5) / pWidth
                        Dim ScaleIt2 As Single = CSng(size.Height / 1.5) / pHeight

                        If ScaleIt2 < ScaleIt1 Then
                            ScaleIt = ScaleIt2
                        Else
                            ScaleIt = ScaleIt1
                        End If

                        newWidth = CInt(pWidth * ScaleIt)
                        newHeight = CInt(pHeight * ScaleIt)

                End Select

                ' An unmatched enum value leaves both sizes at 0, and a zero or tiny result makes
                ' the Bitmap constructor throw; the Catch then logs the error and returns Nothing.
                Dim returnImage As Bitmap = New Bitmap(newWidth, newHeight)
                Using g As Graphics = Graphics.FromImage(returnImage)
                    g.InterpolationMode = InterpolationMode.HighQualityBicubic
                    ' Draws the source image stretched to exactly newWidth by newHeight from the
                    ' top-left corner.
                    g.DrawImage(image, 0, 0, newWidth, newHeight)
                End Using

                Return returnImage
            Else
                Return Nothing
            End If
        Catch ex As Exception
            ' The log records the requested size and the mode so that a failed resize can be
            ' traced.
            LogsForm_Add(ex.Message & " -> ResizeImage " & vbNewLine & "size=" & size.Width.ToString & "x" & size.Height.ToString & " ,PreserveAspectRatio=" & PreserveAspectRatio.ToString & " !? ", LogsSection.ErrorMsg)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Image Size fitting options
    ''' </summary>
    Public Enum ImageSizeStyle
        ''' <summary>
        ''' The integer values are explicit, so stored or compared numbers keep their meaning.
        ''' </summary>
        AutoResize = 0
        AutoCropping = 1
        Stretch = 2
        Center = 3
    End Enum

    ''' <summary>
    ''' Scale the button image
    ''' </summary>
    Public Sub AdjustButtonImageDpiScale(button As ButtonBase)
        Try
            Dim srcimage As Image = button.Image

            If IsNothing(srcimage) = False Then         'If buttons had image assigned
                Dim wAdjust As Integer = 1

                ' The code uses three shape cases: roughly square (width between half and twice
                ' the height), tall, and wide. An 80x40 button is in the square case, with an
                ' adjustment of 16 and a box of 64x24.
                If button.Width <= (button.Height * 2) Then
                    If (button.Width * 2) >= button.Height Then
                        wAdjust = button.Width / 100 * 20       'decrease 20 percent from button image - width
                        button.Image = ResizeImage(srcimage, New Size(button.Width - wAdjust, button.Height - wAdjust), ImageSizeStyle.AutoResize)
                    Else
                        ' For a tall button, only the height is reduced, by 20 percent of the
                        ' height.
                        wAdjust = button.Height / 100 * 20
                        button.Image = ResizeImage(srcimage, New Size(button.Width, button.Height - wAdjust), ImageSizeStyle.AutoResize)
                    End If
                Else
                    ' For a wide button, such as 200x40, the adjustment is 40, and Center then
                    ' fits the image into two thirds of 160x40, about 107x27.
                    wAdjust = button.Width / 100 * 20
                    button.Image = ResizeImage(srcimage, New Size(button.Width - wAdjust, button.Height), ImageSizeStyle.Center)
                End If
            End If
        Catch : End Try

        ' The background image has its own Try block, so a failure on the foreground image does
        ' not stop it from being resized; it uses the same three shape cases.
        Try
            Dim BackGroundSrcimage As Image = button.BackgroundImage

            If IsNothing(BackGroundSrcimage) = False Then         'If buttons had image assigned
                Dim hAdjust As Integer = 1

                If button.Width <= (button.Height * 2) Then
                    If (button.Width * 2) >= button.Height Then
                        hAdjust = button.Width / 100 * 20
                        button.BackgroundImage = ResizeImage(BackGroundSrcimage, New Size(button.Width - hAdjust, button.Height - hAdjust), ImageSizeStyle.AutoResize)
                    Else
                        hAdjust = button.Height / 100 * 20
                        button.BackgroundImage = ResizeImage(BackGroundSrcimage, New Size(button.Width, button.Height - hAdjust), ImageSizeStyle.AutoResize)
                    End If
                Else
                    hAdjust = button.Width / 100 * 20
                    button.BackgroundImage = ResizeImage(BackGroundSrcimage, New Size(button.Width - hAdjust, button.Height), ImageSizeStyle.Center)
                End If
            End If
        Catch : End Try

    End Sub

    ''' <summary>
    ''' Scale the control children images
    ''' </summary>
    Public Sub AdjustControlImagesDpiScale(container As Control)
        ' Reading Value forces the DPI lookup now, through a Graphics object on the container.
        Dim dpiScale As Single = GetDpiScale(container).Value
        AdjustControlImagesDpiScale(container.Controls, dpiScale)
    End Sub

    ''' <summary>
    ''' Scale the given controls DPI
    ''' </summary>
    Private Sub AdjustControlImagesDpiScale(controls As Control.ControlCollection, dpiScale As Single)
        Try
            ' Each control is handled before its children, so nested buttons and picture boxes at
            ' any depth are reached.
            For Each ctrl As Control In controls
                Dim button As ButtonBase = TryCast(ctrl, ButtonBase)

                If button IsNot Nothing Then
                    AdjustButtonImageDpiScale(button)
                End If

                Dim picture As PictureBox = TryCast(ctrl, PictureBox)

                If picture IsNot Nothing Then
                    AdjustPictureBoxDpiScale(picture)
                End If

                AdjustControlImagesDpiScale(ctrl.Controls, dpiScale)
            Next
        Catch ex As Exception
            ' An exception stops the remaining siblings at this level only, because each recursive
            ' call catches its own errors and the parent loop continues.
            LogsForm_Add(ex.Message + " -> AdjustControlImagesDpiScale", LogsSection.ErrorMsg)
        End Try
    End Sub

End Module
