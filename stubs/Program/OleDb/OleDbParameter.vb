' Stand-in for System.Data.OleDb.OleDbParameter, OleDbParameterCollection and OleDbType
' (Microsoft Jet provider), which Mono does not implement. The value is handed to SQLite in one
' stored form per type, so that the optimistic WHERE clauses of DataAdapter.Update match what was
' stored: dates as yyyy-MM-dd text (with " HH:mm:ss" when there is a time), Yes/No as 1 or 0.
Imports System.Data.Common
Imports System.Globalization

Namespace Global.System.Data.OleDb

    ''' <summary>The OLE DB types the program uses (values as in OLE DB).</summary>
    Public Enum OleDbType
        Empty = 0
        [Integer] = 3
        [Double] = 5
        [Boolean] = 11
        DBDate = 133
        VarWChar = 202
    End Enum

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Private m_ParameterName As String = ""
        Private m_OleDbType As OleDbType = OleDbType.Empty
        Private m_Direction As ParameterDirection = ParameterDirection.Input
        Private m_IsNullable As Boolean
        Private m_Precision As Byte
        Private m_Scale As Byte
        Private m_Size As Integer
        Private m_SourceColumn As String = ""
        Private m_SourceColumnNullMapping As Boolean
        Private m_SourceVersion As DataRowVersion = DataRowVersion.Current
        Private m_Value As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            m_ParameterName = name
            m_OleDbType = dataType
            m_Size = size
            m_SourceColumn = srcColumn
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal srcColumn As String, ByVal srcVersion As DataRowVersion, ByVal value As Object)
            m_ParameterName = parameterName
            m_OleDbType = dbType
            m_Size = size
            m_Direction = direction
            m_IsNullable = isNullable
            m_Precision = precision
            m_Scale = scale
            m_SourceColumn = srcColumn
            m_SourceVersion = srcVersion
            m_Value = value
        End Sub

        Public Property OleDbType() As OleDbType
            Get
                Return m_OleDbType
            End Get
            Set(ByVal value As OleDbType)
                m_OleDbType = value
            End Set
        End Property

        Public Overrides Property DbType() As DbType
            Get
                ' A type that was never set stays Empty and reports String. The real
                ' OleDbParameter infers its type from Value; this stub never does, so StoredValue
                ' passes such values through unchanged, apart from dates and Booleans.
                Select Case m_OleDbType
                    Case OleDbType.Integer : Return DbType.Int32
                    Case OleDbType.Double : Return DbType.Double
                    Case OleDbType.Boolean : Return DbType.Boolean
                    Case OleDbType.DBDate : Return DbType.Date
                    Case Else : Return DbType.String
                End Select
            End Get
            Set(ByVal value As DbType)
                ' Here several DbTypes fall onto one type (Int64 and Int16 to Integer, Single and
                ' Decimal to Double, DateTime to DBDate), where the real class keeps them apart as
                ' BigInt, SmallInt, Single, Decimal and DBTimeStamp. Any DbType not listed becomes
                ' Empty.
                Select Case value
                    Case DbType.Byte, DbType.SByte, DbType.Int16, DbType.Int32, DbType.Int64, DbType.UInt16, DbType.UInt32, DbType.UInt64
                        m_OleDbType = OleDbType.Integer
                    Case DbType.Double, DbType.Single, DbType.Decimal, DbType.Currency, DbType.VarNumeric
                        m_OleDbType = OleDbType.Double
                    Case DbType.Boolean
                        m_OleDbType = OleDbType.Boolean
                    Case DbType.Date, DbType.DateTime, DbType.DateTime2
                        m_OleDbType = OleDbType.DBDate
                    Case DbType.String, DbType.AnsiString, DbType.StringFixedLength, DbType.AnsiStringFixedLength
                        m_OleDbType = OleDbType.VarWChar
                    Case Else
                        m_OleDbType = OleDbType.Empty
                End Select
            End Set
        End Property

        ''' <summary>
        ''' The type resets to Empty, not to one inferred from Value as in the real class.
        ''' </summary>
        Public Overrides Sub ResetDbType()
            m_OleDbType = OleDbType.Empty
        End Sub

        Public Overrides Property Direction() As ParameterDirection
            Get
                Return m_Direction
            End Get
            Set(ByVal value As ParameterDirection)
                m_Direction = value
            End Set
        End Property

        Public Overrides Property IsNullable() As Boolean
            Get
                Return m_IsNullable
            End Get
            Set(ByVal value As Boolean)
                m_IsNullable = value
            End Set
        End Property

        Public Overrides Property ParameterName() As String
            Get
                Return m_ParameterName
            End Get
            Set(ByVal value As String)
                m_ParameterName = If(value, "")
            End Set
        End Property

        Public Shadows Property Precision() As Byte
            Get
                Return m_Precision
            End Get
            Set(ByVal value As Byte)
                m_Precision = value
            End Set
        End Property

        Public Shadows Property Scale() As Byte
            Get
                Return m_Scale
            End Get
            Set(ByVal value As Byte)
                m_Scale = value
            End Set
        End Property

        Public Overrides Property Size() As Integer
            Get
                Return m_Size
            End Get
            Set(ByVal value As Integer)
                m_Size = value
            End Set
        End Property

        Public Overrides Property SourceColumn() As String
            Get
                Return m_SourceColumn
            End Get
            Set(ByVal value As String)
                m_SourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping() As Boolean
            Get
                Return m_SourceColumnNullMapping
            End Get
            Set(ByVal value As Boolean)
                m_SourceColumnNullMapping = value
            End Set
        End Property

        Public Overrides Property SourceVersion() As DataRowVersion
            Get
                Return m_SourceVersion
            End Get
            Set(ByVal value As DataRowVersion)
                m_SourceVersion = value
            End Set
        End Property

        Public Overrides Property Value() As Object
            Get
                Return m_Value
            End Get
            Set(ByVal value As Object)
                m_Value = value
            End Set
        End Property

        ''' <summary>The value in the form SQLite stores for this parameter's type.</summary>
        Friend Function StoredValue() As Object
            Dim v As Object = m_Value
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            Dim inv As CultureInfo = CultureInfo.InvariantCulture
            Select Case m_OleDbType
                Case OleDbType.Integer
                    ' The value is widened to Int64, so nothing holds it to the 32-bit range of
                    ' OleDbType.Integer.
                    Return Convert.ToInt64(v, inv)
                Case OleDbType.Double
                    Return Convert.ToDouble(v, inv)
                Case OleDbType.Boolean
                    Return If(Convert.ToBoolean(v, inv), 1, 0)
                Case OleDbType.DBDate
                    If TypeOf v Is String Then v = DateTime.Parse(CStr(v), CultureInfo.CurrentCulture)
                    ' An OLE DB DBDate holds only a date, but here a time other than midnight is
                    ' kept in the stored text. A string value is parsed in the current culture.
                    Return DateText(Convert.ToDateTime(v, inv))
            End Select
            If TypeOf v Is DateTime Then Return DateText(DirectCast(v, DateTime))
            If TypeOf v Is Boolean Then Return If(DirectCast(v, Boolean), 1, 0)
            If m_OleDbType = OleDbType.VarWChar Then Return Convert.ToString(v, inv)
            Return v
        End Function

        Private Shared Function DateText(ByVal d As DateTime) As String
            If d.TimeOfDay = TimeSpan.Zero Then Return d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly m_Items As New List(Of OleDbParameter)

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            m_Items.Add(value)
            Return value
        End Function

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return m_Items(index)
            End Get
            Set(ByVal value As OleDbParameter)
                m_Items(index) = value
            End Set
        End Property

        Public Overrides ReadOnly Property Count() As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot() As Object
            Get
                Return DirectCast(m_Items, ICollection).SyncRoot
            End Get
        End Property

        Public Overrides Function Add(ByVal value As Object) As Integer
            ' Nothing, or a parameter already held by another collection, is added without a
            ' check; the real collection throws ArgumentNullException or ArgumentException.
            m_Items.Add(DirectCast(value, OleDbParameter))
            Return m_Items.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each value As Object In values
                Add(value)
            Next
        End Sub

        Public Overrides Sub Clear()
            m_Items.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            DirectCast(m_Items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return m_Items.GetEnumerator()
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return m_Items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return m_Items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            m_Items.Insert(index, DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            m_Items.Remove(DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            m_Items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            m_Items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return m_Items(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return m_Items(IndexOf(parameterName))
        End Function

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            m_Items(index) = DirectCast(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            m_Items(IndexOf(parameterName)) = DirectCast(value, OleDbParameter)
        End Sub

    End Class

End Namespace
