Public Class FileBrowserTests
    <Fact>
    Public Sub AFilePickedInTheListIsShownAndTheBrowserMovesToItsFolder()
        Using form As Form1 = Driver.Open()
            form.lstFiles.Items.Add(Driver.Sample("a.png"))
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
            Assert.Equal("alpha beta alpha", form.rtfText.Text)
        End Using
    End Sub
End Class
