' Runs one game of 301 darts. Each visit is checked, subtracted from the remaining score in
' lblScore and listed in lstScore, and it updates the running 1-dart and 3-dart averages and the
' counts of 100+, 140+ and 180 visits. Submit records a bust in full and then calls Cancel, which
' rewrites that entry as a zero; otherwise Cancel undoes the newest visit. The field i stays one
' ahead of the number of listed visits, so i - 2 indexes the newest entry, and DeleteRecord resets
' it with the other counters. Reaching zero opens frmUit, after which the game is saved or waits
' for the user to save it.
Partial Public Class frm301
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Declarations "
#End Region

#Region " Form Actions "
    Private Sub frm301_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Publishes this instance through CT and raises blfrm301, the flag that a 301 game form is
        ' open.
        CT.frm301 = Me
        blfrm301 = True
        lblScore.Text = "301"

        Try
            ' Only on a panel taller than 170, the finishes pane gets the height left after the
            ' preferred and pressure panes and a further 48. Any layout error is swallowed so
            ' loading carries on.
            If tpFinishes.Height > 170 Then
                With epFinishes
                    .ExpandedHeight = tpFinishes.Height - (epPreferred.Height + epPressure.Height + 48)
                    .PerformLayout()
                End With
            End If
        Catch ex As Exception
        End Try

        'Disable new game button
        CT.frmContainer.btn301.Enabled = False
        ' Disabling both entry points keeps the container from starting another 301 game from
        ' here.
        CT.frmContainer.mnu301.Enabled = False

        'Clear & fill datasets
        Ds301History1.Clear()
        ' Clearing first keeps Fill from adding onto rows left from an earlier load.
        OleDbDataAdapter2.Fill(Ds301History1)

        ' The lists are filled on the form's own thread once Load has returned: filled from another
        ' thread they raced the showing form's controls, which are not thread-safe.
        BeginInvoke(New MethodInvoker(AddressOf LoadDataBases))
    End Sub
#End Region

