' Handles resets, turn switching and end-of-leg checks for a two-player scoreboard form with seven
' targets per player. The controls are numbered 15 to 20 and 25, and the suffix 1 or 2 marks the
' player. Per-target state is kept in the controls themselves: each picture box Tag holds a count
' as text, with "3" treated as the finished state, and each txtNNx box holds the points scored on
' that target. ClearAfterGame and ClearAfterLeg put these controls back to their starting values,
' PlayersToggleLegs picks who throws first from the legs tally, and the check functions read the
' Tags and point boxes to decide whether a player is out or the leg is drawn. Any non-integer text
' in a parsed box makes Integer.Parse throw.
Imports ChartFX.Lite


Partial Public Class frmCricketL
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Full reset between games. Unlike ClearAfterLeg, it also zeroes the legs tallies, cumulative
    ''' throws, hits, marks and best-leg values, resets every picture box Tag to "0", shows image 0
    ''' for both players and rewrites the MPR boxes.
    ''' </summary>
    Public Sub ClearAfterGame()
        intThrows1 = 0
        intThrows2 = 0
        intThrowsPerLeg1 = 0
        intThrowsPerLeg2 = 0
        intTotalHit1 = 0
        intTotalHit2 = 0
        dblMarks1 = 0.0
        dblMarks2 = 0.0
        intExtraPoints = 0
        intHitPerRound = 0
        ' Only the first ten elements of aHits are cleared, the same range that ClearAfterLeg
        ' uses.
        Array.Clear(aHits, 0, 10)
        intLegs = 0
        intLegsPlayed = 0
        intCancelTimes = 0
        intThrowsPerLeg1 = 0
        intThrowsPerLeg2 = 0
        intHitPerLeg1 = 0
        intHitPerLeg2 = 0
        dblMarksPerLeg1 = 0.0
        dblMarksPerLeg2 = 0.0
        dblBestLeg1 = 0.0
        dblBestLeg2 = 0.0
        DisplayUnVinkies()

        txtPlayer1Legs.Text = "0"
        txtPlayer2Legs.Text = "0"

        txtTotalPoints1.Text = "0"
        txtTotalPoints2.Text = "0"

        txt201.Text = "0"
        txt191.Text = "0"
        txt181.Text = "0"
        txt171.Text = "0"
        txt161.Text = "0"
        txt151.Text = "0"
        txt251.Text = "0"
        txt202.Text = "0"
        txt192.Text = "0"
        txt182.Text = "0"
        txt172.Text = "0"
        txt162.Text = "0"
        txt152.Text = "0"
        txt252.Text = "0"

        ' Restores the normal label colour; DisableButtons1 and DisableButtons2 dim these labels,
        ' and within this class only the two clear methods undo that.
        lbl201.ForeColor = Color.FromArgb(127, 157, 185)
        lbl191.ForeColor = Color.FromArgb(127, 157, 185)
        lbl181.ForeColor = Color.FromArgb(127, 157, 185)
        lbl171.ForeColor = Color.FromArgb(127, 157, 185)
        lbl161.ForeColor = Color.FromArgb(127, 157, 185)
        lbl151.ForeColor = Color.FromArgb(127, 157, 185)
        lblB1.ForeColor = Color.FromArgb(127, 157, 185)

        lbl202.ForeColor = Color.FromArgb(127, 157, 185)
        lbl192.ForeColor = Color.FromArgb(127, 157, 185)
        lbl182.ForeColor = Color.FromArgb(127, 157, 185)
        lbl172.ForeColor = Color.FromArgb(127, 157, 185)
        lbl162.ForeColor = Color.FromArgb(127, 157, 185)
        lbl152.ForeColor = Color.FromArgb(127, 157, 185)
        lblB2.ForeColor = Color.FromArgb(127, 157, 185)

        ' Setting the Tags back to "0" makes the "3" checks in IsPlayer1Out, IsPlayer2Out,
        ' IsGameADraw and the DisableButtons methods start out false again.
        pb1511.Tag = "0"
        pb1611.Tag = "0"
        pb1711.Tag = "0"
        pb1811.Tag = "0"
        pb1911.Tag = "0"
        pb2011.Tag = "0"
        pb2511.Tag = "0"

        pb1512.Tag = "0"
        pb1612.Tag = "0"
        pb1712.Tag = "0"
        pb1812.Tag = "0"
        pb1912.Tag = "0"
        pb2012.Tag = "0"
        pb2512.Tag = "0"

        ' The current images are disposed before the replacements from ImageList2 are assigned;
        ' index 0 is the image PlayersToggleLegs gives the player who is not throwing first.
        pbPlayer1.Image.Dispose()
        pbPlayer2.Image.Dispose()
        pbPlayer1.Image = ImageList2.Images(0)
        pbPlayer2.Image = ImageList2.Images(0)

        lvRounds1.Items.Clear()
        lvRounds2.Items.Clear()
        ' Both MPR boxes show zero through the VB "Fixed" named format.
        txtMPR1.Text = Format("0", "Fixed").ToString
        txtMPR2.Text = Format("0", "Fixed").ToString
    End Sub

    ''' <summary>
    ''' Reset between legs within one game. It clears the per-leg counters, point boxes, label
    ''' colours and round lists, but leaves the legs tallies, cumulative throws, hits, marks,
    ''' best-leg values, MPR boxes, player images and picture box Tags as they are.
    ''' </summary>
    Public Sub ClearAfterLeg()
        intExtraPoints = 0
        intHitPerRound = 0
        intHitPerLeg1 = 0
        intHitPerLeg2 = 0
        intThrowsPerLeg1 = 0
        intThrowsPerLeg2 = 0
        Array.Clear(aHits, 0, 10)
        DisplayUnVinkies()

        txtTotalPoints1.Text = "0"
        txtTotalPoints2.Text = "0"

        txt201.Text = "0"
        txt191.Text = "0"
        txt181.Text = "0"
        txt171.Text = "0"
        txt161.Text = "0"
        txt151.Text = "0"
        txt251.Text = "0"
        txt202.Text = "0"
        txt192.Text = "0"
        txt182.Text = "0"
        txt172.Text = "0"
        txt162.Text = "0"
        txt152.Text = "0"
        txt252.Text = "0"

        lbl201.ForeColor = Color.FromArgb(127, 157, 185)
        lbl191.ForeColor = Color.FromArgb(127, 157, 185)
        lbl181.ForeColor = Color.FromArgb(127, 157, 185)
        lbl171.ForeColor = Color.FromArgb(127, 157, 185)
        lbl161.ForeColor = Color.FromArgb(127, 157, 185)
        lbl151.ForeColor = Color.FromArgb(127, 157, 185)
        lblB1.ForeColor = Color.FromArgb(127, 157, 185)

        lbl202.ForeColor = Color.FromArgb(127, 157, 185)
        lbl192.ForeColor = Color.FromArgb(127, 157, 185)
        lbl182.ForeColor = Color.FromArgb(127, 157, 185)
        lbl172.ForeColor = Color.FromArgb(127, 157, 185)
        lbl162.ForeColor = Color.FromArgb(127, 157, 185)
        lbl152.ForeColor = Color.FromArgb(127, 157, 185)
        lblB2.ForeColor = Color.FromArgb(127, 157, 185)

        lvRounds1.Items.Clear()
        lvRounds2.Items.Clear()
    End Sub

    ''' <summary>
    ''' Picks who throws first in the next leg by alternating on the number of legs already played.
    ''' With strWhoBegins "Player1", an even total (including 0) gives player 1 the turn and an odd
    ''' total gives it to player 2; any other strWhoBegins value reverses this. Example: legs of 2
    ''' and 1 with "Player1" starting give a total of 3, so blSpeler1 becomes False, player 2 gets
    ''' image 1, and lblPlaying is aligned right with image index 1.
    ''' </summary>
    Public Sub PlayersToggleLegs()
        Dim intLegsTotal As Integer
        intLegsTotal = Integer.Parse(txtPlayer1Legs.Text) + Integer.Parse(txtPlayer2Legs.Text)
        If strWhoBegins = "Player1" Then
            ' A total above 16 matches neither case, so nothing is changed and the previous turn
            ' display stays.
            Select Case intLegsTotal
                Case 1, 3, 5, 7, 9, 11, 13, 15
                    blSpeler1 = False
                    pbPlayer1.Image.Dispose()
                    pbPlayer2.Image.Dispose()
                    pbPlayer1.Image = ImageList2.Images(0)
                    pbPlayer2.Image = ImageList2.Images(1)
                    lblPlaying.ImageAlign = ContentAlignment.MiddleRight
                    lblPlaying.ImageIndex = 1
                Case 0, 2, 4, 6, 8, 10, 12, 14, 16
                    blSpeler1 = True
                    pbPlayer1.Image.Dispose()
                    pbPlayer2.Image.Dispose()
                    pbPlayer1.Image = ImageList2.Images(1)
                    pbPlayer2.Image = ImageList2.Images(0)
                    lblPlaying.ImageAlign = ContentAlignment.MiddleLeft
                    lblPlaying.ImageIndex = 0
            End Select
        Else
            Select Case intLegsTotal
                Case 1, 3, 5, 7, 9, 11, 13, 15
                    blSpeler1 = True
                    pbPlayer1.Image.Dispose()
                    pbPlayer2.Image.Dispose()
                    pbPlayer1.Image = ImageList2.Images(1)
                    pbPlayer2.Image = ImageList2.Images(0)
                    lblPlaying.ImageAlign = ContentAlignment.MiddleLeft
                    lblPlaying.ImageIndex = 0
                Case 0, 2, 4, 6, 8, 10, 12, 14, 16
                    blSpeler1 = False
                    pbPlayer1.Image.Dispose()
                    pbPlayer2.Image.Dispose()
                    pbPlayer1.Image = ImageList2.Images(0)
                    pbPlayer2.Image = ImageList2.Images(1)
                    lblPlaying.ImageAlign = ContentAlignment.MiddleRight
                    lblPlaying.ImageIndex = 1
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Adds up player 1's seven point boxes and returns the sum as text; for example, 40 on 20, 18
    ''' on 18 and zero elsewhere gives "58".
    ''' </summary>
    Public Function CalculateExtraPoints1() As String
        Dim intPoints As Integer = 0
        intPoints = Integer.Parse(txt151.Text) + Integer.Parse(txt161.Text) + Integer.Parse(txt171.Text) + Integer.Parse(txt181.Text) + Integer.Parse(txt191.Text) + Integer.Parse(txt201.Text) + Integer.Parse(txt251.Text)
        Return intPoints.ToString
    End Function


    ''' <summary>
    ''' Same sum over player 2's point boxes.
    ''' </summary>
    Public Function CalculateExtraPoints2() As String
        Dim intPoints As Integer = 0
        intPoints = Integer.Parse(txt152.Text) + Integer.Parse(txt162.Text) + Integer.Parse(txt172.Text) + Integer.Parse(txt182.Text) + Integer.Parse(txt192.Text) + Integer.Parse(txt202.Text) + Integer.Parse(txt252.Text)
        Return intPoints.ToString
    End Function


    ''' <summary>
    ''' Dims the label of each player 1 target whose Tag is "3". Other labels keep their current
    ''' colour, so a label dimmed earlier stays dim until a clear method resets it.
    ''' </summary>
    Public Sub DisableButtons1()
        If pb1511.Tag = "3" Then
            lbl151.ForeColor = Color.FromArgb(95, 117, 151)
        End If
        If pb1611.Tag = "3" Then
            lbl161.ForeColor = Color.FromArgb(95, 117, 151)
        End If
        If pb1711.Tag = "3" Then
            lbl171.ForeColor = Color.FromArgb(95, 117, 151)
        End If
        If pb1811.Tag = "3" Then
            lbl181.ForeColor = Color.FromArgb(95, 117, 151)
        End If
        If pb1911.Tag = "3" Then
            lbl191.ForeColor = Color.FromArgb(95, 117, 151)
        End If
        If pb2011.Tag = "3" Then
            lbl201.ForeColor = Color.FromArgb(95, 117, 151)
        End If
        If pb2511.Tag = "3" Then
            lblB1.ForeColor = Color.FromArgb(95, 117, 151)
        End If
    End Sub


    ''' <summary>
    ''' Same as DisableButtons1, for player 2's picture boxes and labels.
    ''' </summary>
    Public Sub DisableButtons2()
        If pb1512.Tag = "3" Then
            lbl152.ForeColor = Color.FromArgb(95, 117, 151)
        End If
        If pb1612.Tag = "3" Then
            lbl162.ForeColor = Color.FromArgb(95, 117, 151)
        End If
        If pb1712.Tag = "3" Then
            lbl172.ForeColor = Color.FromArgb(95, 117, 151)
        End If
        If pb1812.Tag = "3" Then
            lbl182.ForeColor = Color.FromArgb(95, 117, 151)
        End If
        If pb1912.Tag = "3" Then
            lbl192.ForeColor = Color.FromArgb(95, 117, 151)
        End If
        If pb2012.Tag = "3" Then
            lbl202.ForeColor = Color.FromArgb(95, 117, 151)
        End If
        If pb2512.Tag = "3" Then
            lblB2.ForeColor = Color.FromArgb(95, 117, 151)
        End If
    End Sub


    ''' <summary>
    ''' True only when all seven of player 1's Tags are "3" and CompareScores1 reports that player 1
    ''' is not behind on points. If any Tag differs, the If is skipped and the function ends without
    ''' a Return, which yields the Boolean default of False.
    ''' </summary>
    Public Function IsPlayer1Out() As Boolean
        If pb1511.Tag = "3" AndAlso pb1611.Tag = "3" AndAlso pb1711.Tag = "3" AndAlso pb1811.Tag = "3" AndAlso pb1911.Tag = "3" AndAlso pb2011.Tag = "3" AndAlso pb2511.Tag = "3" Then
            If CompareScores1() = True Then
                Return True
            Else
                Return False
            End If
        End If
    End Function


    ''' <summary>
    ''' Mirror of IsPlayer1Out for player 2, using CompareScores2.
    ''' </summary>
    Public Function IsPlayer2Out() As Boolean
        If pb1512.Tag = "3" AndAlso pb1612.Tag = "3" AndAlso pb1712.Tag = "3" AndAlso pb1812.Tag = "3" AndAlso pb1912.Tag = "3" AndAlso pb2012.Tag = "3" AndAlso pb2512.Tag = "3" Then
            If CompareScores2() = True Then
                Return True
            Else
                Return False
            End If
        End If
    End Function


    ''' <summary>
    ''' True when player 1's total is at least player 2's, and a tie counts as True; for example, 60
    ''' against 60 gives a difference of 0. So when both players have every Tag at "3" and equal
    ''' totals, IsPlayer1Out and IsPlayer2Out both return True, and IsGameADraw is the function that
    ''' detects the tie.
    ''' </summary>
    Public Function CompareScores1() As Boolean
        Dim intDifference As Integer = Integer.Parse(txtTotalPoints1.Text) - Integer.Parse(txtTotalPoints2.Text)
        Select Case intDifference
            Case Is >= 0
                Return True
            Case Is < 0
                Return False
        End Select
    End Function


    ''' <summary>
    ''' Same comparison from player 2's side, with the subtraction reversed.
    ''' </summary>
    Public Function CompareScores2() As Boolean
        Dim intDifference As Integer = Integer.Parse(txtTotalPoints2.Text) - Integer.Parse(txtTotalPoints1.Text)
        Select Case intDifference
            Case Is >= 0
                Return True
            Case Is < 0
                Return False
        End Select
    End Function


    ''' <summary>
    ''' True only when all fourteen Tags of both players are "3" and the two totals are equal. If
    ''' any Tag is not "3", it ends without a Return and yields False.
    ''' </summary>
    Public Function IsGameADraw() As Boolean
        If pb1511.Tag = "3" AndAlso pb1611.Tag = "3" AndAlso pb1711.Tag = "3" AndAlso pb1811.Tag = "3" AndAlso pb1911.Tag = "3" AndAlso pb2011.Tag = "3" AndAlso pb2511.Tag = "3" _
                    AndAlso pb1512.Tag = "3" AndAlso pb1612.Tag = "3" AndAlso pb1712.Tag = "3" AndAlso pb1812.Tag = "3" AndAlso pb1912.Tag = "3" AndAlso pb2012.Tag = "3" AndAlso pb2512.Tag = "3" Then
            If Integer.Parse(txtTotalPoints2.Text) = Integer.Parse(txtTotalPoints1.Text) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

End Class
