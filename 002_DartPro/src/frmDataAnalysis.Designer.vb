Partial Class frmDataAnalysis
    Inherits System.Windows.Forms.Form
    Friend WithEvents Chart As SoftwareFX.ChartFX.Lite.Chart
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents dtpBeginDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboSpan As System.Windows.Forms.ComboBox
    Friend WithEvents lblBeginDate As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents chkS60 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG60 As System.Windows.Forms.CheckBox
    Friend WithEvents chk100 As System.Windows.Forms.CheckBox
    Friend WithEvents chk140 As System.Windows.Forms.CheckBox
    Friend WithEvents chk180 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnExit As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDataAnalysis))
        Me.Chart = New SoftwareFX.ChartFX.Lite.Chart
        Me.btnGo = New System.Windows.Forms.Button
        Me.cboSpan = New System.Windows.Forms.ComboBox
        Me.dtpBeginDate = New System.Windows.Forms.DateTimePicker
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.lblBeginDate = New System.Windows.Forms.Label
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.chkS60 = New System.Windows.Forms.CheckBox
        Me.chkG60 = New System.Windows.Forms.CheckBox
        Me.chk100 = New System.Windows.Forms.CheckBox
        Me.chk140 = New System.Windows.Forms.CheckBox
        Me.chk180 = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Chart
        '
        Me.Chart.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.Chart.AxisY.ForceZero = False
        Me.Chart.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.Chart.Border = False
        Me.Chart.BorderColor = System.Drawing.Color.Blue
        Me.Chart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart.Location = New System.Drawing.Point(0, 64)
        Me.Chart.Name = "Chart"
        Me.Chart.Size = New System.Drawing.Size(782, 448)
        Me.Chart.TabIndex = 0
        '
        'btnGo
        '
        Me.btnGo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGo.Location = New System.Drawing.Point(545, 32)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(70, 21)
        Me.btnGo.TabIndex = 1
        Me.btnGo.Text = "Go"
        '
        'cboSpan
        '
        Me.cboSpan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpan.Items.AddRange(New Object() {"Average Per Month", "Average Per Game", "Darts Per Game", "Throws In Categories"})
        Me.cboSpan.Location = New System.Drawing.Point(418, 32)
        Me.cboSpan.Name = "cboSpan"
        Me.cboSpan.Size = New System.Drawing.Size(122, 21)
        Me.cboSpan.TabIndex = 2
        '
        'dtpBeginDate
        '
        Me.dtpBeginDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpBeginDate.Location = New System.Drawing.Point(8, 32)
        Me.dtpBeginDate.MinDate = New Date(2002, 2, 1, 0, 0, 0, 0)
        Me.dtpBeginDate.Name = "dtpBeginDate"
        Me.dtpBeginDate.TabIndex = 4
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.Location = New System.Drawing.Point(213, 32)
        Me.dtpEndDate.MinDate = New Date(2002, 2, 1, 0, 0, 0, 0)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.TabIndex = 4
        '
        'lblBeginDate
        '
        Me.lblBeginDate.Location = New System.Drawing.Point(8, 8)
        Me.lblBeginDate.Name = "lblBeginDate"
        Me.lblBeginDate.Size = New System.Drawing.Size(201, 20)
        Me.lblBeginDate.TabIndex = 5
        Me.lblBeginDate.Text = "Begin Date"
        Me.lblBeginDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEndDate
        '
        Me.lblEndDate.Location = New System.Drawing.Point(213, 8)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(201, 20)
        Me.lblEndDate.TabIndex = 6
        Me.lblEndDate.Text = "End Date"
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(418, 8)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(122, 21)
        Me.lblType.TabIndex = 7
        Me.lblType.Text = "Based on:"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkS60
        '
        Me.chkS60.Checked = True
        Me.chkS60.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkS60.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkS60.Location = New System.Drawing.Point(284, 68)
        Me.chkS60.Name = "chkS60"
        Me.chkS60.Size = New System.Drawing.Size(40, 24)
        Me.chkS60.TabIndex = 8
        Me.chkS60.Text = "<60"
        Me.ToolTip1.SetToolTip(Me.chkS60, "Toggle View Throws -60")
        '
        'chkG60
        '
        Me.chkG60.Checked = True
        Me.chkG60.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkG60.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkG60.Location = New System.Drawing.Point(330, 68)
        Me.chkG60.Name = "chkG60"
        Me.chkG60.Size = New System.Drawing.Size(40, 24)
        Me.chkG60.TabIndex = 9
        Me.chkG60.Text = ">60"
        Me.ToolTip1.SetToolTip(Me.chkG60, "Toggle View Throws 60+")
        '
        'chk100
        '
        Me.chk100.Checked = True
        Me.chk100.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk100.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chk100.Location = New System.Drawing.Point(376, 68)
        Me.chk100.Name = "chk100"
        Me.chk100.Size = New System.Drawing.Size(46, 24)
        Me.chk100.TabIndex = 9
        Me.chk100.Text = ">100"
        Me.ToolTip1.SetToolTip(Me.chk100, "Toggle View Throws 100+")
        '
        'chk140
        '
        Me.chk140.Checked = True
        Me.chk140.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk140.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chk140.Location = New System.Drawing.Point(428, 68)
        Me.chk140.Name = "chk140"
        Me.chk140.Size = New System.Drawing.Size(46, 24)
        Me.chk140.TabIndex = 9
        Me.chk140.Text = ">140"
        Me.ToolTip1.SetToolTip(Me.chk140, "Toggle View Throws 140+")
        '
        'chk180
        '
        Me.chk180.Checked = True
        Me.chk180.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk180.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chk180.Location = New System.Drawing.Point(480, 68)
        Me.chk180.Name = "chk180"
        Me.chk180.Size = New System.Drawing.Size(38, 24)
        Me.chk180.TabIndex = 9
        Me.chk180.Text = "180"
        Me.ToolTip1.SetToolTip(Me.chk180, "Toggle View Throws 180")
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExit.Location = New System.Drawing.Point(620, 32)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(70, 21)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "E&xit"
        '
        'frmDataAnalysis
        '
        Me.AcceptButton = Me.btnGo
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.ClientSize = New System.Drawing.Size(782, 512)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.chk180)
        Me.Controls.Add(Me.chkG60)
        Me.Controls.Add(Me.chkS60)
        Me.Controls.Add(Me.chk100)
        Me.Controls.Add(Me.chk140)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.lblBeginDate)
        Me.Controls.Add(Me.dtpBeginDate)
        Me.Controls.Add(Me.cboSpan)
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.Chart)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmDataAnalysis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Charts"
        Me.ResumeLayout(False)

    End Sub

End Class
