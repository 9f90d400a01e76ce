''' <summary>
''' Sorts ListView items by SortColumn. Each column is parsed as its own type, so a value that does
''' not parse throws during Sort.
''' </summary>
Public Class MelvazoSorter
    Implements IComparer

    '//**************PUBLIC VARIABLES************************
    '//Specifies the column to be sorted
    Friend ColumnToSort As Integer

    '//Specifies the order in which to sort(i.e.'Ascending')
    Friend OrderOfSort As SortOrder

    '//Case insensstive comparer object
    Friend ObjectCompare As CaseInsensitiveComparer

    '//***************PUBLIC CONSTRUCTORS************************
    '//Class constructor. Initialize the column to '0'
    Public Sub New()

        'Initialize the column to '0'
        Me.ColumnToSort = 0

        '//Initialize the sort order to 'none'
        Me.OrderOfSort = SortOrder.None

        '//Initialize the CaseInsensitiveComparer object
        Me.ObjectCompare = New CaseInsensitiveComparer()
    End Sub

    '//************PUBLIC PROPERTIES***************

    '//Implement this method from the IComparer interface
    '//This method is called by the default sort method
    '//of the listview control
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

        Dim result As Integer
        Dim listviewX As ListViewItem
        Dim listviewY As ListViewItem

        '//Cast the objects to be compared to listviewitems
        listviewX = CType(x, ListViewItem)
        listviewY = CType(y, ListViewItem)

        '//Compare the two items

        Select Case ColumnToSort
            Case 0
                ' Column 0 compares the Tag as an integer, not the item text.
                result = ObjectCompare.Compare(Int32.Parse(listviewX.Tag), _
                Int32.Parse(listviewY.Tag))
            Case 1
                result = Date.Compare(DateTime.Parse(listviewX.SubItems.Item(ColumnToSort).Text), _
                DateTime.Parse(listviewY.SubItems.Item(ColumnToSort).Text))
            ' Columns 2 and 6 compare as integers.
            Case 2, 6
                result = ObjectCompare.Compare(Int32.Parse(listviewX.SubItems.Item(ColumnToSort).Text), _
                Int32.Parse(listviewY.SubItems.Item(ColumnToSort).Text))
            ' Columns 3 and 5 compare as case-insensitive text, so "10" sorts before "9".
            Case 3, 5
                result = ObjectCompare.Compare(listviewX.SubItems.Item(ColumnToSort).Text, _
                listviewY.SubItems.Item(ColumnToSort).Text)
            Case 4
                ' The '%' is trimmed before parsing. For example, "45.5%" becomes 45.5.
                result = ObjectCompare.Compare(Double.Parse(listviewX.SubItems.Item(ColumnToSort).Text.TrimEnd("%"c)), _
                Double.Parse(listviewY.SubItems.Item(ColumnToSort).Text.TrimEnd("%"c)))
            ' Column 7 compares as a decimal number. Any column above 7 leaves result at 0, so all
            ' items compare equal.
            Case 7
                result = ObjectCompare.Compare(Double.Parse(listviewX.SubItems.Item(ColumnToSort).Text), _
    Double.Parse(listviewY.SubItems.Item(ColumnToSort).Text))
        End Select

        '//Determine whether the sort order is ascending
        If OrderOfSort = SortOrder.Ascending Then
            '//Return the result of the comparison
            Return result
            '//Determine whether the sort order is descending
        ElseIf OrderOfSort = SortOrder.Descending Then
            '//Return the negative result of the comparison
            Return (-result)
        Else
            '//Return '0' to indicate that they are equal
            Return 0
        End If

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
