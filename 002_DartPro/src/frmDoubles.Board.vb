' Runs the board side of the Round The Board practice game on frmDoubles. DrawRegions builds
' twenty 18° pie wedges and a bull circle as hit-test Regions, and rCurrentRegion holds the double
' the player must hit next. MouseMove over picBullPre shows a hand cursor only over that target,
' and MouseUp scores a click only while the hand is showing; a scored click advances the target,
' stores the double through AddDouble and raises the round counters. Submit closes a three-dart
' round into lvRounds and updates the hit percentage, and Cancel undoes one dart or one whole
' round. Finishing on 20 or the bull asks frmThrows how many darts were used. DrawRegions has to
' run before any mouse or cancel handler, since they all read the Region fields it fills.
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports GarnoLio

Partial Public Class frmDoubles
	Inherits System.Windows.Forms.Form

#Region " Variables "


#Region " Regions "

	''' <summary>
	''' Every wedge uses the same 368×368 box at (45,45), so all share the centre (229,229), and the
	''' 34×34 bull ellipse at (212,212) is centred there too (212 + 17 = 229). Twenty 18° wedges
	''' cover 360°. GDI+ measures angles clockwise from the positive x-axis, so the 20 wedge (261°
	''' to 279°) is centred at the top and the 6 wedge (351° to 369°) straddles the right-hand side.
	''' </summary>
	Public Sub DrawRegions()

		'Initizalize GraphicsPaths
		graphPath10 = New GraphicsPath
		graphPath15 = New GraphicsPath
		graphPath2 = New GraphicsPath
		graphPath17 = New GraphicsPath
		graphPath3 = New GraphicsPath
		graphPath19 = New GraphicsPath
		graphPath7 = New GraphicsPath
		graphPath16 = New GraphicsPath
		graphPath8 = New GraphicsPath
		graphPath11 = New GraphicsPath
		graphPath14 = New GraphicsPath
		graphPath9 = New GraphicsPath
		graphPath12 = New GraphicsPath
		graphPath5 = New GraphicsPath
		graphPath20 = New GraphicsPath
		graphPath1 = New GraphicsPath
		graphPath18 = New GraphicsPath
		graphPath4 = New GraphicsPath
		graphPath13 = New GraphicsPath
		graphPath6 = New GraphicsPath
		graphPathBull = New GraphicsPath


		'Add Regions
		graphPath10.AddPie(45, 45, 368, 368, 9, 18)
		' Start angles step by 18 from 9°, so the paths follow the clockwise sequence 10, 15, 2,
		' 17, 3, 19 and so on round the board.
		graphPath15.AddPie(45, 45, 368, 368, 27, 18)
		graphPath2.AddPie(45, 45, 368, 368, 45, 18)
		graphPath17.AddPie(45, 45, 368, 368, 63, 18)
		graphPath3.AddPie(45, 45, 368, 368, 81, 18)
		graphPath19.AddPie(45, 45, 368, 368, 99, 18)
		graphPath7.AddPie(45, 45, 368, 368, 117, 18)
		graphPath16.AddPie(45, 45, 368, 368, 135, 18)
		graphPath8.AddPie(45, 45, 368, 368, 153, 18)
		graphPath11.AddPie(45, 45, 368, 368, 171, 18)
		graphPath14.AddPie(45, 45, 368, 368, 189, 18)
		graphPath9.AddPie(45, 45, 368, 368, 207, 18)
		graphPath12.AddPie(45, 45, 368, 368, 225, 18)
		graphPath5.AddPie(45, 45, 368, 368, 243, 18)
		graphPath20.AddPie(45, 45, 368, 368, 261, 18)
		graphPath1.AddPie(45, 45, 368, 368, 279, 18)
		graphPath18.AddPie(45, 45, 368, 368, 297, 18)
		graphPath4.AddPie(45, 45, 368, 368, 315, 18)
		graphPath13.AddPie(45, 45, 368, 368, 333, 18)
		graphPath6.AddPie(45, 45, 368, 368, 351, 18)
		' The bull circle overlaps the inner tip of every wedge, so MouseMove and MouseUp test
		' dBull separately to keep that area from counting as a wedge hit.
		graphPathBull.AddEllipse(212, 212, 34, 34)


		'Create Regions Using graphicsPath objects
		d10 = New Region(graphPath10)
		d15 = New Region(graphPath15)
		d2 = New Region(graphPath2)
		d17 = New Region(graphPath17)
		d3 = New Region(graphPath3)
		d19 = New Region(graphPath19)
		d7 = New Region(graphPath7)
		d16 = New Region(graphPath16)
		d8 = New Region(graphPath8)
		d11 = New Region(graphPath11)
		d14 = New Region(graphPath14)
		d9 = New Region(graphPath9)
		d12 = New Region(graphPath12)
		d5 = New Region(graphPath5)
		d20 = New Region(graphPath20)
		' rCurrentRegion is pointed at d1 as soon as it exists, so each new game starts with
		' double 1 as the target and later handlers can read it without it being Nothing.
		d1 = New Region(graphPath1)
		'Set initial Region
		rCurrentRegion = d1
		d18 = New Region(graphPath18)
		d4 = New Region(graphPath4)
		d13 = New Region(graphPath13)
		d6 = New Region(graphPath6)
		dBull = New Region(graphPathBull)


	End Sub

#End Region

#End Region

#Region " Custom Public Methods "

	''' <summary>
	''' Maps a count of completed targets to the next target: score n returns d(n+1), so 0 gives d1
	''' and 19 gives d20, while 20 gives dBull. A value outside 0 to 20 matches no Case, so the
	''' function ends without a Return and yields Nothing. btnCancel_Click uses it to rebuild the
	''' target after undoing darts.
	''' </summary>
	Public Function GetCurrentRegion(ByVal Score As Integer) As Region

		Select Case Score
			Case 0
				Return d1
			Case 1
				Return d2
			Case 2
				Return d3
			Case 3
				Return d4
			Case 4
				Return d5
			Case 5
				Return d6
			Case 6
				Return d7
			Case 7
				Return d8
			Case 8
				Return d9
			Case 9
				Return d10
			Case 10
				Return d11
			Case 11
				Return d12
			Case 12
				Return d13
			Case 13
				Return d14
			Case 14
				Return d15
			Case 15
				Return d16
			Case 16
				Return d17
			Case 17
				Return d18
			Case 18
				Return d19
			Case 19
				Return d20
			Case 20
				Return dBull
		End Select

	End Function

	''' <summary>
	''' Opens every dock window that SandDockManager1 owns; HideAllDocked below does the reverse and
	''' closes each one.
	''' </summary>
	Public Sub ShowAllDocked()
		Dim dcDockControl As TD.SandDock.DockControl

		For Each dcDockControl In SandDockManager1.GetDockControls
			dcDockControl.Open()
		Next
	End Sub

    Public Sub HideAllDocked()
        Dim dcDockControl As TD.SandDock.DockControl

		For Each dcDockControl In SandDockManager1.GetDockControls
			dcDockControl.Close()
		Next
    End Sub

#End Region

#Region " Controls Events and Methods "

#Region " picTrips Events"

    ''' <summary>
    ''' The hand cursor is the only signal MouseUp checks before scoring, so this handler decides
    ''' which clicks count. VB's And binds tighter than Or, so the inner test reads (target is the
    ''' bull And bulls are enabled) Or the pointer is outside the bull circle. Outside the target,
    ''' or once blFinished is set, the cursor is left unchanged.
    ''' </summary>
    Private Sub picBullPre_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBullPre.MouseMove

        If rCurrentRegion.IsVisible(e.X, e.Y) = True AndAlso blFinished = False Then
            If rCurrentRegion Is dBull And chkBull.Checked = True Or dBull.IsVisible(e.X, e.Y) = False Then
                Me.Cursor = Cursors.Hand
            Else
                Me.Cursor = Cursors.Default
            End If
        End If

    End Sub

	''' <summary>
	''' Scores one click on the board. A bull hit while the bull is the target, or a 20 hit with
	''' bulls switched off, ends the game through frmThrows; any other hit on the target advances it
	''' by one double.
	''' </summary>
	Private Sub picBullPre_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBullPre.MouseUp

		' intThreeDarts only rises on scored hits and is cleared by Submit, so this caps a round
		' at three recorded hits until the round is submitted.
		If intThreeDarts >= 3 Then
			MessageBox.Show("Remember to press the submit button each time you've  thrown 3 Darts!", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Me.Cursor = Cursors.Default
			Return
		End If

		If rCurrentRegion.IsVisible(e.X, e.Y) = True Then
			' Requiring the hand cursor reuses the MouseMove decision, so a click inside the bull
			' circle while the target is a wedge is ignored.
			If Me.Cursor Is Cursors.Hand Then
				If dBull.IsVisible(e.X, e.Y) = True And rCurrentRegion Is dBull Then
					' The dialog's nmDarts value is added to intThrows instead of the 3 that
					' Submit charges, so the final round counts only the darts the player enters.
					Dim frm As New frmThrows()
					frm.ShowDialog(Me)
					If frm.DialogResult = DialogResult.OK Then
						blFinished = True
						Dim intNewThrows As Integer = CInt(frm.nmDarts.Value)
						intThrows += intNewThrows
						intHitPerRound += 1
						' 21 stands for the bull: intScored becomes 21 completed targets and
						' AddDouble stores 21, which the score text below shows as B.
						intScored = 21
						Me.AddDouble(21)
						' The row number here is the next list position, whereas Submit derives it
						' from intThrows / 3.
						Dim intCount As Integer = lvRounds.Items.Count + 1
						Dim newItem As New ListViewItem(intCount.ToString)
						newItem.SubItems.Add(intHitPerRound.ToString)
						Dim strScores As String = String.Empty
						Dim i As Integer
						' Joins every nonzero entry of aDoubles with commas, turning 21 into B,
						' e.g. 19, 20, 21 becomes "19, 20, B"; if every entry is zero the column
						' shows "-".
						For i = 0 To aDoubles.Length - 1
							If aDoubles.GetValue(i) <> 0 Then
								If strScores.Length = 0 Then
									If aDoubles.GetValue(i) = 21 Then
										strScores = "B"
									Else
										strScores = CStr(aDoubles.GetValue(i))
									End If
								Else
									If aDoubles.GetValue(i) = 21 Then
										strScores += ", B"
									Else
										strScores += ", " & aDoubles.GetValue(i)
									End If
								End If
							End If
						Next
						If strScores = "" Then
							newItem.SubItems.Add("-")
						Else
							newItem.SubItems.Add(strScores)
						End If

						lvRounds.Items.Add(newItem)

						' Percentage is completed targets over darts thrown: finishing on the bull
						' after 60 darts gives 21 / 60 × 100 = 35.00, with "Fixed" giving two
						' decimals.
						dblPercentage = intScored / intThrows
						txtPercentage.Text = Format((dblPercentage * 100), "Fixed")

						lblDouble.Text = "Finished!"
						' Submit and Cancel are disabled so the finished game can't gain or lose
						' darts; saving becomes available on the form and in the container's menu.
						btnSubmit.Enabled = False
						btnCancel.Enabled = False
						btnSave.Enabled = True
						_public.CT.frmContainer.mnuSave.Enabled = True
						Me.Refresh()
						picBull.Refresh()
					End If
					frm.Dispose()
				Else

					' Each wedge is tested against the pointer rather than against rCurrentRegion,
					' so moving the target inside one block never makes a later block fire for the
					' same click. As the click already lies inside rCurrentRegion, only the block
					' for the current target can match.
					If d10.IsVisible(e.X, e.Y) Then
						' intScored is set, not added to: hitting double n means n targets are
						' done, e.g. hitting 10 sets it to 10 and moves the target to d11.
						intScored = 10
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d11
						lblDouble.Text = "Double 11"
						Me.AddDouble(10)
						picBullPre.Refresh()
					End If

					If d15.IsVisible(e.X, e.Y) Then
						intScored = 15
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d16
						lblDouble.Text = "Double 16"
						Me.AddDouble(15)
						picBullPre.Refresh()
					End If

					If d2.IsVisible(e.X, e.Y) Then
						intScored = 2
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d3
						lblDouble.Text = "Double 3"
						Me.AddDouble(2)
						picBullPre.Refresh()
					End If

					If d17.IsVisible(e.X, e.Y) Then
						intScored = 17
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d18
						lblDouble.Text = "Double 18"
						Me.AddDouble(17)
						picBullPre.Refresh()
					End If

					If d3.IsVisible(e.X, e.Y) Then
						intScored = 3
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d4
						lblDouble.Text = "Double 4"
						Me.AddDouble(3)
						picBullPre.Refresh()
					End If

					If d19.IsVisible(e.X, e.Y) Then
						intScored = 19
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d20
						lblDouble.Text = "Double 20"
						Me.AddDouble(19)
						picBullPre.Refresh()
					End If

					If d7.IsVisible(e.X, e.Y) Then
						intScored = 7
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d8
						lblDouble.Text = "Double 8"
						Me.AddDouble(7)
						picBullPre.Refresh()
					End If

					If d16.IsVisible(e.X, e.Y) Then
						intScored = 16
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d17
						lblDouble.Text = "Double 17"
						Me.AddDouble(16)
						picBullPre.Refresh()
					End If

					If d8.IsVisible(e.X, e.Y) Then
						intScored = 8
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d9
						lblDouble.Text = "Double 9"
						Me.AddDouble(8)
						picBullPre.Refresh()
					End If

					If d11.IsVisible(e.X, e.Y) Then
						intScored = 11
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d12
						lblDouble.Text = "Double 12"
						Me.AddDouble(11)
						picBullPre.Refresh()
					End If

					If d14.IsVisible(e.X, e.Y) Then
						intScored = 14
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d15
						lblDouble.Text = "Double 15"
						Me.AddDouble(14)
						picBullPre.Refresh()
					End If

					If d9.IsVisible(e.X, e.Y) Then
						intScored = 9
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d10
						lblDouble.Text = "Double 10"
						Me.AddDouble(9)
						picBullPre.Refresh()
					End If

					If d12.IsVisible(e.X, e.Y) Then
						intScored = 12
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d13
						lblDouble.Text = "Double 13"
						Me.AddDouble(12)
						picBullPre.Refresh()
					End If

					If d5.IsVisible(e.X, e.Y) Then
						intScored = 5
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d6
						lblDouble.Text = "Double 6"
						Me.AddDouble(5)
						picBullPre.Refresh()
					End If

					' Double 20 is the last wedge; chkBull decides whether the bull follows as a
					' 21st target or the game ends here.
					If d20.IsVisible(e.X, e.Y) Then
						If chkBull.Checked = True Then
							intScored = 20
							intThreeDarts += 1
							intHitPerRound += 1
							rCurrentRegion = dBull
							lblDouble.Text = "Double Bull"
							Me.AddDouble(20)
							picBullPre.Refresh()
						Else
							' Same finishing sequence as the bull branch, except intScored stays
							' 20 and the score text needs no B conversion, since aDoubles cannot
							' hold 21 at this point.
							Dim frm As New frmThrows()
							frm.ShowDialog(Me)
							If frm.DialogResult = DialogResult.OK Then
								blFinished = True
								Dim intNewThrows As Integer = CInt(frm.nmDarts.Value)
								intThrows += intNewThrows
								intHitPerRound += 1
								intScored = 20
								AddDouble(20)
								Dim intCount As Integer = lvRounds.Items.Count + 1
								Dim newItem As New ListViewItem(intCount.ToString)
								newItem.SubItems.Add(intHitPerRound.ToString)
								Dim strScores As String = String.Empty
								Dim i As Integer
								For i = 0 To aDoubles.Length - 1
									If aDoubles.GetValue(i) <> 0 Then
										If strScores.Length = 0 Then
											strScores = CStr(aDoubles.GetValue(i))
										Else
											strScores += ", " & aDoubles.GetValue(i)
										End If
									End If
								Next
								If strScores = "" Then
									newItem.SubItems.Add("-")
								Else
									newItem.SubItems.Add(strScores)
								End If

								lvRounds.Items.Add(newItem)

								' E.g. finishing on 20 with 57 darts from earlier rounds plus 2
								' entered here gives 20 / 59 × 100 = 33.90.
								dblPercentage = intScored / intThrows
								txtPercentage.Text = Format((dblPercentage * 100), "Fixed")

								lblDouble.Text = "Finished!"
								btnSubmit.Enabled = False
								btnCancel.Enabled = False
								btnSave.Enabled = True
								_public.CT.frmContainer.mnuSave.Enabled = True
								Me.Refresh()
								picBull.Refresh()
							End If
						End If
					End If

					If d1.IsVisible(e.X, e.Y) Then
						intScored = 1
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d2
						lblDouble.Text = "Double 2"
						Me.AddDouble(1)
						picBullPre.Refresh()
					End If

					If d18.IsVisible(e.X, e.Y) Then
						intScored = 18
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d19
						lblDouble.Text = "Double 19"
						Me.AddDouble(18)
						picBullPre.Refresh()
					End If

					If d4.IsVisible(e.X, e.Y) Then
						intScored = 4
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d5
						lblDouble.Text = "Double 5"
						Me.AddDouble(4)
						picBullPre.Refresh()
					End If

					If d13.IsVisible(e.X, e.Y) Then
						intScored = 13
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d14
						lblDouble.Text = "Double 14"
						Me.AddDouble(13)
						picBullPre.Refresh()
					End If

					If d6.IsVisible(e.X, e.Y) Then
						intScored = 6
						intThreeDarts += 1
						intHitPerRound += 1
						rCurrentRegion = d7
						lblDouble.Text = "Double 7"
						Me.AddDouble(6)
						picBullPre.Refresh()
					End If
				End If
			End If
		End If

		' Resetting the cursor means the next click needs a fresh MouseMove to show the hand again
		' before it can score.
		Me.Cursor = Cursors.Default
		picBullPre.Focus()

	End Sub

	''' <summary>
	''' Closes the current round: three darts are charged whatever intThreeDarts reached, and a row
	''' with round number, hits and the doubles hit is appended. After hitting doubles 1 and 2 in
	''' round one, intThrows is 3 and intScored is 2, so the percentage reads 66.67.
	''' </summary>
	Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click

		intThrows += 3

		' intThrows / 3 is Double division; while every round is charged 3 darts it comes out
		' whole, e.g. 9 / 3 gives "3".
		Dim newItem As New ListViewItem((intThrows / 3).ToString)
		newItem.SubItems.Add(intHitPerRound.ToString)
		Dim strScores As String = String.Empty
		Dim i As Integer
		For i = 0 To aDoubles.Length - 1
			If aDoubles.GetValue(i) <> 0 Then
				If strScores.Length = 0 Then
					strScores = CStr(aDoubles.GetValue(i))
				Else
					strScores += ", " & aDoubles.GetValue(i)
				End If
			End If
		Next
		If strScores = "" Then
			newItem.SubItems.Add("-")
		Else
			newItem.SubItems.Add(strScores)
		End If

		lvRounds.Items.Add(newItem)

		dblPercentage = intScored / intThrows
		txtPercentage.Text = Format((dblPercentage * 100), "Fixed")

		' Clearing these reopens the board for clicks and gives the next round an empty score
		' list; only the first three slots of aDoubles are cleared, matching the three-hit cap in
		' MouseUp.
		intThreeDarts = 0
		intHitPerRound = 0
		Array.Clear(aDoubles, 0, 3)
	End Sub

	''' <summary>
	''' Drawing is handed to DrawPies, which runs each time picBullPre is refreshed after a hit or
	''' an undo.
	''' </summary>
	Private Sub picBullPre_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picBullPre.Paint
		Me.DrawPies(e)
	End Sub

	''' <summary>
	''' Undoes work in two ways. With no darts in the open round it removes the last submitted row
	''' and takes back its hits and its 3 darts; otherwise it removes the last dart of the open
	''' round. Both paths recompute the percentage, guarding against intThrows reaching 0, and
	''' rebuild the target with GetCurrentRegion.
	''' </summary>
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

		If intThreeDarts = 0 Then
			If lvRounds.Items.Count > 0 Then

				' Column 1 holds that row's intHitPerRound, so subtracting it rolls intScored
				' back: 5 completed with 2 hits in the last round leaves 3, and the target returns
				' to d4.
				intScored -= CInt(Integer.Parse(lvRounds.Items(lvRounds.Items.Count - 1).SubItems(1).Text))

				lvRounds.Items(lvRounds.Items.Count - 1).Remove()

				intThrows -= 3
				If intThrows > 0 Then
					dblPercentage = intScored / intThrows
				Else
					dblPercentage = 0
				End If
				txtPercentage.Text = Format((dblPercentage * 100), "Fixed")

				' intScored of 20 means every wedge is done with bulls on, so the target is the
				' bull rather than a 21st wedge.
				If intScored = 20 Then
					lblDouble.Text = "Double Bull"
				Else
					lblDouble.Text = "Double " + (intScored + 1).ToString
				End If
				rCurrentRegion = Me.GetCurrentRegion(intScored)

				picBullPre.Refresh()

			End If
		ElseIf intThreeDarts > 0 Then
			' Each scored click raised intScored by one, so both branches take back one target
			' when a hit exists; with intHitPerRound at 0 the second branch subtracts nothing.
			If intHitPerRound > 1 Then
				intScored -= 1
				intHitPerRound -= 1
				intThreeDarts -= 1
			Else
				intScored -= intHitPerRound
				intHitPerRound -= 1
				intThreeDarts -= 1
			End If

			' Scans from the end so the most recently stored nonzero double is the one cleared.
			For i As Integer = aDoubles.Length - 1 To 0 Step -1
				If aDoubles.GetValue(i) <> 0 Then
					aDoubles.SetValue(0, i)
					Exit For
				End If
			Next

			If intThrows > 0 Then
				dblPercentage = intScored / intThrows
			Else
				dblPercentage = 0
			End If
			txtPercentage.Text = Format((dblPercentage * 100), "Fixed")

			lblDouble.Text = "Double " + (intScored + 1).ToString
			rCurrentRegion = Me.GetCurrentRegion(intScored)
			picBullPre.Refresh()
		End If

	End Sub

	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
		Me.Save()
	End Sub

