Partial Module MediaTools

#Region "Image Tools"


    ''' <summary>Replaces a color in an image with another color.</summary>
    ''' <param name="Image">Image to replace color</param>
    ''' <param name="ColorOld">Color to replacement</param>
    ''' <param name="ColorNew">Color for replacement</param>
    ''' <param name="Tolerance">How much tolerance to replace by color range, if 0 then the similar colors maybe dont replaces, if high values then similar colors is replaced, this values is the min and max of RGB values, values: 0-255</param>
    ''' <returns>Return a copy of the input image with color replacement, or the input image if the replacement fails</returns>
    Public Function ReplaceImageColor(ByVal Image As Image, ByVal ColorOld As Color, ByVal ColorNew As Color, ByVal Tolerance As Integer) As Image

        Try

            Dim B As Bitmap = Image.Clone
            ' Each range is clamped to 0-255: R 250 with Tolerance 10 gives 240-255. A negative
            ' Tolerance leaves min above max, so nothing matches.
            Dim ColorOldMin_R As Integer = Math.Max(ColorOld.R - Tolerance, 0)
            Dim ColorOldMax_R As Integer = Math.Min(ColorOld.R + Tolerance, 255)

            Dim ColorOldMin_G As Integer = Math.Max(ColorOld.G - Tolerance, 0)
            Dim ColorOldMax_G As Integer = Math.Min(ColorOld.G + Tolerance, 255)

            Dim ColorOldMin_B As Integer = Math.Max(ColorOld.B - Tolerance, 0)
            Dim ColorOldMax_B As Integer = Math.Min(ColorOld.B + Tolerance, 255)
            Dim C As Color

            For hi As Integer = 0 To B.Width - 1 : For vi As Integer = 0 To B.Height - 1
                    C = B.GetPixel(hi, vi)

                    If C.R < ColorOldMin_R Then Continue For
                    If C.R > ColorOldMax_R Then Continue For

                    If C.G < ColorOldMin_G Then Continue For
                    If C.G > ColorOldMax_G Then Continue For

                    If C.B < ColorOldMin_B Then Continue For
                    If C.B > ColorOldMax_B Then Continue For

                    ' Only the named Color.Transparent matches here; an ARGB color with alpha 0
                    ' compares unequal and keeps the pixel's alpha.
                    If ColorNew = Color.Transparent Then
                        'Transparent color: set the alpha channel to 0
                        B.SetPixel(hi, vi, Color.FromArgb(0, ColorNew.R, ColorNew.G, ColorNew.B))
                    Else
                        'Keep actual Alpha channel, replace only the RGB values
                        B.SetPixel(hi, vi, Color.FromArgb(C.A, ColorNew.R, ColorNew.G, ColorNew.B))
                    End If

                Next : Next

            Return B

        Catch ex As Exception
            LogsForm_Add(ex.Message & " - 0x00002E7D94F8 - ColorOld: " & ColorOld.ToString & ", ColorNew: " & ColorNew.ToString & ", Tolerance: " & Tolerance.ToString & ".", LogsSection.ErrorMsg)
            ' Any failure, such as an image that is not a Bitmap, returns the same input instance.
            Return Image
        End Try
    End Function

#End Region

