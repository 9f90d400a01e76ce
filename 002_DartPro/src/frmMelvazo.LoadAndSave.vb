' Runs the Melvazo form's load, user-settings and save paths. Load registers the form on CT, seeds
' the two LCD displays, disables the container's Melvazo button and menu item, then queues
' LoadDatabase. RestoreUserSettings applies LCD styling, column layouts, grid lines, the dock
' layout and the renderer. Save builds one row of tblMelvazo from the shared game totals and the
' rounds list, inserts it through a command-builder adapter, and always finishes by resetting the
' game buttons and reloading the lists.
Imports GarnoLio
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Threading

Partial Public Class frmMelvazo
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region


    Private Sub frmMelvazo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registers this instance on CT and sets the open flag before anything else, so container
        ' code can reach the form while the rest of Load runs.
        CT.frmMelvazo = Me
        blfrmMelvazo = True

        ' Loading settings into form
        txtTotalScored.Text = "0000"
        ' The placeholders match the display widths: four digits for the total scored, two for the
        ' current double.
        txtDouble.Text = "00"
        CT.frmContainer.btnMelvazo.Enabled = False
        CT.frmContainer.mnuMelvazo.Enabled = False

        ' The lists are filled on the form's own thread once Load has returned: filled from another
        ' thread they raced the showing form's controls, which are not thread-safe.
        BeginInvoke(New MethodInvoker(AddressOf LoadDatabase))
    End Sub

#Region "User Settings"
    Sub RestoreUserSettings()
        Const blGrid As Boolean = True
        Dim bl As Boolean
        Dim layoutData As Object

        SetScoreboard()

        RestoreColumnData(lvData, strAppPath & "\Data\MelvazoDataBaseN.config") 'DATABASE
        RestoreColumnData(lvMonthly, strAppPath & "\Data\MelvazoMonthlyN.config") 'MONTHLYDATA

        ' A missing key reads as False. Only lvData's grid lines are switched on here; lvMonthly
        ' is not touched.
        bl = ini.ReadBoolean("Melvazo", "Grid", False)
        If bl = False Then
            cmGridLines.Checked = False
        ElseIf bl = blGrid Then
            cmGridLines.Checked = True
            lvData.GridLines = True
        End If

        ' -- Load The Dock layout from the old .xml if possible
        layoutData = SandDockManager1.GetLayout

        Try
            If System.IO.File.Exists(strAppPath & "\Data\VDockMelvazo.xml") Then

                Using TextReaderLayout As System.IO.TextReader = New System.IO.StreamReader(strAppPath & "\Data\VDockMelvazo.xml")
                Dim VerboseLayout As String = TextReaderLayout.ReadToEnd()

                ' Set layout
                SandDockManager1.SetLayout(VerboseLayout)

                ' close text reader object
                End Using
            End If
        Catch ex As Exception
            SandDockManager1.SetLayout(CType(layoutData, String))
        End Try

        ' Set Renderer
        If GetOS() > 5 Then
            Dim rX As New TD.SandDock.Rendering.Office2003Renderer
            rX.ColorScheme = CType(2, TD.SandDock.Rendering.Office2003Renderer.Office2003ColorScheme)
            SandDockManager1.Renderer = rX
        End If

    End Sub

