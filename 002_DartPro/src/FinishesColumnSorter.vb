''' <summary>
''' Sorts the finishes lists ("Double 20", "Triple 08", "Single Bull ", ...) by SortColumn as
''' case-insensitive text; the numbers are written with two digits so that text order is number
''' order.
''' </summary>
Public Class FinishesColumnSorter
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
        Dim result As Integer = ObjectCompare.Compare(CellText(CType(x, ListViewItem)), CellText(CType(y, ListViewItem)))

        If OrderOfSort = SortOrder.Ascending Then
            Return result
        ElseIf OrderOfSort = SortOrder.Descending Then
            Return (-result)
        Else
            Return 0
        End If
    End Function

    ' A finish of fewer darts has fewer cells; a missing cell counts as empty.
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
