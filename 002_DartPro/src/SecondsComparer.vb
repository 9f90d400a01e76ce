' Orders rows held as arrays by one numeric column: it parses the element at a fixed index as a
' Double and returns an ascending or descending result according to Order. With the default None
' every pair compares equal, so Order must be set before sorting.
Imports System.Collections

Public Class SecondsComparer
    Implements System.Collections.IComparer

    Dim ix As Integer
    Friend OrderOfSort As SortOrder
    Public Sub New(ByVal SortFieldIndex As Integer)
        ix = SortFieldIndex
        OrderOfSort = SortOrder.None
    End Sub
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim RetVal As Integer
        Dim xElm, yElm As Double
        Dim myComparer As New CaseInsensitiveComparer()
        ' Each row must be an array whose element at ix reads as a number, or the cast or the
        ' parse throws.
        xElm = Double.Parse(CStr(CType(x, Array).GetValue(ix)))
        yElm = Double.Parse(CStr(CType(y, Array).GetValue(ix)))
        RetVal = myComparer.Compare(xElm, yElm)
        If OrderOfSort = SortOrder.Ascending Then
            Return RetVal
        ElseIf OrderOfSort = SortOrder.Descending Then
            Return -RetVal
        Else
            Return 0
        End If
    End Function
    Public Property Order() As SortOrder
        Get
            Return OrderOfSort
        End Get
        Set(ByVal Value As SortOrder)
            OrderOfSort = Value
        End Set
    End Property

End Class
