' Holds a Windows Forms window's designer-created controls, along with paths built from the folder
' of the running assembly: a settings reader on DartPro.ini and an OLE DB connection string to an
' Access database under Data. It also holds counters and flags that track the form's own state,
' plus one value shared by every instance. Construction creates the controls first and only then
' calls RestoreUserSettings. Importing CultureInfo as a type lets its shared members, such as
' CurrentCulture, be written unqualified.
Imports System.Data.OleDb
Imports System.Globalization.CultureInfo
Imports System.Drawing.Drawing2D
Imports TD.SandDock
Imports TD.SandBar

Partial Public Class frmMelvazo
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Each control is declared Friend WithEvents, so handlers can attach to it with Handles
    ''' clauses and other code in the same assembly can reach it; the numbered column headers keep
    ''' the names the designer gave them.
    ''' </summary>
    Friend WithEvents ColumnHeader30 As ColumnHeader
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ColumnHeader36 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents lblSave As Label
    Friend WithEvents SandDockManager1 As TD.SandDock.SandDockManager
    Friend WithEvents ColumnHeader32 As ColumnHeader
    Friend WithEvents leftSandDock As TD.SandDock.DockContainer
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents rightSandDock As TD.SandDock.DockContainer
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents bottomSandDock As TD.SandDock.DockContainer
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents topSandDock As TD.SandDock.DockContainer
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents dcDataBase As TD.SandDock.DockControl
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents chDate As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents chTime As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents lvRounds As ListView
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents lblHitPerRound As Label
    Friend WithEvents ColumnHeader18 As ColumnHeader
    Friend WithEvents txtHitjes As TextBox
    Friend WithEvents ColumnHeader19 As ColumnHeader
    Friend WithEvents lblHit As Label
    Friend WithEvents ColumnHeader20 As ColumnHeader
    Friend WithEvents lblThrows As Label
    Friend WithEvents ColumnHeader21 As ColumnHeader
    Friend WithEvents btnSave As Button
    Friend WithEvents txtThrows As TextBox
    Friend WithEvents ColumnHeader22 As ColumnHeader
    Friend WithEvents btnDelete As Button
    Friend WithEvents txtHit As TextBox
    Friend WithEvents ColumnHeader23 As ColumnHeader
    Friend WithEvents lblHits As Label
    Friend WithEvents ColumnHeader24 As ColumnHeader
    Friend WithEvents lblDuration As Label
    Friend WithEvents ColumnHeader25 As ColumnHeader
    Friend WithEvents txtDuration As TextBox
    Friend WithEvents ColumnHeader26 As ColumnHeader
    Friend WithEvents lblTotals As Label
    Friend WithEvents ColumnHeader27 As ColumnHeader
    Friend WithEvents chRound As ColumnHeader
    Friend WithEvents ColumnHeader28 As ColumnHeader
    Friend WithEvents chHit As ColumnHeader
    Friend WithEvents lblDouble As Label
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents txtPercentage As TextBox
    Friend WithEvents ColumnHeader31 As ColumnHeader
    Friend WithEvents lblPercentage As Label
    Friend WithEvents btnNewGame As Button
    Friend WithEvents lvMonthly As ListView
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers may touch these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents ColumnHeader33 As ColumnHeader
    Friend WithEvents chNumber As ColumnHeader
    Friend WithEvents ColumnHeader34 As ColumnHeader
    Friend WithEvents chTotalScored As ColumnHeader
    Friend WithEvents ColumnHeader35 As ColumnHeader
    Friend WithEvents chDuration As ColumnHeader
    Friend WithEvents btnEdit As TD.SandBar.MenuButtonItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSubmit As Button
    Friend WithEvents tbbChart As TD.SandBar.ButtonItem
    Friend WithEvents chSec As ColumnHeader
    Friend WithEvents tbbExcel As TD.SandBar.ButtonItem
    Friend WithEvents btnView As TD.SandBar.MenuButtonItem
    Friend WithEvents chPerc As ColumnHeader
    Friend WithEvents tbbHTML As TD.SandBar.ButtonItem
    Friend WithEvents lvData As ListView
    Friend WithEvents tbbColumnorder As TD.SandBar.ButtonItem
    Friend WithEvents btnExport As TD.SandBar.MenuButtonItem
    ''' <summary>
    ''' Despite its txt prefix, this is an GarnoLio.LCD control, not a TextBox.
    ''' </summary>
    Friend WithEvents txtDouble As GarnoLio.LCD
    Friend WithEvents btnChart As Button
    ''' <summary>
    ''' Like txtDouble, this is a GarnoLio.LCD and not a TextBox, so TextBox members cannot be
    ''' assumed on it.
    ''' </summary>
    Friend WithEvents txtTotalScored As GarnoLio.LCD
    Friend WithEvents tbbGridlines As TD.SandBar.ButtonItem
    Friend WithEvents btnStat As Button
    Friend WithEvents tbbDelete As TD.SandBar.ButtonItem
    Friend WithEvents ToolBar2 As TD.SandBar.ToolBar
    Friend WithEvents dcMonthly As TD.SandDock.DockControl
    Friend WithEvents dcPerDouble As TD.SandDock.DockControl
    Friend WithEvents lvDouble As ListView
    Friend WithEvents btnExit As Button
    Friend WithEvents dcDoubleMonthly As TD.SandDock.DockControl
    Friend WithEvents lvDoubleMonth As ListView
    Friend WithEvents ColumnHeader37 As ColumnHeader
    Friend WithEvents ColumnHeader38 As ColumnHeader
    Friend WithEvents ColumnHeader39 As ColumnHeader
    Friend WithEvents MenuBar1 As TD.SandBar.MenuBar
    Friend WithEvents ColumnHeader40 As ColumnHeader
    Friend WithEvents cmExcel As TD.SandBar.MenuButtonItem
    Friend WithEvents cmHTML As TD.SandBar.MenuButtonItem
    Friend WithEvents cmColumnOrder As TD.SandBar.MenuButtonItem
    Friend WithEvents cmGridLines As TD.SandBar.MenuButtonItem
    Friend WithEvents ColumnHeader50 As ColumnHeader
    Friend WithEvents cmDelete As TD.SandBar.MenuButtonItem
    Friend WithEvents ColumnHeader49 As ColumnHeader
    Friend WithEvents ColumnHeader48 As ColumnHeader
    Friend WithEvents cmChart As TD.SandBar.MenuButtonItem
    Friend WithEvents ColumnHeader47 As ColumnHeader
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents ColumnHeader46 As ColumnHeader
    Friend WithEvents ctmDataBase As TD.SandBar.ContextMenuBarItem
    Friend WithEvents ColumnHeader45 As ColumnHeader
    Friend WithEvents MenuBarItem5 As TD.SandBar.MenuBarItem
    Friend WithEvents ColumnHeader44 As ColumnHeader
    Friend WithEvents MenuBarItem4 As TD.SandBar.MenuBarItem
    Friend WithEvents ColumnHeader43 As ColumnHeader
    Friend WithEvents MenuBarItem3 As TD.SandBar.MenuBarItem
    Friend WithEvents ColumnHeader42 As ColumnHeader
    Friend WithEvents MenuBarItem2 As TD.SandBar.MenuBarItem
    Friend WithEvents tbbStatistics As TD.SandBar.ButtonItem
    Friend WithEvents ColumnHeader41 As ColumnHeader
    Friend WithEvents MenuBarItem1 As TD.SandBar.MenuBarItem

