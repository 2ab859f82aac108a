''' <summary>
''' Sorts the rows of a ListView by the text in one column. Sites sets SortColumn and Order when a
''' column header is clicked.
''' </summary>
Public Class ListViewColumnSorter
    Implements IComparer

    Public SortColumn As Integer = 0
    Public Order As SortOrder = SortOrder.None

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim result As Integer = String.Compare(CType(x, ListViewItem).SubItems(SortColumn).Text, _
            CType(y, ListViewItem).SubItems(SortColumn).Text)
        If Order = SortOrder.Ascending Then
            Return result
        ElseIf Order = SortOrder.Descending Then
            Return -result
        End If
        Return 0
    End Function
End Class
