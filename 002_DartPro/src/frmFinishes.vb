' Finds dart checkouts for a typed score and shows them on a Windows form. The OK handler checks
' the score, then one of two search routines fills a three-column list with every ordered
' three-dart combination whose first column is a double or the double bull. Both routines share
' the intTarget and intCount fields and turn array indexes into labels through their own
' formatter, Display or DisplayAll. Each search ends by re-sorting with the column and direction
' last chosen in the column-click handler. Load and Closing bracket the form's life: they set and
' clear blfrmFinishes and pass the list to the column data routines with the same config path.
Option Explicit On 

Imports System.IO
Public Class frmFinishes
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the parsed score of the latest search; both search routines parse it again from
    ''' txtScore.
    ''' </summary>
    Dim intTarget As Int32
    ''' <summary>
    ''' The search loop counts matches here, and the value is then replaced by the list's row count
    ''' for the status bar.
    ''' </summary>
    Dim intCount As Int32
    Dim intaa As Int32
    Dim intbb As Int32
    ''' <summary>
    ''' Created in New, and its column and direction are reapplied after every search, so new
    ''' results keep the user's last chosen order.
    ''' </summary>
    Dim lvFinishesSorter As FinishesColumnSorter
    ''' <summary>
    ''' The last clicked column and direction start as column 0, descending, until a header is
    ''' clicked.
    ''' </summary>
    Dim intFinishesColumn As Int32 = 0
    Dim intFinishesSortOrder As Int32 = System.Windows.Forms.SortOrder.Descending
    Public strAppPath As String

    Public Sub New()
        MyBase.New()
        ' Directory of the running assembly; Load and Closing append \Data\Finishes.config to it.
        strAppPath = System.IO.Path.GetDirectoryName(Me.GetType().Assembly.Location)

        InitializeComponent()
        lvFinishesSorter = New FinishesColumnSorter()
        ' Set after InitializeComponent, because ListView1 is created there.
        ListView1.ListViewItemSorter = lvFinishesSorter
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Int32.Parse throws on text that is not a valid Int32, such as a digit string too long
        ' for its range.
        If txtScore.Text = "" Then Exit Sub
        ' Scores outside 61..170 are cleared and refocused without a search, so the above-170 and
        ' 60-or-less branches in both search routines are not reached from this handler.
        If Int32.Parse(txtScore.Text) > 170 Or Int32.Parse(txtScore.Text) <= 60 Then
            txtScore.Text = ""
            txtScore.Focus()
        ElseIf chkAll.Checked = True Then
            Finishes()
        Else
            AllFinishes()
        End If
    End Sub

    Sub Finishes()
        Dim lngStart As Long = Now.Ticks
        Dim lngEnd As Long
        Dim m As Integer
        Dim x As Integer
        Dim y As Integer
        Dim intn1 As Integer
        Dim c As Integer

        intTarget = Int32.Parse(txtScore.Text)
        ' Scores from 161 up, and 156, are answered from fixed rows without searching, and
        ' 157..160 fall through to the search. Items(0) is the row just added because the list was
        ' cleared first, and the first column holds the finishing double.
        If intTarget > 170 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 170 Then
            ListView1.Items.Clear()
            label.Text = "There is one finish"
            ListView1.Items.Add("Double Bull")
            ListView1.Items(0).SubItems.Add("Triple 20")
            ListView1.Items(0).SubItems.Add("Triple 20")
        ElseIf intTarget = 169 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 168 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 167 Then
            ListView1.Items.Clear()
            label.Text = "There is one finish"
            ListView1.Items.Add("Double Bull")
            ListView1.Items(0).SubItems.Add("Triple 20")
            ListView1.Items(0).SubItems.Add("Triple 19")
        ElseIf intTarget = 166 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 165 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 164 Then
            ListView1.Items.Clear()
            label.Text = "There are two finishes"
            Dim ListViewItem2 As New ListViewItem("Double Bull")
            ListViewItem2.SubItems.Add("Triple 20")
            ListViewItem2.SubItems.Add("Triple 18")
            ListView1.Items.Add(ListViewItem2)
            Dim ListViewItem3 As New ListViewItem("Double Bull")
            ListViewItem3.SubItems.Add("Triple 19")
            ListViewItem3.SubItems.Add("Triple 19")
            ListView1.Items.Add(ListViewItem3)
        ElseIf intTarget = 163 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 162 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 161 Then
            ListView1.Items.Clear()
            label.Text = "There are two finishes"
            Dim ListViewItem2 As New ListViewItem("Double Bull")
            ListViewItem2.SubItems.Add("Triple 20")
            ListViewItem2.SubItems.Add("Triple 17")
            ListView1.Items.Add(ListViewItem2)
            Dim ListViewItem3 As New ListViewItem("Double Bull")
            ListViewItem3.SubItems.Add("Triple 19")
            ListViewItem3.SubItems.Add("Triple 18")
            ListView1.Items.Add(ListViewItem3)
        ElseIf intTarget = 156 Then
            ListView1.Items.Clear()
            label.Text = "There is one finish"
            ListView1.Items.Add("Double 18")
            ListView1.Items(0).SubItems.Add("Triple 20")
            ListView1.Items(0).SubItems.Add("Triple 20")
        ElseIf intTarget <= 60 Then
            ListView1.Items.Clear()
            label.Text = "You don't need DartPro for this!"
        Else
            ListView1.Items.Clear()
            lvFinishesSorter.ColumnToSort = 0
            lvFinishesSorter.OrderOfSort = SortOrder.None
            x = 1
            y = 1
            c = 0
            intTarget = Int32.Parse(txtScore.Text)
            ' Index layout: 0 is the bull (25), 1..13 are triples 8 to 20 (24..60), 14 is a miss
            ' (0), 15..25 are singles 10 to 20, 26 is the double bull (50) and 27..46 are doubles
            ' 1 to 20 (2..40). No loop reads index 47.
            Dim ListArray(47) As Integer
            ListArray(0) = 25
            For intn1 = 1 To 13
                ListArray(intn1) = (intn1 + 7) * 3
            Next
            ListArray(14) = 0
            For intn1 = 15 To 25
                ListArray(intn1) = (intn1 - 5)
            Next
            ListArray(26) = 50
            For intn1 = 27 To 46
                ListArray(intn1) = (intn1 - 26) * 2
            Next
            intCount = 0
            ' m walks the finishing dart from index 46 (40) down to 26 (double bull), while y and
            ' x cover only indexes 0..26, giving 21*27*27 = 15309 sums. Order matters, so a finish
            ' appears once for each order of its other two darts. For example, target 100 matches
            ' m=46, y=13, x=14 as "Double 20", "Triple 20", "", and again with y=14, x=13.
            For m = 46 To 26 Step -1
                For y = 0 To 26
                    For x = 0 To 26
                        If ListArray(x) + ListArray(y) + ListArray(m) = intTarget Then
                            Dim ListViewItem4 As New ListViewItem(Display(m, m))
                            ListViewItem4.SubItems.Add(Display(y, y))
                            ListViewItem4.SubItems.Add(Display(x, x))
                            intCount += 1
                            ListView1.Items.Add(ListViewItem4)
                        End If
                    Next
                Next
            Next
            ' The label reports the loop count; the status bar below reports the row count.
            label.Text = "There are " + intCount.ToString + " reasonable finishes"
        End If
        lvFinishesSorter.SortColumn = intFinishesColumn
        lvFinishesSorter.Order = intFinishesSortOrder
        ListView1.Sort() 'Sort the values
        ' Ticks are 100-nanosecond units, so dividing by 10,000,000 gives seconds, shown with the
        ' N numeric format.
        lngEnd = Now.Ticks
        intCount = ListView1.Items.Count
        StatusBar1.Text = "DartPro found " + intCount.ToString + " finishes in " + Format((lngEnd - lngStart) / 10000000, "N").ToString + " seconds."
    End Sub
    ''' <summary>
    ''' Same flow as Finishes, but the first two darts range over every bed, so it finds more
    ''' combinations and takes longer.
    ''' </summary>
    Sub AllFinishes()
        Dim lngStart As Long = Now.Ticks
        Cursor.Current = Cursors.WaitCursor
        Dim lngEnd As Long
        Dim m As Integer
        Dim x As Integer
        Dim y As Integer
        Dim c As Integer

        intTarget = Int32.Parse(txtScore.Text)
        If intTarget > 170 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 170 Then
            ListView1.Items.Clear()
            label.Text = "There is one finish"
            ListView1.Items.Add("Double Bull")
            ListView1.Items(0).SubItems.Add("Triple 20")
            ListView1.Items(0).SubItems.Add("Triple 20")
        ElseIf intTarget = 169 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 168 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 167 Then
            ListView1.Items.Clear()
            label.Text = "There is one finish"
            ListView1.Items.Add("Double Bull")
            ListView1.Items(0).SubItems.Add("Triple 20")
            ListView1.Items(0).SubItems.Add("Triple 19")
        ElseIf intTarget = 166 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 165 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 164 Then
            ListView1.Items.Clear()
            label.Text = "There are two finishes"
            Dim ListViewItem2 As New ListViewItem("Double Bull")
            ListViewItem2.SubItems.Add("Triple 20")
            ListViewItem2.SubItems.Add("Triple 18")
            ListView1.Items.Add(ListViewItem2)
            Dim ListViewItem3 As New ListViewItem("Double Bull")
            ListViewItem3.SubItems.Add("Triple 19")
            ListViewItem3.SubItems.Add("Triple 19")
            ListView1.Items.Add(ListViewItem3)
        ElseIf intTarget = 163 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 162 Then
            ListView1.Items.Clear()
            label.Text = "There are no finishes"
        ElseIf intTarget = 161 Then
            ListView1.Items.Clear()
            label.Text = "There are two finishes"
            Dim ListViewItem2 As New ListViewItem("Double Bull")
            ListViewItem2.SubItems.Add("Triple 20")
            ListViewItem2.SubItems.Add("Triple 17")
            ListView1.Items.Add(ListViewItem2)
            Dim ListViewItem3 As New ListViewItem("Double Bull")
            ListViewItem3.SubItems.Add("Triple 19")
            ListViewItem3.SubItems.Add("Triple 18")
            ListView1.Items.Add(ListViewItem3)
        ElseIf intTarget = 156 Then
            ListView1.Items.Clear()
            label.Text = "There is one finish"
            ListView1.Items.Add("Double 18")
            ListView1.Items(0).SubItems.Add("Triple 20")
            ListView1.Items(0).SubItems.Add("Triple 20")
        ElseIf intTarget <= 60 Then
            ListView1.Items.Clear()
            label.Text = "You don't need DartPro for this!"
        Else
            ListView1.Items.Clear()
            lvFinishesSorter.ColumnToSort = 0
            lvFinishesSorter.OrderOfSort = SortOrder.None
            ListView1.Sorting = SortOrder.None
            ListView1.Sort()
            x = 1
            y = 1
            intTarget = Int32.Parse(txtScore.Text)
            ' Index layout: 0 is the bull (25), 1..20 are triples 1 to 20 (3..60), 21 is a miss,
            ' 22..41 are singles 1 to 20, 42 is the double bull and 43..62 are doubles 1 to 20.
            ' Index 63 is never read.
            Dim ListArray(63) As Integer
            ListArray(0) = 25
            For m = 1 To 20
                ListArray(m) = (m) * 3
            Next
            ListArray(21) = 0
            For m = 22 To 41
                ListArray(m) = (m - 21)
            Next
            ListArray(42) = 50
            For m = 43 To 62
                ListArray(m) = (m - 42) * 2
            Next
            intCount = 0
            ' There are 21*63*63 = 83349 sums, with x as the finishing double in the first column.
            ' For example, target 4 yields "Double 01", "Single 01", "Single 01" among other rows.
            For x = 62 To 42 Step -1
                For y = 0 To 62
                    For c = 0 To 62
                        If ListArray(c) + ListArray(y) + ListArray(x) = intTarget Then
                            Dim ListViewItem4 As New ListViewItem(DisplayAll(x, x))
                            ListViewItem4.SubItems.Add(DisplayAll(y, y))
                            ListViewItem4.SubItems.Add(DisplayAll(c, c))
                            intCount += 1
                            ListView1.Items.Add(ListViewItem4)
                        End If
                    Next
                Next
            Next
            label.Text = "There are " & intCount & " possible finishes"
            Cursor.Current = Cursors.Default
        End If
        lvFinishesSorter.SortColumn = intFinishesColumn
        lvFinishesSorter.Order = intFinishesSortOrder
        ListView1.Sort() 'Sort the values
        lngEnd = Now.Ticks
        intCount = ListView1.Items.Count
        StatusBar1.Text = "DartPro found " + intCount.ToString + " finishes in " + Format((lngEnd - lngStart) / 10000000, "N").ToString + " seconds."
    End Sub
    ''' <summary>
    ''' Only intb's value picks the branch and inta supplies the printed number; both callers pass
    ''' the same index for both. Numbers below 10 get a leading zero (index 1 gives "Triple 08",
    ''' index 27 gives "Double 01"), so labels of one kind have equal width and a plain text
    ''' comparison orders them by number. Index 14 gives "", and an index outside 0..46 matches no
    ''' branch and returns Nothing. The parameters are Object, so comparisons and arithmetic are
    ''' late-bound.
    ''' </summary>
    Function Display(ByVal inta As Object, ByVal intb As Object) As String
        If intb = 0 Then
            Return "Single Bull "
        ElseIf intb > 0 And intb <= 13 Then
            Select Case intb
                Case Is <= 2
                    Return "Triple 0" + CStr(inta + 7)
                Case Else
                    Return "Triple " + CStr(inta + 7)
            End Select
        ElseIf intb = 14 Then
            Return ""
        ElseIf intb >= 15 And intb <= 25 Then
            ' Singles here are 10 to 20, so none needs padding.
            Return "Single " + CStr(inta - 5)
        ElseIf intb = 26 Then
            Return "Double Bull "
        ElseIf intb >= 27 And intb <= 46 Then
            Select Case intb
                Case Is <= 35
                    Return "Double 0" + CStr(inta - 26)
                Case Else
                    Return "Double " + CStr(inta - 26)
            End Select
        End If
    End Function
    ''' <summary>
    ''' Same scheme as Display, for AllFinishes' layout: index 5 gives "Triple 05", 30 gives "Single
    ''' 09", and 45 gives "Double 03". Index 21 gives "", and an index outside 0..62 returns
    ''' Nothing.
    ''' </summary>
    Function DisplayAll(ByVal intaa As Object, ByVal intbb As Object) As String
        If intbb = 0 Then
            Return "Single Bull "
        ElseIf intbb > 0 And intbb <= 20 Then
            Select Case intbb
                Case Is <= 9
                    Return "Triple 0" + CStr(intaa)
                Case Else
                    Return "Triple " + CStr(intaa)
            End Select
        ElseIf intbb = 21 Then
            Return ""
        ElseIf intbb >= 22 And intbb <= 41 Then
            Select Case intbb
                Case Is <= 30
                    Return "Single 0" + CStr(intaa - 21)
                Case Else
                    Return "Single " + CStr(intaa - 21)
            End Select
        ElseIf intbb = 42 Then
            Return "Double Bull "
        ElseIf intbb >= 43 And intbb <= 62 Then
            Select Case intbb
                Case Is <= 51
                    Return "Double 0" + CStr(intaa - 42)
                Case Else
                    Return "Double " + CStr(intaa - 42)
            End Select
        End If
    End Function

    ''' <summary>
    ''' Clicking the current column flips its direction; clicking another column sorts it ascending.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Determine whether the column is the same as the last column clicked.
        If e.Column = lvFinishesSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If lvFinishesSorter.Order = SortOrder.Ascending Then
                lvFinishesSorter.Order = SortOrder.Descending
            Else
                lvFinishesSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvFinishesSorter.SortColumn = e.Column
            lvFinishesSorter.Order = SortOrder.Ascending
        End If
        ' Saved so the next search re-sorts the same way.
        intFinishesColumn = e.Column
        intFinishesSortOrder = lvFinishesSorter.Order

        ' Perform the sort with these new sort options.
        ListView1.Sort()
    End Sub

    ''' <summary>
    ''' Draws a solid one-pixel border in the colour (127, 157, 185) over the label's own bounds;
    ''' label_Paint does the same for label.
    ''' </summary>
    Private Sub Label01_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label01.Paint
        Dim myBackBrush As Color = Color.FromArgb(127, 157, 185)
        Dim rect As New Rectangle(0, 0, Label01.Width - 1, Label01.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect, myBackBrush, ButtonBorderStyle.Solid)
    End Sub

    Private Sub label_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles label.Paint
        Dim myBackBrush As Color = Color.FromArgb(127, 157, 185)
        Dim rect As New Rectangle(0, 0, label.Width - 1, label.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rect, myBackBrush, ButtonBorderStyle.Solid)
    End Sub

    Private Sub frmFinishes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set here and cleared in Closing.
        blfrmFinishes = True
        txtScore.Focus()
        ' Uses the same path that Closing passes to SaveColumnData.
        RestoreColumnData(ListView1, strAppPath + "\Data\Finishes.config")

    End Sub

    Private Sub txtScore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtScore.KeyPress
        ' Only allow numbers to be entered.
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> System.Convert.ToChar(System.Windows.Forms.Keys.Back) And e.KeyChar <> "Keys.Delete" Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmFinishes_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        blfrmFinishes = False
        SaveColumnData(ListView1, strAppPath + "\Data\Finishes.config")
    End Sub

End Class
