''' <summary>
''' Lets the user choose the options for a practice chart: a number, an MPR or percentage mode, a
''' part (used only in percentage mode) and a span. The two mode check boxes always hold opposite
''' values. Switching mode refills the span list and disables OK, so a span has to be chosen again.
''' Each selection change checks that every required box has text before enabling OK. OK copies the
''' chosen span text into strMPRPerc.
''' </summary>
Public Class frmPracticeChartIni
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#End Region

    Private Sub chkMPR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMPR.CheckedChanged
        ' Setting chkPerc raises its handler, which sets chkMPR to the value it already has. No
        ' further event fires, so the two handlers do not loop. Part is enabled only when MPR is
        ' unchecked.
        chkPerc.Checked = IIf(chkMPR.Checked = False, True, False)
        cboPart.Enabled = IIf(chkMPR.Checked = False, True, False)
        lblPart.Enabled = IIf(chkMPR.Checked = False, True, False)
        Call FillcboSpan()
    End Sub

    Private Sub chkPerc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPerc.CheckedChanged
        chkMPR.Checked = IIf(chkPerc.Checked = False, True, False)
    End Sub

    Public Sub FillcboSpan()
        Dim blnMPR As Boolean = True

        ' Clearing the items empties cboSpan.Text, so OK stays disabled until a new span is picked
        ' from the refilled list.
        cboSpan.Items.Clear()
        btnOK.Enabled = False

        Select Case chkMPR.Checked
            Case Is = False
                cboSpan.Items.AddRange(New Object() {"Perc Per Game", "Perc Per Month"})
            ' blnMPR is always True, so this case is the one chosen when chkMPR is checked.
            Case Is = blnMPR
                cboSpan.Items.AddRange(New Object() {"MPR Per Game", "MPR Per Month"})
        End Select
    End Sub

    Private Sub cboNumbers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNumbers.SelectedIndexChanged
        If chkMPR.Checked Then
            ' In MPR mode cboPart is ignored, so a number and a span with an empty part still
            ' enable OK.
            btnOK.Enabled = IIf(cboNumbers.Text.Length > 0 And cboSpan.Text.Length > 0, True, False)
        Else
            btnOK.Enabled = IIf(cboNumbers.Text.Length > 0 And cboSpan.Text.Length > 0 And cboPart.Text.Length > 0, True, False)
        End If
    End Sub

    Private Sub cboPart_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPart.SelectedIndexChanged
        If chkMPR.Checked Then
            btnOK.Enabled = IIf(cboNumbers.Text.Length > 0 And cboSpan.Text.Length > 0, True, False)
        Else
            btnOK.Enabled = IIf(cboNumbers.Text.Length > 0 And cboSpan.Text.Length > 0 And cboPart.Text.Length > 0, True, False)

        End If
    End Sub

    Private Sub cboSpan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSpan.SelectedIndexChanged
        If chkMPR.Checked Then
            btnOK.Enabled = IIf(cboNumbers.Text.Length > 0 And cboSpan.Text.Length > 0, True, False)
        Else
            btnOK.Enabled = IIf(cboNumbers.Text.Length > 0 And cboSpan.Text.Length > 0 And cboPart.Text.Length > 0, True, False)

        End If
    End Sub

    Private Sub lblNumber_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblNumber.Paint, lblPart.Paint, lblText.Paint, lblType.Paint
        Dim lbl As Label
        lbl = CType(sender, Label)
        ' Draws a one-pixel solid border around the whole client area of each of the four labels
        ' this handler serves.
        ControlPaint.DrawBorder(e.Graphics, lbl.ClientRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)

    End Sub

    Private Sub frmPracticeChartIni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Items(0) needs both lists to hold at least one item, or this throws. The span list
        ' starts empty, so OK stays disabled at load.
        cboNumbers.Text = cboNumbers.Items(0)
        cboPart.Text = cboPart.Items(0)
        Call FillcboSpan()

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only the span text is stored here; the number and part choices are not copied.
        strMPRPerc = cboSpan.Text
    End Sub
End Class
