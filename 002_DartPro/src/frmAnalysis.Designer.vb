<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnalysis
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents txt100 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt140 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt180 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lvFinishes As System.Windows.Forms.ListView
    Friend WithEvents chDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents chFinish As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblFinishes As System.Windows.Forms.Label
    Friend WithEvents lblAverageFinish As System.Windows.Forms.Label
    Friend WithEvents txtAverageFinish As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblTopGames As System.Windows.Forms.Label
    Friend WithEvents txt180Hist As System.Windows.Forms.TextBox
    Friend WithEvents txt140Hist As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt100Hist As System.Windows.Forms.TextBox
    Friend WithEvents txtS60PercHist As System.Windows.Forms.TextBox
    Friend WithEvents txtG100PercHist As System.Windows.Forms.TextBox
    Friend WithEvents txtG60PercHist As System.Windows.Forms.TextBox
    Friend WithEvents txtG140PercHist As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txt180PercHist As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAverageHist As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtGames As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFirstNineAverage As System.Windows.Forms.TextBox
    Friend WithEvents txtS60 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtG60 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lvGames As System.Windows.Forms.ListView
    Friend WithEvents lblAverageGames As System.Windows.Forms.Label
    Friend WithEvents txtAverageGames As System.Windows.Forms.TextBox
    Friend WithEvents txtF40 As System.Windows.Forms.TextBox
    Friend WithEvents txtF60 As System.Windows.Forms.TextBox
    Friend WithEvents lblF40 As System.Windows.Forms.Label
    Friend WithEvents lblF80 As System.Windows.Forms.Label
    Friend WithEvents lblF60 As System.Windows.Forms.Label
    Friend WithEvents txtF80 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtF120 As System.Windows.Forms.TextBox
    Friend WithEvents txtF140 As System.Windows.Forms.TextBox
    Friend WithEvents lblF120 As System.Windows.Forms.Label
    Friend WithEvents lblF160 As System.Windows.Forms.Label
    Friend WithEvents lblF140 As System.Windows.Forms.Label
    Friend WithEvents txtF160 As System.Windows.Forms.TextBox
    Friend WithEvents lblF100 As System.Windows.Forms.Label
    Friend WithEvents txtF100 As System.Windows.Forms.TextBox
    Friend WithEvents lblF170 As System.Windows.Forms.Label
    Friend WithEvents txtF170 As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAnalysis))
        Me.txt100 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt140 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt180 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lvFinishes = New System.Windows.Forms.ListView
        Me.chDate = New System.Windows.Forms.ColumnHeader
        Me.chFinish = New System.Windows.Forms.ColumnHeader
        Me.lblFinishes = New System.Windows.Forms.Label
        Me.lblAverageFinish = New System.Windows.Forms.Label
        Me.txtAverageFinish = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.lvGames = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.lblTopGames = New System.Windows.Forms.Label
        Me.txt180Hist = New System.Windows.Forms.TextBox
        Me.txt140Hist = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txt100Hist = New System.Windows.Forms.TextBox
        Me.txtS60PercHist = New System.Windows.Forms.TextBox
        Me.txtG100PercHist = New System.Windows.Forms.TextBox
        Me.txtG60PercHist = New System.Windows.Forms.TextBox
        Me.txtG140PercHist = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txt180PercHist = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtAverageHist = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtGames = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFirstNineAverage = New System.Windows.Forms.TextBox
        Me.txtS60 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtG60 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblAverageGames = New System.Windows.Forms.Label
        Me.txtAverageGames = New System.Windows.Forms.TextBox
        Me.txtF40 = New System.Windows.Forms.TextBox
        Me.txtF60 = New System.Windows.Forms.TextBox
        Me.lblF40 = New System.Windows.Forms.Label
        Me.lblF80 = New System.Windows.Forms.Label
        Me.lblF60 = New System.Windows.Forms.Label
        Me.txtF80 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtF120 = New System.Windows.Forms.TextBox
        Me.txtF140 = New System.Windows.Forms.TextBox
        Me.lblF120 = New System.Windows.Forms.Label
        Me.lblF160 = New System.Windows.Forms.Label
        Me.lblF140 = New System.Windows.Forms.Label
        Me.txtF160 = New System.Windows.Forms.TextBox
        Me.lblF100 = New System.Windows.Forms.Label
        Me.txtF100 = New System.Windows.Forms.TextBox
        Me.lblF170 = New System.Windows.Forms.Label
        Me.txtF170 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txt100
        '
        Me.txt100.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt100.BackColor = System.Drawing.SystemColors.Window
        Me.txt100.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt100.Location = New System.Drawing.Point(128, 248)
        Me.txt100.Name = "txt100"
        Me.txt100.ReadOnly = True
        Me.txt100.Size = New System.Drawing.Size(57, 20)
        Me.txt100.TabIndex = 55
        Me.txt100.TabStop = False
        Me.txt100.Text = "0"
        Me.txt100.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 248)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "100+ per game"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt140
        '
        Me.txt140.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt140.BackColor = System.Drawing.SystemColors.Window
        Me.txt140.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt140.Location = New System.Drawing.Point(128, 272)
        Me.txt140.Name = "txt140"
        Me.txt140.ReadOnly = True
        Me.txt140.Size = New System.Drawing.Size(57, 20)
        Me.txt140.TabIndex = 57
        Me.txt140.TabStop = False
        Me.txt140.Text = "0"
        Me.txt140.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 272)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "140+ per game"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt180
        '
        Me.txt180.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt180.BackColor = System.Drawing.SystemColors.Window
        Me.txt180.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt180.Location = New System.Drawing.Point(128, 296)
        Me.txt180.Name = "txt180"
        Me.txt180.ReadOnly = True
        Me.txt180.Size = New System.Drawing.Size(57, 20)
        Me.txt180.TabIndex = 59
        Me.txt180.TabStop = False
        Me.txt180.Text = "0"
        Me.txt180.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 296)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "180 per game"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvFinishes
        '
        Me.lvFinishes.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lvFinishes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chDate, Me.chFinish})
        Me.lvFinishes.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lvFinishes.Location = New System.Drawing.Point(205, 80)
        Me.lvFinishes.Name = "lvFinishes"
        Me.lvFinishes.Size = New System.Drawing.Size(232, 164)
        Me.lvFinishes.TabIndex = 60
        Me.lvFinishes.View = System.Windows.Forms.View.Details
        '
        'chDate
        '
        Me.chDate.Text = "Date"
        Me.chDate.Width = 119
        '
        'chFinish
        '
        Me.chFinish.Text = "Finish"
        Me.chFinish.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chFinish.Width = 97
        '
        'lblFinishes
        '
        Me.lblFinishes.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblFinishes.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblFinishes.Location = New System.Drawing.Point(205, 56)
        Me.lblFinishes.Name = "lblFinishes"
        Me.lblFinishes.Size = New System.Drawing.Size(232, 21)
        Me.lblFinishes.TabIndex = 61
        Me.lblFinishes.Text = "Top Ten Finishes"
        Me.lblFinishes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAverageFinish
        '
        Me.lblAverageFinish.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblAverageFinish.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblAverageFinish.Location = New System.Drawing.Point(205, 8)
        Me.lblAverageFinish.Name = "lblAverageFinish"
        Me.lblAverageFinish.Size = New System.Drawing.Size(232, 20)
        Me.lblAverageFinish.TabIndex = 62
        Me.lblAverageFinish.Text = "Average Finish"
        Me.lblAverageFinish.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAverageFinish
        '
        Me.txtAverageFinish.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtAverageFinish.BackColor = System.Drawing.SystemColors.Window
        Me.txtAverageFinish.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtAverageFinish.Location = New System.Drawing.Point(205, 32)
        Me.txtAverageFinish.Name = "txtAverageFinish"
        Me.txtAverageFinish.ReadOnly = True
        Me.txtAverageFinish.Size = New System.Drawing.Size(232, 20)
        Me.txtAverageFinish.TabIndex = 63
        Me.txtAverageFinish.TabStop = False
        Me.txtAverageFinish.Text = "0"
        Me.txtAverageFinish.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(614, 368)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 65
        Me.btnOK.Text = "OK"
        '
        'lvGames
        '
        Me.lvGames.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lvGames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvGames.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lvGames.Location = New System.Drawing.Point(457, 80)
        Me.lvGames.Name = "lvGames"
        Me.lvGames.Size = New System.Drawing.Size(232, 284)
        Me.lvGames.TabIndex = 66
        Me.lvGames.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Month"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Games"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 90
        '
        'lblTopGames
        '
        Me.lblTopGames.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTopGames.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblTopGames.Location = New System.Drawing.Point(457, 56)
        Me.lblTopGames.Name = "lblTopGames"
        Me.lblTopGames.Size = New System.Drawing.Size(232, 21)
        Me.lblTopGames.TabIndex = 52
        Me.lblTopGames.Text = "# Of Games Per Month"
        Me.lblTopGames.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt180Hist
        '
        Me.txt180Hist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt180Hist.AutoSize = False
        Me.txt180Hist.BackColor = System.Drawing.SystemColors.Window
        Me.txt180Hist.CausesValidation = False
        Me.txt180Hist.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt180Hist.Location = New System.Drawing.Point(128, 344)
        Me.txt180Hist.Name = "txt180Hist"
        Me.txt180Hist.ReadOnly = True
        Me.txt180Hist.Size = New System.Drawing.Size(57, 20)
        Me.txt180Hist.TabIndex = 93
        Me.txt180Hist.TabStop = False
        Me.txt180Hist.Text = "0"
        Me.txt180Hist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt180Hist.WordWrap = False
        '
        'txt140Hist
        '
        Me.txt140Hist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt140Hist.AutoSize = False
        Me.txt140Hist.BackColor = System.Drawing.SystemColors.Window
        Me.txt140Hist.CausesValidation = False
        Me.txt140Hist.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt140Hist.Location = New System.Drawing.Point(66, 344)
        Me.txt140Hist.Name = "txt140Hist"
        Me.txt140Hist.ReadOnly = True
        Me.txt140Hist.Size = New System.Drawing.Size(52, 20)
        Me.txt140Hist.TabIndex = 94
        Me.txt140Hist.TabStop = False
        Me.txt140Hist.Text = "0"
        Me.txt140Hist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt140Hist.WordWrap = False
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 320)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 20)
        Me.Label18.TabIndex = 97
        Me.Label18.Text = "100+"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label19.Location = New System.Drawing.Point(128, 320)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 20)
        Me.Label19.TabIndex = 96
        Me.Label19.Text = "180"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label20.Location = New System.Drawing.Point(66, 320)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 20)
        Me.Label20.TabIndex = 98
        Me.Label20.Text = "140+"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt100Hist
        '
        Me.txt100Hist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt100Hist.AutoSize = False
        Me.txt100Hist.BackColor = System.Drawing.SystemColors.Window
        Me.txt100Hist.CausesValidation = False
        Me.txt100Hist.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt100Hist.Location = New System.Drawing.Point(8, 344)
        Me.txt100Hist.Name = "txt100Hist"
        Me.txt100Hist.ReadOnly = True
        Me.txt100Hist.Size = New System.Drawing.Size(52, 20)
        Me.txt100Hist.TabIndex = 95
        Me.txt100Hist.TabStop = False
        Me.txt100Hist.Text = "0"
        Me.txt100Hist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt100Hist.WordWrap = False
        '
        'txtS60PercHist
        '
        Me.txtS60PercHist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtS60PercHist.AutoSize = False
        Me.txtS60PercHist.BackColor = System.Drawing.SystemColors.Window
        Me.txtS60PercHist.CausesValidation = False
        Me.txtS60PercHist.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtS60PercHist.Location = New System.Drawing.Point(128, 80)
        Me.txtS60PercHist.Name = "txtS60PercHist"
        Me.txtS60PercHist.ReadOnly = True
        Me.txtS60PercHist.Size = New System.Drawing.Size(57, 20)
        Me.txtS60PercHist.TabIndex = 86
        Me.txtS60PercHist.TabStop = False
        Me.txtS60PercHist.Text = "0.00%"
        Me.txtS60PercHist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtS60PercHist.WordWrap = False
        '
        'txtG100PercHist
        '
        Me.txtG100PercHist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtG100PercHist.AutoSize = False
        Me.txtG100PercHist.BackColor = System.Drawing.SystemColors.Window
        Me.txtG100PercHist.CausesValidation = False
        Me.txtG100PercHist.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtG100PercHist.Location = New System.Drawing.Point(128, 128)
        Me.txtG100PercHist.Name = "txtG100PercHist"
        Me.txtG100PercHist.ReadOnly = True
        Me.txtG100PercHist.Size = New System.Drawing.Size(57, 20)
        Me.txtG100PercHist.TabIndex = 87
        Me.txtG100PercHist.TabStop = False
        Me.txtG100PercHist.Text = "0.00%"
        Me.txtG100PercHist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtG100PercHist.WordWrap = False
        '
        'txtG60PercHist
        '
        Me.txtG60PercHist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtG60PercHist.AutoSize = False
        Me.txtG60PercHist.BackColor = System.Drawing.SystemColors.Window
        Me.txtG60PercHist.CausesValidation = False
        Me.txtG60PercHist.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtG60PercHist.Location = New System.Drawing.Point(128, 104)
        Me.txtG60PercHist.Name = "txtG60PercHist"
        Me.txtG60PercHist.ReadOnly = True
        Me.txtG60PercHist.Size = New System.Drawing.Size(57, 20)
        Me.txtG60PercHist.TabIndex = 85
        Me.txtG60PercHist.TabStop = False
        Me.txtG60PercHist.Text = "0.00%"
        Me.txtG60PercHist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtG60PercHist.WordWrap = False
        '
        'txtG140PercHist
        '
        Me.txtG140PercHist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtG140PercHist.AutoSize = False
        Me.txtG140PercHist.BackColor = System.Drawing.SystemColors.Window
        Me.txtG140PercHist.CausesValidation = False
        Me.txtG140PercHist.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtG140PercHist.Location = New System.Drawing.Point(128, 152)
        Me.txtG140PercHist.Name = "txtG140PercHist"
        Me.txtG140PercHist.ReadOnly = True
        Me.txtG140PercHist.Size = New System.Drawing.Size(57, 20)
        Me.txtG140PercHist.TabIndex = 83
        Me.txtG140PercHist.TabStop = False
        Me.txtG140PercHist.Text = "0.00%"
        Me.txtG140PercHist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtG140PercHist.WordWrap = False
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 20)
        Me.Label9.TabIndex = 90
        Me.Label9.Text = "Scores:   < 60"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 20)
        Me.Label14.TabIndex = 91
        Me.Label14.Text = "Scores: >= 60"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 152)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 20)
        Me.Label15.TabIndex = 92
        Me.Label15.Text = "Scores: >= 140"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt180PercHist
        '
        Me.txt180PercHist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt180PercHist.AutoSize = False
        Me.txt180PercHist.BackColor = System.Drawing.SystemColors.Window
        Me.txt180PercHist.CausesValidation = False
        Me.txt180PercHist.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txt180PercHist.Location = New System.Drawing.Point(128, 176)
        Me.txt180PercHist.Name = "txt180PercHist"
        Me.txt180PercHist.ReadOnly = True
        Me.txt180PercHist.Size = New System.Drawing.Size(57, 20)
        Me.txt180PercHist.TabIndex = 84
        Me.txt180PercHist.TabStop = False
        Me.txt180PercHist.Text = "0.00%"
        Me.txt180PercHist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt180PercHist.WordWrap = False
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 176)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 20)
        Me.Label16.TabIndex = 88
        Me.Label16.Text = "Scores:   = 180"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 20)
        Me.Label17.TabIndex = 89
        Me.Label17.Text = "Scores: >= 100"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 20)
        Me.Label8.TabIndex = 82
        Me.Label8.Text = "3 Dart Avg"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAverageHist
        '
        Me.txtAverageHist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtAverageHist.AutoSize = False
        Me.txtAverageHist.BackColor = System.Drawing.SystemColors.Window
        Me.txtAverageHist.CausesValidation = False
        Me.txtAverageHist.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtAverageHist.Location = New System.Drawing.Point(128, 32)
        Me.txtAverageHist.MaxLength = 10000
        Me.txtAverageHist.Name = "txtAverageHist"
        Me.txtAverageHist.ReadOnly = True
        Me.txtAverageHist.Size = New System.Drawing.Size(57, 20)
        Me.txtAverageHist.TabIndex = 81
        Me.txtAverageHist.Text = "0.00"
        Me.txtAverageHist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAverageHist.WordWrap = False
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 20)
        Me.Label7.TabIndex = 80
        Me.Label7.Text = "# of Games"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGames
        '
        Me.txtGames.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtGames.AutoSize = False
        Me.txtGames.BackColor = System.Drawing.SystemColors.Window
        Me.txtGames.CausesValidation = False
        Me.txtGames.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtGames.Location = New System.Drawing.Point(128, 8)
        Me.txtGames.MaxLength = 10000
        Me.txtGames.Name = "txtGames"
        Me.txtGames.ReadOnly = True
        Me.txtGames.Size = New System.Drawing.Size(57, 20)
        Me.txtGames.TabIndex = 79
        Me.txtGames.TabStop = False
        Me.txtGames.Text = "0"
        Me.txtGames.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGames.WordWrap = False
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "First 9 Avg"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFirstNineAverage
        '
        Me.txtFirstNineAverage.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtFirstNineAverage.AutoSize = False
        Me.txtFirstNineAverage.BackColor = System.Drawing.SystemColors.Window
        Me.txtFirstNineAverage.CausesValidation = False
        Me.txtFirstNineAverage.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtFirstNineAverage.Location = New System.Drawing.Point(128, 56)
        Me.txtFirstNineAverage.MaxLength = 10000
        Me.txtFirstNineAverage.Name = "txtFirstNineAverage"
        Me.txtFirstNineAverage.ReadOnly = True
        Me.txtFirstNineAverage.Size = New System.Drawing.Size(57, 20)
        Me.txtFirstNineAverage.TabIndex = 81
        Me.txtFirstNineAverage.Text = "0.00"
        Me.txtFirstNineAverage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFirstNineAverage.WordWrap = False
        '
        'txtS60
        '
        Me.txtS60.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtS60.BackColor = System.Drawing.SystemColors.Window
        Me.txtS60.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtS60.Location = New System.Drawing.Point(128, 200)
        Me.txtS60.Name = "txtS60"
        Me.txtS60.ReadOnly = True
        Me.txtS60.Size = New System.Drawing.Size(57, 20)
        Me.txtS60.TabIndex = 55
        Me.txtS60.TabStop = False
        Me.txtS60.Text = "0"
        Me.txtS60.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "<60  per game"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG60
        '
        Me.txtG60.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtG60.BackColor = System.Drawing.SystemColors.Window
        Me.txtG60.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtG60.Location = New System.Drawing.Point(128, 224)
        Me.txtG60.Name = "txtG60"
        Me.txtG60.ReadOnly = True
        Me.txtG60.Size = New System.Drawing.Size(57, 20)
        Me.txtG60.TabIndex = 55
        Me.txtG60.TabStop = False
        Me.txtG60.Text = "0"
        Me.txtG60.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 224)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 20)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = ">60 per game"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAverageGames
        '
        Me.lblAverageGames.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblAverageGames.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblAverageGames.Location = New System.Drawing.Point(457, 8)
        Me.lblAverageGames.Name = "lblAverageGames"
        Me.lblAverageGames.Size = New System.Drawing.Size(232, 20)
        Me.lblAverageGames.TabIndex = 62
        Me.lblAverageGames.Text = "Average # Of Games Per Month"
        Me.lblAverageGames.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAverageGames
        '
        Me.txtAverageGames.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtAverageGames.BackColor = System.Drawing.SystemColors.Window
        Me.txtAverageGames.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtAverageGames.Location = New System.Drawing.Point(457, 32)
        Me.txtAverageGames.Name = "txtAverageGames"
        Me.txtAverageGames.ReadOnly = True
        Me.txtAverageGames.Size = New System.Drawing.Size(232, 20)
        Me.txtAverageGames.TabIndex = 63
        Me.txtAverageGames.TabStop = False
        Me.txtAverageGames.Text = "0"
        Me.txtAverageGames.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtF40
        '
        Me.txtF40.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtF40.AutoSize = False
        Me.txtF40.BackColor = System.Drawing.SystemColors.Window
        Me.txtF40.CausesValidation = False
        Me.txtF40.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtF40.Location = New System.Drawing.Point(205, 296)
        Me.txtF40.Name = "txtF40"
        Me.txtF40.ReadOnly = True
        Me.txtF40.Size = New System.Drawing.Size(54, 20)
        Me.txtF40.TabIndex = 95
        Me.txtF40.TabStop = False
        Me.txtF40.Text = "0"
        Me.txtF40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtF40.WordWrap = False
        '
        'txtF60
        '
        Me.txtF60.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtF60.AutoSize = False
        Me.txtF60.BackColor = System.Drawing.SystemColors.Window
        Me.txtF60.CausesValidation = False
        Me.txtF60.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtF60.Location = New System.Drawing.Point(263, 296)
        Me.txtF60.Name = "txtF60"
        Me.txtF60.ReadOnly = True
        Me.txtF60.Size = New System.Drawing.Size(54, 20)
        Me.txtF60.TabIndex = 94
        Me.txtF60.TabStop = False
        Me.txtF60.Text = "0"
        Me.txtF60.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtF60.WordWrap = False
        '
        'lblF40
        '
        Me.lblF40.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblF40.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblF40.Location = New System.Drawing.Point(205, 272)
        Me.lblF40.Name = "lblF40"
        Me.lblF40.Size = New System.Drawing.Size(54, 20)
        Me.lblF40.TabIndex = 97
        Me.lblF40.Text = "2 - 40"
        Me.lblF40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblF80
        '
        Me.lblF80.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblF80.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblF80.Location = New System.Drawing.Point(324, 272)
        Me.lblF80.Name = "lblF80"
        Me.lblF80.Size = New System.Drawing.Size(54, 20)
        Me.lblF80.TabIndex = 96
        Me.lblF80.Text = "61 - 80"
        Me.lblF80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblF60
        '
        Me.lblF60.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblF60.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblF60.Location = New System.Drawing.Point(263, 272)
        Me.lblF60.Name = "lblF60"
        Me.lblF60.Size = New System.Drawing.Size(54, 20)
        Me.lblF60.TabIndex = 98
        Me.lblF60.Text = "41 - 60"
        Me.lblF60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtF80
        '
        Me.txtF80.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtF80.AutoSize = False
        Me.txtF80.BackColor = System.Drawing.SystemColors.Window
        Me.txtF80.CausesValidation = False
        Me.txtF80.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtF80.Location = New System.Drawing.Point(324, 296)
        Me.txtF80.Name = "txtF80"
        Me.txtF80.ReadOnly = True
        Me.txtF80.Size = New System.Drawing.Size(54, 20)
        Me.txtF80.TabIndex = 93
        Me.txtF80.TabStop = False
        Me.txtF80.Text = "0"
        Me.txtF80.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtF80.WordWrap = False
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label13.Location = New System.Drawing.Point(205, 248)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(232, 20)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "Finishes In Numbers"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtF120
        '
        Me.txtF120.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtF120.AutoSize = False
        Me.txtF120.BackColor = System.Drawing.SystemColors.Window
        Me.txtF120.CausesValidation = False
        Me.txtF120.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtF120.Location = New System.Drawing.Point(205, 344)
        Me.txtF120.Name = "txtF120"
        Me.txtF120.ReadOnly = True
        Me.txtF120.Size = New System.Drawing.Size(54, 20)
        Me.txtF120.TabIndex = 95
        Me.txtF120.TabStop = False
        Me.txtF120.Text = "0"
        Me.txtF120.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtF120.WordWrap = False
        '
        'txtF140
        '
        Me.txtF140.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtF140.AutoSize = False
        Me.txtF140.BackColor = System.Drawing.SystemColors.Window
        Me.txtF140.CausesValidation = False
        Me.txtF140.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtF140.Location = New System.Drawing.Point(263, 344)
        Me.txtF140.Name = "txtF140"
        Me.txtF140.ReadOnly = True
        Me.txtF140.Size = New System.Drawing.Size(54, 20)
        Me.txtF140.TabIndex = 94
        Me.txtF140.TabStop = False
        Me.txtF140.Text = "0"
        Me.txtF140.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtF140.WordWrap = False
        '
        'lblF120
        '
        Me.lblF120.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblF120.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblF120.Location = New System.Drawing.Point(205, 320)
        Me.lblF120.Name = "lblF120"
        Me.lblF120.Size = New System.Drawing.Size(54, 20)
        Me.lblF120.TabIndex = 97
        Me.lblF120.Text = "101 - 120"
        Me.lblF120.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblF160
        '
        Me.lblF160.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblF160.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblF160.Location = New System.Drawing.Point(324, 320)
        Me.lblF160.Name = "lblF160"
        Me.lblF160.Size = New System.Drawing.Size(54, 20)
        Me.lblF160.TabIndex = 96
        Me.lblF160.Text = "141 - 160"
        Me.lblF160.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblF140
        '
        Me.lblF140.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblF140.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblF140.Location = New System.Drawing.Point(263, 320)
        Me.lblF140.Name = "lblF140"
        Me.lblF140.Size = New System.Drawing.Size(54, 20)
        Me.lblF140.TabIndex = 98
        Me.lblF140.Text = "121 - 140"
        Me.lblF140.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtF160
        '
        Me.txtF160.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtF160.AutoSize = False
        Me.txtF160.BackColor = System.Drawing.SystemColors.Window
        Me.txtF160.CausesValidation = False
        Me.txtF160.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtF160.Location = New System.Drawing.Point(324, 344)
        Me.txtF160.Name = "txtF160"
        Me.txtF160.ReadOnly = True
        Me.txtF160.Size = New System.Drawing.Size(54, 20)
        Me.txtF160.TabIndex = 93
        Me.txtF160.TabStop = False
        Me.txtF160.Text = "0"
        Me.txtF160.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtF160.WordWrap = False
        '
        'lblF100
        '
        Me.lblF100.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblF100.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblF100.Location = New System.Drawing.Point(383, 272)
        Me.lblF100.Name = "lblF100"
        Me.lblF100.Size = New System.Drawing.Size(54, 20)
        Me.lblF100.TabIndex = 96
        Me.lblF100.Text = "81 - 100"
        Me.lblF100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtF100
        '
        Me.txtF100.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtF100.AutoSize = False
        Me.txtF100.BackColor = System.Drawing.SystemColors.Window
        Me.txtF100.CausesValidation = False
        Me.txtF100.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtF100.Location = New System.Drawing.Point(383, 296)
        Me.txtF100.Name = "txtF100"
        Me.txtF100.ReadOnly = True
        Me.txtF100.Size = New System.Drawing.Size(54, 20)
        Me.txtF100.TabIndex = 93
        Me.txtF100.TabStop = False
        Me.txtF100.Text = "0"
        Me.txtF100.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtF100.WordWrap = False
        '
        'lblF170
        '
        Me.lblF170.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblF170.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblF170.Location = New System.Drawing.Point(383, 320)
        Me.lblF170.Name = "lblF170"
        Me.lblF170.Size = New System.Drawing.Size(54, 20)
        Me.lblF170.TabIndex = 96
        Me.lblF170.Text = "161 - 170"
        Me.lblF170.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtF170
        '
        Me.txtF170.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtF170.AutoSize = False
        Me.txtF170.BackColor = System.Drawing.SystemColors.Window
        Me.txtF170.CausesValidation = False
        Me.txtF170.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtF170.Location = New System.Drawing.Point(383, 344)
        Me.txtF170.Name = "txtF170"
        Me.txtF170.ReadOnly = True
        Me.txtF170.Size = New System.Drawing.Size(54, 20)
        Me.txtF170.TabIndex = 93
        Me.txtF170.TabStop = False
        Me.txtF170.Text = "0"
        Me.txtF170.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtF170.WordWrap = False
        '
        'frmAnalysis
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.ClientSize = New System.Drawing.Size(696, 396)
        Me.Controls.Add(Me.txt180Hist)
        Me.Controls.Add(Me.txt140Hist)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txt100Hist)
        Me.Controls.Add(Me.txtS60PercHist)
        Me.Controls.Add(Me.txtG100PercHist)
        Me.Controls.Add(Me.txtG60PercHist)
        Me.Controls.Add(Me.txtG140PercHist)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txt180PercHist)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtAverageHist)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtGames)
        Me.Controls.Add(Me.lvGames)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtAverageFinish)
        Me.Controls.Add(Me.lblAverageFinish)
        Me.Controls.Add(Me.lblFinishes)
        Me.Controls.Add(Me.lvFinishes)
        Me.Controls.Add(Me.txt180)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt140)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt100)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTopGames)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtFirstNineAverage)
        Me.Controls.Add(Me.txtS60)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtG60)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblAverageGames)
        Me.Controls.Add(Me.txtAverageGames)
        Me.Controls.Add(Me.txtF40)
        Me.Controls.Add(Me.txtF60)
        Me.Controls.Add(Me.lblF40)
        Me.Controls.Add(Me.lblF80)
        Me.Controls.Add(Me.lblF60)
        Me.Controls.Add(Me.txtF80)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtF120)
        Me.Controls.Add(Me.txtF140)
        Me.Controls.Add(Me.lblF120)
        Me.Controls.Add(Me.lblF160)
        Me.Controls.Add(Me.lblF140)
        Me.Controls.Add(Me.txtF160)
        Me.Controls.Add(Me.lblF100)
        Me.Controls.Add(Me.txtF100)
        Me.Controls.Add(Me.lblF170)
        Me.Controls.Add(Me.txtF170)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAnalysis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Analysis"
        Me.ResumeLayout(False)

    End Sub

End Class
