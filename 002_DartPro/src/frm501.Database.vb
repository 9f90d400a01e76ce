' Loads the 501 match history and its monthly summary from two data adapters into list views, and
' applies display settings to the form's scoreboard and Mastercaller icon. LoadDataBases fills
' both lists, applies sort column and order from the ini file, then runs RestoreDatabaseColumns
' and RestoreMonthlyColumns through Invoke so saved column layouts land on lists that already hold
' rows. MonthlyUpdate refills only the monthly list and reuses the sorter LoadDataBases created,
' so LoadDataBases must run first.
#Region "Imports"
Imports GarnoLio.LCD
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.IO
#End Region

Partial Public Class frm501
    Inherits System.Windows.Forms.Form

#Region "General Subroutines and Functions"
    ''' <summary>
    ''' Builds one ListViewItem per row of the Main table, with the date as item text, then three
    ''' derived or formatted columns, then the raw fields 4 to 26 and the ID last.
    ''' </summary>
    Public Sub LoadDataBases()

#Region "Primary Database History Datatab"
        lvDatabase.BeginUpdate()

        DsDartPro1.Clear()
        Me.OleDbDataAdapter1.Fill(DsDartPro1)

        Dim Row As DataRow
        Dim _col, _rij As Integer
        Dim colX, colY As Integer
        ' An empty threshold box leaves this at 0, so any non-negative value in field 2 gets image
        ' 0.
        Dim maxHistory As Double = 0
        If (txtAverageHistory.Text.Length <> 0) Then
            maxHistory = Double.Parse(txtAverageHistory.Text)
        End If
        For Each Row In DsDartPro1.Tables("Main").Rows

            ' Image index 0 marks rows at or above the threshold and 1 marks rows below it.
            If Row.Item(2) >= maxHistory Then colX = 0 Else colX = 1

            With lvDatabase
                Dim lstLijn As New ListViewItem(Format(Row.Item(0), strDateFormat), colX)
                lstLijn.SubItems.Add(Row.Item(1))
                ' 501 divided by field 3, rounded; for example 50 gives 10.02, shown as 10.
                lstLijn.SubItems.Add(CStr(Math.Round(501 / Double.Parse(Row.Item(3)))))
                lstLijn.SubItems.Add(Format(Row.Item(2), "Fixed"))
                lstLijn.SubItems.Add(Format(Row.Item(3), "Fixed"))
                Dim p1, p2, p3 As Integer
                Dim avg As Double
                p1 = Integer.Parse(Row.Item(4))
                p2 = Integer.Parse(Row.Item(5))
                p3 = Integer.Parse(Row.Item(6))
                ' Plain mean of fields 4, 5 and 6; for example 60, 45 and 100 give 68.33 with the
                ' "n" format.
                avg = (p1 + p2 + p3) / 3
                lstLijn.SubItems.Add(Format(avg, "n"))
                lstLijn.SubItems.Add(Row.Item(4))
                lstLijn.SubItems.Add(Row.Item(5))
                lstLijn.SubItems.Add(Row.Item(6))
                lstLijn.SubItems.Add(Row.Item(7))
                lstLijn.SubItems.Add(Row.Item(8))
                lstLijn.SubItems.Add(Row.Item(9))
                lstLijn.SubItems.Add(Row.Item(10))
                lstLijn.SubItems.Add(Row.Item(11))
                lstLijn.SubItems.Add(Row.Item(12))
                lstLijn.SubItems.Add(Row.Item(13))
                lstLijn.SubItems.Add(Row.Item(14))
                lstLijn.SubItems.Add(Row.Item(15))
                lstLijn.SubItems.Add(Row.Item(16))
                lstLijn.SubItems.Add(Row.Item(17))
                lstLijn.SubItems.Add(Row.Item(18))
                lstLijn.SubItems.Add(Row.Item(19))
                lstLijn.SubItems.Add(Row.Item(20))
                lstLijn.SubItems.Add(Row.Item(21))
                lstLijn.SubItems.Add(Row.Item(22))
                lstLijn.SubItems.Add(Row.Item(23))
                lstLijn.SubItems.Add(Row.Item(24))
                lstLijn.SubItems.Add(Row.Item(25))
                lstLijn.SubItems.Add(Row.Item(26))
                ' With the date as subitem 0, the added subitems run 1 to 29, so the ID sits at
                ' index 29.
                lstLijn.SubItems.Add(Row.Item("ID"))
                .Items.AddRange(New System.Windows.Forms.ListViewItem() {lstLijn})
            End With
        Next

        ' Width -1 autosizes to the content and 20 is added as padding; an empty list gets a fixed
        ' 100 instead of autosizing to nothing.
        If lvDatabase.Items.Count = 0 Then
            lvDatabase.Columns(0).Width = 100
        Else
            lvDatabase.Columns(0).Width = -1
            lvDatabase.Columns(0).Width += 20
        End If

        lvDataBaseSorter = New ListViewColumnSorter()
        lvDatabase.ListViewItemSorter = lvDataBaseSorter

        _col = Me.ini.ReadInteger("501", "DataBaseColumn", 0)
        _rij = Me.ini.ReadInteger("501", "DataBaseSortOrder", SortOrder.Descending)
        lvDataBaseSorter.SortColumn = _col
        lvDataBaseSorter.Order = _rij

        ' A saved sort on column 0, the formatted date text, is redirected to column 29, the ID.
        If _col = 0 Then
            lvDataBaseSorter.SortColumn = 29
            lvDatabase.Sort()
        Else
            lvDatabase.Sort()
        End If

        lvDatabase.GridLines = Me.ini.ReadBoolean("501", "Grid", False)
        txtRecordCount.Text = lvDatabase.Items.Count.ToString
        lvDatabase.EndUpdate()

        ' Runs only after EndUpdate, so the restored widths and order apply to the filled list.
        dlRestoreDatabase = AddressOf RestoreDatabaseColumns
        Dim ar1 As IAsyncResult = Invoke(dlRestoreDatabase)
