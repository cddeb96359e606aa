' Nested helper types for the file list control. Five collection classes each create one kind of
' WinForms control, place it on a host panel, and remove controls last-in-first-out, so the
' collection and the panel's Controls stay in step. A small name/ID pair class lets list controls
' show a name while carrying an ID string. Enums hold the rename modes, image sizing styles, row
' states and canvas states.
#Region " Imports "


#End Region

Partial Public Class FileListControl

#Region "  Classes  "

    ''' <summary>
    ''' The collection and the host panel's Controls grow together in Add. Add returns the new label
    ''' so the caller can set its text, position and size.
    ''' </summary>
    Private Class ThumbListView_Label
        Inherits CollectionBase
        ''' <summary>
        ''' Set once in the constructor. Every control this collection creates is parented to this
        ''' panel.
        ''' </summary>
        Private ReadOnly HostForm As Panel

        Public Function Add() As Label
            Dim NewLabel As New Label
            MyBase.List.Add(NewLabel)
            HostForm.Controls.Add(NewLabel)
            Return NewLabel
        End Function

        Public Sub New(host As Panel)
            HostForm = host
        End Sub

        Default ReadOnly Property Item(Index As Integer) As Label
            Get
                ' CollectionBase exposes an ArrayList, so an index outside 0 to Count-1 raises
                ' ArgumentOutOfRangeException.
                Return MyBase.List.Item(Index)
            End Get
        End Property

        ''' <summary>
        ''' Only the most recently added label is removed, and an empty collection is left as is.
        ''' The order matters: the label is detached from the panel, then disposed, then dropped
        ''' from the list. Item(Count - 1) must still find it in the first two steps, so RemoveAt
        ''' must come last.
        ''' </summary>
        Public Sub Remove()
            If MyBase.Count > 0 Then
                HostForm.Controls.Remove(Item(MyBase.Count - 1))
                Item(MyBase.Count - 1).Dispose()
                MyBase.List.RemoveAt(MyBase.Count - 1)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Follows the same add and last-in-first-out remove pattern as the label collection, for
    ''' picture boxes.
    ''' </summary>
    Private Class ThumbListView_PictureBox
        Inherits CollectionBase
        Private ReadOnly HostForm As Panel

        Public Function Add() As PictureBox
            Dim NewPictureBox As New PictureBox
            MyBase.List.Add(NewPictureBox)
            HostForm.Controls.Add(NewPictureBox)
            Return NewPictureBox
        End Function

        Public Sub New(host As Panel)
            HostForm = host
        End Sub

        Default ReadOnly Property Item(Index As Integer) As PictureBox
            Get
                ' An index equal to Count, one past the end, yields Nothing instead of an
                ' exception. With three boxes, Item(3) returns Nothing, while Item(4) still
                ' throws.
                If MyBase.List.Count = Index Then
                    Return Nothing
                End If
                Return MyBase.List.Item(Index)
            End Get
        End Property

        Public Sub Remove()
            If MyBase.Count > 0 Then
                HostForm.Controls.Remove(Item(MyBase.Count - 1))
                Item(MyBase.Count - 1).Dispose()
                MyBase.List.RemoveAt(MyBase.Count - 1)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Follows the same add and last-in-first-out remove pattern, for text boxes.
    ''' </summary>
    Private Class ThumbListView_TextBox
        Inherits CollectionBase
        Private ReadOnly HostForm As Panel

        Public Function Add() As TextBox
            Dim NewTextBox As New TextBox
            MyBase.List.Add(NewTextBox)
            HostForm.Controls.Add(NewTextBox)
            Return NewTextBox
        End Function

        Public Sub New(host As Panel)
            HostForm = host
        End Sub

        Default ReadOnly Property Item(Index As Integer) As TextBox
            Get
                Return MyBase.List.Item(Index)
            End Get
        End Property

        Public Sub Remove()
            If MyBase.Count > 0 Then
                HostForm.Controls.Remove(Item(MyBase.Count - 1))
                Item(MyBase.Count - 1).Dispose()
                MyBase.List.RemoveAt(MyBase.Count - 1)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Follows the same add and last-in-first-out remove pattern, for combo boxes.
    ''' </summary>
    Private Class ThumbListView_ComboBox
        Inherits CollectionBase
        Private ReadOnly HostForm As Panel

        Public Function Add() As ComboBox
            Dim NewComboBox As New ComboBox
            MyBase.List.Add(NewComboBox)
            HostForm.Controls.Add(NewComboBox)
            Return NewComboBox
        End Function

        Public Sub New(host As Panel)
            HostForm = host
        End Sub

        Default ReadOnly Property Item(Index As Integer) As ComboBox
            Get
                Return MyBase.List.Item(Index)
            End Get
        End Property

        Public Sub Remove()
            If MyBase.Count > 0 Then
                HostForm.Controls.Remove(Item(MyBase.Count - 1))
                Item(MyBase.Count - 1).Dispose()
                MyBase.List.RemoveAt(MyBase.Count - 1)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Follows the same add and last-in-first-out remove pattern, for buttons.
    ''' </summary>
    Private Class ThumbListView_Button
        Inherits CollectionBase
        Private ReadOnly HostForm As Panel

        Public Function Add() As Button
            Dim NewButton As New Button
            MyBase.List.Add(NewButton)
            HostForm.Controls.Add(NewButton)
            Return NewButton
        End Function

        Public Sub New(host As Panel)
            HostForm = host
        End Sub

        Default ReadOnly Property Item(Index As Integer) As Button
            Get
                Return MyBase.List.Item(Index)
            End Get
        End Property

        Public Sub Remove()
            If MyBase.Count > 0 Then
                HostForm.Controls.Remove(Item(MyBase.Count - 1))
                Item(MyBase.Count - 1).Dispose()
                MyBase.List.RemoveAt(MyBase.Count - 1)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Pairs a display name with an ID string. ToString returns the name, so a list control shows
    ''' the name while ItemData keeps the ID.
    ''' </summary>
    Public Class MyList
        Private sName As String
        Private iID As String

        Public Sub New()
            Me.sName = ""
            ' The default ID is the string "0", not an empty string.
            Me.iID = CStr(0)
        End Sub

        Public Sub New(Name As String, ID As String)
            Me.sName = Name
            Me.iID = ID
        End Sub

        Public Property Name As String
            Get
                Return Me.sName
            End Get
            Set(value As String)
                Me.sName = value
            End Set
        End Property

        Public Property ItemData As String
            Get
                Return Me.iID
            End Get
            Set(value As String)
                Me.iID = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return Me.sName
        End Function
    End Class

#End Region

#Region "  Enums  "

    ''' <summary>
    ''' Numbering starts at 1, so the members run from 1 to 8 (Replace is 8), and 0 matches no
    ''' member.
    ''' </summary>
    Public Enum Rename_All
        CapitalizeEachWord = 1
        SentenceCase
        LowerCase
        UpperCase
        Numbers
        AddBeforeName
        AddAfterName
        Replace
    End Enum

    ''' <summary>
    ''' Values run from 0, so AutoResize is the default value of this type.
    ''' </summary>
    Public Enum ImageSizeStyle
        AutoResize
        AutoCropping
        Stretch
        Center
    End Enum

    ''' <summary>
    ''' Values run from 0, so List_Ready is the default value of this type.
    ''' </summary>
    Public Enum RowStatus
        List_Ready
        List_InProgress
        List_Done
        List_Error
    End Enum

    ''' <summary>
    ''' Values run from 0, so List_Idle is the default value of this type.
    ''' </summary>
    Public Enum CanvasStatus
        List_Idle
        List_Busy
    End Enum

#End Region

End Class
