''' <summary>
''' Tests on the File and Help menus: opening a document, always on top, Exit, the help file and the
''' About box. Opened puts a recording xdg-open from the sample folder first on PATH, so what
''' reaches the desktop opener is written to a file instead of opening anything. PATH is put back in
''' Finally even when the action throws.
''' </summary>
Public Class MenuTests
    ''' <summary>Runs the action with a recording xdg-open first on PATH; returns what reached it.</summary>
    Private Shared Function Opened(ByVal action As Action) As String
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        ' The recorder is written before PATH changes; the wait for its output comes after PATH is
        ' restored, since the opener runs as its own process and may finish later.
        Dim opener As String = Driver.Recorder("xdg-open")
        Environment.SetEnvironmentVariable("PATH", Driver.Folder & ":" & path)
        Try
            action()
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        Return Driver.Recorded(opener)
    End Function

    <Fact>
    Public Sub OpenHandsTheFileToTheDesktopOpener()
        ' The space in the name checks that the path reaches the opener as one argument, since the
        ' recorder writes only its first.
        Dim file As String = Driver.Sample("open me.dat")
        IO.File.WriteAllText(file, "x")
        Using form As Form1 = Driver.Open()
            form.txtPath.Text = file
            Assert.Equal(file, Opened(Sub() Driver.Run(form, "mnuFileApri_Click", Nothing, EventArgs.Empty)))
        End Using
    End Sub

    <Fact>
    Public Sub AlwaysOnTopToggles()
        Dim form As Form1 = Driver.Open()
        ' The window must start topmost; each click flips TopMost and the item's check mark
        ' together.
        Assert.True(form.TopMost)
        Driver.Run(form, "mnuFileTopmost_Click", Nothing, EventArgs.Empty)
        Assert.False(form.TopMost)
        Assert.False(form.mnuFileTopmost.Checked)
        Driver.Run(form, "mnuFileTopmost_Click", Nothing, EventArgs.Empty)
        Assert.True(form.TopMost)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgramsMessageLoop()
        Dim form As Form1 = Driver.Create()
        Dim clock As Stopwatch = Stopwatch.StartNew()
        ' Application.Run gives the form a real message loop; one timer clicks Exit after 100 ms,
        ' another closes the form after ten seconds so the loop always ends, and finishing under
        ' nine seconds shows Exit ended it.
        Dim menu As New Timer With {.Interval = 100}
        Dim giveUp As New Timer With {.Interval = 10000}
        AddHandler menu.Tick, Sub()
                                  menu.Stop()
                                  Driver.Run(form, "mnuExit_Click", Nothing, EventArgs.Empty)
                              End Sub
        AddHandler giveUp.Tick, Sub() form.Close()
        menu.Start()
        giveUp.Start()
        Application.Run(form)
        giveUp.Stop()
        Assert.True(clock.ElapsedMilliseconds < 9000)
    End Sub

    <Fact>
    Public Sub UsageOpensTheHelpFileBesideTheProgramInTheHelpViewer()
        Dim viewer As String = Driver.Recorder("viewer.sh")
        ' The help viewer is pointed at a recorder; it must receive the full path of sfx5help.chm
        ' in the program's folder, and that file must exist beside the assembly.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        Using form As Form1 = Driver.Open()
            Driver.Run(form, "mnuHelpGuide_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal(IO.Path.Combine(Application.StartupPath, "sfx5help.chm"), Driver.Recorded(viewer))
        Assert.True(IO.File.Exists(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location), "sfx5help.chm")))
    End Sub

    <Fact>
    Public Sub AboutOpensItsLinkHidesOnOkOrCloseAndOpensAgain()
        Using form As Form1 = Driver.Open()
            ' about is one frmAbout kept in a form field, so the same instance is checked
            ' throughout: OK and Close must only hide it, never dispose it, and the menu shows it
            ' again.
            Dim about As frmAbout = Driver.GetField(form, "about")
            Driver.Run(form, "mnuHelpInfo_Click", Nothing, EventArgs.Empty)
            Assert.True(about.Visible)
            Assert.StartsWith("This program", about.lblReg.Text)
            ' The link handler gets Nothing for both arguments and must hand its address to the
            ' opener.
            Assert.Equal("http://www.vendor.example", Opened(Sub() Driver.Run(about, "lblURL_LinkClicked", Nothing, Nothing)))
            about.btnOK.PerformClick()
            Assert.False(about.Visible)
            Driver.Run(form, "mnuHelpInfo_Click", Nothing, EventArgs.Empty)
            about.Close()
            Assert.False(about.Visible)
            Assert.False(about.IsDisposed)
            Driver.Run(form, "mnuHelpInfo_Click", Nothing, EventArgs.Empty)
            Assert.True(about.Visible)
            ' A live About box, shown or hidden, cancels a later Exit: its Closing cancels every close.
            about.Dispose()
        End Using
    End Sub
End Class
