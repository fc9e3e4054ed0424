''' <summary>
''' ListViewColumnSorter orders a list by the value of one column.
''' </summary>
Public Class SorterTests

    ''' <summary>
    ''' Each case puts pipe-separated texts into the second column. "10|9|100" ascending gives
    ''' "9|10|100", so numbers compare by value and not as text. The ISO dates sort descending as
    ''' dates, "b|A|c" shows case is ignored, and SortOrder.None keeps the insertion order.
    ''' </summary>
    <Theory>
    <InlineData("10|9|100", SortOrder.Ascending, "9|10|100")>
    <InlineData("2020-01-02|2019-12-31|2020-01-01", SortOrder.Descending, "2020-01-02|2020-01-01|2019-12-31")>
    <InlineData("b|A|c", SortOrder.Ascending, "A|b|c")>
    <InlineData("b|a|c", SortOrder.None, "b|a|c")>
    Public Sub SortsBySecondColumnValue(ByVal Texts As String, ByVal Order As SortOrder, ByVal Expected As String)
        Dim lst As New ListView
        lst.CreateControl()
        For Each s As String In Split(Texts, "|")
            lst.Items.Add(New ListViewItem(New String() {"x", s}))
        Next
        lst.ListViewItemSorter = New ListViewColumnSorter With {.SortColumn = 1, .Order = Order}
        lst.Sort()
        Assert.Equal(Expected, String.Join("|", (From i As ListViewItem In lst.Items Select i.SubItems(1).Text).ToArray))
    End Sub
End Class
