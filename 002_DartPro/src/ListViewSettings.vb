''' <summary>
''' A snapshot of a list view's columns, their display order and widths, that SaveColumnData
''' writes with BinaryFormatter and RestoreColumnData reads back. Only plain values are kept, so
''' the snapshot serializes without the controls.
''' </summary>
<Serializable()> _
Public Class ListViewSettings

    Private aDisplayIndex() As Integer
    Private aWidth() As Integer

    Public Sub New(ByVal MyListView As ListView)
        Dim intCount As Integer = MyListView.Columns.Count
        ReDim aDisplayIndex(intCount - 1)
        ReDim aWidth(intCount - 1)
        For i As Integer = 0 To intCount - 1
            aDisplayIndex(i) = MyListView.Columns(i).DisplayIndex
            aWidth(i) = MyListView.Columns(i).Width
        Next
    End Sub

    ''' <summary>
    ''' Puts the saved order and widths back. A list view with another number of columns than the
    ''' one saved is left as it is.
    ''' </summary>
    Public Sub RestoreFormat(ByVal MyListView As ListView)
        If MyListView.Columns.Count <> aWidth.Length Then Exit Sub
        MyListView.BeginUpdate()
        For i As Integer = 0 To aWidth.Length - 1
            MyListView.Columns(i).DisplayIndex = aDisplayIndex(i)
            MyListView.Columns(i).Width = aWidth(i)
        Next
        MyListView.EndUpdate()
    End Sub

End Class
