' An About dialog: Load attaches mail and web targets to two link labels, and each link-click
' handler passes the clicked link's data to OpenLink only when it carries the expected prefix.
Option Strict On
Option Explicit On 

Imports System
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Diagnostics

Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs after InitializeComponent, so the designer-made first link already exists to
        ' receive this data.
        Me.Link.Links(0).LinkData = "mailto:feeds@app.example"
        ' Start 0 and length 16 tie this second target to the label's first 16 characters.
        Me.Link.Links.Add(0, 16, "mailto:mail@app.example")
        Me.lblTim.Links(0).LinkData = "http://www.components.example/net/"
    End Sub

    Private Sub Link_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link.LinkClicked
        Dim Target As String = CStr(e.Link.LinkData)

        ' Only mailto targets pass; other link data is ignored.
        If Not (Target = Nothing) And Target.StartsWith("mailto") Then
            OpenLink(Target)
        End If

    End Sub

    Private Sub lblTim_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblTim.LinkClicked
        Dim Target As String = CStr(e.Link.LinkData)

        If Not (Target = Nothing) And Target.StartsWith("http://www") Then
            OpenLink(Target)
        End If

    End Sub

    Private Sub lblTim1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim Target As String = CStr(e.Link.LinkData)

        If Not (Target = Nothing) And Target.StartsWith("http://www") Then
            OpenLink(Target)
        End If

    End Sub
End Class
