Partial Class frmPracticeChartIni
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents chkMPR As System.Windows.Forms.CheckBox
    Friend WithEvents chkPerc As System.Windows.Forms.CheckBox
    Friend WithEvents cboNumbers As System.Windows.Forms.ComboBox
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents cboPart As System.Windows.Forms.ComboBox
    Friend WithEvents lblPart As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboSpan As System.Windows.Forms.ComboBox
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblText = New System.Windows.Forms.Label
        Me.chkMPR = New System.Windows.Forms.CheckBox
        Me.chkPerc = New System.Windows.Forms.CheckBox
        Me.cboNumbers = New System.Windows.Forms.ComboBox
        Me.lblNumber = New System.Windows.Forms.Label
        Me.cboPart = New System.Windows.Forms.ComboBox
        Me.lblPart = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblType = New System.Windows.Forms.Label
        Me.cboSpan = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblText.Location = New System.Drawing.Point(16, 16)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(394, 20)
        Me.lblText.TabIndex = 0
        Me.lblText.Text = "Before you can view a chart, please specify some details below"
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkMPR
        '
        Me.chkMPR.Checked = True
        Me.chkMPR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMPR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMPR.Location = New System.Drawing.Point(16, 56)
        Me.chkMPR.Name = "chkMPR"
        Me.chkMPR.TabIndex = 1
        Me.chkMPR.Text = "MPR"
        '
        'chkPerc
        '
        Me.chkPerc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPerc.Location = New System.Drawing.Point(16, 90)
        Me.chkPerc.Name = "chkPerc"
        Me.chkPerc.TabIndex = 1
        Me.chkPerc.Text = "Percentage"
        '
        'cboNumbers
        '
        Me.cboNumbers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNumbers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.cboNumbers.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "25"})
        Me.cboNumbers.Location = New System.Drawing.Point(128, 90)
        Me.cboNumbers.Name = "cboNumbers"
        Me.cboNumbers.Size = New System.Drawing.Size(78, 21)
        Me.cboNumbers.TabIndex = 42
        '
        'lblNumber
        '
        Me.lblNumber.Location = New System.Drawing.Point(128, 57)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(78, 21)
        Me.lblNumber.TabIndex = 43
        Me.lblNumber.Text = "Number"
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboPart
        '
        Me.cboPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.cboPart.Items.AddRange(New Object() {"Small Number", "Big Number", "Whole Number", "Double", "Triple"})
        Me.cboPart.Location = New System.Drawing.Point(214, 89)
        Me.cboPart.Name = "cboPart"
        Me.cboPart.Size = New System.Drawing.Size(78, 21)
        Me.cboPart.TabIndex = 42
        '
        'lblPart
        '
        Me.lblPart.Location = New System.Drawing.Point(214, 57)
        Me.lblPart.Name = "lblPart"
        Me.lblPart.Size = New System.Drawing.Size(78, 21)
        Me.lblPart.TabIndex = 43
        Me.lblPart.Text = "Part"
        Me.lblPart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(240, 134)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 44
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(335, 134)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 44
        Me.btnOK.Text = "OK"
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(300, 57)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(110, 21)
        Me.lblType.TabIndex = 46
        Me.lblType.Text = "Based on:"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSpan
        '
        Me.cboSpan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpan.Items.AddRange(New Object() {"MPR Per Game", "MPR Per Month", "Perc Per Game", "Perc Per Month"})
        Me.cboSpan.Location = New System.Drawing.Point(300, 90)
        Me.cboSpan.Name = "cboSpan"
        Me.cboSpan.Size = New System.Drawing.Size(110, 21)
        Me.cboSpan.TabIndex = 45
        '
        'frmPracticeChartIni
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 173)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.cboSpan)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.cboNumbers)
        Me.Controls.Add(Me.chkMPR)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.chkPerc)
        Me.Controls.Add(Me.cboPart)
        Me.Controls.Add(Me.lblPart)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPracticeChartIni"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pick Your Target To Chart"
        Me.ResumeLayout(False)

    End Sub

End Class
