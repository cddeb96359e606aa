' Manages the per-row subtitle selection, bulk renaming of row titles, and two collections that
' create and dispose child controls on a host panel. The subtitle methods read and set the
' selection of `FilePanelSubtitle(RowIndex)`, whose items are `MyList` entries identified by
' `ItemData`. `RenameAll` walks rows 0 to `Count - 1`. For each row it builds a new title from
' `GetTitle`, stores it with `SetTitle`, then calls `Refresh` for that row. The nested collections
' keep their `List` and the host panel's `Controls` in step: `Add` appends to both, and `Remove`
' always takes the last control.
Option Strict On
Imports System.Drawing
Imports System.IO
Partial Public Class FileListControl


#Region "--==[ DEFENITIONS ]==--"

#End Region


#Region "--==[ METHODS | Subtitles ]==--"

    ''' <summary>
    ''' Gives the `ItemData` of the selected item only while the row's subtitle combo is visible,
    ''' and "" when it is hidden.
    ''' </summary>
    Public Function SelectedSubtitle(ByVal RowIndex As Integer) As String
        Try
            If (FilePanelSubtitle(RowIndex).Visible) Then
                Return CType(FilePanelSubtitle(RowIndex).Items(FilePanelSubtitle(RowIndex).SelectedIndex), MyList).ItemData
            Else
                Return ""
            End If
        Catch ex As Exception
            ' A bad row index, or `SelectedIndex` -1 (nothing selected), lands here; the error is
            ' logged as "message | row/count!" and "" is returned.
            MainModule.LogsForm_Add(ex.Message & " | " & RowIndex.ToString & "/" & Count.ToString & "!", MainModule.LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' With no `SubtitleID`, the item is selected by position `ComboItemIndex`. Otherwise
    ''' `ComboItemIndex` is ignored and the first item whose `ItemData` equals `SubtitleID` is
    ''' selected.
    ''' </summary>
    Public Sub SubtitleComboSelectIndex(ByVal RowIndex As Integer, ByVal ComboItemIndex As Integer, Optional ByVal SubtitleID As String = "")
        Try
            Dim From As Integer
            Dim I As Integer
            Dim Str As MyList

            If SubtitleID = "" Then
                '----[SELECT ANY SUBTITLE]----
                FilePanelSubtitle(RowIndex).SelectedIndex = ComboItemIndex
            Else
                '----[SELECT ANY SUBTITLE]----

                I = FilePanelSubtitle(RowIndex).Items.Count - 1
                From = 0
                Do While (True)
                    ' Once every item has been checked without a match, the loop ends and the
                    ' current selection is left unchanged.
                    If (From <= I) Then
                        Str = CType(FilePanelSubtitle(RowIndex).Items.Item(From), MyList)
                        If (SubtitleID = Str.ItemData) Then
                            FilePanelSubtitle(RowIndex).SelectedIndex = From
                            Exit Sub
                        End If
                    Else
                        Exit Do
                    End If
                    From += 1
                Loop

            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " | " & RowIndex.ToString & "/" & Count.ToString & "!", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' `Value1` is the start number for `Numbers`, the text to insert for the Add options, or the
    ''' search text for `Replace`. `Value2` is used only as the replacement text.
    ''' </summary>
    Public Sub RenameAll(ByVal RenameOpt As Rename_All, Optional ByVal Value1 As String = "", Optional ByVal Value2 As String = "")
        Try
            If (Count() <> 0) Then
                Dim From As Integer
                Dim I As Integer, ids() As String, lim As Integer, X = ""
                Dim Title1 As String
                Dim Title2 As String
                Dim Title3 As String
                Dim Title4 As String
                Dim Title5 As String
                Dim Title6 As String

                I = Count - 1
                From = 0
                Do While (True)
                    If (From <= I) Then
                        Select Case RenameOpt
                            Case Rename_All.CapitalizeEachWord
                                X = ""
                                ' Splitting on single spaces keeps empty entries for repeated
                                ' spaces, so spacing survives. For example, "my  SONG.MP3" gives
                                ' ["my", "", "SONG.MP3"], which becomes "My  Song.mp3". The
                                ' extension is part of the last word and is recased too.
                                ids = Split(GetTitle(From), " ", -1, CompareMethod.Text)

                                lim = UBound(ids)
                                Dim id As Integer
                                id = 0
                                Do While (True)
                                    If (id <= lim) Then

                                        If (ids(id) <> "") Then
                                            ' Each word's first letter is uppercased and the rest
                                            ' lowercased, and a trailing space is added after each
                                            ' word.
                                            X = X & UCase$(Strings.Left(ids(id), 1)) & LCase$(Strings.Right(ids(id), Len(ids(id)) - 1)) + " "
                                        Else
                                            X = X & " "
                                        End If

                                    Else
                                        Exit Do
                                    End If
                                    id += 1
                                Loop
                                ' `Trim` removes the space added after the last word, and also any
                                ' leading spaces the title had.
                                SetTitle(From, Trim(X))
                            Case Rename_All.SentenceCase
                                ' Mid from the second character gives "" for an empty or
                                ' one-letter title.
                                Title1 = UCase$(Strings.Left(GetTitle(From), 1)) & LCase$(Strings.Mid(GetTitle(From), 2))
                                SetTitle(From, Title1)
                            Case Rename_All.LowerCase
                                ' Only the base name is lowered and the extension keeps its case:
                                ' "Track.MP3" becomes "track.MP3".
                                Title2 = LCase$(Path.GetFileNameWithoutExtension(GetTitle(From))) & Path.GetExtension(GetTitle(From))
                                SetTitle(From, Title2)
                            Case Rename_All.UpperCase
                                Title3 = UCase$(Path.GetFileNameWithoutExtension(GetTitle(From))) & Path.GetExtension(GetTitle(From))
                                SetTitle(From, Title3)
                            Case Rename_All.Numbers
                                ' The row index is added to the numeric start value. For example,
                                ' `Value1` "10" on row 2 gives "12" plus the old extension. Text
                                ' that `Val` cannot read counts as 0.
                                SetTitle(From, (Val(Value1) + From).ToString & Path.GetExtension(GetTitle(From)))
                            Case Rename_All.AddBeforeName
                                Title4 = Value1 & GetTitle(From)
                                SetTitle(From, Title4)
                            Case Rename_All.AddAfterName
                                ' `Value1` goes between the base name and the extension:
                                ' "song.mp3" with "_v2" becomes "song_v2.mp3".
                                Title5 = Path.GetFileNameWithoutExtension(GetTitle(From)) & Value1 & Path.GetExtension(GetTitle(From))
                                SetTitle(From, Title5)
                            Case Rename_All.Replace
                                ' Matching ignores case, and every occurrence is replaced, but
                                ' only within the base name; the extension is never touched.
                                Title6 = Replace(Path.GetFileNameWithoutExtension(GetTitle(From)), Value1, Value2, 1, -1, CompareMethod.Text) & Path.GetExtension(GetTitle(From))
                                SetTitle(From, Title6)
                        End Select
                        ' Runs for every row, including when `RenameOpt` matches no case, so the
                        ' display shows the stored title.
                        Refresh(From)
                    Else
                        Exit Do
                    End If
                    From += 1
                Loop
            End If
        Catch ex As Exception
            ' An exception stops the loop; rows renamed before it keep their new titles.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & ". RenameAll", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

#Region "--==[ METHODS | Panel - Streams combobox ]==--"

    ''' <summary>
    ''' Holds checkboxes created on the host panel. The list's order matches creation order, so
    ''' `Remove` undoes the most recent `Add`.
    ''' </summary>
    Private Class ThumbListView_CheckBox
        Inherits CollectionBase

        Private ReadOnly HostForm As Panel

        Public Function Add() As CheckBox
            Add = New CheckBox()
            List.Add(Add)
            HostForm.Controls.Add(Add)
        End Function

        Public Sub New(ByVal host As Panel)
            HostForm = host
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As CheckBox
            Get
                ' Only an index equal to `Count` returns `Nothing`; any other out-of-range index
                ' still throws from `List`.
                If List.Count <> Index Then
                    Return CType(List(Index), CheckBox)
                Else
                    Return Nothing
                End If
            End Get
        End Property

        Public Sub Remove()
            If Count > 0 Then
                ' The control is detached and disposed before `RemoveAt`, because `Item(Count -
                ' 1)` must still find it in the list.
                HostForm.Controls.Remove(Item(Count - 1))
                Item(Count - 1).Dispose()
                List.RemoveAt(Count - 1)
            End If
        End Sub
    End Class

#End Region

#Region "--==[ METHODS | tmp ]==--"
    ''' <summary>
    ''' Same add and remove-last behaviour for panels, but `Item` has no `Count` check, so any
    ''' out-of-range index throws.
    ''' </summary>
    Private Class ThumbListView_Panel
        Inherits CollectionBase

        Private ReadOnly HostForm As Panel

        Public Function Add() As Panel
            Add = New Panel()
            List.Add(Add)
            HostForm.Controls.Add(Add)
        End Function

        Public Sub New(ByVal host As Panel)
            HostForm = host
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Panel
            Get
                Return CType(List(Index), Panel)
            End Get
        End Property

        Public Sub Remove()
            If Count > 0 Then
                HostForm.Controls.Remove(Item(Count - 1))
                Item(Count - 1).Dispose()
                List.RemoveAt(Count - 1)
            End If
        End Sub
    End Class
#End Region
End Class
