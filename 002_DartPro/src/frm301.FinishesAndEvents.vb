' Drives the 301 scoring window: it suggests ways to check out the score shown in lblScore,
' exports the saved-games list to HTML or CSV, deletes saved games, and handles the form's
' buttons, sorting and closing. Finishes fills ListView1 either from a few fixed entries or by
' searching a table of dart values, and Display turns each table index into its label. Deleting
' rows always follows the same steps: delete the DataRow in DsDartPro1, write it back through
' OleDbDataAdapter1, remove the ListView item, refill Ds301History1 and call MonthlyUpdate. Sort
' choices are written to the ini file by the column-click handlers and read back by Finishes.
' Column layouts, grid lines and the dock layout are saved when the form closes.
Imports System.Data.OleDb
Imports TD.SandDock
Imports TD.SandBar
Imports System.IO

Partial Public Class frm301
    Inherits System.Windows.Forms.Form

#Region "Public Declarations"

    'Form level declarations

    'ListView sorter


    'ID Variable

    'Declare variables

    'Date format

    'Controls

#End Region

#Region "Public Subroutines"
    ''' <summary>
    ''' Rebuilds the finish list for the remaining score and sets the header text, the preferred
    ''' finish and the pressure finish. Integer.Parse throws if lblScore does not hold a whole
    ''' number.
    ''' </summary>
    Sub Finishes()

        ' Cases are tested from the top, so "Is > 170" and the fixed values are matched before "Is
        ' <= 60" and Case Else. For example, 157, 158 and 160 have no case of their own and reach
        ' the search in Case Else.
        Select Case Integer.Parse(lblScore.Text)
            Case Is > 170
                ListView1.Items.Clear()
                epFinishes.Text = "All Possible Finishes"
                tiPreferred.Text = ""
                tiPressure.Text = ""

            ' Each fixed entry puts the finishing double in the first column, the same column
            ' order the search in Case Else produces.
            Case 170
                ListView1.Items.Clear()
                epFinishes.Text = "One Possible Finish"
                ListView1.Items.Add("Double Bull")
                ListView1.Items(0).SubItems.Add("Triple 20")
                ListView1.Items(0).SubItems.Add("Triple 20")
                tiPreferred.Text = PreferredFinish(Integer.Parse(lblScore.Text))
                tiPressure.Text = PressureFinish(Integer.Parse(lblScore.Text))

            ' Scores sent to a branch like this one get an empty list and blank preferred and
            ' pressure text, with no search.
            Case 169
                ListView1.Items.Clear()
                epFinishes.Text = "All Possible Finishes"
                tiPreferred.Text = ""
                tiPressure.Text = ""

            Case 168
                ListView1.Items.Clear()
                epFinishes.Text = "All Possible Finishes"
                tiPreferred.Text = ""
                tiPressure.Text = ""

            Case 167
                ListView1.Items.Clear()
                epFinishes.Text = "One Possible Finish"
                ListView1.Items.Add("Double Bull")
                ListView1.Items(0).SubItems.Add("Triple 20")
                ListView1.Items(0).SubItems.Add("Triple 19")
                tiPreferred.Text = PreferredFinish(Integer.Parse(lblScore.Text))
                tiPressure.Text = PressureFinish(Integer.Parse(lblScore.Text))

            Case 166
                ListView1.Items.Clear()
                epFinishes.Text = "All Possible Finishes"
                tiPreferred.Text = ""
                tiPressure.Text = ""

            Case 165
                ListView1.Items.Clear()
                epFinishes.Text = "All Possible Finishes"
                tiPreferred.Text = ""
                tiPressure.Text = ""

            ' Two finishes need two separate ListViewItems, because Items(0).SubItems could only
            ' fill the first row.
            Case 164
                ListView1.Items.Clear()
                epFinishes.Text = "There are two finishes"
                Dim lvi164 As New ListViewItem("Double Bull")
                lvi164.SubItems.Add("Triple 20")
                lvi164.SubItems.Add("Triple 18")
                ListView1.Items.Add(lvi164)
                Dim lvi164a As New ListViewItem("Double Bull")
                lvi164a.SubItems.Add("Triple 19")
                lvi164a.SubItems.Add("Triple 19")
                ListView1.Items.Add(lvi164a)
                tiPreferred.Text = PreferredFinish(Integer.Parse(lblScore.Text))
                tiPressure.Text = PressureFinish(Integer.Parse(lblScore.Text))

            Case 163
                ListView1.Items.Clear()
                epFinishes.Text = "All Possible Finishes"
                tiPreferred.Text = ""
                tiPressure.Text = ""

            Case 162
                ListView1.Items.Clear()
                epFinishes.Text = "All Possible Finishes"
                tiPreferred.Text = ""
                tiPressure.Text = ""

            Case 161
                ListView1.Items.Clear()
                epFinishes.Text = "There are two finishes"
                Dim lvi161 As New ListViewItem("Double Bull")
                lvi161.SubItems.Add("Triple 20")
                lvi161.SubItems.Add("Triple 17")
                ListView1.Items.Add(lvi161)
                Dim lvi161a As New ListViewItem("Double Bull")
                lvi161a.SubItems.Add("Triple 19")
                lvi161a.SubItems.Add("Triple 18")
                ListView1.Items.Add(lvi161a)
                tiPreferred.Text = PreferredFinish(Integer.Parse(lblScore.Text))
                tiPressure.Text = PressureFinish(Integer.Parse(lblScore.Text))

            Case 159
                ListView1.Items.Clear()
                epFinishes.Text = "All Possible Finishes"
                tiPreferred.Text = ""
                tiPressure.Text = ""

            Case 156
                ListView1.Items.Clear()
                epFinishes.Text = "One Possible Finish"
                ListView1.Items.Add("Double 18")
                ListView1.Items(0).SubItems.Add("Triple 20")
                ListView1.Items(0).SubItems.Add("Triple 20")
                tiPreferred.Text = PreferredFinish(Integer.Parse(lblScore.Text))
                tiPressure.Text = PressureFinish(Integer.Parse(lblScore.Text))

            ' Scores of 60 or below are not searched, so the list stays empty and only a message
            ' is shown.
            Case Is <= 60
                ListView1.Items.Clear()
                epFinishes.Text = "You can figure it out!"
                tiPreferred.Text = ""
                tiPressure.Text = ""

            ' Resets any earlier sort before adding items, so rows go in in search order; the
            ' saved sort is applied after End Select.
            Case Else
                ListView1.Items.Clear()
                lvFinishesSorter.ColumnToSort = 0
                lvFinishesSorter.OrderOfSort = SortOrder.None
                ListView1.Sorting = SortOrder.None
                Dim intFinish As ListViewItem
                Dim intAmountFirst As Object = 1
                Dim intScoreIndex As Object = 1
                Const intAmountFive As Integer = 5
                intTarget = Integer.Parse(lblScore.Text)
                Dim inta23 As Integer
                Dim intb22 As Integer
                Dim intc21 As Integer
                ' Table of the value of one dart, indexed 0 to 47. Display turns the same index
                ' back into a label, so the two must keep the same index layout.
                Dim intScoreMath(47) As Integer
                ' Index 0 is the single bull, worth 25.
                intScoreMath(0) = 25
                For intScoreIndex = 1 To 13
                    ' Indexes 1 to 13 are trebles 8 to 20. For example, index 13 gives (13 + 7) *
                    ' 3 = 60.
                    intScoreMath(intScoreIndex) = (intScoreIndex + 7) * 3
                Next intScoreIndex
                ' Index 14 is worth nothing, which lets a finish use fewer than three darts.
                intScoreMath(14) = 0
                For intScoreIndex = 15 To 25
                    ' Indexes 15 to 25 are singles 10 to 20. For example, 25 - 5 = 20.
                    intScoreMath(intScoreIndex) = intScoreIndex - intAmountFive
                Next intScoreIndex
                ' Index 26 is the double bull, worth 50. The finishing-dart loop starts at this
                ' index.
                intScoreMath(26) = 50
                For intScoreIndex = 27 To 46
                    ' Indexes 27 to 46 are doubles 1 to 20. For example, index 46 gives (46 - 26)
                    ' * 2 = 40.
                    intScoreMath(intScoreIndex) = (intScoreIndex - 26) * 2
                Next intScoreIndex

                intCount = 0
                ' The last dart is always a double, from index 46 (double 20) down to 26 (double
                ' bull). The other two darts come from indexes 0 to 26 only, so single values
                ' below 10 are never offered.
                For intc21 = 46 To 26 Step -1
                    For intb22 = 0 To 26
                        For inta23 = 0 To 26
                            ' Both orders of the first two darts are counted separately. For a
                            ' target of 100 with double 20 (40), treble 20 + nothing (60 + 0) and
                            ' nothing + treble 20 both match, giving two rows.
                            If intScoreMath(inta23) + intScoreMath(intb22) + intScoreMath(intc21) = intTarget Then
                                ' Display is passed the same index twice; it uses the first
                                ' argument for the number and the second to pick the kind of dart.
                                intFinish = New ListViewItem(Display(intc21, intc21))
                                intFinish.SubItems.Add(Display(intb22, intb22))
                                intFinish.SubItems.Add(Display(inta23, inta23))
                                intCount = intCount + 1
                                ListView1.Items.Add(intFinish)
                            End If
                        Next inta23
                    Next intb22
                Next intc21
                ' intCount counts every matching row, so the header shows duplicate orderings too.
                epFinishes.Text = "All " & intCount.ToString & " Possible Finishes"
                tiPreferred.Text = PreferredFinish(Integer.Parse(lblScore.Text))
                tiPressure.Text = PressureFinish(Integer.Parse(lblScore.Text))
        End Select

        'Set sort order
        Dim intColumn As Integer = CInt(ini.ReadInteger("301", "FinishesColumn", 0))
        ' These keys are written by ListView1_ColumnClick. With no stored value, 0 becomes
        ' SortOrder.None through the CType below.
        Dim intFinishesSortOrder As Integer = CInt(ini.ReadInteger("301", "FinishesSortOrder", 0))
        lvFinishesSorter.SortColumn = intColumn
        ' The stored column and order are applied after every branch, including the ones that
        ' leave the list empty.
        lvFinishesSorter.Order = CType(intFinishesSortOrder, SortOrder)
        Me.ListView1.Sort()

    End Sub

    ''' <summary>
    ''' Writes every lvDatabase row to a user-chosen HTML file as a table, leaving out the column
    ''' headed "ID". Cancelling the dialog writes nothing.
    ''' </summary>
    Public Sub ExportToHTML()

        'Set cursor
        Me.Cursor = Cursors.WaitCursor

        Dim sw As StreamWriter = Nothing
        'Exception handling
        Try

            'Declare variables
            Dim einstein As New SaveFileDialog

            'Define save dialog box properties
            einstein.DefaultExt = "html"
            einstein.Filter = "html files|*.html"
            einstein.Title = "Save database to HTML"
            einstein.RestoreDirectory = True

            'Display save dialog box
            If einstein.ShowDialog = DialogResult.OK Then

                'Create new file stream and stream
                Dim fs As New FileStream(einstein.FileName, FileMode.Create)
                ' FileMode.Create overwrites an existing file. Closing the StreamWriter also
                ' closes the FileStream.
                sw = New StreamWriter(fs)

                'Write to stream
                sw.Write("<html>")
                sw.Write("<head>")
                sw.Write("<title>Database</title>")
                sw.Write("</head>")
                sw.Write("<body>")
                sw.Write("<div align='center'><h1>My 301 Database<br></h1></div>")
                sw.Write("<table width='90%' border='0' align='center' cellpadding='1' cellspacing='0' bgcolor='#AFB5BD'>")
                sw.Write("<tr>")
                sw.Write("<td><table width='100%' border='0' cellpadding='0' bgcolor='#FFFFFF'>")
                sw.Write("<tr bgcolor='#F7F7F8'>")

                'Write column headers
                Dim ch As ColumnHeader
                For Each ch In lvDatabase.Columns
                    ' The header check here and the one in the row loop must match, so that each
                    ' cell lines up under its header.
                    If ch.Text <> "ID" Then
                        sw.Write("<td><strong><font face='Verdana' size='2' bgcolor='#F7F7F8'>" & ch.Text)
                        sw.Write("</font></strong></td>")
                    End If
                Next
                sw.Write("</tr>")

                'Write sub-items
                Dim lvi As ListViewItem
                For Each lvi In lvDatabase.Items
                    sw.Write("<tr>")
                    For Each ch In lvDatabase.Columns
                        If ch.Text <> "ID" Then
                            sw.Write("<td>")
                            ' ch.Index picks the SubItem at that column's position, so each row
                            ' must have as many SubItems as lvDatabase has columns.
                            sw.Write(lvi.SubItems(ch.Index).Text)
                            sw.Write("</td>")
                        End If
                    Next
                Next

                'Last row
                sw.Write("<tr bgcolor='#F7F7F8'>")
                sw.Write("<td colspan='28'><div align ='right'><font color='#AFB5BD' size='2'>Bullseye Soft 2005</font></div></td></tr>")
                sw.Write("</table>")
                sw.Write("</table>")
                sw.Write("</html>")

                'Close file stream
                sw.Close()
            End If

            'Catch statement
        Catch ex As Exception
            ' Any error is reported only by this message; the cursor is still restored below
            ' because the exception goes no further.
            MessageBox.Show("Sorry, but due to an unknown error DartPro could not export your Database to HTML.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Also runs after a successful export, where the writer has already been closed above.
            If sw IsNot Nothing Then sw.Close()
        End Try

        'Restore cursor
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Writes lvDatabase to a comma-separated file with a header line, leaving out the "ID" column
    ''' like ExportToHTML.
    ''' </summary>
    Public Sub ExportToExcel()
        'Set cursor
        Me.Cursor = Cursors.WaitCursor
        Dim objWriter As System.IO.StreamWriter = Nothing
        Try
            'Declare variables
            Dim i As Integer = 0

            ' output starts as Nothing. VB string concatenation treats Nothing as an empty string,
            ' so the first += yields just the header text.
            Dim output As String
            ' Declare a save file dialog box
            Dim einstein As New SaveFileDialog

            'Define save dialog box properties
            einstein.DefaultExt = "csv"
            einstein.Filter = "csv files|*.csv"
            einstein.Title = "Save database to Excel"
            einstein.RestoreDirectory = True

            'Display save dialog box

            If einstein.ShowDialog = DialogResult.OK Then
                'Create new file stream and stream
                objWriter = New System.IO.StreamWriter(einstein.FileName, False)
                'Write to stream
                Dim ch As ColumnHeader
                For Each ch In lvDatabase.Columns
                    If ch.Text <> "ID" Then
                        output += ch.Text & ","
                    End If
                Next

                'Write headers to csv file
                objWriter.WriteLine(output.TrimEnd(","c))

                'Write subitems to csv file
                Dim lvi As ListViewItem
                For Each lvi In lvDatabase.Items
                    output = ""
                    For Each ch In lvDatabase.Columns
                        If ch.Text <> "ID" Then
                            output += lvi.SubItems(ch.Index).Text & ","
                        End If
                    Next
                    ' TrimEnd removes every trailing comma, including the ones after empty cells
                    ' at the end of a row. For example, "a,,," becomes "a".
                    objWriter.WriteLine(output.TrimEnd(","c))
                Next

                objWriter.Close()
            End If
            'Catch statement
        Catch ex As Exception
            MessageBox.Show("Sorry, but due to an unknown error DartPro could not export your Database to Excel.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If objWriter IsNot Nothing Then objWriter.Close()
        End Try

        'Restore cursor
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens every dock control the SandDockManager reports; HideAllDocked below closes them the
    ''' same way.
    ''' </summary>
    Sub ShowAllDocked()

        'Declare variables
        Dim dc As DockControl

        'Open every dock control
        For Each dc In SandDockManager1.GetDockControls
            dc.Open()
        Next

    End Sub

    Sub HideAllDocked()

        'Declare variables
        Dim dc As DockControl

        'Close every dock control
        For Each dc In SandDockManager1.GetDockControls
            dc.Close()
        Next

    End Sub

#End Region

#Region "Form Events"

    ''' <summary>
    ''' An empty lstScore means nothing has been submitted yet, so only the first submission stamps
    ''' the game's time and date.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click

        'Add time and date
        If lstScore.Items.Count = 0 Then
            txtTime.Text = Format(Now, "HH:mm:ss")
            txtDate.Text = Format(Today, strDateFormat)
            Submit()
        Else
            Submit()
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Cancel()
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clears first so that Fill starts from an empty dataset and does not add to the rows
        ' already loaded.
        DsDartPro1.Clear()
        OleDbDataAdapter1.Fill(DsDartPro1)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'Save
        Save()
    End Sub

    Private Sub btnDeleteRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRecord.Click
        DeleteRecord()
    End Sub

    Private Sub frm301_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        'Check to see if any forms are still open
        intGetOpenForms = intGetOpenForms - 1
        ' The counter is shared by the open game forms. blNoOpenForms is set only when this was
        ' the last one.
        If intGetOpenForms = 0 Then
            blNoOpenForms = True
        Else
            blNoOpenForms = False
        End If

        'Reset declaration
        blfrm301 = False

        'Enable form interface elements
        CT.frmContainer.btn301.Enabled = True
        CT.frmContainer.mnu301.Enabled = True
        CT.frmContainer.cboGames.Items.Remove("Single 301")

    End Sub

    Private Sub txtAverageHistory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAverageHistory.TextChanged

        Try

            ' Changing Text here raises TextChanged again. The "n" result still parses, because
            ' Double.Parse accepts thousands separators, so the nested call yields the same text.
            ' Input that does not parse, such as an empty box, is left unchanged. For example, in
            ' a culture using two decimals, "12.345" becomes "12.35".
            txtAverageHistory.Text = Format(Double.Parse(txtAverageHistory.Text), "n")
        Catch ex As Exception

            'Do nothing

        End Try

    End Sub

    Private Sub frm301_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Mono validates every control here, and the empty data-bound history boxes (no saved game
        ' yet) would cancel the close.
        e.Cancel = False

        ' Writes pending dataset changes to the database before the form goes away.
        OleDbDataAdapter1.Update(DsDartPro1)

        'Save column data for 301
        SaveColumnData(lvDatabase, strAppPath & "\Data\301DataBase.config")
        ' Each list's column layout goes to its own config file under the Data folder.
        SaveColumnData(ListView1, strAppPath & "\Data\301Finishes.config")
        SaveColumnData(Me.lvMonthly, strAppPath & "\Data\301Monthly.config")

        'Write datagrid gridline
        ini.Write("301", "Grid", Me.lvDatabase.GridLines)

        'Save vdock layout
        Try

            'Declare variables
            Dim xml As String
            Dim xdoc As New System.Xml.XmlDocument

            'Persist values
            xml = SandDockManager1.GetLayout()
            ' LoadXml checks that the layout is well-formed XML before it is saved. Any failure
            ' here skips the dock layout without a message.
            xdoc.LoadXml(xml)
            xdoc.Save(strAppPath & "\Data\VDock301.xml")

        Catch ex As Exception
            'Do nothing
        End Try


    End Sub

    Private Sub frm301_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

    End Sub

    ''' <summary>
    ''' Turns an index of the Finishes value table into a label; the second argument picks the kind
    ''' of dart and the first gives the number. Indexes outside 0 to 46 fall through and return
    ''' Nothing.
    ''' </summary>
    Function Display(ByVal inta As Object, ByVal intb As Object) As String
        If intb = 0 Then
            Return ("Single Bull ")
        ElseIf intb > 0 AndAlso intb <= 13 Then
            Select Case intb
                Case Is <= 2
                    ' In VB, + binds tighter than &, so the number is added before joining. Index
                    ' 1 gives "Triple 08" and index 3 gives "Triple 10". The leading zero gives
                    ' every number two digits, so text order matches numeric order.
                    Return "Triple 0" & inta + 7
                Case Else
                    Return "Triple " & inta + 7
            End Select
        ElseIf intb = 14 Then
            ' The zero-value dart shows as a blank cell.
            Return ""
        ElseIf intb >= 15 AndAlso intb <= 25 Then
            ' Singles are 10 to 20, already two digits, so no zero is added. Index 15 gives
            ' "Single 10".
            Return ("Single " & inta - 5)
        ElseIf intb = 26 Then
            Return ("Double Bull ")
        ElseIf intb >= 27 AndAlso intb <= 46 Then
            Select Case intb
                Case Is <= 35
                    ' Index 27 gives "Double 01", index 35 gives "Double 09", and index 36 gives
                    ' "Double 10".
                    Return "Double 0" & inta - 26
                Case Else
                    Return "Double " & inta - 26
            End Select
        End If
    End Function

    ''' <summary>
    ''' Clicking the current column again flips its direction; a new column starts ascending.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Determine whether the column is the same as the last column clicked.

        If e.Column = lvFinishesSorter.SortColumn Then

            ' Reverse the current sort direction for this column.

            If lvFinishesSorter.Order = SortOrder.Ascending Then
                lvFinishesSorter.Order = SortOrder.Descending
            Else
                lvFinishesSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvFinishesSorter.SortColumn = e.Column
            lvFinishesSorter.Order = SortOrder.Ascending

        End If

        ' Perform the sort with these new sort options.
        Me.ListView1.Sort()

        ' Saves the choice so the next call to Finishes sorts the rebuilt list the same way.
        ini.Write("301", "FinishesColumn", e.Column)
        ini.Write("301", "FinishesSortOrder", CType(lvFinishesSorter.Order, Integer))

    End Sub

#Region "Database"

    ''' <summary>
    ''' Deletes the selected saved games when Delete is pressed, but only while blDeleteRecord is
    ''' set.
    ''' </summary>
    Private Sub lvDatabase_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvDatabase.KeyUp

        If blDeleteRecord Then

            If e.KeyCode = Keys.Delete Then

                'Delete selected(s)
                Select Case lvDatabase.SelectedItems.Count
                    Case 0
                        'No selected items
                    Case 1
                        'Find corresponding record in dataset and remove record
                        ID = Me.lvDatabase.SelectedItems(0).SubItems(28).Text
                        If MessageBox.Show("Delete this row?", "Confirm Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                            'Delete from dataview
                            Dim dt As DataTable = DsDartPro1.Tables("301")
                            Dim dr As DataRow = dt.Rows.Find(ID)
                            ' Delete only marks the row; the Update call below sends the deletion
                            ' to the database.
                            dr.Delete()

                            'Update
                            OleDbDataAdapter1.Update(DsDartPro1)

                            'Remove from grid
                            Me.lvDatabase.Items.Remove(lvDatabase.SelectedItems(0))
                            ' Moves focus to the first remaining item so the list still has a
                            ' focused row.
                            If Me.lvDatabase.Items.Count <> 0 Then
                                Me.lvDatabase.Items(0).Focused = True
                            End If
                            txtRecordCount.Text = lvDatabase.Items.Count.ToString

                            'Update History
                            Ds301History1.Clear()
                            ' Reloads the history from the database so the history and
                            ' MonthlyUpdate reflect the deletion.
                            OleDbDataAdapter2.Fill(Ds301History1)
                            MonthlyUpdate()

                        End If
                    Case Else

                        'Find corresponding records in dataset and remove record
                        If MessageBox.Show("Delete these rows?", "Confirm Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                            Dim i, intCount As Integer

                            'Delete from dataview
                            Dim dt As DataTable = DsDartPro1.Tables("301")
                            intCount = lvDatabase.SelectedItems.Count

                            ' Runs from the last index down so RemoveAt does not shift items not
                            ' yet checked. With items 0 to 4 and 1 and 3 selected, removing 3
                            ' leaves index 1 unchanged for its turn.
                            For i = lvDatabase.Items.Count - 1 To 0 Step -1

                                If lvDatabase.Items(i).Selected = True Then
                                    ID = lvDatabase.Items(i).SubItems(28).Text
                                    ' All marked rows are written back in one Update after the
                                    ' loop.
                                    Dim dr As DataRow = dt.Rows.Find(ID)
                                    dr.Delete()
                                    Me.lvDatabase.Items.RemoveAt(i)
                                End If

                            Next

                            'Update
                            OleDbDataAdapter1.Update(DsDartPro1)

                            'Focus first item
                            If Me.lvDatabase.Items.Count <> 0 Then
                                Me.lvDatabase.Items(0).Focused = True
                            End If
                            txtRecordCount.Text = lvDatabase.Items.Count.ToString

                            'Update History
                            Ds301History1.Clear()
                            OleDbDataAdapter2.Fill(Ds301History1)
                            MonthlyUpdate()

                        End If

                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same deletion steps as lvDatabase_KeyUp, raised by the Delete button instead of the Delete
    ''' key.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Activate

        If blDeleteRecord Then

            'Delete selected(s)
            Select Case lvDatabase.SelectedItems.Count
                Case 0
                    'No selected items
                Case 1
                    'Find corresponding record in dataset and remove record
                    ID = Me.lvDatabase.SelectedItems(0).SubItems(28).Text
                    If MessageBox.Show("Delete this row?", "Confirm Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        'Delete from dataview
                        Dim dt As DataTable = DsDartPro1.Tables("301")
                        Dim dr As DataRow = dt.Rows.Find(ID)
                        dr.Delete()

                        'Update
                        OleDbDataAdapter1.Update(DsDartPro1)

                        'Remove from grid
                        Me.lvDatabase.Items.Remove(lvDatabase.SelectedItems(0))
                        If Me.lvDatabase.Items.Count <> 0 Then
                            Me.lvDatabase.Items(0).Focused = True
                        End If
                        txtRecordCount.Text = lvDatabase.Items.Count.ToString

                        'Update History
                        Ds301History1.Clear()
                        OleDbDataAdapter2.Fill(Ds301History1)
                        MonthlyUpdate()

                    End If

                Case Else

                    'Find corresponding records in dataset and remove record
                    If MessageBox.Show("Delete these rows?", "Confirm Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        Dim i, intCount As Integer

                        intCount = lvDatabase.SelectedItems.Count

                        For i = lvDatabase.Items.Count - 1 To 0 Step -1

                            If lvDatabase.Items(i).Selected = True Then
                                ID = lvDatabase.Items(i).SubItems(28).Text
                                'Delete from dataview
                                Dim dt As DataTable = DsDartPro1.Tables("301")
                                Dim dr As DataRow = dt.Rows.Find(ID)
                                dr.Delete()
                                Me.lvDatabase.Items.RemoveAt(i)
                            End If

                        Next

                        'Update
                        OleDbDataAdapter1.Update(DsDartPro1)

                        'Focus first item
                        If Me.lvDatabase.Items.Count <> 0 Then
                            Me.lvDatabase.Items(0).Focused = True
                        End If
                        txtRecordCount.Text = lvDatabase.Items.Count.ToString

                        'Update History
                        Ds301History1.Clear()
                        OleDbDataAdapter2.Fill(Ds301History1)
                        MonthlyUpdate()

                    End If

            End Select

        End If

    End Sub

#End Region

#Region "Score Selection"

    ''' <summary>
    ''' A double-click on a finish submits the whole remaining score as the turn. When Finishes has
    ''' left the list empty, nothing can be selected and the click does nothing.
    ''' </summary>
    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown

        If Not (ListView1.Items.Count = 0 Or ListView1.SelectedItems.Count = 0) Then
            If e.Clicks = 2 Then
                txtScore.Text = lblScore.Text
                Submit()
            End If
        End If

    End Sub

#End Region

#Region "Laying Out Controls"

    ''' <summary>
    ''' lvDatabase.GridLines is what frm301_Closing saves to the ini file; the button's check mark
    ''' is flipped separately.
    ''' </summary>
    Private Sub mnuGridLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGridLines.Activate

        btnGridLines.Checked = Not btnGridLines.Checked
        lvDatabase.GridLines = Not lvDatabase.GridLines

    End Sub

#End Region

#Region "Sorters"

    ''' <summary>
    ''' Column 0 sorts by the key in SubItem 28 and flips direction on every click. Other columns
    ''' flip when clicked again and start ascending otherwise.
    ''' </summary>
    Private Sub lvDatabase_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvDatabase.ColumnClick

        ' Determine whether the column is the same as the last column clicked.

        If e.Column = 0 Then

            'Sort by the ID column
            If lvDataBaseSorter.Order = SortOrder.Ascending Then
                lvDataBaseSorter.Order = SortOrder.Descending
            Else
                lvDataBaseSorter.Order = SortOrder.Ascending
            End If
            ' After this, SortColumn is 28, so the next click on any other column does not match
            ' it and starts ascending. For example, if column 3 is ascending, clicking column 0
            ' sorts by key descending.
            lvDataBaseSorter.SortColumn = 28
            Me.lvDatabase.Sort()
            ' The clicked column, 0, is stored rather than 28.
            ini.Write("301", "DataBaseColumn", e.Column)
            ini.Write("301", "DataBaseSortOrder", CType(lvDataBaseSorter.Order, Integer))

        Else

            If e.Column = lvDataBaseSorter.SortColumn Then

                ' Reverse the current sort direction for this column.

                If lvDataBaseSorter.Order = SortOrder.Ascending Then
                    lvDataBaseSorter.Order = SortOrder.Descending
                Else
                    lvDataBaseSorter.Order = SortOrder.Ascending
                End If
            Else
                ' Set the column number that is to be sorted; default to ascending.

                lvDataBaseSorter.SortColumn = e.Column
                lvDataBaseSorter.Order = SortOrder.Ascending
            End If

            ' Perform the sort with these new sort options.

            Me.lvDatabase.Sort()
            ini.Write("301", "DataBaseColumn", e.Column)
            ini.Write("301", "DataBaseSortOrder", CType(lvDataBaseSorter.Order, Integer))

        End If

    End Sub

#End Region

#End Region

End Class
