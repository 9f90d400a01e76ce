Imports System.IO
Imports System.Data.OleDb
Imports DartPro.Org.Mentalis.Files
Imports SoftwareFX.ChartFX.Lite

''' <summary>
''' Single Cricket: one player's half of the Cricket board. Every click on a number is one mark;
''' three marks close it and further marks on it score its value. The game ends on the Submit
''' that follows closing all seven numbers; MPR is marks per dart times 3. Finished games are
''' saved to tblSingleCricket in MultiPlayer.mdb, listed, charted and exported.
''' </summary>
Partial Public Class frmCricket
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Folder of the running assembly; DartPro.ini is read from here.
    ''' </summary>
    Public strAppPath As String = System.IO.Path.GetDirectoryName(Me.GetType.Assembly.Location)
    Public ini As New IniReader(strAppPath & "\DartPro.ini")
    ''' <summary>
    ''' The user's short date pattern, used for the list, the chart legends and the axis title.
    ''' </summary>
    Private strDateFormat As String = System.Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern.ToString
    ''' <summary>
    ''' The path is relative, so MultiPlayer.mdb is found under the current working directory.
    ''' </summary>
    Private strConnection As String = "Provider=""Microsoft.Jet.OLEDB.4.0"";Data Source="".\Data\MultiPlayer.mdb"""
    ' The value of each board row; 25 is the bull.
    Private aNumbers As Integer() = {20, 19, 18, 17, 16, 15, 25}
    ''' <summary>
    ''' Marks per row, from 0 to 3. Marks beyond the third go to intPoints instead.
    ''' </summary>
    Private intMarks(6) As Integer
    ''' <summary>
    ''' Points per row, always a multiple of that row's aNumbers value.
    ''' </summary>
    Private intPoints(6) As Integer
    ' Rows hit in the current round, in click order.
    Private lstHits As New ArrayList
    ''' <summary>
    ''' Every mark of the game, whether it closed a row or scored, including the current round's
    ''' unsubmitted hits.
    ''' </summary>
    Private intHits As Integer
    ''' <summary>
    ''' Darts of submitted rounds only; ShowBoard and Save divide by it.
    ''' </summary>
    Private intDarts As Integer
    Private blFinished As Boolean
    ''' <summary>
    ''' Ticked and unticked images for the 21 mark boxes.
    ''' </summary>
    Private bmpVinkie As Bitmap
    Private bmpUnVinkie As Bitmap
    ''' <summary>
    ''' Filled in ID order, which is oldest first, so DrawGraph plots in game order.
    ''' </summary>
    Private dtCricket As New DataTable("tblSingleCricket")
    Private OleDbDataAdapter1 As OleDbDataAdapter

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' The resource names must match the embedded file names exactly, or the stream is Nothing
        ' and the Bitmap cannot be built.
        bmpVinkie = New Bitmap(GetType(frmCricket).Assembly.GetManifestResourceStream("DartPro.vinkiel.jpg"))
        bmpUnVinkie = New Bitmap(GetType(frmCricket).Assembly.GetManifestResourceStream("DartPro.unvinkiel.jpg"))
        For r As Integer = 0 To 6
            ' The Tag gives the row index that btnNumber_Click reads, so every number button
            ' shares one handler.
            btnNumbers(r).Tag = r
            AddHandler btnNumbers(r).Click, AddressOf btnNumber_Click
        Next

        Dim cn As New OleDbConnection(strConnection)
        ' The adapter and its commands are built once. Save and Delete_Clicked push changes
        ' through Update, which runs InsertCommand for added rows and DeleteCommand for deleted
        ' ones.
        OleDbDataAdapter1 = New OleDbDataAdapter("SELECT ID, [Date], [Time], Darts, Marks, MPR, Points FROM tblSingleCricket ORDER BY ID", cn)
        OleDbDataAdapter1.InsertCommand = New OleDbCommand
        OleDbDataAdapter1.InsertCommand.CommandText = "INSERT INTO tblSingleCricket([Date], [Time], Darts, Marks, MPR, Points) VALUES (?, ?, ?, ?, ?, ?)"
        OleDbDataAdapter1.InsertCommand.Connection = cn
        With OleDbDataAdapter1.InsertCommand.Parameters
            ' Each parameter is bound to the same-named DataTable column, in the order of the
            ' INSERT placeholders.
            .Add(New OleDbParameter("Date", OleDbType.VarWChar, 50, "Date"))
            .Add(New OleDbParameter("Time", OleDbType.VarWChar, 50, "Time"))
            .Add(New OleDbParameter("Darts", OleDbType.Integer, 0, "Darts"))
            .Add(New OleDbParameter("Marks", OleDbType.Integer, 0, "Marks"))
            .Add(New OleDbParameter("MPR", OleDbType.Double, 0, "MPR"))
            .Add(New OleDbParameter("Points", OleDbType.Integer, 0, "Points"))
        End With
        OleDbDataAdapter1.DeleteCommand = New OleDbCommand
        OleDbDataAdapter1.DeleteCommand.CommandText = "DELETE FROM tblSingleCricket WHERE (ID = ?)"
        OleDbDataAdapter1.DeleteCommand.Connection = cn
        ' Deleted rows only keep their Original version, so the ID is taken from
        ' DataRowVersion.Original.
        OleDbDataAdapter1.DeleteCommand.Parameters.Add(New OleDbParameter("Original_ID", OleDbType.Integer, 0, ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", DataRowVersion.Original, Nothing))

        ' SetScoreboard and NewGame run here, before Load. SetScoreboard styles the board, and
        ' NewGame resets it.
        SetScoreboard()
        NewGame()
    End Sub

    Private Sub frmCricket_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CT.frmCricket = Me
        blfrmCricket = True

        'Disable new game button
        CT.frmContainer.btnCricket.Enabled = False
        CT.frmContainer.mnuCricket.Enabled = False

        ' The saved games are loaded on Load, after the form has been registered in CT.
        LoadDataBase()
    End Sub

    Private Sub frmCricket_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        intGetOpenForms -= 1
        ' intGetOpenForms is a shared count of open game forms.
        blNoOpenForms = (intGetOpenForms = 0)
        blfrmCricket = False
        CT.frmContainer.btnCricket.Enabled = True
        CT.frmContainer.mnuCricket.Enabled = True
        ' A finished but unsaved game must not leave File > Save pointing at another screen.
        CT.frmContainer.mnuSave.Enabled = False
        CT.frmContainer.cboGames.Items.Remove("Single Cricket")
    End Sub

#Region " Game "

    Public Sub NewGame()
        ' Every board array is reset. blFinished is cleared through SetSaveButtons below.
        Array.Clear(intMarks, 0, intMarks.Length)
        Array.Clear(intPoints, 0, intPoints.Length)
        ' Only the current round's list is cleared. Each submitted round kept its own list, since
        ' Submit swaps in a new one.
        lstHits.Clear()
        intHits = 0
        intDarts = 0
        lvRounds.Items.Clear()
        ShowBoard()
        SetSaveButtons(False)
    End Sub

    Private Sub ShowBoard()
        Dim intTotal As Integer = 0
        For r As Integer = 0 To 6
            For m As Integer = 0 To 2
                If m < intMarks(r) Then
                    ' Row r uses boxes r * 3 to r * 3 + 2; a box is ticked for each mark the row
                    ' holds.
                    pbMarks(r * 3 + m).BackgroundImage = bmpVinkie
                Else
                    pbMarks(r * 3 + m).BackgroundImage = bmpUnVinkie
                End If
            Next
            txtPoints(r).Text = intPoints(r).ToString
            intTotal += intPoints(r)
        Next
        txtTotalPoints.Text = intTotal.ToString
        ' Only submitted rounds count, e.g. 12 marks in 3 rounds (9 darts) give 12 / 9 * 3 = 4.00.
        If intDarts = 0 Then
            txtMPR.Text = Format(0, "Fixed")
        Else
            ' Marks of the unsubmitted round are left out, because their darts are not counted
            ' yet.
            txtMPR.Text = Format((intHits - lstHits.Count) / intDarts * 3, "Fixed")
        End If
    End Sub

    Private Function TotalPoints() As Integer
        Dim intTotal As Integer = 0
        For r As Integer = 0 To 6
            intTotal += intPoints(r)
        Next
        Return intTotal
    End Function

    Private Function AllClosed() As Boolean
        For r As Integer = 0 To 6
            ' The game is out only when all seven rows hold three marks; points play no part.
            If intMarks(r) < 3 Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' The fewest darts that give the round's marks: a treble gives 3 marks on 15 to 20, a double
    ''' bull 2 marks on the bull. Example: 20, 20, 20, 19 need 2 darts; 7 bull marks need 4.
    ''' </summary>
    Private Function DartsNeeded(ByVal Hits As ArrayList) As Integer
        Dim intDartsNeeded As Integer = 0
        For r As Integer = 0 To 6
            Dim intCount As Integer = 0
            For Each intRow As Integer In Hits
                If intRow = r Then intCount += 1
            Next
            If aNumbers(r) = 25 Then
                ' (count + 1) \ 2 rounds count / 2 up, because a double bull gives 2 marks.
                ' Example: 3 bull marks need 2 darts.
                intDartsNeeded += (intCount + 1) \ 2
            Else
                ' (count + 2) \ 3 rounds count / 3 up, since a treble gives 3 marks. Example: 4
                ' hits on 20 need 2 darts, and 0 hits need none.
                intDartsNeeded += (intCount + 2) \ 3
            End If
        Next
        Return intDartsNeeded
    End Function

    Private Sub AddMark(ByVal Row As Integer)
        ' The first three marks close the row. Each mark after that adds the row's value, so a
        ' closed 20 hit twice gains 40 points.
        If intMarks(Row) < 3 Then
            intMarks(Row) += 1
        Else
            intPoints(Row) += aNumbers(Row)
        End If
        ' intHits counts every mark, so marks that scored points also raise the MPR.
        intHits += 1
    End Sub

    ''' <summary>
    ''' Takes back one mark on a row. Points only build once a row is closed, so while it has
    ''' points the last mark went to points.
    ''' </summary>
    Private Sub RemoveMark(ByVal Row As Integer)
        If intPoints(Row) > 0 Then
            ' Example: a closed 19 with 38 points drops to 19 points and keeps its three marks.
            intPoints(Row) -= aNumbers(Row)
        Else
            intMarks(Row) -= 1
        End If
        intHits -= 1
    End Sub

    Private Sub btnNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If blFinished Then Exit Sub
        Dim intRow As Integer = CInt(CType(sender, Button).Tag)
        ' The hit is added on trial. If the round could then only be thrown with 4 or more darts,
        ' it is taken back and the board stays unchanged.
        lstHits.Add(intRow)
        If DartsNeeded(lstHits) > 3 Then
            ' Example: 20, 20, 20, 19, 19, 19, 18 fits in 3 darts. A further 17 needs a fourth
            ' dart and is refused.
            lstHits.RemoveAt(lstHits.Count - 1)
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' AddMark runs only after the hit has passed the dart check, so intMarks, intPoints and
        ' intHits stay in step with lstHits.
        AddMark(intRow)
        ShowBoard()
        btnSubmit.Focus()
    End Sub

    ''' <summary>
    ''' A round that leaves a number open counts 3 darts. Once every number is closed the game is
    ''' over, and frmThrows asks how many darts the last round took.
    ''' </summary>
    Public Sub Submit()
        If blFinished Then Exit Sub
        ' Each round counts 3 darts unless it closes the last number.
        Dim intRoundDarts As Integer = 3
        Dim blOut As Boolean = AllClosed()
        If blOut Then
            Dim frmget As New frmThrows
            frmget.GroupBox2.Text = "Update your MPR"
            frmget.Text = "MPR Update"
            ' Cancelling the dialog leaves the round open and uncounted, so Submit can be pressed
            ' again.
            If frmget.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            ' The dialog's Decimal value is converted to Integer.
            intRoundDarts = frmget.nmDarts.Value
        End If
        intDarts += intRoundDarts

        Dim strHit As String = ""
        For Each intRow As Integer In lstHits
            If strHit.Length > 0 Then strHit &= ", "
            strHit &= aNumbers(intRow).ToString
        Next
        ' A round with no hits still counts its 3 darts and shows "-".
        If strHit = "" Then strHit = "-"
        Dim lvi As New ListViewItem(CStr(lvRounds.Items.Count + 1))
        lvi.SubItems.Add(lstHits.Count.ToString)
        lvi.SubItems.Add(strHit)
        ' The round's hits stay with the list item so that Cancel can take them back.
        lvi.Tag = lstHits
        lvRounds.Items.Add(lvi)
        ' A new list keeps the stored round intact. Clearing the old one would empty the Tag that
        ' Cancel uses.
        lstHits = New ArrayList
        ShowBoard()
        ' The game ends only here. SetSaveButtons(True) sets blFinished and shows Save.
        If blOut Then SetSaveButtons(True)
    End Sub

    ''' <summary>
    ''' Takes back the last hit of the current round, or, with no hit yet, the last submitted round.
    ''' </summary>
    Public Sub Cancel()
        If lstHits.Count > 0 Then
            ' Only the current round's last hit is taken back; intDarts does not change, since the
            ' round has not been counted.
            RemoveMark(lstHits(lstHits.Count - 1))
            lstHits.RemoveAt(lstHits.Count - 1)
        ElseIf lvRounds.Items.Count > 0 Then
            Dim lvi As ListViewItem = lvRounds.Items(lvRounds.Items.Count - 1)
            Dim aRound As ArrayList = CType(lvi.Tag, ArrayList)
            ' The round is undone in reverse click order, mirroring how its marks were added.
            For k As Integer = aRound.Count - 1 To 0 Step -1
                RemoveMark(aRound(k))
            Next
            ' Only rounds that left a number open are reachable here, and each of those added
            ' exactly 3 darts.
            intDarts -= 3
            lvRounds.Items.Remove(lvi)
        End If
        ShowBoard()
    End Sub

    Private Sub SetSaveButtons(ByVal blGameOver As Boolean)
        ' blFinished is only changed here, and it also decides which buttons are shown.
        blFinished = blGameOver
        btnSubmit.Visible = Not blGameOver
        btnCancel.Visible = Not blGameOver
        btnSave.Visible = blGameOver
        btnDiscard.Visible = blGameOver
        If blGameOver Then
            Me.AcceptButton = btnSave
            btnSave.Focus()
            ' File > Save is enabled in the container; Save and btnDiscard disable it again.
            CT.frmContainer.mnuSave.Enabled = True
        Else
            Me.AcceptButton = btnSubmit
        End If
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Submit()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Cancel()
        btnSubmit.Focus()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Save()
    End Sub

    Private Sub btnDiscard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiscard.Click
        NewGame()
        CT.frmContainer.mnuSave.Enabled = False
    End Sub

    Public Sub SetScoreboard()
        ' Only the total points box is styled as a scoreboard.
        ApplyScoreboardLook(ini, txtTotalPoints)
    End Sub

#End Region

#Region " Database "

    Public Sub LoadDataBase()
        dtCricket.Clear()
        ' Clear before Fill, or the rows would be appended a second time.
        OleDbDataAdapter1.Fill(dtCricket)
        lvDatabase.BeginUpdate()
        lvDatabase.Items.Clear()
        For Each dr As DataRow In dtCricket.Rows
            ' Dates are stored as yyyy-MM-dd text by Save, and shown in the user's short date
            ' pattern.
            Dim lvi As New ListViewItem(Format(DateTime.Parse(CStr(dr("Date"))), strDateFormat))
            lvi.SubItems.Add(CStr(dr("Time")))
            lvi.SubItems.Add(CStr(dr("Darts")))
            lvi.SubItems.Add(CStr(dr("Marks")))
            lvi.SubItems.Add(Format(CDbl(dr("MPR")), "Fixed"))
            lvi.SubItems.Add(CStr(dr("Points")))
            ' The Tag holds the row's ID, which Delete_Clicked looks up.
            lvi.Tag = dr("ID")
            lvDatabase.Items.Add(lvi)
        Next
        lvDatabase.EndUpdate()
    End Sub

    ''' <summary>
    ''' Stores the finished game, reloads the list so the new row carries its ID, and starts a new
    ''' game.
    ''' </summary>
    Public Sub Save()
        If Not blFinished Then Exit Sub
        ' The new row has no ID until the database assigns one, which is why Save reloads after
        ' Update.
        Dim row As DataRow = dtCricket.NewRow
        row("Date") = Format(Today, "yyyy-MM-dd")
        row("Time") = Format(Now, "HH:mm:ss")
        row("Darts") = intDarts
        row("Marks") = intHits
        ' intDarts is above 0 once a game is finished. Example: 21 marks in 15 darts give 21 / 15
        ' * 3 = 4.20.
        row("MPR") = Math.Round(intHits / intDarts * 3, 2)
        ' Points is the sum of all rows at the moment of saving.
        row("Points") = TotalPoints()
        dtCricket.Rows.Add(row)
        OleDbDataAdapter1.Update(dtCricket)
        LoadDataBase()
        NewGame()
        CT.frmContainer.mnuSave.Enabled = False
    End Sub

    Public Sub Delete_Clicked()
        Select Case lvDatabase.SelectedItems.Count
            Case 0
                Exit Sub
            Case 1
                If MessageBox.Show("Delete this row?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.OK Then Exit Sub
            Case Else
                If MessageBox.Show("Delete these rows?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.OK Then Exit Sub
        End Select
        For Each lvi As ListViewItem In lvDatabase.SelectedItems
            ' The Tag holds the ID as an integer, so the filter is numeric. A missing row matches
            ' nothing and is skipped.
            For Each dr As DataRow In dtCricket.Select("ID = " & CInt(lvi.Tag))
                ' Delete only marks the row; Update sends the DELETE, and LoadDataBase then shows
                ' the result.
                dr.Delete()
            Next
        Next
        OleDbDataAdapter1.Update(dtCricket)
        LoadDataBase()
        CT.frmContainer.mnuDelete.Enabled = False
    End Sub

    Private Sub lvDatabase_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvDatabase.KeyUp
        If e.KeyCode = Keys.Delete Then Delete_Clicked()
    End Sub

    Private Sub lvDatabase_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.GotFocus, lvDatabase.SelectedIndexChanged
        ' Delete is enabled whenever at least one row is selected.
        CT.frmContainer.mnuDelete.Enabled = lvDatabase.SelectedItems.Count >= 1
    End Sub

    Private Sub lvDatabase_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.LostFocus
        CT.frmContainer.mnuDelete.Enabled = False
    End Sub

#End Region

#Region " Export "

    Public Sub ExportToHTML()
        ExportListViewToHTML(lvDatabase, "My Single Cricket Database")
    End Sub

    Public Sub ExportToExcel()
        ExportListViewToExcel(lvDatabase)
    End Sub

#End Region

#Region " Charts and docking "

    Private Sub btnChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChart.Click
        ShowChart()
    End Sub

    Public Sub ShowChart()
        Dim frmDA As New frmDataAnalysis
        frmDA.Text = "Charts For Single Cricket"
        ' This is the Unit text DrawGraph selects on.
        frmDA.cboSpan.Items.Clear()
        frmDA.cboSpan.Items.Add("MPR Per Game")
        frmDA.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' One point per saved game in the date range: its MPR, labelled with its date.
    ''' </summary>
    Public Sub DrawGraph(ByVal BeginDate As Date, ByVal EndDate As Date, ByVal Unit As String)
        CT.frmDataAnalysis.CheckBoxes(False)
        CT.frmDataAnalysis.Chart.ClearData(ClearDataFlag.AllData)
        CT.frmDataAnalysis.cboSpan.Text = Unit
        ' Only the one Unit that ShowChart offers draws anything. Any other leaves the chart
        ' cleared and empty.
        If Unit <> "MPR Per Game" Then Exit Sub

        With CT.frmDataAnalysis.Chart
            ' One series, whose point count grows as values are set.
            .OpenData(COD.Values, 1, 0)
            .ToolBar = True
            .Chart3D = False
            .Gallery = Gallery.Lines
            .Series(0).Color = Color.FromArgb(255, 170, 110)
            .PointLabelColor = Color.FromArgb(44, 66, 100)
            .Title(0).TextColor = Color.FromArgb(44, 66, 100)
            .Title(0).Text = "Single Cricket MPR Per Game Through Time"
            .AxisY.Title.TextColor = Color.FromArgb(44, 66, 100)
            .AxisY.Title.Text = "MPR"
            .AxisY.LabelsFormat.Decimals = 2
            ' The MPR axis always starts at 0.
            .AxisY.ForceZero = True
            .AxisX.Title.TextColor = Color.FromArgb(44, 66, 100)
            .AxisX.Title.Text = vbNewLine & "Single Cricket MPR From " & Format(BeginDate, strDateFormat) & " to " & Format(EndDate, strDateFormat)

            Dim intPoint As Integer = 0
            ' dtCricket is in ID order, so points run oldest first.
            For Each dr As DataRow In dtCricket.Rows
                Dim dtmGame As Date = DateTime.Parse(CStr(dr("Date")))
                ' Both ends of the range are inclusive. Stored dates have no time, so they parse
                ' to midnight.
                If dtmGame >= BeginDate AndAlso dtmGame <= EndDate Then
                    .Value(0, intPoint) = CDbl(dr("MPR"))
                    .Legend(intPoint) = Format(dtmGame, strDateFormat)
                    ' Only games in range raise the index, so the points stay contiguous.
                    intPoint += 1
                End If
            Next
            .CloseData(COD.Values)
        End With
    End Sub

    Sub ShowAllDocked()
        ' Opens every dock control that SandDockManager1 manages.
        For Each dc As TD.SandDock.DockControl In SandDockManager1.GetDockControls
            dc.Open()
        Next
    End Sub

    Sub HideAllDocked()
        ' Closes every dock control that SandDockManager1 manages; ShowAllDocked reopens them.
        For Each dc As TD.SandDock.DockControl In SandDockManager1.GetDockControls
            dc.Close()
        Next
    End Sub

#End Region

End Class
