Imports System.IO
Imports System.Data.OleDb
Imports DartPro.Org.Mentalis.Files
Imports SoftwareFX.ChartFX.Lite

''' <summary>
''' Average ShootOut: a fixed run of visits is entered one by one; the running 3 dart average
''' and the score categories are kept, and finished games are saved to tblStamina in
''' DartPro.mdb, listed, charted and exported.
''' </summary>
Partial Public Class frmStamina
    Inherits System.Windows.Forms.Form

    ' 20 visits are 60 darts, the same limit the 301 screen uses for one game.
    Private Const intVisits As Integer = 20
    Public strAppPath As String = System.IO.Path.GetDirectoryName(Me.GetType.Assembly.Location)
    Public ini As New IniReader(strAppPath & "\DartPro.ini")
    ''' <summary>
    ''' "d" is the culture's short date pattern, used for the list, the chart axis title and the
    ''' chart legends. Save stores dates as yyyy-MM-dd text instead, and that text is parsed back
    ''' before it is shown.
    ''' </summary>
    Private strDateFormat As String = "d"
    Private strConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=.\Data\DartPro.mdb"
    ' Table columns of the five categories <60, 60+, 100+, 140+ and 180, in that order.
    Private aBandColumns As String() = {"Below60", "From60", "From100", "From140", "Hit180"}
    ''' <summary>
    ''' aBands(b) counts the visits of the current game in the category whose column is
    ''' aBandColumns(b). Band gives the index, Submit adds one and Cancel removes one, so the five
    ''' counts always add up to the number of entries in lstScore.
    ''' </summary>
    Private aBands(4) As Integer
    ''' <summary>
    ''' Only ShowGame sets this. Save stores it rounded, so it must have been refreshed since the
    ''' last change to lstScore.
    ''' </summary>
    Private dbl3Dart As Double
    ''' <summary>
    ''' This is the in-memory copy of tblStamina, filled by LoadDataBase. Save and Delete_Clicked
    ''' change it and write it back through Update, and DrawGraph reads its rows directly.
    ''' </summary>
    Private dtStamina As New DataTable("tblStamina")
    Private OleDbDataAdapter1 As OleDbDataAdapter

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' The select, insert and delete commands share one connection. The adapter opens and
        ' closes it itself around Fill and Update when it is found closed.
        Dim cn As New OleDbConnection(strConnection)
        ' Date and Time are bracketed because they are reserved words in Jet SQL. ORDER BY ID
        ' fixes the order of both the list rows and the chart points.
        OleDbDataAdapter1 = New OleDbDataAdapter("SELECT ID, [Date], [Time], Visits, Average, Below60, From60, From100, From140, Hit180 FROM tblStamina ORDER BY ID", cn)
        OleDbDataAdapter1.InsertCommand = New OleDbCommand
        ' OLE DB parameters are positional "?" marks, so the Add calls below must follow this
        ' column list exactly. The loop adds the five band columns in aBandColumns order, which
        ' matches Below60 to Hit180 here.
        OleDbDataAdapter1.InsertCommand.CommandText = "INSERT INTO tblStamina([Date], [Time], Visits, Average, Below60, From60, From100, From140, Hit180) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)"
        OleDbDataAdapter1.InsertCommand.Connection = cn
        With OleDbDataAdapter1.InsertCommand.Parameters
            .Add(New OleDbParameter("Date", OleDbType.VarWChar, 50, "Date"))
            .Add(New OleDbParameter("Time", OleDbType.VarWChar, 50, "Time"))
            .Add(New OleDbParameter("Visits", OleDbType.Integer, 0, "Visits"))
            .Add(New OleDbParameter("Average", OleDbType.Double, 0, "Average"))
            For Each strColumn As String In aBandColumns
                .Add(New OleDbParameter(strColumn, OleDbType.Integer, 0, strColumn))
            Next
        End With
        OleDbDataAdapter1.DeleteCommand = New OleDbCommand
        OleDbDataAdapter1.DeleteCommand.CommandText = "DELETE FROM tblStamina WHERE (ID = ?)"
        OleDbDataAdapter1.DeleteCommand.Connection = cn
        ' The ID is taken from DataRowVersion.Original because a row marked Deleted only exposes
        ' its original values.
        OleDbDataAdapter1.DeleteCommand.Parameters.Add(New OleDbParameter("Original_ID", OleDbType.Integer, 0, ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", DataRowVersion.Original, Nothing))

        ' The score entry is reset here in the constructor, before Load runs. The database list is
        ' only filled in Load.
        SetScoreboard()
        NewGame()
    End Sub

    Private Sub frmStamina_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CT.frmStamina = Me
        blfrmStamina = True

        'Disable new game button
        CT.frmContainer.btnAverageShootOut.Enabled = False
        CT.frmContainer.mnuAverageShootOut.Enabled = False

        LoadDataBase()
        txtScore.Focus()
    End Sub

    Private Sub frmStamina_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Each closing screen lowers the shared count, and blNoOpenForms turns True when the count
        ' reaches 0.
        intGetOpenForms -= 1
        blNoOpenForms = (intGetOpenForms = 0)
        blfrmStamina = False
        CT.frmContainer.btnAverageShootOut.Enabled = True
        CT.frmContainer.mnuAverageShootOut.Enabled = True
        ' A finished but unsaved game must not leave File > Save pointing at another screen.
        CT.frmContainer.mnuSave.Enabled = False
        ' Takes this screen's entry out of the main window's games list.
        CT.frmContainer.cboGames.Items.Remove("Average ShootOut")
    End Sub

#Region " Game "

    Public Sub NewGame()
        ' The list and the band counts are cleared together so they stay in step.
        ' SetSaveButtons(False) brings back the score entry controls.
        lstScore.Items.Clear()
        Array.Clear(aBands, 0, aBands.Length)
        ShowGame()
        SetSaveButtons(False)
    End Sub

    ''' <summary>
    ''' The 3 dart average is the mean of the visits entered so far, e.g. 60, 100 and 140 give
    ''' 100.00.
    ''' </summary>
    Private Sub ShowGame()
        Dim intTotal As Integer = 0
        ' The items are the Integers that Submit added. "/" below is floating-point division, so
        ' 45 and 60 give 105 / 2 = 52.5, shown as 52.50.
        For Each intScore As Integer In lstScore.Items
            intTotal += intScore
        Next
        If lstScore.Items.Count = 0 Then
            dbl3Dart = 0
        Else
            dbl3Dart = intTotal / lstScore.Items.Count
        End If
        lblAverage.Text = Format(dbl3Dart, "Fixed")
        ' Math.Min keeps the label at "Visit 20 of 20" after the last visit, where Count + 1 would
        ' give 21.
        lblVisit.Text = "Visit " & Math.Min(lstScore.Items.Count + 1, intVisits) & " of " & intVisits
        txtBand0.Text = aBands(0).ToString
        txtBand1.Text = aBands(1).ToString
        txtBand2.Text = aBands(2).ToString
        txtBand3.Text = aBands(3).ToString
        txtBand4.Text = aBands(4).ToString
    End Sub

    ''' <summary>
    ''' Bands are checked from the top down, as in the 301 charts: 180, 140+, 100+, 60+ and below
    ''' 60.
    ''' </summary>
    Private Function Band(ByVal Score As Integer) As Integer
        ' 180 must be tested first because it also passes the >= 140 test. For example, 139 gives
        ' 2, 140 gives 3, 60 gives 1 and 59 gives 0.
        If Score = 180 Then Return 4
        If Score >= 140 Then Return 3
        If Score >= 100 Then Return 2
        If Score >= 60 Then Return 1
        Return 0
    End Function

    Public Sub Submit()
        ' An empty box or a full game does nothing. The count test also stops a call made while
        ' the Save buttons are showing.
        If txtScore.Text = "" Or lstScore.Items.Count = intVisits Then Exit Sub
        Dim intScore As Integer = Integer.Parse(txtScore.Text)
        ' The box is cleared before the score is checked, so a refused score has to be typed in
        ' again.
        txtScore.Text = ""
        txtScore.Focus()
        ' No score is left to finish on, so only scores three darts cannot make are refused.
        If IsValidScore(intScore, Integer.MaxValue) = False Then
            MessageBox.Show(intScore & " is not a valid score..." & Chr(13) & Chr(10) & "Please try again.", _
                "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        lstScore.Items.Add(intScore)
        ' Uses the same Band mapping that Cancel uses to undo this, so adding and then cancelling
        ' a visit restores the counts exactly.
        aBands(Band(intScore)) += 1
        ShowGame()
        If lstScore.Items.Count = intVisits Then
            SetSaveButtons(True)
        End If
    End Sub

    Public Sub Cancel()
        If lstScore.Items.Count = 0 Then Exit Sub
        ' The last item is the latest visit. Its category is recomputed from its score, because no
        ' separate record of categories per visit is kept.
        Dim intScore As Integer = lstScore.Items(lstScore.Items.Count - 1)
        lstScore.Items.RemoveAt(lstScore.Items.Count - 1)
        aBands(Band(intScore)) -= 1
        ShowGame()
        txtScore.Focus()
    End Sub

    ''' <summary>
    ''' A finished game shows Save and Discard instead of the score entry, and enables File > Save
    ''' on the main window; Save and Discard disable it again.
    ''' </summary>
    Private Sub SetSaveButtons(ByVal blFinished As Boolean)
        ' The entry controls and the Save/Discard buttons are never visible at the same time.
        txtScore.Visible = Not blFinished
        btnSubmit.Visible = Not blFinished
        btnCancel.Visible = Not blFinished
        btnSave.Visible = blFinished
        btnDiscard.Visible = blFinished
        If blFinished Then
            ' AcceptButton makes Enter press Save while a finished game waits, and Submit
            ' otherwise.
            Me.AcceptButton = btnSave
            btnSave.Focus()
        Else
            Me.AcceptButton = btnSubmit
        End If
        ' This only enables the menu item. Save, Discard and closing the screen are what disable
        ' it.
        If blFinished Then CT.frmContainer.mnuSave.Enabled = True
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Submit()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Cancel()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Save()
    End Sub

    Private Sub btnDiscard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiscard.Click
        NewGame()
        CT.frmContainer.mnuSave.Enabled = False
    End Sub

    Private Sub txtScore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtScore.KeyPress
        ' Digits and Backspace only.
        If (e.KeyChar < "0" Or e.KeyChar > "9") And (e.KeyChar <> ControlChars.Back) Then
            e.Handled = True
        End If
    End Sub

    Public Sub SetScoreboard()
        ApplyScoreboardLook(ini, lblAverage)
    End Sub

#End Region

#Region " Database "

    Public Sub LoadDataBase()
        ' Fill adds rows to what is already in the table, and no primary key is set on it, so
        ' without this Clear every reload would duplicate the saved games.
        dtStamina.Clear()
        OleDbDataAdapter1.Fill(dtStamina)
        lvDatabase.BeginUpdate()
        lvDatabase.Items.Clear()
        For Each dr As DataRow In dtStamina.Rows
            ' The Date column holds yyyy-MM-dd text. It is parsed and shown again in the short
            ' date pattern.
            Dim lvi As New ListViewItem(Format(DateTime.Parse(CStr(dr("Date"))), strDateFormat))
            lvi.SubItems.Add(CStr(dr("Time")))
            lvi.SubItems.Add(CStr(dr("Visits")))
            lvi.SubItems.Add(Format(CDbl(dr("Average")), "Fixed"))
            For Each strColumn As String In aBandColumns
                lvi.SubItems.Add(CStr(dr(strColumn)))
            Next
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
        If lstScore.Items.Count < intVisits Then Exit Sub
        Dim row As DataRow = dtStamina.NewRow
        ' The date is stored as sortable yyyy-MM-dd text, which LoadDataBase and DrawGraph read
        ' back with DateTime.Parse.
        row("Date") = Format(Today, "yyyy-MM-dd")
        row("Time") = Format(Now, "HH:mm:ss")
        row("Visits") = lstScore.Items.Count
        ' The average is rounded to two decimals, so 52.456 is stored as 52.46.
        row("Average") = Math.Round(dbl3Dart, 2)
        For b As Integer = 0 To 4
            row(aBandColumns(b)) = aBands(b)
        Next
        dtStamina.Rows.Add(row)
        ' Update sends only the rows in the Added state through InsertCommand. Rows left unchanged
        ' since Fill are not touched.
        OleDbDataAdapter1.Update(dtStamina)
        LoadDataBase()
        NewGame()
        CT.frmContainer.mnuSave.Enabled = False
    End Sub

    Public Sub Delete_Clicked()
        ' With nothing selected it returns silently; otherwise it asks once for confirmation, in
        ' singular or plural wording.
        Select Case lvDatabase.SelectedItems.Count
            Case 0
                Exit Sub
            Case 1
                If MessageBox.Show("Delete this row?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub
            Case Else
                If MessageBox.Show("Delete these rows?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub
        End Select
        For Each lvi As ListViewItem In lvDatabase.SelectedItems
            ' Looks up the table row behind the list item by its ID. Delete only marks that row,
            ' and the Update below runs DeleteCommand for each marked row.
            For Each dr As DataRow In dtStamina.Select("ID = " & CInt(lvi.Tag))
                dr.Delete()
            Next
        Next
        OleDbDataAdapter1.Update(dtStamina)
        LoadDataBase()
        ' The list is rebuilt with nothing selected, so Delete has nothing left to act on.
        CT.frmContainer.mnuDelete.Enabled = False
    End Sub

    Private Sub lvDatabase_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvDatabase.KeyUp
        If e.KeyCode = Keys.Delete Then Delete_Clicked()
    End Sub

    Private Sub lvDatabase_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.GotFocus, lvDatabase.SelectedIndexChanged
        ' File > Delete follows whether any rows are selected, both when the list gets focus and
        ' when the selection changes. LostFocus turns it off again.
        CT.frmContainer.mnuDelete.Enabled = lvDatabase.SelectedItems.Count >= 1
    End Sub

    Private Sub lvDatabase_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.LostFocus
        CT.frmContainer.mnuDelete.Enabled = False
    End Sub

#End Region

#Region " Export "

    Public Sub ExportToHTML()
        ExportListViewToHTML(lvDatabase, "My Average ShootOut Database")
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
        frmDA.Text = "Charts For Average ShootOut"
        ' These are the Unit texts DrawGraph selects on.
        frmDA.cboSpan.Items.Clear()
        frmDA.cboSpan.Items.AddRange(New String() {"Average Per Game", "Categories Per Game"})
        frmDA.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' One point per saved game in the date range: its 3 dart average, or the percentage of its
    ''' visits in each of the five categories (one series each, coloured as the chart form's check
    ''' boxes say; an unchecked category is painted white).
    ''' </summary>
    Public Sub DrawGraph(ByVal BeginDate As Date, ByVal EndDate As Date, ByVal Unit As String)
        ' Any Unit other than the two chart texts still clears the chart, then returns at the
        ' check below without drawing anything.
        Dim blCategories As Boolean = (Unit = "Categories Per Game")
        CT.frmDataAnalysis.CheckBoxes(blCategories)
        CT.frmDataAnalysis.Chart.ClearData(ClearDataFlag.AllData)
        CT.frmDataAnalysis.cboSpan.Text = Unit
        If Unit <> "Average Per Game" And Not blCategories Then Exit Sub

        With CT.frmDataAnalysis.Chart
            .ToolBar = True
            .Chart3D = False
            .Gallery = Gallery.Lines
            .PointLabelColor = Color.FromArgb(44, 66, 100)
            .Title(0).TextColor = Color.FromArgb(44, 66, 100)
            .AxisY.Title.TextColor = Color.FromArgb(44, 66, 100)
            .AxisY.LabelsFormat.Decimals = 2
            .AxisX.Title.TextColor = Color.FromArgb(44, 66, 100)
            .AxisX.Title.Text = vbCrLf & "Average ShootOuts From " & Format(BeginDate, strDateFormat) & " to " & Format(EndDate, strDateFormat)
            If blCategories Then
                ' Opens five series with no fixed point count. Points are added one by one as the
                ' games in the date range are found.
                .OpenData(COD.Values, 5, 0)
                .SerLeg(0) = "Score:  <60"
                .SerLeg(1) = "Score:  >60"
                .SerLeg(2) = "Score: >100"
                .SerLeg(3) = "Score: >140"
                .SerLeg(4) = "Score: =180"
                .SerLegBox = True
                Dim aChecks As CheckBox() = {CT.frmDataAnalysis.chkS60, CT.frmDataAnalysis.chkG60, CT.frmDataAnalysis.chk100, CT.frmDataAnalysis.chk140, CT.frmDataAnalysis.chk180}
                Dim aColors As Color() = {Color.FromArgb(176, 66, 176), Color.FromArgb(102, 255, 0), Color.FromArgb(255, 0, 0), Color.FromArgb(51, 153, 255), Color.FromArgb(44, 66, 100)}
                For b As Integer = 0 To 4
                    If aChecks(b).Checked Then
                        .Series(b).Color = aColors(b)
                    Else
                        .Series(b).Color = Color.White
                    End If
                Next
                .Title(0).Text = "Average ShootOut scores in categories in percentages per game"
                .AxisY.Title.Text = "Percentages Thrown"
            Else
                .OpenData(COD.Values, 1, 0)
                .Series(0).Color = Color.FromArgb(255, 170, 110)
                .Title(0).Text = "Average ShootOut Averages Per Game Through Time"
                .AxisY.Title.Text = "3 Dart Average"
            End If

            ' intPoint counts only the games that fall in the range, so the points are numbered
            ' without gaps, and each one is labelled with its game's date.
            Dim intPoint As Integer = 0
            For Each dr As DataRow In dtStamina.Rows
                Dim dtmGame As Date = DateTime.Parse(CStr(dr("Date")))
                ' Both ends of the range are inclusive. Stored dates carry no time of day, so they
                ' parse to midnight.
                If dtmGame >= BeginDate AndAlso dtmGame <= EndDate Then
                    .Legend(intPoint) = Format(dtmGame, strDateFormat)
                    If blCategories Then
                        For b As Integer = 0 To 4
                            ' The value is a category's share of the game's visits. For example, 5
                            ' visits of 100+ out of 20 give 5 / 20 * 100 = 25. Save writes only
                            ' games with 20 visits.
                            .Value(b, intPoint) = CDbl(dr(aBandColumns(b))) / CDbl(dr("Visits")) * 100
                        Next
                    Else
                        .Value(0, intPoint) = CDbl(dr("Average"))
                    End If
                    intPoint += 1
                End If
            Next
            .CloseData(COD.Values)
        End With
    End Sub

    Sub ShowAllDocked()
        ' Opens every dock control that SandDockManager1 manages. HideAllDocked below closes them
        ' all in the same way.
        For Each dc As TD.SandDock.DockControl In SandDockManager1.GetDockControls
            dc.Open()
        Next
    End Sub

    Sub HideAllDocked()
        For Each dc As TD.SandDock.DockControl In SandDockManager1.GetDockControls
            dc.Close()
        Next
    End Sub

#End Region

End Class
