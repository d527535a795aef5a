''' <summary>
''' Checks that picking a file in the drag-and-drop list or in the file list shows it and moves the
''' folder browser there, and that the drive and pattern boxes fill the folder and file lists.
''' </summary>
Public Class FileBrowserTests
    <Fact>
    Public Sub AFilePickedInTheListIsShownAndTheBrowserMovesToItsFolder()
        Using form As Form1 = Driver.Open()
            form.lstFiles.Items.Add(Driver.Sample("a.png"))
            ' Only setting SelectedIndex is needed: the picture panel and dirDirs are checked
            ' straight after, with no message pump run.
            form.lstFiles.SelectedIndex = 0
            Assert.True(form.pnlPicture.Visible)
            Assert.Equal(Driver.Folder, form.dirDirs.Path)
        End Using
    End Sub

    <Fact>
    Public Sub AFilePickedInTheFileListIsShown()
        Using form As Form1 = Driver.Open()
            form.dirDirs.Path = Driver.Folder
            form.fleFiles.SelectedItem = "b.txt"
            Assert.Equal(Driver.Sample("b.txt"), form.txtPath.Text)
            Assert.True(form.rtfText.Visible)
            Assert.Equal("alpha beta" & vbLf & "alpha", form.rtfText.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheDriveListsTheRootAndThePatternFiltersTheFiles()
        Using form As Form1 = Driver.Open()
            ' The handler is called directly with a Nothing sender; after it, the folder list and
            ' the path box must both hold the drive's text.
            Driver.Run(form, "drvDrives_SelectedIndexChanged", Nothing, EventArgs.Empty)
            Assert.Equal(form.drvDrives.Drive, form.dirDirs.Path)
            Assert.Equal(form.drvDrives.Drive, form.txtPath.Text)
            form.dirDirs.Path = Driver.Folder
            form.txtJolly.Text = "*.txt;*.rtf"
            ' FileListBox gathers names in a sorted set, so the two patterns give one sorted entry
            ' each, although the folder also holds the png and wav samples.
            Assert.Equal(New Object() {"b.txt", "c.rtf"}, form.fleFiles.Items.Cast(Of Object).ToArray())
        End Using
    End Sub
End Class