#End Region

#Region " Form Events and Methods "

    ''' <summary>
    ''' Caps each dock area so a docked pane can't outgrow the form: top and bottom leave 60 pixels
    ''' of height, left and right leave 40 pixels of width.
    ''' </summary>
    Private Sub frmDoubles_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        bottomSandDock.MaximumSize = Me.Height - 60
        topSandDock.MaximumSize = Me.Height - 60
        rightSandDock.MaximumSize = Me.Width - 40
        leftSandDock.MaximumSize = Me.Width - 40
    End Sub

    ''' <summary>
    ''' Lowers the shared open-form count in _public, gives the container back its Doubles button
    ''' and menu entry, and drops this game from the container's games list.
    ''' </summary>
    Private Sub frmDoubles_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        _public.intGetOpenForms -= 1
        If _public.intGetOpenForms = 0 Then
            _public.blNoOpenForms = True
        Else
            _public.blNoOpenForms = False
        End If
        _public.blfrmDoubles = False
        _public.CT.frmContainer.btnDoubles.Enabled = True
        _public.CT.frmContainer.mnuDoubles.Enabled = True
        _public.CT.frmContainer.cboGames.Items.Remove("Round The Board")
    End Sub

    ''' <summary>
    ''' Persists the form's state before it closes: column data for both list views, the filter,
    ''' bull and grid settings under the Round The Board ini section, and the dock layout.
    ''' </summary>
    Private Sub frmDoubles_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        _public.SaveColumnData(lvDataBase, strAppPath & "\Data\DoublesDataBase.config")
        _public.SaveColumnData(lvMonthly, strAppPath & "\Data\DoublesMonthly.config")
        ini.Write("Round The Board", "Filter", cboFilter.SelectedItem)
        ini.Write("Round The Board", "PlayBulls", chkBull.Checked)
        ini.Write("Round The Board", "Grid", lvDataBase.GridLines)

        ' The layout string is parsed as XML before saving, so a layout that fails to parse or a
        ' file that can't be written raises an exception; the empty Catch swallows it so closing
        ' still goes on.
        Try
            Dim objXml As Xml.XmlDocument
            Dim strdock As String
            objXml = New Xml.XmlDocument
            strdock = SandDockManager1.GetLayout
            objXml.LoadXml(strdock)
            objXml.Save(strAppPath & "\Data\VDockRTWDoubles.xml")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lvDataBase_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvDataBase.ColumnClick
        ' Determine whether the column is the same as the last column clicked.
        If e.Column = lvDataBaseSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If lvDataBaseSorter.Order = SortOrder.Ascending Then
                lvDataBaseSorter.Order = SortOrder.Descending
            Else
                lvDataBaseSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvDataBaseSorter.SortColumn = e.Column
            lvDataBaseSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        lvDataBase.Sort()
        ' The column and direction are written after sorting, keeping the ini in step with what
        ' the list shows.
        ini.Write("Round The Board", "DataBaseColumn", e.Column)
        ini.Write("Round The Board", "DataBaseSortOrder", lvDataBaseSorter.Order)
    End Sub

    Private Sub lvMonthly_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvMonthly.ColumnClick
        ' Determine whether the column is the same as the last column clicked.
        If e.Column = lvMonthSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If lvMonthSorter.Order = SortOrder.Ascending Then
                lvMonthSorter.Order = SortOrder.Descending
            Else
                lvMonthSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvMonthSorter.SortColumn = e.Column
            lvMonthSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        lvMonthly.Sort()
        ' These keys differ from the database list's, so each list keeps its own sort settings.
        ini.Write("Round The Board", "MonthColumn", e.Column)
        ini.Write("Round The Board", "MonthSortOrder", lvMonthSorter.Order)
    End Sub

    ''' <summary>
    ''' Delete on the container menu and toolbar is enabled only while the database list has focus
    ''' with at least one selected item.
    ''' </summary>
    Private Sub lvDataBase_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDataBase.GotFocus
        If lvDataBase.SelectedItems.Count >= 1 Then
            _public.CT.frmContainer.mnuDelete.Enabled = True
            tbbDelete.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Disables only when a selection exists; with nothing selected the commands are left as they
    ''' were.
    ''' </summary>
    Private Sub lvDataBase_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDataBase.LostFocus
        If lvDataBase.SelectedItems.Count >= 1 Then
            _public.CT.frmContainer.mnuDelete.Enabled = False
            tbbDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' All four label Paint handlers draw the same one-pixel solid border in RGB 127, 157, 185
    ''' around the label's client area.
    ''' </summary>
    Private Sub lblSave_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblSave.Paint
        Dim ctl As Control = CType(sender, Control)
        ControlPaint.DrawBorder(e.Graphics, ctl.ClientRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub lblCancel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblCancel.Paint
        Dim ctl As Control = CType(sender, Control)
        ControlPaint.DrawBorder(e.Graphics, ctl.ClientRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub lblSubmit_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblSubmit.Paint
        Dim ctl As Control = CType(sender, Control)
        ControlPaint.DrawBorder(e.Graphics, ctl.ClientRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    Private Sub lblHit_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblHit.Paint
        Dim ctl As Control = CType(sender, Control)
        ControlPaint.DrawBorder(e.Graphics, ctl.ClientRectangle, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

#End Region

#End Region


End Class
