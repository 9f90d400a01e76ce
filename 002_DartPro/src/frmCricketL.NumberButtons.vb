' Drives a two-column cricket scoreboard. The column 2 labels turn the cursor into a hand only
' while the game is running, blSpeler1 is False and the label's number is still open on at least
' one side. Any label's MouseUp then presses its hidden button, so the hand cursor is what lets
' the click through. Each button handler first asks CapDarts whether the throw is allowed, then
' moves the number's Tag counter from "0" to "3", calling DisplayVinkie and AddHit on each step.
' Once a column has closed a number, further hits add its value to that column's text box, but
' only while the other column still has it open.
Partial Public Class frmCricketL
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Runs for every number label in both columns and undoes any hand cursor set on entry, so a
    ''' later MouseUp over the form does not count as a click.
    ''' </summary>
    Private Sub lbl20_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        lbl151.MouseLeave, lbl161.MouseLeave, lbl171.MouseLeave, _
        lbl181.MouseLeave, lbl191.MouseLeave, lbl201.MouseLeave, _
        lblB1.MouseLeave, lbl152.MouseLeave, lbl162.MouseLeave, _
        lbl172.MouseLeave, lbl182.MouseLeave, lbl192.MouseLeave, _
        lbl202.MouseLeave, lblB2.MouseLeave
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Only column 2 labels are wired here, and a hand appears only when blSpeler1 is False and
    ''' blGameInProgress is True; in any other case the cursor keeps its current value.
    ''' </summary>
    Private Sub lbl202_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        lbl202.MouseEnter, lbl192.MouseEnter, lblB2.MouseEnter, _
        lbl152.MouseEnter, lbl162.MouseEnter, lbl172.MouseEnter, _
        lbl182.MouseEnter
        Dim ctlControl As Control
        ' The sender is the label that raised the event, so its Name picks which pair of Tag
        ' counters to check below.
        ctlControl = sender
        If blSpeler1 = False Then
            If blGameInProgress = True Then
                Select Case ctlControl.Name
                    Case "lblB2"
                        ' The test is true unless both columns have reached "3" on this number; a
                        ' number both sides have closed gets no hand cursor, so its MouseUp does
                        ' nothing.
                        If (pb2512.Tag <> "3") Or (pb2511.Tag <> "3") Then
                            Cursor = Cursors.Hand
                        End If
                    Case "lbl152"
                        If (pb1512.Tag <> "3") Or (pb1511.Tag <> "3") Then
                            Cursor = Cursors.Hand
                        End If
                    Case "lbl162"
                        If (pb1612.Tag <> "3") Or (pb1611.Tag <> "3") Then
                            Cursor = Cursors.Hand
                        End If
                    Case "lbl172"
                        If (pb1712.Tag <> "3") Or (pb1711.Tag <> "3") Then
                            Cursor = Cursors.Hand
                        End If
                    Case "lbl182"
                        If (pb1812.Tag <> "3") Or (pb1811.Tag <> "3") Then
                            Cursor = Cursors.Hand
                        End If
                    Case "lbl192"
                        If (pb1912.Tag <> "3") Or (pb1911.Tag <> "3") Then
                            Cursor = Cursors.Hand
                        End If
                    Case "lbl202"
                        If (pb2012.Tag <> "3") Or (pb2011.Tag <> "3") Then
                            Cursor = Cursors.Hand
                        End If
                End Select
            End If
        End If
    End Sub

#End Region

#Region " NON Form Events "
    ''' <summary>
    ''' Each MouseUp handler here works the same way: the hand cursor set by the MouseEnter logic is
    ''' the only gate. A label left with the default cursor produces no button click.
    ''' </summary>
    Private Sub lbl151_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl151.MouseUp
        If Cursor Is Cursors.Hand Then btn151.PerformClick()
    End Sub
    Private Sub lbl161_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl161.MouseUp
        If Cursor Is Cursors.Hand Then btn161.PerformClick()
    End Sub
    Private Sub lbl171_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl171.MouseUp
        If Cursor Is Cursors.Hand Then btn171.PerformClick()
    End Sub
    Private Sub lbl181_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl181.MouseUp
        If Cursor Is Cursors.Hand Then btn181.PerformClick()
    End Sub
    Private Sub lbl191_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl191.MouseUp
        If Cursor Is Cursors.Hand Then btn191.PerformClick()
    End Sub
    Private Sub lbl201_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl201.MouseUp
        If Cursor Is Cursors.Hand Then btn201.PerformClick()
    End Sub
    Private Sub lblB1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblB1.MouseUp
        If Cursor Is Cursors.Hand Then btnB1.PerformClick()
    End Sub
    Private Sub lbl152_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl152.MouseUp
        If Cursor Is Cursors.Hand Then btn152.PerformClick()
    End Sub
    Private Sub lbl162_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl162.MouseUp
        If Cursor Is Cursors.Hand Then btn162.PerformClick()
    End Sub
    Private Sub lbl172_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl172.MouseUp
        If Cursor Is Cursors.Hand Then btn172.PerformClick()
    End Sub
    Private Sub lbl182_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl182.MouseUp
        If Cursor Is Cursors.Hand Then btn182.PerformClick()
    End Sub
    Private Sub lbl192_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl192.MouseUp
        If Cursor Is Cursors.Hand Then btn192.PerformClick()
    End Sub
    Private Sub lbl202_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl202.MouseUp
        If Cursor Is Cursors.Hand Then btn202.PerformClick()
    End Sub
    Private Sub lblB2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblB2.MouseUp
        If Cursor Is Cursors.Hand Then btnB2.PerformClick()
    End Sub
