''' <summary>
''' Lets the user pick a dartboard target and a scoring mode before practice, and passes each choice
''' to frmTargetPractice through its SetNumber, SetDetails and SetGameType members. On load,
''' DrawRegions builds hit-test Regions for the twenty wedges, the bull and the whole board, all
''' centred on (229, 229) in picBull's coordinates. A mouse-down inside the board stores the click
''' point and the number. Unit then turns the click's distance from the centre into a ring name,
''' which depends on whether MPR, whole-number or divided practice is chosen. The mode controls all
''' go through SetUserUI, which runs Unit again on the stored click so the label, details and
''' picture match the current mode.
''' </summary>
Public Class frmTargetPracticeIni
    ''' <summary>
    ''' There is one Region per board number, plus the bull and the full board; they are used only
    ''' for IsVisible hit tests against picBull mouse coordinates.
    ''' </summary>
    Dim d1, d2, d3, d4, d5, d6, d7, d8, d9, d10, d11, d12, d13, d14, d15 As Region
    Dim d16, d17, d18, d19, d20, dBull, Board As Region

    ''' <summary>
    ''' Each path backing a Region is filled once in DrawRegions and is not read afterwards.
    ''' </summary>
    Dim graphPath1, graphPath2, graphPath3, graphPath4, graphPath5 As Drawing2D.GraphicsPath
    Dim graphPath6, graphPath7, graphPath8, graphPath9, graphPath10 As Drawing2D.GraphicsPath
    Dim graphPath11, graphPath12, graphPath13, graphPath14, graphPath15 As Drawing2D.GraphicsPath
    Dim graphPath16, graphPath17, graphPath18, graphPath19, graphPath20 As Drawing2D.GraphicsPath
    Dim graphPathBull, graphPathBoard As Drawing2D.GraphicsPath

    ''' <summary>
    ''' Holds the ring name from the last Unit call, such as "Triple" or "Number"; SetUserUI builds
    ''' the target label from it.
    ''' </summary>
    Dim strDetail As String
    ''' <summary>
    ''' intNumber is the chosen board number, 25 for the bull, and stays 0 until the first hit. intX
    ''' and intY keep the last click inside the board, so 0 means no click yet, because the board
    ''' starts at x = 45.
    ''' </summary>
    Dim intNumber, intX, intY As Integer

    ''' <summary>
    ''' SetText runs first, then DrawRegions; the regions must exist before any mouse event, because
    ''' both mouse handlers call Board.IsVisible.
    ''' </summary>
    Private Sub frmTargetPractice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetText()
        Call DrawRegions()
    End Sub

    Sub DrawRegions()

        '--- All 20 Regions on the board ---
        graphPath10 = New Drawing2D.GraphicsPath
        ' Every wedge is a pie of the same 368-pixel square at (45, 45), so each has centre (229,
        ' 229), radius 184 and an 18-degree sweep. GDI+ measures angles clockwise from the
        ' positive x axis, so wedge 10 spans 9 to 27 degrees, just below the right-hand side. Each
        ' following wedge starts 18 degrees further round.
        graphPath10.AddPie(45, 45, 368, 368, 9, 18)
        d10 = New Region(graphPath10)

        graphPath15 = New Drawing2D.GraphicsPath
        graphPath15.AddPie(45, 45, 368, 368, 27, 18)
        d15 = New Region(graphPath15)

        graphPath2 = New Drawing2D.GraphicsPath
        graphPath2.AddPie(45, 45, 368, 368, 45, 18)
        d2 = New Region(graphPath2)

        graphPath17 = New Drawing2D.GraphicsPath
        graphPath17.AddPie(45, 45, 368, 368, 63, 18)
        d17 = New Region(graphPath17)

        graphPath3 = New Drawing2D.GraphicsPath
        graphPath3.AddPie(45, 45, 368, 368, 81, 18)
        d3 = New Region(graphPath3)

        graphPath19 = New Drawing2D.GraphicsPath
        graphPath19.AddPie(45, 45, 368, 368, 99, 18)
        d19 = New Region(graphPath19)

        graphPath7 = New Drawing2D.GraphicsPath
        graphPath7.AddPie(45, 45, 368, 368, 117, 18)
        d7 = New Region(graphPath7)

        graphPath16 = New Drawing2D.GraphicsPath
        graphPath16.AddPie(45, 45, 368, 368, 135, 18)
        d16 = New Region(graphPath16)

        graphPath8 = New Drawing2D.GraphicsPath
        graphPath8.AddPie(45, 45, 368, 368, 153, 18)
        d8 = New Region(graphPath8)

        graphPath11 = New Drawing2D.GraphicsPath
        graphPath11.AddPie(45, 45, 368, 368, 171, 18)
        d11 = New Region(graphPath11)

        graphPath14 = New Drawing2D.GraphicsPath
        graphPath14.AddPie(45, 45, 368, 368, 189, 18)
        d14 = New Region(graphPath14)

        graphPath9 = New Drawing2D.GraphicsPath
        graphPath9.AddPie(45, 45, 368, 368, 207, 18)
        d9 = New Region(graphPath9)

        graphPath12 = New Drawing2D.GraphicsPath
        graphPath12.AddPie(45, 45, 368, 368, 225, 18)
        d12 = New Region(graphPath12)

        graphPath5 = New Drawing2D.GraphicsPath
        graphPath5.AddPie(45, 45, 368, 368, 243, 18)
        d5 = New Region(graphPath5)

        graphPath20 = New Drawing2D.GraphicsPath
        graphPath20.AddPie(45, 45, 368, 368, 261, 18)
        ' The span from 261 to 279 degrees straddles 270, which is straight up on screen, so 20
        ' sits at the top.
        d20 = New Region(graphPath20)

        graphPath1 = New Drawing2D.GraphicsPath
        graphPath1.AddPie(45, 45, 368, 368, 279, 18)
        d1 = New Region(graphPath1)

        graphPath18 = New Drawing2D.GraphicsPath
        graphPath18.AddPie(45, 45, 368, 368, 297, 18)
        d18 = New Region(graphPath18)

        graphPath4 = New Drawing2D.GraphicsPath
        graphPath4.AddPie(45, 45, 368, 368, 315, 18)
        d4 = New Region(graphPath4)

        graphPath13 = New Drawing2D.GraphicsPath
        graphPath13.AddPie(45, 45, 368, 368, 333, 18)
        d13 = New Region(graphPath13)

        graphPath6 = New Drawing2D.GraphicsPath
        ' Starting at 351 and sweeping 18 degrees carries this wedge across 0 to 9 degrees,
        ' closing the circle where wedge 10 begins.
        graphPath6.AddPie(45, 45, 368, 368, 351, 18)
        d6 = New Region(graphPath6)

        '--- Bullseye ---
        graphPathBull = New Drawing2D.GraphicsPath
        ' A square of 34 at (212, 212) gives radius 17 about the same centre.
        graphPathBull.AddEllipse(212, 212, 34, 34)
        dBull = New Region(graphPathBull)

        '--- Entire Board ---
        graphPathBoard = New Drawing2D.GraphicsPath
        ' This circle has the same bounds as the wedges, so it is their union and marks the
        ' clickable area.
        graphPathBoard.AddEllipse(45, 45, 368, 368)
        Board = New Region(graphPathBoard)

    End Sub

    Function GetImageFromResource(ByVal ImageFileName As String) As Image
        ' The resource name is "DartPro." plus the file name, for example
        ' "DartPro.TargetPractice.png". The stream stays open because a GDI+ bitmap built from a
        ' stream needs that stream while the bitmap is in use.
        Dim myBitmap As New Bitmap(GetType(frmTargetPracticeIni).Assembly.GetManifestResourceStream("DartPro." & ImageFileName))
        Return myBitmap
    End Function

    Sub SetText()
        lblSetup.Text = "Click anywhere on the board to select the target you want to practice. Then choose whether you'd like to play for MPR's or Percentage. With MPR, any field on a chosen target counts correspondedly: Triple's count as three hits, Double's as 2, and the rest of the pie counts as 1. If you choose Percentage, each number can be concidered as either a whole number to practice, or divided into distinct parts: Triples, Doubles, the Small part of that number or the Big part of that number. So when you practice a whole number, hitting a triple or double should be counted as 1 hit. The same applies for Bull practice."
    End Sub

    Private Sub picBull_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBull.MouseDown
        ' Only a click inside the board enables OK and is remembered. A click outside leaves intX,
        ' intY and the shown target unchanged.
        If Board.IsVisible(e.X, e.Y) Then btnOK.Enabled = True : intX = e.X : intY = e.Y
        ' An outside click turns OK off only while no target has been shown, so a later stray
        ' click keeps an earlier choice usable.
        If lblTarget.Text.Length = 0 Then If Board.IsVisible(e.X, e.Y) = False Then btnOK.Enabled = False

        ' The bull is tested first because the wedges also cover the middle of the board.
        If dBull.IsVisible(e.X, e.Y) Then
            lblTarget.Text = Unit(e.X, e.Y) : frmTargetPractice.SetNumber = 25 : intNumber = 25
        Else
            ' Each test calls Unit, which also sets SetDetails and strDetail. These are separate
            ' Ifs, so if more than one wedge reports the point, the last matching line decides.
            ' For example, a click at (229, 120) lies 109 from the centre at 270 degrees and
            ' matches only d20; in divided Percentage mode it gives "Big Number 20".
            If d10.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 10" : frmTargetPractice.SetNumber = 10 : intNumber = 10
            If d15.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 15" : frmTargetPractice.SetNumber = 15 : intNumber = 15
            If d2.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 2" : frmTargetPractice.SetNumber = 2 : intNumber = 2
            If d17.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 17" : frmTargetPractice.SetNumber = 17 : intNumber = 17
            If d3.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 3" : frmTargetPractice.SetNumber = 3 : intNumber = 3
            If d19.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 19" : frmTargetPractice.SetNumber = 19 : intNumber = 19
            If d7.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 7" : frmTargetPractice.SetNumber = 7 : intNumber = 7
            If d16.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 16" : frmTargetPractice.SetNumber = 16 : intNumber = 16
            If d8.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 8" : frmTargetPractice.SetNumber = 8 : intNumber = 8
            If d11.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 11" : frmTargetPractice.SetNumber = 11 : intNumber = 11
            If d14.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 14" : frmTargetPractice.SetNumber = 14 : intNumber = 14
            If d9.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 9" : frmTargetPractice.SetNumber = 9 : intNumber = 9
            If d12.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 12" : frmTargetPractice.SetNumber = 12 : intNumber = 12
            If d5.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 5" : frmTargetPractice.SetNumber = 5 : intNumber = 5
            If d20.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 20" : frmTargetPractice.SetNumber = 20 : intNumber = 20
            If d1.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 1" : frmTargetPractice.SetNumber = 1 : intNumber = 1
            If d18.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 18" : frmTargetPractice.SetNumber = 18 : intNumber = 18
            If d4.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 4" : frmTargetPractice.SetNumber = 4 : intNumber = 4
            If d13.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 13" : frmTargetPractice.SetNumber = 13 : intNumber = 13
            If d6.IsVisible(e.X, e.Y) Then lblTarget.Text = Unit(e.X, e.Y) & " 6" : frmTargetPractice.SetNumber = 6 : intNumber = 6
        End If

        ' Plaatje is False here, so the picture is kept. In MPR mode SetUserUI rewrites the label
        ' from strDetail, for example "Number 20"; in Percentage mode the label set above stays.
        If rbMPR.Checked = True Then SetUserUI(True, False) Else SetUserUI(False, False)
    End Sub

    ''' <summary>
    ''' Returns the ring name and, as side effects, writes the matching Division to
    ''' frmTargetPractice.SetDetails and the same text to strDetail. With MPR or chkWhole checked,
    ''' every ring collapses to "Bull" or "Number" with WholeNumber.
    ''' </summary>
    Shadows Function Unit(ByVal x As Integer, ByVal y As Integer) As String
        ' Distance from (229, 229), treated as the board centre, sorted into rings: 0-9 double
        ' bull, 10-17 single bull, 18-97 small number, 98-107 triple, 108-173 big number, 174-184
        ' double. For example, a click at (329, 229) gives radius 100, which falls in the triple
        ' ring.
        Dim intRadius As Double : intRadius = Math.Sqrt(((x - 229) ^ 2) + ((y - 229) ^ 2))

        If intRadius >= 0 And intRadius < 10 Then If rbMPR.Checked = True Or chkWhole.Checked = True Then frmTargetPractice.SetDetails = frmTargetPractice.Division.WholeNumber : strDetail = "Bull" : Return "Bull" Else frmTargetPractice.SetDetails = frmTargetPractice.Division.SmallNumber : strDetail = "Double Bull" : Return "Double Bull"
        If intRadius >= 10 And intRadius < 18 Then If rbMPR.Checked = True Or chkWhole.Checked = True Then frmTargetPractice.SetDetails = frmTargetPractice.Division.WholeNumber : strDetail = "Bull" : Return "Bull" Else frmTargetPractice.SetDetails = frmTargetPractice.Division.BigNumber : strDetail = "Single Bull" : Return "Single Bull"
        If intRadius >= 18 And intRadius < 98 Then If rbMPR.Checked = True Or chkWhole.Checked = True Then frmTargetPractice.SetDetails = frmTargetPractice.Division.WholeNumber : strDetail = "Number" : Return "Number" Else frmTargetPractice.SetDetails = frmTargetPractice.Division.SmallNumber : strDetail = "Small Number" : Return "Small Number"
        If intRadius >= 98 And intRadius < 108 Then If rbMPR.Checked = True Or chkWhole.Checked = True Then frmTargetPractice.SetDetails = frmTargetPractice.Division.WholeNumber : strDetail = "Number" : Return "Number" Else frmTargetPractice.SetDetails = frmTargetPractice.Division.Triple : strDetail = "Triple" : Return "Triple"
        If intRadius >= 108 And intRadius < 174 Then If rbMPR.Checked = True Or chkWhole.Checked = True Then frmTargetPractice.SetDetails = frmTargetPractice.Division.WholeNumber : strDetail = "Number" : Return "Number" Else frmTargetPractice.SetDetails = frmTargetPractice.Division.BigNumber : strDetail = "Big Number" : Return "Big Number"
        ' This upper bound uses <=, so a click exactly on the rim, at radius 184, still counts as
        ' a double.
        If intRadius >= 174 And intRadius <= 184 Then If rbMPR.Checked = True Or chkWhole.Checked = True Then frmTargetPractice.SetDetails = frmTargetPractice.Division.WholeNumber : strDetail = "Number" : Return "Number" Else frmTargetPractice.SetDetails = frmTargetPractice.Division.Dubbel : strDetail = "Double" : Return "Double"
        ' Beyond 184 no ring matches, and SetDetails and strDetail keep their previous values.
        Return ""
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK and Cancel both only close the form. The choice was already passed to
        ' frmTargetPractice on each click, so Cancel does not undo it.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles the three boxed labels, not lblSetup, and draws a one-pixel solid border in a fixed
    ''' RGB colour around each client area.
    ''' </summary>
    Private Sub lblSetup_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblTarget.Paint, lblTargetToPractice.Paint, lblSquare.Paint
        Dim ctlToPaint As Control = CType(sender, Control)
        ControlPaint.DrawBorder(e.Graphics, ctlToPaint.ClientRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub rbMPR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMPR.CheckedChanged
        If rbMPR.Checked Then
            ' Running Unit again on the stored click switches strDetail to "Bull" or "Number" now
            ' that MPR is on.
            If intX Then Unit(intX, intY) 'To get the strDetails set correctly
            frmTargetPractice.SetGameType = True
            ' The old picture is disposed before it is replaced so that its GDI+ resources are
            ' released.
            If picBull.Image IsNot Nothing Then picBull.Image.Dispose()
            picBull.Image = GetImageFromResource("TargetPractice.png")
            ' An Integer used as a condition is true when nonzero, so the label is rewritten only
            ' once a target has been chosen.
            If intNumber Then If intNumber = 25 Then lblTarget.Text = "Bull" Else lblTarget.Text = "Number " & intNumber.ToString
        End If
    End Sub

    Private Sub rbPercentage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPercentage.CheckedChanged
        ' This handler fires on both check and uncheck, so the two check boxes are enabled exactly
        ' while Percentage is selected.
        If rbPercentage.Checked Then Call SetUserUI(False, True)
        chkWhole.Enabled = rbPercentage.Checked
        chkDivide.Enabled = rbPercentage.Checked
    End Sub

    Private Sub chkWhole_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWhole.CheckedChanged
        ' Both branches make the same call, so the picture and label are refreshed on every
        ' toggle.
        If chkWhole.Checked Then SetUserUI(False, True) Else SetUserUI(False, True)
        ' chkWhole and chkDivide mirror each other. Setting chkDivide raises its handler, which
        ' assigns chkWhole a value it already has; CheckedChanged fires only on a real change, so
        ' the chain stops there.
        chkDivide.Checked = Not chkWhole.Checked
    End Sub

    Private Sub chkDivide_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDivide.CheckedChanged
        chkWhole.Checked = Not chkDivide.Checked
    End Sub

    ''' <summary>
    ''' MPR selects the scoring mode and Plaatje decides whether the picture may be swapped.
    ''' Percentage is always True, so the ElseIf branch is simply MPR = True.
    ''' </summary>
    Sub SetUserUI(ByVal MPR As Boolean, ByVal Plaatje As Boolean)
        Dim Percentage As Boolean = True
        ' Mode changes alter how Unit maps rings, so the stored click is read again first to
        ' refresh strDetail and SetDetails.
        If intX Then Unit(intX, intY) 'To get the strDetails set correctly
        If MPR = False Then
            If Plaatje = True Then
                ' Whole-number practice shows the WholeNumbers picture and a label without ring
                ' detail, such as "Number 20". Divided practice shows TargetPractice and includes
                ' the ring, such as "Triple 20".
                If chkWhole.Checked = True Then
                    If picBull.Image IsNot Nothing Then picBull.Image.Dispose()
                    picBull.Image = GetImageFromResource("WholeNumbers.png")

                    If intNumber Then If intNumber = 25 Then lblTarget.Text = "Bull" Else lblTarget.Text = "Number " & intNumber.ToString
                Else
                    If picBull.Image IsNot Nothing Then picBull.Image.Dispose()
                    picBull.Image = GetImageFromResource("TargetPractice.png")

                    If intNumber Then If intNumber = 25 Then lblTarget.Text = strDetail Else lblTarget.Text = strDetail & " " & intNumber.ToString
                End If
            End If
            ' False marks Percentage mode for frmTargetPractice, and it is set even when Plaatje
            ' is False.
            frmTargetPractice.SetGameType = False
        ElseIf MPR = Percentage Then
            If Plaatje = True Then
                If picBull.Image IsNot Nothing Then picBull.Image.Dispose()
                picBull.Image = GetImageFromResource("TargetPractice.png")
            End If
            frmTargetPractice.SetGameType = True
            If intNumber Then If intNumber = 25 Then lblTarget.Text = strDetail Else lblTarget.Text = strDetail & " " & intNumber.ToString
        End If
    End Sub

    Private Sub picBull_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBull.MouseMove
        ' The hand cursor appears only over the board circle, the same area where a click counts.
        If Board.IsVisible(e.X, e.Y) Then Me.Cursor = Cursors.Hand Else Me.Cursor = Cursors.Default
    End Sub
End Class
