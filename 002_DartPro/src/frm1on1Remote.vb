Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports System.Data.OleDb
Imports DartPro.Org.Mentalis.Files
Imports SoftwareFX.ChartFX.Lite

''' <summary>
''' Remote 501: two players, each in his own DartPro, play 501 in sets and legs through the
''' GameServer (frmServer, which also describes the messages). Both windows are clients; a visit
''' is sent to the server and applied when the server hands it back, so both windows apply the
''' same lines in the same order. Finished matches are saved to tbl1on1Remote in MultiPlayer.mdb
''' by each player for himself.
''' </summary>
Public Class frm1on1Remote

    ''' <summary>
    ''' The folder of the running assembly; the ini file and the database path are built from it, so
    ''' both are found next to the program whatever the working directory is.
    ''' </summary>
    Public strAppPath As String = Path.GetDirectoryName(Me.GetType.Assembly.Location)
    Public ini As New IniReader(strAppPath & "\DartPro.ini")
    ''' <summary>
    ''' Each query opens its own connection from this string: Execute opens and closes one itself,
    ''' and the data adapter in LoadDataBases manages its own.
    ''' </summary>
    Private strConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & "\Data\MultiPlayer.mdb"
    Private strDateFormat As String = "d"
    ''' <summary>
    ''' Holds the rows of the last LoadDataBases; Chart_Clicked and DrawGraph filter it in memory,
    ''' so charts show only what was read at the last load.
    ''' </summary>
    Private dtGames As New DataTable
    ' The player the chart is drawn for.
    Private strName As String

    ''' <summary>
    ''' Lets the reading thread hand each received line to HandleLine on the UI thread through
    ''' BeginInvoke.
    ''' </summary>
    Private Delegate Sub LineDelegate(ByVal line As String)
    Private client As TcpClient
    ''' <summary>
    ''' Created on the reading thread in Listen and used by Send on the UI thread; until it exists,
    ''' Send lands in its Catch.
    ''' </summary>
    Private writer As StreamWriter
    ' 1 or 2, as the server numbered this window; 0 until then.
    Private intMe As Integer = 0
    ''' <summary>
    ''' Set by PLAYERS and cleared by BYE; ShowState uses it to allow a new game and to choose the
    ''' waiting text.
    ''' </summary>
    Private blOpponent As Boolean = False
    ' Set when this window ends the connection itself, so its end is not reported as lost.
    Private blClosing As Boolean = False
    ' A visit or cancel was sent and has not come back yet.
    Private blWaiting As Boolean = False

    ''' <summary>
    ''' Visit, UndoVisit and btnCancel ignore everything while this is False. blGameToSave stays
    ''' True from the winning visit until the match is saved or discarded.
    ''' </summary>
    Private blGameInProgress As Boolean = False
    Private blGameToSave As Boolean = False
    Private strWinner As String
    ' Index 1 and 2 are the players: score left in the leg, legs won in the set, sets won.
    Private aLeft() As Integer = {0, 501, 501}
    ''' <summary>
    ''' Declared up to index 2 so players 1 and 2 index directly; index 0 is not used.
    ''' </summary>
    Private aLegs(2) As Integer, aSets(2) As Integer
    ''' <summary>
    ''' Both alternate by 3 - x, which swaps 1 and 2.
    ''' </summary>
    Private intLegStarter As Integer = 1, intSetStarter As Integer = 1
    ' The last visit, which its thrower may cancel until the next one; player 0 is none.
    Private intLastPlayer As Integer, intLastScore As Integer, intLastDarts As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' As early as possible: the online registration may already report into txtChat.
        CT.frm1on1Remote = Me
        ' The default choices are set before Load, so the combo boxes already show them when
        ' player 1 starts a game.
        cboSets.SelectedIndex = 0
        cboLegs.SelectedIndex = 1
        SetScoreboard()
    End Sub

    ''' <summary>
    ''' The container's Remote 501 button and menu stay disabled until Closed turns them on again.
    ''' </summary>
    Private Sub frm1on1Remote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blfrm1on1Remote = True
        CT.frmContainer.btnR501.Enabled = False
        CT.frmContainer.mnuR501.Enabled = False
        If strVersion Is Nothing Then strVersion = Application.ProductVersion
        ' Name and version are filled in only if still empty; both go to the server in HELLO.
        If myName Is Nothing OrElse myName.Length = 0 Then myName = ini.ReadString("1on1Remote", "UserName", "Player")
        LoadDataBases()
        ShowState()
        txtChat.AppendText("Connecting to " & HOST_SERVER & "..." & vbCrLf)
        ' Connecting and reading run on their own thread so the window stays responsive;
        ' IsBackground keeps that thread from holding the process open after the window closes.
        Dim t As New Thread(AddressOf Listen)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub frm1on1Remote_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Set before the client is closed, so the reading thread, whose ReadLine then ends or
        ' throws, does not report a lost connection.
        blClosing = True
        If Not client Is Nothing Then client.Close()
    End Sub

    Private Sub frm1on1Remote_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        intGetOpenForms -= 1
        blNoOpenForms = intGetOpenForms = 0
        blfrm1on1Remote = False
        CT.frm1on1Remote = Nothing
        ' Turns off the container's Save menu that LegWon enabled for a match that was never saved
        ' or discarded.
        If blGameToSave Then CT.frmContainer.mnuSave.Enabled = False
        CT.frmContainer.btnR501.Enabled = True
        CT.frmContainer.mnuR501.Enabled = True
        CT.frmContainer.cboGames.Items.Remove("Remote 501")
    End Sub

    Public Sub SetScoreboard()
        ' Applies the ini's scoreboard look to the two score labels; the constructor calls it
        ' once.
        ApplyScoreboardLook(ini, lblScore1, lblScore2)
    End Sub

