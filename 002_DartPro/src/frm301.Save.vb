' Saves a finished 301 game and returns the form to score entry. It fills a new row from the
' form's time, the two averages, up to twenty listed scores and the 100/140/180 counts, writes it
' through the first adapter, and builds a matching list view item. Because the new row carries no
' ID, the dataset is refilled and searched by date and time to find it, and that ID becomes the
' item's last sub-item. The list is then re-sorted from ini settings, the history dataset is
' reloaded, and the form's controls and counters are reset for a new game.
Partial Public Class frm301
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

#Region "Form Declarations..."
    ' Score Keeping Variables

#End Region

#Region "Save"
    ''' <summary>
    ''' The order of steps matters here: the row must be written with Update before Fill can return
    ''' its ID. txtTime must still hold the saved time during the ID search, so it is only cleared
    ''' near the end.
    ''' </summary>
    Public Sub Save()
        'increment the rowcount as we already added 1 to it...every time the 3rd dart was entered
        'on the form load, otherwise if you just use intRowCount, it will equal 2 not 3.
        intRowCount = Me.lstScore.Items.Count


        ' Column layout: 0 date, 1 time, 2 three-dart average, 3 one-dart average, 4 to 23 score
        ' lines, and 24 to 26 the 100, 140 and 180 counts.
        Dim myrow As DataRow = DsDartPro1._301.New_301Row()
        myrow(0) = Format(Today, "yyyy-MM-dd ")
        myrow(1) = Me.txtTime.Text
        myrow(2) = Format(dbl3Dart, "Fixed")
        myrow(3) = Format(dbl1Dart, "Fixed")
        ' Each of columns 4 to 23 takes list item (column minus 4) when that item exists, or an
        ' empty string otherwise. For example, with 7 items, columns 4 to 10 are filled and 11 to
        ' 23 are empty. Any items past the twentieth are not stored.
        If intRowCount > 0 Then
            myrow(4) = Trim(lstScore.Items.Item(0))
        Else
            myrow(4) = ""
        End If
        If intRowCount > 1 Then
            myrow(5) = Trim(lstScore.Items.Item(1))
        Else
            myrow(5) = ""
        End If
        If intRowCount > 2 Then
            myrow(6) = Trim(lstScore.Items.Item(2))
        Else
            myrow(6) = ""
        End If
        If intRowCount > 3 Then
            myrow(7) = Trim(lstScore.Items.Item(3))
        Else
            myrow(7) = ""
        End If
        If intRowCount > 4 Then
            myrow(8) = Trim(lstScore.Items.Item(4))
        Else
            myrow(8) = ""
        End If
        If intRowCount > 5 Then
            myrow(9) = Trim(lstScore.Items.Item(5))
        Else
            myrow(9) = ""
        End If
        If intRowCount > 6 Then
            myrow(10) = Trim(lstScore.Items.Item(6))
        Else
            myrow(10) = ""
        End If
        If intRowCount > 7 Then
            myrow(11) = Trim(lstScore.Items.Item(7))
        Else
            myrow(11) = ""
        End If
        If intRowCount > 8 Then
            myrow(12) = Trim(lstScore.Items.Item(8))
        Else
            myrow(12) = ""
        End If
        If intRowCount > 9 Then
            myrow(13) = Trim(lstScore.Items.Item(9))
        Else
            myrow(13) = ""
        End If
        If intRowCount > 10 Then
            myrow(14) = Trim(lstScore.Items.Item(10))
        Else
            myrow(14) = ""
        End If
        If intRowCount > 11 Then
            myrow(15) = Trim(lstScore.Items.Item(11))
        Else
            myrow(15) = ""
        End If
        If intRowCount > 12 Then
            myrow(16) = Trim(lstScore.Items.Item(12))
        Else
            myrow(16) = ""
        End If
        If intRowCount > 13 Then
            myrow(17) = Trim(lstScore.Items.Item(13))
        Else
            myrow(17) = ""
        End If
        If intRowCount > 14 Then
            myrow(18) = Trim(lstScore.Items.Item(14))
        Else
            myrow(18) = ""
        End If
        If intRowCount > 15 Then
            myrow(19) = Trim(lstScore.Items.Item(15))
        Else
            myrow(19) = ""
        End If
        If intRowCount > 16 Then
            myrow(20) = Trim(lstScore.Items.Item(16))
        Else
            myrow(20) = ""
        End If
        If intRowCount > 17 Then
            myrow(21) = Trim(lstScore.Items.Item(17))
        Else
            myrow(21) = ""
        End If
        If intRowCount > 18 Then
            myrow(22) = Trim(lstScore.Items.Item(18))
        Else
            myrow(22) = ""
        End If
        If intRowCount > 19 Then
            myrow(23) = Trim(lstScore.Items.Item(19))
        Else
            myrow(23) = ""
        End If


        ' The three counts are stored as Double values parsed from the integer counters.
        myrow(24) = Double.Parse(int100)
        myrow(25) = Double.Parse(int140)
        myrow(26) = Double.Parse(int180)
        DsDartPro1._301.Rows.Add(myrow)

        'Update Table
        Me.OleDbDataAdapter1.Update(Me.DsDartPro1)
        lvDatabase.Sorting = SortOrder.None
        Dim intImage As Integer
        ' Image 0 marks a three-dart average at or above the history average, and image 1 marks
        ' one below it. For example, 45.20 against 40.00 gives 0. When the history box is empty,
        ' intImage keeps its default of 0.
        If txtAverageHistory.Text <> "" Then
            If myrow(2) >= Double.Parse(txtAverageHistory.Text) Then
                intImage = 0
            Else
                intImage = 1
            End If
        End If
        ' The sub-items follow the row's columns, except that a derived value is inserted as the
        ' second sub-item, after the time.
        Dim lvhDatabase As New ListViewItem(Format(myrow(0), strDateFormat), intImage)
        lvhDatabase.SubItems.Add(myrow(1))
        ' The derived value is 301 divided by the one-dart average, rounded. For example, an
        ' average of 15.05 gives 301 / 15.05 = 20.
        lvhDatabase.SubItems.Add(CStr(Math.Round(301 / Double.Parse(myrow(3)))))
        lvhDatabase.SubItems.Add(Format(myrow(2), "Fixed"))
        lvhDatabase.SubItems.Add(Format(myrow(3), "Fixed"))
        lvhDatabase.SubItems.Add(myrow(4))
        lvhDatabase.SubItems.Add(myrow(5))
        lvhDatabase.SubItems.Add(myrow(6))
        lvhDatabase.SubItems.Add(myrow(7))
        lvhDatabase.SubItems.Add(myrow(8))
        lvhDatabase.SubItems.Add(myrow(9))
        lvhDatabase.SubItems.Add(myrow(10))
        lvhDatabase.SubItems.Add(myrow(11))
        lvhDatabase.SubItems.Add(myrow(12))
        lvhDatabase.SubItems.Add(myrow(13))
        lvhDatabase.SubItems.Add(myrow(14))
        lvhDatabase.SubItems.Add(myrow(15))
        lvhDatabase.SubItems.Add(myrow(16))
        lvhDatabase.SubItems.Add(myrow(17))
        lvhDatabase.SubItems.Add(myrow(18))
        lvhDatabase.SubItems.Add(myrow(19))
        lvhDatabase.SubItems.Add(myrow(20))
        lvhDatabase.SubItems.Add(myrow(21))
        lvhDatabase.SubItems.Add(myrow(22))
        lvhDatabase.SubItems.Add(myrow(23))
        lvhDatabase.SubItems.Add(myrow(24))
        lvhDatabase.SubItems.Add(myrow(25))
        lvhDatabase.SubItems.Add(myrow(26))

        'FOR ID
        DsDartPro1.Clear()
        ' The table is reloaded so the ID in column 27 can be read back, since the new row never
        ' set it.
        Me.OleDbDataAdapter1.Fill(Me.DsDartPro1)
        Dim i As Integer
        Dim strID As String
        ' The scan runs from the last row backwards, so the latest row matching today's date text
        ' and the entered time is used. If no row matches, strID stays Nothing and the item gets
        ' an empty ID.
        For i = DsDartPro1.Tables("301").Rows.Count - 1 To 0 Step -1
            If DsDartPro1.Tables("301").Rows(i)(0).ToString = Today And DsDartPro1.Tables("301").Rows(i)(1).ToString = txtTime.Text Then
                strID = DsDartPro1.Tables("301").Rows(i)(27).ToString
                Exit For
            End If
        Next
        lvhDatabase.SubItems.Add(strID)
        lvDatabase.Items.Add(lvhDatabase)

        ' The sorter is attached before its column and order are set. Only the explicit Sort calls
        ' below reorder the list.
        lvDatabase.ListViewItemSorter = lvDataBaseSorter
        ' The saved column defaults to 0 and the saved order to descending when the ini file has
        ' no value.
        Dim intItemValue As Integer = ini.ReadInteger("301", "DataBaseColumn", 0)
        Dim intOrderValue As Integer = ini.ReadInteger("301", "DataBaseSortOrder", SortOrder.Descending)
        lvDataBaseSorter.SortColumn = intItemValue
        lvDataBaseSorter.Order = intOrderValue
        ' A saved column of 0 is sorted on index 28 instead, which is the ID sub-item added
        ' above. Other columns are used as stored.
        If intItemValue = 0 Then
            lvDataBaseSorter.SortColumn = 28
            lvDatabase.Sort()

        Else
            lvDatabase.Sort()
        End If

        MonthlyUpdate()
        ' The record count includes the item just added.
        Me.txtRecordCount.Text = lvDatabase.Items.Count.ToString
        'Update Table
        Me.OleDbDataAdapter1.Update(Me.DsDartPro1)
        'Update 301History
        Me.Ds301History1.Clear()

        ' The 301 history dataset is refilled so it reflects the row just saved.
        Me.OleDbDataAdapter2.Fill(Me.Ds301History1)

        ' Clearing these inputs and the score list returns the form to an empty state. The
        ' visibility changes below put it back into entry mode: submit and cancel are shown, while
        ' save, delete and the Save menu item are turned off.
        Me.txtDate.Text = ""
        Me.txtTime.Text = ""
        Me.txt1Dart.Text = ""
        Me.txt3Dart.Text = ""
        Me.txt100.Text = ""
        Me.txt140.Text = ""
        Me.txt180.Text = ""
        Me.txtScore.Text = ""
        lstScore.Items.Clear()
        epFinishes.Text = "All Possible Finishes"
        lblScore.Text = "301"
        btnSave.Visible = False 'NOTES CHANGES
        btnDeleteRecord.Visible = False 'NOTES CHANGES
        lblSave.Visible = False 'NOTES CHANGES

        CT.frmContainer.mnuSave.Enabled = False
        btnSubmit.Visible = True
        btnCancel.Visible = True
        txtScore.Visible = True
        lblScore.Visible = True
        Me.AcceptButton = btnSubmit
        ToolTip1.SetToolTip(btnSubmit, "Enter your score")
        ToolTip1.SetToolTip(btnCancel, "Cancel your last score")

        txtScore.Focus()
        ' The scoring counters are zeroed so the next game starts fresh. Me.i restarts at 1, not
        ' 0.
        intScore301 = 0
        Me.intCancelValue = 0
        Me.intRowCount = 0
        Me.int100 = 0
        Me.int140 = 0
        Me.int180 = 0
        Me.i = 1

        intDartCount301 = 0
        intnmDarts = 0
        AcceptButton = btnSubmit
    End Sub
#End Region


End Class
