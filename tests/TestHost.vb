' Shared by the tests: runs DartPro's code where the program runs it, and answers its modal dialogs.
Friend Module TestHost
    ''' <summary>DartPro opens .\Data\*.mdb from the working folder and keeps DartPro.ini beside its
    ''' assembly: the tests work in DartPro.exe's folder.</summary>
    Friend Sub InAppFolder()
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(GetType(DartPro.frmContainer).Assembly.Location)
    End Sub

    ''' <summary>Calls answer on the next modal form (frmUit, a MessageBox, ...) once it shows.</summary>
    Friend Sub WhenDialog(ByVal answer As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal AndAlso f.Visible Then
                                       t.Stop()
                                       t.Dispose()
                                       answer(f)
                                       Exit Sub
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Lets the message loop run for a while (paints, timers, invoked calls).</summary>
    Friend Sub Pump(Optional ByVal ms As Integer = 200)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Lets the message loop run until done() holds; fails after 20 seconds.</summary>
    Friend Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(20)
        Do Until done() OrElse Now > until
            Pump(50)
        Loop
        Assert.True(done(), "timed out")
        Pump()
    End Sub

    ''' <summary>Clicks the toolbar or menu item with this text, as a user would.</summary>
    Friend Sub ClickItem(ByVal bar As ToolStrip, ByVal text As String)
        For Each it As ToolStripItem In bar.Items
            If it.Text = text Then
                it.PerformClick()
                Pump()
                Exit Sub
            End If
        Next
        Throw New ArgumentException("no item " & text)
    End Sub
End Module
