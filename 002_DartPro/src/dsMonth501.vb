''' <summary>
''' Typed DataSet of DartPro.mdb's saved query 501AverageByMonth: per month (a DateTime, the first
''' of the month, because the forms format it as a date) the average 3-dart and 1-dart averages.
''' </summary>
Public Class dsMonth501
    Inherits DataSet

    Public Sub New()
        Dim table As DataTable = Tables.Add("501AverageByMonth")
        table.Columns.Add("Date By Month", GetType(DateTime))
        table.Columns.Add("Avg Of 3 Dart Avg", GetType(Double))
        table.Columns.Add("Avg Of 1 Dart Avg", GetType(Double))
    End Sub

End Class
