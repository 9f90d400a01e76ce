' Stand-in for System.Data.OleDb.OleDbException (Microsoft Jet provider), which Mono does not
' implement: the error the OleDb stand-ins raise when SQLite reports one.
Imports System.Runtime.InteropServices

Namespace Global.System.Data.OleDb

    <Serializable()> _
    Public NotInheritable Class OleDbException
        Inherits ExternalException

        Friend Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

    End Class

End Namespace
