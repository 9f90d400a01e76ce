#Region " Imports "
Imports System.IO
Imports TD.SandDock
#End Region

Partial Public Class frmCricketL
    Inherits System.Windows.Forms.Form

#Region " Methods and Functions "

Private Sub frmCricketL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    ' set expander bar height
    Try
        ' The expander is sized only when the tab page is taller than 170. It leaves room for the
        ' filter panel plus 36 pixels. Any layout error is ignored so loading continues.
        If Me.tpDatabase.Height > 170 Then
            epDatabase.ExpandedHeight = Me.tpDatabase.Height - (epFilter.Height + 36)
            epDatabase.PerformLayout()
        End If
    Catch heightEx As Exception
    End Try

    ' set up frmContainer variable for which game screen is loaded
    CT.frmCricketL = Me
    CT.frmContainer.btnCricketL.Enabled = False
    CT.frmContainer.mnuCricketL.Enabled = False

    'Set UnVinky state
    DisplayUnVinkies()

    ' set up default form settings
    Me.AcceptButton = btnNewGame
    ' Hidden here, not in the designer: Mono lays out visible controls only, so buttons hidden while
    ' the maximized form moved the rest would show at their designer places.
    Me.btnSubmit.Visible = False
    Me.btnCancel.Visible = False
    Me.btnSave.Visible = False
    Me.btnDiscard.Visible = False

    'Set up images
    pbPlayer1.Image = New Bitmap(Me.ImageList2.Images(0))
    pbPlayer2.Image = New Bitmap(Me.ImageList2.Images(0))

    ' set new game button to be active
    btnNewGame.Focus()

    ' The lists are filled on the form's own thread once Load has returned: filled from another
    ' thread they raced the showing form's controls, which are not thread-safe.
    BeginInvoke(New MethodInvoker(AddressOf LoadDataBases))
End Sub

Public Sub RestoreUserSettings()

    Dim bGridLines As Boolean = True

    SetScoreboard()

    ' set columns to previous settings
    RestoreColumnData(Me.lvDatabase, Me.strAppPath & "\Data\LCricketDataBase.config")

    'set grid lines state
    Dim grid As Boolean = ini.ReadBoolean("LCricket", "Grid", False)
    ' When the setting is off, only the menu check is cleared. The list view's GridLines is left
    ' as it was.
    If grid = False Then
        Me.cmGridLines.Checked = False
    ElseIf grid = bGridLines Then
        Me.cmGridLines.Checked = True
        Me.lvDatabase.GridLines = True
    End If

    'set docking windows to previous settings
    Dim oLayout As Object = Me.SandDockManager1.GetLayout
    Try
        If File.Exists(Me.strAppPath & "\Data\VDockCricketLocal.xml") Then
            Dim txtreader As TextReader
            Dim strXML As String
            txtreader = New StreamReader(Me.strAppPath & "\Data\VDockCricketLocal.xml")
            strXML = txtreader.ReadToEnd
            txtreader.Close()
            Me.SandDockManager1.SetLayout(strXML)
        Else
            ' With no saved layout, the database panel starts collapsed.
            dcDatabase.LayoutSystem.Collapsed = True
        End If
    Catch ex As Exception
        Me.SandDockManager1.SetLayout(oLayout)
    End Try

    ' Make sure the toolboxs always has the appropriate theme
    If GetOS() > OS.Windows2000 Then
        Me.tpDatabase.UseCustomTheme("panther.dll")
        Dim r As New TD.SandDock.Rendering.Office2003Renderer
        r.ColorScheme = CType(2, TD.SandDock.Rendering.Office2003Renderer.Office2003ColorScheme)
        Me.SandDockManager1.Renderer = r
    End If

End Sub

