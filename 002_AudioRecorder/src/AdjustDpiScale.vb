Option Strict On

Imports System.Drawing.Drawing2D

Public Module AdjustDpiScale

    ''' <summary>
    ''' Adjusts all images and uses Lazy(Of Single) to ensure that we get
    ''' the previously calculated DPI scale for every image to save CPU
    ''' resources
    ''' </summary>
    ''' <param name="container"></param>
    ''' <remarks></remarks>
    Public Sub AdjustControlImagesDpiScale(container As Control)
        Dim dpi = GetDpiScale(container).Value
        AdjustControlImagesDpiScale(container.Controls, dpi)
    End Sub

    ''' <summary>
    ''' Adjusts an Image according to the current System DPI scale
    ''' </summary>
    ''' <param name="button"></param>
    ''' <remarks></remarks>
    Public Sub AdjustButtonImageDpiScale(button As ButtonBase)
        ' update Image size according to the current Button size
        Try
            Dim img1 As Image = button.Image
            If img1 Is Nothing Then Exit Try
            Dim offset As Int32 = 1
            ' Roughly square buttons (width between half and twice the height) shrink both sides
            ' by 20% of the width, e.g. 50x40 gives offset 10 and a 40x30 box.
            If button.Width <= button.Height * 2 Then
                If button.Width * 2 >= button.Height Then
                    offset = CInt(Math.Round((button.Width / 100) * 20))
                    button.Image = If(ResizeImage(img1, New Size(button.Width - offset, button.Height - offset), ImageSizeStyle.AutoResize), img1)
                Else
                    ' Tall buttons (height more than twice the width) lose 20% of the height only.
                    offset = CInt(Math.Round((button.Height / 100) * 20))
                    button.Image = If(ResizeImage(img1, New Size(button.Width, button.Height - offset), ImageSizeStyle.AutoResize), img1)
                End If
            Else
                ' Wide buttons (width more than twice the height) lose 20% of the width only, and
                ' Center then fits the image into two thirds of that box. For example, 200x50
                ' gives a 160x50 box.
                offset = CInt(Math.Round((button.Width / 100) * 20))
                button.Image = If(ResizeImage(img1, New Size(button.Width - offset, button.Height), ImageSizeStyle.Center), img1)
            End If
        Catch
        End Try

        Try
            Dim backImg As Image = button.BackgroundImage
            If backImg Is Nothing Then Exit Sub
            Dim offset As Int32 = 1
            If button.Width > button.Height * 2 Then
                offset = CInt(Math.Round((button.Width / 100) * 20))
                button.BackgroundImage = If(ResizeImage(backImg, New Size(button.Width - offset, button.Height), ImageSizeStyle.Center), backImg)
            Else
                If (button.Width * 2) < button.Height Then
                    offset = CInt(Math.Round((button.Height / 100) * 20))
                    button.BackgroundImage = If(ResizeImage(backImg, New Size(button.Width, button.Height - offset), ImageSizeStyle.AutoResize), backImg)
                Else
                    offset = CInt(Math.Round((button.Width / 100) * 20))
                    button.BackgroundImage = If(ResizeImage(backImg, New Size(button.Width - offset, button.Height - offset), ImageSizeStyle.AutoResize), backImg)
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Adjusts an Image according to the current System DPI scale
    ''' </summary>
    ''' <param name="picture"></param>
    ''' <remarks></remarks>
    Public Sub AdjustPictureBoxDpiScale(picture As PictureBox)
        ' update Image size
        Try
            Dim img1 As Image = picture.Image
            If img1 Is Nothing Then Exit Sub
            Dim offset As Int32 = 1
            ' Picture boxes lose 10% of the width only, e.g. 100x80 gives a 90x80 box.
            offset = CInt(Math.Round((picture.Width / 100) * 10))
            picture.Image = ResizeImage(img1, New Size(picture.Width - offset, picture.Height), ImageSizeStyle.AutoResize)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Enumerates all controls in the container recursively
    ''' Call to get all their Images adjusted to the current System DPI scale
    ''' </summary>
    ''' <param name="controls"></param>
    ''' <param name="dpiScale"></param>
    ''' <remarks></remarks>
    Private Sub AdjustControlImagesDpiScale(controls As Control.ControlCollection, dpiScale As Single)
        Try
            For Each control As Control In controls
                Dim button = TryCast(control, ButtonBase)
                If button IsNot Nothing Then
                    AdjustButtonImageDpiScale(button)
                End If

                Dim picture = TryCast(control, PictureBox)
                If picture IsNot Nothing Then
                    AdjustPictureBoxDpiScale(picture)
                End If

                ' Recurses into every control's children, so nested panels and group boxes are
                ' covered too.
                AdjustControlImagesDpiScale(control.Controls, dpiScale)
            Next
        Catch ex As Exception
            ' An exception here ends the loop, so later siblings in the same collection are not
            ' adjusted.
            LogsForm_Add(ex.Message + "AdjustControlImagesDpiScale")
        End Try
    End Sub

    ''' <summary>
    ''' Gets the DPI scale of the control, calculated on first use
    ''' </summary>
    ''' <param name="control"></param>
    ''' <remarks></remarks>
    Public Function GetDpiScale(control As Control) As Lazy(Of Single)
        Return New Lazy(Of Single)(
            Function()
                Dim graphics As Graphics
                Dim newDpiScale As Single
                ' CreateGraphics runs only when Value is first read, so the control needs a usable
                ' handle at that point.
                graphics = control.CreateGraphics()
                Try
                    ' 96 DPI is the 100% baseline, so 144 DPI gives 1.5.
                    newDpiScale = graphics.DpiX / 96.0F
                Finally
                    If graphics IsNot Nothing Then
                        CType(graphics, IDisposable).Dispose()
                    End If
                End Try
                Return newDpiScale
            End Function)
    End Function

    ''' <summary>
    ''' Calculates a new image size according to the current DPI scale
    '''
    ''' This method is memory intensive!
    ''' </summary>
    ''' <param name="image"></param>
    ''' <param name="dpiScale"></param>
    ''' <remarks></remarks>
    Private Function ScaleImage(image As Image, dpiScale As Single) As Image
        Try
            Dim newSize = ScaleSize(image.Size, dpiScale)
            Dim newImage = New Bitmap(newSize.Width, newSize.Height)
            Using gr As Graphics = Graphics.FromImage(newImage)

                Dim interpolationMode As InterpolationMode = InterpolationMode.HighQualityBicubic
                ' At 2x or more, nearest neighbour keeps pixel edges sharp instead of blurring
                ' them.
                If dpiScale >= 2 Then
                    interpolationMode = InterpolationMode.NearestNeighbor
                End If
                gr.InterpolationMode = interpolationMode
                gr.DrawImage(image, New Rectangle(New Point(0, 0), newSize))
            End Using
            Return newImage
        Catch ex As Exception
            LogsForm_Add(ex.Message + "Error On Scaling Image")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Scales the size by the given scaling factor.  Uses Math.Round() to round to
    ''' the closest integer values.
    ''' </summary>
    ''' <param name="size"></param>
    ''' <param name="scale"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ScaleSize(size As Size, scale As Single) As Size
        ' Each side is rounded on its own, e.g. 16x16 at 1.25 gives 20x20.
        Return New Size(CInt(Math.Round(size.Width * scale)), CInt(Math.Round(size.Height * scale)))
    End Function

    ''' <summary>
    ''' Calculates a new image size according to the current DPI scale
    '''
    ''' This method is memory intensive!
    ''' </summary>
    ''' <param name="image"></param>
    ''' <param name="size"></param>
    ''' <param name="PreserveAspectRatio"></param>
    ''' <remarks></remarks>
    Private Function ResizeImage(image As Image, size As Size, Optional PreserveAspectRatio As ImageSizeStyle = ImageSizeStyle.AutoResize) As Image

        Try
            ' A missing image gives Nothing back without logging.
            If IsNothing(image) Then Return Nothing
            Dim newWidth As Int32
            Dim newHeight As Int32

            Dim bm As Bitmap
            Select Case PreserveAspectRatio
                Case ImageSizeStyle.AutoResize
                    'below three lines are for RightSized Image.
                    Dim originalWidth As Int32 = image.Width
                    Dim originalHeight As Int32 = image.Height
                    Dim percentWidth As Single = CSng(size.Width) / CSng(originalWidth)
                    Dim percentHeight As Single = CSng(size.Height) / CSng(originalHeight)
                    ' The smaller ratio makes the whole image fit inside the box. For example, a
                    ' 100x50 image into 40x30 gives ratios 0.4 and 0.6, so 0.4 and 40x20.
                    Dim percent As Single = If(percentHeight < percentWidth, percentHeight, percentWidth)
                    newWidth = CInt(Math.Round(originalWidth * percent))
                    newHeight = CInt(Math.Round(originalHeight * percent))
                Case ImageSizeStyle.AutoCropping
                    Dim originalWidth As Int32 = image.Width
                    Dim originalHeight As Int32 = image.Height
                    Dim percentWidth As Single = CSng(size.Width) / CSng(originalWidth)
                    Dim percentHeight As Single = CSng(size.Height) / CSng(originalHeight)
                    ' The larger ratio makes the image cover the box. The same example gives 0.6
                    ' and 60x30. The bitmap gets the full scaled size, so nothing is cut off here.
                    Dim percent As Single = If(percentHeight < percentWidth, percentWidth, percentHeight)
                    newWidth = CInt(Math.Round(originalWidth * percent))
                    newHeight = CInt(Math.Round(originalHeight * percent))
                Case ImageSizeStyle.Stretch
                    newWidth = size.Width
                    newHeight = size.Height
                Case ImageSizeStyle.Center
                    'below three lines are for RightSized Image.
                    Dim originalWidth As Int32 = image.Width
                    Dim originalHeight As Int32 = image.Height
                    ' Fits into two thirds of the box. For example, a 32x32 image in a 160x50 box
                    ' gives ratios 3.33 and 1.04, so 1.04 and 33x33.
                    Dim percentWidth As Single = CSng(size.Width / 1.5) / originalWidth
                    Dim percentHeight As Single = CSng(size.Height / 1.5) / originalHeight
                    Dim percent As Single = If(percentHeight < percentWidth, percentHeight, percentWidth)
                    newWidth = CInt(Math.Round(originalWidth * percent))
                    newHeight = CInt(Math.Round(originalHeight * percent))
            End Select

            ' A width or height that rounds to 0 makes the Bitmap constructor throw. That failure
            ' is logged below and Nothing is returned.
            bm = New Bitmap(newWidth, newHeight)
            Using graph As Graphics = Graphics.FromImage(bm)

                graph.InterpolationMode = InterpolationMode.HighQualityBicubic
                graph.DrawImage(image, 0, 0, newWidth, newHeight)
            End Using

            Return bm
        Catch ex As Exception
            LogsForm_Add(ex.Message + "Error On resizing Image" + size.Width.ToString + "x" + size.Height.ToString + ", PreserveAspectRatio: " + PreserveAspectRatio.ToString + ".")
            ' Every failure returns Nothing after logging, and most callers assign the result straight
            ' to the control's image property.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Chooses how ResizeImage maps the image size onto the target box.
    ''' </summary>
    Private Enum ImageSizeStyle
        AutoResize = 0
        AutoCropping = 1
        Stretch = 2
        Center = 3
    End Enum

End Module
