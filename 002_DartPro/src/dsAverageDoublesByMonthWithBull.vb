''' <summary>
''' Typed DataSet of Doubles.mdb's saved query qDoublesWithBull: per month (text such as 2024-01-01) the
''' average percentage of the games with the bull.
''' </summary>
Public Class dsAverageDoublesByMonthWithBull
    Inherits DataSet

    Private m_qDoublesWithBull As DataTable

    Public Sub New()
        m_qDoublesWithBull = Tables.Add("qDoublesWithBull")
        m_qDoublesWithBull.Columns.Add("DateByMonthWithBull", GetType(String))
        m_qDoublesWithBull.Columns.Add("AvgPercWithBull", GetType(Double))
    End Sub

    Public ReadOnly Property qDoublesWithBull() As DataTable
        Get
            Return m_qDoublesWithBull
        End Get
    End Property

End Class
