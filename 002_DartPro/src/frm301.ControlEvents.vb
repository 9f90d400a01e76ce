' Handles keyboard, mouse, focus and paint events for the 301 form, and draws the 301 statistics
' on the data-analysis form's chart. Typed scores are filtered to digits. The game list view gets
' select-all, a right-click context menu, and enabling of the container's Delete menu item and
' toolbar button while it has focus. Clicking a monthly-average column re-sorts that list and
' saves the column and order to the ini file. DrawGraph clears the shared chart and fills one
' series from the 301 table, the monthly dataset or the game list's own rows, depending on the
' chosen span text. Option Strict Off lets DataRow and Array values be assigned to typed targets
' without explicit casts.
Option Strict Off
Option Explicit On

Imports DartPro.Org.Mentalis.Files 'for ini file 
Imports SoftwareFX.ChartFX.Lite

Partial Public Class frm301
    Inherits System.Windows.Forms.Form

    Private Sub txtScore_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtScore.KeyPress
        ' Digits and Backspace are let through; setting Handled for any other key stops the text
        ' box from inserting that character.
        If (e.KeyChar < "0" Or e.KeyChar > "9") And (e.KeyChar <> ControlChars.Back) And (e.KeyChar <> "Keys.Delete") Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Pads a score so it lines up in a column. "7" becomes four spaces plus "7", "45" becomes two
    ''' spaces plus "45", and "180" is returned unchanged. Any other length, including an empty
    ''' string, matches no case and returns Nothing. No return type is declared, so the result is an
    ''' Object.
    ''' </summary>
    Private Function Align(ByVal Score As String)

        Select Case Score.Length
            Case 1
                Return Space(4) & Score
            Case 2
                Return Space(2) & Score
            Case 3
                Return Score
        End Select

    End Function


    Private Sub lvDatabase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvDatabase.KeyDown
        ' Ctrl+A selects every row in the game list, one item at a time.
        If e.KeyCode = Keys.A And e.Control = True Then
            Dim lvi As ListViewItem
            For Each lvi In lvDatabase.Items
                lvi.Selected = True
            Next
        End If
    End Sub

    Private Sub lvDatabase_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvDatabase.MouseDown
        ' The hit test runs before the button check. A right-click on empty space finds no item,
        ' and no menu is shown.
        Dim item As ListViewItem = lvDatabase.GetItemAt(e.X, e.Y)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If item IsNot Nothing Then
                ' The context menu is shown from here only when GetOS() returns less than 5. The
                ' clicked row is focused and selected first, so the menu acts on the row under the
                ' pointer.
                If GetOS() < 5 Then
                    lvDatabase.Focus()
                    item.Selected = True
                    item.Focused = True
                    ctmDataBase.Show(lvDatabase, New Point(e.X, e.Y))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking the current sort column flips its direction. Clicking a new column sorts it
    ''' ascending. lvMonthlyAverageSorter holds both values, and lvMonthly.Sort() then applies them.
    ''' </summary>
    Private Sub lvMonthly_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvMonthly.ColumnClick
        ' Determine whether the column is the same as the last column clicked.
        If e.Column = lvMonthlyAverageSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If lvMonthlyAverageSorter.Order = SortOrder.Ascending Then
                lvMonthlyAverageSorter.Order = SortOrder.Descending
            Else
                lvMonthlyAverageSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvMonthlyAverageSorter.SortColumn = e.Column
            lvMonthlyAverageSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        lvMonthly.Sort()
        ' The column and order are written to section "301" of the ini file after each click. The
        ' order key is spelled "MontlyAvgOrder", and any code that reads it back must use that
        ' same spelling.
        ini.Write("301", "MonthlyAvgColumn", e.Column)
        ini.Write("301", "MontlyAvgOrder", lvMonthlyAverageSorter.Order)
    End Sub


    ''' <summary>
    ''' Delete is offered only while the game list has focus and at least one row is selected.
    ''' tbbDelete has no leading dot, so it is resolved from this form's scope, not from
    ''' CT.frmContainer.
    ''' </summary>
    Private Sub lvDatabase_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.GotFocus
        If lvDatabase.SelectedItems.Count >= 1 Then
            With CT.frmContainer
                .mnuDelete.Enabled = True
                tbbDelete.Enabled = True
            End With

        End If
    End Sub

    ''' <summary>
    ''' Losing focus always disables both Delete controls, whatever the selection. The pairing with
    ''' GotFocus means Delete is off whenever another control is active.
    ''' </summary>
    Private Sub lvDatabase_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.LostFocus
        With CT.frmContainer
            .mnuDelete.Enabled = False
            tbbDelete.Enabled = False
        End With

    End Sub


    ''' <summary>
    ''' Draws a one-pixel solid border in the form's blue-grey colour around the label. The
    ''' rectangle is one pixel smaller than the label in width and height. Label02 through Label13
    ''' and the four lbl labels below repeat exactly this drawing in their own Paint handlers.
    ''' </summary>
    Private Sub Label01_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label01.Paint

        With Label01

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub Label02_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label02.Paint

        With Label02

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub Label03_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label03.Paint

        With Label03

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub Label04_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label04.Paint

        With Label04

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub Label05_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label05.Paint

        With Label05

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub Label06_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label06.Paint

        With Label06

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub Label07_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label07.Paint

        With Label07

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub Label08_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label08.Paint

        With Label08

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub Label09_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label09.Paint

        With Label09

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub Label10_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label10.Paint

        With Label10

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub Label11_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label11.Paint

        With Label11

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub Label12_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label12.Paint

        With Label12

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub Label13_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label13.Paint

        With Label13

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    ''' <summary>
    ''' Same border drawing as the numbered labels. A colour change must be made in every one of
    ''' these handlers to stay consistent.
    ''' </summary>
    Private Sub lblYourScore_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblYourScore.Paint

        With lblYourScore

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub lblSave_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblSave.Paint

        With lblSave

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub lblChart_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblChart.Paint

        With lblChart

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    Private Sub lblAnalysis_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblAnalysis.Paint

        With lblAnalysis

            Dim rect As New Rectangle(0, 0, .Width - 1, .Height - 1)

            ControlPaint.DrawBorder(e.Graphics, rect, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
        End With

    End Sub
    ''' <summary>
    ''' Resets the shared analysis chart: checkboxes off, all data cleared, and the span combo set
    ''' to Unit so it shows what is drawn. It then picks a case by the exact text of Unit. A Unit
    ''' that matches no case leaves the chart empty. Each drawing case writes points with Value(0,
    ''' n) and Legend(n) between OpenData and CloseData on a single series.
    ''' </summary>
    Public Sub DrawGraph(ByVal BeginDate As Date, ByVal EndDate As Date, ByVal Unit As String)

        CT.frmDataAnalysis.CheckBoxes(False)
        CT.frmDataAnalysis.Chart.ClearData(ClearDataFlag.AllData)
        CT.frmDataAnalysis.cboSpan.Text = Unit

        Select Case Unit

            Case "Average Per Game"
                Dim count As Integer = 0
                Dim r As DataRow
                Dim tmpdate As Date
                With CT.frmDataAnalysis.Chart
                    ' Opens one series for writing. Every point for this span is set before
                    ' CloseData below.
                    .OpenData(COD.Values, 1, 0)
                    .ToolBar = True
                    .Chart3D = False
                    .Series(0).Color = Color.FromArgb(255, 170, 110)
                    .PointLabelColor = Color.FromArgb(44, 66, 100)

                    .Title(0).TextColor = Color.FromArgb(44, 66, 100)
                    .Title(0).Text = "301 Averages Per Game Through Time"

                End With

                With CT.frmDataAnalysis.Chart.AxisY
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = "3 Dart Average"
                    .LabelsFormat.Decimals = 2
                End With

                With CT.frmDataAnalysis.Chart.AxisX
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = vbCrLf & "301 Averages From " & Format(BeginDate, strDateFormat).ToString & " to " & Format(EndDate, strDateFormat).ToString
                End With

                ' Rows of the 301 table are plotted in table order. Column 0 is parsed as the
                ' date, and column 2 is the per-game average. Both date bounds are inclusive, and
                ' the comparison includes time of day, so with a midnight EndDate a game stamped
                ' later that same day falls outside. DateTime.Parse throws if column 0 does not
                ' hold parseable date text.
                For Each r In DsDartPro1.Tables("301").Rows
                    tmpdate = DateTime.Parse(r.Item(0))
                    If tmpdate >= BeginDate Then
                        If tmpdate <= EndDate Then
                            ' count is both the point index and the legend index, so the points
                            ' stay contiguous even when rows outside the range are skipped.
                            CT.frmDataAnalysis.Chart.Value(0, count) = r.Item(2)
                            CT.frmDataAnalysis.Chart.Legend(count) = tmpdate
                            count += 1
                        End If
                    End If

                Next
                CT.frmDataAnalysis.Chart.CloseData(COD.Values)

                '*********************************************************************************************
                '*********************************************************************************************
            Case "Average Per Month"

                With CT.frmDataAnalysis.Chart
                    .OpenData(COD.Values, 1, 0)
                    .ToolBar = True
                    .Border = True
                    .BorderColor = Color.FromArgb(44, 66, 100)
                    .Series(0).Color = Color.FromArgb(255, 170, 110)
                    .PointLabelColor = Color.FromArgb(44, 66, 100)

                    .Title(0).TextColor = Color.FromArgb(44, 66, 100)
                    .Title(0).Text = "301 Averages Per Month"

                End With

                With CT.frmDataAnalysis.Chart.AxisY
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = "3 Dart Average"
                    .LabelsFormat.Decimals = 2
                End With

                With CT.frmDataAnalysis.Chart.AxisX
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = vbCrLf & "Monthly Averages From " & Format(BeginDate, strDateFormat).ToString & " to " & Format(EndDate, strDateFormat).ToString
                End With

                Dim rows() As DataRow
                Dim r As DataRow
                Dim tmpdate As Date
                ' An empty filter returns every monthly row. The rows are sorted ascending on the
                ' "Date By Month" column, so the points run in that order and not in table order.
                rows = DsMonth1.Tables(0).Select("", "Date By Month ASC")
                Dim count As Integer = 0

                For Each r In rows
                    tmpdate = DateTime.Parse(r.Item(0))
                    If tmpdate >= BeginDate Then
                        If tmpdate <= EndDate Then
                            ' Column 1 holds the monthly average. The legend shows the month
                            ' abbreviation, a dash and the four-digit year.
                            CT.frmDataAnalysis.Chart.Value(0, count) = r.Item(1)
                            CT.frmDataAnalysis.Chart.Legend(count) = Format(tmpdate, "MMM - yyyy")
                            count += 1
                        End If
                    End If
                Next
                CT.frmDataAnalysis.Chart.CloseData(COD.Values)

                '*********************************************************************************************
                '*********************************************************************************************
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
                    ' Counts are whole numbers, so no decimals are shown. ForceZero starts the
                    ' axis at zero, so the bar heights compare honestly.
                    .LabelsFormat.Decimals = 0
                    .ForceZero = True
                End With

                With CT.frmDataAnalysis.Chart.AxisX
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = "Darts Used Per Leg"
                End With

                Dim lvi As ListViewItem
                Dim i As Integer = 0
                Dim tmpdate As Date
                ' First pass over the game list: it counts in-range rows so the array can be sized
                ' exactly. lvi.Text must parse as a date.
                For Each lvi In lvDatabase.Items
                    tmpdate = DateTime.Parse(lvi.Text)
                    If tmpdate >= BeginDate Then
                        If tmpdate <= EndDate Then
                            i += 1
                        End If
                    End If
                Next

                Dim temp1 As Array
                temp1 = Array.CreateInstance(GetType(Double), i)
                Dim J As Integer = 0
                ' Second pass: it fills the array with sub-item 2, the darts used for the leg,
                ' parsed as Double. The filter is the same as in the first pass, so J ends equal
                ' to i.
                For Each lvi In lvDatabase.Items
                    tmpdate = DateTime.Parse(lvi.Text)
                    If tmpdate >= BeginDate Then
                        If tmpdate <= EndDate Then
                            temp1.SetValue(Double.Parse(lvi.SubItems(2).Text), J)
                            J += 1
                        End If
                    End If
                Next
                ' Sorting makes equal dart counts adjacent. The run counting below relies on this
                ' to count each value's run.
                System.Array.Sort(temp1)

                ' count starts at 1 because the current element is already part of the run being
                ' counted. With an empty range, the upper bound is -1 and the loop below never
                ' runs, so no points are drawn.
                Dim lastSeries As Integer = 0 'hold the next number
                Dim count As Integer = 1 'count how many dart throws
                Dim pointCount As Integer = 0
                Dim u As Integer
                Dim upBound As Integer = temp1.GetUpperBound(0)
                Dim lowBound As Integer = 0
                Dim current As Integer

                For current = lowBound To temp1.GetUpperBound(0)
                    ' Each Double is assigned to the Integer u, so with Option Strict Off a
                    ' fractional value is rounded before it is compared.
                    u = temp1.GetValue(current)
                    Select Case u
                        Case Is = lastSeries
                            count = count + 1
                        Case Is > lastSeries
                            ' Checks that current is not the last index before reading the next
                            ' element. A run ends and becomes a point once the next value is
                            ' larger. Traced for sorted [15, 15, 18]: index 0 sees the next 15,
                            ' not larger, so count becomes 2. Index 1 sees 18 next, so point 0 is
                            ' 2 with legend "15", and count resets to 1.
                            If current + 1 < upBound + 1 Then
                                If temp1.GetValue(current + 1) > u Then
                                    lastSeries = temp1.GetValue(current)
                                    CT.frmDataAnalysis.Chart.Value(0, pointCount) = count
                                    CT.frmDataAnalysis.Chart.Legend(pointCount) = lastSeries.ToString
                                    pointCount += 1
                                    count = 1
                                Else
                                    count = count + 1
                                End If
                            End If
                            'did this to get last point since it is the end of the for loop
                            If current = upBound Then
                                lastSeries = temp1.GetValue(current)
                                CT.frmDataAnalysis.Chart.Value(0, pointCount) = count
                                CT.frmDataAnalysis.Chart.Legend(pointCount) = lastSeries.ToString
                            End If
                    End Select
                Next
                CT.frmDataAnalysis.Chart.CloseData(COD.Values)

                '*********************************************************************************************
                '*********************************************************************************************
            Case "Throws In Categories"
                ' Delegates to DrawScoresByScores. The dates come from the analysis form's own
                ' date pickers, not from the BeginDate and EndDate passed to this method.
                DrawScoresByScores(CT.frmDataAnalysis.dtpBeginDate.Value, CT.frmDataAnalysis.dtpEndDate.Value)
        End Select

    End Sub

End Class
