Imports System.Management
Imports IMAPI2.Interop
Imports System.Drawing.Drawing2D

''' <summary>
''' This holds the figures of one running burn job as plain public fields, with no validation.
''' </summary>
Public Class BurnData
    Public uniqueRecorderId As String
    Public totalTracks As Integer
    Public filename As String
    Public task As BURN_MEDIA_TASK
    Public elapsedTime, remainingTime, currentTrackNumber As Long
    Public currentAction As IMAPI_FORMAT2_TAO_WRITE_ACTION
    Public startLba, sectorCount, lastReadLba, lastWrittenLba As Long
    Public totalSystemBuffer, usedSystemBuffer, freeSystemBuffer As Long
End Class

#Region "class AdjustControlsForDpiScale"
Public Module AdjustDpiScale

    Private Enum ImageSizeStyle
        AutoResize = 0
        AutoCropping = 1
        Stretch = 2
        Center = 3
    End Enum

    Public Sub AdjustControlImagesDpiScale(container As Control)
        ' Reading Value here forces the DPI measurement on the container before any child is
        ' visited.
        Dim dpiScale As Single = GetDpiScale(container).Value
        AdjustControlImagesDpiScale(container.Controls, dpiScale)
    End Sub

    Public Sub AdjustButtonImageDpiScale(button As ButtonBase)
        'Set new width and height of the image acording to the dpiscale value.
        'Under certain dpiScale conditions the width and height could not be exact as the original and for it
        'a threshold px is needed, this value will be saved in the var called "imgThreshold".
        'Scale the image using the original Width and Height to avoid problems with the scale value.
        'Set the new image lacation in the center in the button, this is needed for exactly centering the new image, without this
        'there is no change in the pic position

        'Scale image
        Try
            ' This resizes whatever image the button holds now. Calling it again works from the
            ' already resized bitmap, not the original.
            Dim img As Image = button.Image
            Dim imgThreshold As Integer

            If img IsNot Nothing Then
                imgThreshold = 1 'width or height lost during the dpiScale operation

                ' A button wider than twice its height counts as wide, for example 120x40. It
                ' loses 20% of each target side, so it gives a 96x32 target.
                If button.Width > (button.Height * 2) Then
                    'Rectangular
                    imgThreshold = CInt(Math.Round(((button.Width / 100) * 20)))
                    button.Image = ResizeImage(img, New Size((button.Width - imgThreshold), (button.Height - CInt(Math.Round(((button.Height / 100) * 20))))))
                ElseIf button.Width * 2 < button.Height Then
                    'Rectangular
                    imgThreshold = CInt(Math.Round(((button.Height / 100) * 20)))
                    button.Image = ResizeImage(img, New Size((button.Width), (button.Height - imgThreshold)))
                Else
                    imgThreshold = CInt(Math.Round(((button.Width / 100) * 20)))
                    ' Center fits the image inside two thirds of the target box, so it sits with a
                    ' margin. For example, a 64x64 image on an 80x50 target is scaled by 33.3/64
                    ' to about 33x33.
                    button.Image = ResizeImage(img, New Size((button.Width - imgThreshold), (button.Height)), ImageSizeStyle.Center)
                End If
            End If
        Catch
        End Try

        'Scale bg file
        Try
            Dim backgroundImg As Image = button.BackgroundImage
            Dim backgroundImgThreshold As Integer

            If backgroundImg IsNot Nothing Then
                backgroundImgThreshold = 1 'width or height lost during the dpiScale operation

                If button.Width > (button.Height * 2) Then
                    'Rectangular
                    backgroundImgThreshold = CInt(Math.Round(((button.Width / 100) * 20)))
                    button.BackgroundImage = ResizeImage(backgroundImg, New Size((button.Width - backgroundImgThreshold), (button.Height - backgroundImgThreshold)))
                ElseIf button.Width * 2 < button.Height Then
                    'Rectangular
                    backgroundImgThreshold = CInt(Math.Round(((button.Height / 100) * 20)))
                    button.BackgroundImage = ResizeImage(backgroundImg, New Size((button.Width), (button.Height - backgroundImgThreshold)))
                Else
                    backgroundImgThreshold = CInt(Math.Round(((button.Width / 100) * 20)))
                    button.BackgroundImage = ResizeImage(backgroundImg, New Size((button.Width - backgroundImgThreshold), (button.Height)), ImageSizeStyle.Center)
                End If
            End If
        Catch
        End Try

    End Sub

    Private Sub AdjustControlImagesDpiScale(controls As Control.ControlCollection, dpiScale As Single)
        Try
            ' This recurses into every child collection, so images in nested panels and group
            ' boxes are handled too. An exception in this loop stops the remaining controls and is
            ' logged once.
            For Each ctl As Control In controls
                Dim btn As ButtonBase = TryCast(ctl, ButtonBase)
                If btn IsNot Nothing Then
                    AdjustButtonImageDpiScale(btn)
                End If

                Dim pic As PictureBox = TryCast(ctl, PictureBox)
                If pic IsNot Nothing Then
                    AdjustPictureBoxDpiScale(pic)
                End If

                AdjustControlImagesDpiScale(ctl.Controls, dpiScale)
            Next
        Catch ex As Exception
            LogsForm_Add(ex.Message & Languages.Language.LangTable.ErrorDpiImage)
        End Try
    End Sub

    Public Sub AdjustPictureBoxDpiScale(picture As PictureBox) 'home remark: scale picture box
        'Set new width and height of the image acording to the dpiscale value.
        'Under certain dpiScale conditions the width and height could not be exact as the original and for it
        'a threshold px is needed, this value will be discounted.
        'Scale the image using the original Width and Height to avoid problems with the scale value.
        'Set the new image lacation in the center in the picture, this is needed for exactly centering the new image, without this
        'there is no change in the pic position

        'Scale image 
        Try 'Change width
            Dim img As Image = picture.Image
            Dim imgThreshold As Integer

            If img IsNot Nothing Then
                imgThreshold = 1 'width or height lost during the dpiScale operation

                ' A picture box always loses 10% of its width. For example, 200 px gives a 180 px
                ' wide target with the full height.
                imgThreshold = CInt(Math.Round(((picture.Width / 100) * 10)))
                picture.Image = ResizeImage(img, New Size((picture.Width - imgThreshold), (picture.Height)))
            End If
        Catch
        End Try
    End Sub

    Public Function GetDpiScale(control As Control) As Lazy(Of Single)
        ' Lazy delays CreateGraphics until Value is read, and it is measured once per Lazy
        ' instance.
        Return New Lazy(Of Single)(Function()
                                       Using gr As Graphics = control.CreateGraphics
                                           ' 96 DPI is the 100% baseline, so 144 DPI gives a scale
                                           ' of 1.5.
                                           Return gr.DpiX / 96
                                       End Using
                                   End Function)
    End Function

    Private Function ScaleImage(image As Image, dpiScale As Single) As Image
        Try
            Dim newSize As Size = ScaleSize(image.Size, dpiScale)
            Dim newImage As New Bitmap(newSize.Width, newSize.Height)

            Using g As Graphics = Graphics.FromImage(newImage) 'create a object using
                ' Below 2x, nearest neighbour keeps hard pixel edges. From 2x up, bicubic smooths
                ' the larger enlargement.
                If dpiScale < 2.0 Then g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor Else g.InterpolationMode = InterpolationMode.HighQualityBicubic
                g.DrawImage(image, New Rectangle(New Point(), newSize))
            End Using
            Return newImage
        Catch ex As Exception
            LogsForm_Add(ex.Message & Languages.Language.LangTable.ErrorDpiImage)
            Return Nothing
        End Try
    End Function

    Private Function ScaleSize(size As Size, scale As Single) As Size
        Return New Size(CInt(Math.Round(size.Width * scale)), CInt(Math.Round(size.Height * scale)))
    End Function

    Private Function ResizeImage(image As Image, size As Size, _
                                 Optional PreserveAspectRatio As ImageSizeStyle = ImageSizeStyle.AutoResize) As Image
        Dim newImage As Image

        ' For a Nothing image, or when resizing throws, the result is Nothing. Callers assign it
        ' straight back to the control.
        If Information.IsNothing(image) = False Then
            Try
                Dim newWidth As Integer
                Dim newHeight As Integer

                Dim originalWidth As Integer = image.Width
                Dim originalHeight As Integer = image.Height

                Select Case PreserveAspectRatio
                    Case ImageSizeStyle.AutoResize
                        Dim percentWidth As Single = size.Width / originalWidth
                        Dim percentHeight As Single = size.Height / originalHeight
                        Dim percent As Single
                        ' The smaller ratio makes the whole image fit. For example, 32x32 into
                        ' 60x40 gives min(1.875, 1.25) = 1.25, so 40x40.
                        If percentHeight < percentWidth Then
                            percent = percentHeight
                        Else
                            percent = percentWidth
                        End If
                        ' CInt rounds half to even rather than truncating.
                        newWidth = CInt(originalWidth * percent)
                        newHeight = CInt(originalHeight * percent)

                    Case ImageSizeStyle.AutoCropping
                        Dim percentWidth As Single = size.Width / originalWidth
                        Dim percentHeight As Single = size.Height / originalHeight
                        Dim percent As Single
                        ' The larger ratio makes the image cover the target, so one side may
                        ' exceed it.
                        If percentHeight < percentWidth Then
                            percent = percentWidth
                        Else
                            percent = percentHeight
                        End If
                        newWidth = CInt(originalWidth * percent)
                        newHeight = CInt(originalHeight * percent)

                    Case ImageSizeStyle.Stretch
                        newHeight = size.Height
                        newWidth = size.Width
                    Case ImageSizeStyle.Center
                        ' Dividing by 1.5 gives the two-thirds box. The smaller ratio then keeps
                        ' the whole image inside it with its aspect ratio.
                        Dim percentWidthLarger As Single = CSng(size.Width / 1.5) / originalWidth
                        Dim percentHeightLarger As Single = CSng(size.Height / 1.5) / originalHeight
                        Dim percent As Single
                        If percentHeightLarger < percentWidthLarger Then
                            percent = percentHeightLarger
                        Else
                            percent = percentWidthLarger
                        End If
                        newWidth = CInt(originalWidth * percent)
                        newHeight = CInt(originalHeight * percent)
                    Case Else : newWidth = New Integer

                End Select
                newImage = New Bitmap(newWidth, newHeight)
                Using grPhoto = Graphics.FromImage(newImage)
                    grPhoto.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    grPhoto.DrawImage(image, 0, 0, newWidth, newHeight)
                End Using

            Catch ex As Exception
                LogsForm_Add(ex.Message & Languages.Language.LangTable.ErrorImageSize(size.Width.ToString, size.Height.ToString, PreserveAspectRatio.ToString) & vbNewLine)
                newImage = Nothing
            End Try
        End If

        Return newImage
    End Function


End Module
#End Region
