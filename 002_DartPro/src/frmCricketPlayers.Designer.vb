Partial Public Class frmCricketPlayers
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Label03 As System.Windows.Forms.Label
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label01 As System.Windows.Forms.Label
    Friend WithEvents txtPlayer2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayer1 As System.Windows.Forms.TextBox
    Friend WithEvents Label02 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboLegs As System.Windows.Forms.ComboBox
    Friend WithEvents rbPlayer1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbPlayer2 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCricketPlayers))
        Me.cboLegs = New System.Windows.Forms.ComboBox
        Me.Label03 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label01 = New System.Windows.Forms.Label
        Me.txtPlayer2 = New System.Windows.Forms.TextBox
        Me.txtPlayer1 = New System.Windows.Forms.TextBox
        Me.Label02 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbPlayer1 = New System.Windows.Forms.RadioButton
        Me.rbPlayer2 = New System.Windows.Forms.RadioButton
        Me.lbl1 = New System.Windows.Forms.Label
        Me.lbl2 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboLegs
        '
        Me.cboLegs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLegs.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.cboLegs.Items.AddRange(New Object() {"1", "3", "5", "7", "9", "11", "13", "15"})
        Me.cboLegs.Location = New System.Drawing.Point(224, 58)
        Me.cboLegs.Name = "cboLegs"
        Me.cboLegs.Size = New System.Drawing.Size(52, 21)
        Me.cboLegs.TabIndex = 39
        '
        'Label03
        '
        Me.Label03.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label03.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label03.Location = New System.Drawing.Point(144, 58)
        Me.Label03.Name = "Label03"
        Me.Label03.Size = New System.Drawing.Size(74, 22)
        Me.Label03.TabIndex = 38
        Me.Label03.Text = "Best of:"
        Me.Label03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(250, Byte), CType(251, Byte), CType(251, Byte))
        Me.GroupBox1.Controls.Add(Me.Label01)
        Me.GroupBox1.Controls.Add(Me.txtPlayer2)
        Me.GroupBox1.Controls.Add(Me.txtPlayer1)
        Me.GroupBox1.Controls.Add(Me.Label02)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(70, Byte), CType(213, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(14, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(290, 104)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "The names of the players"
        '
        'Label01
        '
        Me.Label01.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label01.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label01.Location = New System.Drawing.Point(7, 33)
        Me.Label01.Name = "Label01"
        Me.Label01.Size = New System.Drawing.Size(101, 21)
        Me.Label01.TabIndex = 38
        Me.Label01.Text = "Player 1"
        Me.Label01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPlayer2
        '
        Me.txtPlayer2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtPlayer2.Location = New System.Drawing.Point(136, 65)
        Me.txtPlayer2.MaxLength = 40
        Me.txtPlayer2.Name = "txtPlayer2"
        Me.txtPlayer2.Size = New System.Drawing.Size(130, 20)
        Me.txtPlayer2.TabIndex = 2
        Me.txtPlayer2.Text = ""
        '
        'txtPlayer1
        '
        Me.txtPlayer1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtPlayer1.Location = New System.Drawing.Point(136, 33)
        Me.txtPlayer1.MaxLength = 40
        Me.txtPlayer1.Name = "txtPlayer1"
        Me.txtPlayer1.Size = New System.Drawing.Size(130, 20)
        Me.txtPlayer1.TabIndex = 0
        Me.txtPlayer1.Tag = ""
        Me.txtPlayer1.Text = ""
        '
        'Label02
        '
        Me.Label02.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label02.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label02.Location = New System.Drawing.Point(7, 65)
        Me.Label02.Name = "Label02"
        Me.Label02.Size = New System.Drawing.Size(101, 21)
        Me.Label02.TabIndex = 38
        Me.Label02.Text = "Player 2"
        Me.Label02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(250, Byte), CType(250, Byte), CType(249, Byte))
        Me.GroupBox2.Controls.Add(Me.Label03)
        Me.GroupBox2.Controls.Add(Me.cboLegs)
        Me.GroupBox2.Controls.Add(Me.rbPlayer1)
        Me.GroupBox2.Controls.Add(Me.rbPlayer2)
        Me.GroupBox2.Controls.Add(Me.lbl1)
        Me.GroupBox2.Controls.Add(Me.lbl2)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(70, Byte), CType(213, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(14, 133)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(290, 104)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Check beginning player and best of legs"
        '
        'rbPlayer1
        '
        Me.rbPlayer1.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(247, Byte))
        Me.rbPlayer1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbPlayer1.Checked = True
        Me.rbPlayer1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbPlayer1.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.rbPlayer1.Location = New System.Drawing.Point(8, 27)
        Me.rbPlayer1.Name = "rbPlayer1"
        Me.rbPlayer1.Size = New System.Drawing.Size(82, 19)
        Me.rbPlayer1.TabIndex = 2
        Me.rbPlayer1.TabStop = True
        Me.rbPlayer1.Text = "Player 1"
        Me.rbPlayer1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbPlayer2
        '
        Me.rbPlayer2.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(247, Byte))
        Me.rbPlayer2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbPlayer2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbPlayer2.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.rbPlayer2.Location = New System.Drawing.Point(8, 59)
        Me.rbPlayer2.Name = "rbPlayer2"
        Me.rbPlayer2.Size = New System.Drawing.Size(82, 19)
        Me.rbPlayer2.TabIndex = 2
        Me.rbPlayer2.Text = "Player 2"
        Me.rbPlayer2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl1
        '
        Me.lbl1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl1.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lbl1.Location = New System.Drawing.Point(7, 26)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(92, 22)
        Me.lbl1.TabIndex = 40
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl2
        '
        Me.lbl2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbl2.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lbl2.Location = New System.Drawing.Point(7, 58)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(94, 22)
        Me.lbl2.TabIndex = 41
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(148, 243)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(229, 243)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'frmCricketPlayers
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(316, 273)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCricketPlayers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Players configuration"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