Public Sub SetScoreboard()
    ' Both LCD displays read the same settings so they always look the same.
    Me.txtTotalPoints1.Look = ini.ReadInteger("DartPro General Settings", "Look", 1)
    Me.txtTotalPoints1.BackGroundFill = ini.ReadInteger("DartPro General Settings", "BGColor", 0)
    Me.txtTotalPoints1.CustomColor = ini.ReadBoolean("DartPro General Settings", "LCDCustomColor", False)
    Me.txtTotalPoints1.FontRed = ini.ReadInteger("DartPro General Settings", "LCDRed", 44)
    Me.txtTotalPoints1.FontGreen = ini.ReadInteger("DartPro General Settings", "LCDGreen", 66)
    Me.txtTotalPoints1.FontBlue = ini.ReadInteger("DartPro General Settings", "LCDBlue", 100)

    Me.txtTotalPoints2.Look = ini.ReadInteger("DartPro General Settings", "Look", 1)
    Me.txtTotalPoints2.BackGroundFill = ini.ReadInteger("DartPro General Settings", "BGColor", 0)
    Me.txtTotalPoints2.CustomColor = ini.ReadBoolean("DartPro General Settings", "LCDCustomColor", False)
    Me.txtTotalPoints2.FontRed = ini.ReadInteger("DartPro General Settings", "LCDRed", 44)
    Me.txtTotalPoints2.FontGreen = ini.ReadInteger("DartPro General Settings", "LCDGreen", 66)
    Me.txtTotalPoints2.FontBlue = ini.ReadInteger("DartPro General Settings", "LCDBlue", 100)
End Sub

Public Sub LoadDataBases()

    ' load data with datasets

    Me.lvDatabase.BeginUpdate()

    ' set and invoke delegate to restore listview columns.  Needed so that
    ' rest of code will run in this thread and allow for update
    Dim iLayout As IAsyncResult
    ' RestoreDatabaseColumns touches the list view, so Invoke runs it on the UI thread and waits
    ' for it to finish. The rest of this method runs on the UI thread too, through the BeginInvoke
    ' in Load.
    Me.dlRestoreDatabase = AddressOf RestoreDatabaseColumns
    iLayout = Me.Invoke(Me.dlRestoreDatabase) ' invokes the restore databasecolumns method

    ' turn off sorting index before loading database, to improve performance
    Me.lvDatabase.ListViewItemSorter = Nothing

    Me.lvDatabase.Items.Clear()
    Me.DsLCricket1.Clear()
    Me.OleDbDataAdapter1.Fill(Me.DsLCricket1)

    ' add items to database list, first loop thru dataset
    For Each row As DataRow In Me.DsLCricket1.Tables(0).Rows
        Dim dataBaseItem As New ListViewItem(Format(row.Item(1), strDateFormat))
        dataBaseItem.SubItems.Add(row.Item(2))
        dataBaseItem.SubItems.Add(row.Item(3))
        ' The player 1 columns get their own colors. These match the default LCD font color in
        ' SetScoreboard.
        dataBaseItem.SubItems.Add(row.Item(4), Color.FromArgb(44, 66, 100), Color.FromArgb(247, 247, 247), New Font(lvDatabase.Font.FontFamily, lvDatabase.Font.Size))
        dataBaseItem.SubItems.Add(Format(row.Item(5), "Fixed"), Color.FromArgb(44, 66, 100), Color.FromArgb(247, 247, 247), New Font(lvDatabase.Font.FontFamily, lvDatabase.Font.Size))
        dataBaseItem.SubItems.Add(Format(row.Item(6), "Fixed"), Color.FromArgb(44, 66, 100), Color.FromArgb(247, 247, 247), New Font(lvDatabase.Font.FontFamily, lvDatabase.Font.Size))
        dataBaseItem.SubItems.Add(row.Item(7))
        dataBaseItem.SubItems.Add(Format(row.Item(8), "Fixed"))
        dataBaseItem.SubItems.Add(Format(row.Item(9), "Fixed"))
        dataBaseItem.SubItems.Add(row.Item(10))
        ' The Tag holds the record's ID from column 0, which ties the list item to its database
        ' row.
        dataBaseItem.Tag = Int32.Parse(row.Item(0))
        ' Without this, the per-subitem colors and fonts given to the player 1 columns are
        ' ignored.
        dataBaseItem.UseItemStyleForSubItems = False
        Me.lvDatabase.Items.AddRange(New ListViewItem() {dataBaseItem})
    Next

    lvDataBaseSorter = New LCricketSorter

    ' set listview sortorder
    Me.lvDatabase.ListViewItemSorter = Me.lvDataBaseSorter

    ' use ini file to store listview column sort information
    Dim t As Integer = ini.ReadInteger("LCricket", "DataBaseColumn", 0)
    ' With no stored setting, the list sorts on column 0, descending.
    Dim i As Integer = ini.ReadInteger("LCricket", "DataBaseSortOrder", SortOrder.Descending)
    lvDataBaseSorter.SortColumn = t
    lvDataBaseSorter.Order = i

    ' sort listview
    Me.lvDatabase.Sort()

    'end update
    lvDatabase.EndUpdate()

    ' lstItems receives the items after they have been sorted.
    lstItems.AddRange(Me.lvDatabase.Items())

