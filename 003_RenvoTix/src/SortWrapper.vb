''' <summary>
''' A list item with the text it is sorted by (LoadListViewForTabPage sorts a tab's items by their
''' last user's name before listing them).
''' </summary>
Public Class SortWrapper
    Public LVitem As ListViewItem
    Public SortText As String

    Public Sub New(ByVal item As ListViewItem, ByVal text As String)
        LVitem = item
        SortText = text
    End Sub

    ''' <summary>
    ''' Orders wrappers by their sort text.
    ''' </summary>
    Public Class SortComparer
        Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Return String.Compare(CType(x, SortWrapper).SortText, CType(y, SortWrapper).SortText)
        End Function
    End Class
End Class
