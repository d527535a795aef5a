''' <summary>
''' Tests on the drag-and-drop list: dropping, reordering and deleting, the tooltip and hiding
''' panel, and the slideshow that steps through the list. The handlers are Private, so Driver.Run
''' calls them by reflection with a sender and event arguments built here. Drop wraps paths in a
''' FileDrop data object, offering and choosing Copy.
''' </summary>
Public Class ListTests
    Private Shared Function Drop(ByVal ParamArray files() As String) As DragEventArgs
        Return New DragEventArgs(New DataObject(DataFormats.FileDrop, files), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
    End Function

    Private Shared Function Items(ByVal form As Form1) As Object()
        Return form.lstFiles.Items.Cast(Of Object).ToArray()
    End Function

    <Fact>
    Public Sub DroppedFilesAreListedASingleOneIsShownAndManyOpenTheFilesPanel()
        Using form As Form1 = Driver.Open()
            ' One dropped file becomes the selected item and is shown at once while the files
            ' panel stays closed; a later drop of two files adds to the list, three items, and
            ' opens the panel docked left with Delete enabled.
            Driver.Run(form, "Form1_DragDrop", form, Drop(Driver.Sample("a.png")))
            Assert.Equal(Driver.Sample("a.png"), form.lstFiles.SelectedItem)
            Assert.True(form.pnlPicture.Visible)
            Assert.False(form.chkShowFiles.Checked)
            Driver.Run(form, "Form1_DragDrop", form, Drop(Driver.Sample("b.txt"), Driver.Sample("c.rtf")))
            Assert.Equal(3, form.lstFiles.Items.Count)
            Assert.True(form.chkShowFiles.Checked)
            Assert.Equal(DockStyle.Left, form.pnlFiles.Dock)
            Assert.True(form.btnDelete.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub UpDownAndDeleteMoveAndRemoveTheSelectedFileAndReselect()
        Using form As Form1 = Driver.Open()
            form.lstFiles.Items.AddRange(New Object() {"x1", "x2", "x3"})
            ' With nothing selected, Up and Down leave the list alone.
            Driver.Run(form, "btnUp_Click", Nothing, EventArgs.Empty)
            Driver.Run(form, "btnDown_Click", Nothing, EventArgs.Empty)
            Assert.Equal(New Object() {"x1", "x2", "x3"}, Items(form))
            form.lstFiles.SelectedIndex = 1
            ' Up on x2, index 1, swaps it with x1 and keeps it selected at 0; Up at the top
            ' changes nothing, and Down then puts it back at 1.
            Driver.Run(form, "btnUp_Click", Nothing, EventArgs.Empty)
            Assert.Equal(New Object() {"x2", "x1", "x3"}, Items(form))
            Assert.Equal(0, form.lstFiles.SelectedIndex)
            Driver.Run(form, "btnUp_Click", Nothing, EventArgs.Empty)
            Driver.Run(form, "btnDown_Click", Nothing, EventArgs.Empty)
            Assert.Equal(New Object() {"x1", "x2", "x3"}, Items(form))
            Assert.Equal(1, form.lstFiles.SelectedIndex)
            form.lstFiles.SelectedIndex = 2
            ' Down on the last item changes nothing; Delete in the list then removes x3 and
            ' selects the new last item, index 1.
            Driver.Run(form, "btnDown_Click", Nothing, EventArgs.Empty)
            Driver.Run(form, "lstFiles_KeyDown", Nothing, New KeyEventArgs(Keys.Delete))
            Assert.Equal(New Object() {"x1", "x2"}, Items(form))
            Assert.Equal(1, form.lstFiles.SelectedIndex)
            form.lstFiles.SelectedIndex = 0
            ' Deleting x1 selects the item that moved into its place, x2; deleting that empties
            ' the list, which must disable Up and the slideshow box.
            Driver.Run(form, "btnDelete_Click", Nothing, EventArgs.Empty)
            Assert.Equal("x2", form.lstFiles.SelectedItem)
            Driver.Run(form, "btnDelete_Click", Nothing, EventArgs.Empty)
            Assert.Equal(0, form.lstFiles.Items.Count)
            Assert.False(form.btnUp.Enabled)
            Assert.False(form.chkScroll.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TheListTipShowsThePathUnderTheMouseAndThePanelHides()
        Using form As Form1 = Driver.Open()
            ' The panel is opened first; at y = 2 the mouse is over the only item and the tip is
            ' its full path, while near the bottom edge, below it, the tip falls back to the drop
            ' hint.
            Driver.Run(form, "ShowFiles", True)
            form.lstFiles.Items.Add(Driver.Sample("a.png"))
            Driver.Run(form, "lstFiles_MouseMove", Nothing, New MouseEventArgs(MouseButtons.None, 0, 2, 2, 0))
            Assert.Equal(Driver.Sample("a.png"), form.tlpFiles.GetToolTip(form.lstFiles))
            Driver.Run(form, "lstFiles_MouseMove", Nothing, New MouseEventArgs(MouseButtons.None, 0, 2, form.lstFiles.Height - 2, 0))
            Assert.Equal("Drop files here", form.tlpFiles.GetToolTip(form.lstFiles))
            ' Unchecking must move the panel up out of sight, its bottom above its container's
            ' top, and hide the splitter.
            form.chkShowFiles.Checked = False
            Assert.True(form.pnlFiles.Bottom < 0)
            Assert.False(form.Splitter1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TheSlideshowLocksTheListAndShowsEachFileInTurn()
        Using form As Form1 = Driver.Open()
            form.lstFiles.Items.AddRange(New Object() {Driver.Sample("a.png"), Driver.Sample("b.txt")})
            form.lstFiles.SelectedIndex = 0
            ' The slideshow starts on a 2000 ms timer and locks the list and the File menu; the
            ' first tick moves to b.txt and the text view, the second wraps back to index 0 and
            ' the picture.
            form.chkScroll.Checked = True
            Assert.True(form.tmrScroll.Enabled)
            Assert.Equal(2000, form.tmrScroll.Interval)
            Assert.False(form.lstFiles.Enabled)
            Assert.False(form.mnuFile.Enabled)
            Driver.Run(form, "tmrScroll_Tick", Nothing, EventArgs.Empty)
            Assert.True(form.rtfText.Visible)
            Driver.Run(form, "tmrScroll_Tick", Nothing, EventArgs.Empty)
            Assert.Equal(0, form.lstFiles.SelectedIndex)
            Assert.True(form.pnlPicture.Visible)
            ' Unchecking stops the timer and unlocks the list.
            form.chkScroll.Checked = False
            Assert.False(form.tmrScroll.Enabled)
            Assert.True(form.lstFiles.Enabled)
        End Using
    End Sub
End Class
