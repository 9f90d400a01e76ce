<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStamina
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
    Friend WithEvents lblAverage As GarnoLio.LCD
    Friend WithEvents lblVisit As System.Windows.Forms.Label
    Friend WithEvents txtScore As System.Windows.Forms.TextBox
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDiscard As System.Windows.Forms.Button
    Friend WithEvents btnChart As System.Windows.Forms.Button
    Friend WithEvents lstScore As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBand0 As System.Windows.Forms.TextBox
    Friend WithEvents txtBand1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBand2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBand3 As System.Windows.Forms.TextBox
    Friend WithEvents txtBand4 As System.Windows.Forms.TextBox
    Friend WithEvents SandDockManager1 As TD.SandDock.SandDockManager
    Friend WithEvents bottomSandDock As TD.SandDock.DockContainer
    Friend WithEvents dcDataBase As TD.SandDock.DockControl
    Friend WithEvents lvDatabase As System.Windows.Forms.ListView

    'Built by hand; no resources are used.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblAverage = New GarnoLio.LCD
        Me.lblVisit = New System.Windows.Forms.Label
        Me.txtScore = New System.Windows.Forms.TextBox
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDiscard = New System.Windows.Forms.Button
        Me.btnChart = New System.Windows.Forms.Button
        Me.lstScore = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtBand0 = New System.Windows.Forms.TextBox
        Me.txtBand1 = New System.Windows.Forms.TextBox
        Me.txtBand2 = New System.Windows.Forms.TextBox
        Me.txtBand3 = New System.Windows.Forms.TextBox
        Me.txtBand4 = New System.Windows.Forms.TextBox
        Me.SandDockManager1 = New TD.SandDock.SandDockManager
        Me.bottomSandDock = New TD.SandDock.DockContainer
        Me.dcDataBase = New TD.SandDock.DockControl
        Me.lvDatabase = New System.Windows.Forms.ListView
        Me.GroupBox1.SuspendLayout()
        Me.bottomSandDock.SuspendLayout()
        Me.dcDataBase.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAverage
        '
        Me.lblAverage.BackGroundFill = GarnoLio.LCD.LCDBackColor.Orange
        Me.lblAverage.CustomColor = False
        Me.lblAverage.Digits = 5
        Me.lblAverage.FontBlue = 100
        Me.lblAverage.FontGreen = 66
        Me.lblAverage.FontRed = 44
        Me.lblAverage.Location = New System.Drawing.Point(12, 12)
        Me.lblAverage.Look = GarnoLio.LCD.Mode.Classic
        Me.lblAverage.Name = "lblAverage"
        Me.lblAverage.Size = New System.Drawing.Size(262, 96)
        Me.lblAverage.TabIndex = 10
        Me.lblAverage.Text = "0.00"
        Me.lblAverage.TextSize = 60.0!
        Me.ToolTip1.SetToolTip(Me.lblAverage, "Your 3 dart average in this ShootOut")
        '
        'lblVisit
        '
        Me.lblVisit.Location = New System.Drawing.Point(286, 12)
        Me.lblVisit.Name = "lblVisit"
        Me.lblVisit.Size = New System.Drawing.Size(150, 20)
        Me.lblVisit.TabIndex = 11
        Me.lblVisit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtScore
        '
        Me.txtScore.Location = New System.Drawing.Point(286, 40)
        Me.txtScore.MaxLength = 3
        Me.txtScore.Name = "txtScore"
        Me.txtScore.Size = New System.Drawing.Size(60, 20)
        Me.txtScore.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtScore, "Your score")
        '
        'btnSubmit
        '
        Me.btnSubmit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSubmit.Location = New System.Drawing.Point(354, 40)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 24)
        Me.btnSubmit.TabIndex = 1
        Me.btnSubmit.Text = "Submit"
        Me.ToolTip1.SetToolTip(Me.btnSubmit, "Enter your score")
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(354, 68)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel your last score")
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(286, 40)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 24)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        Me.btnSave.Visible = False
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save this ShootOut")
        '
        'btnDiscard
        '
        Me.btnDiscard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDiscard.Location = New System.Drawing.Point(286, 68)
        Me.btnDiscard.Name = "btnDiscard"
        Me.btnDiscard.Size = New System.Drawing.Size(75, 24)
        Me.btnDiscard.TabIndex = 4
        Me.btnDiscard.Text = "Discard"
        Me.btnDiscard.Visible = False
        Me.ToolTip1.SetToolTip(Me.btnDiscard, "Forget this ShootOut")
        '
        'btnChart
        '
        Me.btnChart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChart.Location = New System.Drawing.Point(354, 96)
        Me.btnChart.Name = "btnChart"
        Me.btnChart.Size = New System.Drawing.Size(75, 24)
        Me.btnChart.TabIndex = 5
        Me.btnChart.Text = "Chart"
        Me.ToolTip1.SetToolTip(Me.btnChart, "Charts of your saved ShootOuts")
        '
        'lstScore
        '
        Me.lstScore.Location = New System.Drawing.Point(444, 12)
        Me.lstScore.Name = "lstScore"
        Me.lstScore.Size = New System.Drawing.Size(100, 173)
        Me.lstScore.TabIndex = 6
        Me.lstScore.TabStop = False
        Me.ToolTip1.SetToolTip(Me.lstScore, "Your scores in this ShootOut")
        '
        'GroupBox1
        '
        Dim aBands As System.Windows.Forms.TextBox() = {Me.txtBand0, Me.txtBand1, Me.txtBand2, Me.txtBand3, Me.txtBand4}
        Dim aCaptions As String() = {"<60", "60+", "100+", "140+", "180"}
        For b As Integer = 0 To 4
            Dim lbl As New System.Windows.Forms.Label
            lbl.Location = New System.Drawing.Point(10 + b * 84, 20)
            lbl.Size = New System.Drawing.Size(36, 20)
            lbl.Text = aCaptions(b)
            lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            aBands(b).Location = New System.Drawing.Point(48 + b * 84, 20)
            aBands(b).Name = "txtBand" & b
            aBands(b).ReadOnly = True
            aBands(b).Size = New System.Drawing.Size(36, 20)
            aBands(b).TabStop = False
            aBands(b).Text = "0"
            Me.GroupBox1.Controls.Add(lbl)
            Me.GroupBox1.Controls.Add(aBands(b))
        Next
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(12, 124)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(424, 52)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Scores in categories"
        '
        'SandDockManager1
        '
        Me.SandDockManager1.DockingManager = TD.SandDock.DockingManager.Whidbey
        Me.SandDockManager1.OwnerForm = Me
        Me.SandDockManager1.Renderer = New TD.SandDock.Rendering.Office2003Renderer
        '
        'bottomSandDock
        '
        Me.bottomSandDock.Controls.Add(Me.dcDataBase)
        Me.bottomSandDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandDock.Guid = New System.Guid("0b6f3f4e-5a0c-4c47-9d2e-6a1f0e3c7b21")
        Me.bottomSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Vertical, New TD.SandDock.LayoutSystemBase() {CType(New TD.SandDock.ControlLayoutSystem(560, 206, New TD.SandDock.DockControl() {Me.dcDataBase}, Me.dcDataBase), TD.SandDock.LayoutSystemBase)})
        Me.bottomSandDock.Location = New System.Drawing.Point(0, 190)
        Me.bottomSandDock.Manager = Me.SandDockManager1
        Me.bottomSandDock.Name = "bottomSandDock"
        Me.bottomSandDock.Size = New System.Drawing.Size(560, 210)
        Me.bottomSandDock.TabIndex = 8
        '
        'dcDataBase
        '
        Me.dcDataBase.Closable = False
        Me.dcDataBase.Controls.Add(Me.lvDatabase)
        Me.dcDataBase.Floatable = False
        Me.dcDataBase.Guid = New System.Guid("6d2b8c1a-93e4-4f5b-a1c7-2e8d5f9b0c34")
        Me.dcDataBase.Location = New System.Drawing.Point(0, 29)
        Me.dcDataBase.Name = "dcDataBase"
        Me.dcDataBase.Size = New System.Drawing.Size(560, 158)
        Me.dcDataBase.TabIndex = 0
        Me.dcDataBase.Text = "Average ShootOut Database"
        '
        'lvDatabase
        '
        For Each strColumn As String In New String() {"Date", "Time", "Visits", "3 Dart Avg", "<60", "60+", "100+", "140+", "180"}
            Me.lvDatabase.Columns.Add(strColumn, 70, System.Windows.Forms.HorizontalAlignment.Left)
        Next
        Me.lvDatabase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvDatabase.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lvDatabase.FullRowSelect = True
        Me.lvDatabase.HideSelection = False
        Me.lvDatabase.Name = "lvDatabase"
        Me.lvDatabase.TabIndex = 0
        Me.lvDatabase.View = System.Windows.Forms.View.Details
        Me.ToolTip1.SetToolTip(Me.lvDatabase, "Your Average ShootOut Database")
        '
        'frmStamina
        '
        Me.AcceptButton = Me.btnSubmit
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.ClientSize = New System.Drawing.Size(560, 400)
        Me.Controls.Add(Me.lblAverage)
        Me.Controls.Add(Me.lblVisit)
        Me.Controls.Add(Me.txtScore)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDiscard)
        Me.Controls.Add(Me.btnChart)
        Me.Controls.Add(Me.lstScore)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bottomSandDock)
        Me.Name = "frmStamina"
        Me.Text = "Average ShootOut"
        Me.GroupBox1.ResumeLayout(False)
        Me.bottomSandDock.ResumeLayout(False)
        Me.dcDataBase.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
