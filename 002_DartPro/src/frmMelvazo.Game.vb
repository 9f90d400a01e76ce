' Runs the game on this form and reports on saved results. A game starts at 27 points. Each round
' the player enters 0 to 3 hits at the current target intDouble, which runs 1 to 20 and then 25.
' btnSubmit_Click scores the round, adds a row to lvRounds and advances the target. It calls
' EndGame when the total would drop below zero or after the 25 round. btnCancel_Click undoes the
' last row. SetNewGameButtons must reset the counters before btnNewGame_Click shows the entry
' controls. Statistics fills lvDoubleMonth from the qMelvazo query, and the two export methods
' write the contents of lvData to HTML or CSV.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frmMelvazo
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Variables "

#End Region

#Region " Special Variables for Maths "

#End Region

#Region " Chart Special "

    ''' <summary>
    ''' Builds one lvDoubleMonth row per query row. The row starts with the month taken from column
    ''' 0. Then come 21 percentages, each column i divided by column i + 21, so columns 4 to 24 are
    ''' divided by columns 25 to 45. The connection comes from strConn. Any exception is swallowed,
    ''' and the Finally block closes the connection.
    ''' </summary>
    Public Sub Statistics()
        Dim conn As OleDbConnection = Nothing
        Try
            conn = New OleDbConnection(strConn)
            Conn.Open()
            Dim dtGetData As New DataTable("qMelvazo")
            Dim objDataAdapter As New OleDbDataAdapter("SELECT * FROM qMelvazo ORDER BY [Datum By Month]", conn)
            Dim oBuild As New OleDbCommandBuilder(objDataAdapter)
            objDataAdapter.Fill(dtGetData)
            Dim dtsMelvazo As New DataSet
            dtsMelvazo.Tables.Add(dtGetData)
            ' With no rows the sub leaves before the list is cleared, so lvDoubleMonth keeps its
            ' earlier contents.
            If dtsMelvazo.Tables(0).Rows.Count = 0 Then Exit Sub

            Dim drGetData As DataRow
            Dim dtDate As Date
            Dim dblMonth, dblTempMonth1, dblTempMonth2, dblTempMonth3 As Double
            Dim dblTempMonth4, dblTempMonth5, dblTempMonth6, dblMonth2 As Double
            Dim dblMonth3, dblMonth4, dblMonth5, dblMonth6, dblTempMonth7, dblTempMonth8 As Double
            Dim dblTempMonth9, dblTempMonth10, dblTempMonth11, dblTempMonth12 As Double
            Dim lvItem As ListViewItem

            lvDoubleMonth.BeginUpdate()
            lvDoubleMonth.Items.Clear()

            For Each drGetData In dtGetData.Rows
                ' Column 0 is turned into text and parsed as a date, then shown as month and year
                ' only. For example, a date in March 2006 shows as "03 - 2006".
                dtDate = Date.Parse(CStr(drGetData.Item(0)))
                lvItem = New ListViewItem(Format(dtDate, "MM - yyyy"))

                ' The "/" operator works in Double, so 0 divided by 0 gives NaN instead of
                ' throwing. That case is shown as "0.00%". Otherwise FormatPercent shows, for
                ' example, 3 / 12 as 25.00%.
                dblTempMonth1 = CDbl((drGetData.Item(4)) / (drGetData.Item(25)))
                If Double.IsNaN(dblTempMonth1) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth1))
                End If

                dblTempMonth4 = CDbl((drGetData.Item(5)) / (drGetData.Item(26)))
                If Double.IsNaN(dblTempMonth4) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth4))
                End If

                dblTempMonth7 = CDbl((drGetData.Item(6)) / (drGetData.Item(27)))
                If Double.IsNaN(dblTempMonth7) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth7))
                End If

                dblTempMonth8 = CDbl((drGetData.Item(7)) / (drGetData.Item(28)))
                If Double.IsNaN(dblTempMonth8) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth8))
                End If

                dblTempMonth9 = CDbl((drGetData.Item(8)) / (drGetData.Item(29)))
                If Double.IsNaN(dblTempMonth9) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth9))
                End If

                dblTempMonth10 = CDbl((drGetData.Item(9)) / (drGetData.Item(30)))
                If Double.IsNaN(dblTempMonth10) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth10))
                End If

                dblTempMonth11 = CDbl((drGetData.Item(10)) / (drGetData.Item(31)))
                If Double.IsNaN(dblTempMonth11) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth11))
                End If

                dblTempMonth12 = CDbl((drGetData.Item(11)) / (drGetData.Item(32)))
                If Double.IsNaN(dblTempMonth12) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth12))
                End If

                dblTempMonth2 = CDbl((drGetData.Item(12)) / (drGetData.Item(33)))
                If Double.IsNaN(dblTempMonth2) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth2))
                End If

                dblMonth = CDbl((drGetData.Item(13)) / (drGetData.Item(34)))
                If Double.IsNaN(dblMonth) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblMonth))
                End If

                dblTempMonth3 = CDbl((drGetData.Item(14)) / (drGetData.Item(35)))
                If Double.IsNaN(dblTempMonth3) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth3))
                End If

                dblTempMonth5 = CDbl((drGetData.Item(15)) / (drGetData.Item(36)))
                If Double.IsNaN(dblTempMonth5) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth5))
                End If

                dblTempMonth6 = CDbl((drGetData.Item(16)) / (drGetData.Item(37)))
                If Double.IsNaN(dblTempMonth6) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth6))
                End If

                dblMonth2 = CDbl((drGetData.Item(17)) / (drGetData.Item(38)))
                If Double.IsNaN(dblMonth2) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblMonth2))
                End If

                dblMonth3 = CDbl((drGetData.Item(18)) / (drGetData.Item(39)))
                If Double.IsNaN(dblMonth3) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblMonth3))
                End If

                dblMonth4 = CDbl((drGetData.Item(19)) / (drGetData.Item(40)))
                If Double.IsNaN(dblMonth4) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblMonth4))
                End If

                dblMonth5 = CDbl((drGetData.Item(20)) / (drGetData.Item(41)))
                If Double.IsNaN(dblMonth5) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblMonth5))
                End If

                dblMonth6 = CDbl((drGetData.Item(21)) / (drGetData.Item(42)))
                If Double.IsNaN(dblMonth6) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblMonth6))
                End If

                ' dblTempMonth7, 9 and 10 are reused here as scratch values; each one only carries
                ' the ratio to the SubItems call right after it.
                dblTempMonth7 = CDbl((drGetData.Item(22)) / (drGetData.Item(43)))
                If Double.IsNaN(dblTempMonth7) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth7))
                End If

                dblTempMonth9 = CDbl((drGetData.Item(23)) / (drGetData.Item(44)))
                If Double.IsNaN(dblTempMonth9) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth9))
                End If

                dblTempMonth10 = CDbl((drGetData.Item(24)) / (drGetData.Item(45)))
                If Double.IsNaN(dblTempMonth10) = True Then
                    lvItem.SubItems.Add("0.00%")
                Else
                    lvItem.SubItems.Add(FormatPercent(dblTempMonth10))
                End If

                lvDoubleMonth.Items.Add(lvItem)
            Next
            ' EndUpdate is called only when the loop finishes; an exception jumps to the empty
            ' Catch handler.
            lvDoubleMonth.EndUpdate()
        Catch ex As Exception
        Finally
            If Not conn Is Nothing Then
                conn.Close()
                conn.Dispose()
            End If
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Scores one round of three throws. The score is hits × target × 2. A round with no hits
    ''' scores −target × 2 instead. The total, hit rate and round count are updated, and the round
    ''' is logged in lvRounds. Then the target moves 1→20 one step at a time, then to 25, and after
    ''' the 25 round the game ends.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' An empty box is ignored; txtHit_KeyPress limits what can be typed to the digits 0 to 3.
        If txtHit.Text.Length = 0 Then Exit Sub
        ' intThrows counts darts, three per round, so the displayed round count below is intThrows
        ' / 3.
        intThrows += 3
        intHit = Integer.Parse(txtHit.Text)
        intTotalHit += intHit

        If intHit = 0 Then
            ' The miss penalty grows with the target. At target 4 with a total of 3, the penalty
            ' is −8, giving −5, which triggers the bust branch below.
            intScored = -intDouble * 2
            intTotalScored += intScored
            txtTotalScored.Text = intTotalScored.ToString

            Dim lvItem As New ListViewItem(intDouble.ToString)
            lvItem.SubItems.Add(CStr(intHit))
            lvRounds.Items.Add(lvItem)
            lvItem.EnsureVisible()
            txtHit.Clear()
            ' Hit rate is hits per dart. For example, 4 hits after 2 rounds gives 4 / 6, shown as
            ' 66.67%.
            dblPercentage = CDbl(intTotalHit / intThrows)
            txtPercentage.Text = FormatPercent(dblPercentage).ToString
            txtThrows.Text = (CDbl(intThrows / 3)).ToString
            txtHitjes.Text = intTotalHit.ToString

            txtHit.Focus()

            ' Bust: the total is clamped to 0 and the target steps back to the previous one
            ' (25→20, otherwise −1). A bust on 25 therefore leaves 20, and EndGame shows the
            ' busted message instead of the finished one. The sub returns early, so the dirty
            ' flags and the target advance below are skipped.
            If intTotalScored < 0 Then
                intTotalScored = 0
                Select Case intDouble
                    Case 25
                        intDouble = 20
                    Case Else
                        intDouble -= 1
                End Select

                Call EndGame()
                Exit Sub
            End If
        Else
            ' Example: 2 hits at target 5 score 2 × 5 × 2 = 20.
            intScored = intHit * intDouble * 2
            intTotalScored += intScored
            txtTotalScored.Text = intTotalScored.ToString

            Dim lvItem As New ListViewItem(intDouble.ToString)
            lvItem.SubItems.Add(CStr(intHit))
            lvRounds.Items.Add(lvItem)
            lvItem.EnsureVisible()
            txtHit.Clear()
            dblPercentage = CDbl(intTotalHit / intThrows)
            txtPercentage.Text = FormatPercent(dblPercentage).ToString
            txtThrows.Text = (CDbl(intThrows / 3)).ToString
            txtHitjes.Text = intTotalHit.ToString

            txtHit.Focus()
        End If
        ' Marks unsaved changes and enables cancel, save and delete for both scoring branches that
        ' reach this point.
        blDirty = True
        btnCancel.Enabled = blDirty
        btnSave.Enabled = blDirty
        btnDelete.Enabled = blDirty

        ' After a completed 25 round EndGame runs and intDouble stays 25, which EndGame reads as a
        ' finished game.
        Select Case intDouble
            Case 25
                Call EndGame()
            Case 20
                intDouble = 25
            Case Else
                intDouble += 1
        End Select

        txtDouble.Text = intDouble.ToString
        ' Mirrors the dirty flag onto the mnuSave item reached through _public.CT.
        _public.CT.frmContainer.mnuSave.Enabled = blDirty
    End Sub

    ''' <summary>
    ''' Shows the entry controls and moves the chart, statistics and exit buttons into a column at x
    ''' = 554. SetNewGameButtons moves them back into a row. The counters are not reset here; they
    ''' come from SetNewGameButtons, so the "1" and "27" shown must match the values it set.
    ''' </summary>
    Private Sub btnNewGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewGame.Click
        Dim ptChart As New Point(554, 164)
        btnChart.Location = ptChart
        Dim ptStat As New Point(554, 192)
        btnStat.Location = ptStat
        Dim ptExit As New Point(554, 220)
        btnExit.Location = ptExit

        txtDouble.Text = "1"
        txtTotalScored.Text = CStr(27)
        btnNewGame.Visible = False
        lblHits.Visible = True
        txtHit.Visible = True
        btnSubmit.Visible = True
        btnCancel.Visible = True
        btnSubmit.Enabled = True
        ' Formatting Now as "H:m:s" and converting back keeps only the time of day as the start
        ' time, then Timer is started.
        tmTime = CDate(Format(Now(), "H:m:s"))
        Timer.Start()
        txtHit.Focus()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Undoes the last round by reversing what btnSubmit_Click did. It steps the target back, takes
    ''' three darts off and reads the hit count from the last lvRounds row. The total is then
    ''' restored by subtracting that round's score.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' At target 1 no round has been submitted yet, so there is nothing to undo.
        If intDouble = 1 Then Exit Sub
        ' The target is stepped back first, because the round being undone was played at the
        ' earlier target.
        Select Case intDouble
            Case 25
                intDouble = 20
            Case Else
                intDouble -= 1
        End Select
        intThrows -= 3
        intHit = Integer.Parse(lvRounds.Items.Item(lvRounds.Items.Count - 1).SubItems(1).Text)
        intTotalHit = intTotalHit - intHit

        ' A stored 0 is turned into −1 so that intHit × target × 2 reproduces the miss penalty.
        ' For example, at target 3 this gives −6, and subtracting −6 gives the 6 points back.
        If intHit = 0 Then
            intHit = -1
        End If
        intScored = intHit * intDouble * 2
        intTotalScored = intTotalScored - intScored
        txtTotalScored.Text = intTotalScored.ToString
        ' The row is removed only after its hit count has been read.
        lvRounds.Items.RemoveAt(lvRounds.Items.Count - 1)
        dblPercentage = CDbl(intTotalHit / intThrows)
        txtPercentage.Text = FormatPercent(dblPercentage).ToString
        txtThrows.Text = (CDbl(intThrows / 3)).ToString
        txtHitjes.Text = intTotalHit.ToString

        txtHit.Focus()
        blDirty = True
        btnCancel.Enabled = blDirty
        btnSave.Enabled = blDirty
        btnDelete.Enabled = blDirty
        txtDouble.Text = intDouble.ToString
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Call Save()
    End Sub

    ''' <summary>
    ''' Finishes a game. It stops Timer, shows save and delete, enables the container's save menu
    ''' and blocks further rounds. A target of 25 means the last round was played; any other value
    ''' means a bust.
    ''' </summary>
    Public Sub EndGame()
        btnSave.Visible = True
        btnDelete.Visible = True
        _public.CT.frmContainer.mnuSave.Enabled = True
        Timer.Stop()
        ' A bust clamps the total to 0, and this makes sure the display matches.
        If intTotalScored = 0 Then
            txtTotalScored.Text = "0"
        End If

        Select Case intDouble
            Case 25
                lblSave.Text = "You've made it to the end! Do you want to save or delete this game?"
            Case Else
                lblSave.Text = "You're busted." & ControlChars.CrLf & "Do you want to save or delete this game?"
        End Select

        lblSave.Visible = True
        ' Submit and cancel are disabled, so only save or delete can follow.
        btnSubmit.Enabled = False
        btnCancel.Enabled = False
        txtHit.Clear()
        btnSave.Focus()
    End Sub

    ''' <summary>
    ''' Resets every game counter and hides the entry controls so only New Game can start play. The
    ''' total restarts at 27 and the target at 1, while the text boxes show "0" until
    ''' btnNewGame_Click puts in the starting values.
    ''' </summary>
    Private Sub SetNewGameButtons()
        intDouble = 1
        intScored = 0
        intTotalScored = 27
        intThrows = 0
        intHit = 0
        intTotalHit = 0
        dblPercentage = 0.0
        txtThrows.Text = "0"
        txtHitjes.Text = "0"
        txtPercentage.Text = "0"
        txtDuration.Text = "00:00:00"
        txtTotalScored.Text = "0"
        txtDouble.Text = "0"
        lvRounds.Items.Clear()
        txtHit.Clear()
        btnNewGame.Visible = True
        lblHits.Visible = False
        lblSave.Visible = False
        txtHit.Visible = False
        btnSubmit.Visible = False
        btnCancel.Visible = False
        btnSave.Visible = False
        btnDelete.Visible = False

        ' These positions put the chart, statistics and exit buttons back in a row beside New
        ' Game, reversing the column layout set by btnNewGame_Click.
        Dim ptChart As New Point(512, 192)
        btnChart.Location = ptChart
        Dim ptStat As New Point(428, 192)
        btnStat.Location = ptStat
        Dim ptExit As New Point(470, 220)
        btnExit.Location = ptExit

        Me.ActiveControl = btnNewGame
    End Sub

    ' Export Database to HTML
    Public Sub ExportToHTML()
        ' Writes lvData as an HTML table: one header cell per column except the one titled "ID",
        ' then one row per list item. The wait cursor stays on until the end, whether the export
        ' succeeds, fails or is cancelled.
        Me.Cursor = Cursors.WaitCursor
        Dim w As System.IO.StreamWriter = Nothing
        Try
            Dim sdFile As SaveFileDialog = New SaveFileDialog()
            sdFile.DefaultExt = "html"
            sdFile.Filter = "html files|*.html"
            sdFile.Title = "Save database to HTML"
            sdFile.RestoreDirectory = True
            ' Nothing is written if the dialog is cancelled; FileMode.Create overwrites an
            ' existing file.
            If (sdFile.ShowDialog() = DialogResult.OK) Then
                Dim fs As New System.IO.FileStream(sdFile.FileName, System.IO.FileMode.Create)
                w = New System.IO.StreamWriter(fs)
                w.Write("<html>")
                w.Write("<head>")
                w.Write("<title>Database</title>")
                w.Write("</head>")
                w.Write("<body>")
                w.Write("<div align='center'><h1>My Melvazo's 27 Database<br></h1></div>")
                w.Write("<table width='90%' border='0' align='center' cellpadding='1' cellspacing='0' bgcolor='#AFB5BD'>")
                w.Write("<tr>")
                w.Write("<td><table width='100%' border='0' cellpadding='0' bgcolor='#FFFFFF'>")
                w.Write("<tr bgcolor='#F7F7F8'>")

                Dim chHeader As ColumnHeader
                For Each chHeader In lvData.Columns
                    If chHeader.Text <> "ID" Then
                        w.Write("<td><strong><font face='Verdana' size='2' bgcolor='#F7F7F8'>" & chHeader.Text)
                        w.Write("</font></strong></td>")
                    End If
                Next
                w.Write("</tr>")

                Dim lvItem As ListViewItem
                Dim lvSubItem As ColumnHeader
                For Each lvItem In lvData.Items
                    w.Write("<tr>")
                    For Each lvSubItem In lvData.Columns
                        If lvSubItem.Text <> "ID" Then
                            w.Write("<td>")
                            ' Cells are taken by column Index, so every item needs a sub-item for
                            ' each non-ID column.
                            w.Write(lvItem.SubItems(lvSubItem.Index).Text)
                            w.Write("</td>")
                        End If
                    Next
                Next
                w.Write("<tr bgcolor='#F7F7F8'>")
                w.Write("<td colspan='28'><div align ='right'><font color='#AFB5BD' size='2'>RenleRel 2005</font></div></td></tr>")
                w.Write("</table>")
                w.Write("</table>")
                w.Write("</html>")

                w.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("Sorry, but due to an unknown error DartPro could not export your Database to HTML.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The writer is also closed here, so an exception part-way through still releases the
            ' file.
            If w IsNot Nothing Then w.Close()
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ' Export Database to Excel
    Public Sub ExportToExcel()
        ' Writes lvData as comma-separated lines, using the same column order and "ID" exclusion
        ' as ExportToHTML. Each value is written as its display text.
        Me.Cursor = Cursors.WaitCursor
        Dim SWs As StreamWriter = Nothing
        Try
            Dim counter As Integer = 0
            Dim sLine As String

            Dim sdFile As SaveFileDialog = New SaveFileDialog()
            sdFile.DefaultExt = "csv"
            sdFile.Filter = "csv files|*.csv"
            sdFile.Title = "Save database to Excel"
            sdFile.RestoreDirectory = True
            If sdFile.ShowDialog() = DialogResult.OK Then
                ' Passing False to the StreamWriter overwrites any existing file.
                SWs = New StreamWriter(sdFile.FileName, False)
                Dim chcolhead As ColumnHeader
                For Each chcolhead In lvData.Columns
                    If chcolhead.Text <> "ID" Then
                        ' sLine starts as Nothing; VB string concatenation treats it as empty on
                        ' the first pass.
                        sLine = sLine & chcolhead.Text & ","
                    End If
                Next chcolhead
                ' TrimEnd removes the comma added after the last field. For example, "a,b,"
                ' becomes "a,b".
                SWs.WriteLine(sLine.TrimEnd(","c))

                Dim lvItem As ListViewItem
                Dim lvSubItem As ColumnHeader
                For Each lvItem In lvData.Items
                    sLine = ""
                    For Each lvSubItem In lvData.Columns
                        If lvSubItem.Text <> "ID" Then
                            ' sLine is reset for each item so lines do not build up across rows.
                            sLine = sLine & lvItem.SubItems(lvSubItem.Index).Text & ","
                        End If
                    Next
                    SWs.WriteLine(sLine.TrimEnd(","c))
                Next lvItem
                SWs.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("Sorry, but due to an unknown error DartPro could not export your Database to Excel.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SWs IsNot Nothing Then SWs.Close()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Filters typed characters so only 0 to 3, the hit counts possible with three darts, and
    ''' backspace reach txtHit. Setting Handled drops the key.
    ''' </summary>
    Private Sub txtHit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHit.KeyPress
        If (e.KeyChar < "0" Or e.KeyChar > "3") AndAlso Not (e.KeyChar = ControlChars.Back Or e.KeyChar = "Keys.Delete") Then
            e.Handled = True
        End If
    End Sub

End Class
