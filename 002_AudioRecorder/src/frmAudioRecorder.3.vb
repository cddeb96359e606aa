' Sets up the recorder window's look and keeps its controls in step with the recorder's state. On
' the first activation, the form applies skin colours, sets the title from the licence and admin
' state, and starts the setup timer. Form_ElementsStatus enables or disables the device pickers
' and option buttons from AudioRecorder.AudioRecorderState. When a button's enabled state flips,
' it swaps in a faded or normal resource image, using the opacity helpers below.
' ReplaceButtonImage owns the disposal of each image it replaces.
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports AudioSoundRecorder

Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

#Region "Variables Declarations"

    'VARIABILI AudioRecorder

#End Region

#Region "RecorderControlPanel Form Properties"

    Private WithEvents Label_R As Label
    Private WithEvents Label_L As Label
#End Region

#Region "Functions"

    ''' <summary>
    ''' Draws img onto a new bitmap of the same size through a ColorMatrix, so only the alpha
    ''' channel is scaled. For example, with opacityvalue 0.2 a pixel of alpha 255 comes out at
    ''' about 51. If drawing fails, the source image itself is returned, so callers must compare
    ''' identity before disposing.
    ''' </summary>
    Public Shared Function ChangeOpacity(img As Image, opacityvalue As Single) As Bitmap

        Dim bmp As Bitmap
        Try
            bmp = New Bitmap(img.Width, img.Height) ' Determining Width and Height of Source Image

            Using bmpGraphics As Graphics = Graphics.FromImage(bmp)
                Dim opacityMatrix As New ColorMatrix()

                ' A new ColorMatrix is the identity matrix, so setting Matrix33 alone changes only
                ' alpha and leaves RGB untouched.
                opacityMatrix.Matrix33 = opacityvalue
                Using imgAttribute As New ImageAttributes()
                    imgAttribute.SetColorMatrix(opacityMatrix, ColorMatrixFlag.[Default], ColorAdjustType.Bitmap)
                    bmpGraphics.DrawImage(img, New Rectangle(0, 0, bmp.Width, bmp.Height), 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, imgAttribute)
                End Using
            End Using
            Return bmp
        Catch
            Return CType(img, Bitmap)
        End Try
    End Function

    ''' <summary>
    ''' Takes ownership of src and returns a faded copy, freeing the source bitmap once it is no
    ''' longer needed.
    ''' </summary>
    Private Shared Function FadedResource(src As Bitmap, opacityvalue As Single) As Bitmap
        Dim faded As Bitmap = ChangeOpacity(src, opacityvalue)
        ' When ChangeOpacity fell back to returning src, disposing it here would hand the caller a
        ' dead bitmap.
        If faded IsNot src Then src.Dispose()
        Return faded
    End Function

    ''' <summary>
    ''' The button keeps only its newest image, and the replaced one is disposed. The identity check
    ''' stops an image from being disposed while it is still assigned.
    ''' </summary>
    Private Shared Sub ReplaceButtonImage(btn As ButtonBase, newImage As Image)
        Dim oldImage As Image = btn.Image
        btn.Image = newImage
        If oldImage IsNot Nothing AndAlso oldImage IsNot newImage Then oldImage.Dispose()
    End Sub

#End Region

