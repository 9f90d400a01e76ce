' Stand-in for Bull.exe, the separate "Random Practice" program that DartPro starts from its
' own folder (Games menu and toolbar). That program is not part of this source: this window only
' says what it stands in for.
Public Class frmBull
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.lblInfo = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 12)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(336, 72)
        Me.lblInfo.Text = "Random Practice" & vbCrLf & vbCrLf & _
            "This window stands in for Bull.exe, the separate Random Practice program " & _
            "that DartPro starts. That program is not part of this source."
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(273, 92)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.Text = "Close"
        '
        'frmBull
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(360, 127)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmBull"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Random Practice"
        Me.ResumeLayout(False)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    <STAThread()> Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New frmBull)
    End Sub
End Class
