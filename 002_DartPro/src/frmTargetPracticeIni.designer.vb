<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTargetPracticeIni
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

    Friend WithEvents picBull As System.Windows.Forms.PictureBox
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblSetup As System.Windows.Forms.Label
    Friend WithEvents lblTargetToPractice As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbMPR As System.Windows.Forms.RadioButton
    Friend WithEvents rbPercentage As System.Windows.Forms.RadioButton
    Friend WithEvents chkWhole As System.Windows.Forms.CheckBox
    Friend WithEvents chkDivide As System.Windows.Forms.CheckBox
    Friend WithEvents lblSquare As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTargetPracticeIni))
        Me.picBull = New System.Windows.Forms.PictureBox
        Me.lblTarget = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblSetup = New System.Windows.Forms.Label
        Me.lblTargetToPractice = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkWhole = New System.Windows.Forms.CheckBox
        Me.rbMPR = New System.Windows.Forms.RadioButton
        Me.rbPercentage = New System.Windows.Forms.RadioButton
        Me.chkDivide = New System.Windows.Forms.CheckBox
        Me.lblSquare = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picBull
        '
        Me.picBull.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.picBull.Cursor = System.Windows.Forms.Cursors.Default
        Me.picBull.Location = New System.Drawing.Point(10, 10)
        Me.picBull.Name = "picBull"
        Me.picBull.Size = New System.Drawing.Size(460, 460)
        Me.picBull.TabIndex = 1
        Me.picBull.TabStop = False
        '
        'lblTarget
        '
        Me.lblTarget.Font = New System.Drawing.Font("Times New Roman", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTarget.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblTarget.Location = New System.Drawing.Point(480, 400)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(264, 39)
        Me.lblTarget.TabIndex = 2
        Me.lblTarget.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(669, 447)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(584, 447)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'lblSetup
        '
        Me.lblSetup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblSetup.Location = New System.Drawing.Point(492, 17)
        Me.lblSetup.Name = "lblSetup"
        Me.lblSetup.Size = New System.Drawing.Size(254, 168)
        Me.lblSetup.TabIndex = 6
        '
        'lblTargetToPractice
        '
        Me.lblTargetToPractice.Location = New System.Drawing.Point(480, 369)
        Me.lblTargetToPractice.Name = "lblTargetToPractice"
        Me.lblTargetToPractice.Size = New System.Drawing.Size(264, 23)
        Me.lblTargetToPractice.TabIndex = 7
        Me.lblTargetToPractice.Text = "Target To Practice"
        Me.lblTargetToPractice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkWhole)
        Me.GroupBox1.Controls.Add(Me.rbMPR)
        Me.GroupBox1.Controls.Add(Me.rbPercentage)
        Me.GroupBox1.Controls.Add(Me.chkDivide)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(483, 197)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 164)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Choose Your Game Type"
        '
        'chkWhole
        '
        Me.chkWhole.Checked = True
        Me.chkWhole.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWhole.Enabled = False
        Me.chkWhole.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWhole.Location = New System.Drawing.Point(61, 94)
        Me.chkWhole.Name = "chkWhole"
        Me.chkWhole.Size = New System.Drawing.Size(187, 24)
        Me.chkWhole.TabIndex = 4
        Me.chkWhole.Text = "Treat selection as whole number"
        '
        'rbMPR
        '
        Me.rbMPR.Checked = True
        Me.rbMPR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbMPR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.rbMPR.Location = New System.Drawing.Point(30, 18)
        Me.rbMPR.Name = "rbMPR"
        Me.rbMPR.Size = New System.Drawing.Size(204, 24)
        Me.rbMPR.TabIndex = 3
        Me.rbMPR.TabStop = True
        Me.rbMPR.Text = "MPR"
        '
        'rbPercentage
        '
        Me.rbPercentage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbPercentage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.rbPercentage.Location = New System.Drawing.Point(30, 57)
        Me.rbPercentage.Name = "rbPercentage"
        Me.rbPercentage.Size = New System.Drawing.Size(204, 24)
        Me.rbPercentage.TabIndex = 3
        Me.rbPercentage.Text = "Percentage"
        '
        'chkDivide
        '
        Me.chkDivide.Enabled = False
        Me.chkDivide.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDivide.Location = New System.Drawing.Point(61, 128)
        Me.chkDivide.Name = "chkDivide"
        Me.chkDivide.Size = New System.Drawing.Size(187, 24)
        Me.chkDivide.TabIndex = 4
        Me.chkDivide.Text = "Divide into distinct parts"
        '
        'lblSquare
        '
        Me.lblSquare.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblSquare.Location = New System.Drawing.Point(483, 10)
        Me.lblSquare.Name = "lblSquare"
        Me.lblSquare.Size = New System.Drawing.Size(264, 179)
        Me.lblSquare.TabIndex = 6
        '
        'frmTargetPracticeIni
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(756, 481)
        Me.Controls.Add(Me.lblSetup)
        Me.Controls.Add(Me.lblTargetToPractice)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblTarget)
        Me.Controls.Add(Me.picBull)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblSquare)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTargetPracticeIni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pick Your Target"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
