' Runs the 501 scoring screen. Load registers the form and fills the history data set,
' RestoreUserSettings reapplies saved grid, dock layout, theme and sound choices, Submit takes
' each entered visit score, and Cancel undoes the newest entry. Submit and Cancel share the
' remaining score in lblScore, the total intScore501, the visit count intDartCount501, the list
' index i and the ton counters, and both recompute the averages from them. A bust is handled by
' Submit recording the visit and then calling Cancel, which turns that entry into a zero. Submit
' always ends by recomputing the finish list.
Imports System.Drawing.Drawing2D
Imports System
Imports System.IO
Imports System.Data.OleDb
Imports System.Xml.XPath
Imports System.Xml
Imports System.Threading
Imports System.Runtime.InteropServices
Imports TD.SandDock.Rendering

Partial Public Class frm501
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    Private Sub frm501_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registers this instance in CT so other code can reach it, and sets blfrm501.
        CT.frm501 = Me
        blfrm501 = True
        Try
            'Makes the expando links height the same as the expando itself

            If tpFinishes.Height > 170 Then
                ' The finishes panel gets the height left after the two other panels and a 48
                ' pixel allowance; e.g. a 400 pixel page with two 60 pixel panels leaves 232.
                ' Smaller pages keep the designed height, and any layout error is ignored.
                epFinishes.ExpandedHeight = tpFinishes.Height - (epPreferred.Height + epPressure.Height + 48)
                epFinishes.PerformLayout()
            End If
        Catch ex As Exception
        End Try

        CT.frmContainer.btn501.Enabled = False
        CT.frmContainer.mnu501.Enabled = False
        ' Clearing first keeps the refill from adding rows onto any left from an earlier fill.
        Ds501History1.Clear()
        OleDbDataAdapter2.Fill(Ds501History1)
        ' The lists are filled on the form's own thread once Load has returned: filled from another
        ' thread they raced the showing form's controls, which are not thread-safe.
        BeginInvoke(New MethodInvoker(AddressOf LoadDataBases))
    End Sub
    Public Sub RestoreUserSettings()
        SetScoreboard()
        ' Enter submits through btnSubmit; the save and delete buttons stay hidden until a leg is
        ' checked out.
        Me.AcceptButton = btnSubmit
        txtScore.Focus()
        btnSave.Visible = False
        btnDeleteRecord.Visible = False
        'Restore column widths of the listview
        RestoreColumnData(ListView1, strAppPath & "\Data\501Finishes.config")
        Dim blGrid As Boolean
        blGrid = ini.ReadBoolean("501", "Grid", False)
        If blGrid = False Then
            cmGridLines.Checked = False
        ElseIf blGrid = True Then
            cmGridLines.Checked = True
        End If
        Dim LayoutData As Object
        ' The current layout is captured before the saved one is read, so an unreadable or
        ' rejected VDock501.xml falls back to it in the Catch.
        LayoutData = SandDockManager1.GetLayout
        Try
            If System.IO.File.Exists(strAppPath & "\Data\VDock501.xml") Then
                Dim strReadLayout As String
                Dim t3 As System.IO.TextReader
                'read the XML layout file into a string variable
                t3 = New System.IO.StreamReader(strAppPath & "\Data\VDock501.xml")
                Try
                    strReadLayout = t3.ReadToEnd()
                Finally
                    t3.Close()
                End Try
                'apply the layout from the XML file
                SandDockManager1.SetLayout(strReadLayout)
            End If
        Catch ex As Exception
            SandDockManager1.SetLayout(CStr(LayoutData))
        End Try

        ' Only when GetOS reports above 5 do the page and dock manager take the custom and Office
        ' 2003 blue themes; otherwise the defaults remain.
        If GetOS() > 5 Then
            tpFinishes.UseCustomTheme("panther.dll")
            Dim _theme As New Office2003Renderer
            _theme.ColorScheme = Office2003Renderer.Office2003ColorScheme.Blue
            SandDockManager1.Renderer = _theme
        End If
        blSounds = ini.ReadBoolean("501", "Sounds", True)
        SetMastercaller(blSounds)
    End Sub

    Sub Submit()
        Dim MySoundThread As Thread
        If txtScore.Text <> "" Then
            'Determine if the submitted value is a valid score
            If IsValidScore(Integer.Parse(txtScore.Text), Integer.Parse(lblScore.Text)) = False Then
                MessageBox.Show(txtScore.Text & " is not a valid score..." & ControlChars.CrLf & "Please try again.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtScore.Text = ""
                txtScore.Focus()
                GoTo CalculateFinishes
            End If
            'Make sure that "one" is not possible
            If Integer.Parse(lblScore.Text) - Integer.Parse(txtScore.Text) < 0 Or _
            Integer.Parse(lblScore.Text) - Integer.Parse(txtScore.Text) = 1 Then
                If blSounds = True Then
                    Roep = Byte.Parse("0")
                    ' The referee call runs on its own thread, leaving the UI thread free.
                    MySoundThread = New Thread(AddressOf Referee)
                    MySoundThread.Start()
                End If
                ' The bust is first applied in full and advances i, so Cancel finds it at index i
                ' - 2 and turns it into a zero; the visit count is not rolled back, so its three
                ' darts still weigh on the average.
                lblScore.Text = (Integer.Parse(lblScore.Text) - Integer.Parse(txtScore.Text)).ToString
                lstScore.Items.Add(Space(1) & txtScore.Text)
                intDartCount501 = intDartCount501 + 1
                i = i + 1
                intScore501 = intScore501 + Integer.Parse(txtScore.Text)
                dbl1Dart = intScore501 / ((intDartCount501 * 3) + intnmDarts)
                dbl3Dart = dbl1Dart * 3
                Cancel()
            Else
                intScore501 = intScore501 + Integer.Parse(txtScore.Text)
                lblScore.Text = (Integer.Parse(lblScore.Text) - Integer.Parse(txtScore.Text))
                intDartCount501 = intDartCount501 + 1
                lstScore.Items.Add(Align(txtScore.Text))
                ' The 21st list entry abandons the game through DeleteRecord and skips the rest of
                ' the submit.
                If lstScore.Items.Count = 21 Then
                    MsgBox("So 60 darts was not enough for you?" & ControlChars.CrLf & "Let's forget this game and start again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "DartPro Information")
                    DeleteRecord()
                    GoTo CalculateFinishes
                End If
                ' Per-dart average is the total over three darts per visit plus intnmDarts; e.g.
                ' visits of 100 and 60 with intnmDarts 0 give 160 / 6 = 26.67, and 80.00 for three
                ' darts.
                dbl1Dart = intScore501 / ((intDartCount501 * 3) + intnmDarts)
                dbl3Dart = dbl1Dart * 3
                txt1Dart.Text = Format(dbl1Dart, "Fixed")
                txt3Dart.Text = Format(dbl3Dart, "Fixed")
                i = i + 1

                'Determine which score was submitted, and increment the amount
                If Integer.Parse(txtScore.Text) = 180 Then
                    int180 = int180 + 1
                    txt180.Text = int180.ToString
                ElseIf Integer.Parse(txtScore.Text) >= 140 Then
                    int140 = int140 + 1
                    txt140.Text = int140.ToString
                ElseIf Integer.Parse(txtScore.Text) >= 100 Then
                    int100 = int100 + 1
                    txt100.Text = int100.ToString
                End If
                ' At the third visit the three-dart average is stored as the nine-dart average;
                ' later visits leave it alone.
                If intDartCount501 = 3 Then
                    txt9DartAvg.Text = Format(dbl1Dart * 3, "Fixed").ToString
                End If
            End If
        End If
        ' Zero remaining is a checkout: btOut is called, the per-dart average is kept in
        ' dbl1DartTemp and intWho marks the 501 game before the dialog opens with this leg's
        ' figures.
        If Integer.Parse(lblScore.Text) = 0 Then
            Dim MySoundThread2 As Thread
            If blSounds = True Then
                Roep = Byte.Parse(CStr(btOut))
                MySoundThread2 = New Thread(AddressOf Referee)
                MySoundThread2.Start()
            End If
            dbl1DartTemp = dbl1Dart
            intWho = 501
            Dim dlgUit As New frmUit
            dlgUit.txtDateUit.Text = txtDate.Text
            dlgUit.txtTimeUit.Text = txtTime.Text
            dlgUit.txt100Uit.Text = txt100.Text
            dlgUit.txt140Uit.Text = txt140.Text
            dlgUit.txt180Uit.Text = txt180.Text
            dlgUit.txt1DartUit.Text = Format(dbl1Dart, "Fixed")
            dlgUit.txt3DartUit.Text = Format(dbl3Dart, "Fixed")
            dlgUit.nmDarts.InterceptArrowKeys = True
            dlgUit.ActiveControl = dlgUit.nmDarts
            dlgUit.AcceptButton = dlgUit.btnOK
            dlgUit.ShowDialog()
            ' If the dialog is not confirmed, the averages stay as they were and the remaining
            ' score stays 0.
            If dlgUit.DialogResult = DialogResult.OK Then
                ' The final visit counts as intnmDarts darts instead of three; e.g. 501 over 8
                ' visits with intnmDarts 2 gives 501 / 23 = 21.78 per dart and 65.35 for three.
                dbl1Dart = intScore501 / (((intDartCount501 - 1) * 3) + intnmDarts)
                dbl3Dart = dbl1Dart * 3
                txt1Dart.Text = Format(dbl1Dart, "Fixed")
                txt3Dart.Text = Format(dbl3Dart, "Fixed")
                'Save immediately
                If blAutoSave = True Then
                    Save()
                Else
                    'Show message to remind user to save record
                    lblScore.Text = "---"
                    lblYourScore.Visible = False
                    btnDeleteRecord.Visible = True
                    btnSave.Visible = True
                    CT.frmContainer.mnuSave.Enabled = True
                    lblSave.Visible = True
                    btnSubmit.Visible = False
                    btnCancel.Visible = False
                    txtScore.Visible = False
                    btnSave.Focus()
                    Me.AcceptButton = btnSave
                End If
            End If
        End If
        ' After a bust Cancel has already cleared txtScore, and a checkout leaves "0" or "---", so
        ' only an ordinary visit is called out here.
        If lblScore.Text <> "0" AndAlso lblScore.Text <> "---" AndAlso txtScore.Text <> String.Empty Then
            If blSounds = True Then
                Roep = Byte.Parse(txtScore.Text)
                Dim MySoundThread3 As New Thread(AddressOf Referee)
                MySoundThread3.Start()
            End If
            txtScore.Focus()
            txtScore.Text = ""
        End If

CalculateFinishes:
        'Calculate finishes
        If lblScore.Text <> "---" Then
            Finishes()
        Else
            ListView1.Items.Clear()
            epFinishes.Text = "All Possible Finishes"
            tiPreferred.Text = ""
            tiPressure.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Undoes the newest list entry at i - 2. With a remaining score of 1 or below zero, as Submit
    ''' leaves it after a bust, the entry becomes a zero and the visit stays counted; otherwise the
    ''' entry is removed and score, total, visit count, averages and ton counters are rolled back.
    ''' </summary>
    Sub Cancel()
        If lstScore.Items.Count <> 0 Then
            If Integer.Parse(lblScore.Text) = 1 Or Integer.Parse(lblScore.Text) < 0 Then
                lstScore.SetSelected(i - 2, True)
                ' Integer.Parse accepts the leading space Submit puts on a bust entry.
                intCancelValue = Integer.Parse(lstScore.Items(i - 2))
                lstScore.Items(i - 2) = Align("0")
                lstScore.SetSelected(i - 2, False)
                ' e.g. 40 remaining and a bust of 39 left 1; adding 39 back restores 40, and
                ' intScore501 drops the 39 again.
                lblScore.Text = (Integer.Parse(lblScore.Text) + intCancelValue).ToString
                intScore501 = intScore501 - intCancelValue
                dbl1Dart = intScore501 / ((intDartCount501 * 3) + intnmDarts)
                dbl3Dart = dbl1Dart * 3
                txt1Dart.Text = Format(dbl1Dart, "Fixed")
                txt3Dart.Text = Format(dbl3Dart, "Fixed")
                txtScore.Text = ""
                txtScore.Focus()
            Else
                lstScore.SetSelected(i - 2, True)
                intCancelValue = Integer.Parse(lstScore.Items(i - 2))
                lstScore.Items.RemoveAt(i - 2)
                lblScore.Text = (Integer.Parse(lblScore.Text) + intCancelValue).ToString
                intScore501 = intScore501 - intCancelValue
                intDartCount501 = intDartCount501 - 1
                ' With every visit undone and intnmDarts 0 the divisor is zero, so the average is
                ' set to 0 instead.
                If (intDartCount501 * 3) + intnmDarts = 0 Then
                    dbl1Dart = 0
                Else
                    dbl1Dart = intScore501 / ((intDartCount501 * 3) + intnmDarts)
                End If
                dbl3Dart = dbl1Dart * 3
                txt1Dart.Text = Format(dbl1Dart, "Fixed")
                txt3Dart.Text = Format(dbl3Dart, "Fixed")
                ' Under three visits there is no nine-dart average, so it is blanked until Submit
                ' sets it again.
                If intDartCount501 < 3 Then
                    txt9DartAvg.Text = String.Empty
                End If
                i = i - 1

                'Determine which score was cancelled, and decrement the amount
                If intCancelValue = 180 Then
                    int180 = int180 - 1
                    txt180.Text = int180.ToString
                    If Integer.Parse(txt180.Text) = 0 Then
                        txt180.Text = ""
                    End If
                ElseIf intCancelValue >= 140 Then
                    int140 = int140 - 1
                    txt140.Text = int140.ToString
                    If Integer.Parse(txt140.Text) = 0 Then
                        txt140.Text = ""
                    End If
                ElseIf intCancelValue >= 100 Then
                    int100 = int100 - 1
                    txt100.Text = int100.ToString
                    If Integer.Parse(txt100.Text) = 0 Then
                        txt100.Text = ""
                    End If
                End If
                txtScore.Text = ""
                txtScore.Focus()
                ' Only this branch redraws finishes itself; the bust branch relies on Submit
                ' reaching CalculateFinishes after it returns.
                Finishes()
            End If
        End If
    End Sub

End Class
