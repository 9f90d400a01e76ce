''' <summary>
''' Sorts the 301 and 501 game lists by SortColumn. Two cells that both hold a number compare as
''' numbers (so the ID column gives the stored order), two that both hold a date or time compare
''' as dates, and anything else, empty cells included, as case-insensitive text.
''' </summary>
Public Class ListViewColumnSorter
    Implements IComparer

    '//Specifies the column to be sorted
    Friend ColumnToSort As Integer

    '//Specifies the order in which to sort(i.e.'Ascending')
    Friend OrderOfSort As SortOrder

    '//Case insensitive comparer object
    Friend ObjectCompare As CaseInsensitiveComparer

    Public Sub New()
        Me.ColumnToSort = 0
        Me.OrderOfSort = SortOrder.None
        Me.ObjectCompare = New CaseInsensitiveComparer()
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim result As Integer
        Dim strX As String = CellText(CType(x, ListViewItem))
        Dim strY As String = CellText(CType(y, ListViewItem))
        Dim dblX, dblY As Double
        Dim dtX, dtY As DateTime

        If Double.TryParse(strX, dblX) And Double.TryParse(strY, dblY) Then
            result = dblX.CompareTo(dblY)
        ElseIf DateTime.TryParse(strX, dtX) And DateTime.TryParse(strY, dtY) Then
            result = DateTime.Compare(dtX, dtY)
        Else
            result = ObjectCompare.Compare(strX, strY)
        End If

        If OrderOfSort = SortOrder.Ascending Then
            Return result
        ElseIf OrderOfSort = SortOrder.Descending Then
            Return (-result)
        Else
            Return 0
        End If
    End Function

    ' A row with fewer cells than the sort column counts as empty there.
    Private Function CellText(ByVal item As ListViewItem) As String
        If ColumnToSort < item.SubItems.Count Then Return item.SubItems(ColumnToSort).Text
        Return ""
    End Function

    Public Property SortColumn() As Integer
        Get
            Return Me.ColumnToSort
        End Get
        Set(ByVal Value As Integer)
            ColumnToSort = Value
        End Set
    End Property

    Public Property Order() As SortOrder
        Get
            Return Me.OrderOfSort
        End Get
        Set(ByVal Value As SortOrder)
            OrderOfSort = Value
        End Set
    End Property
End Class
