' Provides the 301-game analysis part of the form. It has a list-view comparer that orders rows by
' a date or numeric column, and a chart of how throws split into five score bands across a date
' range. A statistics pass fills the analysis form from lvDatabase and the "301" table, record
' deletion is kept in step with the database, and handlers manage layout and sound.
' DrawScoresByScores and Analyse both read DsDartPro1's "301" table, and Analyse also reads
' lvDatabase, txtRecordCount and the history text boxes, so those must be filled first.
' Delete_Clicked writes deletions through OleDbDataAdapter1, then refills Ds301History1 and calls
' MonthlyUpdate so the derived views follow.
Imports SoftwareFX.ChartFX.Lite
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports DartPro.Org.Mentalis.Files
Imports TD.SandDock
Imports XPExplorerBar

Partial Public Class frm301
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Orders ListViewItems for a list view's sorter, using SortColumn to pick the column and Order
    ''' to pick the direction; ColumnToSort starts at 0 and OrderOfSort at None.
    ''' </summary>
    Public Class MonthlyAverageSorter
        Implements IComparer
        Friend ColumnToSort As Integer = 0
        Friend OrderOfSort As SortOrder = SortOrder.None
        Friend ObjectCompare As CaseInsensitiveComparer
        Public Sub New()
            ObjectCompare = New CaseInsensitiveComparer()
        End Sub
        ''' <summary>
        ''' Column 0 is compared as dates and columns 1 and 2 as Single values; any other column
        ''' leaves compareResult at 0. Descending negates the result, and None returns 0 for every
        ''' pair. A cell that does not parse makes Compare throw.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim compareResult As Integer
            Dim listViewX As ListViewItem = CType(x, ListViewItem)
            Dim listViewY As ListViewItem = CType(y, ListViewItem)
            Select Case ColumnToSort
                Case 0
                    compareResult = DateTime.Compare(DateTime.Parse(listViewX.SubItems(ColumnToSort).Text), _
                                                     DateTime.Parse(listViewY.SubItems(ColumnToSort).Text))
                Case 1
                    ' The values are boxed Singles, so the order is numeric: 9.5 sorts before
                    ' 10.25, which a text comparison would reverse. Case-insensitivity only
                    ' affects strings.
                    compareResult = ObjectCompare.Compare(Single.Parse(listViewX.SubItems(ColumnToSort).Text), _
                                                          Single.Parse(listViewY.SubItems(ColumnToSort).Text))
                Case 2
                    compareResult = ObjectCompare.Compare(Single.Parse(listViewX.SubItems(ColumnToSort).Text), _
                                                          Single.Parse(listViewY.SubItems(ColumnToSort).Text))
            End Select
            If OrderOfSort = SortOrder.Ascending Then
                Return compareResult
            ElseIf OrderOfSort = SortOrder.Descending Then
                Return (-compareResult)
            Else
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


#Region "Analysis Save Form Settings"
    Public Delegate Sub RestoreDelegate()
