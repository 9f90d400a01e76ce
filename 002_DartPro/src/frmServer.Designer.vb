<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServer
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

    Friend WithEvents lblPlayers As System.Windows.Forms.Label
    Friend WithEvents lstPlayers As System.Windows.Forms.ListBox
    Friend WithEvents btnKick As System.Windows.Forms.Button
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ctmTray As System.Windows.Forms.ContextMenu
    Friend WithEvents cmOpen As System.Windows.Forms.MenuItem
    Friend WithEvents cmStop As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblPlayers = New System.Windows.Forms.Label()
        Me.lstPlayers = New System.Windows.Forms.ListBox()
        Me.btnKick = New System.Windows.Forms.Button()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ctmTray = New System.Windows.Forms.ContextMenu()
        Me.cmOpen = New System.Windows.Forms.MenuItem()
        Me.cmStop = New System.Windows.Forms.MenuItem()
        Me.SuspendLayout()
        '
        'lblPlayers
        '
        Me.lblPlayers.Location = New System.Drawing.Point(8, 8)
        Me.lblPlayers.Name = "lblPlayers"
        Me.lblPlayers.Size = New System.Drawing.Size(300, 16)
        Me.lblPlayers.Text = "Players"
        '
        'lstPlayers
        '
        Me.lstPlayers.Location = New System.Drawing.Point(8, 26)
        Me.lstPlayers.Name = "lstPlayers"
        Me.lstPlayers.Size = New System.Drawing.Size(300, 43)
        Me.lstPlayers.TabIndex = 0
        '
        'btnKick
        '
        Me.btnKick.Location = New System.Drawing.Point(316, 26)
        Me.btnKick.Name = "btnKick"
        Me.btnKick.Size = New System.Drawing.Size(80, 24)
        Me.btnKick.TabIndex = 1
        Me.btnKick.Text = "Kick"
        '
        'txtLog
        '
        Me.txtLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLog.Location = New System.Drawing.Point(8, 78)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.Size = New System.Drawing.Size(388, 150)
        Me.txtLog.TabIndex = 2
        '
        'txtMessage
        '
        Me.txtMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessage.Location = New System.Drawing.Point(8, 236)
        Me.txtMessage.MaxLength = 200
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(300, 20)
        Me.txtMessage.TabIndex = 3
        '
        'btnSend
        '
        Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSend.Location = New System.Drawing.Point(316, 234)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(80, 24)
        Me.btnSend.TabIndex = 4
        Me.btnSend.Text = "Send"
        '
        'ctmTray
        '
        Me.ctmTray.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmOpen, Me.cmStop})
        Me.cmOpen.Index = 0
        Me.cmOpen.Text = "Open GameServer"
        Me.cmStop.Index = 1
        Me.cmStop.Text = "Stop GameServer"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenu = Me.ctmTray
        Me.NotifyIcon1.Icon = System.Drawing.SystemIcons.Application
        Me.NotifyIcon1.Text = "DartPro GameServer"
        '
        'frmServer
        '
        Me.AcceptButton = Me.btnSend
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(404, 266)
        Me.Controls.Add(Me.lblPlayers)
        Me.Controls.Add(Me.lstPlayers)
        Me.Controls.Add(Me.btnKick)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.btnSend)
        Me.MaximizeBox = False
        Me.Name = "frmServer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DartPro GameServer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
