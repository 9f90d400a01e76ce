' Turns the 501 records in lvDatabase, the history totals in the form's text boxes and the rows of
' the Main table into statistics written onto CT.frmAnalysis, and opens the analysis and chart
' dialogs. Analyse reads the list view three times: every filled score slot for banding, the last
' filled slot of each row as its finish, and column 5 for the first-nine average. It then groups
' the table's dates by month. Deleting records marks rows in DsDartPro1, pushes them through
' OleDbDataAdapter1, then refills the history dataset and calls MonthlyUpdate. The rest keeps dock
' and task-panel sizes tied to the form and supplies a list-view comparer.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports SystemDiag = System.Diagnostics

Partial Public Class frm501
    Inherits System.Windows.Forms.Form
#Region " Misc Declarations "
#End Region

#Region " Controls "
#End Region

#Region " Analyse & ShowAnalysis "
    ''' <summary>
    ''' Fills the statistic boxes on CT.frmAnalysis and returns nothing, so CT.frmAnalysis must
    ''' exist before the call. Scores come from sub-items 6 to 25 of each lvDatabase row, the
    ''' first-nine figure from sub-item 5, and dates from column 0 of the Main table.
    ''' </summary>
    Public Sub Analyse()
        Dim intGameCount, int100, int140, int180 As Int32

        ' txtRecordCount is parsed without a guard, so it must hold a whole number. It is the
        ' divisor for every per-game figure below.
        intGameCount = Int32.Parse(txtRecordCount.Text)

        ' An empty history box counts as zero; any other text must parse as an integer.
        int100 = 0
        If txt100History.Text <> "" Then
            int100 = Int32.Parse(txt100History.Text)
        End If
        int140 = 0
        If txt140History.Text <> "" Then
            int140 = Int32.Parse(txt140History.Text)
        End If
        int180 = 0
        If txt180History.Text <> "" Then
            int180 = Int32.Parse(txt180History.Text)
        End If

        With CType(CT.frmAnalysis, frmAnalysis)
            .txtGames.Text = intGameCount.ToString
            .txtAverageHist.Text = txtAverageHistory.Text
            ' "/" on two integers yields a Double, so the fraction is kept. Example: 12 history
            ' 100+ visits over 8 games gives 12 / 8 = 1.50.
            .txt100.Text = Format(int100 / intGameCount, "Fixed")
            .txt140.Text = Format(int140 / intGameCount, "Fixed")
            .txt180.Text = Format(int180 / intGameCount, "Fixed")
        End With

        Dim intGreaterThanSixty As Int32 = 0
        Dim intLowerThanSixty As Int32 = 0
        Dim int100PlusCount As Int32 = 0
        Dim int140PlusCount As Int32 = 0
        Dim int180PlusCount As Int32 = 0
        Dim intDartsThrown As Int32 = 0
        Dim sng180Perc As Double = 0
        Dim sng100Perc As Double = 0
        Dim sng140Perc As Double = 0
        Dim sngLowerSixty As Double = 0
        Dim sngHigherSixty As Double = 0
        Dim intScore As Int32
        Dim item As ListViewItem

        ' Any exception, such as a slot that does not parse as an integer, ends the counting at
        ' that point. The totals gathered so far are kept.
        Try
            For Each item In lvDatabase.Items
                ' Slots 6 through 25 are read as the scores of one game; empty slots are skipped.
                For intScore = 6 To 25
                    If item.SubItems(intScore).Text <> "" Then
                        ' Cases are tried top down, so each score lands in exactly one band:
                        ' exactly 180, 140 upward (including anything above 180), 100–139, 60–99,
                        ' and below 60. Example: 140 counts as 140+ and 139 as 100+.
                        ' intDartsThrown rises once per filled slot in every case.
                        Select Case Int32.Parse(Trim(item.SubItems(intScore).Text))
                            Case 180
                                int180PlusCount += 1
                                intDartsThrown += 1
                            Case Is >= 140
                                int140PlusCount += 1
                                intDartsThrown += 1
                            Case Is >= 100
                                int100PlusCount += 1
                                intDartsThrown += 1
                            Case Is >= 60
                                intGreaterThanSixty += 1
                                intDartsThrown += 1
                            Case Else
                                intLowerThanSixty += 1
                                intDartsThrown += 1

                        End Select
                    End If

                Next
            Next
        Catch ex As Exception

        End Try

        ' Each share is the band count over all filled slots. The count > 0 test also means
        ' intDartsThrown is nonzero, so no 0/0 occurs and an empty band keeps 0. Example: 3 scores
        ' of 180 out of 60 filled slots gives 0.05, shown as a percentage by FormatPercent.
        If intLowerThanSixty > 0 Then
            sngLowerSixty = intLowerThanSixty / intDartsThrown
        End If
        If intGreaterThanSixty > 0 Then
            sngHigherSixty = intGreaterThanSixty / intDartsThrown
        End If
        If int100PlusCount > 0 Then
            sng100Perc = int100PlusCount / intDartsThrown
        End If
        If int140PlusCount > 0 Then
            sng140Perc = int140PlusCount / intDartsThrown
        End If
        If int180PlusCount > 0 Then
            sng180Perc = int180PlusCount / intDartsThrown
        End If

        With CType(CT.frmAnalysis, frmAnalysis)
            ' Per-game counts of visits below 60 and of 60–99. The 100+ bands above come from the
            ' history boxes instead.
            .txtS60.Text = Format(intLowerThanSixty / intGameCount, "Fixed")
            .txtG60.Text = Format(intGreaterThanSixty / intGameCount, "Fixed")
            .txtS60PercHist.Text = CType(FormatPercent(sngLowerSixty), String).ToString
            .txtG60PercHist.Text = CType(FormatPercent(sngHigherSixty), String).ToString
            .txtG100PercHist.Text = CType(FormatPercent(sng100Perc), String).ToString
            .txtG140PercHist.Text = CType(FormatPercent(sng140Perc), String).ToString
            .txt180PercHist.Text = CType(FormatPercent(sng180Perc), String).ToString
            .txt100Hist.Text = txt100History.Text
            .txt140Hist.Text = txt140History.Text
            .txt180Hist.Text = txt180History.Text
        End With

        Dim int0to40, int41to60, int61to80, int81to100, int101to120, int121to140, int141to160, int161to170 As Int32
        int0to40 = 0
        int41to60 = 0
        int61to80 = 0
        int81to100 = 0
        int101to120 = 0
        int121to140 = 0
        int141to160 = 0
        int161to170 = 0

        ' Holds one slot per game. Each filled slot gets a two-element array of the row's text and
        ' its finish, and the slots past the last finish stay Nothing.
        Dim strArray(intGameCount - 1)() As String
        Array.CreateInstance(GetType(String()), intGameCount)
        Dim intCount As Int32 = 0
        For Each item In lvDatabase.Items
            ' Scans from slot 25 back to 6 and stops at the first filled one, so the finish taken
            ' is the last score entered in the row. Example: slots 6–14 filled and 15–25 empty
            ' gives slot 14.
            For intScore = 25 To 6 Step -1
                If Not item.SubItems(intScore).Text = "" Then
                    ' Bands are checked from the top: 170 goes to 161+, 141 to 141–160, and 40 to
                    ' 0–40.
                    Select Case Int32.Parse(item.SubItems(intScore).Text)
                        Case Is >= 161
                            int161to170 += 1
                        Case Is >= 141
                            int141to160 += 1
                        Case Is >= 121
                            int121to140 += 1
                        Case Is >= 101
                            int101to120 += 1
                        Case Is >= 81
                            int81to100 += 1
                        Case Is >= 61
                            int61to80 += 1
                        Case Is >= 41
                            int41to60 += 1
                        Case Else
                            int0to40 += 1
                    End Select
                    ' intCount advances only when a finish is found, so the filled entries sit
                    ' together at the front of strArray.
                    strArray.SetValue(New String() {item.Text, Trim(item.SubItems(intScore).Text)}, intCount)
                    intCount += 1
                    Exit For
                End If
            Next
        Next

        Dim ObjectComparer As New ArrayComparer(1, 1)
        ObjectComparer.OrderOfSort = SortOrder.Descending
        ' Sorting only the first intCount entries keeps the trailing Nothing slots out of the
        ' comparison. The comparer is set to descending order.
        Array.Sort(strArray, 0, intCount, ObjectComparer)

        ' With eleven or more finishes only the first ten are listed. With ten or fewer all are
        ' listed, and none adds nothing.
        If (intCount - 1) > 9 Then
            For i = 0 To 9
                Dim FinishArray As String() = CType(strArray.GetValue(i), String())
                Dim lvlFinishItem As New ListViewItem(FinishArray(0))
                lvlFinishItem.SubItems.Add(FinishArray(1))
                CT.frmAnalysis.lvFinishes.Items.Add(lvlFinishItem)
            Next
        Else
            ' With no finishes, lvFinishes is left untouched.
            If intCount = 0 Then
            Else
                For i = 0 To (intCount - 1)
                    Dim FinishArray As String() = CType(strArray.GetValue(i), String())
                    Dim lvlFinishItem As New ListViewItem(FinishArray(0))
                    lvlFinishItem.SubItems.Add(FinishArray(1))
                    CT.frmAnalysis.lvFinishes.Items.Add(lvlFinishItem)
                Next
            End If
        End If

        Dim intTotalFinishes, intFinishCount As Int32
        intTotalFinishes = 0
        intFinishCount = 0
        Dim strFinishNumber As String()
        Dim intFinish As Int32
        ' Average over the filled slots. Example: finishes 40, 100 and 61 give 201 / 3 = 67.00.
        For intFinish = 0 To intCount - 1
            strFinishNumber = CType(strArray.GetValue(intFinish), String())
            intTotalFinishes = intTotalFinishes + Int32.Parse(strFinishNumber(1))
            intFinishCount = intFinishCount + 1
        Next
        CT.frmAnalysis.txtAverageFinish.Text = Format(intTotalFinishes / intFinishCount, "Fixed").ToString
        With CType(CT.frmAnalysis, frmAnalysis)
            .txtF40.Text = int0to40.ToString
            .txtF60.Text = int41to60.ToString
            .txtF80.Text = int61to80.ToString
            .txtF100.Text = int81to100.ToString
            .txtF120.Text = int101to120.ToString
            .txtF140.Text = int121to140.ToString
            .txtF160.Text = int141to160.ToString
            .txtF170.Text = int161to170.ToString
        End With

        ' Sized from txtRecordCount, so the Main table must have no more rows than that count for
        ' SetValue to succeed.
        Dim dtmArray(intGameCount - 1) As DateTime
        Dim r As DataRow
        intCount = 0
        For Each r In DsDartPro1.Tables("Main").Rows
            ' Column 0 of each row goes through CStr and DateTime.Parse, so it must read as a date
            ' in the current culture.
            dtmArray.SetValue(DateTime.Parse(CStr(r.Item(0))), intCount)
            intCount += 1
        Next

        ' From here intGameCount is reused as the running count of games in the current month.
        intGameCount = 0
        ' The ascending sort puts all games of a month next to each other, which the run grouping
        ' below relies on.
        Array.Sort(dtmArray)
        Dim intMonth, intArrayCount, intNextMonth As Int32
        Dim dtmCurrentMonth, dtmNextMonth As DateTime
        Dim intDate As Int32
        intMonth = 0
        intArrayCount = dtmArray.GetUpperBound(0)
        ' A month's row is written when the next date falls in another month or year, or at the
        ' last date. Example: two January dates followed by one February date give a January row
        ' with 2 and a February row with 1. Months without games get no row.
        For intDate = 0 To dtmArray.GetUpperBound(0)
            dtmCurrentMonth = DateTime.Parse(CStr(dtmArray.GetValue(intDate)))
            intMonth = dtmCurrentMonth.Month
            ' True for every index except the upper bound, which has no next date to compare.
            If intDate + 1 < intArrayCount + 1 Then
                dtmNextMonth = DateTime.Parse(CStr(dtmArray.GetValue(intDate + 1)))
                intNextMonth = dtmNextMonth.Month
                ' The year test keeps the same month of two different years apart.
                If Not intNextMonth = intMonth Or Not dtmNextMonth.Year = dtmCurrentMonth.Year Then
                    intGameCount += 1
                    With CType(CT.frmAnalysis.lvGames, ListView)
                        Dim lvlMonthly As New ListViewItem(Format(dtmCurrentMonth, "MM - yyyy"))
                        lvlMonthly.SubItems.Add(CStr(intGameCount))
                        .Items.Add(lvlMonthly)
                    End With
                    intGameCount = 0
                Else
                    intGameCount += 1
                End If
            Else
                ' The last date always closes its month, including when it is the only date.
                intGameCount += 1
                With CType(CT.frmAnalysis.lvGames, ListView)
                    Dim lvlMonthly As New ListViewItem(Format(dtmCurrentMonth, "MM - yyyy"))
                    lvlMonthly.SubItems.Add(CStr(intGameCount))
                    .Items.Add(lvlMonthly)
                End With
            End If
        Next

        ' Average games per month is the record count divided by the rows in lvMonthly. It is
        ' written only when both are nonzero.
        If Not lvMonthly.Items.Count = 0 Then
            If Not Int32.Parse(txtRecordCount.Text) = 0 Then
                CT.frmAnalysis.txtAverageGames.Text = Format((Int32.Parse(txtRecordCount.Text) / lvMonthly.Items.Count), "Fixed")
            End If
        End If

        ' Sums sub-item 5 of every row and divides by the row count; each value must parse as a
        ' Double.
        Dim dblFirstNineAverage As Double = 0
        Dim intAverageCount As Int32 = 0
        For Each item In lvDatabase.Items
            dblFirstNineAverage += Double.Parse(item.SubItems(5).Text)
            intAverageCount += 1
        Next
        CT.frmAnalysis.txtFirstNineAverage.Text = Format(dblFirstNineAverage / intAverageCount, "Fixed").ToString
    End Sub
    ''' <summary>
    ''' Opens a new frmAnalysis modally with this form as owner and blocks until it closes.
    ''' </summary>
    Public Sub ShowAnalysis()
        Dim frm As New frmAnalysis()
        frm.Text = "Single 501 Analysis"
        frm.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Same modal pattern, for the chart form frmDataAnalysis.
    ''' </summary>
    Public Sub ShowChart()
        Dim frm As New frmDataAnalysis()
        frm.Text = "Charts For Single 501"
        frm.ShowDialog(Me)
    End Sub
#End Region

#Region " Column Order Retrieve"
    ''' <summary>
    ''' This handler and cmColumnOrder_Activate both handle cmColumnOrder.Activate, and both apply
    ''' the 501 layout.
    ''' </summary>
    Private Sub cmColumnOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmColumnOrder.Activate
        RestoreColumnData(lvDatabase, strAppPath & "\Data\Res501DataBase.config")
    End Sub

    Private Sub cmColumnOrder_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmColumnOrder.Activate
        RestoreColumnData(lvDatabase, strAppPath & "\Data\Res501DataBase.config")
    End Sub
#End Region

#Region "DeleteRows"
    Private Sub cmDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmDelete.Activate
        DeleteClicked()
    End Sub
    ''' <summary>
    ''' Does nothing unless blDeleteRecord is set, or when nothing is selected. Sub-item 29 of a row
    ''' holds the key passed to Rows.Find on the Main table, so it must match that table's primary
    ''' key.
    ''' </summary>
    Public Sub DeleteClicked()
        If blDeleteRecord Then
            Dim r As DataRow
            Dim tbl As DataTable
            Select Case lvDatabase.SelectedItems.Count
                Case 0

                Case 1
                    ID = lvDatabase.SelectedItems(0).SubItems(29).Text
                    If MessageBox.Show("Delete this row?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                        tbl = DsDartPro1.Tables("Main")
                        r = tbl.Rows.Find(ID)
                        ' Delete only marks the row. OleDbDataAdapter1.Update then sends the
                        ' deletion to the database, and only after that is the list item removed.
                        r.Delete()
                        OleDbDataAdapter1.Update(DsDartPro1)
                        lvDatabase.Items.Remove(lvDatabase.SelectedItems(0))
                        If lvDatabase.Items.Count <> 0 Then
                            lvDatabase.Items(0).Focused = True
                        End If
                        txtRecordCount.Text = lvDatabase.Items.Count.ToString
                        ' After the database change, the history dataset is cleared and refilled
                        ' from OleDbDataAdapter2 and then MonthlyUpdate runs, so the history
                        ' figures reflect the deletion.
                        Ds501History1.Clear()
                        OleDbDataAdapter2.Fill(Ds501History1)
                        MonthlyUpdate()
                    End If
                Case Else
                    If MessageBox.Show("Delete these rows?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                        tbl = DsDartPro1.Tables("Main")
                        Dim loopcount As Int32 = lvDatabase.SelectedItems.Count
                        Dim intItem As Int32
                        ' Walks from the last item to the first so RemoveAt does not shift the
                        ' indices of items not yet visited. All marked rows go to the database in
                        ' the single Update that follows.
                        For intItem = lvDatabase.Items.Count - 1 To 0 Step -1
                            If lvDatabase.Items(intItem).Selected Then
                                ID = lvDatabase.Items(intItem).SubItems(29).Text
                                r = tbl.Rows.Find(ID)
                                r.Delete()
                                lvDatabase.Items.RemoveAt(intItem)
                            End If
                        Next
                        OleDbDataAdapter1.Update(DsDartPro1)
                        If lvDatabase.Items.Count <> 0 Then
                            lvDatabase.Items(0).Focused = True
                        End If
                        txtRecordCount.Text = lvDatabase.Items.Count.ToString
                        Ds501History1.Clear()
                        OleDbDataAdapter2.Fill(Ds501History1)
                        MonthlyUpdate()
                    End If
            End Select
        End If
    End Sub
#End Region

#Region "MouseDown Events"
    Private Sub lvDatabase_MouseDown(ByVal sender As Object, _
ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvDatabase.MouseDown
        ' GetItemAt returns Nothing when the click is not over an item.
        Dim hit As ListViewItem = lvDatabase.GetItemAt(e.X, e.Y)
        If e.Button = MouseButtons.Right Then
            ' The menu is shown here only over an item and only when GetOS returns less than 5.
            If Not hit Is Nothing AndAlso GetOS() < 5 Then

                ' The clicked item is selected and focused before the menu opens. Commands that
                ' read SelectedItems, such as DeleteClicked, therefore include the row under the
                ' pointer.
                lvDatabase.Focus()

                hit.Selected = True
                hit.Focused = True
                ctmDataBase.Show(lvDatabase, New Point(e.X, e.Y))

            End If
        End If
    End Sub

#End Region

#Region " HTML Export"
    Private Sub cmHTML_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmHTML.Activate
        ExportToHTML()
    End Sub
#End Region

#Region " Excel Export"
    Private Sub cmExcel_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmExcel.Activate
        ExportToExcel()
    End Sub
#End Region

#Region " Resize Form "
    Private Sub frm501_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Caps each dock at the form's height less 60 or its width less 40. Example: a
        ' 600-pixel-high form caps the top and bottom docks at 540.
        bottomSandDock.MaximumSize = Me.Height - 60
        topSandDock.MaximumSize = Me.Height - 60
        rightSandDock.MaximumSize = Me.Width - 40
        leftSandDock.MaximumSize = Me.Width - 40
    End Sub
#End Region

#Region " TaskPane Events "
    Private Sub tpFinishes_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpFinishes.Resize
        ' Layout errors are ignored.
        Try
            ' At 170 pixels or less, epFinishes keeps its height. Otherwise it gets what the pane
            ' has left after the other two panels and 48 pixels. Example: pane 400, epPreferred
            ' 100 and epPressure 80 give 400 - 228 = 172.
            If tpFinishes.Height > 170 Then
                epFinishes.ExpandedHeight = tpFinishes.Height - (epPreferred.Height + epPressure.Height + 48)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub epPreferred_StateChanged(ByVal sender As Object, ByVal e As XPExplorerBar.ExpandoEventArgs) Handles epPreferred.StateChanged
        Try
            ' epPreferred's own height is not read here; 23 is subtracted when it collapses and 65
            ' when it expands. Example: pane 400 with epPressure at 80 gives 400 - (23 + 80 + 48)
            ' = 249 on collapse.
            If tpFinishes.Height > 170 Then
                If e.Collapsed Then
                    epFinishes.ExpandedHeight = tpFinishes.Height - (23 + epPressure.Height + 48)
                Else
                    epFinishes.ExpandedHeight = tpFinishes.Height - (65 + epPressure.Height + 48)
                End If
            End If
        Catch

        End Try

    End Sub

    Private Sub epPressure_StateChanged(ByVal sender As Object, ByVal e As XPExplorerBar.ExpandoEventArgs) Handles epPressure.StateChanged
        Try
            ' Mirrors the handler above, with the roles of epPreferred and epPressure swapped.
            If tpFinishes.Height > 170 Then
                If e.Collapsed Then
                    epFinishes.ExpandedHeight = tpFinishes.Height - (23 + epPreferred.Height + 48)
                Else
                    epFinishes.ExpandedHeight = tpFinishes.Height - (65 + epPreferred.Height + 48)
                End If
            End If
        Catch

        End Try

    End Sub
#End Region

#Region " Sorting Algorithm"
    ''' <summary>
    ''' Compares two ListViewItems on the sub-item chosen by ColumnToSort: column 0 as dates, and
    ''' columns 1 and 2 as Single values. Any other column leaves CompareResult at 0, so the items
    ''' compare as equal.
    ''' </summary>
    Public Class MonthlyAverageSorter
        Implements IComparer
        '#Counts a column located in array
        Friend ColumnToSort As Integer
        '#Counts sort order
        Friend OrderOfSort As SortOrder
        Friend ObjectCompare As CaseInsensitiveComparer
        Public Sub New()
            ColumnToSort = 0
            OrderOfSort = SortOrder.None
            ObjectCompare = New CaseInsensitiveComparer()
        End Sub
        ''' <summary>
        ''' Both arguments must be ListViewItems, and the chosen sub-item must parse as a date or
        ''' number, or the parse throws.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim CompareResult As Integer
            Dim ListViewX, ListViewY As ListViewItem
            ListViewX = CType(x, ListViewItem)
            ListViewY = CType(y, ListViewItem)
            Select Case ColumnToSort
                Case 0
                    CompareResult = DateTime.Compare(DateTime.Parse(ListViewX.SubItems(ColumnToSort).Text), DateTime.Parse(ListViewY.SubItems(ColumnToSort).Text))
                Case 1
                    CompareResult = ObjectCompare.Compare(Single.Parse(ListViewX.SubItems(ColumnToSort).Text), Single.Parse(ListViewY.SubItems(ColumnToSort).Text))
                Case 2
                    CompareResult = ObjectCompare.Compare(Single.Parse(ListViewX.SubItems(ColumnToSort).Text), Single.Parse(ListViewY.SubItems(ColumnToSort).Text))
            End Select
            ' Descending negates the result. SortOrder.None, the state a new instance starts in,
            ' makes every pair compare equal.
            If OrderOfSort = SortOrder.Ascending Then
                Return CompareResult
            ElseIf OrderOfSort = SortOrder.Descending Then
                Return (-CompareResult)
            Else
                Return 0
            End If
        End Function
        '#Gets or sets the number of the column to which to apply the sorting operation.
        Public Property SortColumn() As Int32
            Get
                Return ColumnToSort
            End Get
            Set(ByVal value As Int32)
                ColumnToSort = value
            End Set
        End Property
        Public Property Order() As SortOrder
            Get
                Return OrderOfSort
            End Get
            Set(ByVal value As SortOrder)
                OrderOfSort = value
            End Set
        End Property
    End Class
#End Region

#Region "Property & Delegate Defs"
    Public Delegate Sub RestoreDelegate()
#End Region

End Class
