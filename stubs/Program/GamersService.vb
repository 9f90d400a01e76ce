' Stand-in for the web service proxy GamersService.Gamers (a web reference to the program
' maker's online players' server, which can't be had). Nothing here calls any address: the
' register of public game servers and of teams is kept in this process. The answer codes are
' the ones frmContainer.HandleLoginFailure and frmClientServer.btnCheck_Click read:
' 1 = OK, 0 = wrong team password, 2 = version not supported, 4 = unknown error.
Namespace GamersService

    Public Class Gamers
        Inherits System.ComponentModel.Component

        Private Shared ReadOnly Teams As New Hashtable
        Private Shared ReadOnly Servers As New Hashtable
        ' A team name and password that were never checked are these placeholders (_public.vb).
        Private Const NoTeam As String = "Gr0ep 4s Str1ng"
        Private m_Timeout As Integer = 100000

        ''' <summary>Milliseconds a call may take; the calls here answer at once.</summary>
        Public Property Timeout() As Integer
            Get
                Return m_Timeout
            End Get
            Set(ByVal value As Integer)
                m_Timeout = value
            End Set
        End Property

        ''' <summary>
        ''' 1 when the team is free (it is then taken with this password) or known with this
        ''' password; 0 otherwise.
        ''' </summary>
        Public Function CheckTeamAvailability(ByVal team As String, ByVal pass As String) As Integer
            If team Is Nothing OrElse team.Length = 0 OrElse pass Is Nothing OrElse pass.Length = 0 Then Return 0
            SyncLock Teams
                If Not Teams.ContainsKey(team) Then Teams(team) = pass
                If CStr(Teams(team)) = pass Then Return 1
            End SyncLock
            Return 0
        End Function

        ''' <summary>
        ''' Registers (Dutch "aanmelden") a public game server under the player's name, with the
        ''' player's 501 average and number of games, visible to everyone or to one team only.
        ''' </summary>
        Public Function Aanmelden(ByVal name As String, ByVal average As Double, ByVal team As String, ByVal teamPass As String, ByVal opponent As String, ByVal inGame As Boolean, ByVal version As String, ByVal key As String, ByVal games As Integer) As Integer
            If name Is Nothing OrElse name.Length = 0 Then Return 4
            Dim v As System.Version = Nothing
            If version Is Nothing OrElse Not System.Version.TryParse(version, v) Then Return 2
            If team <> NoTeam AndAlso CheckTeamAvailability(team, teamPass) <> 1 Then Return 0
            SyncLock Servers
                Servers(name) = New Object() {average, team, opponent, inGame, version, games, Now}
            End SyncLock
            Return 1
        End Function

    End Class

End Namespace
