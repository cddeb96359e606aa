' Handles the main form's events: it accepts dropped files or folders and adds them to the media
' list, forwards keys and mouse-enter to the file list, and builds the form on load. Load creates
' the file list, converter and training animation, attaches their event handlers, picks the thread
' culture, sets button images, prepares the media data, then sets texts and DPI scaling. The drag
' handlers depend on state from Load: AllowToAddFile, TrainingMotion, Converter and
' MediaTools.Dictionary_Input_Format. Errors in each handler are logged rather than raised.
Imports System.IO
Imports System.Globalization
Imports System.Threading

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Form Events"

    ''' <summary>
    ''' Whether the drop is a file or a folder is decided only by the first dropped path. Files go
    ''' straight to AddFile. For a folder, a wildcard pattern built from every known input format is
    ''' used to collect matching entries.
    ''' </summary>
    Private Sub FrmMain_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop, Panel_FileListMain.DragDrop, Panel_DragFile.DragDrop, Label_DragInstruction.DragDrop

        ' Downloader mode ignores drops, just as DragEnter ignores drags, so nothing can be added
        ' in that mode.
        If AppTypeMode = AppType.AppDownloader Then Exit Sub

        Try

            If AllowToAddFile = True Then

                ' Drops are only accepted while this is the only form shown (the wait form stays open
                ' while hidden) and no conversion is running.
                If My.Application.OpenForms.Cast(Of Form).Count(Function(f) f.Visible) = 1 And Not Converter.IsBusy() Then

                    Dim Files() As String = e.Data.GetData(DataFormats.FileDrop)
                    Dim Path As String = ""

                    'Añadir archivo
                    If (File.GetAttributes(Files(0)) And FileAttributes.Directory) <> FileAttributes.Directory Then
                        MediaTools.AddFile(e.Data.GetData(DataFormats.FileDrop), False)
                        Exit Sub
                    End If

                    'Añadir carpeta
                    Dim Count As Integer = MediaTools.Dictionary_Input_Format.Count - 1

                    For index = 0 To Count

                        ' Each key adds one term, so keys ".mp3" and ".wav" give "*.mp3|*.wav|",
                        ' which ends with a separator.
                        Path &= "*" & MediaTools.Dictionary_Input_Format.Keys(index) & "|"

                    Next

                    ' Only the first dropped folder is scanned. The 500 is passed to AddFolder
                    ' unchanged.
                    Dim list As List(Of String) = MediaTools.AddFolder(Files(0), 500, Path)

                    ' An empty result adds nothing and skips AddFile.
                    If list.Count > 0 Then

                        MediaTools.AddFile(list.ToArray, False)

                    End If

                End If

            End If

        Catch ex As Exception
            ' Failures such as an unreadable path in GetAttributes end up here and are logged.
            LogsForm_Add(ex.Message(), AudioConverter.LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' The Copy effect is set only when adding is allowed and the data holds dropped files.
    ''' Otherwise the effect stays None, and WinForms then raises no DragDrop for that drag.
    ''' </summary>
    Private Sub FrmMain_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter, Panel_FileListMain.DragEnter, Panel_DragFile.DragEnter, Label_DragInstruction.DragEnter

        If AppTypeMode = AppType.AppDownloader Then Exit Sub

        Try

            'Comprobar si se permite añadir archivos
            If (AllowToAddFile = True) Then

                ' The training hint is hidden as soon as the user drags something over the form.
                TrainingMotion.Hide()

                'Permitir añadir archivos
                If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy

            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message(), AudioConverter.LogsSection.ErrorMsg)
        End Try

    End Sub

    Private Sub FrmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' This works because Load sets KeyPreview, so the form sees keys before its child controls
        ' do.
        If e.KeyCode = Keys.F12 And AdminMode = True Then

            My.Forms.FrmLogs.Show()
            My.Forms.FrmLogs.BringToFront()

        End If

        ' Every key is forwarded to the file list, F12 included.
        FileList.WhenKeyPressed(e)

    End Sub

    Private Sub FrmMain_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp


    End Sub

    Private Sub FrmMain_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter

        FileList.ShowMouseHover(-1)

    End Sub

    ''' <summary>
    ''' The order matters: the controls exist before their handlers are attached, and the culture is
    ''' set before texts are applied.
    ''' </summary>
    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            Me.DoubleBuffered = True
            Me.KeyPreview = True

            'Cargar el ajuste de DPI
            dpivalue = AdjustDpiScale.GetDpiScale(Me).Value

            'Obtener el tema para cargar controles
            FileList = New FileListControl(Panel_FileListMain)
            AddHandler FileList.FileImage_Click, AddressOf FileList_Image_Click
            AddHandler FileList.FileInfo_Click, AddressOf FileList_Info_Click
            AddHandler FileList.FileEdit_Click, AddressOf FileList_Edit_Click
            AddHandler FileList.FileRow_Changed, AddressOf FileList_Row_Changed
            AddHandler FileList.FileRow_Click, AddressOf FileList_Row_Click
            AddHandler FileList.FileRow_Audio_SelectedIndexChanged, AddressOf FileList_Row_Audio_SelectedIndexChanged

            'Conversor de medios
            Converter = New ConverterControl

            AddHandler Converter.Converter_Progress, AddressOf Converter_ProgressChanged
            AddHandler Converter.Converter_Completed, AddressOf Converter_Completed
            AddHandler Converter.Converter_Log, AddressOf Converter_Log

            'Train program to use
            TrainingMotion = New TrainingMotionImage(PictureBox_Training1, TrainingMotionImage.DirectionType.DownUp, 10, 6000, 40)

            Original_OS_Language = My.Application.UICulture.Name
            Original_OS_LanguageName = Replace(My.Application.UICulture.NativeName, "", "", 1, -1, CompareMethod.Binary)

            ' This stays the language unless a saved value matches one of the cases.
            Dim language As String = "en"

            ' A fresh user has no registry key yet: GetValue then gives Nothing, read as "".
            Dim savedLanguage As String = CStr(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "", "")).Trim()

            Select Case savedLanguage

                Case ""
                    language = ""

                Case ""
                    language = ""

                Case ""
                    language = ""

                Case ""
                    language = ""

                Case ""
                    language = ""

                Case ""
                    language = ""

                Case ""
                    language = ""

                Case ""
                    language = ""

                Case ""
                    language = ""

                Case ""
                    language = ""

                Case ""
                    language = ""

                Case ""
                    language = ""

                Case ""
                    language = ""

            End Select

            ' An unknown culture name makes CultureInfo throw, which jumps to the Catch and skips
            ' the rest of Load.
            Thread.CurrentThread.CurrentCulture = New CultureInfo(language)
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(language)

            'Establecer las imágenes de los botones del panel superior
            Button_AddFiles.Image = My.Resources.add_file
            Button_AddMusic.Image = My.Resources.add_music
            Button_AddDVD.Image = My.Resources.add_dvd
            Button_AddURL.Image = My.Resources.add_url

            '---- Inicializar DATATABLE --------------------------------------------------------------------
            MediaTools.Setup_DataDictionary()

            ' This runs after the thread culture is set, so any culture-dependent lookups use the
            ' chosen language.
            SetFormCtrlText()
            ' This comes after the button images are assigned, so the new images are scaled as
            ' well.
            AdjustDpiScale.AdjustControlImagesDpiScale(Me)

        Catch ex As Exception
            LogsForm_Add(ex.Message(), AudioConverter.LogsSection.ErrorMsg)
        End Try

    End Sub

    Private Sub FrmMain_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        ' Refresh repaints the form and its children immediately on each resize, instead of
        ' waiting for a later invalidation.
        Me.Refresh()

    End Sub

#End Region

End Class