#Region " Form Methods "

    Public Sub DeleteRecord()
        txtDate.Text = "" : txtTime.Text = ""
        txt1Dart.Text = "" : txt3Dart.Text = ""
        txt100.Text = "" : txt140.Text = "" : txt180.Text = ""
        lstScore.Items.Clear()
        lblScore.Text = "301"
        btnSave.Visible = False
        btnDeleteRecord.Visible = False
        lblSave.Visible = False
        btnSubmit.Visible = True
        btnCancel.Visible = True
        txtScore.Visible = True : txtScore.Text = ""
        lblScore.Visible = True
        Me.AcceptButton = btnSubmit
        ToolTip1.SetToolTip(btnSubmit, "Enter your score")
        ToolTip1.SetToolTip(btnCancel, "Cancel your last score")
        txtScore.Focus()
        intScore301 = 0
        intCancelValue = 0
        intRowCount = 0
        int100 = 0 : int140 = 0 : int180 = 0
        intDartCount301 = 0
        ' i starts at 1 so that once the first visit is listed, i - 2 = 0 points at it in Cancel.
        i = 1
        intnmDarts = 0

        ListView1.Items.Clear()
    End Sub

    Public Sub RestoreUserSettings()

        Dim blGrid As Boolean = True

        AcceptButton = btnSubmit
        txtScore.Focus()
        btnSave.Visible = False
        btnDeleteRecord.Visible = False

        SetScoreboard()
        RestoreColumnData(ListView1, strAppPath & "\Data\301Finishes.config")

        ' Grid lines come from the "301" section of the ini and default to off.
        Dim blRead As Boolean = ini.ReadBoolean("301", "Grid", False)
        If blRead = False Then
            btnGridLines.Checked = False
        ElseIf blRead = blGrid Then
            btnGridLines.Checked = True
            lvDatabase.GridLines = True
        End If
        ' The current layout is captured first so that an unreadable or rejected VDock301.xml
        ' falls back to it in the Catch.
        Dim strTemp As Object = SandDockManager1.GetLayout
        Try

            If IO.File.Exists(strAppPath & "\Data\VDock301.xml") Then
                Dim dblayout As String
                Dim reader As System.IO.TextReader = New IO.StreamReader(strAppPath & "\Data\VDock301.xml")
                Try
                    dblayout = reader.ReadToEnd
                    SandDockManager1.SetLayout(dblayout)
                Finally
                    reader.Close()
                End Try
            End If

        Catch ex As Exception
            SandDockManager1.SetLayout(CStr(strTemp))
        End Try
        If (GetOS() > 5) Then
            tpFinishes.UseCustomTheme("panther.dll")

            Dim rend As New TD.SandDock.Rendering.Office2003Renderer
            rend.ColorScheme = CType(2, TD.SandDock.Rendering.Office2003Renderer.Office2003ColorScheme)
            SandDockManager1.Renderer = rend
        End If
        ' Sounds default to on when the ini has no entry, and SetMastercaller receives the same
        ' flag.
        blSounds = ini.ReadBoolean("301", "Sounds", True)
        SetMastercaller(blSounds)

    End Sub

    Public Sub Submit()
        Dim Uit As frmUit
        Dim tSounds, tOut As System.Threading.Thread

        If txtScore.Text <> "" Then
            ' IsValidScore gets both the visit and the remaining score. On rejection, the jump to
            ' nodartpro skips all scoring but still refreshes the finishes.
            If IsValidScore(Integer.Parse(txtScore.Text), Integer.Parse(lblScore.Text)) = False Then
                MessageBox.Show(txtScore.Text & " is not a valid score..." & Chr(13) & _
                    Chr(10) & "Please try again.", "DartPro Information", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtScore.Text = ""
                txtScore.Focus()
                GoTo nodartpro
            End If

            ' A bust is a visit that would take the remaining score below zero or leave exactly 1.
            ' For example, 45 from 40 gives -5, and 39 from 40 leaves 1.
            If ((Integer.Parse(lblScore.Text) - Integer.Parse(txtScore.Text)) < 0) _
                Or ((Integer.Parse(lblScore.Text) - (Integer.Parse(txtScore.Text))) = 1) Then
                If blSounds = True Then
                    ' Roep is the shared value Referee reads, so it is set before each thread
                    ' starts; 0 is the bust call.
                    Roep = Byte.Parse("0")
                    tSounds = New System.Threading.Thread(AddressOf Referee)
                    tSounds.Start()
                End If

                ' The bust is applied in full because Cancel recognises it by a remaining score of
                ' 1 or below zero. intDartCount301 stays incremented, so the busted visit still
                ' costs three darts in the averages.
                lblScore.Text = (Integer.Parse(lblScore.Text) - Integer.Parse(txtScore.Text)).ToString
                lstScore.Items.Add(txtScore.Text)
                intDartCount301 += 1

                i += 1

                intScore301 += Integer.Parse(txtScore.Text)
                dbl1Dart = intScore301 / ((intDartCount301 * 3) + intnmDarts)
                dbl3Dart = dbl1Dart * 3

                Call Cancel()
            Else
                intScore301 += Integer.Parse(txtScore.Text)
                lblScore.Text = (Integer.Parse(lblScore.Text) - Integer.Parse(txtScore.Text)).ToString
                intDartCount301 += 1

                lstScore.Items.Add(Align(txtScore.Text))
                ' The 21st entry abandons the game: the message is shown and DeleteRecord wipes
                ' everything.
                If lstScore.Items.Count = 21 Then
                    MsgBox("So 60 darts was not enough for you?" & Chr(13) & _
                        Chr(10) & "Let's forget this game and start again.", MsgBoxStyle.Information, "DartPro Information")
                    Call DeleteRecord()
                    GoTo nodartpro
                End If

                ' Example: visits of 60 and 45 with intnmDarts 0 give 105 / 6 = 17.50 per dart and
                ' 52.50 per three darts.
                dbl1Dart = intScore301 / ((intDartCount301 * 3) + intnmDarts)
                dbl3Dart = dbl1Dart * 3

                txt1Dart.Text = Format(dbl1Dart, "Fixed")
                txt3Dart.Text = Format(dbl3Dart, "Fixed")
                i += 1

                'Check what sort of score has been submitted
                If Integer.Parse(txtScore.Text) = 180 Then
                    int180 += 1
                    txt180.Text = int180.ToString
                ElseIf Integer.Parse(txtScore.Text) >= 140 Then
                    int140 += 1
                    txt140.Text = int140.ToString
                ElseIf Integer.Parse(txtScore.Text) >= 100 Then
                    int100 += 1
                    txt100.Text = int100.ToString
                End If

            End If
        End If

        If Integer.Parse(lblScore.Text) = 0 Then
            If blSounds = True Then
                Roep = Byte.Parse(CStr(btOut))
                tOut = New System.Threading.Thread(AddressOf Referee)
                tOut.Start()
            End If

            dbl1DartTemp = dbl1Dart
            intWho = 301
            Uit = New frmUit
            Uit.txtDateUit.Text = txtDate.Text
            Uit.txtTimeUit.Text = txtTime.Text
            Uit.txt100Uit.Text = txt100.Text
            Uit.txt140Uit.Text = txt140.Text
            Uit.txt180Uit.Text = txt180.Text
            Uit.txt1DartUit.Text = Format(dbl1Dart, "Fixed")
            Uit.txt3DartUit.Text = Format(dbl3Dart, "Fixed")
            Uit.nmDarts.InterceptArrowKeys = True
            Uit.ActiveControl = Uit.nmDarts
            Uit.AcceptButton = Uit.btnOK
            Uit.ShowDialog()
            If Uit.DialogResult = DialogResult.OK Then
                'check correct 1 & 3 dart avgs
                dbl1Dart = intScore301 / (((intDartCount301 - 1) * 3) + intnmDarts)
                dbl3Dart = dbl1Dart * 3
                txt1Dart.Text = Format(dbl1Dart, "Fixed")
                txt3Dart.Text = Format(dbl3Dart, "Fixed")

                If blAutoSave = True Then
                    Call Save()
                Else
                    ' "---" marks a finished, unsaved game; the checks below use it to skip the
                    ' call-out and to clear the finishes.
                    lblScore.Text = "---"
                    btnDeleteRecord.Visible = True
                    btnSave.Visible = True
                    lblSave.Visible = True
                    CT.frmContainer.mnuSave.Enabled = True
                    btnSubmit.Visible = False
                    btnCancel.Visible = False
                    txtScore.Visible = False
                    btnSave.Focus()
                    Me.AcceptButton = btnSave
                End If
            End If
        End If

        ' Calls out the score of a game still in play. After a bust, Cancel has already emptied
        ' txtScore, so only the bust call plays. After a checkout, lblScore is "0" or "---".
        If (lblScore.Text <> "0") AndAlso (lblScore.Text <> "---") AndAlso (txtScore.Text <> String.Empty) Then
            If blSounds = True Then
                ' Byte.Parse throws for any score above 255.
                Roep = Byte.Parse(txtScore.Text)
                Dim tTest As New System.Threading.Thread(AddressOf Referee)
                tTest.Start()
            End If

            txtScore.Focus()
            txtScore.Text = ""
        End If

nodartpro:
        ' Finishes runs whenever the game is still in play, including after a rejected entry. A
        ' finished game instead empties the finishes list and its captions.
        If lblScore.Text <> "---" Then
            Call Finishes()
        Else
            ListView1.Items.Clear()
            epFinishes.Text = "All Possible Finishes"
            tiPreferred.Text = ""
            tiPressure.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Does nothing on an empty list. Otherwise it either completes a bust that Submit has just
    ''' applied or undoes the newest visit.
    ''' </summary>
    Public Sub Cancel()
        If lstScore.Items.Count <> 0 Then
            ' A remaining score of 1 or below zero means Submit has just applied a bust, so this
            ' branch rewrites that visit instead of removing it.
            If (Integer.Parse(lblScore.Text) = 1) Or _
               (Integer.Parse(lblScore.Text) < 0) Then

                lstScore.SetSelected(i - 2, True)

                ' The newest entry sits at i - 2. Its value goes back onto the remaining score and
                ' out of the total; a bust of 45 from 40 turns -5 back into 40.
                intCancelValue = Integer.Parse(CStr(lstScore.Items(i - 2)))

                lstScore.Items.Item(i - 2) = Align("0")

                lstScore.SetSelected(i - 2, False)

                lblScore.Text = (Integer.Parse(lblScore.Text) + intCancelValue).ToString

                intScore301 -= intCancelValue
                ' The dart count is unchanged here, so the zero visit still costs three darts and
                ' both averages drop.
                dbl1Dart = intScore301 / ((intDartCount301 * 3) + intnmDarts)
                dbl3Dart = dbl1Dart * 3
                txt1Dart.Text = Format(dbl1Dart, "Fixed")
                txt3Dart.Text = Format(dbl3Dart, "Fixed")
                txtScore.Text = ""
                txtScore.Focus()

            Else

                lstScore.SetSelected(i - 2, True)

                ' A manual undo takes the newest visit out entirely, together with its three
                ' darts.
                intCancelValue = Integer.Parse(CStr(lstScore.Items(i - 2)))

                lstScore.Items.RemoveAt(i - 2)

                lblScore.Text = (Integer.Parse(lblScore.Text) + intCancelValue).ToString

                intScore301 -= intCancelValue
                intDartCount301 -= 1
                ' Undoing the only visit with no extra darts recorded would divide by zero, so the
                ' average shows 0 instead.
                If (intDartCount301 * 3) + intnmDarts = 0 Then
                    dbl1Dart = 0
                Else
                    dbl1Dart = intScore301 / ((intDartCount301 * 3) + intnmDarts)
                End If
                dbl3Dart = dbl1Dart * 3
                txt1Dart.Text = Format(dbl1Dart, "Fixed")
                txt3Dart.Text = Format(dbl3Dart, "Fixed")
                ' i follows the list back down so that i - 2 still points at the newest entry.
                i -= 1

                'Check what value needs to be cancelled and update counters accordingly
                If intCancelValue = 180 Then
                    int180 -= 1
                    txt180.Text = int180.ToString
                    If Integer.Parse(txt180.Text) = 0 Then txt180.Text = ""
                ElseIf intCancelValue >= 140 Then
                    int140 -= 1
                    txt140.Text = int140.ToString
                    If Integer.Parse(txt140.Text) = 0 Then txt140.Text = ""
                ElseIf intCancelValue >= 100 Then
                    int100 -= 1
                    txt100.Text = int100.ToString
                    If Integer.Parse(txt100.Text) = 0 Then txt100.Text = ""
                End If

                txtScore.Text = ""
                txtScore.Focus()
                ' Refreshes the finishes for the restored score. The bust branch leaves this to
                ' Submit, which reaches Finishes at nodartpro.
                Finishes()
            End If

        End If

    End Sub

#End Region

End Class
