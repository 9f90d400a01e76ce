' Shows saved doubles games in two docked list views, one row per game and one row per monthly
' average, and colours the LCD percentage box from the shared ini settings. FillDataBases loads
' four datasets through their data adapters, and the filter routines then read only those
' in-memory datasets. GetGrandAverage stores its result in the shared dblGrandAverage, which
' FilterDataBase and FilterMonthDataBase use as the threshold for their up/down icons. So the
' order is fill, then average, then filter. Sort column and order for both lists come from the
' "Round The Board" ini section, and ExportToExcel writes whatever lvDataBase currently shows to a
' CSV file.
Partial Public Class frmDoubles
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub frmDoubles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registers this instance on CT and disables the container's Doubles button and menu
        ' entry; nothing in this form re-enables them.
        CT.frmDoubles = Me
        Me.WindowState = FormWindowState.Maximized
        blfrmDoubles = True
        CT.frmContainer.btnDoubles.Enabled = False
        CT.frmContainer.mnuDoubles.Enabled = False

        ' Column layouts for both list views come from their own config files under the Data
        ' folder, so they are restored before any rows are added.
        RestoreColumnData(lvDataBase, strAppPath & "\Data\DoublesDataBase.config")
        RestoreColumnData(lvMonthly, strAppPath & "\Data\DoublesMonthly.config")

        ' dblPercentage is held as a fraction, so it is scaled to a percentage before formatting,
        ' e.g. 0.4567 becomes 45.67 with the two decimals of "Fixed".
        txtPercentage.Text = Format((dblPercentage * 100), "Fixed")

        ' The datasets must be filled here, because the averaging and filter routines read only
        ' them and never query the database themselves.
        FillDataBases()
        chkBull.Checked = ini.ReadBoolean("Round The Board", "PlayBulls", True)
        ' The stored filter text must match one of the three Case labels used by the filter
        ' routines, or those routines change nothing.
        cboFilter.Text = ini.ReadString("Round The Board", "Filter", "Show All Games")

        DrawRegions()
        btnChart.Enabled = True
        btnSubmit.Focus()
    End Sub

    Public Sub RestoreUserSettings()
        Dim blOK As Boolean = True
        SetScoreboard()
        ' Gridlines default to off when the ini has no "Grid" entry, and the toolbar button state
        ' is kept in step with the list view.
        Dim blGrid As Boolean = ini.ReadBoolean("Round The Board", "Grid", False)
        If blGrid = False Then
            btnGridLines.Checked = False
            lvDataBase.GridLines = False
        ElseIf blGrid = blOK Then
            btnGridLines.Checked = True
            lvDataBase.GridLines = True
        End If

        'restore layout of Docking windows
        Dim vLayout As Object
        ' The current layout is captured first so that a saved layout file that cannot be read or
        ' applied leaves the docking windows as they were.
        vLayout = SandDockManager1.GetLayout
        Try
            If System.IO.File.Exists(strAppPath & "\Data\VDockRTWDoubles.xml") Then
                Using tr As System.IO.TextReader = New System.IO.StreamReader(strAppPath & "\Data\VDockRTWDoubles.xml")
                    Dim serializedLayout As String = tr.ReadToEnd()
                    SandDockManager1.SetLayout(serializedLayout)
                End Using
            Else
                ' With no saved layout, both docked windows start collapsed.
                dcDataBase.LayoutSystem.Collapsed = True
                dcMonthly.LayoutSystem.Collapsed = True
            End If
        Catch ex As Exception
            SandDockManager1.SetLayout(vLayout)
        End Try

        'Change colors for Vista
        If GetOS() > 5 Then
            Dim renderer As New TD.SandDock.Rendering.Office2003Renderer
            renderer.ColorScheme = TD.SandDock.Rendering.Office2003Renderer.Office2003ColorScheme.Aqua
            SandDockManager1.Renderer = renderer
        End If
    End Sub

    Public Sub SetScoreboard()
        ' Each LCD property falls back to a fixed default when its key is missing; the default
        ' font colour 44,66,100 is the same colour used behind the bull column in the game list.
        txtPercentage.Look = ini.ReadInteger("DartPro General Settings", "Look", GarnoLio.LCD.Mode.Classic)
        txtPercentage.BackGroundFill = ini.ReadInteger("DartPro General Settings", "BGColor", GarnoLio.LCD.LCDBackColor.Blue)
        txtPercentage.CustomColor = ini.ReadBoolean("DartPro General Settings", "LCDCustomColor", False)
        txtPercentage.FontRed = ini.ReadInteger("DartPro General Settings", "LCDRed", 44)
        txtPercentage.FontGreen = ini.ReadInteger("DartPro General Settings", "LCDGreen", 66)
        txtPercentage.FontBlue = ini.ReadInteger("DartPro General Settings", "LCDBlue", 100)
    End Sub

    Public Sub FillDataBases()
        ' Each dataset is cleared before Fill so that calling this again replaces the previous
        ' rows instead of keeping them alongside the new ones.
        DsDoubles1.Clear()
        OleDbDataAdapter1.Fill(DsDoubles1)
        ' A fresh sorter is created here, and FilterDataBase later attaches it and sets its column
        ' and order from the ini.
        lvDataBaseSorter = New DoublesColumnSorter()

        DsAverageDoublesByMonth1.Clear()
        OleDbDataAdapter2.Fill(DsAverageDoublesByMonth1)
        lvMonthSorter = New MonthColumnSorter()

        DsAverageDoublesByMonthWithBull1.Clear()
        OleDbDataAdapter3.Fill(DsAverageDoublesByMonthWithBull1)

        DsAverageDoublesByMonthWithOutBull1.Clear()
        OleDbDataAdapter4.Fill(DsAverageDoublesByMonthWithOutBull1)
    End Sub

    Public Sub FilterDataBase(ByVal Filter As String)

        ' Columns of tblDoubles as used here: 0 is the ID kept in the item Tag, 1 and 2 are the
        ' first two displayed columns, 3 is the doubles percentage as a fraction, and 4 is the
        ' bull flag. A filter text matching no Case leaves the list untouched.
        Select Case Filter
            Case "Show All Games"
                'Fill database with all valid games
                lvDataBase.Sorting = False
                lvDataBase.BeginUpdate()
                lvDataBase.Items.Clear()

                Dim intSub As Integer, intDirection As Integer
                For Each dRow As DataRow In DsDoubles1.tblDoubles.Rows
                    ' Icon 0 marks a game at or above the grand average and icon 1 one below it,
                    ' e.g. with an average of 0.40 a game at 0.40 or 0.45 gets 0 and one at 0.38
                    ' gets 1.
                    If dRow.Item(3) >= dblGrandAverage Then
                        intSub = 0 'icon up
                    Else
                        intSub = 1 'icon down
                    End If

                    Dim objlItem1 As New ListViewItem(CStr(dRow.Item(1)), intSub)
                    objlItem1.SubItems.Add(dRow.Item(2))
                    objlItem1.SubItems.Add(FormatPercent(dRow.Item(3)))
                    If dRow.Item(4) = True Then
                        ' The bull column holds a one-letter Webdings glyph, "a" for a bull game
                        ' and "r" otherwise; ExportToExcel turns these back into Yes and No.
                        objlItem1.SubItems.Add("a", Color.FromArgb(44, 66, 100), Color.White, New Font("Webdings", 10))
                    Else
                        objlItem1.SubItems.Add("r", Color.FromArgb(44, 66, 100), Color.White, New Font("Webdings", 8.25))
                    End If
                    objlItem1.Tag = dRow.Item(0)
                    ' Without this the item's own style would override the subitem colours and
                    ' font, and the bull glyph would show as a plain letter.
                    objlItem1.UseItemStyleForSubItems = False
                    lvDataBase.Items.Add(objlItem1)
                Next

                lvDataBase.ListViewItemSorter = lvDataBaseSorter
                ' Despite its name, intDirection holds the sort column index, defaulting to the
                ' first column, while the order defaults to descending.
                intDirection = ini.ReadInteger("Round The Board", "DataBaseColumn", 0)
                Dim intSortOrder As Integer = ini.ReadInteger("Round The Board", "DataBaseSortOrder", SortOrder.Descending)
                lvDataBaseSorter.SortColumn = intDirection
                lvDataBaseSorter.Order = intSortOrder
                lvDataBase.Sort()
                lvDataBase.EndUpdate()

                dcDataBase.Text = "All saved games"
            Case "Games With Bull"
                'Fill database only with valid games that are played with the bull
                lvDataBase.Sorting = False
                lvDataBase.BeginUpdate()
                lvDataBase.Items.Clear()
                Dim intSub As Integer, intDirection As Integer
                For Each dRow As DataRow In DsDoubles1.tblDoubles.Rows
                    If dRow.Item(4) = True Then
                        If dRow.Item(3) >= dblGrandAverage Then
                            intSub = 0 'icon up
                        Else
                            intSub = 1 'icon down
                        End If

                        Dim objlItem1 As New ListViewItem(CStr(dRow.Item(1)), intSub)
                        objlItem1.SubItems.Add(dRow.Item(2))
                        objlItem1.SubItems.Add(FormatPercent(dRow.Item(3)))
                        objlItem1.SubItems.Add("a", Color.FromArgb(44, 66, 100), Color.White, New Font("Webdings", 10))
                        objlItem1.Tag = dRow.Item(0)
                        objlItem1.UseItemStyleForSubItems = False
                        lvDataBase.Items.Add(objlItem1)
                    End If
                Next
                lvDataBase.ListViewItemSorter = lvDataBaseSorter
                intDirection = ini.ReadInteger("Round The Board", "DataBaseColumn", 0)
                Dim intSortOrder As Integer = ini.ReadInteger("Round The Board", "DataBaseSortOrder", SortOrder.Descending)
                lvDataBaseSorter.SortColumn = intDirection
                lvDataBaseSorter.Order = intSortOrder
                lvDataBase.Sort()
                lvDataBase.EndUpdate()
                dcDataBase.Text = "All saved games played with the bull"
            Case "Games Without Bull"
                'Fill database only with valid games that are played without the bull
                lvDataBase.Sorting = False
                lvDataBase.BeginUpdate()
                lvDataBase.Items.Clear()
                Dim intSub As Integer, intDirection As Integer
                For Each dRow As DataRow In DsDoubles1.tblDoubles.Rows
                    If dRow.Item(4) = False Then
                        If dRow.Item(3) >= dblGrandAverage Then
                            intSub = 0 'icon up
                        Else
                            intSub = 1 'icon down
                        End If
                        Dim objlItem1 As New ListViewItem(CStr(dRow.Item(1)), intSub)
                        objlItem1.SubItems.Add(dRow.Item(2))
                        objlItem1.SubItems.Add(FormatPercent(dRow.Item(3)))
                        objlItem1.SubItems.Add("r", Color.FromArgb(44, 66, 100), Color.White, New Font("Webdings", 8.25))
                        objlItem1.Tag = dRow.Item(0)
                        objlItem1.UseItemStyleForSubItems = False
                        lvDataBase.Items.Add(objlItem1)
                    End If
                Next
                lvDataBase.ListViewItemSorter = lvDataBaseSorter
                intDirection = ini.ReadInteger("Round The Board", "DataBaseColumn", 0)
                Dim intSortOrder As Integer = ini.ReadInteger("Round The Board", "DataBaseSortOrder", SortOrder.Descending)
                lvDataBaseSorter.SortColumn = intDirection
                lvDataBaseSorter.Order = intSortOrder
                lvDataBase.Sort()
                lvDataBase.EndUpdate()
                dcDataBase.Text = "All saved games played without the bull"
        End Select
    End Sub

    Public Sub FilterMonthDataBase(ByVal Filter As String)
        Select Case Filter
            Case "Show All Games"
                lvMonthly.BeginUpdate()
                lvMonthly.Items.Clear()
                ' The sorter is detached before the list is refilled so items are not sorted as
                ' they are added; a new MonthColumnSorter is attached afterwards.
                lvMonthly.ListViewItemSorter = Nothing
                lvMonthly.Sorting = False
                Dim intDirection As Integer, intSub As Integer
                ' Each monthly row has the month label in column 0 and that month's average as a
                ' fraction in column 1, compared against the same grand average as the game list.
                For Each dRow As DataRow In DsAverageDoublesByMonth1.qDoubles.Rows
                    If dRow.Item(1) >= dblGrandAverage Then
                        intSub = 0 'this is the image of icon up
                    Else
                        intSub = 1 'this is the image of icon down
                    End If
                    Dim objlItem As New ListViewItem(CStr(dRow.Item(0)), intSub)
                    objlItem.SubItems.Add(FormatPercent(dRow.Item(1)))
                    lvMonthly.Items.Add(objlItem)
                Next
                ' The month sorter is recreated on every refresh, so only the column and order
                ' saved in the ini carry over between refreshes.
                lvMonthSorter = New MonthColumnSorter()
                lvMonthly.ListViewItemSorter = lvMonthSorter
                intDirection = ini.ReadInteger("Round The Board", "MonthColumn", 0)
                Dim intSortOrder As Integer = ini.ReadInteger("Round The Board", "MonthSortOrder", SortOrder.Descending)
                lvMonthSorter.SortColumn = intDirection
                lvMonthSorter.Order = intSortOrder
                lvMonthly.Sort()
                lvMonthly.EndUpdate()
                dcMonthly.Text = "Monthly overview of all saved games"
            Case "Games With Bull"
                lvMonthly.BeginUpdate()
                lvMonthly.Items.Clear()
                lvMonthly.ListViewItemSorter = Nothing
                lvMonthly.Sorting = False
                Dim intDirection As Integer, intSub As Integer
                For Each dRow As DataRow In DsAverageDoublesByMonthWithBull1.qDoublesWithBull.Rows
                    If dRow.Item(1) >= dblGrandAverage Then
                        intSub = 0 'this is the image of icon up
                    Else
                        intSub = 1 'this is the image of icon down
                    End If
                    Dim objlItem As New ListViewItem(CStr(dRow.Item(0)), intSub)
                    objlItem.SubItems.Add(FormatPercent(dRow.Item(1)))
                    lvMonthly.Items.Add(objlItem)
                Next
                lvMonthSorter = New MonthColumnSorter()
                lvMonthly.ListViewItemSorter = lvMonthSorter
                intDirection = ini.ReadInteger("Round The Board", "MonthColumn", 0)
                Dim intSortOrder As Integer = ini.ReadInteger("Round The Board", "MonthSortOrder", SortOrder.Descending)
                lvMonthSorter.SortColumn = intDirection
                lvMonthSorter.Order = intSortOrder
                lvMonthly.Sort()
                lvMonthly.EndUpdate()
                dcMonthly.Text = "Monthly overview of all games played with the bull"
            Case "Games Without Bull"
                lvMonthly.BeginUpdate()
                lvMonthly.Items.Clear()
                lvMonthly.ListViewItemSorter = Nothing
                lvMonthly.Sorting = False
                Dim intDirection As Integer, intSub As Integer
                For Each dRow As DataRow In DsAverageDoublesByMonthWithOutBull1.qDoublesWithOutBull.Rows
                    If dRow.Item(1) >= dblGrandAverage Then
                        intSub = 0 'this is the image of icon up
                    Else
                        intSub = 1 'this is the image of icon down
                    End If
                    Dim objlItem As New ListViewItem(CStr(dRow.Item(0)), intSub)
                    objlItem.SubItems.Add(FormatPercent(dRow.Item(1)))
                    lvMonthly.Items.Add(objlItem)
                Next
                lvMonthSorter = New MonthColumnSorter()
                lvMonthly.ListViewItemSorter = lvMonthSorter
                intDirection = ini.ReadInteger("Round The Board", "MonthColumn", 0)
                Dim intSortOrder As Integer = ini.ReadInteger("Round The Board", "MonthSortOrder", SortOrder.Descending)
                lvMonthSorter.SortColumn = intDirection
                lvMonthSorter.Order = intSortOrder
                lvMonthly.Sort()
                lvMonthly.EndUpdate()
                dcMonthly.Text = "Monthly overview of all games played without the bull"
        End Select

    End Sub

    ''' <summary>
    ''' Works through its side effects: it sets dblGrandAverage and shows it in txtGrandAverage. It
    ''' must run after FillDataBases and before the filter routines, because they compare each row
    ''' with this value.
    ''' </summary>
    Public Function GetGrandAverage(ByVal Filter As String)
        Select Case Filter
            Case "Show All Games"
                'GetGrandAverage

                Dim dblAverage As Double, intCount As Integer
                intCount = 0
                ' For all games the grand average is the mean of the monthly averages, so each
                ' month counts equally, e.g. months at 0.40 and 0.50 give 0.45 whatever the number
                ' of games in each.
                For Each dRow As DataRow In DsAverageDoublesByMonth1.qDoubles.Rows
                    dblAverage += dRow.Item(1)
                    intCount = intCount + 1
                Next
                ' An empty dataset gives a grand average of 0, which avoids dividing by zero and
                ' puts every row at or above it.
                If intCount = 0 Then
                    dblGrandAverage = 0
                Else
                    dblGrandAverage = dblAverage / intCount
                End If
                txtGrandAverage.Text = FormatPercent(dblGrandAverage)
                ToolTip1.SetToolTip(txtGrandAverage, "The grand average of all your saved games in the database.")
            Case "Games With Bull"
                Dim dblTotal As Double
                Dim intCounter As Integer = 0
                ' The bull filters instead average individual games from tblDoubles, selected by
                ' the bull flag in column 4, so here each game counts equally.
                For Each dRow As DataRow In DsDoubles1.tblDoubles.Rows
                    If dRow.Item(4) = True Then
                        dblTotal += dRow.Item(3)
                        intCounter = intCounter + 1
                    End If
                Next
                If intCounter = 0 Then
                    dblGrandAverage = 0
                Else
                    dblGrandAverage = dblTotal / intCounter
                End If
                txtGrandAverage.Text = FormatPercent(dblGrandAverage)
                ToolTip1.SetToolTip(txtGrandAverage, "The grand average of your saved games played with the Bull.")
            Case "Games Without Bull"
                Dim dblTotal As Double
                Dim intCounter As Integer = 0
                For Each dRow As DataRow In DsDoubles1.tblDoubles.Rows
                    If dRow.Item(4) = False Then
                        dblTotal += dRow.Item(3)
                        intCounter = intCounter + 1
                    End If
                Next
                If intCounter = 0 Then
                    dblGrandAverage = 0
                Else
                    dblGrandAverage = dblTotal / intCounter
                End If
                txtGrandAverage.Text = FormatPercent(dblGrandAverage)
                ToolTip1.SetToolTip(txtGrandAverage, "The grand average of your saved games played without the Bull.")
        End Select
    End Function

    Public Sub ExportToExcel()
        ' The wait cursor is reset after the Try block, so it returns to normal whether the export
        ' succeeds, is cancelled or fails.
        Me.Cursor = Cursors.WaitCursor
        Dim w As System.IO.StreamWriter = Nothing
        Try
            Dim intX As Integer = 0
            Dim strHeader As String

            Dim SaveFileDialog As New SaveFileDialog
            With SaveFileDialog
                .DefaultExt = "csv"
                .Filter = "csv files|*.csv"
                .Title = "Save database to Excel"
                .RestoreDirectory = True
            End With
            ' A cancelled dialog writes nothing, and any existing file chosen is overwritten
            ' because append is False.
            If SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                'make headers
                w = New System.IO.StreamWriter(SaveFileDialog.FileName, False)
                For Each ch As ColumnHeader In lvDataBase.Columns
                    ' The header line skips any column titled "ID". strHeader starts as Nothing,
                    ' which VB string concatenation treats as empty.
                    If ch.Text <> "ID" Then strHeader &= ch.Text & ","
                Next
                ' TrimEnd strips every trailing comma, not just the last separator, so empty cells
                ' at the end of a line leave no separators behind.
                w.WriteLine(strHeader.TrimEnd(","))
                For Each objlItem As ListViewItem In lvDataBase.Items
                    strHeader = ""
                    ' Each row is built from the item's cells in column order, with the bull
                    ' glyphs written as Yes or No and all other text copied as displayed.
                    For intX = 0 To lvDataBase.Columns.Count - 1
                        If objlItem.SubItems(intX).Text = "a" Then
                            strHeader &= "Yes,"
                        ElseIf objlItem.SubItems(intX).Text = "r" Then
                            strHeader &= "No,"
                        Else
                            strHeader &= objlItem.SubItems(intX).Text & ","
                        End If
                    Next
                    w.WriteLine(strHeader.TrimEnd(","))
                Next
                w.Close()
            End If
        Catch intException As Exception
            ' On any error the writer is closed if it was opened, so the file handle is released
            ' before the message is shown.
            If w IsNot Nothing Then w.Close()
            MessageBox.Show("Sorry, but due to an unknown error DartPro could not export your Database to Excel.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

End Class
