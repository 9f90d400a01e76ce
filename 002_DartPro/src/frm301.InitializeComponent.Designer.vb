Partial Class frm301
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm301))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblSave = New System.Windows.Forms.Label
        Me.pbMasterCaller = New System.Windows.Forms.PictureBox
        Me.btnDeleteRecord = New System.Windows.Forms.Button
        Me.Label01 = New System.Windows.Forms.Label
        Me.txt180 = New System.Windows.Forms.TextBox
        Me.txt100 = New System.Windows.Forms.TextBox
        Me.lstScore = New System.Windows.Forms.ListBox
        Me.txtScore = New System.Windows.Forms.TextBox
        Me.txt3Dart = New System.Windows.Forms.TextBox
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.txtTime = New System.Windows.Forms.TextBox
        Me.txt1Dart = New System.Windows.Forms.TextBox
        Me.txt140 = New System.Windows.Forms.TextBox
        Me.lblYourScore = New System.Windows.Forms.Label
        Me.Label02 = New System.Windows.Forms.Label
        Me.Label03 = New System.Windows.Forms.Label
        Me.Label04 = New System.Windows.Forms.Label
        Me.Label05 = New System.Windows.Forms.Label
        Me.Label06 = New System.Windows.Forms.Label
        Me.Label07 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.lblScore = New GarnoLio.LCD
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtAverageHistory = New System.Windows.Forms.TextBox
        Me.Ds301History1 = New DartPro.ds301History
        Me.txt100History = New System.Windows.Forms.TextBox
        Me.txt180History = New System.Windows.Forms.TextBox
        Me.txt140History = New System.Windows.Forms.TextBox
        Me.Label08 = New System.Windows.Forms.Label
        Me.Label09 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtRecordCount = New System.Windows.Forms.TextBox
        Me.btnAnalysis = New System.Windows.Forms.Button
        Me.btnChart = New System.Windows.Forms.Button
        Me.lblAnalysis = New System.Windows.Forms.Label
        Me.lblChart = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.lvDatabase = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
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
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.lvMonthly = New System.Windows.Forms.ListView
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.leftSandBarDock = New TD.SandBar.ToolBarContainer
        Me.SandBarManager1 = New TD.SandBar.SandBarManager
        Me.bottomSandBarDock = New TD.SandBar.ToolBarContainer
        Me.rightSandBarDock = New TD.SandBar.ToolBarContainer
        Me.topSandBarDock = New TD.SandBar.ToolBarContainer
        Me.ToolBar1 = New TD.SandBar.ToolBar
        Me.MenuBar1 = New TD.SandBar.MenuBar
        Me.ctmDataBase = New TD.SandBar.ContextMenuBarItem
        Me.btnEdit = New TD.SandBar.MenuButtonItem
        Me.btnDelete = New TD.SandBar.MenuButtonItem
        Me.btnView = New TD.SandBar.MenuButtonItem
        Me.btnGridLines = New TD.SandBar.MenuButtonItem
        Me.btnColumnOrder = New TD.SandBar.MenuButtonItem
        Me.btnExport = New TD.SandBar.MenuButtonItem
        Me.cmHTML = New TD.SandBar.MenuButtonItem
        Me.cmExcel = New TD.SandBar.MenuButtonItem
        Me.cmChart = New TD.SandBar.MenuButtonItem
        Me.cmAnalysis = New TD.SandBar.MenuButtonItem
        Me.DataView1 = New System.Data.DataView
        Me.DsDartPro1 = New DartPro.dsDartPro
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OleDbDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDataAdapter2 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection2 = New System.Data.OleDb.OleDbConnection
        Me.OleDbDataAdapter3 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbInsertCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection3 = New System.Data.OleDb.OleDbConnection
        Me.OleDbSelectCommand3 = New System.Data.OleDb.OleDbCommand
        Me.DsMonth1 = New DartPro.dsMonth
        Me.SandDockManager1 = New TD.SandDock.SandDockManager
        Me.leftSandDock = New TD.SandDock.DockContainer
        Me.rightSandDock = New TD.SandDock.DockContainer
        Me.dcFinishes = New TD.SandDock.DockControl
        Me.tpFinishes = New XPExplorerBar.TaskPane
        Me.epPreferred = New XPExplorerBar.Expando
        Me.tiPreferred = New System.Windows.Forms.Label
        Me.epPressure = New XPExplorerBar.Expando
        Me.tiPressure = New System.Windows.Forms.Label
        Me.epFinishes = New XPExplorerBar.Expando
        Me.bottomSandDock = New TD.SandDock.DockContainer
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
        Me.ToolBarContainer1 = New TD.SandBar.ToolBarContainer
        Me.topSandDock = New TD.SandDock.DockContainer
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Ds301History1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.topSandBarDock.SuspendLayout()
        CType(Me.DataView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsDartPro1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsMonth1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rightSandDock.SuspendLayout()
        Me.dcFinishes.SuspendLayout()
        CType(Me.tpFinishes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpFinishes.SuspendLayout()
        CType(Me.epPreferred, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.epPreferred.SuspendLayout()
        CType(Me.epPressure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.epPressure.SuspendLayout()
        CType(Me.epFinishes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.epFinishes.SuspendLayout()
        Me.bottomSandDock.SuspendLayout()
        Me.dcDataBase.SuspendLayout()
        Me.dcMonthly.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(253, Byte))
        Me.GroupBox1.Controls.Add(Me.lblSave)
        Me.GroupBox1.Controls.Add(Me.pbMasterCaller)
        Me.GroupBox1.Controls.Add(Me.btnDeleteRecord)
        Me.GroupBox1.Controls.Add(Me.Label01)
        Me.GroupBox1.Controls.Add(Me.txt180)
        Me.GroupBox1.Controls.Add(Me.txt100)
        Me.GroupBox1.Controls.Add(Me.lstScore)
        Me.GroupBox1.Controls.Add(Me.txtScore)
        Me.GroupBox1.Controls.Add(Me.txt3Dart)
        Me.GroupBox1.Controls.Add(Me.txtDate)
        Me.GroupBox1.Controls.Add(Me.txtTime)
        Me.GroupBox1.Controls.Add(Me.txt1Dart)
        Me.GroupBox1.Controls.Add(Me.txt140)
        Me.GroupBox1.Controls.Add(Me.lblYourScore)
        Me.GroupBox1.Controls.Add(Me.Label02)
        Me.GroupBox1.Controls.Add(Me.Label03)
        Me.GroupBox1.Controls.Add(Me.Label04)
        Me.GroupBox1.Controls.Add(Me.Label05)
        Me.GroupBox1.Controls.Add(Me.Label06)
        Me.GroupBox1.Controls.Add(Me.Label07)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.btnCancel)
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Controls.Add(Me.btnSubmit)
        Me.GroupBox1.Controls.Add(Me.lblScore)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(70, Byte), CType(213, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(510, 190)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Single 301 "
        '
        'lblSave
        '
        Me.lblSave.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblSave.Location = New System.Drawing.Point(226, 139)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.Size = New System.Drawing.Size(120, 44)
        Me.lblSave.TabIndex = 37
        Me.lblSave.Text = "Do you want to save or delete this game?"
        Me.lblSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSave.Visible = False
        '
        'pbMasterCaller
        '
        Me.pbMasterCaller.Location = New System.Drawing.Point(237, 163)
        Me.pbMasterCaller.Name = "pbMasterCaller"
        Me.pbMasterCaller.Size = New System.Drawing.Size(20, 20)
        Me.pbMasterCaller.TabIndex = 38
        Me.pbMasterCaller.TabStop = False
        '
        'btnDeleteRecord
        '
        Me.btnDeleteRecord.BackColor = System.Drawing.SystemColors.Control
        Me.btnDeleteRecord.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteRecord.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(70, Byte), CType(213, Byte))
        Me.btnDeleteRecord.Location = New System.Drawing.Point(354, 163)
        Me.btnDeleteRecord.Name = "btnDeleteRecord"
        Me.btnDeleteRecord.Size = New System.Drawing.Size(75, 20)
        Me.btnDeleteRecord.TabIndex = 1
        Me.btnDeleteRecord.Text = "&Delete"
        Me.btnDeleteRecord.Visible = False
        '
        'Label01
        '
        Me.Label01.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label01.Location = New System.Drawing.Point(10, 19)
        Me.Label01.Name = "Label01"
        Me.Label01.Size = New System.Drawing.Size(101, 21)
        Me.Label01.TabIndex = 37
        Me.Label01.Text = "Date"
        Me.Label01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt180
        '
        Me.txt180.AutoSize = False
        Me.txt180.BackColor = System.Drawing.SystemColors.Window
        Me.txt180.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt180.Location = New System.Drawing.Point(116, 163)
        Me.txt180.Name = "txt180"
        Me.txt180.ReadOnly = True
        Me.txt180.TabIndex = 9
        Me.txt180.TabStop = False
        Me.txt180.Text = ""
        Me.txt180.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt180.WordWrap = False
        '
        'txt100
        '
        Me.txt100.AutoSize = False
        Me.txt100.BackColor = System.Drawing.SystemColors.Window
        Me.txt100.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt100.Location = New System.Drawing.Point(116, 115)
        Me.txt100.Name = "txt100"
        Me.txt100.ReadOnly = True
        Me.txt100.TabIndex = 9
        Me.txt100.TabStop = False
        Me.txt100.Text = ""
        Me.txt100.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt100.WordWrap = False
        '
        'lstScore
        '
        Me.lstScore.BackColor = System.Drawing.SystemColors.Window
        Me.lstScore.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lstScore.IntegralHeight = False
        Me.lstScore.Location = New System.Drawing.Point(448, 44)
        Me.lstScore.Name = "lstScore"
        Me.lstScore.Size = New System.Drawing.Size(50, 139)
        Me.lstScore.TabIndex = 0
        Me.lstScore.TabStop = False
        '
        'txtScore
        '
        Me.txtScore.AutoSize = False
        Me.txtScore.BackColor = System.Drawing.SystemColors.Window
        Me.txtScore.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScore.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtScore.Location = New System.Drawing.Point(268, 163)
        Me.txtScore.MaxLength = 3
        Me.txtScore.Name = "txtScore"
        Me.txtScore.Size = New System.Drawing.Size(75, 20)
        Me.txtScore.TabIndex = 0
        Me.txtScore.Tag = ""
        Me.txtScore.Text = ""
        '
        'txt3Dart
        '
        Me.txt3Dart.BackColor = System.Drawing.SystemColors.Window
        Me.txt3Dart.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt3Dart.Location = New System.Drawing.Point(116, 67)
        Me.txt3Dart.Name = "txt3Dart"
        Me.txt3Dart.ReadOnly = True
        Me.txt3Dart.TabIndex = 5
        Me.txt3Dart.TabStop = False
        Me.txt3Dart.Text = ""
        Me.txt3Dart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDate
        '
        Me.txtDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtDate.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtDate.Location = New System.Drawing.Point(116, 19)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.ReadOnly = True
        Me.txtDate.TabIndex = 5
        Me.txtDate.TabStop = False
        Me.txtDate.Tag = ""
        Me.txtDate.Text = ""
        Me.txtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTime
        '
        Me.txtTime.BackColor = System.Drawing.SystemColors.Window
        Me.txtTime.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtTime.Location = New System.Drawing.Point(116, 43)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.ReadOnly = True
        Me.txtTime.TabIndex = 5
        Me.txtTime.TabStop = False
        Me.txtTime.Text = ""
        Me.txtTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt1Dart
        '
        Me.txt1Dart.BackColor = System.Drawing.SystemColors.Window
        Me.txt1Dart.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt1Dart.Location = New System.Drawing.Point(116, 91)
        Me.txt1Dart.Name = "txt1Dart"
        Me.txt1Dart.ReadOnly = True
        Me.txt1Dart.TabIndex = 5
        Me.txt1Dart.TabStop = False
        Me.txt1Dart.Text = ""
        Me.txt1Dart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt140
        '
        Me.txt140.AutoSize = False
        Me.txt140.BackColor = System.Drawing.SystemColors.Window
        Me.txt140.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt140.Location = New System.Drawing.Point(116, 139)
        Me.txt140.Name = "txt140"
        Me.txt140.ReadOnly = True
        Me.txt140.TabIndex = 9
        Me.txt140.TabStop = False
        Me.txt140.Text = ""
        Me.txt140.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt140.WordWrap = False
        '
        'lblYourScore
        '
        Me.lblYourScore.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(253, Byte))
        Me.lblYourScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblYourScore.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblYourScore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblYourScore.Location = New System.Drawing.Point(268, 140)
        Me.lblYourScore.Name = "lblYourScore"
        Me.lblYourScore.Size = New System.Drawing.Size(76, 20)
        Me.lblYourScore.TabIndex = 2
        Me.lblYourScore.Text = "Score:"
        Me.lblYourScore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblYourScore.UseMnemonic = False
        '
        'Label02
        '
        Me.Label02.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label02.Location = New System.Drawing.Point(10, 43)
        Me.Label02.Name = "Label02"
        Me.Label02.Size = New System.Drawing.Size(101, 21)
        Me.Label02.TabIndex = 37
        Me.Label02.Text = "Time"
        Me.Label02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label03
        '
        Me.Label03.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label03.Location = New System.Drawing.Point(10, 67)
        Me.Label03.Name = "Label03"
        Me.Label03.Size = New System.Drawing.Size(101, 21)
        Me.Label03.TabIndex = 37
        Me.Label03.Text = "3 Dart Average"
        Me.Label03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label04
        '
        Me.Label04.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label04.Location = New System.Drawing.Point(10, 91)
        Me.Label04.Name = "Label04"
        Me.Label04.Size = New System.Drawing.Size(101, 21)
        Me.Label04.TabIndex = 37
        Me.Label04.Text = "1 Dart Average"
        Me.Label04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label05
        '
        Me.Label05.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label05.Location = New System.Drawing.Point(10, 115)
        Me.Label05.Name = "Label05"
        Me.Label05.Size = New System.Drawing.Size(101, 21)
        Me.Label05.TabIndex = 37
        Me.Label05.Text = "  100+"
        Me.Label05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label06
        '
        Me.Label06.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label06.Location = New System.Drawing.Point(10, 139)
        Me.Label06.Name = "Label06"
        Me.Label06.Size = New System.Drawing.Size(101, 21)
        Me.Label06.TabIndex = 37
        Me.Label06.Text = "  140+"
        Me.Label06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label07
        '
        Me.Label07.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label07.Location = New System.Drawing.Point(10, 163)
        Me.Label07.Name = "Label07"
        Me.Label07.Size = New System.Drawing.Size(101, 21)
        Me.Label07.TabIndex = 37
        Me.Label07.Text = "180  "
        Me.Label07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label12.Location = New System.Drawing.Point(448, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 21)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Results"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(354, 163)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 20)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel your last score")
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(70, Byte), CType(213, Byte))
        Me.btnSave.Location = New System.Drawing.Point(354, 139)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 20)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.btnSave.Visible = False
        '
        'btnSubmit
        '
        Me.btnSubmit.BackColor = System.Drawing.SystemColors.Control
        Me.btnSubmit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSubmit.Location = New System.Drawing.Point(354, 139)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 20)
        Me.btnSubmit.TabIndex = 1
        Me.btnSubmit.Text = "Submit"
        Me.ToolTip1.SetToolTip(Me.btnSubmit, "Enter Your score")
        '
        'lblScore
        '
        Me.lblScore.BackGroundFill = CType(7, GarnoLio.LCD.LCDBackColor)
        Me.lblScore.CustomColor = False
        Me.lblScore.Digits = 3
        Me.lblScore.FontBlue = 100
        Me.lblScore.FontGreen = 66
        Me.lblScore.FontRed = 44
        Me.lblScore.Location = New System.Drawing.Point(226, 19)
        Me.lblScore.Look = CType(1, GarnoLio.LCD.Mode)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(213, 116)
        Me.lblScore.TabIndex = 91
        Me.lblScore.Text = "301"
        Me.lblScore.TextSize = 82.0!
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox2.Controls.Add(Me.txtAverageHistory)
        Me.GroupBox2.Controls.Add(Me.txt100History)
        Me.GroupBox2.Controls.Add(Me.txt180History)
        Me.GroupBox2.Controls.Add(Me.txt140History)
        Me.GroupBox2.Controls.Add(Me.Label08)
        Me.GroupBox2.Controls.Add(Me.Label09)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtRecordCount)
        Me.GroupBox2.Controls.Add(Me.btnAnalysis)
        Me.GroupBox2.Controls.Add(Me.btnChart)
        Me.GroupBox2.Controls.Add(Me.lblAnalysis)
        Me.GroupBox2.Controls.Add(Me.lblChart)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(3, 202)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(510, 63)
        Me.GroupBox2.TabIndex = 36
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "History in a nutshell"
        '
        'txtAverageHistory
        '
        Me.txtAverageHistory.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtAverageHistory.BackColor = System.Drawing.SystemColors.Window
        Me.txtAverageHistory.CausesValidation = False
        Me.txtAverageHistory.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtAverageHistory.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.Ds301History1, "Count100in301.Avg Of 3 Dart Avg"))
        Me.txtAverageHistory.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Ds301History1, "Count100in301.Avg Of 3 Dart Avg"))
        Me.txtAverageHistory.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtAverageHistory.Location = New System.Drawing.Point(255, 36)
        Me.txtAverageHistory.Name = "txtAverageHistory"
        Me.txtAverageHistory.ReadOnly = True
        Me.txtAverageHistory.Size = New System.Drawing.Size(87, 20)
        Me.txtAverageHistory.TabIndex = 0
        Me.txtAverageHistory.TabStop = False
        Me.txtAverageHistory.Text = ""
        Me.txtAverageHistory.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAverageHistory, "Grand average of all your games in the 301 database.")
        '
        'Ds301History1
        '
        Me.Ds301History1.DataSetName = "ds301History"
        Me.Ds301History1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'txt100History
        '
        Me.txt100History.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txt100History.AutoSize = False
        Me.txt100History.BackColor = System.Drawing.SystemColors.Window
        Me.txt100History.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.Ds301History1, "Count100in301.Sum Of 100+"))
        Me.txt100History.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Ds301History1, "Count100in301.Sum Of 100+"))
        Me.txt100History.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt100History.Location = New System.Drawing.Point(6, 36)
        Me.txt100History.Name = "txt100History"
        Me.txt100History.ReadOnly = True
        Me.txt100History.Size = New System.Drawing.Size(46, 20)
        Me.txt100History.TabIndex = 18
        Me.txt100History.TabStop = False
        Me.txt100History.Text = ""
        Me.txt100History.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txt100History, "Total 100+'s in the 301 database")
        Me.txt100History.WordWrap = False
        '
        'txt180History
        '
        Me.txt180History.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txt180History.AutoSize = False
        Me.txt180History.BackColor = System.Drawing.SystemColors.Window
        Me.txt180History.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.Ds301History1, "Count100in301.Sum Of 180"))
        Me.txt180History.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Ds301History1, "Count100in301.Sum Of 180"))
        Me.txt180History.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt180History.Location = New System.Drawing.Point(110, 36)
        Me.txt180History.Name = "txt180History"
        Me.txt180History.ReadOnly = True
        Me.txt180History.Size = New System.Drawing.Size(46, 20)
        Me.txt180History.TabIndex = 16
        Me.txt180History.TabStop = False
        Me.txt180History.Text = ""
        Me.txt180History.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txt180History, "Total 180's in the 301 database")
        Me.txt180History.WordWrap = False
        '
        'txt140History
        '
        Me.txt140History.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txt140History.AutoSize = False
        Me.txt140History.BackColor = System.Drawing.SystemColors.Window
        Me.txt140History.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.Ds301History1, "Count100in301.Sum Of 140+"))
        Me.txt140History.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Ds301History1, "Count100in301.Sum Of 140+"))
        Me.txt140History.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt140History.Location = New System.Drawing.Point(58, 36)
        Me.txt140History.Name = "txt140History"
        Me.txt140History.ReadOnly = True
        Me.txt140History.Size = New System.Drawing.Size(46, 20)
        Me.txt140History.TabIndex = 17
        Me.txt140History.TabStop = False
        Me.txt140History.Text = ""
        Me.txt140History.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txt140History, "Total 140+'s in the 301 database")
        Me.txt140History.WordWrap = False
        '
        'Label08
        '
        Me.Label08.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label08.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label08.Location = New System.Drawing.Point(255, 15)
        Me.Label08.Name = "Label08"
        Me.Label08.Size = New System.Drawing.Size(88, 18)
        Me.Label08.TabIndex = 37
        Me.Label08.Text = "Grand Average"
        Me.Label08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label09
        '
        Me.Label09.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label09.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label09.Location = New System.Drawing.Point(6, 15)
        Me.Label09.Name = "Label09"
        Me.Label09.Size = New System.Drawing.Size(47, 18)
        Me.Label09.TabIndex = 37
        Me.Label09.Text = "100+"
        Me.Label09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label10.Location = New System.Drawing.Point(58, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 18)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "140+"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label11.Location = New System.Drawing.Point(110, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 18)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "180"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label13.Location = New System.Drawing.Point(162, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 18)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "# of Games"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRecordCount
        '
        Me.txtRecordCount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtRecordCount.AutoSize = False
        Me.txtRecordCount.BackColor = System.Drawing.Color.White
        Me.txtRecordCount.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtRecordCount.Location = New System.Drawing.Point(162, 36)
        Me.txtRecordCount.Name = "txtRecordCount"
        Me.txtRecordCount.ReadOnly = True
        Me.txtRecordCount.Size = New System.Drawing.Size(87, 20)
        Me.txtRecordCount.TabIndex = 38
        Me.txtRecordCount.TabStop = False
        Me.txtRecordCount.Text = ""
        Me.txtRecordCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRecordCount, "The total number of games in your 301 database")
        Me.txtRecordCount.WordWrap = False
        '
        'btnAnalysis
        '
        Me.btnAnalysis.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnAnalysis.Enabled = False
        Me.btnAnalysis.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAnalysis.Location = New System.Drawing.Point(348, 36)
        Me.btnAnalysis.Name = "btnAnalysis"
        Me.btnAnalysis.Size = New System.Drawing.Size(75, 20)
        Me.btnAnalysis.TabIndex = 57
        Me.btnAnalysis.Text = "Calculate"
        Me.ToolTip1.SetToolTip(Me.btnAnalysis, "Show Statistics Of Your 301 Games")
        '
        'btnChart
        '
        Me.btnChart.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnChart.Enabled = False
        Me.btnChart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChart.Location = New System.Drawing.Point(429, 36)
        Me.btnChart.Name = "btnChart"
        Me.btnChart.Size = New System.Drawing.Size(75, 20)
        Me.btnChart.TabIndex = 42
        Me.btnChart.Text = "Show"
        Me.ToolTip1.SetToolTip(Me.btnChart, "Show Charts For Your 301 Games")
        '
        'lblAnalysis
        '
        Me.lblAnalysis.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAnalysis.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblAnalysis.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAnalysis.ImageList = Me.ImageList1
        Me.lblAnalysis.Location = New System.Drawing.Point(348, 15)
        Me.lblAnalysis.Name = "lblAnalysis"
        Me.lblAnalysis.Size = New System.Drawing.Size(75, 18)
        Me.lblAnalysis.TabIndex = 37
        Me.lblAnalysis.Text = "Statistics"
        Me.lblAnalysis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblChart
        '
        Me.lblChart.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblChart.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblChart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblChart.ImageList = Me.ImageList1
        Me.lblChart.Location = New System.Drawing.Point(429, 15)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(75, 18)
        Me.lblChart.TabIndex = 37
        Me.lblChart.Text = "Chart"
        Me.lblChart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListView1
        '
        Me.ListView1.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.ListView1.AllowColumnReorder = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.LabelWrap = False
        Me.ListView1.Location = New System.Drawing.Point(1, 24)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(210, 2464)
        Me.ListView1.TabIndex = 33
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Double"
        Me.ColumnHeader1.Width = 74
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Dart 2"
        Me.ColumnHeader2.Width = 74
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Dart1"
        Me.ColumnHeader3.Width = 74
        '
        'lvDatabase
        '
        Me.lvDatabase.AllowColumnReorder = True
        Me.lvDatabase.CausesValidation = False
        Me.lvDatabase.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader32, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31})
        Me.lvDatabase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDatabase.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lvDatabase.FullRowSelect = True
        Me.lvDatabase.Location = New System.Drawing.Point(0, 24)
        Me.lvDatabase.Name = "lvDatabase"
        Me.lvDatabase.Size = New System.Drawing.Size(754, 114)
        Me.lvDatabase.SmallImageList = Me.ImageList1
        Me.lvDatabase.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.lvDatabase, "Your 301 Database")
        Me.lvDatabase.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Date"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Time"
        Me.ColumnHeader5.Width = 70
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Darts"
        Me.ColumnHeader32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader32.Width = 40
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "3 Dart Avg"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 70
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "1 Dart Avg"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 70
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "1"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 40
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "2"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 40
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "3"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader10.Width = 40
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "4"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 40
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "5"
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader12.Width = 40
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "6"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader13.Width = 40
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "7"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader14.Width = 40
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "8"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader15.Width = 40
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "9"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader16.Width = 40
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "10"
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader17.Width = 40
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "11"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader18.Width = 40
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "12"
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader19.Width = 40
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "13"
        Me.ColumnHeader20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader20.Width = 40
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "14"
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader21.Width = 40
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "15"
        Me.ColumnHeader22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader22.Width = 40
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "16"
        Me.ColumnHeader23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader23.Width = 40
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "17"
        Me.ColumnHeader24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader24.Width = 40
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "18"
        Me.ColumnHeader25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader25.Width = 40
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "19"
        Me.ColumnHeader26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader26.Width = 40
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "20"
        Me.ColumnHeader27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader27.Width = 40
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "100+"
        Me.ColumnHeader28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader28.Width = 40
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "140+"
        Me.ColumnHeader29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader29.Width = 40
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "180"
        Me.ColumnHeader30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader30.Width = 40
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "ID"
        Me.ColumnHeader31.Width = 0
        '
        'lvMonthly
        '
        Me.lvMonthly.AllowColumnReorder = True
        Me.lvMonthly.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35})
        Me.lvMonthly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvMonthly.Location = New System.Drawing.Point(0, 0)
        Me.lvMonthly.Name = "lvMonthly"
        Me.lvMonthly.Size = New System.Drawing.Size(754, 138)
        Me.lvMonthly.SmallImageList = Me.ImageList1
        Me.lvMonthly.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.lvMonthly, "Your Monthly Averages")
        Me.lvMonthly.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Month"
        Me.ColumnHeader33.Width = 80
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "3 Dart Avg"
        Me.ColumnHeader34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader34.Width = 80
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "1 Dart Avg"
        Me.ColumnHeader35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader35.Width = 80
        '
        'leftSandBarDock
        '
        Me.leftSandBarDock.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSandBarDock.Guid = New System.Guid("90de5d8c-04d5-4922-8801-6631c6c02ba9")
        Me.leftSandBarDock.Location = New System.Drawing.Point(0, 42)
        Me.leftSandBarDock.Manager = Me.SandBarManager1
        Me.leftSandBarDock.Name = "leftSandBarDock"
        Me.leftSandBarDock.Size = New System.Drawing.Size(0, 472)
        Me.leftSandBarDock.TabIndex = 34
        '
        'SandBarManager1
        '
        Me.SandBarManager1.OwnerForm = Me
        '
        'bottomSandBarDock
        '
        Me.bottomSandBarDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandBarDock.Guid = New System.Guid("fa2698ae-c435-4d00-8832-ba7ab7bb5c2f")
        Me.bottomSandBarDock.Location = New System.Drawing.Point(0, 514)
        Me.bottomSandBarDock.Manager = Me.SandBarManager1
        Me.bottomSandBarDock.Name = "bottomSandBarDock"
        Me.bottomSandBarDock.Size = New System.Drawing.Size(754, 0)
        Me.bottomSandBarDock.TabIndex = 36
        '
        'rightSandBarDock
        '
        Me.rightSandBarDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightSandBarDock.Guid = New System.Guid("ccb8c7cf-798a-4c06-8a1c-5394a60ddc7c")
        Me.rightSandBarDock.Location = New System.Drawing.Point(754, 42)
        Me.rightSandBarDock.Manager = Me.SandBarManager1
        Me.rightSandBarDock.Name = "rightSandBarDock"
        Me.rightSandBarDock.Size = New System.Drawing.Size(0, 472)
        Me.rightSandBarDock.TabIndex = 35
        '
        'topSandBarDock
        '
        Me.topSandBarDock.Controls.Add(Me.ToolBar1)
        Me.topSandBarDock.Controls.Add(Me.MenuBar1)
        Me.topSandBarDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.topSandBarDock.Guid = New System.Guid("6a0cedad-8d50-4f82-b9ad-e1293adb0b0b")
        Me.topSandBarDock.Location = New System.Drawing.Point(0, 0)
        Me.topSandBarDock.Manager = Me.SandBarManager1
        Me.topSandBarDock.Name = "topSandBarDock"
        Me.topSandBarDock.Size = New System.Drawing.Size(754, 42)
        Me.topSandBarDock.TabIndex = 37
        '
        'ToolBar1
        '
        Me.ToolBar1.DockLine = 1
        Me.ToolBar1.Guid = New System.Guid("ca8fec54-08f3-4bb5-9edf-4f2b7d096f5a")
        Me.ToolBar1.Location = New System.Drawing.Point(2, 24)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(24, 18)
        Me.ToolBar1.TabIndex = 1
        Me.ToolBar1.Visible = False
        '
        'MenuBar1
        '
        Me.MenuBar1.Guid = New System.Guid("7eaba427-7874-49d0-a326-40e4e3e9efb9")
        Me.MenuBar1.ImageList = Me.ImageList1
        Me.MenuBar1.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.ctmDataBase})
        Me.MenuBar1.Location = New System.Drawing.Point(2, 0)
        Me.MenuBar1.Name = "MenuBar1"
        Me.MenuBar1.OwnerForm = Me
        Me.MenuBar1.Size = New System.Drawing.Size(752, 24)
        Me.MenuBar1.TabIndex = 0
        Me.MenuBar1.Visible = False
        '
        'ctmDataBase
        '
        Me.ctmDataBase.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.btnEdit, Me.btnView, Me.btnExport, Me.cmChart, Me.cmAnalysis})
        Me.ctmDataBase.Text = "ctxDataBase"
        '
        'btnEdit
        '
        Me.btnEdit.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.btnDelete})
        Me.btnEdit.Text = "Edit"
        '
        'btnDelete
        '
        Me.btnDelete.ImageIndex = 2
        Me.btnDelete.Text = "Delete"
        '
        'btnView
        '
        Me.btnView.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.btnGridLines, Me.btnColumnOrder})
        Me.btnView.Text = "View"
        '
        'btnGridLines
        '
        Me.btnGridLines.Text = "Gridlines"
        '
        'btnColumnOrder
        '
        Me.btnColumnOrder.ImageIndex = 3
        Me.btnColumnOrder.Text = "Default Columnorder"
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
        'cmAnalysis
        '
        Me.cmAnalysis.ImageIndex = 7
        Me.cmAnalysis.Text = "Statistics"
        '
        'DataView1
        '
        Me.DataView1.ApplyDefaultSort = True
        Me.DataView1.Sort = "Date desc, Time desc"
        Me.DataView1.Table = Me.DsDartPro1._301
        '
        'DsDartPro1
        '
        Me.DsDartPro1.DataSetName = "dsDartPro"
        Me.DsDartPro1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'OleDbDataAdapter1
        '
        Me.OleDbDataAdapter1.DeleteCommand = Me.OleDbDeleteCommand1
        Me.OleDbDataAdapter1.InsertCommand = Me.OleDbInsertCommand1
        Me.OleDbDataAdapter1.SelectCommand = Me.OleDbSelectCommand1
        Me.OleDbDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "301", New System.Data.Common.DataColumnMapping() {
            New System.Data.Common.DataColumnMapping("Date", "Date"),
            New System.Data.Common.DataColumnMapping("Time", "Time"),
            New System.Data.Common.DataColumnMapping("3 Dart Avg", "3 Dart Avg"),
            New System.Data.Common.DataColumnMapping("1 Dart Avg", "1 Dart Avg"),
            New System.Data.Common.DataColumnMapping("1", "1"),
            New System.Data.Common.DataColumnMapping("2", "2"),
            New System.Data.Common.DataColumnMapping("3", "3"),
            New System.Data.Common.DataColumnMapping("4", "4"),
            New System.Data.Common.DataColumnMapping("5", "5"),
            New System.Data.Common.DataColumnMapping("6", "6"),
            New System.Data.Common.DataColumnMapping("7", "7"),
            New System.Data.Common.DataColumnMapping("8", "8"),
            New System.Data.Common.DataColumnMapping("9", "9"),
            New System.Data.Common.DataColumnMapping("10", "10"),
            New System.Data.Common.DataColumnMapping("11", "11"),
            New System.Data.Common.DataColumnMapping("12", "12"),
            New System.Data.Common.DataColumnMapping("13", "13"),
            New System.Data.Common.DataColumnMapping("14", "14"),
            New System.Data.Common.DataColumnMapping("15", "15"),
            New System.Data.Common.DataColumnMapping("16", "16"),
            New System.Data.Common.DataColumnMapping("17", "17"),
            New System.Data.Common.DataColumnMapping("18", "18"),
            New System.Data.Common.DataColumnMapping("19", "19"),
            New System.Data.Common.DataColumnMapping("20", "20"),
            New System.Data.Common.DataColumnMapping("100+", "100+"),
            New System.Data.Common.DataColumnMapping("140+", "140+"),
            New System.Data.Common.DataColumnMapping("180", "180"),
            New System.Data.Common.DataColumnMapping("ID", "ID")})})
        Me.OleDbDataAdapter1.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM [301] WHERE (ID = ?) AND ([1] = ? OR ? IS NULL AND [1] IS NULL) AND ([1 Dart Avg] = ? OR ? IS NULL AND [1 Dart Avg] IS NULL) AND ([10] = ? OR ? IS NULL AND [10] IS NULL) AND ([100+] = ? OR ? IS NULL AND [100+] IS NULL) AND ([11] = ? OR ? IS NULL AND [11] IS NULL) AND ([12] = ? OR ? IS NULL AND [12] IS NULL) AND ([13] = ? OR ? IS NULL AND [13] IS NULL) AND ([14] = ? OR ? IS NULL AND [14] IS NULL) AND ([140+] = ? OR ? IS NULL AND [140+] IS NULL) AND ([15] = ? OR ? IS NULL AND [15] IS NULL) AND ([16] = ? OR ? IS NULL AND [16] IS NULL) AND ([17] = ? OR ? IS NULL AND [17] IS NULL) AND ([18] = ? OR ? IS NULL AND [18] IS NULL) AND ([180] = ? OR ? IS NULL AND [180] IS NULL) AND ([19] = ? OR ? IS NULL AND [19] IS NULL) AND ([2] = ? OR ? IS NULL AND [2] IS NULL) AND ([20] = ? OR ? IS NULL AND [20] IS NULL) AND ([3] = ? OR ? IS NULL AND [3] IS NULL) AND ([3 Dart Avg] = ? OR ? IS NULL AND [3 Dart Avg] IS NULL) AND ([4] = ? OR ? IS NULL AND [4] IS NULL) AND ([5] = ? OR ? IS NULL AND [5] IS NULL) AND ([6] = ? OR ? IS NULL AND [6] IS NULL) AND ([7] = ? OR ? IS NULL AND [7] IS NULL) AND ([8] = ? OR ? IS NULL AND [8] IS NULL) AND ([9] = ? OR ? IS NULL AND [9] IS NULL) AND ([Date] = ? OR ? IS NULL AND [Date] IS NULL) AND ([Time] = ? OR ? IS NULL AND [Time] IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_11", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_1_Dart_Avg", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "1 Dart Avg", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_1_Dart_Avg1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "1 Dart Avg", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_10", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "10", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_101", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "10", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_100+", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "100+", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_100+1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "100+", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_111", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "11", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_112", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "11", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_12", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "12", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_121", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "12", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_13", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "13", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_131", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "13", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_14", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "14", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_141", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "14", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_140+", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "140+", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_140+1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "140+", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_15", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "15", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_151", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "15", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_16", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "16", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_161", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "16", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_17", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "17", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_171", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "17", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_18", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "18", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_181", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "18", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_180", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "180", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_1801", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "180", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_19", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "19", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_191", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "19", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_2", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_21", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_20", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "20", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_201", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "20", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_3", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "3", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_31", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "3", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_3_Dart_Avg", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "3 Dart Avg", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_3_Dart_Avg1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "3 Dart Avg", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_4", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "4", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_41", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "4", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_5", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "5", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_51", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "5", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_6", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "6", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_61", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "6", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_7", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "7", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_71", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "7", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_8", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "8", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_81", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "8", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_9", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "9", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_91", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "9", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Time", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Time", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Time1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Time", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbConnection1
        '
        Me.OleDbConnection1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";User ID=Admin;Data Source=.\Data\DartPro.mdb;Mode=Share Deny None;Extended Properties="""";Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO [301] ([Date], [Time], [3 Dart Avg], [1 Dart Avg], [1], [2], [3], [4], [5], [6], [7], [8], [9], [10], [11], [12], [13], [14], [15], [16], [17], [18], [19], [20], [100+], [140+], [180]) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Date", System.Data.OleDb.OleDbType.VarWChar, 50, "Date"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Time", System.Data.OleDb.OleDbType.VarWChar, 50, "Time"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("3_Dart_Avg", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "3 Dart Avg", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("1_Dart_Avg", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "1 Dart Avg", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("1", System.Data.OleDb.OleDbType.VarWChar, 50, "1"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("2", System.Data.OleDb.OleDbType.VarWChar, 50, "2"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("3", System.Data.OleDb.OleDbType.VarWChar, 50, "3"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("4", System.Data.OleDb.OleDbType.VarWChar, 50, "4"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("5", System.Data.OleDb.OleDbType.VarWChar, 50, "5"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("6", System.Data.OleDb.OleDbType.VarWChar, 50, "6"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("7", System.Data.OleDb.OleDbType.VarWChar, 50, "7"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("8", System.Data.OleDb.OleDbType.VarWChar, 50, "8"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("9", System.Data.OleDb.OleDbType.VarWChar, 50, "9"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("10", System.Data.OleDb.OleDbType.VarWChar, 50, "10"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("11", System.Data.OleDb.OleDbType.VarWChar, 50, "11"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("12", System.Data.OleDb.OleDbType.VarWChar, 50, "12"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("13", System.Data.OleDb.OleDbType.VarWChar, 50, "13"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("14", System.Data.OleDb.OleDbType.VarWChar, 50, "14"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("15", System.Data.OleDb.OleDbType.VarWChar, 50, "15"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("16", System.Data.OleDb.OleDbType.VarWChar, 50, "16"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("17", System.Data.OleDb.OleDbType.VarWChar, 50, "17"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("18", System.Data.OleDb.OleDbType.VarWChar, 50, "18"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("19", System.Data.OleDb.OleDbType.VarWChar, 50, "19"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("20", System.Data.OleDb.OleDbType.VarWChar, 50, "20"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("100+", System.Data.OleDb.OleDbType.VarWChar, 50, "100+"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("140+", System.Data.OleDb.OleDbType.VarWChar, 50, "140+"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("180", System.Data.OleDb.OleDbType.VarWChar, 50, "180"))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT [Date], [Time], [3 Dart Avg], [1 Dart Avg], [1], [2], [3], [4], [5], [6], [7], [8], [9], [10], [11], [12], [13], [14], [15], [16], [17], [18], [19], [20], [100+], [140+], [180], ID FROM [301]"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE [301] SET [Date] = ?, [Time] = ?, [3 Dart Avg] = ?, [1 Dart Avg] = ?, [1] = ?, [2] = ?, [3] = ?, [4] = ?, [5] = ?, [6] = ?, [7] = ?, [8] = ?, [9] = ?, [10] = ?, [11] = ?, [12] = ?, [13] = ?, [14] = ?, [15] = ?, [16] = ?, [17] = ?, [18] = ?, [19] = ?, [20] = ?, [100+] = ?, [140+] = ?, [180] = ? WHERE (ID = ?) AND ([1] = ? OR ? IS NULL AND [1] IS NULL) AND ([1 Dart Avg] = ? OR ? IS NULL AND [1 Dart Avg] IS NULL) AND ([10] = ? OR ? IS NULL AND [10] IS NULL) AND ([100+] = ? OR ? IS NULL AND [100+] IS NULL) AND ([11] = ? OR ? IS NULL AND [11] IS NULL) AND ([12] = ? OR ? IS NULL AND [12] IS NULL) AND ([13] = ? OR ? IS NULL AND [13] IS NULL) AND ([14] = ? OR ? IS NULL AND [14] IS NULL) AND ([140+] = ? OR ? IS NULL AND [140+] IS NULL) AND ([15] = ? OR ? IS NULL AND [15] IS NULL) AND ([16] = ? OR ? IS NULL AND [16] IS NULL) AND ([17] = ? OR ? IS NULL AND [17] IS NULL) AND ([18] = ? OR ? IS NULL AND [18] IS NULL) AND ([180] = ? OR ? IS NULL AND [180] IS NULL) AND ([19] = ? OR ? IS NULL AND [19] IS NULL) AND ([2] = ? OR ? IS NULL AND [2] IS NULL) AND ([20] = ? OR ? IS NULL AND [20] IS NULL) AND ([3] = ? OR ? IS NULL AND [3] IS NULL) AND ([3 Dart Avg] = ? OR ? IS NULL AND [3 Dart Avg] IS NULL) AND ([4] = ? OR ? IS NULL AND [4] IS NULL) AND ([5] = ? OR ? IS NULL AND [5] IS NULL) AND ([6] = ? OR ? IS NULL AND [6] IS NULL) AND ([7] = ? OR ? IS NULL AND [7] IS NULL) AND ([8] = ? OR ? IS NULL AND [8] IS NULL) AND ([9] = ? OR ? IS NULL AND [9] IS NULL) AND ([Date] = ? OR ? IS NULL AND [Date] IS NULL) AND ([Time] = ? OR ? IS NULL AND [Time] IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Date", System.Data.OleDb.OleDbType.VarWChar, 50, "Date"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Time", System.Data.OleDb.OleDbType.VarWChar, 50, "Time"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("3_Dart_Avg", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "3 Dart Avg", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("1_Dart_Avg", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "1 Dart Avg", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("1", System.Data.OleDb.OleDbType.VarWChar, 50, "1"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("2", System.Data.OleDb.OleDbType.VarWChar, 50, "2"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("3", System.Data.OleDb.OleDbType.VarWChar, 50, "3"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("4", System.Data.OleDb.OleDbType.VarWChar, 50, "4"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("5", System.Data.OleDb.OleDbType.VarWChar, 50, "5"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("6", System.Data.OleDb.OleDbType.VarWChar, 50, "6"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("7", System.Data.OleDb.OleDbType.VarWChar, 50, "7"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("8", System.Data.OleDb.OleDbType.VarWChar, 50, "8"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("9", System.Data.OleDb.OleDbType.VarWChar, 50, "9"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("10", System.Data.OleDb.OleDbType.VarWChar, 50, "10"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("11", System.Data.OleDb.OleDbType.VarWChar, 50, "11"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("12", System.Data.OleDb.OleDbType.VarWChar, 50, "12"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("13", System.Data.OleDb.OleDbType.VarWChar, 50, "13"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("14", System.Data.OleDb.OleDbType.VarWChar, 50, "14"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("15", System.Data.OleDb.OleDbType.VarWChar, 50, "15"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("16", System.Data.OleDb.OleDbType.VarWChar, 50, "16"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("17", System.Data.OleDb.OleDbType.VarWChar, 50, "17"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("18", System.Data.OleDb.OleDbType.VarWChar, 50, "18"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("19", System.Data.OleDb.OleDbType.VarWChar, 50, "19"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("20", System.Data.OleDb.OleDbType.VarWChar, 50, "20"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("100+", System.Data.OleDb.OleDbType.VarWChar, 50, "100+"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("140+", System.Data.OleDb.OleDbType.VarWChar, 50, "140+"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("180", System.Data.OleDb.OleDbType.VarWChar, 50, "180"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_11", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_1_Dart_Avg", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "1 Dart Avg", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_1_Dart_Avg1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "1 Dart Avg", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_10", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "10", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_101", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "10", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_100+", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "100+", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_100+1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "100+", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_111", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "11", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_112", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "11", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_12", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "12", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_121", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "12", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_13", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "13", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_131", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "13", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_14", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "14", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_141", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "14", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_140+", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "140+", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_140+1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "140+", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_15", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "15", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_151", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "15", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_16", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "16", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_161", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "16", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_17", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "17", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_171", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "17", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_18", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "18", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_181", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "18", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_180", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "180", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_1801", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "180", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_19", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "19", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_191", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "19", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_2", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_21", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_20", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "20", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_201", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "20", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_3", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "3", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_31", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "3", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_3_Dart_Avg", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "3 Dart Avg", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_3_Dart_Avg1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "3 Dart Avg", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_4", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "4", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_41", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "4", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_5", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "5", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_51", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "5", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_6", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "6", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_61", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "6", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_7", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "7", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_71", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "7", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_8", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "8", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_81", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "8", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_9", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "9", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_91", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "9", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Time", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Time", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Time1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Time", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbDataAdapter2
        '
        Me.OleDbDataAdapter2.SelectCommand = Me.OleDbSelectCommand2
        Me.OleDbDataAdapter2.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Count100in301", New System.Data.Common.DataColumnMapping() {
            New System.Data.Common.DataColumnMapping("Sum Of 100+", "Sum Of 100+"),
            New System.Data.Common.DataColumnMapping("Sum Of 140+", "Sum Of 140+"),
            New System.Data.Common.DataColumnMapping("Sum Of 180", "Sum Of 180"),
            New System.Data.Common.DataColumnMapping("Avg Of 3 Dart Avg", "Avg Of 3 Dart Avg")})})
        '
        'OleDbSelectCommand2
        '
        Me.OleDbSelectCommand2.CommandText = "SELECT Count100in301.[Sum Of 100+], Count140in301.[Sum Of 140+], Count180in301.[Sum Of 180], GlobalAverage301.[Avg Of 3 Dart Avg] FROM Count100in301, Count140in301, Count180in301, GlobalAverage301"
        Me.OleDbSelectCommand2.Connection = Me.OleDbConnection2
        '
        'OleDbConnection2
        '
        Me.OleDbConnection2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";User ID=Admin;Data Source=.\Data\DartPro.mdb;Mode=Share Deny None;Extended Properties="""";Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"
        '
        'OleDbDataAdapter3
        '
        Me.OleDbDataAdapter3.InsertCommand = Me.OleDbInsertCommand2
        Me.OleDbDataAdapter3.SelectCommand = Me.OleDbSelectCommand3
        Me.OleDbDataAdapter3.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "301AverageByMonth", New System.Data.Common.DataColumnMapping() {
            New System.Data.Common.DataColumnMapping("Date By Month", "Date By Month"),
            New System.Data.Common.DataColumnMapping("Avg Of 3 Dart Avg", "Avg Of 3 Dart Avg"),
            New System.Data.Common.DataColumnMapping("Avg Of 1 Dart Avg", "Avg Of 1 Dart Avg")})})
        '
        'OleDbInsertCommand2
        '
        Me.OleDbInsertCommand2.CommandText = "INSERT INTO [301AverageByMonth] ([Date By Month], [Avg Of 3 Dart Avg], [Avg Of 1 Dart Avg]) VALUES (?, ?, ?)"
        Me.OleDbInsertCommand2.Connection = Me.OleDbConnection3
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Date_By_Month", System.Data.OleDb.OleDbType.VarWChar, 255, "Date By Month"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Avg_Of_3_Dart_Avg", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "Avg Of 3 Dart Avg", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Avg_Of_1_Dart_Avg", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "Avg Of 1 Dart Avg", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbConnection3
        '
        Me.OleDbConnection3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";User ID=Admin;Data Source=.\Data\DartPro.mdb;Mode=Share Deny None;Extended Properties="""";Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"
        '
        'OleDbSelectCommand3
        '
        Me.OleDbSelectCommand3.CommandText = "SELECT [Date By Month], [Avg Of 3 Dart Avg], [Avg Of 1 Dart Avg] FROM [301AverageByMonth]"
        Me.OleDbSelectCommand3.Connection = Me.OleDbConnection3
        '
        'DsMonth1
        '
        Me.DsMonth1.DataSetName = "dsMonth"
        Me.DsMonth1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'SandDockManager1
        '
        Me.SandDockManager1.DockingManager = TD.SandDock.DockingManager.Whidbey
        Me.SandDockManager1.OwnerForm = Me
        Me.SandDockManager1.Renderer = New TD.SandDock.Rendering.Office2003Renderer
        '
        'leftSandDock
        '
        Me.leftSandDock.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSandDock.Guid = New System.Guid("d1340edb-44c1-44fa-b3f5-2ed8ee0530ac")
        Me.leftSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400)
        Me.leftSandDock.Location = New System.Drawing.Point(0, 42)
        Me.leftSandDock.Manager = Me.SandDockManager1
        Me.leftSandDock.Name = "leftSandDock"
        Me.leftSandDock.Size = New System.Drawing.Size(0, 282)
        Me.leftSandDock.TabIndex = 38
        '
        'rightSandDock
        '
        Me.rightSandDock.Controls.Add(Me.dcFinishes)
        Me.rightSandDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightSandDock.Guid = New System.Guid("44eff4fb-e27f-4170-a9d2-1fad1bfc6116")
        Me.rightSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {CType(New TD.SandDock.ControlLayoutSystem(236, 282, New TD.SandDock.DockControl() {Me.dcFinishes}, Me.dcFinishes), TD.SandDock.LayoutSystemBase)})
        Me.rightSandDock.Location = New System.Drawing.Point(514, 42)
        Me.rightSandDock.Manager = Me.SandDockManager1
        Me.rightSandDock.Name = "rightSandDock"
        Me.rightSandDock.Size = New System.Drawing.Size(240, 282)
        Me.rightSandDock.TabIndex = 39
        '
        'dcFinishes
        '
        Me.dcFinishes.Closable = False
        Me.dcFinishes.Controls.Add(Me.tpFinishes)
        Me.dcFinishes.Floatable = False
        Me.dcFinishes.Guid = New System.Guid("5bcda1a3-1fb9-4c6b-b8ed-750ec031fe4d")
        Me.dcFinishes.Location = New System.Drawing.Point(4, 25)
        Me.dcFinishes.Name = "dcFinishes"
        Me.dcFinishes.Size = New System.Drawing.Size(236, 234)
        Me.dcFinishes.TabImage = CType(resources.GetObject("dcFinishes.TabImage"), System.Drawing.Image)
        Me.dcFinishes.TabIndex = 0
        Me.dcFinishes.Text = "Finish suggestions"
        '
        'tpFinishes
        '
        Me.tpFinishes.AutoScrollMargin = New System.Drawing.Size(12, 12)
        Me.tpFinishes.CustomSettings.GradientEndColor = System.Drawing.Color.Empty
        Me.tpFinishes.CustomSettings.GradientStartColor = System.Drawing.Color.Empty
        Me.tpFinishes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpFinishes.Expandos.AddRange(New XPExplorerBar.Expando() {Me.epPreferred, Me.epPressure, Me.epFinishes})
        Me.tpFinishes.Location = New System.Drawing.Point(0, 0)
        Me.tpFinishes.Name = "tpFinishes"
        Me.tpFinishes.Size = New System.Drawing.Size(236, 234)
        Me.tpFinishes.TabIndex = 1
        Me.tpFinishes.Text = "TaskPane1"
        '
        'epPreferred
        '
        Me.epPreferred.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.epPreferred.Animate = True
        Me.epPreferred.AutoLayout = True
        Me.epPreferred.ExpandedHeight = 65
        Me.epPreferred.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.epPreferred.Items.AddRange(New System.Windows.Forms.Control() {Me.tiPreferred})
        Me.epPreferred.Location = New System.Drawing.Point(12, 12)
        Me.epPreferred.Name = "epPreferred"
        Me.epPreferred.SpecialGroup = True
        Me.epPreferred.TabIndex = 0
        Me.epPreferred.Text = "Preferred Finish"
        Me.epPreferred.TitleImage = CType(resources.GetObject("epPreferred.TitleImage"), System.Drawing.Image)
        '
        'tiPreferred
        '
        Me.tiPreferred.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tiPreferred.BackColor = System.Drawing.Color.Transparent
        Me.tiPreferred.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tiPreferred.Location = New System.Drawing.Point(12, 38)
        Me.tiPreferred.Name = "tiPreferred"
        Me.tiPreferred.Size = New System.Drawing.Size(552, 16)
        Me.tiPreferred.TabIndex = 42
        Me.tiPreferred.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'epPressure
        '
        Me.epPressure.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.epPressure.Animate = True
        Me.epPressure.AutoLayout = True
        Me.epPressure.ExpandedHeight = 65
        Me.epPressure.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.epPressure.Items.AddRange(New System.Windows.Forms.Control() {Me.tiPressure})
        Me.epPressure.Location = New System.Drawing.Point(12, 89)
        Me.epPressure.Name = "epPressure"
        Me.epPressure.TabIndex = 1
        Me.epPressure.TabStop = False
        Me.epPressure.Text = "Pressure Finish"
        Me.epPressure.TitleImage = CType(resources.GetObject("epPressure.TitleImage"), System.Drawing.Image)
        '
        'tiPressure
        '
        Me.tiPressure.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tiPressure.BackColor = System.Drawing.Color.Transparent
        Me.tiPressure.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tiPressure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tiPressure.Location = New System.Drawing.Point(12, 38)
        Me.tiPressure.Name = "tiPressure"
        Me.tiPressure.Size = New System.Drawing.Size(552, 16)
        Me.tiPressure.TabIndex = 42
        Me.tiPressure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'epFinishes
        '
        Me.epFinishes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.epFinishes.Animate = True
        Me.epFinishes.AutoLayout = True
        Me.epFinishes.ExpandedHeight = 2489
        Me.epFinishes.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.epFinishes.Items.AddRange(New System.Windows.Forms.Control() {Me.ListView1})
        Me.epFinishes.Location = New System.Drawing.Point(12, 166)
        Me.epFinishes.Name = "epFinishes"
        Me.epFinishes.TabIndex = 2
        Me.epFinishes.Text = "All Possible Finishes"
        Me.epFinishes.TitleImage = CType(resources.GetObject("epFinishes.TitleImage"), System.Drawing.Image)
        '
        'bottomSandDock
        '
        Me.bottomSandDock.Controls.Add(Me.dcDataBase)
        Me.bottomSandDock.Controls.Add(Me.dcMonthly)
        Me.bottomSandDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandDock.Guid = New System.Guid("5140f14b-1dd7-43cd-8c2f-2bdd2bef519e")
        Me.bottomSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Vertical, New TD.SandDock.LayoutSystemBase() {CType(New TD.SandDock.ControlLayoutSystem(754, 186, New TD.SandDock.DockControl() {Me.dcDataBase, Me.dcMonthly}, Me.dcDataBase), TD.SandDock.LayoutSystemBase)})
        Me.bottomSandDock.Location = New System.Drawing.Point(0, 324)
        Me.bottomSandDock.Manager = Me.SandDockManager1
        Me.bottomSandDock.Name = "bottomSandDock"
        Me.bottomSandDock.Size = New System.Drawing.Size(754, 190)
        Me.bottomSandDock.TabIndex = 40
        '
        'dcDataBase
        '
        Me.dcDataBase.Closable = False
        Me.dcDataBase.Controls.Add(Me.lvDatabase)
        Me.dcDataBase.Controls.Add(Me.ToolBar2)
        Me.dcDataBase.Floatable = False
        Me.dcDataBase.FloatingSize = New System.Drawing.Size(600, 250)
        Me.dcDataBase.Guid = New System.Guid("1f4155e0-7e25-4ebe-88c8-aeb3b1d014af")
        Me.dcDataBase.Location = New System.Drawing.Point(0, 29)
        Me.dcDataBase.Name = "dcDataBase"
        Me.dcDataBase.Size = New System.Drawing.Size(754, 138)
        Me.dcDataBase.TabImage = CType(resources.GetObject("dcDataBase.TabImage"), System.Drawing.Image)
        Me.dcDataBase.TabIndex = 1
        Me.dcDataBase.Text = "301 Database"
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
        Me.ToolBar2.Overflow = CType(2, TD.SandBar.ToolBarOverflow)
        Me.ToolBar2.Resizable = False
        Me.ToolBar2.Size = New System.Drawing.Size(754, 24)
        Me.ToolBar2.TabIndex = 43
        '
        'tbbDelete
        '
        Me.tbbDelete.BuddyMenu = Me.btnDelete
        Me.tbbDelete.Enabled = False
        Me.tbbDelete.ImageIndex = 2
        Me.tbbDelete.Text = "Delete"
        Me.tbbDelete.ToolTipText = "Delete selected database entries"
        '
        'tbbGridlines
        '
        Me.tbbGridlines.BeginGroup = True
        Me.tbbGridlines.BuddyMenu = Me.btnGridLines
        Me.tbbGridlines.Text = "Gridlines"
        Me.tbbGridlines.ToolTipText = "Display gridlines in the database window"
        '
        'tbbColumnorder
        '
        Me.tbbColumnorder.BuddyMenu = Me.btnColumnOrder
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
        Me.tbbStatistics.BuddyMenu = Me.cmAnalysis
        Me.tbbStatistics.ImageIndex = 7
        Me.tbbStatistics.Text = "Statistics"
        Me.tbbStatistics.ToolTipText = "See extended analysis of your 301 games"
        '
        'dcMonthly
        '
        Me.dcMonthly.Closable = False
        Me.dcMonthly.Controls.Add(Me.lvMonthly)
        Me.dcMonthly.Floatable = False
        Me.dcMonthly.FloatingSize = New System.Drawing.Size(300, 400)
        Me.dcMonthly.Guid = New System.Guid("1b5f3931-b570-44d8-a2de-7ce6173b7154")
        Me.dcMonthly.Location = New System.Drawing.Point(0, 29)
        Me.dcMonthly.Name = "dcMonthly"
        Me.dcMonthly.Size = New System.Drawing.Size(754, 138)
        Me.dcMonthly.TabImage = CType(resources.GetObject("dcMonthly.TabImage"), System.Drawing.Image)
        Me.dcMonthly.TabIndex = 1
        Me.dcMonthly.Text = "Monthly Averages"
        '
        'ToolBarContainer1
        '
        Me.ToolBarContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolBarContainer1.Guid = New System.Guid("6a0cedad-8d50-4f82-b9ad-e1293adb0b0b")
        Me.ToolBarContainer1.Location = New System.Drawing.Point(0, 42)
        Me.ToolBarContainer1.Manager = Me.SandBarManager1
        Me.ToolBarContainer1.Name = "ToolBarContainer1"
        Me.ToolBarContainer1.Size = New System.Drawing.Size(514, 0)
        Me.ToolBarContainer1.TabIndex = 44
        '
        'topSandDock
        '
        Me.topSandDock.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.topSandDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.topSandDock.Guid = New System.Guid("88bac90f-37bb-4f72-a4f8-3da12c872ac1")
        Me.topSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400)
        Me.topSandDock.Location = New System.Drawing.Point(0, 42)
        Me.topSandDock.Manager = Me.SandDockManager1
        Me.topSandDock.Name = "topSandDock"
        Me.topSandDock.Size = New System.Drawing.Size(754, 0)
        Me.topSandDock.TabIndex = 41
        '
        'frm301
        '
        Me.AccessibleName = "frm301"
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.ClientSize = New System.Drawing.Size(754, 514)
        Me.Controls.Add(Me.ToolBarContainer1)
        Me.Controls.Add(Me.leftSandDock)
        Me.Controls.Add(Me.rightSandDock)
        Me.Controls.Add(Me.bottomSandDock)
        Me.Controls.Add(Me.topSandDock)
        Me.Controls.Add(Me.leftSandBarDock)
        Me.Controls.Add(Me.rightSandBarDock)
        Me.Controls.Add(Me.bottomSandBarDock)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.topSandBarDock)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(300, 300)
        Me.Name = "frm301"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Single 301"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.Ds301History1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.topSandBarDock.ResumeLayout(False)
        CType(Me.DataView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsDartPro1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsMonth1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rightSandDock.ResumeLayout(False)
        Me.dcFinishes.ResumeLayout(False)
        CType(Me.tpFinishes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpFinishes.ResumeLayout(False)
        CType(Me.epPreferred, System.ComponentModel.ISupportInitialize).EndInit()
        Me.epPreferred.ResumeLayout(False)
        CType(Me.epPressure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.epPressure.ResumeLayout(False)
        CType(Me.epFinishes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.epFinishes.ResumeLayout(False)
        Me.bottomSandDock.ResumeLayout(False)
        Me.dcDataBase.ResumeLayout(False)
        Me.dcMonthly.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
