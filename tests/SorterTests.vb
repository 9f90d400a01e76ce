Imports System.Linq

''' <summary>
''' The list sorters order each column by what it holds: numbers as numbers ("9" before "10"),
''' dates by time, percentages without their "%", text without case.
''' </summary>
Public Class SorterTests
    ''' <summary>
    ''' The dates are written month first. As text, "1/15/2024" &lt; "12/1/2023" &lt; "2/3/2024",
    ''' which is not their order in time, so only a date comparison yields DatesUp.
    ''' </summary>
    Private Const Dates As String = "2/3/2024 12/1/2023 1/15/2024"
    Private Const DatesUp As String = "12/1/2023 1/15/2024 2/3/2024"

    ' Sorts rows whose every cell and Tag hold one of the values, on column col, and returns the
    ' values in the sorted order.
    Private Shared Function Sorted(ByVal sorter As Object, ByVal col As Integer, ByVal values As String, Optional ByVal order As SortOrder = SortOrder.Ascending) As String
        ' sorter is typed Object, so these are late-bound sets, and every sorter passed in must
        ' expose SortColumn and Order.
        sorter.SortColumn = col : sorter.Order = order
        Dim rows As New ArrayList
        For Each v As String In values.Split(" "c)
            ' The text, each subitem up to col and the Tag all hold v, so the sorter sees the same
            ' value whichever of them it reads.
            Dim row As New ListViewItem(v) With {.Tag = v}
            For k As Integer = 1 To col : row.SubItems.Add(v) : Next
            rows.Add(row)
        Next
        rows.Sort(CType(sorter, IComparer))
        Return String.Join(" ", rows.Cast(Of ListViewItem).Select(Function(r) r.Text))
    End Function

    <Fact>
    Public Sub GameListSorterComparesNumbersDatesAndTextByKind()
        Dim s As New ListViewColumnSorter
        ' As text this list would sort "10 100 9"; only a numeric comparison gives 9 before 10.
        Assert.Equal("9 10 100", Sorted(s, 0, "100 9 10"))
        Assert.Equal("100 10 9", Sorted(s, 2, "100 9 10", SortOrder.Descending))
        Assert.Equal(DatesUp, Sorted(s, 1, Dates))
        Assert.Equal("12:05:00 13:10:00", Sorted(s, 1, "13:10:00 12:05:00"))
        ' A case-sensitive ordinal comparison would put "Bob" before "alice".
        Assert.Equal("alice Bob carl", Sorted(s, 0, "carl Bob alice"))
        ' A row shorter than the sort column counts as empty there and comes first.
        Dim rows As New ArrayList From {New ListViewItem(New String() {"1", "b"}), New ListViewItem("2")}
        ' The second row has no cell at column 1, so it sorts first.
        s.SortColumn = 1 : s.Order = SortOrder.Ascending
        rows.Sort(s)
        Assert.Equal("2", CType(rows(0), ListViewItem).Text)
        ' With SortOrder.None, Compare returns 0 for any pair.
        s.Order = SortOrder.None
        Assert.Equal(0, s.Compare(New ListViewItem("1"), New ListViewItem("2")))
    End Sub

    <Fact>
    Public Sub FinishesSorterOrdersTheDartNamesAndPutsMissingDartsFirst()
        Dim s As New FinishesColumnSorter
        Assert.Equal("Double Triple", Sorted(s, 0, "Triple Double"))
        s.SortColumn = 2
        ' The second row lacks a third cell, so it comes first even though "Single 1" would sort
        ' after nothing at all.
        Dim rows As New ArrayList From {New ListViewItem(New String() {"Double 10", "Triple 20", "Single 1"}), New ListViewItem(New String() {"Double 20", "Triple 20"})}
        rows.Sort(s)
        Assert.Equal("Double 20", CType(rows(0), ListViewItem).Text)
    End Sub

    <Fact>
    Public Sub DoublesAndMonthSortersReadTagsDatesAndPercentages()
        Dim d As New DoublesColumnSorter
        Assert.Equal("9 10 100", Sorted(d, 0, "10 100 9"))
        Assert.Equal(DatesUp, Sorted(d, 1, Dates))
        ' With the "%" removed these compare as 9 < 10 < 85.5. As text, "10%" would come first and
        ' "9%" last.
        Assert.Equal("9% 10% 85.5%", Sorted(d, 2, "85.5% 9% 10%"))
        Assert.Equal("85.5% 10% 9%", Sorted(d, 2, "9% 85.5% 10%", SortOrder.Descending))
        Assert.Equal("a B c", Sorted(d, 3, "c a B"))
        Dim m As New MonthColumnSorter
        Assert.Equal(DatesUp, Sorted(m, 0, Dates))
        Assert.Equal("9% 10% 85.5%", Sorted(m, 1, "10% 85.5% 9%"))
    End Sub

    <Fact>
    Public Sub CricketSorterReadsIdsDatesNamesAndNumbers()
        Dim s As New LCricketSorter
        Assert.Equal("9 10 100", Sorted(s, 0, "100 10 9"))
        Assert.Equal(DatesUp, Sorted(s, 1, Dates))
        Assert.Equal("ann Bob", Sorted(s, 2, "Bob ann"))
        ' Descending numbers with a negative and a decimal: 10 > 2.5 > -3.
        Assert.Equal("10 2.5 -3", Sorted(s, 8, "2.5 -3 10", SortOrder.Descending))
        Assert.Equal("9 10", Sorted(s, 9, "10 9"))
    End Sub

    <Fact>
    Public Sub MelvazoSortersReadEachColumnAsItsKind()
        Dim s As New MelvazoSorter
        Assert.Equal("9 10 100", Sorted(s, 0, "100 10 9"))
        Assert.Equal(DatesUp, Sorted(s, 1, Dates))
        Assert.Equal("9 10", Sorted(s, 2, "10 9")) : Assert.Equal("9 10", Sorted(s, 6, "10 9"))
        ' Column 3 compares as text, so "10" sorts before "9".
        Assert.Equal("10 9", Sorted(s, 3, "9 10")) ' a text column
        Assert.Equal("9% 45.5%", Sorted(s, 4, "45.5% 9%"))
        Assert.Equal("9.5 10.25", Sorted(s, 7, "10.25 9.5"))
        Dim m As New MelvazoMonthSorter
        Assert.Equal(DatesUp, Sorted(m, 0, Dates))
        Assert.Equal("9 10", Sorted(m, 1, "10 9"))
        Assert.Equal("9.5 10.25", Sorted(m, 2, "10.25 9.5"))
        Assert.Equal("12.5% 9%", Sorted(m, 3, "9% 12.5%", SortOrder.Descending))
    End Sub

    <Fact>
    Public Sub MonthlyAverageSortersReadMonthsAndAverages()
        ' The three MonthlyAverageSorter types get the same checks on the same columns.
        For Each s As Object In New Object() {New MonthlyAverageSorter, New frm501.MonthlyAverageSorter, New frm301.MonthlyAverageSorter}
            Assert.Equal(DatesUp, Sorted(s, 0, Dates))
            Assert.Equal("9.5 10.2", Sorted(s, 1, "10.2 9.5"))
            Assert.Equal("10.2 9.5", Sorted(s, 2, "9.5 10.2", SortOrder.Descending))
        Next
    End Sub

    <Fact>
    Public Sub ArrayComparersSortRowsByNumberOrDate()
        Dim rows()() As String = {New String() {"x", "10", "2.5"}, New String() {"y", "9", "10.25"}}
        ' Compared as numbers, y's 9 comes before x's 10; as text, "10" would put x first.
        Dim ints As New ArrayComparer(1, 1) With {.Order = SortOrder.Ascending}
        Array.Sort(rows, ints)
        Assert.Equal("y", rows(0)(0))
        Dim doubles As New ArrayComparer(2, 2) With {.Order = SortOrder.Descending}
        ' Descending, y's 10.25 outranks x's 2.5. As text, "2.5" would be greater.
        Array.Sort(rows, doubles)
        Assert.Equal("y", rows(0)(0))
        Dim seconds As New SecondsComparer(2) With {.Order = SortOrder.Ascending}
        ' Ascending on the third value, x's 2.5 comes before y's 10.25.
        Array.Sort(rows, seconds)
        Assert.Equal("x", rows(0)(0))
        Dim dated()() As Object = {New Object() {"a", #2/3/2024#}, New Object() {"b", #12/1/2023#}}
        ' The values are Date literals, so row b, in 2023, sorts first.
        Array.Sort(dated, New DateComparer(1) With {.Order = SortOrder.Ascending})
        Assert.Equal("b", dated(0)(0))
    End Sub
End Class
