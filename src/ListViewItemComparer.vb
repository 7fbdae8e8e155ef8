' Orders ListView items by comparing their Tag text, skipping its first twelve characters.
Imports System.Collections

Class ListViewItemComparer
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        ' Each Tag must be a string of at least twelve characters; the comparison is
        ' culture-sensitive.
        Return String.Compare(CStr(CType(x, ListViewItem).Tag.Substring(12)), CStr(CType(y, ListViewItem).Tag.Substring(12)))
    End Function
End Class
