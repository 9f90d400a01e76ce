<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmUit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtDateUit As System.Windows.Forms.TextBox
    Friend WithEvents txt100Uit As System.Windows.Forms.TextBox
    Friend WithEvents txt3DartUit As System.Windows.Forms.TextBox
    Friend WithEvents txtTimeUit As System.Windows.Forms.TextBox
    Friend WithEvents txt1DartUit As System.Windows.Forms.TextBox
    Friend WithEvents txt140Uit As System.Windows.Forms.TextBox
    Friend WithEvents txt180Uit As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents nmDarts As System.Windows.Forms.NumericUpDown
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label01 As System.Windows.Forms.Label
    Friend WithEvents Label02 As System.Windows.Forms.Label
    Friend WithEvents Label03 As System.Windows.Forms.Label
    Friend WithEvents Label04 As System.Windows.Forms.Label
    Friend WithEvents Label05 As System.Windows.Forms.Label
    Friend WithEvents Label06 As System.Windows.Forms.Label
    Friend WithEvents Label07 As System.Windows.Forms.Label
    Friend WithEvents Label08 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUit))
        Me.txt100Uit = New System.Windows.Forms.TextBox
        Me.txt3DartUit = New System.Windows.Forms.TextBox
        Me.txtDateUit = New System.Windows.Forms.TextBox
        Me.txtTimeUit = New System.Windows.Forms.TextBox
        Me.txt1DartUit = New System.Windows.Forms.TextBox
        Me.txt140Uit = New System.Windows.Forms.TextBox
        Me.txt180Uit = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label01 = New System.Windows.Forms.Label
        Me.Label02 = New System.Windows.Forms.Label
        Me.Label03 = New System.Windows.Forms.Label
        Me.Label04 = New System.Windows.Forms.Label
        Me.Label05 = New System.Windows.Forms.Label
        Me.Label06 = New System.Windows.Forms.Label
        Me.Label07 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.nmDarts = New System.Windows.Forms.NumericUpDown
        Me.Label08 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nmDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt100Uit
        '
        Me.txt100Uit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt100Uit.AutoSize = False
        Me.txt100Uit.BackColor = System.Drawing.SystemColors.Window
        Me.txt100Uit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt100Uit.Location = New System.Drawing.Point(112, 136)
        Me.txt100Uit.Name = "txt100Uit"
        Me.txt100Uit.ReadOnly = True
        Me.txt100Uit.Size = New System.Drawing.Size(34, 20)
        Me.txt100Uit.TabIndex = 7
        Me.txt100Uit.TabStop = False
        Me.txt100Uit.Text = ""
        Me.txt100Uit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt100Uit.WordWrap = False
        '
        'txt3DartUit
        '
        Me.txt3DartUit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt3DartUit.BackColor = System.Drawing.SystemColors.Window
        Me.txt3DartUit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt3DartUit.Location = New System.Drawing.Point(112, 65)
        Me.txt3DartUit.Name = "txt3DartUit"
        Me.txt3DartUit.Size = New System.Drawing.Size(141, 20)
        Me.txt3DartUit.TabIndex = 4
        Me.txt3DartUit.TabStop = False
        Me.txt3DartUit.Text = ""
        '
        'txtDateUit
        '
        Me.txtDateUit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtDateUit.BackColor = System.Drawing.SystemColors.Window
        Me.txtDateUit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtDateUit.Location = New System.Drawing.Point(112, 17)
        Me.txtDateUit.Name = "txtDateUit"
        Me.txtDateUit.Size = New System.Drawing.Size(141, 20)
        Me.txtDateUit.TabIndex = 2
        Me.txtDateUit.TabStop = False
        Me.txtDateUit.Tag = ""
        Me.txtDateUit.Text = ""
        '
        'txtTimeUit
        '
        Me.txtTimeUit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtTimeUit.BackColor = System.Drawing.SystemColors.Window
        Me.txtTimeUit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtTimeUit.Location = New System.Drawing.Point(112, 41)
        Me.txtTimeUit.Name = "txtTimeUit"
        Me.txtTimeUit.Size = New System.Drawing.Size(141, 20)
        Me.txtTimeUit.TabIndex = 3
        Me.txtTimeUit.TabStop = False
        Me.txtTimeUit.Text = ""
        '
        'txt1DartUit
        '
        Me.txt1DartUit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt1DartUit.BackColor = System.Drawing.SystemColors.Window
        Me.txt1DartUit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt1DartUit.Location = New System.Drawing.Point(112, 89)
        Me.txt1DartUit.Name = "txt1DartUit"
        Me.txt1DartUit.Size = New System.Drawing.Size(141, 20)
        Me.txt1DartUit.TabIndex = 5
        Me.txt1DartUit.TabStop = False
        Me.txt1DartUit.Text = ""
        '
        'txt140Uit
        '
        Me.txt140Uit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt140Uit.AutoSize = False
        Me.txt140Uit.BackColor = System.Drawing.SystemColors.Window
        Me.txt140Uit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt140Uit.Location = New System.Drawing.Point(168, 136)
        Me.txt140Uit.Name = "txt140Uit"
        Me.txt140Uit.ReadOnly = True
        Me.txt140Uit.Size = New System.Drawing.Size(34, 20)
        Me.txt140Uit.TabIndex = 9
        Me.txt140Uit.TabStop = False
        Me.txt140Uit.Text = ""
        Me.txt140Uit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt140Uit.WordWrap = False
        '
        'txt180Uit
        '
        Me.txt180Uit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt180Uit.AutoSize = False
        Me.txt180Uit.BackColor = System.Drawing.SystemColors.Window
        Me.txt180Uit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txt180Uit.Location = New System.Drawing.Point(216, 136)
        Me.txt180Uit.Name = "txt180Uit"
        Me.txt180Uit.ReadOnly = True
        Me.txt180Uit.Size = New System.Drawing.Size(34, 20)
        Me.txt180Uit.TabIndex = 11
        Me.txt180Uit.TabStop = False
        Me.txt180Uit.Text = ""
        Me.txt180Uit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt180Uit.WordWrap = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnOK.Location = New System.Drawing.Point(137, 131)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt100Uit)
        Me.GroupBox1.Controls.Add(Me.txt180Uit)
        Me.GroupBox1.Controls.Add(Me.txtTimeUit)
        Me.GroupBox1.Controls.Add(Me.txt1DartUit)
        Me.GroupBox1.Controls.Add(Me.txt140Uit)
        Me.GroupBox1.Controls.Add(Me.txt3DartUit)
        Me.GroupBox1.Controls.Add(Me.txtDateUit)
        Me.GroupBox1.Controls.Add(Me.Label01)
        Me.GroupBox1.Controls.Add(Me.Label02)
        Me.GroupBox1.Controls.Add(Me.Label03)
        Me.GroupBox1.Controls.Add(Me.Label04)
        Me.GroupBox1.Controls.Add(Me.Label05)
        Me.GroupBox1.Controls.Add(Me.Label06)
        Me.GroupBox1.Controls.Add(Me.Label07)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 196)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 163)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Statistics"
        '
        'Label01
        '
        Me.Label01.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label01.Location = New System.Drawing.Point(8, 17)
        Me.Label01.Name = "Label01"
        Me.Label01.Size = New System.Drawing.Size(101, 21)
        Me.Label01.TabIndex = 42
        Me.Label01.Text = "Date"
        Me.Label01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label02
        '
        Me.Label02.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label02.Location = New System.Drawing.Point(8, 41)
        Me.Label02.Name = "Label02"
        Me.Label02.Size = New System.Drawing.Size(101, 21)
        Me.Label02.TabIndex = 43
        Me.Label02.Text = "Time"
        Me.Label02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label03
        '
        Me.Label03.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label03.Location = New System.Drawing.Point(8, 65)
        Me.Label03.Name = "Label03"
        Me.Label03.Size = New System.Drawing.Size(101, 21)
        Me.Label03.TabIndex = 44
        Me.Label03.Text = "3 Dart Average"
        Me.Label03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label04
        '
        Me.Label04.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label04.Location = New System.Drawing.Point(8, 89)
        Me.Label04.Name = "Label04"
        Me.Label04.Size = New System.Drawing.Size(101, 21)
        Me.Label04.TabIndex = 41
        Me.Label04.Text = "1 Dart Average"
        Me.Label04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label05
        '
        Me.Label05.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label05.Location = New System.Drawing.Point(112, 114)
        Me.Label05.Name = "Label05"
        Me.Label05.Size = New System.Drawing.Size(35, 18)
        Me.Label05.TabIndex = 38
        Me.Label05.Text = "100+"
        Me.Label05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label06
        '
        Me.Label06.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label06.Location = New System.Drawing.Point(168, 114)
        Me.Label06.Name = "Label06"
        Me.Label06.Size = New System.Drawing.Size(35, 18)
        Me.Label06.TabIndex = 39
        Me.Label06.Text = "140+"
        Me.Label06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label07
        '
        Me.Label07.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label07.Location = New System.Drawing.Point(216, 114)
        Me.Label07.Name = "Label07"
        Me.Label07.Size = New System.Drawing.Size(35, 18)
        Me.Label07.TabIndex = 40
        Me.Label07.Text = "180"
        Me.Label07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.nmDarts)
        Me.GroupBox2.Controls.Add(Me.btnOK)
        Me.GroupBox2.Controls.Add(Me.Label08)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(288, 196)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(234, 163)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Update your average"
        '
        'nmDarts
        '
        Me.nmDarts.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nmDarts.BackColor = System.Drawing.SystemColors.Window
        Me.nmDarts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nmDarts.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmDarts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.nmDarts.InterceptArrowKeys = False
        Me.nmDarts.Location = New System.Drawing.Point(53, 131)
        Me.nmDarts.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nmDarts.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmDarts.Name = "nmDarts"
        Me.nmDarts.ReadOnly = True
        Me.nmDarts.Size = New System.Drawing.Size(66, 23)
        Me.nmDarts.TabIndex = 1
        Me.nmDarts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nmDarts.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label08
        '
        Me.Label08.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label08.Location = New System.Drawing.Point(5, 28)
        Me.Label08.Name = "Label08"
        Me.Label08.Size = New System.Drawing.Size(225, 70)
        Me.Label08.TabIndex = 42
        Me.Label08.Text = "For an accurate average, DartPro needs to know how many darts you used in your la" & _
            "st throw. Please, fill that in below."
        Me.Label08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(201, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(130, 165)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'frmUit
        '
        Me.AccessibleName = ""
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(533, 370)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(535, 372)
        Me.Name = "frmUit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Game Stats"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.nmDarts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
