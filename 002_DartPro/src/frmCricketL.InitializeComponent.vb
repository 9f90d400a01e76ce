Partial Public Class frmCricketL
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCricketL))
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblHit1 = New System.Windows.Forms.Label
        Me.txtMPR1 = New System.Windows.Forms.TextBox
        Me.lvRounds1 = New System.Windows.Forms.ListView
        Me.chRound = New System.Windows.Forms.ColumnHeader
        Me.chHit = New System.Windows.Forms.ColumnHeader
        Me.chNumber = New System.Windows.Forms.ColumnHeader
        Me.lblExtraScore181 = New System.Windows.Forms.Label
        Me.lblExtraScore171 = New System.Windows.Forms.Label
        Me.lblExtraScoreB1 = New System.Windows.Forms.Label
        Me.lblExtraScore151 = New System.Windows.Forms.Label
        Me.lblExtraScore161 = New System.Windows.Forms.Label
        Me.lblExtraScore191 = New System.Windows.Forms.Label
        Me.pb2511 = New System.Windows.Forms.PictureBox
        Me.pb2521 = New System.Windows.Forms.PictureBox
        Me.pb2531 = New System.Windows.Forms.PictureBox
        Me.pb1511 = New System.Windows.Forms.PictureBox
        Me.pb1521 = New System.Windows.Forms.PictureBox
        Me.pb1531 = New System.Windows.Forms.PictureBox
        Me.pb1611 = New System.Windows.Forms.PictureBox
        Me.pb1621 = New System.Windows.Forms.PictureBox
        Me.pb1631 = New System.Windows.Forms.PictureBox
        Me.pb1711 = New System.Windows.Forms.PictureBox
        Me.pb1721 = New System.Windows.Forms.PictureBox
        Me.pb1731 = New System.Windows.Forms.PictureBox
        Me.pb1811 = New System.Windows.Forms.PictureBox
        Me.pb1821 = New System.Windows.Forms.PictureBox
        Me.pb1831 = New System.Windows.Forms.PictureBox
        Me.pb1911 = New System.Windows.Forms.PictureBox
        Me.pb1921 = New System.Windows.Forms.PictureBox
        Me.pb1931 = New System.Windows.Forms.PictureBox
        Me.txt191 = New System.Windows.Forms.TextBox
        Me.txt181 = New System.Windows.Forms.TextBox
        Me.txt171 = New System.Windows.Forms.TextBox
        Me.txt161 = New System.Windows.Forms.TextBox
        Me.txt151 = New System.Windows.Forms.TextBox
        Me.txt251 = New System.Windows.Forms.TextBox
        Me.txt201 = New System.Windows.Forms.TextBox
        Me.lbl191 = New System.Windows.Forms.Label
        Me.lblB1 = New System.Windows.Forms.Label
        Me.lbl151 = New System.Windows.Forms.Label
        Me.lbl161 = New System.Windows.Forms.Label
        Me.lbl171 = New System.Windows.Forms.Label
        Me.lbl181 = New System.Windows.Forms.Label
        Me.btn161 = New System.Windows.Forms.Button
        Me.btn151 = New System.Windows.Forms.Button
        Me.btn171 = New System.Windows.Forms.Button
        Me.btn181 = New System.Windows.Forms.Button
        Me.btn191 = New System.Windows.Forms.Button
        Me.btnB1 = New System.Windows.Forms.Button
        Me.pb2011 = New System.Windows.Forms.PictureBox
        Me.pb2021 = New System.Windows.Forms.PictureBox
        Me.pb2031 = New System.Windows.Forms.PictureBox
        Me.lbl201 = New System.Windows.Forms.Label
        Me.lblExtraScore201 = New System.Windows.Forms.Label
        Me.btn201 = New System.Windows.Forms.Button
        Me.lvRounds2 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.lblPlayer1 = New System.Windows.Forms.Label
        Me.lblPlayer2 = New System.Windows.Forms.Label
        Me.lblHit2 = New System.Windows.Forms.Label
        Me.txtMPR2 = New System.Windows.Forms.TextBox
        Me.btn202 = New System.Windows.Forms.Button
        Me.lblExtraScore182 = New System.Windows.Forms.Label
        Me.lblExtraScore172 = New System.Windows.Forms.Label
        Me.lblExtraScoreB2 = New System.Windows.Forms.Label
        Me.lblExtraScore152 = New System.Windows.Forms.Label
        Me.lblExtraScore162 = New System.Windows.Forms.Label
        Me.lblExtraScore192 = New System.Windows.Forms.Label
        Me.pb2512 = New System.Windows.Forms.PictureBox
        Me.pb2522 = New System.Windows.Forms.PictureBox
        Me.pb2532 = New System.Windows.Forms.PictureBox
        Me.pb1512 = New System.Windows.Forms.PictureBox
        Me.pb1522 = New System.Windows.Forms.PictureBox
        Me.pb1532 = New System.Windows.Forms.PictureBox
        Me.pb1612 = New System.Windows.Forms.PictureBox
        Me.pb1622 = New System.Windows.Forms.PictureBox
        Me.pb1632 = New System.Windows.Forms.PictureBox
        Me.pb1712 = New System.Windows.Forms.PictureBox
        Me.pb1722 = New System.Windows.Forms.PictureBox
        Me.pb1732 = New System.Windows.Forms.PictureBox
        Me.pb1812 = New System.Windows.Forms.PictureBox
        Me.pb1822 = New System.Windows.Forms.PictureBox
        Me.pb1832 = New System.Windows.Forms.PictureBox
        Me.pb1912 = New System.Windows.Forms.PictureBox
        Me.pb1922 = New System.Windows.Forms.PictureBox
        Me.pb1932 = New System.Windows.Forms.PictureBox
        Me.txt192 = New System.Windows.Forms.TextBox
        Me.lblExtraScore202 = New System.Windows.Forms.Label
        Me.txt182 = New System.Windows.Forms.TextBox
        Me.lbl202 = New System.Windows.Forms.Label
        Me.txt172 = New System.Windows.Forms.TextBox
        Me.pb2032 = New System.Windows.Forms.PictureBox
        Me.txt162 = New System.Windows.Forms.TextBox
        Me.pb2022 = New System.Windows.Forms.PictureBox
        Me.txt152 = New System.Windows.Forms.TextBox
        Me.pb2012 = New System.Windows.Forms.PictureBox
        Me.txt252 = New System.Windows.Forms.TextBox
        Me.btnB2 = New System.Windows.Forms.Button
        Me.txt202 = New System.Windows.Forms.TextBox
        Me.btn192 = New System.Windows.Forms.Button
        Me.lbl192 = New System.Windows.Forms.Label
        Me.lblB2 = New System.Windows.Forms.Label
        Me.lbl152 = New System.Windows.Forms.Label
        Me.lbl162 = New System.Windows.Forms.Label
        Me.lbl172 = New System.Windows.Forms.Label
        Me.lbl182 = New System.Windows.Forms.Label
        Me.btn162 = New System.Windows.Forms.Button
        Me.btn152 = New System.Windows.Forms.Button
        Me.btn172 = New System.Windows.Forms.Button
        Me.btn182 = New System.Windows.Forms.Button
        Me.lblTotalPoints1 = New System.Windows.Forms.Label
        Me.lblTotalPoints2 = New System.Windows.Forms.Label
        Me.btnNewGame = New System.Windows.Forms.Button
        Me.txtPlayer1Legs = New System.Windows.Forms.TextBox
        Me.lblLegs1 = New System.Windows.Forms.Label
        Me.txtTotalPoints1 = New GarnoLio.LCD
        Me.lblLegs2 = New System.Windows.Forms.Label
        Me.txtPlayer2Legs = New System.Windows.Forms.TextBox
        Me.txtTotalPoints2 = New GarnoLio.LCD
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.epFilter = New XPExplorerBar.Expando
        Me.txtFilter = New System.Windows.Forms.TextBox
        Me.lblPlaying = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblThrow1 = New System.Windows.Forms.Label
        Me.pbPlayer1 = New System.Windows.Forms.PictureBox
        Me.lblThrow2 = New System.Windows.Forms.Label
        Me.pbPlayer2 = New System.Windows.Forms.PictureBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.SandDockManager1 = New TD.SandDock.SandDockManager
        Me.leftSandDock = New TD.SandDock.DockContainer
        Me.dcDatabase = New TD.SandDock.DockControl
        Me.tpDatabase = New XPExplorerBar.TaskPane
        Me.epDatabase = New XPExplorerBar.Expando
        Me.lvDatabase = New System.Windows.Forms.ListView
        Me.chDate = New System.Windows.Forms.ColumnHeader
        Me.chTime = New System.Windows.Forms.ColumnHeader
        Me.chWinner = New System.Windows.Forms.ColumnHeader
        Me.chPlayer1 = New System.Windows.Forms.ColumnHeader
        Me.chMPR1 = New System.Windows.Forms.ColumnHeader
        Me.chBestLeg1 = New System.Windows.Forms.ColumnHeader
        Me.chPlayer2 = New System.Windows.Forms.ColumnHeader
        Me.chMPR2 = New System.Windows.Forms.ColumnHeader
        Me.chBestLeg2 = New System.Windows.Forms.ColumnHeader
        Me.chLegsPlayed = New System.Windows.Forms.ColumnHeader
        Me.rightSandDock = New TD.SandDock.DockContainer
        Me.bottomSandDock = New TD.SandDock.DockContainer
        Me.topSandDock = New TD.SandDock.DockContainer
        Me.OleDbDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.DsLCricket1 = New DartPro.DsLCricket
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDiscard = New System.Windows.Forms.Button
        Me.SandBarManager1 = New TD.SandBar.SandBarManager
        Me.leftSandBarDock = New TD.SandBar.ToolBarContainer
        Me.rightSandBarDock = New TD.SandBar.ToolBarContainer
        Me.bottomSandBarDock = New TD.SandBar.ToolBarContainer
        Me.topSandBarDock = New TD.SandBar.ToolBarContainer
        Me.MenuBar1 = New TD.SandBar.MenuBar
        Me.MenuBarItem1 = New TD.SandBar.MenuBarItem
        Me.MenuBarItem2 = New TD.SandBar.MenuBarItem
        Me.MenuBarItem3 = New TD.SandBar.MenuBarItem
        Me.MenuBarItem4 = New TD.SandBar.MenuBarItem
        Me.MenuBarItem5 = New TD.SandBar.MenuBarItem
        Me.ctmDataBase = New TD.SandBar.ContextMenuBarItem
        Me.cmEdit = New TD.SandBar.MenuButtonItem
        Me.cmDelete = New TD.SandBar.MenuButtonItem
        Me.cmView = New TD.SandBar.MenuButtonItem
        Me.cmGridLines = New TD.SandBar.MenuButtonItem
        Me.cmColumnOrder = New TD.SandBar.MenuButtonItem
        Me.cmExport = New TD.SandBar.MenuButtonItem
        Me.cmHTML = New TD.SandBar.MenuButtonItem
        Me.cmExcel = New TD.SandBar.MenuButtonItem
        Me.cmChart = New TD.SandBar.MenuButtonItem
        Me.ToolBar1 = New TD.SandBar.ToolBar
        Me.ToolBar2 = New TD.SandBar.ToolBar
        Me.tbbDelete = New TD.SandBar.ButtonItem
        Me.tbbGridlines = New TD.SandBar.ButtonItem
        Me.tbbColumnorder = New TD.SandBar.ButtonItem
        Me.tbbHTML = New TD.SandBar.ButtonItem
        Me.tbbExcel = New TD.SandBar.ButtonItem
        Me.tbbChart = New TD.SandBar.ButtonItem
        CType(Me.epFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.epFilter.SuspendLayout()
        Me.dcDatabase.SuspendLayout()
        CType(Me.tpDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpDatabase.SuspendLayout()
        CType(Me.epDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.epDatabase.SuspendLayout()
        Me.bottomSandDock.SuspendLayout()
        CType(Me.DsLCricket1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.topSandBarDock.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSubmit
        '
        Me.btnSubmit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnSubmit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSubmit.Location = New System.Drawing.Point(359, 388)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.TabIndex = 105
        Me.btnSubmit.Text = "Submit"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(301, 416)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 104
        Me.btnCancel.Text = "Cancel"
        '
        'lblHit1
        '
        Me.lblHit1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblHit1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblHit1.Location = New System.Drawing.Point(301, 38)
        Me.lblHit1.Name = "lblHit1"
        Me.lblHit1.Size = New System.Drawing.Size(191, 21)
        Me.lblHit1.TabIndex = 129
        Me.lblHit1.Text = "Hits per Round"
        Me.lblHit1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMPR1
        '
        Me.txtMPR1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtMPR1.BackColor = System.Drawing.Color.White
        Me.txtMPR1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtMPR1.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txtMPR1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtMPR1.Location = New System.Drawing.Point(220, 90)
        Me.txtMPR1.MaxLength = 10
        Me.txtMPR1.Name = "txtMPR1"
        Me.txtMPR1.ReadOnly = True
        Me.txtMPR1.Size = New System.Drawing.Size(75, 26)
        Me.txtMPR1.TabIndex = 128
        Me.txtMPR1.Text = "0.00"
        Me.txtMPR1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMPR1, "Marks Per Round")
        '
        'lvRounds1
        '
        Me.lvRounds1.AllowColumnReorder = True
        Me.lvRounds1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lvRounds1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chRound, Me.chHit, Me.chNumber})
        Me.lvRounds1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lvRounds1.Location = New System.Drawing.Point(301, 64)
        Me.lvRounds1.Name = "lvRounds1"
        Me.lvRounds1.Size = New System.Drawing.Size(191, 144)
        Me.lvRounds1.TabIndex = 127
        Me.lvRounds1.View = System.Windows.Forms.View.Details
        '
        'chRound
        '
        Me.chRound.Text = "Round"
        Me.chRound.Width = 47
        '
        'chHit
        '
        Me.chHit.Text = "Hit"
        Me.chHit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chHit.Width = 28
        '
        'chNumber
        '
        Me.chNumber.Text = "Numbers Hit"
        Me.chNumber.Width = 77
        '
        'lblExtraScore181
        '
        Me.lblExtraScore181.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScore181.Location = New System.Drawing.Point(220, 215)
        Me.lblExtraScore181.Name = "lblExtraScore181"
        Me.lblExtraScore181.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScore181.TabIndex = 181
        Me.lblExtraScore181.Text = "Extra Points"
        Me.lblExtraScore181.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExtraScore171
        '
        Me.lblExtraScore171.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScore171.Location = New System.Drawing.Point(220, 261)
        Me.lblExtraScore171.Name = "lblExtraScore171"
        Me.lblExtraScore171.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScore171.TabIndex = 180
        Me.lblExtraScore171.Text = "Extra Points"
        Me.lblExtraScore171.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExtraScoreB1
        '
        Me.lblExtraScoreB1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScoreB1.Location = New System.Drawing.Point(220, 399)
        Me.lblExtraScoreB1.Name = "lblExtraScoreB1"
        Me.lblExtraScoreB1.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScoreB1.TabIndex = 179
        Me.lblExtraScoreB1.Text = "Extra Points"
        Me.lblExtraScoreB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExtraScore151
        '
        Me.lblExtraScore151.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScore151.Location = New System.Drawing.Point(220, 353)
        Me.lblExtraScore151.Name = "lblExtraScore151"
        Me.lblExtraScore151.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScore151.TabIndex = 178
        Me.lblExtraScore151.Text = "Extra Points"
        Me.lblExtraScore151.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExtraScore161
        '
        Me.lblExtraScore161.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScore161.Location = New System.Drawing.Point(220, 307)
        Me.lblExtraScore161.Name = "lblExtraScore161"
        Me.lblExtraScore161.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScore161.TabIndex = 177
        Me.lblExtraScore161.Text = "Extra Points"
        Me.lblExtraScore161.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExtraScore191
        '
        Me.lblExtraScore191.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScore191.Location = New System.Drawing.Point(220, 169)
        Me.lblExtraScore191.Name = "lblExtraScore191"
        Me.lblExtraScore191.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScore191.TabIndex = 176
        Me.lblExtraScore191.Text = "Extra Points"
        Me.lblExtraScore191.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pb2511
        '
        Me.pb2511.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb2511.Location = New System.Drawing.Point(82, 399)
        Me.pb2511.Name = "pb2511"
        Me.pb2511.Size = New System.Drawing.Size(40, 40)
        Me.pb2511.TabIndex = 160
        Me.pb2511.TabStop = False
        '
        'pb2521
        '
        Me.pb2521.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb2521.Location = New System.Drawing.Point(128, 399)
        Me.pb2521.Name = "pb2521"
        Me.pb2521.Size = New System.Drawing.Size(40, 40)
        Me.pb2521.TabIndex = 159
        Me.pb2521.TabStop = False
        '
        'pb2531
        '
        Me.pb2531.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb2531.Location = New System.Drawing.Point(174, 399)
        Me.pb2531.Name = "pb2531"
        Me.pb2531.Size = New System.Drawing.Size(40, 40)
        Me.pb2531.TabIndex = 158
        Me.pb2531.TabStop = False
        '
        'pb1511
        '
        Me.pb1511.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1511.Location = New System.Drawing.Point(82, 353)
        Me.pb1511.Name = "pb1511"
        Me.pb1511.Size = New System.Drawing.Size(40, 40)
        Me.pb1511.TabIndex = 157
        Me.pb1511.TabStop = False
        '
        'pb1521
        '
        Me.pb1521.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1521.Location = New System.Drawing.Point(128, 353)
        Me.pb1521.Name = "pb1521"
        Me.pb1521.Size = New System.Drawing.Size(40, 40)
        Me.pb1521.TabIndex = 156
        Me.pb1521.TabStop = False
        '
        'pb1531
        '
        Me.pb1531.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1531.Location = New System.Drawing.Point(174, 353)
        Me.pb1531.Name = "pb1531"
        Me.pb1531.Size = New System.Drawing.Size(40, 40)
        Me.pb1531.TabIndex = 155
        Me.pb1531.TabStop = False
        '
        'pb1611
        '
        Me.pb1611.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1611.Location = New System.Drawing.Point(82, 307)
        Me.pb1611.Name = "pb1611"
        Me.pb1611.Size = New System.Drawing.Size(40, 40)
        Me.pb1611.TabIndex = 154
        Me.pb1611.TabStop = False
        '
        'pb1621
        '
        Me.pb1621.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1621.Location = New System.Drawing.Point(128, 307)
        Me.pb1621.Name = "pb1621"
        Me.pb1621.Size = New System.Drawing.Size(40, 40)
        Me.pb1621.TabIndex = 153
        Me.pb1621.TabStop = False
        '
        'pb1631
        '
        Me.pb1631.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1631.Location = New System.Drawing.Point(174, 307)
        Me.pb1631.Name = "pb1631"
        Me.pb1631.Size = New System.Drawing.Size(40, 40)
        Me.pb1631.TabIndex = 152
        Me.pb1631.TabStop = False
        '
        'pb1711
        '
        Me.pb1711.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1711.Location = New System.Drawing.Point(82, 261)
        Me.pb1711.Name = "pb1711"
        Me.pb1711.Size = New System.Drawing.Size(40, 40)
        Me.pb1711.TabIndex = 151
        Me.pb1711.TabStop = False
        '
        'pb1721
        '
        Me.pb1721.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1721.Location = New System.Drawing.Point(128, 261)
        Me.pb1721.Name = "pb1721"
        Me.pb1721.Size = New System.Drawing.Size(40, 40)
        Me.pb1721.TabIndex = 150
        Me.pb1721.TabStop = False
        '
        'pb1731
        '
        Me.pb1731.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1731.Location = New System.Drawing.Point(174, 261)
        Me.pb1731.Name = "pb1731"
        Me.pb1731.Size = New System.Drawing.Size(40, 40)
        Me.pb1731.TabIndex = 149
        Me.pb1731.TabStop = False
        '
        'pb1811
        '
        Me.pb1811.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1811.Location = New System.Drawing.Point(82, 215)
        Me.pb1811.Name = "pb1811"
        Me.pb1811.Size = New System.Drawing.Size(40, 40)
        Me.pb1811.TabIndex = 148
        Me.pb1811.TabStop = False
        '
        'pb1821
        '
        Me.pb1821.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1821.Location = New System.Drawing.Point(128, 215)
        Me.pb1821.Name = "pb1821"
        Me.pb1821.Size = New System.Drawing.Size(40, 40)
        Me.pb1821.TabIndex = 147
        Me.pb1821.TabStop = False
        '
        'pb1831
        '
        Me.pb1831.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1831.Location = New System.Drawing.Point(174, 215)
        Me.pb1831.Name = "pb1831"
        Me.pb1831.Size = New System.Drawing.Size(40, 40)
        Me.pb1831.TabIndex = 146
        Me.pb1831.TabStop = False
        '
        'pb1911
        '
        Me.pb1911.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1911.Location = New System.Drawing.Point(82, 169)
        Me.pb1911.Name = "pb1911"
        Me.pb1911.Size = New System.Drawing.Size(40, 40)
        Me.pb1911.TabIndex = 145
        Me.pb1911.TabStop = False
        '
        'pb1921
        '
        Me.pb1921.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1921.Location = New System.Drawing.Point(128, 169)
        Me.pb1921.Name = "pb1921"
        Me.pb1921.Size = New System.Drawing.Size(40, 40)
        Me.pb1921.TabIndex = 144
        Me.pb1921.TabStop = False
        '
        'pb1931
        '
        Me.pb1931.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1931.Location = New System.Drawing.Point(174, 169)
        Me.pb1931.Name = "pb1931"
        Me.pb1931.Size = New System.Drawing.Size(40, 40)
        Me.pb1931.TabIndex = 143
        Me.pb1931.TabStop = False
        '
        'txt191
        '
        Me.txt191.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt191.BackColor = System.Drawing.SystemColors.Window
        Me.txt191.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt191.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt191.Location = New System.Drawing.Point(220, 189)
        Me.txt191.MaxLength = 3
        Me.txt191.Name = "txt191"
        Me.txt191.ReadOnly = True
        Me.txt191.Size = New System.Drawing.Size(75, 20)
        Me.txt191.TabIndex = 170
        Me.txt191.Text = "0"
        Me.txt191.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt181
        '
        Me.txt181.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt181.BackColor = System.Drawing.SystemColors.Window
        Me.txt181.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt181.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt181.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt181.Location = New System.Drawing.Point(220, 235)
        Me.txt181.MaxLength = 3
        Me.txt181.Name = "txt181"
        Me.txt181.ReadOnly = True
        Me.txt181.Size = New System.Drawing.Size(75, 20)
        Me.txt181.TabIndex = 169
        Me.txt181.Text = "0"
        Me.txt181.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt171
        '
        Me.txt171.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt171.BackColor = System.Drawing.SystemColors.Window
        Me.txt171.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt171.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt171.Location = New System.Drawing.Point(220, 281)
        Me.txt171.MaxLength = 3
        Me.txt171.Name = "txt171"
        Me.txt171.ReadOnly = True
        Me.txt171.Size = New System.Drawing.Size(75, 20)
        Me.txt171.TabIndex = 168
        Me.txt171.Text = "0"
        Me.txt171.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt161
        '
        Me.txt161.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt161.BackColor = System.Drawing.SystemColors.Window
        Me.txt161.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt161.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt161.Location = New System.Drawing.Point(220, 327)
        Me.txt161.MaxLength = 3
        Me.txt161.Name = "txt161"
        Me.txt161.ReadOnly = True
        Me.txt161.Size = New System.Drawing.Size(75, 20)
        Me.txt161.TabIndex = 171
        Me.txt161.Text = "0"
        Me.txt161.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt151
        '
        Me.txt151.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt151.BackColor = System.Drawing.SystemColors.Window
        Me.txt151.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt151.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt151.Location = New System.Drawing.Point(220, 373)
        Me.txt151.MaxLength = 3
        Me.txt151.Name = "txt151"
        Me.txt151.ReadOnly = True
        Me.txt151.Size = New System.Drawing.Size(75, 20)
        Me.txt151.TabIndex = 174
        Me.txt151.Text = "0"
        Me.txt151.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt251
        '
        Me.txt251.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt251.BackColor = System.Drawing.SystemColors.Window
        Me.txt251.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt251.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt251.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt251.Location = New System.Drawing.Point(220, 419)
        Me.txt251.MaxLength = 3
        Me.txt251.Name = "txt251"
        Me.txt251.ReadOnly = True
        Me.txt251.Size = New System.Drawing.Size(75, 20)
        Me.txt251.TabIndex = 173
        Me.txt251.Text = "0"
        Me.txt251.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt201
        '
        Me.txt201.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt201.BackColor = System.Drawing.SystemColors.Window
        Me.txt201.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt201.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt201.Location = New System.Drawing.Point(220, 143)
        Me.txt201.MaxLength = 3
        Me.txt201.Name = "txt201"
        Me.txt201.ReadOnly = True
        Me.txt201.Size = New System.Drawing.Size(75, 20)
        Me.txt201.TabIndex = 172
        Me.txt201.Text = "0"
        Me.txt201.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl191
        '
        Me.lbl191.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl191.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl191.Font = New System.Drawing.Font("Times New Roman", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl191.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lbl191.Location = New System.Drawing.Point(13, 169)
        Me.lbl191.Name = "lbl191"
        Me.lbl191.Size = New System.Drawing.Size(63, 45)
        Me.lbl191.TabIndex = 162
        Me.lbl191.Text = "19"
        Me.lbl191.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblB1
        '
        Me.lblB1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblB1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblB1.Font = New System.Drawing.Font("Times New Roman", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblB1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lblB1.Location = New System.Drawing.Point(13, 399)
        Me.lblB1.Name = "lblB1"
        Me.lblB1.Size = New System.Drawing.Size(63, 45)
        Me.lblB1.TabIndex = 167
        Me.lblB1.Text = "B"
        Me.lblB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl151
        '
        Me.lbl151.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl151.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl151.Font = New System.Drawing.Font("Times New Roman", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl151.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lbl151.Location = New System.Drawing.Point(13, 353)
        Me.lbl151.Name = "lbl151"
        Me.lbl151.Size = New System.Drawing.Size(63, 45)
        Me.lbl151.TabIndex = 166
        Me.lbl151.Text = "15"
        Me.lbl151.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl161
        '
        Me.lbl161.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl161.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl161.Font = New System.Drawing.Font("Times New Roman", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl161.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lbl161.Location = New System.Drawing.Point(13, 307)
        Me.lbl161.Name = "lbl161"
        Me.lbl161.Size = New System.Drawing.Size(63, 45)
        Me.lbl161.TabIndex = 165
        Me.lbl161.Text = "16"
        Me.lbl161.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl171
        '
        Me.lbl171.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl171.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl171.Font = New System.Drawing.Font("Times New Roman", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl171.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lbl171.Location = New System.Drawing.Point(13, 261)
        Me.lbl171.Name = "lbl171"
        Me.lbl171.Size = New System.Drawing.Size(63, 45)
        Me.lbl171.TabIndex = 164
        Me.lbl171.Text = "17"
        Me.lbl171.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl181
        '
        Me.lbl181.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl181.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl181.Font = New System.Drawing.Font("Times New Roman", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl181.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lbl181.Location = New System.Drawing.Point(13, 215)
        Me.lbl181.Name = "lbl181"
        Me.lbl181.Size = New System.Drawing.Size(63, 45)
        Me.lbl181.TabIndex = 163
        Me.lbl181.Text = "18"
        Me.lbl181.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn161
        '
        Me.btn161.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn161.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn161.Location = New System.Drawing.Point(39, 318)
        Me.btn161.Name = "btn161"
        Me.btn161.Size = New System.Drawing.Size(20, 20)
        Me.btn161.TabIndex = 137
        Me.btn161.Text = "16"
        '
        'btn151
        '
        Me.btn151.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn151.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn151.Location = New System.Drawing.Point(39, 363)
        Me.btn151.Name = "btn151"
        Me.btn151.Size = New System.Drawing.Size(20, 20)
        Me.btn151.TabIndex = 138
        Me.btn151.Text = "15"
        '
        'btn171
        '
        Me.btn171.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn171.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn171.Location = New System.Drawing.Point(39, 276)
        Me.btn171.Name = "btn171"
        Me.btn171.Size = New System.Drawing.Size(20, 20)
        Me.btn171.TabIndex = 136
        Me.btn171.Text = "17"
        '
        'btn181
        '
        Me.btn181.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn181.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn181.Location = New System.Drawing.Point(39, 224)
        Me.btn181.Name = "btn181"
        Me.btn181.Size = New System.Drawing.Size(20, 20)
        Me.btn181.TabIndex = 135
        Me.btn181.Text = "18"
        '
        'btn191
        '
        Me.btn191.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn191.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn191.Location = New System.Drawing.Point(39, 177)
        Me.btn191.Name = "btn191"
        Me.btn191.Size = New System.Drawing.Size(20, 20)
        Me.btn191.TabIndex = 134
        Me.btn191.Text = "19"
        '
        'btnB1
        '
        Me.btnB1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnB1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnB1.Location = New System.Drawing.Point(39, 409)
        Me.btnB1.Name = "btnB1"
        Me.btnB1.Size = New System.Drawing.Size(20, 20)
        Me.btnB1.TabIndex = 139
        Me.btnB1.Text = "B"
        '
        'pb2011
        '
        Me.pb2011.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb2011.Location = New System.Drawing.Point(82, 123)
        Me.pb2011.Name = "pb2011"
        Me.pb2011.Size = New System.Drawing.Size(40, 40)
        Me.pb2011.TabIndex = 141
        Me.pb2011.TabStop = False
        '
        'pb2021
        '
        Me.pb2021.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb2021.Location = New System.Drawing.Point(128, 123)
        Me.pb2021.Name = "pb2021"
        Me.pb2021.Size = New System.Drawing.Size(40, 40)
        Me.pb2021.TabIndex = 142
        Me.pb2021.TabStop = False
        '
        'pb2031
        '
        Me.pb2031.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb2031.Location = New System.Drawing.Point(174, 123)
        Me.pb2031.Name = "pb2031"
        Me.pb2031.Size = New System.Drawing.Size(40, 40)
        Me.pb2031.TabIndex = 140
        Me.pb2031.TabStop = False
        '
        'lbl201
        '
        Me.lbl201.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl201.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl201.Font = New System.Drawing.Font("Times New Roman", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl201.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lbl201.Location = New System.Drawing.Point(13, 123)
        Me.lbl201.Name = "lbl201"
        Me.lbl201.Size = New System.Drawing.Size(63, 45)
        Me.lbl201.TabIndex = 161
        Me.lbl201.Text = "20"
        Me.lbl201.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExtraScore201
        '
        Me.lblExtraScore201.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScore201.Location = New System.Drawing.Point(220, 123)
        Me.lblExtraScore201.Name = "lblExtraScore201"
        Me.lblExtraScore201.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScore201.TabIndex = 175
        Me.lblExtraScore201.Text = "Extra Points"
        Me.lblExtraScore201.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn201
        '
        Me.btn201.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn201.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn201.Location = New System.Drawing.Point(39, 134)
        Me.btn201.Name = "btn201"
        Me.btn201.Size = New System.Drawing.Size(20, 20)
        Me.btn201.TabIndex = 133
        Me.btn201.Text = "20"
        '
        'lvRounds2
        '
        Me.lvRounds2.AllowColumnReorder = True
        Me.lvRounds2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lvRounds2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvRounds2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lvRounds2.Location = New System.Drawing.Point(301, 239)
        Me.lvRounds2.Name = "lvRounds2"
        Me.lvRounds2.Size = New System.Drawing.Size(191, 144)
        Me.lvRounds2.TabIndex = 127
        Me.lvRounds2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Round"
        Me.ColumnHeader1.Width = 47
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Hit"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 28
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Numbers Hit"
        Me.ColumnHeader3.Width = 77
        '
        'lblPlayer1
        '
        Me.lblPlayer1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPlayer1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblPlayer1.Location = New System.Drawing.Point(82, 12)
        Me.lblPlayer1.Name = "lblPlayer1"
        Me.lblPlayer1.Size = New System.Drawing.Size(132, 21)
        Me.lblPlayer1.TabIndex = 129
        Me.lblPlayer1.Text = "Player 1"
        Me.lblPlayer1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPlayer2
        '
        Me.lblPlayer2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPlayer2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblPlayer2.Location = New System.Drawing.Point(567, 12)
        Me.lblPlayer2.Name = "lblPlayer2"
        Me.lblPlayer2.Size = New System.Drawing.Size(132, 21)
        Me.lblPlayer2.TabIndex = 129
        Me.lblPlayer2.Text = "Player 2"
        Me.lblPlayer2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHit2
        '
        Me.lblHit2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblHit2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblHit2.Location = New System.Drawing.Point(301, 213)
        Me.lblHit2.Name = "lblHit2"
        Me.lblHit2.Size = New System.Drawing.Size(191, 21)
        Me.lblHit2.TabIndex = 129
        Me.lblHit2.Text = "Hits per Round"
        Me.lblHit2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMPR2
        '
        Me.txtMPR2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtMPR2.BackColor = System.Drawing.Color.White
        Me.txtMPR2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtMPR2.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txtMPR2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtMPR2.Location = New System.Drawing.Point(705, 90)
        Me.txtMPR2.MaxLength = 10
        Me.txtMPR2.Name = "txtMPR2"
        Me.txtMPR2.ReadOnly = True
        Me.txtMPR2.Size = New System.Drawing.Size(75, 26)
        Me.txtMPR2.TabIndex = 128
        Me.txtMPR2.Text = "0.00"
        Me.txtMPR2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMPR2, "Marks Per Round")
        '
        'btn202
        '
        Me.btn202.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn202.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn202.Location = New System.Drawing.Point(522, 132)
        Me.btn202.Name = "btn202"
        Me.btn202.Size = New System.Drawing.Size(20, 20)
        Me.btn202.TabIndex = 133
        Me.btn202.Text = "20"
        '
        'lblExtraScore182
        '
        Me.lblExtraScore182.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScore182.Location = New System.Drawing.Point(705, 215)
        Me.lblExtraScore182.Name = "lblExtraScore182"
        Me.lblExtraScore182.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScore182.TabIndex = 181
        Me.lblExtraScore182.Text = "Extra Points"
        Me.lblExtraScore182.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExtraScore172
        '
        Me.lblExtraScore172.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScore172.Location = New System.Drawing.Point(705, 261)
        Me.lblExtraScore172.Name = "lblExtraScore172"
        Me.lblExtraScore172.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScore172.TabIndex = 180
        Me.lblExtraScore172.Text = "Extra Points"
        Me.lblExtraScore172.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExtraScoreB2
        '
        Me.lblExtraScoreB2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScoreB2.Location = New System.Drawing.Point(705, 399)
        Me.lblExtraScoreB2.Name = "lblExtraScoreB2"
        Me.lblExtraScoreB2.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScoreB2.TabIndex = 179
        Me.lblExtraScoreB2.Text = "Extra Points"
        Me.lblExtraScoreB2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExtraScore152
        '
        Me.lblExtraScore152.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScore152.Location = New System.Drawing.Point(705, 353)
        Me.lblExtraScore152.Name = "lblExtraScore152"
        Me.lblExtraScore152.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScore152.TabIndex = 178
        Me.lblExtraScore152.Text = "Extra Points"
        Me.lblExtraScore152.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExtraScore162
        '
        Me.lblExtraScore162.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScore162.Location = New System.Drawing.Point(705, 307)
        Me.lblExtraScore162.Name = "lblExtraScore162"
        Me.lblExtraScore162.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScore162.TabIndex = 177
        Me.lblExtraScore162.Text = "Extra Points"
        Me.lblExtraScore162.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExtraScore192
        '
        Me.lblExtraScore192.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScore192.Location = New System.Drawing.Point(705, 169)
        Me.lblExtraScore192.Name = "lblExtraScore192"
        Me.lblExtraScore192.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScore192.TabIndex = 176
        Me.lblExtraScore192.Text = "Extra Points"
        Me.lblExtraScore192.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pb2512
        '
        Me.pb2512.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb2512.Location = New System.Drawing.Point(567, 399)
        Me.pb2512.Name = "pb2512"
        Me.pb2512.Size = New System.Drawing.Size(40, 40)
        Me.pb2512.TabIndex = 160
        Me.pb2512.TabStop = False
        '
        'pb2522
        '
        Me.pb2522.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb2522.Location = New System.Drawing.Point(613, 399)
        Me.pb2522.Name = "pb2522"
        Me.pb2522.Size = New System.Drawing.Size(40, 40)
        Me.pb2522.TabIndex = 159
        Me.pb2522.TabStop = False
        '
        'pb2532
        '
        Me.pb2532.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb2532.Location = New System.Drawing.Point(659, 399)
        Me.pb2532.Name = "pb2532"
        Me.pb2532.Size = New System.Drawing.Size(40, 40)
        Me.pb2532.TabIndex = 158
        Me.pb2532.TabStop = False
        '
        'pb1512
        '
        Me.pb1512.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1512.Location = New System.Drawing.Point(567, 353)
        Me.pb1512.Name = "pb1512"
        Me.pb1512.Size = New System.Drawing.Size(40, 40)
        Me.pb1512.TabIndex = 157
        Me.pb1512.TabStop = False
        '
        'pb1522
        '
        Me.pb1522.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1522.Location = New System.Drawing.Point(613, 353)
        Me.pb1522.Name = "pb1522"
        Me.pb1522.Size = New System.Drawing.Size(40, 40)
        Me.pb1522.TabIndex = 156
        Me.pb1522.TabStop = False
        '
        'pb1532
        '
        Me.pb1532.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1532.Location = New System.Drawing.Point(659, 353)
        Me.pb1532.Name = "pb1532"
        Me.pb1532.Size = New System.Drawing.Size(40, 40)
        Me.pb1532.TabIndex = 155
        Me.pb1532.TabStop = False
        '
        'pb1612
        '
        Me.pb1612.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1612.Location = New System.Drawing.Point(567, 307)
        Me.pb1612.Name = "pb1612"
        Me.pb1612.Size = New System.Drawing.Size(40, 40)
        Me.pb1612.TabIndex = 154
        Me.pb1612.TabStop = False
        '
        'pb1622
        '
        Me.pb1622.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1622.Location = New System.Drawing.Point(613, 307)
        Me.pb1622.Name = "pb1622"
        Me.pb1622.Size = New System.Drawing.Size(40, 40)
        Me.pb1622.TabIndex = 153
        Me.pb1622.TabStop = False
        '
        'pb1632
        '
        Me.pb1632.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1632.Location = New System.Drawing.Point(659, 307)
        Me.pb1632.Name = "pb1632"
        Me.pb1632.Size = New System.Drawing.Size(40, 40)
        Me.pb1632.TabIndex = 152
        Me.pb1632.TabStop = False
        '
        'pb1712
        '
        Me.pb1712.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1712.Location = New System.Drawing.Point(567, 261)
        Me.pb1712.Name = "pb1712"
        Me.pb1712.Size = New System.Drawing.Size(40, 40)
        Me.pb1712.TabIndex = 151
        Me.pb1712.TabStop = False
        '
        'pb1722
        '
        Me.pb1722.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1722.Location = New System.Drawing.Point(613, 261)
        Me.pb1722.Name = "pb1722"
        Me.pb1722.Size = New System.Drawing.Size(40, 40)
        Me.pb1722.TabIndex = 150
        Me.pb1722.TabStop = False
        '
        'pb1732
        '
        Me.pb1732.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1732.Location = New System.Drawing.Point(659, 261)
        Me.pb1732.Name = "pb1732"
        Me.pb1732.Size = New System.Drawing.Size(40, 40)
        Me.pb1732.TabIndex = 149
        Me.pb1732.TabStop = False
        '
        'pb1812
        '
        Me.pb1812.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1812.Location = New System.Drawing.Point(567, 215)
        Me.pb1812.Name = "pb1812"
        Me.pb1812.Size = New System.Drawing.Size(40, 40)
        Me.pb1812.TabIndex = 148
        Me.pb1812.TabStop = False
        '
        'pb1822
        '
        Me.pb1822.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1822.Location = New System.Drawing.Point(613, 215)
        Me.pb1822.Name = "pb1822"
        Me.pb1822.Size = New System.Drawing.Size(40, 40)
        Me.pb1822.TabIndex = 147
        Me.pb1822.TabStop = False
        '
        'pb1832
        '
        Me.pb1832.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1832.Location = New System.Drawing.Point(659, 215)
        Me.pb1832.Name = "pb1832"
        Me.pb1832.Size = New System.Drawing.Size(40, 40)
        Me.pb1832.TabIndex = 146
        Me.pb1832.TabStop = False
        '
        'pb1912
        '
        Me.pb1912.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1912.Location = New System.Drawing.Point(567, 169)
        Me.pb1912.Name = "pb1912"
        Me.pb1912.Size = New System.Drawing.Size(40, 40)
        Me.pb1912.TabIndex = 145
        Me.pb1912.TabStop = False
        '
        'pb1922
        '
        Me.pb1922.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1922.Location = New System.Drawing.Point(613, 169)
        Me.pb1922.Name = "pb1922"
        Me.pb1922.Size = New System.Drawing.Size(40, 40)
        Me.pb1922.TabIndex = 144
        Me.pb1922.TabStop = False
        '
        'pb1932
        '
        Me.pb1932.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb1932.Location = New System.Drawing.Point(659, 169)
        Me.pb1932.Name = "pb1932"
        Me.pb1932.Size = New System.Drawing.Size(40, 40)
        Me.pb1932.TabIndex = 143
        Me.pb1932.TabStop = False
        '
        'txt192
        '
        Me.txt192.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt192.BackColor = System.Drawing.SystemColors.Window
        Me.txt192.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt192.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt192.Location = New System.Drawing.Point(705, 189)
        Me.txt192.MaxLength = 3
        Me.txt192.Name = "txt192"
        Me.txt192.ReadOnly = True
        Me.txt192.Size = New System.Drawing.Size(75, 20)
        Me.txt192.TabIndex = 170
        Me.txt192.Text = "0"
        Me.txt192.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblExtraScore202
        '
        Me.lblExtraScore202.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblExtraScore202.Location = New System.Drawing.Point(705, 123)
        Me.lblExtraScore202.Name = "lblExtraScore202"
        Me.lblExtraScore202.Size = New System.Drawing.Size(75, 20)
        Me.lblExtraScore202.TabIndex = 175
        Me.lblExtraScore202.Text = "Extra Points"
        Me.lblExtraScore202.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt182
        '
        Me.txt182.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt182.BackColor = System.Drawing.SystemColors.Window
        Me.txt182.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt182.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt182.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt182.Location = New System.Drawing.Point(705, 235)
        Me.txt182.MaxLength = 3
        Me.txt182.Name = "txt182"
        Me.txt182.ReadOnly = True
        Me.txt182.Size = New System.Drawing.Size(75, 20)
        Me.txt182.TabIndex = 169
        Me.txt182.Text = "0"
        Me.txt182.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl202
        '
        Me.lbl202.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl202.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl202.Font = New System.Drawing.Font("Times New Roman", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl202.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lbl202.Location = New System.Drawing.Point(498, 123)
        Me.lbl202.Name = "lbl202"
        Me.lbl202.Size = New System.Drawing.Size(63, 45)
        Me.lbl202.TabIndex = 161
        Me.lbl202.Text = "20"
        Me.lbl202.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt172
        '
        Me.txt172.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt172.BackColor = System.Drawing.SystemColors.Window
        Me.txt172.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt172.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt172.Location = New System.Drawing.Point(705, 281)
        Me.txt172.MaxLength = 3
        Me.txt172.Name = "txt172"
        Me.txt172.ReadOnly = True
        Me.txt172.Size = New System.Drawing.Size(75, 20)
        Me.txt172.TabIndex = 168
        Me.txt172.Text = "0"
        Me.txt172.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pb2032
        '
        Me.pb2032.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb2032.Location = New System.Drawing.Point(659, 123)
        Me.pb2032.Name = "pb2032"
        Me.pb2032.Size = New System.Drawing.Size(40, 40)
        Me.pb2032.TabIndex = 140
        Me.pb2032.TabStop = False
        '
        'txt162
        '
        Me.txt162.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt162.BackColor = System.Drawing.SystemColors.Window
        Me.txt162.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt162.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt162.Location = New System.Drawing.Point(705, 327)
        Me.txt162.MaxLength = 3
        Me.txt162.Name = "txt162"
        Me.txt162.ReadOnly = True
        Me.txt162.Size = New System.Drawing.Size(75, 20)
        Me.txt162.TabIndex = 171
        Me.txt162.Text = "0"
        Me.txt162.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pb2022
        '
        Me.pb2022.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb2022.Location = New System.Drawing.Point(613, 123)
        Me.pb2022.Name = "pb2022"
        Me.pb2022.Size = New System.Drawing.Size(40, 40)
        Me.pb2022.TabIndex = 142
        Me.pb2022.TabStop = False
        '
        'txt152
        '
        Me.txt152.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt152.BackColor = System.Drawing.SystemColors.Window
        Me.txt152.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt152.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt152.Location = New System.Drawing.Point(705, 373)
        Me.txt152.MaxLength = 3
        Me.txt152.Name = "txt152"
        Me.txt152.ReadOnly = True
        Me.txt152.Size = New System.Drawing.Size(75, 20)
        Me.txt152.TabIndex = 174
        Me.txt152.Text = "0"
        Me.txt152.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pb2012
        '
        Me.pb2012.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pb2012.Location = New System.Drawing.Point(567, 123)
        Me.pb2012.Name = "pb2012"
        Me.pb2012.Size = New System.Drawing.Size(40, 40)
        Me.pb2012.TabIndex = 141
        Me.pb2012.TabStop = False
        '
        'txt252
        '
        Me.txt252.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt252.BackColor = System.Drawing.SystemColors.Window
        Me.txt252.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt252.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt252.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt252.Location = New System.Drawing.Point(705, 419)
        Me.txt252.MaxLength = 3
        Me.txt252.Name = "txt252"
        Me.txt252.ReadOnly = True
        Me.txt252.Size = New System.Drawing.Size(75, 20)
        Me.txt252.TabIndex = 173
        Me.txt252.Text = "0"
        Me.txt252.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnB2
        '
        Me.btnB2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnB2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnB2.Location = New System.Drawing.Point(521, 406)
        Me.btnB2.Name = "btnB2"
        Me.btnB2.Size = New System.Drawing.Size(20, 20)
        Me.btnB2.TabIndex = 139
        Me.btnB2.Text = "B"
        '
        'txt202
        '
        Me.txt202.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt202.BackColor = System.Drawing.SystemColors.Window
        Me.txt202.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt202.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt202.Location = New System.Drawing.Point(705, 143)
        Me.txt202.MaxLength = 3
        Me.txt202.Name = "txt202"
        Me.txt202.ReadOnly = True
        Me.txt202.Size = New System.Drawing.Size(75, 20)
        Me.txt202.TabIndex = 172
        Me.txt202.Text = "0"
        Me.txt202.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn192
        '
        Me.btn192.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn192.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn192.Location = New System.Drawing.Point(524, 177)
        Me.btn192.Name = "btn192"
        Me.btn192.Size = New System.Drawing.Size(20, 20)
        Me.btn192.TabIndex = 134
        Me.btn192.Text = "19"
        '
        'lbl192
        '
        Me.lbl192.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl192.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl192.Font = New System.Drawing.Font("Times New Roman", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl192.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lbl192.Location = New System.Drawing.Point(498, 169)
        Me.lbl192.Name = "lbl192"
        Me.lbl192.Size = New System.Drawing.Size(63, 45)
        Me.lbl192.TabIndex = 162
        Me.lbl192.Text = "19"
        Me.lbl192.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblB2
        '
        Me.lblB2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblB2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblB2.Font = New System.Drawing.Font("Times New Roman", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblB2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lblB2.Location = New System.Drawing.Point(498, 399)
        Me.lblB2.Name = "lblB2"
        Me.lblB2.Size = New System.Drawing.Size(63, 45)
        Me.lblB2.TabIndex = 167
        Me.lblB2.Text = "B"
        Me.lblB2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl152
        '
        Me.lbl152.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl152.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl152.Font = New System.Drawing.Font("Times New Roman", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl152.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lbl152.Location = New System.Drawing.Point(498, 353)
        Me.lbl152.Name = "lbl152"
        Me.lbl152.Size = New System.Drawing.Size(63, 45)
        Me.lbl152.TabIndex = 166
        Me.lbl152.Text = "15"
        Me.lbl152.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl162
        '
        Me.lbl162.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl162.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl162.Font = New System.Drawing.Font("Times New Roman", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl162.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lbl162.Location = New System.Drawing.Point(498, 307)
        Me.lbl162.Name = "lbl162"
        Me.lbl162.Size = New System.Drawing.Size(63, 45)
        Me.lbl162.TabIndex = 165
        Me.lbl162.Text = "16"
        Me.lbl162.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl172
        '
        Me.lbl172.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl172.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl172.Font = New System.Drawing.Font("Times New Roman", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl172.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lbl172.Location = New System.Drawing.Point(498, 261)
        Me.lbl172.Name = "lbl172"
        Me.lbl172.Size = New System.Drawing.Size(63, 45)
        Me.lbl172.TabIndex = 164
        Me.lbl172.Text = "17"
        Me.lbl172.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl182
        '
        Me.lbl182.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl182.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl182.Font = New System.Drawing.Font("Times New Roman", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl182.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lbl182.Location = New System.Drawing.Point(498, 215)
        Me.lbl182.Name = "lbl182"
        Me.lbl182.Size = New System.Drawing.Size(63, 45)
        Me.lbl182.TabIndex = 163
        Me.lbl182.Text = "18"
        Me.lbl182.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn162
        '
        Me.btn162.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn162.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn162.Location = New System.Drawing.Point(524, 316)
        Me.btn162.Name = "btn162"
        Me.btn162.Size = New System.Drawing.Size(20, 20)
        Me.btn162.TabIndex = 137
        Me.btn162.Text = "16"
        '
        'btn152
        '
        Me.btn152.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn152.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn152.Location = New System.Drawing.Point(523, 362)
        Me.btn152.Name = "btn152"
        Me.btn152.Size = New System.Drawing.Size(20, 20)
        Me.btn152.TabIndex = 138
        Me.btn152.Text = "15"
        '
        'btn172
        '
        Me.btn172.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn172.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn172.Location = New System.Drawing.Point(524, 270)
        Me.btn172.Name = "btn172"
        Me.btn172.Size = New System.Drawing.Size(20, 20)
        Me.btn172.TabIndex = 136
        Me.btn172.Text = "17"
        '
        'btn182
        '
        Me.btn182.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn182.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn182.Location = New System.Drawing.Point(524, 224)
        Me.btn182.Name = "btn182"
        Me.btn182.Size = New System.Drawing.Size(20, 20)
        Me.btn182.TabIndex = 135
        Me.btn182.Text = "18"
        '
        'lblTotalPoints1
        '
        Me.lblTotalPoints1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTotalPoints1.Location = New System.Drawing.Point(220, 64)
        Me.lblTotalPoints1.Name = "lblTotalPoints1"
        Me.lblTotalPoints1.Size = New System.Drawing.Size(75, 20)
        Me.lblTotalPoints1.TabIndex = 175
        Me.lblTotalPoints1.Text = "MPR"
        Me.lblTotalPoints1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalPoints2
        '
        Me.lblTotalPoints2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTotalPoints2.Location = New System.Drawing.Point(705, 64)
        Me.lblTotalPoints2.Name = "lblTotalPoints2"
        Me.lblTotalPoints2.Size = New System.Drawing.Size(75, 20)
        Me.lblTotalPoints2.TabIndex = 175
        Me.lblTotalPoints2.Text = "MPR"
        Me.lblTotalPoints2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNewGame
        '
        Me.btnNewGame.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnNewGame.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNewGame.Location = New System.Drawing.Point(301, 388)
        Me.btnNewGame.Name = "btnNewGame"
        Me.btnNewGame.Size = New System.Drawing.Size(191, 23)
        Me.btnNewGame.TabIndex = 105
        Me.btnNewGame.Text = "New Game"
        '
        'txtPlayer1Legs
        '
        Me.txtPlayer1Legs.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtPlayer1Legs.BackColor = System.Drawing.SystemColors.Window
        Me.txtPlayer1Legs.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtPlayer1Legs.Location = New System.Drawing.Point(220, 38)
        Me.txtPlayer1Legs.MaxLength = 2
        Me.txtPlayer1Legs.Name = "txtPlayer1Legs"
        Me.txtPlayer1Legs.ReadOnly = True
        Me.txtPlayer1Legs.Size = New System.Drawing.Size(75, 20)
        Me.txtPlayer1Legs.TabIndex = 182
        Me.txtPlayer1Legs.TabStop = False
        Me.txtPlayer1Legs.Text = "0"
        Me.txtPlayer1Legs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLegs1
        '
        Me.lblLegs1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblLegs1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblLegs1.Location = New System.Drawing.Point(220, 12)
        Me.lblLegs1.Name = "lblLegs1"
        Me.lblLegs1.Size = New System.Drawing.Size(75, 21)
        Me.lblLegs1.TabIndex = 183
        Me.lblLegs1.Text = "Legs"
        Me.lblLegs1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalPoints1
        '
        Me.txtTotalPoints1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtTotalPoints1.BackGroundFill = GarnoLio.LCD.LCDBackColor.LightGreen
        Me.txtTotalPoints1.CustomColor = False
        Me.txtTotalPoints1.Digits = 3
        Me.txtTotalPoints1.FontBlue = 100
        Me.txtTotalPoints1.FontGreen = 66
        Me.txtTotalPoints1.FontRed = 44
        Me.txtTotalPoints1.Location = New System.Drawing.Point(82, 38)
        Me.txtTotalPoints1.Look = GarnoLio.LCD.Mode.LCD
        Me.txtTotalPoints1.Name = "txtTotalPoints1"
        Me.txtTotalPoints1.Size = New System.Drawing.Size(132, 78)
        Me.txtTotalPoints1.TabIndex = 91
        Me.txtTotalPoints1.Text = "0"
        Me.txtTotalPoints1.TextSize = 50.0!
        Me.ToolTip1.SetToolTip(Me.txtTotalPoints1, "Total Points")
        '
        'lblLegs2
        '
        Me.lblLegs2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblLegs2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblLegs2.Location = New System.Drawing.Point(705, 12)
        Me.lblLegs2.Name = "lblLegs2"
        Me.lblLegs2.Size = New System.Drawing.Size(75, 21)
        Me.lblLegs2.TabIndex = 183
        Me.lblLegs2.Text = "Legs"
        Me.lblLegs2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPlayer2Legs
        '
        Me.txtPlayer2Legs.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtPlayer2Legs.BackColor = System.Drawing.SystemColors.Window
        Me.txtPlayer2Legs.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtPlayer2Legs.Location = New System.Drawing.Point(705, 38)
        Me.txtPlayer2Legs.MaxLength = 2
        Me.txtPlayer2Legs.Name = "txtPlayer2Legs"
        Me.txtPlayer2Legs.ReadOnly = True
        Me.txtPlayer2Legs.Size = New System.Drawing.Size(75, 20)
        Me.txtPlayer2Legs.TabIndex = 182
        Me.txtPlayer2Legs.TabStop = False
        Me.txtPlayer2Legs.Text = "0"
        Me.txtPlayer2Legs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalPoints2
        '
        Me.txtTotalPoints2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtTotalPoints2.BackGroundFill = GarnoLio.LCD.LCDBackColor.LightGreen
        Me.txtTotalPoints2.CustomColor = False
        Me.txtTotalPoints2.Digits = 3
        Me.txtTotalPoints2.FontBlue = 100
        Me.txtTotalPoints2.FontGreen = 66
        Me.txtTotalPoints2.FontRed = 44
        Me.txtTotalPoints2.Location = New System.Drawing.Point(567, 38)
        Me.txtTotalPoints2.Look = GarnoLio.LCD.Mode.LCD
        Me.txtTotalPoints2.Name = "txtTotalPoints2"
        Me.txtTotalPoints2.Size = New System.Drawing.Size(132, 78)
        Me.txtTotalPoints2.TabIndex = 91
        Me.txtTotalPoints2.Text = "0"
        Me.txtTotalPoints2.TextSize = 50.0!
        Me.ToolTip1.SetToolTip(Me.txtTotalPoints2, "Total Points")
        '
        'epFilter
        '
        Me.epFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.epFilter.Animate = True
        Me.epFilter.AutoLayout = True
        Me.epFilter.ExpandedHeight = 69
        Me.epFilter.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.epFilter.Items.AddRange(New System.Windows.Forms.Control() {Me.txtFilter})
        Me.epFilter.Location = New System.Drawing.Point(12, 12)
        Me.epFilter.Name = "epFilter"
        Me.epFilter.SpecialGroup = True
        Me.epFilter.TabIndex = 0
        Me.epFilter.Text = "Filter On Player Name"
        Me.ToolTip1.SetToolTip(Me.epFilter, "You can filter the database by typing a name in here")
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtFilter.Location = New System.Drawing.Point(12, 37)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(1908, 21)
        Me.txtFilter.TabIndex = 0
        Me.txtFilter.Text = ""
        '
        'lblPlaying
        '
        Me.lblPlaying.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPlaying.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblPlaying.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPlaying.ImageList = Me.ImageList1
        Me.lblPlaying.Location = New System.Drawing.Point(301, 12)
        Me.lblPlaying.Name = "lblPlaying"
        Me.lblPlaying.Size = New System.Drawing.Size(191, 21)
        Me.lblPlaying.TabIndex = 129
        Me.lblPlaying.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'lblThrow1
        '
        Me.lblThrow1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblThrow1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblThrow1.Location = New System.Drawing.Point(13, 12)
        Me.lblThrow1.Name = "lblThrow1"
        Me.lblThrow1.Size = New System.Drawing.Size(63, 21)
        Me.lblThrow1.TabIndex = 129
        Me.lblThrow1.Text = "Throwing"
        Me.lblThrow1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbPlayer1
        '
        Me.pbPlayer1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbPlayer1.Location = New System.Drawing.Point(13, 38)
        Me.pbPlayer1.Name = "pbPlayer1"
        Me.pbPlayer1.Size = New System.Drawing.Size(63, 78)
        Me.pbPlayer1.TabIndex = 184
        Me.pbPlayer1.TabStop = False
        '
        'lblThrow2
        '
        Me.lblThrow2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblThrow2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblThrow2.Location = New System.Drawing.Point(498, 12)
        Me.lblThrow2.Name = "lblThrow2"
        Me.lblThrow2.Size = New System.Drawing.Size(63, 21)
        Me.lblThrow2.TabIndex = 185
        Me.lblThrow2.Text = "Throwing"
        Me.lblThrow2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbPlayer2
        '
        Me.pbPlayer2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbPlayer2.Location = New System.Drawing.Point(498, 38)
        Me.pbPlayer2.Name = "pbPlayer2"
        Me.pbPlayer2.Size = New System.Drawing.Size(63, 78)
        Me.pbPlayer2.TabIndex = 184
        Me.pbPlayer2.TabStop = False
        '
        'btnExit
        '
        Me.btnExit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExit.Location = New System.Drawing.Point(359, 416)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.TabIndex = 104
        Me.btnExit.Text = "Exit"
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(63, 78)
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'SandDockManager1
        '
        Me.SandDockManager1.OwnerForm = Me
        Me.SandDockManager1.Renderer = New TD.SandDock.Rendering.Office2003Renderer
        '
        'leftSandDock
        '
        Me.leftSandDock.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSandDock.Guid = New System.Guid("5a9a7f4b-5130-47ee-8976-e65f8b1d6465")
        Me.leftSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400)
        Me.leftSandDock.Location = New System.Drawing.Point(0, 0)
        Me.leftSandDock.Manager = Me.SandDockManager1
        Me.leftSandDock.MaximumSize = 600
        Me.leftSandDock.Name = "leftSandDock"
        Me.leftSandDock.Size = New System.Drawing.Size(0, 516)
        Me.leftSandDock.TabIndex = 186
        '
        'dcDatabase
        '
        Me.dcDatabase.Closable = False
        Me.dcDatabase.Controls.Add(Me.tpDatabase)
        Me.dcDatabase.Floatable = False
        Me.dcDatabase.FloatingSize = New System.Drawing.Size(400, 250)
        Me.dcDatabase.Guid = New System.Guid("4353bebe-01c1-408a-bd76-755dc99819cb")
        Me.dcDatabase.Location = New System.Drawing.Point(0, 29)
        Me.dcDatabase.Name = "dcDatabase"
        Me.dcDatabase.Size = New System.Drawing.Size(792, 188)
        Me.dcDatabase.TabImage = CType(resources.GetObject("dcDatabase.TabImage"), System.Drawing.Image)
        Me.dcDatabase.TabIndex = 0
        Me.dcDatabase.Text = "Cricket Database"
        '
        'tpDatabase
        '
        Me.tpDatabase.AutoScrollMargin = New System.Drawing.Size(12, 12)
        Me.tpDatabase.CustomSettings.GradientEndColor = System.Drawing.Color.Empty
        Me.tpDatabase.CustomSettings.GradientStartColor = System.Drawing.Color.Empty
        Me.tpDatabase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpDatabase.Expandos.AddRange(New XPExplorerBar.Expando() {Me.epFilter, Me.epDatabase})
        Me.tpDatabase.Location = New System.Drawing.Point(0, 0)
        Me.tpDatabase.Name = "tpDatabase"
        Me.tpDatabase.Size = New System.Drawing.Size(792, 188)
        Me.tpDatabase.TabIndex = 2
        Me.tpDatabase.Text = "TaskPane1"
        '
        'epDatabase
        '
        Me.epDatabase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.epDatabase.Animate = True
        Me.epDatabase.AutoLayout = True
        Me.epDatabase.ExpandedHeight = 888
        Me.epDatabase.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.epDatabase.Items.AddRange(New System.Windows.Forms.Control() {Me.lvDatabase, Me.ToolBar2})
        Me.epDatabase.Location = New System.Drawing.Point(12, 93)
        Me.epDatabase.Name = "epDatabase"
        Me.epDatabase.TabIndex = 1
        Me.epDatabase.Text = "Database"
        '
        'lvDatabase
        '
        Me.lvDatabase.AllowColumnReorder = True
        Me.lvDatabase.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chDate, Me.chTime, Me.chWinner, Me.chPlayer1, Me.chMPR1, Me.chBestLeg1, Me.chPlayer2, Me.chMPR2, Me.chBestLeg2, Me.chLegsPlayed})
        Me.lvDatabase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvDatabase.FullRowSelect = True
        Me.lvDatabase.Location = New System.Drawing.Point(1, 47)
        Me.lvDatabase.Name = "lvDatabase"
        Me.lvDatabase.Size = New System.Drawing.Size(766, 840)
        Me.lvDatabase.TabIndex = 3
        Me.lvDatabase.TabStop = False
        Me.lvDatabase.View = System.Windows.Forms.View.Details
        '
        'chDate
        '
        Me.chDate.Text = "Date"
        '
        'chTime
        '
        Me.chTime.Text = "Time"
        '
        'chWinner
        '
        Me.chWinner.Text = "Winner"
        Me.chWinner.Width = 70
        '
        'chPlayer1
        '
        Me.chPlayer1.Text = "Player1"
        Me.chPlayer1.Width = 70
        '
        'chMPR1
        '
        Me.chMPR1.Text = "MPR1"
        Me.chMPR1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chBestLeg1
        '
        Me.chBestLeg1.Text = "Best Leg1"
        Me.chBestLeg1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chBestLeg1.Width = 70
        '
        'chPlayer2
        '
        Me.chPlayer2.Text = "Player2"
        Me.chPlayer2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chPlayer2.Width = 70
        '
        'chMPR2
        '
        Me.chMPR2.Text = "MPR2"
        Me.chMPR2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chMPR2.Width = 68
        '
        'chBestLeg2
        '
        Me.chBestLeg2.Text = "Best Leg2"
        Me.chBestLeg2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chBestLeg2.Width = 70
        '
        'chLegsPlayed
        '
        Me.chLegsPlayed.Text = "Best Of"
        Me.chLegsPlayed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rightSandDock
        '
        Me.rightSandDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightSandDock.Guid = New System.Guid("23e58727-6318-4734-84a4-c556c6eb9b92")
        Me.rightSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400)
        Me.rightSandDock.Location = New System.Drawing.Point(792, 0)
        Me.rightSandDock.Manager = Me.SandDockManager1
        Me.rightSandDock.Name = "rightSandDock"
        Me.rightSandDock.Size = New System.Drawing.Size(0, 516)
        Me.rightSandDock.TabIndex = 187
        '
        'bottomSandDock
        '
        Me.bottomSandDock.Controls.Add(Me.dcDatabase)
        Me.bottomSandDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandDock.Guid = New System.Guid("df28a761-ae92-4e50-bebb-8ce5fe6bcfa2")
        Me.bottomSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(792, 236, New TD.SandDock.DockControl() {Me.dcDatabase}, Me.dcDatabase)})
        Me.bottomSandDock.Location = New System.Drawing.Point(0, 276)
        Me.bottomSandDock.Manager = Me.SandDockManager1
        Me.bottomSandDock.Name = "bottomSandDock"
        Me.bottomSandDock.Size = New System.Drawing.Size(792, 240)
        Me.bottomSandDock.TabIndex = 188
        '
        'topSandDock
        '
        Me.topSandDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.topSandDock.Guid = New System.Guid("d80d30d5-89fb-4425-b5b6-c2c8ef204bb7")
        Me.topSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400)
        Me.topSandDock.Location = New System.Drawing.Point(0, 0)
        Me.topSandDock.Manager = Me.SandDockManager1
        Me.topSandDock.Name = "topSandDock"
        Me.topSandDock.Size = New System.Drawing.Size(792, 0)
        Me.topSandDock.TabIndex = 189
        '
        'OleDbDataAdapter1
        '
        Me.OleDbDataAdapter1.DeleteCommand = Me.OleDbDeleteCommand1
        Me.OleDbDataAdapter1.InsertCommand = Me.OleDbInsertCommand1
        Me.OleDbDataAdapter1.SelectCommand = Me.OleDbSelectCommand1
        Me.OleDbDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "tblCricket", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Date", "Date"), New System.Data.Common.DataColumnMapping("Time", "Time"), New System.Data.Common.DataColumnMapping("Winner", "Winner"), New System.Data.Common.DataColumnMapping("Player1", "Player1"), New System.Data.Common.DataColumnMapping("MPR1", "MPR1"), New System.Data.Common.DataColumnMapping("BestLeg1", "BestLeg1"), New System.Data.Common.DataColumnMapping("Player2", "Player2"), New System.Data.Common.DataColumnMapping("MPR2", "MPR2"), New System.Data.Common.DataColumnMapping("BestLeg2", "BestLeg2"), New System.Data.Common.DataColumnMapping("LegsPlayed", "LegsPlayed")})})
        Me.OleDbDataAdapter1.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM tblCricket WHERE (ID = ?) AND (BestLeg1 = ? OR ? IS NULL AND BestLeg1" & _
            " IS NULL) AND (BestLeg2 = ? OR ? IS NULL AND BestLeg2 IS NULL) AND ([Date] = ? O" & _
            "R ? IS NULL AND [Date] IS NULL) AND (LegsPlayed = ? OR ? IS NULL AND LegsPlayed I" & _
            "S NULL) AND (MPR1 = ? OR ? IS NULL AND MPR1 IS NULL) AND (MPR2 = ? OR ? IS NULL " & _
            "AND MPR2 IS NULL) AND (Player1 = ? OR ? IS NULL AND Player1 IS NULL) AND (Player" & _
            "2 = ? OR ? IS NULL AND Player2 IS NULL) AND ([Time] = ? OR ? IS NULL AND [Time] " & _
            "IS NULL) AND (Winner = ? OR ? IS NULL AND Winner IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BestLeg1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BestLeg1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BestLeg11", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BestLeg1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BestLeg2", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BestLeg2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BestLeg21", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BestLeg2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date1", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LegsPlayed", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LegsPlayed", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LegsPlayed1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LegsPlayed", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MPR1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MPR1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MPR11", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MPR1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MPR2", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MPR2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MPR21", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MPR2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Player1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Player1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Player11", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Player1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Player2", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Player2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Player21", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Player2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Time", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Time", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Time1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Time", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Winner", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Winner", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Winner1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Winner", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbConnection1
        '
        Me.OleDbConnection1.ConnectionString = "Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Registry Path=;Jet OLEDB:Database L" & _
            "ocking Mode=1;Jet OLEDB:Database Password=;Data Source="".\Data\MultiPlayer.mdb"";" & _
            "Password=;Jet OLEDB:Engine Type=5;Jet OLEDB:Global Bulk Transactions=1;Provider=" & _
            """Microsoft.Jet.OLEDB.4.0"";Jet OLEDB:System database=;Jet OLEDB:SFP=False;Extended" & _
            " Properties=;Mode=Share Deny None;Jet OLEDB:New Database Password=;Jet OLEDB:Cre" & _
            "ate System Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB" & _
            ":Compact Without Replica Repair=False;User ID=Admin;Jet OLEDB:Encrypt Database=F" & _
            "alse"
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO tblCricket([Date], [Time], Winner, Player1, MPR1, BestLeg1, Player2, " & _
            "MPR2, BestLeg2, LegsPlayed) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Date", System.Data.OleDb.OleDbType.[DBDate], 0, "Date"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Time", System.Data.OleDb.OleDbType.VarWChar, 50, "Time"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Winner", System.Data.OleDb.OleDbType.VarWChar, 50, "Winner"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Player1", System.Data.OleDb.OleDbType.VarWChar, 50, "Player1"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MPR1", System.Data.OleDb.OleDbType.[Double], 0, "MPR1"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("BestLeg1", System.Data.OleDb.OleDbType.[Double], 0, "BestLeg1"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Player2", System.Data.OleDb.OleDbType.VarWChar, 50, "Player2"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MPR2", System.Data.OleDb.OleDbType.[Double], 0, "MPR2"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("BestLeg2", System.Data.OleDb.OleDbType.[Double], 0, "BestLeg2"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("LegsPlayed", System.Data.OleDb.OleDbType.Integer, 0, "LegsPlayed"))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT ID, [Date], [Time], Winner, Player1, MPR1, BestLeg1, Player2, MPR2, BestLe" & _
            "g2, LegsPlayed FROM tblCricket"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE tblCricket SET [Date] = ?, [Time] = ?, Winner = ?, Player1 = ?, MPR1 = ?," & _
            " BestLeg1 = ?, Player2 = ?, MPR2 = ?, BestLeg2 = ?, LegsPlayed = ? WHERE (ID = ?" & _
            ") AND (BestLeg1 = ? OR ? IS NULL AND BestLeg1 IS NULL) AND (BestLeg2 = ? OR ? IS" & _
            " NULL AND BestLeg2 IS NULL) AND ([Date] = ? OR ? IS NULL AND [Date] IS NULL) AND " & _
            "(LegsPlayed = ? OR ? IS NULL AND LegsPlayed IS NULL) AND (MPR1 = ? OR ? IS NULL " & _
            "AND MPR1 IS NULL) AND (MPR2 = ? OR ? IS NULL AND MPR2 IS NULL) AND (Player1 = ? " & _
            "OR ? IS NULL AND Player1 IS NULL) AND (Player2 = ? OR ? IS NULL AND Player2 IS N" & _
            "ULL) AND ([Time] = ? OR ? IS NULL AND [Time] IS NULL) AND (Winner = ? OR ? IS NU" & _
            "LL AND Winner IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Date", System.Data.OleDb.OleDbType.[DBDate], 0, "Date"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Time", System.Data.OleDb.OleDbType.VarWChar, 50, "Time"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Winner", System.Data.OleDb.OleDbType.VarWChar, 50, "Winner"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Player1", System.Data.OleDb.OleDbType.VarWChar, 50, "Player1"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MPR1", System.Data.OleDb.OleDbType.[Double], 0, "MPR1"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("BestLeg1", System.Data.OleDb.OleDbType.[Double], 0, "BestLeg1"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Player2", System.Data.OleDb.OleDbType.VarWChar, 50, "Player2"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MPR2", System.Data.OleDb.OleDbType.[Double], 0, "MPR2"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("BestLeg2", System.Data.OleDb.OleDbType.[Double], 0, "BestLeg2"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("LegsPlayed", System.Data.OleDb.OleDbType.Integer, 0, "LegsPlayed"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BestLeg1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BestLeg1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BestLeg11", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BestLeg1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BestLeg2", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BestLeg2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BestLeg21", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BestLeg2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date1", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LegsPlayed", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LegsPlayed", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LegsPlayed1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LegsPlayed", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MPR1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MPR1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MPR11", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MPR1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MPR2", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MPR2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MPR21", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MPR2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Player1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Player1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Player11", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Player1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Player2", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Player2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Player21", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Player2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Time", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Time", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Time1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Time", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Winner", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Winner", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Winner1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Winner", System.Data.DataRowVersion.Original, Nothing))
        '
        'DsLCricket1
        '
        Me.DsLCricket1.DataSetName = "DsLCricket"
        Me.DsLCricket1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(334, 388)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(125, 23)
        Me.btnSave.TabIndex = 104
        Me.btnSave.Text = "Save Game"
        '
        'btnDiscard
        '
        Me.btnDiscard.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnDiscard.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDiscard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDiscard.Location = New System.Drawing.Point(334, 416)
        Me.btnDiscard.Name = "btnDiscard"
        Me.btnDiscard.Size = New System.Drawing.Size(125, 23)
        Me.btnDiscard.TabIndex = 104
        Me.btnDiscard.Text = "Discard Game"
        '
        'SandBarManager1
        '
        Me.SandBarManager1.OwnerForm = Me
        '
        'leftSandBarDock
        '
        Me.leftSandBarDock.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSandBarDock.Guid = New System.Guid("ec02dcf5-00d6-4d37-821a-c91698384f47")
        Me.leftSandBarDock.Location = New System.Drawing.Point(0, 0)
        Me.leftSandBarDock.Manager = Me.SandBarManager1
        Me.leftSandBarDock.Name = "leftSandBarDock"
        Me.leftSandBarDock.Size = New System.Drawing.Size(0, 516)
        Me.leftSandBarDock.TabIndex = 190
        '
        'rightSandBarDock
        '
        Me.rightSandBarDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightSandBarDock.Guid = New System.Guid("c499458e-eaa9-4e07-8ae6-4d6cf14499f7")
        Me.rightSandBarDock.Location = New System.Drawing.Point(792, 0)
        Me.rightSandBarDock.Manager = Me.SandBarManager1
        Me.rightSandBarDock.Name = "rightSandBarDock"
        Me.rightSandBarDock.Size = New System.Drawing.Size(0, 516)
        Me.rightSandBarDock.TabIndex = 191
        '
        'bottomSandBarDock
        '
        Me.bottomSandBarDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandBarDock.Guid = New System.Guid("b267ac4c-0289-43b4-8a92-dae9f4fd8fb7")
        Me.bottomSandBarDock.Location = New System.Drawing.Point(0, 516)
        Me.bottomSandBarDock.Manager = Me.SandBarManager1
        Me.bottomSandBarDock.Name = "bottomSandBarDock"
        Me.bottomSandBarDock.Size = New System.Drawing.Size(792, 0)
        Me.bottomSandBarDock.TabIndex = 192
        '
        'topSandBarDock
        '
        Me.topSandBarDock.Controls.Add(Me.MenuBar1)
        Me.topSandBarDock.Controls.Add(Me.ToolBar1)
        Me.topSandBarDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.topSandBarDock.Guid = New System.Guid("4187d2d9-0653-4e4e-b08f-d4c21491d64c")
        Me.topSandBarDock.Location = New System.Drawing.Point(0, 0)
        Me.topSandBarDock.Manager = Me.SandBarManager1
        Me.topSandBarDock.Name = "topSandBarDock"
        Me.topSandBarDock.Size = New System.Drawing.Size(792, 42)
        Me.topSandBarDock.TabIndex = 193
        Me.topSandBarDock.Visible = False
        '
        'MenuBar1
        '
        Me.MenuBar1.Guid = New System.Guid("61e63bbe-3b84-4352-9118-78861e55a44f")
        Me.MenuBar1.ImageList = Me.ImageList1
        Me.MenuBar1.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.MenuBarItem1, Me.MenuBarItem2, Me.MenuBarItem3, Me.MenuBarItem4, Me.MenuBarItem5, Me.ctmDataBase})
        Me.MenuBar1.Location = New System.Drawing.Point(2, 0)
        Me.MenuBar1.Name = "MenuBar1"
        Me.MenuBar1.OwnerForm = Me
        Me.MenuBar1.Size = New System.Drawing.Size(790, 24)
        Me.MenuBar1.TabIndex = 0
        Me.MenuBar1.Text = "MenuBar1"
        Me.MenuBar1.Visible = False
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
        Me.MenuBarItem4.MdiWindowList = True
        Me.MenuBarItem4.Text = "&Window"
        '
        'MenuBarItem5
        '
        Me.MenuBarItem5.Text = "&Help"
        '
        'ctmDataBase
        '
        Me.ctmDataBase.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.cmEdit, Me.cmView, Me.cmExport, Me.cmChart})
        '
        'cmEdit
        '
        Me.cmEdit.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.cmDelete})
        Me.cmEdit.Text = "Edit"
        '
        'cmDelete
        '
        Me.cmDelete.ImageIndex = 3
        Me.cmDelete.Text = "Delete"
        '
        'cmView
        '
        Me.cmView.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.cmGridLines, Me.cmColumnOrder})
        Me.cmView.Text = "View"
        '
        'cmGridLines
        '
        Me.cmGridLines.Text = "Gridlines"
        '
        'cmColumnOrder
        '
        Me.cmColumnOrder.ImageIndex = 4
        Me.cmColumnOrder.Text = "Default Columnorder"
        '
        'cmExport
        '
        Me.cmExport.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.cmHTML, Me.cmExcel})
        Me.cmExport.Text = "Export"
        '
        'cmHTML
        '
        Me.cmHTML.ImageIndex = 6
        Me.cmHTML.Text = "Save as HTML"
        '
        'cmExcel
        '
        Me.cmExcel.ImageIndex = 7
        Me.cmExcel.Text = "Save as Excel"
        '
        'cmChart
        '
        Me.cmChart.ImageIndex = 5
        Me.cmChart.Text = "Chart"
        '
        'ToolBar1
        '
        Me.ToolBar1.DockLine = 1
        Me.ToolBar1.Guid = New System.Guid("83ae8192-41f4-4832-801e-718b5fb9ad05")
        Me.ToolBar1.Location = New System.Drawing.Point(2, 24)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(24, 18)
        Me.ToolBar1.TabIndex = 1
        Me.ToolBar1.Text = "ToolBar1"
        '
        'ToolBar2
        '
        Me.ToolBar2.DockLine = 1
        Me.ToolBar2.DrawActionsButton = False
        Me.ToolBar2.Guid = New System.Guid("ca8fec54-08f3-4bb5-9edf-4f2b7d096f5a")
        Me.ToolBar2.ImageList = Me.ImageList1
        Me.ToolBar2.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.tbbDelete, Me.tbbGridlines, Me.tbbColumnorder, Me.tbbHTML, Me.tbbExcel, Me.tbbChart})
        Me.ToolBar2.Location = New System.Drawing.Point(1, 23)
        Me.ToolBar2.Name = "ToolBar2"
        Me.ToolBar2.Overflow = CType(2, TD.SandBar.ToolBarOverflow)
        Me.ToolBar2.Resizable = False
        Me.ToolBar2.Size = New System.Drawing.Size(766, 24)
        Me.ToolBar2.TabIndex = 194
        '
        'tbbDelete
        '
        Me.tbbDelete.BuddyMenu = Me.cmDelete
        Me.tbbDelete.Enabled = False
        Me.tbbDelete.ImageIndex = 3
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
        Me.tbbColumnorder.ImageIndex = 4
        Me.tbbColumnorder.Text = "Columnorder"
        Me.tbbColumnorder.ToolTipText = "Default Columnorder"
        '
        'tbbHTML
        '
        Me.tbbHTML.BeginGroup = True
        Me.tbbHTML.BuddyMenu = Me.cmHTML
        Me.tbbHTML.ImageIndex = 6
        Me.tbbHTML.Text = "Export as HTML"
        Me.tbbHTML.ToolTipText = "Save your database as HTML"
        '
        'tbbExcel
        '
        Me.tbbExcel.BuddyMenu = Me.cmExcel
        Me.tbbExcel.ImageIndex = 7
        Me.tbbExcel.Text = "Export as Excel"
        Me.tbbExcel.ToolTipText = "Save your database as Excel"
        '
        'tbbChart
        '
        Me.tbbChart.BeginGroup = True
        Me.tbbChart.BuddyMenu = Me.cmChart
        Me.tbbChart.ImageIndex = 5
        Me.tbbChart.Text = "Chart"
        Me.tbbChart.ToolTipText = "View you data in Charts"
        '
        'frmCricketL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(792, 516)
        Me.Controls.Add(Me.topSandBarDock)
        Me.Controls.Add(Me.bottomSandDock)
        Me.Controls.Add(Me.leftSandDock)
        Me.Controls.Add(Me.rightSandDock)
        Me.Controls.Add(Me.topSandDock)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNewGame)
        Me.Controls.Add(Me.lblThrow2)
        Me.Controls.Add(Me.pbPlayer1)
        Me.Controls.Add(Me.txtPlayer1Legs)
        Me.Controls.Add(Me.txt191)
        Me.Controls.Add(Me.txt181)
        Me.Controls.Add(Me.txt171)
        Me.Controls.Add(Me.txt161)
        Me.Controls.Add(Me.txt151)
        Me.Controls.Add(Me.txt251)
        Me.Controls.Add(Me.txt201)
        Me.Controls.Add(Me.txtMPR1)
        Me.Controls.Add(Me.txtMPR2)
        Me.Controls.Add(Me.txt192)
        Me.Controls.Add(Me.txt182)
        Me.Controls.Add(Me.txt172)
        Me.Controls.Add(Me.txt162)
        Me.Controls.Add(Me.txt152)
        Me.Controls.Add(Me.txt252)
        Me.Controls.Add(Me.txt202)
        Me.Controls.Add(Me.txtPlayer2Legs)
        Me.Controls.Add(Me.txtTotalPoints1)
        Me.Controls.Add(Me.txtTotalPoints2)
        Me.Controls.Add(Me.lblLegs1)
        Me.Controls.Add(Me.lblExtraScore181)
        Me.Controls.Add(Me.lblExtraScore171)
        Me.Controls.Add(Me.lblExtraScoreB1)
        Me.Controls.Add(Me.lblExtraScore151)
        Me.Controls.Add(Me.lblExtraScore161)
        Me.Controls.Add(Me.lblExtraScore191)
        Me.Controls.Add(Me.pb2511)
        Me.Controls.Add(Me.pb2521)
        Me.Controls.Add(Me.pb2531)
        Me.Controls.Add(Me.pb1511)
        Me.Controls.Add(Me.pb1521)
        Me.Controls.Add(Me.pb1531)
        Me.Controls.Add(Me.pb1611)
        Me.Controls.Add(Me.pb1621)
        Me.Controls.Add(Me.pb1631)
        Me.Controls.Add(Me.pb1711)
        Me.Controls.Add(Me.pb1721)
        Me.Controls.Add(Me.pb1731)
        Me.Controls.Add(Me.pb1811)
        Me.Controls.Add(Me.pb1821)
        Me.Controls.Add(Me.pb1831)
        Me.Controls.Add(Me.pb1911)
        Me.Controls.Add(Me.pb1921)
        Me.Controls.Add(Me.pb1931)
        Me.Controls.Add(Me.pb2011)
        Me.Controls.Add(Me.pb2021)
        Me.Controls.Add(Me.pb2031)
        Me.Controls.Add(Me.lblExtraScore201)
        Me.Controls.Add(Me.lblHit1)
        Me.Controls.Add(Me.lvRounds1)
        Me.Controls.Add(Me.lbl191)
        Me.Controls.Add(Me.lblB1)
        Me.Controls.Add(Me.lbl151)
        Me.Controls.Add(Me.lbl161)
        Me.Controls.Add(Me.lbl171)
        Me.Controls.Add(Me.lbl181)
        Me.Controls.Add(Me.lvRounds2)
        Me.Controls.Add(Me.lbl201)
        Me.Controls.Add(Me.btn161)
        Me.Controls.Add(Me.btn151)
        Me.Controls.Add(Me.btn171)
        Me.Controls.Add(Me.btn181)
        Me.Controls.Add(Me.btn191)
        Me.Controls.Add(Me.btnB1)
        Me.Controls.Add(Me.btn201)
        Me.Controls.Add(Me.lblPlayer1)
        Me.Controls.Add(Me.lblPlayer2)
        Me.Controls.Add(Me.lblHit2)
        Me.Controls.Add(Me.lblExtraScore182)
        Me.Controls.Add(Me.lblExtraScore172)
        Me.Controls.Add(Me.lblExtraScoreB2)
        Me.Controls.Add(Me.lblExtraScore152)
        Me.Controls.Add(Me.lblExtraScore162)
        Me.Controls.Add(Me.lblExtraScore192)
        Me.Controls.Add(Me.pb2512)
        Me.Controls.Add(Me.pb2522)
        Me.Controls.Add(Me.pb2532)
        Me.Controls.Add(Me.pb1512)
        Me.Controls.Add(Me.pb1522)
        Me.Controls.Add(Me.pb1532)
        Me.Controls.Add(Me.pb1612)
        Me.Controls.Add(Me.pb1622)
        Me.Controls.Add(Me.pb1632)
        Me.Controls.Add(Me.pb1712)
        Me.Controls.Add(Me.pb1722)
        Me.Controls.Add(Me.pb1732)
        Me.Controls.Add(Me.pb1812)
        Me.Controls.Add(Me.pb1822)
        Me.Controls.Add(Me.pb1832)
        Me.Controls.Add(Me.pb1912)
        Me.Controls.Add(Me.pb1922)
        Me.Controls.Add(Me.pb1932)
        Me.Controls.Add(Me.lblExtraScore202)
        Me.Controls.Add(Me.lbl202)
        Me.Controls.Add(Me.pb2032)
        Me.Controls.Add(Me.pb2022)
        Me.Controls.Add(Me.pb2012)
        Me.Controls.Add(Me.lbl192)
        Me.Controls.Add(Me.lblB2)
        Me.Controls.Add(Me.lbl182)
        Me.Controls.Add(Me.lbl152)
        Me.Controls.Add(Me.lbl162)
        Me.Controls.Add(Me.lbl172)
        Me.Controls.Add(Me.btn202)
        Me.Controls.Add(Me.btnB2)
        Me.Controls.Add(Me.btn192)
        Me.Controls.Add(Me.btn162)
        Me.Controls.Add(Me.btn152)
        Me.Controls.Add(Me.btn172)
        Me.Controls.Add(Me.btn182)
        Me.Controls.Add(Me.lblTotalPoints1)
        Me.Controls.Add(Me.lblTotalPoints2)
        Me.Controls.Add(Me.lblLegs2)
        Me.Controls.Add(Me.lblPlaying)
        Me.Controls.Add(Me.lblThrow1)
        Me.Controls.Add(Me.pbPlayer2)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDiscard)
        Me.Controls.Add(Me.leftSandBarDock)
        Me.Controls.Add(Me.rightSandBarDock)
        Me.Controls.Add(Me.bottomSandBarDock)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCricketL"
        Me.Text = "Cricket"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.epFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.epFilter.ResumeLayout(False)
        Me.dcDatabase.ResumeLayout(False)
        CType(Me.tpDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpDatabase.ResumeLayout(False)
        CType(Me.epDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.epDatabase.ResumeLayout(False)
        Me.bottomSandDock.ResumeLayout(False)
        CType(Me.DsLCricket1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.topSandBarDock.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
