' Stand-in for System.Data.OleDb.OleDbCommandBuilder (Microsoft Jet provider), which Mono does not
' implement. DbCommandBuilder writes the INSERT/UPDATE/DELETE for a one-table SELECT from the key
' information SQLite reports; the commands use positional ? parameters.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            QuotePrefix = "["
            QuoteSuffix = "]"
            DataAdapter = adapter
        End Sub

        Public Shadows Property DataAdapter() As OleDbDataAdapter
            Get
                Return DirectCast(MyBase.DataAdapter, OleDbDataAdapter)
            End Get
            Set(ByVal value As OleDbDataAdapter)
                MyBase.DataAdapter = value
            End Set
        End Property

        ''' <summary>
        ''' This stub sets the parameter type from the column's .NET DataType, and types outside
        ''' these cases keep their default, while OleDbCommandBuilder takes the column's provider
        ''' type instead.
        ''' </summary>
        Protected Overrides Sub ApplyParameterInfo(ByVal parameter As DbParameter, ByVal row As DataRow, ByVal statementType As StatementType, ByVal whereClause As Boolean)
            Dim dataType As Type = TryCast(row(SchemaTableColumn.DataType), Type)
            If dataType Is Nothing Then Return
            Dim p As OleDbParameter = DirectCast(parameter, OleDbParameter)
            Select Case Type.GetTypeCode(dataType)
                Case TypeCode.Boolean : p.OleDbType = OleDbType.Boolean
                Case TypeCode.DateTime : p.OleDbType = OleDbType.DBDate
                Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64 : p.OleDbType = OleDbType.Integer
                Case TypeCode.Single, TypeCode.Double, TypeCode.Decimal : p.OleDbType = OleDbType.Double
                Case TypeCode.String : p.OleDbType = OleDbType.VarWChar
            End Select
        End Sub

        Protected Overrides Function GetParameterName(ByVal parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal.ToString()
        End Function

        Protected Overrides Function GetParameterName(ByVal parameterName As String) As String
            Return parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(ByVal parameterOrdinal As Integer) As String
            Return "?"
        End Function

        Protected Overrides Sub SetRowUpdatingHandler(ByVal adapter As DbDataAdapter)
            ' Called with the old adapter to unhook it, and with a new one to hook it.
            If adapter Is MyBase.DataAdapter Then
                RemoveHandler DirectCast(adapter, OleDbDataAdapter).RowUpdating, AddressOf OleDbRowUpdatingHandler
            Else
                AddHandler DirectCast(adapter, OleDbDataAdapter).RowUpdating, AddressOf OleDbRowUpdatingHandler
            End If
        End Sub

        Private Sub OleDbRowUpdatingHandler(ByVal sender As Object, ByVal e As OleDbRowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub

    End Class

End Namespace
