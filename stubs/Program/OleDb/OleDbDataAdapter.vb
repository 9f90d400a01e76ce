' Stand-in for System.Data.OleDb.OleDbDataAdapter and its RowUpdating/RowUpdated events
' (Microsoft Jet provider), which Mono does not implement. Fill and Update are DbDataAdapter's own,
' running the OleDbCommand stand-ins on SQLite. After a row is inserted into a table whose key is
' an auto-increment column, the row gets the key the database gave it.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Delegate Sub OleDbRowUpdatingEventHandler(ByVal sender As Object, ByVal e As OleDbRowUpdatingEventArgs)
    Public Delegate Sub OleDbRowUpdatedEventHandler(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)

    Public NotInheritable Class OleDbRowUpdatingEventArgs
        Inherits RowUpdatingEventArgs

        Public Sub New(ByVal dataRow As DataRow, ByVal command As IDbCommand, ByVal statementType As StatementType, ByVal tableMapping As DataTableMapping)
            MyBase.New(dataRow, command, statementType, tableMapping)
        End Sub

        Public Shadows Property Command() As OleDbCommand
            Get
                Return DirectCast(MyBase.Command, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.Command = value
            End Set
        End Property
    End Class

    Public NotInheritable Class OleDbRowUpdatedEventArgs
        Inherits RowUpdatedEventArgs

        Public Sub New(ByVal dataRow As DataRow, ByVal command As IDbCommand, ByVal statementType As StatementType, ByVal tableMapping As DataTableMapping)
            MyBase.New(dataRow, command, statementType, tableMapping)
        End Sub

        Public Shadows ReadOnly Property Command() As OleDbCommand
            Get
                Return DirectCast(MyBase.Command, OleDbCommand)
            End Get
        End Property
    End Class

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Event RowUpdating As OleDbRowUpdatingEventHandler
        Public Event RowUpdated As OleDbRowUpdatedEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            Me.New(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Shadows Property SelectCommand() As OleDbCommand
            Get
                Return DirectCast(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand() As OleDbCommand
            Get
                Return DirectCast(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand() As OleDbCommand
            Get
                Return DirectCast(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand() As OleDbCommand
            Get
                Return DirectCast(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property

        Protected Overrides Function CreateRowUpdatingEvent(ByVal dataRow As DataRow, ByVal command As IDbCommand, ByVal statementType As StatementType, ByVal tableMapping As DataTableMapping) As RowUpdatingEventArgs
            Return New OleDbRowUpdatingEventArgs(dataRow, command, statementType, tableMapping)
        End Function

        Protected Overrides Function CreateRowUpdatedEvent(ByVal dataRow As DataRow, ByVal command As IDbCommand, ByVal statementType As StatementType, ByVal tableMapping As DataTableMapping) As RowUpdatedEventArgs
            Return New OleDbRowUpdatedEventArgs(dataRow, command, statementType, tableMapping)
        End Function

        Protected Overrides Sub OnRowUpdating(ByVal value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, DirectCast(value, OleDbRowUpdatingEventArgs))
        End Sub

        Protected Overrides Sub OnRowUpdated(ByVal value As RowUpdatedEventArgs)
            ' The real OleDbDataAdapter leaves an auto-increment key as the DataTable numbered it.
            ' Here, when an insert succeeds and affects one row, the stored key is taken before
            ' RowUpdated is raised, so RowUpdated handlers already see it.
            If value.Status = UpdateStatus.Continue AndAlso value.StatementType = StatementType.Insert AndAlso value.RecordsAffected = 1 Then
                TakeNewKey(value)
            End If
            RaiseEvent RowUpdated(Me, DirectCast(value, OleDbRowUpdatedEventArgs))
        End Sub

        ''' <summary>
        ''' A table keyed on one auto-increment column numbers its new rows itself, so the new row
        ''' is given the key SQLite stored (the rowid of the last insert on this connection);
        ''' without it, a row deleted right after it was saved would not be found.
        ''' </summary>
        Private Sub TakeNewKey(ByVal e As RowUpdatedEventArgs)
            Dim key() As DataColumn = e.Row.Table.PrimaryKey
            If key.Length <> 1 OrElse Not key(0).AutoIncrement OrElse key(0).ReadOnly Then Return
            Dim cmd As OleDbCommand = DirectCast(e.Command, OleDbCommand)
            Dim newKey As Object
            Using getKey As SqliteCommand = cmd.Connection.Inner.CreateCommand()
                getKey.CommandText = "SELECT last_insert_rowid()"
                newKey = getKey.ExecuteScalar()
            End Using
            ' Convert.ChangeType brings SQLite's Int64 to the key column's type before comparing,
            ' so a row whose key already matches is left untouched.
            If Not Object.Equals(Convert.ChangeType(newKey, key(0).DataType), e.Row(key(0))) Then
                e.Row(key(0)) = newKey
            End If
        End Sub

    End Class

End Namespace
