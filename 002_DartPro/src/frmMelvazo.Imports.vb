Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Math
Imports System.Globalization.CultureInfo
Imports System.Drawing
Imports System.DateTime

Partial Public Class frmMelvazo
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
