' Lets the user enter two player names and a number of legs for a cricket game, and keeps them in
' the "CricketL" section of DartPro.ini next to the executable. Load fills the fields from the
' file, the text-change handler enables OK only while both names are filled, and OK writes all
' three values back. The paint handlers draw a vertical gradient behind the form and a one-pixel
' solid border around five labels.
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D


Partial Public Class frmCricketPlayers
    Inherits System.Windows.Forms.Form

    Public strAppPath As String = System.IO.Path.GetDirectoryName(Me.GetType().Assembly.Location)

    ''' <summary>
    ''' Field initializers run in declaration order, so strAppPath is already set when this path is
    ''' built.
    ''' </summary>
    Public ini As New Org.Mentalis.Files.IniReader(strAppPath & "\DartPro.ini")

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmCricketPlayers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPlayer1.Text = ini.ReadString("CricketL", "Player1", "")
        txtPlayer2.Text = ini.ReadString("CricketL", "Player2", "")
        ' If the key is missing the combo shows 3. The integer read is converted to text for
        ' display.
        cboLegs.Text = ini.ReadInteger("CricketL", "Legs", 3)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The combo's text is written as it stands and read back as an integer on the next load.
        ini.Write("CricketL", "Legs", cboLegs.Text)
        ini.Write("CricketL", "Player1", txtPlayer1.Text)
        ini.Write("CricketL", "Player2", txtPlayer2.Text)

    End Sub

    Private Sub txtPlayer1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlayer1.TextChanged, txtPlayer2.TextChanged
        ' Both text boxes share this handler. For example, "Ann" with an empty second name leaves
        ' OK disabled.
        btnOK.Enabled = txtPlayer1.Text.Length > 0 And txtPlayer2.Text.Length > 0

    End Sub

    Private Sub Label01_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label01.Paint
        Dim frmRectangle As New Rectangle(0, 0, Label01.Width - 1, Label01.Height - 1)
        Dim myRectangle As Rectangle = frmRectangle
        ' The same border colour is used by each label paint handler below.
        ControlPaint.DrawBorder(e.Graphics, myRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub Label02_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label02.Paint
        Dim frmRectangle As New Rectangle(0, 0, Label02.Width - 1, Label02.Height - 1)
        Dim myRectangle As Rectangle = frmRectangle
        ControlPaint.DrawBorder(e.Graphics, myRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub Label03_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label03.Paint
        Dim frmRectangle As New Rectangle(0, 0, Label03.Width - 1, Label03.Height - 1)
        Dim myRectangle As Rectangle = frmRectangle
        ControlPaint.DrawBorder(e.Graphics, myRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub frmCricketPlayers_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The Using block disposes of the brush once each paint pass ends.
        Using brush As New LinearGradientBrush(Me.ClientRectangle, Color.FromArgb(251, 251, 253), Color.FromArgb(248, 247, 244), LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(brush, Me.ClientRectangle)
        End Using
    End Sub

    Private Sub lbl1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lbl1.Paint
        Dim frmRectangle As New Rectangle(0, 0, lbl1.Width - 1, lbl1.Height - 1)
        Dim myRectangle As Rectangle = frmRectangle
        ControlPaint.DrawBorder(e.Graphics, myRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub


    Private Sub lbl2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lbl2.Paint
        Dim frmRectangle As New Rectangle(0, 0, lbl2.Width - 1, lbl2.Height - 1)
        Dim myRectangle As Rectangle = frmRectangle
        ControlPaint.DrawBorder(e.Graphics, myRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

End Class
