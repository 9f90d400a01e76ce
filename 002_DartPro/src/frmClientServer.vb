''' <summary>
''' Runs a wizard that sets up a one-on-one remote game. The user picks hosting or joining and
''' enters a name. A joining player then types the host address into four octet boxes or supplies an
''' encoded connection string, which a timer usually picks up from the clipboard. The handlers steer
''' the wizard by rewriting NextPage/PreviousPage and gate each step through AllowMoveNext. Choices
''' land in variables this class does not declare (blServer, HOST_SERVER, myName, blPublicServer,
''' strTeam, strTeamPass). The name and public-server choice persist in an ini file beside the
''' assembly: they are read on Load and written on Closing.
''' </summary>
Public Class frmClientServer
    ''' <summary>
    ''' Folder of the running assembly, so the ini file is found beside the executable whatever the
    ''' working directory is.
    ''' </summary>
    Public strAppPath As String = System.IO.Path.GetDirectoryName(Me.GetType.Assembly.Location)
    Public ini As New DartPro.Org.Mentalis.Files.IniReader(strAppPath & "\DartPro.ini")
    Private blCheckClipboard As Boolean = True
    Private blTeamCredentials As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Keeps chkServer and chkClient mutually exclusive. Setting the other box fires its handler,
    ''' but that handler only re-sets this box to the value it already has, so no further
    ''' CheckedChanged follows and the recursion stops after one hop.
    ''' </summary>
    Private Sub chkServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkServer.CheckedChanged
        If chkServer.Checked Then
            Me.chkClient.Checked = False
            blServer = True
            ' A host connects to itself, so the address is fixed here instead of being taken from
            ' the IP boxes.
            HOST_SERVER = "localhost"
            wClientOrServer.NextPage = wServerChosen
            ' Keeps Back on the finish page consistent with whichever branch page Next now leads
            ' to.
            FinishPage.PreviousPage = wServerChosen
        Else
            chkClient.Checked = True
            blServer = False
            wClientOrServer.NextPage = Me.wClientChosen
            FinishPage.PreviousPage = wClientChosen
        End If
    End Sub

    ''' <summary>
    ''' Mirror of chkServer_CheckedChanged; either handler leaves both boxes and the page routing in
    ''' the same state.
    ''' </summary>
    Private Sub chkClient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClient.CheckedChanged
        If chkClient.Checked Then
            Me.chkServer.Checked = False
            blServer = False
            wClientOrServer.NextPage = wClientChosen
            FinishPage.PreviousPage = wClientChosen
        Else
            chkServer.Checked = True
            blServer = True
            HOST_SERVER = "localhost"
            wClientOrServer.NextPage = wServerChosen
            FinishPage.PreviousPage = wServerChosen
        End If
    End Sub

    ''' <summary>
    ''' The user name is saved in both roles; the public-server flag is saved only when hosting,
    ''' under the same "1on1Remote" section that Load reads.
    ''' </summary>
    Private Sub frmClientServer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If chkServer.Checked = True Then
            blServer = True
            ini.Write("1on1Remote", "UserName", txtUserName.Text)
            ini.Write("1on1Remote", "PublicServer", chkOnLineStatus.Checked)
            Me.Close()
        Else
            blServer = False
            ini.Write("1on1Remote", "UserName", txtUserName.Text)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Allows only digits and backspace. A typed "." is swallowed and jumps to the next octet box,
    ''' so an address can be typed in its usual dotted form.
    ''' </summary>
    Private Sub txtIP1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP1.KeyPress
        If e.KeyChar < "0" Or e.KeyChar > "9" Then
            If Not (e.KeyChar = vbBack Or e.KeyChar = "Keys.Delete") Then
                e.Handled = True
            End If
        End If
        If e.KeyChar = "." Then
            e.Handled = True
            txtIP2.Focus()
        End If
    End Sub
    Private Sub txtIP2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP2.KeyPress
        If e.KeyChar < "0" Or e.KeyChar > "9" Then
            If Not (e.KeyChar = vbBack Or e.KeyChar = "Keys.Delete") Then
                e.Handled = True
            End If
        End If
        If e.KeyChar = "." Then
            e.Handled = True
            txtIP3.Focus()
        End If
    End Sub
    Private Sub txtIP3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP3.KeyPress
        If e.KeyChar < "0" Or e.KeyChar > "9" Then
            If Not (e.KeyChar = vbBack Or e.KeyChar = "Keys.Delete") Then
                e.Handled = True
            End If
        End If
        If e.KeyChar = "." Then
            e.Handled = True
            txtIP4.Focus()
        End If
    End Sub
    Private Sub txtIP4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP4.KeyPress
        If e.KeyChar < "0" Or e.KeyChar > "9" Then
            If Not (e.KeyChar = vbBack Or e.KeyChar = "Keys.Delete") Then
                e.Handled = True
            End If
        End If
        ' The last box has no box after it, so "." is only discarded.
        If e.KeyChar = "." Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Left/Right arrows move between the four octet boxes and wrap around: Left from the first box
    ''' goes to the fourth, and Right from the fourth goes to the first.
    ''' </summary>
    Private Sub txtIP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            txtIP2.Focus()
        End If
        If e.KeyCode = Keys.Left Then
            e.Handled = True
            txtIP4.Focus()
        End If
    End Sub
    Private Sub txtIP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            txtIP3.Focus()
        End If
        If e.KeyCode = Keys.Left Then
            e.Handled = True
            txtIP1.Focus()
        End If
    End Sub
    Private Sub txtIP3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP3.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            txtIP4.Focus()
        End If
        If e.KeyCode = Keys.Left Then
            e.Handled = True
            txtIP2.Focus()
        End If
    End Sub
    Private Sub txtIP4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP4.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            txtIP1.Focus()
        End If
        If e.KeyCode = Keys.Left Then
            e.Handled = True
            txtIP3.Focus()
        End If
    End Sub

    Private Sub frmClientServer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUserName.Text = ini.ReadString("1on1Remote", "UserName", "")
        txtUserName.Text = ini.ReadString("1on1Remote", "UserName", "")
        ' Defaults to True when the key is absent, so a first run starts as a public server.
        chkOnLineStatus.Checked = ini.ReadBoolean("1on1Remote", "PublicServer", True)
        ' The link's target travels as LinkData and is checked again in lblTim1_LinkClicked before
        ' it is opened.
        lblTim1.Links(0).LinkData = "http://www.darts-portal.example/GamersList"
        lblConnect.Text = "Connect to a known IP by filling in the address in the IP box." & vbCrLf & "If you want to connect to someone through the DartPro website, click on the 'Who's online' link.You'll be taken to the DartPro website, where you can pick any available player, click on the name, and the Connection String will be automatically filled in. You can offcourse manually Copy the Connection String and Paste it in yourself if your browser doesn't allow Clipboard operations." & vbCrLf & "If DartPro can decrypt the connectionstring you can click Next"
    End Sub

    ''' <summary>
    ''' Counts both the top-row digit keys and the numeric keypad digits, so either can trigger the
    ''' auto-advance in the KeyUp handlers.
    ''' </summary>
    Private Function IsDigitKey(ByVal k As Keys) As Boolean
        Return (k >= Keys.D0 AndAlso k <= Keys.D9) OrElse (k >= Keys.NumPad0 AndAlso k <= Keys.NumPad9)
    End Function

    ''' <summary>
    ''' Once the box holds three characters after a digit key, the octet is checked. The first octet
    ''' may be at most 223: for example "224" is rejected and cleared, while "192" moves focus to
    ''' the second box.
    ''' </summary>
    Private Sub txtIP1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyUp
        If txtIP1.Text.Length = 3 AndAlso IsDigitKey(e.KeyCode) Then
            If Integer.Parse(txtIP1.Text) > 223 Then
                MessageBox.Show(txtIP1.Text & " is not a valid entry. Please specify a value between 1 and 223.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtIP1.Text = ""
                txtIP1.Focus()
            Else : Me.txtIP2.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same check with an upper limit of 255 for the middle octets.
    ''' </summary>
    Private Sub txtIP2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyUp
        If txtIP2.Text.Length = 3 AndAlso IsDigitKey(e.KeyCode) Then
            If Integer.Parse(txtIP2.Text) > 255 Then
                MessageBox.Show(txtIP2.Text & " is not a valid entry. Please specify a value between 1 and 255.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtIP2.Text = ""
                txtIP2.Focus()
            Else : Me.txtIP3.Focus()
            End If
        End If
    End Sub
    Private Sub txtIP3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP3.KeyUp
        If txtIP3.Text.Length = 3 AndAlso IsDigitKey(e.KeyCode) Then
            If Integer.Parse(txtIP3.Text) > 255 Then
                MessageBox.Show(txtIP3.Text & " is not a valid entry. Please specify a value between 1 and 255.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtIP3.Text = ""
                txtIP3.Focus()
            Else : Me.txtIP4.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The last box checks the range but does not test the key or move focus, since no box follows
    ''' it.
    ''' </summary>
    Private Sub txtIP4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP4.KeyUp
        If txtIP4.Text.Length = 3 Then
            If Integer.Parse(txtIP4.Text) > 255 Then
                MessageBox.Show(txtIP4.Text & " is not a valid entry. Please specify a value between 1 and 255.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtIP4.Text = ""
                txtIP4.Focus()
            End If
        End If
    End Sub

    Private Sub lblTim1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblTim1.LinkClicked
        Dim targetURL As String
        targetURL = CType(e.Link.LinkData, String)
        If targetURL Is Nothing = False And targetURL.StartsWith("http://www") Then
            OpenLink(targetURL)
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' get the DataObject from the clipboard
        Dim iData As IDataObject = If(Clipboard.GetDataObject(), New DataObject())

        If (iData.GetDataPresent(DataFormats.Text)) Then
            Dim strTmp As String = CType(iData.GetData(DataFormats.Text), String)
            If strTmp.StartsWith("@Dart#") Then
                txtEncrypted.Text = strTmp.Remove(0, 6)
                Try
                    ' Decoding again here only decides the label text; a string that fails to
                    ' decode is silently ignored and the label stays unchanged.
                    DecodeIP(txtEncrypted.Text)
                    lblValid.Text = "Valid encrypted IP address found on the clipboard. Click Next to connect and play a game!"
                Catch ex As Exception
                End Try
            End If
        End If
        ' In plain mode, Next is re-evaluated on every tick: it is allowed only while all four
        ' octet boxes are non-empty. A non-zero Length counts as True.
        If rbPlain.Checked Then
            If txtIP1.Text.Length Then
                If txtIP2.Text.Length Then
                    If txtIP3.Text.Length Then
                        If txtIP4.Text.Length Then
                            wClientChosen.AllowMoveNext = True
                        Else : wClientChosen.AllowMoveNext = False
                        End If
                    Else : wClientChosen.AllowMoveNext = False
                    End If
                Else : wClientChosen.AllowMoveNext = False
                End If
            Else : wClientChosen.AllowMoveNext = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exactly one input style is editable at a time: the octet boxes, including txtIP5, or the
    ''' encrypted box.
    ''' </summary>
    Private Sub rbEncrypted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEncrypted.CheckedChanged
        txtIP1.Enabled = Not rbEncrypted.Checked
        txtIP2.Enabled = Not rbEncrypted.Checked
        txtIP3.Enabled = Not rbEncrypted.Checked
        txtIP4.Enabled = Not rbEncrypted.Checked
        txtIP5.Enabled = Not rbEncrypted.Checked
        txtEncrypted.Enabled = rbEncrypted.Checked
    End Sub

    Private Sub rbPlain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPlain.CheckedChanged
        If rbPlain.Checked Then
            ' Uses the same non-empty rule as Timer1_Tick, applied at once instead of waiting for
            ' the next tick.
            wClientChosen.AllowMoveNext = Not txtIP1.Text = "" And Not txtIP2.Text = "" And Not txtIP3.Text = "" And Not txtIP4.Text = ""
        Else
            Try
                ' When switching to encrypted mode, the current text is decoded immediately. A
                ' failed decode throws, and the catch turns that into a disabled Next.
                HOST_SERVER = DecodeIP(txtEncrypted.Text)
                wClientChosen.AllowMoveNext = True
            Catch ex As Exception
                wClientChosen.AllowMoveNext = False
            End Try
        End If
    End Sub

    Private Sub txtUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged
        ' The welcome page cannot be left with an empty name; each edit is also copied into
        ' myName.
        Me.wWelcomePage.AllowMoveNext = txtUserName.Text.Length > 0
        myName = txtUserName.Text
    End Sub

    ''' <summary>
    ''' Success both sets the host address and clears the clipboard, so the timer stops re-reading
    ''' the same string. Failure disables Next and blanks the validity message.
    ''' </summary>
    Private Sub txtEncrypted_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEncrypted.TextChanged
        ' Throws an exception if the IP address is incorrect.

        Try
            HOST_SERVER = DecodeIP(txtEncrypted.Text)
            Clipboard.SetDataObject(String.Empty)
            wClientChosen.AllowMoveNext = True
        Catch ex As Exception
            wClientChosen.AllowMoveNext = False
            lblValid.Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' A public server goes on to the team page; otherwise that page is skipped and Back on the
    ''' finish page returns straight to the server page.
    ''' </summary>
    Private Sub chkOnLineStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOnLineStatus.CheckedChanged
        If chkOnLineStatus.Checked Then
            blPublicServer = True
            wServerChosen.NextPage = wChooseTeam
        Else
            blPublicServer = False
            wServerChosen.NextPage = FinishPage
            FinishPage.PreviousPage = wServerChosen
        End If
    End Sub

    Private Sub wChooseTeam_BeforeMoveNext(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles wChooseTeam.BeforeMoveNext
        ' Makes Back on the finish page return to the team page whenever that page was actually
        ' passed through.
        FinishPage.PreviousPage = wChooseTeam
    End Sub

    ''' <summary>
    ''' Four control digits are pulled out of the string, and each removal shifts the later
    ''' positions. First comes the digit at Length-2, divided by 3, giving the length of Deel1. Next
    ''' the digit at the new Length-4 gives the length of Deel2, and the digit at index 4, minus 1,
    ''' gives the length of Deel3. Last the digit at index 2, divided by 2, gives the length of
    ''' Deel4. The remaining text is Deel1, Deel2, Deel3 and Deel4 back to back. They are returned
    ''' in the order Deel3.Deel1.Deel4.Deel2, each unscrambled.
    ''' </summary>
    Function DecodeIP(ByVal IP As String) As String

        Dim StringeLengte, NetwerkID, Host, Position As Integer
        ' Encoding is of the form:  4 digits for NETWERKID himself
        '                           4 digits for HOST himself
        '                           3 digits, indicating these (1-9) digits tell how long NETWERKID is
        '                           2 digits, indicating these (1-9) digits tell how long HOST is.

        Dim Encoding As String = IP(IP.Length - 2)

        Position = IP.Length - 2
        ' "/" yields a Double, and assigning it to Integer rounds to the nearest value with ties
        ' to even. A 6 gives 2, and so does a 7 (2.33).
        StringeLengte = Integer.Parse(IP.Chars(Position)) / 3
        IP = IP.Remove(Position, 1)

        Position = IP.Length - 4
        Host = Integer.Parse(IP.Chars(Position))
        IP = IP.Remove(Position, 1)

        Position = 4
        NetwerkID = Integer.Parse(IP.Chars(Position)) - 1
        IP = IP.Remove(Position, 1)

        Position = 2
        Dim Cijfers As Integer
        ' Same rounding: 4 gives 2 and 5 gives 2 (2.5, tie to even).
        Cijfers = Integer.Parse(IP.Chars(Position)) / 2
        IP = IP.Remove(Position, 1)

        ' A non-digit or a string too short for these lengths throws here or in Integer.Parse.
        ' Callers depend on that exception to mark the string invalid.
        Dim Deel3 As String = IP.Substring(StringeLengte + Host, NetwerkID)
        Dim Deel1 As String = IP.Substring(0, StringeLengte)
        Dim Deel4 As String = IP.Substring(StringeLengte + Host + NetwerkID, Cijfers)
        Dim Deel2 As String = IP.Substring(StringeLengte, Host)

        Return UnScramble(Deel3) & "." & UnScramble(Deel1) & "." & UnScramble(Deel4) & "." & UnScramble(Deel2)

    End Function

    ''' <summary>
    ''' Maps each digit through UnReplace and concatenates the results. An empty part leaves the
    ''' result as Nothing, which concatenates as empty text in DecodeIP.
    ''' </summary>
    Function UnScramble(ByVal Part As String) As String

        Dim x As Integer
        For x = 0 To Part.Length - 1
            Dim temp As Integer = Integer.Parse(Part.Chars(x))
            UnScramble = UnScramble & UnReplace(temp).ToString
        Next x

    End Function

    ''' <summary>
    ''' Fixed one-to-one digit substitution, for example 0 gives 7 and 4 gives 0. The input always
    ''' comes from parsing a single digit, so it lies in 0–9.
    ''' </summary>
    Function UnReplace(ByVal Nummertje As Integer) As Integer
        Select Case Nummertje
            Case 0 : Return 7
            Case 1 : Return 3
            Case 2 : Return 1
            Case 3 : Return 5
            Case 4 : Return 0
            Case 5 : Return 9
            Case 6 : Return 2
            Case 7 : Return 4
            Case 8 : Return 6
            Case 9 : Return 8
        End Select
    End Function

    ''' <summary>
    ''' Visible mode needs no team, so the team inputs are disabled and Next is allowed. Invisible
    ''' mode requires a successful btnCheck before Next. Setting the partner radio button only
    ''' re-sets this one to its current value, so the pair settles after one hop.
    ''' </summary>
    Private Sub rbVisible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVisible.CheckedChanged
        If rbVisible.Checked Then
            txtTeam.Enabled = False
            txtPass.Enabled = False
            btnCheck.Enabled = False
            wChooseTeam.AllowMoveNext = True
            rbInvisible.Checked = False
        Else
            txtTeam.Enabled = True
            txtPass.Enabled = True
            btnCheck.Enabled = True
            wChooseTeam.AllowMoveNext = False
            rbInvisible.Checked = True
        End If
    End Sub

    Private Sub rbInvisible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbInvisible.CheckedChanged
        If rbInvisible.Checked Then
            rbVisible.Checked = False
        Else
            rbVisible.Checked = True
        End If
    End Sub

    Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        If txtTeam.Text.Length = 0 Then
            MessageBox.Show("Team box can't be empty", "DartPro Information", MessageBoxButtons.OK)
        ElseIf txtPass.Text.Length = 0 Then
            MessageBox.Show("Password box can't be empty", "DartPro Information", MessageBoxButtons.OK)
        Else
            Try
                ' Asks the GamersService web service to check the team and password. The timeout
                ' is 20000 ms, so a slow service fails into the catch instead of waiting
                ' indefinitely.
                Dim Checker As New GamersService.Gamers
                Checker.Timeout = 20000
                Dim i As Integer
                i = Checker.CheckTeamAvailability(txtTeam.Text, txtPass.Text)
                ' Only a result of exactly 1 accepts the credentials; any other value is treated
                ' as a wrong team or password.
                If i = 1 Then
                    ' Teamcredentials are OK
                    wChooseTeam.AllowMoveNext = True
                    blTeamCredentials = True
                    lblTeamOK.Text = "Team credentials OK. Click Next."
                    ' populate general variables
                    strTeamPass = txtPass.Text
                    strTeam = txtTeam.Text
                Else
                    ' Wrong password or Team
                    wChooseTeam.AllowMoveNext = False
                    blTeamCredentials = False
                    lblTeamOK.Text = "Teamname or password incorrect. Try again."
                End If
            Catch ex As Exception
                ' On a service error the previous page state and stored credentials are left as
                ' they were.
                MessageBox.Show("The team credentials could not be checked: " & ex.Message, "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Any edit invalidates an earlier successful check. Next is blocked again until btnCheck
    ''' succeeds, and the stored team values are reset to fixed placeholder text.
    ''' </summary>
    Private Sub txtTeam_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTeam.TextChanged
        blTeamCredentials = False
        wChooseTeam.AllowMoveNext = False
        lblTeamOK.Text = ""
        strTeam = "Gr0ep 4s Str1ng"
        strTeamPass = "P4sw00rd 4s Str1ng"
    End Sub

    Private Sub txtPass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPass.TextChanged
        blTeamCredentials = False
        wChooseTeam.AllowMoveNext = False
        lblTeamOK.Text = ""
        strTeam = "Gr0ep 4s Str1ng"
        strTeamPass = "P4sw00rd 4s Str1ng"
    End Sub

    Private Sub wClientOrServer_BeforeDisplay(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wClientOrServer.BeforeDisplay
    End Sub


    Private Sub wClientChosen_BeforeMoveNext(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles wClientChosen.BeforeMoveNext
        If rbPlain.Checked Then
            HOST_SERVER = txtIP1.Text & "." & txtIP2.Text & "." & txtIP3.Text & "." & txtIP4.Text
        End If
    End Sub

End Class
