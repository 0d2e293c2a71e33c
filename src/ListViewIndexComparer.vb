''' <summary>
''' ListViewItem を Index の順に並べる。ListViewItemSorter に設定すると、Insert した位置の順番がそのまま保たれる。
''' </summary>
Public Class ListViewIndexComparer
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return CType(x, ListViewItem).Index - CType(y, ListViewItem).Index
    End Function
End Class
