Partial Class frmDoubles
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SandDockManager1 As TD.SandDock.SandDockManager
    Friend WithEvents leftSandDock As TD.SandDock.DockContainer
    Friend WithEvents rightSandDock As TD.SandDock.DockContainer
    Friend WithEvents bottomSandDock As TD.SandDock.DockContainer
    Friend WithEvents topSandDock As TD.SandDock.DockContainer
    Friend WithEvents dcDataBase As TD.SandDock.DockControl
    Friend WithEvents dcMonthly As TD.SandDock.DockControl
    Friend WithEvents cmChart As TD.SandBar.MenuButtonItem
    Friend WithEvents btnChart As System.Windows.Forms.Button
    Friend WithEvents ToolBar2 As TD.SandBar.ToolBar
    Friend WithEvents tbbDelete As TD.SandBar.ButtonItem
    Friend WithEvents tbbGridlines As TD.SandBar.ButtonItem
    Friend WithEvents tbbColumnorder As TD.SandBar.ButtonItem
    Friend WithEvents tbbHTML As TD.SandBar.ButtonItem
    Friend WithEvents tbbExcel As TD.SandBar.ButtonItem
    Friend WithEvents tbbChart As TD.SandBar.ButtonItem
End Class
