Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' The statistics of all saved games of Melvazo's 27 (tblMelvazo in MelvazoStat.mdb): games played,
''' average and best total score, average double reached, and for every double (1 to 20 and the
''' bull) the hits, the darts thrown at it and the hit percentage over all games. Opened modal from
''' frmMelvazo.ShowStats; it only reads.
''' </summary>
Public Class frmMelvazoAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The database path is built from the assembly's folder, so the Data folder is found next to
    ''' the executable whatever the current directory is.
    ''' </summary>
    Private strAppPath As String = Path.GetDirectoryName(Me.GetType.Assembly.Location)
    Private strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & "\Data\MelvazoStat.mdb"

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblGames As System.Windows.Forms.Label
    Friend WithEvents lblAverage As System.Windows.Forms.Label
    Friend WithEvents lblBest As System.Windows.Forms.Label
    Friend WithEvents lblDouble As System.Windows.Forms.Label
    Friend WithEvents lvDoubles As System.Windows.Forms.ListView
    Friend WithEvents chDouble As System.Windows.Forms.ColumnHeader
    Friend WithEvents chHits As System.Windows.Forms.ColumnHeader
    Friend WithEvents chDarts As System.Windows.Forms.ColumnHeader
    Friend WithEvents chPercentage As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnOK As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmMelvazoAnalysis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Fill opens the closed connection itself and closes it again, so the connection is
            ' never opened here and Close only ensures it ends up closed.
            Dim conn As New OleDbConnection(strConn)
            Dim dtGames As New DataTable("tblMelvazo")
            Dim objDataAdapter As New OleDbDataAdapter("SELECT * FROM tblMelvazo", conn)
            ' A missing file, missing table or bad value throws, and the message box below reports
            ' it. The labels and list then stay as the designer left them.
            objDataAdapter.Fill(dtGames)
            conn.Close()
            ShowAnalysis(dtGames)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Columns by position as frmMelvazo saves them: 3 double reached, 4 total scored; the hits
    ''' and darts per double by name, D1 to D20 and D25 with D1S to D25S.
    ''' </summary>
    Private Sub ShowAnalysis(ByVal dtGames As DataTable)
        ' Every row counts as one game, including rows whose scores are null.
        Dim intGames As Integer = dtGames.Rows.Count
        Dim intBest As Integer = Integer.MinValue
        Dim dblScore As Double = 0
        Dim dblDouble As Double = 0

        For Each dr As DataRow In dtGames.Rows
            ' Scores can fall below zero, so the best starts below any score.
            dblDouble += CDbl(dr(3))
            dblScore += CDbl(dr(4))
            ' The best score is compared as an integer, while the average adds the same column as
            ' a double.
            If CInt(dr(4)) > intBest Then intBest = CInt(dr(4))
        Next

        lblGames.Text = "Games played: " & intGames.ToString
        ' Zero rows would divide by zero and show Integer.MinValue as the best score, so dashes
        ' are shown instead.
        If intGames > 0 Then
            ' For example, scores 100 and 250 over 2 games give 350 / 2 = 175.00.
            lblAverage.Text = "Average score: " & Format(dblScore / intGames, "Fixed")
            lblBest.Text = "Best score: " & intBest.ToString
            lblDouble.Text = "Average double reached: " & Format(dblDouble / intGames, "Fixed")
        Else
            lblAverage.Text = "Average score: -"
            lblBest.Text = "Best score: -"
            lblDouble.Text = "Average double reached: -"
        End If

        lvDoubles.BeginUpdate()
        ' Clearing first stops a second call from appending a duplicate set of 21 rows.
        lvDoubles.Items.Clear()
        ' The whole table is scanned once per double, 21 times in all.
        For intDouble As Integer = 1 To 21
            ' The 21st target is the bull, stored as D25.
            Dim strColumn As String = "D" & If(intDouble = 21, "25", intDouble.ToString)
            Dim intHits As Integer = 0
            Dim intDarts As Integer = 0
            For Each dr As DataRow In dtGames.Rows
                ' Null cells are skipped, so a game saved without a value for this double adds
                ' nothing to its hits or darts.
                If Not IsDBNull(dr(strColumn)) Then intHits += CInt(dr(strColumn))
                If Not IsDBNull(dr(strColumn & "S")) Then intDarts += CInt(dr(strColumn & "S"))
            Next
            Dim lvItem As New ListViewItem(If(intDouble = 21, "Bull", intDouble.ToString))
            lvItem.SubItems.Add(intHits.ToString)
            lvItem.SubItems.Add(intDarts.ToString)
            ' A double never thrown at shows 0.00%, as in frmMelvazo's monthly list.
            If intDarts = 0 Then
                lvItem.SubItems.Add("0.00%")
            Else
                ' VB's / divides as floating point, so 6 hits from 30 darts gives 0.2, which
                ' FormatPercent shows as 20%, with the decimal places set by the regional
                ' settings.
                lvItem.SubItems.Add(FormatPercent(intHits / intDarts))
            End If
            lvDoubles.Items.Add(lvItem)
        Next
        lvDoubles.EndUpdate()
    End Sub

    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblGames = New System.Windows.Forms.Label
        Me.lblAverage = New System.Windows.Forms.Label
        Me.lblBest = New System.Windows.Forms.Label
        Me.lblDouble = New System.Windows.Forms.Label
        Me.lvDoubles = New System.Windows.Forms.ListView
        Me.chDouble = New System.Windows.Forms.ColumnHeader
        Me.chHits = New System.Windows.Forms.ColumnHeader
        Me.chDarts = New System.Windows.Forms.ColumnHeader
        Me.chPercentage = New System.Windows.Forms.ColumnHeader
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblGames)
        Me.GroupBox1.Controls.Add(Me.lblAverage)
        Me.GroupBox1.Controls.Add(Me.lblBest)
        Me.GroupBox1.Controls.Add(Me.lblDouble)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(0, 70, 213)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 96)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "All games"
        '
        'lblGames, lblAverage, lblBest, lblDouble
        '
        Me.lblGames.ForeColor = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.lblGames.Location = New System.Drawing.Point(10, 18)
        Me.lblGames.Name = "lblGames"
        Me.lblGames.Size = New System.Drawing.Size(276, 17)
        Me.lblAverage.ForeColor = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.lblAverage.Location = New System.Drawing.Point(10, 36)
        Me.lblAverage.Name = "lblAverage"
        Me.lblAverage.Size = New System.Drawing.Size(276, 17)
        Me.lblBest.ForeColor = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.lblBest.Location = New System.Drawing.Point(10, 54)
        Me.lblBest.Name = "lblBest"
        Me.lblBest.Size = New System.Drawing.Size(276, 17)
        Me.lblDouble.ForeColor = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.lblDouble.Location = New System.Drawing.Point(10, 72)
        Me.lblDouble.Name = "lblDouble"
        Me.lblDouble.Size = New System.Drawing.Size(276, 17)
        '
        'lvDoubles
        '
        Me.lvDoubles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chDouble, Me.chHits, Me.chDarts, Me.chPercentage})
        Me.lvDoubles.ForeColor = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.lvDoubles.FullRowSelect = True
        Me.lvDoubles.GridLines = True
        Me.lvDoubles.Location = New System.Drawing.Point(8, 112)
        Me.lvDoubles.MultiSelect = False
        Me.lvDoubles.Name = "lvDoubles"
        Me.lvDoubles.Size = New System.Drawing.Size(296, 300)
        Me.lvDoubles.TabIndex = 1
        Me.lvDoubles.View = System.Windows.Forms.View.Details
        Me.chDouble.Text = "Double"
        Me.chDouble.Width = 60
        Me.chHits.Text = "Hits"
        Me.chHits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chHits.Width = 65
        Me.chDarts.Text = "Darts"
        Me.chDarts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chDarts.Width = 65
        Me.chPercentage.Text = "Percentage"
        Me.chPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chPercentage.Width = 80
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.ForeColor = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.btnOK.Location = New System.Drawing.Point(224, 420)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        '
        'frmMelvazoAnalysis
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(249, 249, 249)
        Me.ClientSize = New System.Drawing.Size(312, 451)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lvDoubles)
        Me.Controls.Add(Me.btnOK)
        Me.ForeColor = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMelvazoAnalysis"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Melvazo's 27 Statistics"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
