''' <summary>
''' Start-up tests: the splash and first window, reading lang.xml from another working folder,
''' command-line files and the saved language. mono_runtime_set_main_args replaces the arguments
''' Environment.GetCommandLineArgs returns, and the test that sets them puts the originals back in
''' Finally.
''' </summary>
Public Class StartTests
    ''' <summary>
    ''' Lib "__Internal" binds to a function of the running runtime itself rather than a separate
    ''' library.
    ''' </summary>
    Private Declare Sub mono_runtime_set_main_args Lib "__Internal" (ByVal argc As Integer, ByVal argv() As String)

    <Fact>
    Public Sub StartShowsTheSplashThenTheWindowInEnglishWithTheLanguagesAndZoomLists()
        Dim splash As New frmSplash
        splash.Show()
        splash.Refresh()
        Using form As Form1 = Driver.Open()
            splash.Close()
            ' With no saved language the window comes up in English, the language list holds en
            ' and it, and the zoom list runs from 500% down to 10% in 18 entries with 100% chosen.
            Assert.Equal("&File", form.mnuFile.Text)
            Assert.Equal("&Usage", form.mnuHelpGuide.Text)
            Assert.True(form.lblError.Visible)
            Assert.Equal("Drop files here", form.lblError.Text)
            Assert.Equal(New Object() {"en", "it"}, form.cmbLang.Items.Cast(Of Object).ToArray())
            Assert.Equal("en", form.cmbLang.Text)
            Assert.Equal(18, form.cmbZoom.Items.Count)
            Assert.Equal("500%", form.cmbZoom.Items(0))
            Assert.Equal("10%", form.cmbZoom.Items(17))
            Assert.Equal("100%", form.cmbZoom.Text)
        End Using
        ' Started from another folder it still finds lang.xml; a timer closes the message box that
        ' a failed read would show.
        Dim started As String = Environment.CurrentDirectory
        Dim boxes As Integer = 0
        ' Timer ticks arrive only while a message loop pumps, which during Create means a modal
        ' message box; each tick closes the topmost form and counts, so boxes must stay 0.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    boxes += 1
                                    If Application.OpenForms.Count > 0 Then Application.OpenForms(Application.OpenForms.Count - 1).Close()
                                End Sub
        Environment.CurrentDirectory = Driver.Folder
        closer.Start()
        Try
            Using form As Form1 = Driver.Create()
                closer.Stop()
                Assert.Equal("&File", form.mnuFile.Text)
            End Using
        Finally
            closer.Stop()
            Environment.CurrentDirectory = started
        End Try
        Assert.Equal(0, boxes)
    End Sub

    <Fact>
    Public Sub FilesQuotedOnTheCommandLineLandInTheDragAndDropList()
        Dim original() As String = Environment.GetCommandLineArgs()
        ' argc is 3: a program name and two paths, each wrapped in double quotes; the list must
        ' receive them unquoted, the space kept, with the drag-and-drop tab chosen.
        mono_runtime_set_main_args(3, New String() {"GarteNex.exe", """/pics/a b.png""", """/pics/c.txt"""})
        Try
            Using form As Form1 = Driver.Create()
                form.Show()
                Assert.Equal(New Object() {"/pics/a b.png", "/pics/c.txt"}, form.lstFiles.Items.Cast(Of Object).ToArray())
                Assert.Same(form.TabDAD, form.tabFiles.SelectedTab)
            End Using
        Finally
            mono_runtime_set_main_args(original.Length, original)
        End Try
    End Sub

    <Fact>
    Public Sub AChosenLanguageRelabelsTheWindowAndIsSavedForTheNextStartAndTheAboutBox()
        Using form As Form1 = Driver.Open()
            form.cmbLang.SelectedItem = "it"
            ' Committing "it" must relabel the window at once and, by the time the form is
            ' disposed, store UILanguage in the settings key.
            Driver.Run(form, "cmbLang_SelectionChangeCommitted", form.cmbLang, EventArgs.Empty)
            Assert.Equal("&Esci", form.mnuExit.Text)
            Assert.Equal("Trascina qui i file", form.lblError.Text)
        End Using
        Assert.Equal("it", Driver.Settings.GetValue("UILanguage"))
        ' The second form keeps that value and must start in Italian, and its About box too; the
        ' box is then disposed, since a live one cancels later closes.
        Using form As Form1 = Driver.Open(keepLanguage:=True)
            Assert.Equal("it", form.cmbLang.Text)
            Assert.Equal("&Visualizza", form.mnuView.Text)
            Dim about As frmAbout = Driver.GetField(form, "about")
            about.Show()
            Assert.StartsWith("Questo programma", about.lblReg.Text)
            about.Dispose()
        End Using
    End Sub
End Class
