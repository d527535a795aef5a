Public Class MenuTests
    <Fact>
    Public Sub OpenHandsAMissingFileToTheDesktopAndCatchesTheFailure()
        Using form As Form1 = Driver.Open()
            form.txtPath.Text = Driver.Sample("missing.png")
            Driver.Run(form, "mnuFileApri_Click", Nothing, EventArgs.Empty)
            Assert.True(form.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AlwaysOnTopToggles()
        Dim form As Form1 = Driver.Open()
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
        Dim viewer As String = Driver.Sample("viewer.sh")
        IO.File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > ""$0.seen""" & vbLf)
        IO.File.Delete(viewer & ".seen")
        Shell("chmod +x " & viewer, AppWinStyle.Hide, True)
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        Using form As Form1 = Driver.Open()
            Driver.Run(form, "mnuHelpGuide_Click", Nothing, EventArgs.Empty)
        End Using
        For wait As Integer = 1 To 100
            If IO.File.Exists(viewer & ".seen") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(IO.Path.Combine(Application.StartupPath, "sfx5help.chm"), IO.File.ReadAllText(viewer & ".seen"))
        Assert.True(IO.File.Exists(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location), "sfx5help.chm")))
    End Sub

    <Fact>
    Public Sub AboutOpensHidesOnOkOrCloseAndOpensAgain()
        Using form As Form1 = Driver.Open()
            Dim about As frmAbout = Driver.GetField(form, "about")
            Driver.Run(form, "mnuHelpInfo_Click", Nothing, EventArgs.Empty)
            Assert.True(about.Visible)
            Assert.StartsWith("This program", about.lblReg.Text)
            Assert.Equal("http://www.vendor.example", about.lblURL.Text)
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