End Sub

Public Sub RestoreDatabaseColumns()
    Me.lvDatabase.BeginUpdate()

    ' this method just restores the database columns, and is used with delegates
    ' to prevent the database from needing to be reloaded upon a user demand for it

    RestoreColumnData(Me.lvDatabase, Me.strAppPath & "\Data\LCricketDataBase.config")

    Me.lvDatabase.EndUpdate()

End Sub

Public Sub Submit1()

    ' set last score entered (player hit area)
    Me.txtTotalPoints1.Text = CalculateExtraPoints1()

    ' The draw check runs before the out check, so a draw replays the leg and no legs are awarded.
    If IsGameADraw() = True Then
        MessageBox.Show("This game ended in a draw, " & ControlChars.CrLf & _
            "and will be replayed", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.ClearAfterLeg()
        Me.PlayersToggleLegs()
        Exit Sub
    End If

    If IsPlayer1Out() = True Then
        Me.txtPlayer1Legs.Text = (Integer.Parse(Me.txtPlayer1Legs.Text) + 1).ToString
        ' Legs needed to win are (intLegs + 1) \ 2 with integer division, so a best of 5 needs 3
        ' and a best of 4 also needs 3. The legs box must hold a whole number or the parse above
        ' throws.
        If Me.txtPlayer1Legs.Text = ((Me.intLegs + 1) \ 2).ToString Then
            ' update rounds
            Dim frmget As New frmThrows

            'set groupbox text
            frmget.GroupBox2.Text = "Update your MPR"
            frmget.Text = "MPR Update"
            frmget.ShowDialog(Me)

            ' The stats are updated only when the dialog returns OK. The winner and the save
            ' buttons are set either way.
            If frmget.DialogResult = DialogResult.OK Then
                Me.intThrows1 = Me.intThrows1 + frmget.nmDarts.Value
                Me.intThrowsPerLeg1 = Me.intThrowsPerLeg1 + frmget.nmDarts.Value

                ' calculate the rounds and stats
                Dim lvRounds1Item As New ListViewItem(CInt(Me.lvRounds1.Items.Count + 1).ToString)
                lvRounds1Item.SubItems.Add(Me.intHitPerRound.ToString)

                ' get hits in short-hand notation and add to the lvRoundsItem
                Dim strHit As String = String.Empty
                ' Zero entries are skipped, so hits of 20, 0 and 19 give "20, 19". A round with no
                ' hits shows "-".
                For i As Integer = 0 To Me.aHits.Length - 1
                    If (Me.aHits.GetValue(i) <> 0) Then
                        If (strHit.Length = 0) Then
                            strHit = Me.aHits.GetValue(i)
                        Else
                            strHit += ", " & Me.aHits.GetValue(i)
                        End If
                    End If
                Next

                If strHit = "" Then
                    lvRounds1Item.SubItems.Add("-")
                Else
                    lvRounds1Item.SubItems.Add(strHit)
                End If

                Me.lvRounds1.Items.Add(lvRounds1Item)
                ' The final round's darts are already added above, so MPR includes them.
                Me.dblMarks1 = Me.intTotalHit1 / Me.intThrows1
                Me.txtMPR1.Text = Format(Me.dblMarks1 * 3, "Fixed").ToString
                Me.dblMarksPerLeg1 = Me.intHitPerLeg1 / Me.intThrowsPerLeg1
                ' Zero means no leg has been recorded yet, so the first leg's rate is always taken
                ' as the best.
                If Me.dblBestLeg1 = 0 Then
                    Me.dblBestLeg1 = Me.dblMarksPerLeg1
                Else
                    If Me.dblBestLeg1 < Me.dblMarksPerLeg1 Then
                        Me.dblBestLeg1 = Me.dblMarksPerLeg1
                    End If
                End If

            End If

            ' set who won the game....in this case individual 1
            Me.strWinner = lblPlayer1.Text

            ' disable any other buttons
            Me.SetSaveButtons()
            Exit Sub
        Else
            ' leg is over, update the stats
            Me.intLegsPlayed = Me.intLegsPlayed + 1
            Dim frmget As New frmThrows
            ' If the dialog is cancelled, the dart totals stay unchanged, but the leg is still
            ' toggled and cleared.
            If frmget.ShowDialog(Me) = DialogResult.OK Then
                Me.intThrows1 = Me.intThrows1 + frmget.nmDarts.Value
                Me.intThrowsPerLeg1 = Me.intThrowsPerLeg1 + frmget.nmDarts.Value
                Me.dblMarks1 = Me.intTotalHit1 / Me.intThrows1
                Me.txtMPR1.Text = Format(Me.dblMarks1 * 3, "Fixed").ToString ' account for the thrown points
                Me.dblMarksPerLeg1 = Me.intHitPerLeg1 / Me.intThrowsPerLeg1
                If Me.dblBestLeg1 = 0 Then
                    Me.dblBestLeg1 = Me.dblMarksPerLeg1
                Else
                    If Me.dblBestLeg1 < Me.dblMarksPerLeg1 Then
                        Me.dblBestLeg1 = Me.dblMarksPerLeg1
                    End If
                End If
            End If
            ' toggle, since a leg has been played to the end
            Me.PlayersToggleLegs()

            ' clear data since the leg is over
            Me.ClearAfterLeg()
        End If
    Else
        ' A round that does not finish the leg always counts as three darts. The darts of a
        ' finishing round come from frmThrows instead.
        Me.intThrows1 = Me.intThrows1 + 3 ' we have thrown another round
        Me.intThrowsPerLeg1 = Me.intThrowsPerLeg1 + 3

        ' enter statistics into listview
        Dim lvRounds1Item As New ListViewItem(CInt(Me.lvRounds1.Items.Count + 1).ToString)
        lvRounds1Item.SubItems.Add(Me.intHitPerRound.ToString)

        ' get hits in short-hand notation and add to the lvRoundsItem
        Dim strHit As String = String.Empty
        For i As Integer = 0 To Me.aHits.Length - 1
            If (Me.aHits.GetValue(i) <> 0) Then
                If (strHit.Length = 0) Then
                    strHit = Me.aHits.GetValue(i)
                Else
                    strHit += ", " & Me.aHits.GetValue(i)
                End If
            End If
        Next

        If strHit = "" Then
            lvRounds1Item.SubItems.Add("-")
        Else
            lvRounds1Item.SubItems.Add(strHit)
        End If

        Me.lvRounds1.Items.Add(lvRounds1Item)
        ' MPR is hits per dart times three, e.g. 18 marks over 27 darts gives 0.667 * 3 = 2.00.
        Me.dblMarks1 = Me.intTotalHit1 / Me.intThrows1
        Me.txtMPR1.Text = Format(Me.dblMarks1 * 3, "Fixed").ToString ' account for the thrown points

        ' reset data before going to next turn
        Me.intHitPerRound = 0
        ' aHits must hold at least ten entries, or Array.Clear throws. It is emptied so the next
        ' turn starts with no hits.
        Array.Clear(aHits, 0, 10)

        ' disable the correct buttons and index the correct image to the player
        '   this is fact player 1
        Me.DisableButtons1()
        Me.SetActivePlayer()
    End If

End Sub

Public Sub Submit2()
    ' set last score entered (player hit area)
    Me.txtTotalPoints2.Text = CalculateExtraPoints2()

    If IsGameADraw() = True Then
        MessageBox.Show("This game ended in a draw, " & ControlChars.CrLf & _
            "and will be replayed", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.ClearAfterLeg()
        Me.PlayersToggleLegs()
        Exit Sub
    End If

    If Me.IsPlayer2Out() = True Then
        Me.txtPlayer2Legs.Text = (Integer.Parse(Me.txtPlayer2Legs.Text) + 1).ToString
        If Me.txtPlayer2Legs.Text = ((Me.intLegs + 1) \ 2).ToString Then
            ' update rounds
            Dim frmget As New frmThrows

            'set groupbox text
            frmget.GroupBox2.Text = "Update your MPR"
            frmget.Text = "MPR Update"
            frmget.ShowDialog(Me)

            If frmget.DialogResult = DialogResult.OK Then
                Me.intThrows2 = Me.intThrows2 + frmget.nmDarts.Value
                Me.intThrowsPerLeg2 = Me.intThrowsPerLeg2 + frmget.nmDarts.Value

                ' calculate the rounds and stats
                Dim lvRounds2Item As New ListViewItem(CInt(Me.lvRounds2.Items.Count + 1).ToString)
                lvRounds2Item.SubItems.Add(Me.intHitPerRound.ToString)

                ' get hits in short-hand notation and add to the lvRoundsItem
                Dim strHit As String = String.Empty
                For i As Integer = 0 To Me.aHits.Length - 1
                    If (Me.aHits.GetValue(i) <> 0) Then
                        If (strHit.Length = 0) Then
                            strHit = Me.aHits.GetValue(i)
                        Else
                            strHit += ", " & Me.aHits.GetValue(i)
                        End If
                    End If
                Next

                If strHit = "" Then
                    lvRounds2Item.SubItems.Add("-")
                Else
                    lvRounds2Item.SubItems.Add(strHit)
                End If

                Me.lvRounds2.Items.Add(lvRounds2Item)
                Me.dblMarks2 = Me.intTotalHit2 / Me.intThrows2
                Me.txtMPR2.Text = Format(Me.dblMarks2 * 3, "Fixed").ToString
                Me.dblMarksPerLeg2 = Me.intHitPerLeg2 / Me.intThrowsPerLeg2
                If Me.dblBestLeg2 = 0 Then
                    Me.dblBestLeg2 = Me.dblMarksPerLeg2
                Else
                    If Me.dblBestLeg2 < Me.dblMarksPerLeg2 Then
                        Me.dblBestLeg2 = Me.dblMarksPerLeg2
                    End If
                End If

            End If

            ' set who won the game....in this case individual 2
            Me.strWinner = lblPlayer2.Text

            ' disable any other buttons
            Me.SetSaveButtons()
            Exit Sub
        Else
            ' leg is over, update the stats
            Me.intLegsPlayed = Me.intLegsPlayed + 1
            Dim frmget As New frmThrows
            If frmget.ShowDialog(Me) = DialogResult.OK Then
                Me.intThrows2 = Me.intThrows2 + frmget.nmDarts.Value
                Me.intThrowsPerLeg2 = Me.intThrowsPerLeg2 + frmget.nmDarts.Value
                Me.dblMarks2 = Me.intTotalHit2 / Me.intThrows2
                Me.txtMPR2.Text = Format(Me.dblMarks2 * 3, "Fixed").ToString ' account for the thrown points
                Me.dblMarksPerLeg2 = Me.intHitPerLeg2 / Me.intThrowsPerLeg2
                If Me.dblBestLeg2 = 0 Then
                    Me.dblBestLeg2 = Me.dblMarksPerLeg2
                Else
                    If Me.dblBestLeg2 < Me.dblMarksPerLeg2 Then
                        Me.dblBestLeg2 = Me.dblMarksPerLeg2
                    End If
                End If
            End If
            ' toggle, since a leg has been played to the end
            Me.PlayersToggleLegs()

            ' clear data since the leg is over
            Me.ClearAfterLeg()
        End If
    Else
        Me.intThrows2 = Me.intThrows2 + 3 ' we have thrown another round
        Me.intThrowsPerLeg2 = Me.intThrowsPerLeg2 + 3

        ' enter statistics into listview
        Dim lvRounds2Item As New ListViewItem(CInt(Me.lvRounds2.Items.Count + 1).ToString)
        lvRounds2Item.SubItems.Add(Me.intHitPerRound.ToString)

        ' get hits in short-hand notation and add to the lvRoundsItem
        Dim strHit As String = String.Empty
        For i As Integer = 0 To Me.aHits.Length - 1
            If (Me.aHits.GetValue(i) <> 0) Then
                If (strHit.Length = 0) Then
                    strHit = Me.aHits.GetValue(i)
                Else
                    strHit += ", " & Me.aHits.GetValue(i)
                End If
            End If
        Next

        If strHit = "" Then
            lvRounds2Item.SubItems.Add("-")
        Else
            lvRounds2Item.SubItems.Add(strHit)
        End If

        Me.lvRounds2.Items.Add(lvRounds2Item)
        Me.dblMarks2 = Me.intTotalHit2 / Me.intThrows2
        Me.txtMPR2.Text = Format(Me.dblMarks2 * 3, "Fixed").ToString ' account for the thrown points

        ' reset data before going to next turn
        Me.intHitPerRound = 0
        Array.Clear(aHits, 0, 10)

        ' disable the correct buttons and index the correct image to the player
        '   this is fact player 2
        Me.DisableButtons2()
        Me.SetActivePlayer()
    End If

End Sub

Public Sub SetSaveButtons()

    ' disable submit and cancel, and make save and discard available
    '   also congradulate the winner

    Me.btnSubmit.Visible = False
    Me.btnCancel.Visible = False
    Me.btnExit.Visible = False

    Me.btnSave.Visible = True
    Me.btnDiscard.Visible = True

    ' change winner text
    Me.lblPlaying.ImageIndex = 2
    Me.lblPlaying.Text = "Congratulations " & Me.strWinner & "!"

    ' dispose of original playing images
    Me.pbPlayer1.Image.Dispose()
    Me.pbPlayer2.Image.Dispose()

    ' index original playing images
    pbPlayer1.Image = ImageList2.Images(0)
    pbPlayer2.Image = ImageList2.Images(0)

End Sub

Public Sub Save()

    ' save to dataset
    Dim row As DataRow = DsLCricket1.tblCricket.NewRow

    'create variable to add correct time to datarow in database.
    Dim SaveTime As String = Format(Now, "HH:mm:ss") ' removes milliseconds

    ' The date uses strDateFormat, the same format LoadDataBases uses to show it.
    row(1) = Format(Today, strDateFormat)
    row(2) = SaveTime 'this var was defined above to remove milliseconds.
    row(3) = Me.strWinner
    row(4) = lblPlayer1.Text
    ' Rates are stored already times three, as text with two decimals, e.g. "2.00".
    row(5) = Format(Me.dblMarks1 * 3, "Fixed")
    row(6) = Format(Me.dblBestLeg1 * 3, "Fixed")
    row(7) = lblPlayer2.Text
    row(8) = Format(Me.dblMarks2 * 3, "Fixed")
    row(9) = Format(Me.dblBestLeg2 * 3, "Fixed")
    ' This stores the match length in legs, not the legs won.
    row(10) = intLegs

    DsLCricket1.tblCricket.Rows.Add(row)


    ' save statistics to database (dataset)
    ' enter data for which identity is going to be returned
    ' Create a command that retrieves the IDENTITY value, this identity value is then used below in the 
    'row updated event below...the identity value is then set to variable intID, which will set the lvDatabase item.tag
    cmdGetIdentity = New OleDb.OleDbCommand()
    ' @@IDENTITY returns the last identity generated on this connection, so it must share the
    ' adapter's connection and run right after each insert.
    cmdGetIdentity.CommandText = "SELECT @@IDENTITY"
    cmdGetIdentity.Connection = OleDbConnection1

    ' Add a RowUpdated event handler
    'So, this handler creates lvDatabase.tag (the identity value of the record) for the new record just created...to be used when selecting
    'a database item...this value will be connected to the selected record in the database.
    AddHandler OleDbDataAdapter1.RowUpdated, AddressOf HandleRowUpdated
    Try
        Me.OleDbDataAdapter1.Update(Me.DsLCricket1)
    Finally
        RemoveHandler OleDbDataAdapter1.RowUpdated, AddressOf HandleRowUpdated
    End Try


    ' set listview data by adding new data, doing it manually instead of refreshing the table
    Dim item As New ListViewItem(Format(Today, strDateFormat))
    item.SubItems.Add(SaveTime) 'SaveTime replaces Now
    item.SubItems.Add(Me.strWinner)
    item.SubItems.Add(lblPlayer1.Text, Color.FromArgb(44, 66, 100), Color.FromArgb(247, 247, 247), New Font(lvDatabase.Font.FontFamily, lvDatabase.Font.Size))
    item.SubItems.Add(Format((Me.dblMarks1 * 3), "Fixed"), Color.FromArgb(44, 66, 100), Color.FromArgb(247, 247, 247), New Font(lvDatabase.Font.FontFamily, lvDatabase.Font.Size))
    item.SubItems.Add(Format(Me.dblBestLeg1 * 3, "Fixed"), Color.FromArgb(44, 66, 100), Color.FromArgb(247, 247, 247), New Font(lvDatabase.Font.FontFamily, lvDatabase.Font.Size))
    item.SubItems.Add(lblPlayer2.Text)
    item.SubItems.Add(Format((Me.dblMarks2 * 3), "Fixed"))
    item.SubItems.Add(Format(Me.dblBestLeg2 * 3, "Fixed"))
    item.SubItems.Add(CStr(Me.intLegs))
    item.Tag = Me.intID
    item.UseItemStyleForSubItems = False
    Me.lvDatabase.Items.AddRange(New ListViewItem() {item})
    lstItems.Add(item)
    cmdGetIdentity.Dispose()
    cmdGetIdentity = Nothing

    'disable save menu item on main screen after save completes
    CT.frmContainer.mnuSave.Enabled = False

End Sub

''' <summary>
''' This runs for each row Update processes, but it acts only on inserts that succeeded.
''' </summary>
Private Sub HandleRowUpdated(ByVal sender As Object, ByVal e As OleDb.OleDbRowUpdatedEventArgs)
    'Description....AddHandler OleDbDataAdapter1.RowUpdated, AddressOf HandleRowUpdated (see save() above)
    'is an event procedure that handles an SQL insert statement execution...this event is raised every time 
    'the Update method is called for each row.

    If e.Status = UpdateStatus.Continue AndAlso e.StatementType = StatementType.Insert Then
        ' Retrieve the IDENTITY value and store it in the ID column.
        e.Row("ID") = _
        Int32.Parse(cmdGetIdentity.ExecuteScalar().ToString())
        ' Save reads this after Update returns.
        intID = Int32.Parse(e.Row("ID"))

        ' Accepting changes keeps the ID assignment from being sent as a further update.
        e.Row.AcceptChanges()
    End If

End Sub

Public Sub SetNewGameButtons()

    ' do not show save buttons
    Me.btnSave.Visible = False
    Me.btnDiscard.Visible = False

    ' show new game button
    Me.btnNewGame.Visible = True
    Me.btnCancel.Visible = False
    Me.btnExit.Location = New Point(Me.btnExit.Location.X - 58, 416)
    Me.btnExit.Visible = True

End Sub

#End Region

End Class 'frmCricketL
