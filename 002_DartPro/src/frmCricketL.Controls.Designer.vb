Partial Class frmCricketL
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Friend WithEvents lblHit2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalPoints1 As System.Windows.Forms.Label
    Friend WithEvents lblTotalPoints2 As System.Windows.Forms.Label
    Friend WithEvents pb1832 As System.Windows.Forms.PictureBox
    Friend WithEvents pb1932 As System.Windows.Forms.PictureBox
    Friend WithEvents pb2032 As System.Windows.Forms.PictureBox
    Friend WithEvents btnNewGame As System.Windows.Forms.Button
    Friend WithEvents txtPlayer1Legs As System.Windows.Forms.TextBox
    Friend WithEvents lblLegs1 As System.Windows.Forms.Label
    Friend WithEvents txtTotalPoints1 As GarnoLio.LCD
    Friend WithEvents lblLegs2 As System.Windows.Forms.Label
    Friend WithEvents txtPlayer2Legs As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalPoints2 As GarnoLio.LCD
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblPlaying As System.Windows.Forms.Label
    Friend WithEvents lblThrow1 As System.Windows.Forms.Label
    Friend WithEvents pbPlayer1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblThrow2 As System.Windows.Forms.Label
    Friend WithEvents pbPlayer2 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents SandDockManager1 As TD.SandDock.SandDockManager
    Friend WithEvents leftSandDock As TD.SandDock.DockContainer
    Friend WithEvents rightSandDock As TD.SandDock.DockContainer
    Friend WithEvents bottomSandDock As TD.SandDock.DockContainer
    Friend WithEvents topSandDock As TD.SandDock.DockContainer
    Friend WithEvents dcDatabase As TD.SandDock.DockControl
    Friend WithEvents lvDatabase As System.Windows.Forms.ListView
    Friend WithEvents chDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents chTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents chWinner As System.Windows.Forms.ColumnHeader
    Friend WithEvents chLegsPlayed As System.Windows.Forms.ColumnHeader
    Friend WithEvents chPlayer1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chPlayer2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chMPR1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chBestLeg1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chMPR2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chBestLeg2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents DsLCricket1 As DartPro.DsLCricket
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDiscard As System.Windows.Forms.Button
    Friend WithEvents SandBarManager1 As TD.SandBar.SandBarManager
    Friend WithEvents leftSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents rightSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents bottomSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents topSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents MenuBar1 As TD.SandBar.MenuBar
    Friend WithEvents MenuBarItem1 As TD.SandBar.MenuBarItem
    Friend WithEvents MenuBarItem2 As TD.SandBar.MenuBarItem
    Friend WithEvents MenuBarItem3 As TD.SandBar.MenuBarItem
    Friend WithEvents MenuBarItem4 As TD.SandBar.MenuBarItem
    Friend WithEvents MenuBarItem5 As TD.SandBar.MenuBarItem
    Friend WithEvents ToolBar1 As TD.SandBar.ToolBar
    Friend WithEvents cmEdit As TD.SandBar.MenuButtonItem
    Friend WithEvents cmDelete As TD.SandBar.MenuButtonItem
    Friend WithEvents cmView As TD.SandBar.MenuButtonItem

#End Region
End Class
