''' <summary>
''' Sorts a ListView's items by the text of one column, ascending or descending. With Order None
''' the items keep their order; frmMarkItemAs sets the column and order on a header click.
''' </summary>
Public Class ListViewColumnSorter
    Implements IComparer

    Public Property SortColumn As Integer
    Public Property Order As SortOrder = SortOrder.None

    Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        If Order = SortOrder.None Then Return 0
        Dim result As Integer = String.Compare(CType(x, ListViewItem).SubItems(SortColumn).Text, CType(y, ListViewItem).SubItems(SortColumn).Text, StringComparison.CurrentCultureIgnoreCase)
        Return If(Order = SortOrder.Ascending, result, -result)
    End Function
End Class
