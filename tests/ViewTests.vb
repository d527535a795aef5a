''' <summary>
''' Drives the main viewer form through a Driver helper that opens it, types paths into its path box
''' and runs its handlers and helpers by name. Each test then checks which view is shown, what the
''' status bar panels say and what the message label reads. Every test opens its own form in a Using
''' block, so the form is disposed when the test ends. The asserted sizes (800x600 and 40x20) and
''' the two text lines describe the sample files. The Find test answers the modal input box with a
''' timer, because the handler does not return until that box closes.
''' </summary>
Public Class ViewTests
    <Fact>
    Public Sub ThePathBoxShowsAFileOpensAFolderSaysWhatIsMissingAndResetsWhenEmpty()
        Using form As Form1 = Driver.Open()
            Driver.EnterPath(form, Driver.Sample("b.txt"))
            Assert.Equal(Driver.Sample("b.txt"), form.lstFiles.Items(0))
            Assert.True(form.rtfText.Visible)
            ' A folder whose name begins with a dot, which Mono marks Hidden as well as Directory.
            Dim folder As String = IO.Directory.CreateDirectory(Driver.Sample(".kept")).FullName
            ' Entering a folder does not open it as a file. The form switches to the File Browser
            ' tab, points the directory control at the folder and turns on showing files.
            Driver.EnterPath(form, folder)
            Assert.Same(form.TabFB, form.tabFiles.SelectedTab)
            Assert.Equal(folder, form.dirDirs.Path)
            Assert.Equal("This is a folder: its files are in the File Browser.", form.lblError.Text)
            ' The third panel shows the folder's own attributes, so Hidden appears next to
            ' Directory.
            Assert.Equal((IO.FileAttributes.Directory Or IO.FileAttributes.Hidden).ToString, form.StatusBarPanel3.Text)
            Assert.True(form.chkShowFiles.Checked)
            Driver.EnterPath(form, Driver.Sample("missing.png"))
            Assert.Equal("The file does not exist.", form.lblError.Text)
            ' An empty path restores the drop prompt and turns the status bar back into a single
            ' text line without panels.
            Driver.EnterPath(form, "")
            Assert.Equal("Drop files here", form.lblError.Text)
            Assert.False(form.sbStatusBar.ShowPanels)
        End Using
    End Sub

    <Fact>
    Public Sub APictureIsFittedToThePanelAndDescribedInTheStatusBar()
        Using form As Form1 = Driver.Open()
            Driver.EnterPath(form, Driver.Sample("a.png"))
            Assert.True(form.pnlPicture.Visible)
            ' The picture takes all the height left above the management strip. Because 800x600 is
            ' 4:3, the width must be height*4\3, give or take one pixel for rounding.
            Assert.Equal(form.pnlPicture.Height - form.pnlPictureManagement.Height, form.picPicture.Height)
            Assert.InRange(form.picPicture.Width, form.picPicture.Height * 4 \ 3 - 1, form.picPicture.Height * 4 \ 3 + 1)
            Dim info As New IO.FileInfo(Driver.Sample("a.png"))
            ' Panels 1, 2, 3, 4 and 6 show type and size, length, attributes, creation time and
            ' last write time. Only the unit of the length is checked, since the exact figure
            ' depends on the file.
            Assert.Equal("Image (800x600)", form.StatusBarPanel1.Text)
            Assert.EndsWith(" KB", form.StatusBarPanel2.Text)
            Assert.Equal(info.Attributes.ToString, form.StatusBarPanel3.Text)
            Assert.Equal(info.CreationTime.ToString, form.StatusBarPanel4.Text)
            Assert.Equal(info.LastWriteTime.ToString, form.StatusBarPanel6.Text)
            ' The next picture releases this one.
            Dim first As Image = form.picPicture.Image
            Driver.EnterPath(form, Driver.Sample("m.png"))
            ' Reading Width on a disposed Bitmap throws ArgumentException, so this proves the
            ' first image was disposed when m.png replaced it.
            Assert.Throws(Of ArgumentException)(Function() first.Width)
        End Using
    End Sub

    <Fact>
    Public Sub FitNeverEnlargesAndKeepsTheRatioOfTallAndWidePictures()
        Using form As Form1 = Driver.Open()
            ' room is the height available to the picture, the same figure the first picture test
            ' checks.
            Dim room As Integer = form.pnlPicture.Height - form.pnlPictureManagement.Height
            form.picPicture.Image = New Bitmap(20, 10)
            Driver.Run(form, "Fit")
            ' A 20x10 picture already fits inside the panel, so it keeps its own size and is not
            ' stretched.
            Assert.Equal(New Size(20, 10), form.picPicture.Size)
            form.picPicture.Image = New Bitmap(room, room * 4)
            Driver.Run(form, "Fit")
            ' A picture room wide and four times room tall is limited by height: height becomes
            ' room and width becomes room\4.
            Assert.Equal(New Size(room \ 4, room), form.picPicture.Size)
            form.picPicture.Image = New Bitmap(form.pnlPicture.Width * 10, 10)
            Driver.Run(form, "Fit")
            ' A strip ten panel widths wide is limited by width: width becomes the panel width and
            ' height becomes 10/10 = 1.
            Assert.Equal(form.pnlPicture.Width, form.picPicture.Width)
            Assert.Equal(1, form.picPicture.Height)
        End Using
    End Sub

    <Fact>
    Public Sub AnRtfFileIsShownFormattedAndAPlainTextFileWithItsLinesBothWithTheirCharactersCounted()
        Using form As Form1 = Driver.Open()
            Driver.EnterPath(form, Driver.Sample("c.rtf"))
            Assert.True(form.rtfText.Visible)
            Assert.Equal("Bold text", form.rtfText.Text.Trim)
            Assert.StartsWith("RTF (" & form.rtfText.TextLength & " characters)", form.StatusBarPanel1.Text)
            ' Running the popup handler sets the enabled state of the Image menu items; while text
            ' is shown, the reflex item stays disabled.
            Driver.Run(form, "mnuImage_Popup", Nothing, EventArgs.Empty)
            Assert.False(form.mnuImageReflex.Enabled)
            ' Its shortcut, with no picture ever shown, does nothing either.
            Driver.Run(form, "mnuImageReflexVert_Click", Nothing, EventArgs.Empty)
            Assert.Null(form.picPicture.Image)
            Driver.EnterPath(form, Driver.Sample("b.txt"))
            Assert.Equal(New String() {"alpha beta", "alpha"}, form.rtfText.Lines)
            Assert.StartsWith("Text (" & form.rtfText.TextLength & " characters)", form.StatusBarPanel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AMediaFileTurnsTheViewToMultimedia()
        Using form As Form1 = Driver.Open()
            Driver.EnterPath(form, Driver.Sample("d.wav"))
            Assert.True(form.wmpMain.Visible)
            Assert.False(form.lblError.Visible)
            Assert.Equal("Multimedia", form.StatusBarPanel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheTextViewForcesPlainTextAndAutomaticReturnsToThePicture()
        Using form As Form1 = Driver.Open()
            Driver.EnterPath(form, Driver.Sample("m.png"))
            ' Forcing the text view shows the picture file in the rich text box and marks its type
            ' as forced.
            Driver.Run(form, "mnuViewText_Click", Nothing, EventArgs.Empty)
            Assert.True(form.rtfText.Visible)
            Assert.StartsWith("Forced text (", form.StatusBarPanel1.Text)
            ' Automatic again picks the view by file type, so m.png returns as a 40x20 picture.
            Driver.Run(form, "mnuViewAuto_Click", Nothing, EventArgs.Empty)
            Assert.True(form.pnlPicture.Visible)
            Assert.Equal("Image (40x20)", form.StatusBarPanel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FindSelectsAMatchAtTheVeryStartAndFindNextEachOneAfterIt()
        Using form As Form1 = Driver.Open()
            Driver.EnterPath(form, Driver.Sample("b.txt"))
            Driver.Run(form, "mnuText_Popup", Nothing, EventArgs.Empty)
            Assert.True(form.mnuTextFind.Enabled)
            ' Answers the input box with "alpha" once it is open.
            Dim answer As New Timer With {.Interval = 200}
            AddHandler answer.Tick, Sub()
                                        ' The input box is modal, so once it is shown it is the
                                        ' last open form. While the main form is still last, the
                                        ' box has not opened yet and the timer waits for its next
                                        ' tick.
                                        Dim box As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                        If box Is form Then Exit Sub
                                        answer.Stop()
                                        box.Controls.OfType(Of TextBox).Single().Text = "alpha"
                                        box.AcceptButton.PerformClick()
                                    End Sub
            answer.Start()
            ' This call returns only after the timer has filled in the input box and accepted it.
            Driver.Run(form, "mnuTextFind_Click", Nothing, EventArgs.Empty)
            Assert.Equal(0, form.rtfText.SelectionStart)
            Assert.Equal("alpha", form.rtfText.SelectedText)
            Driver.Run(form, "mnuTextFindNext_Click", Nothing, EventArgs.Empty)
            ' The first line "alpha beta" is ten characters and the line break is one more, so the
            ' next "alpha" starts at 11.
            Assert.Equal(11, form.rtfText.SelectionStart)
            Assert.Equal("alpha", form.rtfText.SelectedText)
        End Using
    End Sub

    <Fact>
    Public Sub TheLoadingBallShowsAndMovesOnlyWhileAFileOpens()
        Using form As Form1 = Driver.Open()
            Driver.EnterPath(form, Driver.Sample("a.png"))
            Assert.Equal(0, form.lstIcons.Items.Count)
            Dim left As Integer = form.picBall.Left
            ' The ball follows the message text. After the opening message, the next tick shows
            ' the ball and moves it; after any other message, the next tick hides it.
            Driver.Run(form, "ShowMessage", "Opening the file...")
            Driver.Run(form, "tmrLoadingBall_Tick", Nothing, EventArgs.Empty)
            Assert.True(form.picBall.Visible)
            Assert.NotEqual(left, form.picBall.Left)
            Driver.Run(form, "ShowMessage", "Drop files here")
            Driver.Run(form, "tmrLoadingBall_Tick", Nothing, EventArgs.Empty)
            Assert.False(form.picBall.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SizesAreGivenInBinaryUnits()
        Using form As Form1 = Driver.Open()
            ' Values below 1024 stay in whole bytes. Each larger unit divides by 1024 and shows
            ' two decimals, so 1536 gives 1.50 KB.
            Assert.Equal("500 byte", Driver.Run(form, "AdjustLength", 500.0))
            Assert.Equal("1.50 KB", Driver.Run(form, "AdjustLength", 1536.0))
            Assert.Equal("2.00 MB", Driver.Run(form, "AdjustLength", 2.0 * 1024 ^ 2))
            Assert.Equal("3.00 GB", Driver.Run(form, "AdjustLength", 3.0 * 1024 ^ 3))
            Assert.Equal("4.00 TB", Driver.Run(form, "AdjustLength", 4.0 * 1024 ^ 4))
        End Using
    End Sub

    <Fact>
    Public Sub TheHourglassNestsAndExtraHidesAreClamped()
        Using form As Form1 = Driver.Open()
            ' Shows and hides nest like a counter: two shows and one hide still leave the wait
            ' cursor.
            Driver.Run(form, "DoHourglass", True)
            Driver.Run(form, "DoHourglass", True)
            Driver.Run(form, "DoHourglass", False)
            Assert.Same(Cursors.WaitCursor, form.Cursor)
            Driver.Run(form, "DoHourglass", False)
            ' The extra hide does not push the count below zero, so a single later show brings the
            ' wait cursor straight back.
            Driver.Run(form, "DoHourglass", False)
            Assert.Same(Cursors.Default, form.Cursor)
            Driver.Run(form, "DoHourglass", True)
            Assert.Same(Cursors.WaitCursor, form.Cursor)
        End Using
    End Sub
End Class
