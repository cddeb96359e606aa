Imports System.Runtime.CompilerServices

''' <summary>
''' Extension methods the forms and the file list call on framework types.
''' </summary>
Module Extensions

    ''' <summary>The files chosen in an open dialog.</summary>
    <Extension()>
    Public Function GetFiles(ByVal Dialog As OpenFileDialog) As String()
        Return Dialog.FileNames
    End Function

    ''' <summary>The folder that holds a file path.</summary>
    <Extension()>
    Public Function GetParentFolder(ByVal FilePath As String) As String
        Return IO.Path.GetDirectoryName(FilePath)
    End Function

    <Extension()>
    Public Function HasValue(ByVal Combo As ComboBox) As Boolean
        Return Combo.SelectedIndex >= 0
    End Function

    ''' <summary>
    ''' A working copy of a combo box's items: changes to it (Insert, RemoveAt) reach the combo box
    ''' with LoadListItem. Until it is changed, each call reads the items afresh.
    ''' </summary>
    <Extension()>
    Public Function ListItem(ByVal Combo As ComboBox) As Collections.ObjectModel.Collection(Of Object)
        Dim List As ComboItemList = Nothing
        If Not ComboLists.TryGetValue(Combo, List) OrElse Not List.Changed Then
            ComboLists.Remove(Combo)
            List = New ComboItemList
            For Each Item As Object In Combo.Items
                List.Add(Item)
            Next
            List.Changed = False
            ComboLists.Add(Combo, List)
        End If
        Return List
    End Function

    <Extension()>
    Public Sub LoadListItem(ByVal Combo As ComboBox)
        Dim List As ComboItemList = Nothing
        If Not ComboLists.TryGetValue(Combo, List) Then Exit Sub
        ComboLists.Remove(Combo)
        Combo.Items.Clear()
        For Each Item As Object In List
            Combo.Items.Add(Item)
        Next
    End Sub

    Private ComboLists As New ConditionalWeakTable(Of ComboBox, ComboItemList)

    Private Class ComboItemList
        Inherits Collections.ObjectModel.Collection(Of Object)
        Public Changed As Boolean = False
        Protected Overrides Sub InsertItem(index As Integer, item As Object)
            MyBase.InsertItem(index, item) : Changed = True
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : Changed = True
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As Object)
            MyBase.SetItem(index, item) : Changed = True
        End Sub
    End Class

End Module
