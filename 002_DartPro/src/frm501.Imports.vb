Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Windows.Forms.ListView

Partial Public Class frm501
    Inherits System.Windows.Forms.Form

End Class
