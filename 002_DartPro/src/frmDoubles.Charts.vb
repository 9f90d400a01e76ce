' Builds the Round The Board charts for the doubles form, draws flat borders on its labels and
' deletes game rows from the list view and the database. ShowChart opens the data analysis dialog
' with four span choices. DrawGraph sends the chosen text to a per-game or per-month drawer. Each
' drawer fills the chart reached through CT.frmDataAnalysis: it counts rows in the date range,
' copies them into an array, sorts them by date, and writes them between OpenData and CloseData.
' Deletion can be started from the context menu or the Delete key. It removes rows from
' DsDoubles1.tblDoubles, saves them through OleDbDataAdapter1, then recomputes the monthly figures
' and the grand average.
Imports SoftwareFX.ChartFX.Lite

Partial Public Class frmDoubles
    Inherits Form

#Region "Local Declarations"

#End Region

#Region "Event Code"

    ''' <summary>
    ''' Casting the sender to Control lets the same drawing code serve any control. The border is a
    ''' one-pixel solid line drawn around the client rectangle, so it sits inside the label's own
    ''' bounds.
    ''' </summary>
    Private Sub lblDartsThrown_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim lblDartsThrown As System.Windows.Forms.Control = CType(sender, System.Windows.Forms.Control)
        ControlPaint.DrawBorder(e.Graphics, lblDartsThrown.ClientRectangle, _
                                Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)

    End Sub

    ''' <summary>
    ''' Draws the same solid border, in the same color, as the other label paint handlers.
    ''' </summary>
    Private Sub lblDelete_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblDelete.Paint

        Dim lblDelete As Control = CType(sender, Control)
        ControlPaint.DrawBorder(e.Graphics, lblDelete.ClientRectangle, _
                                Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)

    End Sub

    Private Sub lblGrandAverage_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblGrandAverage.Paint

        Dim lblGrandAverage As Control = CType(sender, Control)
        ControlPaint.DrawBorder(e.Graphics, lblGrandAverage.ClientRectangle, _
                                Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)

    End Sub

    Private Sub lblchkBull_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblchkBull.Paint

        Dim lblchkBull As Control = CType(sender, Control)
        ControlPaint.DrawBorder(e.Graphics, lblchkBull.ClientRectangle, _
                                Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)

    End Sub

    Private Sub lblNextDouble_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblNextDouble.Paint

        Dim lblNextDouble As Control = CType(sender, Control)
        ControlPaint.DrawBorder(e.Graphics, lblNextDouble.ClientRectangle, _
                                Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)

    End Sub

    ''' <summary>
    ''' Draws the shared border on the filter label, matching the other labels on the form.
    ''' </summary>
    Private Sub lblFilter_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblFilter.Paint

        Dim lblFilter As Control = CType(sender, Control)
        ControlPaint.DrawBorder(e.Graphics, lblFilter.ClientRectangle, _
                                Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)

    End Sub

#Region "Chart Code"
    ''' <summary>
    ''' One handler serves both the chart toolbar button and the chart context menu item, so both
    ''' open the same dialog.
    ''' </summary>
    Private Sub btnChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmChart.Activate, btnChart.Click
        ShowChart()
    End Sub

    ''' <summary>
    ''' TimeUnit must exactly match one of the four strings that ShowChart loads into the span combo
    ''' box. Any other text matches no case, and nothing is drawn. The first word chooses per-game
    ''' or per-month data, and the rest sets the Bull flag.
    ''' </summary>
    Sub DrawGraph(ByVal BeginDate As Date, ByVal EndDate As Date, ByVal TimeUnit As String)

        Select Case TimeUnit
            Case Is = "Games Without Bull"
                DrawGraphPerGame(BeginDate, EndDate, TimeUnit, False)
            Case Is = "Games With Bull"
                DrawGraphPerGame(BeginDate, EndDate, TimeUnit, True)
            Case Is = "Months Without Bull"
                DrawGraphPerMonth(BeginDate, EndDate, TimeUnit, False)
            Case Is = "Months With Bull"
                DrawGraphPerMonth(BeginDate, EndDate, TimeUnit, True)
        End Select
    End Sub

    ''' <summary>
    ''' Plots one bar per monthly average row whose date falls between BeginDate and EndDate, both
    ''' inclusive. It reads from the with-bull or without-bull monthly query depending on Bull.
    ''' Chart setup is done before the Try, so a failure there is not caught by the handler below.
    ''' </summary>
    Sub DrawGraphPerMonth(ByVal BeginDate As Date, ByVal EndDate As Date, ByVal TimeUnit As String, ByVal Bull As Boolean)

        CT.frmDataAnalysis.CheckBoxes(False)
        CT.frmDataAnalysis.Chart.ClearData(ClearDataFlag.AllData)
        CT.frmDataAnalysis.cboSpan.Text = TimeUnit

        With CT.frmDataAnalysis.Chart
            .ClearData(ClearDataFlag.AllData)
            ' Opens the value buffer for a single series. Both the normal path and the Catch path
            ' call CloseData, so the chart never stays in data-entry mode.
            .OpenData(COD.Values, 1, 0)
            .ToolBar = True
            .Gallery = Gallery.Bar
            .Chart3D = True
            .PointLabels = True

            .Series(0).Color = Color.FromArgb(255, 170, 110)

            'Text Colors
            .PointLabelColor = Color.FromArgb(44, 66, 100)
            .Title(0).TextColor = Color.FromArgb(44, 66, 100)

        End With

        With CT.frmDataAnalysis.Chart.AxisY
            .Title.TextColor = Color.FromArgb(44, 66, 100)
            .Title.Text = "Monthly Percentages"
            ' Y labels show two decimals because values are stored as fractions and multiplied by
            ' 100 before plotting.
            .LabelsFormat.Decimals = 2
            ' ForceZero keeps zero on the Y axis, so bar heights compare from a common base rather
            ' than from the lowest value.
            .ForceZero = True
        End With

        With CT.frmDataAnalysis.Chart.AxisX
            .Title.TextColor = Color.FromArgb(44, 66, 100)
            ' The leading line break moves the range text onto its own line under the axis. Both
            ' ends of the range use the form-wide strDateFormat.
            .Title.Text = vbCrLf & "Percentages From " & _
                            Format(BeginDate, strDateFormat).ToString & _
                            " to " & Format(EndDate, strDateFormat).ToString
        End With

        Try

            Dim intRecordCount As Integer = 0
            Dim intArrayIndex As Integer = 0
            Dim intArraySortIndex As Integer = 0

            ' The two branches are the same except for the title and the source table. A change to
            ' one usually needs the same change in the other.
            Select Case Bull
                Case False

                    CT.frmDataAnalysis.Chart.Title(0).Text = "Round The Board Percentages In Months For Games Played Without Bull"

                    intRecordCount = 0
                    ' First pass only counts matching rows, so the array below can be sized
                    ' exactly. Column 0 holds the month date as parseable text and column 1 the
                    ' average as a fraction.
                    For Each myDataRow As DataRow In DsAverageDoublesByMonthWithOutBull1.qDoublesWithOutBull.Rows

                        Dim DataDate As Date = Date.Parse(myDataRow.Item(0))
                        If DataDate >= BeginDate AndAlso DataDate <= EndDate Then
                            intRecordCount += 1
                        End If

                    Next myDataRow

                    intArrayIndex = 0
                    intArraySortIndex = 0

                    ' Each element is a two-string array of date text and value text. When no rows
                    ' match, the bound is -1, which gives an empty array, and the plotting loop
                    ' does not run.
                    Dim DateArray(intRecordCount - 1)() As String
                    DateArray.CreateInstance(GetType(Date()), intRecordCount)

                    ' Second pass applies the same range test as the count, so intArrayIndex ends
                    ' equal to intRecordCount and never runs past the array.
                    For Each myDataRow As DataRow In DsAverageDoublesByMonthWithOutBull1.qDoublesWithOutBull.Rows

                        Dim DataDate As Date = Date.Parse(myDataRow.Item(0))
                        If DataDate >= BeginDate AndAlso DataDate <= EndDate Then
                            DateArray.SetValue( _
                                New String() {myDataRow.Item(0), myDataRow.Item(1)}, intArrayIndex)
                            intArrayIndex += 1
                        End If

                    Next myDataRow

                    Dim MyDateComparer As New DateComparer(0)
                    MyDateComparer.OrderOfSort = SortOrder.Ascending
                    ' Sorting with DateComparer in ascending order puts the bars in date order
                    ' from left to right, whatever order the query returned the rows in.
                    Array.Sort(DateArray, MyDateComparer)

                    ' intArraySortIndex advances in step with intRecord, so point i takes the i-th
                    ' sorted entry. Example: a row holding 0.125 is stored as the value 12.5 and
                    ' labelled "12.50" on the axis.
                    For intRecord As Integer = 0 To DateArray.GetUpperBound(0)
                        Dim ChartData() As String = DateArray.GetValue(intRecord)
                        With CT.frmDataAnalysis.Chart
                            Dim ChartDate As Date = Date.Parse(ChartData(0))
                            ' The legend uses a three-letter month and four-digit year, which is
                            ' enough for monthly data because each month gives one bar.
                            .Legend(intArraySortIndex) = Format(ChartDate, "MMM-yyyy")
                            .Value(0, intArraySortIndex) = Double.Parse((ChartData(1))) * 100
                            intArraySortIndex += 1
                        End With
                    Next intRecord

                Case True

                    ' The with-bull branch repeats the count, copy, sort and plot steps using the
                    ' with-bull monthly query.
                    CT.frmDataAnalysis.Chart.Title(0).Text = "Round The Board Percentages In Months For Games Played With The Bull"

                    intRecordCount = 0
                    For Each myDataRow As DataRow In DsAverageDoublesByMonthWithBull1.qDoublesWithBull.Rows

                        Dim DataDate As Date = Date.Parse(myDataRow.Item(0))
                        If DataDate >= BeginDate AndAlso DataDate <= EndDate Then
                            intRecordCount += 1
                        End If

                    Next myDataRow

                    intArrayIndex = 0
                    intArraySortIndex = 0

                    ' Sized from the second count, so the array again holds exactly the matching
                    ' rows or is empty.
                    Dim DateArray(intRecordCount - 1)() As String
                    DateArray.CreateInstance(GetType(Date()), intRecordCount)

                    For Each myDataRow As DataRow In DsAverageDoublesByMonthWithBull1.qDoublesWithBull.Rows

                        Dim DataDate As Date = Date.Parse(myDataRow.Item(0))
                        If DataDate >= BeginDate AndAlso DataDate <= EndDate Then
                            DateArray.SetValue( _
                                New String() {myDataRow.Item(0), myDataRow.Item(1)}, intArrayIndex)
                            intArrayIndex += 1
                        End If

                    Next myDataRow

                    Dim MyDateComparer As New DateComparer(0)
                    MyDateComparer.OrderOfSort = SortOrder.Ascending
                    Array.Sort(DateArray, MyDateComparer)

                    For intRecord As Integer = 0 To DateArray.GetUpperBound(0)
                        Dim ChartData() As String = DateArray.GetValue(intRecord)
                        With CT.frmDataAnalysis.Chart
                            Dim ChartDate As Date = Date.Parse(ChartData(0))
                            .Legend(intArraySortIndex) = Format(ChartDate, "MMM-yyyy")
                            .Value(0, intArraySortIndex) = Double.Parse((ChartData(1))) * 100
                            intArraySortIndex += 1
                        End With
                    Next intRecord

            End Select

            ' Closing the buffer commits the values written above, and the chart is then drawn
            ' with them.
            CT.frmDataAnalysis.Chart.CloseData(COD.Values)

        Catch ex As Exception
            ' A row whose date or value text will not parse throws here. The buffer is still
            ' closed so the chart stays usable, and the error text is shown to the user.
            CT.frmDataAnalysis.Chart.CloseData(COD.Values)
            MessageBox.Show(ex.Message, "Chart", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Plots one bar per stored game in the range, read from tblDoubles. Column 1 is the game date,
    ''' column 3 is the game's fraction, and column 4 is a boolean that picks games played with or
    ''' without the bull.
    ''' </summary>
    Sub DrawGraphPerGame(ByVal BeginDate As Date, ByVal EndDate As Date, ByVal TimeUnit As String, ByVal Bull As Boolean)

        CT.frmDataAnalysis.CheckBoxes(False)
        CT.frmDataAnalysis.Chart.ClearData(ClearDataFlag.AllData)
        CT.frmDataAnalysis.cboSpan.Text = TimeUnit

        With CT.frmDataAnalysis.Chart
            .ClearData(ClearDataFlag.AllData)
            .OpenData(COD.Values, 1, 0)
            .ToolBar = True
            .Gallery = Gallery.Bar
            .Chart3D = True
            .PointLabels = True

            .Series(0).Color = Color.FromArgb(255, 170, 110)

            'Text Colors
            .PointLabelColor = Color.FromArgb(44, 66, 100)
            .Title(0).TextColor = Color.FromArgb(44, 66, 100)

        End With

        With CT.frmDataAnalysis.Chart.AxisY
            .Title.TextColor = Color.FromArgb(44, 66, 100)
            .Title.Text = "Game Percentages"
            .LabelsFormat.Decimals = 2
            .ForceZero = True
        End With

        With CT.frmDataAnalysis.Chart.AxisX
            .Title.TextColor = Color.FromArgb(44, 66, 100)
            .Title.Text = vbCrLf & "Percentages From " & _
                            Format(BeginDate, strDateFormat).ToString & _
                            " to " & Format(EndDate, strDateFormat).ToString
        End With

        Try

            Dim intArrayIndex As Integer = 0
            Dim intArraySortIndex As Integer = 0


            Select Case Bull

                Case False

                    CT.frmDataAnalysis.Chart.Title(0).Text = "Round The Board Percentages In Games Played Without The Bull"

                    ' Declared without a type, so it starts as Nothing and is treated as zero by
                    ' late-bound arithmetic. If no game matches, Nothing - 1 gives -1 and the
                    ' array below is empty.
                    Dim intRecordCount
                    For Each myDataRow As DataRow In DsDoubles1.tblDoubles.Rows

                        ' Only games of the requested kind are counted. The flag in column 4 must
                        ' equal False for this branch.
                        Dim DataDate As Date = Date.Parse(myDataRow.Item(1))
                        If DataDate >= BeginDate AndAlso DataDate <= EndDate AndAlso _
                           myDataRow.Item(4) = False Then
                            intRecordCount += 1
                        End If

                    Next myDataRow

                    intArrayIndex = 0
                    intArraySortIndex = 0

                    ' Game legends also use a month-year format. Several games in one month
                    ' therefore show the same label, while each still gets its own bar.
                    Dim DateArray(intRecordCount - 1)() As String

                    DateArray.CreateInstance(GetType(Date()), intRecordCount)

                    For Each myDataRow As DataRow In DsDoubles1.tblDoubles.Rows

                        Dim DataDate As Date = Date.Parse(myDataRow.Item(1))
                        If DataDate >= BeginDate AndAlso DataDate <= EndDate AndAlso _
                           myDataRow.Item(4) = False Then
                            ' Stores the date and the value from columns 1 and 3. The monthly
                            ' drawer uses columns 0 and 1 instead.
                            DateArray.SetValue( _
                                New String() {myDataRow.Item(1), myDataRow.Item(3)}, intArrayIndex)
                            intArrayIndex += 1
                        End If

                    Next myDataRow

                    Dim MyDateComparer As New DateComparer(0)
                    MyDateComparer.OrderOfSort = SortOrder.Ascending
                    ' Puts games in date order before plotting. Games on equal dates keep whatever
                    ' relative order the sort leaves them in.
                    Array.Sort(DateArray, MyDateComparer)

                    For intRecord As Integer = 0 To DateArray.GetUpperBound(0)
                        Dim ChartData() As String = DateArray.GetValue(intRecord)
                        With CT.frmDataAnalysis.Chart
                            Dim ChartDate As Date = Date.Parse(ChartData(0))
                            .Legend(intArraySortIndex) = Format(ChartDate, "MMM-yyyy")
                            ' The stored fraction is scaled to a percentage. For example, 0.4
                            ' becomes 40 and is labelled "40.00".
                            .Value(0, intArraySortIndex) = Double.Parse((ChartData(1))) * 100
                            intArraySortIndex += 1
                        End With
                    Next intRecord

                Case True

                    ' Mirrors the without-bull branch, but selects games whose column 4 flag is
                    ' True.
                    CT.frmDataAnalysis.Chart.Title(0).Text = "Round The Board Percentages In Games Played With The Bull"

                    ' Untyped like its twin above, so a selection with no games again gives an
                    ' empty array and no bars.
                    Dim intRecordCount
                    For Each myDataRow As DataRow In DsDoubles1.tblDoubles.Rows

                        Dim DataDate As Date = Date.Parse(myDataRow.Item(1))
                        If DataDate >= BeginDate AndAlso DataDate <= EndDate AndAlso _
                           myDataRow.Item(4) = True Then
                            intRecordCount += 1
                        End If

                    Next myDataRow

                    intArrayIndex = 0
                    intArraySortIndex = 0

                    Dim DateArray(intRecordCount - 1)() As String

                    DateArray.CreateInstance(GetType(Date()), intRecordCount)

                    For Each myDataRow As DataRow In DsDoubles1.tblDoubles.Rows

                        Dim DataDate As Date = Date.Parse(myDataRow.Item(1))
                        If DataDate >= BeginDate AndAlso DataDate <= EndDate AndAlso _
                           myDataRow.Item(4) = True Then
                            DateArray.SetValue( _
                                New String() {myDataRow.Item(1), myDataRow.Item(3)}, intArrayIndex)
                            intArrayIndex += 1
                        End If

                    Next myDataRow

                    Dim MyDateComparer As New DateComparer(0)
                    MyDateComparer.OrderOfSort = SortOrder.Ascending
                    Array.Sort(DateArray, MyDateComparer)

                    For intRecord As Integer = 0 To DateArray.GetUpperBound(0)
                        Dim ChartData() As String = DateArray.GetValue(intRecord)
                        With CT.frmDataAnalysis.Chart
                            Dim ChartDate As Date = Date.Parse(ChartData(0))
                            .Legend(intArraySortIndex) = Format(ChartDate, "MMM-yyyy")
                            .Value(0, intArraySortIndex) = Double.Parse((ChartData(1))) * 100
                            intArraySortIndex += 1
                        End With
                    Next intRecord

            End Select

            ' Commits the per-game values. The Catch below closes the buffer on failure for the
            ' same reason as in the monthly drawer.
            CT.frmDataAnalysis.Chart.CloseData(COD.Values)

        Catch ex As Exception
            CT.frmDataAnalysis.Chart.CloseData(COD.Values)
            MessageBox.Show(ex.Message, "Chart", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' The four entries are the exact strings DrawGraph tests. Renaming one here without changing
    ''' DrawGraph leaves that choice drawing nothing.
    ''' </summary>
    Public Sub ShowChart()
        Dim myArray() As String = {"Games With Bull", _
                                   "Games Without Bull", _
                                   "Months With Bull", _
                                   "Months Without Bull"}


        ' A new dialog is created for each call. ShowDialog blocks until it closes and owns it to
        ' this form, and Dispose then releases it, so no instance is reused.
        Dim myChart As New frmDataAnalysis
        myChart.Text = "Charts For Round The Board"
        myChart.cboSpan.Items.Clear()
        myChart.cboSpan.Items.AddRange(myArray)
        myChart.ShowDialog(Me)
        myChart.Dispose()
    End Sub

#End Region

#End Region

#Region "Toolbar Button Code"

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        NewGame()
    End Sub

#End Region

#Region "ListView Code"

    ''' <summary>
    ''' Handles right-clicks only, and only when the pointer is over an item and GetOS returns less
    ''' than 5. The clicked item is focused and selected before the menu opens at the pointer, so a
    ''' delete from the menu acts on that row.
    ''' </summary>
    Private Sub lvDataBase_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvDataBase.MouseDown

        Dim CurItem As ListViewItem = lvDataBase.GetItemAt(e.X, e.Y)

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Not (CurItem Is Nothing) AndAlso GetOS() < 5 Then
                lvDataBase.Focus()
                CurItem.Selected = True
                CurItem.Focused = True
                ctmDataBase.Show(lvDataBase, New Point(e.X, e.Y))
            End If

        End If
    End Sub

    ''' <summary>
    ''' Deletion runs only while blDeleteRecord is True. Zero selected items does nothing. One item
    ''' and several items take separate paths, each with its own confirmation.
    ''' </summary>
    Private Sub cmDelete_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmDelete.Activate
        If blDeleteRecord = True Then
            Dim KeyString As String

            Select Case lvDataBase.SelectedItems.Count
                Case Is = 0

                Case Is = 1
                    ' Each list item's Tag holds the table's key as text. Rows.Find uses it to
                    ' locate the matching DataRow.
                    KeyString = CStr(lvDataBase.SelectedItems(0).Tag)
                    Dim answer As DialogResult
                    answer = MessageBox.Show("Delete this row?", _
                                        "Confirm Deletion", _
                                        MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

                    If answer = DialogResult.OK Then
                        With DsDoubles1.tblDoubles
                            Dim myRow As Data.DataRow = _
                            .Rows.Find(KeyString)
                            ' Delete only marks the row in the dataset. The adapter's Update then
                            ' sends the deletion to the database before the list item is removed.
                            myRow.Delete()
                            OleDbDataAdapter1.Update(DsDoubles1)
                            lvDataBase.Items.Remove(lvDataBase.SelectedItems(0))

                            'set focus
                            If lvDataBase.Items.Count <> 0 Then
                                lvDataBase.Items(0).Focused = True
                            End If

                            OleDbDataAdapter1.Update(DsDoubles1)
                            ' After the save, the monthly averages are refreshed and the grand
                            ' average is recomputed for the current filter. The text box then
                            ' shows it as a percentage, for example 0.25 as 25 percent.
                            MontlyUpdate()
                            GetGrandAverage(cboFilter.SelectedItem)
                            txtGrandAverage.Text = FormatPercent(dblGrandAverage)
                        End With
                    End If
                Case Else
                    Dim answer As DialogResult
                    answer = MessageBox.Show("Delete these rows?", _
                            "Confirm Deletion", _
                            MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

                    If answer = DialogResult.OK Then
                        Dim intFocus As Integer
                        ' Walks the list from last to first so RemoveAt does not shift items that
                        ' are still to be checked. For example, with items 2 and 5 selected,
                        ' removing 5 first leaves item 2 at index 2.
                        For intFocus = lvDataBase.Items.Count - 1 To 0 Step -1
                            If lvDataBase.Items(intFocus).Selected Then
                                KeyString = CStr(lvDataBase.Items(intFocus).Tag)
                                With DsDoubles1.tblDoubles
                                    Dim myRow As Data.DataRow = _
                                    .Rows.Find(KeyString)
                                    myRow.Delete()
                                    lvDataBase.Items.RemoveAt(intFocus)

                                End With

                            End If
                        Next intFocus

                        'set focus
                        If lvDataBase.Items.Count <> 0 Then
                            lvDataBase.Items(0).Focused = True
                        End If

                        ' All marked rows are sent to the database in one Update after the loop,
                        ' rather than once per row.
                        OleDbDataAdapter1.Update(DsDoubles1)
                        MontlyUpdate()
                        GetGrandAverage(cboFilter.SelectedItem)
                        txtGrandAverage.Text = FormatPercent(dblGrandAverage)
                    End If
            End Select
        End If
        ' Repaints the form whether or not anything was deleted, so the bordered labels and totals
        ' redraw.
        Refresh()
    End Sub

    ''' <summary>
    ''' Pressing Delete in the list view runs the same guarded flow as the context menu command. It
    ''' reacts on key release, and only when blDeleteRecord is True.
    ''' </summary>
    Private Sub lvDataBase_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvDataBase.KeyUp
        If e.KeyCode = Keys.Delete Then
            If blDeleteRecord = True Then
                Dim KeyString As String

                Select Case lvDataBase.SelectedItems.Count
                    Case Is = 0

                    Case Is = 1
                        ' The Tag key locates the row to delete, as in the context menu path.
                        KeyString = CStr(lvDataBase.SelectedItems(0).Tag)
                        Dim answer As DialogResult
                        answer = MessageBox.Show("Delete this row?", _
                                            "Confirm Deletion", _
                                            MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

                        If answer = DialogResult.OK Then
                            With DsDoubles1.tblDoubles
                                Dim myRow As Data.DataRow = _
                                .Rows.Find(KeyString)
                                myRow.Delete()
                                OleDbDataAdapter1.Update(DsDoubles1)
                                lvDataBase.Items.Remove(lvDataBase.SelectedItems(0))

                                'set focus
                                If lvDataBase.Items.Count <> 0 Then
                                    lvDataBase.Items(0).Focused = True
                                End If

                                OleDbDataAdapter1.Update(DsDoubles1)
                                MontlyUpdate()
                                GetGrandAverage(cboFilter.SelectedItem)
                                txtGrandAverage.Text = FormatPercent(dblGrandAverage)
                            End With
                        End If
                    Case Else
                        Dim answer As DialogResult
                        answer = MessageBox.Show("Delete these rows?", _
                                "Confirm Deletion", _
                                MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

                        If answer = DialogResult.OK Then
                            Dim intFocus As Integer
                            ' Reverse iteration again keeps the indexes valid while selected items
                            ' are removed one at a time.
                            For intFocus = lvDataBase.Items.Count - 1 To 0 Step -1
                                If lvDataBase.Items(intFocus).Selected Then
                                    KeyString = CStr(lvDataBase.Items(intFocus).Tag)
                                    With DsDoubles1.tblDoubles
                                        Dim myRow As Data.DataRow = _
                                        .Rows.Find(KeyString)
                                        myRow.Delete()
                                        lvDataBase.Items.RemoveAt(intFocus)

                                    End With

                                End If
                            Next intFocus

                            'set focus
                            If lvDataBase.Items.Count <> 0 Then
                                lvDataBase.Items(0).Focused = True
                            End If

                            ' Saves every deletion made in the loop at once, then refreshes the
                            ' monthly figures and the grand average.
                            OleDbDataAdapter1.Update(DsDoubles1)
                            MontlyUpdate()
                            GetGrandAverage(cboFilter.SelectedItem)
                            txtGrandAverage.Text = FormatPercent(dblGrandAverage)
                        End If
                End Select
            End If
        End If
        ' Refreshes the form after any key release in the list, not only after a deletion.
        Refresh()

    End Sub

#End Region

#Region "Components"

#End Region

End Class
