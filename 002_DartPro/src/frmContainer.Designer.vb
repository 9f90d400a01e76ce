Partial Class frmContainer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents StatusBar As System.Windows.Forms.StatusBar
    Friend WithEvents timer As System.Windows.Forms.Timer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtGame As System.Windows.Forms.StatusBarPanel
    Friend WithEvents txtTime As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SandBarManager1 As TD.SandBar.SandBarManager
    Friend WithEvents leftSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents rightSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents bottomSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents topSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents MenuBar1 As TD.SandBar.MenuBar
    Friend WithEvents mnuPractice As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuSave As TD.SandBar.MenuButtonItem

    Friend WithEvents MenuItem3 As TD.SandBar.MenuButtonItem
    Friend WithEvents MenuItem9 As TD.SandBar.MenuBarItem
    Friend WithEvents mnuCascade As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuHorizontal As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuVertical As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuIcons As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuShowDocked As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuHideDocked As TD.SandBar.MenuButtonItem
    Friend WithEvents MenuItem7 As TD.SandBar.MenuBarItem
    Friend WithEvents mnuAbout As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuHome As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuMail As TD.SandBar.MenuButtonItem
    Friend WithEvents ToolBar1 As TD.SandBar.ToolBar
    Friend WithEvents btn301 As TD.SandBar.ButtonItem
    Friend WithEvents btn501 As TD.SandBar.ButtonItem
    Friend WithEvents btnL501 As TD.SandBar.ButtonItem
    Friend WithEvents btnR501 As TD.SandBar.ButtonItem
    Friend WithEvents btnPractice As TD.SandBar.ButtonItem
    Friend WithEvents btnAverageShootOut As TD.SandBar.ButtonItem
    Friend WithEvents mnu301 As TD.SandBar.MenuButtonItem
    Friend WithEvents mnu501 As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuL501 As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuR501 As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuAverageShootOut As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFinishCalculator As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuDelete As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuDoubles As TD.SandBar.MenuButtonItem
    Friend WithEvents btnDoubles As TD.SandBar.ButtonItem
    Friend WithEvents mnuExport As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuHTML As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuExcel As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuWindow As TD.SandBar.MenuBarItem
    Friend WithEvents mnuChart As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuStats As TD.SandBar.MenuButtonItem
    Friend WithEvents btnCricket As TD.SandBar.ButtonItem
    Friend WithEvents btnCricketL As TD.SandBar.ButtonItem
    Friend WithEvents mnuCricket As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuCricketL As TD.SandBar.MenuButtonItem
    Friend WithEvents mnu501Me As TD.SandBar.MenuButtonItem
    Friend WithEvents btn501Me As TD.SandBar.ButtonItem
    Friend WithEvents mnuFile As TD.SandBar.MenuBarItem
    Friend WithEvents mnuTargetPractice As TD.SandBar.MenuButtonItem
    Friend WithEvents btnTargetPractice As TD.SandBar.ButtonItem
    Friend WithEvents mnuDonate As TD.SandBar.MenuButtonItem
    Friend WithEvents btnImportSounds As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuMelvazo As TD.SandBar.MenuButtonItem
    Friend WithEvents btnMelvazo As TD.SandBar.ButtonItem
    Friend WithEvents mnuScoreBoard As TD.SandBar.MenuButtonItem
    Friend WithEvents ToolBar2 As TD.SandBar.ToolBar
    Friend WithEvents btnScoreBoard As TD.SandBar.ButtonItem
    Friend WithEvents tbbChart As TD.SandBar.ButtonItem
    Friend WithEvents tbbStats As TD.SandBar.ButtonItem
    Friend WithEvents btnHome As TD.SandBar.ButtonItem
    Friend WithEvents btnFinishCalculator As TD.SandBar.ButtonItem
    Friend WithEvents cboGames As TD.SandBar.ComboBoxItem
    Friend WithEvents btnCloseChild As TD.SandBar.ButtonItem
    Friend WithEvents tbbImportSounds As TD.SandBar.ButtonItem
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmContainer))
        Me.StatusBar = New System.Windows.Forms.StatusBar
        Me.txtGame = New System.Windows.Forms.StatusBarPanel
        Me.txtTime = New System.Windows.Forms.StatusBarPanel
        Me.timer = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SandBarManager1 = New TD.SandBar.SandBarManager
        Me.bottomSandBarDock = New TD.SandBar.ToolBarContainer
        Me.leftSandBarDock = New TD.SandBar.ToolBarContainer
        Me.rightSandBarDock = New TD.SandBar.ToolBarContainer
        Me.topSandBarDock = New TD.SandBar.ToolBarContainer
        Me.MenuBar1 = New TD.SandBar.MenuBar
        Me.mnuFile = New TD.SandBar.MenuBarItem
        Me.mnuDelete = New TD.SandBar.MenuButtonItem
        Me.mnuSave = New TD.SandBar.MenuButtonItem
        Me.mnuExport = New TD.SandBar.MenuButtonItem
        Me.mnuHTML = New TD.SandBar.MenuButtonItem
        Me.mnuExcel = New TD.SandBar.MenuButtonItem
        Me.btnImportSounds = New TD.SandBar.MenuButtonItem
        Me.mnuChart = New TD.SandBar.MenuButtonItem
        Me.mnuStats = New TD.SandBar.MenuButtonItem
        Me.mnuScoreBoard = New TD.SandBar.MenuButtonItem
        Me.MenuItem3 = New TD.SandBar.MenuButtonItem
        Me.MenuItem9 = New TD.SandBar.MenuBarItem
        Me.mnu301 = New TD.SandBar.MenuButtonItem
        Me.mnu501 = New TD.SandBar.MenuButtonItem
        Me.mnu501Me = New TD.SandBar.MenuButtonItem
        Me.mnuL501 = New TD.SandBar.MenuButtonItem
        Me.mnuR501 = New TD.SandBar.MenuButtonItem
        Me.mnuAverageShootOut = New TD.SandBar.MenuButtonItem
        Me.mnuDoubles = New TD.SandBar.MenuButtonItem
        Me.mnuMelvazo = New TD.SandBar.MenuButtonItem
        Me.mnuCricket = New TD.SandBar.MenuButtonItem
        Me.mnuCricketL = New TD.SandBar.MenuButtonItem
        Me.mnuTargetPractice = New TD.SandBar.MenuButtonItem
        Me.mnuPractice = New TD.SandBar.MenuButtonItem
        Me.mnuFinishCalculator = New TD.SandBar.MenuButtonItem
        Me.MenuItem7 = New TD.SandBar.MenuBarItem
        Me.mnuAbout = New TD.SandBar.MenuButtonItem
        Me.mnuHome = New TD.SandBar.MenuButtonItem
        Me.mnuMail = New TD.SandBar.MenuButtonItem
        Me.mnuDonate = New TD.SandBar.MenuButtonItem
        Me.mnuWindow = New TD.SandBar.MenuBarItem
        Me.mnuCascade = New TD.SandBar.MenuButtonItem
        Me.mnuHorizontal = New TD.SandBar.MenuButtonItem
        Me.mnuVertical = New TD.SandBar.MenuButtonItem
        Me.mnuIcons = New TD.SandBar.MenuButtonItem
        Me.mnuShowDocked = New TD.SandBar.MenuButtonItem
        Me.mnuHideDocked = New TD.SandBar.MenuButtonItem
        Me.ToolBar1 = New TD.SandBar.ToolBar
        Me.btn301 = New TD.SandBar.ButtonItem
        Me.btn501 = New TD.SandBar.ButtonItem
        Me.btn501Me = New TD.SandBar.ButtonItem
        Me.btnL501 = New TD.SandBar.ButtonItem
        Me.btnR501 = New TD.SandBar.ButtonItem
        Me.btnAverageShootOut = New TD.SandBar.ButtonItem
        Me.btnDoubles = New TD.SandBar.ButtonItem
        Me.btnMelvazo = New TD.SandBar.ButtonItem
        Me.btnCricket = New TD.SandBar.ButtonItem
        Me.btnCricketL = New TD.SandBar.ButtonItem
        Me.btnTargetPractice = New TD.SandBar.ButtonItem
        Me.btnPractice = New TD.SandBar.ButtonItem
        Me.btnCloseChild = New TD.SandBar.ButtonItem
        Me.ToolBar2 = New TD.SandBar.ToolBar
        Me.btnScoreBoard = New TD.SandBar.ButtonItem
        Me.tbbChart = New TD.SandBar.ButtonItem
        Me.tbbStats = New TD.SandBar.ButtonItem
        Me.btnFinishCalculator = New TD.SandBar.ButtonItem
        Me.btnHome = New TD.SandBar.ButtonItem
        Me.cboGames = New TD.SandBar.ComboBoxItem
        Me.tbbImportSounds = New TD.SandBar.ButtonItem
        CType(Me.txtGame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.topSandBarDock.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 524)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.txtGame, Me.txtTime})
        Me.StatusBar.ShowPanels = True
        Me.StatusBar.Size = New System.Drawing.Size(784, 22)
        Me.StatusBar.TabIndex = 1
        '
        'txtGame
        '
        Me.txtGame.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.txtGame.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.txtGame.Width = 10
        '
        'txtTime
        '
        Me.txtTime.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.txtTime.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.txtTime.Width = 10
        '
        'timer
        '
        Me.timer.Enabled = True
        Me.timer.Interval = 1000
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'SandBarManager1
        '
        Me.SandBarManager1.OwnerForm = Me
        '
        'bottomSandBarDock
        '
        Me.bottomSandBarDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandBarDock.Guid = New System.Guid("deae48dd-6c03-48ac-9c60-1120a08b6e9f")
        Me.bottomSandBarDock.Location = New System.Drawing.Point(0, 546)
        Me.bottomSandBarDock.Manager = Me.SandBarManager1
        Me.bottomSandBarDock.Name = "bottomSandBarDock"
        Me.bottomSandBarDock.Size = New System.Drawing.Size(784, 0)
        Me.bottomSandBarDock.TabIndex = 5
        '
        'leftSandBarDock
        '
        Me.leftSandBarDock.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSandBarDock.Guid = New System.Guid("2c382383-e81d-463d-9b47-e88429968ade")
        Me.leftSandBarDock.Location = New System.Drawing.Point(0, 80)
        Me.leftSandBarDock.Manager = Me.SandBarManager1
        Me.leftSandBarDock.Name = "leftSandBarDock"
        Me.leftSandBarDock.Size = New System.Drawing.Size(0, 466)
        Me.leftSandBarDock.TabIndex = 3
        '
        'rightSandBarDock
        '
        Me.rightSandBarDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightSandBarDock.Guid = New System.Guid("d854be32-7300-4a3b-aaeb-dd307856c9dd")
        Me.rightSandBarDock.Location = New System.Drawing.Point(784, 80)
        Me.rightSandBarDock.Manager = Me.SandBarManager1
        Me.rightSandBarDock.Name = "rightSandBarDock"
        Me.rightSandBarDock.Size = New System.Drawing.Size(0, 466)
        Me.rightSandBarDock.TabIndex = 4
        '
        'topSandBarDock
        '
        Me.topSandBarDock.Controls.Add(Me.MenuBar1)
        Me.topSandBarDock.Controls.Add(Me.ToolBar1)
        Me.topSandBarDock.Controls.Add(Me.ToolBar2)
        Me.topSandBarDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.topSandBarDock.Guid = New System.Guid("04d6676a-26f3-4e77-a41a-2063e6c6eff9")
        Me.topSandBarDock.Location = New System.Drawing.Point(0, 0)
        Me.topSandBarDock.Manager = Me.SandBarManager1
        Me.topSandBarDock.Name = "topSandBarDock"
        Me.topSandBarDock.Size = New System.Drawing.Size(784, 80)
        Me.topSandBarDock.TabIndex = 6
        '
        'MenuBar1
        '
        Me.MenuBar1.AllowMerge = True
        Me.MenuBar1.Guid = New System.Guid("983558bd-3912-453b-aa71-8cf5ac0474f1")
        Me.MenuBar1.ImageList = Me.ImageList1
        Me.MenuBar1.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuFile, Me.MenuItem9, Me.MenuItem7, Me.mnuWindow})
        Me.MenuBar1.Location = New System.Drawing.Point(2, 0)
        Me.MenuBar1.Name = "MenuBar1"
        Me.MenuBar1.OwnerForm = Me
        Me.MenuBar1.Size = New System.Drawing.Size(782, 24)
        Me.MenuBar1.TabIndex = 0
        Me.MenuBar1.Visible = False
        '
        'mnuFile
        '
        Me.mnuFile.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuDelete, Me.mnuSave, Me.mnuExport, Me.btnImportSounds, Me.mnuChart, Me.mnuStats, Me.mnuScoreBoard, Me.MenuItem3})
        Me.mnuFile.Text = "&File"
        '
        'mnuDelete
        '
        Me.mnuDelete.Enabled = False
        Me.mnuDelete.ImageIndex = 23
        Me.mnuDelete.MergeAction = TD.SandBar.ItemMergeAction.MergeItems
        Me.mnuDelete.MergeIndex = 1
        Me.mnuDelete.Text = "Delete"
        '
        'mnuSave
        '
        Me.mnuSave.Enabled = False
        Me.mnuSave.ImageIndex = 22
        Me.mnuSave.Text = "Save"
        '
        'mnuExport
        '
        Me.mnuExport.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuHTML, Me.mnuExcel})
        Me.mnuExport.Text = "Export Database"
        '
        'mnuHTML
        '
        Me.mnuHTML.ImageIndex = 26
        Me.mnuHTML.Text = "Save as HTML"
        '
        'mnuExcel
        '
        Me.mnuExcel.ImageIndex = 27
        Me.mnuExcel.Text = "Save as Excel"
        '
        'btnImportSounds
        '
        Me.btnImportSounds.Image = CType(resources.GetObject("btnImportSounds.Image"), System.Drawing.Image)
        Me.btnImportSounds.Text = "Import Sounds"
        '
        'mnuChart
        '
        Me.mnuChart.BeginGroup = True
        Me.mnuChart.Enabled = False
        Me.mnuChart.ImageIndex = 28
        Me.mnuChart.Text = "Chart"
        '
        'mnuStats
        '
        Me.mnuStats.Enabled = False
        Me.mnuStats.ImageIndex = 29
        Me.mnuStats.Text = "Statistics"
        '
        'mnuScoreBoard
        '
        Me.mnuScoreBoard.ImageIndex = 36
        Me.mnuScoreBoard.Text = "Scoreboard Look and Feel"
        '
        'MenuItem3
        '
        Me.MenuItem3.BeginGroup = True
        Me.MenuItem3.ImageIndex = 24
        Me.MenuItem3.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.MenuItem3.Text = "Exit"
        '
        'MenuItem9
        '
        Me.MenuItem9.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnu301, Me.mnu501, Me.mnu501Me, Me.mnuL501, Me.mnuR501, Me.mnuAverageShootOut, Me.mnuDoubles, Me.mnuMelvazo, Me.mnuCricket, Me.mnuCricketL, Me.mnuTargetPractice, Me.mnuPractice, Me.mnuFinishCalculator})
        Me.MenuItem9.Text = "&Games"
        '
        'mnu301
        '
        Me.mnu301.ImageIndex = 0
        Me.mnu301.Shortcut = System.Windows.Forms.Shortcut.Ctrl3
        Me.mnu301.Text = "Single 301"
        '
        'mnu501
        '
        Me.mnu501.ImageIndex = 1
        Me.mnu501.Shortcut = System.Windows.Forms.Shortcut.Ctrl5
        Me.mnu501.Text = "Single 501"
        '
        'mnu501Me
        '
        Me.mnu501Me.ImageIndex = 32
        Me.mnu501Me.Shortcut = System.Windows.Forms.Shortcut.Alt5
        Me.mnu501Me.Text = "501 v. Me"
        '
        'mnuL501
        '
        Me.mnuL501.ImageIndex = 2
        Me.mnuL501.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        Me.mnuL501.Text = "Local Game 501"
        '
        'mnuR501
        '
        Me.mnuR501.ImageIndex = 12
        Me.mnuR501.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mnuR501.Text = "Remote Game of 501"
        '
        'mnuAverageShootOut
        '
        Me.mnuAverageShootOut.ImageIndex = 11
        Me.mnuAverageShootOut.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftA
        Me.mnuAverageShootOut.Text = "Average ShootOut"
        '
        'mnuDoubles
        '
        Me.mnuDoubles.ImageIndex = 25
        Me.mnuDoubles.Shortcut = System.Windows.Forms.Shortcut.CtrlU
        Me.mnuDoubles.Text = "Round The Board"
        '
        'mnuMelvazo
        '
        Me.mnuMelvazo.ImageIndex = 35
        Me.mnuMelvazo.Shortcut = System.Windows.Forms.Shortcut.CtrlB
        Me.mnuMelvazo.Text = "Melvazo's 27"
        '
        'mnuCricket
        '
        Me.mnuCricket.ImageIndex = 30
        Me.mnuCricket.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Me.mnuCricket.Text = "Single Cricket"
        '
        'mnuCricketL
        '
        Me.mnuCricketL.ImageIndex = 31
        Me.mnuCricketL.Shortcut = System.Windows.Forms.Shortcut.CtrlK
        Me.mnuCricketL.Text = "Cricket"
        '
        'mnuTargetPractice
        '
        Me.mnuTargetPractice.ImageIndex = 34
        Me.mnuTargetPractice.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.mnuTargetPractice.Text = "Target Practice"
        '
        'mnuPractice
        '
        Me.mnuPractice.ImageIndex = 3
        Me.mnuPractice.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mnuPractice.Text = "Random Practice"
        '
        'mnuFinishCalculator
        '
        Me.mnuFinishCalculator.ImageIndex = 4
        Me.mnuFinishCalculator.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.mnuFinishCalculator.Text = "Finish Calculator"
        '
        'MenuItem7
        '
        Me.MenuItem7.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuAbout, Me.mnuHome, Me.mnuMail, Me.mnuDonate})
        Me.MenuItem7.Text = "Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.ImageIndex = 9
        Me.mnuAbout.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuAbout.Text = "About"
        '
        'mnuHome
        '
        Me.mnuHome.BeginGroup = True
        Me.mnuHome.ImageIndex = 20
        Me.mnuHome.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftF10
        Me.mnuHome.Text = "Home"
        '
        'mnuMail
        '
        Me.mnuMail.ImageIndex = 21
        Me.mnuMail.Text = "Mail"
        '
        'mnuDonate
        '
        Me.mnuDonate.BeginGroup = True
        Me.mnuDonate.ImageIndex = 33
        Me.mnuDonate.Text = "Make a Donation..."
        '
        'mnuWindow
        '
        Me.mnuWindow.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuCascade, Me.mnuHorizontal, Me.mnuVertical, Me.mnuIcons, Me.mnuShowDocked, Me.mnuHideDocked})
        Me.mnuWindow.MdiWindowList = True
        Me.mnuWindow.Text = "&Window"
        '
        'mnuCascade
        '
        Me.mnuCascade.ImageIndex = 5
        Me.mnuCascade.Text = "Cascade"
        '
        'mnuHorizontal
        '
        Me.mnuHorizontal.ImageIndex = 6
        Me.mnuHorizontal.Text = "Tile Horizontal"
        '
        'mnuVertical
        '
        Me.mnuVertical.ImageIndex = 7
        Me.mnuVertical.Text = "Tile Vertical"
        '
        'mnuIcons
        '
        Me.mnuIcons.ImageIndex = 8
        Me.mnuIcons.Text = "Arrange Icons"
        '
        'mnuShowDocked
        '
        Me.mnuShowDocked.BeginGroup = True
        Me.mnuShowDocked.ImageIndex = 13
        Me.mnuShowDocked.Text = "Show All Docked"
        Me.mnuShowDocked.Visible = False
        '
        'mnuHideDocked
        '
        Me.mnuHideDocked.ImageIndex = 14
        Me.mnuHideDocked.Text = "Hide All Docked"
        Me.mnuHideDocked.Visible = False
        '
        'ToolBar1
        '
        Me.ToolBar1.AddRemoveButtonsVisible = False
        Me.ToolBar1.Closable = False
        Me.ToolBar1.DockLine = 1
        Me.ToolBar1.DrawActionsButton = False
        Me.ToolBar1.FlipLastItem = True
        Me.ToolBar1.Guid = New System.Guid("5930722b-e70d-4495-a973-af72354643b1")
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.btn301, Me.btn501, Me.btn501Me, Me.btnL501, Me.btnR501, Me.btnAverageShootOut, Me.btnDoubles, Me.btnMelvazo, Me.btnCricket, Me.btnCricketL, Me.btnTargetPractice, Me.btnPractice, Me.btnCloseChild})
        Me.ToolBar1.Location = New System.Drawing.Point(2, 24)
        Me.ToolBar1.Movable = False
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Overflow = TD.SandBar.ToolBarOverflow.Allow
        Me.ToolBar1.Resizable = False
        Me.ToolBar1.Size = New System.Drawing.Size(963, 26)
        Me.ToolBar1.Stretch = True
        Me.ToolBar1.TabIndex = 1
        Me.ToolBar1.Tearable = False
        '
        'btn301
        '
        Me.btn301.BuddyMenu = Me.mnu301
        Me.btn301.ImageIndex = 0
        Me.btn301.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.btn301.Text = "301"
        Me.btn301.ToolTipText = "New Game Of 301"
        '
        'btn501
        '
        Me.btn501.BuddyMenu = Me.mnu501
        Me.btn501.ImageIndex = 1
        Me.btn501.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.btn501.Text = "501"
        Me.btn501.ToolTipText = "New Game Of 501"
        '
        'btn501Me
        '
        Me.btn501Me.BuddyMenu = Me.mnu501Me
        Me.btn501Me.ImageIndex = 32
        Me.btn501Me.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.btn501Me.Text = "501 v. Me"
        Me.btn501Me.ToolTipText = "Play a game against one of your saved 501 games"
        '
        'btnL501
        '
        Me.btnL501.BuddyMenu = Me.mnuL501
        Me.btnL501.ImageIndex = 2
        Me.btnL501.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.btnL501.Text = "Local 501"
        Me.btnL501.ToolTipText = "New Local Game Of 501"
        '
        'btnR501
        '
        Me.btnR501.BuddyMenu = Me.mnuR501
        Me.btnR501.ImageIndex = 12
        Me.btnR501.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.btnR501.Text = "Remote 501"
        Me.btnR501.ToolTipText = "New Remote Game Of 501"
        '
        'btnAverageShootOut
        '
        Me.btnAverageShootOut.BuddyMenu = Me.mnuAverageShootOut
        Me.btnAverageShootOut.ImageIndex = 11
        Me.btnAverageShootOut.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.btnAverageShootOut.Text = "ShootOut"
        Me.btnAverageShootOut.ToolTipText = "Average ShootOut"
        '
        'btnDoubles
        '
        Me.btnDoubles.BuddyMenu = Me.mnuDoubles
        Me.btnDoubles.ImageIndex = 25
        Me.btnDoubles.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.btnDoubles.Text = "RTW"
        Me.btnDoubles.ToolTipText = "Round The World With Doubles"
        '
        'btnMelvazo
        '
        Me.btnMelvazo.BuddyMenu = Me.mnuMelvazo
        Me.btnMelvazo.ImageIndex = 35
        Me.btnMelvazo.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.btnMelvazo.Text = "Melvazo's 27"
        Me.btnMelvazo.ToolTipText = "Melvazo Anderson's 27"
        '
        'btnCricket
        '
        Me.btnCricket.BuddyMenu = Me.mnuCricket
        Me.btnCricket.ImageIndex = 30
        Me.btnCricket.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.btnCricket.Text = "Single Cricket"
        Me.btnCricket.ToolTipText = "Single Player Cricket"
        '
        'btnCricketL
        '
        Me.btnCricketL.BuddyMenu = Me.mnuCricketL
        Me.btnCricketL.ImageIndex = 31
        Me.btnCricketL.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.btnCricketL.Text = "Cricket"
        Me.btnCricketL.ToolTipText = "Multi Player Cricket Match"
        '
        'btnTargetPractice
        '
        Me.btnTargetPractice.BuddyMenu = Me.mnuTargetPractice
        Me.btnTargetPractice.ImageIndex = 34
        Me.btnTargetPractice.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.btnTargetPractice.Text = "Target Practice"
        Me.btnTargetPractice.ToolTipText = "Practice A Specific Target On The Board"
        '
        'btnPractice
        '
        Me.btnPractice.BuddyMenu = Me.mnuPractice
        Me.btnPractice.ImageIndex = 3
        Me.btnPractice.Text = "Random Practice"
        Me.btnPractice.ToolTipText = "Randomly Practice Doubles And Triples"
        '
        'btnCloseChild
        '
        Me.btnCloseChild.ImageIndex = 37
        Me.btnCloseChild.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.High
        Me.btnCloseChild.ToolTipText = "Close current game"
        Me.btnCloseChild.Visible = False
        '
        'ToolBar2
        '
        Me.ToolBar2.AddRemoveButtonsVisible = False
        Me.ToolBar2.Closable = False
        Me.ToolBar2.DockLine = 2
        Me.ToolBar2.DrawActionsButton = False
        Me.ToolBar2.FlipLastItem = True
        Me.ToolBar2.Guid = New System.Guid("49bd1323-a184-4a36-985a-600697fec36c")
        Me.ToolBar2.ImageList = Me.ImageList1
        Me.ToolBar2.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.tbbChart, Me.tbbStats, Me.btnScoreBoard, Me.tbbImportSounds, Me.btnFinishCalculator, Me.btnHome, Me.cboGames})
        Me.ToolBar2.Location = New System.Drawing.Point(2, 50)
        Me.ToolBar2.Movable = False
        Me.ToolBar2.Name = "ToolBar2"
        Me.ToolBar2.Overflow = TD.SandBar.ToolBarOverflow.Allow
        Me.ToolBar2.Resizable = False
        Me.ToolBar2.Size = New System.Drawing.Size(782, 30)
        Me.ToolBar2.Stretch = True
        Me.ToolBar2.TabIndex = 2
        Me.ToolBar2.Tearable = False
        Me.ToolBar2.Text = "ToolBar2"
        '
        'btnScoreBoard
        '
        Me.btnScoreBoard.BeginGroup = True
        Me.btnScoreBoard.BuddyMenu = Me.mnuScoreBoard
        Me.btnScoreBoard.ImageIndex = 36
        Me.btnScoreBoard.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.High
        Me.btnScoreBoard.Text = "Look And Feel"
        Me.btnScoreBoard.ToolTipText = "Change the look and feel of your scoreboard"
        '
        'tbbChart
        '
        Me.tbbChart.BeginGroup = True
        Me.tbbChart.BuddyMenu = Me.mnuChart
        Me.tbbChart.Enabled = False
        Me.tbbChart.ImageIndex = 28
        Me.tbbChart.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.tbbChart.Text = "Charts"
        Me.tbbChart.ToolTipText = "Show Charts for current game"
        '
        'tbbStats
        '
        Me.tbbStats.BuddyMenu = Me.mnuStats
        Me.tbbStats.Enabled = False
        Me.tbbStats.ImageIndex = 29
        Me.tbbStats.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.tbbStats.Text = "Stats"
        Me.tbbStats.ToolTipText = "Show statistics for current game"
        '
        'btnFinishCalculator
        '
        Me.btnFinishCalculator.BeginGroup = True
        Me.btnFinishCalculator.BuddyMenu = Me.mnuFinishCalculator
        Me.btnFinishCalculator.ImageIndex = 4
        Me.btnFinishCalculator.Text = "Calculator"
        Me.btnFinishCalculator.ToolTipText = "Standalone Finish Calculator"
        '
        'btnHome
        '
        Me.btnHome.BeginGroup = True
        Me.btnHome.BuddyMenu = Me.mnuHome
        Me.btnHome.ImageIndex = 20
        Me.btnHome.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Undefined
        Me.btnHome.ToolTipText = "DartPro HomePage"
        '
        'cboGames
        '
        Me.cboGames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGames.Importance = TD.SandBar.ToolbarItemBase.ToolBarItemImportance.Low
        Me.cboGames.MinimumControlWidth = 100
        Me.cboGames.Padding.Bottom = 0
        Me.cboGames.Padding.Left = 1
        Me.cboGames.Padding.Right = 1
        Me.cboGames.Padding.Top = 0
        Me.cboGames.Text = "Loaded Games:"
        '
        'tbbImportSounds
        '
        Me.tbbImportSounds.BuddyMenu = Me.btnImportSounds
        Me.tbbImportSounds.Image = CType(resources.GetObject("tbbImportSounds.Image"), System.Drawing.Image)
        Me.tbbImportSounds.Text = "Sounds"
        Me.tbbImportSounds.ToolTipText = "Import Mastercaller Sounds"
        '
        'frmContainer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 546)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.leftSandBarDock)
        Me.Controls.Add(Me.rightSandBarDock)
        Me.Controls.Add(Me.bottomSandBarDock)
        Me.Controls.Add(Me.topSandBarDock)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MinimumSize = New System.Drawing.Size(780, 500)
        Me.Name = "frmContainer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DartPro"
        CType(Me.txtGame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.topSandBarDock.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
