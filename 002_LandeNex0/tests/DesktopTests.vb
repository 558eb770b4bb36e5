''' <summary>
''' Tests for the desktop form, each run on a new instance from OpenDesktop. They cover the
''' greeting, the clock labels, the start, sidebar, themes, web and taskbar panels, the window
''' sizes, and the buttons and menu items that open each app form. Clicks go through PerformClick.
''' Events that have no such method are fired through Raise. A Modal is created before each click
''' that opens a dialog and is stopped after it. Pictures come from a small temporary PNG, which the
''' tests that use it delete at their end.
''' </summary>
Public Class DesktopTests

    ' A new desktop, opened as the login opens it, so that no other test's panels or sizes carry over.
    Friend Shared Function OpenDesktop(Optional ByRef said As String = Nothing) As EltaTor_OS
        ' Setting the default instance to Nothing makes the next access create a new form.
        MyProject.Forms.EltaTor_OS = Nothing
        Dim d As EltaTor_OS = Nothing
        ' The text that LoginTests.Speech returns for the action is handed back through said.
        said = LoginTests.Speech(Sub()
                                     d = MyProject.Forms.EltaTor_OS
                                     d.Show()
                                 End Sub)
        Return d
    End Function

    Friend Shared Sub Wait(ms As Integer)
        Dim sw = Stopwatch.StartNew()
        ' DoEvents lets timers and queued messages run during the wait, and the short sleep keeps
        ' the loop from spinning.
        Do While sw.ElapsedMilliseconds < ms
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Shared Sub Raise(c As Control, name As String)
        ' Calls a protected On-method by name, such as OnDoubleClick or OnLeave, to fire events
        ' that PerformClick can't fire.
        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function TempPicture() As String
        ' The name is fixed, so each call overwrites the same file.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "desktop-test.png")
        ' The bitmap is disposed before the path is returned, so the file isn't held open.
        Using b As New Bitmap(4, 4)
            b.Save(path, Imaging.ImageFormat.Png)
        End Using
        Return path
    End Function

    <Fact>
    Public Sub OpenGreetsAndClockTicks()
        Dim said As String = Nothing
        Dim d = OpenDesktop(said)
        Assert.Contains("Welcome to Eltator OS 1.0", said)
        ' Waits a little over a second, so the date and time labels have been written at least
        ' once.
        Wait(1300)
        Assert.Equal(DateString, d.Label7.Text)
        Assert.Equal(DateString, d.Label12.Text)
        Assert.Equal(d.Label6.Text, d.Label11.Text)
        ' The shown time must lie within one second ahead of now and three seconds behind it.
        Assert.InRange((Date.Now - Date.Parse(d.Label6.Text)).TotalSeconds, -1, 3)
    End Sub

    <Fact>
    Public Sub StartPanelShowsAndHides()
        Dim d = OpenDesktop()
        d.Button20.PerformClick()
        Assert.True(d.Panel4.Visible)
        d.Button21.PerformClick()
        Assert.False(d.Panel4.Visible)
        d.Button20.PerformClick()
        ' A double-click on the start button hides the panel that the click before it opened.
        Raise(d.Button20, "OnDoubleClick")
        Assert.False(d.Panel4.Visible)
        d.Button20.PerformClick()
        ' Leaving the panel also hides it.
        Raise(d.Panel4, "OnLeave")
        Assert.False(d.Panel4.Visible)
    End Sub

    <Fact>
    Public Sub SidebarNamePictureMediaAndColour()
        Dim d = OpenDesktop()
        d.SidebarToolStripMenuItem.PerformClick()
        Assert.True(d.Panel3.Visible)
        d.TextBox1.Text = "Mine"
        d.Button16.PerformClick()
        Assert.Equal("Mine", d.Label8.Text)
        Dim pic = TempPicture()
        ' Here the Modal is given Modal.FileName with pic, and it stays active for both the
        ' picture and media buttons.
        Dim box As New Modal(Sub(f) Modal.FileName(f, pic))
        d.Button17.PerformClick()
        Assert.NotNull(d.PictureBox1.Image)
        d.Button19.PerformClick()
        Assert.Equal(pic, d.AxWindowsMediaPlayer1.URL)
        box.Stop()
        d.ColorDialog1.Color = Color.Red
        box = New Modal(Sub(f) Modal.Press(f, "OK"))
        d.Button22.PerformClick()
        box.Stop()
        Assert.Equal(Color.Red.ToArgb(), d.Panel3.BackColor.ToArgb())
        d.Button15.PerformClick()
        Assert.False(d.Panel3.Visible)
        ' The image is disposed first, so that if it still holds the file, the delete can go
        ' through.
        d.PictureBox1.Image.Dispose()
        IO.File.Delete(pic)
    End Sub

    <Fact>
    Public Sub ThemesRecolourTheSixSurfaces()
        Dim d = OpenDesktop()
        d.ThemesToolStripMenuItem.PerformClick()
        Assert.True(d.Panel1.Visible)
        ' The themes and colours pair up by index, so Button30 must give DodgerBlue, and so on.
        Dim themes = {d.Button30, d.Button31, d.Button32, d.Button33, d.Button34, d.Button35, d.Button36, d.Button37}
        Dim colours = {Color.DodgerBlue, Color.Green, Color.Red, Color.Pink, Color.Purple, Color.Black, Color.Yellow, Color.Orange}
        For i = 0 To 7
            themes(i).PerformClick()
            ' Each theme must set all six surfaces to the same colour.
            For Each c In {d.PictureBox2.BackColor, d.BackColor, d.Panel2.BackColor, d.Panel3.BackColor, d.Panel4.BackColor, d.MenuStrip1.BackColor}
                Assert.Equal(colours(i), c)
            Next
        Next
        d.Button38.PerformClick()
        Assert.False(d.Panel1.Visible)
    End Sub

    <Fact>
    Public Sub ChangeDesktopBackgroundFillsPictureBox2()
        Dim d = OpenDesktop()
        Dim pic = TempPicture()
        Dim box As New Modal(Sub(f) Modal.FileName(f, pic))
        d.ChangeDesktopBackgroundToolStripMenuItem1.PerformClick()
        box.Stop()
        Assert.Equal(New Size(4, 4), d.PictureBox2.Image.Size)
        d.PictureBox2.Image.Dispose()
        IO.File.Delete(pic)
    End Sub

    <Fact>
    Public Sub WebPanelOpensAndCloses()
        Dim d = OpenDesktop()
        d.Button20.PerformClick()
        d.Button41.PerformClick()
        Assert.True(d.Panel5.Visible)
        d.Button40.PerformClick()
        Assert.False(d.Panel5.Visible)
    End Sub

    <Fact>
    Public Sub TaskbarHidesAndComesBack()
        Dim d = OpenDesktop()
        d.Button42.PerformClick()
        Assert.False(d.Panel2.Visible)
        ' Tools is on the menu bar, so a user can bring the taskbar back.
        Assert.Same(d.MenuStrip1, d.ToolsToolStripMenuItem.Owner)
        d.ShowTaskbarToolStripMenuItem.PerformClick()
        Assert.True(d.Panel2.Visible)
        d.HideTaskbarToolStripMenuItem.PerformClick()
        Assert.False(d.Panel2.Visible)
    End Sub

    <Fact>
    Public Sub WindowSizes()
        Dim d = OpenDesktop()
        d.WindowToolStripMenuItem.PerformClick()
        Assert.Equal(New Size(1280, 1024), d.Size)
        d.ToolStripMenuItem2.PerformClick()
        Assert.Equal(New Size(1440, 900), d.Size)
    End Sub

    <Fact>
    Public Sub EveryAppButtonAndMenuOpensItsForm()
        Dim d = OpenDesktop()
        d.Button20.PerformClick()
        ' These menus must sit on the menu bar, so the user can reach them.
        For Each menu In {d.FileToolStripMenuItem, d.HelpToolStripMenuItem, d.AppsToolStripMenuItem}
            Assert.Same(d.MenuStrip1, menu.Owner)
        Next
        ' The array holds pairs: a control to click, then the name of the form it should open.
        Dim opens As Object() = {
            d.Button3, "Form2",
            d.NotePadToolStripMenuItem, "Form2",
            d.Button4, "Form1",
            d.InternetToolStripMenuItem, "Form1",
            d.Button2, "Calculator",
            d.CalculatorToolStripMenuItem, "Calculator",
            d.AboutEltaTorOSToolStripMenuItem, "AboutEltaTor_OS",
            d.Button5, "Media_Player",
            d.MediaPlayerToolStripMenuItem, "Media_Player",
            d.Button6, "Pic_Viewer",
            d.PicViewerToolStripMenuItem, "Pic_Viewer",
            d.Button7, "PaintForm",
            d.PaintToolStripMenuItem, "PaintForm",
            d.Button1, "EltaTor_Explorer",
            d.ExplorerToolStripMenuItem, "EltaTor_Explorer",
            d.Button10, "Black_Jack",
            d.BlackJackToolStripMenuItem, "Black_Jack",
            d.Button11, "Rock_Paper_Scissors",
            d.Button12, "Button_Game",
            d.ButtonGameToolStripMenuItem, "Button_Game",
            d.Button13, "Hangman",
            d.HangmanToolStripMenuItem, "Hangman",
            d.Button27, "Task_Manager",
            d.TaskManagerToolStripMenuItem, "Task_Manager",
            d.Button28, "Error_Gen",
            d.ErrorGen10EltaTorOSToolStripMenuItem, "Error_Gen",
            d.Button39, "The_Labyrinth__EltaTor_Co_",
            d.TheLabyrinthToolStripMenuItem, "The_Labyrinth__EltaTor_Co_",
            d.JDVDToolStripMenuItem, "J_DVD",
            d.SndRecToolStripMenuItem, "EltaTor_Sound_Recorder",
            d.EltaTorAntiVirusVbToolStripMenuItem, "EltaTor_AntiVirusVb",
            d.UpSideDownTextToolStripMenuItem, "Up_Side_Down_Text"}
        For i = 0 To opens.Length - 1 Step 2
            ' Left open by an earlier test, the form would pass without its Show: it is closed and dropped first.
            CallByName(MyProject.Forms, CStr(opens(i + 1)), CallType.Set, New Object() {Nothing})
            ' PerformClick is late-bound on an Object, so buttons and menu items both work here.
            opens(i).PerformClick()
            Dim shown = Application.OpenForms(CStr(opens(i + 1)))
            ' The form's name is the assertion message, so a failure names the form.
            Assert.True(shown IsNot Nothing AndAlso shown.Visible, opens(i + 1))
            shown.Hide()
        Next
    End Sub
End Class
