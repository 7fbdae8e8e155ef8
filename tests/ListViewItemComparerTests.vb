''' <summary>
''' Checks that tags compare from the thirteenth character on: A sorts before B even though the
''' first twelve characters, z against a, order them the other way.
''' </summary>
Public Class ListViewItemComparerTests
    <Fact>
    Public Sub OrdersItemsByTheirTagsFromTheThirteenthCharacter()
        Dim first As New ListViewItem With {.Tag = "zzzzzzzzzzzzA"}
        Dim second As New ListViewItem With {.Tag = "aaaaaaaaaaaaB"}
        Dim comparer As New ListViewItemComparer

        Assert.True(comparer.Compare(first, second) < 0)
        Assert.True(comparer.Compare(second, first) > 0)
    End Sub
End Class
