' Undoes the last recorded round of a two-player cricket-style board, one method per player. Each
' method reads the comma-separated hit list in the last row of that player's round list view. It
' reverses each hit token against the form's text boxes, picture-box Tags and label colors. It
' then winds back the shared hit, throw and cancel counters and refreshes the total points text
' from CalculateExtraPoints1 or CalculateExtraPoints2. The two methods are mirror images that
' differ only in which controls and counters they touch, so any change to one should be copied to
' the other.
Partial Public Class frmCricketL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Undoes player 1's most recent round. lvRounds1 must hold at least one row, because indexing
    ''' Items(Count - 1) on an empty list throws. The row itself is not removed here.
    ''' </summary>
    Public Sub CancelFromListview1()
        'Cancel Player 1
        Dim s As String = lvRounds1.Items(lvRounds1.Items.Count - 1).SubItems(2).Text
        Dim sw As String
        ' Splitting on commas alone leaves the spaces in place, so each token is trimmed before it
        ' is compared.
        Dim words As String() = s.Split(New Char() {","c})
        'Use this to cancel the scores from the board.
        For Each sw In words
            Dim strA As String
            strA = Trim(sw)

            ' Only the tokens "25" and "20" down to "15" are handled. Any other token, such as an
            ' empty string or another number, matches no branch and changes nothing on the board.
            If StrComp(strA, "25") = 0 Then

                ' Points are taken off before marks. While the segment's text box holds anything
                ' other than "0", one hit only subtracts the segment value. For example, "40" with
                ' the token "20" becomes "20", and the marks stay untouched.
                If StrComp(txt251.Text, "0") <> 0 Then
                    ' Integer.Parse throws if the text box holds anything that is not an integer.
                    ' Nothing here clamps the result at zero.
                    txt251.Text = (Integer.Parse(txt251.Text) - 25).ToString
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb2511.Tag, "1") = 0 Then
                    ' With one mark, DisplayUnVinkie is called on the first box itself. The two-
                    ' and three-mark branches below call it on the second and third boxes, while
                    ' the count itself always stays on pb2511's Tag.
                    DisplayUnVinkie(pb2511)
                    pb2511.Tag = "0"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb2511.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb2521)
                    pb2511.Tag = "1"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb2511.Tag, "3") = 0 Then
                    DisplayUnVinkie(pb2531)
                    pb2511.Tag = "2"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                    ' The label's fore color is reset to this fixed value only when the third mark
                    ' is removed. If the Tag is "0" or any other value, no branch runs and the hit
                    ' counters are not decremented.
                    lblB1.ForeColor = Color.FromArgb(127, 157, 185)
                End If

            ElseIf StrComp(strA, "20") = 0 Then
                If StrComp(txt201.Text, "0") <> 0 Then
                    txt201.Text = (Integer.Parse(txt201.Text) - 20).ToString
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1

                ElseIf StrComp(pb2011.Tag, "1") = 0 Then
                    DisplayUnVinkie(pb2011)
                    pb2011.Tag = "0"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb2011.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb2021)
                    pb2011.Tag = "1"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb2011.Tag, "3") = 0 Then
                    DisplayUnVinkie(pb2031)
                    pb2011.Tag = "2"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                    lbl201.ForeColor = Color.FromArgb(127, 157, 185)
                End If


            ElseIf StrComp(strA, "19") = 0 Then

                If StrComp(txt191.Text, "0") <> 0 Then
                    txt191.Text = (Integer.Parse(txt191.Text) - 19).ToString
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1911.Tag, "1") = 0 Then
                    DisplayUnVinkie(pb1911)
                    pb1911.Tag = "0"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1911.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb1921)
                    pb1911.Tag = "1"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1911.Tag, "3") = 0 Then
                    DisplayUnVinkie(pb1931)
                    pb1911.Tag = "2"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                    lbl191.ForeColor = Color.FromArgb(127, 157, 185)
                End If

            ElseIf StrComp(strA, "18") = 0 Then

                If StrComp(txt181.Text, "0") <> 0 Then
                    txt181.Text = (Integer.Parse(txt181.Text) - 18).ToString
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1811.Tag, "1") = 0 Then
                    DisplayUnVinkie(pb1811)
                    pb1811.Tag = "0"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1811.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb1821)
                    pb1811.Tag = "1"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1811.Tag, "3") = 0 Then
                    DisplayUnVinkie(pb1831)
                    pb1811.Tag = "2"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                    lbl181.ForeColor = Color.FromArgb(127, 157, 185)
                End If

            ElseIf StrComp(strA, "17") = 0 Then

                If StrComp(txt171.Text, "0") <> 0 Then
                    txt171.Text = (Integer.Parse(txt171.Text) - 17).ToString
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1711.Tag, "1") = 0 Then
                    DisplayUnVinkie(pb1711)
                    pb1711.Tag = "0"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1711.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb1721)
                    pb1711.Tag = "1"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1711.Tag, "3") = 0 Then
                    DisplayUnVinkie(pb1731)
                    pb1711.Tag = "2"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                    lbl171.ForeColor = Color.FromArgb(127, 157, 185)
                End If

            ElseIf StrComp(strA, "16") = 0 Then

                If StrComp(txt161.Text, "0") <> 0 Then
                    txt161.Text = (Integer.Parse(txt161.Text) - 16).ToString
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1611.Tag, "1") = 0 Then
                    DisplayUnVinkie(pb1611)
                    pb1611.Tag = "0"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1611.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb1621)
                    pb1611.Tag = "1"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1611.Tag, "3") = 0 Then
                    DisplayUnVinkie(pb1631)
                    pb1611.Tag = "2"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                    lbl161.ForeColor = Color.FromArgb(127, 157, 185)
                End If

            ElseIf StrComp(strA, "15") = 0 Then

                If StrComp(txt151.Text, "0") <> 0 Then
                    txt151.Text = (Integer.Parse(txt151.Text) - 15).ToString
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1511.Tag, "1") = 0 Then
                    DisplayUnVinkie(pb1511)
                    pb1511.Tag = "0"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1511.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb1521)
                    pb1511.Tag = "1"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                ElseIf StrComp(pb1511.Tag, "3") = 0 Then
                    DisplayUnVinkie(pb1531)
                    pb1511.Tag = "2"
                    intTotalHit1 -= 1
                    intHitPerLeg1 -= 1
                    lbl151.ForeColor = Color.FromArgb(127, 157, 185)
                End If

            End If
        Next
        ' A round is always counted as three throws, so three throws are taken off no matter how
        ' many tokens were reversed.
        intThrows1 -= 3
        intThrowsPerLeg1 -= 3
        ' intCancelTimes is shared by both players. Each cancel through either method adds one.
        intCancelTimes += 1
        ' The points display is recomputed only after every token has been reversed, so
        ' CalculateExtraPoints1 sees the final state of the board.
        txtTotalPoints1.Text = CalculateExtraPoints1()
    End Sub


    ''' <summary>
    ''' Undoes player 2's most recent round. It uses the same steps as the player 1 version, but on
    ''' lvRounds2, the controls ending in 2, intTotalHit2, intHitPerLeg2, intThrows2 and
    ''' intThrowsPerLeg2.
    ''' </summary>
    Public Sub CancelFromListview2()
        'Cancel Player 2
        Dim s As String = lvRounds2.Items(lvRounds2.Items.Count - 1).SubItems(2).Text
        Dim sw As String
        Dim words As String() = s.Split(New Char() {","c})
        'Use this to cancel the scores from the board.
        For Each sw In words
            Dim strA As String
            strA = Trim(sw)

            If StrComp(strA, "25") = 0 Then

                ' As for player 1, the bull's points in txt252 are reduced by 25 first. Marks are
                ' touched only after the text reads "0".
                If StrComp(txt252.Text, "0") <> 0 Then
                    txt252.Text = (Integer.Parse(txt252.Text) - 25).ToString
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb2512.Tag, "1") = 0 Then
                    DisplayUnVinkie(pb2512)
                    pb2512.Tag = "0"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb2512.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb2522)
                    pb2512.Tag = "1"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb2512.Tag, "3") = 0 Then
                    ' The mark count lives only on pb2512's Tag. The third mark is cleared through
                    ' pb2532 and the count falls back to "2".
                    DisplayUnVinkie(pb2532)
                    pb2512.Tag = "2"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                    ' lblB2 gets the same fixed color that lblB1 gets, and only when the third
                    ' mark is removed.
                    lblB2.ForeColor = Color.FromArgb(127, 157, 185)
                End If

            ElseIf StrComp(strA, "20") = 0 Then
                ' Each numbered segment follows the same order: points first, then the Tag steps
                ' from "3" down to "0". When the Tag is "0", the token is ignored.
                If StrComp(txt202.Text, "0") <> 0 Then
                    txt202.Text = (Integer.Parse(txt202.Text) - 20).ToString
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1

                ElseIf StrComp(pb2012.Tag, "1") = 0 Then
                    DisplayUnVinkie(pb2012)
                    pb2012.Tag = "0"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb2012.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb2022)
                    pb2012.Tag = "1"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb2012.Tag, "3") = 0 Then
                    DisplayUnVinkie(pb2032)
                    pb2012.Tag = "2"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                    lbl202.ForeColor = Color.FromArgb(127, 157, 185)
                End If


            ElseIf StrComp(strA, "19") = 0 Then

                If StrComp(txt192.Text, "0") <> 0 Then
                    txt192.Text = (Integer.Parse(txt192.Text) - 19).ToString
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1912.Tag, "1") = 0 Then
                    DisplayUnVinkie(pb1912)
                    pb1912.Tag = "0"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1912.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb1922)
                    pb1912.Tag = "1"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1912.Tag, "3") = 0 Then
                    DisplayUnVinkie(pb1932)
                    pb1912.Tag = "2"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                    lbl192.ForeColor = Color.FromArgb(127, 157, 185)
                End If

            ElseIf StrComp(strA, "18") = 0 Then

                If StrComp(txt182.Text, "0") <> 0 Then
                    txt182.Text = (Integer.Parse(txt182.Text) - 18).ToString
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1812.Tag, "1") = 0 Then
                    DisplayUnVinkie(pb1812)
                    pb1812.Tag = "0"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1812.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb1822)
                    pb1812.Tag = "1"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1812.Tag, "3") = 0 Then
                    DisplayUnVinkie(pb1832)
                    pb1812.Tag = "2"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                    lbl182.ForeColor = Color.FromArgb(127, 157, 185)
                End If

            ElseIf StrComp(strA, "17") = 0 Then

                If StrComp(txt172.Text, "0") <> 0 Then
                    txt172.Text = (Integer.Parse(txt172.Text) - 17).ToString
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1712.Tag, "1") = 0 Then
                    DisplayUnVinkie(pb1712)
                    pb1712.Tag = "0"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1712.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb1722)
                    pb1712.Tag = "1"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1712.Tag, "3") = 0 Then
                    DisplayUnVinkie(pb1732)
                    pb1712.Tag = "2"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                    lbl172.ForeColor = Color.FromArgb(127, 157, 185)
                End If

            ElseIf StrComp(strA, "16") = 0 Then

                If StrComp(txt162.Text, "0") <> 0 Then
                    txt162.Text = (Integer.Parse(txt162.Text) - 16).ToString
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1612.Tag, "1") = 0 Then
                    DisplayUnVinkie(pb1612)
                    pb1612.Tag = "0"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1612.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb1622)
                    pb1612.Tag = "1"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1612.Tag, "3") = 0 Then
                    DisplayUnVinkie(pb1632)
                    pb1612.Tag = "2"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                    lbl162.ForeColor = Color.FromArgb(127, 157, 185)
                End If

            ElseIf StrComp(strA, "15") = 0 Then

                ' The 15 segment is the lowest one handled. Points come off in steps of 15, so
                ' "30" becomes "15" and then "0" before any mark is removed.
                If StrComp(txt152.Text, "0") <> 0 Then
                    txt152.Text = (Integer.Parse(txt152.Text) - 15).ToString
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1512.Tag, "1") = 0 Then
                    DisplayUnVinkie(pb1512)
                    pb1512.Tag = "0"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1512.Tag, "2") = 0 Then
                    DisplayUnVinkie(pb1522)
                    pb1512.Tag = "1"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                ElseIf StrComp(pb1512.Tag, "3") = 0 Then
                    DisplayUnVinkie(pb1532)
                    pb1512.Tag = "2"
                    intTotalHit2 -= 1
                    intHitPerLeg2 -= 1
                    lbl152.ForeColor = Color.FromArgb(127, 157, 185)
                End If

            End If
        Next
        ' Here the shared cancel counter is bumped before the throws are reduced, unlike player
        ' 1's order. The steps are independent, so the order has no effect.
        intCancelTimes += 1
        intThrows2 -= 3
        intThrowsPerLeg2 -= 3
        ' The total is refreshed last, from the state left by the reversed tokens and counters.
        txtTotalPoints2.Text = CalculateExtraPoints2()
    End Sub

End Class
