' Part of the stand-in for System.Data.OleDb (Microsoft Jet provider), which Mono does not
' implement: the reader that OleDbCommand hands to Fill. It reads through Mono.Data.Sqlite's reader,
' except that a column declared REAL, which that reader returns as Single, is returned as the
' Double that SQLite stores (Jet's Double), so values read back equal the values written.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' This class is Friend, whereas the real OleDbDataReader is public, so outside this assembly
    ''' it can only be used as a DbDataReader.
    ''' </summary>
    Friend NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly m_Inner As SqliteDataReader
        Private ReadOnly m_Command As SqliteCommand

        Friend Sub New(ByVal inner As SqliteDataReader, ByVal command As SqliteCommand)
            m_Inner = inner
            m_Command = command
        End Sub

        Private Function IsSingle(ByVal ordinal As Integer) As Boolean
            Return m_Inner.GetFieldType(ordinal) Is GetType(Single)
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            If IsSingle(ordinal) Then Return GetType(Double)
            Return m_Inner.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            If IsSingle(ordinal) AndAlso Not m_Inner.IsDBNull(ordinal) Then Return m_Inner.GetDouble(ordinal)
            Return m_Inner.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim count As Integer = Math.Min(values.Length, m_Inner.FieldCount)
            For i As Integer = 0 To count - 1
                values(i) = GetValue(i)
            Next
            Return count
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim schema As DataTable = m_Inner.GetSchemaTable()
            If schema Is Nothing Then Return Nothing
            For Each row As DataRow In schema.Rows
                If row(SchemaTableColumn.DataType) Is GetType(Single) Then row(SchemaTableColumn.DataType) = GetType(Double)
            Next
            Return schema
        End Function

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(m_Inner.GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return m_Inner.GetDouble(ordinal)
        End Function

        ''' <summary>
        ''' The real reader does no conversion here and throws InvalidCastException unless the
        ''' column is single-precision. This stub instead narrows the stored Double of any REAL
        ''' column to Single, losing precision.
        ''' </summary>
        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return CSng(m_Inner.GetDouble(ordinal))
        End Function

        Public Overrides ReadOnly Property Depth() As Integer
            Get
                Return m_Inner.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount() As Integer
            Get
                Return m_Inner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows() As Boolean
            Get
                Return m_Inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed() As Boolean
            Get
                Return m_Inner.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected() As Integer
            Get
                Return m_Inner.RecordsAffected
            End Get
        End Property

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return m_Inner.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return m_Inner.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return m_Inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return m_Inner.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return m_Inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return m_Inner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As DateTime
            Return m_Inner.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return m_Inner.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return m_Inner.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return m_Inner.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return m_Inner.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return m_Inner.GetInt64(ordinal)
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return m_Inner.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return m_Inner.GetOrdinal(name)
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return m_Inner.GetString(ordinal)
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return m_Inner.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Public Overrides Function NextResult() As Boolean
            Return Wrap(Function() m_Inner.NextResult())
        End Function

        Public Overrides Function Read() As Boolean
            Return Wrap(Function() m_Inner.Read())
        End Function

        ''' <summary>Runs a step of the reader, reporting SQLite's errors as OleDbException.</summary>
        Private Shared Function Wrap(ByVal [step] As Func(Of Boolean)) As Boolean
            Try
                Return [step]()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Public Overrides Sub Close()
            ' Close also disposes m_Command, so the reader must be given a command that nothing
            ' else still needs.
            m_Inner.Close()
            m_Command.Dispose()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