#End Region

#Region "Monthly History Datatab"
        lvMonthly.BeginUpdate()

        DsMonth5011.Clear()
        Me.OleDbDataAdapter3.Fill(DsMonth5011)
        Dim MonthRow As DataRow
        Dim i As Object
        ' Counts added items so each new item can be reached by index to add its subitems.
        i = 0
        For Each MonthRow In DsMonth5011.Tables(0).Rows

            Dim History As Object
            History = MonthRow.Item(1)
            ' Field 1 is checked against the same threshold as the history list.
            If History >= maxHistory Then colY = 0 Else colY = 1

            lvMonthly.Items.Add(Format(MonthRow.Item(0), "MM - yyyy"), colY)
            lvMonthly.Items(CInt(i)).SubItems.Add(Format((MonthRow.Item(1)), "Fixed"))
            lvMonthly.Items(CInt(i)).SubItems.Add(Format(MonthRow.Item(2), "Fixed"))
            i = i + 1
        Next
        lvMonthlyAverageSorter = New MonthlyAverageSorter()
        lvMonthly.ListViewItemSorter = lvMonthlyAverageSorter
        Dim col As Integer = ini.ReadInteger("501", "MonthlyAvgColumn", 0)
        ' This key is spelled the same way in MonthlyUpdate, so both reads share one stored
        ' setting.
        Dim rij As Integer = ini.ReadInteger("501", "MontlyAvgOrder", SortOrder.Descending)
        lvMonthlyAverageSorter.SortColumn = col
        lvMonthlyAverageSorter.Order = rij
        lvMonthly.Sort()
        lvMonthly.EndUpdate()

        dlRestoreMonthly = AddressOf RestoreMonthlyColumns
        Dim ar2 As IAsyncResult = Invoke(dlRestoreMonthly)

#End Region

    End Sub
    ''' <summary>
    ''' Prefers the 501DataBase.config layout and falls back to Res501DataBase.config when it is
    ''' absent.
    ''' </summary>
    Public Sub RestoreDatabaseColumns()
        lvDatabase.BeginUpdate()
        If File.Exists(strAppPath & "\Data\501DataBase.config") Then
            RestoreColumnData(lvDatabase, strAppPath & "\Data\501DataBase.config")
        Else
            RestoreColumnData(lvDatabase, strAppPath & "\Data\Res501DataBase.config")
        End If
        lvDatabase.EndUpdate()
    End Sub
    ''' <summary>
    ''' Has no fallback file, unlike the history list. The Analysis and Chart buttons are enabled
    ''' only here, after the monthly list is loaded.
    ''' </summary>
    Public Sub RestoreMonthlyColumns()
        lvMonthly.BeginUpdate()
        RestoreColumnData(lvMonthly, strAppPath & "\Data\501Monthly.config")
        lvMonthly.EndUpdate()
        btnAnalysis.Enabled = True
        btnChart.Enabled = True

    End Sub
