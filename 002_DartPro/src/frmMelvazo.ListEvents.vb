' Handles list, chart and closing events for the Melvazo's 27 game form, sharing the globals ct,
' ini, strAppPath and strConn with the rest of the program. DrawGraphPerGame copies the lvData
' rows that fall in a date range into string arrays, sorts them with ArrayComparer and writes them
' into the data-analysis chart between OpenData and CloseData. Column clicks change the sorter
' objects' column and order, re-sort the list and save both settings to the ini file. Deletion
' removes each record from the database, lvData and lvDouble, and then reloads the monthly list.
' Closing the form saves column layouts, the grid setting and the dock layout, then releases the
' shared open-form state.
Imports DartPro.Org.Mentalis.Files
Imports System.Data.OleDb
Imports System.Configuration
Imports System.ComponentModel
Imports SoftwareFX.ChartFX.Lite

Partial Public Class frmMelvazo
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    Public Delegate Sub RestoreDelegate()

    ''' <summary>
    ''' Type picks one of four branches; a Type matching none of them opens and closes the chart
    ''' with titles and points left unset. Each branch makes two passes over lvData with the same
    ''' inclusive date test: the first counts the rows, the second fills an array of exactly that
    ''' size. Matching the tests keeps the fill index inside the array.
    ''' </summary>
    Public Sub DrawGraphPerGame(ByVal BeginDate As Date, ByVal EndDate As Date, ByVal Type As String)
        ct.frmDataAnalysis.CheckBoxes(False)

        ct.frmDataAnalysis.Chart.ClearData(ClearDataFlag.AllData)
        ct.frmDataAnalysis.cboSpan.Text = Type

        With ct.frmDataAnalysis.Chart
            .ClearData(ClearDataFlag.AllData)
            ' Opens one series for writing; every Value assignment below must happen before
            ' CloseData at the end of the Try block.
            .OpenData(COD.Values, 1, 0)
            .ToolBar = True
            .Gallery = Gallery.Bar
            .Chart3D = True
            .PointLabels = True
            .Series(0).Color = Color.FromArgb(255, 170, 110)
            .PointLabelColor = Color.FromArgb(44, 66, 100)
            .Title(0).TextColor = Color.FromArgb(44, 66, 100)
        End With

        With ct.frmDataAnalysis.Chart.AxisY
            .Title.TextColor = Color.FromArgb(44, 66, 100)
            .ForceZero = True
        End With

        With ct.frmDataAnalysis.Chart.AxisX
            .Title.TextColor = Color.FromArgb(44, 66, 100)
        End With

        Try
            Dim ix As Integer
            Dim intColumnDataCount As Integer = 0
            Dim intItemCount As Integer = 0
            Dim intMasterCount As Integer = 0

            Select Case Type
                Case "Double Per Game"
                    ct.frmDataAnalysis.Chart.Title(0).Text = "Double Reached Per game"
                    ct.frmDataAnalysis.Chart.AxisY.Title.Text = "Double Reached"
                    ' The leading vbCrLf moves the date-range text onto its own line under the
                    ' axis, and strDateFormat sets how both dates are shown.
                    ct.frmDataAnalysis.Chart.AxisX.Title.Text = vbCrLf & "Double Reached From " & Format(BeginDate, strDateFormat).ToString & " to " & Format(EndDate, strDateFormat).ToString
                    ct.frmDataAnalysis.Chart.AxisY.LabelsFormat.Decimals = 0

                    intColumnDataCount = 0
                    'looping to get total number of games between date selected
                    'so we can setup array
                    Dim dt As Date

                    ' First pass: lvData1.Text must parse as a date, or Date.Parse throws and the
                    ' catch below shows the error.
                    For Each lvData1 As ListViewItem In lvData.Items
                        dt = Date.Parse(lvData1.Text)
                        If dt >= BeginDate Then
                            If dt <= EndDate Then
                                intColumnDataCount = intColumnDataCount + 1
                            End If
                        End If
                    Next

                    intItemCount = 0
                    intMasterCount = 0

                    ' The upper bound is the count minus one. With 3 games in range the array
                    ' holds indexes 0 to 2. With no games it is MasterList(-1), an empty array, so
                    ' the chart loop below never runs.
                    Dim MasterList(intColumnDataCount - 1)() As String

                    For Each lvData1 As ListViewItem In lvData.Items
                        Dim MelvazoDate As Date = Date.Parse(lvData1.Text)
                        If MelvazoDate >= BeginDate Then
                            If MelvazoDate <= EndDate Then
                                ' Each entry is {Tag, date text, column 2 text}, the same integer
                                ' column that MelvazoSorter parses in its Case 2.
                                MasterList.SetValue(New String() {lvData1.Tag, lvData1.Text, lvData1.SubItems(2).Text}, intItemCount)
                                intItemCount = intItemCount + 1
                            End If
                        End If
                    Next
                    ' Sorting a separate array sets the chart order through the comparer, no
                    ' matter how the user has sorted lvData by clicking its columns.
                    Dim Comparer As New ArrayComparer(0, 1)
                    Comparer.OrderOfSort = SortOrder.Ascending
                    Array.Sort(MasterList, Comparer)
                    For ix = 0 To MasterList.GetUpperBound(0)
                        Dim strList As String() = MasterList.GetValue(ix)
                        With ct.frmDataAnalysis.Chart
                            ' The legend shows only month and year, so two games in the same month
                            ' get the same label. intMasterCount always equals ix here.
                            .Legend(intMasterCount) = Format(Date.Parse(strList(1)), "MMM-yyyy")
                            .Value(0, intMasterCount) = Double.Parse(strList(2))
                            intMasterCount = intMasterCount + 1
                        End With
                    Next
                ' Same two-pass pattern as above, but the value comes from column 3, and Tag is
                ' turned into a string with ToString.
                Case "Total Scored Per Game"
                    ct.frmDataAnalysis.Chart.Title(0).Text = "Total Scored Per Game"
                    ct.frmDataAnalysis.Chart.AxisY.Title.Text = "Total Scored"
                    ct.frmDataAnalysis.Chart.AxisX.Title.Text = vbCrLf & "Total Scored Per Game From " & Format(BeginDate, strDateFormat).ToString & " to " & Format(EndDate, strDateFormat).ToString
                    ct.frmDataAnalysis.Chart.AxisY.LabelsFormat.Decimals = 0

                    intColumnDataCount = 0
                    'looping to get total number of games between date selected
                    'so we can setup array
                    Dim dt As Date
                    For Each lvData1 As ListViewItem In lvData.Items
                        dt = Date.Parse(lvData1.Text)
                        If dt >= BeginDate Then
                            If dt <= EndDate Then
                                intColumnDataCount = intColumnDataCount + 1
                            End If
                        End If
                    Next

                    intItemCount = 0
                    intMasterCount = 0
                    ' Sized from the count of the first pass; zero matching games gives an empty
                    ' array and an empty chart.
                    Dim MasterList(intColumnDataCount - 1)() As String

                    For Each lvData1 As ListViewItem In lvData.Items
                        Dim MelvazoDate As Date = Date.Parse(lvData1.Text)
                        If MelvazoDate >= BeginDate Then
                            If MelvazoDate <= EndDate Then
                                MasterList.SetValue(New String() {lvData1.Tag.ToString, lvData1.Text, lvData1.SubItems(3).Text}, intItemCount)
                                intItemCount = intItemCount + 1
                            End If
                        End If
                    Next
                    Dim Comparer As New ArrayComparer(0, 1)
                    Comparer.OrderOfSort = SortOrder.Ascending
                    Array.Sort(MasterList, Comparer)
                    For ix = 0 To MasterList.GetUpperBound(0)
                        Dim strList As String() = MasterList.GetValue(ix)
                        With ct.frmDataAnalysis.Chart
                            .Legend(intMasterCount) = Format(Date.Parse(strList(1)), "MMM-yyyy")
                            .Value(0, intMasterCount) = Double.Parse(strList(2))
                            intMasterCount = intMasterCount + 1
                        End With
                    Next
                ' The percentage column holds text with a trailing percent sign, which has to be
                ' removed before Double.Parse can read it.
                Case "Percentage Per Game"
                    ct.frmDataAnalysis.Chart.Title(0).Text = "Percentage Per Game"
                    ct.frmDataAnalysis.Chart.AxisY.Title.Text = "Percentage"
                    ct.frmDataAnalysis.Chart.AxisX.Title.Text = vbCrLf & "Percentage Per Game From " & Format(BeginDate, strDateFormat).ToString & " to " & Format(EndDate, strDateFormat).ToString
                    ' Two decimals, because percentages are fractional while the other branches
                    ' plot whole numbers.
                    ct.frmDataAnalysis.Chart.AxisY.LabelsFormat.Decimals = 2

                    intColumnDataCount = 0
                    'looping to get total number of games between date selected
                    'so we can setup array
                    Dim dt As Date
                    For Each lvData1 As ListViewItem In lvData.Items
                        dt = Date.Parse(lvData1.Text)
                        If dt >= BeginDate Then
                            If dt <= EndDate Then
                                intColumnDataCount = intColumnDataCount + 1
                            End If
                        End If
                    Next

                    intItemCount = 0
                    intMasterCount = 0
                    Dim MasterList(intColumnDataCount - 1)() As String
                    Dim strPercent As String
                    Dim dblPercent As String

                    For Each lvData1 As ListViewItem In lvData.Items
                        Dim MelvazoDate As Date = Date.Parse(lvData1.Text)
                        If MelvazoDate >= BeginDate Then
                            If MelvazoDate <= EndDate Then
                                ' TrimEnd strips only trailing percent signs. For example "45.5%"
                                ' becomes "45.5", which Double.Parse then reads as 45.5.
                                strPercent = lvData1.SubItems(4).Text.TrimEnd("%"c)
                                MasterList.SetValue(New String() {lvData1.Tag.ToString, lvData1.Text, strPercent}, intItemCount)
                                intItemCount = intItemCount + 1
                            End If
                        End If
                    Next
                    Dim Comparer As New ArrayComparer(0, 1)
                    Comparer.OrderOfSort = SortOrder.Ascending
                    Array.Sort(MasterList, Comparer)
                    For ix = 0 To MasterList.GetUpperBound(0)
                        Dim strList As String() = MasterList.GetValue(ix)
                        dblPercent = strList(2).TrimEnd("%"c)
                        With ct.frmDataAnalysis.Chart
                            .Legend(intMasterCount) = Format(Date.Parse(strList(1)), "MMM-yyyy")
                            .Value(0, intMasterCount) = Double.Parse(dblPercent)
                            intMasterCount = intMasterCount + 1
                        End With
                    Next
                ' Unlike the other branches, the legend here is not a month. It is the column 6
                ' text, and the plotted value is column 3.
                Case "Sec Per Dart Per Game"
                    ct.frmDataAnalysis.Chart.Title(0).Text = "Sec Per Dart Per Game"
                    ct.frmDataAnalysis.Chart.AxisY.Title.Text = "Total Scored"
                    ct.frmDataAnalysis.Chart.AxisX.Title.Text = vbCrLf & "Total Scored In Seconds Per Throw From " & Format(BeginDate, strDateFormat).ToString & " to " & Format(EndDate, strDateFormat).ToString
                    ct.frmDataAnalysis.Chart.AxisY.LabelsFormat.Decimals = 0

                    intColumnDataCount = 0
                    'looping to get total number of games between date selected
                    'so we can setup array
                    Dim dt As Date
                    For Each lvData1 As ListViewItem In lvData.Items
                        dt = Date.Parse(lvData1.Text)
                        If dt >= BeginDate Then
                            If dt <= EndDate Then
                                intColumnDataCount = intColumnDataCount + 1
                            End If
                        End If
                    Next

                    intItemCount = 0
                    intMasterCount = 0
                    Dim MasterList(intColumnDataCount - 1)() As String

                    For Each lvData1 As ListViewItem In lvData.Items
                        Dim MelvazoDate As Date = Date.Parse(lvData1.Text)
                        If MelvazoDate >= BeginDate Then
                            If MelvazoDate <= EndDate Then
                                'by using arraycomparer, we will only need this arraylist to store 
                                'dates and values and arraycomparer will sort it for us
                                MasterList.SetValue(New String() {lvData1.Tag.ToString, lvData1.Text, lvData1.SubItems(3).Text, lvData1.SubItems(6).Text}, intItemCount)
                                intItemCount = intItemCount + 1
                            End If
                        End If
                    Next
                    ' ArrayComparer is built with indexes 3 and 2 rather than 0 and 1, matching
                    ' the four-field entries above.
                    Dim Comparer As New ArrayComparer(3, 2)
                    Comparer.OrderOfSort = SortOrder.Ascending
                    Array.Sort(MasterList, Comparer)
                    For ix = 0 To MasterList.GetUpperBound(0)
                        Dim strList As String() = MasterList.GetValue(ix)
                        With ct.frmDataAnalysis.Chart
                            ' strList(3) is the column 6 text, taken as it is, with no date
                            ' formatting.
                            .Legend(intMasterCount) = strList(3)
                            .Value(0, intMasterCount) = Double.Parse(strList(2))
                            intMasterCount = intMasterCount + 1
                        End With
                    Next
            End Select

            ' Ends the data-writing session that OpenData started; the chart shows the values
            ' written since then.
            ct.frmDataAnalysis.Chart.CloseData(COD.Values)

        Catch ex As Exception
            ' Any failure while filling, such as a row whose text will not parse as a date or
            ' number, ends up here, and the full exception text is shown.
            MessageBox.Show(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Also reached from the toolbar through tbbStatistics_Activate, which calls PerformClick on
    ''' this button.
    ''' </summary>
    Private Sub btnStat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStat.Click

        ShowStats()
    End Sub
    ''' <summary>
    ''' ShowDialog with Me as owner makes the statistics form modal; this call does not return until
    ''' that form closes.
    ''' </summary>
    Public Sub ShowStats()
        Dim f As New frmMelvazoAnalysis

        f.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Delete is enabled only when something is selected at the moment the list gains focus; with
    ''' no selection the buttons keep their current state.
    ''' </summary>
    Private Sub lvData_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvData.GotFocus

        'this is for the delete button on the toolbar and on the popup menu
        If lvData.SelectedItems.Count >= 1 Then
            ct.frmContainer.mnuDelete.Enabled = True
            tbbDelete.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Disables delete only when there is a selection; with none selected the enabled state is left
    ''' as it is.
    ''' </summary>
    Private Sub lvData_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvData.LostFocus

        'this is for the delete button on the toolbar and on the popup menu
        If lvData.SelectedItems.Count >= 1 Then
            ct.frmContainer.mnuDelete.Enabled = False
            tbbDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Clicking the current sort column flips the order, while clicking another column starts it
    ''' ascending. For example, clicking column 4 twice gives ascending and then descending.
    ''' </summary>
    Private Sub lvData_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvData.ColumnClick
        ' The column and order set here must be in place before Sort below, because the sort reads
        ' them for every comparison.
        If e.Column = lvMelvazoSorter.SortColumn Then
            If lvMelvazoSorter.Order = SortOrder.Ascending Then
                lvMelvazoSorter.Order = SortOrder.Descending
            Else
                lvMelvazoSorter.Order = SortOrder.Ascending
            End If
        Else
            lvMelvazoSorter.SortColumn = e.Column
            lvMelvazoSorter.Order = SortOrder.Ascending
        End If
        'perform the sort with these new sort options
        Me.lvData.Sort()

        'save the sort column & order
        ini.Write("Melvazo", "MelvazoDataBaseColumn", e.Column)
        ' The column and order are written to the "Melvazo" section after sorting, so the next load
        ' can restore them.
        ini.Write("Melvazo", "MelvazoDataBaseSortOrder", lvMelvazoSorter.Order)
    End Sub
    ''' <summary>
    ''' Same toggle as lvData_ColumnClick, but for the monthly list, with its own sorter and its own
    ''' ini keys, so the two lists keep separate sort settings.
    ''' </summary>
    Private Sub lvMonthly_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvMonthly.ColumnClick
        If e.Column = lvMelvazoMonthSorter.SortColumn Then
            If lvMelvazoMonthSorter.Order = SortOrder.Ascending Then
                lvMelvazoMonthSorter.Order = SortOrder.Descending
            Else
                lvMelvazoMonthSorter.Order = SortOrder.Ascending
            End If
        Else
            lvMelvazoMonthSorter.SortColumn = e.Column
            lvMelvazoMonthSorter.Order = SortOrder.Ascending
        End If
        'perform the sort with these new sort options
        Me.lvMonthly.Sort()

        'save the sort column & order
        ini.Write("Melvazo", "MelvazoMonthColumn", e.Column)
        ' Saved after the sort, so the stored order is the one now shown.
        ini.Write("Melvazo", "MelvazoMonthSortOrder", lvMelvazoMonthSorter.Order)
    End Sub
    ''' <summary>
    ''' The shared count of open forms is decremented here. At zero, blNoOpenForms is set. The
    ''' launch button and menu are re-enabled and "Melvazo's 27" is removed from the game list.
    ''' </summary>
    Private Sub frmMelvazo_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Several game forms share this counter, so the flag is set only when the last form
        ' closes.
        intGetOpenForms = intGetOpenForms - 1
        If intGetOpenForms = 0 Then
            blNoOpenForms = True
        Else : blNoOpenForms = False
        End If
        blfrmMelvazo = False
        ct.frmContainer.btnMelvazo.Enabled = True
        ct.frmContainer.mnuMelvazo.Enabled = True

        ' Removes the entry by its text; if no item has that text, nothing is removed.
        ct.frmContainer.cboGames.Items.Remove("Melvazo's 27")
    End Sub
    ''' <summary>
    ''' Runs before the form goes away, while lvData, lvMonthly and the dock manager can still be
    ''' read.
    ''' </summary>
    Private Sub frmMelvazo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' The two lists are saved to different files, so each one restores its own column layout.
        SaveColumnData(lvData, strAppPath + "\Data\MelvazoDataBaseN.config")
        SaveColumnData(lvMonthly, strAppPath + "\Data\MelvazoMonthlyN.config")

        'save the gridline setting
        ini.Write("Melvazo", "Grid", lvData.GridLines)

        'Save dock settings
        Try
            Dim s As String
            Dim xDocument As New Xml.XmlDocument
            ' Passing the layout string through LoadXml means only text that parses as XML gets
            ' written to the file. Any failure in getting, parsing or saving is caught and
            ' ignored, so the form still closes.
            s = SandDockManager1.GetLayout
            xDocument.LoadXml(s)
            xDocument.Save(strAppPath + "\Data\VDockMelvazo.xml")
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' A new connection refills the whole of tblMelvazo, so Rows.Find and Update work on the current
    ''' rows. The command builder generates the DELETE from the SELECT.
    ''' </summary>
    Public Sub Delete_Clicked()

        ' Any failure, including a database error during Update, is shown in a message box; the
        ' Using block still closes the connection.
        Try
            'cnDelete will be different from what we use to populate the listviews
            'that is because we will need to requery it again. Now by calling it again,
            'we will get all the most current records
            Using cnDelete As New OleDbConnection(strConn)
            ' A connection of its own, disposed when the Using block ends, so the adapter's Fill
            ' and Update work on the table as it is now.
            cnDelete.Open()
            Dim tblMelvazoTable As New DataTable("tblMelvazo")
            Dim dadMelvazoAdapter As New OleDbDataAdapter("SELECT * FROM tblMelvazo", cnDelete)
            ' The builder must exist before Update is called, because it supplies the DELETE
            ' command from the SELECT text.
            Dim lvcDataBaseCommands As New OleDbCommandBuilder(dadMelvazoAdapter)
            dadMelvazoAdapter.Fill(tblMelvazoTable)


            Dim strPrimaryKey As String
            Dim dsMelvazoSet As New DataSet
            dsMelvazoSet.Tables.Add(tblMelvazoTable)

            'create array for primay key(pk)
            Dim aryPrimaryKeys(1) As DataColumn
            ' The first column of tblMelvazo is the key matched against each list item's Tag.
            aryPrimaryKeys(0) = tblMelvazoTable.Columns(0)
            'add the pk so we can search for it
            tblMelvazoTable.PrimaryKey = aryPrimaryKeys

            'for now, we will declare primary key as tag
            'when we add an item
            Select Case lvData.SelectedItems.Count
                Case 1

                    ' Tag holds the record key; Rows.Find needs the PrimaryKey set above to look
                    ' it up.
                    strPrimaryKey = lvData.SelectedItems(0).Tag
                    Dim Result As Integer = MessageBox.Show("Delete this row?", "Confirm Deletion", _
                    MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    If Result = DialogResult.OK Then
                        Dim drMelvazoRow As DataRow = tblMelvazoTable.Rows.Find(strPrimaryKey)
                        drMelvazoRow.Delete()
                        ' With one row selected, the database is updated right after the row is
                        ' marked deleted, and before the list item is removed.
                        dadMelvazoAdapter.Update(tblMelvazoTable)
                        lvData.Items.Remove(lvData.SelectedItems(0))

                        ' lvDouble holds items with the same Tag, so the matching item is removed
                        ' there too. Exit For stops after the first match.
                        For Each lv As ListViewItem In lvDouble.Items
                            If lv.Tag = strPrimaryKey Then
                                lv.Remove()
                                Exit For
                            End If
                        Next

                        'this is a fix for the lagging delete button
                        If lvData.Items.Count Then lvData.Items(0).Focused = True
                    End If
                    ' Runs whether or not the deletion was confirmed, since it sits outside the OK
                    ' check.
                    LoadMonthly()
                ' With no rows selected neither case applies, and only the Refresh below runs.
                Case Is > 1

                    Dim Result As Integer = MessageBox.Show("Delete these rows?", "Confirm Deletion", _
                    MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    If Result = DialogResult.OK Then
                        Dim intCount As Integer = 0
                        ' The loop runs backwards so that RemoveAt does not shift items not yet
                        ' visited. For example, with indexes 1 and 3 selected out of 0 to 4, index
                        ' 3 goes first, and index 1 is still at index 1.
                        For intCount = lvData.Items.Count - 1 To 0 Step -1
                            If lvData.Items(intCount).Selected = True Then
                                strPrimaryKey = lvData.Items(intCount).Tag
                                Dim drMelvazoRow2 As DataRow = tblMelvazoTable.Rows.Find(strPrimaryKey)
                                drMelvazoRow2.Delete()
                                ' Each row is removed from the list by index, while the DataRow is
                                ' only marked deleted and waits for the single Update below.
                                lvData.Items.RemoveAt(intCount)
                                For Each lv1 As ListViewItem In lvDouble.Items
                                    If lv1.Tag = strPrimaryKey Then
                                        lv1.Remove()
                                        Exit For
                                    End If
                                Next
                            End If
                        Next
                        'fix the lag
                        If lvData.Items.Count Then lvData.Items(0).Focused = True
                        ' One Update sends every marked deletion at once, after all the rows have
                        ' been processed.
                        dadMelvazoAdapter.Update(tblMelvazoTable)
                    End If
                    LoadMonthly()
            End Select

            Me.Refresh()
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try


    End Sub
    Private Sub lvData_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvData.KeyDown
        ' Ctrl+A selects every item in lvData, one item at a time.
        If e.KeyCode = Windows.Forms.Keys.A And e.Control Then
            For Each lv As ListViewItem In lvData.Items
                lv.Selected = True
            Next
        End If

    End Sub
    ''' <summary>
    ''' Handled on KeyUp, so the delete runs once per key press.
    ''' </summary>
    Private Sub lvData_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvData.KeyUp
        If e.KeyCode = Windows.Forms.Keys.Delete Then
            Delete_Clicked()
        End If
    End Sub
    ''' <summary>
    ''' Only a right-click that lands on an item is handled. GetItemAt returns Nothing over empty
    ''' space, and nothing happens then.
    ''' </summary>
    Private Sub lvData_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvData.MouseDown
        Dim SelectedItem As ListViewItem = lvData.GetItemAt(e.X, e.Y)
        If e.Button = MouseButtons.Right AndAlso Not SelectedItem Is Nothing Then
            'we also have to check the OS
            'for some reason, winows 95/98 still won't handle the right-clicking
            If GetOS() < 5 Then
                lvData.Focus()
                SelectedItem.Selected = True
                SelectedItem.Focused = True
                Me.ctmDataBase.Show(Me.lvData, New Point(e.X, e.Y))
            End If

        End If
    End Sub
    ''' <summary>
    ''' Keeps the menu check mark and the list's grid lines in step; frmMelvazo_Closing saves the
    ''' grid setting under the "Grid" key.
    ''' </summary>
    Private Sub cmGridLines_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmGridLines.Activate
        cmGridLines.Checked = Not cmGridLines.Checked
        lvData.GridLines = Not lvData.GridLines
    End Sub
    Private Sub cmDelete_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmDelete.Activate
        Delete_Clicked()
    End Sub
    Private Sub cmColumnOrder_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmColumnOrder.Activate
        ' The restore reads ResMelvazoDataBaseN.config, not the MelvazoDataBaseN.config file written when
        ' the form closes.
        RestoreColumnData(lvData, strAppPath + "\Data\ResMelvazoDataBaseN.config")

    End Sub
    ''' <summary>
    ''' The export and chart menu items just call helpers of the form.
    ''' </summary>
    Private Sub cmHTML_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmHTML.Activate

        ExportToHTML()
    End Sub
    Private Sub cmExcel_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmExcel.Activate

        ExportToExcel()
    End Sub
    Private Sub cmChart_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmChart.Activate
        Chart_Clicked()
    End Sub
    ''' <summary>
    ''' This button runs SetNewGameButtons, not Delete_Clicked. Deletion is reached through the
    ''' Delete key and cmDelete.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        SetNewGameButtons()
    End Sub
    ''' <summary>
    ''' PerformClick sends the toolbar action through btnStat_Click, so both paths open the
    ''' statistics form the same way.
    ''' </summary>
    Private Sub tbbStatistics_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbbStatistics.Activate
        btnStat.PerformClick()
    End Sub

End Class