#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Both LCD controls read the same keys, so they always share one look and colour.
    ''' </summary>
    Public Sub SetScoreboard()
        'LCD SETTINGS
        txtTotalScored.Look = ini.ReadInteger("DartPro General Settings", "Look", 1)
        txtTotalScored.BackGroundFill = ini.ReadInteger("DartPro General Settings", "BGColor", 0)
        txtTotalScored.CustomColor = ini.ReadBoolean("DartPro General Settings", "LCDCustomColor", False)
        txtTotalScored.FontRed = ini.ReadInteger("DartPro General Settings", "LCDRed", 44)
        txtTotalScored.FontGreen = ini.ReadInteger("DartPro General Settings", "LCDGreen", 66)
        txtTotalScored.FontBlue = ini.ReadInteger("DartPro General Settings", "LCDBlue", 100)

        txtDouble.Look = ini.ReadInteger("DartPro General Settings", "Look", 1)
        txtDouble.BackGroundFill = ini.ReadInteger("DartPro General Settings", "BGColor", 0)
        txtDouble.CustomColor = ini.ReadBoolean("DartPro General Settings", "LCDCustomColor", False)
        txtDouble.FontRed = ini.ReadInteger("DartPro General Settings", "LCDRed", 44)
        txtDouble.FontGreen = ini.ReadInteger("DartPro General Settings", "LCDGreen", 66)
        txtDouble.FontBlue = ini.ReadInteger("DartPro General Settings", "LCDBlue", 100)
    End Sub

    Public Sub RestoreDatabaseColumns()
        ' BeginUpdate and EndUpdate hold off repainting while the saved column widths and order
        ' are applied.
        lvData.BeginUpdate()
        RestoreColumnData(lvData, strAppPath & "\Data\MelvazoDataBaseN.config")
        lvData.EndUpdate()
    End Sub

    Public Sub RestoreMonthlyColumns()
        lvMonthly.BeginUpdate()
        RestoreColumnData(lvMonthly, strAppPath & "\Data\MelvazoMonthlyN.config")
        lvMonthly.EndUpdate()
    End Sub

    Sub Save()
        Dim DBConnection As OleDbConnection = Nothing
        Try
            DBConnection = New OleDbConnection(strConn)
            DBConnection.Open()

            Dim DBDataAdapter As OleDbDataAdapter
            Dim DBCommandBuilder As OleDbCommandBuilder
            Dim DBDataSet As DataSet
            Dim DBdataRow As DataRow
            Dim dtmTable As New DataTable("tblMelvazo")
            Dim strTime As String

            ' SELECT * loads the whole table to get its schema, and the command builder derives
            ' the INSERT that Update needs from it.
            DBDataAdapter = New OleDbDataAdapter("SELECT * FROM tblMelvazo", DBConnection)
            DBCommandBuilder = New OleDbCommandBuilder(DBDataAdapter)
            DBDataAdapter.Fill(dtmTable)

            DBDataSet = New DataSet
            DBDataSet.Tables.Add(dtmTable)
            strTime = Format(Now(), "HH:mm:ss")

            ' Columns 1 to 8 are filled by position, and column 0 is left unset.
            DBdataRow = DBDataSet.Tables(0).NewRow
            DBdataRow.Item(1) = Format(Today(), "yyyy-MM-dd ")
            DBdataRow.Item(2) = strTime
            DBdataRow.Item(3) = intDouble
            DBdataRow.Item(4) = intTotalScored
            DBdataRow.Item(5) = dblPercentage
            DBdataRow.Item(6) = txtDuration.Text

            ' VB's / is floating-point division, so 30 throws store 10 rounds and 31 store 10.333.
            DBdataRow.Item(7) = intThrows / 3

            ' The duration text is parsed as a time of day. For example, 00:03:00 gives 180 s, and
            ' /3 gives 60; with 30 throws that is 60 / 10 = 6, stored as "6.00".
            Dim myTime As Date = DateTime.Parse(txtDuration.Text)
            Dim myTimespan As TimeSpan = New TimeSpan(myTime.Hour, myTime.Minute, myTime.Second)

            Dim dblAverageTime As Double

            dblAverageTime = (myTimespan.TotalSeconds / 3)

            Dim dblAverage As Double
            dblAverage = dblAverageTime / (intThrows / 3)

            DBdataRow.Item(8) = Format(dblAverage, "Fixed")

            Dim intLoop As Integer

            ' Each row's text names a target. Its sub-item 1 score goes to D<n>, and its attempts
            ' column D<n>S is set to 3.
            For intLoop = lvRounds.Items.Count - 1 To 0 Step -1
                DBdataRow.Item("D" & lvRounds.Items(intLoop).Text) = Integer.Parse(lvRounds.Items(intLoop).SubItems(1).Text)
                DBdataRow.Item("D" & lvRounds.Items(intLoop).Text & "S") = 3

            Next

            ' Zero-filling starts at Count+1, so it clears exactly the unplayed targets only when
            ' the listed rounds are 1 through Count. With 5 rounds, D6 to D20 and D25 become 0,
            ' and step 21 maps to the bull column.
            For intLoop = lvRounds.Items.Count + 1 To 21
                If intLoop = 21 Then
                    ' DOUBLE BULL
                    DBdataRow.Item("D25") = 0
                    DBdataRow.Item("D25S") = 0
                Else
                    DBdataRow.Item("D" & intLoop.ToString()) = 0
                    DBdataRow.Item("D" & intLoop.ToString() & "S") = 0
                End If

            Next intLoop

            DBDataSet.Tables(0).Rows.Add(DBdataRow)
            ' Update sends only the newly added row, as an INSERT.
            DBDataAdapter.Update(dtmTable)

            ' release resources
            If Not (DBConnection Is Nothing) Then
                DBConnection.Close()
                DBConnection.Dispose()
            End If

            If Not (DBDataAdapter Is Nothing) Then
                DBDataAdapter.Dispose()
            End If

            If Not (DBCommandBuilder Is Nothing) Then
                DBCommandBuilder.Dispose()
            End If


        Catch exdb As OleDbException
            ' Database and other errors are shown as full exception text and not rethrown, so
            ' Finally still runs.
            MessageBox.Show(exdb.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            ' On success the connection is already closed. This also covers the error paths.
            If Not (DBConnection Is Nothing) Then DBConnection.Dispose()
            ' Runs whether or not the insert succeeded, so the buttons reset and the reloaded
            ' lists show the new row.
            SetNewGameButtons()
            LoadDatabase()
        End Try
    End Sub

#End Region

End Class
