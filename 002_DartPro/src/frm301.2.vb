Option Explicit On 

Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing
Partial Public Class frm301
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
