Imports System.Linq
Imports System.Reflection

''' <summary>
''' The games Average ShootOut, Single Cricket, 501 v. Me, Target Practice and Local 501, each
''' opened from the main window's toolbar, played briefly by its controls, saved, found in its
''' list and deleted again as File > Delete does it.
''' </summary>
Public Class NewGameTests
    ' A main window as Sub Main starts it, in DartPro.exe's folder.
    Private Shared Function StartMain() As frmContainer
        ' InAppFolder runs before frmContainer is constructed, so any relative path the program
        ' opens resolves against the application folder; RunSql's ".\Data\DartPro.mdb" depends on
        ' the same folder.
        InAppFolder()
        Dim container As New frmContainer
        container.Show()
        ' The message loop runs once after Show so that the window has handled its startup
        ' messages before a test clicks the toolbar.
        Pump()
        Return container
    End Function

    ' The row of the game saved last: the one with the highest ID in its Tag.
    Private Shared Function Newest(ByVal lv As ListView) As String()
        ' CInt on the Tag orders IDs as numbers, so a row tagged 10 comes after one tagged 9.
        ' Every Tag must convert to Integer, and an empty list makes Last throw.
        Dim item As ListViewItem = lv.Items.Cast(Of ListViewItem).OrderBy(Function(i) CInt(i.Tag)).Last()
        ' SubItems(0) is the item's own text, so the array starts with the first column; callers
        ' Skip(2) to compare from the third column on.
        Return item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()
    End Function

    ' Selects the newest row alone, answers the confirmation with OK and runs the delete.
    Private Shared Sub DeleteNewest(ByVal lv As ListView, ByVal delete As Action)
        ' The count is taken before the delete so that the final assertion proves exactly one row
        ' went.
        Dim count As Integer = lv.Items.Count
        ' The same numeric Tag comparison as Newest, so both pick the same row; if two rows shared
        ' the top ID, both would be selected.
        Dim top As Integer = lv.Items.Cast(Of ListViewItem).Max(Function(i) CInt(i.Tag))
        For Each item As ListViewItem In lv.Items
            ' Every row's Selected is assigned, not just set on the newest, so any selection left
            ' by an earlier action is cleared.
            item.Selected = (CInt(item.Tag) = top)
        Next
        ' The answer is arranged before delete is called because the confirmation appears while
        ' delete runs.
        WhenDialog(Sub(f) f.DialogResult = DialogResult.OK)
        delete()
        Assert.Equal(count - 1, lv.Items.Count)
    End Sub

    ' Runs SQL on DartPro.mdb through the program's OleDb stand-in (System.Data's types of the same
    ' names hide it from this project, hence the late binding).
    Private Shared Sub RunSql(ByVal sql As String, ByVal ParamArray values() As Object)
        ' The OleDb types are looked up by full name in the program's assembly; GetType returns
        ' Nothing for a name it lacks, and CreateInstance then throws.
        Dim oleDb As Assembly = GetType(frmContainer).Assembly
        Dim cn As Object = Activator.CreateInstance(oleDb.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=.\Data\DartPro.mdb")
        Dim cmd As Object = Activator.CreateInstance(oleDb.GetType("System.Data.OleDb.OleDbCommand"), sql, cn)
        ' Parameters are positional: each value fills the next "?" in the SQL, in the order given.
        For Each value As Object In values
            Dim prm As Object = Activator.CreateInstance(oleDb.GetType("System.Data.OleDb.OleDbParameter"))
            prm.Value = value
            cmd.Parameters.Add(prm)
        Next
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()
    End Sub

    <Fact>
    Public Sub AverageShootOutAveragesTwentyVisitsInCategoriesAndSavesThem()
        Dim container As frmContainer = StartMain()
        Try
            ' When blfrmStamina is already set, the toolbar is not clicked again and the open form
            ' is used.
            If Not blfrmStamina Then ClickItem(container.ToolBar1, "ShootOut")
            Dim game As frmStamina = CT.frmStamina
            Dim count As Integer = game.lvDatabase.Items.Count
            ' Four visits: (60 + 100 + 140 + 180) / 4 = 120.00.
            For Each visit As String In New String() {"60", "100", "140", "180"}
                game.txtScore.Text = visit : game.btnSubmit.PerformClick()
            Next
            Assert.Equal("120.00", game.lblAverage.Text)
            ' Sixteen more 45s make 20 visits: (480 + 16 × 45) / 20 = 1200 / 20 = 60.00.
            For k As Integer = 1 To 16
                game.txtScore.Text = "45" : game.btnSubmit.PerformClick()
            Next
            Assert.Equal("60.00", game.lblAverage.Text)
            Assert.True(game.btnSave.Visible)
            game.btnSave.PerformClick()
            Assert.Equal(count + 1, game.lvDatabase.Items.Count)
            ' After the visit count and average, "16" and the four "1"s match the sixteen 45s and
            ' the single 60, 100, 140 and 180.
            Assert.Equal({"20", "60.00", "16", "1", "1", "1", "1"}, Newest(game.lvDatabase).Skip(2).ToArray())
            DeleteNewest(game.lvDatabase, AddressOf game.Delete_Clicked)
            game.Close()
        Finally
            container.Close()
            container.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SingleCricketClosesEveryNumberAndSavesItsMPR()
        Dim container As frmContainer = StartMain()
        Try
            If Not blfrmCricket Then ClickItem(container.ToolBar1, "Single Cricket")
            Dim game As frmCricket = CT.frmCricket
            Dim count As Integer = game.lvDatabase.Items.Count
            ' Three triples a round close 20 to 15; two darts on the bull close it, which frmThrows is told.
            For round As Integer = 0 To 2
                ' Math.Min caps the last round at button 6. Round 0 presses 0 to 2, round 1
                ' presses 3 to 5, and round 2 presses only 6, so seven numbers get three marks
                ' each, 21 in all.
                For r As Integer = round * 3 To Math.Min(round * 3 + 2, 6)
                    For m As Integer = 1 To 3 : game.btnNumbers(r).PerformClick() : Next
                Next
                ' Only the last round opens frmThrows, so the dart count is answered just before
                ' that submit.
                If round = 2 Then WhenDialog(Sub(f)
                                                 CType(f, frmThrows).nmDarts.Value = 2
                                                 CType(f, frmThrows).btnOK.PerformClick()
                                             End Sub)
                game.btnSubmit.PerformClick()
            Next
            ' 21 marks in 8 darts.
            Assert.Equal("7.88", game.txtMPR.Text)
            Assert.True(game.btnSave.Visible)
            game.btnSave.PerformClick()
            Assert.Equal(count + 1, game.lvDatabase.Items.Count)
            ' 21 marks × 3 / 8 darts = 7.875, saved as 7.88, next to the 8 darts and 21 marks.
            Assert.Equal({"8", "21", "7.88", "0"}, Newest(game.lvDatabase).Skip(2).ToArray())
            DeleteNewest(game.lvDatabase, AddressOf game.Delete_Clicked)
            game.Close()
        Finally
            container.Close()
            container.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FiveOhOneVersusMeBeatsASavedGameVisitForVisit()
        ' The folder is set before RunSql because its connection string uses a relative path, and
        ' no window exists yet to set it.
        InAppFolder()
        ' The saved game to play against: 60 a visit.
        RunSql("INSERT INTO Main ([Date], [Time], [3 Dart Avg], [1 Dart Avg], [1], [2], [3]) VALUES (?, ?, ?, ?, ?, ?, ?)", Format(Today, "yyyy-MM-dd"), "23:59:59", 60.0, 20.0, "60", "60", "60")
        ' The row is inserted before the 501 v. Me form opens, so its opponent list can include
        ' it.
        Dim container As frmContainer = StartMain()
        Try
            If Not blfrm501Me Then ClickItem(container.ToolBar1, "501 v. Me")
            Dim game As frm501Me = CT.frm501Me
            ' The match text pairs the inserted time with its 3-dart average. If no entry matches,
            ' FindIndex returns -1, which leaves no opponent selected.
            game.cboOpponent.SelectedIndex = game.cboOpponent.Items.Cast(Of String).ToList().FindIndex(Function(s) s.Contains("23:59:59  (60.00)"))
            game.NewGame()
            Dim count As Integer = game.lvDatabase.Items.Count
            ' Two 180s leave 501 − 360 = 141, while the saved game's two visits of 60 leave the
            ' opponent on 501 − 120 = 381.
            For Each visit As String In New String() {"180", "180"}
                game.txtScore.Text = visit : game.btnSubmit.PerformClick()
            Next
            Assert.Equal({"141", "381"}, {game.lblScore.Text, game.lblOpponent.Text})
            ' The checkout took two darts: 501 in 8 darts.
            WhenDialog(Sub(f)
                           ' Three, three and two darts make the 8 darts of the message below.
                           CType(f, frmUit).nmDarts.Value = 2
                           CType(f, frmUit).btnOK.PerformClick()
                       End Sub)
            game.txtScore.Text = "141" : game.btnSubmit.PerformClick()
            Assert.Equal("You beat your saved game in 8 darts. Save this game?", game.lblSave.Text)
            Assert.Equal(2, game.lstOpponent.Items.Count)
            game.btnSave.PerformClick()
            Assert.Equal(count + 1, game.lvDatabase.Items.Count)
            Dim row() As String = Newest(game.lvDatabase)
            ' 501 in 8 darts is 501 × 3 / 8 = 187.875, shown as 187.88.
            Assert.Equal({"Won", "187.88", "8"}, row.Skip(2).Take(3).ToArray())
            Assert.Equal("60.00", row(6))
            DeleteNewest(game.lvDatabase, AddressOf game.Delete_Clicked)
            game.Close()
        Finally
            container.Close()
            container.Dispose()
            ' The cleanup sits in Finally so that the inserted row is removed even when an
            ' assertion fails. It matches on the same time and average that were inserted.
            RunSql("DELETE FROM Main WHERE [Time] = ? AND [3 Dart Avg] = ?", "23:59:59", 60.0)
        End Try
    End Sub

    <Fact>
    Public Sub TargetPracticeScoresMarksPerRoundOnThePickedNumber()
        ' frmTargetPracticeIni opens with the game: a click on the board above the bull picks 20.
        ' A click 11.2 pixels from the board's centre lands on the bull.
        Dim nearBull As String = Nothing
        ' The answer is arranged before the main window opens the game, because the dialog appears
        ' as soon as Target Practice starts.
        WhenDialog(Sub(f)
                       Dim dlg As frmTargetPracticeIni = CType(f, frmTargetPracticeIni)
                       dlg.rbMPR.Checked = True
                       nearBull = dlg.Unit(239, 234)
                       ' OnMouseDown is protected, so it is invoked by reflection. (229, 100) is
                       ' the click above the bull that picks 20.
                       GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dlg.picBull, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 229, 100, 0)})
                       dlg.btnOK.PerformClick()
                   End Sub)
        Dim container As frmContainer = StartMain()
        Try
            If Not blfrmTargetPractice Then ClickItem(container.ToolBar1, "Target Practice")
            Dim game As frmTargetPractice = CT.frmTargetPractice
            ' The message loop runs after the form opens so that the dialog's choice has reached
            ' lblTarget before it is read.
            Pump()
            Assert.Equal("20 (MPR)", game.lblTarget.Text)
            Assert.Equal("Bull", nearBull)
            Dim count As Integer = game.lvMPR.Items.Count
            ' Marks of 3 and 5 over two rounds give (3 + 5) / 2 = 4.00.
            For Each marks As Integer In New Integer() {3, 5}
                game.nmHits.Text = marks.ToString : game.btnSubmit.PerformClick()
            Next
            Assert.Equal("4.00", game.txtScore.Text)
            game.btnSave.PerformClick()
            Assert.Equal(count + 1, game.lvMPR.Items.Count)
            ' The saved row holds the target 20, 2 rounds, 8 marks and 4.00 per round.
            Assert.Equal({"20", "2", "8", "4.00"}, Newest(game.lvMPR).Skip(2).ToArray())
            DeleteNewest(game.lvMPR, AddressOf game.DeleteMPR_Clicked)
            game.Close()
        Finally
            container.Close()
            container.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LocalFiveOhOneIsWonByTheFirstCheckoutOfAOneLegMatch()
        Dim container As frmContainer = StartMain()
        Try
            If Not blfrm1on1 Then ClickItem(container.ToolBar1, "Local 501")
            Dim game As frm1on1 = CT.frm1on1
            Dim count As Integer = game.lvDatabase.Items.Count
            ' Arranged before btnNewGame, since the click opens frmPlayerNames.
            WhenDialog(Sub(f)
                           Dim names As frmPlayerNames = CType(f, frmPlayerNames)
                           names.txtPlayer1.Text = "Ann" : names.txtPlayer2.Text = "Bob"
                           ' Index 0 in both lists gives the one-set, one-leg match that
                           ' lblPlaying reports. rbPlayer1 makes Ann throw first.
                           names.cboSets.SelectedIndex = 0 : names.cboLegs.SelectedIndex = 0
                           names.rbPlayer1.Checked = True
                           names.btnOK.PerformClick()
                       End Sub)
            game.btnNewGame.PerformClick()
            Assert.Equal("Best of 1 sets of best of 1 legs: Ann to throw", game.lblPlaying.Text)
            ' Visits alternate between the players, starting with Ann. Ann's 180 + 180 leaves 141,
            ' and Bob's 60 + 60 leaves 381 with a 60.00 average.
            For Each visit As String In New String() {"180", "60", "180", "60"}
                game.txtScore.Text = visit : game.btnSubmit.PerformClick()
            Next
            Assert.Equal({"141", "381", "60.00"}, {game.txtScore1.Text, game.txtScore2.Text, game.txtAvg2.Text})
            ' frmUit is accepted with its default dart count.
            WhenDialog(Sub(f) CType(f, frmUit).btnOK.PerformClick())
            game.txtScore.Text = "141" : game.btnSubmit.PerformClick()
            Assert.Equal("Congratulations Ann!", game.lblPlaying.Text)
            game.btnSave.PerformClick()
            Assert.Equal(count + 1, game.lvDatabase.Items.Count)
            ' Ann's 501 in three visits averages 501 / 3 = 167.00.
            Assert.Equal({"Ann", "Ann", "167.00", "167.00", "Bob", "60.00", "0.00", "1", "1"}, Newest(game.lvDatabase).Skip(2).ToArray())
            DeleteNewest(game.lvDatabase, AddressOf game.Delete_Clicked)
            game.Close()
        Finally
            container.Close()
            container.Dispose()
        End Try
    End Sub
End Class
