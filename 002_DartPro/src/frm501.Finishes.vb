' Works out and shows three-dart checkouts for the remaining score in lblScore. It fills ListView1
' with rows whose first column is the finishing double and whose next two columns are the set-up
' darts. Finishes uses a hard-coded row or caption for a few high scores and otherwise searches a
' fixed table of dart values. It then re-sorts the list by the column and order saved in
' DartPro.ini. The constructor must attach the FinishesColumnSorter before Finishes runs, because
' every branch ends by sorting through it.
Imports GarnoLio
Imports System.IO
Imports System.Data.OleDb
Imports DartPro.Org.Mentalis.Files

Partial Public Class frm501
    Inherits System.Windows.Forms.Form

    Dim intTarget As Integer, i As Integer = 1
    ''' <summary>
    ''' The ini file is found in the folder of the running assembly, not the current working
    ''' directory.
    ''' </summary>
    Dim strAppPath As String = Path.GetDirectoryName(Me.GetType().Assembly.Location)
    Dim ini As New IniReader(strAppPath & "\DartPro.ini")
    ''' <summary>
    ''' AutoSave defaults to off and DeleteRecord to on when the 501 section lacks those keys.
    ''' </summary>
    Dim blSounds As Boolean = True, blAutoSave As Boolean = ini.ReadBoolean("501", "AutoSave", False)
    Private blDeleteRecord As Boolean = ini.ReadBoolean("501", "DeleteRecord", True)
    ''' <summary>
    ''' "d" is the .NET standard short date pattern.
    ''' </summary>
    Private strDateFormat As String = "d"
    Dim intCount As Integer

    ''' <summary>
    ''' Each branch test parses lblScore.Text again, so a non-numeric label throws FormatException
    ''' before the list is touched. tiPreferred and tiPressure are filled from _public only when a
    ''' finish is listed; otherwise they are blanked.
    ''' </summary>
    Sub Finishes()
        Dim intLoop As Integer, intLoop2 As Integer, intLoop3 As Integer
        Dim itmPref As ListViewItem, itmPres As ListViewItem, itmNormal As ListViewItem, intScoreOne As Object, intFill As Object
        ' 170 is the most the search table can reach (Double Bull plus two Triple 20s), so higher
        ' scores list nothing.
        If Integer.Parse(lblScore.Text) > 170 Then
            ListView1.Items.Clear()
            epFinishes.Text = "All Possible Finishes"
            tiPreferred.Text = "" : tiPressure.Text = ""
        ElseIf Integer.Parse(lblScore.Text) = 170 Then
            ListView1.Items.Clear()
            epFinishes.Text = "One Possible Finish"
            ListView1.Items.Add("Double Bull") : ListView1.Items(0).SubItems.Add("Triple 20") : ListView1.Items(0).SubItems.Add("Triple 20")
            tiPreferred.Text = _public.PreferredFinish(Integer.Parse(lblScore.Text))
            tiPressure.Text = _public.PressureFinish(Integer.Parse(lblScore.Text))
        ElseIf Integer.Parse(lblScore.Text) = 169 Then
            ListView1.Items.Clear()
            epFinishes.Text = "All Possible Finishes"
            tiPreferred.Text = "" : tiPressure.Text = ""
        ElseIf Integer.Parse(lblScore.Text) = 168 Then
            ListView1.Items.Clear()
            epFinishes.Text = "All Possible Finishes"
            tiPreferred.Text = "" : tiPressure.Text = ""
        ElseIf Integer.Parse(lblScore.Text) = 167 Then
            ListView1.Items.Clear()
            epFinishes.Text = "One Possible Finish"
            ListView1.Items.Add("Double Bull") : ListView1.Items(0).SubItems.Add("Triple 20") : ListView1.Items(0).SubItems.Add("Triple 19")
            tiPreferred.Text = _public.PreferredFinish(Integer.Parse(lblScore.Text))
            tiPressure.Text = _public.PressureFinish(Integer.Parse(lblScore.Text))
        ElseIf Integer.Parse(lblScore.Text) = 166 Then
            ListView1.Items.Clear()
            epFinishes.Text = "All Possible Finishes"
            tiPreferred.Text = "" : tiPressure.Text = ""
        ElseIf Integer.Parse(lblScore.Text) = 165 Then
            ListView1.Items.Clear()
            epFinishes.Text = "All Possible Finishes"
            tiPreferred.Text = "" : tiPressure.Text = ""
        ElseIf Integer.Parse(lblScore.Text) = 164 Then
            ' Hard-coded rows list each pair of set-up darts once, whereas the search would add
            ' both orders, e.g. Triple 20 then Triple 18 and Triple 18 then Triple 20.
            ListView1.Items.Clear()
            epFinishes.Text = "There are two finishes"
            itmPref = New ListViewItem("Double Bull") : itmPref.SubItems.Add("Triple 20") : itmPref.SubItems.Add("Triple 18") : ListView1.Items.Add(itmPref)
            itmPres = New ListViewItem("Double Bull") : itmPres.SubItems.Add("Triple 19") : itmPres.SubItems.Add("Triple 19") : ListView1.Items.Add(itmPres)
            tiPreferred.Text = _public.PreferredFinish(Integer.Parse(lblScore.Text))
            tiPressure.Text = _public.PressureFinish(Integer.Parse(lblScore.Text))
        ElseIf Integer.Parse(lblScore.Text) = 163 Then
            ListView1.Items.Clear()
            epFinishes.Text = "All Possible Finishes"
            tiPreferred.Text = "" : tiPressure.Text = ""
        ElseIf Integer.Parse(lblScore.Text) = 162 Then
            ListView1.Items.Clear()
            epFinishes.Text = "All Possible Finishes"
            tiPreferred.Text = "" : tiPressure.Text = ""
        ElseIf Integer.Parse(lblScore.Text) = 161 Then
            ListView1.Items.Clear()
            epFinishes.Text = "There are two finishes"
            itmNormal = New ListViewItem("Double Bull") : itmNormal.SubItems.Add("Triple 20") : itmNormal.SubItems.Add("Triple 17") : ListView1.Items.Add(itmNormal)
            itmPres = New ListViewItem("Double Bull") : itmPres.SubItems.Add("Triple 19") : itmPres.SubItems.Add("Triple 18") : ListView1.Items.Add(itmPres)
            tiPreferred.Text = _public.PreferredFinish(Integer.Parse(lblScore.Text))
            tiPressure.Text = _public.PressureFinish(Integer.Parse(lblScore.Text))
        ElseIf Integer.Parse(lblScore.Text) = 159 Then
            ListView1.Items.Clear()
            epFinishes.Text = "All Possible Finishes"
            tiPreferred.Text = "" : tiPressure.Text = ""
        ElseIf Integer.Parse(lblScore.Text) = 156 Then
            ListView1.Items.Clear()
            epFinishes.Text = "One Possible Finish"
            ListView1.Items.Add("Double 18") : ListView1.Items(0).SubItems.Add("Triple 20") : ListView1.Items(0).SubItems.Add("Triple 20")
            tiPreferred.Text = _public.PreferredFinish(Integer.Parse(lblScore.Text))
            tiPressure.Text = _public.PressureFinish(Integer.Parse(lblScore.Text))
        ElseIf Integer.Parse(lblScore.Text) <= 60 Then
            ListView1.Items.Clear()
            epFinishes.Text = "You can figure it out!"
            tiPreferred.Text = "" : tiPressure.Text = ""
        Else
            ListView1.Items.Clear()
            ' Resets the sorter to no ordering before rows are added; the saved sort is applied
            ' after all branches.
            lvFinishesSorter.ColumnToSort = 0
            lvFinishesSorter.OrderOfSort = SortOrder.None : ListView1.Sorting = SortOrder.None
            ListView1.Sort()
            intScoreOne = 1
            intFill = 1
            intTarget = Integer.Parse(lblScore.Text)  'the remaining score to find the finishes for
            ' Index 0 is single bull and 1 to 13 are trebles 8 to 20 (24 to 60). Index 14 is zero
            ' for an unthrown dart, 15 to 25 are singles 10 to 20, and 26 is double bull. Indexes
            ' 27 to 46 are doubles 1 to 20 (2 to 40); index 47 stays 0 and no loop reads it.
            Dim intAllFinishes(0 To 47) As Integer
            'THIS PUTS THEM INTO THE ARRAY
            intAllFinishes(0) = 25
            For intFill = 1 To 13
                ' e.g. intFill 13 gives (13+7)*3 = 60, Triple 20.
                intAllFinishes(intFill) = (intFill + 7) * 3  'trebles
            Next intFill
            intAllFinishes(14) = 0
            For intFill = 15 To 25
                intAllFinishes(intFill) = intFill - 5   'singles
            Next intFill
            intAllFinishes(26) = 50
            For intFill = 27 To 46
                intAllFinishes(intFill) = (intFill - 26) * 2 'doubles
            Next intFill
            'THIS STARTS THE FINISHES PROGRAM OFF
            intCount = 0
            ' The last dart runs from Double 20 down to Double Bull (indexes 46 to 26), and the
            ' first two use indexes 0 to 26, so doubles 1 to 20 are never set-up darts. Index 14
            ' allows one- or two-dart finishes: for 100, Double 20, Triple 20 and the zero entry
            ' match twice, once with the zero in each position.
            For intLoop3 = 46 To 26 Step -1
                For intLoop2 = 0 To 26
                    For intLoop = 0 To 26
                        If intAllFinishes(intLoop) + intAllFinishes(intLoop2) + intAllFinishes(intLoop3) = intTarget Then
                            ' Display receives the same table index for both of its arguments.
                            Dim itm As ListViewItem = New ListViewItem(Display(intLoop3, intLoop3))
                            itm.SubItems.Add(Display(intLoop2, intLoop2)) : itm.SubItems.Add(Display(intLoop, intLoop))
                            ' intCount feeds the caption below with the number of rows added.
                            intCount += 1 : ListView1.Items.Add(itm)
                        End If
                    Next
                Next
            Next
            epFinishes.Text = "All " & intCount.ToString & " Possible Finishes"
            tiPreferred.Text = _public.PreferredFinish(Integer.Parse(lblScore.Text))
            tiPressure.Text = _public.PressureFinish(Integer.Parse(lblScore.Text))
        End If
        ' The saved column and order are applied in every branch, including hard-coded and empty
        ' lists; an order of 0 converts to SortOrder.None.
        Dim iFinishesColumn As Integer = ini.ReadInteger("501", "FinishesColumn", 0)
        Dim iFinishesSortOrder As Integer = ini.ReadInteger("501", "FinishesSortOrder", 0)
        lvFinishesSorter.SortColumn = iFinishesColumn : lvFinishesSorter.Order = CType(iFinishesSortOrder, SortOrder)
        ListView1.Sort()
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The sorter is created and attached before RestoreUserSettings runs, so it is in place
        ' for Finishes, which sorts through lvFinishesSorter in every branch.
        lvFinishesSorter = New FinishesColumnSorter()
        Me.ListView1.ListViewItemSorter = lvFinishesSorter

        RestoreUserSettings()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, not from finalization; the base
        ' form is disposed either way.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
