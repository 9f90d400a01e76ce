Imports System.IO

''' <summary>
''' Saves a list of saved games as an HTML page or as a CSV file that Excel opens, for the games
''' written after the first ones (each of those has its own copy).
''' </summary>
Module ListViewExport

    Public Sub ExportListViewToHTML(ByVal lv As ListView, ByVal Title As String)
        Cursor.Current = Cursors.WaitCursor
        Dim SW As StreamWriter = Nothing
        Try
            Dim dialog As New SaveFileDialog
            dialog.DefaultExt = "html"
            dialog.Filter = "html files|*.html"
            dialog.Title = "Save database to HTML"
            dialog.RestoreDirectory = True
            If dialog.ShowDialog() = DialogResult.OK Then
                SW = New StreamWriter(dialog.FileName, False)
                SW.Write("<html><head><title>Database</title></head><body>")
                SW.Write("<div align='center'><h1>" & Title & "<br></h1></div>")
                SW.Write("<table width='90%' border='0' align='center' cellpadding='1' cellspacing='0' bgcolor='#AFB5BD'>")
                SW.Write("<tr><td><table width='100%' border='0' cellpadding='0' bgcolor='#FFFFFF'>")
                SW.Write("<tr bgcolor='#F7F7F8'>")
                For Each Column As ColumnHeader In lv.Columns
                    SW.Write("<td><strong><font face='Verdana' size='2'>" & Column.Text & "</font></strong></td>")
                Next
                SW.Write("</tr>")
                For Each Item As ListViewItem In lv.Items
                    SW.Write("<tr>")
                    For Each Column As ColumnHeader In lv.Columns
                        SW.Write("<td>" & Item.SubItems(Column.Index).Text & "</td>")
                    Next
                    SW.Write("</tr>")
                Next
                SW.Write("</table></td></tr></table></body></html>")
                SW.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("Sorry, but due to an unknown error DartPro could not export your Database to HTML." _
                            , "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SW IsNot Nothing Then SW.Close()
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub ExportListViewToExcel(ByVal lv As ListView)
        Cursor.Current = Cursors.WaitCursor
        Dim SW As StreamWriter = Nothing
        Try
            Dim Dialog As New SaveFileDialog
            Dialog.DefaultExt = "csv"
            Dialog.Filter = "csv files|*.csv"
            Dialog.Title = "Save database to Excel"
            Dialog.RestoreDirectory = True
            If Dialog.ShowDialog() = DialogResult.OK Then
                SW = New StreamWriter(Dialog.FileName, False)
                Dim ExcelStrings As String = ""
                For Each Column As ColumnHeader In lv.Columns
                    ExcelStrings &= Column.Text & ","
                Next
                SW.WriteLine(ExcelStrings.TrimEnd(CChar(",")))
                For Each Item As ListViewItem In lv.Items
                    ExcelStrings = ""
                    For Each Column As ColumnHeader In lv.Columns
                        ExcelStrings &= Item.SubItems(Column.Index).Text & ","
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
        Cursor.Current = Cursors.Default
    End Sub

End Module
