' Lets the user find an output preset by typing part of a device or format name, and hands back
' the chosen row as a settings string. On first activation the form loads the "DirOutput" table
' through DataMod.OpenPreset. Each key release in the search box runs SearchDB, which rebuilds a
' panel of image buttons for the matching rows. Key presses, clicks and closing share flags with a
' running scan: they can stop it or queue a fresh one. Clicking an item when no scan is running
' writes every column of its row into SettingValues and sets DialogResult to OK.
Imports System.IO

Public Class FrmSearch
    ''' <summary>
    ''' True while SearchDB is scanning rows; handlers check it to decide whether to cancel, queue a
    ''' rerun or act directly.
    ''' </summary>
    Dim IsSearchingDB As Boolean = False
    ''' <summary>
    ''' Polled once per row inside the SearchDB loop; setting it ends the scan after the current
    ''' row.
    ''' </summary>
    Dim CancelSearchingDB As Boolean = False
    ''' <summary>
    ''' Set by a key release during a scan so SearchDB runs once more with the final text when the
    ''' current scan ends.
    ''' </summary>
    Dim SearchAgain As Boolean = False
    Dim FormIsLoaded As Boolean = False
    ''' <summary>
    ''' Result for the caller, built as "ColumnName=Value;" for every column of the clicked row.
    ''' </summary>
    Public SettingValues As String = ""
    Dim table As DataTable
    ''' <summary>
    ''' Snapshot of all table rows taken at the start of each search and indexed by the same counter
    ''' as table.Rows.
    ''' </summary>
    Dim foundRows() As DataRow

    ''' <summary>
    ''' Activated fires each time the form regains focus, so FormIsLoaded limits preset loading to
    ''' the first activation.
    ''' </summary>
    Private Sub FrmSearch_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If FormIsLoaded = False Then
            FormIsLoaded = True
            Try
                ' The default preset sits next to the executable, while the user preset is under
                ' the roaming AppData folder for this company and product.
                Dim PresetFile = Path.Combine(My.Application.Info.DirectoryPath & "\" & My.Settings.Preset_Folder_Name & "\", My.Settings.Format_Preset_Name)
                Dim PresetPathToRead = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\" & My.Settings.Preset_Folder_Name & "\" & My.Settings.Format_User_Preset_Name
                If DataMod.OpenPreset(DataSet, "DirOutput", PresetFile, PresetPathToRead) = True Then
                Else
                    Me.Dispose()
                End If
                table = DataSet.Tables("DirOutput")
            Catch ex As Exception
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                MainModule.LogsForm_Add(ex.Message & " On loading presets", MainModule.LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    Private Sub FrmSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Search
        Label_Info.Text = My.Resources.GlobalString.FrmSearch_FrmSearch_Load_TypeDeviceOrFormatName
        AdjustDpiScale.AdjustButtonImageDpiScale(Button_Erase)
    End Sub

    ''' <summary>
    ''' Setting the cancel flag lets a scan that is still in its DoEvents loop stop at its next row
    ''' check.
    ''' </summary>
    Private Sub FrmSearch_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If IsSearchingDB = True Then
            CancelSearchingDB = True
        End If

        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If
    End Sub

    Private Sub FrmSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub TextBox_Search_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox_Search.KeyDown
        ' Any key press stops a running scan, so typing never waits for the full table to be
        ' walked.
        CancelSearchingDB = True
    End Sub

    Private Sub TextBox_Search_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_Search.KeyUp
        If IsSearchingDB = True Then
            SearchAgain = True
        Else
            ' The flag must be cleared here because the KeyDown just before this set it; otherwise
            ' the new scan would stop after its first row.
            CancelSearchingDB = False
            SearchDB()
        End If
    End Sub

    Private Sub Button_Erase_Click(sender As Object, e As EventArgs) Handles Button_Erase.Click
        TextBox_Search.Text = ""
        SearchDB()
    End Sub

    Private Sub SearchDB()
        Try
            IsSearchingDB = True

            foundRows = table.Select("")

            ' ToList copies the buttons first, so disposing them (which removes them from
            ' Controls) does not disturb the loop; their resized images are disposed as well.
            For Each OldItem As Button In FlowLayoutPanel_Found.Controls.OfType(Of Button)().ToList()
                Dim OldImage As Image = OldItem.Image
                OldItem.Dispose()
                If OldImage IsNot Nothing Then OldImage.Dispose()
            Next
            FlowLayoutPanel_Found.Controls.Clear()
            FlowLayoutPanel_Found.Refresh()

            Dim ImageFile As Image
            Dim ImageName As String
            Dim SearchText As String

            ' With an empty box the erase button reverts to the search icon, the hint returns and
            ' no rows are scanned.
            If TextBox_Search.Text = "" Then
                IsSearchingDB = False
                Button_Erase.Enabled = False
                Button_Erase.BackColor = TextBox_Search.BackColor
                Button_Erase.Image = My.Resources.Resources.search_find
                AdjustDpiScale.AdjustButtonImageDpiScale(Button_Erase)
                Label_Info.Visible = True
                Return
            End If

            Button_Erase.Enabled = True
            Button_Erase.BackColor = Color.Silver
            Button_Erase.Image = My.Resources.Resources.search_erase
            AdjustDpiScale.AdjustButtonImageDpiScale(Button_Erase)
            Label_Info.Visible = False
            ProgressBar_Search.Visible = True
            ' Maximum is the last row index because Value is set to the loop counter, which runs
            ' from 0 to Rows.Count - 1.
            ProgressBar_Search.Maximum = table.Rows.Count - 1

            Dim ItemCountMax As Integer = table.Rows.Count - 1

            Dim ItemCountMin As Integer = 0

            For ItemCountMin = 0 To ItemCountMax Step +1
                ' Recomputed on every row because DoEvents lets the text change mid-scan. A
                ' leading dot is stripped, so " .flac" becomes "FLAC". A lone "." becomes empty
                ' and ends the loop.
                SearchText = Trim(UCase(TextBox_Search.Text))
                If Strings.Left(SearchText, 1) = "." Then
                    SearchText = Strings.Right(SearchText, Len(SearchText) - 1)
                End If

                If SearchText <> "" Then
                    ' Case-insensitive substring test on DeviceName or DirOutput; InStr returns 0
                    ' only when the text is absent.
                    If InStr(UCase(foundRows(ItemCountMin)("DeviceName")), SearchText) <> 0 Or InStr(UCase(foundRows(ItemCountMin)("DirOutput")), SearchText) <> 0 Or InStr(UCase(foundRows(ItemCountMin)("DirOutput")), SearchText) <> 0 Then
                        ' Builds the resource name by turning spaces into underscores and
                        ' prefixing "_" before a leading digit, so "3 Series" becomes "_3_Series".
                        ImageName = Replace(foundRows(ItemCountMin)("Device_Image"), " ", "_")
                        If IsNumeric(Strings.Left(ImageName, 1)) Then
                            ImageName = "_" & ImageName
                        End If
                        ImageFile = My.Resources.Resources.ResourceManager.GetObject(ImageName)

                        AddItem(ImageFile, foundRows(ItemCountMin)("DeviceName"), foundRows(ItemCountMin)("DirOutput"), Color.Transparent)
                    End If
                Else
                    Exit For
                End If

                ProgressBar_Search.Value = ItemCountMin
                If CancelSearchingDB = True Then
                    Exit For
                End If
                ' Pumping messages here is what lets the key, click and close handlers set the
                ' cancel and rerun flags during a scan.
                My.Application.DoEvents()
            Next

            ProgressBar_Search.Visible = False
            IsSearchingDB = False

            ' The box may have been emptied while the scan ran, so any partial results are cleared
            ' and the idle look is restored.
            If TextBox_Search.Text = "" Then
                FlowLayoutPanel_Found.Controls.Clear()
                FlowLayoutPanel_Found.Refresh()
                Button_Erase.Enabled = False
                Button_Erase.BackColor = TextBox_Search.BackColor
                Button_Erase.Image = My.Resources.Resources.search_find
                AdjustDpiScale.AdjustButtonImageDpiScale(Button_Erase)
                Label_Info.Visible = True
            End If

            ' The rerun happens only after both flags are reset, and it is skipped if the form was
            ' disposed while scanning.
            If SearchAgain = True AndAlso Not Me.IsDisposed Then
                SearchAgain = False
                CancelSearchingDB = False
                SearchDB()
            End If
        Catch ex As Exception
            ' Clearing the flag keeps later key releases able to start a scan after a failure.
            IsSearchingDB = False
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & " On searching", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub AddItem(ByVal Image As Image, ByVal Label As String, ByVal ItemID As String, ByVal BackColor As Color)
        Try
            Dim Item As Button = New Button
            ' Button and image sizes scale with the form's DPI factor; at 1.5 the button is 225 by
            ' 120 * 1.5 = 180.
            Item.Size = New Size(150 * AdjustDpiScale.GetDpiScale(Me).Value, 120 * AdjustDpiScale.GetDpiScale(Me).Value)
            ' The DirOutput value stored in Tag is how the click handler finds the row again.
            Item.Tag = ItemID
            With Item
                .FlatAppearance.BorderSize = 0
                .FlatStyle = FlatStyle.Flat
                .ImageAlign = ContentAlignment.TopCenter
                .Image = MediaTools.ResizeImage(Image, New Size(80 * AdjustDpiScale.GetDpiScale(Me).Value, 85 * AdjustDpiScale.GetDpiScale(Me).Value), MediaTools.ImageSizeStyle.AutoResize)
                .TextAlign = ContentAlignment.BottomCenter
                .TextImageRelation = TextImageRelation.Overlay
                .Text = Label
                .BackColor = BackColor
                AddHandler .Click, AddressOf FlowLayoutPanel_Childs_Click
                FlowLayoutPanel_Found.Controls.Add(Item)
                FlowLayoutPanel_Found.Refresh()
            End With
            My.Application.DoEvents()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & " On adding item:" & Label & " with DirOutput:" & ItemID, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FlowLayoutPanel_Childs_Click(sender As Object, e As EventArgs)
        Try
            ' A click during a scan only stops it; a later click, once the scan has ended, makes
            ' the selection.
            If IsSearchingDB = True Then
                CancelSearchingDB = True
            Else
                ' Looks up the first row whose DirOutput equals the button's Tag, with the value
                ' placed inside quotes in the filter, then takes its position in table.Rows.
                Dim ID As Integer = table.Rows.IndexOf(table.Select("DirOutput = '" & sender.Tag & "'").FirstOrDefault())
                Dim ValuesSelected As String = ""
                Dim ItemCountMax As Integer = table.Columns.Count - 1
                Dim ItemCountMin As Integer = 0

                Do Until ItemCountMin > ItemCountMax

                    ' The position from table.Rows is used on foundRows, so this relies on both
                    ' listing rows in the same order.
                    ValuesSelected = ValuesSelected & table.Columns(ItemCountMin).ColumnName & "=" & foundRows(ID)(table.Columns(ItemCountMin).ColumnName) & ";"

                    ItemCountMin = ItemCountMin + 1
                Loop
                SettingValues = ValuesSelected
                My.Application.DoEvents()
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " On selecting item", LogsSection.ErrorMsg)
        End Try

    End Sub

End Class