#Region "MonthlyUpdate"
    ''' <summary>
    ''' Rebuilds the monthly list from a fresh fill of the adapter, leaving the history list
    ''' untouched.
    ''' </summary>
    Public Sub MonthlyUpdate()
        lvMonthly.Items.Clear()
        ' The sorter is detached before refilling so items keep the order they are added in, and
        ' Items(CInt(i)) refers to the item just added.
        lvMonthly.ListViewItemSorter = Nothing
        lvMonthly.Sorting = SortOrder.None
        lvMonthly.BeginUpdate()
        DsMonth5011.Clear()
        Me.OleDbDataAdapter3.Fill(DsMonth5011)
        Dim MonthRow As DataRow
        Dim i As Object
        i = 0
        ' Declared outside the loop, so when the threshold box is empty every item keeps image 0.
        Dim _rij As Integer = 0
        For Each MonthRow In DsMonth5011.Tables(0).Rows

            If Not txtAverageHistory.Text = "" Then
                Dim History As Object
                History = MonthRow.Item(1)
                ' The threshold text is parsed again for every row, so non-numeric text throws
                ' here.
                If (History >= Double.Parse(txtAverageHistory.Text)) Then
                    _rij = 0
                Else
                    _rij = 1
                End If
            End If

            lvMonthly.Items.Add(Format(MonthRow.Item(0), "MM - yyyy"), _rij)
            lvMonthly.Items(CInt(i)).SubItems.Add(Format((MonthRow.Item(1)), "Fixed"))
            lvMonthly.Items(CInt(i)).SubItems.Add(Format(MonthRow.Item(2), "Fixed"))
            i = i + 1
        Next
        ' Reattaches the sorter built in LoadDataBases; if that never ran, the field is Nothing
        ' and setting SortColumn fails.
        lvMonthly.ListViewItemSorter = lvMonthlyAverageSorter
        Dim col As Integer = ini.ReadInteger("501", "MonthlyAvgColumn", 0)
        Dim rij As Integer = ini.ReadInteger("501", "MontlyAvgOrder", SortOrder.Descending)
        lvMonthlyAverageSorter.SortColumn = col
        lvMonthlyAverageSorter.Order = rij
        lvMonthly.Sort()
        lvMonthly.EndUpdate()
    End Sub
#End Region

    ''' <summary>
    ''' Aan selects the on or off image, taken from the resources of the assembly that holds
    ''' frmCricket, and the matching tooltip.
    ''' </summary>
    Public Sub SetMastercaller(ByVal Aan As Boolean)
        Dim _bmp As Bitmap
        If Not Aan Then
            _bmp = New Bitmap(GetType(DartPro.frmCricket).Assembly.GetManifestResourceStream("DartPro.MasterCallerOff.jpg"))
            ToolTip1.SetToolTip(Me.pbMasterCaller, "Toggle state of the Mastercaller by clicking on this icon." & Chr(13) & Chr(10) & "Mastercaller is now switched off." & Chr(13) & Chr(10) & "Note that not all sounds are currently available.")
        ElseIf Aan = True Then
            _bmp = New Bitmap(GetType(DartPro.frmCricket).Assembly.GetManifestResourceStream("DartPro.MasterCallerOn.jpg"))
            ToolTip1.SetToolTip(Me.pbMasterCaller, "Toggle state of the Mastercaller by clicking on this icon." & Chr(13) & Chr(10) & "Mastercaller is now switched on." & Chr(13) & Chr(10) & "Note that not all sounds are currently available.")
        End If
        ' The previous image is disposed before it is replaced, so each toggle does not leave an
        ' undisposed bitmap behind.
        If pbMasterCaller.BackgroundImage IsNot Nothing Then
            pbMasterCaller.BackgroundImage.Dispose()
        End If
        pbMasterCaller.BackgroundImage = _bmp
    End Sub

    ''' <summary>
    ''' Copies the LCD look, background fill and RGB font values from the ini file to lblScore, with
    ''' Look defaulting to 1 and the font to 44, 66, 100.
    ''' </summary>
    Public Sub SetScoreboard()
        lblScore.Look = CType(Me.ini.ReadInteger("DartPro General Settings", "Look", 1), Mode)
        lblScore.BackGroundFill = CType(Me.ini.ReadInteger("DartPro General Settings", "BGColor", 0), LCDBackColor)
        lblScore.CustomColor = Me.ini.ReadBoolean("DartPro General Settings", "LCDCustomColor", False)
        lblScore.FontRed = Me.ini.ReadInteger("DartPro General Settings", "LCDRed", 44)
        lblScore.FontGreen = Me.ini.ReadInteger("DartPro General Settings", "LCDGreen", 66)
        lblScore.FontBlue = Me.ini.ReadInteger("DartPro General Settings", "LCDBlue", 100)
    End Sub
#End Region
End Class
