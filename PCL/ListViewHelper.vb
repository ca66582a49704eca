''' <summary>删除 ListView 的选中项，并选中补上其位置的项。</summary>
Public Class ListViewMoveToNext
    Public Shared Sub DeleteMoveToNext(ByVal lv As ListView)
        If lv.SelectedItems.Count = 0 Then Return
        ' The index is read before removal. Afterwards that index holds the item that moved up, or
        ' Math.Min falls back to the new last item. For example, removing index 4 of 5 selects
        ' index 3. Only the first selected item is removed.
        Dim index As Integer = lv.SelectedItems(0).Index
        lv.SelectedItems(0).Remove()
        If lv.Items.Count = 0 Then Return
        index = Math.Min(index, lv.Items.Count - 1)
        lv.Items(index).Selected = True
        lv.Items(index).Focused = True
        lv.Items(index).EnsureVisible()
    End Sub
End Class

''' <summary>ListView 按所点列排序，再次点击同一列时反向排序。</summary>
Public Class clsListViewItemSorter
    Implements IComparer

    Private intColumn As Integer
    Private objOrder As SortOrder

    Public Shared Sub sortListView(ByVal lv As ListView, ByVal e As ColumnClickEventArgs)
        Dim sorter As clsListViewItemSorter = TryCast(lv.ListViewItemSorter, clsListViewItemSorter)
        ' Clicking the sorted column flips its order and re-sorts. Any other column installs a new
        ' ascending sorter, and assigning ListViewItemSorter sorts the list by itself.
        If sorter IsNot Nothing AndAlso sorter.intColumn = e.Column Then
            sorter.objOrder = If(sorter.objOrder = SortOrder.Ascending, SortOrder.Descending, SortOrder.Ascending)
            lv.Sort()
        Else
            lv.ListViewItemSorter = New clsListViewItemSorter With {.intColumn = e.Column, .objOrder = SortOrder.Ascending}
        End If
    End Sub

    ''' <summary>两项都是数字时按数值比较，否则按文本比较。</summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim a As String = Text(x), b As String = Text(y)
        Dim m, n As Double
        Dim result As Integer
        ' The comparison is numeric only when both texts parse, so "9" sorts before "10". "10"
        ' against "abc" compares as text, ignoring case.
        If Double.TryParse(a, m) AndAlso Double.TryParse(b, n) Then result = m.CompareTo(n) Else result = String.Compare(a, b, True)
        If objOrder = SortOrder.Descending Then Return -result
        Return result
    End Function

    Private Function Text(ByVal item As Object) As String
        Dim lvi As ListViewItem = CType(item, ListViewItem)
        ' Items with fewer subitems than the column compare as empty text.
        If intColumn < lvi.SubItems.Count Then Return lvi.SubItems(intColumn).Text
        Return ""
    End Function
End Class
