''' <summary>
''' On load, registers itself in CT and asks the frm301 or frm501 form to run Analyse, chosen by the
''' active MDI child's name; OK closes it.
''' </summary>
Public Class frmAnalysis

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmAnalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before the Analyse call below, so CT.frmAnalysis already refers to this form while
        ' Analyse runs.
        CT.frmAnalysis = Me

        ' An active child with any other name runs no analysis.
        Select Case CT.frmContainer.ActiveMdiChild.Name
            Case "frm301"
                CT.frm301.Analyse()
            Case "frm501"
                CT.frm501.Analyse()
        End Select

    End Sub

    Private Sub Label1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label1.Paint, Label2.Paint, Label3.Paint, lblFinishes.Paint, lblAverageFinish.Paint, lblTopGames.Paint, Label18.Paint, Label19.Paint, Label20.Paint, Label9.Paint, Label14.Paint, Label15.Paint, Label16.Paint, Label17.Paint, Label8.Paint, Label7.Paint, Label4.Paint, Label5.Paint, Label5.Paint, Label6.Paint, Label6.Paint, lblAverageGames.Paint, lblF40.Paint, lblF80.Paint, lblF60.Paint, Label13.Paint, lblF120.Paint, lblF160.Paint, lblF140.Paint, lblF100.Paint, lblF170.Paint
        ' Every label wired to this handler gets a solid border in this fixed colour around its
        ' client rectangle.
        Dim myColor As Color = Color.FromArgb(127, 157, 185)
        Dim myLabel As Control = CType(sender, Control)
        ControlPaint.DrawBorder(e.Graphics, myLabel.ClientRectangle, myColor, ButtonBorderStyle.Solid)
    End Sub
End Class
