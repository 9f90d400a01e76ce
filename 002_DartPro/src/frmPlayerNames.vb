Imports DartPro.Org.Mentalis.Files

''' <summary>
''' Asks frm1on1's two names, the match length (best of sets, best of legs in each set) and who
''' begins the first set. OK puts the answers in strPlayer1L, strPlayer2L, intSetsL, intLegsL and
''' strWhoBeginsSetL ("Player1" or "Player2") and keeps them in the [1on1] section for next time;
''' blOKCancelLocal tells the caller whether OK was chosen.
''' </summary>
Partial Public Class frmPlayerNames
    Inherits System.Windows.Forms.Form

    Public strAppPath As String = System.IO.Path.GetDirectoryName(Me.GetType().Assembly.Location)
    Public ini As New IniReader(strAppPath & "\DartPro.ini")

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmPlayerNames_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CT.frmPlayerNames = Me
        ' Saved names enable OK through TextChanged. A stored length that is not in a list falls
        ' back to its first item.
        txtPlayer1.Text = ini.ReadString("1on1", "Player1", "")
        txtPlayer2.Text = ini.ReadString("1on1", "Player2", "")
        cboSets.SelectedIndex = Math.Max(0, cboSets.Items.IndexOf(ini.ReadInteger("1on1", "Sets", 1).ToString))
        cboLegs.SelectedIndex = Math.Max(0, cboLegs.Items.IndexOf(ini.ReadInteger("1on1", "Legs", 3).ToString))
    End Sub

    ''' <summary>
    ''' btnOK's DialogResult closes the dialog after this runs. Cancel changes no global.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        strPlayer1L = txtPlayer1.Text
        strPlayer2L = txtPlayer2.Text
        intSetsL = Integer.Parse(cboSets.Text)
        intLegsL = Integer.Parse(cboLegs.Text)
        If rbPlayer1.Checked Then
            strWhoBeginsSetL = "Player1"
        Else
            strWhoBeginsSetL = "Player2"
        End If
        ini.Write("1on1", "Player1", txtPlayer1.Text)
        ini.Write("1on1", "Player2", txtPlayer2.Text)
        ini.Write("1on1", "Sets", intSetsL)
        ini.Write("1on1", "Legs", intLegsL)
    End Sub

    Private Sub frmPlayerNames_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        blOKCancelLocal = (Me.DialogResult = DialogResult.OK)
    End Sub

    ''' <summary>
    ''' OK is enabled only while both names are filled in.
    ''' </summary>
    Private Sub txtPlayer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlayer1.TextChanged, txtPlayer2.TextChanged
        btnOK.Enabled = txtPlayer1.Text.Length > 0 And txtPlayer2.Text.Length > 0
    End Sub

End Class
