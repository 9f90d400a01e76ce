''' <summary>
''' Typed DataSet of Doubles.mdb's saved query qDoubles: per month (text such as 2024-01-01) the
''' average percentage of all games.
''' </summary>
Public Class dsAverageDoublesByMonth
    Inherits DataSet

    Private m_qDoubles As DataTable

    Public Sub New()
        m_qDoubles = Tables.Add("qDoubles")
        m_qDoubles.Columns.Add("Date By Month", GetType(String))
        m_qDoubles.Columns.Add("Avg Of Percentage", GetType(Double))
    End Sub

    Public ReadOnly Property qDoubles() As DataTable
        Get
            Return m_qDoubles
        End Get
    End Property

End Class
