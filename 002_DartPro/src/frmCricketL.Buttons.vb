' Runs a local two-player Cricket darts form and its database view of saved games. Each per-number
' score button moves a three-step mark counter held in a PictureBox Tag. Once the counter is full,
' further hits add points to the player's textbox, but only while the opposing counter is not yet
' full. Submit and Cancel route to player 1 or player 2 routines according to blSpeler1, which
' SetActivePlayer flips or keeps. The New Game dialog sets blSpeler1 and the game-in-progress
' flag. The database ListView is filtered and sorted from the master list lstItems, and its sort,
' column and grid settings are persisted through ini and config files.
Imports System.Data.OleDb
Imports System.ComponentModel
Partial Public Class frmCricketL
    Inherits System.Windows.Forms.Form
#Region "Private declarations"
#End Region

#Region "195 Button"
    Private Sub btn192_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn192.Click
        ' CapDarts is asked first with this button's number; when it returns True the click is
        ' refused with a reminder, and no counter or score changes.
        If CapDarts(19) Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The round and total hit counters go up when either side's counter for 19 is not yet "3".
        ' When both sides are at "3", the click changes nothing below.
        If pb1912.Tag <> "3" Or pb1911.Tag <> "3" Then
            intHitPerRound += 1
            intTotalHit2 += 1
        End If

        ' The Tag walks "0" to "1" to "2" to "3", marking pb1912, pb1922 and pb1932 in turn, so
        ' the three marks fill three separate boxes.
        Select Case pb1912.Tag
            Case "0"
                DisplayVinkie(pb1912)
                pb1912.Tag = "1"
                AddHit(19)
            Case "1"
                DisplayVinkie(pb1922)
                pb1912.Tag = "2"
                AddHit(19)
            Case "2"
                DisplayVinkie(pb1932)
                pb1912.Tag = "3"
                AddHit(19)
            Case "3"
                ' A full counter scores only while pb1911 is still open. For example, txt192 goes
                ' "0" to "19" on the first scoring hit and to "38" on the next.
                If pb1911.Tag <> "3" Then
                    AddHit(19)
                    ' The "0" test avoids parsing for the first score; any later text must parse
                    ' as an integer or Integer.Parse throws.
                    If txt192.Text = "0" Then
                        txt192.Text = "19"
                    Else
                        txt192.Text = (Integer.Parse(txt192.Text) + 19).ToString
                    End If
                End If
        End Select
    End Sub

#End Region

#Region "185 Button"
    Private Sub btn182_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn182.Click
        ' Same handling as the 19 button, for 18: CapDarts gate, hit counters, the Tag walk over
        ' pb1812/pb1822/pb1832, then points into txt182 while pb1811 is open.
        If CapDarts(18) Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If pb1812.Tag <> "3" Or pb1811.Tag <> "3" Then
            intHitPerRound += 1
            intTotalHit2 += 1
        End If

        Select Case pb1812.Tag
            Case "0"
                DisplayVinkie(pb1812)
                pb1812.Tag = "1"
                AddHit(18)
            Case "1"
                DisplayVinkie(pb1822)
                pb1812.Tag = "2"
                AddHit(18)
            Case "2"
                DisplayVinkie(pb1832)
                pb1812.Tag = "3"
                AddHit(18)
            Case "3"
                If pb1811.Tag <> "3" Then
                    AddHit(18)
                    If txt182.Text = "0" Then
                        txt182.Text = "18"
                    Else
                        txt182.Text = (Integer.Parse(txt182.Text) + 18).ToString
                    End If
                End If
        End Select
    End Sub
#End Region

