Imports System.Collections

Class ListViewItemComparer
    Implements IComparer

    Public Function Compare(ByVal x As [Object], ByVal y As [Object]) As Integer Implements IComparer.Compare
        Dim returnVal As Integer = -1
        ' Both items need a string Tag of at least twelve characters, or Substring throws.
        returnVal = [String].Compare(CStr(CType(x, System.Windows.Forms.ListViewItem).Tag.Substring(12)), CStr(CType(y, System.Windows.Forms.ListViewItem).Tag.Substring(12)))
        Return returnVal
    End Function
End Class
