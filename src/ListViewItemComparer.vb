''' <summary>
''' Orders ListView rows by the text of one column.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer

    Private Columna As Integer

    Public Sub New(ByVal column As Integer)
        Columna = column
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return String.Compare(CType(x, ListViewItem).SubItems(Columna).Text, CType(y, ListViewItem).SubItems(Columna).Text)
    End Function
End Class
