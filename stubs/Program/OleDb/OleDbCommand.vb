' Stand-in for System.Data.OleDb.OleDbCommand (Microsoft Jet provider), which Mono does not
' implement. The command runs on the connection's SQLite database through Mono.Data.Sqlite: the
' positional ? parameters are bound in collection order, and "@@IDENTITY" is read as SQLite's
' last_insert_rowid(). Nothing is prepared when CommandText is set, only when the command runs.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private m_CommandText As String = ""
        Private m_Connection As OleDbConnection
        Private m_Transaction As DbTransaction
        Private ReadOnly m_Parameters As New OleDbParameterCollection
        Private m_CommandTimeout As Integer = 30
        Private m_CommandType As CommandType = CommandType.Text
        Private m_UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Private m_DesignTimeVisible As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            m_CommandText = If(cmdText, "")
            m_Connection = connection
        End Sub

        Public Overrides Property CommandText() As String
            Get
                Return m_CommandText
            End Get
            Set(ByVal value As String)
                m_CommandText = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout() As Integer
            Get
                Return m_CommandTimeout
            End Get
            Set(ByVal value As Integer)
                m_CommandTimeout = value
            End Set
        End Property

        ''' <summary>
        ''' The command type is kept but BuildCommand never reads it, so the text always runs as
        ''' SQL, while OleDbCommand also handles StoredProcedure and TableDirect.
        ''' </summary>
        Public Overrides Property CommandType() As CommandType
            Get
                Return m_CommandType
            End Get
            Set(ByVal value As CommandType)
                m_CommandType = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible() As Boolean
            Get
                Return m_DesignTimeVisible
            End Get
            Set(ByVal value As Boolean)
                m_DesignTimeVisible = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource() As UpdateRowSource
            Get
                Return m_UpdatedRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                m_UpdatedRowSource = value
            End Set
        End Property

        Public Shadows Property Connection() As OleDbConnection
            Get
                Return m_Connection
            End Get
            Set(ByVal value As OleDbConnection)
                m_Connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection() As DbConnection
            Get
                Return m_Connection
            End Get
            Set(ByVal value As DbConnection)
                m_Connection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return m_Parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                Return m_Parameters
            End Get
        End Property

        ''' <summary>
        ''' The transaction is kept but neither given to the SQLite command nor checked, whereas
        ''' OleDbCommand throws when its connection has a pending transaction that this property
        ''' does not name.
        ''' </summary>
        Protected Overrides Property DbTransaction() As DbTransaction
            Get
                Return m_Transaction
            End Get
            Set(ByVal value As DbTransaction)
                m_Transaction = value
            End Set
        End Property

        ''' <summary>
        ''' Cancel does nothing in this stub, while OleDbCommand's Cancel tries to stop a running
        ''' command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Prepare does nothing in this stub, unlike OleDbCommand's, which prepares the command on
        ''' the data source.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = BuildCommand()
                Try
                    Return cmd.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw New OleDbException(ex.Message, ex)
                End Try
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = BuildCommand()
                Try
                    Return cmd.ExecuteScalar()
                Catch ex As SqliteException
                    Throw New OleDbException(ex.Message, ex)
                End Try
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            ' The SQLite command goes when its reader is closed.
            Dim cmd As SqliteCommand = BuildCommand()
            Try
                Return New OleDbDataReader(cmd.ExecuteReader(behavior), cmd)
            Catch ex As SqliteException
                cmd.Dispose()
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        ''' <summary>The SQLite command for this text and these parameter values.</summary>
        Private Function BuildCommand() As SqliteCommand
            If m_Connection Is Nothing Then Throw New InvalidOperationException("The command has no Connection.")
            Dim cmd As SqliteCommand = m_Connection.Inner.CreateCommand()
            ' Jet's @@IDENTITY is the key of the last row inserted on this connection.
            cmd.CommandText = Regex.Replace(m_CommandText, "@@IDENTITY", "last_insert_rowid()", RegexOptions.IgnoreCase)
            cmd.CommandTimeout = m_CommandTimeout
            ' Unnamed SQLite parameters bind to the ? marks in the order they are added.
            For Each p As OleDbParameter In m_Parameters
                Dim sp As SqliteParameter = cmd.CreateParameter()
                sp.Value = p.StoredValue()
                cmd.Parameters.Add(sp)
            Next
            Return cmd
        End Function

    End Class

End Namespace
