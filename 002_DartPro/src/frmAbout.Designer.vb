Option Strict On
Option Explicit On 

Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports System.Diagnostics

Partial Class frmAbout
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Link As System.Windows.Forms.LinkLabel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTim As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Link = New System.Windows.Forms.LinkLabel
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblTim = New System.Windows.Forms.LinkLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 183)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(416, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "DartPro 2.9.0.0"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 211)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(416, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Copyright © 2001 - 2007 by RenleRel"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Link
        '
        Me.Link.ActiveLinkColor = System.Drawing.Color.Transparent
        Me.Link.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Link.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.Link.DisabledLinkColor = System.Drawing.Color.Transparent
        Me.Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Link.ForeColor = System.Drawing.Color.Transparent
        Me.Link.LinkColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Link.Location = New System.Drawing.Point(0, 311)
        Me.Link.Name = "Link"
        Me.Link.Size = New System.Drawing.Size(252, 20)
        Me.Link.TabIndex = 10
        Me.Link.TabStop = True
        Me.Link.Text = "mail@app.example"
        Me.Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Link.VisitedLinkColor = System.Drawing.Color.Transparent
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(353, 308)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 283)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(416, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Send your Questions and Wishes to:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 239)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(312, 36)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "SandDock, SandBar, WizardFramework Copyright (c) 2006 by:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTim
        '
        Me.lblTim.ActiveLinkColor = System.Drawing.Color.Transparent
        Me.lblTim.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTim.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.lblTim.DisabledLinkColor = System.Drawing.Color.Transparent
        Me.lblTim.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTim.ForeColor = System.Drawing.Color.Transparent
        Me.lblTim.LinkColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.lblTim.Location = New System.Drawing.Point(195, 255)
        Me.lblTim.Name = "lblTim"
        Me.lblTim.Size = New System.Drawing.Size(104, 20)
        Me.lblTim.TabIndex = 0
        Me.lblTim.TabStop = True
        Me.lblTim.Text = "Alex Sample"
        Me.lblTim.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTim.VisitedLinkColor = System.Drawing.Color.Transparent
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(152, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(130, 165)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'frmAbout
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(249, Byte), CType(249, Byte), CType(249, Byte))
        Me.ClientSize = New System.Drawing.Size(434, 344)
        Me.Controls.Add(Me.lblTim)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Link)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(44, Byte), CType(66, Byte), CType(100, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About DartPro"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
