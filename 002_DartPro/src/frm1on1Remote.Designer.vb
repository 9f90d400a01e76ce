<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1on1Remote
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

    Friend WithEvents lblPlayer1 As System.Windows.Forms.Label
    Friend WithEvents lblPlayer2 As System.Windows.Forms.Label
    Friend WithEvents lblScore1 As GarnoLio.LCD
    Friend WithEvents lblScore2 As GarnoLio.LCD
    Friend WithEvents lblStats1 As System.Windows.Forms.Label
    Friend WithEvents lblStats2 As System.Windows.Forms.Label
    Friend WithEvents lstScore1 As System.Windows.Forms.ListBox
    Friend WithEvents lstScore2 As System.Windows.Forms.ListBox
    Friend WithEvents lblPlaying As System.Windows.Forms.Label
    Friend WithEvents txtScore As System.Windows.Forms.TextBox
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblFinish As System.Windows.Forms.Label
    Friend WithEvents lblSets As System.Windows.Forms.Label
    Friend WithEvents cboSets As System.Windows.Forms.ComboBox
    Friend WithEvents lblLegs As System.Windows.Forms.Label
    Friend WithEvents cboLegs As System.Windows.Forms.ComboBox
    Friend WithEvents btnNewGame As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDiscard As System.Windows.Forms.Button
    Friend WithEvents txtChat As System.Windows.Forms.TextBox
    Friend WithEvents txtSend As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents lvDatabase As System.Windows.Forms.ListView

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPlayer1 = New System.Windows.Forms.Label()
        Me.lblPlayer2 = New System.Windows.Forms.Label()
        Me.lblScore1 = New GarnoLio.LCD()
        Me.lblScore2 = New GarnoLio.LCD()
        Me.lblStats1 = New System.Windows.Forms.Label()
        Me.lblStats2 = New System.Windows.Forms.Label()
        Me.lstScore1 = New System.Windows.Forms.ListBox()
        Me.lstScore2 = New System.Windows.Forms.ListBox()
        Me.lblPlaying = New System.Windows.Forms.Label()
        Me.txtScore = New System.Windows.Forms.TextBox()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblFinish = New System.Windows.Forms.Label()
        Me.lblSets = New System.Windows.Forms.Label()
        Me.cboSets = New System.Windows.Forms.ComboBox()
        Me.lblLegs = New System.Windows.Forms.Label()
        Me.cboLegs = New System.Windows.Forms.ComboBox()
        Me.btnNewGame = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDiscard = New System.Windows.Forms.Button()
        Me.txtChat = New System.Windows.Forms.TextBox()
        Me.txtSend = New System.Windows.Forms.TextBox()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.lvDatabase = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'lblPlayer1, lblScore1, lblStats1, lstScore1: player 1 on the left
        '
        Me.lblPlayer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPlayer1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblPlayer1.ForeColor = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.lblPlayer1.Location = New System.Drawing.Point(8, 8)
        Me.lblPlayer1.Name = "lblPlayer1"
        Me.lblPlayer1.Size = New System.Drawing.Size(240, 24)
        Me.lblPlayer1.Text = "Player 1"
        Me.lblPlayer1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblScore1.Digits = 3
        Me.lblScore1.Location = New System.Drawing.Point(8, 36)
        Me.lblScore1.Name = "lblScore1"
        Me.lblScore1.Size = New System.Drawing.Size(240, 100)
        Me.lblScore1.Text = "501"
        Me.lblScore1.TextSize = 60.0!
        Me.lblStats1.Location = New System.Drawing.Point(8, 140)
        Me.lblStats1.Name = "lblStats1"
        Me.lblStats1.Size = New System.Drawing.Size(240, 18)
        Me.lstScore1.Location = New System.Drawing.Point(8, 162)
        Me.lstScore1.Name = "lstScore1"
        Me.lstScore1.Size = New System.Drawing.Size(240, 134)
        Me.lstScore1.TabStop = False
        '
        'lblPlayer2, lblScore2, lblStats2, lstScore2: player 2 on the right
        '
        Me.lblPlayer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPlayer2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblPlayer2.ForeColor = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.lblPlayer2.Location = New System.Drawing.Point(524, 8)
        Me.lblPlayer2.Name = "lblPlayer2"
        Me.lblPlayer2.Size = New System.Drawing.Size(248, 24)
        Me.lblPlayer2.Text = "Player 2"
        Me.lblPlayer2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblScore2.Digits = 3
        Me.lblScore2.Location = New System.Drawing.Point(524, 36)
        Me.lblScore2.Name = "lblScore2"
        Me.lblScore2.Size = New System.Drawing.Size(248, 100)
        Me.lblScore2.Text = "501"
        Me.lblScore2.TextSize = 60.0!
        Me.lblStats2.Location = New System.Drawing.Point(524, 140)
        Me.lblStats2.Name = "lblStats2"
        Me.lblStats2.Size = New System.Drawing.Size(248, 18)
        Me.lstScore2.Location = New System.Drawing.Point(524, 162)
        Me.lstScore2.Name = "lstScore2"
        Me.lstScore2.Size = New System.Drawing.Size(248, 134)
        Me.lstScore2.TabStop = False
        '
        'lblPlaying
        '
        Me.lblPlaying.Location = New System.Drawing.Point(256, 8)
        Me.lblPlaying.Name = "lblPlaying"
        Me.lblPlaying.Size = New System.Drawing.Size(260, 40)
        Me.lblPlaying.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtScore, btnSubmit, btnCancel
        '
        Me.txtScore.Location = New System.Drawing.Point(256, 56)
        Me.txtScore.MaxLength = 3
        Me.txtScore.Name = "txtScore"
        Me.txtScore.Size = New System.Drawing.Size(80, 20)
        Me.txtScore.TabIndex = 0
        Me.btnSubmit.Location = New System.Drawing.Point(342, 54)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(84, 24)
        Me.btnSubmit.TabIndex = 1
        Me.btnSubmit.Text = "Submit"
        Me.btnCancel.Location = New System.Drawing.Point(432, 54)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(84, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'lblFinish
        '
        Me.lblFinish.Location = New System.Drawing.Point(256, 86)
        Me.lblFinish.Name = "lblFinish"
        Me.lblFinish.Size = New System.Drawing.Size(260, 60)
        '
        'lblSets, cboSets, lblLegs, cboLegs, btnNewGame, btnSave, btnDiscard
        '
        Me.lblSets.Location = New System.Drawing.Point(256, 155)
        Me.lblSets.Name = "lblSets"
        Me.lblSets.Size = New System.Drawing.Size(40, 18)
        Me.lblSets.Text = "Sets"
        Me.cboSets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSets.Items.AddRange(New Object() {"1", "3", "5", "7"})
        Me.cboSets.Location = New System.Drawing.Point(298, 152)
        Me.cboSets.Name = "cboSets"
        Me.cboSets.Size = New System.Drawing.Size(60, 21)
        Me.cboSets.TabIndex = 3
        Me.lblLegs.Location = New System.Drawing.Point(372, 155)
        Me.lblLegs.Name = "lblLegs"
        Me.lblLegs.Size = New System.Drawing.Size(80, 18)
        Me.lblLegs.Text = "Legs per set"
        Me.cboLegs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLegs.Items.AddRange(New Object() {"1", "3", "5", "7"})
        Me.cboLegs.Location = New System.Drawing.Point(456, 152)
        Me.cboLegs.Name = "cboLegs"
        Me.cboLegs.Size = New System.Drawing.Size(60, 21)
        Me.cboLegs.TabIndex = 4
        Me.btnNewGame.Location = New System.Drawing.Point(256, 182)
        Me.btnNewGame.Name = "btnNewGame"
        Me.btnNewGame.Size = New System.Drawing.Size(260, 26)
        Me.btnNewGame.TabIndex = 5
        Me.btnNewGame.Text = "New Game"
        Me.btnSave.Location = New System.Drawing.Point(256, 214)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(127, 26)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save"
        Me.btnDiscard.Location = New System.Drawing.Point(389, 214)
        Me.btnDiscard.Name = "btnDiscard"
        Me.btnDiscard.Size = New System.Drawing.Size(127, 26)
        Me.btnDiscard.TabIndex = 7
        Me.btnDiscard.Text = "Discard"
        '
        'txtChat, txtSend, btnSend
        '
        Me.txtChat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtChat.Location = New System.Drawing.Point(8, 304)
        Me.txtChat.Multiline = True
        Me.txtChat.Name = "txtChat"
        Me.txtChat.ReadOnly = True
        Me.txtChat.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtChat.Size = New System.Drawing.Size(370, 158)
        Me.txtChat.TabStop = False
        Me.txtSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSend.Location = New System.Drawing.Point(8, 470)
        Me.txtSend.MaxLength = 200
        Me.txtSend.Name = "txtSend"
        Me.txtSend.Size = New System.Drawing.Size(290, 20)
        Me.txtSend.TabIndex = 8
        Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSend.Location = New System.Drawing.Point(304, 468)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(74, 24)
        Me.btnSend.TabIndex = 9
        Me.btnSend.Text = "Chat"
        '
        'lvDatabase
        '
        Me.lvDatabase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvDatabase.Columns.Add("Date", 70, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvDatabase.Columns.Add("Time", 60, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvDatabase.Columns.Add("Winner", 80, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvDatabase.Columns.Add("Player 1", 80, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvDatabase.Columns.Add("Avg 1", 50, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvDatabase.Columns.Add("Player 2", 80, System.Windows.Forms.HorizontalAlignment.Left)
        Me.lvDatabase.Columns.Add("Avg 2", 50, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvDatabase.Columns.Add("Sets", 40, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvDatabase.Columns.Add("Legs", 40, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvDatabase.FullRowSelect = True
        Me.lvDatabase.HideSelection = False
        Me.lvDatabase.Location = New System.Drawing.Point(386, 304)
        Me.lvDatabase.Name = "lvDatabase"
        Me.lvDatabase.Size = New System.Drawing.Size(386, 188)
        Me.lvDatabase.TabIndex = 10
        Me.lvDatabase.View = System.Windows.Forms.View.Details
        '
        'frm1on1Remote
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(780, 500)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPlayer1, Me.lblScore1, Me.lblStats1, Me.lstScore1, _
            Me.lblPlayer2, Me.lblScore2, Me.lblStats2, Me.lstScore2, Me.lblPlaying, Me.txtScore, Me.btnSubmit, Me.btnCancel, _
            Me.lblFinish, Me.lblSets, Me.cboSets, Me.lblLegs, Me.cboLegs, Me.btnNewGame, Me.btnSave, Me.btnDiscard, _
            Me.txtChat, Me.txtSend, Me.btnSend, Me.lvDatabase})
        Me.Name = "frm1on1Remote"
        Me.Text = "Remote 501"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
