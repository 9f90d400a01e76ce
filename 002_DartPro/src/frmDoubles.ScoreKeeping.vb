Option Strict Off
Option Explicit On 
Imports System.io
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class frmDoubles
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub lvDatabase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvDataBase.KeyDown
        'Select all the items in the listview when pressing CTRL + A
        Dim li As ListViewItem
        ' Ctrl+A selects every item in the list.
        If e.KeyCode = Keys.A And e.Control = True Then
            For Each li In lvDataBase.Items
                li.Selected = True
            Next
        End If
    End Sub

    Public Sub Delete_Clicked()
        'deletes the selected items from the listview and the databases.
        Dim intcount As Integer = lvDataBase.SelectedItems.Count
        Dim i As Integer
        Dim storageKey As String

        ' Nothing is deleted unless blDeleteRecord is set.
        If blDeleteRecord = True Then

            Select Case intcount
                Case 0
                    'Nothing selected

                Case 1
                    ' The Tag holds the tblDoubles key used by Rows.Find below.
                    storageKey = CType(lvDataBase.SelectedItems(0).Tag, String)

                    If MessageBox.Show("Delete this row?", "Confirm Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                        ' Delete only marks the row. The Update call that follows sends the
                        ' deletion to the database, so Delete must come first.
                        Dim drDelete As DataRow = dsDoubles1.tblDoubles.Rows.Find(storageKey)

                        'Delete the row from the dataset
                        drDelete.Delete()

                        'Update database with the dataset row deletion
                        OleDbDataAdapter1.Update(dsDoubles1)

                        'remove from listview
                        lvDataBase.Items.Remove(lvDataBase.SelectedItems(0))

                        ' Focus goes to the first remaining item. The count check is needed
                        ' because Items(0) throws on an empty list.
                        If lvDataBase.Items.Count <> 0 Then
                            lvDataBase.Items(0).Focused = True
                        End If

                        'Update database with the dataset row deletion
                        OleDbDataAdapter1.Update(dsDoubles1)

                        'Update the monthdatabase
                        MontlyUpdate()

                        'Get the new grand average
                        GetGrandAverage(Me.cboFilter.SelectedItem)

                        'Set grand average textbox
                        txtGrandAverage.Text = FormatPercent(dblGrandAverage)
                    End If

                Case Else
                    If MessageBox.Show("Delete these rows?", "Confirm Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                        ' Walk backwards because RemoveAt shifts every later item down by one.
                        ' Going forwards would skip the item after each removal.
                        For i = lvDataBase.Items.Count - 1 To 0 Step -1
                            If lvDataBase.Items(i).Selected = True Then
                                storageKey = CType(lvDataBase.Items(i).Tag, String)
                                Dim drDeletes As DataRow
                                drDeletes = dsDoubles1.tblDoubles.Rows.Find(storageKey)

                                'Delete the row from the dataset
                                drDeletes.Delete()

                                'remove from listview
                                lvDataBase.Items.RemoveAt(i)
                            End If

                        Next

                        If lvDataBase.Items.Count <> 0 Then
                            lvDataBase.Items(0).Focused = True
                        End If

                        'Update database with the dataset row deletion
                        OleDbDataAdapter1.Update(dsDoubles1)

                        'Update the monthdatabase
                        MontlyUpdate()

                        'Get the new grand average
                        GetGrandAverage(Me.cboFilter.SelectedItem)

                        'Set grand average textbox
                        txtGrandAverage.Text = FormatPercent(dblGrandAverage)
                    End If

            End Select

        End If

        Me.Refresh()
    End Sub

    Private Sub chkBull_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBull.CheckedChanged
        'bull just got hit
        Dim g As Graphics
        Dim blScoutDialog As Boolean = True

        ' CreateGraphics draws straight onto the control, so the next repaint of picBullPre erases
        ' the drawing.
        g = picBullPre.CreateGraphics
        Select Case chkBull.Checked
            Case False
                ' The bounding box starts at (212, 212) and is 34 wide, so the circle is centred
                ' on (229, 229). Unchecked paints it with the normal bull texture.
                g.FillEllipse(myTextureBrush, 212, 212, 34, 34)

                'Raise scoutdialog to collect #throws after 20 darts have been scored on the current bull.
                If intScored = 20 Then
                    Dim dlgScoutDialog As New frmThrows
                    ' A minimum of 0 lets the user confirm without adding throws.
                    dlgScoutDialog.nmDarts.Minimum = 0
                    'Set owner window
                    dlgScoutDialog.ShowDialog(Me)
                    ' On OK the session ends whatever the dart count. After this block the
                    ' percentage is intScored / intThrows: 20 scored in 50 throws gives 0.4, shown
                    ' as "40.00". Save is then enabled and Submit and Cancel are disabled.
                    If dlgScoutDialog.DialogResult = DialogResult.OK Then
                        blFinished = True
                        Dim intThrow As Integer = CInt(dlgScoutDialog.nmDarts.Value)
                        ' Only a non-zero count adds to intThrows and adds a round row.
                        If intThrow <> 0 Then
                            'finish the game on the current bull with the selected dart throw.
                            blFinished = True
                            'add throws to total throws.
                            intThrows = intThrows + intThrow
                            'Create new rounds listview item
                            Dim intItemCount As Integer = lvRounds.Items.Count + 1
                            ' Rounds are numbered from the current count: with 3 rows already
                            ' listed the new one is "4".
                            Dim lviRound As New ListViewItem(intItemCount.ToString)
                            'Add the numbers originally scored on the bull
                            lviRound.SubItems.Add("0")
                            lviRound.SubItems.Add("-")
                            'Place new child item into lvRounds
                            lvRounds.Items.Add(lviRound)
                        Else
                            blFinished = True
                        End If

                        'Calculate percentage
                        dblPercentage = intScored / intThrows
                        'Update percent text
                        txtPercentage.Text = Format(dblPercentage * 100, "Fixed")

                        'Set finished!
                        lblDouble.Text = "Finished!"
                        'Disable submit button
                        btnSubmit.Enabled = False
                        'Disable cancel button
                        btnCancel.Enabled = False
                        'Enable save button
                        btnSave.Enabled = True
                        'Enable Save Menu Item
                        CT.frmContainer.mnuSave.Enabled = True
                        Me.Refresh()
                        picBull.Refresh()
                    End If
                    dlgScoutDialog.Dispose()
                End If

            Case True
                ' Checked paints the same circle with the final-bull texture.
                g.FillEllipse(myFinalBullTextureBrush, 212, 212, 34, 34)
        End Select
        g.Dispose()

    End Sub

    ''' <summary>
    ''' The grand average is refreshed first, then the database list, then the monthly list, all
    ''' from the same filter selection.
    ''' </summary>
    Private Sub cboFilter_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedValueChanged
        'POPULATE THE TXTGRANDAVERAGE
        GetGrandAverage(Me.cboFilter.SelectedItem)

        'Populate the listviewdatabase
        FilterDataBase(Me.cboFilter.SelectedItem)

        'Populate the Monthly listview and parts of the graph
        FilterMonthDataBase(Me.cboFilter.SelectedItem)

    End Sub

    Private Sub picBullPre_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBullPre.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

#Region "Menu handlers"

    Private Sub btnGridLines_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGridLines.Activate
        'Turn grid lines on or off for lvDataBase
        btnGridLines.Checked = Not btnGridLines.Checked
        ' Both are flipped separately, so the menu check matches the grid lines only while they
        ' start out matching.
        lvDataBase.GridLines = Not lvDataBase.GridLines
    End Sub

    ''' <summary>
    ''' Column order is restored from a config file in the Data folder under strAppPath.
    ''' </summary>
    Private Sub btnColumnOrder_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColumnOrder.Activate
        'Restore the order of all columns
        RestoreColumnData(lvDataBase, Me.strAppPath + "\Data\ResDoubleDataBase.config")
    End Sub

    Private Sub cmHTML_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmHTML.Activate
        'Export database into html file
        ExportToHTML()
    End Sub

    Private Sub cmExcel_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmExcel.Activate
        'Export database into excel file.
        ExportToExcel()
    End Sub

#End Region

End Class

''' <summary>
''' IComparer for ListView items. Column 0 sorts by numeric Tag, 1 by date, 2 by percentage and 3 by
''' case-insensitive text.
''' </summary>
Public Class DoublesColumnSorter
    Implements IComparer
    'class level declares
    Friend ColumnToSort As Integer
    Friend OrderOfSort As SortOrder
    Friend ObjectCompare As CaseInsensitiveComparer

    Public Sub New()
        'Initialize column to 0
        ColumnToSort = 0
        'Initialize the sort order as "none"
        OrderOfSort = SortOrder.None
        'Initialize the CaseInsensitiveComparer object
        ObjectCompare = New CaseInsensitiveComparer()
    End Sub

    '***************************************************************************************************************'
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim compareResult As Integer
        'Cast compared objects to a listviewitem objects
        Dim listviewX As ListViewItem = CType(x, ListViewItem)
        Dim listviewY As ListViewItem = CType(y, ListViewItem)
        'Compare the two items depending on the selected column to be sorted.
        Select Case ColumnToSort
            Case 0
                ' Column 0 sorts by the Tag, the row's storage key, parsed as a number, so "10"
                ' sorts after "9". The Tag must hold a numeric string or Parse throws.
                compareResult = ObjectCompare.Compare(Single.Parse(CType(listviewX.Tag, String)), Single.Parse(CType(listviewY.Tag, String)))
            Case 1
                ' DateTime.Parse reads the cell with the current culture and throws
                ' FormatException on text it cannot parse.
                compareResult = DateTime.Compare(DateTime.Parse(listviewX.SubItems(ColumnToSort).Text), DateTime.Parse(listviewY.SubItems(ColumnToSort).Text))
            Case 2
                ' Strip the trailing "%" so "85.5%" compares as 85.5. A numeric compare puts "9%"
                ' before "10%", which a text compare would not.
                compareResult = ObjectCompare.Compare(Single.Parse(listviewX.SubItems(ColumnToSort).Text.TrimEnd(New Char(0) {"%"c})), Single.Parse(listviewY.SubItems(ColumnToSort).Text.TrimEnd(New Char(0) {"%"c})))
            Case 3
                compareResult = ObjectCompare.Compare(listviewX.SubItems(ColumnToSort).Text, listviewY.SubItems(ColumnToSort).Text)

        End Select
        'determine what the last sort order was and change it.
        If OrderOfSort = SortOrder.Ascending Then
            Return compareResult
        ElseIf OrderOfSort = SortOrder.Descending Then
            ' Negating the result reverses the ascending order.
            Return (-compareResult)
        Else
            ' With SortOrder.None every pair compares equal, so the items keep the order they were
            ' given.
            Return 0
        End If
    End Function
    '***************************************************************************************************************'

    Property SortColumn() As Integer
        Get
            Return ColumnToSort
        End Get
        Set(ByVal Value As Integer)
            ColumnToSort = Value
        End Set
    End Property

    Property Order() As SortOrder
        Get
            Return OrderOfSort
        End Get
        Set(ByVal Value As SortOrder)
            OrderOfSort = Value
        End Set

    End Property
End Class

''' <summary>
''' IComparer for ListView items. Column 0 sorts by date and column 1 by percentage; other columns
''' compare equal.
''' </summary>
Public Class MonthColumnSorter
    Implements IComparer
    'class level declares
    Friend ColumnToSort As Integer
    Friend OrderOfSort As SortOrder
    Friend ObjectCompare As CaseInsensitiveComparer

    Public Sub New()
        'Initialize column to 0
        ColumnToSort = 0
        'Initialize the sort order as "none"
        OrderOfSort = SortOrder.None
        'Initialize the CaseInsensitiveComparer object
        ObjectCompare = New CaseInsensitiveComparer()
    End Sub

    '***************************************************************************************************************'
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim compareResult As Integer
        'Cast compared objects to a listviewitem objects
        Dim listviewX As ListViewItem = CType(x, ListViewItem)
        Dim listviewY As ListViewItem = CType(y, ListViewItem)
        'Compare the two items depending on the selected column to be sorted.
        Select Case ColumnToSort
            Case 0
                compareResult = DateTime.Compare(DateTime.Parse(listviewX.SubItems(ColumnToSort).Text), DateTime.Parse(listviewY.SubItems(ColumnToSort).Text))
            Case 1
                compareResult = ObjectCompare.Compare(Single.Parse(listviewX.SubItems(ColumnToSort).Text.TrimEnd(New Char(0) {"%"c})), Single.Parse(listviewY.SubItems(ColumnToSort).Text.TrimEnd(New Char(0) {"%"c})))

        End Select
        'determine what the last sort order was and change it.
        If OrderOfSort = SortOrder.Ascending Then
            Return compareResult
        ElseIf OrderOfSort = SortOrder.Descending Then
            Return (-compareResult)
        Else
            Return 0
        End If
    End Function
    '***************************************************************************************************************'

    Property SortColumn() As Integer
        Get
            Return ColumnToSort
        End Get
        Set(ByVal Value As Integer)
            ColumnToSort = Value
        End Set
    End Property

    Property Order() As SortOrder
        Get
            Return OrderOfSort
        End Get
        Set(ByVal Value As SortOrder)
            OrderOfSort = Value
        End Set

    End Property
End Class
