' Loads Melvazo records from an OLE DB source into three list views on the form. LoadDatabase
' reads tblMelvazo, fills lvData with summary columns and lvDouble with the D fields, and puts
' each row's first field in Tag. It then restores the saved sort from the ini settings and calls
' LoadMonthly and then Statistics. LoadMonthly does the same for qMelvazo into lvMonthly, with its
' own sorter and ini keys. Each method opens and closes its own connection from strConn and shows
' errors in a message box instead of raising them.
Imports System.Math
Imports System.Web.Mail
Imports DartPro.OddMethods
Imports DartPro.ChartAddOns
Imports System.Data.OleDb


Partial Public Class frmMelvazo
    Inherits System.Windows.Forms.Form

    Public Sub LoadDatabase()
        Dim cmd As OleDbCommandBuilder = Nothing
        Dim cn As OleDbConnection = Nothing
        Dim da As OleDbDataAdapter = Nothing
        Dim ds As DataSet
        Dim tb As DataTable
        ' Marks the span in which both views are inside BeginUpdate, so Finally can end the
        ' updates if the fill fails partway.
        Dim bUpdating As Boolean = False
        Try
            cn = New OleDbConnection(strConn)
            cn.Open()

            tb = New DataTable("tblMelvazo")
            da = New OleDbDataAdapter("SELECT * FROM tblMelvazo", cn)
            cmd = New OleDbCommandBuilder(da)
            da.Fill(tb)

            ds = New DataSet
            ds.Tables.Add(tb)

            lvData.BeginUpdate()
            lvData.Items.Clear()
            ' The sorter is detached so items are not re-sorted on each Add. A new sorter is
            ' attached after the loop.
            lvData.ListViewItemSorter = Nothing

            lvDouble.BeginUpdate()
            bUpdating = True
            lvDouble.Items.Clear()

            For Each dr As DataRow In tb.Rows
                ' Fields are read by position from SELECT *. Reordering the columns of tblMelvazo
                ' shifts what lvData shows. dr(0) is kept in Tag as the row key.
                Dim dblitem As New ListViewItem(Format(dr(1), strDateFormat))

                dblitem.SubItems.Add(dr(2))
                dblitem.SubItems.Add(dr(3))
                dblitem.SubItems.Add(dr(4))
                ' A stored fraction such as 0.25 is shown as a percentage, using the locale's
                ' decimal places.
                dblitem.SubItems.Add(FormatPercent(dr(5)))
                dblitem.SubItems.Add(dr(6))
                ' Field 7 is not shown. Field 8 becomes the sixth subitem.
                dblitem.SubItems.Add(dr(8))
                dblitem.Tag = dr(0)
                lvData.Items.Add(dblitem)

                ' The D columns are read by name, so their order in the table does not matter
                ' here. The date and dr(2) are still read by position.
                Dim lvitem As New ListViewItem(Format(dr(1), strDateFormat))
                lvitem.SubItems.Add(dr(2))
                lvitem.SubItems.Add(dr("D1"))
                lvitem.SubItems.Add(dr("D2"))
                lvitem.SubItems.Add(dr("D3"))
                lvitem.SubItems.Add(dr("D4"))
                lvitem.SubItems.Add(dr("D5"))
                lvitem.SubItems.Add(dr("D6"))
                lvitem.SubItems.Add(dr("D7"))
                lvitem.SubItems.Add(dr("D8"))
                lvitem.SubItems.Add(dr("D9"))
                lvitem.SubItems.Add(dr("D10"))
                lvitem.SubItems.Add(dr("D11"))
                lvitem.SubItems.Add(dr("D12"))
                lvitem.SubItems.Add(dr("D13"))
                lvitem.SubItems.Add(dr("D14"))
                lvitem.SubItems.Add(dr("D15"))
                lvitem.SubItems.Add(dr("D16"))
                lvitem.SubItems.Add(dr("D17"))
                lvitem.SubItems.Add(dr("D18"))
                lvitem.SubItems.Add(dr("D19"))
                lvitem.SubItems.Add(dr("D20"))
                lvitem.SubItems.Add(dr("D25"))
                lvitem.Tag = dr(0)
                lvDouble.Items.Add(lvitem)


            Next
            ' A fresh sorter replaces the one from any earlier load.
            lvMelvazoSorter = New MelvazoSorter
            Me.lvData.ListViewItemSorter = lvMelvazoSorter

            ' Restores the user's saved sort. A missing key falls back to column 0, descending.
            Dim iColumn As Integer = ini.ReadInteger("Melvazo", "MelvazoDataBaseColumn", 0)
            Dim iOrder As Integer = ini.ReadInteger("Melvazo", "MelvazoDataBaseSortOrder", SortOrder.Descending)
            lvMelvazoSorter.SortColumn = iColumn
            ' The stored integer is cast back to the SortOrder enum. SortOrder.Descending is the
            ' default written at the ReadInteger call above.
            lvMelvazoSorter.Order = CType(iOrder, SortOrder)

            ' Sorting runs inside BeginUpdate, so the list repaints only once, at EndUpdate.
            lvData.Sort()
            lvData.EndUpdate()
            lvDouble.EndUpdate()
            ' Cleared so that Finally does not call EndUpdate a second time.
            bUpdating = False

            dlRestoreDatabase = AddressOf RestoreDatabaseColumns
            ' Invoke runs RestoreDatabaseColumns on the form's thread and waits for it, so it runs
            ' after the lists are filled.
            Dim sync As IAsyncResult = Invoke(dlRestoreDatabase)

            ' Reached only if everything above succeeded. Any exception skips both LoadMonthly and
            ' Statistics.
            LoadMonthly()
            Statistics()
        Catch oleEx As OleDb.OleDbException
            MessageBox.Show(oleEx.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            ' After a failed fill, the sorter is reattached and both views are released from
            ' BeginUpdate, so they are not left frozen.
            If bUpdating Then
                If lvMelvazoSorter Is Nothing Then lvMelvazoSorter = New MelvazoSorter
                lvData.ListViewItemSorter = lvMelvazoSorter
                lvData.EndUpdate()
                lvDouble.EndUpdate()
            End If
            ' Each object is released only if it was created, so a failure in Open still gets
            ' cleaned up.
            If Not cn Is Nothing Then
                cn.Close()
                cn.Dispose()
            End If
            If Not da Is Nothing Then
                da.Dispose()
            End If
            If Not cmd Is Nothing Then
                cmd.Dispose()
            End If
        End Try
    End Sub

    Public Sub LoadMonthly()
        Dim cmd As OleDbCommandBuilder = Nothing
        Dim cn As OleDbConnection = Nothing
        Dim da As OleDbDataAdapter = Nothing
        Dim ds As DataSet
        Dim tb As DataTable
        Try
            cn = New OleDbConnection(strConn)
            cn.Open()
            tb = New DataTable("qMelvazo")
            da = New OleDbDataAdapter("SELECT * FROM qMelvazo", cn)
            cmd = New OleDbCommandBuilder(da)
            da.Fill(tb)
            ds = New DataSet
            ds.Tables.Add(tb)

            lvMonthly.BeginUpdate()
            lvMonthly.Items.Clear()
            lvMonthly.ListViewItemSorter = Nothing

            For Each dr As DataRow In tb.Rows
                ' The first field is parsed as date text in the current culture. Format then shows
                ' month 3 as 03, followed by the four-digit year.
                Dim dtmonth As Date = Date.Parse(dr(0))
                Dim monthitem As New ListViewItem(Format(dtmonth, "MM - yyyy"))
                ' Math.Round rounds halves to even: 2.5 gives 2 and 3.5 gives 4.
                monthitem.SubItems.Add(Math.Round(dr(1)))
                ' The "Fixed" format shows two decimals, so 3 becomes 3.00.
                monthitem.SubItems.Add(Format(dr(2), "Fixed"))
                monthitem.SubItems.Add(FormatPercent(dr(3)))
                lvMonthly.Items.Add(monthitem)
            Next
            ' A separate sorter and separate ini keys keep the month sort independent of the
            ' lvData sort.
            lvMelvazoMonthSorter = New MelvazoMonthSorter
            Me.lvMonthly.ListViewItemSorter = lvMelvazoMonthSorter
            Dim iColumn As Integer = ini.ReadInteger("Melvazo", "MelvazoMonthColumn", 0)
            Dim iOrder As Integer = ini.ReadInteger("Melvazo", "MelvazoMonthSortOrder", SortOrder.Descending)
            lvMelvazoMonthSorter.SortColumn = iColumn
            lvMelvazoMonthSorter.Order = CType(iOrder, SortOrder)

            lvMonthly.Sort()
            lvMonthly.EndUpdate()

            dlRestoreMonthly = AddressOf RestoreMonthlyColumns
            Dim sync As IAsyncResult = Invoke(dlRestoreMonthly)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            If Not cn Is Nothing Then
                cn.Close()
                cn.Dispose()
            End If
            If Not da Is Nothing Then
                da.Dispose()
            End If
            If Not cmd Is Nothing Then
                cmd.Dispose()
            End If
        End Try
    End Sub


End Class
