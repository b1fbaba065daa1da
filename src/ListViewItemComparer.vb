''' <summary>
''' Sorts ListView1 by the clicked column: compares two ListViewItems by that column's text,
''' ascending.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer

    Private intColumn As Integer

    Public Sub New(ByVal col As Integer)
        intColumn = col
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return String.Compare(CType(x, ListViewItem).SubItems(intColumn).Text, CType(y, ListViewItem).SubItems(intColumn).Text)
    End Function

End Class
