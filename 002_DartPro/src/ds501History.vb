''' <summary>
''' Typed DataSet of DartPro.mdb's 501 totals: the single row of the saved queries Count100in501,
''' Count140in501, Count180in501 and GlobalAverage501, read as table "Count100in501".
''' </summary>
Public Class ds501History
    Inherits DataSet

    Public Sub New()
        Dim table As DataTable = Tables.Add("Count100in501")
        table.Columns.Add("Sum Of 100+", GetType(Double))
        table.Columns.Add("Sum Of 140+", GetType(Double))
        table.Columns.Add("Sum Of 180", GetType(Double))
        table.Columns.Add("Avg Of 3 Dart Avg", GetType(Double))
    End Sub

End Class
