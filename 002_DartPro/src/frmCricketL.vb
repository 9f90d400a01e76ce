Imports DartPro.Org.Mentalis.Files
Imports TD.SandBar

Partial Public Class frmCricketL
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Declares the controls and a few private fields of a Windows Forms form named frmCricketL.
    ''' Most controls come in sets that share a numeric or "B" suffix, such as 151 through 201, 251
    ''' and B1: picture boxes, text boxes, labels, buttons and "ExtraScore" labels. A second set
    ''' holds a task pane with expandos, a filter text box, a context menu, a toolbar and three list
    ''' column headers. Each control field is declared WithEvents, so any method whose Handles
    ''' clause names the field is attached to the control assigned to that field. Renaming a field
    ''' therefore also means renaming it in those clauses.
    ''' </summary>
    Friend WithEvents pb1721 As System.Windows.Forms.PictureBox
    Friend WithEvents pb1711 As System.Windows.Forms.PictureBox
    Friend WithEvents pb1631 As System.Windows.Forms.PictureBox
    Friend WithEvents pb1621 As System.Windows.Forms.PictureBox
    Friend WithEvents pb1811 As System.Windows.Forms.PictureBox
    Friend WithEvents tpDatabase As XPExplorerBar.TaskPane
    Friend WithEvents pb1821 As System.Windows.Forms.PictureBox
    Friend WithEvents epFilter As XPExplorerBar.Expando
    Friend WithEvents pb1611 As System.Windows.Forms.PictureBox
    Friend WithEvents pb1831 As System.Windows.Forms.PictureBox
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents pb1911 As System.Windows.Forms.PictureBox
    Friend WithEvents epDatabase As XPExplorerBar.Expando
    Friend WithEvents pb1921 As System.Windows.Forms.PictureBox
    Friend WithEvents pb1931 As System.Windows.Forms.PictureBox
    Friend WithEvents txt191 As System.Windows.Forms.TextBox
    Friend WithEvents txt181 As System.Windows.Forms.TextBox
    Friend WithEvents pb1531 As System.Windows.Forms.PictureBox
    Friend WithEvents txt171 As System.Windows.Forms.TextBox
    Friend WithEvents txt161 As System.Windows.Forms.TextBox
    Friend WithEvents txt151 As System.Windows.Forms.TextBox
    Friend WithEvents txt251 As System.Windows.Forms.TextBox
    Friend WithEvents txt201 As System.Windows.Forms.TextBox
    Friend WithEvents lbl191 As System.Windows.Forms.Label
    Friend WithEvents lblB1 As System.Windows.Forms.Label
    Friend WithEvents lbl151 As System.Windows.Forms.Label
    Friend WithEvents lbl161 As System.Windows.Forms.Label
    Friend WithEvents pb1521 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl171 As System.Windows.Forms.Label
    Friend WithEvents lbl181 As System.Windows.Forms.Label
    Friend WithEvents btn161 As System.Windows.Forms.Button
    Friend WithEvents btn151 As System.Windows.Forms.Button
    Friend WithEvents btn171 As System.Windows.Forms.Button
    Friend WithEvents btn181 As System.Windows.Forms.Button
    Friend WithEvents btn191 As System.Windows.Forms.Button
    Friend WithEvents btnB1 As System.Windows.Forms.Button
    Friend WithEvents pb1511 As System.Windows.Forms.PictureBox
    Friend WithEvents pb2011 As System.Windows.Forms.PictureBox
    Friend WithEvents pb2021 As System.Windows.Forms.PictureBox
    Friend WithEvents pb2031 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl201 As System.Windows.Forms.Label
    Friend WithEvents pb2531 As System.Windows.Forms.PictureBox
    Friend WithEvents lblExtraScore201 As System.Windows.Forms.Label
    Friend WithEvents pb2521 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The items cmChart, cmGridLines, cmColumnOrder, cmHTML and cmExcel each have a toolbar button
    ''' below with a matching name (tbbChart, tbbGridlines, tbbColumnorder, tbbHTML, tbbExcel). Code
    ''' that offers the same action from both places has to handle both controls.
    ''' </summary>
    Friend WithEvents ctmDataBase As TD.SandBar.ContextMenuBarItem
    Friend WithEvents cmChart As TD.SandBar.MenuButtonItem
    Friend WithEvents pb2511 As System.Windows.Forms.PictureBox
    Friend WithEvents cmGridLines As TD.SandBar.MenuButtonItem
    Friend WithEvents cmColumnOrder As TD.SandBar.MenuButtonItem
    Friend WithEvents cmExport As TD.SandBar.MenuButtonItem
    Friend WithEvents lblExtraScore191 As System.Windows.Forms.Label
    Friend WithEvents cmHTML As TD.SandBar.MenuButtonItem
    Friend WithEvents cmExcel As TD.SandBar.MenuButtonItem
    Friend WithEvents ToolBar2 As TD.SandBar.ToolBar
    Friend WithEvents tbbDelete As TD.SandBar.ButtonItem
    Friend WithEvents lblExtraScore161 As System.Windows.Forms.Label
    ''' <summary>
    ''' VB identifiers are case-insensitive, so tbbGridlines and tbbColumnorder can also be written
    ''' as tbbGridLines or tbbColumnOrder, both in code and in Handles clauses.
    ''' </summary>
    Friend WithEvents tbbGridlines As TD.SandBar.ButtonItem
    Friend WithEvents tbbColumnorder As TD.SandBar.ButtonItem
    Friend WithEvents tbbHTML As TD.SandBar.ButtonItem
    Friend WithEvents tbbExcel As TD.SandBar.ButtonItem
    Friend WithEvents lblExtraScore151 As System.Windows.Forms.Label
    Friend WithEvents tbbChart As TD.SandBar.ButtonItem
    Friend WithEvents lblExtraScoreB1 As System.Windows.Forms.Label
    Friend WithEvents lblExtraScore171 As System.Windows.Forms.Label
    Friend WithEvents lblExtraScore181 As System.Windows.Forms.Label
    Friend WithEvents txtMPR1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A ColumnHeader is shown only after it is added to a ListView's Columns collection and the
    ''' list is in Details view.
    ''' </summary>
    Friend WithEvents chRound As System.Windows.Forms.ColumnHeader
    Friend WithEvents chHit As System.Windows.Forms.ColumnHeader
    Friend WithEvents chNumber As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Because these buttons are declared WithEvents, a Click handler attaches through a Handles
    ''' btnSubmit.Click or Handles btnCancel.Click clause rather than through AddHandler.
    ''' </summary>
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pb1731 As System.Windows.Forms.PictureBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region

#Region " Declarations "

#Region " Variables "

#Region " Paths "
    ' Application path

    '' Getting the ini.reader

#End Region

#Region " Axe functionality "
    'Formats

    'Game Data
    Private strWhoBegins As String  'Wie begint??

    'For sorting the databaselist
    Private lvDataBaseSorter As LCricketSorter

    ''' <summary>
    ''' A delegate field stays Nothing until a method is assigned to it. Invoking it before then
    ''' throws a NullReferenceException.
    ''' </summary>
    Private dlRestoreDatabase As RestoreDelegate

    'For setting the ID
    Private cmdGetIdentity As OleDb.OleDbCommand
    ''' <summary>
    ''' The ID starts at 0 until code sets it.
    ''' </summary>
    Private intID As Integer
    ''' <summary>
    ''' These String fields start as Nothing, not as an empty string, until they are assigned.
    ''' </summary>
    Private strName As String
    ''' <summary>
    ''' Like strName, this starts as Nothing. Member calls such as strWinner.Length throw until it
    ''' is assigned, while VB's = and &lt;&gt; string operators treat Nothing as a zero-length
    ''' string.
    ''' </summary>
    Private strWinner As String
#End Region

#End Region

#End Region
End Class
