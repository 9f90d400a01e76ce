''' <summary>
''' Typed DataSet of DartPro.mdb's game tables: "301" (frm301) and "Main" (frm501), both with the
''' columns of their SELECT in order. Date is a DateTime because the forms format it as a date; the
''' twenty turn columns default to "". ID is the key, numbered upwards for new rows.
''' </summary>
Public Class dsDartPro
    Inherits DataSet

    Private m_301 As _301DataTable
    Private m_Main As DataTable

    Public Sub New()
        m_301 = New _301DataTable
        AddGameColumns(m_301)
        Tables.Add(m_301)
        m_Main = New DataTable("Main")
        AddGameColumns(m_Main)
        Tables.Add(m_Main)
    End Sub

    Public ReadOnly Property _301() As _301DataTable
        Get
            Return m_301
        End Get
    End Property

    Public ReadOnly Property Main() As DataTable
        Get
            Return m_Main
        End Get
    End Property

    Private Shared Sub AddGameColumns(ByVal table As DataTable)
        table.Columns.Add("Date", GetType(DateTime))
        table.Columns.Add("Time", GetType(String))
        table.Columns.Add("3 Dart Avg", GetType(Double))
        table.Columns.Add("1 Dart Avg", GetType(Double))
        For i As Integer = 1 To 20
            table.Columns.Add(i.ToString(), GetType(String)).DefaultValue = ""
        Next
        table.Columns.Add("100+", GetType(String))
        table.Columns.Add("140+", GetType(String))
        table.Columns.Add("180", GetType(String))
        Dim id As DataColumn = table.Columns.Add("ID", GetType(Integer))
        id.AutoIncrement = True
        id.AutoIncrementSeed = 1
        id.AutoIncrementStep = 1
        table.PrimaryKey = New DataColumn() {id}
    End Sub

    ''' <summary>The "301" table.</summary>
    Public Class _301DataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("301")
        End Sub

        Public Function New_301Row() As DataRow
            Return NewRow()
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New _301DataTable
        End Function
    End Class

End Class