#Region "175 Button"
    Private Sub btn172_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn172.Click
        ' Same pattern for 17, using pb1712..pb1732 for the marks and txt172 for the points, gated
        ' by pb1711.
        If CapDarts(17) Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If pb1712.Tag <> "3" Or pb1711.Tag <> "3" Then
            intHitPerRound += 1
            intTotalHit2 += 1
        End If
        Select Case pb1712.Tag
            Case "0"
                DisplayVinkie(pb1712)
                pb1712.Tag = "1"
                AddHit(17)
            Case "1"
                DisplayVinkie(pb1722)
                pb1712.Tag = "2"
                AddHit(17)
            Case "2"
                DisplayVinkie(pb1732)
                pb1712.Tag = "3"
                AddHit(17)
            Case "3"
                If pb1711.Tag <> "3" Then
                    AddHit(17)

                    If txt172.Text = "0" Then
                        txt172.Text = "17"
                    Else
                        txt172.Text = (Integer.Parse(txt172.Text) + 17).ToString
                    End If
                End If
        End Select
    End Sub
#End Region

#Region "165 Button"
    Private Sub btn162_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn162.Click
        ' Same pattern for 16, using pb1612..pb1632 for the marks and txt162 for the points, gated
        ' by pb1611.
        If CapDarts(16) Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If pb1612.Tag <> "3" Or pb1611.Tag <> "3" Then
            intHitPerRound += 1
            intTotalHit2 += 1
        End If
        Select Case pb1612.Tag
            Case "0"
                DisplayVinkie(pb1612)
                pb1612.Tag = "1"
                AddHit(16)
            Case "1"
                DisplayVinkie(pb1622)
                pb1612.Tag = "2"
                AddHit(16)
            Case "2"
                DisplayVinkie(pb1632)
                pb1612.Tag = "3"
                AddHit(16)
            Case "3"
                If pb1611.Tag <> "3" Then
                    AddHit(16)
                    If txt162.Text = "0" Then
                        txt162.Text = "16"
                    Else
                        txt162.Text = (Integer.Parse(txt162.Text) + 16).ToString
                    End If
                End If
        End Select
    End Sub
#End Region

#Region "155 Button"
    Private Sub btn152_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn152.Click
        ' Same pattern for 15, using pb1512..pb1532 for the marks and txt152 for the points, gated
        ' by pb1511.
        If CapDarts(15) Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If pb1512.Tag <> "3" Or pb1511.Tag <> "3" Then
            intHitPerRound += 1
            intTotalHit2 += 1
        End If
        Select Case pb1512.Tag
            Case "0"
                DisplayVinkie(pb1512)
                pb1512.Tag = "1"
                AddHit(15)
            Case "1"
                DisplayVinkie(pb1522)
                pb1512.Tag = "2"
                AddHit(15)
            Case "2"
                DisplayVinkie(pb1532)
                pb1512.Tag = "3"
                AddHit(15)
            Case "3"
                If pb1511.Tag <> "3" Then
                    AddHit(15)
                    If txt152.Text = "0" Then
                        txt152.Text = "15"
                    Else
                        txt152.Text = (Integer.Parse(txt152.Text) + 15).ToString
                    End If
                End If
        End Select
    End Sub
#End Region

