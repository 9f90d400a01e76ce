Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.Linq

''' <summary>
''' The main window's jobs, driven through frmContainer's toolbars and menus as a user clicks them.
''' </summary>
Public Class ContainerTests
    ' Starts the main window with no game to reopen, as after a close with no game open.
    Private Shared Function Start(Optional ByVal fresh As Boolean = True) As frmContainer
        InAppFolder()
        Dim c As New frmContainer
        ' Writing "No Child" before Show means the window finds no saved game to reopen. Passing
        ' fresh:=False keeps whatever the last close stored, which the start-up test depends on.
        If fresh Then c.ini.Write("DartPro General Settings", "StartUpForm", "No Child")
        ' StartUpState is written on every start, fresh or not, so each test gets the window in
        ' its not-minimized state.
        c.ini.Write("DartPro General Settings", "StartUpState", "Not Minimized")
        c.Show()
        ' Every show and click in this file is followed by Pump, so assertions see the window
        ' after that event has been handled.
        Pump()
        Return c
    End Function

    Private Shared Function Item(ByVal bar As ToolStrip, ByVal text As String) As ToolStripItem
        ' Matching is on the exact Text, and First throws InvalidOperationException when no item
        ' has that caption. If two items share a caption, the earlier one in Items is returned.
        Return bar.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = text)
    End Function

    ' Clicks a command of the (hidden) menu bar, as its menu or shortcut does.
    Private Shared Sub MenuClick(ByVal c As frmContainer, ByVal menu As String, ByVal command As String)
        ' Top-level captions keep their mnemonic marker, as in "&Window". The CType throws if the
        ' matched item is not a ToolStripMenuItem.
        Dim top As ToolStripMenuItem = CType(Item(c.MenuBar1, menu), ToolStripMenuItem)
        ' PerformClick raises the command's Click even though the menu bar is hidden, so the
        ' command runs as its menu or shortcut would run it.
        top.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = command).PerformClick()
        Pump()
    End Sub

    ' The toolbar button that shows an image only, found by its tooltip.
    Private Shared Function Tipped(ByVal bar As ToolStrip, ByVal tip As String) As ToolStripItem
        ' Image-only buttons cannot be found by Item because they have no caption, so they are
        ' matched by ToolTipText instead.
        Return bar.Items.Cast(Of ToolStripItem)().First(Function(i) i.ToolTipText = tip)
    End Function

    ' Clicks the toolbar's close button.
    Private Shared Sub CloseGame(ByVal c As frmContainer)
        Tipped(c.ToolBar1, "Close current game").PerformClick()
        Pump()
    End Sub

    Private Shared Function LCDs(ByVal parent As Control) As IEnumerable(Of GarnoLio.LCD)
        ' Collects the LCDs directly under parent, then recurses into every child control. An LCD
        ' nested in a panel on a game form is found through the panel's own call, and the search
        ' is depth-first.
        Return parent.Controls.OfType(Of GarnoLio.LCD)().Concat(parent.Controls.Cast(Of Control)().SelectMany(Function(k) LCDs(k)))
    End Function

    <Fact>
    Public Sub EachGameButtonOpensItsGameOnceAndListsItInLoadedGames()
        ' Each row holds the toolbar caption, the Name of the child form it opens, and its text in
        ' cboGames. Row order matters because the combo's items are compared to the third column
        ' in this same order.
        Dim games()() As String = {
            New String() {"301", "frm301", "Single 301"}, New String() {"501", "frm501", "Single 501"},
            New String() {"501 v. Me", "frm501Me", "501 v. Me"}, New String() {"Local 501", "frm1on1", "Local 501"},
            New String() {"ShootOut", "frmStamina", "Average ShootOut"}, New String() {"RTW", "frmDoubles", "Round The Board"},
            New String() {"Melvazo's 27", "frmMelvazo", "Melvazo's 27"}, New String() {"Single Cricket", "frmCricket", "Single Cricket"},
            New String() {"Cricket", "frmCricketL", "Cricket"}, New String() {"Target Practice", "frmTargetPractice", "Target Practice"}}
        Dim c As frmContainer = Start()
        Try
            For Each g As String() In games
                ' Target Practice asks for its target as it shows: no target is picked here.
                If g(1) = "frmTargetPractice" Then WhenDialog(Sub(f) f.DialogResult = DialogResult.Cancel)
                ClickItem(c.ToolBar1, g(0))
                Assert.Equal(g(1), c.ActiveMdiChild.Name)
                Assert.Equal(g(2), c.cboGames.ControlText)
                ' A disabled button is how "once" is shown: the same game cannot be opened a
                ' second time from the toolbar.
                Assert.False(Item(c.ToolBar1, g(0)).Enabled, g(0))
            Next
            ' Ten rows give ten children, so opening one game never closed another.
            Assert.Equal(games.Length, c.MdiChildren.Length)
            Assert.Equal(games.Select(Function(g) g(2)), c.cboGames.ComboBox.Items.Cast(Of String)())
        Finally
            c.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LoadedGamesActivatesTheChosenGameAndCloseClosesTheActiveOne()
        Dim c As frmContainer = Start()
        Try
            ClickItem(c.ToolBar1, "ShootOut")
            ClickItem(c.ToolBar1, "Single Cricket")
            ' Charts is enabled while a game is open; the end of this test checks that it is
            ' disabled again.
            Assert.True(Item(c.ToolBar2, "Charts").Enabled)
            ' Setting SelectedItem on the inner ComboBox stands in for a user's choice. Per the
            ' table, "Average ShootOut" belongs to frmStamina.
            c.cboGames.ComboBox.SelectedItem = "Average ShootOut"
            Pump()
            Assert.Equal("frmStamina", c.ActiveMdiChild.Name)

            ' Closing frmStamina leaves frmCricket active, removes its entry from the combo and
            ' re-enables the ShootOut button.
            CloseGame(c)
            Assert.Equal("frmCricket", c.ActiveMdiChild.Name)
            Assert.Equal("Single Cricket", c.cboGames.ControlText)
            Assert.Equal({"Single Cricket"}, c.cboGames.ComboBox.Items.Cast(Of String)())
            Assert.True(Item(c.ToolBar1, "ShootOut").Enabled)

            ' With the last game closed, nothing is left to chart or close.
            CloseGame(c)
            Assert.Null(c.ActiveMdiChild)
            Assert.False(Item(c.ToolBar2, "Charts").Enabled)
            Assert.False(c.btnCloseChild.Visible)
        Finally
            c.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ChartsAndStatsOpenForTheActiveGame()
        Dim c As frmContainer = Start()
        Dim seen As New List(Of String)
        ' The handler records the dialog's class and caption, then closes the dialog so the click
        ' can return. It is registered again before each click, and the recorded order must be
        ' Charts, then Stats.
        Dim answer As Action(Of Form) = Sub(f)
                                            seen.Add(f.GetType().Name & ": " & f.Text)
                                            f.Close()
                                        End Sub
        Try
            ClickItem(c.ToolBar1, "301")
            WhenDialog(answer)
            ClickItem(c.ToolBar2, "Charts")
            WhenDialog(answer)
            ClickItem(c.ToolBar2, "Stats")
            Assert.Equal({"frmDataAnalysis: Charts For Single 301", "frmAnalysis: Single 301 Analysis"}, seen)
        Finally
            c.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LookAndFeelIsSavedAndAppliedToEveryOpenGame()
        Dim c As frmContainer = Start()
        Try
            ClickItem(c.ToolBar1, "ShootOut")
            ClickItem(c.ToolBar1, "501 v. Me")
            ' One minus the stored value flips between 0 and 1. A stored 1, or a missing key read
            ' with default 1, gives 0; a stored 0 gives 1. The test therefore always picks a
            ' different look.
            Dim look As Integer = 1 - c.ini.ReadInteger("DartPro General Settings", "Look", 1)
            WhenDialog(Sub(f)
                           Dim dlg As frmScoreBoardSettings = CType(f, frmScoreBoardSettings)
                           dlg.cboMode.SelectedIndex = look
                           dlg.btnOK.PerformClick()
                       End Sub)
            ClickItem(c.ToolBar2, "Look And Feel")
            ' The default of -1 makes a missing key fail instead of matching by chance.
            Assert.Equal(look, c.ini.ReadInteger("DartPro General Settings", "Look", -1))
            For Each game As Form In c.MdiChildren
                ' Without this check, a game with no LCDs would pass the inner loop with nothing
                ' tested.
                Assert.NotEmpty(LCDs(game))
                For Each lcd As GarnoLio.LCD In LCDs(game)
                    ' Look is compared as an integer to the combo index that the dialog also
                    ' stored in the ini.
                    Assert.Equal(look, CInt(lcd.Look))
                Next
            Next
        Finally
            c.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AtTheDefaultWidthTheCloseButtonStaysOnTheBarAndTheOverflowListClosesOnAChoice()
        Dim c As frmContainer = Start()
        Try
            ' At 800 pixels, the Cricket button falls into the overflow, as the assertion below
            ' requires.
            c.Width = 800
            Dim bar As ToolStrip = c.ToolBar1
            ' The overflow drop-down is opened first so the click comes from it, and the drop-down
            ' must then close by itself.
            bar.OverflowButton.ShowDropDown()
            Pump()
            Dim cricket As ToolStripItem = Item(bar, "Cricket")
            Assert.True(cricket.IsOnOverflow)
            cricket.PerformClick()
            Pump()
            Assert.False(bar.OverflowButton.DropDown.Visible)
            Assert.Equal("frmCricketL", c.ActiveMdiChild.Name)
            ' The close button must still be in Main placement, not pushed into the overflow by
            ' the game buttons.
            Assert.Equal(ToolStripItemPlacement.Main, Tipped(bar, "Close current game").Placement)
        Finally
            c.Close()
        End Try
    End Sub

    <Fact>
    Public Sub HomeIsHandedToTheSystemsOpenerAndDartProStaysOpen()
        ' A fresh GUID in "N" form keeps each run's folder unique.
        Dim opened As String = IO.Path.Combine(IO.Path.GetTempPath(), "dartpro-links-" & Guid.NewGuid().ToString("N"))
        ' xdg-open hands the link to $BROWSER, here one that makes a folder of it.
        Environment.SetEnvironmentVariable("BROWSER", "mkdir -p " & opened & "/%s")
        Dim c As frmContainer = Start()
        Try
            Tipped(c.ToolBar2, "DartPro HomePage").PerformClick()
            ' mkdir -p treats the link's slashes as folder separators, so the address becomes
            ' nested folders, and the doubled slash after the scheme collapses to one. WaitFor
            ' polls because the opener runs as a separate process.
            WaitFor(Function() IO.Directory.Exists(opened & "/http:/www.maker.example/dartpro"))
            Assert.True(c.Visible)
        Finally
            c.Close()
            ' Clearing BROWSER keeps the mkdir command from handling links opened by later tests.
            Environment.SetEnvironmentVariable("BROWSER", Nothing)
            If IO.Directory.Exists(opened) Then IO.Directory.Delete(opened, True)
        End Try
    End Sub

    <Fact>
    Public Sub WindowMenuTilesAndCascadesTheOpenGames()
        Dim c As frmContainer = Start()
        Try
            ClickItem(c.ToolBar1, "ShootOut")
            ClickItem(c.ToolBar1, "Single Cricket")
            ' Both children are captured once, so every layout below compares the same two forms.
            Dim a As Form = c.MdiChildren(0), b As Form = c.MdiChildren(1)
            MenuClick(c, "&Window", "Tile Vertical")
            ' Tile Vertical places the games side by side (same top), and Tile Horizontal stacks
            ' them (same left).
            Assert.Equal(a.Top, b.Top) : Assert.NotEqual(a.Left, b.Left)
            MenuClick(c, "&Window", "Tile Horizontal")
            Assert.Equal(a.Left, b.Left) : Assert.NotEqual(a.Top, b.Top)
            MenuClick(c, "&Window", "Cascade")
            ' A cascade steps each window the same distance right and down. The next check
            ' excludes the case of both windows sitting in the same place, where both differences
            ' would be zero.
            Assert.Equal(Math.Abs(a.Left - b.Left), Math.Abs(a.Top - b.Top))
            Assert.NotEqual(a.Left, b.Left)
        Finally
            c.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FinishCalculatorOpensOnceAndListsTheFinishes()
        Dim c As frmContainer = Start()
        Try
            ClickItem(c.ToolBar2, "Calculator")
            ' Single throws if the click opened no calculator or more than one.
            Dim calc As frmFinishes = Application.OpenForms.OfType(Of frmFinishes)().Single()
            calc.txtScore.Text = "100"
            calc.btnOK.PerformClick()
            Assert.NotEqual(0, calc.ListView1.Items.Count)
            ' The label's count must agree with the rows actually listed.
            Assert.Equal("There are " & calc.ListView1.Items.Count & " reasonable finishes", calc.label.Text)
            ' 170 is answered with a fixed row; the status bar counts it, not the 100's finishes.
            calc.txtScore.Text = "170"
            calc.btnOK.PerformClick()
            ' StartsWith lets the status text continue after the count.
            Assert.StartsWith("DartPro found 1 finishes", calc.StatusBar1.Text)

            ' A second click only says that the calculator is open.
            Dim said As String = Nothing
            ' The information box is recorded and closed so the second click can return.
            WhenDialog(Sub(f)
                           said = f.Text
                           f.Close()
                       End Sub)
            ClickItem(c.ToolBar2, "Calculator")
            Assert.Equal("DartPro Information", said)
            Assert.Single(Application.OpenForms.OfType(Of frmFinishes)())
            calc.Close()
            ' Closing the calculator must itself clear blfrmFinishes.
            Assert.False(blfrmFinishes)
        Finally
            c.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RandomPracticeStartsBull()
        Dim c As frmContainer = Start()
        Dim bull As Process = Nothing
        Try
            ' Process IDs are recorded first, so a Bull already running before the click cannot
            ' satisfy the test.
            Dim before As New HashSet(Of Integer)(Process.GetProcesses().Select(Function(p) p.Id))
            ClickItem(c.ToolBar1, "Random Practice")
            ' The test polls for up to ten seconds, with Pump(100) between scans.
            Dim until As Date = Now.AddSeconds(10)
            Do While bull Is Nothing AndAlso Now < until
                bull = Process.GetProcesses().FirstOrDefault(Function(p) Not before.Contains(p.Id) AndAlso IsBull(p))
                Pump(100)
            Loop
            Assert.NotNull(bull)
        Finally
            ' The started process is killed so it does not outlive the test.
            If bull IsNot Nothing Then bull.Kill()
            c.Close()
        End Try
    End Sub

    Private Shared Function IsBull(ByVal p As Process) As Boolean
        Try
            ' /proc/<id>/cmdline holds the process's arguments, and Contains matches the name
            ' anywhere among them. A process that exits between the scan and the read throws, and
            ' it counts as not Bull.
            Return IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("Bull.exe")
        Catch ex As Exception
            Return False
        End Try
    End Function

    <Fact>
    Public Sub ImportSoundsBacksUpMediaAndCopiesTheNewSetUnderItsNumbers()
        Dim media As String = IO.Path.Combine(Application.StartupPath, "Media")
        Dim source As String = IO.Path.Combine(IO.Path.GetTempPath(), "dartpro-sounds-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(media)
        IO.Directory.CreateDirectory(source)
        ' The old file gives the back-up something to prove: it must end up in Back-up with its
        ' content unchanged.
        IO.File.WriteAllText(IO.Path.Combine(media, "180.wav"), "old")
        ' Example: 7.wav must arrive as 007.wav and GameShot.wav as gameshot.wav, while notes.txt,
        ' which is not a wave file, must not be copied.
        For Each name As String In New String() {"7.wav", "GameShot.wav", "notes.txt"}
            IO.File.WriteAllText(IO.Path.Combine(source, name), name)
        Next
        Dim done As String = Nothing
        Dim c As frmContainer = Start()
        Try
            WhenDialog(Sub(f)
                           Dim dlg As frmImportSounds = CType(f, frmImportSounds)
                           Try
                               dlg.txtPath.Text = source
                               dlg.btnImport.PerformClick()
                               done = dlg.lbl.Text
                           Finally
                               ' btnExit is clicked in Finally so the dialog closes even when the
                               ' import throws; otherwise the toolbar click would never return.
                               dlg.btnExit.PerformClick()
                           End Try
                       End Sub)
            ClickItem(c.ToolBar2, "Sounds")
            Assert.Equal("Done importing new sounds!", done)
            ' GetFiles lists only files, not the Back-up folder, so exactly two names prove that
            ' 180.wav was moved out of Media.
            Assert.Equal({"007.wav", "gameshot.wav"}, IO.Directory.GetFiles(media).Select(Function(p) IO.Path.GetFileName(p)).OrderBy(Function(n) n))
            Assert.Equal("7.wav", IO.File.ReadAllText(IO.Path.Combine(media, "007.wav")))
            Assert.Equal("old", IO.File.ReadAllText(IO.Path.Combine(media, "Back-up", "180.wav")))
        Finally
            c.Close()
            IO.Directory.Delete(source, True)
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Dim c As frmContainer = Start()
        Dim shown As String = Nothing
        Try
            WhenDialog(Sub(f)
                           ' The texts of the form's top-level controls are joined so the version
                           ' can be found in whichever label holds it.
                           shown = f.GetType().Name & ": " & String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(k) k.Text))
                           f.Close()
                       End Sub)
            MenuClick(c, "Help", "About")
            Assert.StartsWith("frmAbout: ", shown)
            Assert.Contains("2.9.0.0", shown)
        Finally
            c.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingSavesTheWindowAndTheOpenGameAndTheNextStartReopensIt()
        Dim c As frmContainer = Start()
        Try
            ClickItem(c.ToolBar1, "301")
            ' Non-default bounds make the saved size and position checkable after reopening.
            c.SetBounds(100, 120, 820, 600)
        Finally
            c.Close()
        End Try
        ' The closed form's ini object is still used to read what the close wrote.
        Assert.Equal("frm301", c.ini.ReadString("DartPro General Settings", "StartUpForm", ""))
        Assert.Equal(c.Width, c.ini.ReadInteger("DartPro General Settings", "StartUpWidth", 0))
        Assert.Equal(c.Height, c.ini.ReadInteger("DartPro General Settings", "StartUpHeight", 0))

        c = Start(fresh:=False)
        Try
            Assert.Equal("frm301", c.ActiveMdiChild.Name)
            Assert.Equal(New Rectangle(100, 120, 820, 600), c.Bounds)
            Assert.Equal("Single 301", c.cboGames.ControlText)
            Assert.False(Item(c.ToolBar1, "301").Enabled)
        Finally
            c.Close()
            ' StartUpForm is reset so no later start reopens frm301, including a start that skips
            ' the reset.
            c.ini.Write("DartPro General Settings", "StartUpForm", "No Child")
        End Try
    End Sub
End Class
