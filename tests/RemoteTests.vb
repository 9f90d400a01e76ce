Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Remote 501 on this machine: the host starts it from the main window's toolbar through the
''' wizard (frmServer and his frm1on1Remote); the player who joins is a plain TCP client speaking
''' the GameServer's line messages, since a second frm1on1Remote in this process would share the
''' "R" match globals.
''' </summary>
Public Class RemoteTests
    ' Lets the message loop run until the condition holds, at most ms milliseconds.
    Private Shared Function PumpUntil(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim until As Date = Now.AddMilliseconds(ms)
        Do Until condition()
            If Now > until Then Return False
            Pump(20)
        Loop
        Return True
    End Function

    ' The next line from the server that starts with prefix; earlier lines are skipped. The
    ' socket's receive timeout bounds the wait.
    Private Shared Function Expect(ByVal reader As StreamReader, ByVal prefix As String) As String
        Do
            Dim line As String = reader.ReadLine()
            Assert.NotNull(line)
            If line.StartsWith(prefix) Then Return line
        Loop
    End Function

    <Fact>
    Public Sub HostAndJoiningPlayerExchangeAVisitAndAChatLine()
        InAppFolder()
        Dim container As New frmContainer
        container.Show()
        Pump()
        Try
            ' The wizard: the host's name, "Act as Server", a private server, Finish.
            WhenDialog(Sub(f)
                           Dim wizard As frmClientServer = CType(f, frmClientServer)
                           wizard.txtUserName.Text = "Alice"
                           wizard.chkServer.Checked = True
                           wizard.chkOnLineStatus.Checked = False
                           Pump(1500) ' a user's pace: the wizard's clipboard timer ticks
                           wizard.DialogResult = DialogResult.OK
                       End Sub)
            ClickItem(container.ToolBar1, "Remote 501")
            Dim host As frm1on1Remote = CT.frm1on1Remote
            Assert.NotNull(host)
            Assert.True(blfrmServer)
            Assert.True(PumpUntil(Function() host.txtChat.Text.Contains("as player 1")), host.txtChat.Text)

            Using bob As New TcpClient
                bob.ReceiveTimeout = 5000
                bob.SendTimeout = 5000
                bob.Connect(IPAddress.Loopback, frmServer.GAME_PORT)
                Dim reader As New StreamReader(bob.GetStream(), New Text.UTF8Encoding(False))
                Dim writer As New StreamWriter(bob.GetStream(), New Text.UTF8Encoding(False)) With {.AutoFlush = True}
                writer.WriteLine("HELLO|Bob|" & strVersion & "|" & strControle)
                Assert.Equal("WELCOME|2", reader.ReadLine())
                Assert.Equal("PLAYERS|Alice|Bob", reader.ReadLine())

                ' The host starts a game and throws first; Bob sees both and answers with 45.
                Assert.True(PumpUntil(Function() host.btnNewGame.Enabled))
                host.btnNewGame.PerformClick()
                Assert.Equal("NEW|1|3", Expect(reader, "NEW|"))
                Assert.True(PumpUntil(Function() host.txtScore.Enabled))
                host.txtScore.Text = "60"
                host.btnSubmit.PerformClick()
                Assert.Equal("SCORE|1|60|3", Expect(reader, "SCORE|"))
                writer.WriteLine("SCORE|2|45|3")
                writer.WriteLine("CHAT|good darts Alice")
                Assert.True(PumpUntil(Function() host.txtChat.Text.Contains("Bob: good darts Alice")), host.txtChat.Text)
                Assert.Equal("441", host.lblScore1.Text)
                Assert.Equal("456", host.lblScore2.Text)
                Assert.Equal(45, CInt(host.lstScore2.Items(0)))
                Assert.Equal("Avg 45.00   Legs 0   Sets 0", host.lblStats2.Text)
                Assert.Equal("Your throw, Alice.", host.lblPlaying.Text)

                host.txtSend.Text = "thanks Bob"
                host.btnSend.PerformClick()
                Assert.Equal("CHAT|Alice|thanks Bob", Expect(reader, "CHAT|Alice|"))

                ' The host leaves: Bob hears it; then the main window closes the server.
                host.Close()
                Assert.Equal("BYE|Alice", Expect(reader, "BYE|"))
                Assert.False(blfrm1on1Remote)
            End Using
            Pump()
        Finally
            container.Close()
            container.Dispose()
        End Try
        Assert.False(blfrmServer)
        Dim listener As New TcpListener(IPAddress.Any, frmServer.GAME_PORT)
        listener.Start()
        listener.Stop()
    End Sub
End Class
