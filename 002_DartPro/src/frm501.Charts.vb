' Builds the statistics charts for 501 games in the ChartFX Lite chart on CT.frmDataAnalysis, and
' turns the Delete commands on or off as lvDatabase gains or loses focus. DrawGraph picks a chart
' by its unit string: averages per game from the Main table, averages per month from DsMonth5011,
' or a count of legs by darts used from the list view items. The score-category chart is handed to
' DrawScoresByScores. Every chart is filled between an OpenData and a CloseData call by writing
' values by series and point index. Date filters are inclusive at both ends and parse the date
' from column 0 or from the item text.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Drawing.Text
Imports SoftwareFX.ChartFX.Lite

Partial Public Class frm501
    Inherits System.Windows.Forms.Form

#Region "Define Variables"

#End Region

    ''' <summary>
    ''' The rectangle is one pixel smaller than the label in width and height, and the border is
    ''' drawn in a solid steel-blue colour.
    ''' </summary>
    Private Sub lblAnalysis_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblAnalysis.Paint

        'Draw the border around the Analysis label
        ControlPaint.DrawBorder(e.Graphics, New Rectangle(0, 0, Me.lblAnalysis.Width - 1, Me.lblAnalysis.Height - 1), Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)

    End Sub

    'Desc:      Handles the GotFocus event by enabling Delete
    'Called by: Me.lvDatabase_GotFocus
    'Calls:     None
    Private Sub lvDatabase_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.GotFocus

        ' Delete is enabled only when at least one item is selected; with no selection, gaining
        ' focus leaves the menu and toolbar state as it was.
        If Me.lvDatabase.SelectedItems.Count >= 1 Then
            CT.frmContainer.mnuDelete.Enabled = True
            Me.tbbDelete.Enabled = True
        End If

    End Sub

    'Desc:      Handles the LostFocus event by disabling Delete
    'Called by: Me.lvDatabase_LostFocus
    'Calls:     None
    Private Sub lvDatabase_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.LostFocus

        ' Delete is disabled here only if something is still selected, so the selection at the
        ' moment focus leaves decides whether the commands change.
        If Me.lvDatabase.SelectedItems.Count >= 1 Then
            CT.frmContainer.mnuDelete.Enabled = False
            Me.tbbDelete.Enabled = False
        End If

    End Sub

    'Desc:      Handles the Click event of the Chart button
    'Called by: None
    'Calls:     ShowChart
    Private Sub cmChart_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChart.Click, cmChart.Activate

        ' The Chart button and the chart context menu item share this handler, so both open the
        ' chart in the same way.
        ShowChart()

    End Sub

    'Desc:      Contains all information needed to graph a chart
    Public Sub DrawGraph(ByVal BeginDate As Date, ByVal EndDate As Date, ByVal Unit As String)

        ' Checkboxes are hidden because only the score-category chart uses them, and
        ' DrawScoresByScores shows them again.
        CT.frmDataAnalysis.CheckBoxes(False)       'Hide the checkboxes

        'Clear Chart data
        CT.frmDataAnalysis.Chart.ClearData(CType(67108864, ClearDataFlag))

        ' The span combo box is set to the drawn unit so the analysis form shows which chart is on
        ' screen.
        CT.frmDataAnalysis.cboSpan.Text = Unit      'Set combo box to know state what the unit is

        'Declare Variables 
        Dim dr As DataRow
        ' DArr holds the monthly rows after sorting, so the points come out in date order.
        Dim DArr() As DataRow
        Dim Index As Integer
        Dim item As ListViewItem
        ' IArr holds the darts-used values as Doubles for sorting; Value takes each one as an
        ' Integer, so comparisons use whole numbers.
        Dim Value As Integer, IArr As System.Array
        Dim ind As Integer, Cnt As Integer, CurrVal As Integer, ValCount As Integer, Loopcount As Integer

        ' A unit string that matches no case leaves the chart cleared and the checkboxes hidden,
        ' with no data drawn.
        Select Case Unit
            Case "Average Per Game"

                With CT.frmDataAnalysis.Chart
                    ' One series is opened for writing, and each point is then written by index
                    ' until CloseData.
                    .OpenData(COD.Values, 1, 0)
                    .ToolBar = True
                    .Chart3D = False
                    .Series(0).Color = Color.FromArgb(255, 170, 110)
                    .PointLabelColor = Color.FromArgb(44, 66, 100)
                    .Title(0).TextColor = Color.FromArgb(44, 66, 100)
                    .Title(0).Text = "501 Averages Per Game Through Time"
                End With

                With CT.frmDataAnalysis.Chart.AxisY
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = "3 Dart Average"
                    .LabelsFormat.Decimals = 2

                End With
                With CT.frmDataAnalysis.Chart.AxisX
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = ControlChars.NewLine & "501 Averages From " & Format(BeginDate, strDateFormat).ToString & " to " & Format(EndDate, strDateFormat).ToString
                End With
                Index = 0
                ' Rows are read in stored table order, and Index grows only for rows inside the
                ' range, so rows outside it leave no gaps in the points.
                For Each dr In DsDartPro1.Tables("Main").Rows
                    Dim RowDate As Date
                    RowDate = Date.Parse(dr.Item(0))
                    If RowDate >= BeginDate AndAlso RowDate <= EndDate Then
                        ' Column 2 of Main is the plotted average, and the row date becomes that
                        ' point's legend.
                        CT.frmDataAnalysis.Chart.Value(0, Index) = CDbl(dr.Item(2))
                        CT.frmDataAnalysis.Chart.Legend(Index) = CStr(RowDate)
                        Index = Index + 1
                    End If
                Next

                CT.frmDataAnalysis.Chart.CloseData(COD.Values)

            Case "Average Per Month"

                With CT.frmDataAnalysis.Chart
                    .OpenData(COD.Values, 1, 0)
                    .ToolBar = True
                    .Border = True
                    .BorderColor = Color.FromArgb(44, 66, 100)
                    .Series(0).Color = Color.FromArgb(255, 170, 110)
                    .PointLabelColor = Color.FromArgb(44, 66, 100)
                    .Title(0).TextColor = Color.FromArgb(44, 66, 100)
                    .Title(0).Text = "501 Averages Per Month"

                End With

                With CT.frmDataAnalysis.Chart.AxisY
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = "3 Dart Average"
                    .LabelsFormat.Decimals = 2
                End With

                With CT.frmDataAnalysis.Chart.AxisX
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = ControlChars.NewLine & "Monthly Averages From " & Format(BeginDate, strDateFormat).ToString & " to " & Format(EndDate, strDateFormat).ToString
                End With

                ' An empty filter selects every row, and the sort on the "Date By Month" column
                ' orders the monthly points by date.
                DArr = DsMonth5011.Tables(0).Select("", "Date By Month ASC")
                Index = 0
                For Each dr In DArr
                    Dim RowDate As Date
                    RowDate = Date.Parse(dr.Item(0))
                    If RowDate >= BeginDate AndAlso RowDate <= EndDate Then
                        ' Column 1 of the monthly table holds the average; the legend shows the
                        ' abbreviated month and the four-digit year.
                        CT.frmDataAnalysis.Chart.Value(0, Index) = Double.Parse(dr.Item(1))
                        CT.frmDataAnalysis.Chart.Legend(Index) = Format(RowDate, "MMM - yyyy")
                        Index = Index + 1
                    End If
                Next

                CT.frmDataAnalysis.Chart.CloseData(COD.Values)

            Case "Darts Per Game"
                With CT.frmDataAnalysis.Chart
                    .OpenData(COD.Values, 1, 0)
                    .ToolBar = True
                    .Series(0).Color = Color.FromArgb(255, 170, 110)
                    .PointLabelColor = Color.FromArgb(44, 66, 100)
                    .Title(0).TextColor = Color.FromArgb(44, 66, 100)
                    .Title(0).Text = "# Of Games Played In # Of Darts Used Per Leg"
                End With

                With CT.frmDataAnalysis.Chart.AxisY
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = "# of Times Played"
                    .LabelsFormat.Decimals = 0
                    ' ForceZero starts the Y axis at zero so the bar heights compare the counts
                    ' directly.
                    .ForceZero = True
                End With

                With CT.frmDataAnalysis.Chart.AxisX
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = "Darts Used Per Leg"
                End With

                Dim RowDate As Date

                ' The first pass only counts the items in range so the array can be sized exactly;
                ' the second pass fills it from sub-item 2.
                Cnt = 0
                For Each item In lvDatabase.Items
                    RowDate = Date.Parse(item.Text)
                    If RowDate >= BeginDate AndAlso RowDate <= EndDate Then
                        Cnt = Cnt + 1
                    End If
                Next
                IArr = Array.CreateInstance(GetType(Double), Cnt)
                Dim InnerCount As Integer = 0
                For Each item In lvDatabase.Items
                    RowDate = Date.Parse(item.Text)
                    If RowDate >= BeginDate AndAlso RowDate <= EndDate Then
                        IArr.SetValue(Double.Parse(item.SubItems(2).Text), InnerCount)
                        InnerCount += 1
                    End If
                Next
                ' Sorting puts equal darts-used values next to each other, so the loop below can
                ' count each run in a single pass.
                System.Array.Sort(IArr)

                CurrVal = 0
                ValCount = 1
                Loopcount = 0
                ' ind is the last index; with no items in range it is -1, the loop body never
                ' runs, and the chart gets no points.
                ind = CInt(IArr.GetUpperBound(0))  'The upper bound of the array

                ' Each run of equal values becomes one point whose value is the run length.
                ' Example: sorted 9, 9, 12 gives ind 2. At i=0 the next value is also 9, so
                ' ValCount becomes 2. At i=1 the next value is 12, so the point (9, count 2) is
                ' written. At i=2 the last element writes (12, count 1).
                For i As Integer = 0 To CInt(IArr.GetUpperBound(0))
                    Value = IArr.GetValue(i)
                    Select Case Value
                        Case Is = CurrVal
                            ValCount += 1
                        Case Is > CurrVal
                            ' This checks that a next element exists before reading i + 1.
                            If i + 1 < ind + 1 Then
                                ' A run ends when the next value is larger, so its count is
                                ' written and ValCount starts again at 1 for the new value.
                                If IArr.GetValue(i + 1) > Value Then
                                    CurrVal = CInt(IArr.GetValue(i))
                                    CT.frmDataAnalysis.Chart.Value(0, Loopcount) = ValCount
                                    CT.frmDataAnalysis.Chart.Legend(Loopcount) = CurrVal.ToString
                                    Loopcount += 1
                                    ValCount = 1
                                Else
                                    ValCount += 1
                                End If
                            End If
                            ' The last element always closes the final run; Loopcount is not
                            ' advanced after it because no point follows.
                            If CInt(i) = ind Then
                                CurrVal = CInt(IArr.GetValue(i))
                                CT.frmDataAnalysis.Chart.Value(0, Loopcount) = ValCount
                                CT.frmDataAnalysis.Chart.Legend(Loopcount) = CurrVal.ToString
                            End If
                    End Select
                Next
                CT.frmDataAnalysis.Chart.CloseData(COD.Values)
            Case "Throws In Categories"
                ' The date range comes from the analysis form's date pickers rather than from
                ' BeginDate and EndDate.
                DrawScoresByScores(CT.frmDataAnalysis.dtpBeginDate.Value, CT.frmDataAnalysis.dtpEndDate.Value)

        End Select

    End Sub

    'Desc:      Draw scores by categories and specific Scores
    'Called by: DrawGraph
    'Calls:     None
    Public Sub DrawScoresByScores(ByVal BeginDate As Date, ByVal EndDate As Date)

        ' The checkboxes shown here choose which score categories are drawn in colour.
        CT.frmDataAnalysis.CheckBoxes(True)    'Show the checkboxes

        Dim i As Integer, RowsFound As Integer = 0, TotalFound As Integer = 0
        Dim dr As DataRow, RowDate As Date
        Dim S60 As Integer = 0, G60 As Integer = 0, C100 As Integer = 0, C140 As Integer = 0, C180 As Integer = 0, Count As Integer = 0, PerCount As Integer = 0
        Dim RowCount As Integer = 0, TotalC As Integer = 0, ID As Integer

        'Count how many rows must be counted before analysis
        For Each dr In Me.DsDartPro1.Tables("Main").Rows
            ' The first pass counts the rows in range so the second pass can tell when it has
            ' reached the last one and write any leftover group.
            RowDate = Date.Parse(dr.Item(0))
            If RowDate >= BeginDate AndAlso RowDate <= EndDate Then
                RowsFound += 1
            End If
        Next

        'Calculate points per category
        TotalC = CalculatePoints(RowsFound)

        'Draw the chart in percentages
        With CT.frmDataAnalysis.Chart
            ' The chart is cleared and reopened with five series, one for each score category.
            .ClearData(CType(67108864, ClearDataFlag))
            .OpenData(COD.Values, 5, 0)
            .ToolBar = True
            .Gallery = Gallery.Lines
            .SerLeg(0) = "Score:  <60"
            .SerLeg(1) = "Score:  >60"
            .SerLeg(2) = "Score: >100"
            .SerLeg(3) = "Score: >140"
            .SerLeg(4) = "Score: =180"
            .SerLegBox = True
            .Title(0).Text = "501 throws in categories in percentages through time"
            .Title(0).TextColor = Color.FromArgb(44, 66, 100)
            .PointLabelColor = Color.FromArgb(44, 66, 100)
            'hide categories depending on checked
            If CT.frmDataAnalysis.chkS60.Checked = True Then
                ' An unchecked category is painted white instead of being removed, so its series
                ' keeps its data and is only recoloured.
                .Series(0).Color = Color.FromArgb(176, 66, 176)
            Else : .Series(0).Color = Color.White
            End If
            If CT.frmDataAnalysis.chkG60.Checked = True Then
                .Series(1).Color = Color.FromArgb(102, 255, 0)
            Else : .Series(1).Color = Color.White
            End If
            If CT.frmDataAnalysis.chk100.Checked = True Then
                .Series(2).Color = Color.FromArgb(255, 0, 0)
            Else : .Series(2).Color = Color.White
            End If
            If CT.frmDataAnalysis.chk140.Checked = True Then
                .Series(3).Color = Color.FromArgb(51, 153, 255)
            Else : .Series(3).Color = Color.White
            End If
            If CT.frmDataAnalysis.chk180.Checked = True Then
                .Series(4).Color = Color.FromArgb(44, 66, 100)
            Else : .Series(4).Color = Color.White
            End If
        End With

        With CT.frmDataAnalysis.Chart.AxisY
            .Title.TextColor = Color.FromArgb(44, 66, 100)
            .Title.Text = "Percentages Thrown"
            .LabelsFormat.Decimals = 2
        End With
        With CT.frmDataAnalysis.Chart.AxisX
            .Title.TextColor = Color.FromArgb(44, 66, 100)
            .Title.Text = ControlChars.NewLine & "Categorized throws from " & Format(BeginDate, strDateFormat).ToString & " to " & Format(EndDate, strDateFormat).ToString
        End With

        ' If a date or score fails to parse, the whole loop stops, and the points written so far
        ' stay in the chart.
        Try

            For Each dr In Me.DsDartPro1.Tables("Main").Rows
                RowDate = Date.Parse(dr.Item(0))
                If RowDate >= BeginDate AndAlso RowDate <= EndDate Then
                    'count the rows being checked for analysis in period of time
                    TotalFound = TotalFound + 1
                    ' PerCount counts the rows in the current group; a group is complete when it
                    ' reaches TotalC, the group size returned by CalculatePoints.
                    PerCount = PerCount + 1
                    ' Columns 4 through 23 hold up to twenty throw scores per row, and null or
                    ' empty cells are skipped.
                    For i = 4 To 23
                        If Not IsDBNull(dr.Item(i)) AndAlso Not dr.Item(i) = "" Then
                            'check scores
                            Select Case Integer.Parse(dr.Item(i))
                                ' The first matching case wins, so the checks run from highest to
                                ' lowest: 180, 140–179, 100–139, 60–99, and anything below 60.
                                Case Is = 180
                                    C180 += 1
                                    Count = Count + 1
                                Case Is >= 140
                                    C140 += 1
                                    Count = Count + 1
                                Case Is >= 100
                                    C100 += 1
                                    Count = Count + 1
                                Case Is >= 60
                                    G60 += 1
                                    Count = Count + 1
                                Case Else
                                    S60 += 1
                                    Count = Count + 1
                            End Select
                        End If
                    Next

                    'Add values when each period of time ends
                    If PerCount = TotalC Then
                        ID = Integer.Parse(dr.Item("ID"))
                        With CT.frmDataAnalysis.Chart
                            ' A finished group becomes one point labelled with the month of its
                            ' last row, and each series is that category's share of all throws
                            ' counted. Example: 10 of 40 throws scoring 100–139 gives 25 in series
                            ' 2.
                            .Legend(RowCount) = Format(dr.Item(0), "MMM - yyyy")
                            .Value(0, RowCount) = (S60 / Count) * 100
                            .Value(1, RowCount) = (G60 / Count) * 100
                            .Value(2, RowCount) = (C100 / Count) * 100
                            .Value(3, RowCount) = (C140 / Count) * 100
                            .Value(4, RowCount) = (C180 / Count) * 100
                        End With

                        ' All counters are reset so the next group starts from zero.
                        RowCount = RowCount + 1
                        PerCount = 0
                        S60 = 0
                        G60 = 0
                        C100 = 0
                        C140 = 0
                        C180 = 0
                        Count = 0
                    End If

                    'add remaining values if not all rows were counted
                    If TotalFound = RowsFound Then
                        ' On the last row in range, a partial group is written only if it holds
                        ' throws. If that row just completed a full group, Count was reset to 0
                        ' above, so the same point is not written twice.
                        If Not Count = 0 Then
                            With CT.frmDataAnalysis.Chart
                                .Legend(RowCount) = Format(dr.Item(0), "MMM - yyyy")
                                .Value(0, RowCount) = (S60 / Count) * 100
                                .Value(1, RowCount) = (G60 / Count) * 100
                                .Value(2, RowCount) = (C100 / Count) * 100
                                .Value(3, RowCount) = (C140 / Count) * 100
                                .Value(4, RowCount) = (C180 / Count) * 100
                            End With
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' The error is reported in a message box, and execution goes on to CloseData.
            MessageBox.Show(ex.Message, "Data Analysis", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' CloseData sits after the Try block, so the chart is closed even when an exception
        ' stopped the loop.
        CT.frmDataAnalysis.Chart.CloseData(COD.Values)

    End Sub

    ''' <summary>
    ''' The Analysis button and the analysis context menu item share this handler.
    ''' </summary>
    Private Sub btnAnalysis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnalysis.Click, cmAnalysis.Activate

        ShowAnalysis()

    End Sub
End Class
