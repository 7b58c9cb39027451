' Stands in for W7MPCL.ListViewMoveToNext, a list-view helper of W7MPCL, the maker's shared class library.
Namespace W7MPCL
    Public Class ListViewMoveToNext

        ' Removes the selected row and selects the row that takes its place, or the new last row.
        Public Shared Sub DeleteMoveToNext(ByVal listView As ListView)
            If listView.SelectedIndices.Count = 0 Then Return
            Dim index As Integer = listView.SelectedIndices(0)
            listView.Items.RemoveAt(index)
            If listView.Items.Count = 0 Then Return
            If index >= listView.Items.Count Then index = listView.Items.Count - 1
            listView.Items(index).Selected = True
            listView.Items(index).EnsureVisible()
        End Sub

    End Class
End Namespace
