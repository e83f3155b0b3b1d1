''' <summary>
''' Checks that Integer mode compares cell text as numbers and that setting the same Column again
''' flips the sort order.
''' </summary>
Public Class ListViewItemComparerTests
    <Fact>
    Public Sub IntegerModeComparesValuesAndTheSameColumnFlipsTheOrder()
        Dim comparer As New ListViewItemComparer
        comparer.ColumnModes = {ListViewItemComparer.ComparerMode.Integer}
        Dim nine As New ListViewItem("9"), ten As New ListViewItem("10")
        ' As text, "10" would come before "9".
        Assert.True(comparer.Compare(ten, nine) > 0)

        comparer.Column = 0
        Assert.Equal(SortOrder.Descending, comparer.Order)
        Assert.True(comparer.Compare(ten, nine) < 0)
        comparer.Column = 1
        Assert.Equal(SortOrder.Descending, comparer.Order)
    End Sub
End Class
