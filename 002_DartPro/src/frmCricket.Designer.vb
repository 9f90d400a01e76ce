<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCricket
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ' One row per number, top to bottom 20, 19, 18, 17, 16, 15 and Bull: its button, its three
    ' mark boxes (row * 3 + 0..2) and its points box.
    Friend btnNumbers(6) As System.Windows.Forms.Button
    Friend pbMarks(20) As System.Windows.Forms.PictureBox
    Friend txtPoints(6) As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalPoints As GarnoLio.LCD
    Friend WithEvents lblMPR As System.Windows.Forms.Label
    Friend WithEvents txtMPR As System.Windows.Forms.TextBox
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDiscard As System.Windows.Forms.Button
    Friend WithEvents btnChart As System.Windows.Forms.Button
    Friend WithEvents lvRounds As System.Windows.Forms.ListView
    Friend WithEvents SandDockManager1 As TD.SandDock.SandDockManager
    Friend WithEvents bottomSandDock As TD.SandDock.DockContainer
    Friend WithEvents dcDatabase As TD.SandDock.DockControl
    Friend WithEvents lvDatabase As System.Windows.Forms.ListView

    'Built by hand; no resources are used.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtTotalPoints = New GarnoLio.LCD
        Me.lblMPR = New System.Windows.Forms.Label
        Me.txtMPR = New System.Windows.Forms.TextBox
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDiscard = New System.Windows.Forms.Button
        Me.btnChart = New System.Windows.Forms.Button
        Me.lvRounds = New System.Windows.Forms.ListView
        Me.SandDockManager1 = New TD.SandDock.SandDockManager
        Me.bottomSandDock = New TD.SandDock.DockContainer
        Me.dcDatabase = New TD.SandDock.DockControl
        Me.lvDatabase = New System.Windows.Forms.ListView
        Me.bottomSandDock.SuspendLayout()
        Me.dcDatabase.SuspendLayout()
        Me.SuspendLayout()
        '
        'the board
        '
        Dim aCaptions As String() = {"20", "19", "18", "17", "16", "15", "Bull"}
        For r As Integer = 0 To 6
            Me.btnNumbers(r) = New System.Windows.Forms.Button
            Me.btnNumbers(r).FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnNumbers(r).Location = New System.Drawing.Point(12, 12 + r * 30)
            Me.btnNumbers(r).Name = "btn" & aCaptions(r)
            Me.btnNumbers(r).Size = New System.Drawing.Size(60, 26)
            Me.btnNumbers(r).TabStop = False
            Me.btnNumbers(r).Text = aCaptions(r)
            Me.ToolTip1.SetToolTip(Me.btnNumbers(r), "Click once for every mark you hit on " & aCaptions(r))
            Me.Controls.Add(Me.btnNumbers(r))
            For m As Integer = 0 To 2
                Me.pbMarks(r * 3 + m) = New System.Windows.Forms.PictureBox
                Me.pbMarks(r * 3 + m).BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
                Me.pbMarks(r * 3 + m).Location = New System.Drawing.Point(80 + m * 28, 13 + r * 30)
                Me.pbMarks(r * 3 + m).Name = "pb" & aCaptions(r) & m
                Me.pbMarks(r * 3 + m).Size = New System.Drawing.Size(24, 24)
                Me.Controls.Add(Me.pbMarks(r * 3 + m))
            Next
            Me.txtPoints(r) = New System.Windows.Forms.TextBox
            Me.txtPoints(r).Location = New System.Drawing.Point(170, 15 + r * 30)
            Me.txtPoints(r).Name = "txt" & aCaptions(r)
            Me.txtPoints(r).ReadOnly = True
            Me.txtPoints(r).Size = New System.Drawing.Size(44, 20)
            Me.txtPoints(r).TabStop = False
            Me.txtPoints(r).Text = "0"
            Me.ToolTip1.SetToolTip(Me.txtPoints(r), "Points scored on " & aCaptions(r) & " after closing it")
            Me.Controls.Add(Me.txtPoints(r))
        Next
        '
        'txtTotalPoints
        '
        Me.txtTotalPoints.BackGroundFill = GarnoLio.LCD.LCDBackColor.Orange
        Me.txtTotalPoints.CustomColor = False
        Me.txtTotalPoints.Digits = 3
        Me.txtTotalPoints.FontBlue = 100
        Me.txtTotalPoints.FontGreen = 66
        Me.txtTotalPoints.FontRed = 44
        Me.txtTotalPoints.Location = New System.Drawing.Point(228, 12)
        Me.txtTotalPoints.Look = GarnoLio.LCD.Mode.Classic
        Me.txtTotalPoints.Name = "txtTotalPoints"
        Me.txtTotalPoints.Size = New System.Drawing.Size(150, 80)
        Me.txtTotalPoints.TabIndex = 10
        Me.txtTotalPoints.Text = "0"
        Me.txtTotalPoints.TextSize = 50.0!
        Me.ToolTip1.SetToolTip(Me.txtTotalPoints, "Total points")
        '
        'lblMPR
        '
        Me.lblMPR.Location = New System.Drawing.Point(228, 102)
        Me.lblMPR.Name = "lblMPR"
        Me.lblMPR.Size = New System.Drawing.Size(40, 20)
        Me.lblMPR.Text = "MPR"
        Me.lblMPR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMPR
        '
        Me.txtMPR.Location = New System.Drawing.Point(270, 102)
        Me.txtMPR.Name = "txtMPR"
        Me.txtMPR.ReadOnly = True
        Me.txtMPR.Size = New System.Drawing.Size(60, 20)
        Me.txtMPR.TabStop = False
        Me.txtMPR.Text = "0.00"
        Me.ToolTip1.SetToolTip(Me.txtMPR, "Marks per round of 3 darts")
        '
        'btnSubmit
        '
        Me.btnSubmit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSubmit.Location = New System.Drawing.Point(228, 132)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 24)
        Me.btnSubmit.TabIndex = 0
        Me.btnSubmit.Text = "Submit"
        Me.ToolTip1.SetToolTip(Me.btnSubmit, "Submit the round after 3 darts")
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(306, 132)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel your last hit or round")
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(228, 132)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 24)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        Me.btnSave.Visible = False
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save this game")
        '
        'btnDiscard
        '
        Me.btnDiscard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDiscard.Location = New System.Drawing.Point(306, 132)
        Me.btnDiscard.Name = "btnDiscard"
        Me.btnDiscard.Size = New System.Drawing.Size(75, 24)
        Me.btnDiscard.TabIndex = 3
        Me.btnDiscard.Text = "Discard"
        Me.btnDiscard.Visible = False
        Me.ToolTip1.SetToolTip(Me.btnDiscard, "Forget this game")
        '
        'btnChart
        '
        Me.btnChart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChart.Location = New System.Drawing.Point(228, 162)
        Me.btnChart.Name = "btnChart"
        Me.btnChart.Size = New System.Drawing.Size(75, 24)
        Me.btnChart.TabIndex = 4
        Me.btnChart.Text = "Chart"
        Me.ToolTip1.SetToolTip(Me.btnChart, "Charts of your saved games")
        '
        'lvRounds
        '
        Me.lvRounds.Columns.Add("Round", 45, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvRounds.Columns.Add("Marks", 45, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvRounds.Columns.Add("Hits", 70, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvRounds.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lvRounds.FullRowSelect = True
        Me.lvRounds.Location = New System.Drawing.Point(390, 12)
        Me.lvRounds.Name = "lvRounds"
        Me.lvRounds.Size = New System.Drawing.Size(164, 206)
        Me.lvRounds.TabStop = False
        Me.lvRounds.View = System.Windows.Forms.View.Details
        '
        'SandDockManager1
        '
        Me.SandDockManager1.DockingManager = TD.SandDock.DockingManager.Whidbey
        Me.SandDockManager1.OwnerForm = Me
        Me.SandDockManager1.Renderer = New TD.SandDock.Rendering.Office2003Renderer
        '
        'bottomSandDock
        '
        Me.bottomSandDock.Controls.Add(Me.dcDatabase)
        Me.bottomSandDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandDock.Guid = New System.Guid("3c9e7a52-1f0d-4b8e-8a61-7d2c4e5f6a18")
        Me.bottomSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Vertical, New TD.SandDock.LayoutSystemBase() {CType(New TD.SandDock.ControlLayoutSystem(566, 206, New TD.SandDock.DockControl() {Me.dcDatabase}, Me.dcDatabase), TD.SandDock.LayoutSystemBase)})
        Me.bottomSandDock.Location = New System.Drawing.Point(0, 230)
        Me.bottomSandDock.Manager = Me.SandDockManager1
        Me.bottomSandDock.Name = "bottomSandDock"
        Me.bottomSandDock.Size = New System.Drawing.Size(566, 210)
        Me.bottomSandDock.TabIndex = 5
        '
        'dcDatabase
        '
        Me.dcDatabase.Closable = False
        Me.dcDatabase.Controls.Add(Me.lvDatabase)
        Me.dcDatabase.Floatable = False
        Me.dcDatabase.Guid = New System.Guid("9a4f2d63-8b1c-4e07-b5d2-1c6e8f3a7d90")
        Me.dcDatabase.Location = New System.Drawing.Point(0, 29)
        Me.dcDatabase.Name = "dcDatabase"
        Me.dcDatabase.Size = New System.Drawing.Size(566, 158)
        Me.dcDatabase.TabIndex = 0
        Me.dcDatabase.Text = "Single Cricket Database"
        '
        'lvDatabase
        '
        For Each strColumn As String In New String() {"Date", "Time", "Darts", "Marks", "MPR", "Points"}
            Me.lvDatabase.Columns.Add(strColumn, 80, System.Windows.Forms.HorizontalAlignment.Left)
        Next
        Me.lvDatabase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvDatabase.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lvDatabase.FullRowSelect = True
        Me.lvDatabase.HideSelection = False
        Me.lvDatabase.Name = "lvDatabase"
        Me.lvDatabase.TabIndex = 0
        Me.lvDatabase.View = System.Windows.Forms.View.Details
        Me.ToolTip1.SetToolTip(Me.lvDatabase, "Your Single Cricket Database")
        '
        'frmCricket
        '
        Me.AcceptButton = Me.btnSubmit
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.ClientSize = New System.Drawing.Size(566, 440)
        Me.Controls.Add(Me.txtTotalPoints)
        Me.Controls.Add(Me.lblMPR)
        Me.Controls.Add(Me.txtMPR)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDiscard)
        Me.Controls.Add(Me.btnChart)
        Me.Controls.Add(Me.lvRounds)
        Me.Controls.Add(Me.bottomSandDock)
        Me.Name = "frmCricket"
        Me.Text = "Single Cricket"
        Me.bottomSandDock.ResumeLayout(False)
        Me.dcDatabase.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