#Region "Form Wait"

    Public Sub WaitForm_Show(ShowOnForm As System.Windows.Forms.Form, Optional ProgressMaxValue As Long = 100, Optional EnabledCancelButton As Boolean = True)

        Try

            With FrmWait

                ' A call while already shown changes nothing, including the stored owner and the
                ' cancel flag.
                If .Visible = False Then

                    WaitForm_PushedCancel = False
                    .Text = My.Resources.GlobalString.WaitForm_Show_PleaseWait
                    ' Maximum is an Integer; a value above Integer.MaxValue or below 0 throws, is
                    ' logged, and the form is not shown.
                    .ProgressBar1.Maximum = ProgressMaxValue
                    .lbl_WaitFile.Visible = True
                    .lbl_WaitFileNo.Visible = True

                    .ProgressBar1.Style = ProgressBarStyle.Continuous

                    .Cmd_Cancel.Enabled = EnabledCancelButton

                    .Show(ShowOnForm)
                    .Update()

                    WaitForm_ShowedForm = ShowOnForm

                    ' Disabling the owner makes the dialog modal while Show returns at once and
                    ' the caller keeps working.
                    ShowOnForm.Enabled = False

                End If

            End With

        Catch ex As Exception
            LogsForm_Add(ex.Message & "  -  WaitForm_Show. ", LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Sub WaitForm_Update(Title_1 As String, Title_2 As String, ProgressValue As Long)

        Try

            With FrmWait

                .Text = My.Resources.GlobalString.WaitForm_Show_PleaseWait

                .lbl_WaitFile.Text = Title_1
                .lbl_WaitFileNo.Text = Title_2
                If ProgressValue <= .ProgressBar1.Maximum And ProgressValue >= .ProgressBar1.Minimum Then .ProgressBar1.Value = ProgressValue
                .ProgressBar1.Style = ProgressBarStyle.Marquee
                .Update()

            End With

        Catch ex As Exception
            LogsForm_Add(ex.Message & "  -  WaitForm_Update", LogsSection.ErrorMsg)
        End Try

    End Sub

    Public Sub WaitForm_Hide()

        Try
            If FrmWait.Visible = True Then
                ' The owner is enabled before the hide so Windows can return activation to it
                ' rather than to another application.
                WaitForm_ShowedForm.Enabled = True
                FrmWait.Hide()
                WaitForm_ShowedForm.Activate()
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & " - 0x00002E7D712A", LogsSection.ErrorMsg)
        End Try
    End Sub
#End Region

#Region "Audio Formats Tag"

    ''' <summary>
    ''' Get the Format String info from audio format to using implement the new string format info.
    ''' If the format or the info is not found then an unknown text is returned.
    ''' </summary>
    ''' <param name="FormatTitle">Format title to get the string format info (Example: "WAV PCM","APE","M4A", etc)</param>
    ''' <param name="TagInfo">Info key to search in the string format info</param>
    Public Function GetFormatInfo(FormatTitle As String, TagInfo As String) As String

        ' Returned when no entry matches, including a missing resource, so the result is "Unknown".
        Dim V As String = "Unknown"
        Dim ResName As String

        Dim V1() As String
        Dim I As Integer
        Dim V2 As String
        Try

            ResName = FormatTitle

            ' A title starting with a digit gets a "|" prefix, e.g. "3GP" becomes "|3GP".
            If IsNumeric(Left(ResName, 1)) Then ResName = "|" & ResName
            ResName = Replace(ResName, ";", "|", 1, -1, CompareMethod.Binary)

            ' A resource that is not a string makes CStr throw, which ends in "Unknown".
            V1 = Split(CStr(My.Resources.Resources.ResourceManager.GetObject(ResName.Trim)), ";", -1, CompareMethod.Binary)

            ' The loop never exits early, so if a tag appears twice the last entry wins.
            For I = 0 To V1.Length - 1

                V2 = V1(I)

                'search the info tag
                If V2.StartsWith(TagInfo.Trim & "=") Then

                    ' Replace removes every "Tag=" in the entry, not just the prefix; "Bits=16"
                    ' with TagInfo "Bits" gives "16".
                    V = V2.Replace(TagInfo.Trim & "=", "")

                End If
            Next

        Catch ex As Exception
            LogsForm_Add(ex.Message & " - GetFormatInfo - FormatTitle: " & FormatTitle & " - TagInfo: " & TagInfo & ".", LogsSection.ErrorMsg)
            V = "Unknown"
        End Try

        If Trim(V) = "" Then V = "Unknown"

        Return V
    End Function

#End Region

End Module
