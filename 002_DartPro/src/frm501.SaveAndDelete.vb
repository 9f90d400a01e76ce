Imports GarnoLio
Imports DartPro.Org.Mentalis.Files
Partial Public Class frm501
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region

#Region " Save "
    ''' <summary>
    ''' Saves a finished game as one row: date, time, 3-dart and 1-dart averages, up to 20 turn
    ''' scores and the 100, 140 and 180 counts. It then adds the game to the history list with its
    ''' ID, re-sorts the list and resets the form.
    ''' </summary>
    Public Sub Save()
        Dim intColumn As Integer
        Dim intSortOrder As Integer
        ' This is the number of turns entered for this game.
        intRowCount = lstScore.Items.Count 'To get the row count for the amount of numbers in lstScore listbox

        Dim drDataRow As DataRow = DsDartPro1.Main.NewRow 'Creates a new row within dataset
        ' The date is stored as yyyy-MM-dd text, including the trailing space. The ID lookup
        ' below reads it back with CDate and compares it with Today.
        drDataRow(0) = Format(Today, "yyyy-MM-dd ")
        drDataRow(1) = txtTime.Text
        drDataRow(2) = Format(dbl3Dart, "Fixed")
        drDataRow(3) = Format(dbl1Dart, "Fixed")
        ' Only the first 20 turns in lstScore are stored, in columns 4 to 23. Any turn that was
        ' not thrown is stored as an empty string instead of being left null.
        If intRowCount > 0 Then
            drDataRow(4) = Trim(CStr(lstScore.Items(0)))
        Else : drDataRow(4) = ""
        End If
        If intRowCount > 1 Then
            drDataRow(5) = Trim(CStr(lstScore.Items(1)))
        Else : drDataRow(5) = ""
        End If
        If intRowCount > 2 Then
            drDataRow(6) = Trim(CStr(lstScore.Items(2)))
        Else : drDataRow(6) = ""
        End If
        If intRowCount > 3 Then
            drDataRow(7) = Trim(CStr(lstScore.Items(3)))
        Else : drDataRow(7) = ""
        End If
        If intRowCount > 4 Then
            drDataRow(8) = Trim(CStr(lstScore.Items(4)))
        Else : drDataRow(8) = ""
        End If
        If intRowCount > 5 Then
            drDataRow(9) = Trim(CStr(lstScore.Items(5)))
        Else : drDataRow(9) = ""
        End If
        If intRowCount > 6 Then
            drDataRow(10) = Trim(CStr(lstScore.Items(6)))
        Else : drDataRow(10) = ""
        End If
        If intRowCount > 7 Then
            drDataRow(11) = Trim(CStr(lstScore.Items(7)))
        Else : drDataRow(11) = ""
        End If
        If intRowCount > 8 Then
            drDataRow(12) = Trim(CStr(lstScore.Items(8)))
        Else : drDataRow(12) = ""
        End If
        If intRowCount > 9 Then
            drDataRow(13) = Trim(CStr(lstScore.Items(9)))
        Else : drDataRow(13) = ""
        End If
        If intRowCount > 10 Then
            drDataRow(14) = Trim(CStr(lstScore.Items(10)))
        Else : drDataRow(14) = ""
        End If
        If intRowCount > 11 Then
            drDataRow(15) = Trim(CStr(lstScore.Items(11)))
        Else : drDataRow(15) = ""
        End If
        If intRowCount > 12 Then
            drDataRow(16) = Trim(CStr(lstScore.Items(12)))
        Else : drDataRow(16) = ""
        End If
        If intRowCount > 13 Then
            drDataRow(17) = Trim(CStr(lstScore.Items(13)))
        Else : drDataRow(17) = ""
        End If
        If intRowCount > 14 Then
            drDataRow(18) = Trim(CStr(lstScore.Items(14)))
        Else : drDataRow(18) = ""
        End If
        If intRowCount > 15 Then
            drDataRow(19) = Trim(CStr(lstScore.Items(15)))
        Else : drDataRow(19) = ""
        End If
        If intRowCount > 16 Then
            drDataRow(20) = Trim(CStr(lstScore.Items(16)))
        Else : drDataRow(20) = ""
        End If
        If intRowCount > 17 Then
            drDataRow(21) = Trim(CStr(lstScore.Items(17)))
        Else : drDataRow(21) = ""
        End If
        If intRowCount > 18 Then
            drDataRow(22) = Trim(CStr(lstScore.Items(18)))
        Else : drDataRow(22) = ""
        End If
        If intRowCount > 19 Then
            drDataRow(23) = Trim(CStr(lstScore.Items(19)))
        Else : drDataRow(23) = ""
        End If
        ' Columns 24 to 26 hold this game's counts of 100, 140 and 180 scores.
        drDataRow(24) = Double.Parse(int100)
        drDataRow(25) = Double.Parse(int140)
        drDataRow(26) = Double.Parse(int180)
        DsDartPro1.Main.Rows.Add(drDataRow)
        ' The new row is written to the database before the list view item is built from it.
        OleDbDataAdapter1.Update(DsDartPro1)

        ' Sorting is switched off while the new item is added. The column sorter below then
        ' applies the saved order.
        lvDatabase.Sorting = SortOrder.None
        Dim itemBackColor As Integer = 0
        If txtAverageHistory.Text <> "" Then
            ' The image index is 0 when this game's 3-dart average is at least the history
            ' average, and 1 when it is lower. If there is no history average, it stays 0.
            If drDataRow(2) >= Double.Parse(txtAverageHistory.Text) Then itemBackColor = 0 Else itemBackColor = 1
        End If
        Dim ListViewItem As New ListViewItem(Format(drDataRow(0), strDateFormat), itemBackColor)
        ListViewItem.SubItems.Add(drDataRow(1))
        ' Darts thrown are estimated as 501 divided by the one-dart average, rounded. For example,
        ' 501 / 20.88 = 23.99, shown as 24.
        ListViewItem.SubItems.Add(Math.Round(501 / Double.Parse(drDataRow(3))))
        ListViewItem.SubItems.Add((Format(drDataRow(2), "Fixed")))
        ListViewItem.SubItems.Add(Format(drDataRow(3), "Fixed"))
        ListViewItem.SubItems.Add(txt9DartAvg.Text)
        ListViewItem.SubItems.Add(drDataRow(4))
        ListViewItem.SubItems.Add(drDataRow(5))
        ListViewItem.SubItems.Add(drDataRow(6))
        ListViewItem.SubItems.Add(drDataRow(7))
        ListViewItem.SubItems.Add(drDataRow(8))
        ListViewItem.SubItems.Add(drDataRow(9))
        ListViewItem.SubItems.Add(drDataRow(10))
        ListViewItem.SubItems.Add(drDataRow(11))
        ListViewItem.SubItems.Add(drDataRow(12))
        ListViewItem.SubItems.Add(drDataRow(13))
        ListViewItem.SubItems.Add(drDataRow(14))
        ListViewItem.SubItems.Add(drDataRow(15))
        ListViewItem.SubItems.Add(drDataRow(16))
        ListViewItem.SubItems.Add(drDataRow(17))
        ListViewItem.SubItems.Add(drDataRow(18))
        ListViewItem.SubItems.Add(drDataRow(19))
        ListViewItem.SubItems.Add(drDataRow(20))
        ListViewItem.SubItems.Add(drDataRow(21))
        ListViewItem.SubItems.Add(drDataRow(22))
        ListViewItem.SubItems.Add(drDataRow(23))
        ListViewItem.SubItems.Add(drDataRow(24))
        ListViewItem.SubItems.Add(drDataRow(25))
        ListViewItem.SubItems.Add(drDataRow(26))
        ' The dataset is reloaded so the ID column can be read back for the game just saved. It
        ' is cleared first so Fill does not add to the rows already loaded.
        DsDartPro1.Clear()
        OleDbDataAdapter1.Fill(DsDartPro1)
        Dim intIDCount As Integer
        Dim strID As String
        ' This searches from the last row back and stops at the first row whose date is today and
        ' whose time equals txtTime, so the newest match wins. If nothing matches, strID stays
        ' Nothing.
        For intIDCount = DsDartPro1.Tables("Main").Rows.Count - 1 To 0 Step -1
            If CDate(DsDartPro1.Tables("Main").Rows(intIDCount).Item(0).ToString) = Today And DsDartPro1.Tables("Main").Rows(intIDCount).Item(1).ToString = txtTime.Text Then
                strID = DsDartPro1.Tables("Main").Rows(intIDCount).Item(27).ToString
                Exit For
            End If
        Next
        ListViewItem.SubItems.Add(strID)
        lvDatabase.Items.Add(ListViewItem)


        lvDatabase.ListViewItemSorter = lvDataBaseSorter
        ' The saved sort column and order are read from the "501" section of the ini file. The
        ' defaults are column 0 and descending.
        intColumn = ini.ReadInteger("501", "DataBaseColumn", 0)
        intSortOrder = ini.ReadInteger("501", "DataBaseSortOrder", SortOrder.Descending)
        lvDataBaseSorter.SortColumn = intColumn
        lvDataBaseSorter.Order = intSortOrder
        ' A saved column of 0 is sorted on column 29 instead.
        If intColumn = 0 Then
            lvDataBaseSorter.SortColumn = 29
            lvDatabase.Sort()
        Else
            lvDatabase.Sort()
        End If

        MonthlyUpdate()
        ' The count is taken after the new item has been added, so it includes this game.
        txtRecordCount.Text = lvDatabase.Items.Count.ToString


        OleDbDataAdapter1.Update(DsDartPro1)

        ' The history dataset is cleared before the refill so the game rows are not added twice.
        Ds501History1.Clear()
        OleDbDataAdapter2.Fill(Ds501History1)

        txtDate.Text = ""
        txtTime.Text = ""
        txt1Dart.Text = ""
        txt3Dart.Text = ""
        txt100.Text = ""
        txt140.Text = ""
        txt180.Text = ""
        txtScore.Text = ""
        txt9DartAvg.Text = ""
        epFinishes.Text = "All Possible Finishes"

        lstScore.Items.Clear()
        lblScore.Text = "501"

        btnSave.Visible = False
        btnDeleteRecord.Visible = False
        lblSave.Visible = False
        CT.frmContainer.mnuSave.Enabled = False

        btnSubmit.Visible = True
        btnCancel.Visible = True
        txtScore.Visible = True
        lblScore.Visible = True

        lblYourScore.Visible = True
        AcceptButton = btnSubmit
        ToolTip1.SetToolTip(btnSubmit, "Enter your score")
        ToolTip1.SetToolTip(btnCancel, "Cancel your last score")
        txtScore.Focus()


        ' These resets match the ones in DeleteRecord. Keep the two lists in step or the next game
        ' starts with old totals.
        intScore501 = 0 'Reset the total counter
        intCancelValue = 0
        intRowCount = 0
        int100 = 0
        int140 = 0
        int180 = 0 'Score totals
        i = 1 'Counter to reset the arrowlabel
        intDartCount501 = 0 'Reset the dart counter for the next new throw
        intnmDarts = 0
        AcceptButton = btnSubmit 'Re-activate the enter key.
    End Sub
#End Region

#Region " DeleteRecord "
    ''' <summary>
    ''' Throws away the finished game without writing anything to the database. It then resets the
    ''' form and counters for a new game of 501.
    ''' </summary>
    Public Sub DeleteRecord()
        txtDate.Text = ""
        txtTime.Text = ""
        txt1Dart.Text = ""
        txt3Dart.Text = ""
        txt100.Text = ""
        txt140.Text = ""
        txt180.Text = ""
        txt9DartAvg.Text = ""
        dcFinishes.Text = "All Possible Finishes"

        lstScore.Items.Clear()
        lblScore.Text = "501"

        btnSave.Visible = False
        btnDeleteRecord.Visible = False
        lblSave.Visible = False

        btnSubmit.Visible = True
        btnCancel.Visible = True
        txtScore.Visible = True
        txtScore.Text = ""
        lblScore.Visible = True
        lblYourScore.Visible = True
        AcceptButton = btnSubmit
        ToolTip1.SetToolTip(btnSubmit, "Enter your score")
        ToolTip1.SetToolTip(btnCancel, "Cancel your last score")
        txtScore.Focus()

        intScore501 = 0 'Reset the total counter
        intCancelValue = 0
        intRowCount = 0
        int100 = 0
        int140 = 0
        int180 = 0 'Score totals
        intDartCount501 = 0 'Reset the dart counter for the next new throw
        i = 1 'Counter to reset the arrowlabel
        intnmDarts = 0
    End Sub
#End Region
End Class