#End Region

#Region "Properties"

    ''' <summary>
    ''' Instance field initializers run in declaration order, so this must stay above ini and
    ''' strConn. If it moved below them, they would see Nothing and resolve to "\DartPro.ini" and a
    ''' path rooted at "\Data". The folder comes from the assembly that defines the form's runtime
    ''' type, not from the current working directory.
    ''' </summary>
    Private strAppPath As String = System.IO.Path.GetDirectoryName(Me.GetType.Assembly.Location)
    Private ini As New Org.Mentalis.Files.IniReader(strAppPath & "\DartPro.ini")
    ''' <summary>
    ''' The Jet 4.0 OLE DB provider exists only as a 32-bit component, so opening this connection
    ''' needs the process to run as 32-bit.
    ''' </summary>
    Private strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & "\Data\MelvazoStat.mdb"

    ''' <summary>
    ''' As a DateTime value type it holds DateTime.MinValue until code assigns it.
    ''' </summary>
    Private tmTime As DateTime
    ''' <summary>
    ''' "d" is the .NET standard short-date format specifier, so dates formatted with it follow the
    ''' culture used for formatting, for example 3/14/2024 under en-US and 14-3-2024 under nl-NL.
    ''' </summary>
    Private strDateFormat As String = "d"
    ''' <summary>
    ''' Starts False on every new form, so a freshly opened window is not considered changed.
    ''' </summary>
    Private blDirty As Boolean = False
    Private lvMelvazoSorter As MelvazoSorter
    Private lvMelvazoMonthSorter As MelvazoMonthSorter
    Private dlRestoreDatabase As RestoreDelegate
    Private dlRestoreMonthly As RestoreDelegate
    ''' <summary>
    ''' Has no initializer, so it starts at 0, unlike intTotalScored, which starts at 27.
    ''' </summary>
    Private intScored As Integer
    Private intTotalScored As Integer = 27
    Private intThrows As Integer = 0
    Private intHit As Integer = 0
    Private intTotalHit As Integer = 0
    Private dblPercentage As Double = 0
    ''' <summary>
    ''' Stays Nothing unless designer code creates a container, which is why Dispose checks it
    ''' before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
#End Region


#Region "Constructor/Destructor"

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent so that the controls declared above already exist when
        ' the settings are applied to them.
        RestoreUserSettings()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call; when the finalizer calls with
        ' False, managed objects such as the container are left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Called whether or not disposing is True, so the base Form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region "Constants"

    ''' <summary>
    ''' Despite the region name, this is a writable Shared field, not a constant. Every frmMelvazo
    ''' instance reads and changes the same value, which starts at 1.
    ''' </summary>
    Private Shared intDouble As Integer = 1

#End Region


End Class
