' A Windows form that scores a doubles drill. It holds hit-test regions and outline paths for each
' board number and the bull, translucent and image-textured brushes, score counters, culture date
' and time formats, and OleDb adapters and typed datasets whose results appear in list views.
' Field initializers run first, in declaration order: the application folder, then the INI reader
' built from it, then a setting read through that reader. The constructor then builds the designer
' controls, switches on double-buffered owner painting, loads three embedded images into picture
' boxes and calls RestoreUserSettings.
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports DartPro.Org.Mentalis.Files

Partial Public Class frmDoubles
    Inherits System.Windows.Forms.Form

#Region "Regions"

    ''' <summary>
    ''' Each numbered Region field has a GraphicsPath field with the same number further down, and
    ''' dBull pairs with graphPathBull; all of them start as Nothing.
    ''' </summary>
    Private d1 As Region
    Private d2 As Region
    Private d3 As Region
    Private d4 As Region
    Private d5 As Region
    Private d6 As Region
    Private d7 As Region
    Private d8 As Region
    Private d9 As Region
    Private d10 As Region
    Private d11 As Region
    Private d12 As Region
    Private d13 As Region
    Private d14 As Region
    Private d15 As Region
    Private d16 As Region
    Private d17 As Region
    Private d18 As Region
    Private d19 As Region
    Private d20 As Region
    Private dBull As Region
    ''' <summary>
    ''' Holds a single Region reference, separate from the numbered fields, and starts as Nothing.
    ''' </summary>
    Private rCurrentRegion As Region


    Private graphPath1 As GraphicsPath
    Private graphPath2 As GraphicsPath
    Private graphPath3 As GraphicsPath
    Private graphPath4 As GraphicsPath
    Private graphPath5 As GraphicsPath
    Private graphPath6 As GraphicsPath
    Private graphPath7 As GraphicsPath
    Private graphPath8 As GraphicsPath
    Private graphPath9 As GraphicsPath
    Private graphPath10 As GraphicsPath
    Private graphPath11 As GraphicsPath
    Private graphPath12 As GraphicsPath
    Private graphPath13 As GraphicsPath
    Private graphPath14 As GraphicsPath
    Private graphPath15 As GraphicsPath
    Private graphPath16 As GraphicsPath
    Private graphPath17 As GraphicsPath
    Private graphPath18 As GraphicsPath
    Private graphPath19 As GraphicsPath
    Private graphPath20 As GraphicsPath
    Private graphPathBull As GraphicsPath
#End Region

#Region "Objects and Brushes"
    ''' <summary>
    ''' The first FromArgb argument is alpha, so 89 out of 255 paints at about 35 percent opacity
    ''' over whatever lies beneath.
    ''' </summary>
    Private myBrush As New SolidBrush(Color.FromArgb(89, 44, 66, 100))
    Private myPen As Pen = New Pen(Color.White, 3)
    ''' <summary>
    ''' Alpha 0 makes this brush fully transparent, so its RGB values have no visible effect.
    ''' </summary>
    Private myEmptyBrush As New SolidBrush(Color.FromArgb(0, 100, 100, 50))
    ''' <summary>
    ''' The image field must come before its brush, because initializers run in textual order; with
    ''' the order reversed, TextureBrush would receive Nothing and throw.
    ''' </summary>
    Private myImage As Image = GetImageFromResource("BullPre.png")
    Private myTextureBrush As New TextureBrush(myImage) ' use the myImage object to create the brush

    Private myNextImage As Image = GetImageFromResource("BullNextDouble.png")
    Private myNextBrush As New TextureBrush(myNextImage)

    ''' <summary>
    ''' Built from the same resource as myNextImage, so this brush tiles the same picture as
    ''' myNextBrush.
    ''' </summary>
    Private myBullImage As Image = GetImageFromResource("BullNextDouble.png")
    Private myBullTextureBrush As New TextureBrush(myBullImage)

    Private myFinalBullImage As Image = GetImageFromResource("Bull.png")
    Private myFinalBullTextureBrush As New TextureBrush(myFinalBullImage)

#End Region

