Option Strict On
Option Explicit On 

Imports System.Collections
Imports System.Windows.Forms

''' <summary>
''' Orders ListViewItem rows by the column in SortColumn. Passing any other object throws on the
''' cast.
''' </summary>
Public Class MelvazoMonthSorter
    Implements IComparer

    Friend ColumnToSort As Integer = 0
    Friend OrderOfSort As SortOrder = SortOrder.None
    Friend ObjectCompare As New CaseInsensitiveComparer()

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

        Dim ReturnVal As Integer
        Dim ListItemX As ListViewItem
        Dim ListItemY As ListViewItem

        ' Cast the objects to be compared to ListViewItem objects
        ListItemX = CType(x, ListViewItem)
        ListItemY = CType(y, ListViewItem)

        ' Compare the two items
        Select Case ColumnToSort
            Case 0
                '//comparing the dates
                ReturnVal = DateTime.Compare(DateTime.Parse(ListItemX.SubItems(ColumnToSort).Text), DateTime.Parse(ListItemY.SubItems(ColumnToSort).Text))
            Case 1
                '//comparing the number of shifts
                ReturnVal = ObjectCompare.Compare(Integer.Parse(ListItemX.SubItems(ColumnToSort).Text), Integer.Parse(ListItemY.SubItems(ColumnToSort).Text))
            Case 2
                '//comparing the turn over
                ReturnVal = ObjectCompare.Compare(Double.Parse(ListItemX.SubItems(ColumnToSort).Text), Double.Parse(ListItemY.SubItems(ColumnToSort).Text))
            ' Trailing percent signs are removed before parsing, so "12.5%" compares as 12.5.
            Case 3
                '//comparing the percentage
                ReturnVal = ObjectCompare.Compare(Double.Parse(ListItemX.SubItems(ColumnToSort).Text.TrimEnd(CChar("%"))), Double.Parse(ListItemY.SubItems(ColumnToSort).Text.TrimEnd(CChar("%"))))
        End Select

        ' Determine whether the sort order is descending
        If OrderOfSort = SortOrder.Ascending Then
            ' Return the result of the comparison
            Return ReturnVal
        ElseIf OrderOfSort = SortOrder.Descending Then
            ' Return the negative of the result of the comparison
            Return (-ReturnVal)
        Else
            ' Return '0' to indicate that they are equal
            Return 0
        End If
    End Function

    Public Property SortColumn() As Integer
        Get
            Return ColumnToSort
        End Get
        Set(ByVal Value As Integer)
            ColumnToSort = Value
        End Set
    End Property

    Public Property Order() As SortOrder
        Get
            Return OrderOfSort
        End Get
        Set(ByVal Value As SortOrder)
            OrderOfSort = Value
        End Set
    End Property
End Class
