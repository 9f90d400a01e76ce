' Declares the fields and controls of a Windows Forms form and contains no methods. It holds
' integer and double fields, three list-view sorter fields and two RestoreDelegate fields. The
' designer-style members include three OleDb connections with their adapters and commands, three
' typed datasets, a DataView, several ListViews with their column headers, text boxes, buttons,
' labels and SandBar menu and toolbar items. Each control field is declared WithEvents, so event
' handlers that use a Handles clause stay attached to whatever object the field currently holds.
#Region " Imports "
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms.PrintPreviewDialog
Imports System.Data.SqlClient.SqlConnection
Imports System.Data.SqlClient.SqlDataAdapter
Imports System.Data.OleDb
Imports GarnoLio
#End Region

Partial Public Class frm501
    Inherits System.Windows.Forms.Form

#Region " Declarations "
    ''' <summary>
    ''' These value fields are Protected rather than Private, so a form that inherits from this
    ''' class can read and change them directly. They start at zero until something assigns them.
    ''' </summary>
    Protected inta As Integer
    Protected intb As Integer
    Protected intCancelValue As Integer
    Protected intRowCount As Integer
    Protected int100 As Integer
    Protected int140 As Integer
    Protected int180 As Integer
    ''' <summary>
    ''' Both doubles start at 0.0. Dividing one by an integer field that is still zero gives
    ''' Infinity or NaN rather than an exception.
    ''' </summary>
    Protected dbl3Dart As Double
    Protected dbl1Dart As Double
    ''' <summary>
    ''' Each sorter field has its own type. A comparer written for one of these lists cannot be
    ''' assigned to another without a cast. The fields are Nothing until an instance is created.
    ''' </summary>
    Private lvFinishesSorter As FinishesColumnSorter
    Private lvDataBaseSorter As ListViewColumnSorter
    ''' <summary>
    ''' ID is a String, so it starts as Nothing rather than an empty string. Code that calls members
    ''' on it before it is assigned will throw a NullReferenceException.
    ''' </summary>
    Protected ID As String
    Private lvMonthlyAverageSorter As MonthlyAverageSorter
    ''' <summary>
    ''' Both delegate fields share the RestoreDelegate type, so either can point at any method with
    ''' that signature. Invoking one while it is still Nothing throws a NullReferenceException.
    ''' </summary>
    Private dlRestoreDatabase As RestoreDelegate
    Private dlRestoreMonthly As RestoreDelegate
#End Region

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' This container stays Nothing until it is created. Components added to it can then be
    ''' disposed as a group.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new command object to this field detaches the
    ''' Handles-bound handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand3 As System.Data.OleDb.OleDbCommand

    Friend WithEvents lblSave As System.Windows.Forms.Label
    Friend WithEvents OleDbDataAdapter3 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents DataView1 As System.Data.DataView
    Friend WithEvents txtRecordCount As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' This is one of three separate OleDbConnection fields. Each keeps its own connection string
    ''' and open or closed state, so opening or reconfiguring one has no effect on the others.
    ''' </summary>
    Friend WithEvents OleDbConnection2 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDataAdapter2 As System.Data.OleDb.OleDbDataAdapter

    Friend WithEvents txtAverageHistory As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txt180History As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' The context-menu entries use TD.SandBar MenuButtonItem rather than the standard ToolStrip or
    ''' MenuItem types. Their events and properties therefore follow that library.
    ''' </summary>
    Friend WithEvents cmDelete As TD.SandBar.MenuButtonItem
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvMonthly As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txt140History As System.Windows.Forms.TextBox
    Friend WithEvents cmEdit As TD.SandBar.MenuButtonItem
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtScore As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblYourScore As System.Windows.Forms.Label
    Friend WithEvents txt100History As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite its prefix, lblScore is typed as GarnoLio.LCD from the imported GarnoLio library,
    ''' not as a Windows Forms Label. Label members may not apply to it.
    ''' </summary>
    Friend WithEvents lblScore As GarnoLio.LCD
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' DsDartPro1, Ds501History1 and DsMonth5011 each have their own typed DataSet class from the
    ''' DartPro namespace. Each holds its own tables independently of the others.
    ''' </summary>
    Friend WithEvents DsDartPro1 As DartPro.dsDartPro
    Friend WithEvents Label06 As System.Windows.Forms.Label
    Friend WithEvents Label07 As System.Windows.Forms.Label
    Friend WithEvents Label08 As System.Windows.Forms.Label
    Friend WithEvents Label09 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label01 As System.Windows.Forms.Label
    Friend WithEvents Label02 As System.Windows.Forms.Label
    Friend WithEvents Label03 As System.Windows.Forms.Label
    Friend WithEvents Label04 As System.Windows.Forms.Label
    Friend WithEvents Label05 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteRecord As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents OleDbConnection3 As System.Data.OleDb.OleDbConnection

    ''' <summary>
    ''' The context menu is a SandBar ContextMenuBarItem, not a standard ContextMenu or
    ''' ContextMenuStrip, so it is attached and shown through that library.
    ''' </summary>
    Friend WithEvents ctmDataBase As TD.SandBar.ContextMenuBarItem

    Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents lvDatabase As System.Windows.Forms.ListView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents txt180 As System.Windows.Forms.TextBox
    Friend WithEvents MenuBarItem5 As TD.SandBar.MenuBarItem
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents txt140 As System.Windows.Forms.TextBox
    Friend WithEvents Ds501History1 As DartPro.ds501History
    Friend WithEvents DsMonth5011 As DartPro.dsMonth501
    Friend WithEvents MenuBarItem4 As TD.SandBar.MenuBarItem
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' The SandBarManager works with the four ToolBarContainer dock fields declared around it.
    ''' These are the left, right, top and bottom SandBar docks.
    ''' </summary>
    Friend WithEvents SandBarManager1 As TD.SandBar.SandBarManager
    Friend WithEvents ToolBar1 As TD.SandBar.ToolBar
    Friend WithEvents leftSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents rightSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents txt100 As System.Windows.Forms.TextBox
    Friend WithEvents MenuBarItem3 As TD.SandBar.MenuBarItem
    Friend WithEvents txt1Dart As System.Windows.Forms.TextBox
    Friend WithEvents MenuBarItem2 As TD.SandBar.MenuBarItem
    Friend WithEvents bottomSandBarDock As TD.SandBar.ToolBarContainer
    ''' <summary>
    ''' lstScore is a ListBox, not a ListView. It has no columns or ListViewItem entries.
    ''' </summary>
    Friend WithEvents lstScore As System.Windows.Forms.ListBox
    Friend WithEvents topSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents MenuBar1 As TD.SandBar.MenuBar
    Friend WithEvents txtTime As System.Windows.Forms.TextBox
    Friend WithEvents MenuBarItem1 As TD.SandBar.MenuBarItem
    Friend WithEvents txt3Dart As System.Windows.Forms.TextBox

#End Region

End Class
