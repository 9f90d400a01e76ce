''' <summary>
''' Typed DataSet of MultiPlayer.mdb's table tblCricket (local Cricket matches). ID is the key,
''' numbered upwards for new rows and writable, since the saved row is given the stored key; Date
''' is a DateTime.
''' </summary>
Public Class DsLCricket
    Inherits DataSet

    Private m_tblCricket As DataTable

    Public Sub New()
        m_tblCricket = Tables.Add("tblCricket")
        Dim id As DataColumn = m_tblCricket.Columns.Add("ID", GetType(Integer))
        id.AutoIncrement = True
        id.AutoIncrementSeed = 1
        id.AutoIncrementStep = 1
        m_tblCricket.Columns.Add("Date", GetType(DateTime))
        m_tblCricket.Columns.Add("Time", GetType(String))
        m_tblCricket.Columns.Add("Winner", GetType(String))
        m_tblCricket.Columns.Add("Player1", GetType(String))
        m_tblCricket.Columns.Add("MPR1", GetType(Double))
        m_tblCricket.Columns.Add("BestLeg1", GetType(Double))
        m_tblCricket.Columns.Add("Player2", GetType(String))
        m_tblCricket.Columns.Add("MPR2", GetType(Double))
        m_tblCricket.Columns.Add("BestLeg2", GetType(Double))
        m_tblCricket.Columns.Add("LegsPlayed", GetType(Integer))
        m_tblCricket.PrimaryKey = New DataColumn() {id}
    End Sub

    Public ReadOnly Property tblCricket() As DataTable
        Get
            Return m_tblCricket
        End Get
    End Property

End Class
