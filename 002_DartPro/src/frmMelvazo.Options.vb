Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports System.Math
Imports System.Windows.Forms

Partial Public Class frmMelvazo
    Inherits System.Windows.Forms.Form

End Class
