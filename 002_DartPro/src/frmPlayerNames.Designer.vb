<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlayerNames
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label01 As System.Windows.Forms.Label
    Friend WithEvents Label02 As System.Windows.Forms.Label
    Friend WithEvents txtPlayer1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayer2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbPlayer1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbPlayer2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label03 As System.Windows.Forms.Label
    Friend WithEvents cboSets As System.Windows.Forms.ComboBox
    Friend WithEvents Label04 As System.Windows.Forms.Label
    Friend WithEvents cboLegs As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Built by hand; no resources are used.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim clrText As System.Drawing.Color = System.Drawing.Color.FromArgb(44, 66, 100)
        Dim clrGroup As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 70, 213)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label01 = New System.Windows.Forms.Label
        Me.Label02 = New System.Windows.Forms.Label
        Me.txtPlayer1 = New System.Windows.Forms.TextBox
        Me.txtPlayer2 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbPlayer1 = New System.Windows.Forms.RadioButton
        Me.rbPlayer2 = New System.Windows.Forms.RadioButton
        Me.Label03 = New System.Windows.Forms.Label
        Me.cboSets = New System.Windows.Forms.ComboBox
        Me.Label04 = New System.Windows.Forms.Label
        Me.cboLegs = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label01)
        Me.GroupBox1.Controls.Add(Me.txtPlayer1)
        Me.GroupBox1.Controls.Add(Me.Label02)
        Me.GroupBox1.Controls.Add(Me.txtPlayer2)
        Me.GroupBox1.ForeColor = clrGroup
        Me.GroupBox1.Location = New System.Drawing.Point(14, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(290, 90)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "The names of the players"
        '
        'Label01
        '
        Me.Label01.ForeColor = clrText
        Me.Label01.Location = New System.Drawing.Point(8, 26)
        Me.Label01.Name = "Label01"
        Me.Label01.Size = New System.Drawing.Size(100, 20)
        Me.Label01.Text = "Player 1"
        Me.Label01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPlayer1
        '
        Me.txtPlayer1.Location = New System.Drawing.Point(136, 26)
        Me.txtPlayer1.MaxLength = 40
        Me.txtPlayer1.Name = "txtPlayer1"
        Me.txtPlayer1.Size = New System.Drawing.Size(140, 20)
        Me.txtPlayer1.TabIndex = 0
        '
        'Label02
        '
        Me.Label02.ForeColor = clrText
        Me.Label02.Location = New System.Drawing.Point(8, 56)
        Me.Label02.Name = "Label02"
        Me.Label02.Size = New System.Drawing.Size(100, 20)
        Me.Label02.Text = "Player 2"
        Me.Label02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPlayer2
        '
        Me.txtPlayer2.Location = New System.Drawing.Point(136, 56)
        Me.txtPlayer2.MaxLength = 40
        Me.txtPlayer2.Name = "txtPlayer2"
        Me.txtPlayer2.Size = New System.Drawing.Size(140, 20)
        Me.txtPlayer2.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbPlayer1)
        Me.GroupBox2.Controls.Add(Me.rbPlayer2)
        Me.GroupBox2.Controls.Add(Me.Label03)
        Me.GroupBox2.Controls.Add(Me.cboSets)
        Me.GroupBox2.Controls.Add(Me.Label04)
        Me.GroupBox2.Controls.Add(Me.cboLegs)
        Me.GroupBox2.ForeColor = clrGroup
        Me.GroupBox2.Location = New System.Drawing.Point(14, 110)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(290, 90)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Beginning player and match length"
        '
        'rbPlayer1
        '
        Me.rbPlayer1.Checked = True
        Me.rbPlayer1.ForeColor = clrText
        Me.rbPlayer1.Location = New System.Drawing.Point(8, 26)
        Me.rbPlayer1.Name = "rbPlayer1"
        Me.rbPlayer1.Size = New System.Drawing.Size(110, 20)
        Me.rbPlayer1.TabIndex = 0
        Me.rbPlayer1.TabStop = True
        Me.rbPlayer1.Text = "Player 1 begins"
        '
        'rbPlayer2
        '
        Me.rbPlayer2.ForeColor = clrText
        Me.rbPlayer2.Location = New System.Drawing.Point(8, 56)
        Me.rbPlayer2.Name = "rbPlayer2"
        Me.rbPlayer2.Size = New System.Drawing.Size(110, 20)
        Me.rbPlayer2.TabIndex = 1
        Me.rbPlayer2.Text = "Player 2 begins"
        '
        'Label03
        '
        Me.Label03.ForeColor = clrText
        Me.Label03.Location = New System.Drawing.Point(130, 26)
        Me.Label03.Name = "Label03"
        Me.Label03.Size = New System.Drawing.Size(90, 20)
        Me.Label03.Text = "Best of sets:"
        Me.Label03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSets
        '
        Me.cboSets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSets.ForeColor = clrText
        Me.cboSets.Items.AddRange(New Object() {"1", "3", "5", "7", "9", "11", "13"})
        Me.cboSets.Location = New System.Drawing.Point(224, 26)
        Me.cboSets.Name = "cboSets"
        Me.cboSets.Size = New System.Drawing.Size(52, 21)
        Me.cboSets.TabIndex = 2
        '
        'Label04
        '
        Me.Label04.ForeColor = clrText
        Me.Label04.Location = New System.Drawing.Point(130, 56)
        Me.Label04.Name = "Label04"
        Me.Label04.Size = New System.Drawing.Size(90, 20)
        Me.Label04.Text = "Best of legs:"
        Me.Label04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboLegs
        '
        Me.cboLegs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLegs.ForeColor = clrText
        Me.cboLegs.Items.AddRange(New Object() {"1", "3", "5", "7", "9", "11", "13", "15"})
        Me.cboLegs.Location = New System.Drawing.Point(224, 56)
        Me.cboLegs.Name = "cboLegs"
        Me.cboLegs.Size = New System.Drawing.Size(52, 21)
        Me.cboLegs.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(148, 210)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(229, 210)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmPlayerNames
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(249, 249, 249)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(316, 243)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPlayerNames"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Players configuration"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
