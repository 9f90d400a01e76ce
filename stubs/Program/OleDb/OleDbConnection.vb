' Stand-in for System.Data.OleDb.OleDbConnection (Microsoft Jet provider), which Mono does not
' implement. The .mdb file named by "Data Source" is an SQLite database opened through
' Mono.Data.Sqlite. The path is resolved the way Windows would: backslashes, names found whatever
' their case, trailing dots of a name dropped, relative paths against the working folder. A
' missing database is created from the schema script of the same name (X.sql beside X.mdb).
Imports System.Data.Common
Imports System.IO
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private Shared ReadOnly CreateLock As New Object
        Private m_ConnectionString As String = ""
        Private m_Inner As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            m_ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString() As String
            Get
                Return m_ConnectionString
            End Get
            Set(ByVal value As String)
                If State <> ConnectionState.Closed Then Throw New InvalidOperationException("The connection is open.")
                m_ConnectionString = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource() As String
            Get
                Dim value As String = Nothing
                ParseConnectionString(m_ConnectionString).TryGetValue("data source", value)
                Return If(value, "")
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                If m_Inner Is Nothing Then Return ConnectionState.Closed
                Return m_Inner.State
            End Get
        End Property

        ''' <summary>The open SQLite connection the commands run on.</summary>
        Friend ReadOnly Property Inner() As SqliteConnection
            Get
                If m_Inner Is Nothing OrElse m_Inner.State <> ConnectionState.Open Then
                    Throw New InvalidOperationException("The connection's current state is closed.")
                End If
                Return m_Inner
            End Get
        End Property

        Public Overrides Sub Open()
            If State <> ConnectionState.Closed Then Throw New InvalidOperationException("The connection is already open.")
            Dim file As String = ResolvePath(DataSource)
            If Not IO.File.Exists(file) Then CreateFromScript(file)
            Try
                ' Default Timeout is how long a statement waits on a database that another
                ' connection holds locked (fills run on background threads).
                m_Inner = New SqliteConnection("Data Source=" & file & ";Version=3;Default Timeout=30")
                m_Inner.Open()
            Catch ex As SqliteException
                m_Inner = Nothing
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Sub

        Public Overrides Sub Close()
            If m_Inner IsNot Nothing Then
                m_Inner.Dispose()
                m_Inner = Nothing
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand(Nothing, Me)
        End Function

        ''' <summary>
        ''' Splits "key=value;..." into lower-case keys and values. A value may be quoted with " or '
        ''' (a doubled quote inside stands for one). The Jet keys are read like any other and ignored.
        ''' </summary>
        Friend Shared Function ParseConnectionString(ByVal text As String) As Dictionary(Of String, String)
            Dim result As New Dictionary(Of String, String)
            Dim i As Integer = 0
            Do While i < text.Length
                Dim eq As Integer = text.IndexOf("="c, i)
                If eq < 0 Then Exit Do
                Dim key As String = text.Substring(i, eq - i).Trim().TrimStart(";"c).Trim().ToLowerInvariant()
                i = eq + 1
                Do While i < text.Length AndAlso text(i) = " "c
                    i += 1
                Loop
                Dim value As New StringBuilder
                If i < text.Length AndAlso (text(i) = """"c OrElse text(i) = "'"c) Then
                    Dim quote As Char = text(i)
                    i += 1
                    Do While i < text.Length
                        If text(i) = quote Then
                            If i + 1 < text.Length AndAlso text(i + 1) = quote Then
                                value.Append(quote)
                                i += 2
                                Continue Do
                            End If
                            i += 1
                            Exit Do
                        End If
                        value.Append(text(i))
                        i += 1
                    Loop
                    Dim semi As Integer = text.IndexOf(";"c, i)
                    i = If(semi < 0, text.Length, semi + 1)
                Else
                    Dim semi As Integer = text.IndexOf(";"c, i)
                    If semi < 0 Then semi = text.Length
                    value.Append(text.Substring(i, semi - i).Trim())
                    i = semi + 1
                End If
                If key <> "" Then result(key) = value.ToString()
            Loop
            Return result
        End Function

        ''' <summary>
        ''' Resolves a Windows path: \ separates names, a relative path starts at the working folder,
        ''' trailing dots and spaces of a name are dropped (".\Data" after a folder name), and each
        ''' name is matched to an existing file or folder whatever its case.
        ''' </summary>
        Friend Shared Function ResolvePath(ByVal dataSource As String) As String
            Dim p As String = dataSource.Trim().Replace("\"c, "/"c)
            If p = "" Then Throw New OleDbException("No Data Source was given in the connection string.", Nothing)
            If Not Path.IsPathRooted(p) Then p = Directory.GetCurrentDirectory() & "/" & p
            Dim result As String = "/"
            For Each part As String In p.Split("/"c)
                If part = "" OrElse part = "." Then Continue For
                If part = ".." Then
                    result = If(Path.GetDirectoryName(result), "/")
                    Continue For
                End If
                Dim name As String = part.TrimEnd("."c, " "c)
                If name = "" Then Continue For
                result = FindEntry(result, name)
            Next
            Return result
        End Function

        ''' <summary>The entry of the folder named like name, ignoring case; else folder/name.</summary>
        Private Shared Function FindEntry(ByVal folder As String, ByVal name As String) As String
            Dim exact As String = Path.Combine(folder, name)
            If File.Exists(exact) OrElse Directory.Exists(exact) OrElse Not Directory.Exists(folder) Then Return exact
            For Each entry As String In Directory.GetFileSystemEntries(folder)
                If String.Equals(Path.GetFileName(entry), name, StringComparison.OrdinalIgnoreCase) Then Return entry
            Next
            Return exact
        End Function

        ''' <summary>Creates a missing database from the schema script beside it (X.mdb from X.sql).</summary>
        Private Shared Sub CreateFromScript(ByVal file As String)
            SyncLock CreateLock
                If IO.File.Exists(file) Then Return
                Dim script As String = FindEntry(Path.GetDirectoryName(file), Path.GetFileNameWithoutExtension(file) & ".sql")
                If Not IO.File.Exists(script) Then
                    Throw New OleDbException("Could not find file '" & file & "'.", Nothing)
                End If
                ' Built under a temporary name and then moved, so no one opens a half-made database.
                Dim building As String = file & "." & Guid.NewGuid().ToString("N") & ".tmp"
                Try
                    Using cn As New SqliteConnection("Data Source=" & building & ";Version=3")
                        cn.Open()
                        Using tr As SqliteTransaction = cn.BeginTransaction()
                            Using cmd As SqliteCommand = cn.CreateCommand()
                                cmd.Transaction = tr
                                cmd.CommandText = IO.File.ReadAllText(script)
                                cmd.ExecuteNonQuery()
                            End Using
                            tr.Commit()
                        End Using
                    End Using
                    If Not IO.File.Exists(file) Then IO.File.Move(building, file)
                Catch ex As SqliteException
                    Throw New OleDbException(ex.Message, ex)
                Finally
                    If IO.File.Exists(building) Then IO.File.Delete(building)
                End Try
            End SyncLock
        End Sub

    End Class

End Namespace