#Region "Form Status"

    Private Sub Form_ElementsStatus()
        Try
            ' With no device text, only the channel list is disabled. The other controls keep
            ' whatever state they had.
            Select Case ComboBox_InputDevices.Text <> ""
                Case True
                    Select Case AudioRecorder.AudioRecorderState
                        Case AudioSoundRecorder.enumRecorderStates.Recording, AudioSoundRecorder.enumRecorderStates.Paused
                            ComboBox_InputDevices.Enabled = False
                            ComboBox_InputChannels.Enabled = False
                            Button_Open_Recording_ControlPanel.Enabled = False

                            ' The Enabled flag doubles as a transition guard: the faded image is
                            ' built and swapped only when the button goes from enabled to
                            ' disabled, not on every call.
                            Select Case Button_Setting.Enabled
                                Case True
                                    Button_Setting.Enabled = False
                                    ' The settings icon is faded harder (0.2) than the options
                                    ' icon (0.5).
                                    ReplaceButtonImage(Button_Setting, FadedResource(My.Resources.record_setting, 0.2))
                                    AdjustDpiScale.AdjustButtonImageDpiScale(Button_Setting)
                                Case False
                            End Select

                            Select Case Button_Rec_Options.Enabled
                                Case True
                                    Button_Rec_Options.Enabled = False
                                    ReplaceButtonImage(Button_Rec_Options, FadedResource(My.Resources.record_more_options, 0.5))
                                    AdjustDpiScale.AdjustButtonImageDpiScale(Button_Rec_Options)
                                Case False
                            End Select

                        ' Restores the unfaded resource images, but only for buttons that were
                        ' disabled. This mirrors the Recording/Paused branch, so repeated calls
                        ' create no new images.
                        Case AudioSoundRecorder.enumRecorderStates.Stopped
                            ComboBox_InputDevices.Enabled = True
                            ComboBox_InputChannels.Enabled = True
                            Button_Open_Recording_ControlPanel.Enabled = True

                            Select Case Button_Setting.Enabled
                                Case True
                                Case False
                                    Button_Setting.Enabled = True
                                    ReplaceButtonImage(Button_Setting, My.Resources.record_setting)
                                    AdjustDpiScale.AdjustButtonImageDpiScale(Button_Setting)
                            End Select

                            Select Case Button_Rec_Options.Enabled
                                Case True
                                Case False
                                    Button_Rec_Options.Enabled = True
                                    ReplaceButtonImage(Button_Rec_Options, My.Resources.record_more_options)
                                    AdjustDpiScale.AdjustButtonImageDpiScale(Button_Rec_Options)
                            End Select
                    End Select
                Case Else
                    ComboBox_InputChannels.Enabled = False
            End Select

        Catch ex As Exception
            LogsForm_Add("Error: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus, so the FormIsLoaded flag limits this setup
    ''' to the first activation.
    ''' </summary>
    Private Sub FrmAudioRecorder_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            If FormIsLoaded = False Then
                FormIsLoaded = True
                SkinColors.SkinColor_Update(Me)

                Panel_Black.BackColor = Label_Spectrum.BackColor
                Button_Rec.BackColor = REC_Button_Color
                ' Setting the hover and press colours to Nothing makes the flat buttons fall back
                ' to their own back colour.
                Button_Rec.FlatAppearance.MouseOverBackColor = Nothing
                Button_Rec.FlatAppearance.MouseDownBackColor = Nothing
                Button_Rec_Options.BackColor = REC_Button_Color
                Button_Rec_Options.FlatAppearance.MouseOverBackColor = Nothing
                Button_Rec_Options.FlatAppearance.MouseDownBackColor = Nothing

                Panel_Top.BackColor = SkinColors.Color_Button
                Button_Setting.BackColor = SkinColors.Color_Button
                Button_Setting.FlatAppearance.BorderSize = 0
                Label_SelectionStart.BackColor = SkinColors.Color_FileList_BackColor
                Label_SelectionEnd.BackColor = SkinColors.Color_FileList_BackColor

                Button_SelectAll.FlatAppearance.BorderSize = 0
                Button_RemoveSelection.FlatAppearance.BorderSize = 0
                Button_Copy.FlatAppearance.BorderSize = 0
                Button_Paste.FlatAppearance.BorderSize = 0
                Button_Delete.FlatAppearance.BorderSize = 0
                Button_RemoveSilence.FlatAppearance.BorderSize = 0
                Button_Amplify.FlatAppearance.BorderSize = 0
                Button_Undo.FlatAppearance.BorderSize = 0

                Button_SelectAll.FlatAppearance.MouseOverBackColor = Color.Black
                Button_RemoveSelection.FlatAppearance.MouseOverBackColor = Color.Black
                Button_Copy.FlatAppearance.MouseOverBackColor = Color.Black
                Button_Paste.FlatAppearance.MouseOverBackColor = Color.Black
                Button_Delete.FlatAppearance.MouseOverBackColor = Color.Black
                Button_RemoveSilence.FlatAppearance.MouseOverBackColor = Color.Black
                Button_Amplify.FlatAppearance.MouseOverBackColor = Color.Black
                Button_Undo.FlatAppearance.MouseOverBackColor = Color.Black

                Record_MenuItem1.Enabled = False
                Record_MenuItem2.Enabled = True
                ' The activation result is stored on Activate.App_IsActivated before the title is
                ' chosen from it.
                Global.AudioRecorder.Activate.App_IsActivated = Global.AudioRecorder.Activate.IsAppActivated()
                Dim DeviceName As String
                DeviceName = My.Resources.GlobalString.frmAudioRecorder_frmAudioRecorder_Activated_RecordAudio

                ' Any result other than Activated adds the non-activated note. With admin mode on
                ' as well, the title reads as the record-audio text, then the note in brackets,
                ' then " - Admin".
                Select Case Global.AudioRecorder.Activate.App_IsActivated
                    Case = Global.AudioRecorder.Activate.LicenseReportType.Activated
                        Me.Text = DeviceName
                    Case Else
                        Me.Text = DeviceName & " (" & My.Resources.GlobalString.AppNonActivated & ")"
                End Select

                Select Case MainModule.AdminMode
                    Case True
                        Me.Text = Me.Text & " - Admin"
                    Case False

                End Select

                ' The selection view is reset and the setup timer started only after the skin and
                ' title work, so the recorder setup runs against a fully styled form.
                Reset_SelectionView()
                Timer_SetupRecorder.Enabled = True
            End If

        Catch ex As Exception
            LogsForm_Add("Error: " & ex.ToString)
        End Try
    End Sub

    Private Sub FrmAudioRecorder_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' And evaluates both sides; the log window opens only for F12 while AdminMode is True, and
        ' any other key does nothing here.
        Select Case e.KeyCode = Keys.F12 And AdminMode = True
            Case True
                FrmLogs.Show()
                FrmLogs.BringToFront()
            Case False
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Empty handler with no Handles clause.
    ''' </summary>
    Private Sub FrmAudioRecorder_Resize(sender As Object, e As EventArgs)
    End Sub
End Class
