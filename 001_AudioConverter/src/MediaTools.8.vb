' Helpers for the converter's display and queue: byte counts become unit-labelled size strings, a
' queued row is tested for any non-default edit setting, random alphanumeric names are built, and
' images are centred on a coloured canvas or scaled by one of four sizing styles. The routines
' share no state and need no call order. Each one that catches errors logs the message with its
' inputs to the error section through LogsForm_Add, then returns a fallback (the input, False or
' Nothing) rather than throwing.
Imports System.Management
Imports System.Text

Partial Module MediaTools

    ''' <summary>
    ''' Round the object size to a easy read size
    ''' </summary>
    ''' <param name="ObjectSize">Object length in bytes</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function RoundObjectSize(ObjectSize As String) As String
        ' The value is bucketed by powers of 1024. Within each bucket, a figure that would read
        ' 1000 or more is promoted to the next unit. For example, 1,048,000 bytes falls in the KB
        ' bucket but divides to about 1023.4 KB, so it is shown in MB (about 0.999) if
        ' BytesConvert's text reads back as that number.
        Try
            Dim B As Integer = 1
            Dim KB As Integer = 1024
            Dim MB As Integer = 1024 * 1024
            ' 1024 ^ 3 is a Double that still fits an Integer; TB and PB need Long because they
            ' exceed Integer range.
            Dim GB As Integer = 1024 ^ 3
            Dim TB As Long = 1024 ^ 4
            Dim PB As Long = 1024 ^ 5

            ' Val turns non-numeric text into 0, so such input takes the first branch, where CDec
            ' then throws and the catch returns the text unchanged.
            Dim Value As Double = Val(ObjectSize)

            ' Negative values, values of a petabyte or more, and fractions that fall between two
            ' bucket bounds (such as 1023.5) match no branch and are returned unchanged.
            If Value >= 0 AndAlso Value <= KB - 1 Then
                If Val(BytesConvert(CDec(ObjectSize) / B)) >= 1000 Then
                    ObjectSize = BytesConvert(CDec(ObjectSize) / KB) & "KB" & My.Resources.GlobalString.RoundObjectSize_KB
                Else
                    ' Counts below 1000 bytes are shown as plain numbers with no BytesConvert
                    ' formatting.
                    ObjectSize = Val(ObjectSize) / 1 & My.Resources.GlobalString.RoundObjectSize_Bytes
                End If
            ElseIf Value >= KB AndAlso Value <= MB - 1 Then
                If Val(BytesConvert(CDec(ObjectSize) / KB)) >= 1000 Then
                    ObjectSize = BytesConvert(CDec(ObjectSize) / MB) & "MB" & My.Resources.GlobalString.RoundObjectSize_MB
                Else
                    ObjectSize = BytesConvert(CDec(ObjectSize) / KB) & "KB" & My.Resources.GlobalString.RoundObjectSize_KB
                End If
            ElseIf Value >= MB AndAlso Value <= GB - 1 Then
                If Val(BytesConvert(CDec(ObjectSize) / MB)) >= 1000 Then
                    ObjectSize = BytesConvert(CDec(ObjectSize) / GB) & "GB" & My.Resources.GlobalString.RoundObjectSize_GB
                Else
                    ObjectSize = BytesConvert(CDec(ObjectSize) / MB) & "MB" & My.Resources.GlobalString.RoundObjectSize_MB
                End If
            ElseIf Value >= GB AndAlso Value <= TB - 1 Then
                ' The comparison is inverted relative to the branches above, but the split is the
                ' same: below 1000 stays in the current unit, otherwise the next unit is used.
                If Val(BytesConvert(CDec(ObjectSize) / GB)) < 1000 Then
                    ObjectSize = BytesConvert(CDec(ObjectSize) / GB) & "GB" & My.Resources.GlobalString.RoundObjectSize_GB
                Else
                    ObjectSize = BytesConvert(CDec(ObjectSize) / TB) & "TB" & My.Resources.GlobalString.RoundObjectSize_TB
                End If
            ElseIf Value >= TB AndAlso Value <= PB - 1 Then
                If Val(BytesConvert(CDec(ObjectSize) / TB)) < 1000 Then
                    ObjectSize = BytesConvert(CDec(ObjectSize) / TB) & "TB" & My.Resources.GlobalString.RoundObjectSize_TB
                Else
                    ObjectSize = BytesConvert(CDec(ObjectSize) / PB) & "PB" & My.Resources.GlobalString.RoundObjectSize_PB
                End If
            End If

            ' ObjectSize is only reassigned after a whole expression succeeds, so both returns
            ' give either the formatted text or the caller's original input.
            Return ObjectSize
        Catch ex As Exception
            LogsForm_Add(ex.Message & vbNewLine & ObjectSize.ToString & vbNewLine, LogsSection.ErrorMsg)
            Return ObjectSize
        End Try
    End Function

    ''' <summary>
    ''' Reads the file stored for the queue row and compares each edit-related media property
    ''' against its unedited value. It returns True when at least one differs. Any exception reports
    ''' the row as unedited.
    ''' </summary>
    Public Function IsFileEdited(RowIndex As Integer) As Boolean
        Try
            Dim IsEdit As Boolean = False
            Dim File As String = FileList.GetFileData(RowIndex)
            ' Every check runs, and any single edit value other than the probe's unset one (no trim -1,
            ' volume 0, Stereo, equalizer -auto) marks the row as edited.
            If Not GetMediaInfo(File, MediaInfoType.EDIT_TRIM_DURATION, "") = "-1" Then
                IsEdit = True
            End If
            If Not GetMediaInfo(File, MediaInfoType.EDIT_TRIM_START, "") = "-1" Then
                IsEdit = True
            End If
            If FileList.SelectedAudio(RowIndex) = "-1" And Not GetMediaInfo(File, MediaInfoType.AUDIO_FORMAT, "") = "" Then
                IsEdit = True
            End If
            If Not GetMediaInfo(File, MediaInfoType.EDIT_AUDIO_VOLUME, "") = "0" Then
                IsEdit = True
            End If
            If Not GetMediaInfo(File, MediaInfoType.EDIT_AUDIO_CHANNELS, "") = AudioChannels_Type.Stereo Then
                IsEdit = True
            End If
            ' Any non-empty audio selection alone counts as an edit.
            If Not FileList.SelectedAudio(RowIndex) = "" Then
                IsEdit = True
            End If
            If Not GetMediaInfo(File, MediaInfoType.EDIT_AUDIO_EQ_VALUE, "") = "-auto" Then
                IsEdit = True
            End If
            Return IsEdit
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Checking if file at placed in queue at row index " & RowIndex.ToString & " is edited." & vbNewLine, LogsSection.ErrorMsg)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a string of the requested length from the 62 letters and digits. A length of zero or
    ''' less gives an empty string.
    ''' </summary>
    Public Function MakeRandomeName(ByVal length As Integer) As String

        Dim keyString As New StringBuilder
        Dim total As Integer


        Dim selectStr() As String =
           {"a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s",
            "t", "u", "v", "w", "x", "y", "z", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M",
            "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"}


        ' Seeds Rnd from the system timer, so calls in quick succession may repeat a sequence.
        Randomize()

        total = UBound(selectStr)
        For i As Integer = 1 To length
            ' Rnd() * 61 lies in [0, 61), and CInt rounds to nearest, so every index stays between
            ' 0 and 61.
            keyString.Append(selectStr(CInt(Rnd() * total)))
        Next

        Return keyString.ToString
    End Function
    ''' <summary>
    ''' Sets Canvas Color to Any Size Bitmap image.
    ''' </summary>
    ''' <param name="image">Set the image to draw on canvas</param>
    ''' <param name="CanvasSize">Set the output rectangle</param>
    ''' <param name="CanvasColor">Set the image canvas Color</param>
    ''' <param name="BackgroundCanvas">Set the image canvas</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExpandImageCanvas(ByVal image As Image, ByVal CanvasSize As Size, ByVal CanvasColor As Color, Optional ByVal BackgroundCanvas As Image = Nothing) As Image
        Try
            Dim bmp As New Bitmap(CanvasSize.Width, CanvasSize.Height)
            Using g As Graphics = Graphics.FromImage(bmp), ImageBrush As New SolidBrush(CanvasColor)
            ' Layers are painted in order: solid colour first, then the optional background
            ' stretched over the whole canvas, then the image on top.
            g.FillRectangle(ImageBrush, 0, 0, CanvasSize.Width, CanvasSize.Height)
            If Not BackgroundCanvas Is Nothing Then
                g.DrawImage(BackgroundCanvas, 0, 0, CanvasSize.Width, CanvasSize.Height)
            End If
            ' The image is drawn at its own size, centred with integer division. A 100x50 image on
            ' a 300x200 canvas lands at (100, 75). An image larger than the canvas gets negative
            ' offsets and is clipped on every side.
            g.DrawImage(image, (CanvasSize.Width - image.Width) \ 2, (CanvasSize.Height - image.Height) \ 2, image.Width, image.Height)
            End Using
            Return bmp
        Catch ex As Exception
            LogsForm_Add(ex.Message & vbNewLine &
                            "Image is Nothing: " & IsNothing(image).ToString & vbNewLine &
                            "CanvasSize: " & CanvasSize.Width.ToString & "x" & CanvasSize.Height.ToString & vbNewLine &
                            "CanvasColor: " & CanvasColor.ToString & vbNewLine &
                            "BackgroundCanvas is Nothing: " & IsNothing(BackgroundCanvas) & vbNewLine, LogsSection.ErrorMsg)
            ' On failure the caller gets its original image back, not a canvas.
            Return image
        End Try
    End Function
    ''' <summary>
    ''' Resizing image any size with 4 options
    ''' </summary>
    ''' <param name="image">Set the image to resize</param>
    ''' <param name="size">Set the output dimensions</param>
    ''' <param name="PreserveAspectRatio">PreserveAspectRatio Property
    ''' </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ResizeImage(image As Image, size As Size, Optional ByVal PreserveAspectRatio As ImageSizeStyle = ImageSizeStyle.AutoResize) As Image
        ' All four styles only compute a target width and height. The whole source is then drawn
        ' scaled into a new bitmap of exactly that size, and nothing is cut away here.
        Try
            If IsNothing(image) Then Return Nothing

            Dim resizedW As Integer
            Dim resizedH As Integer
            Dim PreserveAspectRatioStyle As ImageSizeStyle = PreserveAspectRatio

            Select Case PreserveAspectRatioStyle
                Case ImageSizeStyle.Stretch
                    resizedW = size.Width
                    resizedH = size.Height
                Case ImageSizeStyle.AutoResize
                    Dim originalWidth As Integer = image.Width
                    Dim originalHeight As Integer = image.Height
                    Dim percentWidth As Single = CSng(size.Width) / CSng(originalWidth)
                    Dim percentHeight As Single = CSng(size.Height) / CSng(originalHeight)
                    ' Taking the smaller ratio fits the image inside the box. 800x600 into 400x400
                    ' gives ratios 0.5 and 0.667, so 0.5 is used and the result is 400x300.
                    Dim percent As Single = If(percentHeight < percentWidth, percentHeight, percentWidth)
                    resizedW = CInt(originalWidth * percent)
                    resizedH = CInt(originalHeight * percent)
                Case ImageSizeStyle.Center
                    Dim originalWidth As Integer = image.Width
                    Dim originalHeight As Integer = image.Height
                    ' Fits into two-thirds of the box. For 800x600 into 400x400, the ratios are
                    ' 266.67/800 = 0.333 and 266.67/600 = 0.444, so 0.333 is used and the result
                    ' is 267x200.
                    Dim cropX As Single = CSng(size.Width / 1.5) / originalWidth
                    Dim cropY As Single = CSng(size.Height / 1.5) / originalHeight
                    Dim percent As Single = If(cropY < cropX, cropY, cropX)
                    resizedW = CInt(originalWidth * percent)
                    resizedH = CInt(originalHeight * percent)
                Case ImageSizeStyle.AutoCropping
                    Dim originalWidth As Integer = image.Width
                    Dim originalHeight As Integer = image.Height
                    Dim percentWidth As Single = CSng(size.Width) / CSng(originalWidth)
                    Dim percentHeight As Single = CSng(size.Height) / CSng(originalHeight)
                    ' Taking the larger ratio makes the image cover the box, with one side
                    ' overflowing. 800x600 into 400x400 scales by 0.667 to 533x400.
                    Dim percent As Single = If(percentHeight < percentWidth, percentWidth, percentHeight)
                    resizedW = CInt(originalWidth * percent)
                    resizedH = CInt(originalHeight * percent)
            End Select

            ' A style outside the four cases leaves both sizes at 0. The Bitmap constructor then
            ' throws, and the method logs and returns Nothing.
            Dim b As New Bitmap(resizedW, resizedH)
            Dim g As Graphics = Graphics.FromImage(b)

            Try
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.DrawImage(image, 0, 0, resizedW, resizedH)
            Finally
                If g IsNot Nothing Then
                    g.Dispose()
                End If
            End Try

            Return b
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Resizing Image." & vbNewLine &
                         "Width: " & size.Width.ToString & vbNewLine &
                         "Height:" & size.Height.ToString & vbNewLine &
                         "Style: " & PreserveAspectRatio.ToString & vbNewLine, LogsSection.ErrorMsg)
        End Try
        ' Reached only after an exception, so callers must handle Nothing both here and for a
        ' Nothing input.
        Return Nothing
    End Function

End Module
