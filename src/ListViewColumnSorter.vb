''' <summary>
''' Orders the items of a ListView by the text of one column. Numbers and dates are compared by
''' value; SortOrder.None leaves the order as it is.
''' </summary>
Public Class ListViewColumnSorter
    Implements System.Collections.IComparer

    Public SortColumn As Integer = 0
    Public Order As System.Windows.Forms.SortOrder = System.Windows.Forms.SortOrder.None

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        If Order = System.Windows.Forms.SortOrder.None Then Return 0
        Dim strX As String = ColumnText(CType(x, ListViewItem))
        Dim strY As String = ColumnText(CType(y, ListViewItem))
        Dim intResult As Integer
        If IsNumeric(strX) And IsNumeric(strY) Then
            intResult = CDbl(strX).CompareTo(CDbl(strY))
        ElseIf IsDate(strX) And IsDate(strY) Then
            intResult = CDate(strX).CompareTo(CDate(strY))
        Else
            intResult = String.Compare(strX, strY, True)
        End If
        If Order = System.Windows.Forms.SortOrder.Descending Then intResult = -intResult
        Return intResult
    End Function

    ' An item without that column sorts as empty text.
    Private Function ColumnText(ByVal item As ListViewItem) As String
        If SortColumn < item.SubItems.Count Then Return item.SubItems(SortColumn).Text
        Return ""
    End Function
End Class
