''' <summary>
''' Lets the user set how many darts were thrown in the last turn, shows the one-dart and three-dart
''' averages that result, and hands the chosen count back through the shared intnmDarts when OK is
''' pressed. AverageUpdate reads the shared score and dart totals picked by intWho and rewrites both
''' text boxes each time nmDarts changes. That happens only after Load has set blCompute. Load
''' itself does not call AverageUpdate, so the boxes stay as they are until the value first changes.
''' The Label paint handlers only draw borders.
''' </summary>
Public Class frmUit

    ''' <summary>
    ''' Stays False until Load finishes, so ValueChanged events from nmDarts before then do not run
    ''' AverageUpdate.
    ''' </summary>
    Private blCompute As Boolean = False

#Region "Form related"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' nmDarts.Value is a Decimal; CInt converts it to the Integer stored in intnmDarts, which
        ' callers can read once this form has closed.
        intnmDarts = CInt(nmDarts.Value)
        Me.Close()
    End Sub

    Private Sub frmUit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Enter triggers btnOK, so it stores the count and closes the form just as a
        ' click would.
        Me.AcceptButton = btnOK
        Me.nmDarts.InterceptArrowKeys = True
        Me.nmDarts.Focus()
        ' Set last, so every later change to nmDarts recomputes the averages.
        blCompute = True
    End Sub

    Private Sub nmDarts_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmDarts.ValueChanged
        If blCompute = True Then AverageUpdate()
    End Sub

#End Region

    ''' <summary>
    ''' For 301 and 501, every earlier turn counts as three darts and the last as nmDarts darts. For
    ''' example, a score of 301 with a count of 7 and nmDarts at 2 gives 301/(6*3+2) = 15.05, and
    ''' 45.15 for three darts. nmDarts.Value makes the divisor Decimal, so a zero divisor throws
    ''' instead of giving infinity.
    ''' </summary>
    Public Sub AverageUpdate()

        Select Case intWho
            Case 301
                dbl1DartTemp = intScore301 / ((intDartCount301 - 1) * 3 + nmDarts.Value)
                Dim dbl3DartTemp As Double = dbl1DartTemp * 3
                txt1DartUit.Text = Format(dbl1DartTemp, "Fixed")
                txt3DartUit.Text = Format(dbl3DartTemp, "Fixed")
            Case 501
                dbl1DartTemp = intScore501 / ((intDartCount501 - 1) * 3 + nmDarts.Value)
                Dim dbl3DartTemp As Double = dbl1DartTemp * 3
                txt1DartUit.Text = Format(dbl1DartTemp, "Fixed")
                txt3DartUit.Text = Format(dbl3DartTemp, "Fixed")
            Case 50111
                ' This total already counts three darts for the last turn, so those three are
                ' replaced by nmDarts. For example, 501/(30-3+1) = 17.89, and 53.68 for three
                ' darts.
                dbl1DartTemp = intTotalScore1L / (intTotalThrown1L - 3 + nmDarts.Value)
                Dim dbl3DartTemp As Double = dbl1DartTemp * 3
                txt1DartUit.Text = Format(dbl1DartTemp, "Fixed")
                txt3DartUit.Text = Format(dbl3DartTemp, "Fixed")
            Case 50112
                dbl1DartTemp = intTotalScore2L / (intTotalThrown2L - 3 + nmDarts.Value)
                Dim dbl3DartTemp As Double = dbl1DartTemp * 3
                txt1DartUit.Text = Format(dbl1DartTemp, "Fixed")
                txt3DartUit.Text = Format(dbl3DartTemp, "Fixed")
            Case 50121
                dbl1DartTemp = intTotalScore1R / (intTotalThrown1R - 3 + nmDarts.Value)
                Dim dbl3DartTemp As Double = dbl1DartTemp * 3
                txt1DartUit.Text = Format(dbl1DartTemp, "Fixed")
                txt3DartUit.Text = Format(dbl3DartTemp, "Fixed")
            Case 50122
                dbl1DartTemp = intTotalScore2R / (intTotalThrown2R - 3 + nmDarts.Value)
                Dim dbl3DartTemp As Double = dbl1DartTemp * 3
                txt1DartUit.Text = Format(dbl1DartTemp, "Fixed")
                txt3DartUit.Text = Format(dbl3DartTemp, "Fixed")
            Case 50131
            Case 50132
        End Select

    End Sub

#Region "Label paints"
    ''' <summary>
    ''' The rectangle is one pixel smaller than the label, so the right and bottom border lines fall
    ''' inside the control. Label02 to Label08 repeat this with the same colour.
    ''' </summary>
    Private Sub Label01_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label01.Paint
        Dim myRectangle As Rectangle
        myRectangle = New Rectangle(0, 0, Label01.Width - 1, Label01.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, myRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub Label02_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label02.Paint
        Dim myRectangle As Rectangle
        myRectangle = New Rectangle(0, 0, Label02.Width - 1, Label02.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, myRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub Label03_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label03.Paint
        Dim myRectangle As Rectangle
        myRectangle = New Rectangle(0, 0, Label03.Width - 1, Label03.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, myRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub Label04_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label04.Paint
        Dim myRectangle As Rectangle
        myRectangle = New Rectangle(0, 0, Label04.Width - 1, Label04.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, myRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub Label05_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label05.Paint
        Dim myRectangle As Rectangle
        myRectangle = New Rectangle(0, 0, Label05.Width - 1, Label05.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, myRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub Label06_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label06.Paint
        Dim myRectangle As Rectangle
        myRectangle = New Rectangle(0, 0, Label06.Width - 1, Label06.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, myRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub Label07_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label07.Paint
        Dim myRectangle As Rectangle
        myRectangle = New Rectangle(0, 0, Label07.Width - 1, Label07.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, myRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub Label08_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label08.Paint
        Dim myRectangle As Rectangle
        myRectangle = New Rectangle(0, 0, Label08.Width - 1, Label08.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, myRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)

    End Sub
#End Region

End Class