#Region "Submit & Cancel"
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' blSpeler1 picks whose round is submitted, so it must still name the thrower when Submit
        ' is clicked.
        If blSpeler1 Then
            Submit1()
        Else
            Submit2()
        End If
    End Sub

    Private Sub btnCancel_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim blGetal As Boolean
        Dim blEven As Boolean = True
        ' The Select compares blSpeler1 against False (player 2) and then against blEven, which is
        ' always True (player 1).
        blGetal = blSpeler1
        Select Case blGetal
            Case False
                ' With no clicks in the current round, the last completed round is undone and its
                ' ListView row removed. Otherwise only the last click of this round is reverted.
                If intHitPerRound = 0 And lvRounds2.Items.Count > 0 Then
                    CancelFromListview2()
                    lvRounds2.Items(lvRounds2.Items.Count - 1).Remove()

                    If intThrows2 > 0 Then
                        ' Marks per dart are total hits over throws, and the box shows that value
                        ' times three. Example: 30 hits over 45 throws gives 0.667, shown as
                        ' "2.00". Zero throws shows "0.00" instead of dividing by zero.
                        dblMarks2 = intTotalHit2 / intThrows2
                    Else
                        dblMarks2 = 0
                    End If
                    txtMPR2.Text = Format(dblMarks2 * 3, "Fixed").ToString

                Else
                    CancelLastClick2()

                End If
            ' Same undo logic as above, for player 1's list, counters and MPR box.
            Case blEven
                If intHitPerRound = 0 And lvRounds1.Items.Count > 0 Then
                    CancelFromListview1()
                    lvRounds1.Items(lvRounds1.Items.Count - 1).Remove()
                    If intThrows1 > 0 Then
                        dblMarks1 = intTotalHit1 / intThrows1
                    Else
                        dblMarks1 = 0
                    End If
                    txtMPR1.Text = Format(dblMarks1 * 3, "Fixed").ToString
                Else
                    CancelLastClick1()

                End If
        End Select
        ' Focus returns to Submit, so Enter (the AcceptButton) submits next.
        btnSubmit.Focus()
    End Sub
    ''' <summary>
    ''' Image index 1 marks the player to throw and index 0 the waiting one. lblPlaying's icon and
    ''' alignment point to the same side.
    ''' </summary>
    Public Sub SetActivePlayer()
        ' While intCancelTimes is positive, one count is used up and the current player is redrawn
        ' without switching, so blSpeler1 stays unchanged.
        If intCancelTimes > 0 Then
            intCancelTimes -= 1
            If blSpeler1 Then
                ' The old images are disposed before new ones from ImageList2 are assigned, so the
                ' replaced bitmaps are released.
                pbPlayer1.Image.Dispose()
                pbPlayer2.Image.Dispose()
                pbPlayer1.Image = ImageList2.Images.Item(1)
                pbPlayer2.Image = ImageList2.Images.Item(0)
                lblPlaying.ImageAlign = ContentAlignment.MiddleLeft
                lblPlaying.ImageIndex = 0
            Else
                pbPlayer1.Image.Dispose()
                pbPlayer2.Image.Dispose()
                pbPlayer1.Image = ImageList2.Images.Item(0)
                pbPlayer2.Image = ImageList2.Images.Item(1)
                lblPlaying.ImageAlign = ContentAlignment.MiddleRight
                lblPlaying.ImageIndex = 1
            End If
        Else
            ' With no pending cancels, the turn passes to the other player and blSpeler1 is
            ' toggled after the images are swapped.
            If blSpeler1 Then
                pbPlayer1.Image.Dispose()
                pbPlayer2.Image.Dispose()
                pbPlayer1.Image = ImageList2.Images.Item(0)
                pbPlayer2.Image = ImageList2.Images.Item(1)
                lblPlaying.ImageAlign = ContentAlignment.MiddleRight
                lblPlaying.ImageIndex = 1
                blSpeler1 = False
            Else
                pbPlayer1.Image.Dispose()
                pbPlayer2.Image.Dispose()
                pbPlayer1.Image = ImageList2.Images.Item(1)
                pbPlayer2.Image = ImageList2.Images.Item(0)
                lblPlaying.ImageAlign = ContentAlignment.MiddleLeft
                lblPlaying.ImageIndex = 0
                blSpeler1 = True
            End If
        End If
    End Sub
#End Region

