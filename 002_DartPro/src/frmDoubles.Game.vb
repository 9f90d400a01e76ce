' Handles this form's game and export work: ExportToHTML writes the lvDataBase list view to an
' HTML file the user picks, as a table nested in a bordered table. MontlyUpdate refills the
' monthly averages dataset and rebuilds lvMonthly with the sort column and order read from the ini
' settings. Save appends the current game to tblDoubles, writes it to the database, refills the
' three monthly datasets, reapplies the cboFilter selection and then calls NewGame. NewGame resets
' the counters, buttons and aDoubles for a fresh round starting at d1, and AddDouble fills
' aDoubles slot by slot.
Imports System.IO
Imports DartPro.Org.Mentalis.Files

Partial Public Class frmDoubles
    Inherits System.Windows.Forms.Form

    Public Sub ExportToHTML()
        ' The wait cursor is reset only after the Try block, so it returns to default whether the
        ' export succeeds, is cancelled or fails.
        Me.Cursor = Cursors.WaitCursor
        ' Declared outside the Try so the Finally block can close the file if writing stops
        ' partway.
        Dim objWS As StreamWriter = Nothing
        Try
            Dim objSaveDlg As New SaveFileDialog()
            objSaveDlg.DefaultExt = "html"
            objSaveDlg.Filter = "html files|*.html"
            objSaveDlg.Title = "Save database to HTML"
            objSaveDlg.RestoreDirectory = True

            If objSaveDlg.ShowDialog() = DialogResult.OK Then
                ' FileMode.Create overwrites an existing file of the same name.
                Dim objFS As New FileStream(objSaveDlg.FileName, FileMode.Create)
                objWS = New StreamWriter(objFS)

                objWS.Write("<html>")
                objWS.Write("<head>")
                objWS.Write("<title>Database</title>")
                objWS.Write("</head>")
                objWS.Write("<body>")
                objWS.Write("<div align='center'><h1>My Round The Board Database<br></h1></div>")
                objWS.Write("<table width='90%' border='0' align='center' cellpadding='1' cellspacing='0' bgcolor='#AFB5BD'>")
                objWS.Write("<tr>")
                objWS.Write("<td><table width='100%' border='0' cellpadding='0' bgcolor='#FFFFFF'>")

                objWS.Write("<tr bgcolor='#F7F7F8'>")
                ' One header cell is written for each list view column, using its header text.
                For Each cd As ColumnHeader In lvDataBase.Columns
                    objWS.Write("<td><strong><font face='Verdana' size='2' bgcolor='#F7F7F8'>" & cd.Text)
                    objWS.Write("</font></strong></td>")
                Next

                objWS.Write("</tr>")

                ' Each row writes exactly four cells, from the item text and sub-items 1 to 3; an
                ' item with fewer sub-items throws, which the Catch below reports.
                For Each lvi As ListViewItem In lvDataBase.Items
                    objWS.Write("<tr>")

                    objWS.Write("<td>")
                    objWS.Write(lvi.Text)
                    objWS.Write("</td>")

                    objWS.Write("<td>")
                    objWS.Write(lvi.SubItems(1).Text)
                    objWS.Write("</td>")

                    objWS.Write("<td>")
                    objWS.Write(lvi.SubItems(2).Text)
                    objWS.Write("</td>")

                    objWS.Write("<td>")
                    ' A fourth column holding "r" is exported as No; any other text is exported as
                    ' Yes.
                    If lvi.SubItems(3).Text = "r" Then
                        objWS.Write("No")
                    Else : objWS.Write("Yes")
                    End If

                    objWS.Write("</td>")

                    objWS.Write("</tr>")
                Next

                ' The footer row has three blank cells and a right-aligned caption, matching the
                ' four data columns.
                objWS.Write("<tr bgcolor='#F7F7F8'>")

                objWS.Write("<td>&nbsp;</td>" & "<td>&nbsp;</td>" & "<td>&nbsp;</td>")

                objWS.Write("<td align ='right'>" & "<font color='#AFB5BD' size='2'>Sample Software 2005</font>" & "</td>")

                objWS.Write("</table>")

                objWS.Write("</table>")

                objWS.Write("</html>")

                objWS.Close()
            End If

        Catch ex As Exception
            ' Any failure in the dialog, file creation or writing ends here with one generic
            ' message, and any part already written stays in the file.
            MessageBox.Show("Sorry, but due to an unknown error DartPro could not export your Database to HTML.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If objWS IsNot Nothing Then objWS.Close()
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Public Sub MontlyUpdate()
        DsAverageDoublesByMonth1.Clear()
        ' Clearing first keeps Fill from adding rows on top of the previous load.
        OleDbDataAdapter2.Fill(DsAverageDoublesByMonth1)
        lvMonthly.BeginUpdate()
        lvMonthly.Items.Clear()
        ' The sorter is detached while items are added and a new one is attached afterwards, so
        ' the list is sorted once at the end.
        lvMonthly.ListViewItemSorter = Nothing
        lvMonthly.Sorting = SortOrder.None
        For Each dr As DataRow In DsAverageDoublesByMonth1.qDoubles.Rows
            Dim lvi As ListViewItem
            lvi = New ListViewItem(CStr(dr.Item(0)))
            lvi.SubItems.Add(FormatPercent(dr.Item(1)))
            lvMonthly.Items.Add(lvi)
        Next
        lvMonthSorter = New MonthColumnSorter()
        lvMonthly.ListViewItemSorter = lvMonthSorter
        ' When the keys are missing, the sort uses column 0 in descending order.
        Dim VerIntCol As Integer = ini.ReadInteger("Round The Board", "MonthColumn", 0)
        Dim SortIntOrder As Integer = ini.ReadInteger("Round The Board", "MonthSortOrder", SortOrder.Descending)
        lvMonthSorter.SortColumn = VerIntCol
        lvMonthSorter.Order = CType(SortIntOrder, SortOrder)
        lvMonthly.Sort()
        RestoreColumnData(lvDataBase, strAppPath & "\Data\DoublesDataBase.config")
        RestoreColumnData(lvMonthly, strAppPath & "\Data\DoublesMonthly.config")
        lvMonthly.EndUpdate()
    End Sub

    Public Sub Save()
        ' Item 0 is left unset here; only the date, time, percentage and bull flag are filled.
        Dim drNew As DataRow = DsDoubles1.tblDoubles.NewRow

        drNew.Item(1) = Format(Today, strDateFormat)
        drNew.Item(2) = Format(Now, "HH:mm:ss")
        drNew.Item(3) = dblPercentage
        drNew.Item(4) = chkBull.Checked
        DsDoubles1.tblDoubles.Rows.Add(drNew)
        ' The new row is written first, so the three refilled monthly datasets already include
        ' this game.
        OleDbDataAdapter1.Update(DsDoubles1)
        DsAverageDoublesByMonth1.Clear()
        OleDbDataAdapter2.Fill(DsAverageDoublesByMonth1)
        DsAverageDoublesByMonthWithBull1.Clear()
        OleDbDataAdapter3.Fill(DsAverageDoublesByMonthWithBull1)
        DsAverageDoublesByMonthWithOutBull1.Clear()
        OleDbDataAdapter4.Fill(DsAverageDoublesByMonthWithOutBull1)
        GetGrandAverage(CStr(cboFilter.SelectedItem))
        FilterDataBase(CStr(cboFilter.SelectedItem))
        FilterMonthDataBase(CStr(cboFilter.SelectedItem))
        ' NewGame runs last, so the counters are reset only after their values have been stored.
        NewGame()
    End Sub

    Public Sub NewGame()
        intThrows = 0
        intScored = 0
        dblPercentage = 0
        intThreeDarts = 0
        intHitPerRound = 0
        rCurrentRegion = d1
        ' dblPercentage is a fraction, shown times 100 in Fixed format, so 0 appears as 0.00.
        txtPercentage.Text = Format(dblPercentage * 100, "Fixed")
        picBullPre.Refresh()

        btnSave.Enabled = False
        btnSubmit.Enabled = True
        btnCancel.Enabled = True

        CT.frmContainer.mnuSave.Enabled = False
        lvRounds.Items.Clear()
        chkBull.Enabled = True
        blFinished = False
        ' Zeroing the three slots lets AddDouble fill them again from the start.
        Array.Clear(aDoubles, 0, 3)
        lblDouble.Text = "Double 1"
    End Sub

    Public Sub AddDouble(ByVal Dubbel As Integer)
        ' Fills the first slot still holding zero and ignores the value once all three are used;
        ' for example {5,0,0} with 12 becomes {5,12,0}. Passing 0 leaves the slot looking empty.
        If aDoubles.GetValue(0) = 0 Then
            aDoubles.SetValue(Dubbel, 0)
            Exit Sub
        End If
        If aDoubles.GetValue(1) = 0 Then
            aDoubles.SetValue(Dubbel, 1)
            Exit Sub
        End If
        If aDoubles.GetValue(2) = 0 Then
            aDoubles.SetValue(Dubbel, 2)
            Exit Sub
        End If
    End Sub

    Public Function GetImageFromResource( _
        ByVal ImageFileName As String) As Image

        Dim oStream As System.IO.Stream
        Dim oAssembly As System.Reflection.Assembly
        Dim oImage As Bitmap

        oAssembly = GetType(frmDoubles).Assembly

        ' The manifest resource name is "DartPro." followed by the file name; if no resource
        ' matches, the stream is Nothing and the Bitmap constructor throws.
        oStream = oAssembly.GetManifestResourceStream( _
          "DartPro." & ImageFileName)

        ' Read the resource file data.
        oImage = New Bitmap(oStream)

        Return oImage

    End Function
End Class
