<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1on1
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

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblPlaying As System.Windows.Forms.Label
    Friend WithEvents lblPlayer1 As System.Windows.Forms.Label
    Friend WithEvents lblPlayer2 As System.Windows.Forms.Label
    Friend WithEvents txtScore1 As GarnoLio.LCD
    Friend WithEvents txtScore2 As GarnoLio.LCD
    Friend WithEvents lblSets1 As System.Windows.Forms.Label
    Friend WithEvents lblSets2 As System.Windows.Forms.Label
    Friend WithEvents txtSets1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSets2 As System.Windows.Forms.TextBox
    Friend WithEvents lblLegs1 As System.Windows.Forms.Label
    Friend WithEvents lblLegs2 As System.Windows.Forms.Label
    Friend WithEvents txtLegs1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLegs2 As System.Windows.Forms.TextBox
    Friend WithEvents lblAvg1 As System.Windows.Forms.Label
    Friend WithEvents lblAvg2 As System.Windows.Forms.Label
    Friend WithEvents txtAvg1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAvg2 As System.Windows.Forms.TextBox
    Friend WithEvents lstScore1 As System.Windows.Forms.ListBox
    Friend WithEvents lstScore2 As System.Windows.Forms.ListBox
    Friend WithEvents lblPreferred As System.Windows.Forms.Label
    Friend WithEvents lblPressure As System.Windows.Forms.Label
    Friend WithEvents txtScore As System.Windows.Forms.TextBox
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnNewGame As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDiscard As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents chkMasterCaller As System.Windows.Forms.CheckBox
    Friend WithEvents SandDockManager1 As TD.SandDock.SandDockManager
    Friend WithEvents bottomSandDock As TD.SandDock.DockContainer
    Friend WithEvents dcDatabase As TD.SandDock.DockControl
    Friend WithEvents lvDatabase As System.Windows.Forms.ListView

    'Built by hand; no resources are used.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim clrText As System.Drawing.Color = System.Drawing.Color.FromArgb(44, 66, 100)
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblPlaying = New System.Windows.Forms.Label
        Me.lblPlayer1 = New System.Windows.Forms.Label
        Me.lblPlayer2 = New System.Windows.Forms.Label
        Me.txtScore1 = New GarnoLio.LCD
        Me.txtScore2 = New GarnoLio.LCD
        Me.lblSets1 = New System.Windows.Forms.Label
        Me.lblSets2 = New System.Windows.Forms.Label
        Me.txtSets1 = New System.Windows.Forms.TextBox
        Me.txtSets2 = New System.Windows.Forms.TextBox
        Me.lblLegs1 = New System.Windows.Forms.Label
        Me.lblLegs2 = New System.Windows.Forms.Label
        Me.txtLegs1 = New System.Windows.Forms.TextBox
        Me.txtLegs2 = New System.Windows.Forms.TextBox
        Me.lblAvg1 = New System.Windows.Forms.Label
        Me.lblAvg2 = New System.Windows.Forms.Label
        Me.txtAvg1 = New System.Windows.Forms.TextBox
        Me.txtAvg2 = New System.Windows.Forms.TextBox
        Me.lstScore1 = New System.Windows.Forms.ListBox
        Me.lstScore2 = New System.Windows.Forms.ListBox
        Me.lblPreferred = New System.Windows.Forms.Label
        Me.lblPressure = New System.Windows.Forms.Label
        Me.txtScore = New System.Windows.Forms.TextBox
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnNewGame = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDiscard = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.chkMasterCaller = New System.Windows.Forms.CheckBox
        Me.SandDockManager1 = New TD.SandDock.SandDockManager
        Me.bottomSandDock = New TD.SandDock.DockContainer
        Me.dcDatabase = New TD.SandDock.DockControl
        Me.lvDatabase = New System.Windows.Forms.ListView
        Me.bottomSandDock.SuspendLayout()
        Me.dcDatabase.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPlaying
        '
        Me.lblPlaying.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPlaying.ForeColor = clrText
        Me.lblPlaying.Location = New System.Drawing.Point(10, 8)
        Me.lblPlaying.Name = "lblPlaying"
        Me.lblPlaying.Size = New System.Drawing.Size(580, 22)
        Me.lblPlaying.Text = "Press New Game to start a match"
        Me.lblPlaying.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        ' The two players' columns are alike; player 2's sits 300 pixels to the right.
        '
        Dim aLabels() As System.Windows.Forms.Label = {Me.lblPlayer1, Me.lblSets1, Me.lblLegs1, Me.lblAvg1, Me.lblPlayer2, Me.lblSets2, Me.lblLegs2, Me.lblAvg2}
        Dim aBoxes() As System.Windows.Forms.TextBox = {Me.txtSets1, Me.txtLegs1, Me.txtAvg1, Me.txtSets2, Me.txtLegs2, Me.txtAvg2}
        Dim aLCDs() As GarnoLio.LCD = {Me.txtScore1, Me.txtScore2}
        Dim aLists() As System.Windows.Forms.ListBox = {Me.lstScore1, Me.lstScore2}
        For p As Integer = 0 To 1
            Dim x As Integer = 10 + p * 300
            With aLabels(p * 4)
                .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                .Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
                .ForeColor = clrText
                .Location = New System.Drawing.Point(x, 36)
                .Size = New System.Drawing.Size(280, 24)
                .Text = "Player " & (p + 1).ToString
                .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            End With
            With aLCDs(p)
                .CustomColor = False
                .Digits = 3
                .FontBlue = 100
                .FontGreen = 66
                .FontRed = 44
                .Location = New System.Drawing.Point(x, 64)
                .Size = New System.Drawing.Size(180, 80)
                .TabStop = False
                .Text = "501"
                .TextSize = 50.0!
            End With
            Me.ToolTip1.SetToolTip(aLCDs(p), "Score left")
            Dim aCaptions() As String = {"Sets", "Legs", "Avg"}
            For r As Integer = 0 To 2
                With aLabels(p * 4 + 1 + r)
                    .ForeColor = clrText
                    .Location = New System.Drawing.Point(x + 186, 64 + r * 27)
                    .Size = New System.Drawing.Size(40, 20)
                    .Text = aCaptions(r)
                    .TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                End With
                With aBoxes(p * 3 + r)
                    .BackColor = System.Drawing.Color.White
                    .ForeColor = clrText
                    .Location = New System.Drawing.Point(x + 228, 64 + r * 27)
                    .ReadOnly = True
                    .Size = New System.Drawing.Size(52, 20)
                    .TabStop = False
                    .Text = "0"
                    .TextAlign = System.Windows.Forms.HorizontalAlignment.Right
                End With
            Next
            Me.ToolTip1.SetToolTip(aBoxes(p * 3 + 2), "3-dart average of the match")
            With aLists(p)
                .ForeColor = clrText
                .IntegralHeight = False
                .Location = New System.Drawing.Point(x, 150)
                .Size = New System.Drawing.Size(280, 130)
                .TabStop = False
            End With
            Me.ToolTip1.SetToolTip(aLists(p), "The visits of this leg")
        Next
        Me.lblPlayer1.Name = "lblPlayer1"
        Me.lblPlayer2.Name = "lblPlayer2"
        Me.txtScore1.Name = "txtScore1"
        Me.txtScore2.Name = "txtScore2"
        Me.lblSets1.Name = "lblSets1"
        Me.lblSets2.Name = "lblSets2"
        Me.txtSets1.Name = "txtSets1"
        Me.txtSets2.Name = "txtSets2"
        Me.lblLegs1.Name = "lblLegs1"
        Me.lblLegs2.Name = "lblLegs2"
        Me.txtLegs1.Name = "txtLegs1"
        Me.txtLegs2.Name = "txtLegs2"
        Me.lblAvg1.Name = "lblAvg1"
        Me.lblAvg2.Name = "lblAvg2"
        Me.txtAvg1.Name = "txtAvg1"
        Me.txtAvg2.Name = "txtAvg2"
        Me.lstScore1.Name = "lstScore1"
        Me.lstScore2.Name = "lstScore2"
        '
        'lblPreferred
        '
        Me.lblPreferred.ForeColor = clrText
        Me.lblPreferred.Location = New System.Drawing.Point(10, 286)
        Me.lblPreferred.Name = "lblPreferred"
        Me.lblPreferred.Size = New System.Drawing.Size(580, 18)
        Me.ToolTip1.SetToolTip(Me.lblPreferred, "Preferred finish of the player to throw")
        '
        'lblPressure
        '
        Me.lblPressure.ForeColor = clrText
        Me.lblPressure.Location = New System.Drawing.Point(10, 306)
        Me.lblPressure.Name = "lblPressure"
        Me.lblPressure.Size = New System.Drawing.Size(580, 18)
        Me.ToolTip1.SetToolTip(Me.lblPressure, "Finish under pressure of the player to throw")
        '
        'txtScore
        '
        Me.txtScore.ForeColor = clrText
        Me.txtScore.Location = New System.Drawing.Point(10, 331)
        Me.txtScore.MaxLength = 3
        Me.txtScore.Name = "txtScore"
        Me.txtScore.Size = New System.Drawing.Size(60, 20)
        Me.txtScore.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtScore, "The score of this visit")
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(80, 330)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnSubmit.TabIndex = 1
        Me.btnSubmit.Text = "Submit"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(160, 330)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Takes back the last visit of this leg")
        '
        'btnNewGame
        '
        Me.btnNewGame.Location = New System.Drawing.Point(80, 330)
        Me.btnNewGame.Name = "btnNewGame"
        Me.btnNewGame.Size = New System.Drawing.Size(75, 23)
        Me.btnNewGame.TabIndex = 3
        Me.btnNewGame.Text = "New Game"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(80, 330)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save"
        '
        'btnDiscard
        '
        Me.btnDiscard.Location = New System.Drawing.Point(160, 330)
        Me.btnDiscard.Name = "btnDiscard"
        Me.btnDiscard.Size = New System.Drawing.Size(75, 23)
        Me.btnDiscard.TabIndex = 5
        Me.btnDiscard.Text = "Discard"
        '
        'chkMasterCaller
        '
        Me.chkMasterCaller.ForeColor = clrText
        Me.chkMasterCaller.Location = New System.Drawing.Point(330, 330)
        Me.chkMasterCaller.Name = "chkMasterCaller"
        Me.chkMasterCaller.Size = New System.Drawing.Size(110, 24)
        Me.chkMasterCaller.TabIndex = 6
        Me.chkMasterCaller.TabStop = False
        Me.chkMasterCaller.Text = "Mastercaller"
        Me.ToolTip1.SetToolTip(Me.chkMasterCaller, "Calls every score, the game shot and game on")
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(515, 330)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "Exit"
        '
        'SandDockManager1
        '
        Me.SandDockManager1.DockingManager = TD.SandDock.DockingManager.Whidbey
        Me.SandDockManager1.OwnerForm = Me
        Me.SandDockManager1.Renderer = New TD.SandDock.Rendering.Office2003Renderer
        '
        'bottomSandDock
        '
        Me.bottomSandDock.Controls.Add(Me.dcDatabase)
        Me.bottomSandDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandDock.Guid = New System.Guid("5b7e2c41-9d3a-4f68-a2b0-6e1d8c4f7a35")
        Me.bottomSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Vertical, New TD.SandDock.LayoutSystemBase() {CType(New TD.SandDock.ControlLayoutSystem(600, 196, New TD.SandDock.DockControl() {Me.dcDatabase}, Me.dcDatabase), TD.SandDock.LayoutSystemBase)})
        Me.bottomSandDock.Location = New System.Drawing.Point(0, 360)
        Me.bottomSandDock.Manager = Me.SandDockManager1
        Me.bottomSandDock.Name = "bottomSandDock"
        Me.bottomSandDock.Size = New System.Drawing.Size(600, 200)
        Me.bottomSandDock.TabIndex = 8
        '
        'dcDatabase
        '
        Me.dcDatabase.Closable = False
        Me.dcDatabase.Controls.Add(Me.lvDatabase)
        Me.dcDatabase.Floatable = False
        Me.dcDatabase.Guid = New System.Guid("c2a81f6e-47d9-4b3c-9e05-3f6b2d8a1c74")
        Me.dcDatabase.Location = New System.Drawing.Point(0, 29)
        Me.dcDatabase.Name = "dcDatabase"
        Me.dcDatabase.Size = New System.Drawing.Size(600, 148)
        Me.dcDatabase.TabIndex = 0
        Me.dcDatabase.Text = "Local 501 Database"
        '
        'lvDatabase
        '
        ' The column order is the one LCricketSorter sorts: 0 is sorted by the Tag (ID), 1 by
        ' time, 2, 3 and 6 as text, 4, 5, 7 and 8 as numbers, 9 as a whole number.
        For Each strColumn As String In New String() {"Date", "Time", "Winner", "Player 1", "Avg 1", "Best Leg 1", "Player 2", "Avg 2", "Best Leg 2", "Sets", "Legs"}
            Me.lvDatabase.Columns.Add(strColumn, 70, System.Windows.Forms.HorizontalAlignment.Left)
        Next
        Me.lvDatabase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvDatabase.ForeColor = clrText
        Me.lvDatabase.FullRowSelect = True
        Me.lvDatabase.HideSelection = False
        Me.lvDatabase.Name = "lvDatabase"
        Me.lvDatabase.TabIndex = 0
        Me.lvDatabase.View = System.Windows.Forms.View.Details
        Me.ToolTip1.SetToolTip(Me.lvDatabase, "Your Local 501 Database")
        '
        'frm1on1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(249, 249, 249)
        Me.ClientSize = New System.Drawing.Size(600, 560)
        Me.Controls.Add(Me.lblPlaying)
        Me.Controls.Add(Me.lblPlayer1)
        Me.Controls.Add(Me.lblPlayer2)
        Me.Controls.Add(Me.txtScore1)
        Me.Controls.Add(Me.txtScore2)
        Me.Controls.Add(Me.lblSets1)
        Me.Controls.Add(Me.lblSets2)
        Me.Controls.Add(Me.txtSets1)
        Me.Controls.Add(Me.txtSets2)
        Me.Controls.Add(Me.lblLegs1)
        Me.Controls.Add(Me.lblLegs2)
        Me.Controls.Add(Me.txtLegs1)
        Me.Controls.Add(Me.txtLegs2)
        Me.Controls.Add(Me.lblAvg1)
        Me.Controls.Add(Me.lblAvg2)
        Me.Controls.Add(Me.txtAvg1)
        Me.Controls.Add(Me.txtAvg2)
        Me.Controls.Add(Me.lstScore1)
        Me.Controls.Add(Me.lstScore2)
        Me.Controls.Add(Me.lblPreferred)
        Me.Controls.Add(Me.lblPressure)
        Me.Controls.Add(Me.txtScore)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNewGame)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDiscard)
        Me.Controls.Add(Me.chkMasterCaller)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.bottomSandDock)
        Me.Name = "frm1on1"
        Me.Text = "Local Game Of 501"
        Me.bottomSandDock.ResumeLayout(False)
        Me.dcDatabase.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
