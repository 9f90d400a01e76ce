Option Strict Off
Option Explicit On
Imports TD.SandBar
''' <summary>
''' MDI parent window for the game forms. It opens each game as a child, keeps the menus, toolbar
''' buttons and the cboGames picker in step with whichever child is active, and forwards Save,
''' Delete, export, chart and stats commands to that child. It saves its size, position and last
''' active game to DartPro.ini and reads them back at start-up.
''' </summary>
Public Class frmContainer

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent has to run first, because it creates SandBarManager1 and the other
    ''' controls that the lines below configure. The three style flags are set together so that all
    ''' painting goes through one double-buffered pass, and UpdateStyles applies them at once. The
    ''' blue Office 2003 renderer is installed only when _public.GetOS returns more than 5.
    ''' Otherwise the manager keeps whatever renderer the designer gave it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
            ControlStyles.DoubleBuffer Or _
            ControlStyles.UserPaint, True)

        Me.UpdateStyles()
        If _public.GetOS > 5 Then
            Dim render As New Office2003Renderer()
            render.ColorScheme = Office2003Renderer.Office2003ColorScheme.Blue
            SandBarManager1.Renderer = render
        End If
        'Add any initialization after the InitializeComponent() call

    End Sub
    ''' <summary>
    ''' Saves the active game, but only when its global in-progress flag is set and the active
    ''' child's Name equals the form name. On a match it calls that form's Save through the CT
    ''' reference and clears blSave. A child that matches no branch, such as a cricket game, is
    ''' ignored.
    ''' </summary>
    Private Sub Save_Click(ByVal s As Object, ByVal e As System.EventArgs)
        Dim frm301a As DartPro.frm301
        Dim frm501a As DartPro.frm501
        Dim frmStamina1 As DartPro.frmStamina

        ' VB's And evaluates both sides, so ActiveMdiChild.Name is read even when the flag is
        ' False. This handler therefore needs an active child to exist when it runs.
        If blfrm301 And ActiveMdiChild.Name = "frm301" Then
            frm301a = CT.frm301
            frm301a.Save()
            blSave = False
        ElseIf blfrm501 And ActiveMdiChild.Name = "frm501" Then
            frm501a = CT.frm501
            frm501a.Save()
            blSave = False
        ElseIf blfrmStamina And ActiveMdiChild.Name = "frmStamina" Then
            frmStamina1 = CT.frmStamina
            frmStamina1.Save()
            blSave = False
        End If
    End Sub
    ''' <summary>
    ''' Deletes through the same name-and-flag test as Save_Click, so it covers only 301, 501 and
    ''' Stamina. The 501 form exposes DeleteClicked while the others expose Delete_Clicked, so each
    ''' branch must call the name its form actually has.
    ''' </summary>
    Private Sub Delete_Click(ByVal s As Object, ByVal e As System.EventArgs)
        If blfrm301 And ActiveMdiChild.Name = "frm301" Then
            Dim frm301a As DartPro.frm301
            frm301a = CT.frm301
            frm301a.Delete_Clicked()
        ElseIf blfrm501 And ActiveMdiChild.Name = "frm501" Then
            Dim frm501a As DartPro.frm501
            frm501a = CT.frm501
            frm501a.DeleteClicked()
        ElseIf blfrmStamina And ActiveMdiChild.Name = "frmStamina" Then
            Dim frmStamina1 As DartPro.frmStamina
            frmStamina1 = CT.frmStamina
            frmStamina1.Delete_Clicked()
        End If

    End Sub

#End Region
    ''' <summary>
    ''' Folder of the running assembly. It is declared before ini because VB runs field initializers
    ''' in declaration order, and ini's path is built from this value.
    ''' </summary>
    Public strAppPath As String = System.IO.Path.GetDirectoryName(Me.GetType().Assembly.Location)

    ''' <summary>
    ''' If this field moved above strAppPath, the path would be built from Nothing. Nothing &amp;
    ''' "\DartPro.ini" gives "\DartPro.ini", which points at the root of the current drive rather
    ''' than the program folder.
    ''' </summary>
    Public ini As Org.Mentalis.Files.IniReader = New Org.Mentalis.Files.IniReader(strAppPath & "\DartPro.ini")
    ''' <summary>
    ''' Held in a field so LogInOnLine can hand HandleLoginFailure to Me.Invoke together with the
    ''' failure code.
    ''' </summary>
    Private dlFailure As FailureDelegate
    Private MaxMenuWidth As Int32
    Private aFont As New Font("Tahoma", 8)

    ''' <summary>
    ''' Matches HandleLoginFailure, so Control.Invoke can call it with a one-element Object array
    ''' that holds the code.
    ''' </summary>
    Public Delegate Sub FailureDelegate(ByVal FoutCode As Integer)

    ''' <summary>
    ''' Reads the start-up state from the ini file. It either minimizes the window, or restores size
    ''' and position and reopens the game named in StartUpForm, putting the menus, buttons, flag and
    ''' cboGames into the same state the game would have if opened by hand.
    ''' </summary>
    Private Sub frmContainer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CT.frmContainer = Me
        ' cboGames is a toolbar item, so the handler goes on the WinForms ComboBox it wraps.
        ' GamesSelected then runs on each selection change, including changes caused by setting
        ' the text in code.
        AddHandler cboGames.ComboBox.SelectedIndexChanged, AddressOf GamesSelected
        ' Mono raises no MdiChildActivate when a child closes and another (or none) becomes active.
        For Each c As Control In Controls
            If TypeOf c Is MdiClient Then AddHandler c.ControlRemoved, AddressOf frmContainer_MdiChildActivate
        Next
        Dim c_strStartUpState, c_strStartUpForm As String

        ' A missing key defaults to "Maximized". Only the exact value "Minimized" is special.
        ' Every other value, including "Maximized" and "Not Minimized" written by
        ' frmContainer_Closing, takes the Else branch, which restores a normal-sized window.
        c_strStartUpState = ini.ReadString("DartPro General Settings", "StartUpState", "Maximized")
        If c_strStartUpState = "Minimized" Then

            ' 1 is FormWindowState.Minimized. This branch skips the saved size and position and
            ' opens no start-up game.
            Me.WindowState = 1
        Else
            Dim dblCurHeight As Double = SystemInformation.PrimaryMonitorSize.Height

            Dim dblCurWidth As Double = SystemInformation.PrimaryMonitorSize.Width
            ' Centres the window using its designer size, before the saved height and width are
            ' applied. On a 1024×768 screen with a 800×570 form: top = (768 − 570) / 2 = 99 and
            ' left = (1024 − 800) / 2 = 112. A half value such as 99.5 is rounded to even when
            ' converted to Integer, giving 100.
            Dim dblStartTop As Integer = (dblCurHeight - Me.Height) / 2
            Dim dblStartLeft As Integer = (dblCurWidth - Me.Width) / 2

            ' Without Manual placement, the Top and Left assignments below could be overridden by
            ' the form's start position.
            Me.StartPosition = FormStartPosition.Manual
            Me.Top = ini.ReadInteger("DartPro General Settings", "StartUpTop", dblStartTop)
            Me.Left = ini.ReadInteger("DartPro General Settings", "StartUpLeft", dblStartLeft)
            ' 570 and 800 are used only when the keys are missing. Any saved size always wins.
            Me.Height = ini.ReadInteger("DartPro General Settings", "StartUpHeight", 570)
            Me.Width = ini.ReadInteger("DartPro General Settings", "StartUpWidth", 800)

            ' The value is a form Name, as written by frmContainer_Closing from
            ' ActiveMdiChild.Name. A name that no branch lists, such as frm1on1Remote, opens
            ' nothing and leaves txtGame showing its designer text.
            c_strStartUpForm = ini.ReadString("DartPro General Settings", "StartUpForm", "No Child")
            ' Every branch follows the same order. It shows the child, disables that game's
            ' toolbar button and menu entry, sets the export and stats menus for this game, counts
            ' the window in intGetOpenForms, sets the status text and the global flag, and adds
            ' the picker text that GamesSelected and frmContainer_MdiChildActivate expect. Stats
            ' is enabled only for 301, 501 and Melvazo's 27, the same three names
            ' frmContainer_MdiChildActivate allows.
            If c_strStartUpForm = "frm501" Then
                Dim frm501a As New DartPro.frm501()
                frm501a.MdiParent = Me
                frm501a.Show()
                btn501.Enabled = False
                mnu501.Enabled = False
                mnuHTML.Enabled = True
                mnuExcel.Enabled = True
                mnuStats.Enabled = True
                mnuChart.Enabled = True
                tbbStats.Enabled = True
                tbbChart.Enabled = True
                intGetOpenForms += 1
                txtGame.Text = "Playing: Single 501"
                blfrm501 = True
                cboGames.Items.Add("Single 501")
                cboGames.ControlText = "Single 501"
            ElseIf c_strStartUpForm = "frm301" Then
                Dim frm301a As New DartPro.frm301()
                frm301a.MdiParent = Me
                frm301a.Show()
                btn301.Enabled = False
                mnu301.Enabled = False
                mnuHTML.Enabled = True
                mnuExcel.Enabled = True
                mnuChart.Enabled = True
                mnuStats.Enabled = True
                tbbStats.Enabled = True
                tbbChart.Enabled = True
                intGetOpenForms += 1
                txtGame.Text = "Playing: Single 301"
                blfrm301 = True
                cboGames.Items.Add("Single 301")
                cboGames.ControlText = "Single 301"
            ElseIf c_strStartUpForm = "frm1on1" Then
                Dim frm1a As New DartPro.frm1on1()
                frm1a.MdiParent = Me
                frm1a.Show()
                btnL501.Enabled = False
                mnuL501.Enabled = False
                mnuHTML.Enabled = True
                mnuExcel.Enabled = True
                mnuChart.Enabled = True
                mnuStats.Enabled = False
                tbbStats.Enabled = False
                tbbChart.Enabled = True
                intGetOpenForms += 1
                txtGame.Text = "Playing: Local Game Of 501"
                blfrm1on1 = True
                cboGames.Items.Add("Local 501")
                cboGames.ControlText = "Local 501"

            ElseIf c_strStartUpForm = "frm501Me" Then
                Dim frm501Me1 As New DartPro.frm501Me()
                frm501Me1.MdiParent = Me
                frm501Me1.Show()
                btn501Me.Enabled = False
                mnu501Me.Enabled = False
                mnuHTML.Enabled = True
                mnuExcel.Enabled = True
                mnuChart.Enabled = True
                mnuStats.Enabled = False
                tbbStats.Enabled = False
                tbbChart.Enabled = True
                intGetOpenForms += 1
                txtGame.Text = "Playing: 501 against Myself"
                blfrm501Me = True
                cboGames.Items.Add("501 v. Me")
                cboGames.ControlText = "501 v. Me"
            ElseIf c_strStartUpForm = "frmStamina" Then
                Dim frmStamina1 As New DartPro.frmStamina()
                frmStamina1.MdiParent = Me
                frmStamina1.Show()
                btnAverageShootOut.Enabled = False
                mnuAverageShootOut.Enabled = False
                mnuHTML.Enabled = True
                mnuExcel.Enabled = True
                mnuChart.Enabled = True
                mnuStats.Enabled = False
                tbbStats.Enabled = False
                tbbChart.Enabled = True
                intGetOpenForms += 1
                txtGame.Text = "Playing: Average ShootOut"
                blfrmStamina = True
                cboGames.Items.Add("Average ShootOut")
                cboGames.ControlText = "Average ShootOut"
            ElseIf c_strStartUpForm = "frmDoubles" Then
                Dim frmDoubles1 As New DartPro.frmDoubles()
                frmDoubles1.MdiParent = Me
                frmDoubles1.Show()
                btnDoubles.Enabled = False
                mnuDoubles.Enabled = False
                mnuHTML.Enabled = True
                mnuExcel.Enabled = True
                mnuChart.Enabled = True
                mnuStats.Enabled = False
                tbbStats.Enabled = False
                tbbChart.Enabled = True
                intGetOpenForms += 1
                txtGame.Text = "Playing: Round The Board"
                blfrmDoubles = True
                cboGames.Items.Add("Round The Board")
                cboGames.ControlText = "Round The Board"
            ElseIf c_strStartUpForm = "frmMelvazo" Then
                Dim frmMelvazo1 As New DartPro.frmMelvazo()
                frmMelvazo1.MdiParent = Me
                frmMelvazo1.Show()
                btnMelvazo.Enabled = False
                mnuMelvazo.Enabled = False
                mnuHTML.Enabled = True
                mnuExcel.Enabled = True
                mnuChart.Enabled = True
                mnuStats.Enabled = True
                tbbStats.Enabled = True
                tbbChart.Enabled = True
                intGetOpenForms += 1
                txtGame.Text = "Playing: Melvazo's 27"
                blfrmMelvazo = True
                cboGames.Items.Add("Melvazo's 27")
                cboGames.ControlText = "Melvazo's 27"
            ElseIf c_strStartUpForm = "frmCricket" Then
                Dim frmCricket1 As New DartPro.frmCricket()
                frmCricket1.MdiParent = Me
                frmCricket1.Show()
                btnCricket.Enabled = False
                mnuCricket.Enabled = False
                mnuHTML.Enabled = True
                mnuExcel.Enabled = True
                mnuChart.Enabled = True
                mnuStats.Enabled = False
                tbbStats.Enabled = False
                tbbChart.Enabled = True
                intGetOpenForms += 1
                txtGame.Text = "Playing: Single Cricket"
                blfrmCricket = True
                cboGames.Items.Add("Single Cricket")
                cboGames.ControlText = "Single Cricket"
            ElseIf c_strStartUpForm = "frmCricketL" Then
                Dim frmCricketL1 As New DartPro.frmCricketL()
                frmCricketL1.MdiParent = Me
                frmCricketL1.Show()
                btnCricketL.Enabled = False
                mnuCricketL.Enabled = False
                mnuHTML.Enabled = True
                mnuExcel.Enabled = True
                mnuChart.Enabled = True
                mnuStats.Enabled = False
                tbbStats.Enabled = False
                tbbChart.Enabled = True
                intGetOpenForms += 1
                txtGame.Text = "Playing: Cricket"
                blfrmCricketL = True
                cboGames.Items.Add("Cricket")
                cboGames.ControlText = "Cricket"
            ElseIf c_strStartUpForm = "frmTargetPractice" Then
                Dim frmTargetPracticTeam As New DartPro.frmTargetPractice()
                frmTargetPracticTeam.MdiParent = Me
                frmTargetPracticTeam.Show()
                btnTargetPractice.Enabled = False
                mnuTargetPractice.Enabled = False
                intGetOpenForms += 1
                txtGame.Text = "Playing: Target Practice"
                blfrmTargetPractice = True
                cboGames.Items.Add("Target Practice")
                cboGames.ControlText = "Target Practice"

            ElseIf c_strStartUpForm = "No Child" Or c_strStartUpForm = "" Then
                txtGame.Text = "Pick your game from the File menu"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Setting blfrm1on1Closing before the forms close makes the next timer_Tick show the "kicked
    ''' out" message. The remote game and server forms are closed and then disposed, so both CT
    ''' references must be set when this is called.
    ''' </summary>
    Public Sub KillRemoteGame()
        blfrm1on1Closing = True
        CT.frm1on1Remote.Close()
        CT.frmServer.Close()
        CT.frm1on1Remote.Dispose()
        CT.frmServer.Dispose()
    End Sub

    ''' <summary>
    ''' The duplicate check depends on blfrm301, which this handler does not set itself. It also
    ''' leaves the 301 menu entry and button enabled, unlike the start-up branch. The status text
    ''' written to StatusBar differs from txtGame, which timer_Tick rewrites on every tick.
    ''' </summary>
    Private Sub mnu301_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu301.Activate
        If blfrm301 Then
            MessageBox.Show("There is already a Single 301 Game in progress.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim frm301a As New DartPro.frm301()
            frm301a.MdiParent = Me
            frm301a.Show()
            intGetOpenForms += 1
            StatusBar.Text = "Playing: Single 301"
            mnuHTML.Enabled = True
            mnuExcel.Enabled = True
            mnuChart.Enabled = True
            mnuStats.Enabled = True
            tbbStats.Enabled = True
            tbbChart.Enabled = True
            cboGames.Items.Add("Single 301")
            cboGames.ControlText = "Single 301"
        End If
    End Sub

    ''' <summary>
    ''' Same flow as mnu301_Click, but an early Exit Sub replaces the Else. The blfrm501 check is
    ''' the only guard against a second 501 window.
    ''' </summary>
    Private Sub mnu501_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu501.Activate
        If blfrm501 Then
            MessageBox.Show("There is already a Single 501 Game in progress.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frm501a As New DartPro.frm501()
        frm501a.MdiParent = Me
        frm501a.Show()
        intGetOpenForms += 1
        StatusBar.Text = "Playing: Single 501"
        mnuHTML.Enabled = True
        mnuExcel.Enabled = True
        mnuChart.Enabled = True
        mnuStats.Enabled = True
        tbbStats.Enabled = True
        tbbChart.Enabled = True
        cboGames.Items.Add("Single 501")
        cboGames.ControlText = "Single 501"

    End Sub
    ''' <summary>
    ''' Opens 501 against yourself. The stats menu is not changed here.
    ''' frmContainer_MdiChildActivate disables it for "frm501Me" whenever activation changes.
    ''' </summary>
    Private Sub mnu501Me_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu501Me.Activate
        If blfrm501Me Then
            MessageBox.Show("There is already a 501 against Myself Game in progress.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frm501MeA As New DartPro.frm501Me()
        frm501MeA.MdiParent = Me
        frm501MeA.Show()
        intGetOpenForms += 1
        StatusBar.Text = "Playing: 501 v. Me"
        mnuHTML.Enabled = True
        mnuExcel.Enabled = True
        mnuChart.Enabled = True
        tbbChart.Enabled = True
        cboGames.Items.Add("501 v. Me")
        cboGames.ControlText = "501 v. Me"

    End Sub

    ''' <summary>
    ''' The local 501 game turns on Excel and chart only. HTML stays as it was until
    ''' frmContainer_MdiChildActivate, which enables it for "frm1on1".
    ''' </summary>
    Private Sub mnuLocal501_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuL501.Activate
        If blfrm1on1 Then
            MessageBox.Show("There is already a Local 501 Game in progress.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frm1a As New DartPro.frm1on1()
        frm1a.MdiParent = Me
        frm1a.Show()
        intGetOpenForms += 1
        StatusBar.Text = "Playing: Local Game Of 501"
        mnuExcel.Enabled = True
        mnuChart.Enabled = True
        tbbChart.Enabled = True
        cboGames.Items.Add("Local 501")
        cboGames.ControlText = "Local 501"
    End Sub
    ''' <summary>
    ''' Shows the connect dialog modally. Nothing happens unless it returns OK. After OK, blServer
    ''' decides whether this player also hosts the game server, and the remote game child opens in
    ''' both cases.
    ''' </summary>
    Private Sub mnu1on1Remote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuR501.Activate

        Dim frmClientServer1 As New frmClientServer()
        Dim result As DialogResult = frmClientServer1.ShowDialog(Me)
        If result = DialogResult.OK Then
            ' When blfrmServer is already set, no second server form is created, but the remote
            ' game window below still opens.
            If blServer = True Then 'then he is the real resident of the server
                If blfrmServer Then
                    MessageBox.Show("You already have a GameServer running," & Chr(13) & Chr(10) & "doubleclick the icon next to the clock to open.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    frmClientServer1.Hide()
                    frmClientServer1.Close()
                    Dim formserver1 As New frmServer()
                    formserver1.Show()
                    strVersion = Application.ProductVersion.ToString()
                End If
                ' The online registration runs on a background thread so the web service call does
                ' not freeze the UI. IsBackground lets the process exit even if the call is still
                ' pending.
                If blPublicServer Then

                    Dim loginthr As Threading.Thread = New Threading.Thread(AddressOf LogInOnLine)
                    loginthr.IsBackground = True
                    loginthr.Start()

                End If

            Else
                strVersion = Application.ProductVersion.ToString()
            End If
            ' This can run before LogInOnLine finishes, which is why LogInOnLine checks
            ' CT.frm1on1Remote before reporting.
            Dim frm1on1Remote1 As New DartPro.frm1on1Remote()
            frm1on1Remote1.MdiParent = Me
            frm1on1Remote1.Show()
            intGetOpenForms += 1

            StatusBar.Text = "Playing: Remote Game Of 501"
            mnuExcel.Enabled = True
            mnuChart.Enabled = True
            tbbChart.Enabled = True
            cboGames.Items.Add("Remote 501")
            cboGames.ControlText = "Remote 501"
        End If
    End Sub
    ''' <summary>
    ''' Runs on the worker thread started by mnu1on1Remote_Click. It registers the server with the
    ''' GamersService web service, sending the player's average from GetAvg and the game count from
    ''' GetNumberGames. The outcome is passed back to the UI thread through Me.Invoke, because only
    ''' that thread may touch the chat box.
    ''' </summary>
    Public Sub LogInOnLine()
        Dim c_kintResult As Int32
        Dim gamers1 As New GamersService.Gamers()
        ' -1 stays only if the call throws. That case returns early, so HandleLoginFailure only
        ' ever sees codes the service returned.
        c_kintResult = -1
        Try
            c_kintResult = gamers1.Aanmelden(myName, GetAvg(), strTeam, strTeamPass, strOpponent, False, Application.ProductVersion.ToString(), "YOUR_SERVICE_KEY", GetNumberGames())
        Catch ex As Exception
            ' Any failure of the call ends the login silently. The Finally block still disposes
            ' the proxy.
            Return
        Finally
            gamers1.Dispose()
        End Try
        ' 1 means success. Every other returned value goes to HandleLoginFailure.
        If c_kintResult = 1 Then
            If Not CT.frm1on1Remote Is Nothing Then
                ' Invoke blocks this worker thread until the UI thread has run ReportLoginSuccess.
                Me.Invoke(New MethodInvoker(AddressOf ReportLoginSuccess))
            End If

        Else
            dlFailure = New FailureDelegate(AddressOf HandleLoginFailure)
            Me.Invoke(dlFailure, New Object() {c_kintResult})
        End If
    End Sub
    ''' <summary>
    ''' Checks the form again on the UI thread, because it can close between the worker's check and
    ''' the marshalled call.
    ''' </summary>
    Private Sub ReportLoginSuccess()
        If Not CT.frm1on1Remote Is Nothing Then
            CT.frm1on1Remote.txtChat.AppendText("Succesfully registered your server online" & vbCrLf)
        End If
    End Sub
    ''' <summary>
    ''' Turns a service result code into a chat message in the remote game window. Runs on the UI
    ''' thread through dlFailure.
    ''' </summary>
    Public Sub HandleLoginFailure(ByVal FoutCode As Integer)

        Dim FoutMessage As String

        ' Only 0, 2, 3 and 4 have text. Any other code leaves FoutMessage unset.
        Select Case FoutCode
            Case 0
                FoutMessage = "Wrong Password used, please try again"
            Case 2
                FoutMessage = "This version of DartPro doesn't support this feature." & vbCrLf & "Please go to the website to upgrade."
            Case 3
                FoutMessage = "Something went wrong with the database. Please notify the author of DartPro."
            Case 4
                FoutMessage = "An unknown error occured. Please try again." & vbCrLf & "If you keep getting this error, please notify the author of DartPro."
        End Select
        If Not CT.frm1on1Remote Is Nothing Then
            CT.frm1on1Remote.txtChat.AppendText(FoutMessage)

        End If

    End Sub
    ''' <summary>
    ''' Reads the player's global 501 average from the first column of the first row of
    ''' GlobalAverage501 in the local Access database, through the Jet OLE DB provider. It returns 0
    ''' when the value cannot be converted.
    ''' </summary>
    Public Function GetAvg() As Double

        Dim strSQL1 As String = "SELECT * FROM GlobalAverage501"
        Dim strConn1 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & ".\Data\dartpro.mdb"
        Dim da1 As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter(strSQL1, strConn1)
        Dim ds1 As DataSet = New DataSet
        Dim avg As Double = 0
        Try
            da1.Fill(ds1)
            ' With Option Strict Off, the cell converts to Double implicitly. A DBNull cell raises
            ' InvalidCastException and gives 0. An empty table makes Rows(0) throw, which the
            ' general Catch reports before the function ends and returns the default 0.
            avg = ds1.Tables(0).Rows(0).Item(0)
            Return avg

        Catch ex As InvalidCastException
            Return avg
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            ' Runs on every path, including the early Returns, so the adapter and dataset are
            ' always released.
            da1.Dispose()
            ds1.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Counts the rows of Main whose Date is not null, using the same database, conversion and
    ''' error handling as GetAvg. A null or failed read gives 0.
    ''' </summary>
    Public Function GetNumberGames() As Int32
        Dim intNumberGames As Int32 = 0
        Dim strSQL1 As String = "SELECT COUNT(Date) AS num FROM Main"
        Dim strConn1 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & ".\Data\dartpro.mdb"
        Dim da1 As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter(strSQL1, strConn1)
        Dim ds1 As DataSet = New DataSet
        Try
            da1.Fill(ds1)
            intNumberGames = ds1.Tables(0).Rows(0).Item(0)
            Return intNumberGames
        Catch ex As InvalidCastException
            Return intNumberGames
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            da1.Dispose()
            ds1.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' The blfrmStamina check is the only guard against a second ShootOut. This handler writes
    ''' txtGame instead of StatusBar and leaves stats alone.
    ''' </summary>
    Private Sub mnuAverage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAverageShootOut.Activate
        If blfrmStamina Then
            MessageBox.Show("There is already an Average ShootOut in progress.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frmStamina1 As New DartPro.frmStamina()
        frmStamina1.MdiParent = Me
        frmStamina1.Show()
        intGetOpenForms += 1
        txtGame.Text = "Playing: Average ShootOut"
        mnuHTML.Enabled = True
        mnuExcel.Enabled = True
        mnuChart.Enabled = True
        tbbChart.Enabled = True
        cboGames.Items.Add("Average ShootOut")
        cboGames.ControlText = "Average ShootOut"
    End Sub
    ''' <summary>
    ''' There is no in-progress check here. Each activation opens another window, increments
    ''' intGetOpenForms and adds another "Round The Board" picker entry, while GamesSelected
    ''' activates only the CT.frmDoubles instance.
    ''' </summary>
    Private Sub mnuDoubles_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDoubles.Activate
        Dim frmDoublesA As New DartPro.frmDoubles()
        frmDoublesA.MdiParent = Me
        frmDoublesA.Show()
        intGetOpenForms += 1
        StatusBar.Text = "Playing: Round The Board With Doubles"
        mnuHTML.Enabled = True
        mnuExcel.Enabled = True
        mnuChart.Enabled = True
        tbbChart.Enabled = True
        cboGames.Items.Add("Round The Board")
        cboGames.ControlText = "Round The Board"
    End Sub
    ''' <summary>
    ''' Melvazo's 27 is one of the three games that get stats, so both the menu entry and the
    ''' toolbar button are enabled.
    ''' </summary>
    Private Sub mnuMelvazo_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMelvazo.Activate
        Dim frmMelvazoA As New frmMelvazo()
        frmMelvazoA.MdiParent = Me
        frmMelvazoA.Show()
        intGetOpenForms += 1
        StatusBar.Text = "Playing: Melvazo's 27"
        mnuHTML.Enabled = True
        mnuExcel.Enabled = True
        mnuChart.Enabled = True
        tbbChart.Enabled = True
        mnuStats.Enabled = True
        tbbStats.Enabled = True
        cboGames.Items.Add("Melvazo's 27")
        cboGames.ControlText = "Melvazo's 27"
    End Sub
    ''' <summary>
    ''' Single Cricket gets export and chart but explicitly no stats, matching
    ''' frmContainer_MdiChildActivate for "frmCricket".
    ''' </summary>
    Private Sub mnuCricket_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCricket.Activate
        Dim frmCricketA As New DartPro.frmCricket()
        frmCricketA.MdiParent = Me
        frmCricketA.Show()
        intGetOpenForms += 1
        StatusBar.Text = "Playing: Single Cricket"
        mnuHTML.Enabled = True
        mnuExcel.Enabled = True
        mnuChart.Enabled = True
        mnuStats.Enabled = False
        tbbChart.Enabled = True
        tbbStats.Enabled = False
        cboGames.Items.Add("Single Cricket")
        cboGames.ControlText = "Single Cricket"
    End Sub
    ''' <summary>
    ''' Turns off every export, chart and stats item. frmContainer_MdiChildActivate re-derives them
    ''' from the child name on the next activation change.
    ''' </summary>
    Private Sub mnuCricketL_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCricketL.Activate
        Dim frmCricketLA As New DartPro.frmCricketL()
        frmCricketLA.MdiParent = Me
        frmCricketLA.Show()
        intGetOpenForms += 1
        StatusBar.Text = "Playing: Cricket"
        mnuHTML.Enabled = False
        mnuExcel.Enabled = False
        mnuChart.Enabled = False
        mnuStats.Enabled = False
        tbbChart.Enabled = False
        tbbStats.Enabled = False
        cboGames.Items.Add("Cricket")
        cboGames.ControlText = "Cricket"
    End Sub
    ''' <summary>
    ''' Matches the start-up branch. It sets blfrmTargetPractice and disables its own button and
    ''' menu entry, so a second Target Practice window cannot be opened from them.
    ''' </summary>
    Private Sub mnuTargetPractice_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTargetPractice.Activate
        Dim frmTargetPraticeForCurrPlayer As New DartPro.frmTargetPractice()
        frmTargetPraticeForCurrPlayer.MdiParent = Me
        frmTargetPraticeForCurrPlayer.Show()
        btnTargetPractice.Enabled = False
        mnuTargetPractice.Enabled = False

        intGetOpenForms += 1
        txtGame.Text = "Playing: Target Practice"
        blfrmTargetPractice = True
        cboGames.Items.Add("Target Practice")
        cboGames.ControlText = "Target Practice"

    End Sub
    ''' <summary>
    ''' Copies the current bounds into globals on every resize so they can be read elsewhere without
    ''' touching the form.
    ''' </summary>
    Private Sub frmContainer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        'Procedure to save the state of this form, App's end

        dblfrmContainerWidth = Me.Width
        dblfrmContainerHeight = Me.Height
        dblfrmContainerTop = Me.Top
        dblfrmContainerLeft = Me.Left

        ' Both maximized and minimized set the same flag, and nothing in this handler sets it back
        ' to False. Once set, timer_Tick stops forcing the window to Normal.
        If Me.WindowState = FormWindowState.Maximized Then
            blfrmContainerWindowstate = True
        End If
        If Me.WindowState = FormWindowState.Minimized Then
            blfrmContainerWindowstate = True
        End If

    End Sub

    ''' <summary>
    ''' A move changes only the position, so width and height keep the values from the last Resize.
    ''' </summary>
    Private Sub frmContainer_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        'Procedure to save the state of this form
        dblfrmContainerLeft = Me.Left
        dblfrmContainerTop = Me.Top
    End Sub

    ''' <summary>
    ''' Me.Close raises frmContainer_Closing, which writes the ini settings before the application
    ''' ends.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Activate
        'Quit application
        Me.Close()
    End Sub

    Private Sub mnuCascade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCascade.Activate
        'Menu CASCADE"
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub mnuHorizontal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHorizontal.Activate
        'Menu TILE HORIZONTAL"
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub mnuVertical_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuVertical.Activate
        'Menu TILE VERTICAL"
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    ''' <summary>
    ''' ArrangeIcons only lines up minimized child windows. Open children are not moved.
    ''' </summary>
    Private Sub mnuIcons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIcons.Activate
        'Menu ARRANGE ICONS"
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    ''' <summary>
    ''' Writes the start-up settings that frmContainer_Load reads, then closes the game server form
    ''' if one is running.
    ''' </summary>
    Private Sub frmContainer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Mono validates every control of every game here (Windows only the focused one), and an
        ' empty data-bound history box of 301 or 501 would cancel the close.
        e.Cancel = False
        ' A minimized window records only its state. The size, position and start-up form from the
        ' previous run are kept.
        Select Case Me.WindowState
            Case FormWindowState.Minimized
                ini.Write("DartPro General Settings", "StartUpState", "Minimized")
            Case Else
                ' With no game windows, the next start opens no child. "Not Minimized" just has to
                ' differ from "Minimized" for frmContainer_Load to restore size and position.
                If intGetOpenForms = 0 Then
                    ini.Write("DartPro General Settings", "StartUpHeight", Me.Height)
                    ini.Write("DartPro General Settings", "StartUpWidth", Me.Width)
                    ini.Write("DartPro General Settings", "StartUpTop", Me.Top)
                    ini.Write("DartPro General Settings", "StartUpLeft", Me.Left)
                    ini.Write("DartPro General Settings", "StartUpForm", "No Child")
                    ini.Write("DartPro General Settings", "StartUpState", "Not Minimized")
                Else
                    ini.Write("DartPro General Settings", "StartUpHeight", Me.Height)
                    ini.Write("DartPro General Settings", "StartUpWidth", Me.Width)
                    ini.Write("DartPro General Settings", "StartUpTop", Me.Top)
                    ini.Write("DartPro General Settings", "StartUpLeft", Me.Left)
                    ' Needs an active child whenever intGetOpenForms is above 0. Example: closing
                    ' while a 501 game is active writes "frm501", and the next start reopens
                    ' Single 501. A name frmContainer_Load does not list reopens nothing.
                    ini.Write("DartPro General Settings", "StartUpForm", ActiveMdiChild.Name)
                    ini.Write("DartPro General Settings", "StartUpState", "Maximized")


                End If
        End Select
        ' Closes the server form explicitly because it was shown without an MDI parent, so closing
        ' this window would not close it.
        If blfrmServer Then
            CT.frmServer.Close()
        End If
    End Sub
    ''' <summary>
    ''' Polls shared flags that other code sets, and applies them on the UI thread. It also keeps
    ''' txtGame showing the active game's title.
    ''' </summary>
    Private Sub timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timer.Tick
        If intGetOpenForms > 0 Then

            ' Relies on intGetOpenForms being above 0 only while a child is active. With none
            ' active, ActiveMdiChild.Text would fail.
            txtGame.Text = "Playing: " & ActiveMdiChild.Text
        Else
            txtGame.Text = String.Empty
        End If
        ' While the flag is False, every tick forces WindowState to 0, which is Normal.
        If blfrmContainerWindowstate = False Then
            Me.WindowState = 0
        End If

        ' The one-shot flag is cleared before the MessageBox. The box runs a message loop in which
        ' the timer keeps ticking, so clearing it afterwards would show the message again on every
        ' tick.
        If blfrm1on1Closing = True Then
            blfrm1on1Closing = False
            MessageBox.Show("you have been kicked out by the server!" & vbCrLf & "Your remote game of 501 will now close.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CT.frm1on1Remote.Close()
        End If
        ' Same one-shot pattern. The Close is wrapped because the remote form may already be
        ' closed or disposed when the flag arrives.
        If blKillMe Then
            blKillMe = False

            Try
                CT.frm1on1Remote.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Starts Bull.exe from the program folder, showing an error if the file is missing. The local
    ''' strAppPath holds the same folder as the field of that name. If the file exists but cannot be
    ''' started, the Catch shows a warning instead.
    ''' </summary>
    Private Sub mnuPractice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPractice.Activate
        Dim strAppPath As String = System.IO.Path.GetDirectoryName(Me.GetType().Assembly.Location)
        Try
            If System.IO.File.Exists(strAppPath & "\Bull.exe") = True Then
                System.Diagnostics.Process.Start(strAppPath & "\Bull.exe")
            Else
                MessageBox.Show("DartPro cannot find the file Bull.exe in the DartPro install directory." _
        & vbCrLf & "Make sure the file exists, or try re-installing DartPro.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("DartPro could not find the file Bull.exe." & Chr(13) & Chr(10) _
            & "Make sure that the file exists," & Chr(13) & Chr(10) & "or try the re-installation of DartPro.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Activate
        Dim WinMain1 As New DartPro.frmAbout()
        WinMain1.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Looks for other running processes with this process's name. Example: with one copy running,
    ''' the array has one element, UBound is 0 and the result is False. With two copies, UBound is 1
    ''' and the result is True.
    ''' </summary>
    Public Function PrevInstance() As Boolean
        'check if app was previously running
        Dim aProcess As Array
        Dim sName As String

        sName = Diagnostics.Process.GetCurrentProcess.ProcessName
        aProcess = Diagnostics.Process.GetProcessesByName(sName)

        If UBound(aProcess) > 0 Then
            PrevInstance = True
        Else
            PrevInstance = False
        End If
    End Function

    Private Sub mnuHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHome.Activate
        OpenLink("http://www.maker.example/dartpro")
    End Sub
    Private Sub mnuDonate_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDonate.Activate
        OpenLink("https://www.paypal.com/xclick/business=donations%40maker%2eexample&item_name=DartPro&no_shipping=0&no_note=1&tax=0&currency_code=EUR")
    End Sub

    Private Sub mnuMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMail.Activate
        OpenLink("mailto:dartpro@maker.example")
    End Sub


    ''' <summary>
    ''' Finishes opens as a separate top-level window with no MdiParent. It is therefore not counted
    ''' in intGetOpenForms and never becomes ActiveMdiChild.
    ''' </summary>
    Private Sub mnuFinishes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFinishCalculator.Activate
        If blfrmFinishes Then
            MessageBox.Show("There is already a Finishes window open.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frmFinishes1 As New frmFinishes()
        frmFinishes1.Show()
    End Sub

    ''' <summary>
    ''' Public form of the save dispatch. Like Save_Click, it tests flag and Name, and it adds Round
    ''' The Board and Melvazo's 27. mnuSave_Click covers every game.
    ''' </summary>
    Public Sub SaveClicked()
        Dim frm301a As DartPro.frm301
        Dim frm501a As DartPro.frm501
        Dim frmStamina1 As DartPro.frmStamina
        Dim frmDoublesA As DartPro.frmDoubles
        Dim frmMelvazoA As DartPro.frmMelvazo

        If blfrm301 And ActiveMdiChild.Name = "frm301" Then
            frm301a = CT.frm301
            frm301a.Save()
            blSave = False
        ElseIf blfrm501 And ActiveMdiChild.Name = "frm501" Then
            frm501a = CT.frm501
            frm501a.Save()
            blSave = False
        ElseIf blfrmStamina And ActiveMdiChild.Name = "frmStamina" Then
            frmStamina1 = CT.frmStamina
            frmStamina1.Save()
            blSave = False
        ElseIf blfrmDoubles And ActiveMdiChild.Name = "frmDoubles" Then
            frmDoublesA = CT.frmDoubles
            frmDoublesA.Save()
            blSave = False
        ElseIf blfrmMelvazo And ActiveMdiChild.Name = "frmMelvazo" Then
            frmMelvazoA = CT.frmMelvazo
            frmMelvazoA.Save()
            blSave = False
        End If
    End Sub
    ''' <summary>
    ''' Public delete dispatch over the same five games as SaveClicked. Unlike the save paths, it
    ''' leaves blSave untouched.
    ''' </summary>
    Public Sub DeleteClicked()

        Dim frm301a As DartPro.frm301
        Dim frm501a As DartPro.frm501
        Dim frmStamina1 As DartPro.frmStamina
        Dim frmDoublesA As DartPro.frmDoubles
        Dim frmMelvazoA As DartPro.frmMelvazo
        If blfrm301 And ActiveMdiChild.Name = "frm301" Then
            frm301a = CT.frm301
            frm301a.Delete_Clicked()
        ElseIf blfrm501 And ActiveMdiChild.Name = "frm501" Then
            frm501a = CT.frm501
            frm501a.DeleteClicked()
        ElseIf blfrmStamina And ActiveMdiChild.Name = "frmStamina" Then
            frmStamina1 = CT.frmStamina
            frmStamina1.Delete_Clicked()
        ElseIf blfrmDoubles And ActiveMdiChild.Name = "frmDoubles" Then
            frmDoublesA = CT.frmDoubles
            frmDoublesA.Delete_Clicked()
        ElseIf blfrmMelvazo And ActiveMdiChild.Name = "frmMelvazo" Then
            frmMelvazoA = CT.frmMelvazo
            frmMelvazoA.Delete_Clicked()
        End If

    End Sub
    ''' <summary>
    ''' Cuts only from a TextBox that has focus in the active child. The selection goes to the
    ''' clipboard and then is replaced with an empty string.
    ''' </summary>
    Public Sub CutClicked()
        Dim m As Form = Me.ActiveMdiChild
        If m Is Nothing Then
            Return
        End If
        Try
            ' CType throws InvalidCastException when the focused control is not a TextBox, for
            ' example a list view. The empty Catch turns that into doing nothing. With no focused
            ' control the cast gives Nothing and the If skips.
            Dim t As TextBox = CType(m.ActiveControl, TextBox)
            If Not t Is Nothing Then
                Clipboard.SetDataObject(t.SelectedText)
                t.SelectedText = ""
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Same checks as CutClicked, but the selection is only copied and the text box is left
    ''' unchanged.
    ''' </summary>
    Public Sub CopyClicked()
        Dim m As Form = Me.ActiveMdiChild
        If m Is Nothing Then
            Return
        End If
        Try
            Dim t As TextBox = CType(m.ActiveControl, TextBox)
            If Not t Is Nothing Then
                Clipboard.SetDataObject(t.SelectedText)
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the current selection, or inserts at the caret, with clipboard text. Clipboard
    ''' contents without a text format are ignored.
    ''' </summary>
    Public Sub PasteClicked()
        Dim m As Form = Me.ActiveMdiChild
        If m Is Nothing Then
            Return
        End If
        Try
            Dim t As TextBox = CType(m.ActiveControl, TextBox)
            If Not t Is Nothing Then
                Dim d As IDataObject = Clipboard.GetDataObject
                If d.GetDataPresent(DataFormats.Text) Then
                    t.SelectedText = CStr(d.GetData(DataFormats.Text))
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Opens a 301 game with the same guard as mnu301_Click. It leaves the export menus and
    ''' cboGames alone, so those stay as frmContainer_MdiChildActivate sets them.
    ''' </summary>
    Public Sub btn301Clicked()
        If blfrm301 Then
            MessageBox.Show("There is already a Single 301 Game in progress.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frm301a As New DartPro.frm301()
        frm301a.MdiParent = Me
        frm301a.Show()
        intGetOpenForms += 1
        StatusBar.Text = "Playing: Single 301"
    End Sub
    ''' <summary>
    ''' Opens a 501 game behind the blfrm501 guard, changing only the window count and the status
    ''' text.
    ''' </summary>
    Public Sub btn501Clicked()
        If blfrm501 Then
            MessageBox.Show("There is already a Single 501 Game in progress.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frm501a As New DartPro.frm501()
        frm501a.MdiParent = Me
        frm501a.Show()
        intGetOpenForms += 1
        StatusBar.Text = "Playing: Single 501"
    End Sub
    ''' <summary>
    ''' Opens a local 501 game behind the blfrm1on1 guard. The menus and picker are left to
    ''' frmContainer_MdiChildActivate.
    ''' </summary>
    Public Sub btnL501Clicked()
        If blfrm1on1 Then
            MessageBox.Show("There is already a Local 501 Game in progress.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frm1a As New DartPro.frm1on1()
        frm1a.MdiParent = Me
        frm1a.Show()
        intGetOpenForms += 1
        StatusBar.Text = "Playing: Local game of 501"
    End Sub
    ''' <summary>
    ''' Remote 501 from the toolbar. Unlike mnu1on1Remote_Click, it takes the player name, and for a
    ''' client the host address, from the dialog's text boxes. It starts no online registration
    ''' thread and adds no picker entry.
    ''' </summary>
    Public Sub btnR501Clicked()
        Dim frmClientServer1 As New frmClientServer()
        Dim result As DialogResult = frmClientServer1.ShowDialog(Me)
        If result = DialogResult.OK Then
            If blServer = True Then 'then he is the real resident of the server
                If blfrmServer Then
                    MessageBox.Show("You already have a GameServer running," & Chr(13) & Chr(10) & "doubleclick the icon next to the clock to open.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    frmClientServer1.Hide()
                    frmClientServer1.Close()
                    Dim formserver1 As New frmServer()
                    formserver1.Show()
                    myName = frmClientServer1.txtUserName.Text

                End If
            Else
                ' Builds the host as the four octet text boxes joined with dots. No range check is
                ' made on the parts.
                HOST_SERVER = frmClientServer1.txtIP1.Text & "." & frmClientServer1.txtIP2.Text & "." & frmClientServer1.txtIP3.Text & "." & frmClientServer1.txtIP4.Text
                myName = frmClientServer1.txtUserName.Text
            End If
            Dim frm1on1Remote1 As New DartPro.frm1on1Remote()
            frm1on1Remote1.MdiParent = Me
            frm1on1Remote1.Show()
            intGetOpenForms += 1

        End If
    End Sub
    ''' <summary>
    ''' Same launch logic as mnuPractice_Click for the toolbar button.
    ''' </summary>
    Public Sub btnPracticeClicked()
        Dim strAppPath As String = System.IO.Path.GetDirectoryName(Me.GetType().Assembly.Location)
        Try
            If System.IO.File.Exists(strAppPath & "\Bull.exe") = True Then
                System.Diagnostics.Process.Start(strAppPath & "\Bull.exe")
            Else
                MessageBox.Show("DartPro cannot find the file Bull.exe in the DartPro install directory." _
        & vbCrLf & "Make sure the file exists, or try re-installing DartPro.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("DartPro could not find the file Bull.exe." & Chr(13) & Chr(10) _
            & "Make sure that the file exists," & Chr(13) & Chr(10) & "or try the re-installation of DartPro.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Toolbar version of mnuAverage_Click. Only the window count and txtGame change.
    ''' </summary>
    Public Sub btnAverageShootOutClicked()
        If blfrmStamina Then
            MessageBox.Show("There is already an Average ShootOut in progress.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frmStamina1 As New DartPro.frmStamina()
        frmStamina1.MdiParent = Me
        frmStamina1.Show()
        intGetOpenForms += 1
        txtGame.Text = "Playing: Average ShootOut"
    End Sub

    ''' <summary>
    ''' Toolbar version of mnuFinishes_Click, with the same blfrmFinishes guard and the same
    ''' top-level window.
    ''' </summary>
    Public Sub btnFinishCalculatorClicked()
        If blfrmFinishes Then
            MessageBox.Show("There is already a Finishes window open.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frmFinishes1 As New frmFinishes()
        frmFinishes1.Show()
    End Sub
    ''' <summary>
    ''' Runs on every child activation, and through the MdiClient ControlRemoved hook added in
    ''' frmContainer_Load. It derives the export, chart and stats items and the picker text from the
    ''' active child's Name, and disables them all when no child is active. The other command
    ''' handlers can read ActiveMdiChild without a null check because their menus are disabled here
    ''' when it is empty.
    ''' </summary>
    Private Sub frmContainer_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MdiChildActivate
        If Not ActiveMdiChild Is Nothing Then
            ' Example: the active child is "frmCricketL". It is in the list, so HTML, Excel and
            ' chart are enabled, but it is not 301, 501 or Melvazo, so stats stays off.
            ' "frmTargetPractice" is not in the list, so its export items are disabled.
            Dim blExportControls As Boolean = ActiveMdiChild.Name = "frm301" Or ActiveMdiChild.Name = "frm501" Or ActiveMdiChild.Name = "frmDoubles" Or ActiveMdiChild.Name = "frmStamina" Or ActiveMdiChild.Name = "frmCricket" _
            Or ActiveMdiChild.Name = "frm1on1" Or ActiveMdiChild.Name = "frm1on1Remote" Or ActiveMdiChild.Name = "frmCricketL" _
            Or ActiveMdiChild.Name = "frm501Me" Or ActiveMdiChild.Name = "frmMelvazo"
            mnuHTML.Enabled = blExportControls
            mnuExcel.Enabled = blExportControls
            mnuStats.Enabled = ActiveMdiChild.Name = "frm301" Or ActiveMdiChild.Name = "frm501" Or ActiveMdiChild.Name = "frmMelvazo"
            mnuChart.Enabled = blExportControls
            tbbChart.Enabled = blExportControls
            tbbStats.Enabled = ActiveMdiChild.Name = "frm301" Or ActiveMdiChild.Name = "frm501" Or ActiveMdiChild.Name = "frmMelvazo"
            ' Each text here must equal the string added to cboGames when that game opened, and
            ' the case label GamesSelected uses to find the form again.
            Select Case ActiveMdiChild.Name
                Case "frm301"
                    cboGames.ControlText = "Single 301"
                Case "frm501"
                    cboGames.ControlText = "Single 501"
                Case "frm1on1"
                    cboGames.ControlText = "Local 501"
                Case "frm1on1Remote"
                    cboGames.ControlText = "Remote 501"
                Case "frmDoubles"
                    cboGames.ControlText = "Round The Board"
                Case "frmCricket"
                    cboGames.ControlText = "Single Cricket"
                Case "frmCricketL"
                    cboGames.ControlText = "Cricket"
                Case "frmStamina"
                    cboGames.ControlText = "Average ShootOut"
                Case "frm501Me"
                    cboGames.ControlText = "501 v. Me"
                Case "frmMelvazo"
                    cboGames.ControlText = "Melvazo's 27"
                Case "frmTargetPractice"
                    cboGames.ControlText = "Target Practice"

            End Select
        Else
            mnuHTML.Enabled = False
            mnuExcel.Enabled = False
            mnuChart.Enabled = False
            mnuStats.Enabled = False
            tbbChart.Enabled = False
            tbbStats.Enabled = False
        End If

        'enable the ability to close child form with the toolbarbutton
        btnCloseChild.Visible = Not ActiveMdiChild Is Nothing
    End Sub

    ''' <summary>
    ''' Brings the game named by the picker's selected text to the front by activating the form
    ''' instance from CT for that game. Any failure is swallowed, for example when that reference is
    ''' Nothing.
    ''' </summary>
    Sub GamesSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cbo As New ComboBox
        cbo = CType(cboGames.ContainedControl, ComboBox)
        Dim frm301A As DartPro.frm301
        Dim frm501A As DartPro.frm501
        Dim frm1on1A As DartPro.frm1on1
        Dim frmDoublesA As DartPro.frmDoubles
        Dim frmCricketA As DartPro.frmCricket
        Dim frmCricketLocal As DartPro.frmCricketL
        Dim frmStaminaA As DartPro.frmStamina
        Dim frm501MeA As DartPro.frm501Me
        Dim frmMelvazoA As DartPro.frmMelvazo
        Dim frmTargetPracticeA As DartPro.frmTargetPractice
        Try


            ' SelectedItem is an Object. Under Option Strict Off each Case compares it as a
            ' string, so the labels must match the added item text exactly.
            Select Case cbo.SelectedItem
                Case "Single 301"
                    frm301A = CT.frm301
                    frm301A.Activate()
                Case "Single 501"
                    frm501A = CT.frm501
                    frm501A.Activate()
                Case "Local 501"
                    frm1on1A = CT.frm1on1
                    frm1on1A.Activate()

                Case "Remote 501"
                    CT.frm1on1Remote.Activate()

                Case "Round The Board"
                    frmDoublesA = CT.frmDoubles
                    frmDoublesA.Activate()
                Case "Single Cricket"
                    frmCricketA = CT.frmCricket
                    frmCricketA.Activate()
                Case "Cricket"
                    frmCricketLocal = CT.frmCricketL
                    frmCricketLocal.Activate()
                Case "Average ShootOut"
                    frmStaminaA = CT.frmStamina
                    frmStaminaA.Activate()
                Case "501 v. Me"
                    frm501MeA = CT.frm501Me
                    frm501MeA.Activate()
                Case "Melvazo's 27"
                    frmMelvazoA = CT.frmMelvazo
                    frmMelvazoA.Activate()
                Case "Target Practice"
                    frmTargetPracticeA = CT.frmTargetPractice
                    frmTargetPracticeA.Activate()

            End Select
            'show None when the combobox is empty
            If cbo.Items.Count = 0 Then cbo.Text = "None"
        Catch ex As Exception
        End Try
    End Sub



    Private Sub frmContainer_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles MyBase.ControlRemoved
        Select Case e.Control.Name
            Case "Single 301"
        End Select
    End Sub

    ''' <summary>
    ''' Full save dispatch for the Save menu. It returns early when no child is active, then picks
    ''' the game by flag and Name. Older game forms expose Save and newer ones Save_Clicked, and
    ''' blSave is cleared after each of those.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSave.Activate
        If ActiveMdiChild Is Nothing Then Exit Sub
        Dim frm301a As DartPro.frm301
        Dim frm501a As DartPro.frm501
        Dim frmStamina1 As DartPro.frmStamina
        Dim frmDoublesA As DartPro.frmDoubles
        Dim frmMelvazoA As DartPro.frmMelvazo
        Dim frmCricketA As DartPro.frmCricket
        Dim frm1on1A As DartPro.frm1on1
        Dim frm1on1RemoteA As DartPro.frm1on1Remote
        Dim frmCricketLocal As DartPro.frmCricketL
        Dim frm501MeA As DartPro.frm501Me
        Dim frmTargetPracticeA As DartPro.frmTargetPractice
        If blfrm301 And ActiveMdiChild.Name = "frm301" Then
            frm301a = CT.frm301
            frm301a.Save()
            blSave = False
        ElseIf blfrm501 And ActiveMdiChild.Name = "frm501" Then
            frm501a = CT.frm501
            frm501a.Save()
            blSave = False
        ElseIf blfrmStamina And ActiveMdiChild.Name = "frmStamina" Then
            frmStamina1 = CT.frmStamina
            frmStamina1.Save()
            blSave = False
        ElseIf blfrmDoubles And ActiveMdiChild.Name = "frmDoubles" Then
            frmDoublesA = CT.frmDoubles
            frmDoublesA.Save()
            blSave = False
        ElseIf blfrmMelvazo And ActiveMdiChild.Name = "frmMelvazo" Then
            frmMelvazoA = CT.frmMelvazo
            frmMelvazoA.Save()
            blSave = False
        ElseIf blfrmCricket And ActiveMdiChild.Name = "frmCricket" Then
            frmCricketA = CT.frmCricket
            frmCricketA.Save()
            blSave = False
        ElseIf blfrm1on1 And ActiveMdiChild.Name = "frm1on1" Then
            frm1on1A = CT.frm1on1
            frm1on1A.Save_Clicked()
            blSave = False
        ElseIf blfrm1on1Remote And ActiveMdiChild.Name = "frm1on1Remote" Then
            frm1on1RemoteA = CT.frm1on1Remote
            frm1on1RemoteA.Save_Clicked()
            blSave = False
        ElseIf blfrmCricketL And ActiveMdiChild.Name = "frmCricketL" Then
            frmCricketLocal = CT.frmCricketL
            frmCricketLocal.Save_Clicked()
            blSave = False
        ElseIf blfrm501Me And ActiveMdiChild.Name = "frm501Me" Then
            frm501MeA = CT.frm501Me
            frm501MeA.Save_Clicked()
            blSave = False
        ElseIf blfrmTargetPractice And ActiveMdiChild.Name = "frmTargetPractice" Then
            frmTargetPracticeA = CT.frmTargetPractice
            ' Target Practice is saved by clicking its own Save button in code, so its button
            ' handler does the work and blSave is left as it was.
            frmTargetPracticeA.btnSave.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Delete dispatch for the menu, with the same early exit when no child is active. Melvazo's 27
    ''' has no branch, so Delete does nothing there.
    ''' </summary>
    Private Sub mnuDelete_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Activate
        If ActiveMdiChild Is Nothing Then Exit Sub

        Dim frm301a As DartPro.frm301
        Dim frm501a As DartPro.frm501
        Dim frmStamina1 As DartPro.frmStamina
        Dim frmDoublesA As DartPro.frmDoubles
        Dim frmCricketA As DartPro.frmCricket
        Dim frm1on1A As DartPro.frm1on1
        Dim frm1on1RemoteA As DartPro.frm1on1Remote
        Dim frmCricketLocal As DartPro.frmCricketL
        Dim frm501MeA As DartPro.frm501Me
        Dim frmTargetPracticeA As DartPro.frmTargetPractice
        If blfrm301 And ActiveMdiChild.Name = "frm301" Then
            frm301a = CT.frm301
            frm301a.Delete_Clicked()
        ElseIf blfrm501 And ActiveMdiChild.Name = "frm501" Then
            frm501a = CT.frm501
            frm501a.DeleteClicked()
        ElseIf blfrmStamina And ActiveMdiChild.Name = "frmStamina" Then
            frmStamina1 = CT.frmStamina
            frmStamina1.Delete_Clicked()
        ElseIf blfrmDoubles And ActiveMdiChild.Name = "frmDoubles" Then
            frmDoublesA = CT.frmDoubles
            frmDoublesA.Delete_Clicked()
        ElseIf blfrmCricket And ActiveMdiChild.Name = "frmCricket" Then
            frmCricketA = CT.frmCricket
            frmCricketA.Delete_Clicked()
        ElseIf blfrm1on1 And ActiveMdiChild.Name = "frm1on1" Then
            frm1on1A = CT.frm1on1
            frm1on1A.Delete_Clicked()
        ElseIf blfrm1on1Remote And ActiveMdiChild.Name = "frm1on1Remote" Then
            frm1on1RemoteA = CT.frm1on1Remote
            frm1on1RemoteA.Delete_Clicked()
        ElseIf blfrmCricketL And ActiveMdiChild.Name = "frmCricketL" Then
            frmCricketLocal = CT.frmCricketL
            frmCricketLocal.Delete_Clicked()
        ElseIf blfrm501Me And ActiveMdiChild.Name = "frm501Me" Then
            frm501MeA = CT.frm501Me
            frm501MeA.Delete_Clicked()
        ElseIf blfrmTargetPractice And ActiveMdiChild.Name = "frmTargetPractice" Then
            frmTargetPracticeA = CT.frmTargetPractice
            ' Target Practice has two lists, and the one that has focus decides which records are
            ' deleted. When neither has focus, nothing is deleted.
            If frmTargetPracticeA.lvMPR.Focused Then
                frmTargetPracticeA.DeleteMPR_Clicked()
            ElseIf frmTargetPracticeA.lvPercentage.Focused Then
                frmTargetPracticeA.DeletePerc_Clicked()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Forwards HTML export to the active game. No child check is needed because
    ''' frmContainer_MdiChildActivate disables this menu when no child is active.
    ''' </summary>
    Private Sub mnuHTML_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHTML.Activate

        Dim frm301a As DartPro.frm301
        Dim frm501a As DartPro.frm501
        Dim frmStamina1 As DartPro.frmStamina
        Dim frmDoublesA As DartPro.frmDoubles
        Dim frmMelvazoA As DartPro.frmMelvazo
        Dim frmCricketA As DartPro.frmCricket
        Dim frm1on1A As DartPro.frm1on1
        Dim frm1on1RemoteA As DartPro.frm1on1Remote
        Dim frmCricketLocal As DartPro.frmCricketL
        Dim frm501MeA As DartPro.frm501Me
        Dim frmTargetPracticeA As DartPro.frmTargetPractice
        If blfrm301 And ActiveMdiChild.Name = "frm301" Then
            frm301a = CT.frm301
            frm301a.ExportToHTML()
        ElseIf blfrm501 And ActiveMdiChild.Name = "frm501" Then
            frm501a = CT.frm501
            frm501a.ExportToHTML()
        ElseIf blfrmStamina And ActiveMdiChild.Name = "frmStamina" Then
            frmStamina1 = CT.frmStamina
            frmStamina1.ExportToHTML()
        ElseIf blfrmDoubles And ActiveMdiChild.Name = "frmDoubles" Then
            frmDoublesA = CT.frmDoubles
            frmDoublesA.ExportToHTML()
        ElseIf blfrmMelvazo And ActiveMdiChild.Name = "frmMelvazo" Then
            frmMelvazoA = CT.frmMelvazo
            frmMelvazoA.ExportToHTML()
        ElseIf blfrmCricket And ActiveMdiChild.Name = "frmCricket" Then
            frmCricketA = CT.frmCricket
            frmCricketA.ExportToHTML()
        ElseIf blfrm1on1 And ActiveMdiChild.Name = "frm1on1" Then
            frm1on1A = CT.frm1on1
            frm1on1A.ExportToHTML()
        ElseIf blfrm1on1Remote And ActiveMdiChild.Name = "frm1on1Remote" Then
            frm1on1RemoteA = CT.frm1on1Remote
            frm1on1RemoteA.ExportToHTML()
        ElseIf blfrmCricketL And ActiveMdiChild.Name = "frmCricketL" Then
            frmCricketLocal = CT.frmCricketL
            frmCricketLocal.ExportToHTML()
        ElseIf blfrm501Me And ActiveMdiChild.Name = "frm501Me" Then
            frm501MeA = CT.frm501Me
            frm501MeA.ExportToHTML()
        ElseIf blfrmTargetPractice And ActiveMdiChild.Name = "frmTargetPractice" Then
            frmTargetPracticeA = CT.frmTargetPractice
            ' Target Practice exports whichever of its two lists has focus. It writes nothing when
            ' neither has focus.
            If frmTargetPracticeA.lvMPR.Focused Then
                frmTargetPracticeA.ExportToHTMLMPR()
            ElseIf frmTargetPracticeA.lvPercentage.Focused Then
                frmTargetPracticeA.ExportToHTMLPerc()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Excel export with the same dispatch as mnuHTML_Activate, including the focus rule for Target
    ''' Practice.
    ''' </summary>
    Private Sub mnuExcel_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExcel.Activate
        Dim frm301a As DartPro.frm301
        Dim frm501a As DartPro.frm501
        Dim frmStamina1 As DartPro.frmStamina
        Dim frmDoublesA As DartPro.frmDoubles
        Dim frmMelvazoA As DartPro.frmMelvazo
        Dim frmCricketA As DartPro.frmCricket
        Dim frm1on1A As DartPro.frm1on1
        Dim frm1on1RemoteA As DartPro.frm1on1Remote
        Dim frmCricketLocal As DartPro.frmCricketL
        Dim frm501MeA As DartPro.frm501Me
        Dim frmTargetPracticeA As DartPro.frmTargetPractice
        If blfrm301 And ActiveMdiChild.Name = "frm301" Then
            frm301a = CT.frm301
            frm301a.ExportToExcel()
        ElseIf blfrm501 And ActiveMdiChild.Name = "frm501" Then
            frm501a = CT.frm501
            frm501a.ExportToExcel()
        ElseIf blfrmStamina And ActiveMdiChild.Name = "frmStamina" Then
            frmStamina1 = CT.frmStamina
            frmStamina1.ExportToExcel()
        ElseIf blfrmDoubles And ActiveMdiChild.Name = "frmDoubles" Then
            frmDoublesA = CT.frmDoubles
            frmDoublesA.ExportToExcel()
        ElseIf blfrmMelvazo And ActiveMdiChild.Name = "frmMelvazo" Then
            frmMelvazoA = CT.frmMelvazo
            frmMelvazoA.ExportToExcel()
        ElseIf blfrmCricket And ActiveMdiChild.Name = "frmCricket" Then
            frmCricketA = CT.frmCricket
            frmCricketA.ExportToExcel()
        ElseIf blfrm1on1 And ActiveMdiChild.Name = "frm1on1" Then
            frm1on1A = CT.frm1on1
            frm1on1A.ExportToExcel()
        ElseIf blfrm1on1Remote And ActiveMdiChild.Name = "frm1on1Remote" Then
            frm1on1RemoteA = CT.frm1on1Remote
            frm1on1RemoteA.ExportToExcel()
        ElseIf blfrmCricketL And ActiveMdiChild.Name = "frmCricketL" Then
            frmCricketLocal = CT.frmCricketL
            frmCricketLocal.ExportToExcel()
        ElseIf blfrm501Me And ActiveMdiChild.Name = "frm501Me" Then
            frm501MeA = CT.frm501Me
            frm501MeA.ExportToExcel()
        ElseIf blfrmTargetPractice And ActiveMdiChild.Name = "frmTargetPractice" Then
            frmTargetPracticeA = CT.frmTargetPractice
            If frmTargetPracticeA.lvMPR.Focused Then
                frmTargetPracticeA.ExportToExcelMPR()
            ElseIf frmTargetPracticeA.lvPercentage.Focused Then
                frmTargetPracticeA.ExportToExcelPerc()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the chart for the active game. The older forms name the method ShowChart and the newer
    ''' ones Chart_Clicked. Target Practice charts without any focus test.
    ''' </summary>
    Private Sub mnuChart_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuChart.Activate
        Dim frm301a As DartPro.frm301
        Dim frm501a As DartPro.frm501
        Dim frmStamina1 As DartPro.frmStamina
        Dim frmDoublesA As DartPro.frmDoubles
        Dim frmMelvazoA As DartPro.frmMelvazo
        Dim frmCricketA As DartPro.frmCricket
        Dim frm1on1A As DartPro.frm1on1
        Dim frm1on1RemoteA As DartPro.frm1on1Remote
        Dim frmCricketLocal As DartPro.frmCricketL
        Dim frm501MeA As DartPro.frm501Me
        Dim frmTargetPracticeA As DartPro.frmTargetPractice
        If blfrm301 And ActiveMdiChild.Name = "frm301" Then
            frm301a = CT.frm301
            frm301a.ShowChart()
        ElseIf blfrm501 And ActiveMdiChild.Name = "frm501" Then
            frm501a = CT.frm501
            frm501a.ShowChart()
        ElseIf blfrmStamina And ActiveMdiChild.Name = "frmStamina" Then
            frmStamina1 = CT.frmStamina
            frmStamina1.ShowChart()
        ElseIf blfrmDoubles And ActiveMdiChild.Name = "frmDoubles" Then
            frmDoublesA = CT.frmDoubles
            frmDoublesA.ShowChart()
        ElseIf blfrmMelvazo And ActiveMdiChild.Name = "frmMelvazo" Then
            frmMelvazoA = CT.frmMelvazo
            frmMelvazoA.ShowChart()
        ElseIf blfrmCricket And ActiveMdiChild.Name = "frmCricket" Then
            frmCricketA = CT.frmCricket
            frmCricketA.ShowChart()
        ElseIf blfrm1on1 And ActiveMdiChild.Name = "frm1on1" Then
            frm1on1A = CT.frm1on1
            frm1on1A.Chart_Clicked()
        ElseIf blfrm1on1Remote And ActiveMdiChild.Name = "frm1on1Remote" Then
            frm1on1RemoteA = CT.frm1on1Remote
            frm1on1RemoteA.Chart_Clicked()
        ElseIf blfrmCricketL And ActiveMdiChild.Name = "frmCricketL" Then
            frmCricketLocal = CT.frmCricketL
            frmCricketLocal.Chart_Clicked()
        ElseIf blfrm501Me And ActiveMdiChild.Name = "frm501Me" Then
            frm501MeA = CT.frm501Me
            frm501MeA.Chart_Clicked()
        ElseIf blfrmTargetPractice And ActiveMdiChild.Name = "frmTargetPractice" Then
            frmTargetPracticeA = CT.frmTargetPractice
            frmTargetPracticeA.Chart_Clicked()
        End If


    End Sub

    ''' <summary>
    ''' Guarded by the window count instead of a null check, so it assumes a child is active
    ''' whenever the count is above 0. The last four names have empty cases and do nothing.
    ''' </summary>
    Private Sub mnuShowDocked_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowDocked.Activate

        If intGetOpenForms > 0 Then
            Dim strDockingChild As String = ActiveMdiChild.Name.ToString
            Select Case strDockingChild
                Case "frm301" : CT.frm301.ShowAllDocked()
                Case "frm501" : CT.frm501.ShowAllDocked()
                Case "frmStamina" : CT.frmStamina.ShowAllDocked()
                Case "frmDoubles" : CT.frmDoubles.ShowAllDocked()
                Case "frmCricket" : CT.frmCricket.ShowAllDocked()
                Case "frm1on1" : CT.frm1on1.ShowAllDocked()
                Case "frm1on1Remote"
                Case "frmCricketL"
                Case "frm501Me"
                Case "frmTargetPractice"
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Hides the docked panels of the five games that support it. Every other child name falls
    ''' through and does nothing.
    ''' </summary>
    Private Sub mnuHideDocked_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHideDocked.Activate

        If intGetOpenForms > 0 Then
            Dim strDockingChild As String = ActiveMdiChild.Name.ToString
            Select Case strDockingChild
                Case "frm301" : CT.frm301.HideAllDocked()
                Case "frm501" : CT.frm501.HideAllDocked()
                Case "frmStamina" : CT.frmStamina.HideAllDocked()
                Case "frmDoubles" : CT.frmDoubles.HideAllDocked()
                Case "frmCricket" : CT.frmCricket.HideAllDocked()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Opens statistics for 301, 501 or Melvazo's 27, the only games for which
    ''' frmContainer_MdiChildActivate enables this menu. Melvazo's 27 uses ShowStats and the other
    ''' two use ShowAnalysis.
    ''' </summary>
    Private Sub mnuStats_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStats.Activate
        Dim frm301a As DartPro.frm301
        Dim frm501a As DartPro.frm501
        Dim frmMelvazoA As DartPro.frmMelvazo
        If blfrm301 And ActiveMdiChild.Name = "frm301" Then
            frm301a = CT.frm301
            frm301a.ShowAnalysis()

        ElseIf blfrm501 And ActiveMdiChild.Name = "frm501" Then
            frm501a = CT.frm501
            frm501a.ShowAnalysis()
        ElseIf blfrmMelvazo And ActiveMdiChild.Name = "frmMelvazo" Then
            frmMelvazoA = CT.frmMelvazo
            frmMelvazoA.ShowStats()

        End If
    End Sub

    Private Sub btnImportSounds_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportSounds.Activate
        Dim frmImportSoundsA As New frmImportSounds
        frmImportSoundsA.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Shows the scoreboard settings dialog. Only on OK does it write the choices to the ini file
    ''' and then ask each open game to reapply its scoreboard. The ini keys are written first so
    ''' that each SetScoreboard call can read the new values.
    ''' </summary>
    Private Sub mnuScoreBoard_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScoreBoard.Activate
        Dim frm As New frmScoreBoardSettings()
        Dim result As DialogResult = frm.ShowDialog(Me)
        Dim childform As Form
        Dim strchild As String
        If result = DialogResult.OK Then
            ' SelectedIndex is -1 when nothing is chosen in a list, and -1 is written to the ini
            ' as is.
            ini.Write("DartPro General Settings", "Look", (frm.cboMode.SelectedIndex))
            ini.Write("DartPro General Settings", "BGColor", (frm.cboColors.SelectedIndex))
            ini.Write("DartPro General Settings", "LCDRed", frm.lcd.FontRed)
            ini.Write("DartPro General Settings", "LCDGreen", frm.lcd.FontGreen)
            ini.Write("DartPro General Settings", "LCDBlue", frm.lcd.FontBlue)
            ini.Write("DartPro General Settings", "LCDCustomColor", frm.lcd.CustomColor)
            ' Walks every open child, not just the active one, so all scoreboards change together.
            ' Each call goes through that game's CT reference, chosen by the child's Name.
            For Each childform In Me.MdiChildren
                strchild = childform.Name
                Select Case strchild
                    Case "frm301" : CT.frm301.SetScoreboard()
                    Case "frm501" : CT.frm501.SetScoreboard()
                    Case "frm501Me" : CT.frm501Me.SetScoreboard()
                    Case "frm1on1" : CT.frm1on1.SetScoreboard()
                    Case "frm1on1Remote" : CT.frm1on1Remote.SetScoreboard()
                    Case "frmMelvazo" : CT.frmMelvazo.SetScoreboard()
                    Case "frmCricket" : CT.frmCricket.SetScoreboard()
                    Case "frmCricketL" : CT.frmCricketL.SetScoreboard()
                    Case "frmDoubles" : CT.frmDoubles.SetScoreboard()
                    Case "frmStamina" : CT.frmStamina.SetScoreboard()
                    Case "frmTargetPractice" : CT.frmTargetPractice.SetScoreboard()
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' The button is visible only while a child is active, as set at the end of
    ''' frmContainer_MdiChildActivate, so ActiveMdiChild is set whenever it can be clicked.
    ''' </summary>
    Private Sub btnCloseChild_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseChild.Activate
        ActiveMdiChild.Close()
    End Sub

End Class
