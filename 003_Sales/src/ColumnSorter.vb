''' <summary>
''' Sorts ListView rows by the clicked column. SortColumnCollection gives each column's kind; a
''' Number column compares its texts as numbers. Setting ColumnToSort to the same column again
''' flips between ascending and descending; another column starts ascending.
''' </summary>
Public Class ColumnSorter
    Implements IComparer

    Public Enum SortKind
        Text
        Number
    End Enum

    Public SortColumnCollection As SortKind()
    Private _columnToSort As Integer = -1
    Private _order As SortOrder = SortOrder.None

    Public Property ColumnToSort() As Integer
        Get
            Return _columnToSort
        End Get
        Set(ByVal value As Integer)
            If value = _columnToSort AndAlso _order = SortOrder.Ascending Then
                _order = SortOrder.Descending
            Else
                _order = SortOrder.Ascending
            End If
            _columnToSort = value
        End Set
    End Property

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        If _columnToSort < 0 Then Return 0
        Dim textX As String = CellText(x), textY As String = CellText(y)
        Dim result As Integer
        If SortColumnCollection IsNot Nothing AndAlso _columnToSort < SortColumnCollection.Length _
            AndAlso SortColumnCollection(_columnToSort) = SortKind.Number AndAlso IsNumeric(textX) AndAlso IsNumeric(textY) Then
            result = CDec(textX).CompareTo(CDec(textY))
        Else
            result = String.Compare(textX, textY, StringComparison.CurrentCulture)
        End If
        Return If(_order = SortOrder.Descending, -result, result)
    End Function

    Private Function CellText(ByVal item As Object) As String
        Dim row As ListViewItem = CType(item, ListViewItem)
        If _columnToSort < row.SubItems.Count Then Return row.SubItems(_columnToSort).Text
        Return ""
    End Function
End Class
