' Charting and display helpers for the form: a timer refreshes the elapsed-time box, one paint
' handler draws borders on eight labels, and the chart button opens a modal analysis dialog that
' lists seven chart types. DrawGraph sends a chart type name to a drawing routine. The per-month
' routines read rows from list views on this form, keep those dated inside the requested range,
' and write one bar per value into the chart of _Public.CT.frmDataAnalysis. Each routine clears
' the series, opens the chart for values, styles it, writes legends and values by point index,
' then closes the data.
Imports SoftwareFX.ChartFX.Lite
Imports System.Drawing.Drawing2D

Partial Public Class frmMelvazo
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "


#End Region

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer.Tick
        Dim CurTime As DateTime
        ' Formatting Now as "H:m:s" and converting the string back to a DateTime keeps only the
        ' time of day in whole seconds, dropping the date and any fraction of a second before the
        ' subtraction.
        CurTime = Format(Now, "H:m:s")

        ' TimeSpan.ToString gives hours, minutes and seconds, such as "00:12:34" for twelve
        ' minutes and thirty-four seconds.
        txtDuration.Text = CurTime.Subtract(tmTime).ToString
    End Sub

    ''' <summary>
    ''' A single handler serves eight labels, so sender is cast back to Label to size the border to
    ''' whichever label is repainting.
    ''' </summary>
    Private Sub lblHit_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblHitPerRound.Paint, lblHit.Paint, lblThrows.Paint, lblHits.Paint, lblDuration.Paint, lblTotals.Paint, lblDouble.Paint, lblPercentage.Paint
        Dim Label As Label
        Label = CType(sender, Label)

        ' Draws a solid border in the given RGB colour around the label's client rectangle on each
        ' repaint.
        ControlPaint.DrawBorder(e.Graphics, Label.ClientRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub btnChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChart.Click
        Chart_Clicked()
    End Sub
    ''' <summary>
    ''' Public entry point that does the same thing as clicking the chart button.
    ''' </summary>
    Public Sub Chart_Clicked()
        ShowChart()
    End Sub
    Public Sub ShowChart()
        ' A new dialog is built on every call, so no chart state is carried over from an earlier
        ' viewing.
        Dim frmDataAnalysis As New frmDataAnalysis

        frmDataAnalysis.Text = "Charts For Melvazo's 27"
        frmDataAnalysis.CheckBoxes(False)
        frmDataAnalysis.cboSpan.Items.Clear()
        ' These strings must match the Case labels in DrawGraph exactly, because the chosen item
        ' text is what selects the drawing routine; the array order is the order shown in the
        ' combo box.
        Dim lhe() As String = {"Double Per Game", "Total Scored Per Game", "Percentage Per Game", "Sec Per Dart Per Game", "Avg Double Per Month", "Avg Score Per Month", "Avg Perc. Per Month"}
        frmDataAnalysis.cboSpan.Items.AddRange(lhe)

        frmDataAnalysis.ShowDialog(Me)
        ' A form shown with ShowDialog is only hidden when it closes, so it is disposed here
        ' explicitly.
        frmDataAnalysis.Dispose()

    End Sub
    ''' <summary>
    ''' Chooses a routine by exact text; an unmatched name draws nothing. "Double Per Month" is not
    ''' among the names ShowChart puts in the combo box.
    ''' </summary>
    Public Sub DrawGraph(ByVal BeginDate As DateTime, ByVal EndDate As DateTime, ByVal Type As String)

        Select Case Type
            Case "Double Per Game", "Total Scored Per Game", "Percentage Per Game", "Sec Per Dart Per Game"
                Call DrawGraphPerGame(BeginDate, EndDate, Type)
            Case "Avg Double Per Month", "Avg Score Per Month", "Avg Perc. Per Month"
                Call DrawGraphPerMonth(BeginDate, EndDate, Type)
            Case "Double Per Month"
                Call DrawDoublePerMonth(BeginDate, EndDate)
        End Select


    End Sub
    ''' <summary>
    ''' Draws one bar per month from lvMonthly, with the item text read as the date and the value
    ''' column picked by Type.
    ''' </summary>
    Public Sub DrawGraphPerMonth(ByVal BeginDate As DateTime, ByVal EndDate As DateTime, ByVal Type As String)
        _Public.CT.frmDataAnalysis.CheckBoxes(False)
        _Public.CT.frmDataAnalysis.Chart.ClearData(ClearDataFlag.Series)
        _Public.CT.frmDataAnalysis.cboSpan.Text = Type
        With _Public.CT.frmDataAnalysis.Chart
            .ClearData(ClearDataFlag.Series)
            ' Opens one series for value writing; values are then set through Value(0, index)
            ' until CloseData.
            .OpenData(COD.Values, 1, 0)
            .ToolBar = True
            .Gallery = Gallery.Bar
            .Chart3D = True
            .PointLabels = True
            .Series(0).Color = Color.FromArgb(255, 170, 110)

            .PointLabelColor = Color.FromArgb(44, 66, 100)
            .Title(0).TextColor = Color.FromArgb(44, 66, 100)
        End With

        With _Public.CT.frmDataAnalysis.Chart.AxisY
            .Title.TextColor = Color.FromArgb(44, 66, 100)
            .ForceZero = True
        End With

        With _Public.CT.frmDataAnalysis.Chart.AxisX
            .Title.TextColor = Color.FromArgb(44, 66, 100)
        End With

        Try
            Dim dteGame As Date
            Dim intTotal As Integer
            Dim intCount As Integer
            Dim strTmp() As String
            Dim intTmp As Integer
            Dim dteTmp As Date

            ' compute how many dates in the range
            Dim intDateCnt As Integer

            intTotal = 0
            intDateCnt = 0
            intCount = 0

            ' Each case sets titles and decimals, counts in-range rows, copies {date text, value
            ' text} pairs into an array, sorts it, then plots it.
            Select Case Type
                Case "Avg Double Per Month"
                    _Public.CT.frmDataAnalysis.Chart.Title(0).Text = "Avg Double Reached Per Month"
                    _Public.CT.frmDataAnalysis.Chart.AxisY.Title.Text = "Avg Double Reached Per Month"
                    _Public.CT.frmDataAnalysis.Chart.AxisX.Title.Text = vbCrLf & "Avg Double Reached Per Month From " & Format(BeginDate, strDateFormat).ToString & " to " & Format(EndDate, strDateFormat).ToString
                    _Public.CT.frmDataAnalysis.Chart.AxisY.LabelsFormat.Decimals = 0

                    intDateCnt = 0
                    ' The first pass only counts rows so the array can be sized exactly. The range
                    ' includes both ends, and a row whose text does not parse as a date throws and
                    ' jumps to the Catch.
                    For Each lvi As ListViewItem In lvMonthly.Items
                        dteGame = Date.Parse(lvi.Text)
                        If dteGame >= BeginDate AndAlso dteGame <= EndDate Then
                            intDateCnt = intDateCnt + 1
                        End If
                    Next
                    intTotal = 0
                    intCount = 0
                    ' With 12 rows of which 5 are in range, intDateCnt is 5 and the array runs
                    ' from 0 to 4; with none in range the upper bound is -1, the array is empty
                    ' and no points are written.
                    Dim sngDouble(intDateCnt - 1)() As String
                    Dim objDouble As Array
                    objDouble = Array.CreateInstance(GetType(Integer()), intDateCnt)

                    For Each lvi As ListViewItem In lvMonthly.Items
                        dteGame = Date.Parse(lvi.Text)
                        If dteGame >= BeginDate AndAlso dteGame <= EndDate Then
                            ' Column 1 holds the double reached; intTotal doubles as the next free
                            ' slot in the array.
                            sngDouble.SetValue(New String() {lvi.Text, lvi.SubItems(1).Text}, intTotal)
                            intTotal = intTotal + 1
                        End If
                    Next
                    Dim d As _Public.DateComparer = New _Public.DateComparer(0)
                    d.OrderOfSort = SortOrder.Ascending
                    ' Sorting on element 0 in ascending order makes the bars run oldest to newest
                    ' whatever the list view's own order is.
                    Array.Sort(sngDouble, d)
                    For intTmp = 0 To sngDouble.GetUpperBound(0)
                        strTmp = sngDouble.GetValue(intTmp)
                        With _Public.CT.frmDataAnalysis.Chart
                            dteTmp = Date.Parse(strTmp(0))
                            ' The legend shows the month abbreviation and four-digit year;
                            ' intCount is the chart point index and has to rise by one for each
                            ' value.
                            .Legend(intCount) = Format(dteTmp, "MMM-yyyy")
                            .Value(0, intCount) = Double.Parse(strTmp(1))
                            intCount = intCount + 1
                        End With
                    Next
                ' Same steps as the double case, but the value comes from column 2 and labels show
                ' two decimals.
                Case "Avg Score Per Month"
                    _Public.CT.frmDataAnalysis.Chart.Title(0).Text = "Avg Score Per Month"
                    _Public.CT.frmDataAnalysis.Chart.AxisY.Title.Text = "Avg Score"
                    _Public.CT.frmDataAnalysis.Chart.AxisX.Title.Text = vbCrLf & "Avg Score Per Month From " & Format(BeginDate, strDateFormat).ToString & " to " & Format(EndDate, strDateFormat).ToString
                    _Public.CT.frmDataAnalysis.Chart.AxisY.LabelsFormat.Decimals = 2

                    intDateCnt = 0
                    For Each lvi As ListViewItem In lvMonthly.Items
                        dteGame = Date.Parse(lvi.Text)
                        If dteGame >= BeginDate AndAlso dteGame <= EndDate Then
                            intDateCnt = intDateCnt + 1
                        End If
                    Next

                    intTotal = 0
                    intCount = 0
                    Dim sngDouble(intDateCnt - 1)() As String
                    Dim objDouble As Array
                    objDouble = Array.CreateInstance(GetType(String()), intDateCnt)

                    For Each lvi As ListViewItem In lvMonthly.Items
                        dteGame = Date.Parse(lvi.Text)
                        If dteGame >= BeginDate AndAlso dteGame <= EndDate Then
                            ' Column 2 holds the average score.
                            sngDouble.SetValue(New String() {lvi.Text, lvi.SubItems(2).Text}, intTotal)
                            intTotal = intTotal + 1
                        End If
                    Next
                    Dim d As _Public.DateComparer = New _Public.DateComparer(0)
                    d.OrderOfSort = SortOrder.Ascending
                    Array.Sort(sngDouble, d)
                    For intTmp = 0 To sngDouble.GetUpperBound(0)
                        strTmp = sngDouble.GetValue(intTmp)
                        With _Public.CT.frmDataAnalysis.Chart
                            dteTmp = Date.Parse(strTmp(0))
                            .Legend(intCount) = Format(dteTmp, "MMM-yyyy")
                            .Value(0, intCount) = Double.Parse(strTmp(1))
                            intCount = intCount + 1
                        End With
                    Next
                ' Same steps again, reading column 3, which holds the percentage text with its
                ' sign.
                Case "Avg Perc. Per Month"
                    _Public.CT.frmDataAnalysis.Chart.Title(0).Text = "Avg Perc. Per Month"
                    _Public.CT.frmDataAnalysis.Chart.AxisY.Title.Text = "Avg Percentage"
                    _Public.CT.frmDataAnalysis.Chart.AxisX.Title.Text = vbCrLf & "Avg Perc. Per Month From " & Format(BeginDate, strDateFormat).ToString & " to " & Format(EndDate, strDateFormat).ToString
                    _Public.CT.frmDataAnalysis.Chart.AxisY.LabelsFormat.Decimals = 2

                    intDateCnt = 0
                    For Each lvi As ListViewItem In lvMonthly.Items
                        dteGame = Date.Parse(lvi.Text)
                        If dteGame >= BeginDate AndAlso dteGame <= EndDate Then
                            intDateCnt = intDateCnt + 1
                        End If
                    Next

                    intTotal = 0
                    intCount = 0
                    Dim sngDouble(intDateCnt - 1)() As String
                    Dim objDouble As Array
                    objDouble = Array.CreateInstance(GetType(String()), intDateCnt)

                    For Each lvi As ListViewItem In lvMonthly.Items
                        dteGame = Date.Parse(lvi.Text)
                        If dteGame >= BeginDate AndAlso dteGame <= EndDate Then
                            Dim tm As String = lvi.SubItems(3).Text
                            ' The trailing "%" is trimmed so that "45.5%" becomes "45.5", which
                            ' Double.Parse then reads as 45.5.
                            Dim tmstring As String = tm.TrimEnd(CChar("%"))
                            sngDouble.SetValue(New String() {lvi.Text, tmstring}, intTotal)
                            intTotal = intTotal + 1
                        End If
                    Next


                    Dim d As _Public.DateComparer = New _Public.DateComparer(0)
                    d.OrderOfSort = SortOrder.Ascending
                    Array.Sort(sngDouble, d)

                    For intTmp = 0 To sngDouble.GetUpperBound(0)
                        strTmp = sngDouble.GetValue(intTmp)
                        Dim sngTmp2 As String = strTmp(1)
                        With _Public.CT.frmDataAnalysis.Chart
                            dteTmp = Date.Parse(strTmp(0))
                            .Legend(intCount) = Format(dteTmp, "MMM-yyyy")
                            .Value(0, intCount) = Double.Parse(sngTmp2)
                            intCount = intCount + 1
                        End With
                    Next


            End Select


            ' CloseData is reached only if nothing above threw. The Catch below is empty, so any
            ' exception leaves the method silently and the chart stays open for data.
            _Public.CT.frmDataAnalysis.Chart.CloseData(COD.Values)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Plots lvDoubleMonth rows in the chosen range, turning 21 value columns of each row into 21
    ''' bars that share the row's month label.
    ''' </summary>
    Public Sub DrawDoublePerMonth(ByVal BeginDate As DateTime, ByVal EndDate As DateTime)
        _Public.CT.frmDataAnalysis.CheckBoxes(False)
        _Public.CT.frmDataAnalysis.Chart.ClearData(ClearDataFlag.Series)
        _Public.CT.frmDataAnalysis.cboSpan.Text = "Double Per Month"
        With _Public.CT.frmDataAnalysis.Chart
            .ClearData(ClearDataFlag.Series)
            .OpenData(COD.Values, 1, 0)
            .ToolBar = True
            .Gallery = Gallery.Bar
            .Chart3D = True
            .PointLabels = True
            .Series(0).Color = Color.FromArgb(255, 170, 110)

            .PointLabelColor = Color.FromArgb(44, 66, 100)
            .Title(0).TextColor = Color.FromArgb(44, 66, 100)
        End With

        With _Public.CT.frmDataAnalysis.Chart.AxisY
            .Title.TextColor = Color.FromArgb(44, 66, 100)
            .ForceZero = True
        End With

        With _Public.CT.frmDataAnalysis.Chart.AxisX
            .Title.TextColor = Color.FromArgb(44, 66, 100)
        End With

        Try
            Dim dteGame As Date
            Dim intTotal As Integer
            Dim intCount As Integer
            Dim intNbrGames As Integer
            Dim strTmp() As String
            Dim intTmp As Integer
            Dim dteTmp As Date

            intNbrGames = 0
            intTotal = 0
            intCount = 0

            _Public.CT.frmDataAnalysis.Chart.Title(0).Text = "Avg Double Per Month"
            _Public.CT.frmDataAnalysis.Chart.AxisY.Title.Text = "Avg Double Per Month"
            _Public.CT.frmDataAnalysis.Chart.AxisX.Title.Text = vbCrLf & "Avg Double Per Month From " & Format(BeginDate, strDateFormat).ToString & " to " & Format(EndDate, strDateFormat).ToString
            _Public.CT.frmDataAnalysis.Chart.AxisY.LabelsFormat.Decimals = 2

            intTotal = 0
            ' Counts in-range rows, both ends included, to size the first dimension of the array.
            For Each lvi As ListViewItem In lvDoubleMonth.Items
                dteGame = Date.Parse(lvi.Text)
                If dteGame >= BeginDate AndAlso dteGame <= EndDate Then
                    intTotal = intTotal + 1
                End If
            Next

            intNbrGames = 0
            intCount = 0
            ' Rows are indexed 0 to intTotal - 1 and columns 0 to 20, so each row has 21 cells,
            ' each a {date text, value text} pair. Two rows in range give 42 cells.
            Dim sngDouble(intTotal - 1, 20)() As String
            Dim objDouble As Array
            objDouble = Array.CreateInstance(GetType(Double()), intTotal, 20)

            For Each lvi As ListViewItem In lvDoubleMonth.Items
                dteGame = Date.Parse(lvi.Text)
                If dteGame >= BeginDate AndAlso dteGame <= EndDate Then
                    ' Reads SubItems 1 through 21 with any "%" trimmed, so each in-range row needs
                    ' at least 22 subitems or SubItems throws.
                    For intTmp = 0 To 20
                        sngDouble.SetValue(New String() {lvi.Text, _
                                            lvi.SubItems(intTmp + 1).Text.TrimEnd(CChar("%"))}, intNbrGames, intTmp)

                    Next
                    intNbrGames = intNbrGames + 1
                End If
            Next


            ' No sort happens here, so bars follow lvDoubleMonth order, row by row: row 0 fills
            ' points 0 to 20 and row 1 fills points 21 to 41.
            For intTmp = 0 To sngDouble.GetUpperBound(0)
                With _Public.CT.frmDataAnalysis.Chart
                    For intCol As Integer = 0 To 20
                        strTmp = sngDouble.GetValue(intTmp, intCol)
                        dteTmp = Date.Parse(strTmp.GetValue(0))
                        .Legend(intCount) = Format(dteTmp, "MMM-yyyy")
                        .Value(0, intCount) = Double.Parse(strTmp.GetValue(1))
                        intCount = intCount + 1
                    Next
                End With
            Next


            _Public.CT.frmDataAnalysis.Chart.CloseData(COD.Values)

        Catch ex As Exception
            ' Unlike DrawGraphPerMonth, a failure here is reported, showing the full exception
            ' text in a message box.
            Dim ErrMsg As String = ex.ToString()
            MessageBox.Show(ErrMsg)
        End Try
    End Sub

End Class