#Region "Declarations"
    ''' <summary>
    ''' These counters start at zero for each new form instance.
    ''' </summary>
    Private intThrows As Integer
    Private intScored As Integer
    Private dblPercentage As Double
    Private intThreeDarts As Integer
    Private intHitPerRound As Integer
    ''' <summary>
    ''' Read once from the current culture when the form is created; for en-US this gives
    ''' "M/d/yyyy", and the time pattern below gives "h:mm tt".
    ''' </summary>
    Private strDateFormat As String = _
    System.Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern.ToString
    Private strTimeFormat As String = _
     System.Globalization.DateTimeFormatInfo.CurrentInfo.ShortTimePattern.ToString
    ''' <summary>
    ''' The folder of the running assembly, without a trailing separator. For an assembly at
    ''' ...\DartPro\DartPro.exe this is ...\DartPro, which is why the INI path below adds
    ''' "\DartPro.ini".
    ''' </summary>
    Public strAppPath As String = IO.Path.GetDirectoryName( _
    Me.GetType.Assembly.Location)
#End Region

#Region "Variables"
    ''' <summary>
    ''' This must be declared after strAppPath. If it came first, the INI path would be built while
    ''' strAppPath was still Nothing, giving just "\DartPro.ini".
    ''' </summary>
    Public ini As New IniReader(strAppPath & "\DartPro.ini")
    Private lvDataBaseSorter As DoublesColumnSorter
    Private lvMonthSorter As MonthColumnSorter
    Private dblGrandAverage As Double
    ''' <summary>
    ''' Read only once, during construction, from the "Round The Board" section, with True passed as
    ''' the third argument. Changes to the file after that are not picked up by the code shown.
    ''' </summary>
    Private blDeleteRecord As Boolean = ini.ReadBoolean( _
    "Round The Board", "DeleteRecord", True)
    Private blFinished As Boolean = False
    ''' <summary>
    ''' In VB the bound 3 is the upper index, so this array holds four integers, indexed 0 through
    ''' 3.
    ''' </summary>
    Private aDoubles(3) As Integer
