Partial Class frmMelvazo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMelvazo))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblSave = New System.Windows.Forms.Label
        Me.btnChart = New System.Windows.Forms.Button
        Me.lvRounds = New System.Windows.Forms.ListView
        Me.chRound = New System.Windows.Forms.ColumnHeader
        Me.chHit = New System.Windows.Forms.ColumnHeader
        Me.lblHitPerRound = New System.Windows.Forms.Label
        Me.txtHitjes = New System.Windows.Forms.TextBox
        Me.lblHit = New System.Windows.Forms.Label
        Me.lblThrows = New System.Windows.Forms.Label
        Me.txtThrows = New System.Windows.Forms.TextBox
        Me.txtHit = New System.Windows.Forms.TextBox
        Me.lblHits = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnNewGame = New System.Windows.Forms.Button
        Me.lblDuration = New System.Windows.Forms.Label
        Me.txtDuration = New System.Windows.Forms.TextBox
        Me.lblTotals = New System.Windows.Forms.Label
        Me.lblDouble = New System.Windows.Forms.Label
        Me.txtPercentage = New System.Windows.Forms.TextBox
        Me.lblPercentage = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.txtTotalScored = New GarnoLio.LCD
        Me.txtDouble = New GarnoLio.LCD
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnStat = New System.Windows.Forms.Button
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.lvData = New System.Windows.Forms.ListView
        Me.chDate = New System.Windows.Forms.ColumnHeader
        Me.chTime = New System.Windows.Forms.ColumnHeader
        Me.chNumber = New System.Windows.Forms.ColumnHeader
        Me.chTotalScored = New System.Windows.Forms.ColumnHeader
        Me.chPerc = New System.Windows.Forms.ColumnHeader
        Me.chDuration = New System.Windows.Forms.ColumnHeader
        Me.chSec = New System.Windows.Forms.ColumnHeader
        Me.lvMonthly = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.MenuBar1 = New TD.SandBar.MenuBar
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuBarItem1 = New TD.SandBar.MenuBarItem
        Me.MenuBarItem2 = New TD.SandBar.MenuBarItem
        Me.MenuBarItem3 = New TD.SandBar.MenuBarItem
        Me.MenuBarItem4 = New TD.SandBar.MenuBarItem
        Me.MenuBarItem5 = New TD.SandBar.MenuBarItem
        Me.ctmDataBase = New TD.SandBar.ContextMenuBarItem
        Me.btnEdit = New TD.SandBar.MenuButtonItem
        Me.cmDelete = New TD.SandBar.MenuButtonItem
        Me.btnView = New TD.SandBar.MenuButtonItem
        Me.cmGridLines = New TD.SandBar.MenuButtonItem
        Me.cmColumnOrder = New TD.SandBar.MenuButtonItem
        Me.btnExport = New TD.SandBar.MenuButtonItem
        Me.cmHTML = New TD.SandBar.MenuButtonItem
        Me.cmExcel = New TD.SandBar.MenuButtonItem
        Me.cmChart = New TD.SandBar.MenuButtonItem
        Me.SandDockManager1 = New TD.SandDock.SandDockManager
        Me.leftSandDock = New TD.SandDock.DockContainer
        Me.rightSandDock = New TD.SandDock.DockContainer
        Me.bottomSandDock = New TD.SandDock.DockContainer
        Me.dcPerDouble = New TD.SandDock.DockControl
        Me.lvDouble = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader
        Me.dcDataBase = New TD.SandDock.DockControl
        Me.ToolBar2 = New TD.SandBar.ToolBar
        Me.tbbDelete = New TD.SandBar.ButtonItem
        Me.tbbGridlines = New TD.SandBar.ButtonItem
        Me.tbbColumnorder = New TD.SandBar.ButtonItem
        Me.tbbHTML = New TD.SandBar.ButtonItem
        Me.tbbExcel = New TD.SandBar.ButtonItem
        Me.tbbChart = New TD.SandBar.ButtonItem
        Me.tbbStatistics = New TD.SandBar.ButtonItem
        Me.dcMonthly = New TD.SandDock.DockControl
        Me.dcDoubleMonthly = New TD.SandDock.DockControl
        Me.lvDoubleMonth = New System.Windows.Forms.ListView
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader43 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader44 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader45 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader46 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader47 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader48 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader49 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader50 = New System.Windows.Forms.ColumnHeader
        Me.topSandDock = New TD.SandDock.DockContainer
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.bottomSandDock.SuspendLayout()
        Me.dcPerDouble.SuspendLayout()
        Me.dcDataBase.SuspendLayout()
        Me.dcMonthly.SuspendLayout()
        Me.dcDoubleMonthly.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox1.Controls.Add(Me.lblSave)
        Me.GroupBox1.Controls.Add(Me.btnChart)
        Me.GroupBox1.Controls.Add(Me.lvRounds)
        Me.GroupBox1.Controls.Add(Me.lblHitPerRound)
        Me.GroupBox1.Controls.Add(Me.txtHitjes)
        Me.GroupBox1.Controls.Add(Me.lblHit)
        Me.GroupBox1.Controls.Add(Me.lblThrows)
        Me.GroupBox1.Controls.Add(Me.txtThrows)
        Me.GroupBox1.Controls.Add(Me.txtHit)
        Me.GroupBox1.Controls.Add(Me.lblHits)
        Me.GroupBox1.Controls.Add(Me.btnExit)
        Me.GroupBox1.Controls.Add(Me.btnNewGame)
        Me.GroupBox1.Controls.Add(Me.lblDuration)
        Me.GroupBox1.Controls.Add(Me.txtDuration)
        Me.GroupBox1.Controls.Add(Me.lblTotals)
        Me.GroupBox1.Controls.Add(Me.lblDouble)
        Me.GroupBox1.Controls.Add(Me.txtPercentage)
        Me.GroupBox1.Controls.Add(Me.lblPercentage)
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.txtTotalScored)
        Me.GroupBox1.Controls.Add(Me.txtDouble)
        Me.GroupBox1.Controls.Add(Me.btnSubmit)
        Me.GroupBox1.Controls.Add(Me.btnCancel)
        Me.GroupBox1.Controls.Add(Me.btnStat)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(764, 336)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Melvazo's 27"
        '
        'lblSave
        '
        Me.lblSave.Location = New System.Drawing.Point(134, 248)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.Size = New System.Drawing.Size(146, 46)
        Me.lblSave.TabIndex = 89
        Me.lblSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSave.Visible = False
        '
        'btnChart
        '
        Me.btnChart.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnChart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChart.Location = New System.Drawing.Point(512, 192)
        Me.btnChart.Name = "btnChart"
        Me.btnChart.Size = New System.Drawing.Size(76, 20)
        Me.btnChart.TabIndex = 83
        Me.btnChart.Text = "Chart"
        '
        'lvRounds
        '
        Me.lvRounds.AllowColumnReorder = True
        Me.lvRounds.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lvRounds.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chRound, Me.chHit})
        Me.lvRounds.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lvRounds.Location = New System.Drawing.Point(639, 40)
        Me.lvRounds.Name = "lvRounds"
        Me.lvRounds.Size = New System.Drawing.Size(115, 288)
        Me.lvRounds.TabIndex = 60
        Me.lvRounds.View = System.Windows.Forms.View.Details
        '
        'chRound
        '
        Me.chRound.Text = "Double"
        Me.chRound.Width = 53
        '
        'chHit
        '
        Me.chHit.Text = "Hit"
        Me.chHit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chHit.Width = 41
        '
        'lblHitPerRound
        '
        Me.lblHitPerRound.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHitPerRound.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblHitPerRound.Location = New System.Drawing.Point(639, 12)
        Me.lblHitPerRound.Name = "lblHitPerRound"
        Me.lblHitPerRound.Size = New System.Drawing.Size(115, 21)
        Me.lblHitPerRound.TabIndex = 59
        Me.lblHitPerRound.Text = "Hits per Double"
        Me.lblHitPerRound.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHitjes
        '
        Me.txtHitjes.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtHitjes.AutoSize = False
        Me.txtHitjes.BackColor = System.Drawing.SystemColors.Window
        Me.txtHitjes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtHitjes.Location = New System.Drawing.Point(88, 72)
        Me.txtHitjes.Name = "txtHitjes"
        Me.txtHitjes.ReadOnly = True
        Me.txtHitjes.Size = New System.Drawing.Size(38, 20)
        Me.txtHitjes.TabIndex = 55
        Me.txtHitjes.TabStop = False
        Me.txtHitjes.Text = "0"
        Me.txtHitjes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtHitjes.WordWrap = False
        '
        'lblHit
        '
        Me.lblHit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblHit.Location = New System.Drawing.Point(10, 72)
        Me.lblHit.Name = "lblHit"
        Me.lblHit.Size = New System.Drawing.Size(70, 21)
        Me.lblHit.TabIndex = 56
        Me.lblHit.Text = "Hit"
        Me.lblHit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThrows
        '
        Me.lblThrows.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblThrows.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblThrows.Location = New System.Drawing.Point(10, 40)
        Me.lblThrows.Name = "lblThrows"
        Me.lblThrows.Size = New System.Drawing.Size(70, 21)
        Me.lblThrows.TabIndex = 57
        Me.lblThrows.Text = "# of Throws"
        Me.lblThrows.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtThrows
        '
        Me.txtThrows.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtThrows.AutoSize = False
        Me.txtThrows.BackColor = System.Drawing.SystemColors.Window
        Me.txtThrows.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtThrows.Location = New System.Drawing.Point(88, 40)
        Me.txtThrows.Name = "txtThrows"
        Me.txtThrows.ReadOnly = True
        Me.txtThrows.Size = New System.Drawing.Size(38, 20)
        Me.txtThrows.TabIndex = 58
        Me.txtThrows.TabStop = False
        Me.txtThrows.Text = "0"
        Me.txtThrows.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtThrows.WordWrap = False
        '
        'txtHit
        '
        Me.txtHit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtHit.AutoSize = False
        Me.txtHit.BackColor = System.Drawing.SystemColors.Window
        Me.txtHit.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtHit.Location = New System.Drawing.Point(204, 248)
        Me.txtHit.MaxLength = 1
        Me.txtHit.Name = "txtHit"
        Me.txtHit.Size = New System.Drawing.Size(75, 20)
        Me.txtHit.TabIndex = 13
        Me.txtHit.Tag = ""
        Me.txtHit.Text = ""
        Me.txtHit.Visible = False
        '
        'lblHits
        '
        Me.lblHits.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHits.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.lblHits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHits.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblHits.Location = New System.Drawing.Point(134, 248)
        Me.lblHits.Name = "lblHits"
        Me.lblHits.Size = New System.Drawing.Size(48, 20)
        Me.lblHits.TabIndex = 14
        Me.lblHits.Text = "Hits:"
        Me.lblHits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHits.UseMnemonic = False
        Me.lblHits.Visible = False
        '
        'btnExit
        '
        Me.btnExit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnExit.BackColor = System.Drawing.SystemColors.Control
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnExit.Location = New System.Drawing.Point(470, 220)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(76, 20)
        Me.btnExit.TabIndex = 11
        Me.btnExit.Text = "E&xit"
        '
        'btnNewGame
        '
        Me.btnNewGame.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNewGame.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNewGame.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewGame.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnNewGame.Location = New System.Drawing.Point(458, 164)
        Me.btnNewGame.Name = "btnNewGame"
        Me.btnNewGame.Size = New System.Drawing.Size(100, 20)
        Me.btnNewGame.TabIndex = 9
        Me.btnNewGame.Text = "New game"
        '
        'lblDuration
        '
        Me.lblDuration.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDuration.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblDuration.Location = New System.Drawing.Point(10, 135)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(115, 21)
        Me.lblDuration.TabIndex = 56
        Me.lblDuration.Text = "Duration"
        Me.lblDuration.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDuration
        '
        Me.txtDuration.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtDuration.AutoSize = False
        Me.txtDuration.BackColor = System.Drawing.SystemColors.Window
        Me.txtDuration.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtDuration.Location = New System.Drawing.Point(10, 168)
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.ReadOnly = True
        Me.txtDuration.Size = New System.Drawing.Size(115, 21)
        Me.txtDuration.TabIndex = 55
        Me.txtDuration.TabStop = False
        Me.txtDuration.Text = "00:00:00"
        Me.txtDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDuration.WordWrap = False
        '
        'lblTotals
        '
        Me.lblTotals.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTotals.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotals.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblTotals.Location = New System.Drawing.Point(387, 12)
        Me.lblTotals.Name = "lblTotals"
        Me.lblTotals.Size = New System.Drawing.Size(243, 21)
        Me.lblTotals.TabIndex = 56
        Me.lblTotals.Text = "Total Scored"
        Me.lblTotals.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDouble
        '
        Me.lblDouble.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDouble.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lblDouble.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDouble.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblDouble.Location = New System.Drawing.Point(134, 12)
        Me.lblDouble.Name = "lblDouble"
        Me.lblDouble.Size = New System.Drawing.Size(243, 20)
        Me.lblDouble.TabIndex = 14
        Me.lblDouble.Text = "Double To Throw"
        Me.lblDouble.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDouble.UseMnemonic = False
        '
        'txtPercentage
        '
        Me.txtPercentage.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtPercentage.AutoSize = False
        Me.txtPercentage.BackColor = System.Drawing.SystemColors.Window
        Me.txtPercentage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtPercentage.Location = New System.Drawing.Point(88, 104)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.ReadOnly = True
        Me.txtPercentage.Size = New System.Drawing.Size(38, 20)
        Me.txtPercentage.TabIndex = 55
        Me.txtPercentage.TabStop = False
        Me.txtPercentage.Text = "0"
        Me.txtPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPercentage.WordWrap = False
        '
        'lblPercentage
        '
        Me.lblPercentage.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPercentage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblPercentage.Location = New System.Drawing.Point(10, 104)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Size = New System.Drawing.Size(70, 21)
        Me.lblPercentage.TabIndex = 56
        Me.lblPercentage.Text = "Percentage"
        Me.lblPercentage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(302, 248)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(76, 20)
        Me.btnSave.TabIndex = 82
        Me.btnSave.Text = "&Save"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save this game")
        Me.btnSave.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(302, 274)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(76, 20)
        Me.btnDelete.TabIndex = 82
        Me.btnDelete.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Discard this game")
        Me.btnDelete.Visible = False
        '
        'txtTotalScored
        '
        Me.txtTotalScored.BackGroundFill = GarnoLio.LCD.LCDBackColor.Blue
        Me.txtTotalScored.CustomColor = False
        Me.txtTotalScored.Digits = 4
        Me.txtTotalScored.FontBlue = 100
        Me.txtTotalScored.FontGreen = 66
        Me.txtTotalScored.FontRed = 44
        Me.txtTotalScored.Location = New System.Drawing.Point(387, 40)
        Me.txtTotalScored.Look = GarnoLio.LCD.Mode.Classic
        Me.txtTotalScored.Name = "txtTotalScored"
        Me.txtTotalScored.Size = New System.Drawing.Size(243, 106)
        Me.txtTotalScored.TabIndex = 90
        Me.txtTotalScored.Text = "0"
        Me.txtTotalScored.TextSize = 71
        '
        'txtDouble
        '
        Me.txtDouble.BackGroundFill = GarnoLio.LCD.LCDBackColor.Blue
        Me.txtDouble.CustomColor = False
        Me.txtDouble.Digits = 2
        Me.txtDouble.FontBlue = 100
        Me.txtDouble.FontGreen = 66
        Me.txtDouble.FontRed = 44
        Me.txtDouble.Location = New System.Drawing.Point(134, 40)
        Me.txtDouble.Look = GarnoLio.LCD.Mode.Classic
        Me.txtDouble.Name = "txtDouble"
        Me.txtDouble.Size = New System.Drawing.Size(243, 200)
        Me.txtDouble.TabIndex = 90
        Me.txtDouble.Text = "0"
        Me.txtDouble.TextSize = 142
        '
        'btnSubmit
        '
        Me.btnSubmit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSubmit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSubmit.Location = New System.Drawing.Point(302, 248)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 20)
        Me.btnSubmit.TabIndex = 12
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Enabled = False
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(302, 274)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 20)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.Visible = False
        '
        'btnStat
        '
        Me.btnStat.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnStat.Location = New System.Drawing.Point(428, 192)
        Me.btnStat.Name = "btnStat"
        Me.btnStat.Size = New System.Drawing.Size(76, 20)
        Me.btnStat.TabIndex = 83
        Me.btnStat.Text = "Statistics"
        '
        'Timer
        '
        Me.Timer.Interval = 1000
        '
        'lvData
        '
        Me.lvData.AllowColumnReorder = True
        Me.lvData.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvData.CausesValidation = False
        Me.lvData.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chDate, Me.chTime, Me.chNumber, Me.chTotalScored, Me.chPerc, Me.chDuration, Me.chSec})
        Me.lvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lvData.FullRowSelect = True
        Me.lvData.Location = New System.Drawing.Point(0, 24)
        Me.lvData.Name = "lvData"
        Me.lvData.Size = New System.Drawing.Size(784, 34)
        Me.lvData.TabIndex = 57
        Me.lvData.View = System.Windows.Forms.View.Details
        '
        'chDate
        '
        Me.chDate.Text = "Date"
        Me.chDate.Width = 100
        '
        'chTime
        '
        Me.chTime.Text = "Time"
        Me.chTime.Width = 65
        '
        'chNumber
        '
        Me.chNumber.Text = "Double"
        Me.chNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chTotalScored
        '
        Me.chTotalScored.Text = "Total Scored"
        Me.chTotalScored.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chTotalScored.Width = 82
        '
        'chPerc
        '
        Me.chPerc.Text = "Perc."
        Me.chPerc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chPerc.Width = 75
        '
        'chDuration
        '
        Me.chDuration.Text = "Duration"
        Me.chDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chDuration.Width = 62
        '
        'chSec
        '
        Me.chSec.Text = "Sec. per Dart"
        Me.chSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSec.Width = 86
        '
        'lvMonthly
        '
        Me.lvMonthly.AllowColumnReorder = True
        Me.lvMonthly.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvMonthly.CausesValidation = False
        Me.lvMonthly.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvMonthly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvMonthly.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lvMonthly.FullRowSelect = True
        Me.lvMonthly.Location = New System.Drawing.Point(0, 0)
        Me.lvMonthly.Name = "lvMonthly"
        Me.lvMonthly.Size = New System.Drawing.Size(784, 58)
        Me.lvMonthly.TabIndex = 58
        Me.lvMonthly.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Date"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Avg Double"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 77
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Avg Score"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 82
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Avg Percentage"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 109
        '
        'MenuBar1
        '
        Me.MenuBar1.Guid = New System.Guid("7eaba427-7874-49d0-a326-40e4e3e9efb9")
        Me.MenuBar1.ImageList = Me.ImageList1
        Me.MenuBar1.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.MenuBarItem1, Me.MenuBarItem2, Me.MenuBarItem3, Me.MenuBarItem4, Me.MenuBarItem5, Me.ctmDataBase})
        Me.MenuBar1.Location = New System.Drawing.Point(0, 0)
        Me.MenuBar1.Name = "MenuBar1"
        Me.MenuBar1.OwnerForm = Me
        Me.MenuBar1.Size = New System.Drawing.Size(784, 22)
        Me.MenuBar1.TabIndex = 9
        Me.MenuBar1.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'MenuBarItem1
        '
        Me.MenuBarItem1.Text = "&File"
        '
        'MenuBarItem2
        '
        Me.MenuBarItem2.Text = "&Edit"
        '
        'MenuBarItem3
        '
        Me.MenuBarItem3.Text = "&View"
        '
        'MenuBarItem4
        '
        Me.MenuBarItem4.Text = "&Window"
        '
        'MenuBarItem5
        '
        Me.MenuBarItem5.Text = "&Help"
        '
        'ctmDataBase
        '
        Me.ctmDataBase.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.btnEdit, Me.btnView, Me.btnExport, Me.cmChart})
        Me.ctmDataBase.Text = "ctxDataBase"
        '
        'btnEdit
        '
        Me.btnEdit.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.cmDelete})
        Me.btnEdit.Text = "Edit"
        '
        'cmDelete
        '
        Me.cmDelete.ImageIndex = 2
        Me.cmDelete.Text = "Delete"
        '
        'btnView
        '
        Me.btnView.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.cmGridLines, Me.cmColumnOrder})
        Me.btnView.Text = "View"
        '
        'cmGridLines
        '
        Me.cmGridLines.Text = "Gridlines"
        '
        'cmColumnOrder
        '
        Me.cmColumnOrder.ImageIndex = 3
        Me.cmColumnOrder.Text = "Default Columnorder"
        '
        'btnExport
        '
        Me.btnExport.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.cmHTML, Me.cmExcel})
        Me.btnExport.Text = "Export"
        '
        'cmHTML
        '
        Me.cmHTML.ImageIndex = 4
        Me.cmHTML.Text = "Save as HTML"
        '
        'cmExcel
        '
        Me.cmExcel.ImageIndex = 5
        Me.cmExcel.Text = "Save as Excel"
        '
        'cmChart
        '
        Me.cmChart.ImageIndex = 6
        Me.cmChart.Text = "Chart"
        '
        'SandDockManager1
        '
        Me.SandDockManager1.DockingManager = TD.SandDock.DockingManager.Extended
        Me.SandDockManager1.OwnerForm = Me
        Me.SandDockManager1.Renderer = New TD.SandDock.Rendering.Office2003Renderer
        '
        'leftSandDock
        '
        Me.leftSandDock.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSandDock.Guid = New System.Guid("4628cf1b-64d0-4de6-8b92-a4d351af7357")
        Me.leftSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400)
        Me.leftSandDock.Location = New System.Drawing.Point(0, 0)
        Me.leftSandDock.Manager = Me.SandDockManager1
        Me.leftSandDock.Name = "leftSandDock"
        Me.leftSandDock.Size = New System.Drawing.Size(0, 514)
        Me.leftSandDock.TabIndex = 76
        '
        'rightSandDock
        '
        Me.rightSandDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightSandDock.Guid = New System.Guid("bde700af-5dc9-4931-b017-e190cbf019f1")
        Me.rightSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400)
        Me.rightSandDock.Location = New System.Drawing.Point(784, 22)
        Me.rightSandDock.Manager = Me.SandDockManager1
        Me.rightSandDock.Name = "rightSandDock"
        Me.rightSandDock.Size = New System.Drawing.Size(0, 382)
        Me.rightSandDock.TabIndex = 77
        '
        'bottomSandDock
        '
        Me.bottomSandDock.Controls.Add(Me.dcPerDouble)
        Me.bottomSandDock.Controls.Add(Me.dcDataBase)
        Me.bottomSandDock.Controls.Add(Me.dcMonthly)
        Me.bottomSandDock.Controls.Add(Me.dcDoubleMonthly)
        Me.bottomSandDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandDock.Guid = New System.Guid("f17c3bf8-28ca-4595-9aa1-223311132f37")
        Me.bottomSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(784, 106, New TD.SandDock.DockControl() {Me.dcDataBase, Me.dcPerDouble, Me.dcMonthly, Me.dcDoubleMonthly}, Me.dcDataBase)})
        Me.bottomSandDock.Location = New System.Drawing.Point(0, 404)
        Me.bottomSandDock.Manager = Me.SandDockManager1
        Me.bottomSandDock.Name = "bottomSandDock"
        Me.bottomSandDock.Size = New System.Drawing.Size(784, 110)
        Me.bottomSandDock.TabIndex = 78
        '
        'dcPerDouble
        '
        Me.dcPerDouble.Controls.Add(Me.lvDouble)
        Me.dcPerDouble.Floatable = False
        Me.dcPerDouble.Guid = New System.Guid("4f4876e8-1b85-4a06-9b34-9a6548c03916")
        Me.dcPerDouble.Location = New System.Drawing.Point(0, 29)
        Me.dcPerDouble.Name = "dcPerDouble"
        Me.dcPerDouble.Size = New System.Drawing.Size(784, 58)
        Me.dcPerDouble.TabImage = CType(resources.GetObject("dcPerDouble.TabImage"), System.Drawing.Image)
        Me.dcPerDouble.TabIndex = 2
        Me.dcPerDouble.Text = "Double Per Game"
        '
        'lvDouble
        '
        Me.lvDouble.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27})
        Me.lvDouble.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvDouble.Location = New System.Drawing.Point(0, 0)
        Me.lvDouble.Name = "lvDouble"
        Me.lvDouble.Size = New System.Drawing.Size(784, 58)
        Me.lvDouble.TabIndex = 0
        Me.lvDouble.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Date"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Time"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "D1"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 40
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "D2"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 40
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "D3"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 40
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "D4"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader10.Width = 40
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "D5"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 40
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "D6"
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader12.Width = 40
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "D7"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader13.Width = 40
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "D8"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader14.Width = 40
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "D9"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader15.Width = 40
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "D10"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader16.Width = 40
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "D11"
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader17.Width = 40
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "D12"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader18.Width = 40
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "D13"
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader19.Width = 40
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "D14"
        Me.ColumnHeader20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader20.Width = 40
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "D15"
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader21.Width = 40
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "D16"
        Me.ColumnHeader22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader22.Width = 40
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "D17"
        Me.ColumnHeader23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader23.Width = 40
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "D18"
        Me.ColumnHeader24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader24.Width = 40
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "D19"
        Me.ColumnHeader25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader25.Width = 40
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "D20"
        Me.ColumnHeader26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader26.Width = 40
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "D25"
        Me.ColumnHeader27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader27.Width = 40
        '
        'dcDataBase
        '
        Me.dcDataBase.Closable = False
        Me.dcDataBase.Controls.Add(Me.lvData)
        Me.dcDataBase.Controls.Add(Me.ToolBar2)
        Me.dcDataBase.Floatable = False
        Me.dcDataBase.FloatingSize = New System.Drawing.Size(500, 400)
        Me.dcDataBase.Guid = New System.Guid("d6c08f9b-b284-49a9-95a5-00fdbb9b0391")
        Me.dcDataBase.Location = New System.Drawing.Point(0, 29)
        Me.dcDataBase.Name = "dcDataBase"
        Me.dcDataBase.Size = New System.Drawing.Size(784, 58)
        Me.dcDataBase.TabImage = CType(resources.GetObject("dcDataBase.TabImage"), System.Drawing.Image)
        Me.dcDataBase.TabIndex = 0
        Me.dcDataBase.Text = "Melvazo's 27"
        '
        'ToolBar2
        '
        Me.ToolBar2.DockLine = 1
        Me.ToolBar2.DrawActionsButton = False
        Me.ToolBar2.Guid = New System.Guid("ca8fec54-08f3-4bb5-9edf-4f2b7d096f5a")
        Me.ToolBar2.ImageList = Me.ImageList1
        Me.ToolBar2.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.tbbDelete, Me.tbbGridlines, Me.tbbColumnorder, Me.tbbHTML, Me.tbbExcel, Me.tbbChart, Me.tbbStatistics})
        Me.ToolBar2.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar2.Name = "ToolBar2"
        Me.ToolBar2.Overflow = TD.SandBar.ToolBarOverflow.AllowHide
        Me.ToolBar2.Resizable = False
        Me.ToolBar2.Size = New System.Drawing.Size(784, 24)
        Me.ToolBar2.TabIndex = 91
        '
        'tbbDelete
        '
        Me.tbbDelete.BuddyMenu = Me.cmDelete
        Me.tbbDelete.Enabled = False
        Me.tbbDelete.ImageIndex = 2
        Me.tbbDelete.Text = "Delete"
        Me.tbbDelete.ToolTipText = "Delete selected database entries"
        '
        'tbbGridlines
        '
        Me.tbbGridlines.BeginGroup = True
        Me.tbbGridlines.BuddyMenu = Me.cmGridLines
        Me.tbbGridlines.Text = "Gridlines"
        Me.tbbGridlines.ToolTipText = "Display gridlines in the database window"
        '
        'tbbColumnorder
        '
        Me.tbbColumnorder.BuddyMenu = Me.cmColumnOrder
        Me.tbbColumnorder.ImageIndex = 3
        Me.tbbColumnorder.Text = "Columnorder"
        Me.tbbColumnorder.ToolTipText = "Default Columnorder"
        '
        'tbbHTML
        '
        Me.tbbHTML.BeginGroup = True
        Me.tbbHTML.BuddyMenu = Me.cmHTML
        Me.tbbHTML.ImageIndex = 4
        Me.tbbHTML.Text = "Export as HTML"
        Me.tbbHTML.ToolTipText = "Save your database as HTML"
        '
        'tbbExcel
        '
        Me.tbbExcel.BuddyMenu = Me.cmExcel
        Me.tbbExcel.ImageIndex = 5
        Me.tbbExcel.Text = "Export as Excel"
        Me.tbbExcel.ToolTipText = "Save your database as Excel"
        '
        'tbbChart
        '
        Me.tbbChart.BeginGroup = True
        Me.tbbChart.BuddyMenu = Me.cmChart
        Me.tbbChart.ImageIndex = 6
        Me.tbbChart.Text = "Chart"
        Me.tbbChart.ToolTipText = "View you data in Charts"
        '
        'tbbStatistics
        '
        Me.tbbStatistics.ImageIndex = 7
        Me.tbbStatistics.Text = "Statistics"
        Me.tbbStatistics.ToolTipText = "See extended analysis of your data"
        '
        'dcMonthly
        '
        Me.dcMonthly.Closable = False
        Me.dcMonthly.Controls.Add(Me.lvMonthly)
        Me.dcMonthly.Floatable = False
        Me.dcMonthly.FloatingSize = New System.Drawing.Size(300, 400)
        Me.dcMonthly.Guid = New System.Guid("febb5db0-6fcd-427e-af8e-25f5a0f2b2af")
        Me.dcMonthly.Location = New System.Drawing.Point(0, 29)
        Me.dcMonthly.Name = "dcMonthly"
        Me.dcMonthly.Size = New System.Drawing.Size(784, 58)
        Me.dcMonthly.TabImage = CType(resources.GetObject("dcMonthly.TabImage"), System.Drawing.Image)
        Me.dcMonthly.TabIndex = 1
        Me.dcMonthly.Text = "Melvazo Monthly"
        Me.dcMonthly.Visible = False
        '
        'dcDoubleMonthly
        '
        Me.dcDoubleMonthly.Controls.Add(Me.lvDoubleMonth)
        Me.dcDoubleMonthly.Floatable = False
        Me.dcDoubleMonthly.Guid = New System.Guid("51c39053-9450-4884-8e4c-10b2ecdc3603")
        Me.dcDoubleMonthly.Location = New System.Drawing.Point(0, 29)
        Me.dcDoubleMonthly.Name = "dcDoubleMonthly"
        Me.dcDoubleMonthly.Size = New System.Drawing.Size(784, 58)
        Me.dcDoubleMonthly.TabImage = CType(resources.GetObject("dcDoubleMonthly.TabImage"), System.Drawing.Image)
        Me.dcDoubleMonthly.TabIndex = 3
        Me.dcDoubleMonthly.Text = "Double Per Month"
        '
        'lvDoubleMonth
        '
        Me.lvDoubleMonth.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader28, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader42, Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader45, Me.ColumnHeader46, Me.ColumnHeader47, Me.ColumnHeader48, Me.ColumnHeader49, Me.ColumnHeader50})
        Me.lvDoubleMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvDoubleMonth.Location = New System.Drawing.Point(0, 0)
        Me.lvDoubleMonth.Name = "lvDoubleMonth"
        Me.lvDoubleMonth.Size = New System.Drawing.Size(784, 58)
        Me.lvDoubleMonth.TabIndex = 1
        Me.lvDoubleMonth.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Date"
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "D1"
        Me.ColumnHeader30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader30.Width = 55
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "D2"
        Me.ColumnHeader31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader31.Width = 55
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "D3"
        Me.ColumnHeader32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader32.Width = 55
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "D4"
        Me.ColumnHeader33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader33.Width = 55
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "D5"
        Me.ColumnHeader34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader34.Width = 55
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "D6"
        Me.ColumnHeader35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader35.Width = 55
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "D7"
        Me.ColumnHeader36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader36.Width = 55
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "D8"
        Me.ColumnHeader37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader37.Width = 55
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "D9"
        Me.ColumnHeader38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader38.Width = 55
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "D10"
        Me.ColumnHeader39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader39.Width = 55
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "D11"
        Me.ColumnHeader40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader40.Width = 55
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = "D12"
        Me.ColumnHeader41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader41.Width = 55
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = "D13"
        Me.ColumnHeader42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader42.Width = 55
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.Text = "D14"
        Me.ColumnHeader43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader43.Width = 55
        '
        'ColumnHeader44
        '
        Me.ColumnHeader44.Text = "D15"
        Me.ColumnHeader44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader44.Width = 55
        '
        'ColumnHeader45
        '
        Me.ColumnHeader45.Text = "D16"
        Me.ColumnHeader45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader45.Width = 55
        '
        'ColumnHeader46
        '
        Me.ColumnHeader46.Text = "D17"
        Me.ColumnHeader46.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader46.Width = 55
        '
        'ColumnHeader47
        '
        Me.ColumnHeader47.Text = "D18"
        Me.ColumnHeader47.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader47.Width = 55
        '
        'ColumnHeader48
        '
        Me.ColumnHeader48.Text = "D19"
        Me.ColumnHeader48.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader48.Width = 55
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.Text = "D20"
        Me.ColumnHeader49.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader49.Width = 55
        '
        'ColumnHeader50
        '
        Me.ColumnHeader50.Text = "D25"
        Me.ColumnHeader50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader50.Width = 55
        '
        'topSandDock
        '
        Me.topSandDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.topSandDock.Guid = New System.Guid("66f86d51-b011-4b75-a7bf-4b807e938be3")
        Me.topSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400)
        Me.topSandDock.Location = New System.Drawing.Point(0, 22)
        Me.topSandDock.Manager = Me.SandDockManager1
        Me.topSandDock.Name = "topSandDock"
        Me.topSandDock.Size = New System.Drawing.Size(784, 0)
        Me.topSandDock.TabIndex = 79
        '
        'frmMelvazo
        '
        Me.AcceptButton = Me.btnSubmit
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(784, 514)
        Me.Controls.Add(Me.rightSandDock)
        Me.Controls.Add(Me.bottomSandDock)
        Me.Controls.Add(Me.topSandDock)
        Me.Controls.Add(Me.MenuBar1)
        Me.Controls.Add(Me.leftSandDock)
        Me.Controls.Add(Me.GroupBox1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMelvazo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Melvazo's 27"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.bottomSandDock.ResumeLayout(False)
        Me.dcPerDouble.ResumeLayout(False)
        Me.dcDataBase.ResumeLayout(False)
        Me.dcMonthly.ResumeLayout(False)
        Me.dcDoubleMonthly.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
