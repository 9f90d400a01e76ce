''' <summary>
''' Typed DataSet of DartPro.mdb's 301 totals: the single row of the saved queries Count100in301,
''' Count140in301, Count180in301 and GlobalAverage301, read as table "Count100in301".
''' </summary>
Public Class ds301History
    Inherits DataSet

    Public Sub New()
        Dim table As DataTable = Tables.Add("Count100in301")
        table.Columns.Add("Sum Of 100+", GetType(Double))
        table.Columns.Add("Sum Of 140+", GetType(Double))
        table.Columns.Add("Sum Of 180", GetType(Double))
        table.Columns.Add("Avg Of 3 Dart Avg", GetType(Double))
    End Sub

End Class
