' Handles the 501 game form's user events and its two exports, which write the database list view
' out as an HTML table or a comma-separated file and skip the column headed "ID". Button clicks
' pass on to Submit, Cancel, Save and DeleteRecord, so the logic of those actions lives outside
' these handlers. Column clicks on the three list views update their sorter objects, re-sort, and
' write the chosen column and order to the ini store. Deleting rows updates the dataset, the
' database, the list view, the record count, the history dataset and the monthly averages, in that
' order. Closing the form writes pending changes and saves the column and dock layouts.
Imports System.IO
Imports System.Xml
Partial Public Class frm501
    Inherits System.Windows.Forms.Form
#Region " Export to HTML / EXCEL "
    ''' <summary>
    ''' Asks for a target file, then writes the list view as nested HTML tables: a header row from
    ''' every non-ID column, then one row per item holding the matching cells. Cancelling the dialog
    ''' writes nothing. Any exception shows an error box instead of propagating, and the Finally
    ''' block releases the writer and stream either way.
    ''' </summary>
    Public Sub ExportToHTML()
        ' The cursor is put back at the end of the method. Every exception is caught, so that line
        ' is reached after success, cancel or failure alike.
        Me.Cursor = Cursors.WaitCursor
        Dim objSave As New SaveFileDialog
        Dim objFile As FileStream
        Dim objWriter As StreamWriter
        Dim objColumn As ColumnHeader
        Dim objItem As ListViewItem
        Dim objSubItem As ColumnHeader
        Try
            With objSave
                ' RestoreDirectory makes the dialog put the process's current directory back after
                ' the user browses elsewhere.
                .DefaultExt = "html"
                .Filter = "html files|*.html"
                .Title = "Save database to HTML"
                .RestoreDirectory = True
            End With

            If objSave.ShowDialog = DialogResult.OK Then
                ' FileMode.Create truncates an existing file of the same name instead of appending
                ' to it.
                objFile = New FileStream(objSave.FileName, FileMode.Create)
                objWriter = New StreamWriter(objFile)

                With objWriter
                    .Write("<html>")
                    .Write("<head>")
                    .Write("<title>Database</title>")
                    .Write("</head>")
                    .Write("<body>")
                    .Write("<div align='center'><h1>My 501 Database<br></h1></div>")
                    .Write("<table width='90%' border='0' align='center' cellpadding='1' cellspacing='0' bgcolor='#AFB5BD'>")
                    .Write("<tr>")
                    .Write("<td><table width='100%' border='0' cellpadding='0' bgcolor='#FFFFFF'>")
                    .Write("<tr bgcolor='#F7F7F8'>")
                    For Each objColumn In lvDatabase.Columns
                        ' The ID column is matched by its header text, not its position, so the
                        ' same test is repeated for every data row to keep the cells aligned with
                        ' the headers.
                        If objColumn.Text = "ID" Then
                        Else
                            .Write("<td><strong><font face='Verdana' size='2' bgcolor='#F7F7F8'>" & objColumn.Text)
                            .Write("</font></strong></td>")
                        End If
                    Next
                    .Write("</tr>")
                    'Write Items/SubItems

                    For Each objItem In lvDatabase.Items
                        'Write the information for an item in an HTML table
                        .Write("<tr>")
                        For Each objSubItem In lvDatabase.Columns
                            If objSubItem.Text = "ID" Then
                            Else
                                .Write("<td>")
                                ' The cell is looked up by the column's Index, so every value
                                ' lands under its own header. Index 0 is the item's own text.
                                .Write(objItem.SubItems(objSubItem.Index).Text)
                                .Write("</td>")
                            End If
                        Next
                    Next
                    'Write footer and close table/document
                    .Write("<tr bgcolor='#F7F7F8'>")
                    .Write("<td colspan='29'><div align ='right'><font color='#AFB5BD' size='2'>Example Soft 2005</font></div></td></tr>")
                    .Write("</table>")
                    .Write("</table>")
                    .Write("</html>")
                    ' Closing the writer flushes its buffered text into the file.
                    .Close()

                End With

            End If

        Catch ex As Exception
            MessageBox.Show("Sorry, but due to an unknown error DartPro could not export your Database to HTML.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' These stay Nothing when the dialog was cancelled or the stream could not be opened,
            ' so the checks avoid closing something that was never created.
            If objWriter IsNot Nothing Then objWriter.Close()
            If objFile IsNot Nothing Then objFile.Close()
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Writes the same visible columns as CSV: a header line of column names, then one line per
    ''' list item. Each field is appended with a trailing comma, which TrimEnd removes at the end of
    ''' the line. For example, columns Date, Score and ID give the header "Date,Score,", which is
    ''' written as "Date,Score". Errors are reported in a message box, and the Finally block closes
    ''' the writer.
    ''' </summary>
    Public Sub ExportToExcel()
        Me.Cursor = Cursors.WaitCursor
        Dim objSave As New SaveFileDialog
        Dim Count As Integer = 0
        Dim strColumns As String
        Dim objWriter As StreamWriter
        Dim objColumn As ColumnHeader
        Dim objItem As ListViewItem
        Dim objSubItem As ColumnHeader
        Try
            '============================================================================================================
            'Define SaveFileDialog
            '============================================================================================================
            With objSave
                .DefaultExt = "csv"
                .Filter = "csv files|*.csv"
                .Title = "Save database to Excel"
                .RestoreDirectory = True
            End With
            '============================================================================================================
            'Open dialog box and get file selection from the user if so
            '============================================================================================================
            If objSave.ShowDialog = DialogResult.OK Then
                ' Passing False for append makes the writer overwrite any existing file rather
                ' than add to it.
                objWriter = New StreamWriter(objSave.FileName, False)

                '============================================================================================================
                ' Write all column names to string
                '============================================================================================================

                For Each objColumn In lvDatabase.Columns
                    If objColumn.Text = "ID" Then
                    Else
                        ' strColumns starts as Nothing, and VB's & treats Nothing as an empty
                        ' string, so the first name needs no special case.
                        strColumns = strColumns & objColumn.Text & ","
                    End If
                Next

                '============================================================================================================
                'Write string to file sub and comma separate, add carriage return/line feed at end
                '============================================================================================================

                objWriter.WriteLine(strColumns.TrimEnd(","))
                '============================================================================================================
                'loop through each row/subitem and write to file with comma separation, and carriage return/line feed at end
                '============================================================================================================

                For Each objItem In lvDatabase.Items
                    ' Reset for each item so that every line holds only that item's cells, not the
                    ' header or earlier rows.
                    strColumns = ""
                    For Each objSubItem In lvDatabase.Columns
                        If objSubItem.Text = "ID" Then
                        Else
                            ' Cells are taken by column index, the same way the header was built,
                            ' so the fields line up with the header names.
                            strColumns = strColumns & objItem.SubItems(objSubItem.Index).Text & ","
                        End If
                    Next
                    objWriter.WriteLine(strColumns.TrimEnd(","))
                Next
                '============================================================================================================
                'Close file object
                '============================================================================================================
                objWriter.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("Sorry, but due to an unknown error DartPro could not export your Database to Excel.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on both success and error, so the file handle is released even if writing a row
            ' throws.
            If objWriter IsNot Nothing Then objWriter.Close()
        End Try
        Me.Cursor = Cursors.Default
    End Sub
#End Region
#Region " Sand Dock show/hide all dockings "
    ''' <summary>
    ''' Opens every dock control the SandDock manager knows about. HideAllDocked below is its mirror
    ''' and closes each one.
    ''' </summary>
    Public Sub ShowAllDocked()
        Dim dc As TD.SandDock.DockControl
        For Each dc In SandDockManager1.GetDockControls
            dc.Open()
        Next
    End Sub
    Public Sub HideAllDocked()
        Dim dc As TD.SandDock.DockControl
        For Each dc In SandDockManager1.GetDockControls
            dc.Close()
        Next
    End Sub
#End Region
#Region " Submit "
    ''' <summary>
    ''' An empty lstScore list is taken as the single-player case: the time and date boxes are
    ''' stamped from the clock before Submit runs. Otherwise Submit uses whatever those boxes
    ''' already hold.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        'Here we will check if we are in single player mode or multiplayer
        'If single set all values to the textboxes
        If lstScore.Items.Count = 0 Then
            ' "HH" is the 24-hour clock, so a submit at 2:05:09 pm is stamped 14:05:09.
            txtTime.Text = Format(Now, "HH:mm:ss")
            ' The date pattern comes from strDateFormat rather than the machine's culture, so
            ' stored dates follow one format.
            txtDate.Text = Format(Today, strDateFormat)
            Submit()
        Else
            Submit()
        End If
    End Sub
#End Region
#Region " Cancel "
    'Sub to cancel records, they won't be added to the database if cancel button is clicked
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Cancel()
    End Sub
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clearing first means Fill reloads the table from scratch instead of merging rows into
        ' what is already loaded.
        DsDartPro1.Clear()
        OleDbDataAdapter1.Fill(DsDartPro1)
    End Sub
#End Region
#Region " Save "
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Save()
    End Sub
#End Region
#Region " Delete record "
    Private Sub btnDeleteRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRecord.Click
        DeleteRecord()
    End Sub
#End Region
#Region " Form Closed "
    ''' <summary>
    ''' Removes this form from the shared open-form count and sets blNoOpenForms once the count
    ''' reaches zero. It then clears the 501-open flag, re-enables the container's 501 button and
    ''' menu item so the form can be opened again, and takes "Single 501" out of the games combo
    ''' box.
    ''' </summary>
    Private Sub frm501_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        intGetOpenForms -= 1
        If intGetOpenForms = 0 Then
            blNoOpenForms = True
        Else
            blNoOpenForms = False
        End If
        blfrm501 = False
        CT.frmContainer.btn501.Enabled = True
        CT.frmContainer.mnu501.Enabled = True
        ' Items are removed by value, so the text must match exactly the entry the combo box
        ' holds.
        CT.frmContainer.cboGames.Items.Remove("Single 501")
    End Sub
#End Region
#Region " Text changed "
    ''' <summary>
    ''' Reformats the box as a number with group separators and two decimals, so 1234.5 becomes
    ''' 1,234.50 in an English culture. Setting Text fires TextChanged again, but the formatted text
    ''' parses back to the same string, so the change settles. Empty or non-numeric text makes Parse
    ''' throw, and the text is then left as it is.
    ''' </summary>
    Private Sub txtAverageHistory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAverageHistory.TextChanged
        Try
            txtAverageHistory.Text = Format(Double.Parse(txtAverageHistory.Text), "n")
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region " Form closing "
    ''' <summary>
    ''' Writes pending dataset changes through the adapter, stores the column settings of all three
    ''' list views and the grid-lines flag, then saves the dock layout. The layout string is loaded
    ''' into an XmlDocument before saving so that only text that parses as XML is written. Errors
    ''' while saving the layout are swallowed, so any earlier layout file is kept.
    ''' </summary>
    Private Sub frm501_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Mono validates every control here, and the empty data-bound history boxes (no saved game
        ' yet) would cancel the close.
        e.Cancel = False
        ' Update sends the added, modified and deleted rows of the dataset to the database in one
        ' call.
        OleDbDataAdapter1.Update(DsDartPro1)
        SaveColumnData(lvDatabase, strAppPath & "\Data\501DataBase.config")
        SaveColumnData(ListView1, strAppPath & "\Data\501Finishes.config")
        SaveColumnData(lvMonthly, strAppPath & "\Data\501Monthly.config")
        ini.Write("501", "Grid", lvDatabase.GridLines)
        'Save Settings
        Try
            Dim strLayout As String
            Dim objXML As New XmlDocument
            strLayout = SandDockManager1.GetLayout
            objXML.LoadXml(strLayout)
            objXML.Save(strAppPath & "\Data\VDock501.xml")
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region " Display Bullconver values "
    ''' <summary>
    ''' Turns a position into a board label. intb picks the kind of target and inta supplies the
    ''' number. 0 is the single bull, 1–13 trebles (inta+7), 15–25 singles (inta−5), 26 the double
    ''' bull, and 27–46 doubles (inta−26). For example, inta=2, intb=2 gives "Triple 09", and
    ''' inta=30, intb=30 gives "Double 04". 14 returns an empty string, and values outside 0–46
    ''' match no branch, so the result is Nothing.
    ''' </summary>
    Public Function Display(ByVal inta, ByVal intb) As String 'Return Value Here
        If intb = 0 Then
            Display = "Single Bull "
        ElseIf intb > 0 AndAlso intb <= 13 Then
            Select Case intb
                Case Is <= 2
                    ' In VB, + binds tighter than &, so inta+7 is added before the "0" prefix is
                    ' joined on. The zero padding is chosen by intb, not by the size of the
                    ' result.
                    Display = "Triple 0" & inta + 7
                Case Else
                    Display = "Triple " & inta + 7
            End Select
        ElseIf intb = 14 Then
            Display = ""
        ElseIf intb >= 15 AndAlso intb <= 25 Then
            Display = "Single " & inta - 5
        ElseIf intb = 26 Then
            Display = "Double Bull "
        ElseIf intb >= 27 AndAlso intb <= 46 Then
            Select Case intb
                Case Is <= 35
                    Display = "Double 0" & inta - 26
                Case Else
                    Display = "Double " & inta - 26
            End Select
        End If
    End Function
#End Region
#Region " Sort Finishes by clicking on column header "
    ''' <summary>
    ''' Clicking the current sort column flips the order. Clicking another column sorts by it in
    ''' ascending order.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        If e.Column = lvFinishesSorter.SortColumn Then
            'Reverse order if selected column is the current sort column
            If lvFinishesSorter.Order = SortOrder.Ascending Then
                lvFinishesSorter.Order = SortOrder.Descending
            Else
                lvFinishesSorter.Order = SortOrder.Ascending
            End If
        Else
            lvFinishesSorter.SortColumn = e.Column
            lvFinishesSorter.Order = SortOrder.Ascending
        End If
        ' Sort reorders the items through the list view's assigned item sorter, so
        ' lvFinishesSorter's new settings take effect here.
        ListView1.Sort()
        'Save to INI
        ini.Write("501", "FinishesColumn", e.Column)
        ' Saved under section "501" alongside the column, so the sort can be restored as a pair.
        ini.Write("501", "FinishesSortOrder", lvFinishesSorter.Order)
    End Sub
#End Region
#Region " Delete Records in database listview "
    ''' <summary>
    ''' Acts only when blDeleteRecord is set and the released key is Delete. The record key is read
    ''' from sub-item 29 and used to find the DataRow by primary key in the "Main" table. The row is
    ''' marked deleted, and Update sends the deletion to the database. The list view, the record
    ''' count, the reloaded history dataset and the monthly averages are then refreshed, so all of
    ''' them reflect the remaining rows.
    ''' </summary>
    Private Sub lvDatabase_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvDatabase.KeyUp
        If blDeleteRecord = True Then
            If e.KeyCode = Keys.Delete Then
                Select Case lvDatabase.SelectedItems.Count
                    Case 0

                    Case 1
                        ' ID is a field outside this method. Sub-item 29 holds the row's key, the
                        ' same column the first-column sort uses.
                        ID = lvDatabase.SelectedItems(0).SubItems(29).Text
                        If MessageBox.Show("Delete this row?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.OK Then
                            Dim dtTable As DataTable = DsDartPro1.Tables("Main")
                            Dim drRow As DataRow
                            drRow = dtTable.Rows.Find(ID)
                            ' Delete only marks the row as Deleted. The following Update is what
                            ' removes it from the database.
                            drRow.Delete()
                            OleDbDataAdapter1.Update(DsDartPro1)
                            lvDatabase.Items.Remove(lvDatabase.SelectedItems(0))
                            If Not lvDatabase.Items.Count = 0 Then
                                ' Focuses the first remaining item so keyboard navigation has a
                                ' starting point. An empty list is skipped because index 0 would
                                ' not exist.
                                lvDatabase.Items(0).Focused = True
                            End If
                            txtRecordCount.Text = lvDatabase.Items.Count.ToString
                            Ds501History1.Clear()
                            OleDbDataAdapter2.Fill(Ds501History1)
                            MonthlyUpdate()
                        End If
                    Case Else
                        If MessageBox.Show("Delete these rows?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.OK Then
                            Dim dtTable As DataTable = DsDartPro1.Tables("Main")
                            Dim drRow As DataRow
                            Dim n As Integer
                            Dim intSel As Integer
                            intSel = lvDatabase.SelectedItems.Count
                            ' Walks backwards so that RemoveAt does not shift the indexes still to
                            ' be visited. With items 0–4 and items 1 and 3 selected, removing 3
                            ' first leaves item 1 at index 1.
                            For n = lvDatabase.Items.Count - 1 To 0 Step -1
                                If lvDatabase.Items(n).Selected Then
                                    ID = lvDatabase.Items(n).SubItems(29).Text
                                    drRow = dtTable.Rows.Find(ID)
                                    drRow.Delete()
                                    lvDatabase.Items.RemoveAt(n)
                                End If
                            Next
                            ' One Update after the loop sends all the marked deletions together,
                            ' instead of one database round trip per row.
                            OleDbDataAdapter1.Update(DsDartPro1)
                            If Not lvDatabase.Items.Count = 0 Then
                                lvDatabase.Items(0).Focused = True
                            End If
                            txtRecordCount.Text = lvDatabase.Items.Count.ToString
                            Ds501History1.Clear()
                            OleDbDataAdapter2.Fill(Ds501History1)
                            MonthlyUpdate()
                        End If
                End Select
            End If
        End If
    End Sub
#End Region
#Region " Bullcover - record double click submit! "
    ''' <summary>
    ''' Nothing happens when the list is empty or nothing is selected. On the second press of a
    ''' double-click, the score label's text is copied into txtScore and Submit runs, as if the
    ''' score had been typed and submitted.
    ''' </summary>
    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        If ListView1.Items.Count = 0 Or ListView1.SelectedItems.Count = 0 Then
        Else
            ' MouseDown reports Clicks = 2 for the second press of a double-click, so a single
            ' click only selects the row.
            If e.Clicks = 2 Then
                txtScore.Text = lblScore.Text
                Submit()
            End If
        End If
    End Sub
#End Region
#Region " Gridlines click event "
    ''' <summary>
    ''' Flips the menu check mark and the grid lines separately, so the two stay in step only if
    ''' they start matched. The grid state is written to the ini store when the form closes.
    ''' </summary>
    Private Sub cmGridLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmGridLines.Activate
        cmGridLines.Checked = Not cmGridLines.Checked
        lvDatabase.GridLines = Not lvDatabase.GridLines
    End Sub
#End Region
#Region " Main DataBase - Sort Records by clicking on column header"
    ''' <summary>
    ''' A click on column 0 always sorts by column 29, flipping the order each time. Any other
    ''' column follows the usual rule: click to sort, click again to reverse.
    ''' </summary>
    Private Sub lvDatabase_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvDatabase.ColumnClick
        'Save Sort column, this will then sort original column before displaying. (I think = best way!)
        If e.Column = 0 Then
            If lvDataBaseSorter.Order = SortOrder.Ascending Then
                lvDataBaseSorter.Order = SortOrder.Descending
            Else
                lvDataBaseSorter.Order = SortOrder.Ascending
            End If
            ' After this, SortColumn is 29, not 0, so the next click on column 0 again just flips
            ' the order.
            lvDataBaseSorter.SortColumn = 29
            lvDatabase.Sort()
            ' The clicked column, 0, is saved rather than 29.
            ini.Write("501", "DataBaseColumn", e.Column)
            ini.Write("501", "DataBaseSortOrder", lvDataBaseSorter.Order)
        Else
            ' After a column-0 sort, SortColumn is 29, so a click on any visible column counts as
            ' a new column and starts ascending.
            If e.Column = lvDataBaseSorter.SortColumn Then
                'Reverse order if selected column is the current sort column
                If lvDataBaseSorter.Order = SortOrder.Ascending Then
                    lvDataBaseSorter.Order = SortOrder.Descending
                Else
                    lvDataBaseSorter.Order = SortOrder.Ascending
                End If
            Else
                lvDataBaseSorter.SortColumn = e.Column
                lvDataBaseSorter.Order = SortOrder.Ascending
            End If
            lvDatabase.Sort()
            ini.Write("501", "DataBaseColumn", e.Column)
            ini.Write("501", "DataBaseSortOrder", lvDataBaseSorter.Order)
        End If
    End Sub
#End Region
#Region " Key press event for txtScore (restrict input) "
    ''' <summary>
    ''' Setting Handled stops the typed character from being inserted. Only keystrokes pass through
    ''' KeyPress, so pasted text is not filtered here.
    ''' </summary>
    Private Sub txtScore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtScore.KeyPress
        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then  'Only allow 0-9 and backspace
            ' Chr(Keys.Back) is character 8, the backspace, which is let through so the user can
            ' erase digits.
            If Not (e.KeyChar = Chr(Keys.Back) Or e.KeyChar = "Keys.Delete") Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Pads a score of up to three digits toward the right: "7" gets four leading spaces, "45" gets
    ''' two, and "501" is returned unchanged. Any other length, including an empty string, matches
    ''' no case, so the Object-typed result is Nothing.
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
#End Region
#Region " Ctrl-A Select all rows "
    ''' <summary>
    ''' Ctrl+A selects every row in the database list view. With Boolean operands, And works as a
    ''' logical and, so both keys must be down. Each item's selection is set one at a time.
    ''' </summary>
    Private Sub lvDatabase_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvDatabase.KeyDown
        If e.KeyCode = Keys.A And e.Control = True Then
            Dim item As ListViewItem
            For Each item In lvDatabase.Items
                item.Selected = True
            Next
        End If
    End Sub
#End Region
#Region " Monthly Averages Listview sorter "
    ''' <summary>
    ''' Works like the finishes sorter: the same column flips the order, and a new column starts
    ''' ascending.
    ''' </summary>
    Private Sub lvMonthly_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvMonthly.ColumnClick
        'Click to sort, click again to reverse sort order
        If e.Column = lvMonthlyAverageSorter.SortColumn Then
            'Reverse order if selected column is the current sort column
            If lvMonthlyAverageSorter.Order = SortOrder.Ascending Then
                lvMonthlyAverageSorter.Order = SortOrder.Descending
            Else
                lvMonthlyAverageSorter.Order = SortOrder.Ascending
            End If
        Else
            lvMonthlyAverageSorter.SortColumn = e.Column
            lvMonthlyAverageSorter.Order = SortOrder.Ascending
        End If
        lvMonthly.Sort()
        'Save to INI
        ini.Write("501", "MonthlyAvgColumn", e.Column)
        ' The key is written with exactly this spelling. Any code that reads it back must use the
        ' same string.
        ini.Write("501", "MontlyAvgOrder", lvMonthlyAverageSorter.Order)
    End Sub
#End Region
#Region " Mastercaller "
    ''' <summary>
    ''' Toggles sound on or off, applies the change through SetMastercaller, and saves the new state
    ''' under section "501".
    ''' </summary>
    Private Sub pbMasterCaller_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbMasterCaller.Click
        blSounds = Not blSounds
        SetMastercaller(blSounds)
        ini.Write("501", "Sounds", blSounds)
    End Sub
#End Region
#Region " Paint "
    ''' <summary>
    ''' Draws a one-pixel solid border in RGB 127,157,185 around the label. The rectangle is one
    ''' pixel smaller than the control in each direction. Each Paint handler below repeats this for
    ''' its own control.
    ''' </summary>
    Private Sub Label01_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label01.Paint
        Dim rect1 As New Rectangle(0, 0, Label01.Width - 1, Label01.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub Label02_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label02.Paint
        Dim rect1 As New Rectangle(0, 0, Label02.Width - 1, Label02.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub Label03_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label03.Paint
        Dim rect1 As New Rectangle(0, 0, Label03.Width - 1, Label03.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub Label04_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label04.Paint
        Dim rect1 As New Rectangle(0, 0, Label04.Width - 1, Label04.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub Label05_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label05.Paint
        Dim rect1 As New Rectangle(0, 0, Label05.Width - 1, Label05.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub Label06_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label06.Paint
        Dim rect1 As New Rectangle(0, 0, Label06.Width - 1, Label06.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub Label07_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label07.Paint
        Dim rect1 As New Rectangle(0, 0, Label07.Width - 1, Label07.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub Label08_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label08.Paint
        Dim rect1 As New Rectangle(0, 0, Label08.Width - 1, Label08.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub Label09_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label09.Paint
        Dim rect1 As New Rectangle(0, 0, Label09.Width - 1, Label09.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub Label10_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label10.Paint
        Dim rect1 As New Rectangle(0, 0, Label10.Width - 1, Label10.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub Label11_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label11.Paint
        Dim rect1 As New Rectangle(0, 0, Label11.Width - 1, Label11.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub Label12_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label12.Paint
        Dim rect1 As New Rectangle(0, 0, Label12.Width - 1, Label12.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub Label13_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label13.Paint
        Dim rect1 As New Rectangle(0, 0, Label13.Width - 1, Label13.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    ''' <summary>
    ''' Same border and colour as the numbered labels, applied to the nine-dart label.
    ''' </summary>
    Private Sub lbl9Dart_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lbl9Dart.Paint
        Dim rect1 As New Rectangle(0, 0, lbl9Dart.Width - 1, lbl9Dart.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub lblYourScore_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblYourScore.Paint
        Dim rect1 As New Rectangle(0, 0, lblYourScore.Width - 1, lblYourScore.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    Private Sub lblSave_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblSave.Paint
        Dim rect1 As New Rectangle(0, 0, lblSave.Width - 1, lblSave.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
    ''' <summary>
    ''' The chart label gets the same border, so all bordered labels match.
    ''' </summary>
    Private Sub lblChart_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblChart.Paint
        Dim rect1 As New Rectangle(0, 0, lblChart.Width - 1, lblChart.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect1, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub
#End Region
End Class
