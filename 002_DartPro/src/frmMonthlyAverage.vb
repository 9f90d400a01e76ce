' Shows monthly averages in a list view and keeps its sort column, sort direction, column layout
' and window size between sessions. The constructor creates a MonthlyAverageSorter and attaches it
' to the list. On load, the form reads the sort column and direction from DartPro.ini, sorts, and
' restores the column layout from Finishes.config. Clicking a header changes the sorter and writes
' the new choice back to the ini file, and closing saves the layout and size. The sorter compares
' column 0 as dates and columns 1 and 2 as numbers.
Imports System.ComponentModel
Imports System.IO

Public Class frmMonthlyAverage
    Inherits System.Windows.Forms.Form

    Public strAppPath As String = Path.GetDirectoryName([GetType]().Assembly.Location)
    Public ini As New Org.Mentalis.Files.IniReader(strAppPath & "\DartPro.ini")
    Private lvMonthlyAverageSorter As MonthlyAverageSorter

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.lvMonthlyAverageSorter = New MonthlyAverageSorter
        ' The sorter has to be attached before any Sort call, because lvMonthlyAverage.Sort orders
        ' items through ListViewItemSorter.
        Me.lvMonthlyAverage.ListViewItemSorter = Me.lvMonthlyAverageSorter

    End Sub

    Private Sub frmMonthlyAverage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default column is 0, which the sorter compares as dates.
        Dim iColToSort As Integer = ini.ReadInteger("MonthlyAverage", "DataBaseColumn", 0)
        Dim iSortOrder As Integer = ini.ReadInteger("MonthlyAverage", "DataBaseSortOrder", SortOrder.Descending)

        Me.lvMonthlyAverageSorter.SortColumn = iColToSort
        ' SortOrder is stored as its integer value (1 Ascending, 2 Descending), so the default,
        ' descending, opens the list newest month first.
        Me.lvMonthlyAverageSorter.Order = CType(iSortOrder, System.Windows.Forms.SortOrder)
        Me.lvMonthlyAverage.Sort()
        RestoreColumnData(Me.lvMonthlyAverage, strAppPath & "\Data\Finishes.config")

        Me.Height = ini.ReadInteger("MonthlyAverage", "StartUpHeight", 285)
        Me.Width = ini.ReadInteger("MonthlyAverage", "StartUpWidth", 319)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub lvMonthlyAverage_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvMonthlyAverage.ColumnClick
        ' Clicking the current sort column flips its direction, so column 1 ascending clicked
        ' again becomes descending. Clicking any other column always starts ascending.
        If e.Column = Me.lvMonthlyAverageSorter.SortColumn Then

            If Me.lvMonthlyAverageSorter.Order = SortOrder.Ascending Then
                Me.lvMonthlyAverageSorter.Order = SortOrder.Descending
            Else
                Me.lvMonthlyAverageSorter.Order = SortOrder.Ascending
            End If
        Else

            Me.lvMonthlyAverageSorter.SortColumn = e.Column
            Me.lvMonthlyAverageSorter.Order = SortOrder.Ascending
        End If
        Me.lvMonthlyAverage.Sort()
        ' Both values are saved straight after sorting, so the next load reopens with the same
        ' column and direction.
        ini.Write("MonthlyAverage", "DataBaseColumn", e.Column)
        ini.Write("MonthlyAverage", "DataBaseSortOrder", lvMonthlyAverageSorter.Order)

    End Sub

    Private Sub frmMonthlyAverage_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Saving happens on Closing, while the list view and form size are still available.
        SaveColumnData(Me.lvMonthlyAverage, strAppPath & "\Data\Finishes.config")

        'Save Size
        ini.Write("MonthlyAverage", "StartUpHeight", Me.Height)
        ini.Write("MonthlyAverage", "StartUpWidth", Me.Width)

    End Sub

End Class

Public Class MonthlyAverageSorter
    Implements System.Collections.IComparer

    Friend ColumnToSort As Integer = 0
    ''' <summary>
    ''' Because the order starts as None, Compare returns 0 for every pair until Order is set.
    ''' </summary>
    Friend OrderOfSort As SortOrder = SortOrder.None
    Friend ObjectCompare As CaseInsensitiveComparer = New CaseInsensitiveComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare

        Dim compareResult As Integer
        Dim listitemX As ListViewItem
        Dim listitemY As ListViewItem

        ' Cast the objects to be compared to ListViewItem objects
        listitemX = CType(x, ListViewItem)
        listitemY = CType(y, ListViewItem)

        ' Only columns 0 to 2 are handled, so any other column leaves compareResult at 0 and every
        ' pair compares equal. DateTime.Parse and Single.Parse throw a FormatException if a cell's
        ' text cannot be parsed.
        Select Case Me.ColumnToSort
            Case 0
                compareResult = DateTime.Compare(DateTime.Parse(listitemX.SubItems(Me.ColumnToSort).Text), DateTime.Parse(listitemY.SubItems(Me.ColumnToSort).Text))
                Exit Select

            Case 1
                ' Parsing to Single gives a numeric order, so "9.5" sorts before "10.2", the
                ' reverse of plain text order.
                compareResult = ObjectCompare.Compare(Single.Parse(listitemX.SubItems(Me.ColumnToSort).Text), Single.Parse(listitemY.SubItems(Me.ColumnToSort).Text))
                Exit Select

            Case 2
                compareResult = ObjectCompare.Compare(Single.Parse(listitemX.SubItems(Me.ColumnToSort).Text), Single.Parse(listitemY.SubItems(Me.ColumnToSort).Text))
                Exit Select

        End Select

        ' Determine whether the sort order is ascending. 
        If Me.OrderOfSort = SortOrder.Ascending Then
            ' Return the normal comparison.
            Return (compareResult)

            ' Determine whether the sort order is descending. 
        ElseIf Me.OrderOfSort = SortOrder.Descending Then
            ' Return an inverted comparison.
            Return ((-compareResult))
        Else
            ' With SortOrder.None, the comparer reports every pair as equal.
            Return (0)
        End If

    End Function

    Public Property SortColumn() As Integer
        Get
            Return Me.ColumnToSort
        End Get
        Set(ByVal Value As Integer)
            Me.ColumnToSort = Value
        End Set
    End Property

    Public Property Order() As SortOrder
        Get
            Return Me.OrderOfSort
        End Get
        Set(ByVal Value As SortOrder)
            Me.OrderOfSort = Value
        End Set
    End Property

End Class