#End Region

#Region " Cirkel 1 "

    '*********** BULL ********************************************************************************************************************************************************************************************

    Private Sub btnB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB1.Click
        ' When CapDarts reports True for this number, the click is refused with a reminder and no
        ' counter, Tag or text box is changed.
        If CapDarts(25) = True Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Resets the cursor so that leaving the dialog does not leave a hand cursor that would
            ' let the next MouseUp through.
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' This runs before the Tag is advanced, so the hit that closes the number (Tag "2" to "3")
        ' is still counted, while hits on a number closed by both columns are not. Example: pb2511
        ' "3", pb2512 "1" counts; both "3" does not.
        If (pb2512.Tag <> "3") Or (pb2511.Tag <> "3") Then
            intHitPerRound += 1
            intTotalHit1 += 1
        End If
        ' The Tag of pb2511 holds column 1's mark count for the bull as the string "0" to "3".
        ' Each step marks a different picture box (pb2511, pb2521, pb2531), so the three marks
        ' build up one per hit.
        Select Case pb2511.Tag
            Case "0"
                DisplayVinkie(pb2511)
                pb2511.Tag = "1"
                AddHit(25)
            Case "1"
                DisplayVinkie(pb2521)
                pb2511.Tag = "2"
                AddHit(25)
            Case "2"
                DisplayVinkie(pb2531)
                pb2511.Tag = "3"
                AddHit(25)
            ' Once the number is closed for column 1, a hit scores points only while column 2
            ' (pb2512) is still open; if both are closed, the click changes nothing here.
            Case "3"
                If pb2512.Tag <> "3" Then
                    AddHit(25)
                    ' txt251 must hold integer text, because Integer.Parse throws on anything
                    ' else. Example: "0" becomes "25", and "50" becomes "75".
                    If txt251.Text = "0" Then
                        txt251.Text = "25"
                    Else
                        txt251.Text = (Integer.Parse(txt251.Text) + 25).ToString()
                    End If
                End If
        End Select
    End Sub

    '*********** 20 **********************************************************************************************************************************************************************************************

    Private Sub btn201_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn201.Click
        ' Same gate as the bull handler, using 20 as the number passed to CapDarts.
        If CapDarts(20) = True Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Counts toward intHitPerRound and intTotalHit1 unless both columns have closed 20, judged
        ' before this hit advances the Tag.
        If (pb2012.Tag <> "3") Or (pb2011.Tag <> "3") Then
            intHitPerRound += 1
            intTotalHit1 += 1
        End If
        ' pb2011's Tag is column 1's mark count for 20. The hit marks pb2011, then pb2021, then
        ' pb2031, and calls AddHit(20) on each step.
        Select Case pb2011.Tag
            Case "0"
                DisplayVinkie(pb2011)
                pb2011.Tag = "1"
                AddHit(20)
            Case "1"
                DisplayVinkie(pb2021)
                pb2011.Tag = "2"
                AddHit(20)
            Case "2"
                DisplayVinkie(pb2031)
                pb2011.Tag = "3"
                AddHit(20)
            Case "3"
                ' After column 1 has three marks, points go to txt201 only while column 2's pb2012
                ' is below "3".
                If pb2012.Tag <> "3" Then
                    AddHit(20)
                    If txt201.Text = "0" Then
                        txt201.Text = "20"
                    Else
                        ' Example: txt201 "40" plus 20 gives "60"; text that is not an integer
                        ' makes Integer.Parse throw before the text box changes.
                        txt201.Text = (Integer.Parse(txt201.Text) + 20).ToString()
                    End If
                End If
        End Select
    End Sub

    '*********** 19 **********************************************************************************************************************************************************************************************

    Private Sub btn191_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn191.Click
        If CapDarts(19) = True Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Counter rule for 19: no count once both pb1911 and pb1912 are "3".
        If (pb1912.Tag <> "3") Or (pb1911.Tag <> "3") Then
            intHitPerRound += 1
            intTotalHit1 += 1
        End If
        ' pb1911 → pb1921 → pb1931 are marked in turn as the Tag goes from "0" to "3".
        Select Case pb1911.Tag
            Case "0"
                DisplayVinkie(pb1911)
                pb1911.Tag = "1"
                AddHit(19)
            Case "1"
                DisplayVinkie(pb1921)
                pb1911.Tag = "2"
                AddHit(19)
            Case "2"
                DisplayVinkie(pb1931)
                pb1911.Tag = "3"
                AddHit(19)
            Case "3"
                ' Scoring on a closed 19 depends on column 2's pb1912 still being open.
                If pb1912.Tag <> "3" Then
                    AddHit(19)
                    If txt191.Text = "0" Then
                        txt191.Text = "19"
                    Else
                        ' Example: txt191 "19" becomes "38".
                        txt191.Text = (Integer.Parse(txt191.Text) + 19).ToString()
                    End If
                End If
        End Select
    End Sub

    '*********** 18 **********************************************************************************************************************************************************************************************

    Private Sub btn181_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn181.Click
        If CapDarts(18) = True Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Counter rule for 18 uses pb1811 and pb1812, checked before the Tag changes.
        If (pb1812.Tag <> "3") Or (pb1811.Tag <> "3") Then
            intHitPerRound += 1
            intTotalHit1 += 1
        End If
        ' pb1811's Tag steps through "0", "1" and "2", marking pb1811, pb1821 and pb1831.
        Select Case pb1811.Tag
            Case "0"
                DisplayVinkie(pb1811)
                pb1811.Tag = "1"
                AddHit(18)
            Case "1"
                DisplayVinkie(pb1821)
                pb1811.Tag = "2"
                AddHit(18)
            Case "2"
                DisplayVinkie(pb1831)
                pb1811.Tag = "3"
                AddHit(18)
            Case "3"
                ' A fourth or later hit on 18 scores only while pb1812 is not "3".
                If pb1812.Tag <> "3" Then
                    AddHit(18)
                    If txt181.Text = "0" Then
                        txt181.Text = "18"
                    Else
                        ' Example: txt181 "36" becomes "54".
                        txt181.Text = (Integer.Parse(txt181.Text) + 18).ToString()
                    End If
                End If
        End Select
    End Sub

    '*********** 17 **********************************************************************************************************************************************************************************************

    Private Sub btn171_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn171.Click
        If CapDarts(17) = True Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Counter rule for 17 uses pb1711 and pb1712.
        If (pb1712.Tag <> "3") Or (pb1711.Tag <> "3") Then
            intHitPerRound += 1
            intTotalHit1 += 1
        End If
        ' Marks go to pb1711, pb1721 and pb1731 in that order.
        Select Case pb1711.Tag
            Case "0"
                DisplayVinkie(pb1711)
                pb1711.Tag = "1"
                AddHit(17)
            Case "1"
                DisplayVinkie(pb1721)
                pb1711.Tag = "2"
                AddHit(17)
            Case "2"
                DisplayVinkie(pb1731)
                pb1711.Tag = "3"
                AddHit(17)
            Case "3"
                ' Scoring on a closed 17 needs column 2's pb1712 below "3".
                If pb1712.Tag <> "3" Then
                    AddHit(17)
                    If txt171.Text = "0" Then
                        txt171.Text = "17"
                    Else
                        ' Example: txt171 "17" becomes "34".
                        txt171.Text = (Integer.Parse(txt171.Text) + 17).ToString()
                    End If
                End If
        End Select
    End Sub

    '*********** 16 **********************************************************************************************************************************************************************************************

    Private Sub btn161_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn161.Click
        If CapDarts(16) = True Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Counter rule for 16 uses pb1611 and pb1612.
        If (pb1612.Tag <> "3") Or (pb1611.Tag <> "3") Then
            intHitPerRound += 1
            intTotalHit1 += 1
        End If
        ' Marks go to pb1611, pb1621 and pb1631 in that order.
        Select Case pb1611.Tag
            Case "0"
                DisplayVinkie(pb1611)
                pb1611.Tag = "1"
                AddHit(16)
            Case "1"
                DisplayVinkie(pb1621)
                pb1611.Tag = "2"
                AddHit(16)
            Case "2"
                DisplayVinkie(pb1631)
                pb1611.Tag = "3"
                AddHit(16)
            Case "3"
                ' Scoring on a closed 16 needs pb1612 below "3".
                If pb1612.Tag <> "3" Then
                    AddHit(16)
                    If txt161.Text = "0" Then
                        txt161.Text = "16"
                    Else
                        ' Example: txt161 "32" becomes "48".
                        txt161.Text = (Integer.Parse(txt161.Text) + 16).ToString()
                    End If
                End If
        End Select
    End Sub

    '*********** 15 **********************************************************************************************************************************************************************************************

    Private Sub btn151_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn151.Click
        If CapDarts(15) = True Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Counter rule for 15 uses pb1511 and pb1512.
        If (pb1512.Tag <> "3") Or (pb1511.Tag <> "3") Then
            intHitPerRound += 1
            intTotalHit1 += 1
        End If
        ' Marks go to pb1511, pb1521 and pb1531 in that order.
        Select Case pb1511.Tag
            Case "0"
                DisplayVinkie(pb1511)
                pb1511.Tag = "1"
                AddHit(15)
            Case "1"
                DisplayVinkie(pb1521)
                pb1511.Tag = "2"
                AddHit(15)
            Case "2"
                DisplayVinkie(pb1531)
                pb1511.Tag = "3"
                AddHit(15)
            Case "3"
                ' Scoring on a closed 15 needs pb1512 below "3".
                If pb1512.Tag <> "3" Then
                    AddHit(15)
                    If txt151.Text = "0" Then
                        txt151.Text = "15"
                    Else
                        ' Example: txt151 "15" becomes "30".
                        txt151.Text = (Integer.Parse(txt151.Text) + 15).ToString()
                    End If
                End If
        End Select
    End Sub
