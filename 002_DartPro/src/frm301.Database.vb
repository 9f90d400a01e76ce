' Fills two list views from OLE DB data sets: one with a row per 301 game and one with a monthly
' average per month. Each row gets image 0 or 1, depending on whether its average reaches the
' number typed in txtAverageHistory. After each list is filled, a sort column and order are read
' from ini section "301" and handed to a sorter object. Column widths are then restored through
' delegates run with Invoke. MonthlyUpdate reuses lvMonthlyAverageSorter, so LoadDataBases must
' run first to create it. Two smaller helpers set the Mastercaller icon and the LCD scoreboard
' look from ini settings.
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports System.Math
Partial Public Class frm301
    Inherits System.Windows.Forms.Form

    Public Sub LoadDataBases()
        Dim DBcolumn As Integer
        Dim dbSortOrder As Integer
        Dim dr As System.Data.DataRow
        Dim i As Double
        Dim iImage As Integer
        Dim counter
        Dim AvgImage As Integer
        Dim MonthlyColumn As Integer
        Dim MonthlySortOrder As Integer
        Dim irestoredb As IAsyncResult
        Dim irestoremo As IAsyncResult
        'Vullen van de lijst met games
        lvDatabase.BeginUpdate()
        DsDartPro1.Clear()
        OleDbDataAdapter1.Fill(DsDartPro1)
        Dim lvitem As System.Windows.Forms.ListViewItem
        counter = 1
        i = 0
        ' Length is used as a Boolean, so any non-empty text counts as true. With an empty box the
        ' threshold stays 0, and every non-negative dr(2) gets image 0. Double.Parse throws on
        ' non-numeric text.
        If txtAverageHistory.Text.Length Then
            i = Double.Parse(txtAverageHistory.Text)
        End If
        For Each dr In DsDartPro1.Tables("301").Rows
            ' A row at or above the threshold gets image 0, and a row below it gets 1. For
            ' example, a threshold of 20 with dr(2) of 19.5 gives image 1.
            If dr(2) >= i Then
                iImage = 0
            Else
                iImage = 1
            End If

            lvitem = New System.Windows.Forms.ListViewItem(Format$(dr(0), strDateFormat), iImage)
            lvitem.SubItems.Add(dr(1)) 'naam 

            ' Computed column: 301 divided by dr(3), then rounded. For example, dr(3) = 25 gives
            ' 12.04, shown as 12. Math.Round rounds halves to even, so 12.5 would show as 12.
            lvitem.SubItems.Add(CStr(Math.Round(301 / Double.Parse(dr(3)))))
            lvitem.SubItems.Add(Format$(dr(2), "Fixed"))
            lvitem.SubItems.Add(Format$(dr(3), "Fixed"))
            lvitem.SubItems.Add(dr(4))
            lvitem.SubItems.Add(dr(5))
            lvitem.SubItems.Add(dr(6))
            lvitem.SubItems.Add(dr(7))
            lvitem.SubItems.Add(dr(8))
            lvitem.SubItems.Add(dr(9))
            lvitem.SubItems.Add(dr(10))
            lvitem.SubItems.Add(dr(11))
            lvitem.SubItems.Add(dr(12))
            lvitem.SubItems.Add(dr(13))
            lvitem.SubItems.Add(dr(14))
            lvitem.SubItems.Add(dr(15))
            lvitem.SubItems.Add(dr(16))
            lvitem.SubItems.Add(dr(17))
            lvitem.SubItems.Add(dr(18))
            lvitem.SubItems.Add(dr(19))
            lvitem.SubItems.Add(dr(20))
            lvitem.SubItems.Add(dr(21))
            lvitem.SubItems.Add(dr(22))
            lvitem.SubItems.Add(dr(23))
            lvitem.SubItems.Add(dr(24))
            lvitem.SubItems.Add(dr(25))
            lvitem.SubItems.Add(dr(26))
            ' The item text is dr(0), sub-item 1 is dr(1), 2 is the computed value, and 3 to 27
            ' are dr(2) to dr(26). The ID therefore lands at sub-item index 28.
            lvitem.SubItems.Add(dr("ID"))

            lvDatabase.Items.AddRange(New System.Windows.Forms.ListViewItem() {lvitem})
        Next

        If lvDatabase.Items.Count = 0 Then
            ' An empty list gets a fixed width of 100. Otherwise a width of -1 sizes the column to
            ' its longest entry, and 20 more pixels are added.
            lvDatabase.Columns(0).Width = 100
        Else : lvDatabase.Columns(0).Width = -1
            lvDatabase.Columns(0).Width += 20
        End If

        lvDataBaseSorter = New ListViewColumnSorter
        lvDatabase.ListViewItemSorter = lvDataBaseSorter
        DBcolumn = ini.ReadInteger("301", "DataBaseColumn", 0)
        ' When the keys are absent, the defaults are column 0 and descending order.
        dbSortOrder = ini.ReadInteger("301", "DataBaseSortOrder", SortOrder.Descending)
        lvDataBaseSorter.SortColumn = DBcolumn
        lvDataBaseSorter.Order = dbSortOrder
        If DBcolumn = 0 Then
            ' A stored column of 0 is redirected to index 28, so the list is ordered by the ID
            ' sub-item rather than by the date text.
            lvDataBaseSorter.SortColumn = 28
            lvDatabase.Sort()
        Else
            lvDatabase.Sort()
        End If
        txtRecordCount.Text = lvDatabase.Items.Count.ToString
        lvDatabase.EndUpdate()

        dlRestoreDatabase = AddressOf RestoreDatabaseColumns
        ' Invoke runs the delegate synchronously on the thread that owns the form's handle, so the
        ' column restore also works when this method is called from another thread.
        irestoredb = Me.Invoke(dlRestoreDatabase)

        'vullen van de monthly average lijst
        lvMonthly.BeginUpdate()
        DsMonth1.Clear()
        OleDbDataAdapter3.Fill(DsMonth1)
        counter = 0
        For Each dr In DsMonth1.Tables(0).Rows
            If dr(1) >= i Then
                AvgImage = 0
            Else
                AvgImage = 1
            End If
            ' Each Add appends one item, and counter addresses that same item to attach its
            ' sub-items. Counter must start at 0 and rise by exactly one per row.
            lvMonthly.Items.Add(Format$(dr(0), "MM - yyyy"), AvgImage) 'datum 
            lvMonthly.Items(CInt(counter)).SubItems.Add(Format$(dr(1), "Fixed")) 'avg
            lvMonthly.Items(CInt(counter)).SubItems.Add(Format$(dr(2), "Fixed")) 'recordCount
            counter += 1
        Next
        lvMonthlyAverageSorter = New MonthlyAverageSorter
        lvMonthly.ListViewItemSorter = lvMonthlyAverageSorter
        MonthlyColumn = ini.ReadInteger("301", "MonthlyAvgColumn", 0)
        MonthlySortOrder = ini.ReadInteger("301", "MontlyAvgOrder", SortOrder.Descending)
        lvMonthlyAverageSorter.SortColumn = MonthlyColumn
        lvMonthlyAverageSorter.Order = MonthlySortOrder

        lvMonthly.Sort()
        lvMonthly.EndUpdate()

        dlRestoreMonthly = AddressOf RestoreMonthlyColumns
        irestoremo = Me.Invoke(dlRestoreMonthly)
    End Sub
    ''' <summary>
    ''' Reads saved column settings for lvDatabase from Data\301DataBase.config under strAppPath,
    ''' inside Begin/EndUpdate to avoid repeated repaints.
    ''' </summary>
    Public Sub RestoreDatabaseColumns()
        ''herstellen van de kolombreedtes
        lvDatabase.BeginUpdate()
        _public.RestoreColumnData(lvDatabase, strAppPath & "\Data\301DataBase.config")
        lvDatabase.EndUpdate()
    End Sub
    ''' <summary>
    ''' Also enables the Analysis and Chart buttons, so they become usable only after LoadDataBases
    ''' has filled and restored the monthly list.
    ''' </summary>
    Public Sub RestoreMonthlyColumns()
        ''herstellen van de kolombreedtes
        lvMonthly.BeginUpdate()
        _public.RestoreColumnData(lvMonthly, strAppPath & "\Data\301Monthly.config")
        lvMonthly.EndUpdate()
        'enable maken van de charts

        btnAnalysis.Enabled = True
        btnChart.Enabled = True
    End Sub
    Public Sub MonthlyUpdate()
        Dim counter
        Dim iImage As Integer
        Dim MonthlyColumn As Integer
        Dim MonthlySortOrder As Integer
        lvMonthly.Items.Clear()
        ' The sorter is detached before adding items, so each new item stays at the end of the
        ' list. That keeps Items(counter) pointing at the row just added.
        lvMonthly.ListViewItemSorter = Nothing
        lvMonthly.Sorting = SortOrder.None
        lvMonthly.BeginUpdate()
        DsMonth1.Clear()
        OleDbDataAdapter3.Fill(DsMonth1)
        counter = 0
        lvMonthly.Sorting = SortOrder.None
        Dim dr As System.Data.DataRow
        For Each dr In DsMonth1.Tables(0).Rows
            ' If the box is empty, iImage keeps the value from the previous row, starting at 0.
            If txtAverageHistory.Text <> "" Then
                If dr(1) >= Double.Parse(txtAverageHistory.Text) Then
                    iImage = 0 'toon verschillende pijltjes 
                Else : iImage = 1
                End If
            End If
            lvMonthly.Items.Add(Format(dr(0), "MM - yyyy"), iImage) 'datum 
            lvMonthly.Items(CInt(counter)).SubItems.Add(Format(dr(1), "Fixed")) 'avg
            lvMonthly.Items(CInt(counter)).SubItems.Add(Format(dr(2), "Fixed")) 'recordCount
            counter += 1
        Next
        ' The sorter created in LoadDataBases is reattached and given the stored column and order,
        ' then the list is re-sorted.
        lvMonthly.ListViewItemSorter = lvMonthlyAverageSorter
        MonthlyColumn = ini.ReadInteger("301", "MonthlyAvgColumn", 0)
        MonthlySortOrder = ini.ReadInteger("301", "MontlyAvgOrder", SortOrder.Descending)
        lvMonthlyAverageSorter.SortColumn = MonthlyColumn
        lvMonthlyAverageSorter.Order = MonthlySortOrder
        lvMonthly.Sort()
        lvMonthly.EndUpdate()
    End Sub
    Public Overloads Sub SetMastercaller(ByVal Aan As Boolean)
        Dim image As Bitmap
        If Aan = False Then
            ' Both icons are embedded resources in the assembly that holds frmCricket. Because Aan
            ' is a Boolean, one of the two branches always assigns image.
            image = New Bitmap(GetType(frmCricket).Assembly.GetManifestResourceStream("DartPro.MasterCallerOff.jpg"))
            ToolTip1.SetToolTip(Me.pbMasterCaller, "Toggle state of the Mastercaller by clicking on this icon." & vbCrLf & "Mastercaller is now switched off." & vbCrLf & "Note that not all sounds are currently available.")
        ElseIf Aan = True Then
            image = New Bitmap(GetType(frmCricket).Assembly.GetManifestResourceStream("DartPro.MasterCallerOn.jpg"))
            ToolTip1.SetToolTip(Me.pbMasterCaller, "Toggle state of the Mastercaller by clicking on this icon." & vbCrLf & "Mastercaller is now switched on." & vbCrLf & "Note that not all sounds are currently available.")
        End If
        ' The previous bitmap is disposed before it is replaced, so each toggle releases the old
        ' image's resources.
        If Not pbMasterCaller.BackgroundImage Is Nothing Then Me.pbMasterCaller.BackgroundImage.Dispose()
        pbMasterCaller.BackgroundImage = image
    End Sub

    Public Sub SetScoreboard()
        ' Each scoreboard property is read from section "DartPro General Settings". The given
        ' default applies when the key is absent.
        lblScore.Look = ini.ReadInteger("DartPro General Settings", "Look", GarnoLio.LCD.Mode.Classic)
        lblScore.BackGroundFill = ini.ReadInteger("DartPro General Settings", "BGColor", GarnoLio.LCD.LCDBackColor.DarkGreen)
        lblScore.CustomColor = ini.ReadBoolean("DartPro General Settings", "LCDCustomColor", False)
        lblScore.FontRed = ini.ReadInteger("DartPro General Settings", "LCDRed", 44)
        lblScore.FontGreen = ini.ReadInteger("DartPro General Settings", "LCDGreen", 66)
        lblScore.FontBlue = ini.ReadInteger("DartPro General Settings", "LCDBlue", 100)
    End Sub
End Class
