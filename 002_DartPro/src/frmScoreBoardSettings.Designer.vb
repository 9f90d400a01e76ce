Imports system.drawing
Imports GarnoLio

Partial Class frmScoreBoardSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lcd As GarnoLio.LCD
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboMode As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents cboColors As System.Windows.Forms.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnTextColor As System.Windows.Forms.Button
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents lblLook As System.Windows.Forms.Label
    Friend WithEvents btnDefaultTextColor As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cboColors = New System.Windows.Forms.ComboBox()
        Me.cboMode = New System.Windows.Forms.ComboBox()
        Me.lcd = New GarnoLio.LCD()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblLook = New System.Windows.Forms.Label()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.btnTextColor = New System.Windows.Forms.Button()
        Me.btnDefaultTextColor = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cboColors
        '
        Me.cboColors.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cboColors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboColors.Items.AddRange(New Object() {"Blue", "Blueish", "Dark Blue", "Grey", "Dark Grey", "Light Green", "Dark Green", "Orange", "Pink", "Purple", "Red", "Dark Red", "Yellow", "Dark Yellow", "Gold"})
        Me.cboColors.Location = New System.Drawing.Point(134, 200)
        Me.cboColors.Name = "cboColors"
        Me.cboColors.Size = New System.Drawing.Size(121, 21)
        Me.cboColors.TabIndex = 8
        '
        'cboMode
        '
        Me.cboMode.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cboMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMode.Items.AddRange(New Object() {"LCD", "Classic"})
        Me.cboMode.Location = New System.Drawing.Point(134, 168)
        Me.cboMode.Name = "cboMode"
        Me.cboMode.Size = New System.Drawing.Size(121, 21)
        Me.cboMode.TabIndex = 18
        Me.cboMode.TabStop = False
        '
        'lcd
        '
        Me.lcd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcd.BackGroundFill = GarnoLio.LCD.LCDBackColor.DarkGrey
        Me.lcd.CustomColor = False
        Me.lcd.Digits = 3
        Me.lcd.FontBlue = CType(100, Byte)
        Me.lcd.FontGreen = CType(66, Byte)
        Me.lcd.FontRed = CType(44, Byte)
        Me.lcd.Location = New System.Drawing.Point(8, 8)
        Me.lcd.Look = GarnoLio.LCD.Mode.LCD
        Me.lcd.Name = "lcd"
        Me.lcd.Size = New System.Drawing.Size(258, 144)
        Me.lcd.TabIndex = 21
        Me.lcd.TextSize = 100.0!
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(179, 344)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 19
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(91, 344)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Text = "Cancel"
        '
        'lblLook
        '
        Me.lblLook.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblLook.Location = New System.Drawing.Point(28, 168)
        Me.lblLook.Name = "lblLook"
        Me.lblLook.Size = New System.Drawing.Size(100, 21)
        Me.lblLook.TabIndex = 22
        Me.lblLook.Text = "Look:"
        Me.lblLook.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblColor
        '
        Me.lblColor.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblColor.Location = New System.Drawing.Point(28, 200)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.TabIndex = 22
        Me.lblColor.Text = "Background color:"
        Me.lblColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnTextColor
        '
        Me.btnTextColor.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnTextColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTextColor.Location = New System.Drawing.Point(134, 232)
        Me.btnTextColor.Name = "btnTextColor"
        Me.btnTextColor.Size = New System.Drawing.Size(121, 23)
        Me.btnTextColor.TabIndex = 19
        Me.btnTextColor.Text = "Set Text Color"
        '
        'btnDefaultTextColor
        '
        Me.btnDefaultTextColor.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnDefaultTextColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDefaultTextColor.Location = New System.Drawing.Point(133, 264)
        Me.btnDefaultTextColor.Name = "btnDefaultTextColor"
        Me.btnDefaultTextColor.Size = New System.Drawing.Size(121, 23)
        Me.btnDefaultTextColor.TabIndex = 19
        Me.btnDefaultTextColor.Text = "DefaultText Color"
        '
        'frmScoreBoardSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(282, 384)
        Me.Controls.Add(Me.lblLook)
        Me.Controls.Add(Me.cboColors)
        Me.Controls.Add(Me.cboMode)
        Me.Controls.Add(Me.lcd)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblColor)
        Me.Controls.Add(Me.btnTextColor)
        Me.Controls.Add(Me.btnDefaultTextColor)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmScoreBoardSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Scoreboard Settings"
        Me.ResumeLayout(False)

    End Sub

End Class
