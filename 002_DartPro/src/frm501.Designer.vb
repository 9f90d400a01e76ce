Partial Class frm501
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuButtonItem1 As TD.SandBar.MenuButtonItem
    Friend WithEvents cmGridLines As TD.SandBar.MenuButtonItem
    Friend WithEvents cmColumnOrder As TD.SandBar.MenuButtonItem
    Friend WithEvents lbl9Dart As System.Windows.Forms.Label
    Friend WithEvents txt9DartAvg As System.Windows.Forms.TextBox
    Friend WithEvents cmExport As TD.SandBar.MenuButtonItem
    Friend WithEvents cmHTML As TD.SandBar.MenuButtonItem
    Friend WithEvents cmExcel As TD.SandBar.MenuButtonItem
    Friend WithEvents SandDockManager1 As TD.SandDock.SandDockManager
    Friend WithEvents leftSandDock As TD.SandDock.DockContainer
    Friend WithEvents rightSandDock As TD.SandDock.DockContainer
    Friend WithEvents bottomSandDock As TD.SandDock.DockContainer
    Friend WithEvents topSandDock As TD.SandDock.DockContainer
    Friend WithEvents dcDataBase As TD.SandDock.DockControl
    Friend WithEvents dcMonthly As TD.SandDock.DockControl
    Friend WithEvents dcFinishes As TD.SandDock.DockControl
    Friend WithEvents btnChart As System.Windows.Forms.Button
    Friend WithEvents cmChart As TD.SandBar.MenuButtonItem
    Friend WithEvents btnAnalysis As System.Windows.Forms.Button
    Friend WithEvents cmAnalysis As TD.SandBar.MenuButtonItem
    Friend WithEvents lblAnalysis As System.Windows.Forms.Label
    Friend WithEvents lblChart As System.Windows.Forms.Label
    Friend WithEvents tpFinishes As XPExplorerBar.TaskPane
    Friend WithEvents epPreferred As XPExplorerBar.Expando
    Friend WithEvents tiPreferred As System.Windows.Forms.Label
    Friend WithEvents epPressure As XPExplorerBar.Expando
    Friend WithEvents tiPressure As System.Windows.Forms.Label
    Friend WithEvents epFinishes As XPExplorerBar.Expando
    Friend WithEvents pbMasterCaller As System.Windows.Forms.PictureBox
    Friend WithEvents ToolBarContainer1 As TD.SandBar.ToolBarContainer
    Friend WithEvents ToolBar2 As TD.SandBar.ToolBar
    Friend WithEvents tbbDelete As TD.SandBar.ButtonItem
    Friend WithEvents tbbGridlines As TD.SandBar.ButtonItem
    Friend WithEvents tbbColumnorder As TD.SandBar.ButtonItem
    Friend WithEvents tbbHTML As TD.SandBar.ButtonItem
    Friend WithEvents tbbExcel As TD.SandBar.ButtonItem
    Friend WithEvents tbbChart As TD.SandBar.ButtonItem
    Friend WithEvents tbbStatistics As TD.SandBar.ButtonItem
End Class
