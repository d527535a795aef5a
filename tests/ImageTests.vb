''' <summary>
''' Tests on the picture view: mirroring, rotation, zoom and dragging, on the sample pictures Driver
''' writes. Each test opens the form, loads a picture through the path box and calls the Private
''' menu and mouse handlers by reflection, then checks pixels, sizes and positions. m.png and
''' m24.png are 40 by 20 with a red 10 by 5 block at the top left, so one corner pixel shows where
''' the picture was turned.
''' </summary>
Public Class ImageTests
    ''' <summary>
    ''' ToArgb compares alpha as well, so only fully opaque red counts; pixels read from the 24 bpp
    ''' picture come back opaque, so both samples match.
    ''' </summary>
    Private Shared Function Red(ByVal picture As Image, ByVal x As Integer, ByVal y As Integer) As Boolean
        Return CType(picture, Bitmap).GetPixel(x, y).ToArgb = Color.Red.ToArgb
    End Function

    ''' <summary>Opens a picture and lets the picture box paint it, as the running program does.</summary>
    Private Shared Sub OpenAndPaint(ByVal form As Form1, ByVal name As String)
        ' Entering the path and pressing Enter is how the picture loads; Refresh and DoEvents then
        ' let it paint before any handler touches it.
        Driver.EnterPath(form, Driver.Sample(name))
        form.Refresh()
        Application.DoEvents()
        Assert.Equal(If(name = "m24.png", Imaging.PixelFormat.Format24bppRgb, Imaging.PixelFormat.Format32bppArgb), form.picPicture.Image.PixelFormat)
    End Sub

    <Theory>
    <InlineData("m.png")>
    <InlineData("m24.png")>
    Public Sub MirrorAndFlipTurnAPaintedPictureOverOneAfterTheOther(ByVal name As String)
        Using form As Form1 = Driver.Open()
            OpenAndPaint(form, name)
            ' The first mnuImageReflexOrizz click must move the red block from (0,0) to the top
            ' right, (39,0).
            Driver.Run(form, "mnuImageReflexOrizz_Click", Nothing, EventArgs.Empty)
            Assert.True(Red(form.picPicture.Image, 39, 0))
            Assert.False(Red(form.picPicture.Image, 0, 0))
            ' mnuImageReflexVert then moves it down to (39,19), and a second mnuImageReflexOrizz
            ' to the bottom left, (0,19): each turn works on the picture as it stands, not on the
            ' file.
            Driver.Run(form, "mnuImageReflexVert_Click", Nothing, EventArgs.Empty)
            Assert.True(Red(form.picPicture.Image, 39, 19))
            Assert.False(Red(form.picPicture.Image, 39, 0))
            Driver.Run(form, "mnuImageReflexOrizz_Click", Nothing, EventArgs.Empty)
            Assert.True(Red(form.picPicture.Image, 0, 19))
            Assert.False(Red(form.picPicture.Image, 39, 19))
        End Using
    End Sub

    <Theory>
    <InlineData("m.png")>
    <InlineData("m24.png")>
    Public Sub RotationTurnsAPaintedPictureAQuarterEachWayAtMostTwiceAndTheTrackBarFollows(ByVal name As String)
        Using form As Form1 = Driver.Open()
            OpenAndPaint(form, name)
            Dim size As Size = form.picPicture.Size
            Driver.Run(form, "mnuImageReflexVert_Click", Nothing, EventArgs.Empty)
            ' After the vertical flip the red block sits at the bottom left; the 270 item must
            ' swap the image to 20 by 40 with red at (0,0), swap the box's width and height, and
            ' put tbRotate at 3.
            Driver.Run(form, "mnuImageRotate270_Click", Nothing, EventArgs.Empty)
            Assert.Equal(3, form.tbRotate.Value)
            Assert.Equal(New Size(20, 40), form.picPicture.Image.Size)
            Assert.True(Red(form.picPicture.Image, 0, 0))
            Assert.Equal(New Size(size.Height, size.Width), form.picPicture.Size)
            ' Setting the track bar to 2 and firing its Scroll handler must bring back the box's
            ' first size, with red at (0,19).
            form.tbRotate.Value = 2
            Driver.Run(form, "tbRotate_Scroll", Nothing, EventArgs.Empty)
            Assert.True(Red(form.picPicture.Image, 0, 19))
            Assert.Equal(size, form.picPicture.Size)
            ' Three quarter turns from 2 must leave tbRotate at 0 and the picture at 40 by 20 with
            ' red at (39,0).
            For turn As Integer = 1 To 3
                Driver.Run(form, "mnuImageRotate90_Click", Nothing, EventArgs.Empty)
            Next
            Assert.Equal(0, form.tbRotate.Value)
            Assert.Equal(New Size(40, 20), form.picPicture.Image.Size)
            Assert.True(Red(form.picPicture.Image, 39, 0))
        End Using
    End Sub

    <Fact>
    Public Sub TheZoomListAndTheZoomMenuSizeThePicture()
        Using form As Form1 = Driver.Open()
            Driver.EnterPath(form, Driver.Sample("a.png"))
            ' a.png is 800 by 600, so 50% gives 400 by 300; one step in gives 60%, 480 by 360, and
            ' two steps out 40%, 320 by 240.
            form.cmbZoom.SelectedItem = "50%"
            Driver.Run(form, "cmbZoom_SelectionChangeCommitted", form.cmbZoom, EventArgs.Empty)
            Assert.Equal(New Size(400, 300), form.picPicture.Size)
            Driver.Run(form, "mnuImageZoomIngr_Click", Nothing, EventArgs.Empty)
            Assert.Equal("60%", form.cmbZoom.Text)
            Assert.Equal(New Size(480, 360), form.picPicture.Size)
            Driver.Run(form, "mnuImageZoomRid_Click", Nothing, EventArgs.Empty)
            Driver.Run(form, "mnuImageZoomRid_Click", Nothing, EventArgs.Empty)
            Assert.Equal(New Size(320, 240), form.picPicture.Size)
            ' A resize no longer fits the zoomed picture.
            form.Width += 50
            Assert.Equal(New Size(320, 240), form.picPicture.Size)
        End Using
    End Sub

    <Fact>
    Public Sub ZoomKeepsTheCentreAcceptsUpTo500PercentAndLeavesOtherViewsAlone()
        Using form As Form1 = Driver.Open()
            Driver.EnterPath(form, Driver.Sample("m.png"))
            ' The centre is taken before zooming; at 500% the box is 200 by 100 (40 by 20 times
            ' five) and its Left + 100, Top + 50 must land on that same point.
            Dim centre As New Point(form.picPicture.Left + form.picPicture.Width \ 2, form.picPicture.Top + form.picPicture.Height \ 2)
            form.cmbZoom.SelectedItem = "500%"
            Assert.Equal(500L, Driver.Run(form, "ZoomPreparateLong", ""))
            Driver.Run(form, "Zoom", 500L)
            Assert.Equal(New Size(200, 100), form.picPicture.Size)
            Assert.Equal(centre, New Point(form.picPicture.Left + 100, form.picPicture.Top + 50))
            ' With b.txt loaded the text view is up, and Zoom 10 must leave the picture box at 200
            ' by 100.
            Driver.EnterPath(form, Driver.Sample("b.txt"))
            Driver.Run(form, "Zoom", 10L)
            Assert.Equal(New Size(200, 100), form.picPicture.Size)
        End Using
    End Sub

    <Fact>
    Public Sub DraggingMovesThePictureWithTheHandCursorsUntilReleased()
        Using form As Form1 = Driver.Open()
            Driver.EnterPath(form, Driver.Sample("a.png"))
            Dim start As Point = form.picPicture.Location
            Dim open As Cursor = form.picPicture.Cursor
            ' Pressing at (10,10) must swap the cursor, and moving to (30,15) must shift the box
            ' by the mouse's travel, (20,5).
            Driver.Run(form, "picPicture_MouseDown", Nothing, New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
            Assert.NotSame(open, form.picPicture.Cursor)
            Driver.Run(form, "picPicture_MouseMove", Nothing, New MouseEventArgs(MouseButtons.Left, 0, 30, 15, 0))
            Assert.Equal(New Point(start.X + 20, start.Y + 5), form.picPicture.Location)
            Driver.Run(form, "picPicture_MouseUp", Nothing, New MouseEventArgs(MouseButtons.Left, 1, 30, 15, 0))
            ' After MouseUp a move to (60,60) with no button held must leave the box where it was.
            Driver.Run(form, "picPicture_MouseMove", Nothing, New MouseEventArgs(MouseButtons.None, 0, 60, 60, 0))
            Assert.Equal(New Point(start.X + 20, start.Y + 5), form.picPicture.Location)
        End Using
    End Sub
End Class