#End Region

    ''' <summary>
    ''' Disposed in Dispose only when it is not Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' InitializeComponent must run first, because the picture boxes assigned below do not exist
    ''' until it has created them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Double buffering takes effect only together with UserPaint. AllPaintingInWmPaint skips
        ' background erasing so each repaint happens in a single pass, and UpdateStyles applies
        ' the new flags to the existing window.
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.UpdateStyles()
        ' Each picture box gets its own Image instance from GetImageFromResource, separate from
        ' the images behind the brush fields.
        picBull.Image = GetImageFromResource("BullPre.png")
        picBullPre.Image = GetImageFromResource("Bull.png")
        picBullNext.Image = GetImageFromResource("BullNextDouble.png")
        ' Called last, so that every control and field exists before the saved settings are
        ' applied.
        RestoreUserSettings()
    End Sub

    ''' <summary>
    ''' When disposing is False the call comes from finalization, so managed components are left
    ''' alone and only the base cleanup runs.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Declaring these WithEvents lets event handlers attach to them through Handles clauses.
    ''' </summary>
    Friend WithEvents picBull As System.Windows.Forms.PictureBox
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblHit As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtPercentage As GarnoLio.LCD

    Friend WithEvents picBullPre As System.Windows.Forms.PictureBox
    Friend WithEvents picBullNext As System.Windows.Forms.PictureBox

    Friend WithEvents lvRounds As System.Windows.Forms.ListView
    Friend WithEvents chRound As System.Windows.Forms.ColumnHeader
    Friend WithEvents chHit As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvMonthly As System.Windows.Forms.ListView
    Friend WithEvents lvDataBase As System.Windows.Forms.ListView

    ''' <summary>
    ''' The OleDb commands, adapters and connection declared here are created and configured in
    ''' InitializeComponent.
    ''' </summary>
    Friend WithEvents OleDbDeleteCommand1 As OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As OleDbCommand
    Friend WithEvents OleDbDataAdapter2 As OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand2 As OleDbCommand
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSubmit As System.Windows.Forms.Label
    Friend WithEvents OleDbDataAdapter3 As OleDbDataAdapter
    Friend WithEvents lblCancel As System.Windows.Forms.Label
    Friend WithEvents OleDbSelectCommand3 As OleDbCommand
    Friend WithEvents chPercentage As System.Windows.Forms.ColumnHeader
    Friend WithEvents OleDbInsertCommand2 As OleDbCommand
    ''' <summary>
    ''' Typed datasets that the adapters fill; one month dataset exists for results with the bull
    ''' and one for results without it.
    ''' </summary>
    Friend WithEvents DsDoubles1 As dsDoubles
    Friend WithEvents DsAverageDoublesByMonth1 As dsAverageDoublesByMonth
    Friend WithEvents PanelBox As System.Windows.Forms.Panel
    Friend WithEvents lblSave As System.Windows.Forms.Label
    Friend WithEvents lblDelete As System.Windows.Forms.Label
    Friend WithEvents DataBaseImageList As System.Windows.Forms.ImageList
    Friend WithEvents lblGrandAverage As System.Windows.Forms.Label
    Friend WithEvents txtGrandAverage As System.Windows.Forms.TextBox
    Friend WithEvents chkBull As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chBull As System.Windows.Forms.ColumnHeader
    Friend WithEvents OleDbInsertCommand1 As OleDbCommand
    Friend WithEvents lblchkBull As System.Windows.Forms.Label
    Friend WithEvents OleDbInsertCommand3 As OleDbCommand
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents chMonth As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Menu and toolbar items come from the TD.SandBar library rather than from Windows Forms.
    ''' </summary>
    Friend WithEvents cmExcel As TD.SandBar.MenuButtonItem
    Friend WithEvents cmHTML As TD.SandBar.MenuButtonItem
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents DsAverageDoublesByMonthWithBull1 As dsAverageDoublesByMonthWithBull
    Friend WithEvents OleDbDataAdapter4 As OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As OleDbCommand
    Friend WithEvents cmDelete As TD.SandBar.MenuButtonItem
    Friend WithEvents btnExport As TD.SandBar.MenuButtonItem
    Friend WithEvents btnColumnOrder As TD.SandBar.MenuButtonItem
    Friend WithEvents btnGridLines As TD.SandBar.MenuButtonItem
    Friend WithEvents btnView As TD.SandBar.MenuButtonItem
    Friend WithEvents btnEdit As TD.SandBar.MenuButtonItem
    Friend WithEvents OleDbSelectCommand4 As OleDbCommand
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents chTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents chDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents ctmDataBase As TD.SandBar.ContextMenuBarItem
    Friend WithEvents chPerc As System.Windows.Forms.ColumnHeader
    Friend WithEvents OleDbDataAdapter1 As OleDbDataAdapter
    Friend WithEvents MenuBarItem5 As TD.SandBar.MenuBarItem
    Friend WithEvents MenuBarItem4 As TD.SandBar.MenuBarItem
    Friend WithEvents lblNextDouble As System.Windows.Forms.Label
    Friend WithEvents MenuBarItem3 As TD.SandBar.MenuBarItem
    Friend WithEvents chDoubles As System.Windows.Forms.ColumnHeader
    Friend WithEvents SandBarManager1 As TD.SandBar.SandBarManager
    Friend WithEvents leftSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents MenuBarItem2 As TD.SandBar.MenuBarItem
    Friend WithEvents rightSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents bottomSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents OleDbInsertCommand4 As OleDbCommand
    Friend WithEvents ToolBar1 As TD.SandBar.ToolBar
    Friend WithEvents MenuBarItem1 As TD.SandBar.MenuBarItem
    Friend WithEvents DsAverageDoublesByMonthWithOutBull1 As dsAverageDoublesByMonthWithOutBull
    Friend WithEvents lblDouble As System.Windows.Forms.Label
    Friend WithEvents topSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents MenuBar1 As TD.SandBar.MenuBar
    ''' <summary>
    ''' Single connection shared by the adapters declared above.
    ''' </summary>
    Friend WithEvents OleDbConnection1 As OleDbConnection

End Class
