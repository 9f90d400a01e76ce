''' <summary>
''' Typed DataSet of Doubles.mdb's saved query qDoublesWithOutBull: per month (text such as 2024-01-01) the
''' average percentage of the games without the bull.
''' </summary>
Public Class dsAverageDoublesByMonthWithOutBull
    Inherits DataSet

    Private m_qDoublesWithOutBull As DataTable

    Public Sub New()
        m_qDoublesWithOutBull = Tables.Add("qDoublesWithOutBull")
        m_qDoublesWithOutBull.Columns.Add("DateByMonthWithOutBull", GetType(String))
        m_qDoublesWithOutBull.Columns.Add("AvgPercWithOutBull", GetType(Double))
    End Sub

    Public ReadOnly Property qDoublesWithOutBull() As DataTable
        Get
            Return m_qDoublesWithOutBull
        End Get
    End Property

End Class