#Region "New Game Button"
    ''' <summary>
    ''' A non-zero legs count on either side means a game was already played, so the board and marks
    ''' are reset before the player dialog opens.
    ''' </summary>
    Private Sub btnNewGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewGame.Click
        'If this is not the first game, do the next clearance
        If Not txtPlayer1Legs.Text = "0" Or Not txtPlayer2Legs.Text = "0" Then
            ClearAfterGame()
            DisplayUnVinkies()
        End If
        'start the game
        Dim frm As New frmCricketPlayers
        frm.ShowDialog(Me)
        ' Nothing changes unless the dialog returns OK; the dialog is disposed either way.
        If frm.DialogResult = DialogResult.OK Then
            Dim pnt As Point, pntNew As Point
            ' The starting player comes from rbPlayer1, and strWhoBegins keeps a record of it.
            blSpeler1 = frm.rbPlayer1.Checked
            lblPlayer1.Text = frm.txtPlayer1.Text
            lblPlayer2.Text = frm.txtPlayer2.Text
            ' cboLegs text must be numeric, or Integer.Parse throws here.
            intLegs = Integer.Parse(frm.cboLegs.Text)
            lblPlaying.Text = "Playing: Best of " + intLegs.ToString + " legs"
            lblHit1.Text = "Hits for: " + lblPlayer1.Text
            lblHit2.Text = "Hits for: " + lblPlayer2.Text
            ' Hiding New Game also fires btnNewGame_VisibleChanged, which sets blGameInProgress to
            ' True as well.
            btnNewGame.Visible = False
            btnSubmit.Visible = True
            btnCancel.Visible = True
            blGameInProgress = True
            If blSpeler1 Then
                strWhoBegins = "Player1"
                lblPlaying.ImageAlign = ContentAlignment.MiddleLeft
                lblPlaying.ImageIndex = 0
                pbPlayer1.Image.Dispose()
                pbPlayer2.Image.Dispose()
                pbPlayer1.Image = ImageList2.Images.Item(1)
                pbPlayer2.Image = ImageList2.Images.Item(0)
                pnt = btnExit.Location
                ' Exit moves 58 pixels right of its current X and to Y 416 on every confirmed new
                ' game, so the shift adds up over repeated games.
                pntNew = New Point(pnt.X + 58, 416)
                btnExit.Location = pntNew 'give Exit button new location
                btnSubmit.Focus()
            Else
                strWhoBegins = "Player2"
                pbPlayer1.Image.Dispose()
                pbPlayer2.Image.Dispose()
                pbPlayer1.Image = ImageList2.Images.Item(0)
                pbPlayer2.Image = ImageList2.Images.Item(1)
                lblPlaying.ImageAlign = ContentAlignment.MiddleRight
                lblPlaying.ImageIndex = 1
                pnt = btnExit.Location
                pntNew = New Point(pnt.X + 58, 416)
                btnExit.Location = pntNew 'give Exit button new location
                btnSubmit.Focus()
            End If
            ' Making Submit the AcceptButton lets Enter submit a round.
            Me.AcceptButton = btnSubmit
            btnSubmit.Focus()
        End If
        frm.Dispose()

    End Sub

#End Region

