''' <summary>
''' The typed DataSet of the presets (read and written as XML by DataMod): the format presets
''' (table Preset, columns named by the Gdata.Preset_*_Value constants), the equalizer presets
''' (table AudioEQ: type, bands EQ1 to EQ10, MyPrimaryKey = the preset name) and the output
''' devices that FrmSearch finds (table DirOutput: a device or format, its output and image, and
''' the maker, device type, format and title of its preset, handed on as FrmFormatSetting's start).
''' </summary>
<System.ComponentModel.DesignerCategory("code")>
Partial Public Class DataSet
    Inherits System.Data.DataSet

    ''' <summary>
    ''' The three tables this DataSet builds and adds. The public properties return them, and Clone
    ''' points a copy's fields at the copy's own tables.
    ''' </summary>
    Private TablePreset As PresetDataTable
    Private TableAudioEQ As AudioEQDataTable
    Private TableDirOutput As DataTable

    ''' <summary>
    ''' Tables are added in the order Preset, AudioEQ, DirOutput, which is also their index order in
    ''' Tables. DirOutput is a plain DataTable of seven String columns with no typed rows and no
    ''' primary key, so it accepts repeated rows.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        DataSetName = "NewDataSet"
        TablePreset = New PresetDataTable
        TableAudioEQ = New AudioEQDataTable
        TableDirOutput = New DataTable("DirOutput")
        For Each Column As String In {"DeviceName", "DirOutput", "Device_Image", Gdata.Preset_Maker_Value, Gdata.Preset_Device_Type_Value, Gdata.Preset_FormatName_Value, Gdata.Preset_Tooltips_Value}
            TableDirOutput.Columns.Add(Column, GetType(String))
        Next
        Tables.Add(TablePreset)
        Tables.Add(TableAudioEQ)
        Tables.Add(TableDirOutput)
    End Sub

    Public ReadOnly Property Preset As PresetDataTable
        Get
            Return TablePreset
        End Get
    End Property

    Public ReadOnly Property AudioEQ As AudioEQDataTable
        Get
            Return TableAudioEQ
        End Get
    End Property

    Public ReadOnly Property DirOutput As DataTable
        Get
            Return TableDirOutput
        End Get
    End Property

    ''' <summary>
    ''' The base Clone builds the copy's tables from this schema, but it does not set the copy's
    ''' private fields. Rebinding them by table name makes the copy's Preset, AudioEQ and DirOutput
    ''' return the tables in its own Tables collection. The preset table is looked up as "Preset",
    ''' so it is found only while Gdata.SettingTableName gives that name; otherwise Tables("Preset")
    ''' yields Nothing.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim Copy As DataSet = CType(MyBase.Clone(), DataSet)
        Copy.TablePreset = CType(Copy.Tables("Preset"), PresetDataTable)
        Copy.TableAudioEQ = CType(Copy.Tables("AudioEQ"), AudioEQDataTable)
        Copy.TableDirOutput = Copy.Tables("DirOutput")
        Return Copy
    End Function

    Public Class PresetDataTable
        Inherits TypedTableBase(Of PresetRow)

        ''' <summary>
        ''' Every column is a String, so sizes, rates, bitrates and the Default, Locked and Hidden
        ''' flags are all kept as text and must be parsed by whoever reads them.
        ''' </summary>
        Public Sub New()
            TableName = Gdata.SettingTableName
            For Each Column As String In {Gdata.Preset_ID_Value, Gdata.Preset_Device_Type_Value, Gdata.Preset_FormatName_Value, Gdata.Preset_Format_Setting_Type_Value,
                                          Gdata.Preset_Tooltips_Value, Gdata.Preset_Icon_Name_Value, Gdata.Preset_Maker_Value,
                                          Gdata.Preset_Setting__Video_Size_Width_Value, Gdata.Preset_Setting__Video_Size_Height_Value, Gdata.Preset_Setting__Video_FPS_Value,
                                          Gdata.Preset_Setting__Video_Codec_Value, Gdata.Preset_Setting__Video_BitRate_Value, Gdata.Preset_Setting_Audio_Codec_Value,
                                          Gdata.Preset_Setting_Audio_Channels_Value, Gdata.Preset_Setting_Audio_BitRate_Value, Gdata.Preset_Setting_Audio_SampleRate_Value,
                                          Gdata.Preset_Setting_Audio_BitSize_Value, Gdata.Preset_Default_Value, Gdata.Preset_Locked_Value, Gdata.Preset_Hidden_Value}
                Columns.Add(Column, GetType(String))
            Next
            ' With the ID column as primary key, a row whose ID is already present, or that has no
            ' ID, is refused with an exception and is not added.
            PrimaryKey = {Columns(Gdata.Preset_ID_Value)}
        End Sub

        ''' <summary>
        ''' The cast holds because NewRowFromBuilder makes every row of this table a PresetRow. An
        ''' index outside 0 to Rows.Count - 1 throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As PresetRow
            Get
                Return CType(Rows(Index), PresetRow)
            End Get
        End Property

        ''' <summary>
        ''' The row must come from this table's NewRow and must not already belong to a table.
        ''' </summary>
        Public Sub AddPresetRow(ByVal Row As PresetRow)
            Rows.Add(Row)
        End Sub

        ''' <summary>
        ''' DataTable.Clone and Copy create the new table through this, so copies, including those
        ''' made by DataSet.Clone, stay PresetDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New PresetDataTable
        End Function

        ''' <summary>
        ''' NewRow and rows loaded from XML are built here, which is what lets Item cast them to
        ''' PresetRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PresetRow(builder)
        End Function

        ''' <summary>
        ''' The table uses this type for the row arrays it returns, such as those from Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(PresetRow)
        End Function
    End Class

    Public Class PresetRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class AudioEQDataTable
        Inherits TypedTableBase(Of AudioEQRow)

        ''' <summary>
        ''' One row per equalizer preset: its type, ten band values kept as text, and its name as
        ''' the key.
        ''' </summary>
        Public Sub New()
            TableName = "AudioEQ"
            For Each Column As String In {"Type", "EQ1", "EQ2", "EQ3", "EQ4", "EQ5", "EQ6", "EQ7", "EQ8", "EQ9", "EQ10", "MyPrimaryKey"}
                Columns.Add(Column, GetType(String))
            Next
            ' Because the name is the key, adding a second preset with the same name throws and
            ' keeps the first.
            PrimaryKey = {Columns("MyPrimaryKey")}
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As AudioEQRow
            Get
                Return CType(Rows(Index), AudioEQRow)
            End Get
        End Property

        Public Sub AddAudioEQRow(ByVal Row As AudioEQRow)
            Rows.Add(Row)
        End Sub

        Protected Overrides Function CreateInstance() As DataTable
            Return New AudioEQDataTable
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New AudioEQRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(AudioEQRow)
        End Function
    End Class

    Public Class AudioEQRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' CStr of an unset (DBNull) cell throws, so every band must be filled before it is read.
        ''' EQ2 to EQ10 follow the same rule.
        ''' </summary>
        Public ReadOnly Property EQ1 As String
            Get
                Return CStr(Me("EQ1"))
            End Get
        End Property
        Public ReadOnly Property EQ2 As String
            Get
                Return CStr(Me("EQ2"))
            End Get
        End Property
        Public ReadOnly Property EQ3 As String
            Get
                Return CStr(Me("EQ3"))
            End Get
        End Property
        Public ReadOnly Property EQ4 As String
            Get
                Return CStr(Me("EQ4"))
            End Get
        End Property
        Public ReadOnly Property EQ5 As String
            Get
                Return CStr(Me("EQ5"))
            End Get
        End Property
        Public ReadOnly Property EQ6 As String
            Get
                Return CStr(Me("EQ6"))
            End Get
        End Property
        Public ReadOnly Property EQ7 As String
            Get
                Return CStr(Me("EQ7"))
            End Get
        End Property
        Public ReadOnly Property EQ8 As String
            Get
                Return CStr(Me("EQ8"))
            End Get
        End Property
        Public ReadOnly Property EQ9 As String
            Get
                Return CStr(Me("EQ9"))
            End Get
        End Property
        ''' <summary>
        ''' The stored text is returned as it is; Glob_GetValue turns "value" or "name=value" into a
        ''' number.
        ''' </summary>
        Public ReadOnly Property EQ10 As String
            Get
                Return CStr(Me("EQ10"))
            End Get
        End Property
    End Class

End Class
