''' <summary>
''' Reads the size and the EXIF fields of an image; ToString gives them as the IMAGE_ lines of the
''' media information (MediaLabel.Image*LABEL), or "N/D" when the file holds no image.
''' </summary>
Public Class ImageExif
    Implements IDisposable

    ''' <summary>
    ''' Stays Nothing when the file could not be read as an image, and ToString then gives "N/D".
    ''' Image.FromFile keeps the file open until the image is disposed.
    ''' </summary>
    Private Picture As Image

    ' EXIF tag ids of the fields, by label.
    Private Shared ReadOnly Tags As New Dictionary(Of String, Integer) From {
        {MediaLabel.ImageTitleLABEL, &H9C9B}, {MediaLabel.ImageDescriptionLABEL, &H10E}, {MediaLabel.ImageMakerLABEL, &H10F},
        {MediaLabel.ImageModelLABEL, &H110}, {MediaLabel.ImageOrientationLABEL, &H112}, {MediaLabel.ImageSoftwareLABEL, &H131},
        {MediaLabel.ImageCopyrightLABEL, &H8298}, {MediaLabel.ImageExposureTimeLABEL, &H829A}, {MediaLabel.ImageExposureProgLABEL, &H8822},
        {MediaLabel.ImageISOSensitivityLABEL, &H8827}, {MediaLabel.ImageOriginalLABEL, &H9003}, {MediaLabel.ImageDigitizedLABEL, &H9004},
        {MediaLabel.ImageSubjectDistLABEL, &H9206}, {MediaLabel.ImageLightsourceLABEL, &H9208}, {MediaLabel.ImageFlashLABEL, &H9209},
        {MediaLabel.ImageFocalLengthLABEL, &H920A}, {MediaLabel.ImageExposureModeLABEL, &HA402}}

    Public Sub New(ByVal ImageFile As String)
        Try
            ' Any failure, such as a missing file or one that is not an image, lands in the Catch
            ' and leaves no picture.
            Picture = Image.FromFile(ImageFile)
        Catch ex As Exception
            Picture = Nothing
        End Try
    End Sub

    Public Overrides Function ToString() As String
        If Picture Is Nothing Then Return "N/D"
        Dim Text As New System.Text.StringBuilder
        Text.AppendLine(MediaLabel.ImageWidthLABEL & Picture.Width)
        Text.AppendLine(MediaLabel.ImageHeightLABEL & Picture.Height)
        ' Width and height always come first. A field is written only when the image holds its
        ' tag, each on a line of its own ending with a line break.
        For Each Tag As KeyValuePair(Of String, Integer) In Tags
            If Array.IndexOf(Picture.PropertyIdList, Tag.Value) >= 0 Then Text.AppendLine(Tag.Key & ItemText(Picture.GetPropertyItem(Tag.Value)))
        Next
        Return Text.ToString
    End Function

    ' EXIF types: 2 text, 3 short, 4 long, 5 / 10 rational, 1 bytes (UTF-16 for the title).
    Private Shared Function ItemText(ByVal Item As Imaging.PropertyItem) As String
        ' For shorts and longs only the first value is read. For text, the trailing zero
        ' terminator is dropped. A rational is written as numerator/denominator, for example
        ' "1/250".
        Select Case Item.Type
            Case 2
                Return System.Text.Encoding.ASCII.GetString(Item.Value).TrimEnd(ChrW(0))
            Case 3
                Return BitConverter.ToUInt16(Item.Value, 0).ToString
            Case 4
                Return BitConverter.ToUInt32(Item.Value, 0).ToString
            Case 5, 10
                Return BitConverter.ToInt32(Item.Value, 0) & "/" & BitConverter.ToInt32(Item.Value, 4)
            Case Else
                Return System.Text.Encoding.Unicode.GetString(Item.Value).TrimEnd(ChrW(0))
        End Select
    End Function

    ''' <summary>
    ''' Releases the image and with it the file. A later ToString returns "N/D".
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Picture IsNot Nothing Then Picture.Dispose()
        Picture = Nothing
    End Sub
End Class
