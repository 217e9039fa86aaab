' Orders ListView items by one sub-item column's text, using culture-sensitive String.Compare, for
' use as a ListView sorter.
Imports System.Collections

'ListViewの項目を、指定した列の文字列で並べ替える
Public Class ListViewItemComparer
    Implements IComparer

    Private _column As Integer

    Public Sub New(ByVal col As Integer)
        _column = col
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return String.Compare(CType(x, ListViewItem).SubItems(_column).Text, CType(y, ListViewItem).SubItems(_column).Text)
    End Function
End Class
