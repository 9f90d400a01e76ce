''' <summary>
''' Typed DataSet of Doubles.mdb's table tblDoubles (Round The Board games). ID is the key, numbered
''' upwards for new rows; Date is a DateTime; Percentage is a fraction; Bull tells whether the bull
''' was played.
''' </summary>
Public Class dsDoubles
    Inherits DataSet

    Private m_tblDoubles As DataTable

    Public Sub New()
        m_tblDoubles = Tables.Add("tblDoubles")
        Dim id As DataColumn = m_tblDoubles.Columns.Add("ID", GetType(Integer))
        id.AutoIncrement = True
        id.AutoIncrementSeed = 1
        id.AutoIncrementStep = 1
        m_tblDoubles.Columns.Add("Date", GetType(DateTime))
        m_tblDoubles.Columns.Add("Time", GetType(String))
        m_tblDoubles.Columns.Add("Percentage", GetType(Double))
        m_tblDoubles.Columns.Add("Bull", GetType(Boolean))
        m_tblDoubles.PrimaryKey = New DataColumn() {id}
    End Sub

    Public ReadOnly Property tblDoubles() As DataTable
        Get
            Return m_tblDoubles
        End Get
    End Property

End Class
