Imports System.Linq
Imports System.Reflection

''' <summary>
''' The rules the games rest on: the finish tables and score check in _public, frmUit's averages,
''' frmClientServer's address decoding, and 501 and Cricket scoring driven through their forms.
''' </summary>
Public Class RulesTests
    ' Raises a control's Click as a user's click does, also on a form that is not shown.
    Friend Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ' Points of one dart as the finish texts name it: "Triple 20", "Double 25", "Double Bull ", "".
    Private Shared Function Points(ByVal dart As String) As Integer
        Dim parts() As String = dart.Trim().Split(" "c)
        If parts(0) = "" Then Return 0
        Dim n As Integer = If(parts(1) = "Bull", 25, Integer.Parse(parts(1)))
        Assert.True(n = 25 And parts(0) <> "Triple" Or n >= 1 And n <= 20, dart)
        Return n * (Array.IndexOf(New String() {"Single", "Double", "Triple"}, parts(0)) + 1)
    End Function

    <Fact>
    Public Sub FinishRoutesAddUpToTheScoreAndEndOnADouble()
        Dim noCheckout() As Integer = {159, 162, 163, 165, 166, 168, 169}
        For Each finish As Func(Of Integer, String) In New Func(Of Integer, String)() {AddressOf PreferredFinish, AddressOf PressureFinish}
            Assert.Equal("No Finish", finish(171))
            Assert.Equal("You can figure this out!", finish(60))
            For score As Integer = 61 To 170
                Dim route As String = finish(score)
                If Array.IndexOf(noCheckout, score) >= 0 Then
                    Assert.Null(route)
                Else
                    Dim darts() As String = route.Split(New String() {" - "}, StringSplitOptions.None)
                    Assert.True(darts.Length <= 3 AndAlso darts(darts.Length - 1).StartsWith("Double "), score & ": " & route)
                    Assert.Equal(score, darts.Sum(Function(d) Points(d)))
                End If
            Next
        Next
        Assert.Equal("Triple 20 - Triple 20 - Double 25", PreferredFinish(170))
    End Sub

    <Fact>
    Public Sub IsValidScoreRefusesImpossibleVisitsAndCheckouts()
        ' Totals no three darts make are refused whatever is left.
        For Each s As Integer In New Integer() {163, 166, 169, 172, 173, 175, 176, 178, 179}
            Assert.False(IsValidScore(s, 501), s.ToString) : Assert.False(IsValidScore(s, 170), s.ToString)
        Next
        ' A checkout must be possible: 170 is, 159 and 168 are not, though both can be thrown.
        Assert.True(IsValidScore(170, 170)) : Assert.True(IsValidScore(40, 40))
        Assert.False(IsValidScore(159, 159)) : Assert.False(IsValidScore(168, 168))
        Assert.True(IsValidScore(159, 301)) : Assert.True(IsValidScore(168, 170))
        ' From above 170 no visit finishes, and nothing over 180 counts.
        Assert.False(IsValidScore(180, 180)) : Assert.True(IsValidScore(180, 200))
        Assert.False(IsValidScore(181, 501)) : Assert.True(IsValidScore(0, 501))
        Assert.False(IsValidScore(10, -1))
    End Sub

    <Fact>
    Public Sub CalculatePointsGroupsCountsInBandsOf21()
        Dim counts() As Integer = {-5, 0, 21, 22, 42, 43, 100, 420, 421, 10000}
        Dim points() As Integer = {1, 1, 1, 2, 2, 3, 5, 20, 21, 21}
        For k As Integer = 0 To counts.Length - 1
            Assert.Equal(points(k), CalculatePoints(counts(k)))
        Next
    End Sub

    <Fact>
    Public Sub EnvisionAndReDivisionAreInverse()
        For part As Integer = 0 To 4
            Assert.Equal(part, ReDivision(Envision(part)))
        Next
        Assert.Equal("Triple", Envision(3))
        Assert.Null(Envision(5))
        Assert.Equal(0, ReDivision("Anything"))
    End Sub

    <Fact>
    Public Sub UitAverageCountsOnlyTheDartsOfTheLastVisitThatWereThrown()
        Using dlg As New frmUit
            dlg.Show() ' Load turns on the recompute when the dart count changes
            ' 301 in 8 visits, the last taking 2 darts: 301 / 23.
            intWho = 301 : intScore301 = 301 : intDartCount301 = 8
            dlg.nmDarts.Value = 2
            Assert.Equal("13.09", dlg.txt1DartUit.Text) : Assert.Equal("39.26", dlg.txt3DartUit.Text)
            ' 501 in 7 visits, one dart at the end: 501 / 19.
            intWho = 501 : intScore501 = 501 : intDartCount501 = 7
            dlg.nmDarts.Value = 1
            Assert.Equal("26.37", dlg.txt1DartUit.Text) : Assert.Equal("79.11", dlg.txt3DartUit.Text)
            ' The local and remote match totals count darts: 45 thrown, all 3 of the last used.
            intWho = 50112 : intTotalScore2L = 501 : intTotalThrown2L = 45
            dlg.nmDarts.Value = 3
            Assert.Equal("11.13", dlg.txt1DartUit.Text) : Assert.Equal("33.40", dlg.txt3DartUit.Text)
            intWho = 50121 : intTotalScore1R = 301 : intTotalThrown1R = 24
            dlg.nmDarts.Value = 2
            Assert.Equal("13.09", dlg.txt1DartUit.Text)
            dlg.Close()
        End Using
        ' The program starts with no game under way: the next test that plays 301 or 501 does too.
        intScore301 = 0 : intDartCount301 = 0 : intScore501 = 0 : intDartCount501 = 0
    End Sub

    <Fact>
    Public Sub EncryptedAddressDecodesAndMalformedTextKeepsNextOff()
        Using wizard As New frmClientServer
            ' 192.168.1.20: groups 289|64|256|2 (digits mapped), with the four length markers.
            Assert.Equal("192.168.1.20", wizard.DecodeIP("2829464225692"))
            ' The first length marker is divided by 3 and rounded: 8 reads as 3, as 9 does.
            Assert.Equal("192.168.1.20", wizard.DecodeIP("2829464225682"))
            wizard.txtEncrypted.Text = "2829464225692"
            Assert.Equal("192.168.1.20", HOST_SERVER)
            wizard.txtEncrypted.Text = "28294"
            Assert.False(wizard.wClientChosen.AllowMoveNext)
            Assert.ThrowsAny(Of Exception)(Function() wizard.DecodeIP("28294"))
        End Using
    End Sub

    <Fact>
    Public Sub Game501SubmitScoresBustsAndCancelTakesVisitsBack()
        intScore501 = 0 : intDartCount501 = 0 : intnmDarts = 0
        Using game As New frm501
            game.lblScore.Text = "501"
            For Each visit As String In New String() {"180", "140", "100"}
                game.txtScore.Text = visit : Click(game.btnSubmit)
            Next
            Assert.Equal("81", game.lblScore.Text)
            Assert.Equal("140.00", game.txt3Dart.Text) : Assert.Equal("140.00", game.txt9DartAvg.Text)
            Assert.Equal({"1", "1", "1"}, {game.txt180.Text, game.txt140.Text, game.txt100.Text})
            ' Every finish listed for 81 adds up to 81 and ends (first column) on a double.
            Assert.Equal("All " & game.ListView1.Items.Count & " Possible Finishes", game.epFinishes.Text)
            For Each row As ListViewItem In game.ListView1.Items
                Assert.StartsWith("Double", row.Text)
                Assert.Equal(81, row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Sum(Function(c) Points(c.Text)))
            Next
            Assert.Equal(PreferredFinish(81), game.tiPreferred.Text)

            ' 85 from 81 busts: it scores 0, but its three darts count.
            game.txtScore.Text = "85" : Click(game.btnSubmit)
            Assert.Equal("81", game.lblScore.Text)
            Assert.Equal(0, Integer.Parse(CStr(game.lstScore.Items(3))))
            Assert.Equal("105.00", game.txt3Dart.Text)
            ' 80 would leave 1: also a bust.
            game.txtScore.Text = "80" : Click(game.btnSubmit)
            Assert.Equal("81", game.lblScore.Text) : Assert.Equal(5, game.lstScore.Items.Count)

            ' Cancel takes back the busts, then the 100 with its count and the first-nine average.
            Click(game.btnCancel) : Click(game.btnCancel)
            Assert.Equal("140.00", game.txt3Dart.Text)
            Click(game.btnCancel)
            Assert.Equal("181", game.lblScore.Text)
            Assert.Equal("", game.txt100.Text) : Assert.Equal("", game.txt9DartAvg.Text)
            Assert.Equal("160.00", game.txt3Dart.Text)
            ' Cancel takes back the last visit, not an earlier one of the same score, and with no
            ' visit left the averages read 0.
            game.txtScore.Text = "180" : Click(game.btnSubmit) : Click(game.btnCancel)
            Assert.Equal({180, 140}, game.lstScore.Items.Cast(Of Object).Select(Function(s) Integer.Parse(CStr(s))).ToArray())
            Click(game.btnCancel) : Click(game.btnCancel)
            Assert.Equal("0.00", game.txt1Dart.Text)
        End Using
        intScore501 = 0 : intDartCount501 = 0
    End Sub

    <Fact>
    Public Sub CricketMarksCloseANumberThenScoreUntilTheOpponentClosesIt()
        Using game As New frmCricketL
            ' As Load does: both player pictures hold an image before the board is cleared.
            game.pbPlayer1.Image = New Bitmap(game.ImageList2.Images(0))
            game.pbPlayer2.Image = New Bitmap(game.ImageList2.Images(0))
            game.ClearAfterGame()
            ' Player 1: four 20s (three marks close it, the fourth scores 20) and a 19.
            For k As Integer = 1 To 4 : Click(game.btn201) : Next
            Click(game.btn191)
            Assert.Equal("3", game.pb2011.Tag) : Assert.Equal("20", game.txt201.Text)
            Assert.Equal("1", game.pb1911.Tag)
            ' A triple 20, a single 20 and a 19 are three darts: one more hit is refused.
            Assert.True(game.CapDarts(18))
            ' Undo takes back the 19's mark, then the 20's points before any mark.
            Click(game.btnCancel) : Click(game.btnCancel)
            Assert.Equal("0", game.pb1911.Tag) : Assert.Equal("0", game.txt201.Text) : Assert.Equal("3", game.pb2011.Tag)
            Click(game.btn201)
            Click(game.btnSubmit)
            Assert.Equal("20", game.txtTotalPoints1.Text)
            Assert.Equal("4", game.lvRounds1.Items(0).SubItems(1).Text)
            Assert.Equal("20, 20, 20, 20", game.lvRounds1.Items(0).SubItems(2).Text)
            Assert.Equal("4.00", game.txtMPR1.Text)
            ' Player 2 closes 20; after that player 1's 20s neither mark nor score.
            Assert.False(game.blSpeler1)
            For k As Integer = 1 To 3 : Click(game.btn202) : Next
            Click(game.btnSubmit)
            Click(game.btn201)
            Assert.Equal("20", game.txt201.Text) : Assert.Equal(0, game.intHitPerRound)
            Assert.False(game.IsPlayer1Out())
        End Using
    End Sub
End Class
