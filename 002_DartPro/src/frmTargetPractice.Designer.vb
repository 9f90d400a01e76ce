Partial Class frmTargetPractice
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

    Friend WithEvents lblTargetText As System.Windows.Forms.Label
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents btnTarget As System.Windows.Forms.Button
    Friend WithEvents txtScore As GarnoLio.LCD
    Friend WithEvents lblScoreType As System.Windows.Forms.Label
    Friend WithEvents lblHits As System.Windows.Forms.Label
    Friend WithEvents nmHits As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnChart As System.Windows.Forms.Button
    Friend WithEvents lstVisits As System.Windows.Forms.ListBox
    Friend WithEvents lblMPR As System.Windows.Forms.Label
    Friend WithEvents lvMPR As System.Windows.Forms.ListView
    Friend WithEvents lblPercentage As System.Windows.Forms.Label
    Friend WithEvents lvPercentage As System.Windows.Forms.ListView
    Friend WithEvents ctmDataBase As System.Windows.Forms.ContextMenu
    Friend WithEvents cmDelete As System.Windows.Forms.MenuItem
    Friend WithEvents cmHTML As System.Windows.Forms.MenuItem
    Friend WithEvents cmExcel As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'Built by hand; no resources are used.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblTargetText = New System.Windows.Forms.Label
        Me.lblTarget = New System.Windows.Forms.Label
        Me.btnTarget = New System.Windows.Forms.Button
        Me.txtScore = New GarnoLio.LCD
        Me.lblScoreType = New System.Windows.Forms.Label
        Me.lblHits = New System.Windows.Forms.Label
        Me.nmHits = New System.Windows.Forms.NumericUpDown
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnChart = New System.Windows.Forms.Button
        Me.lstVisits = New System.Windows.Forms.ListBox
        Me.lblMPR = New System.Windows.Forms.Label
        Me.lvMPR = New System.Windows.Forms.ListView
        Me.lblPercentage = New System.Windows.Forms.Label
        Me.lvPercentage = New System.Windows.Forms.ListView
        Me.ctmDataBase = New System.Windows.Forms.ContextMenu
        Me.cmDelete = New System.Windows.Forms.MenuItem
        Me.cmHTML = New System.Windows.Forms.MenuItem
        Me.cmExcel = New System.Windows.Forms.MenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.nmHits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTargetText
        '
        Me.lblTargetText.Location = New System.Drawing.Point(8, 10)
        Me.lblTargetText.Name = "lblTargetText"
        Me.lblTargetText.Size = New System.Drawing.Size(60, 24)
        Me.lblTargetText.TabIndex = 0
        Me.lblTargetText.Text = "Target:"
        Me.lblTargetText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTarget
        '
        Me.lblTarget.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTarget.Location = New System.Drawing.Point(70, 8)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(430, 28)
        Me.lblTarget.TabIndex = 1
        Me.lblTarget.Text = "No target picked yet"
        Me.lblTarget.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnTarget
        '
        Me.btnTarget.Location = New System.Drawing.Point(508, 10)
        Me.btnTarget.Name = "btnTarget"
        Me.btnTarget.Size = New System.Drawing.Size(90, 24)
        Me.btnTarget.TabIndex = 2
        Me.btnTarget.Text = "Pick Target"
        Me.ToolTip1.SetToolTip(Me.btnTarget, "Pick the target you want to practice")
        '
        'txtScore
        '
        Me.txtScore.BackGroundFill = GarnoLio.LCD.LCDBackColor.Orange
        Me.txtScore.CustomColor = False
        Me.txtScore.Digits = 5
        Me.txtScore.FontBlue = 100
        Me.txtScore.FontGreen = 66
        Me.txtScore.FontRed = 44
        Me.txtScore.Location = New System.Drawing.Point(8, 42)
        Me.txtScore.Look = GarnoLio.LCD.Mode.Classic
        Me.txtScore.Name = "txtScore"
        Me.txtScore.Size = New System.Drawing.Size(281, 90)
        Me.txtScore.TabIndex = 3
        Me.txtScore.Text = "0.00"
        Me.txtScore.TextSize = 60.0!
        '
        'lblScoreType
        '
        Me.lblScoreType.Location = New System.Drawing.Point(8, 136)
        Me.lblScoreType.Name = "lblScoreType"
        Me.lblScoreType.Size = New System.Drawing.Size(281, 20)
        Me.lblScoreType.TabIndex = 4
        Me.lblScoreType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHits
        '
        Me.lblHits.Location = New System.Drawing.Point(300, 44)
        Me.lblHits.Name = "lblHits"
        Me.lblHits.Size = New System.Drawing.Size(120, 20)
        Me.lblHits.TabIndex = 5
        Me.lblHits.Text = "Hits this visit:"
        Me.lblHits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmHits
        '
        Me.nmHits.Location = New System.Drawing.Point(424, 44)
        Me.nmHits.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nmHits.Name = "nmHits"
        Me.nmHits.Size = New System.Drawing.Size(50, 20)
        Me.nmHits.TabIndex = 6
        Me.nmHits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSubmit
        '
        Me.btnSubmit.Enabled = False
        Me.btnSubmit.Location = New System.Drawing.Point(300, 76)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(70, 24)
        Me.btnSubmit.TabIndex = 7
        Me.btnSubmit.Text = "Submit"
        Me.ToolTip1.SetToolTip(Me.btnSubmit, "Enter the hits of your three darts")
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(376, 76)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 24)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel your last visit")
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Location = New System.Drawing.Point(452, 76)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(70, 24)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save this practice")
        '
        'btnChart
        '
        Me.btnChart.Location = New System.Drawing.Point(528, 76)
        Me.btnChart.Name = "btnChart"
        Me.btnChart.Size = New System.Drawing.Size(70, 24)
        Me.btnChart.TabIndex = 10
        Me.btnChart.Text = "Chart"
        Me.ToolTip1.SetToolTip(Me.btnChart, "Chart your saved practices")
        '
        'lstVisits
        '
        Me.lstVisits.Location = New System.Drawing.Point(300, 108)
        Me.lstVisits.Name = "lstVisits"
        Me.lstVisits.Size = New System.Drawing.Size(298, 69)
        Me.lstVisits.TabIndex = 11
        Me.lstVisits.TabStop = False
        '
        'lblMPR
        '
        Me.lblMPR.Location = New System.Drawing.Point(8, 182)
        Me.lblMPR.Name = "lblMPR"
        Me.lblMPR.Size = New System.Drawing.Size(376, 18)
        Me.lblMPR.TabIndex = 12
        Me.lblMPR.Text = "Saved MPR practices"
        '
        'lvMPR
        '
        Me.lvMPR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvMPR.Columns.Add("Date", 80, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvMPR.Columns.Add("Time", 65, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvMPR.Columns.Add("Target", 55, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvMPR.Columns.Add("Rounds", 55, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvMPR.Columns.Add("Marks", 55, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvMPR.Columns.Add("MPR", 55, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvMPR.ContextMenu = Me.ctmDataBase
        Me.lvMPR.FullRowSelect = True
        Me.lvMPR.HideSelection = False
        Me.lvMPR.Location = New System.Drawing.Point(8, 202)
        Me.lvMPR.Name = "lvMPR"
        Me.lvMPR.Size = New System.Drawing.Size(376, 322)
        Me.lvMPR.TabIndex = 13
        Me.lvMPR.View = System.Windows.Forms.View.Details
        '
        'lblPercentage
        '
        Me.lblPercentage.Location = New System.Drawing.Point(392, 182)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Size = New System.Drawing.Size(372, 18)
        Me.lblPercentage.TabIndex = 14
        Me.lblPercentage.Text = "Saved percentage practices"
        '
        'lvPercentage
        '
        Me.lvPercentage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvPercentage.Columns.Add("Date", 80, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvPercentage.Columns.Add("Time", 65, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvPercentage.Columns.Add("Target", 55, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvPercentage.Columns.Add("Part", 90, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvPercentage.Columns.Add("Darts", 50, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvPercentage.Columns.Add("Hits", 45, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvPercentage.Columns.Add("Percentage", 75, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvPercentage.ContextMenu = Me.ctmDataBase
        Me.lvPercentage.FullRowSelect = True
        Me.lvPercentage.HideSelection = False
        Me.lvPercentage.Location = New System.Drawing.Point(392, 202)
        Me.lvPercentage.Name = "lvPercentage"
        Me.lvPercentage.Size = New System.Drawing.Size(372, 322)
        Me.lvPercentage.TabIndex = 15
        Me.lvPercentage.View = System.Windows.Forms.View.Details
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
        'frmTargetPractice
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(772, 532)
        Me.Controls.Add(Me.lvPercentage)
        Me.Controls.Add(Me.lblPercentage)
        Me.Controls.Add(Me.lvMPR)
        Me.Controls.Add(Me.lblMPR)
        Me.Controls.Add(Me.lstVisits)
        Me.Controls.Add(Me.btnChart)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.nmHits)
        Me.Controls.Add(Me.lblHits)
        Me.Controls.Add(Me.lblScoreType)
        Me.Controls.Add(Me.txtScore)
        Me.Controls.Add(Me.btnTarget)
        Me.Controls.Add(Me.lblTarget)
        Me.Controls.Add(Me.lblTargetText)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.MinimumSize = New System.Drawing.Size(300, 300)
        Me.Name = "frmTargetPractice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Target Practice"
        CType(Me.nmHits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
