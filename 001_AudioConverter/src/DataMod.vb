' Loads and saves preset tables as XML through a DataSet. OpenPreset fills the table from the
' required main file and then merges in an optional user file. SavePreset writes either the whole
' DataSet or only the rows that match a filter. Failures are shown in a message box and logged.
Imports System.Data
Imports System.Data.DataTableExtensions
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO

Friend Module DataMod

#Region "Open/Save Presets"

    ''' <summary>
    ''' Returns False only when the main file is missing or an exception occurs. A missing user file
    ''' or folder still counts as success, with only the main presets loaded.
    ''' </summary>
    Public Function OpenPreset(ByVal DataSet As DataSet, ByVal TableName As String, MainPresetFile As String, UserPresetFile As String) As Boolean
        Try
            If My.Computer.FileSystem.FileExists(MainPresetFile) Then
                'OK
            Else
                MessageBox.Show(MainPresetFile & " " & My.Resources.GlobalString.OpenPreset_FileNotFound, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                LogsForm_Add(MainPresetFile & "", LogsSection.ErrorMsg)
                Return False
            End If

            DataSet.Tables(TableName).ReadXml(MainPresetFile)

            ' An empty user path skips the merge.
            If UserPresetFile = "" Then

            ElseIf My.Computer.FileSystem.DirectoryExists(IO.Path.GetDirectoryName(UserPresetFile)) Then
                If My.Computer.FileSystem.FileExists(UserPresetFile) Then
                    'OK
                Else
                    Return True
                End If

                ' Clone copies only the schema, so the clone's table holds just the user file's
                ' rows.
                Dim ClonedDataSet As DataSet = DataSet.Clone()
                ClonedDataSet.Tables(TableName).ReadXml(UserPresetFile)

                ' Merge matches rows by primary key when the table defines one, so user presets
                ' override main ones. Without a key, the rows are appended.
                DataSet.Merge(ClonedDataSet.Tables(TableName))

            Else
                Return True
            End If

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message + "", LogsSection.ErrorMsg)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' SaveOnly is a DataTable.Select filter expression. When it is empty, every table in the
    ''' DataSet is written. Errors are not returned, so the caller cannot tell whether the save
    ''' worked.
    ''' </summary>
    Public Sub SavePreset(ByVal DataSet As DataSet, ByVal TableName As String, ByVal SaveOnly As String, ByVal PresetFile As String)
        Try
            Dim OldDataTable As DataTable
            Dim DateRS As DataRow()

            Dim ClonedDataSet As DataSet

            If SaveOnly = "" Then
                DataSet.WriteXml(PresetFile)
            Else
                ' The matching rows are imported into an empty clone of the table, so only that
                ' one table and those rows reach the file.
                ClonedDataSet = DataSet.Clone
                DateRS = DataSet.Tables(TableName).Select(SaveOnly)
                OldDataTable = ClonedDataSet.Tables(TableName)

                For i = 0 To DateRS.Length - 1

                    OldDataTable.ImportRow(DateRS(i))

                Next

                OldDataTable.WriteXml(PresetFile)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message + "", LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

End Module
