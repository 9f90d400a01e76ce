''' <summary>
''' Asks how many darts the last round of a finished game took (1 to 3; a caller may lower the
''' minimum). The callers read nmDarts.Value after ShowDialog returns OK and may set the caption and
''' GroupBox2's text first. Closing the window instead of pressing OK gives Cancel.
''' </summary>
Public Class frmThrows
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label08 As System.Windows.Forms.Label
    ''' <summary>
    ''' Starts at 3, and because it is read-only it changes only through its up/down buttons, never
    ''' by typing.
    ''' </summary>
    Friend WithEvents nmDarts As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOK As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label08 = New System.Windows.Forms.Label
        Me.nmDarts = New System.Windows.Forms.NumericUpDown
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        CType(Me.nmDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label08)
        Me.GroupBox2.Controls.Add(Me.nmDarts)
        Me.GroupBox2.Controls.Add(Me.btnOK)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(0, 70, 213)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(234, 130)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Update your average"
        '
        'Label08
        '
        Me.Label08.ForeColor = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.Label08.Location = New System.Drawing.Point(5, 22)
        Me.Label08.Name = "Label08"
        Me.Label08.Size = New System.Drawing.Size(225, 56)
        Me.Label08.TabIndex = 2
        Me.Label08.Text = "How many darts did you use in your last throw? Please, fill that in below."
        Me.Label08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nmDarts
        '
        Me.nmDarts.BackColor = System.Drawing.SystemColors.Window
        Me.nmDarts.ForeColor = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.nmDarts.Location = New System.Drawing.Point(53, 92)
        Me.nmDarts.Maximum = New Decimal(3)
        Me.nmDarts.Minimum = New Decimal(1)
        Me.nmDarts.Name = "nmDarts"
        Me.nmDarts.ReadOnly = True
        Me.nmDarts.Size = New System.Drawing.Size(66, 20)
        Me.nmDarts.TabIndex = 0
        Me.nmDarts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nmDarts.Value = New Decimal(3)
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.ForeColor = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.btnOK.Location = New System.Drawing.Point(137, 91)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        '
        'frmThrows
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(249, 249, 249)
        Me.ClientSize = New System.Drawing.Size(250, 146)
        Me.Controls.Add(Me.GroupBox2)
        Me.ForeColor = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmThrows"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Last Throw"
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.nmDarts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
