Partial Class frm501Me
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblOpponentGame As System.Windows.Forms.Label
    Friend WithEvents cboOpponent As System.Windows.Forms.ComboBox
    Friend WithEvents lblYou As System.Windows.Forms.Label
    Friend WithEvents lblSaved As System.Windows.Forms.Label
    Friend WithEvents lblScore As GarnoLio.LCD
    Friend WithEvents lblOpponent As GarnoLio.LCD
    Friend WithEvents lstScore As System.Windows.Forms.ListBox
    Friend WithEvents lstOpponent As System.Windows.Forms.ListBox
    Friend WithEvents txtScore As System.Windows.Forms.TextBox
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lbl3Dart As System.Windows.Forms.Label
    Friend WithEvents txt3Dart As System.Windows.Forms.TextBox
    Friend WithEvents lblOpponentAvg As System.Windows.Forms.Label
    Friend WithEvents txtOpponentAvg As System.Windows.Forms.TextBox
    Friend WithEvents lblSave As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDeleteRecord As System.Windows.Forms.Button
    Friend WithEvents btnChart As System.Windows.Forms.Button
    Friend WithEvents lvDatabase As System.Windows.Forms.ListView
    Friend WithEvents ctmDataBase As System.Windows.Forms.ContextMenu
    Friend WithEvents cmDelete As System.Windows.Forms.MenuItem
    Friend WithEvents cmHTML As System.Windows.Forms.MenuItem
    Friend WithEvents cmExcel As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'Built by hand; no resources are used.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblOpponentGame = New System.Windows.Forms.Label
        Me.cboOpponent = New System.Windows.Forms.ComboBox
        Me.lblYou = New System.Windows.Forms.Label
        Me.lblSaved = New System.Windows.Forms.Label
        Me.lblScore = New GarnoLio.LCD
        Me.lblOpponent = New GarnoLio.LCD
        Me.lstScore = New System.Windows.Forms.ListBox
        Me.lstOpponent = New System.Windows.Forms.ListBox
        Me.txtScore = New System.Windows.Forms.TextBox
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lbl3Dart = New System.Windows.Forms.Label
        Me.txt3Dart = New System.Windows.Forms.TextBox
        Me.lblOpponentAvg = New System.Windows.Forms.Label
        Me.txtOpponentAvg = New System.Windows.Forms.TextBox
        Me.lblSave = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDeleteRecord = New System.Windows.Forms.Button
        Me.btnChart = New System.Windows.Forms.Button
        Me.lvDatabase = New System.Windows.Forms.ListView
        Me.ctmDataBase = New System.Windows.Forms.ContextMenu
        Me.cmDelete = New System.Windows.Forms.MenuItem
        Me.cmHTML = New System.Windows.Forms.MenuItem
        Me.cmExcel = New System.Windows.Forms.MenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblOpponentGame)
        Me.GroupBox1.Controls.Add(Me.cboOpponent)
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(756, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Your Opponent"
        '
        'lblOpponentGame
        '
        Me.lblOpponentGame.Location = New System.Drawing.Point(8, 20)
        Me.lblOpponentGame.Name = "lblOpponentGame"
        Me.lblOpponentGame.Size = New System.Drawing.Size(110, 20)
        Me.lblOpponentGame.TabIndex = 0
        Me.lblOpponentGame.Text = "Saved 501 game:"
        '
        'cboOpponent
        '
        Me.cboOpponent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOpponent.Location = New System.Drawing.Point(120, 17)
        Me.cboOpponent.Name = "cboOpponent"
        Me.cboOpponent.Size = New System.Drawing.Size(300, 21)
        Me.cboOpponent.TabIndex = 1
        '
        'lblYou
        '
        Me.lblYou.Location = New System.Drawing.Point(8, 60)
        Me.lblYou.Name = "lblYou"
        Me.lblYou.Size = New System.Drawing.Size(213, 18)
        Me.lblYou.TabIndex = 1
        Me.lblYou.Text = "You"
        Me.lblYou.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSaved
        '
        Me.lblSaved.Location = New System.Drawing.Point(306, 60)
        Me.lblSaved.Name = "lblSaved"
        Me.lblSaved.Size = New System.Drawing.Size(213, 18)
        Me.lblSaved.TabIndex = 2
        Me.lblSaved.Text = "Saved Game"
        Me.lblSaved.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblScore
        '
        Me.lblScore.BackGroundFill = GarnoLio.LCD.LCDBackColor.Orange
        Me.lblScore.CustomColor = False
        Me.lblScore.Digits = 3
        Me.lblScore.FontBlue = 100
        Me.lblScore.FontGreen = 66
        Me.lblScore.FontRed = 44
        Me.lblScore.Location = New System.Drawing.Point(8, 80)
        Me.lblScore.Look = GarnoLio.LCD.Mode.Classic
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(213, 116)
        Me.lblScore.TabIndex = 3
        Me.lblScore.Text = "501"
        Me.lblScore.TextSize = 82.0!
        '
        'lblOpponent
        '
        Me.lblOpponent.BackGroundFill = GarnoLio.LCD.LCDBackColor.Orange
        Me.lblOpponent.CustomColor = False
        Me.lblOpponent.Digits = 3
        Me.lblOpponent.FontBlue = 100
        Me.lblOpponent.FontGreen = 66
        Me.lblOpponent.FontRed = 44
        Me.lblOpponent.Location = New System.Drawing.Point(306, 80)
        Me.lblOpponent.Look = GarnoLio.LCD.Mode.Classic
        Me.lblOpponent.Name = "lblOpponent"
        Me.lblOpponent.Size = New System.Drawing.Size(213, 116)
        Me.lblOpponent.TabIndex = 4
        Me.lblOpponent.Text = "501"
        Me.lblOpponent.TextSize = 82.0!
        '
        'lstScore
        '
        Me.lstScore.Location = New System.Drawing.Point(228, 80)
        Me.lstScore.Name = "lstScore"
        Me.lstScore.Size = New System.Drawing.Size(70, 186)
        Me.lstScore.TabIndex = 5
        Me.lstScore.TabStop = False
        '
        'lstOpponent
        '
        Me.lstOpponent.Location = New System.Drawing.Point(526, 80)
        Me.lstOpponent.Name = "lstOpponent"
        Me.lstOpponent.Size = New System.Drawing.Size(70, 186)
        Me.lstOpponent.TabIndex = 6
        Me.lstOpponent.TabStop = False
        '
        'txtScore
        '
        Me.txtScore.Location = New System.Drawing.Point(8, 206)
        Me.txtScore.MaxLength = 3
        Me.txtScore.Name = "txtScore"
        Me.txtScore.Size = New System.Drawing.Size(60, 20)
        Me.txtScore.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtScore, "Enter your score")
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(76, 204)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(70, 24)
        Me.btnSubmit.TabIndex = 8
        Me.btnSubmit.Text = "Submit"
        Me.ToolTip1.SetToolTip(Me.btnSubmit, "Enter your score")
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(151, 204)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 24)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel your last score")
        '
        'lbl3Dart
        '
        Me.lbl3Dart.Location = New System.Drawing.Point(8, 240)
        Me.lbl3Dart.Name = "lbl3Dart"
        Me.lbl3Dart.Size = New System.Drawing.Size(140, 20)
        Me.lbl3Dart.TabIndex = 10
        Me.lbl3Dart.Text = "Your 3 Dart Average"
        '
        'txt3Dart
        '
        Me.txt3Dart.Location = New System.Drawing.Point(151, 238)
        Me.txt3Dart.Name = "txt3Dart"
        Me.txt3Dart.ReadOnly = True
        Me.txt3Dart.Size = New System.Drawing.Size(70, 20)
        Me.txt3Dart.TabIndex = 11
        Me.txt3Dart.TabStop = False
        '
        'lblOpponentAvg
        '
        Me.lblOpponentAvg.Location = New System.Drawing.Point(306, 240)
        Me.lblOpponentAvg.Name = "lblOpponentAvg"
        Me.lblOpponentAvg.Size = New System.Drawing.Size(140, 20)
        Me.lblOpponentAvg.TabIndex = 12
        Me.lblOpponentAvg.Text = "Saved 3 Dart Average"
        '
        'txtOpponentAvg
        '
        Me.txtOpponentAvg.Location = New System.Drawing.Point(449, 238)
        Me.txtOpponentAvg.Name = "txtOpponentAvg"
        Me.txtOpponentAvg.ReadOnly = True
        Me.txtOpponentAvg.Size = New System.Drawing.Size(70, 20)
        Me.txtOpponentAvg.TabIndex = 13
        Me.txtOpponentAvg.TabStop = False
        '
        'lblSave
        '
        Me.lblSave.Location = New System.Drawing.Point(8, 276)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.Size = New System.Drawing.Size(380, 24)
        Me.lblSave.TabIndex = 14
        Me.lblSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSave.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(392, 276)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(70, 24)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "Save"
        Me.btnSave.Visible = False
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save this game")
        '
        'btnDeleteRecord
        '
        Me.btnDeleteRecord.Location = New System.Drawing.Point(468, 276)
        Me.btnDeleteRecord.Name = "btnDeleteRecord"
        Me.btnDeleteRecord.Size = New System.Drawing.Size(70, 24)
        Me.btnDeleteRecord.TabIndex = 16
        Me.btnDeleteRecord.Text = "Discard"
        Me.btnDeleteRecord.Visible = False
        Me.ToolTip1.SetToolTip(Me.btnDeleteRecord, "Forget this game and start again")
        '
        'btnChart
        '
        Me.btnChart.Location = New System.Drawing.Point(544, 276)
        Me.btnChart.Name = "btnChart"
        Me.btnChart.Size = New System.Drawing.Size(70, 24)
        Me.btnChart.TabIndex = 17
        Me.btnChart.Text = "Chart"
        Me.ToolTip1.SetToolTip(Me.btnChart, "Chart your games against your saved games")
        '
        'lvDatabase
        '
        Me.lvDatabase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvDatabase.Columns.Add("Date", 80, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvDatabase.Columns.Add("Time", 70, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvDatabase.Columns.Add("Result", 60, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvDatabase.Columns.Add("3 Dart Avg", 80, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvDatabase.Columns.Add("Darts", 50, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvDatabase.Columns.Add("Saved Game", 90, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvDatabase.Columns.Add("Saved Avg", 80, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvDatabase.ContextMenu = Me.ctmDataBase
        Me.lvDatabase.FullRowSelect = True
        Me.lvDatabase.HideSelection = False
        Me.lvDatabase.Location = New System.Drawing.Point(8, 308)
        Me.lvDatabase.Name = "lvDatabase"
        Me.lvDatabase.Size = New System.Drawing.Size(756, 216)
        Me.lvDatabase.TabIndex = 18
        Me.lvDatabase.View = System.Windows.Forms.View.Details
        '
        'ctmDataBase
        '
        Me.ctmDataBase.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmDelete, Me.cmHTML, Me.cmExcel})
        '
        'cmDelete
        '
        Me.cmDelete.Index = 0
        Me.cmDelete.Text = "Delete"
        '
        'cmHTML
        '
        Me.cmHTML.Index = 1
        Me.cmHTML.Text = "Save as HTML"
        '
        'cmExcel
        '
        Me.cmExcel.Index = 2
        Me.cmExcel.Text = "Save as Excel"
        '
        'frm501Me
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(772, 532)
        Me.Controls.Add(Me.lvDatabase)
        Me.Controls.Add(Me.btnChart)
        Me.Controls.Add(Me.btnDeleteRecord)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblSave)
        Me.Controls.Add(Me.txtOpponentAvg)
        Me.Controls.Add(Me.lblOpponentAvg)
        Me.Controls.Add(Me.txt3Dart)
        Me.Controls.Add(Me.lbl3Dart)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.txtScore)
        Me.Controls.Add(Me.lstOpponent)
        Me.Controls.Add(Me.lstScore)
        Me.Controls.Add(Me.lblOpponent)
        Me.Controls.Add(Me.lblScore)
        Me.Controls.Add(Me.lblSaved)
        Me.Controls.Add(Me.lblYou)
        Me.Controls.Add(Me.GroupBox1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.MinimumSize = New System.Drawing.Size(300, 300)
        Me.Name = "frm501Me"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "501 v. Me"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