#End Region

#Region " Cirkel 2 "

    '*********** BULL ********************************************************************************************************************************************************************************************

    Private Sub btnB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB2.Click
        ' The bull gate is shared with column 1: both handlers pass 25 to CapDarts.
        If CapDarts(25) = True Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The closed-by-both test matches column 1's, but the count goes to intTotalHit2 instead
        ' of intTotalHit1.
        If (pb2512.Tag <> "3") Or (pb2511.Tag <> "3") Then
            intHitPerRound += 1
            intTotalHit2 += 1
        End If
        ' Column 2 keeps its bull count in pb2512's Tag and marks pb2512, pb2522 and pb2532, a
        ' separate set from column 1's.
        Select Case pb2512.Tag
            Case "0"
                DisplayVinkie(pb2512)
                pb2512.Tag = "1"
                AddHit(25)
            Case "1"
                DisplayVinkie(pb2522)
                pb2512.Tag = "2"
                AddHit(25)
            Case "2"
                DisplayVinkie(pb2532)
                pb2512.Tag = "3"
                AddHit(25)
            Case "3"
                ' The roles are reversed here: column 2 scores on a closed bull only while column
                ' 1's pb2511 is still below "3".
                If pb2511.Tag <> "3" Then
                    AddHit(25)
                    If txt252.Text = "0" Then
                        txt252.Text = "25"
                    Else
                        ' Example: txt252 "25" becomes "50"; the text must parse as an integer.
                        txt252.Text = (Integer.Parse(txt252.Text) + 25).ToString()
                    End If
                End If
        End Select
    End Sub

    '*********** 20 **********************************************************************************************************************************************************************************************

    Private Sub btn202_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn202.Click
        If CapDarts(20) = True Then
            MessageBox.Show("Remember to press the submit button each time you've thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Counts into intHitPerRound and intTotalHit2 unless both pb2011 and pb2012 are "3".
        If (pb2012.Tag <> "3") Or (pb2011.Tag <> "3") Then
            intHitPerRound += 1
            intTotalHit2 += 1
        End If
        ' pb2012's Tag is column 2's count for 20; the marks go to pb2012, pb2022 and pb2032.
        Select Case pb2012.Tag
            Case "0"
                DisplayVinkie(pb2012)
                pb2012.Tag = "1"
                AddHit(20)
            Case "1"
                DisplayVinkie(pb2022)
                pb2012.Tag = "2"
                AddHit(20)
            Case "2"
                DisplayVinkie(pb2032)
                pb2012.Tag = "3"
                AddHit(20)
            Case "3"
                ' Column 2 scores on a closed 20 only while column 1's pb2011 is still open.
                If pb2011.Tag <> "3" Then
                    AddHit(20)
                    If txt202.Text = "0" Then
                        txt202.Text = "20"
                    Else
                        ' Example: txt202 "20" becomes "40".
                        txt202.Text = (Integer.Parse(txt202.Text) + 20).ToString()
                    End If
                End If
        End Select
    End Sub
#End Region
End Class
