Partial Public Class frmDoubles
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDoubles))
        Me.PanelBox = New System.Windows.Forms.Panel()
        Me.btnChart = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDouble = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.cboFilter = New System.Windows.Forms.ComboBox()
        Me.txtGrandAverage = New System.Windows.Forms.TextBox()
        Me.txtPercentage = New GarnoLio.LCD()
        Me.lvRounds = New System.Windows.Forms.ListView()
        Me.chRound = New System.Windows.Forms.ColumnHeader()
        Me.chHit = New System.Windows.Forms.ColumnHeader()
        Me.chDoubles = New System.Windows.Forms.ColumnHeader()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblSubmit = New System.Windows.Forms.Label()
        Me.lblCancel = New System.Windows.Forms.Label()
        Me.lblSave = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblDelete = New System.Windows.Forms.Label()
        Me.lblGrandAverage = New System.Windows.Forms.Label()
        Me.chkBull = New System.Windows.Forms.CheckBox()
        Me.lblchkBull = New System.Windows.Forms.Label()
        Me.lblHit = New System.Windows.Forms.Label()
        Me.lblNextDouble = New System.Windows.Forms.Label()
        Me.picBullPre = New System.Windows.Forms.PictureBox()
        Me.picBullNext = New System.Windows.Forms.PictureBox()
        Me.picBull = New System.Windows.Forms.PictureBox()
        Me.lvDataBase = New System.Windows.Forms.ListView()
        Me.chDate = New System.Windows.Forms.ColumnHeader()
        Me.chTime = New System.Windows.Forms.ColumnHeader()
        Me.chPercentage = New System.Windows.Forms.ColumnHeader()
        Me.chBull = New System.Windows.Forms.ColumnHeader()
        Me.DataBaseImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.lvMonthly = New System.Windows.Forms.ListView()
        Me.chMonth = New System.Windows.Forms.ColumnHeader()
        Me.chPerc = New System.Windows.Forms.ColumnHeader()
        Me.bottomSandBarDock = New TD.SandBar.ToolBarContainer()
        Me.SandBarManager1 = New TD.SandBar.SandBarManager()
        Me.leftSandBarDock = New TD.SandBar.ToolBarContainer()
        Me.rightSandBarDock = New TD.SandBar.ToolBarContainer()
        Me.topSandBarDock = New TD.SandBar.ToolBarContainer()
        Me.MenuBar1 = New TD.SandBar.MenuBar()
        Me.MenuBarItem1 = New TD.SandBar.MenuBarItem()
        Me.MenuBarItem2 = New TD.SandBar.MenuBarItem()
        Me.MenuBarItem3 = New TD.SandBar.MenuBarItem()
        Me.MenuBarItem4 = New TD.SandBar.MenuBarItem()
        Me.MenuBarItem5 = New TD.SandBar.MenuBarItem()
        Me.ctmDataBase = New TD.SandBar.ContextMenuBarItem()
        Me.btnEdit = New TD.SandBar.MenuButtonItem()
        Me.cmDelete = New TD.SandBar.MenuButtonItem()
        Me.btnView = New TD.SandBar.MenuButtonItem()
        Me.btnGridLines = New TD.SandBar.MenuButtonItem()
        Me.btnColumnOrder = New TD.SandBar.MenuButtonItem()
        Me.btnExport = New TD.SandBar.MenuButtonItem()
        Me.cmHTML = New TD.SandBar.MenuButtonItem()
        Me.cmExcel = New TD.SandBar.MenuButtonItem()
        Me.cmChart = New TD.SandBar.MenuButtonItem()
        Me.ToolBar1 = New TD.SandBar.ToolBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OleDbDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection()
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.DsDoubles1 = New DartPro.dsDoubles()
        Me.OleDbDataAdapter2 = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbInsertCommand2 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand()
        Me.DsAverageDoublesByMonth1 = New DartPro.dsAverageDoublesByMonth()
        Me.OleDbDataAdapter3 = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbInsertCommand3 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand3 = New System.Data.OleDb.OleDbCommand()
        Me.DsAverageDoublesByMonthWithBull1 = New DartPro.dsAverageDoublesByMonthWithBull()
        Me.OleDbDataAdapter4 = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbInsertCommand4 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand4 = New System.Data.OleDb.OleDbCommand()
        Me.DsAverageDoublesByMonthWithOutBull1 = New DartPro.dsAverageDoublesByMonthWithOutBull()
        Me.SandDockManager1 = New TD.SandDock.SandDockManager()
        Me.leftSandDock = New TD.SandDock.DockContainer()
        Me.dcDataBase = New TD.SandDock.DockControl()
        Me.ToolBar2 = New TD.SandBar.ToolBar()
        Me.tbbDelete = New TD.SandBar.ButtonItem()
        Me.tbbGridlines = New TD.SandBar.ButtonItem()
        Me.tbbColumnorder = New TD.SandBar.ButtonItem()
        Me.tbbHTML = New TD.SandBar.ButtonItem()
        Me.tbbExcel = New TD.SandBar.ButtonItem()
        Me.tbbChart = New TD.SandBar.ButtonItem()
        Me.dcMonthly = New TD.SandDock.DockControl()
        Me.rightSandDock = New TD.SandDock.DockContainer()
        Me.bottomSandDock = New TD.SandDock.DockContainer()
        Me.topSandDock = New TD.SandDock.DockContainer()
        Me.PanelBox.SuspendLayout()
        CType(Me.DsDoubles1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAverageDoublesByMonth1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAverageDoublesByMonthWithBull1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAverageDoublesByMonthWithOutBull1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dcDataBase.SuspendLayout()
        Me.dcMonthly.SuspendLayout()
        Me.bottomSandDock.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBox
        '
        Me.PanelBox.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PanelBox.Controls.Add(Me.btnChart)
        Me.PanelBox.Controls.Add(Me.Label5)
        Me.PanelBox.Controls.Add(Me.Label4)
        Me.PanelBox.Controls.Add(Me.Label3)
        Me.PanelBox.Controls.Add(Me.Label2)
        Me.PanelBox.Controls.Add(Me.lblDouble)
        Me.PanelBox.Controls.Add(Me.Label1)
        Me.PanelBox.Controls.Add(Me.lblFilter)
        Me.PanelBox.Controls.Add(Me.cboFilter)
        Me.PanelBox.Controls.Add(Me.txtGrandAverage)
        Me.PanelBox.Controls.Add(Me.txtPercentage)
        Me.PanelBox.Controls.Add(Me.lvRounds)
        Me.PanelBox.Controls.Add(Me.btnSubmit)
        Me.PanelBox.Controls.Add(Me.btnCancel)
        Me.PanelBox.Controls.Add(Me.btnSave)
        Me.PanelBox.Controls.Add(Me.lblSubmit)
        Me.PanelBox.Controls.Add(Me.lblCancel)
        Me.PanelBox.Controls.Add(Me.lblSave)
        Me.PanelBox.Controls.Add(Me.btnDelete)
        Me.PanelBox.Controls.Add(Me.lblDelete)
        Me.PanelBox.Controls.Add(Me.lblGrandAverage)
        Me.PanelBox.Controls.Add(Me.chkBull)
        Me.PanelBox.Controls.Add(Me.lblchkBull)
        Me.PanelBox.Controls.Add(Me.lblHit)
        Me.PanelBox.Controls.Add(Me.lblNextDouble)
        Me.PanelBox.Controls.Add(Me.picBullPre)
        Me.PanelBox.Controls.Add(Me.picBullNext)
        Me.PanelBox.Controls.Add(Me.picBull)
        Me.PanelBox.Location = New System.Drawing.Point(0, 0)
        Me.PanelBox.Name = "PanelBox"
        Me.PanelBox.Size = New System.Drawing.Size(778, 472)
        Me.PanelBox.TabIndex = 46
        '
        'btnChart
        '
        Me.btnChart.Enabled = False
        Me.btnChart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChart.Location = New System.Drawing.Point(482, 418)
        Me.btnChart.Name = "btnChart"
        Me.btnChart.Size = New System.Drawing.Size(128, 20)
        Me.btnChart.TabIndex = 60
        Me.btnChart.Text = "Show Chart"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(486, 335)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 28)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Hit the delete button to delete this game."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(486, 272)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 28)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Hit the save button to save your game."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(486, 209)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 28)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Hit the cancel button to cancel your last score."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(486, 146)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 28)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Hit the submit button after every three darts."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDouble
        '
        Me.lblDouble.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblDouble.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDouble.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblDouble.Location = New System.Drawing.Point(496, 114)
        Me.lblDouble.Name = "lblDouble"
        Me.lblDouble.TabIndex = 55
        Me.lblDouble.Text = "Double 1"
        Me.lblDouble.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(496, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Next:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblFilter.Location = New System.Drawing.Point(620, 345)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(143, 20)
        Me.lblFilter.TabIndex = 0
        Me.lblFilter.Text = "Filter Database"
        Me.lblFilter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboFilter
        '
        Me.cboFilter.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFilter.Items.AddRange(New Object() {"Show All Games", "Games With Bull", "Games Without Bull"})
        Me.cboFilter.Location = New System.Drawing.Point(620, 369)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(143, 21)
        Me.cboFilter.TabIndex = 17
        '
        'txtGrandAverage
        '
        Me.txtGrandAverage.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtGrandAverage.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.txtGrandAverage.Location = New System.Drawing.Point(620, 418)
        Me.txtGrandAverage.Name = "txtGrandAverage"
        Me.txtGrandAverage.ReadOnly = True
        Me.txtGrandAverage.Size = New System.Drawing.Size(143, 20)
        Me.txtGrandAverage.TabIndex = 48
        Me.txtGrandAverage.Text = ""
        Me.txtGrandAverage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtGrandAverage, "The grand average of all your saved games in the database.")
        '
        'txtPercentage
        '
        Me.txtPercentage.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtPercentage.BackGroundFill = GarnoLio.LCD.LCDBackColor.LightGreen
        Me.txtPercentage.CustomColor = False
        Me.txtPercentage.Digits = 5
        Me.txtPercentage.FontBlue = 100
        Me.txtPercentage.FontGreen = 66
        Me.txtPercentage.FontRed = 44
        Me.txtPercentage.Location = New System.Drawing.Point(482, 2)
        Me.txtPercentage.Look = GarnoLio.LCD.Mode.Classic
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(281, 90)
        Me.txtPercentage.TabIndex = 91
        Me.txtPercentage.Text = "100.00"
        Me.txtPercentage.TextSize = 60.0!
        Me.ToolTip1.SetToolTip(Me.txtPercentage, "Double Percentage")
        '
        'lvRounds
        '
        Me.lvRounds.AllowColumnReorder = True
        Me.lvRounds.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lvRounds.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chRound, Me.chHit, Me.chDoubles})
        Me.lvRounds.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lvRounds.Location = New System.Drawing.Point(620, 121)
        Me.lvRounds.Name = "lvRounds"
        Me.lvRounds.Size = New System.Drawing.Size(143, 220)
        Me.lvRounds.TabIndex = 44
        Me.lvRounds.View = System.Windows.Forms.View.Details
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
        'chDoubles
        '
        Me.chDoubles.Text = "Doubles"
        Me.chDoubles.Width = 63
        '
        'btnSubmit
        '
        Me.btnSubmit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnSubmit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSubmit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnSubmit.Location = New System.Drawing.Point(509, 175)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 20)
        Me.btnSubmit.TabIndex = 1
        Me.btnSubmit.Text = "Submit"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnCancel.Location = New System.Drawing.Point(509, 238)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 20)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnSave.Location = New System.Drawing.Point(509, 301)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 20)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        '
        'lblSubmit
        '
        Me.lblSubmit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSubmit.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lblSubmit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblSubmit.Location = New System.Drawing.Point(482, 142)
        Me.lblSubmit.Name = "lblSubmit"
        Me.lblSubmit.Size = New System.Drawing.Size(128, 59)
        Me.lblSubmit.TabIndex = 40
        Me.lblSubmit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCancel
        '
        Me.lblCancel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblCancel.Location = New System.Drawing.Point(482, 205)
        Me.lblCancel.Name = "lblCancel"
        Me.lblCancel.Size = New System.Drawing.Size(128, 59)
        Me.lblCancel.TabIndex = 40
        Me.lblCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSave
        '
        Me.lblSave.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblSave.Location = New System.Drawing.Point(482, 268)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.Size = New System.Drawing.Size(128, 59)
        Me.lblSave.TabIndex = 40
        Me.lblSave.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnDelete.Location = New System.Drawing.Point(512, 364)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 20)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "Delete"
        '
        'lblDelete
        '
        Me.lblDelete.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblDelete.Location = New System.Drawing.Point(482, 331)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Size = New System.Drawing.Size(128, 59)
        Me.lblDelete.TabIndex = 40
        Me.lblDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblGrandAverage
        '
        Me.lblGrandAverage.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblGrandAverage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblGrandAverage.Location = New System.Drawing.Point(620, 394)
        Me.lblGrandAverage.Name = "lblGrandAverage"
        Me.lblGrandAverage.Size = New System.Drawing.Size(143, 20)
        Me.lblGrandAverage.TabIndex = 40
        Me.lblGrandAverage.Text = "Filtered Grand Average"
        Me.lblGrandAverage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkBull
        '
        Me.chkBull.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.chkBull.Checked = True
        Me.chkBull.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBull.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBull.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBull.Location = New System.Drawing.Point(506, 395)
        Me.chkBull.Name = "chkBull"
        Me.chkBull.Size = New System.Drawing.Size(80, 18)
        Me.chkBull.TabIndex = 49
        Me.chkBull.Text = "Include Bull"
        '
        'lblchkBull
        '
        Me.lblchkBull.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblchkBull.Location = New System.Drawing.Point(482, 394)
        Me.lblchkBull.Name = "lblchkBull"
        Me.lblchkBull.Size = New System.Drawing.Size(128, 20)
        Me.lblchkBull.TabIndex = 50
        '
        'lblHit
        '
        Me.lblHit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblHit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblHit.Location = New System.Drawing.Point(620, 96)
        Me.lblHit.Name = "lblHit"
        Me.lblHit.Size = New System.Drawing.Size(143, 21)
        Me.lblHit.TabIndex = 40
        Me.lblHit.Text = "Hits per Round"
        Me.lblHit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNextDouble
        '
        Me.lblNextDouble.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblNextDouble.Location = New System.Drawing.Point(482, 96)
        Me.lblNextDouble.Name = "lblNextDouble"
        Me.lblNextDouble.Size = New System.Drawing.Size(128, 42)
        Me.lblNextDouble.TabIndex = 54
        '
        'picBullPre
        '
        Me.picBullPre.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.picBullPre.Cursor = System.Windows.Forms.Cursors.Default
        Me.picBullPre.Location = New System.Drawing.Point(4, 2)
        Me.picBullPre.Name = "picBullPre"
        Me.picBullPre.Size = New System.Drawing.Size(460, 460)
        Me.picBullPre.TabIndex = 42
        Me.picBullPre.TabStop = False
        '
        'picBullNext
        '
        Me.picBullNext.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.picBullNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.picBullNext.Location = New System.Drawing.Point(4, 2)
        Me.picBullNext.Name = "picBullNext"
        Me.picBullNext.Size = New System.Drawing.Size(460, 460)
        Me.picBullNext.TabIndex = 43
        Me.picBullNext.TabStop = False
        '
        'picBull
        '
        Me.picBull.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.picBull.Cursor = System.Windows.Forms.Cursors.Default
        Me.picBull.Location = New System.Drawing.Point(4, 2)
        Me.picBull.Name = "picBull"
        Me.picBull.Size = New System.Drawing.Size(460, 460)
        Me.picBull.TabIndex = 0
        Me.picBull.TabStop = False
        '
        'lvDataBase
        '
        Me.lvDataBase.AllowColumnReorder = True
        Me.lvDataBase.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chDate, Me.chTime, Me.chPercentage, Me.chBull})
        Me.lvDataBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvDataBase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lvDataBase.FullRowSelect = True
        Me.lvDataBase.Location = New System.Drawing.Point(0, 24)
        Me.lvDataBase.Name = "lvDataBase"
        Me.lvDataBase.Size = New System.Drawing.Size(772, 178)
        Me.lvDataBase.SmallImageList = Me.DataBaseImageList
        Me.lvDataBase.TabIndex = 45
        Me.lvDataBase.View = System.Windows.Forms.View.Details
        '
        'chDate
        '
        Me.chDate.Text = "Date"
        Me.chDate.Width = 80
        '
        'chTime
        '
        Me.chTime.Text = "Time"
        Me.chTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chTime.Width = 82
        '
        'chPercentage
        '
        Me.chPercentage.Text = "Percentage"
        Me.chPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chPercentage.Width = 74
        '
        'chBull
        '
        Me.chBull.Text = "Bull inc."
        Me.chBull.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataBaseImageList
        '
        Me.DataBaseImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.DataBaseImageList.ImageStream = CType(resources.GetObject("DataBaseImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.DataBaseImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'lvMonthly
        '
        Me.lvMonthly.AllowColumnReorder = True
        Me.lvMonthly.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chMonth, Me.chPerc})
        Me.lvMonthly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvMonthly.Location = New System.Drawing.Point(0, 0)
        Me.lvMonthly.Name = "lvMonthly"
        Me.lvMonthly.Size = New System.Drawing.Size(772, 202)
        Me.lvMonthly.SmallImageList = Me.DataBaseImageList
        Me.lvMonthly.TabIndex = 47
        Me.lvMonthly.View = System.Windows.Forms.View.Details
        '
        'chMonth
        '
        Me.chMonth.Text = "Month"
        Me.chMonth.Width = 89
        '
        'chPerc
        '
        Me.chPerc.Text = "Percentage"
        Me.chPerc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chPerc.Width = 82
        '
        'bottomSandBarDock
        '
        Me.bottomSandBarDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandBarDock.Guid = New System.Guid("b196547c-3b66-44ae-8cd5-21bcef41911a")
        Me.bottomSandBarDock.Location = New System.Drawing.Point(0, 469)
        Me.bottomSandBarDock.Manager = Me.SandBarManager1
        Me.bottomSandBarDock.Name = "bottomSandBarDock"
        Me.bottomSandBarDock.Size = New System.Drawing.Size(772, 0)
        Me.bottomSandBarDock.TabIndex = 70
        '
        'SandBarManager1
        '
        Me.SandBarManager1.OwnerForm = Me
        '
        'leftSandBarDock
        '
        Me.leftSandBarDock.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSandBarDock.Guid = New System.Guid("16200b72-5edc-4014-a44f-2d8645ef4a74")
        Me.leftSandBarDock.Location = New System.Drawing.Point(0, 0)
        Me.leftSandBarDock.Manager = Me.SandBarManager1
        Me.leftSandBarDock.Name = "leftSandBarDock"
        Me.leftSandBarDock.Size = New System.Drawing.Size(0, 469)
        Me.leftSandBarDock.TabIndex = 68
        '
        'rightSandBarDock
        '
        Me.rightSandBarDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightSandBarDock.Guid = New System.Guid("26e8f4d9-3146-41af-8118-0dd9c318b4d6")
        Me.rightSandBarDock.Location = New System.Drawing.Point(772, 0)
        Me.rightSandBarDock.Manager = Me.SandBarManager1
        Me.rightSandBarDock.Name = "rightSandBarDock"
        Me.rightSandBarDock.Size = New System.Drawing.Size(0, 469)
        Me.rightSandBarDock.TabIndex = 69
        '
        'topSandBarDock
        '
        Me.topSandBarDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.topSandBarDock.Guid = New System.Guid("36f5a286-3d70-436c-a1e5-a461b29a33ed")
        Me.topSandBarDock.Location = New System.Drawing.Point(0, 0)
        Me.topSandBarDock.Manager = Me.SandBarManager1
        Me.topSandBarDock.Name = "topSandBarDock"
        Me.topSandBarDock.Size = New System.Drawing.Size(772, 0)
        Me.topSandBarDock.TabIndex = 71
        '
        'MenuBar1
        '
        Me.MenuBar1.Guid = New System.Guid("5be49da2-7a46-4b97-8710-ec6d6934ad00")
        Me.MenuBar1.ImageList = Me.DataBaseImageList
        Me.MenuBar1.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.MenuBarItem1, Me.MenuBarItem2, Me.MenuBarItem3, Me.MenuBarItem4, Me.MenuBarItem5, Me.ctmDataBase})
        Me.MenuBar1.Location = New System.Drawing.Point(0, 18)
        Me.MenuBar1.Name = "MenuBar1"
        Me.MenuBar1.OwnerForm = Me
        Me.MenuBar1.Size = New System.Drawing.Size(772, 22)
        Me.MenuBar1.TabIndex = 66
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
        Me.MenuBarItem4.Text = "&Window"
        '
        'MenuBarItem5
        '
        Me.MenuBarItem5.Text = "&Help"
        '
        'ctmDataBase
        '
        Me.ctmDataBase.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.btnEdit, Me.btnView, Me.btnExport, Me.cmChart})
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
        'ToolBar1
        '
        Me.ToolBar1.DockLine = 1
        Me.ToolBar1.Guid = New System.Guid("0cd792a7-776f-44e5-96ec-7fcdb31bd2dc")
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(772, 18)
        Me.ToolBar1.TabIndex = 67
        Me.ToolBar1.Visible = False
        '
        'OleDbDataAdapter1
        '
        Me.OleDbDataAdapter1.DeleteCommand = Me.OleDbDeleteCommand1
        Me.OleDbDataAdapter1.InsertCommand = Me.OleDbInsertCommand1
        Me.OleDbDataAdapter1.SelectCommand = Me.OleDbSelectCommand1
        Me.OleDbDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "tblDoubles", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Date", "Date"), New System.Data.Common.DataColumnMapping("Time", "Time"), New System.Data.Common.DataColumnMapping("Percentage", "Percentage"), New System.Data.Common.DataColumnMapping("Bull", "Bull")})})
        Me.OleDbDataAdapter1.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM tblDoubles WHERE (ID = ?) AND (Bull = ?) AND ([Date] = ? OR ? IS NULL" & _
        " AND [Date] IS NULL) AND (Percentage = ? OR ? IS NULL AND Percentage IS NULL) AN" & _
        "D ([Time] = ? OR ? IS NULL AND [Time] IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Bull", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Bull", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Percentage", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Percentage", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Percentage1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Percentage", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Time", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Time", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Time1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Time", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbConnection1
        '
        Me.OleDbConnection1.ConnectionString = "Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Registry Path=;Jet OLEDB:Database L" & _
        "ocking Mode=1;Jet OLEDB:Database Password=;Data Source="".\Data\Doubles.mdb"";Pas" & _
        "sword=;Jet OLEDB:Engine Type=5;Jet OLEDB:Global Bulk Transactions=1;Provider=""M" & _
        "icrosoft.Jet.OLEDB.4.0"";Jet OLEDB:System database=;Jet OLEDB:SFP=False;Extended " & _
        "Properties=;Mode=Share Deny None;Jet OLEDB:New Database Password=;Jet OLEDB:Crea" & _
        "te System Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:" & _
        "Compact Without Replica Repair=False;User ID=Admin;Jet OLEDB:Encrypt Database=Fa" & _
        "lse"
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO tblDoubles([Date], [Time], Percentage, Bull) VALUES (?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Date", System.Data.OleDb.OleDbType.DBDate, 0, "Date"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Time", System.Data.OleDb.OleDbType.VarWChar, 50, "Time"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Percentage", System.Data.OleDb.OleDbType.Double, 0, "Percentage"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Bull", System.Data.OleDb.OleDbType.Boolean, 2, "Bull"))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT ID, [Date], [Time], Percentage, Bull FROM tblDoubles"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE tblDoubles SET [Date] = ?, [Time] = ?, Percentage = ?, Bull = ? WHERE (ID " & _
        "= ?) AND (Bull = ?) AND ([Date] = ? OR ? IS NULL AND [Date] IS NULL) AND (Percen" & _
        "tage = ? OR ? IS NULL AND Percentage IS NULL) AND ([Time] = ? OR ? IS NULL AND [" & _
        "Time] IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Date", System.Data.OleDb.OleDbType.DBDate, 0, "Date"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Time", System.Data.OleDb.OleDbType.VarWChar, 50, "Time"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Percentage", System.Data.OleDb.OleDbType.Double, 0, "Percentage"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Bull", System.Data.OleDb.OleDbType.Boolean, 2, "Bull"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Bull", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Bull", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Percentage", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Percentage", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Percentage1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Percentage", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Time", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Time", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Time1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Time", System.Data.DataRowVersion.Original, Nothing))
        '
        'DsDoubles1
        '
        Me.DsDoubles1.DataSetName = "dsDoubles"
        Me.DsDoubles1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'OleDbDataAdapter2
        '
        Me.OleDbDataAdapter2.InsertCommand = Me.OleDbInsertCommand2
        Me.OleDbDataAdapter2.SelectCommand = Me.OleDbSelectCommand2
        Me.OleDbDataAdapter2.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "qDoubles", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Date By Month", "Date By Month"), New System.Data.Common.DataColumnMapping("Avg Of Percentage", "Avg Of Percentage")})})
        '
        'OleDbInsertCommand2
        '
        Me.OleDbInsertCommand2.CommandText = "INSERT INTO qDoubles([Date By Month], [Avg Of Percentage]) VALUES (?, ?)"
        Me.OleDbInsertCommand2.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Date_By_Month", System.Data.OleDb.OleDbType.VarWChar, 255, "Date By Month"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Avg_Of_Percentage", System.Data.OleDb.OleDbType.Double, 0, "Avg Of Percentage"))
        '
        'OleDbSelectCommand2
        '
        Me.OleDbSelectCommand2.CommandText = "SELECT [Date By Month], [Avg Of Percentage] FROM qDoubles"
        Me.OleDbSelectCommand2.Connection = Me.OleDbConnection1
        '
        'DsAverageDoublesByMonth1
        '
        Me.DsAverageDoublesByMonth1.DataSetName = "dsAverageDoublesByMonth"
        Me.DsAverageDoublesByMonth1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'OleDbDataAdapter3
        '
        Me.OleDbDataAdapter3.InsertCommand = Me.OleDbInsertCommand3
        Me.OleDbDataAdapter3.SelectCommand = Me.OleDbSelectCommand3
        Me.OleDbDataAdapter3.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "qDoublesWithBull", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("DateByMonthWithBull", "DateByMonthWithBull"), New System.Data.Common.DataColumnMapping("AvgPercWithBull", "AvgPercWithBull")})})
        '
        'OleDbInsertCommand3
        '
        Me.OleDbInsertCommand3.CommandText = "INSERT INTO qDoublesWithBull(DateByMonthWithBull, AvgPercWithBull) VALUES (?, ?)"
        Me.OleDbInsertCommand3.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("DateByMonthWithBull", System.Data.OleDb.OleDbType.VarWChar, 255, "DateByMonthWithBull"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("AvgPercWithBull", System.Data.OleDb.OleDbType.Double, 0, "AvgPercWithBull"))
        '
        'OleDbSelectCommand3
        '
        Me.OleDbSelectCommand3.CommandText = "SELECT DateByMonthWithBull, AvgPercWithBull FROM qDoublesWithBull"
        Me.OleDbSelectCommand3.Connection = Me.OleDbConnection1
        '
        'DsAverageDoublesByMonthWithBull1
        '
        Me.DsAverageDoublesByMonthWithBull1.DataSetName = "dsAverageDoublesByMonthWithBull"
        Me.DsAverageDoublesByMonthWithBull1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'OleDbDataAdapter4
        '
        Me.OleDbDataAdapter4.InsertCommand = Me.OleDbInsertCommand4
        Me.OleDbDataAdapter4.SelectCommand = Me.OleDbSelectCommand4
        Me.OleDbDataAdapter4.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "qDoublesWithOutBull", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("DateByMonthWithOutBull", "DateByMonthWithOutBull"), New System.Data.Common.DataColumnMapping("AvgPercWithOutBull", "AvgPercWithOutBull")})})
        '
        'OleDbInsertCommand4
        '
        Me.OleDbInsertCommand4.CommandText = "INSERT INTO qDoublesWithOutBull(DateByMonthWithOutBull, AvgPercWithOutBull) VALUE" & _
        "S (?, ?)"
        Me.OleDbInsertCommand4.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("DateByMonthWithOutBull", System.Data.OleDb.OleDbType.VarWChar, 255, "DateByMonthWithOutBull"))
        Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("AvgPercWithOutBull", System.Data.OleDb.OleDbType.Double, 0, "AvgPercWithOutBull"))
        '
        'OleDbSelectCommand4
        '
        Me.OleDbSelectCommand4.CommandText = "SELECT DateByMonthWithOutBull, AvgPercWithOutBull FROM qDoublesWithOutBull"
        Me.OleDbSelectCommand4.Connection = Me.OleDbConnection1
        '
        'DsAverageDoublesByMonthWithOutBull1
        '
        Me.DsAverageDoublesByMonthWithOutBull1.DataSetName = "dsAverageDoublesByMonthWithOutBull"
        Me.DsAverageDoublesByMonthWithOutBull1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'SandDockManager1
        '
        Me.SandDockManager1.DockingManager = TD.SandDock.DockingManager.Whidbey
        Me.SandDockManager1.OwnerForm = Me
        Me.SandDockManager1.Renderer = New TD.SandDock.Rendering.Office2003Renderer()
        '
        'leftSandDock
        '
        Me.leftSandDock.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSandDock.Guid = New System.Guid("4628cf1b-64d0-4de6-8b92-a4d351af7357")
        Me.leftSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400)
        Me.leftSandDock.Location = New System.Drawing.Point(0, 0)
        Me.leftSandDock.Manager = Me.SandDockManager1
        Me.leftSandDock.Name = "leftSandDock"
        Me.leftSandDock.Size = New System.Drawing.Size(0, 215)
        Me.leftSandDock.TabIndex = 72
        '
        'dcDataBase
        '
        Me.dcDataBase.Closable = False
        Me.dcDataBase.Controls.Add(Me.lvDataBase)
        Me.dcDataBase.Controls.Add(Me.ToolBar2)
        Me.dcDataBase.Floatable = False
        Me.dcDataBase.FloatingSize = New System.Drawing.Size(500, 400)
        Me.dcDataBase.Guid = New System.Guid("d6c08f9b-b284-49a9-95a5-00fdbb9b0391")
        Me.dcDataBase.Location = New System.Drawing.Point(0, 29)
        Me.dcDataBase.Name = "dcDataBase"
        Me.dcDataBase.Size = New System.Drawing.Size(772, 202)
        Me.dcDataBase.TabImage = CType(resources.GetObject("dcDataBase.TabImage"), System.Drawing.Image)
        Me.dcDataBase.TabIndex = 0
        Me.dcDataBase.Text = "Round The Board Database"
        '
        'ToolBar2
        '
        Me.ToolBar2.DockLine = 1
        Me.ToolBar2.DrawActionsButton = False
        Me.ToolBar2.Guid = New System.Guid("ca8fec54-08f3-4bb5-9edf-4f2b7d096f5a")
        Me.ToolBar2.ImageList = Me.DataBaseImageList
        Me.ToolBar2.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.tbbDelete, Me.tbbGridlines, Me.tbbColumnorder, Me.tbbHTML, Me.tbbExcel, Me.tbbChart})
        Me.ToolBar2.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar2.Name = "ToolBar2"
        Me.ToolBar2.Overflow = TD.SandBar.ToolBarOverflow.None
        Me.ToolBar2.Resizable = False
        Me.ToolBar2.Size = New System.Drawing.Size(772, 24)
        Me.ToolBar2.TabIndex = 92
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
        'dcMonthly
        '
        Me.dcMonthly.Closable = False
        Me.dcMonthly.Controls.Add(Me.lvMonthly)
        Me.dcMonthly.Floatable = False
        Me.dcMonthly.FloatingSize = New System.Drawing.Size(300, 400)
        Me.dcMonthly.Guid = New System.Guid("febb5db0-6fcd-427e-af8e-25f5a0f2b2af")
        Me.dcMonthly.Location = New System.Drawing.Point(0, 29)
        Me.dcMonthly.Name = "dcMonthly"
        Me.dcMonthly.Size = New System.Drawing.Size(772, 202)
        Me.dcMonthly.TabImage = CType(resources.GetObject("dcMonthly.TabImage"), System.Drawing.Image)
        Me.dcMonthly.TabIndex = 1
        Me.dcMonthly.Text = "Montly Averages"
        '
        'rightSandDock
        '
        Me.rightSandDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightSandDock.Guid = New System.Guid("bde700af-5dc9-4931-b017-e190cbf019f1")
        Me.rightSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400)
        Me.rightSandDock.Location = New System.Drawing.Point(772, 0)
        Me.rightSandDock.Manager = Me.SandDockManager1
        Me.rightSandDock.Name = "rightSandDock"
        Me.rightSandDock.Size = New System.Drawing.Size(0, 215)
        Me.rightSandDock.TabIndex = 73
        '
        'bottomSandDock
        '
        Me.bottomSandDock.Controls.Add(Me.dcDataBase)
        Me.bottomSandDock.Controls.Add(Me.dcMonthly)
        Me.bottomSandDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandDock.Guid = New System.Guid("f17c3bf8-28ca-4595-9aa1-223311132f37")
        Me.bottomSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(772, 250, New TD.SandDock.DockControl() {Me.dcDataBase, Me.dcMonthly}, Me.dcDataBase)})
        Me.bottomSandDock.Location = New System.Drawing.Point(0, 215)
        Me.bottomSandDock.Manager = Me.SandDockManager1
        Me.bottomSandDock.Name = "bottomSandDock"
        Me.bottomSandDock.Size = New System.Drawing.Size(772, 254)
        Me.bottomSandDock.TabIndex = 74
        '
        'topSandDock
        '
        Me.topSandDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.topSandDock.Guid = New System.Guid("66f86d51-b011-4b75-a7bf-4b807e938be3")
        Me.topSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400)
        Me.topSandDock.Location = New System.Drawing.Point(0, 0)
        Me.topSandDock.Manager = Me.SandDockManager1
        Me.topSandDock.Name = "topSandDock"
        Me.topSandDock.Size = New System.Drawing.Size(772, 0)
        Me.topSandDock.TabIndex = 75
        '
        'frmDoubles
        '
        Me.AcceptButton = Me.btnSubmit
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(772, 469)
        Me.Controls.Add(Me.MenuBar1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.leftSandDock)
        Me.Controls.Add(Me.rightSandDock)
        Me.Controls.Add(Me.bottomSandDock)
        Me.Controls.Add(Me.topSandDock)
        Me.Controls.Add(Me.leftSandBarDock)
        Me.Controls.Add(Me.rightSandBarDock)
        Me.Controls.Add(Me.bottomSandBarDock)
        Me.Controls.Add(Me.topSandBarDock)
        Me.Controls.Add(Me.PanelBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDoubles"
        Me.Text = "Round The Board"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelBox.ResumeLayout(False)
        CType(Me.DsDoubles1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAverageDoublesByMonth1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAverageDoublesByMonthWithBull1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAverageDoublesByMonthWithOutBull1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.dcDataBase.ResumeLayout(False)
        Me.dcMonthly.ResumeLayout(False)
        Me.bottomSandDock.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
