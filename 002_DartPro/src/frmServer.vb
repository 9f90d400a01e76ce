Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' The GameServer of a remote game of 501. The player who hosts runs it in his own DartPro, in
''' the tray; both players' frm1on1Remote windows connect to it, the host's through "localhost".
''' It admits two players and hands every line one of them sends on to both, in one order, so the
''' two windows apply the same visits in the same order. It can kick a player and send a message.
'''
''' Protocol: TCP on GAME_PORT, one UTF-8 text line per message, fields separated by "|".
'''   client -> server  HELLO|name|version|strControle   first line; answered by WELCOME or REJECT
'''   server -> client  WELCOME|playerNumber (1 or 2)      REJECT|reason
'''                     PLAYERS|name1|name2 (both are in)  BYE|name (a player left)
'''                     MSG|text (from the server)         KICK (then the connection is closed)
'''   client -> server -> both clients, unchanged except CHAT, which gets the sender's name:
'''     NEW|sets|legs   SCORE|player|score|darts   CANCEL|player   CHAT|text -> CHAT|name|text
''' </summary>
Public Class frmServer

    ''' <summary>The TCP port the GameServer listens on and frm1on1Remote connects to.</summary>
    Public Const GAME_PORT As Integer = 5010

    Private Class RemotePlayer
        Public Client As TcpClient
        Public Writer As StreamWriter
        Public Name As String
    End Class

    Private Delegate Sub TextDelegate(ByVal text As String)

    Private listener As TcpListener
    ' Slot 0 is player 1 and slot 1 player 2; Nothing while free. Locking it also keeps the order
    ' of the lines sent.
    Private aPlayers(1) As RemotePlayer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmServer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CT.frmServer = Me
        blfrmServer = True
        Try
            listener = New TcpListener(IPAddress.Any, GAME_PORT)
            listener.Start()
        Catch ex As SocketException
            MessageBox.Show("The GameServer could not start on port " & GAME_PORT & "." & vbCrLf & ex.Message, "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            listener = Nothing
            Me.BeginInvoke(New MethodInvoker(AddressOf Close))
            Exit Sub
        End Try
        blServerClosing = False
        Dim t As New Thread(AddressOf AcceptPlayers)
        t.IsBackground = True
        t.Start()
        ShowPlayers()
        Log("GameServer started on port " & GAME_PORT)
        NotifyIcon1.Visible = True
    End Sub

    ''' <summary>The server lives in the tray; doubleclicking its icon opens it.</summary>
    Private Sub frmServer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If NotifyIcon1.Visible Then Me.Hide()
    End Sub

    Private Sub frmServer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState = FormWindowState.Minimized AndAlso NotifyIcon1.Visible Then Me.Hide()
    End Sub

    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick, cmOpen.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub

    Private Sub cmStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmStop.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any close is a real one: the container closes the server when the program ends. Both
    ''' players lose their connection, which closes their remote games.
    ''' </summary>
    Private Sub frmServer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        blServerClosing = True
        If Not listener Is Nothing Then listener.Stop()
        SyncLock aPlayers
            For i As Integer = 0 To 1
                If Not aPlayers(i) Is Nothing Then aPlayers(i).Client.Close()
                aPlayers(i) = Nothing
            Next
        End SyncLock
        NotifyIcon1.Visible = False
        blfrmServer = False
    End Sub

    Private Sub AcceptPlayers()
        ' blServerClosing is False from a successful start until the server closes.
        Do Until blServerClosing
            Dim client As TcpClient
            Try
                client = listener.AcceptTcpClient()
            Catch ex As Exception
                ' The listener was stopped because the server closes.
                Exit Do
            End Try
            Dim t As New Thread(AddressOf ServePlayer)
            t.IsBackground = True
            t.Start(client)
        Loop
    End Sub

    ''' <summary>Runs on its own thread for each connection, until it ends.</summary>
    Private Sub ServePlayer(ByVal oClient As Object)
        Dim p As New RemotePlayer, n As Integer = -1
        p.Client = CType(oClient, TcpClient)
        Try
            Dim stream As NetworkStream = p.Client.GetStream()
            Dim reader As New StreamReader(stream, New Text.UTF8Encoding(False))
            p.Writer = New StreamWriter(stream, New Text.UTF8Encoding(False))
            p.Writer.AutoFlush = True

            Dim f() As String = Split(reader.ReadLine() & "", "|")
            Dim strReason As String = ""
            If f.Length <> 4 OrElse f(0) <> "HELLO" OrElse f(3) <> strControle OrElse f(1).Length = 0 Then
                strReason = "This is not a remote game of DartPro."
            ElseIf f(2) <> Application.ProductVersion Then
                strReason = "The GameServer runs DartPro " & Application.ProductVersion & ", you run DartPro " & f(2) & "."
            Else
                p.Name = f(1)
                SyncLock aPlayers
                    If Not aPlayers(0) Is Nothing AndAlso Not aPlayers(1) Is Nothing Then
                        strReason = "The GameServer already has two players."
                    ElseIf (Not aPlayers(0) Is Nothing AndAlso aPlayers(0).Name = p.Name) OrElse (Not aPlayers(1) Is Nothing AndAlso aPlayers(1).Name = p.Name) Then
                        strReason = "The name " & p.Name & " is already playing on this GameServer."
                    Else
                        If aPlayers(0) Is Nothing Then n = 0 Else n = 1
                        aPlayers(n) = p
                        Send(p, "WELCOME|" & (n + 1))
                        If Not aPlayers(1 - n) Is Nothing Then SendAll("PLAYERS|" & aPlayers(0).Name & "|" & aPlayers(1).Name)
                    End If
                End SyncLock
            End If
            If strReason.Length > 0 Then
                Send(p, "REJECT|" & strReason)
                Log("Refused a player: " & strReason)
                p.Client.Close()
                Exit Sub
            End If
            Log(p.Name & " joined as player " & (n + 1))
            ShowPlayers()

            Do
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Exit Do
                If line.StartsWith("CHAT|") Then line = "CHAT|" & p.Name & line.Substring(4)
                SendAll(line)
            Loop
        Catch ex As Exception
            ' The connection broke or was closed by Kick or by the server closing.
        End Try
        RemovePlayer(n, p, " left the GameServer")
    End Sub

    ''' <summary>Frees the slot if p still holds it and tells the other player.</summary>
    Private Sub RemovePlayer(ByVal n As Integer, ByVal p As RemotePlayer, ByVal strWhy As String)
        If n < 0 Then Exit Sub
        SyncLock aPlayers
            If Not aPlayers(n) Is p Then Exit Sub
            aPlayers(n) = Nothing
            SendAll("BYE|" & p.Name)
        End SyncLock
        p.Client.Close()
        Log(p.Name & strWhy)
        ShowPlayers()
    End Sub

    Private Sub Send(ByVal p As RemotePlayer, ByVal line As String)
        Try
            p.Writer.WriteLine(line)
        Catch ex As Exception
            ' A broken connection is noticed, and cleaned up, by that player's own thread.
        End Try
    End Sub

    Private Sub SendAll(ByVal line As String)
        SyncLock aPlayers
            For Each p As RemotePlayer In aPlayers
                If Not p Is Nothing Then Send(p, line)
            Next
        End SyncLock
    End Sub

    Private Sub btnKick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKick.Click
        Dim n As Integer = lstPlayers.SelectedIndex
        If n < 0 Then Exit Sub
        Dim p As RemotePlayer = aPlayers(n)
        If p Is Nothing Then Exit Sub
        Send(p, "KICK")
        RemovePlayer(n, p, " was kicked out")
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        If txtMessage.Text.Length = 0 Then Exit Sub
        SendAll("MSG|" & txtMessage.Text.Replace("|", "/"))
        Log("Message: " & txtMessage.Text)
        txtMessage.Clear()
    End Sub

    ''' <summary>Adds a line to the log; may be called from any thread.</summary>
    Private Sub Log(ByVal text As String)
        If Me.InvokeRequired Then
            Try
                Me.BeginInvoke(New TextDelegate(AddressOf Log), New Object() {text})
            Catch ex As Exception
            End Try
            Exit Sub
        End If
        If Not Me.IsDisposed Then txtLog.AppendText(Format(Now, "HH:mm:ss") & "  " & text & vbCrLf)
    End Sub

    ''' <summary>Shows both slots; the index of a line is the slot Kick acts on.</summary>
    Private Sub ShowPlayers()
        If Me.InvokeRequired Then
            Try
                Me.BeginInvoke(New MethodInvoker(AddressOf ShowPlayers))
            Catch ex As Exception
            End Try
            Exit Sub
        End If
        If Me.IsDisposed Then Exit Sub
        lstPlayers.Items.Clear()
        For i As Integer = 0 To 1
            Dim p As RemotePlayer = aPlayers(i)
            If p Is Nothing Then
                lstPlayers.Items.Add("Player " & (i + 1) & ": (free)")
            Else
                lstPlayers.Items.Add("Player " & (i + 1) & ": " & p.Name)
            End If
        Next
    End Sub

End Class
