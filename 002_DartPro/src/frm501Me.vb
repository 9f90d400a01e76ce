Imports System.IO
Imports System.Data.OleDb
Imports GarnoLio
Imports DartPro.Org.Mentalis.Files
Imports SoftwareFX.ChartFX.Lite

''' <summary>
''' 501 v. Me: a game of 501, scored as frm501 scores it, played visit for visit against one of the
''' games saved in the Main table of DartPro.mdb. After each of your visits the saved game throws
''' its visit of the same number; whoever reaches zero first wins. Finished games go to tbl501Me.
''' </summary>
Partial Public Class frm501Me
    Inherits System.Windows.Forms.Form

#Region " Declarations "
    ''' <summary>
    ''' Folder of the running assembly; the ini file below is read from here, not from the working
    ''' directory.
    ''' </summary>
    Dim strAppPath As String = Path.GetDirectoryName(Me.GetType().Assembly.Location)
    Dim ini As New IniReader(strAppPath & "\DartPro.ini")
    ''' <summary>
    ''' The Data Source is relative, so DartPro.mdb is looked up under the current working
    ''' directory.
    ''' </summary>
    Private strConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";User ID=Admin;Data Source=.\Data\DartPro.mdb;Mode=Share Deny None;Extended Properties="""";Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"
    ''' <summary>
    ''' dtOpponents holds the saved 501 games of Main, in the order of cboOpponent. dtGames holds the
    ''' games played against them, newest first, in the order of lvDatabase.
    ''' </summary>
    Private dtOpponents As New DataTable
    ''' <summary>
    ''' dtGames is filled newest first, so DrawGraph walks it backwards to plot oldest first.
    ''' </summary>
    Private dtGames As New DataTable
    ''' <summary>
    ''' The Main row for the chosen saved game, or Nothing when no saved game is selected. Submit
    ''' reads its columns "1" to "20" as the saved game's visits.
    ''' </summary>
    Private drOpponent As DataRow
    ''' <summary>
    ''' Sum of your scored visits in this game; a bust adds 0.
    ''' </summary>
    Private intScore As Integer
    ''' <summary>
    ''' Visits you have submitted; this is also the column number of the saved game's next visit.
    ''' </summary>
    Private intVisits As Integer
    ''' <summary>
    ''' Set only when the game ends; FinishGame divides by it, and Save stores it.
    ''' </summary>
    Private intDarts As Integer
    Private dbl1Dart As Double
    Private dbl3Dart As Double
    ''' <summary>
    ''' Clock time of your first visit; Save writes it as the game's time.
    ''' </summary>
    Private strTime As String
    ''' <summary>
    ''' Once set, Submit and Cancel do nothing until NewGame clears it.
    ''' </summary>
    Private blFinished As Boolean
    Private blWon As Boolean
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Load "
    Private Sub frm501Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registers this form globally and disables the container's 501 v. Me button and menu so
        ' that only one copy is open; the Closed handler undoes this.
        CT.frm501Me = Me
        blfrm501Me = True
        CT.frmContainer.btn501Me.Enabled = False
        CT.frmContainer.mnu501Me.Enabled = False
        ' LoadOpponents must run before NewGame, since NewGame picks drOpponent by the combo box
        ' index. Setting SelectedIndex there already starts a game through the SelectionChanged
        ' handler.
        SetScoreboard()
        LoadOpponents()
        LoadDataBase()
        NewGame()
    End Sub

    ''' <summary>
    ''' Lists the saved 501 games, newest first, as date, time and 3-dart average.
    ''' </summary>
    Public Sub LoadOpponents()
        ' Columns 1 to 20 are the saved game's visit scores. Rows come newest first, in the same
        ' order as the combo box items.
        Dim da As New OleDbDataAdapter("SELECT ID, [Date], [Time], [3 Dart Avg], [1 Dart Avg], [1], [2], [3], [4], [5], [6], [7], [8], [9], [10], [11], [12], [13], [14], [15], [16], [17], [18], [19], [20] FROM Main ORDER BY [Date] DESC, [Time] DESC", New OleDbConnection(strConnection))
        ' Clearing before Fill keeps the row index equal to the combo box index, which NewGame
        ' relies on.
        dtOpponents.Clear()
        da.Fill(dtOpponents)
        cboOpponent.Items.Clear()
        For Each dr As DataRow In dtOpponents.Rows
            ' Example item text: date, two spaces, time, then the 3-dart average in brackets with
            ' two decimals, such as "(54.32)".
            cboOpponent.Items.Add(Format(CDate(dr.Item("Date")), "d") & "  " & dr.Item("Time").ToString & "  (" & Format(CDbl(dr.Item("3 Dart Avg")), "Fixed") & ")")
        Next
        If cboOpponent.Items.Count > 0 Then
            ' This raises SelectedIndexChanged, which starts a new game against the newest saved
            ' game.
            cboOpponent.SelectedIndex = 0
        Else
            lblSave.Text = "There are no saved 501 games yet. Play and save a game of Single 501 first."
            lblSave.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Fills lvDatabase from tbl501Me; each item's Tag holds the row's ID.
    ''' </summary>
    Public Sub LoadDataBase()
        ' ID DESC breaks ties between games saved with the same date and time.
        Dim da As New OleDbDataAdapter("SELECT ID, [Date], [Time], Won, [3 Dart Avg], [1 Dart Avg], Darts, [Opponent Date], [Opponent Avg] FROM tbl501Me ORDER BY [Date] DESC, [Time] DESC, ID DESC", New OleDbConnection(strConnection))
        dtGames.Clear()
        da.Fill(dtGames)
        lvDatabase.BeginUpdate()
        lvDatabase.Items.Clear()
        For Each dr As DataRow In dtGames.Rows
            Dim lvi As New ListViewItem(Format(CDate(dr.Item("Date")), "d"))
            lvi.SubItems.Add(dr.Item("Time").ToString)
            ' Won is stored as 1 or 0 by Save_Clicked; any non-zero value shows as "Won".
            If CInt(dr.Item("Won")) <> 0 Then lvi.SubItems.Add("Won") Else lvi.SubItems.Add("Lost")
            lvi.SubItems.Add(Format(CDbl(dr.Item("3 Dart Avg")), "Fixed"))
            lvi.SubItems.Add(dr.Item("Darts").ToString)
            lvi.SubItems.Add(Format(CDate(dr.Item("Opponent Date")), "d"))
            lvi.SubItems.Add(Format(CDbl(dr.Item("Opponent Avg")), "Fixed"))
            ' Delete_Clicked reads this ID back to build its DELETE.
            lvi.Tag = dr.Item("ID")
            lvDatabase.Items.Add(lvi)
        Next
        lvDatabase.EndUpdate()
    End Sub

    Public Sub SetScoreboard()
        ' ApplyScoreboardLook is given the ini reader and both score labels.
        ApplyScoreboardLook(ini, lblScore, lblOpponent)
    End Sub
#End Region

#Region " Game "
    ''' <summary>
    ''' Starts a new game against the saved game chosen in cboOpponent.
    ''' </summary>
    Public Sub NewGame()
        ' The visit lists and the score labels are reset together. Submit and Cancel parse
        ' lblScore and lblOpponent as the running remainders, so those labels must start at "501".
        intScore = 0
        intVisits = 0
        intDarts = 0
        dbl1Dart = 0
        dbl3Dart = 0
        blFinished = False
        blWon = False
        lstScore.Items.Clear()
        lstOpponent.Items.Clear()
        lblScore.Text = "501"
        lblOpponent.Text = "501"
        txt3Dart.Text = ""
        txtScore.Text = ""
        If cboOpponent.SelectedIndex >= 0 Then
            ' The index only matches a row because LoadOpponents fills dtOpponents and the combo
            ' box in the same order.
            drOpponent = dtOpponents.Rows(cboOpponent.SelectedIndex)
            txtOpponentAvg.Text = Format(CDbl(drOpponent.Item("3 Dart Avg")), "Fixed")
            lblSave.Visible = False
        Else
            drOpponent = Nothing
            txtOpponentAvg.Text = ""
        End If
        btnSave.Visible = False
        btnDeleteRecord.Visible = False
        CT.frmContainer.mnuSave.Enabled = False
        btnSubmit.Visible = True
        btnCancel.Visible = True
        txtScore.Visible = True
        ' Without a saved game to play against, Submit stays disabled. Submit also checks
        ' drOpponent itself.
        btnSubmit.Enabled = Not drOpponent Is Nothing
        ' Re-enabled here because Submit locks the choice after the first visit.
        cboOpponent.Enabled = True
        Me.AcceptButton = btnSubmit
        txtScore.Focus()
    End Sub

    Sub Submit()
        ' Empty input, a finished game or no saved game makes Submit do nothing. The KeyPress
        ' handler already limits the text to digits.
        If txtScore.Text = "" OrElse blFinished OrElse drOpponent Is Nothing Then Exit Sub
        Dim intVisit As Integer = Integer.Parse(txtScore.Text)
        ' The remainder is read back from the label, not from a field.
        Dim intLeft As Integer = Integer.Parse(lblScore.Text)
        If IsValidScore(intVisit, intLeft) = False Then
            MessageBox.Show(txtScore.Text & " is not a valid score..." & ControlChars.CrLf & "Please try again.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtScore.Text = ""
            txtScore.Focus()
            Exit Sub
        End If
        ' The time is only taken on the first visit, so a game keeps its start time even if Cancel
        ' later takes visits back.
        If intVisits = 0 Then strTime = Format(Now, "HH:mm:ss")
        ' As in frm501, a visit that leaves less than zero or exactly one is a bust: it scores
        ' nothing, but its three darts still count toward the average.
        If intLeft - intVisit < 0 Or intLeft - intVisit = 1 Then intVisit = 0
        intVisits += 1
        intScore += intVisit
        lstScore.Items.Add(intVisit.ToString)
        lblScore.Text = (intLeft - intVisit).ToString
        ' The opponent cannot be changed once a visit is on the board; Cancel unlocks it again
        ' when it takes the board back to zero visits.
        cboOpponent.Enabled = False
        txtScore.Text = ""
        txtScore.Focus()

        ' Your checkout is tested before the saved game throws, so on equal visits you win.
        ' Example: both would finish on visit 7, but yours comes first.
        If intLeft - intVisit = 0 Then
            ' Checked out: frmUit asks how many darts the last visit took.
            intWho = 50131
            ' The count is preset to 3, so the last visit counts as 3 darts unless the dialog
            ' changes intnmDarts.
            intnmDarts = 3
            Dim dlgUit As New frmUit
            dlgUit.txtDateUit.Text = Format(Today, "d")
            dlgUit.txtTimeUit.Text = strTime
            ' These averages assume 3 darts per visit, because the dart count for the last visit
            ' is not known until the dialog closes.
            dlgUit.txt1DartUit.Text = Format(intScore / (intVisits * 3), "Fixed")
            dlgUit.txt3DartUit.Text = Format(intScore / intVisits, "Fixed")
            dlgUit.ShowDialog(Me)
            ' Full visits before the last count 3 darts each. Example: 7 visits with the last
            ' taking 2 darts give 6 * 3 + 2 = 20 darts.
            intDarts = (intVisits - 1) * 3 + intnmDarts
            ' The count is reset so a later dialog does not start from this game's value.
            intnmDarts = 0
            FinishGame(True)
            Exit Sub
        End If

        ' Only reached when you have not checked out; a checkout shows its own average in
        ' FinishGame.
        txt3Dart.Text = Format(intScore / intVisits, "Fixed")

        ' The saved game throws its visit of the same number. A saved bust is stored as 0, and
        ' an empty or out-of-range visit counts as 0 as well.
        Dim intOpponentLeft As Integer = Integer.Parse(lblOpponent.Text)
        Dim intOpponentVisit As Integer = 0
        ' Val returns 0 for an empty or non-numeric cell. The saved game has only 20 visit
        ' columns, so visits 21 and on add nothing.
        If intVisits <= 20 Then intOpponentVisit = CInt(Val(drOpponent.Item(CStr(intVisits)).ToString))
        ' Only a visit larger than the remainder is zeroed. Example: at 40 left, a stored 60 gives
        ' 0, and 40 stays.
        If intOpponentVisit > intOpponentLeft Then intOpponentVisit = 0
        lstOpponent.Items.Add(intOpponentVisit.ToString)
        lblOpponent.Text = (intOpponentLeft - intOpponentVisit).ToString
        If intOpponentLeft - intOpponentVisit = 0 Then
            ' When the saved game finishes, every one of your visits counts as a full 3 darts.
            intDarts = intVisits * 3
            FinishGame(False)
        End If
    End Sub

    ''' <summary>
    ''' Takes back your last visit, and the saved game's visit that answered it.
    ''' </summary>
    Sub Cancel()
        ' A finished game cannot be taken back, because FinishGame has already stored its averages
        ' and shown Save.
        If blFinished OrElse intVisits = 0 Then Exit Sub
        Dim intLast As Integer = lstScore.Items.Count - 1
        ' The list holds the scored value, with 0 for a bust, so adding it back restores the
        ' remainder exactly.
        Dim intVisit As Integer = Integer.Parse(CStr(lstScore.Items(intLast)))
        lstScore.Items.RemoveAt(intLast)
        intScore -= intVisit
        lblScore.Text = (Integer.Parse(lblScore.Text) + intVisit).ToString
        ' Guards against the case where your last visit has no answering opponent entry. While the
        ' game is unfinished, the two lists have the same length.
        If lstOpponent.Items.Count > intLast Then
            Dim intOpponentVisit As Integer = Integer.Parse(CStr(lstOpponent.Items(intLast)))
            lstOpponent.Items.RemoveAt(intLast)
            lblOpponent.Text = (Integer.Parse(lblOpponent.Text) + intOpponentVisit).ToString
        End If
        intVisits -= 1
        If intVisits = 0 Then
            txt3Dart.Text = ""
            ' With no visits left, a different saved game may be chosen again.
            cboOpponent.Enabled = True
        Else
            txt3Dart.Text = Format(intScore / intVisits, "Fixed")
        End If
        txtScore.Text = ""
        txtScore.Focus()
    End Sub

    Private Sub FinishGame(ByVal Won As Boolean)
        blFinished = True
        blWon = Won
        ' intDarts is at least 1 here, since a game only ends after a submitted visit. Example:
        ' 501 in 20 darts gives 25.05 per dart and 75.15 for 3 darts.
        dbl1Dart = intScore / intDarts
        dbl3Dart = dbl1Dart * 3
        txt3Dart.Text = Format(dbl3Dart, "Fixed")
        If Won Then
            lblSave.Text = "You beat your saved game in " & intDarts.ToString & " darts. Save this game?"
        Else
            ' When the saved game wins, your average covers every visit at 3 darts each, with your
            ' score short of 501.
            lblSave.Text = "Your saved game won. Save this game?"
        End If
        lblSave.Visible = True
        btnSave.Visible = True
        ' btnDeleteRecord discards the finished game. Its click handler only calls NewGame and
        ' deletes nothing from the database.
        btnDeleteRecord.Visible = True
        btnSubmit.Visible = False
        btnCancel.Visible = False
        txtScore.Visible = False
        ' The container's File > Save is enabled only while there is a finished game to save.
        CT.frmContainer.mnuSave.Enabled = True
        Me.AcceptButton = btnSave
        btnSave.Focus()
    End Sub
#End Region

#Region " Save / Delete "
    ''' <summary>
    ''' Writes the finished game to tbl501Me and starts a new one against the same saved game.
    ''' </summary>
    Public Sub Save_Clicked()
        ' Guards the container's Save menu, which can call this method directly.
        If Not blFinished Then Exit Sub
        Dim cn As New OleDbConnection(strConnection)
        Dim cmd As New OleDbCommand
        cmd.Connection = cn
        ' OleDb binds the ? placeholders by position, so the AddParameter calls below must keep
        ' this column order.
        cmd.CommandText = "INSERT INTO tbl501Me ([Date], [Time], Won, [3 Dart Avg], [1 Dart Avg], Darts, [Opponent Date], [Opponent Avg]) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
        ' Dates are stored as yyyy-MM-dd text. LoadDataBase and DrawGraph read them back with
        ' CDate.
        AddParameter(cmd, "Date", OleDbType.VarWChar, Format(Today, "yyyy-MM-dd"))
        AddParameter(cmd, "Time", OleDbType.VarWChar, strTime)
        ' The game result is saved as 1 or 0; LoadDataBase shows non-zero as "Won".
        AddParameter(cmd, "Won", OleDbType.Integer, IIf(blWon, 1, 0))
        AddParameter(cmd, "3 Dart Avg", OleDbType.Double, Math.Round(dbl3Dart, 2))
        AddParameter(cmd, "1 Dart Avg", OleDbType.Double, Math.Round(dbl1Dart, 2))
        AddParameter(cmd, "Darts", OleDbType.Integer, intDarts)
        AddParameter(cmd, "Opponent Date", OleDbType.VarWChar, Format(CDate(drOpponent.Item("Date")), "yyyy-MM-dd"))
        ' The saved game's average is stored as it is in Main, unrounded, so later edits of Main
        ' do not change past results.
        AddParameter(cmd, "Opponent Avg", OleDbType.Double, CDbl(drOpponent.Item("3 Dart Avg")))
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()
        ' The list is reloaded so the new row appears with its database ID in the Tag.
        LoadDataBase()
        ' NewGame keeps the combo box selection, so the next game is against the same saved game.
        NewGame()
    End Sub

    Public Sub Delete_Clicked()
        ' Nothing is deleted without a selection or the user's OK; the prompt text only differs
        ' for one row or many.
        Select Case lvDatabase.SelectedItems.Count
            Case 0
                Exit Sub
            Case 1
                If MessageBox.Show("Delete this row?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub
            Case Else
                If MessageBox.Show("Delete these rows?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub
        End Select
        Dim cn As New OleDbConnection(strConnection)
        ' One open connection serves a DELETE for each selected row.
        cn.Open()
        For Each lvi As ListViewItem In lvDatabase.SelectedItems
            Dim cmd As New OleDbCommand
            cmd.Connection = cn
            cmd.CommandText = "DELETE FROM tbl501Me WHERE ID = ?"
            ' The ID comes from the Tag that LoadDataBase set.
            AddParameter(cmd, "ID", OleDbType.Integer, CInt(lvi.Tag))
            cmd.ExecuteNonQuery()
        Next
        cn.Close()
        LoadDataBase()
        ' The list has been refilled with nothing selected, so the container's Delete menu is
        ' turned off.
        CT.frmContainer.mnuDelete.Enabled = False
    End Sub
#End Region

#Region " Export to HTML / EXCEL "
    Public Sub ExportToHTML()
        ExportListViewToHTML(lvDatabase, "My 501 v. Me Database")
    End Sub

    Public Sub ExportToExcel()
        ExportListViewToExcel(lvDatabase)
    End Sub
#End Region

#Region " Chart "
    Public Sub Chart_Clicked()
        ' The dialog offers only one chart type. Its cboSpan text is the Unit that DrawGraph
        ' selects on.
        Dim frm As New frmDataAnalysis()
        frm.Text = "Charts For 501 v. Me"
        frm.cboSpan.Items.Clear()
        frm.cboSpan.Items.Add("Avg Per Game")
        frm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' "Avg Per Game": your 3-dart average and that of the saved game, one point per game played
    ''' between BeginDate and EndDate, oldest first.
    ''' </summary>
    Public Sub DrawGraph(ByVal BeginDate As Date, ByVal EndDate As Date, ByVal Unit As String)
        CT.frmDataAnalysis.CheckBoxes(False)
        ' Old data is cleared first, so an unknown Unit leaves an empty chart.
        CT.frmDataAnalysis.Chart.ClearData(ClearDataFlag.AllData)
        CT.frmDataAnalysis.cboSpan.Text = Unit
        Select Case Unit
            Case "Avg Per Game"
                With CT.frmDataAnalysis.Chart
                    ' Two series: 0 is you and 1 is the saved game. The point count starts at 0
                    ' and grows as values are set.
                    .OpenData(COD.Values, 2, 0)
                    .ToolBar = True
                    .Chart3D = False
                    .Gallery = Gallery.Lines
                    .SerLeg(0) = "You"
                    .SerLeg(1) = "Saved Game"
                    .SerLegBox = True
                    .Series(0).Color = Color.FromArgb(255, 170, 110)
                    .Series(1).Color = Color.FromArgb(44, 66, 100)
                    .PointLabelColor = Color.FromArgb(44, 66, 100)
                    .Title(0).TextColor = Color.FromArgb(44, 66, 100)
                    .Title(0).Text = "501 v. Me Averages Per Game Through Time"
                End With
                With CT.frmDataAnalysis.Chart.AxisY
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = "3 Dart Average"
                    .LabelsFormat.Decimals = 2
                End With
                With CT.frmDataAnalysis.Chart.AxisX
                    .Title.TextColor = Color.FromArgb(44, 66, 100)
                    .Title.Text = ControlChars.NewLine & "501 v. Me Averages From " & Format(BeginDate, "d") & " to " & Format(EndDate, "d")
                End With
                Dim Index As Integer = 0
                ' dtGames is newest first, so walking it backwards plots the oldest game first.
                For i As Integer = dtGames.Rows.Count - 1 To 0 Step -1
                    Dim dr As DataRow = dtGames.Rows(i)
                    Dim RowDate As Date = CDate(dr.Item("Date"))
                    ' BeginDate is cut to midnight, so games on the first day are included
                    ' whatever time it carries.
                    If RowDate >= BeginDate.Date AndAlso RowDate <= EndDate Then
                        CT.frmDataAnalysis.Chart.Value(0, Index) = CDbl(dr.Item("3 Dart Avg"))
                        CT.frmDataAnalysis.Chart.Value(1, Index) = CDbl(dr.Item("Opponent Avg"))
                        CT.frmDataAnalysis.Chart.Legend(Index) = Format(RowDate, "d")
                        ' Index only counts games in range, so the points stay contiguous from 0.
                        Index += 1
                    End If
                Next
                CT.frmDataAnalysis.Chart.CloseData(COD.Values)
        End Select
    End Sub
#End Region

#Region " Events "
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Submit()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Cancel()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Save_Clicked()
    End Sub

    Private Sub btnDeleteRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRecord.Click
        ' Discarding a finished game just starts a new one; nothing was written yet.
        NewGame()
    End Sub

    Private Sub btnChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChart.Click
        Chart_Clicked()
    End Sub

    Private Sub cboOpponent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOpponent.SelectedIndexChanged
        ' The choice of saved game only restarts the game before the first visit. After that the
        ' combo box is disabled, and reloads during a finished game leave the board as it is.
        If intVisits = 0 AndAlso Not blFinished Then NewGame()
    End Sub

    Private Sub cmDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmDelete.Click
        Delete_Clicked()
    End Sub

    Private Sub cmHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmHTML.Click
        ExportToHTML()
    End Sub

    Private Sub cmExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmExcel.Click
        ExportToExcel()
    End Sub

    Private Sub txtScore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtScore.KeyPress
        ' Only digits and backspace get through.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) AndAlso e.KeyChar <> Chr(Keys.Back) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Delete is offered while the list has focus and a selection, as in frm501.
    ''' </summary>
    Private Sub lvDatabase_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.GotFocus, lvDatabase.SelectedIndexChanged
        ' The Focused check keeps Delete off when the selection changes while another control has
        ' focus.
        CT.frmContainer.mnuDelete.Enabled = lvDatabase.Focused AndAlso lvDatabase.SelectedItems.Count >= 1
    End Sub

    Private Sub lvDatabase_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.LostFocus
        CT.frmContainer.mnuDelete.Enabled = False
    End Sub

    Private Sub lvDatabase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvDatabase.KeyDown
        ' Delete_Clicked asks for confirmation before removing anything.
        If e.KeyCode = Keys.Delete Then Delete_Clicked()
    End Sub

    Private Sub frm501Me_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' intGetOpenForms is a shared count of open game forms; the flag records when the last one
        ' closes.
        intGetOpenForms -= 1
        If intGetOpenForms = 0 Then
            blNoOpenForms = True
        Else
            blNoOpenForms = False
        End If
        blfrm501Me = False
        CT.frmContainer.btn501Me.Enabled = True
        CT.frmContainer.mnu501Me.Enabled = True
        ' A finished but unsaved game must not leave File > Save enabled for another screen.
        CT.frmContainer.mnuSave.Enabled = False
        ' Removes this game's entry from the container's game list.
        CT.frmContainer.cboGames.Items.Remove("501 v. Me")
    End Sub
#End Region

End Class
