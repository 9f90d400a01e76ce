' Exports the rows of the lvDatabase list view to an HTML table or a comma-separated file, charts
' one player's MPR from DsLCricket1.tblCricket, keeps the expando panels sized to their tab page,
' and enables the delete commands when list items are selected. Chart_Clicked stores the typed
' name in strName. ShowChart and DrawGraph both read strName later, so the name must be set before
' either runs. DrawGraph receives one of the two span strings that ShowChart loads into the
' dialog's cboSpan, and picks how to fill the chart from that string. LCricketSorter is a separate
' IComparer that orders list view items by one column, parsing each value according to that
' column's index.
Imports System.io
Imports SoftwareFX.ChartFX.Lite

Partial Public Class frmCricketL
    Inherits System.Windows.Forms.Form

    '=================================================
    '= Variables that aid form functionality         =
    '=================================================
   
    '=================================================
    '= Name that player want's a chart for           =
    '=================================================

    Public Delegate Sub RestoreDelegate()

    '=================================================
    '= Exports the data in "lvDatabase" to the a HTML file    =
    '=================================================
    Public Sub ExportToHTML()

        ' The cursor is reset after the Try block, so it returns to normal whether the export
        ' succeeds, is cancelled or fails.
        Me.Cursor = Cursors.WaitCursor
        Dim SW As StreamWriter = Nothing
        Try
            Dim dialog As New SaveFileDialog
            dialog.DefaultExt = "html"
            dialog.Filter = "html files|*.html"
            dialog.Title = "Save database to HTML"
            dialog.RestoreDirectory = True
            If dialog.ShowDialog() = DialogResult.OK Then
                ' FileMode.Create overwrites an existing file of the same name instead of
                ' appending to it.
                Dim fs As New FileStream(dialog.FileName, FileMode.Create)
                SW = New StreamWriter(fs)

                SW.Write("<html>")
                SW.Write("<head>")
                SW.Write("<title>Database</title>")
                SW.Write("</head>")
                SW.Write("<body>")
                SW.Write("<div align='center'><h1>My MultiPlayer Cricket Database<br></h1></div>")
                ' A one-pixel outer table with a grey background holds an inner white table, so
                ' the grey shows as a border around the grid.
                SW.Write("<table width='90%' border='0' align='center' cellpadding='1' cellspacing='0' bgcolor='#AFB5BD'>")
                SW.Write("<tr>")
                SW.Write("<td><table width='100%' border='0' cellpadding='0' bgcolor='#FFFFFF'>")
                SW.Write("<tr bgcolor='#F7F7F8'>")

                ' The header row takes the visible column captions in the list view's column
                ' order.
                For Each Column As ColumnHeader In lvDatabase.Columns
                    SW.Write("<td><strong><font face='Verdana' size='2' bgcolor='#F7F7F8'>" + Column.Text)
                    SW.Write("</font></strong></td>")
                Next

                SW.Write("</tr>")

                For Each Item As ListViewItem In lvDatabase.Items
                    SW.Write("<tr>")
                    ' Cells are looked up by each column's Index into SubItems, so every item
                    ' needs at least as many subitems as there are columns. If an item has fewer,
                    ' the lookup throws and the error message below is shown.
                    For Each Column As ColumnHeader In lvDatabase.Columns
                        SW.Write("<td>")
                        SW.Write(Item.SubItems(Column.Index).Text)
                        SW.Write("</td>")
                    Next
                Next

                SW.Write("<tr bgcolor='#F7F7F8'>")
                SW.Write("<td colspan='28'><div align ='right'><font color='#AFB5BD' size='2'>Northwind Software 2005</font></div></td></tr>")
                SW.Write("</table>")
                SW.Write("</table>")
                SW.Write("</html>")
                ' The writer is closed here and again in Finally. Closing an already-closed
                ' StreamWriter has no further effect, so the second call only matters when an
                ' exception skipped this line.
                SW.Close()
            End If
        Catch ex As Exception
            ' Every exception, whether from the dialog, the file or the list view, ends in this
            ' single generic message.
            MessageBox.Show("Sorry, but due to an unknown error DartPro could not export your Database to HTML." _
                            , "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SW IsNot Nothing Then SW.Close()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    '=================================================
    '= Exports the data in "lvDatabase" to the an Excel file    =
    '=================================================
    Public Sub ExportToExcel()

        Me.Cursor = Cursors.WaitCursor
        Dim SW As StreamWriter = Nothing
        Try
            Dim i As Integer = 0
            Dim Dialog As New SaveFileDialog
            ' ExcelStrings starts as Nothing, and VB's & treats Nothing as an empty string, so the
            ' first concatenation needs no initialisation.
            Dim ExcelStrings As String
            Dialog.DefaultExt = "csv"
            Dialog.Filter = "csv files|*.csv"
            Dialog.Title = "Save database to Excel"
            Dialog.RestoreDirectory = True
            If Dialog.ShowDialog() = DialogResult.OK Then
                ' Passing False as the append flag makes the writer replace any existing file.
                SW = New StreamWriter(Dialog.FileName, False)

                For Each Column As ColumnHeader In lvDatabase.Columns
                    ExcelStrings = ExcelStrings & Column.Text & ","
                Next

                ' TrimEnd removes every trailing comma, not just one. For example,
                ' "Date,Player1,Score," becomes "Date,Player1,Score", and a row ending in empty
                ' cells, such as "a,b,,", also loses those empty cells, giving "a,b".
                SW.WriteLine( _
                    ExcelStrings.TrimEnd( _
                        CChar(","))) 'Remove last comma

                For Each Item As ListViewItem In lvDatabase.Items
                    ExcelStrings = ""
                    For Each Column As ColumnHeader In lvDatabase.Columns
                        ' The header line above lists every column caption, while data rows leave
                        ' out any column whose caption is exactly "ID".
                        If Not Column.Text = "ID" Then ExcelStrings = ExcelStrings & Item.SubItems(Column.Index).Text & ","
                    Next
                    SW.WriteLine(ExcelStrings.TrimEnd(CChar(",")))
                Next

                SW.Close()

            End If
        Catch ex As Exception
            MessageBox.Show("Sorry, but due to an unknown error DartPro could not export your Database to Excel." _
                            , "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SW IsNot Nothing Then SW.Close()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    '=================================================
    '= Shows a chart for the a specified player      =
    '=================================================
    Private Sub cmChart_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmChart.Activate
        ' The context-menu command and any other caller share the same prompt-and-validate path in
        ' Chart_Clicked.
        Chart_Clicked()
    End Sub

    Public Sub Chart_Clicked()

        ' InputBox returns an empty string when the user cancels, so cancelling falls into the "no
        ' name" message below.
        strName = InputBox("Specify a name of a player who's chart you'd like to see." _
                                        , "Name that player")

        If strName.Length = 0 Then
            MessageBox.Show("DartPro can't show you a chart because you didn't provide a name!" _
                            , "DartPro Information")
        Else
            ' ShowChart is reached only for a non-empty name that appears in at least one row, so
            ' DrawGraph later finds at least one match for strName.
            If DoesPlayerExists(strName) = False Then
                MessageBox.Show( _
                    "The Name you provided wasn't found in the database." & vbNewLine & _
                    "Make sure you spelled the name correctly, and that the casing is correct" _
                      , "DartPro Information")
            Else
                ShowChart()
            End If
        End If
    End Sub

    '=================================================
    '= Checks wether a player's name is found in     =
    '= the database.                                 =
    '=================================================
    Public Function DoesPlayerExists(ByVal Name As String) As Boolean
        ' Columns 4 and 7 hold the two player names, the same positions DrawGraph reads. When no
        ' row matches, the loop ends and the function returns the Boolean default of False.
        For Each row As DataRow In DsLCricket1.tblCricket.Rows
            If row(4) = Name Or row(7) = Name Then Return True
        Next
    End Function

    '=================================================
    '= Shows a chart from the frmDataAnalysis form   =
    '=================================================
    Public Sub ShowChart()
        Dim frm As New frmDataAnalysis

        ' strName must already hold the player from Chart_Clicked, because it is used here for the
        ' caption and by DrawGraph for the query.
        frm.Text = "Charts For " & strName
        frm.cboSpan.Items.Clear()

        ' These two strings must match DrawGraph's Case labels exactly. Any other Unit text leaves
        ' the chart cleared and unfilled.
        Dim ComboItems() As String = New String() _
        {"MPR Per Game", _
        "MPR Per Month"}

        frm.cboSpan.Items.AddRange(ComboItems)
        ' The dialog is shown modally, so this method returns only after the analysis form is
        ' closed.
        frm.ShowDialog(Me)

    End Sub

    '=================================================
    '= Draws a chart with data in the database       =
    '=================================================
    Public Sub DrawGraph(ByVal BeginDate As DateTime, ByVal EndDate As DateTime, ByVal Unit As String)
        Dim DataRows() As DataRow
        ' Single quotes in the name are doubled so the DataTable filter stays a valid string
        ' literal. For example, O'Neil becomes Player1 = 'O''Neil' OR Player2 = 'O''Neil'.
        Dim strQuery As String = "Player1 = '" & Replace(strName, "'", "''") & "' OR Player2 = '" & Replace(strName, "'", "''") & "'"
        ' Rows are sorted by Date ascending. The monthly case depends on this, because it detects
        ' a month boundary only by comparing each row with the next one.
        DataRows = DsLCricket1.tblCricket.Select(strQuery, "Date ASC")

        CT.frmDataAnalysis.CheckBoxes(False)
        CT.frmDataAnalysis.Chart.ClearData(CType(67108864, ClearDataFlag))
        ' Setting the combo text keeps the displayed span in step with the unit being drawn.
        CT.frmDataAnalysis.cboSpan.Text = Unit

        Select Case Unit

                '=================================================
                '= Case MPR per game, show every MPR played and  =
                '= filter depending on the date                  =
                '=================================================
            Case "MPR Per Game"

                With CT.frmDataAnalysis.Chart
                    ' One series is opened. Values and legends are assigned only between this
                    ' OpenData and the CloseData that ends the case.
                    .OpenData(COD.Values, 1, 0)
                    .ToolBar = True
                    .Chart3D = False
                    .Series(0).Color = Color.FromArgb(255, 170, 110)
                    .PointLabelColor = Color.FromArgb(44, 66, 100)
                    .Title(0).TextColor = Color.FromArgb(44, 66, 100)
                    .Title(0).Text = "Local Cricket MPR Per Game Through Time"
                End With

                With CT.frmDataAnalysis.Chart.AxisY
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = "MPR"
                    .LabelsFormat.Decimals = 2
                    .ForceZero = True
                End With

                With CT.frmDataAnalysis.Chart.AxisX
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = vbNewLine & _
                    "Local Cricket MPR From " & _
                    Format(BeginDate, strDateFormat).ToString _
                    & " to " & Format(EndDate, strDateFormat).ToString
                End With


                ' GraphCounter is the next point index. It advances only for rows that fall inside
                ' the date range and belong to the player, so the points stay contiguous.
                Dim GraphCounter As Integer = 0

                For Each Row As DataRow In DataRows

                    ' The date is parsed from column 1's text. "Case BeginDate To EndDate" is an
                    ' inclusive range test, so games on either boundary date are plotted.
                    Select Case DateTime.Parse(CStr(Row(1)))
                        Case BeginDate To EndDate
                            ' Column 5 holds the value plotted for the player in the Player1 slot,
                            ' and column 8 holds it for the Player2 slot.
                            If Row(4) = strName Then 'if player is on the left side in the db, it hasto be player1

                                CT.frmDataAnalysis.Chart.Value(0, GraphCounter) = Row(5)
                                CT.frmDataAnalysis.Chart.Legend(GraphCounter) = CStr(DateTime.Parse(Row(1)))
                                GraphCounter = GraphCounter + 1
                            ElseIf Row(7) = strName Then ' if it's in the right it hasto be player2
                                CT.frmDataAnalysis.Chart.Value(0, GraphCounter) = Row(8)
                                CT.frmDataAnalysis.Chart.Legend(GraphCounter) = CStr(DateTime.Parse(Row(1)))
                                GraphCounter = GraphCounter + 1
                            End If
                    End Select
                Next
                CT.frmDataAnalysis.Chart.CloseData(COD.Values)

                '=================================================
                '= Case MPR per month, show every MPR per month  =
                '= filter depending on the date                  =
                '=================================================
            Case "MPR Per Month"

                With CT.frmDataAnalysis.Chart
                    .OpenData(COD.Values, 1, 0)
                    .ToolBar = True
                    .Border = True
                    .BorderColor = Color.FromArgb(44, 66, 100)
                    .Series(0).Color = Color.FromArgb(255, 170, 110)
                    .PointLabelColor = Color.FromArgb(44, 66, 100)
                    .Title(0).TextColor = Color.FromArgb(44, 66, 100)
                    .Title(0).Text = "Player MPR Per Month"
                End With

                With CT.frmDataAnalysis.Chart.AxisY
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = "MPR"
                    .LabelsFormat.Decimals = 2
                    .ForceZero = True
                End With

                With CT.frmDataAnalysis.Chart.AxisX
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = vbNewLine & _
                    "Monthly MPR From " & _
                    Format(BeginDate, strDateFormat).ToString _
                    & " to " & Format(EndDate, strDateFormat).ToString

                End With

                ' GameCounter and MonthCounter accumulate the games and the MPR total of the month
                ' being read. DateSwitch holds that month's number, and Counter is the current
                ' row's position in DataRows.
                Dim GameCounter As Integer = 0
                Dim MonthCounter As Double = 0
                Dim DateSwitch As Integer = 0
                Dim UpperBounds As Integer = DataRows.GetUpperBound(0)
                Dim GraphCounter As Integer = 0
                Dim Counter As Integer = 0

                For Each Row As DataRow In DataRows
                    Dim Date1 As DateTime = Date.Parse(Row(1))
                    DateSwitch = Date1.Month '09 / 02 - 2005 

                    ' This is true for every row except the last one, since Counter + 1 <
                    ' UpperBounds + 1 reduces to Counter < UpperBounds.
                    If Counter + 1 < UpperBounds + 1 Then

                        Dim NextRow As DataRow = CType(DataRows.GetValue(Counter + 1), DataRow)
                        Dim Date2 As DateTime = DateTime.Parse(CStr(NextRow(1)))
                        Dim NextDateSwitch As Integer = Date2.Month ' 10 / 02 - 2005

                        ' A month closes when the next row differs in month or in year, so January
                        ' 2005 and January 2006 stay separate points.
                        If Not NextDateSwitch = DateSwitch Or Not Date2.Year = Date1.Year Then

                            ' The closing row is counted here before the average is taken. Trace
                            ' with rows Jan 2.0, Jan 3.0 and Feb 4.0: the first Jan row only
                            ' accumulates, giving total 2 over 1 game. The second Jan row closes
                            ' the month with total 5 over 2 games, so it plots 2.5 labelled "01 -
                            ' yyyy" and then resets.
                            GameCounter = GameCounter + 1

                            '=================================================
                            '= if Playerposition is in the left it is        =
                            '= player1                                       =
                            '=================================================
                            If Row(4) = strName Then
                                MonthCounter = MonthCounter + Row(5)

                                ' The point is the average MPR of the month, total divided by
                                ' games, and its legend shows the month and year of the closing
                                ' row.
                                CT.frmDataAnalysis.Chart.Value(0, GraphCounter) = CDbl(MonthCounter / GameCounter)
                                CT.frmDataAnalysis.Chart.Legend(GraphCounter) = Format(Date1, "MM - yyyy")
                                GraphCounter = GraphCounter + 1
                            ElseIf Row(7) = strName Then

                                MonthCounter = MonthCounter + Row(8)

                                CT.frmDataAnalysis.Chart.Value(0, GraphCounter) = CDbl(MonthCounter / GameCounter)
                                CT.frmDataAnalysis.Chart.Legend(GraphCounter) = Format(Date1, "MM - yyyy")
                                GraphCounter = GraphCounter + 1
                            End If

                            ' Both counters are cleared so the next month starts from zero.
                            GameCounter = 0
                            MonthCounter = 0

                        Else
                            If Row(4) = strName Then
                                MonthCounter = MonthCounter + Row(5)
                            ElseIf Row(7) = strName Then
                                MonthCounter = MonthCounter + Row(8)
                            End If

                            GameCounter = GameCounter + 1

                        End If
                    Else
                        ' The last row always closes the final month. In the trace, the Feb row
                        ' gives total 4 over 1 game and plots 4.0.
                        GameCounter = GameCounter + 1
                        If Row(4) = strName Then
                            MonthCounter = MonthCounter + Row(5)

                            CT.frmDataAnalysis.Chart.Value(0, GraphCounter) = CDbl(MonthCounter / GameCounter)
                            CT.frmDataAnalysis.Chart.Legend(GraphCounter) = Format(Date1, "MM - yyyy")
                            GraphCounter = GraphCounter + 1
                        ElseIf Row(7) = strName Then

                            MonthCounter = MonthCounter + Row(8)

                            CT.frmDataAnalysis.Chart.Value(0, GraphCounter) = CDbl(MonthCounter / GameCounter)
                            CT.frmDataAnalysis.Chart.Legend(GraphCounter) = Format(Date1, "MM - yyyy")
                            GraphCounter = GraphCounter + 1
                        End If
                    End If
                    Counter = Counter + 1
                Next
                CT.frmDataAnalysis.Chart.CloseData(COD.Values)
        End Select

    End Sub

    '=================================================
    '= Resizes the "Expando" when window is resized  =
    '=================================================
    Private Sub tpDatabase_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpDatabase.Resize
        Try
            ' Below 170 pixels the height is left alone, which avoids a zero or negative
            ' ExpandedHeight. For example, a 500-pixel tab with a 69-pixel filter panel gives 500
            ' - (69 + 36) = 395.
            If Me.tpDatabase.Height > 170 Then
                Me.epDatabase.ExpandedHeight = Me.tpDatabase.Height - (Me.epFilter.Height + 36)
                Me.epDatabase.PerformLayout()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fixed offsets replace the filter panel's measured height. A 500-pixel tab gives 441 when the
    ''' filter collapses and 395 when it expands.
    ''' </summary>
    Private Sub epFilter_StateChanged(ByVal sender As Object, ByVal e As XPExplorerBar.ExpandoEventArgs) Handles epFilter.StateChanged
        Try
            If Me.tpDatabase.Height > 170 Then
                If e.Collapsed Then
                    Me.epDatabase.ExpandedHeight = Me.tpDatabase.Height - 59
                Else
                    Me.epDatabase.ExpandedHeight = Me.tpDatabase.Height - 105
                End If
            End If
        Catch

        End Try
    End Sub

    Private Sub lvDataBase_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.GotFocus
        '=================================================
        '= If you want to delete from the listview,      =
        '= "delete-menu" and toolbar must be activated   =
        '=================================================
        If Me.lvDatabase.SelectedItems.Count >= 1 Then
            CT.frmContainer.mnuDelete.Enabled = True
            Me.tbbDelete.Enabled = True
        End If
    End Sub

    Private Sub lvDataBase_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.LostFocus
        ' Commands are disabled only while a selection exists. With nothing selected, they keep
        ' whatever state they already had.
        If Me.lvDatabase.SelectedItems.Count >= 1 Then
            CT.frmContainer.mnuDelete.Enabled = False
            Me.tbbDelete.Enabled = False
        End If
    End Sub
End Class

''' <summary>
''' Set as a list view's item sorter. SortColumn and Order choose the column and direction, and both
''' must be set before sorting.
''' </summary>
Public Class LCricketSorter
    Implements System.Collections.IComparer
    '=================================================
    '= this class is used to sort the listview       =
    '= after its items
    '=================================================
    Public Sub New()
        ' Initialize the column to '0'.
        ColumnToSort = 0
        ' Initialize the sort order to 'none'.
        OrderOfSort = SortOrder.None
        ' Initialize the CaseInsensitiveComparer object.
        ObjectCompare = New CaseInsensitiveComparer()
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim compareResult As Integer
        Dim ListviewX As ListViewItem
        Dim ListviewY As ListViewItem

        ' Cast the objects to be compared to ListViewItem objects.
        ListviewX = CType(x, ListViewItem)
        ListviewY = CType(y, ListViewItem)

        ' Each column index has its own parse rule, and any index not listed leaves compareResult
        ' at 0. Non-numeric or non-date text in a parsed column makes Parse throw.
        Select Case Me.ColumnToSort
            Case 0 ' ID 
                ' Column 0 is compared by the item's Tag rather than its displayed text. The Tag
                ' must hold an integer string.
                compareResult = ObjectCompare.Compare( _
                    Int32.Parse(CStr(ListviewX.Tag)) _
                    , Int32.Parse(CStr(ListviewY.Tag)))
            Case 9 ' ID 
                compareResult = ObjectCompare.Compare( _
                    Int32.Parse(ListviewX.SubItems(ColumnToSort).Text) _
                    , Int32.Parse(ListviewY.SubItems(ColumnToSort).Text))
            Case 1 ' Date
                ' Dates are compared as DateTime values, so "02/10/2005" sorts after "09/02/2005"
                ' regardless of their text order.
                compareResult = DateTime.Compare(DateTime.Parse( _
                                                 ListviewX.SubItems(ColumnToSort).Text), DateTime.Parse _
                                                 (ListviewY.SubItems(ColumnToSort).Text))

            Case 2, 3, 6 'Players
                ' These are text columns, so the comparison ignores case and "bob" equals "Bob".
                compareResult = ObjectCompare.Compare(ListviewX.SubItems(ColumnToSort).Text, ListviewY.SubItems(ColumnToSort).Text)

            Case 4, 5, 7, 8 'Scores, MPR, coins and difference
                ' Numeric columns are parsed as Double so that 10 sorts after 9, which a plain
                ' text comparison would reverse.
                compareResult = ObjectCompare.Compare(Double.Parse(ListviewX.SubItems(ColumnToSort).Text), Double.Parse(ListviewY.SubItems(ColumnToSort).Text))
        End Select

        ' Descending negates the result of the comparison. SortOrder.None returns 0 for every
        ' pair, so every item compares as equal.
        If OrderOfSort = SortOrder.Ascending Then Return compareResult
        If OrderOfSort = SortOrder.Descending Then Return (-compareResult)
        Return 0

    End Function

    ''' <summary>
    ''' The fields are Friend, so code in the same assembly can set them directly as well as through
    ''' SortColumn and Order.
    ''' </summary>
    Friend ObjectCompare As System.Collections.CaseInsensitiveComparer
    Friend ColumnToSort As Integer
    Friend OrderOfSort As SortOrder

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