#Region "btnVisibility Changed (flag)"
    ''' <summary>
    ''' blGameInProgress follows the New Game button: visible means no game is running.
    ''' </summary>
    Private Sub btnNewGame_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewGame.VisibleChanged
        ' if not visible, blGameInProgress is true
        ' if visible, allow opening of the database
        If btnNewGame.Visible = True Then
            blGameInProgress = False
        Else
            blGameInProgress = True
        End If
    End Sub
#End Region

#Region "Exit Button"
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()
    End Sub


#End Region

#Region "Save data when Application closes"
    Private Sub frmCricketL_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Column layout and the grid-line setting are saved before the dock layout, so they are
        ' written even if the layout step fails.
        SaveColumnData(lvDatabase, strAppPath & "\Data\LCricketDataBase.config")
        ini.Write("LCricket", "Grid", lvDatabase.GridLines)
        Try
            Dim Layout As String, doc As New Xml.XmlDocument

            'Save layout to an xml file
            Layout = SandDockManager1.GetLayout()

            ' The layout string is parsed as XML before saving. Any failure in getting, parsing or
            ' writing it is swallowed, so the form still closes.
            doc.LoadXml(Layout)
            doc.Save(strAppPath & "\Data\VDockCricketLocal.xml")
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Database Activities (Save, Discard, Delete)"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Save_Clicked()
    End Sub

    Private Sub btnDiscard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiscard.Click
        ' Discard clears the finished game without calling Save, then restores the new-game
        ' buttons.
        ClearAfterGame()
        SetNewGameButtons()

    End Sub

#End Region

#Region "Size filter textbox when empty or lose focus"
    Private Sub txtFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        Dim intColumn As Integer, intOrder As Integer

        ' BeginUpdate and EndUpdate wrap the rebuild into a single repaint, and the sorter is
        ' removed so that each Add does not trigger a sort.
        lvDatabase.BeginUpdate()
        lvDatabase.ListViewItemSorter = Nothing
        lvDatabase.Items.Clear()

        ' lstItems is the master list; an empty filter puts every item back.
        If txtFilter.Text.Length = 0 Then
            For Each lviCurrent As ListViewItem In lstItems
                lvDatabase.Items.Add(lviCurrent)
            Next
        Else
            For Each lviCurrent As ListViewItem In lstItems
                ' An item is kept when SubItems 3 or 6 starts with the filter text, because
                ' IndexOf = 0 means a prefix match. Example: "Jo" keeps "John" but not "MoJo". The
                ' match is case-sensitive.
                If lviCurrent.SubItems(3).Text.IndexOf(txtFilter.Text) = 0 Or lviCurrent.SubItems(6).Text.IndexOf(txtFilter.Text) = 0 Then
                    lvDatabase.Items.Add(lviCurrent)
                End If

            Next

        End If
        ' A fresh sorter is attached after the rebuild, then set from the persisted column and
        ' order so the filtered view keeps the user's last sort.
        lvDataBaseSorter = New LCricketSorter
        lvDatabase.ListViewItemSorter = lvDataBaseSorter
        ' These keys are the ones ColumnClick writes. The defaults are column 0 and descending
        ' order.
        intColumn = ini.ReadInteger("1on1", "DataBaseColumn", 0)
        intOrder = ini.ReadInteger("1on1", "DataBaseSortOrder", SortOrder.Descending)
        lvDataBaseSorter.SortColumn = intColumn
        lvDataBaseSorter.Order = CType(intOrder, SortOrder)
        lvDatabase.Sort()
        lvDatabase.EndUpdate()

    End Sub
    ''' <summary>
    ''' The border is hidden when the filter is empty and shown when it has text, so a filled filter
    ''' stays visible.
    ''' </summary>
    Private Sub txtFilter_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilter.MouseLeave
        If txtFilter.Text.Length = 0 Then
            txtFilter.BorderStyle = BorderStyle.None
        Else
            txtFilter.BorderStyle = BorderStyle.Fixed3D
        End If
    End Sub

#End Region

#Region "Activities within the listview (sort, delete)"
    Private Sub lvDataBase_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvDatabase.ColumnClick
        ' Determine whether the column is the same as the last column clicked.
        If e.Column = lvDataBaseSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If lvDataBaseSorter.Order = SortOrder.Ascending Then
                lvDataBaseSorter.Order = SortOrder.Descending
            Else
                lvDataBaseSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvDataBaseSorter.SortColumn = e.Column

            lvDataBaseSorter.Order = SortOrder.Ascending
        End If
        ' Perform the sort with these new sort options.
        lvDatabase.Sort()
        ' lstItems is sorted with the same comparer, so the next filter rebuild starts from the
        ' same order.
        lstItems.Sort(lvDataBaseSorter)
        ' The column and order go under the same ini keys that txtFilter_TextChanged reads back.
        ini.Write("1on1", "DataBaseColumn", e.Column)
        ini.Write("1on1", "DataBaseSortOrder", CInt(lvDataBaseSorter.Order))
    End Sub

    Private Sub lvDataBase_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvDatabase.KeyUp
        If e.KeyCode = Keys.Delete Then
            Delete_Clicked()
        End If
    End Sub
    Private Sub lvDatabase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvDatabase.KeyDown
        ' Ctrl+A selects every visible item, so Delete can then remove them all.
        If e.KeyCode = Keys.A And e.Control Then
            For Each ls As ListViewItem In lvDatabase.Items
                ls.Selected = True
            Next
        End If
    End Sub
    ''' <summary>
    ''' Each ListViewItem's Tag holds the tblCricket primary key as a string, which Rows.Find relies
    ''' on. Rows are removed from the DataSet, from lstItems and from the ListView, so the filter
    ''' cannot bring them back. With no selection nothing happens.
    ''' </summary>
    Public Sub Delete_Clicked()
        Dim strKey As String, dr As DataRow, ic As Integer, drow As DataRow
        Select Case lvDatabase.SelectedItems.Count
            Case 1
                strKey = CType(lvDatabase.SelectedItems.Item(0).Tag, String)
                If MessageBox.Show("Delete this row?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    dr = DsLCricket1.tblCricket.Rows.Find(strKey)
                    dr.Delete()
                    ' The adapter writes the pending delete to the database.
                    OleDbDataAdapter1.Update(DsLCricket1)
                    lstItems.Remove(lvDatabase.SelectedItems.Item(0))
                    lvDatabase.Items.Remove(lvDatabase.SelectedItems.Item(0))
                    If Not lvDatabase.Items.Count = 0 Then
                        lvDatabase.Items(0).Focused = True
                    End If
                    OleDbDataAdapter1.Update(DsLCricket1)
                End If
            Case Is > 1
                If MessageBox.Show("Delete these rows?", "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    ' The loop runs backwards, so RemoveAt does not shift the indexes still to be
                    ' checked. All deletions go to the database in the single Update after the
                    ' loop.
                    For ic = lvDatabase.Items.Count - 1 To 0 Step -1
                        If lvDatabase.Items(ic).Selected Then
                            strKey = CType(lvDatabase.Items.Item(ic).Tag, String)
                            drow = DsLCricket1.tblCricket.Rows.Find(strKey)
                            drow.Delete()
                            lstItems.Remove(lvDatabase.Items(ic))
                            lvDatabase.Items.RemoveAt(ic)
                        End If
                    Next
                    ' After deleting, focus moves to the first remaining row when any are left.
                    If Not lvDatabase.Items.Count = 0 Then
                        lvDatabase.Items(0).Focused = True
                    End If
                    OleDbDataAdapter1.Update(DsLCricket1)
                End If
            Case Else

        End Select

        Me.Refresh()

    End Sub
    Public Sub Save_Clicked()
        ' The game is stored first, then the board is cleared and the buttons reset, so Save still
        ' sees the finished game's data.
        Save()
        ClearAfterGame()
        SetNewGameButtons()
    End Sub

#End Region

#Region "Shortcut menu for database"
    Private Sub lvDataBase_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvDatabase.MouseDown
        Dim lvi As ListViewItem
        lvi = lvDatabase.GetItemAt(e.X, e.Y)
        ' Only a right-click that lands on an item opens the menu, and only when GetOS() is below
        ' 5. The item is selected and focused first, so Delete acts on it.
        If e.Button = MouseButtons.Right AndAlso Not lvi Is Nothing Then
            If GetOS() < 5 Then
                lvDatabase.Focus()
                lvi.Selected = True
                lvi.Focused = True

                ctmDataBase.Show(lvDatabase, New Point(e.X, e.Y))
            End If
        End If
    End Sub

    Private Sub cmDelete_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmDelete.Activate
        Delete_Clicked()

    End Sub

    Private Sub cmGridLines_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmGridLines.Activate
        ' The check mark and the ListView setting are flipped together; the GridLines value is
        ' written to ini when the form closes.
        cmGridLines.Checked = Not cmGridLines.Checked
        lvDatabase.GridLines = Not lvDatabase.GridLines
    End Sub

    Private Sub cmColumnOrder_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmColumnOrder.Activate
        ' Column layout is restored from the ResLCricketDataBase.config file, not from the file
        ' that the closing handler writes.
        RestoreColumnData(lvDatabase, strAppPath & "\Data\ResLCricketDataBase.config")
    End Sub

    Private Sub cmHTML_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmHTML.Activate
        ExportToHTML()
    End Sub

    Private Sub cmExcel_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmExcel.Activate
        ExportToExcel()

    End Sub
#End Region

End Class