#End Region
#Region "DatabaseFunctions"
    ''' <summary>
    ''' Charts the share of throws in five score bands for "301" rows dated from BeginDate to
    ''' EndDate inclusive. In-range rows are taken in table order, in groups of
    ''' CalculatePoints(count) rows. Each group becomes one chart point whose values are band counts
    ''' divided by that group's throw total, times 100.
    ''' </summary>
    Public Sub DrawScoresByScores(ByVal BeginDate As Date, ByVal EndDate As Date)
        CT.frmDataAnalysis.CheckBoxes(True)
        Dim i As Integer
        Dim b6080 As Integer
        Dim b100120 As Integer
        Dim g100 As Integer
        Dim g140 As Integer
        Dim g180 As Integer
        Dim totalThrows As Integer
        Dim sumThrows As Integer
        Dim j2 As Integer
        Dim sumRecords As Integer = 0
        Dim CalculatedPoints As Integer = 0
        Dim rows As DataRow
        Dim rowDate As Date

        ' This first pass only counts in-range rows. The count sets the group size and lets the
        ' second pass recognise the last in-range row.
        For Each rows In DsDartPro1.Tables.Item("301").Rows
            rowDate = Date.Parse(rows.Item(0))
            If rowDate >= BeginDate AndAlso rowDate <= EndDate Then
                sumRecords = sumRecords + 1
            End If
        Next
        CalculatedPoints = CalculatePoints(sumRecords)
        With CT.frmDataAnalysis.Chart
            .ClearData(ClearDataFlag.AllData)
            ' Opens five series, one per score band; the points are written later by index y.
            .OpenData(COD.Values, 5, 0)
            .ToolBar = True
            .Gallery = Gallery.Lines
            .SerLeg(0) = "Score:  <60"
            .SerLeg(1) = "Score:  >60"
            .SerLeg(2) = "Score: >100"
            .SerLeg(3) = "Score: >140"
            .SerLeg(4) = "Score: =180"
            .SerLegBox = True
            .Title(0).Text = "301 throws in categories in percentages through time"
            .Title(0).TextColor = Color.FromArgb(44, 66, 100)
            .PointLabelColor = Color.FromArgb(44, 66, 100)
            ' An unchecked category keeps its data and is only given a white colour.
            If CT.frmDataAnalysis.chkS60.Checked = True Then
                .Series(0).Color = Color.FromArgb(176, 66, 176)
            Else
                .Series(0).Color = Color.White
            End If
            If CT.frmDataAnalysis.chkG60.Checked = True Then
                .Series(1).Color = Color.FromArgb(102, 255, 0)
            Else
                .Series(1).Color = Color.White
            End If
            If CT.frmDataAnalysis.chk100.Checked = True Then
                .Series(2).Color = Color.FromArgb(255, 0, 0)
            Else
                .Series(2).Color = Color.White
            End If
            If CT.frmDataAnalysis.chk140.Checked = True Then
                .Series(3).Color = Color.FromArgb(51, 153, 255)
            Else
                .Series(3).Color = Color.White
            End If
            If CT.frmDataAnalysis.chk180.Checked = True Then
                .Series(4).Color = Color.FromArgb(44, 66, 100)
            Else
                .Series(4).Color = Color.White
            End If
        End With
        With CT.frmDataAnalysis.Chart.AxisY
            .Title.TextColor = Color.FromArgb(44, 66, 100)
            .Title.Text = "Percentages Thrown"
            .LabelsFormat.Decimals = 2
        End With
        With CT.frmDataAnalysis.Chart.AxisX
            .Title.TextColor = Color.FromArgb(44, 66, 100)
            .Title.Text = ControlChars.CrLf & "Categorized throws from " & _
                                    Format$(BeginDate, strDateFormat).ToString & _
                                    " to " & _
                                    Format$(EndDate, strDateFormat).ToString
        End With
        j2 = 0

        b6080 = 0
        b100120 = 0
        g100 = 0
        g140 = 0
        g180 = 0
        totalThrows = 0
        sumThrows = 0
        Dim rowSeries As DataRow
        Dim DateSeries As Date
        Dim score As Integer
        Dim y As Integer = 0
        Try
            For Each rowSeries In DsDartPro1.Tables.Item("301").Rows
                DateSeries = Date.Parse(rowSeries.Item(0))
                If DateSeries >= BeginDate AndAlso DateSeries <= EndDate Then
                    sumThrows = sumThrows + 1
                    j2 = j2 + 1
                    ' Columns 4 through 23 hold up to twenty scores per row. Null or empty cells
                    ' are skipped and do not add to totalThrows.
                    For i = 4 To 23
                        If Not IsDBNull(rowSeries.Item(i)) AndAlso Not rowSeries.Item(i) = "" Then
                            score = Integer.Parse(rowSeries.Item(i))
                            ' The bands are exactly 180, 140–179, 100–139, 60–99 and below 60,
                            ' checked from the top so each score is counted once.
                            If score = 180 Then
                                g180 = g180 + 1
                                totalThrows = totalThrows + 1
                            ElseIf score >= 140 Then
                                g140 = g140 + 1
                                totalThrows = totalThrows + 1
                            ElseIf score >= 100 Then
                                g100 = g100 + 1
                                totalThrows = totalThrows + 1
                            ElseIf score >= 60 Then
                                b100120 = b100120 + 1
                                totalThrows = totalThrows + 1
                            Else
                                b6080 = b6080 + 1
                                totalThrows = totalThrows + 1
                            End If
                        End If
                    Next i
                    ' A full group closes a chart point. For example, with 10 in-range rows and a
                    ' group size of 4, points 0 and 1 are written after the 4th and 8th rows, and
                    ' the counters are then reset.
                    If j2 = CalculatedPoints Then
                        With CT.frmDataAnalysis.Chart
                            .Legend(y) = Format$(rowSeries.Item(0), "MMM - yyyy")
                            .Value(0, y) = b6080 / totalThrows * 100
                            .Value(1, y) = b100120 / totalThrows * 100
                            .Value(2, y) = g100 / totalThrows * 100
                            .Value(3, y) = g140 / totalThrows * 100
                            .Value(4, y) = g180 / totalThrows * 100
                        End With
                        y = y + 1

                        b6080 = 0
                        b100120 = 0
                        g100 = 0
                        g140 = 0
                        g180 = 0
                        totalThrows = 0

                        j2 = 0
                    End If

                    ' Writes the trailing partial group on the last in-range row. In the example
                    ' above, rows 9 and 10 become point 2. When the last row also closed a full
                    ' group, totalThrows is already 0, so nothing is written twice.
                    If sumThrows = sumRecords AndAlso totalThrows <> 0 Then
                        With CT.frmDataAnalysis.Chart
                            .Legend(y) = Format$(rowSeries.Item(0), "MMM - yyyy")
                            .Value(0, y) = b6080 / totalThrows * 100
                            .Value(1, y) = b100120 / totalThrows * 100
                            .Value(2, y) = g100 / totalThrows * 100
                            .Value(3, y) = g140 / totalThrows * 100
                            .Value(4, y) = g180 / totalThrows * 100
                        End With
                    End If
                End If

            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Data Analysis", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs even after an error, because the Catch only shows a message.
        CT.frmDataAnalysis.Chart.CloseData(COD.Values)
    End Sub
    ''' <summary>
    ''' Fills CT.frmAnalysis with per-game averages, band percentages, the highest last scores,
    ''' counts of last scores by range, and games per month. It uses txtRecordCount as the number of
    ''' games.
    ''' </summary>
    Public Sub Analyse()
        With CT.frmAnalysis
            .txtFirstNineAverage.Enabled = False
            .Label4.Enabled = False
        End With

        ' Records sizes the values and dates arrays and divides the per-game averages.
        Dim Records As Integer = Integer.Parse(Me.txtRecordCount.Text)
        Dim values(Records - 1)() As String
        Dim s60percentage, g60percentage, g100percentage, g140percentage, g180percentage As Double

        'Total counts for all games
        'To display top levels for all games
        Dim Games100 As Integer = 0
        ' An empty history box counts as 0 games.
        If Me.txt100History.Text <> "" Then
            Games100 = Integer.Parse(Me.txt100History.Text)
        End If
        Dim Games140 As Integer = 0
        If Me.txt140History.Text <> "" Then
            Games140 = Integer.Parse(Me.txt140History.Text)
        End If
        Dim Games180 As Integer = 0
        If Me.txt180History.Text <> "" Then
            Games180 = Integer.Parse(Me.txt180History.Text)
        End If

        With CT.frmAnalysis
            .txtGames.Text = Records.ToString
            .txtAverageHist.Text = Me.txtAverageHistory.Text
            ' Per-game average of the history total; for example, 12 hundreds over 8 games shows
            ' 1.50.
            .txt100.Text = Format$(Games100 / Records, "Fixed")
            .txt140.Text = Format$(Games140 / Records, "Fixed")
            .txt180.Text = Format$(Games180 / Records, "Fixed")
        End With
        Dim g60 As Integer = 0
        Dim s60 As Integer = 0
        Dim g100 As Integer = 0
        Dim g140 As Integer = 0
        Dim g180 As Integer = 0
        Dim sumOfScores As Integer = 0
        s60percentage = 0
        g60percentage = 0
        g100percentage = 0
        g140percentage = 0
        g180percentage = 0
        Dim row_ As ListViewItem
        Try
            For Each row_ In lvDatabase.Items
                ' List view columns 5 through 24 are read as scores, using the same five bands as
                ' the chart.
                For score As Integer = 5 To 24
                    If Not row_.SubItems(score).Text = "" Then
                        Dim qwer As Integer = Integer.Parse(Trim(row_.SubItems(score).Text))
                        If qwer = 180 Then
                            g180 = g180 + 1
                            sumOfScores = sumOfScores + 1
                        ElseIf qwer >= 140 Then
                            g140 = g140 + 1
                            sumOfScores = sumOfScores + 1
                        ElseIf qwer >= 100 Then
                            g100 = g100 + 1
                            sumOfScores = sumOfScores + 1
                        ElseIf qwer >= 60 Then
                            g60 = g60 + 1
                            sumOfScores = sumOfScores + 1
                        Else
                            s60 = s60 + 1
                            sumOfScores = sumOfScores + 1
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
        End Try
        ' Each fraction is set only when its band is non-empty, so with no scores at all every
        ' percentage stays 0 and there is no 0/0. For example, 30 of 120 gives 0.25, which
        ' FormatPercent shows as 25.00%.
        If s60 > 0 Then s60percentage = s60 / sumOfScores
        If g60 > 0 Then g60percentage = g60 / sumOfScores
        If g100 > 0 Then g100percentage = g100 / sumOfScores
        If g140 > 0 Then g140percentage = g140 / sumOfScores
        If g180 > 0 Then g180percentage = g180 / sumOfScores

        With CT.frmAnalysis
            .txtS60.Text = Format$(s60 / Records, "Fixed")
            .txtG60.Text = Format$(g60 / Records, "Fixed")
            .txtS60PercHist.Text = FormatPercent(s60percentage).ToString
            .txtG60PercHist.Text = FormatPercent(g60percentage).ToString
            .txtG100PercHist.Text = FormatPercent(g100percentage).ToString
            .txtG140PercHist.Text = FormatPercent(g140percentage).ToString
            .txt180PercHist.Text = FormatPercent(g180percentage).ToString

            .txt100Hist.Text = Me.txt100History.Text
            .txt140Hist.Text = Me.txt140History.Text
            .txt180Hist.Text = Me.txt180History.Text
        End With
        'analysis of last scores. AnalysisFinishes
        Dim sixty, eighty, hundred, oneTwenty, oneForty, oneSixty, oneEighty, oneSeventy As Integer
        sixty = 0
        eighty = 0
        hundred = 0
        oneTwenty = 0
        oneForty = 0
        oneSixty = 0
        oneEighty = 0
        oneSeventy = 0

        ' Creates a fresh array with one slot per game. Slots for rows without any score stay
        ' Nothing.
        values = CType(Array.CreateInstance(GetType(String()), Records), String()())
        Dim counter As Integer = 0
        Dim lastValue As Integer
        Dim rowListView As ListViewItem
        For Each rowListView In lvDatabase.Items
            ' Scanning from column 24 down, the first non-empty cell is the row's last score; Exit
            ' For stops after it.
            For i = 24 To 5 Step -1
                If Not rowListView.SubItems(i).Text = "" Then
                    lastValue = Integer.Parse(rowListView.SubItems(i).Text)
                    ' The ranges are 161 and over, 141–160, 121–140, 101–120, 81–100, 61–80
                    ' (counted in oneEighty), 41–60, and 40 or less.
                    If lastValue >= 161 Then
                        oneSeventy = oneSeventy + 1
                    ElseIf lastValue >= 141 Then
                        oneSixty = oneSixty + 1
                    ElseIf lastValue >= 121 Then
                        oneForty = oneForty + 1
                    ElseIf lastValue >= 101 Then
                        oneTwenty = oneTwenty + 1
                    ElseIf lastValue >= 81 Then
                        hundred = hundred + 1
                    ElseIf lastValue >= 61 Then
                        oneEighty = oneEighty + 1
                    ElseIf lastValue >= 41 Then
                        eighty = eighty + 1
                    Else
                        sixty = sixty + 1
                    End If
                    ' Pairs the row's item text with its last score. counter is both the number of
                    ' rows found and the next free slot.
                    values(counter) = New String() {rowListView.Text, _
                                                    Trim(rowListView.SubItems(i).Text)}
                    counter = counter + 1
                    Exit For
                End If
            Next
        Next
        ' Only the first counter entries are sorted, with finishComparer set to descending, so the
        ' empty slots are left out. A sort error is ignored and the listing below still runs.
        Dim finishComparer As New ArrayComparer(1, 1)
        finishComparer.OrderOfSort = SortOrder.Descending
        Try
            Array.Sort(values, 0, counter, finishComparer)
        Catch ex As Exception
        End Try

        ' At most ten finishes are listed: with 11 or more finishes the first ten are taken,
        ' otherwise every one is.
        If (counter - 1) > 9 Then
            For i = 0 To 9
                Dim values_ As String() = CType(values.GetValue(i), String())
                Dim lvItem As ListViewItem = New ListViewItem(values_(0))
                lvItem.SubItems.Add(values_(1))
                CT.frmAnalysis.lvFinishes.Items.Add(lvItem)
            Next
        ElseIf counter <> 0 Then
            For i = 0 To (counter - 1)
                Dim values_ As String() = CType(values.GetValue(i), String())
                Dim lvItem As ListViewItem = New ListViewItem(values_(0))
                lvItem.SubItems.Add(values_(1))
                CT.frmAnalysis.lvFinishes.Items.Add(lvItem)
            Next
        End If

        Dim sum As Integer = 0
        Dim count As Integer = 0
        ' Nothing slots are skipped, so the average covers only rows that had a score; for
        ' example, 40, 32 and 100 average to 57.33.
        For Each values_() As String In values
            If values_ Is Nothing Then Continue For
            sum += Integer.Parse(values_(1))
            count = count + 1
        Next

        CT.frmAnalysis.txtAverageFinish.Text = Format$(sum / count, "Fixed").ToString

        With CT.frmAnalysis
            ' Each text box shows one range count; txtF80 gets the 61–80 count kept in oneEighty.
            .txtF40.Text = sixty.ToString
            .txtF60.Text = eighty.ToString
            .txtF80.Text = oneEighty.ToString
            .txtF100.Text = hundred.ToString
            .txtF120.Text = oneTwenty.ToString
            .txtF140.Text = oneForty.ToString
            .txtF160.Text = oneSixty.ToString
            .txtF170.Text = oneSeventy.ToString
        End With


        'Analysis of monthly values
        Dim dates(Records - 1) As Date
        Dim rows As DataRow
        Dim yearx As Integer = 0
        ' Takes every row date from the "301" table into an array sized by the original Records
        ' value.
        For Each rows In DsDartPro1.Tables.Item("301").Rows
            Dim mydate As Date
            mydate = Date.Parse(rows.Item(0))
            dates.SetValue(Date.Parse(rows.Item(0)), yearx)
            yearx = yearx + 1
        Next
        ' Records is reused from here on as the running count for the current month.
        Records = 0
        ' Sorting puts dates of the same month and year next to each other, which the run count
        ' below depends on.
        Array.Sort(dates)

        Dim currentDate As Integer = 0
        Dim nextDate As Integer

        ' Emits one lvGames item per run of equal month and year, when the next date differs or
        ' the array ends. For example, 3 Jan, 20 Jan and 1 Feb give "01 - yyyy" with 2, then "02 -
        ' yyyy" with 1.
        For x As Integer = 0 To dates.GetUpperBound(0)
            Dim mydate As Date = Date.Parse(dates.GetValue(x))
            currentDate = mydate.Month
            If ((x + 1) < (dates.GetUpperBound(0) + 1)) Then
                Dim tempDate As DateTime = Date.Parse(dates.GetValue(x + 1))
                nextDate = tempDate.Month
                If (nextDate = currentDate) = False Or (tempDate.Year = mydate.Year) = False Then
                    Records = Records + 1
                    With CT.frmAnalysis.lvGames
                        Dim lvItem As ListViewItem = New ListViewItem(Format$(mydate, "MM - yyyy"))
                        lvItem.SubItems.Add(Records)
                        .Items.Add(lvItem)
                    End With
                    Records = 0
                Else
                    Records = Records + 1
                End If
            Else
                Records = Records + 1
                With CT.frmAnalysis.lvGames
                    Dim lvItem As ListViewItem = New ListViewItem(Format$(mydate, "MM - yyyy"))
                    lvItem.SubItems.Add(Records)
                    .Items.Add(lvItem)
                End With
            End If
        Next
        ' The games-per-month average divides the record count by lvMonthly's item count; the
        ' guard skips it when either is zero.
        If Me.lvMonthly.Items.Count <> 0 AndAlso Integer.Parse(Me.txtRecordCount.Text) <> 0 Then
            CT.frmAnalysis.txtAverageGames.Text = _
       Format(Integer.Parse(Me.txtRecordCount.Text) / Me.lvMonthly.Items.Count, "Fixed")
        End If
    End Sub
    ''' <summary>
    ''' The button and the context-menu item both run the same path.
    ''' </summary>
    Private Sub btnAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalysis.Click, cmAnalysis.Activate
        ShowAnalysis()
    End Sub
    Private Sub cmChart_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmChart.Activate, btnChart.Click
        ShowChart()
    End Sub
    ''' <summary>
    ''' Creates a new instance on each call and shows it modally, owned by this form.
    ''' </summary>
    Public Sub ShowAnalysis()
        Dim frmAnalysis As New frmAnalysis
        frmAnalysis.Text = "Single 301 Analysis"
        frmAnalysis.ShowDialog(Me)
    End Sub
    Public Sub ShowChart()
        Dim frmDA As New frmDataAnalysis
        frmDA.Text = "Charts For Single 301"
        frmDA.ShowDialog(Me)
    End Sub
    Private Sub mnuColumnOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColumnOrder.Activate
        ' Reapplies lvDatabase's saved column layout from the config file under the application's
        ' Data folder.
        RestoreColumnData(Me.lvDatabase, Me.strAppPath & "\Data\Res301DataBase.config")
    End Sub
    ''' <summary>
    ''' Works only when blDeleteRecord is set and at least one row is selected, and each path asks
    ''' for confirmation first. After deleting, it saves through OleDbDataAdapter1, refreshes the
    ''' count, refills Ds301History1 and calls MonthlyUpdate.
    ''' </summary>
    Public Sub Delete_Clicked()
        If blDeleteRecord Then
            Dim DataRow As DataRow
            Dim DataTable As DataTable
            Select Case Me.lvDatabase.SelectedItems.Count
                Case 0
                    Exit Sub
                Case 1
                    ' Subitem 28 holds the key that DataTable.Rows.Find looks up.
                    ID = Me.lvDatabase.SelectedItems.Item(0).SubItems(28).Text
                    If (MessageBox.Show("Delete this row?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK) Then
                        DataTable = DsDartPro1.Tables("301")
                        DataRow = DataTable.Rows.Find(ID)
                        ' Delete only marks the DataRow; the adapter's Update call sends the
                        ' deletion to the database.
                        DataRow.Delete()
                        OleDbDataAdapter1.Update(DsDartPro1)
                        Me.lvDatabase.Items.Remove(Me.lvDatabase.SelectedItems.Item(0))
                        If Me.lvDatabase.Items.Count <> 0 Then Me.lvDatabase.Items(0).Focused = True
                        Me.txtRecordCount.Text = Me.lvDatabase.Items.Count.ToString
                        Ds301History1.Clear()
                        OleDbDataAdapter2.Fill(Ds301History1)
                        MonthlyUpdate()
                    End If
                Case Else
                    If (MessageBox.Show("Delete these rows?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK) Then
                        Dim iCounter As Integer
                        Dim SelectedItemCount As Integer = Me.lvDatabase.SelectedItems.Count
                        ' The loop walks backwards so that RemoveAt does not shift the indexes of
                        ' items not yet visited.
                        For iCounter = Me.lvDatabase.Items.Count - 1 To 0 Step -1
                            If Me.lvDatabase.Items.Item(iCounter).Selected = True Then
                                ID = Me.lvDatabase.Items.Item(iCounter).SubItems(28).Text
                                DataTable = DsDartPro1.Tables("301")
                                DataRow = DataTable.Rows.Find(ID)
                                DataRow.Delete()
                                Me.lvDatabase.Items.RemoveAt(iCounter)
                            End If
                        Next
                        ' A single Update call sends all the marked deletions together.
                        OleDbDataAdapter1.Update(DsDartPro1)
                        If Me.lvDatabase.Items.Count <> 0 Then Me.lvDatabase.Items(0).Focused = True
                        Me.txtRecordCount.Text = Me.lvDatabase.Items.Count.ToString
                        Ds301History1.Clear()
                        OleDbDataAdapter2.Fill(Ds301History1)
                        MonthlyUpdate()
                    End If
            End Select
        End If
    End Sub

#End Region
#Region "Shortcut and Arrange Buttons"
    Private Sub cmHTML_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmHTML.Activate
        ExportToHTML()
    End Sub
    Private Sub cmExcel_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmExcel.Activate
        ExportToExcel()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
#End Region
#Region "Form Handling"
    Private Sub frm301_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps each dock's maximum size within the form, 60 pixels short of its height or 40
        ' short of its width.
        Me.bottomSandDock.MaximumSize = Me.Height - 60
        Me.topSandDock.MaximumSize = Me.Height - 60
        Me.rightSandDock.MaximumSize = Me.Width - 40
        Me.leftSandDock.MaximumSize = Me.Width - 40
    End Sub
    Private Sub tpFinishes_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpFinishes.Resize
        Try
            ' Gives epFinishes whatever height remains after the other two panels and 48 pixels,
            ' but only when the tab page is taller than 170. Errors are ignored.
            If tpFinishes.Height > 170 Then
                Me.epFinishes.ExpandedHeight = tpFinishes.Height - (Me.epPreferred.Height + Me.epPressure.Height + 48)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub epPreferred_StateChanged(ByVal sender As System.Object, ByVal e As XPExplorerBar.ExpandoEventArgs) Handles epPreferred.StateChanged
        Try
            If tpFinishes.Height > 170 Then
                ' Fixed heights of 23 (collapsed) or 65 (expanded) stand in for epPreferred's own
                ' Height in the same remaining-height sum.
                If e.Collapsed Then
                    ' If it's getting compressed
                    Me.epFinishes.ExpandedHeight = tpFinishes.Height - (23 + Me.epPressure.Height + 48)
                Else
                    Me.epFinishes.ExpandedHeight = tpFinishes.Height - (65 + Me.epPressure.Height + 48)
                End If
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub
    Private Sub epPressure_StateChanged(ByVal sender As System.Object, ByVal e As XPExplorerBar.ExpandoEventArgs) Handles epPressure.StateChanged
        Try
            If tpFinishes.Height > 170 Then
                ' Mirrors the epPreferred handler, with the fixed heights standing in for
                ' epPressure.
                If e.Collapsed Then
                    ' If it's getting compressed
                    Me.epFinishes.ExpandedHeight = tpFinishes.Height - (23 + Me.epPreferred.Height + 48)
                Else
                    Me.epFinishes.ExpandedHeight = tpFinishes.Height - (65 + Me.epPreferred.Height + 48)
                End If
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub
#End Region
#Region "Mastercaller"

    Private Sub pbMasterCaller_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbMasterCaller.Click
        ' Flips the sound flag, applies it, and saves it under the "301" section so the setting
        ' persists.
        Me.blSounds = Not Me.blSounds
        SetMastercaller(blSounds)
        Me.ini.Write("301", "Sounds", Me.blSounds)
    End Sub
#End Region
End Class
