Partial Class frmClientServer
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkServer As System.Windows.Forms.CheckBox
    Friend WithEvents chkClient As System.Windows.Forms.CheckBox
    Friend WithEvents lblServerUserName As System.Windows.Forms.Label
    Friend WithEvents lblClientUsername As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtIP1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP4 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP5 As System.Windows.Forms.TextBox
    Friend WithEvents chkOnLineStatus As System.Windows.Forms.CheckBox
    Friend WithEvents lblTim1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblConnect As System.Windows.Forms.Label
    Friend WithEvents txtEncrypted As System.Windows.Forms.TextBox
    Friend WithEvents rbPlain As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbEncrypted As System.Windows.Forms.RadioButton
    Friend WithEvents lblValid As System.Windows.Forms.Label
    Friend WithEvents wChooseClientServer As Divelements.WizardFramework.Wizard
    Friend WithEvents wWelcomePage As Divelements.WizardFramework.IntroductionPage
    Friend WithEvents wClientOrServer As Divelements.WizardFramework.WizardPage
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents wServerChosen As Divelements.WizardFramework.WizardPage
    Friend WithEvents wClientChosen As Divelements.WizardFramework.WizardPage
    Friend WithEvents FinishPage As Divelements.WizardFramework.FinishPage
    Friend WithEvents wChooseTeam As Divelements.WizardFramework.WizardPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbVisible As System.Windows.Forms.RadioButton
    Friend WithEvents rbInvisible As System.Windows.Forms.RadioButton
    Friend WithEvents txtTeam As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents btnCheck As System.Windows.Forms.Button
    Friend WithEvents lblTeamOK As System.Windows.Forms.Label
    'Onderstaande sub is vereist door de Windows Form-ontwerper.
    'De code kan hieronder gewijzigd worden door het Windows Form-ontwerp te gebruiken.
    'Gebruik de toetsenbordtool om deze wijzigingen niet aan te brengen.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmClientServer))
        Me.chkOnLineStatus = New System.Windows.Forms.CheckBox
        Me.rbPlain = New System.Windows.Forms.RadioButton
        Me.lblTim1 = New System.Windows.Forms.LinkLabel
        Me.txtIP1 = New System.Windows.Forms.TextBox
        Me.lblClientUsername = New System.Windows.Forms.Label
        Me.txtIP3 = New System.Windows.Forms.TextBox
        Me.txtIP4 = New System.Windows.Forms.TextBox
        Me.txtIP2 = New System.Windows.Forms.TextBox
        Me.txtIP5 = New System.Windows.Forms.TextBox
        Me.lblConnect = New System.Windows.Forms.Label
        Me.txtEncrypted = New System.Windows.Forms.TextBox
        Me.rbEncrypted = New System.Windows.Forms.RadioButton
        Me.lblValid = New System.Windows.Forms.Label
        Me.chkServer = New System.Windows.Forms.CheckBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.lblServerUserName = New System.Windows.Forms.Label
        Me.chkClient = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.wChooseClientServer = New Divelements.WizardFramework.Wizard
        Me.wWelcomePage = New Divelements.WizardFramework.IntroductionPage
        Me.wClientOrServer = New Divelements.WizardFramework.WizardPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.wServerChosen = New Divelements.WizardFramework.WizardPage
        Me.wChooseTeam = New Divelements.WizardFramework.WizardPage
        Me.btnCheck = New System.Windows.Forms.Button
        Me.txtTeam = New System.Windows.Forms.TextBox
        Me.rbVisible = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.rbInvisible = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.lblTeamOK = New System.Windows.Forms.Label
        Me.FinishPage = New Divelements.WizardFramework.FinishPage
        Me.wClientChosen = New Divelements.WizardFramework.WizardPage
        Me.wChooseClientServer.SuspendLayout()
        Me.wWelcomePage.SuspendLayout()
        Me.wClientOrServer.SuspendLayout()
        Me.wServerChosen.SuspendLayout()
        Me.wChooseTeam.SuspendLayout()
        Me.wClientChosen.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkOnLineStatus
        '
        Me.chkOnLineStatus.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOnLineStatus.Checked = True
        Me.chkOnLineStatus.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOnLineStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOnLineStatus.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.chkOnLineStatus.Location = New System.Drawing.Point(32, 103)
        Me.chkOnLineStatus.Name = "chkOnLineStatus"
        Me.chkOnLineStatus.Size = New System.Drawing.Size(98, 20)
        Me.chkOnLineStatus.TabIndex = 1
        Me.chkOnLineStatus.Text = "Public Server"
        Me.ToolTip1.SetToolTip(Me.chkOnLineStatus, "If you check this box, you publish your online status so other darters can connect" & _
                " to you through the DartPro website.")
        '
        'rbPlain
        '
        Me.rbPlain.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbPlain.Location = New System.Drawing.Point(177, 93)
        Me.rbPlain.Name = "rbPlain"
        Me.rbPlain.Size = New System.Drawing.Size(110, 20)
        Me.rbPlain.TabIndex = 0
        Me.rbPlain.Text = "Plain IP"
        '
        'lblTim1
        '
        Me.lblTim1.ActiveLinkColor = System.Drawing.Color.Transparent
        Me.lblTim1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTim1.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.lblTim1.DisabledLinkColor = System.Drawing.Color.Transparent
        Me.lblTim1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTim1.ForeColor = System.Drawing.Color.Transparent
        Me.lblTim1.LinkColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblTim1.Location = New System.Drawing.Point(49, 149)
        Me.lblTim1.Name = "lblTim1"
        Me.lblTim1.Size = New System.Drawing.Size(112, 20)
        Me.lblTim1.TabIndex = 14
        Me.lblTim1.TabStop = True
        Me.lblTim1.Text = "Who's online"
        Me.lblTim1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblTim1, "Click this link to go online and see if any darters are available to play agains" & _
                "t.")
        Me.lblTim1.VisitedLinkColor = System.Drawing.Color.Transparent
        '
        'txtIP1
        '
        Me.txtIP1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP1.Location = New System.Drawing.Point(301, 98)
        Me.txtIP1.MaxLength = 3
        Me.txtIP1.Name = "txtIP1"
        Me.txtIP1.Size = New System.Drawing.Size(24, 13)
        Me.txtIP1.TabIndex = 11
        Me.txtIP1.Text = ""
        Me.txtIP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblClientUsername
        '
        Me.lblClientUsername.Enabled = False
        Me.lblClientUsername.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClientUsername.Location = New System.Drawing.Point(32, 18)
        Me.lblClientUsername.Name = "lblClientUsername"
        Me.lblClientUsername.Size = New System.Drawing.Size(395, 68)
        Me.lblClientUsername.TabIndex = 10
        Me.lblClientUsername.Text = "If you check this box, you publish your online status so other darters can conne" & _
            "ct to you through the DartPro website. Note that your IP will be encrypted."
        Me.lblClientUsername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIP3
        '
        Me.txtIP3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP3.Location = New System.Drawing.Point(357, 98)
        Me.txtIP3.MaxLength = 3
        Me.txtIP3.Name = "txtIP3"
        Me.txtIP3.Size = New System.Drawing.Size(24, 13)
        Me.txtIP3.TabIndex = 13
        Me.txtIP3.Text = ""
        Me.txtIP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP4
        '
        Me.txtIP4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP4.Location = New System.Drawing.Point(384, 98)
        Me.txtIP4.MaxLength = 3
        Me.txtIP4.Name = "txtIP4"
        Me.txtIP4.Size = New System.Drawing.Size(24, 13)
        Me.txtIP4.TabIndex = 14
        Me.txtIP4.Text = ""
        Me.txtIP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP2
        '
        Me.txtIP2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP2.Location = New System.Drawing.Point(329, 98)
        Me.txtIP2.MaxLength = 3
        Me.txtIP2.Name = "txtIP2"
        Me.txtIP2.Size = New System.Drawing.Size(24, 13)
        Me.txtIP2.TabIndex = 12
        Me.txtIP2.Text = ""
        Me.txtIP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP5
        '
        Me.txtIP5.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtIP5.Enabled = False
        Me.txtIP5.Location = New System.Drawing.Point(299, 95)
        Me.txtIP5.MaxLength = 0
        Me.txtIP5.Name = "txtIP5"
        Me.txtIP5.Size = New System.Drawing.Size(110, 20)
        Me.txtIP5.TabIndex = 13
        Me.txtIP5.TabStop = False
        Me.txtIP5.Text = "  ..................................................."
        '
        'lblConnect
        '
        Me.lblConnect.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.lblConnect.Enabled = False
        Me.lblConnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConnect.Location = New System.Drawing.Point(7, 8)
        Me.lblConnect.Name = "lblConnect"
        Me.lblConnect.Size = New System.Drawing.Size(445, 72)
        Me.lblConnect.TabIndex = 10
        Me.lblConnect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEncrypted
        '
        Me.txtEncrypted.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtEncrypted.Location = New System.Drawing.Point(299, 151)
        Me.txtEncrypted.MaxLength = 15
        Me.txtEncrypted.Name = "txtEncrypted"
        Me.txtEncrypted.Size = New System.Drawing.Size(110, 20)
        Me.txtEncrypted.TabIndex = 1
        Me.txtEncrypted.Text = ""
        Me.txtEncrypted.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbEncrypted
        '
        Me.rbEncrypted.Checked = True
        Me.rbEncrypted.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbEncrypted.Location = New System.Drawing.Point(177, 149)
        Me.rbEncrypted.Name = "rbEncrypted"
        Me.rbEncrypted.Size = New System.Drawing.Size(110, 20)
        Me.rbEncrypted.TabIndex = 1
        Me.rbEncrypted.TabStop = True
        Me.rbEncrypted.Text = "Encrypted IP"
        '
        'lblValid
        '
        Me.lblValid.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.lblValid.ForeColor = System.Drawing.Color.Red
        Me.lblValid.Location = New System.Drawing.Point(53, 182)
        Me.lblValid.Name = "lblValid"
        Me.lblValid.Size = New System.Drawing.Size(352, 34)
        Me.lblValid.TabIndex = 10
        Me.lblValid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkServer
        '
        Me.chkServer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkServer.Checked = True
        Me.chkServer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkServer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkServer.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.chkServer.Location = New System.Drawing.Point(33, 94)
        Me.chkServer.Name = "chkServer"
        Me.chkServer.Size = New System.Drawing.Size(104, 20)
        Me.chkServer.TabIndex = 1
        Me.chkServer.Text = "Act as Server"
        '
        'txtUserName
        '
        Me.txtUserName.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.txtUserName.Location = New System.Drawing.Point(153, 96)
        Me.txtUserName.MaxLength = 15
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(104, 20)
        Me.txtUserName.TabIndex = 0
        Me.txtUserName.Text = ""
        '
        'lblServerUserName
        '
        Me.lblServerUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblServerUserName.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblServerUserName.Location = New System.Drawing.Point(16, 96)
        Me.lblServerUserName.Name = "lblServerUserName"
        Me.lblServerUserName.Size = New System.Drawing.Size(104, 20)
        Me.lblServerUserName.TabIndex = 2
        Me.lblServerUserName.Text = "Username"
        Me.lblServerUserName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkClient
        '
        Me.chkClient.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkClient.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkClient.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.chkClient.Location = New System.Drawing.Point(33, 137)
        Me.chkClient.Name = "chkClient"
        Me.chkClient.Size = New System.Drawing.Size(104, 20)
        Me.chkClient.TabIndex = 0
        Me.chkClient.Text = "Act as Client"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'wChooseClientServer
        '
        Me.wChooseClientServer.BannerImage = CType(resources.GetObject("wChooseClientServer.BannerImage"), System.Drawing.Image)
        Me.wChooseClientServer.Controls.Add(Me.wWelcomePage)
        Me.wChooseClientServer.Controls.Add(Me.wServerChosen)
        Me.wChooseClientServer.Controls.Add(Me.wClientChosen)
        Me.wChooseClientServer.Controls.Add(Me.FinishPage)
        Me.wChooseClientServer.Controls.Add(Me.wChooseTeam)
        Me.wChooseClientServer.Controls.Add(Me.wClientOrServer)
        Me.wChooseClientServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wChooseClientServer.Location = New System.Drawing.Point(0, 0)
        Me.wChooseClientServer.MarginImage = CType(resources.GetObject("wChooseClientServer.MarginImage"), System.Drawing.Image)
        Me.wChooseClientServer.Name = "wChooseClientServer"
        Me.wChooseClientServer.SelectedPage = Me.wWelcomePage
        Me.wChooseClientServer.TabIndex = 2
        '
        'wWelcomePage
        '
        Me.wWelcomePage.AllowMoveNext = False
        Me.wWelcomePage.Controls.Add(Me.txtUserName)
        Me.wWelcomePage.Controls.Add(Me.lblServerUserName)
        Me.wWelcomePage.IntroductionText = "This wizard helps you to set up a server for Remote 501, or connect as client to " & _
            "someone already running a DartPro server. First, choose a name."
        Me.wWelcomePage.Location = New System.Drawing.Point(177, 66)
        Me.wWelcomePage.Name = "wWelcomePage"
        Me.wWelcomePage.NextPage = Me.wClientOrServer
        Me.wWelcomePage.Size = New System.Drawing.Size(307, 234)
        Me.wWelcomePage.TabIndex = 1004
        Me.wWelcomePage.Text = "Set up for Remote 501"
        '
        'wClientOrServer
        '
        Me.wClientOrServer.Controls.Add(Me.Label1)
        Me.wClientOrServer.Controls.Add(Me.chkServer)
        Me.wClientOrServer.Controls.Add(Me.chkClient)
        Me.wClientOrServer.Description = ""
        Me.wClientOrServer.DescriptionColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.wClientOrServer.Location = New System.Drawing.Point(19, 73)
        Me.wClientOrServer.Name = "wClientOrServer"
        Me.wClientOrServer.NextPage = Me.wServerChosen
        Me.wClientOrServer.PreviousPage = Me.wWelcomePage
        Me.wClientOrServer.Size = New System.Drawing.Size(459, 227)
        Me.wClientOrServer.TabIndex = 1007
        Me.wClientOrServer.Text = "Client or Server"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(33, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(393, 49)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "You have two options here: choose to act as server and host a game other darters " & _
            "can join, or act as client and connect to a host to join a game."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'wServerChosen
        '
        Me.wServerChosen.Controls.Add(Me.chkOnLineStatus)
        Me.wServerChosen.Controls.Add(Me.lblClientUsername)
        Me.wServerChosen.Description = "Public or private server"
        Me.wServerChosen.Location = New System.Drawing.Point(19, 73)
        Me.wServerChosen.Name = "wServerChosen"
        Me.wServerChosen.NextPage = Me.wChooseTeam
        Me.wServerChosen.PreviousPage = Me.wClientOrServer
        Me.wServerChosen.Size = New System.Drawing.Size(459, 227)
        Me.wServerChosen.TabIndex = 1005
        Me.wServerChosen.Text = "Server"
        '
        'wChooseTeam
        '
        Me.wChooseTeam.Controls.Add(Me.btnCheck)
        Me.wChooseTeam.Controls.Add(Me.txtTeam)
        Me.wChooseTeam.Controls.Add(Me.rbVisible)
        Me.wChooseTeam.Controls.Add(Me.Label2)
        Me.wChooseTeam.Controls.Add(Me.rbInvisible)
        Me.wChooseTeam.Controls.Add(Me.Label3)
        Me.wChooseTeam.Controls.Add(Me.Label4)
        Me.wChooseTeam.Controls.Add(Me.txtPass)
        Me.wChooseTeam.Controls.Add(Me.lblTeamOK)
        Me.wChooseTeam.Description = ""
        Me.wChooseTeam.Location = New System.Drawing.Point(19, 73)
        Me.wChooseTeam.Name = "wChooseTeam"
        Me.wChooseTeam.NextPage = Me.FinishPage
        Me.wChooseTeam.PreviousPage = Me.wServerChosen
        Me.wChooseTeam.Size = New System.Drawing.Size(459, 227)
        Me.wChooseTeam.TabIndex = 1009
        Me.wChooseTeam.Text = "Server visibility"
        '
        'btnCheck
        '
        Me.btnCheck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCheck.Location = New System.Drawing.Point(346, 179)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.TabIndex = 3
        Me.btnCheck.Text = "Check"
        '
        'txtTeam
        '
        Me.txtTeam.Location = New System.Drawing.Point(321, 111)
        Me.txtTeam.Name = "txtTeam"
        Me.txtTeam.TabIndex = 2
        Me.txtTeam.Text = ""
        '
        'rbVisible
        '
        Me.rbVisible.Checked = True
        Me.rbVisible.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbVisible.Location = New System.Drawing.Point(32, 79)
        Me.rbVisible.Name = "rbVisible"
        Me.rbVisible.Size = New System.Drawing.Size(148, 24)
        Me.rbVisible.TabIndex = 1
        Me.rbVisible.TabStop = True
        Me.rbVisible.Text = "Everybody can connect"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(31, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(390, 53)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "If you are a member of a Dart Team created on the DartPro website, you can choose" & _
            " here if you wish to be visible to everybody, or to your team mates only.  If yo" & _
            "u choose the Team option, you need to push the check button before you can click" & _
            " next."
        '
        'rbInvisible
        '
        Me.rbInvisible.Location = New System.Drawing.Point(32, 111)
        Me.rbInvisible.Name = "rbInvisible"
        Me.rbInvisible.Size = New System.Drawing.Size(175, 24)
        Me.rbInvisible.TabIndex = 1
        Me.rbInvisible.Text = "Only team mates can connect"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(213, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Team"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(213, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Password"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(321, 146)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.TabIndex = 2
        Me.txtPass.Text = ""
        '
        'lblTeamOK
        '
        Me.lblTeamOK.ForeColor = System.Drawing.Color.Red
        Me.lblTeamOK.Location = New System.Drawing.Point(32, 179)
        Me.lblTeamOK.Name = "lblTeamOK"
        Me.lblTeamOK.Size = New System.Drawing.Size(235, 20)
        Me.lblTeamOK.TabIndex = 0
        Me.lblTeamOK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FinishPage
        '
        Me.FinishPage.FinishText = "You have successfully completed the setup."
        Me.FinishPage.Location = New System.Drawing.Point(177, 66)
        Me.FinishPage.Name = "FinishPage"
        Me.FinishPage.PreviousPage = Me.wChooseTeam
        Me.FinishPage.Size = New System.Drawing.Size(307, 234)
        Me.FinishPage.TabIndex = 1006
        Me.FinishPage.Text = "Completing this Wizard"
        '
        'wClientChosen
        '
        Me.wClientChosen.AllowMoveNext = False
        Me.wClientChosen.Controls.Add(Me.txtEncrypted)
        Me.wClientChosen.Controls.Add(Me.rbPlain)
        Me.wClientChosen.Controls.Add(Me.lblTim1)
        Me.wClientChosen.Controls.Add(Me.txtIP1)
        Me.wClientChosen.Controls.Add(Me.txtIP3)
        Me.wClientChosen.Controls.Add(Me.rbEncrypted)
        Me.wClientChosen.Controls.Add(Me.txtIP4)
        Me.wClientChosen.Controls.Add(Me.txtIP2)
        Me.wClientChosen.Controls.Add(Me.txtIP5)
        Me.wClientChosen.Controls.Add(Me.lblConnect)
        Me.wClientChosen.Controls.Add(Me.lblValid)
        Me.wClientChosen.Description = "Connect direct or through the DartPro website"
        Me.wClientChosen.Location = New System.Drawing.Point(19, 73)
        Me.wClientChosen.Name = "wClientChosen"
        Me.wClientChosen.NextPage = Me.FinishPage
        Me.wClientChosen.PreviousPage = Me.wClientOrServer
        Me.wClientChosen.Size = New System.Drawing.Size(459, 227)
        Me.wClientChosen.TabIndex = 1008
        Me.wClientChosen.Text = "Client"
        '
        'frmClientServer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.ClientSize = New System.Drawing.Size(497, 360)
        Me.Controls.Add(Me.wChooseClientServer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClientServer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Host or Join a Game"
        Me.wChooseClientServer.ResumeLayout(False)
        Me.wWelcomePage.ResumeLayout(False)
        Me.wClientOrServer.ResumeLayout(False)
        Me.wServerChosen.ResumeLayout(False)
        Me.wChooseTeam.ResumeLayout(False)
        Me.wClientChosen.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
