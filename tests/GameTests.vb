Imports System.Collections.Generic
Imports System.Linq
Imports System.Reflection

''' <summary>
''' The games of the first commit, each opened from the main window's toolbar as a user opens it:
''' its list loads from its database, a short game is played through its controls, saved, found in
''' its list and deleted again the way the game offers it.
''' </summary>
Public Class GameTests
    Private _main As frmContainer
    Private _stray As String

    ' Opens the main window without a start-up game and clicks the game's toolbar button.
    Private Function Open(ByVal button As String) As Form
        InAppFolder()
        Dim ini As New Global.DartPro.Org.Mentalis.Files.IniReader(Environment.CurrentDirectory & "\DartPro.ini")
        ini.Write("DartPro General Settings", "StartUpForm", "No Child")
        _main = New frmContainer
        _main.Show()
        Pump()
        ClickItem(_main.ToolBar1, button)
        Return _main.ActiveMdiChild
    End Function

    ' Closes the main window and its game; a dialog left open by a failure is closed and reported.
    Private Sub Close()
        Guarded(Sub() _main.Close())
        _main.Dispose()
        Pump()
        Assert.Null(_stray)
    End Sub

    ' Runs the action while a timer closes any dialog left unanswered, so that a failure cannot hang.
    Private Sub Guarded(ByVal action As Action)
        Dim t As New Timer With {.Interval = 15000}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal Then _stray = f.Text : f.Close() : Exit For
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
    End Sub

    Private Shared Function Row(ByVal item As ListViewItem) As String
        Return String.Join("|", (From s As ListViewItem.ListViewSubItem In item.SubItems Select s.Text).ToArray())
    End Function

    Private Shared Function Rows(ByVal lv As ListView) As List(Of String)
        Return (From it As ListViewItem In lv.Items Select Row(it)).ToList()
    End Function

    ' The one list item that was not there before.
    Private Shared Function NewItem(ByVal lv As ListView, ByVal before As List(Of String)) As ListViewItem
        Dim added = (From it As ListViewItem In lv.Items Where Not before.Contains(Row(it))).ToList()
        Assert.Equal(1, added.Count)
        Return added(0)
    End Function

    ' The deleted game has left the list, and the list holds what it held before.
    Private Shared Sub Gone(ByVal lv As ListView, ByVal before As List(Of String), ByVal item As ListViewItem)
        Assert.DoesNotContain(Row(item), Rows(lv))
        Assert.Equal(before.Count, lv.Items.Count)
    End Sub

    Private Shared Sub Key(ByVal c As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {New KeyEventArgs(k)})
    End Sub

    Private Shared Sub Answer(ByVal result As DialogResult)
        WhenDialog(Sub(f) f.DialogResult = result)
    End Sub

    <Fact>
    Public Sub Single301IsPlayedSavedListedAndDeleted()
        Dim game As frm301 = CType(Open("301"), frm301)
        Guarded(Sub()
                    WaitFor(Function() game.btnAnalysis.Enabled)
                    Dim before As List(Of String) = Rows(game.lvDatabase)
                    game.txtScore.Text = "100" : game.btnSubmit.PerformClick()
                    game.txtScore.Text = "100" : game.btnSubmit.PerformClick()
                    WhenDialog(Sub(f) CType(f, frmUit).btnOK.PerformClick()) ' the checkout took three darts
                    game.txtScore.Text = "101" : game.btnSubmit.PerformClick()
                    If game.btnSave.Visible Then game.btnSave.PerformClick()
                    Dim item As ListViewItem = NewItem(game.lvDatabase, before)
                    Assert.Equal({"9", "100.33", "33.44", "100", "100", "101", ""}, (From k In Enumerable.Range(2, 7) Select item.SubItems(k).Text).ToArray())
                    Assert.Equal((before.Count + 1).ToString, game.txtRecordCount.Text)
                    Assert.Equal("301", game.lblScore.Text)
                    ' Deleted from the list and the database, as the main window's Delete does.
                    item.Selected = True
                    Answer(DialogResult.OK)
                    game.Delete_Clicked()
                    Gone(game.lvDatabase, before, item)
                    game.DsDartPro1.Clear() : game.OleDbDataAdapter1.Fill(game.DsDartPro1)
                    Assert.Equal(before.Count, game.DsDartPro1._301.Rows.Count)
                End Sub)
        Close()
    End Sub

    <Fact>
    Public Sub Single501IsPlayedSavedListedAndDeleted()
        Dim game As frm501 = CType(Open("501"), frm501)
        Guarded(Sub()
                    WaitFor(Function() game.btnAnalysis.Enabled)
                    Dim before As List(Of String) = Rows(game.lvDatabase)
                    game.txtScore.Text = "180" : game.btnSubmit.PerformClick()
                    game.txtScore.Text = "180" : game.btnSubmit.PerformClick()
                    WhenDialog(Sub(f) CType(f, frmUit).btnOK.PerformClick())
                    game.txtScore.Text = "141" : game.btnSubmit.PerformClick()
                    If game.btnSave.Visible Then game.btnSave.PerformClick()
                    Dim item As ListViewItem = NewItem(game.lvDatabase, before)
                    ' Darts, 3-dart, 1-dart and first-nine averages, then the visits.
                    Assert.Equal({"9", "167.00", "55.67", "167.00", "180", "180", "141", ""}, (From k In Enumerable.Range(2, 8) Select item.SubItems(k).Text).ToArray())
                    Assert.Equal((before.Count + 1).ToString, game.txtRecordCount.Text)
                    item.Selected = True
                    Answer(DialogResult.OK)
                    game.DeleteClicked()
                    Gone(game.lvDatabase, before, item)
                    game.DsDartPro1.Clear() : game.OleDbDataAdapter1.Fill(game.DsDartPro1)
                    Assert.Equal(before.Count, game.DsDartPro1.Main.Rows.Count)
                End Sub)
        Close()
    End Sub

    <Fact>
    Public Sub RoundTheBoardIsPlayedSavedListedAndDeleted()
        Dim game As frmDoubles = CType(Open("RTW"), frmDoubles)
        Guarded(Sub()
                    Dim field = Function(name As String) CType(GetType(frmDoubles).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(game), Region)
                    Dim raise = Sub(name As String, e As MouseEventArgs) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(game.picBullPre, New Object() {e})
                    game.chkBull.Checked = False
                    game.dcDataBase.LayoutSystem.Collapsed = False ' the list of saved games is opened
                    Dim before As List(Of String) = Rows(game.lvDataBase)
                    For n As Integer = 1 To 20
                        ' Hits the middle of the highlighted double, as a click on the board does.
                        Dim target As Region = field("rCurrentRegion"), sx As Integer = 0, sy As Integer = 0, count As Integer = 0
                        For x As Integer = 0 To game.picBullPre.Width Step 2
                            For y As Integer = 0 To game.picBullPre.Height Step 2
                                If target.IsVisible(x, y) Then sx += x : sy += y : count += 1
                            Next
                        Next
                        Assert.True(count > 0, "no target for double " & n)
                        If n = 20 Then
                            WhenDialog(Sub(f)
                                           CType(f, frmThrows).nmDarts.Value = 2
                                           CType(f, frmThrows).btnOK.PerformClick()
                                       End Sub)
                        End If
                        raise("OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, sx \ count, sy \ count, 0))
                        raise("OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, sx \ count, sy \ count, 0))
                        If n Mod 3 = 0 AndAlso n < 20 Then game.btnSubmit.PerformClick()
                    Next
                    ' Twenty doubles in 6 rounds of three and two darts.
                    Assert.Equal("100.00", game.txtPercentage.Text)
                    Assert.Equal("Finished!", game.lblDouble.Text)
                    game.btnSave.PerformClick()
                    Dim item As ListViewItem = NewItem(game.lvDataBase, before)
                    Assert.Equal("100.00%", item.SubItems(2).Text)
                    ' The Delete key in the list deletes the selected game after confirmation.
                    item.Selected = True
                    Answer(DialogResult.OK)
                    Key(game.lvDataBase, Keys.Delete)
                    Gone(game.lvDataBase, before, item)
                    game.DsDoubles1.Clear() : game.OleDbDataAdapter1.Fill(game.DsDoubles1)
                    Assert.Equal(before.Count, game.DsDoubles1.tblDoubles.Rows.Count)
                End Sub)
        Close()
    End Sub

    <Fact>
    Public Sub Melvazo27IsPlayedSavedListedAndDeleted()
        Dim game As frmMelvazo = CType(Open("Melvazo's 27"), frmMelvazo)
        Guarded(Sub()
                    WaitFor(Function() game.lvData.ListViewItemSorter IsNot Nothing)
                    Dim before As List(Of String) = Rows(game.lvData)
                    game.btnNewGame.PerformClick()
                    ' One hit on double 1 (27 + 2), then misses on 2 to 6: 29 - 4 - 6 - 8 - 10 - 12 busts.
                    For Each hits As String In New String() {"1", "0", "0", "0", "0", "0"}
                        game.txtHit.Text = hits : game.btnSubmit.PerformClick()
                        ' A miss taken back leaves 1 hit of 3 darts, shown as a percentage.
                        If hits = "1" Then
                            game.txtHit.Text = "0" : game.btnSubmit.PerformClick() : game.btnCancel.PerformClick()
                            Assert.Equal("33.33%", game.txtPercentage.Text)
                        End If
                    Next
                    Assert.True(game.btnSave.Visible)
                    game.btnSave.PerformClick()
                    Dim item As ListViewItem = NewItem(game.lvData, before)
                    ' Double reached (the bust steps back to 5), total scored and hit rate 1 of 18.
                    Assert.Equal({"5", "0", "5.56%"}, {item.SubItems(2).Text, item.SubItems(3).Text, item.SubItems(4).Text})
                    item.Selected = True
                    Answer(DialogResult.OK)
                    Key(game.lvData, Keys.Delete)
                    Gone(game.lvData, before, item)
                End Sub)
        Close()
    End Sub

    <Fact>
    Public Sub CricketMatchIsPlayedSavedListedFilteredAndDeleted()
        Dim game As frmCricketL = CType(Open("Cricket"), frmCricketL)
        Guarded(Sub()
                    WaitFor(Function() game.lvDatabase.ListViewItemSorter IsNot Nothing)
                    game.dcDatabase.LayoutSystem.Collapsed = False
                    Dim before As List(Of String) = Rows(game.lvDatabase)
                    Dim answerPlayers As Action(Of Form) = Sub(f)
                                                              Dim players As frmCricketPlayers = CType(f, frmCricketPlayers)
                                                              players.txtPlayer1.Text = "Ann" : players.txtPlayer2.Text = "Zoltan"
                                                              players.rbPlayer1.Checked = True : players.cboLegs.Text = "1"
                                                              players.btnOK.PerformClick()
                                                          End Sub
                    WhenDialog(answerPlayers)
                    game.btnNewGame.PerformClick()
                    ' Cancel, hidden until now, stands under the Hits lists where New Game stood.
                    Assert.Equal(game.btnNewGame.Left, game.btnCancel.Left)
                    ' Ann closes 20 to 15 in two rounds of nine marks and the bull in the third;
                    ' Zoltan misses twice.
                    Dim numbers()() As Button = {New Button() {game.btn201, game.btn191, game.btn181}, New Button() {game.btn171, game.btn161, game.btn151}, New Button() {game.btnB1}}
                    Dim playMatch As Action(Of Action(Of Form)) = Sub(answerThrows)
                                                                      For Each round As Button() In numbers
                                                                          For Each b As Button In round
                                                                              For k As Integer = 1 To 3 : b.PerformClick() : Next
                                                                          Next
                                                                          If round.Length = 1 Then WhenDialog(answerThrows)
                                                                          game.btnSubmit.PerformClick()
                                                                          If round.Length > 1 Then game.btnSubmit.PerformClick()
                                                                      Next
                                                                  End Sub
                    playMatch(Sub(f) CType(f, frmThrows).btnOK.PerformClick()) ' three darts
                    game.btnSave.PerformClick()
                    Dim item As ListViewItem = NewItem(game.lvDatabase, before)
                    Assert.Equal({"Ann", "Ann", "7.00", "Zoltan", "0.00", "1"}, (From k In {2, 3, 4, 6, 7, 9} Select item.SubItems(k).Text).ToArray())
                    ' The player filter finds the game just saved.
                    game.txtFilter.Text = "Zolt"
                    Assert.Contains(Row(item), Rows(game.lvDatabase))
                    item.Selected = True
                    Answer(DialogResult.OK)
                    Key(game.lvDatabase, Keys.Delete)
                    Assert.DoesNotContain(Row(item), Rows(game.lvDatabase))
                    ' Once deleted it stays gone when the filter is cleared.
                    game.txtFilter.Text = ""
                    Assert.Equal(before.Count, game.lvDatabase.Items.Count)
                    game.DsLCricket1.Clear() : game.OleDbDataAdapter1.Fill(game.DsLCricket1)
                    Assert.Equal(before.Count, game.DsLCricket1.tblCricket.Rows.Count)
                    ' Closing the deciding leg's MPR update unanswered still ends the match.
                    WhenDialog(answerPlayers)
                    game.btnNewGame.PerformClick()
                    playMatch(Sub(f) f.Close())
                    Assert.Equal("Congratulations Ann!", game.lblPlaying.Text)
                    game.btnDiscard.PerformClick()
                End Sub)
        Close()
    End Sub
End Class
