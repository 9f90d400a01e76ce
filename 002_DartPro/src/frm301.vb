' Declares the state of a form that holds a score list, a database list view, three OLE DB data
' adapters with typed datasets behind them, and settings read from an INI file in the program
' directory. Field initializers run in declaration order when the constructor calls MyBase.New. So
' the program directory is found first, then the INI reader is built from it, and then two flags
' are read through that reader. The constructor then builds the controls, attaches a column sorter
' to ListView1 and finally calls RestoreUserSettings. Dispose releases the designer's component
' container before the base form is disposed.
Imports System.IO
Imports System.Drawing.Printing
Imports DartPro.Org.Mentalis.Files
Imports System.Windows.Forms
Imports System.Drawing
Imports ChartFX.Lite

Partial Public Class frm301
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts at 1 rather than the Integer default of 0.
    ''' </summary>
    Protected i As Integer = 1
    Protected intTarget As Integer
    Protected intCount As Integer
    Protected inta As Integer
    Protected intb As Integer
    Protected intCancelValue As Integer
    Protected intRowCount As Integer
    Protected int100 As Integer
    Protected int140 As Integer
    Protected int180 As Integer
    Protected dbl3Dart As Double
    Protected dbl1Dart As Double
    Private lvFinishesSorter As FinishesColumnSorter
    Private lvDataBaseSorter As ListViewColumnSorter
    Private test As ListViewColumnSorter
    Protected ID As String
    ''' <summary>
    ''' Taken from the location of the assembly that defines this form's type, so the INI path below
    ''' does not depend on the current working directory. It must stay declared above ini, because
    ''' initializers run top to bottom.
    ''' </summary>
    Public strAppPath As String = System.IO.Path.GetDirectoryName(Me.GetType.Assembly.Location)
    ''' <summary>
    ''' Opened on a fixed file name inside the program directory. blAutoSave and blDeleteRecord
    ''' below read from it while the form is still being constructed, so it must be declared before
    ''' them.
    ''' </summary>
    Public ini As New IniReader(strAppPath & "\DartPro.ini")
    ''' <summary>
    ''' Unlike the next two flags, this one starts as True and is not read from the INI file.
    ''' </summary>
    Dim blSounds As Boolean = True
    ''' <summary>
    ''' Reads key AutoSave in section 301 and falls back to False; DeleteRecord on the next line
    ''' falls back to True instead.
    ''' </summary>
    Public blAutoSave As Boolean = ini.ReadBoolean("301", "AutoSave", False)
    Public blDeleteRecord As Boolean = ini.ReadBoolean("301", "DeleteRecord", True)
    ''' <summary>
    ''' "d" is the .NET standard short-date format specifier, so dates formatted with it follow the
    ''' current culture's short date pattern.
    ''' </summary>
    Private strDateFormat As String = "d"
    Private lvMonthlyAverageSorter As MonthlyAverageSorter

    Private dlRestoreDatabase As RestoreDelegate
    Private dlRestoreMonthly As RestoreDelegate
#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' WithEvents lets handlers bind to this list view's events through Handles clauses.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        lvFinishesSorter = New FinishesColumnSorter()
        ' Must follow InitializeComponent, because ListView1 is created there. Assigning a sorter
        ' makes the list view order its items through that sorter's comparison.
        ListView1.ListViewItemSorter = lvFinishesSorter
        ' Called last, once every control and the sorter exist.
        RestoreUserSettings()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, not on the finalizer path.
        ' components stays Nothing when the designer added no component that needs it, hence the
        ' check.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lvDatabase As System.Windows.Forms.ListView
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

#End Region

    Friend WithEvents lstScore As System.Windows.Forms.ListBox
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents txtTime As System.Windows.Forms.TextBox
    Friend WithEvents txt3Dart As System.Windows.Forms.TextBox
    Friend WithEvents txt1Dart As System.Windows.Forms.TextBox
    Friend WithEvents txtScore As System.Windows.Forms.TextBox
    Friend WithEvents txt100 As System.Windows.Forms.TextBox
    Friend WithEvents txt140 As System.Windows.Forms.TextBox
    Friend WithEvents txt180 As System.Windows.Forms.TextBox

    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents btnSave As System.Windows.Forms.Button
    ''' <summary>
    ''' Of the three adapters, only this one is declared alongside select, insert, update and delete
    ''' commands. Adapter 2 has only a select command and adapter 3 has select and insert, so only
    ''' this one has commands for pushing edits and deletions back.
    ''' </summary>
    Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents btnDeleteRecord As System.Windows.Forms.Button
    ''' <summary>
    ''' One of three typed datasets here; Ds301History1 and DsMonth1 below are the other two.
    ''' </summary>
    Friend WithEvents DsDartPro1 As dsDartPro
    Friend WithEvents txt100History As System.Windows.Forms.TextBox
    Friend WithEvents txt140History As System.Windows.Forms.TextBox
    Friend WithEvents txt180History As System.Windows.Forms.TextBox
    Friend WithEvents txtAverageHistory As System.Windows.Forms.TextBox
    Friend WithEvents OleDbDataAdapter2 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection2 As System.Data.OleDb.OleDbConnection
    Friend WithEvents Ds301History1 As ds301History
    Friend WithEvents DataView1 As System.Data.DataView
    Friend WithEvents OleDbDataAdapter3 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection3 As System.Data.OleDb.OleDbConnection
    Friend WithEvents DsMonth1 As dsMonth
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblSave As System.Windows.Forms.Label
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
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblYourScore As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label06 As System.Windows.Forms.Label
    Friend WithEvents Label07 As System.Windows.Forms.Label
    Friend WithEvents Label08 As System.Windows.Forms.Label
    Friend WithEvents Label09 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label01 As System.Windows.Forms.Label
    Friend WithEvents Label02 As System.Windows.Forms.Label
    Friend WithEvents Label03 As System.Windows.Forms.Label
    Friend WithEvents Label04 As System.Windows.Forms.Label
    Friend WithEvents Label05 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label

End Class