#Region " Network "

    ''' <summary>Connects, introduces this player and reads the server's lines (own thread).</summary>
    Private Sub Listen()
        Try
            ' The constructor connects at once; if no server answers it throws into the Catch
            ' while intMe is still 0, so ConnectionLost reports that no server was reached.
            client = New TcpClient(HOST_SERVER, frmServer.GAME_PORT)
            Dim stream As NetworkStream = client.GetStream()
            ' UTF8Encoding(False) writes no byte order mark, so the first line the server reads
            ' begins with the message word itself.
            Dim reader As New StreamReader(stream, New Text.UTF8Encoding(False))
            writer = New StreamWriter(stream, New Text.UTF8Encoding(False))
            ' Each WriteLine goes out at once instead of waiting in the buffer.
            writer.AutoFlush = True
            Send("HELLO|" & Clean(myName) & "|" & strVersion & "|" & strControle)
            Do
                Dim line As String = reader.ReadLine()
                ' ReadLine returns Nothing when the server closes the stream; the loop then ends
                ' the same way as on an error.
                If line Is Nothing Then Exit Do
                ' BeginInvoke queues HandleLine without waiting, so this thread keeps reading
                ' while the lines are handled in the order they arrived.
                Me.BeginInvoke(New LineDelegate(AddressOf HandleLine), New Object() {line})
            Loop
        Catch ex As Exception
        End Try
        Try
            ' BeginInvoke throws once the window's handle is gone, so this sits in its own Try.
            If Not blClosing Then Me.BeginInvoke(New MethodInvoker(AddressOf ConnectionLost))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Send(ByVal line As String)
        Try
            writer.WriteLine(line)
        Catch ex As Exception
            ' Not connected (yet): the reading thread reports a lost connection.
        End Try
    End Sub

    Private Function Clean(ByVal text As String) As String
        ' "|" separates fields and a line break would end the line early, so either would shift
        ' the server's fields; for example "A|B" is sent as "A/B".
        Return text.Replace("|", "/").Replace(vbCr, " ").Replace(vbLf, " ")
    End Function

    Private Sub ConnectionLost()
        ' blClosing is set first, so a second call, or lines still queued for HandleLine, do
        ' nothing. The message depends on whether WELCOME ever arrived.
        If blClosing OrElse Me.IsDisposed Then Exit Sub
        blClosing = True
        If intMe = 0 Then
            MessageBox.Show("DartPro could not connect to a GameServer at " & HOST_SERVER & ".", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("The connection with the GameServer was lost.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        blKillMe = True
    End Sub

    ''' <summary>Handles one line from the server, on the UI thread.</summary>
    Private Sub HandleLine(ByVal line As String)
        If blClosing OrElse Me.IsDisposed Then Exit Sub
        ' The limit of 4 keeps everything after the third "|" in f(3); SCORE|p|score|darts fills
        ' exactly four fields.
        Dim f() As String = Split(line, "|", 4)
        Select Case f(0)
            Case "WELCOME"
                ' WELCOME|n: the number the server gave this window; MyTurn, Send and ShowState
                ' all compare against it.
                intMe = CInt(f(1))
                txtChat.AppendText("Connected to the GameServer as player " & intMe & "." & vbCrLf)
            Case "REJECT"
                ' Set before the message box, so the connection ending afterwards does not bring
                ' up a second message.
                blClosing = True
                MessageBox.Show(f(1), "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                blKillMe = True
            Case "PLAYERS"
                strPlayer1R = f(1)
                strPlayer2R = f(2)
                blOpponent = True
                ' PLAYERS|name1|name2 names both sides; 3 - intMe is the other player, 1 for 2 and
                ' 2 for 1.
                txtChat.AppendText(PlayerName(3 - intMe) & " joined the game." & vbCrLf)
            Case "BYE"
                blOpponent = False
                txtChat.AppendText(f(1) & " left the game." & vbCrLf)
                ' The running match stops, but the board stays as it was and nothing is marked for
                ' saving.
                If blGameInProgress Then
                    blGameInProgress = False
                    txtChat.AppendText("The game was abandoned." & vbCrLf)
                End If
            Case "NEW"
                ' NEW|sets|legs: a match starts only when this line comes back, so both windows
                ' start it together.
                NewGame(CInt(f(1)), CInt(f(2)))
            Case "SCORE"
                ' Clears blWaiting on both windows, whoever threw; Visit itself drops a visit that
                ' is not in turn.
                blWaiting = False
                Visit(CInt(f(1)), CInt(f(2)), CInt(f(3)))
            Case "CANCEL"
                blWaiting = False
                UndoVisit(CInt(f(1)))
            Case "CHAT"
                ' The text is taken from the raw line after "CHAT|" plus the name plus "|", 6
                ' characters more than the name; for "CHAT|Ann|hi" that is Substring(9), giving
                ' "hi".
                txtChat.AppendText(f(1) & ": " & line.Substring(f(1).Length + 6) & vbCrLf)
            Case "MSG"
                ' Substring(4) drops "MSG|", so the whole remainder is shown, including any
                ' further "|".
                txtChat.AppendText("GameServer: " & line.Substring(4) & vbCrLf)
            Case "KICK"
                ' blClosing is set so the disconnect that follows is not reported as lost.
                blClosing = True
                blfrm1on1Closing = True
        End Select
        ' Runs after every line, so labels and enabled controls always follow the state just
        ' changed.
        ShowState()
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        If txtSend.Text.Length = 0 Then Exit Sub
        ' Nothing is added to txtChat here; only CHAT lines that come from the server are shown.
        Send("CHAT|" & Clean(txtSend.Text))
        txtSend.Clear()
        txtSend.Focus()
    End Sub

    Private Sub txtSend_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSend.KeyPress
        ' Enter sends the chat text; Handled keeps the character out of the box.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            btnSend.PerformClick()
        End If
    End Sub

#End Region

#Region " Game "

    Private Function CurrentPlayer() As Integer
        ' The turn lives in the shared blPlayer1R, which NewLeg and UndoVisit set.
        If blPlayer1R Then Return 1 Else Return 2
    End Function

    Private Function MyTurn() As Boolean
        Return blGameInProgress AndAlso intMe = CurrentPlayer()
    End Function

    Private Function PlayerName(ByVal p As Integer) As String
        If p = 1 Then Return strPlayer1R Else Return strPlayer2R
    End Function

    Private Sub AddToTotals(ByVal p As Integer, ByVal score As Integer, ByVal darts As Integer)
        If p = 1 Then
            ' The match totals are shared R variables; negative arguments take a visit back out
            ' again.
            intTotalScore1R += score
            intTotalThrown1R += darts
        Else
            intTotalScore2R += score
            intTotalThrown2R += darts
        End If
    End Sub

    ''' <summary>Three dart average of the match so far.</summary>
    Private Function Avg(ByVal p As Integer) As Double
        Dim intScore As Integer = intTotalScore1R, intThrown As Integer = intTotalThrown1R
        If p = 2 Then intScore = intTotalScore2R : intThrown = intTotalThrown2R
        If intThrown = 0 Then Return 0
        ' Integer / Integer gives a Double in Visual Basic, so nothing is cut off; 300 points in 9
        ' darts give 300 / 9 * 3 = 100.
        Return intScore / intThrown * 3
    End Function

    Private Sub CallScore(ByVal btRoep As Byte)
        ' The call runs Referee on a background thread, so a visit is applied without waiting for
        ' it.
        Roep = btRoep
        Dim t As New Thread(AddressOf Referee)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub btnNewGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewGame.Click
        ' Only sends the request; NewGame runs when the server hands NEW back. ShowState enables
        ' this button for player 1 only.
        Send("NEW|" & cboSets.Text & "|" & cboLegs.Text)
    End Sub

    ''' <summary>Starts a match of intSets sets of intLegs legs (best of); player 1 begins.</summary>
    Private Sub NewGame(ByVal intSets As Integer, ByVal intLegs As Integer)
        ' Drops any finished match not yet saved and turns its Save menu off.
        ClearAfterGame()
        intSetsR = intSets
        intLegsR = intLegs
        intSetsPlayedR = 0
        intCancelTimesR = 0
        intTotalScore1R = 0 : intTotalThrown1R = 0
        intTotalScore2R = 0 : intTotalThrown2R = 0
        aLegs(1) = 0 : aLegs(2) = 0 : aSets(1) = 0 : aSets(2) = 0
        intSetStarter = 1
        strWhoBeginsSetR = "Player1"
        blGameInProgress = True
        txtChat.AppendText("New game: best of " & intSets & " set(s) of " & intLegs & " leg(s)." & vbCrLf)
        ' The new game is called first, then the first leg is set up with player 1 to throw.
        CallScore(CByte(btNewGame))
        NewLeg(1)
    End Sub

    Private Sub NewLeg(ByVal intStarter As Integer)
        intLegStarter = intStarter
        ' The starter of the leg throws first.
        blPlayer1R = intStarter = 1
        aLeft(1) = 501 : aLeft(2) = 501
        lstScore1.Items.Clear()
        lstScore2.Items.Clear()
        ' No visit from an earlier leg can be cancelled.
        intLastPlayer = 0
    End Sub

    ''' <summary>Applies a visit of player p, if it is his turn (the same on both sides).</summary>
    Private Sub Visit(ByVal p As Integer, ByVal intScore As Integer, ByVal intDarts As Integer)
        ' Both windows make the same check, so a visit that is out of turn, or arrives after the
        ' match ended, is dropped on both.
        If Not blGameInProgress OrElse p <> CurrentPlayer() Then Exit Sub
        AddToTotals(p, intScore, intDarts)
        ' A bust arrives as 0, so the score left does not change.
        aLeft(p) -= intScore
        If p = 1 Then lstScore1.Items.Add(intScore) Else lstScore2.Items.Add(intScore)
        intLastPlayer = p : intLastScore = intScore : intLastDarts = intDarts
        If aLeft(p) = 0 Then
            LegWon(p)
        Else
            ' Only a visit that does not win calls its score and runs ToggleButtonR; after a
            ' winning visit NewLeg or the end of the match decides what follows.
            CallScore(CByte(intScore))
            ToggleButtonR()
        End If
    End Sub

    Private Sub UndoVisit(ByVal p As Integer)
        ' Only the last visit can be undone, and only once, since intLastPlayer goes back to 0; a
        ' winning visit cannot be undone because NewLeg or the end of the match clears it.
        If Not blGameInProgress OrElse p <> intLastPlayer Then Exit Sub
        AddToTotals(p, -intLastScore, -intLastDarts)
        aLeft(p) += intLastScore
        ' The last entry of the thrower's list is the visit being undone, as no other visit of
        ' that leg came after it.
        If p = 1 Then lstScore1.Items.RemoveAt(lstScore1.Items.Count - 1) Else lstScore2.Items.RemoveAt(lstScore2.Items.Count - 1)
        ' The turn goes back to the player whose visit was taken away.
        blPlayer1R = p = 1
        intCancelTimesR += 1
        intLastPlayer = 0
    End Sub

    Private Sub LegWon(ByVal p As Integer)
        CallScore(CByte(btOut))
        aLegs(p) += 1
        ' Legs needed = (intLegsR + 1) \ 2 with integer division: best of 5 needs 3, best of 4
        ' needs 5 \ 2 = 2.
        If aLegs(p) < (intLegsR + 1) \ 2 Then
            txtChat.AppendText(PlayerName(p) & " wins the leg." & vbCrLf)
            ' The player who did not start this leg starts the next one.
            NewLeg(3 - intLegStarter)
            Exit Sub
        End If
        aSets(p) += 1
        intSetsPlayedR += 1
        ' Leg counts start again in every set.
        aLegs(1) = 0 : aLegs(2) = 0
        ' Sets needed use the same rule; with one set the first set won ends the match.
        If aSets(p) < (intSetsR + 1) \ 2 Then
            txtChat.AppendText(PlayerName(p) & " wins the set." & vbCrLf)
            ' A new set alternates the set starter, whoever started the last leg.
            intSetStarter = 3 - intSetStarter
            strWhoBeginsSetR = "Player" & intSetStarter
            NewLeg(intSetStarter)
            Exit Sub
        End If
        blGameInProgress = False
        ' The match can now be saved, here or through the container's Save menu.
        blGameToSave = True
        intLastPlayer = 0
        strWinner = PlayerName(p)
        txtChat.AppendText(strWinner & " wins the match." & vbCrLf)
        CT.frmContainer.mnuSave.Enabled = True
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Dim intScore As Integer
        ' Also blocked while a sent visit has not come back, so one visit cannot be sent twice.
        If Not MyTurn() OrElse blWaiting Then Exit Sub
        ' IsValidScore checks the entry against what this player has left.
        If Not Integer.TryParse(txtScore.Text, intScore) OrElse Not IsValidScore(intScore, aLeft(intMe)) Then
            MessageBox.Show(txtScore.Text & " is not a valid score..." & ControlChars.CrLf & "Please try again.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtScore.Text = ""
            txtScore.Focus()
            Exit Sub
        End If
        Dim intDarts As Integer = 3
        ' A score that goes below 0 or leaves 1 is a bust: with 40 left, 39 would leave 1, so 0 is
        ' sent with three darts.
        If aLeft(intMe) - intScore < 0 OrElse aLeft(intMe) - intScore = 1 Then
            ' Bust: the visit counts three darts and no points.
            intScore = 0
        ElseIf aLeft(intMe) = intScore Then
            ' Only an exact checkout asks how many darts it took.
            intDarts = CheckOutDarts(intScore)
        End If
        ' Nothing changes on the board here; aLeft changes only when the server hands the SCORE
        ' back to Visit.
        blWaiting = True
        Send("SCORE|" & intMe & "|" & intScore & "|" & intDarts)
        txtScore.Text = ""
        ShowState()
    End Sub

    ''' <summary>Asks through frmUit how many darts the checkout took.</summary>
    Private Function CheckOutDarts(ByVal intScore As Integer) As Integer
        ' frmUit counts the last visit as three darts already thrown.
        AddToTotals(intMe, intScore, 3)
        ' intWho and intnmDarts are shared values that frmUit works with; intnmDarts is preset to
        ' 3 and read back after the dialog closes.
        intWho = 50120 + intMe
        intnmDarts = 3
        Dim dlgUit As New frmUit
        dlgUit.txtDateUit.Text = Format(Today, strDateFormat)
        dlgUit.txtTimeUit.Text = Format(Now, "HH:mm:ss")
        ' The one dart average is the three dart average divided by 3.
        dlgUit.txt1DartUit.Text = Format(Avg(intMe) / 3, "Fixed")
        dlgUit.txt3DartUit.Text = Format(Avg(intMe), "Fixed")
        dlgUit.ShowDialog(Me)
        ' Takes the temporary visit out again, because Visit adds it when the server hands it
        ' back; otherwise it would count twice.
        AddToTotals(intMe, -intScore, -3)
        Return intnmDarts
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Only the player who threw the last visit may cancel it, while the match runs and nothing
        ' is pending; the undo happens when CANCEL comes back.
        If Not blGameInProgress OrElse intLastPlayer <> intMe OrElse blWaiting Then Exit Sub
        blWaiting = True
        Send("CANCEL|" & intMe)
        ShowState()
    End Sub

    Private Sub txtScore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtScore.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            btnSubmit.PerformClick()
        ElseIf Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>Shows the scores and turn, and enables what this player may do now.</summary>
    Private Sub ShowState()
        ' Before PLAYERS the names are Nothing and these defaults are shown.
        lblPlayer1.Text = If(strPlayer1R, "Player 1")
        lblPlayer2.Text = If(strPlayer2R, "Player 2")
        lblScore1.Text = aLeft(1).ToString
        lblScore2.Text = aLeft(2).ToString
        lblStats1.Text = "Avg " & Format(Avg(1), "Fixed") & "   Legs " & aLegs(1) & "   Sets " & aSets(1)
        lblStats2.Text = "Avg " & Format(Avg(2), "Fixed") & "   Legs " & aLegs(2) & "   Sets " & aSets(2)
        ' The player to throw is highlighted; outside a match neither is.
        lblPlayer1.BackColor = If(blGameInProgress AndAlso blPlayer1R, Color.FromArgb(255, 170, 110), SystemColors.Control)
        lblPlayer2.BackColor = If(blGameInProgress AndAlso Not blPlayer1R, Color.FromArgb(255, 170, 110), SystemColors.Control)
        lblFinish.Text = ""
        If blGameInProgress Then
            If MyTurn() Then lblPlaying.Text = "Your throw, " & PlayerName(intMe) & "." Else lblPlaying.Text = PlayerName(CurrentPlayer()) & " is throwing."
            ' Finish suggestions appear only at 170 or less.
            If aLeft(CurrentPlayer()) <= 170 Then
                lblFinish.Text = "Preferred: " & PreferredFinish(aLeft(CurrentPlayer())) & vbCrLf & "Pressure: " & PressureFinish(aLeft(CurrentPlayer()))
            End If
        ElseIf blGameToSave Then
            lblPlaying.Text = "Congratulations " & strWinner & "!"
        ElseIf Not blOpponent Then
            lblPlaying.Text = "Waiting for an opponent..."
        ElseIf intMe <> 1 Then
            lblPlaying.Text = PlayerName(1) & " starts the next game."
        Else
            lblPlaying.Text = "Choose sets and legs and start a new game."
        End If
        ' Scores can be entered only on this player's turn and not while a visit is on its way.
        txtScore.Enabled = MyTurn() AndAlso Not blWaiting
        btnSubmit.Enabled = txtScore.Enabled
        btnCancel.Enabled = blGameInProgress AndAlso intLastPlayer = intMe AndAlso Not blWaiting
        ' Only player 1 can start a match, and only with an opponent present and no match running.
        btnNewGame.Enabled = intMe = 1 AndAlso blOpponent AndAlso Not blGameInProgress
        cboSets.Enabled = btnNewGame.Enabled
        cboLegs.Enabled = btnNewGame.Enabled
        btnSave.Enabled = blGameToSave
        btnDiscard.Enabled = blGameToSave
        ' Focus is not taken from the chat box or the list while the user works there.
        If txtScore.Enabled AndAlso Not txtSend.Focused AndAlso Not lvDatabase.Focused Then txtScore.Focus()
    End Sub

    ''' <summary>Clears the boards after a match, saved or not.</summary>
    Private Sub ClearAfterGame()
        ' The Save menu is turned off only if a finished match had turned it on.
        If blGameToSave Then CT.frmContainer.mnuSave.Enabled = False
        blGameToSave = False
        ' Resets both scores to 501 and clears the visit lists.
        NewLeg(1)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Save_Clicked()
    End Sub

    Private Sub btnDiscard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiscard.Click
        ClearAfterGame()
        ShowState()
    End Sub

#End Region

#Region " Database "

    Public Sub Save_Clicked()
        ' Does nothing without a finished match, so the container's Save menu cannot save twice.
        If Not blGameToSave Then Exit Sub
        Save()
        ' Save shows its own errors, so the match is cleared whether or not the insert worked.
        ClearAfterGame()
        ShowState()
    End Sub

    Private Sub Save()
        Try
            ' OleDb binds "?" parameters by position, so the values must follow the column order.
            ' Date gets today's date, Time a text, and the averages are rounded to 2 decimals.
            Execute("INSERT INTO tbl1on1Remote ([Date], [Time], Winner, Player1, Avg1, Player2, Avg2, Sets, Legs) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)", _
                Today, Format(Now, "HH:mm:ss"), strWinner, strPlayer1R, Math.Round(Avg(1), 2), strPlayer2R, Math.Round(Avg(2), 2), intSetsR, intLegsR)
        Catch ex As Exception
            MessageBox.Show("DartPro could not save this game." & vbCrLf & ex.Message, "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Reloads the list so a new row shows at once.
        LoadDataBases()
    End Sub

    Private Sub Execute(ByVal strSQL As String, ByVal ParamArray values() As Object)
        Dim cn As New OleDbConnection(strConnection)
        Dim cmd As New OleDbCommand(strSQL, cn)
        For Each value As Object In values
            ' Parameters carry no names; only their order matters.
            cmd.Parameters.Add(New OleDbParameter()).Value = value
        Next
        cn.Open()
        ' The connection is closed even if the command fails; the error still reaches the caller.
        Try
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
    End Sub

    Public Sub LoadDataBases()
        Dim ds As New DataSet
        ' Sorted by date, then by ID for games on the same day.
        Dim da As New OleDbDataAdapter("SELECT ID, [Date], [Time], Winner, Player1, Avg1, Player2, Avg2, Sets, Legs FROM tbl1on1Remote ORDER BY [Date], ID", strConnection)
        Try
            da.Fill(ds)
        Catch ex As Exception
            MessageBox.Show("DartPro could not read the saved remote games." & vbCrLf & ex.Message, "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' On failure the list and dtGames keep what they held before.
            Exit Sub
        End Try
        dtGames = ds.Tables(0)
        lvDatabase.BeginUpdate()
        lvDatabase.Items.Clear()
        For Each row As DataRow In dtGames.Rows
            ' Columns are read by position in the SELECT: 0 ID, 1 Date, 2 Time, 3 Winner, 4
            ' Player1, 5 Avg1, 6 Player2, 7 Avg2, 8 Sets, 9 Legs.
            Dim item As New ListViewItem(Format(CDate(row(1)), strDateFormat))
            item.SubItems.Add(CStr(row(2)))
            item.SubItems.Add(CStr(row(3)))
            item.SubItems.Add(CStr(row(4)))
            item.SubItems.Add(Format(CDbl(row(5)), "Fixed"))
            item.SubItems.Add(CStr(row(6)))
            item.SubItems.Add(Format(CDbl(row(7)), "Fixed"))
            item.SubItems.Add(CStr(row(8)))
            item.SubItems.Add(CStr(row(9)))
            ' The ID is kept in Tag so Delete_Clicked can find the row again.
            item.Tag = row(0)
            lvDatabase.Items.Add(item)
        Next
        lvDatabase.EndUpdate()
    End Sub

    Public Sub Delete_Clicked()
        Dim strQuestion As String = "Delete this row?"
        If lvDatabase.SelectedItems.Count = 0 Then Exit Sub
        If lvDatabase.SelectedItems.Count > 1 Then strQuestion = "Delete these rows?"
        If MessageBox.Show(strQuestion, "Confirm Deletion", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.OK Then Exit Sub
        For Each item As ListViewItem In lvDatabase.SelectedItems
            ' One DELETE per selected row, found by the ID kept in Tag.
            Execute("DELETE FROM tbl1on1Remote WHERE ID = ?", item.Tag)
        Next
        ' The reload clears the selection, so Delete is turned off.
        CT.frmContainer.mnuDelete.Enabled = False
        LoadDataBases()
    End Sub

    Private Sub lvDatabase_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvDatabase.KeyUp
        If e.KeyCode = Keys.Delete Then Delete_Clicked()
    End Sub

    ' Delete in the main menu works on the selected rows while the list has the focus.
    Private Sub lvDatabase_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.GotFocus, lvDatabase.SelectedIndexChanged
        ' Runs on focus and on every change of selection.
        CT.frmContainer.mnuDelete.Enabled = lvDatabase.Focused AndAlso lvDatabase.SelectedItems.Count >= 1
    End Sub

    Private Sub lvDatabase_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDatabase.LostFocus
        CT.frmContainer.mnuDelete.Enabled = False
    End Sub

    Public Sub ExportToHTML()
        ExportListViewToHTML(lvDatabase, "My Remote 501 Database")
    End Sub

    Public Sub ExportToExcel()
        ExportListViewToExcel(lvDatabase)
    End Sub

#End Region

#Region " Chart "

    Public Sub Chart_Clicked()
        ' InputBox returns an empty string on Cancel, which is treated as no name.
        strName = InputBox("Specify a name of a player who's chart you'd like to see.", "Name that player")
        If strName.Length = 0 Then
            MessageBox.Show("DartPro can't show you a chart because you didn't provide a name!", "DartPro Information")
        ElseIf dtGames.Select(PlayerFilter()).Length = 0 Then
            MessageBox.Show("The Name you provided wasn't found in the database." & vbNewLine & _
                "Make sure you spelled the name correctly, and that the casing is correct", "DartPro Information")
        Else
            Dim frm As New frmDataAnalysis
            frm.Text = "Charts For " & strName
            frm.cboSpan.Items.Clear()
            ' These are the Units DrawGraph handles.
            frm.cboSpan.Items.AddRange(New String() {"Avg Per Game", "Avg Per Month"})
            frm.ShowDialog(Me)
        End If
    End Sub

    Private Function PlayerFilter() As String
        ' Single quotes are doubled so a name like O'Neil stays one literal: 'O''Neil'.
        Dim strQuoted As String = "'" & Replace(strName, "'", "''") & "'"
        Return "Player1 = " & strQuoted & " OR Player2 = " & strQuoted
    End Function

    ''' <summary>
    ''' The player's 3 dart match average per game, or averaged per month, between the dates.
    ''' </summary>
    Public Sub DrawGraph(ByVal BeginDate As DateTime, ByVal EndDate As DateTime, ByVal Unit As String)
        CT.frmDataAnalysis.CheckBoxes(False)
        CT.frmDataAnalysis.Chart.ClearData(CType(67108864, ClearDataFlag))
        CT.frmDataAnalysis.cboSpan.Text = Unit
        ' Any other unit leaves the chart cleared.
        If Unit <> "Avg Per Game" AndAlso Unit <> "Avg Per Month" Then Exit Sub

        With CT.frmDataAnalysis.Chart
            .OpenData(COD.Values, 1, 0)
            .ToolBar = True
            .Chart3D = False
            .Series(0).Color = Color.FromArgb(255, 170, 110)
            .PointLabelColor = Color.FromArgb(44, 66, 100)
            .Title(0).TextColor = Color.FromArgb(44, 66, 100)
            .Title(0).Text = "Remote 501 " & Unit
            .AxisY.Title.TextColor = Color.FromArgb(44, 66, 100)
            .AxisY.Title.Text = "3 Dart Average"
            .AxisY.LabelsFormat.Decimals = 2
            .AxisX.Title.TextColor = Color.FromArgb(44, 66, 100)
            .AxisX.Title.Text = vbNewLine & "Averages of " & strName & " From " & Format(BeginDate, strDateFormat) & " to " & Format(EndDate, strDateFormat)
        End With

        Dim intPoint As Integer = 0, intGames As Integer = 0, dblSum As Double = 0
        ' Only the player's games, oldest first.
        Dim rows() As DataRow = dtGames.Select(PlayerFilter(), "Date ASC, ID ASC")
        For i As Integer = 0 To rows.Length - 1
            Dim dtDate As Date = CDate(rows(i)(1))
            ' BeginDate is compared by its date part, so games on that day count; EndDate is
            ' compared as given.
            If dtDate >= BeginDate.Date AndAlso dtDate <= EndDate Then
                ' Takes Avg1 if the player was Player1, otherwise Avg2.
                Dim dblAvg As Double = CDbl(If(CStr(rows(i)(4)) = strName, rows(i)(5), rows(i)(7)))
                If Unit = "Avg Per Game" Then
                    CT.frmDataAnalysis.Chart.Value(0, intPoint) = dblAvg
                    CT.frmDataAnalysis.Chart.Legend(intPoint) = Format(dtDate, strDateFormat)
                    intPoint += 1
                Else
                    dblSum += dblAvg
                    intGames += 1
                    ' A month ends at the last row or where the next row is in another month.
                    Dim blLast As Boolean = i = rows.Length - 1
                    ' With rows on 5 Jan, 20 Jan and 2 Feb, the 20 Jan row ends January and its
                    ' point is the mean of two games; a next row after EndDate also ends the
                    ' month.
                    If Not blLast Then blLast = Format(CDate(rows(i + 1)(1)), "yyyyMM") <> Format(dtDate, "yyyyMM") OrElse CDate(rows(i + 1)(1)) > EndDate
                    If blLast Then
                        CT.frmDataAnalysis.Chart.Value(0, intPoint) = dblSum / intGames
                        CT.frmDataAnalysis.Chart.Legend(intPoint) = Format(dtDate, "MM - yyyy")
                        intPoint += 1
                        dblSum = 0
                        intGames = 0
                    End If
                End If
            End If
        Next
        ' Closes the data opened by OpenData so the chart shows the points.
        CT.frmDataAnalysis.Chart.CloseData(COD.Values)
    End Sub

#End Region

End Class
