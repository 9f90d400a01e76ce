' Keeps the cricket scoreboard on frmCricketL in step with the darts thrown. Each hit is stored in
' aHits at slot intHitPerRound, and the two CancelLastClick routines read that same slot to undo
' the latest hit for player 1 or player 2. A number's mark count lives as a string "0" to "3" in
' the Tag of its first picture box. DisplayVinkie and DisplayUnVinkie swap a box's image between
' two embedded JPEG resources. CapDarts checks a candidate hit against the round's stored hits,
' and the remaining handlers deal with closing, docked panels, label borders and the hover cursor.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class frmCricketL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Undoes player 1's latest hit of the round. Points in the number's textbox are taken back
    ''' first, and a mark is removed only when that box already shows "0". Afterwards the slot is
    ''' zeroed, the hit counters drop by one and the total is recomputed, so a second call undoes
    ''' the hit before it.
    ''' </summary>
    Sub CancelLastClick1()

        ' Zero means no hit is stored this round, because slots are used from 1 upward, so nothing
        ' is undone.
        If intHitPerRound > 0 Then

            ' The value in the current slot picks which number's controls change. A value other
            ' than 15 to 20 or 25 matches no case, so only the counters below are touched.
            Select Case aHits.GetValue(intHitPerRound)
                Case 25
                    If txt251.Text <> "0" Then
                        ' Example: a bull undone while txt251 shows "75" leaves "50".
                        txt251.Text = (Integer.Parse(txt251.Text) - 25).ToString
                    Else
                        ' The highest shown mark is cleared and the count steps down, so Tag "3"
                        ' clears pb2531 and becomes "2". A Tag of "0" matches no case and nothing
                        ' changes.
                        Select Case pb2511.Tag
                            Case "1"
                                DisplayUnVinkie(pb2511)
                                pb2511.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb2521)
                                pb2511.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb2531)
                                pb2511.Tag = "2"
                        End Select
                    End If
                Case 20
                    If txt201.Text <> "0" Then
                        txt201.Text = (Integer.Parse(txt201.Text) - 20).ToString
                    Else
                        Select Case pb2011.Tag
                            Case "1"
                                DisplayUnVinkie(pb2011)
                                pb2011.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb2021)
                                pb2011.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb2031)
                                pb2011.Tag = "2"
                        End Select
                    End If
                Case 19
                    If txt191.Text <> "0" Then
                        txt191.Text = (Integer.Parse(txt191.Text) - 19).ToString
                    Else
                        Select Case pb1911.Tag
                            Case "1"
                                DisplayUnVinkie(pb1911)
                                pb1911.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb1921)
                                pb1911.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb1931)
                                pb1911.Tag = "2"
                        End Select
                    End If
                Case 18
                    If txt181.Text <> "0" Then
                        txt181.Text = (Integer.Parse(txt181.Text) - 18).ToString
                    Else
                        Select Case pb1811.Tag
                            Case "1"
                                DisplayUnVinkie(pb1811)
                                pb1811.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb1821)
                                pb1811.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb1831)
                                pb1811.Tag = "2"
                        End Select
                    End If
                Case 17
                    If txt171.Text <> "0" Then
                        txt171.Text = (Integer.Parse(txt171.Text) - 17).ToString
                    Else
                        Select Case pb1711.Tag
                            Case "1"
                                DisplayUnVinkie(pb1711)
                                pb1711.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb1721)
                                pb1711.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb1731)
                                pb1711.Tag = "2"
                        End Select
                    End If
                Case 16
                    If txt161.Text <> "0" Then
                        txt161.Text = (Integer.Parse(txt161.Text) - 16).ToString
                    Else
                        Select Case pb1611.Tag
                            Case "1"
                                DisplayUnVinkie(pb1611)
                                pb1611.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb1621)
                                pb1611.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb1631)
                                pb1611.Tag = "2"
                        End Select
                    End If
                Case 15
                    If txt151.Text <> "0" Then
                        txt151.Text = (Integer.Parse(txt151.Text) - 15).ToString
                    Else
                        Select Case pb1511.Tag
                            Case "1"
                                DisplayUnVinkie(pb1511)
                                pb1511.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb1521)
                                pb1511.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb1531)
                                pb1511.Tag = "2"
                        End Select
                    End If
            End Select

            ' Array.Clear, called through the instance, still acts on the array passed in and sets
            ' just this slot to 0. CapDarts counts only non-zero slots, so the undone hit no
            ' longer weighs on it.
            aHits.Clear(aHits, intHitPerRound, 1)
            intTotalHit1 = intTotalHit1 - 1
            intHitPerLeg1 = intHitPerLeg1 - 1
            ' Lowered after the Clear above so that it still named the slot being emptied.
            intHitPerRound = intHitPerRound - 1
            ' Recomputed only after the counters change, so the total reflects the reduced state.
            txtTotalPoints1.Text = CalculateExtraPoints1()

        End If
    End Sub

    ''' <summary>
    ''' Mirror of CancelLastClick1 for player 2's controls (suffix 2) and counters. Both routines
    ''' share aHits and intHitPerRound, so an undo always takes the round's latest hit, whichever
    ''' player it belongs to.
    ''' </summary>
    Sub CancelLastClick2()

        If intHitPerRound > 0 Then

            Select Case aHits.GetValue(intHitPerRound)
                Case 25
                    If txt252.Text <> "0" Then
                        txt252.Text = (Integer.Parse(txt252.Text) - 25).ToString
                    Else
                        Select Case pb2512.Tag
                            Case "1"
                                DisplayUnVinkie(pb2512)
                                pb2512.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb2522)
                                pb2512.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb2532)
                                pb2512.Tag = "2"
                        End Select
                    End If
                Case 20
                    If txt202.Text <> "0" Then
                        txt202.Text = (Integer.Parse(txt202.Text) - 20).ToString
                    Else
                        Select Case pb2012.Tag
                            Case "1"
                                DisplayUnVinkie(pb2012)
                                pb2012.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb2022)
                                pb2012.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb2032)
                                pb2012.Tag = "2"
                        End Select
                    End If
                Case 19
                    If txt192.Text <> "0" Then
                        txt192.Text = (Integer.Parse(txt192.Text) - 19).ToString
                    Else
                        Select Case pb1912.Tag
                            Case "1"
                                DisplayUnVinkie(pb1912)
                                pb1912.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb1922)
                                pb1912.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb1932)
                                pb1912.Tag = "2"
                        End Select
                    End If
                Case 18
                    If txt182.Text <> "0" Then
                        txt182.Text = (Integer.Parse(txt182.Text) - 18).ToString
                    Else
                        Select Case pb1812.Tag
                            Case "1"
                                DisplayUnVinkie(pb1812)
                                pb1812.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb1822)
                                pb1812.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb1832)
                                pb1812.Tag = "2"
                        End Select
                    End If
                Case 17
                    If txt172.Text <> "0" Then
                        txt172.Text = (Integer.Parse(txt172.Text) - 17).ToString
                    Else
                        Select Case pb1712.Tag
                            Case "1"
                                DisplayUnVinkie(pb1712)
                                pb1712.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb1722)
                                pb1712.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb1732)
                                pb1712.Tag = "2"
                        End Select
                    End If
                Case 16
                    If txt162.Text <> "0" Then
                        txt162.Text = (Integer.Parse(txt162.Text) - 16).ToString
                    Else
                        Select Case pb1612.Tag
                            Case "1"
                                DisplayUnVinkie(pb1612)
                                pb1612.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb1622)
                                pb1612.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb1632)
                                pb1612.Tag = "2"
                        End Select
                    End If
                Case 15
                    If txt152.Text <> "0" Then
                        txt152.Text = (Integer.Parse(txt152.Text) - 15).ToString
                    Else
                        Select Case pb1512.Tag
                            Case "1"
                                DisplayUnVinkie(pb1512)
                                pb1512.Tag = "0"
                            Case "2"
                                DisplayUnVinkie(pb1522)
                                pb1512.Tag = "1"
                            Case "3"
                                DisplayUnVinkie(pb1532)
                                pb1512.Tag = "2"
                        End Select
                    End If

            End Select

            aHits.Clear(aHits, intHitPerRound, 1)
            intTotalHit2 = intTotalHit2 - 1
            intHitPerLeg2 = intHitPerLeg2 - 1
            intHitPerRound = intHitPerRound - 1
            txtTotalPoints2.Text = CalculateExtraPoints2()

        End If

    End Sub

    ''' <summary>
    ''' Resets every mark box on the form. Each PictureBox directly in Me.Controls, other than the
    ''' two player pictures, gets the empty-mark image and Tag "0", which also zeroes the mark count
    ''' stored on each number's first box. Controls nested inside other containers are not visited.
    ''' </summary>
    Sub DisplayUnVinkies()
        Dim ctrl As Control
        Dim BMP As Bitmap

        For Each ctrl In Me.Controls
            If TypeOf ctrl Is PictureBox AndAlso (ctrl.Name <> "pbPlayer1" And ctrl.Name <> "pbPlayer2") Then
                ' A fresh Bitmap is read from the embedded resource for each box, so no two boxes
                ' share one image object.
                BMP = New Bitmap(GetType(frmCricket).Assembly.GetManifestResourceStream("DartPro.unvinkiel.jpg"))
                ctrl.BackgroundImage = BMP
                ctrl.Tag = "0"
            End If
        Next
    End Sub

    Sub DisplayVinkie(ByVal pb As PictureBox)
        ' The old image is detached before it is disposed, so the box never refers to a disposed
        ' image. The "vinkiel" resource is then loaded as its new background.
        Dim oldImage As Image = pb.BackgroundImage
        pb.BackgroundImage = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Dim BMP As New Bitmap(GetType(frmCricket).Assembly.GetManifestResourceStream("DartPro.vinkiel.jpg"))
        pb.BackgroundImage = BMP
    End Sub

    ''' <summary>
    ''' Same steps as DisplayVinkie, but it loads the empty-mark image. The CancelLastClick routines
    ''' call it on the box whose mark is being removed.
    ''' </summary>
    Sub DisplayUnVinkie(ByVal pb As PictureBox)
        Dim oldImage As Image = pb.BackgroundImage
        pb.BackgroundImage = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Dim BMP As New Bitmap(GetType(frmCricket).Assembly.GetManifestResourceStream("DartPro.unvinkiel.jpg"))
        pb.BackgroundImage = BMP
    End Sub

    ''' <summary>
    ''' Stores a hit in aHits at slot intHitPerRound without moving that index. The CancelLastClick
    ''' routines read the same slot as the latest hit, so intHitPerRound has to point at the new
    ''' slot when this runs. Only the leg counter of the player whose turn it is, per blSpeler1,
    ''' goes up.
    ''' </summary>
    Sub AddHit(ByVal Hit As Integer)
        aHits.SetValue(Hit, intHitPerRound)
        If blSpeler1 = True Then
            intHitPerLeg1 = intHitPerLeg1 + 1
        Else
            intHitPerLeg2 = intHitPerLeg2 + 1
        End If
    End Sub

    ''' <summary>
    ''' Tells whether the round's stored hits plus Hit exceed three units. Runs of equal consecutive
    ''' values are counted: a run of n counts ceil(n/3), or ceil(n/2) when the value is 25. Equal
    ''' values that are not adjacent form separate runs.
    ''' </summary>
    Function CapDarts(ByVal Hit As Integer) As Boolean

        Dim iTemp As Integer = 0
        Dim i As Integer = 0
        Dim iHits As Integer = 0
        Dim iEquals As Integer = 0
        Dim iTotal As Integer = 0
        Dim iExtras As Integer = 0
        Dim iTriples As Integer = 0
        Dim aTempArray() As Integer
        Dim iCurrentHit As Integer = 0

        ' Counts non-zero slots from index 1 up. The copy below assumes they fill slots 1 onward
        ' without gaps.
        For i = 1 To aHits.GetUpperBound(0)
            If Not aHits.GetValue(i) = 0 Then
                iHits = iHits + 1
            End If
        Next

        ' Gives iHits + 2 elements (0 to iHits+1): the earlier hits, then Hit, then a trailing 0.
        ' That zero ends the last real run so it gets tallied inside the loop.
        ReDim aTempArray(iHits + 1)

        For i = 1 To iHits
            aTempArray.SetValue(aHits.GetValue(i), i - 1)
        Next

        aTempArray.SetValue(Hit, iHits)
        ' Starting iTemp at the first value makes the first pass extend a run rather than tally an
        ' empty one.
        iTemp = aTempArray.GetValue(0)
        i = aTempArray.GetUpperBound(0)

        ' Run-length walk: an equal value lengthens the run, and a different value tallies the
        ' finished run by its length and starts a new run of one. The run of the trailing zero is
        ' never tallied.
        For i = 0 To aTempArray.GetUpperBound(0)
            iCurrentHit = aTempArray.GetValue(i)
            Select Case iCurrentHit
                Case iTemp
                    iEquals = iEquals + 1
                Case Else
                    ' A non-bull run splits into triples of three, with a leftover one going to
                    ' iTotal or a leftover two going to iExtras. A bull run splits into pairs in
                    ' iExtras, with a leftover one in iTotal. Runs longer than 10 add nothing.
                    Select Case iEquals
                        Case 1
                            iTotal = iTotal + 1
                        Case 2
                            iExtras = iExtras + 1
                        Case 3
                            If iTemp = 25 Then
                                iExtras = iExtras + 1
                                iTotal = iTotal + 1
                            Else
                                iTriples = iTriples + 1
                            End If
                        Case 4
                            If iTemp = 25 Then
                                iExtras = iExtras + 2
                            Else
                                iTriples = iTriples + 1
                                iTotal = iTotal + 1
                            End If
                        Case 5
                            If iTemp = 25 Then
                                iExtras = iExtras + 2
                                iTotal = iTotal + 1
                            Else
                                iTriples = iTriples + 1
                                iExtras = iExtras + 1
                            End If
                        Case 6
                            If iTemp = 25 Then
                                iExtras = iExtras + 3
                            Else
                                iTriples = iTriples + 2
                            End If
                        Case 7
                            If iTemp = 25 Then
                                iExtras = iExtras + 3
                                iTotal = iTotal + 1
                            Else
                                iTriples = iTriples + 2
                                iTotal = iTotal + 1
                            End If
                        Case 8
                            If iTemp = 25 Then
                                iExtras = iExtras + 4
                            Else
                                iTriples = iTriples + 2
                                iExtras = iExtras + 1
                            End If
                        Case 9
                            If iTemp = 25 Then
                                iExtras = iExtras + 4
                                iTotal = iTotal + 1
                            Else
                                iTriples = iTriples + 3
                            End If
                        Case 10
                            If iTemp = 25 Then
                                iExtras = iExtras + 5
                            Else
                                iTriples = iTriples + 3
                                iTotal = iTotal + 1
                            End If
                    End Select
                    iEquals = 1
                    iTemp = iCurrentHit
            End Select
        Next

        ' Example: stored 20,20,20,20 plus Hit 19 gives [20,20,20,20,19,0]. The four 20s give one
        ' triple and one total, and the 19 one more total, so the sum is 3 and the result is
        ' False. Stored 20,19,18 plus 17 gives four single runs, so the sum is 4 and the result is
        ' True.
        If iTotal + iExtras + iTriples > 3 Then
            Return True
        End If

        Return False

    End Function


    ''' <summary>
    ''' The shared open-form count drops, and blNoOpenForms becomes True only when it reaches 0. The
    ''' container's Cricket button and menu entry are re-enabled, and "Cricket" is removed from its
    ''' games list.
    ''' </summary>
    Private Sub frmCricketL_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        intGetOpenForms = intGetOpenForms - 1

        If intGetOpenForms = 0 Then
            blNoOpenForms = True
        Else
            blNoOpenForms = False
        End If
        blfrmCricketL = False
        CT.frmContainer.btnCricketL.Enabled = True
        CT.frmContainer.mnuCricketL.Enabled = True
        CT.frmContainer.cboGames.Items.Remove("Cricket")
    End Sub

    ''' <summary>
    ''' Opens every dock control that SandDockManager1 returns. HideAllDocked below closes them the
    ''' same way.
    ''' </summary>
    Sub ShowAllDocked()
        Dim c As TD.SandDock.DockControl
        For Each c In SandDockManager1.GetDockControls
            c.Open()
        Next
    End Sub

    Sub HideAllDocked()
        Dim c As TD.SandDock.DockControl
        For Each c In SandDockManager1.GetDockControls
            c.Close()
        Next
    End Sub


    ''' <summary>
    ''' One handler borders all the listed labels. Casting sender to Control lets each label use its
    ''' own client rectangle, and the colour is RGB 127, 157, 185.
    ''' </summary>
    Private Sub lbl20_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lbl201.Paint, lbl202.Paint, lbl191.Paint, lbl192.Paint, lbl181.Paint, lbl182.Paint, lbl171.Paint, lbl172.Paint, lbl161.Paint, lbl162.Paint, lbl151.Paint, lbl152.Paint, lblThrow1.Paint, lblThrow2.Paint, lblPlaying.Paint, lblLegs1.Paint, lblLegs2.Paint, lblTotalPoints1.Paint, lblTotalPoints2.Paint, lblHit1.Paint, lblB1.Paint, lblHit2.Paint, lblPlayer1.Paint, lblB2.Paint, lblPlayer2.Paint
        Dim ctl As Control = CType(sender, Control)
        'draw single line border
        ControlPaint.DrawBorder(e.Graphics, ctl.ClientRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    ''' <summary>
    ''' Player 1's number labels and bull label react only while it is player 1's turn and a game is
    ''' running. The hand cursor appears when at least one player's mark count for that number, read
    ''' from the first box's Tag, is not "3". When both show "3", the cursor is left unchanged. The
    ''' cursor is set on the whole form, not on the label.
    ''' </summary>
    Private Sub lbl201_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl201.MouseEnter, lbl191.MouseEnter, lbl151.MouseEnter, lbl161.MouseEnter, lbl171.MouseEnter, lbl181.MouseEnter, lblB1.MouseEnter
        Dim ctl As Control = CType(sender, Control)
        If blSpeler1 = True AndAlso blGameInProgress = True Then
            Select Case ctl.Name
                Case "lblB1"
                    If pb2511.Tag <> "3" Or pb2512.Tag <> "3" Then Me.Cursor = Cursors.Hand
                Case "lbl151"
                    If pb1511.Tag <> "3" Or pb1512.Tag <> "3" Then Me.Cursor = Cursors.Hand
                Case "lbl161"
                    If pb1611.Tag <> "3" Or pb1612.Tag <> "3" Then Me.Cursor = Cursors.Hand
                Case "lbl171"
                    If pb1711.Tag <> "3" Or pb1712.Tag <> "3" Then Me.Cursor = Cursors.Hand
                Case "lbl181"
                    If pb1811.Tag <> "3" Or pb1812.Tag <> "3" Then Me.Cursor = Cursors.Hand
                Case "lbl191"
                    If pb1911.Tag <> "3" Or pb1912.Tag <> "3" Then Me.Cursor = Cursors.Hand
                Case "lbl201"
                    If pb2011.Tag <> "3" Or pb2012.Tag <> "3" Then Me.Cursor = Cursors.Hand
            End Select
        End If
    End Sub

End Class
