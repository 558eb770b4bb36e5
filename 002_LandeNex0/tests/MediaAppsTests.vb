''' <summary>
''' Opens each media app from the desktop menu, hands it a temporary file through its file dialog
''' and checks what the app's control then holds. Choose answers the dialog with Modal.FileName,
''' which waits a second, types the path in and presses the default button. The path field is set by
''' TempFile at the start of each test and read by Choose. Mouse calls protected mouse handlers by
''' reflection, so drawing needs no real pointer.
''' </summary>
Public Class MediaAppsTests

    Private path As String

    ' Runs act with path typed into the file dialog it opens.
    Private Sub Choose(act As Action)
        Dim box As New Modal(Sub(f) Modal.FileName(f, path))
        act()
        box.Stop()
    End Sub

    Private Sub Mouse(c As Control, name As String, x As Integer, y As Integer)
        ' name is a protected handler such as OnMouseDown; a left press with a click count of 1 is
        ' passed at (x, y).
        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    Private Sub TempFile(ext As String)
        path = IO.Path.Combine(IO.Path.GetTempPath(), "media7test" & ext)
        File.Delete(path)   ' one left by a failed run would make the save dialog ask to overwrite it
    End Sub

    <Fact>
    Public Sub MediaPlayerPlaysChosenFile()
        TempFile(".mp3")
        ' An empty file is enough, because only the URL given to the player is checked.
        File.WriteAllBytes(path, {})
        DesktopTests.OpenDesktop().MediaPlayerToolStripMenuItem.PerformClick()
        Dim f = MyProject.Forms.Media_Player
        Choose(Sub() f.Button1.PerformClick())
        ' The file is deleted before the assertion, so a failing check leaves nothing behind.
        File.Delete(path)
        Assert.Equal(path, f.AxWindowsMediaPlayer1.URL)
    End Sub

    <Fact>
    Public Sub PicViewerShowsChosenPicture()
        TempFile(".png")
        ' A 4 by 4 picture with one red pixel tells the loaded picture apart from a blank one.
        Using b As New Bitmap(4, 4)
            b.SetPixel(1, 1, Color.Red)
            b.Save(path)
        End Using
        DesktopTests.OpenDesktop().PicViewerToolStripMenuItem.PerformClick()
        Dim f = MyProject.Forms.Pic_Viewer
        Choose(Sub() f.Button1.PerformClick())
        File.Delete(path)
        Assert.Equal(Color.Red.ToArgb(), CType(f.PictureBox1.Image, Bitmap).GetPixel(1, 1).ToArgb())
    End Sub

    <Fact>
    Public Sub PaintDrawsClearsAndSaves()
        TempFile(".png")
        DesktopTests.OpenDesktop().PaintToolStripMenuItem.PerformClick()
        Dim f = MyProject.Forms.PaintForm
        ' A press at (10, 20) and a move to (60, 20) draw a horizontal stroke; (35, 20) lies on
        ' it, so it must be black.
        Mouse(f.PictureBox1, "OnMouseDown", 10, 20)
        Mouse(f.PictureBox1, "OnMouseMove", 60, 20)
        Assert.Equal(Color.Black.ToArgb(), CType(f.PictureBox1.Image, Bitmap).GetPixel(35, 20).ToArgb())
        Choose(Sub() f.Button3.PerformClick())
        ' The bytes are read into memory first, so the Bitmap holds no handle on the file that is
        ' deleted next.
        Dim saved As New Bitmap(New MemoryStream(File.ReadAllBytes(path)))
        File.Delete(path)
        Assert.Equal(Color.Black.ToArgb(), saved.GetPixel(35, 20).ToArgb())
        ' (35, 40) lies 20 pixels below the stroke, so the saved background there must be white.
        Assert.Equal(Color.White.ToArgb(), saved.GetPixel(35, 40).ToArgb())
        ' Button2 clears the canvas back to white.
        f.Button2.PerformClick()
        Assert.Equal(Color.White.ToArgb(), CType(f.PictureBox1.Image, Bitmap).GetPixel(35, 20).ToArgb())
    End Sub

    <Fact>
    Public Sub FlashPlayerLoadsChosenMovie()
        TempFile(".swf")
        File.WriteAllBytes(path, {})
        DesktopTests.OpenDesktop().JDVDToolStripMenuItem.PerformClick()
        Dim f = MyProject.Forms.J_DVD
        Choose(Sub() f.Button1.PerformClick())
        File.Delete(path)
        Assert.Equal(path, f.AxShockwaveFlash1.Movie)
    End Sub

    <Fact>
    Public Sub RecordingIsSavedAsWav()
        TempFile(".wav")
        DesktopTests.OpenDesktop().SndRecToolStripMenuItem.PerformClick()
        Dim f = MyProject.Forms.EltaTor_Sound_Recorder
        f.Button1.PerformClick()
        ' Half a second between Record (Button1) and Stop (Button2) fixes the recording's length.
        Threading.Thread.Sleep(500)
        f.Button2.PerformClick()
        Choose(Sub() f.Button3.PerformClick())
        Dim wav = File.ReadAllBytes(path)
        File.Delete(path)
        Assert.Equal("RIFF", Text.Encoding.ASCII.GetString(wav, 0, 4))
        ' Bytes 28 to 31 of a WAV header hold the bytes per second; the data after the 44-byte
        ' header divided by them gives the length, e.g. 22050 bytes at 44100 per second is 0.5 s.
        Dim perSecond = BitConverter.ToInt32(wav, 28)
        Assert.InRange((wav.Length - 44) / perSecond, 0.5, 1.5)
    End Sub
End Class
