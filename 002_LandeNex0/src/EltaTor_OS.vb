''' <summary>
''' Works as a simulated desktop shell: on load it speaks a greeting through the SAPI COM voice,
''' starts Timer1 to keep the clock labels current, and plays a startup sound resource. Buttons and
''' menu items open other forms through their project default instances, so a button and a menu item
''' that name the same form both show one shared window. Panels 1 to 5 act as overlays toggled with
''' Show, Hide and BringToFront, and Panel2 raises itself whenever it repaints. OpenFileDialog1 and
''' ColorDialog1 are shared by several handlers, so settings left by one handler carry into the
''' next. The eight theme buttons each recolour the same six controls.
''' </summary>
Public Class EltaTor_OS
    Private Sub EltaTor_OS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Declaring s as Object makes the Speak call late-bound, so it is resolved at run time
        ' against the COM object and needs Option Strict Off.
        Dim s As Object
        s = CreateObject("SAPI.Spvoice")
        ' With default flags SpVoice.Speak is synchronous, so Load does not return until the whole
        ' greeting has been spoken.
        s.Speak("Welcome to Eltator OS 1.0")

        ' Timer1_Tick is the only code that fills the clock and date labels, so they show their
        ' designer text until the first tick after this line.
        Timer1.Enabled = True
        ' Background mode returns at once; My.Computer.Audio plays one sound at a time, so a later
        ' Play call such as the shutdown sound replaces this one.
        My.Computer.Audio.Play(My.Resources.Windows_XP_Startup, AudioPlayMode.Background)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button2.Visible = True
        Button4.Visible = True
        Button3.Visible = True

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Form2 is the default instance, shared with NotePadToolStripMenuItem, so both open the
        ' same window rather than a second copy.
        Form2.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The same Form1 default instance is opened by InternetToolStripMenuItem.
        Form1.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Calculator is also opened by CalculatorToolStripMenuItem; both show one default
        ' instance.
        Calculator.Show()
    End Sub

    Private Sub ShutDownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutDownToolStripMenuItem.Click
        ' End stops the process at once, so other open forms get no FormClosing or Dispose calls;
        ' Button9 runs the same two steps.
        My.Computer.Audio.Play(My.Resources.Windows_XP_Shutdown, AudioPlayMode.Background)
        End
    End Sub

    Private Sub AboutEltaTorOSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutEltaTorOSToolStripMenuItem.Click
        AboutEltaTor_OS.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Media_Player.Show()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Pic_Viewer.Show()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        PaintForm.Show()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form1.Show()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        EltaTor_Explorer.Show()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Same shutdown sequence as ShutDownToolStripMenuItem: start the sound in the background,
        ' then end the application.
        My.Computer.Audio.Play(My.Resources.Windows_XP_Shutdown, AudioPlayMode.Background)
        End
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Black_Jack is shared with BlackJackToolStripMenuItem.
        Black_Jack.Show()
    End Sub

    Private Sub NotePadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotePadToolStripMenuItem.Click
        Form2.Show()
    End Sub

    Private Sub InternetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InternetToolStripMenuItem.Click
        Form1.Show()
    End Sub

    Private Sub CalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculatorToolStripMenuItem.Click
        Calculator.Show()
    End Sub

    Private Sub MediaPlayerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediaPlayerToolStripMenuItem.Click
        Media_Player.Show()
    End Sub

    Private Sub PicViewerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicViewerToolStripMenuItem.Click
        Pic_Viewer.Show()
    End Sub

    Private Sub ErrorMakerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form1.Show()
    End Sub

    Private Sub ExplorerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExplorerToolStripMenuItem.Click
        EltaTor_Explorer.Show()
    End Sub

    Private Sub BlackJackToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlackJackToolStripMenuItem.Click
        Black_Jack.Show()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Rock_Paper_Scissors.Show()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Button_Game.Show()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Hangman.Show()
    End Sub

    Private Sub ButtonGameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGameToolStripMenuItem.Click
        Button_Game.Show()

    End Sub

    Private Sub HangmanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HangmanToolStripMenuItem.Click
        Hangman.Show()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' TimeOfDay has no date part, so its string conversion shows only the time in the current
        ' culture's format; DateString always uses the MM-dd-yyyy pattern whatever the culture.
        Label6.Text = TimeOfDay
        Label7.Text = DateString
        ' Label11 and Label12 get the same values as Label6 and Label7, so the two clocks always
        ' match after each tick.
        Label11.Text = TimeOfDay
        Label12.Text = DateString

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Show alone would leave Panel3 under any sibling that overlaps it; BringToFront moves it
        ' to the top of its parent's z-order. SidebarToolStripMenuItem_Click_1 does the same two
        ' steps.
        Panel3.Show()
        Panel3.BringToFront()

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SidebarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Panel3.Show()
        Panel3.BringToFront()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' Hide keeps Panel3 and its contents as they are, so showing it again restores the same
        ' text, picture and colour.
        Panel3.Hide()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' Copies the text once per click; later edits in TextBox1 reach Label8 only on the next
        ' click.
        Label8.Text = TextBox1.Text
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorDialog1.ShowDialog()
        BackColor = ColorDialog1.Color

    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' OpenFileDialog1 is shared with the picture browsers, so the Title, Filter and FileName
        ' they set carry over here. On cancel the player keeps what it had.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Assigning URL makes the player load the chosen file in place of the current one.
            AxWindowsMediaPlayer1.URL = OpenFileDialog1.FileName
        End If

    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Try
            OpenFileDialog1.Title = "Open Picture"
            ' ".jpg" becomes the initial file name in the dialog; the filter's display text is
            ' "All Files " with pattern *.*, so every file is listed.
            OpenFileDialog1.FileName = ".jpg"
            OpenFileDialog1.Filter = "All Files |*.*"
            ' The dialog result is not checked: whatever FileName holds afterwards is loaded, and
            ' if FromFile throws, for example on a non-image file, the empty Catch drops it and
            ' PictureBox1 keeps its current picture.
            OpenFileDialog1.ShowDialog()
            ' Image.FromFile keeps the file open for as long as the Image lives, so the chosen
            ' file stays locked while it is shown. The picture it replaces is disposed.
            Dim old As Image = PictureBox1.Image
            PictureBox1.Image = Image.FromFile(OpenFileDialog1.FileName)
            ' Disposing only after the new image is assigned means a failed FromFile never leaves
            ' the box pointing at a disposed image.
            If old IsNot Nothing Then old.Dispose()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Panel4.BringToFront()
        Panel4.Show()
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' Panel4 can also be hidden by Panel4_Leave, when focus moves off it.
        Panel4.Hide()
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorDialog1.ShowDialog()
        BackColor = ColorDialog1.Color

    End Sub

    Private Sub Button24_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Try
            OpenFileDialog1.Title = "Open Picture"
            OpenFileDialog1.FileName = ".jpg"
            OpenFileDialog1.Filter = "All Files |*.*"
            OpenFileDialog1.ShowDialog()
            ' Same load-and-swap steps as Button17, but the target is PictureBox2, the picture the
            ' menu's background item and the theme buttons also change.
            Dim old As Image = PictureBox2.Image
            PictureBox2.Image = Image.FromFile(OpenFileDialog1.FileName)
            If old IsNot Nothing Then old.Dispose()
        Catch ex As Exception
        End Try


    End Sub

    Private Sub Panel5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub PaintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaintToolStripMenuItem.Click
        PaintForm.Show()
    End Sub

    Private Sub ChangeDesktopBackgroundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            OpenFileDialog1.Title = "Open Picture"
            OpenFileDialog1.FileName = ".jpg"
            OpenFileDialog1.Filter = "All Files |*.*"
            OpenFileDialog1.ShowDialog()
            PictureBox2.Image = Image.FromFile(OpenFileDialog1.FileName)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

    End Sub


    Private Sub Panel4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel4.DoubleClick

    End Sub

    Private Sub Panel4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel4.Leave
        ' Leave fires when focus moves from a control inside Panel4 to one outside it, so the
        ' panel closes itself once the user focuses anything else on the form.
        Panel4.Hide()

    End Sub

    Private Sub Panel4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint

    End Sub

    Private Sub Button20_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Panel4.Show()
        ' Shown here and raised above its siblings; Button21 and Panel4_Leave are the handlers
        ' that hide it again.
        Panel4.BringToFront()

    End Sub

    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' On cancel the sidebar keeps its colour.
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            ' Only the sidebar is recoloured, unlike the theme buttons, which set six controls at
            ' once.
            Panel3.BackColor = ColorDialog1.Color
        End If

    End Sub

    Private Sub Panel2_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles Panel2.Invalidated

    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        ' Each repaint lifts Panel2 above its siblings, so a panel raised earlier with
        ' BringToFront drops beneath Panel2 wherever they overlap once Panel2 next paints.
        Panel2.BringToFront()
    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

    Private Sub Button8_Click_2(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        ' GoBack returns False and leaves the page unchanged when there is no earlier history
        ' entry; the result is not used here.
        WebBrowser1.GoBack()
    End Sub

    Private Sub Button18_Click_1(sender As System.Object, e As System.EventArgs) Handles Button18.Click
        ' Like GoBack, GoForward does nothing when no later history entry exists.
        WebBrowser1.GoForward()
    End Sub

    Private Sub Button25_Click_1(sender As System.Object, e As System.EventArgs) Handles Button25.Click
        ' Reloads the page already loaded in WebBrowser1; TextBox2 is not read.
        WebBrowser1.Refresh()
    End Sub

    Private Sub Button23_Click(sender As System.Object, e As System.EventArgs) Handles Button23.Click
        ' Cancels any pending navigation or download; a page already loaded stays shown.
        WebBrowser1.Stop()
    End Sub

    Private Sub Button26_Click(sender As System.Object, e As System.EventArgs) Handles Button26.Click
        ' The address goes to Navigate exactly as typed in TextBox2; nothing is trimmed or checked
        ' first.
        WebBrowser1.Navigate(TextBox2.Text)
    End Sub

    Private Sub Button27_Click(sender As System.Object, e As System.EventArgs) Handles Button27.Click
        ' Task_Manager is shared with TaskManagerToolStripMenuItem.
        Task_Manager.Show()
    End Sub

    Private Sub TaskManagerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TaskManagerToolStripMenuItem.Click
        Task_Manager.Show()
    End Sub

    Private Sub ErrorGen10EltaTorOSToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ErrorGen10EltaTorOSToolStripMenuItem.Click
        ' Error_Gen is shared with Button28.
        Error_Gen.Show()
    End Sub

    Private Sub Button28_Click(sender As System.Object, e As System.EventArgs) Handles Button28.Click
        Error_Gen.Show()
    End Sub

    Private Sub Panel1_Paint_1(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Button29_Click(sender As System.Object, e As System.EventArgs) Handles Button29.Click
        ' Panel1 holds the theme controls; ThemesToolStripMenuItem opens it the same way and
        ' Button38 hides it.
        Panel1.Show()
        Panel1.BringToFront()
    End Sub

    Private Sub Button30_Click(sender As System.Object, e As System.EventArgs) Handles Button30.Click
        ' Every theme button from Button30 to Button37 sets the same six controls, so adding a
        ' control to theming means editing all eight. Child controls with no BackColor of their
        ' own take the form's colour as well.
        Me.PictureBox2.BackColor = Color.DodgerBlue
        ' Setting the form's BackColor also recolours any child control that still inherits its
        ' colour from the form.
        Me.BackColor = Color.DodgerBlue
        Panel2.BackColor = Color.DodgerBlue
        Panel3.BackColor = Color.DodgerBlue
        Panel4.BackColor = Color.DodgerBlue
        MenuStrip1.BackColor = Color.DodgerBlue
    End Sub

    Private Sub Button31_Click(sender As System.Object, e As System.EventArgs) Handles Button31.Click
        Me.PictureBox2.BackColor = Color.Green
        Me.BackColor = Color.Green
        Panel2.BackColor = Color.Green
        Panel3.BackColor = Color.Green
        Panel4.BackColor = Color.Green
        MenuStrip1.BackColor = Color.Green
    End Sub

    Private Sub Button32_Click(sender As System.Object, e As System.EventArgs) Handles Button32.Click
        Me.PictureBox2.BackColor = Color.Red
        Me.BackColor = Color.Red
        Panel2.BackColor = Color.Red
        Panel3.BackColor = Color.Red
        ' Here MenuStrip1 is set before Panel4; the assignments are independent, so the end state
        ' matches the other theme buttons.
        MenuStrip1.BackColor = Color.Red
        Panel4.BackColor = Color.Red
    End Sub

    Private Sub Button33_Click(sender As System.Object, e As System.EventArgs) Handles Button33.Click
        Me.PictureBox2.BackColor = Color.Pink
        Me.BackColor = Color.Pink
        Panel2.BackColor = Color.Pink
        Panel3.BackColor = Color.Pink
        Panel4.BackColor = Color.Pink
        MenuStrip1.BackColor = Color.Pink
    End Sub

    Private Sub Button34_Click(sender As System.Object, e As System.EventArgs) Handles Button34.Click
        Me.PictureBox2.BackColor = Color.Purple
        Me.BackColor = Color.Purple
        Panel2.BackColor = Color.Purple
        Panel3.BackColor = Color.Purple
        Panel4.BackColor = Color.Purple
        MenuStrip1.BackColor = Color.Purple
    End Sub

    Private Sub Button35_Click(sender As System.Object, e As System.EventArgs) Handles Button35.Click
        Me.PictureBox2.BackColor = Color.Black
        Me.BackColor = Color.Black
        Panel2.BackColor = Color.Black
        Panel3.BackColor = Color.Black
        Panel4.BackColor = Color.Black
        MenuStrip1.BackColor = Color.Black
    End Sub

    Private Sub Button36_Click(sender As System.Object, e As System.EventArgs) Handles Button36.Click
        Me.PictureBox2.BackColor = Color.Yellow
        Me.BackColor = Color.Yellow
        Panel2.BackColor = Color.Yellow
        Panel3.BackColor = Color.Yellow
        Panel4.BackColor = Color.Yellow
        MenuStrip1.BackColor = Color.Yellow
    End Sub

    Private Sub Button37_Click(sender As System.Object, e As System.EventArgs) Handles Button37.Click
        Me.PictureBox2.BackColor = Color.Orange
        Me.BackColor = Color.Orange
        Panel2.BackColor = Color.Orange
        Panel3.BackColor = Color.Orange
        MenuStrip1.BackColor = Color.Orange
        Panel4.BackColor = Color.Orange
    End Sub

    Private Sub Button38_Click(sender As System.Object, e As System.EventArgs) Handles Button38.Click
        ' Hides the theme panel; colours already applied stay in effect.
        Panel1.Hide()
    End Sub

    Private Sub ChangeYourThemeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Panel1.Show()

    End Sub

    Private Sub TheLabyrinthToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TheLabyrinthToolStripMenuItem.Click
        ' The same default instance is opened by Button39.
        The_Labyrinth__EltaTor_Co_.Show()
    End Sub

    Private Sub Button39_Click(sender As System.Object, e As System.EventArgs) Handles Button39.Click
        The_Labyrinth__EltaTor_Co_.Show()
    End Sub

    Private Sub Button40_Click(sender As System.Object, e As System.EventArgs) Handles Button40.Click
        Panel5.Hide()
    End Sub

    Private Sub Button41_Click(sender As System.Object, e As System.EventArgs) Handles Button41.Click
        ' Raising Panel5 before showing it gives the same z-order as Show then BringToFront, since
        ' BringToFront reorders a hidden control too.
        Panel5.BringToFront()
        Panel5.Show()
    End Sub

    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub ShowTaskbarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowTaskbarToolStripMenuItem.Click
        ' Show then BringToFront puts the taskbar panel back on top; Panel2_Paint also raises it
        ' on every repaint.
        Panel2.Show()
        Panel2.BringToFront()
    End Sub

    Private Sub HideTaskbarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HideTaskbarToolStripMenuItem.Click
        ' Hides the taskbar panel; Button42 does the same, and ShowTaskbarToolStripMenuItem brings
        ' it back.
        Panel2.Hide()
    End Sub

    Private Sub Button42_Click(sender As System.Object, e As System.EventArgs) Handles Button42.Click
        Panel2.Hide()

    End Sub

    Private Sub ChangeDesktopBackgroundToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ChangeDesktopBackgroundToolStripMenuItem1.Click
        Try
            OpenFileDialog1.Title = "Open Picture"
            ' Sets the shared dialog's title, name and filter again, since the previous handler to
            ' use OpenFileDialog1 may have left other values.
            OpenFileDialog1.FileName = ".jpg"
            OpenFileDialog1.Filter = "All Files |*.*"
            OpenFileDialog1.ShowDialog()
            ' Holds the old background so it is disposed only after the new picture is in place,
            ' as in Button24_Click_1.
            Dim old As Image = PictureBox2.Image
            PictureBox2.Image = Image.FromFile(OpenFileDialog1.FileName)
            If old IsNot Nothing Then old.Dispose()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ThemesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ThemesToolStripMenuItem.Click
        ' Same as Button29: Panel1 is shown and raised above its siblings.
        Panel1.Show()
        Panel1.BringToFront()

    End Sub

    Private Sub SidebarToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles SidebarToolStripMenuItem.Click
        Panel3.Show()
        Panel3.BringToFront()

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)

    End Sub

    Private Sub TextToSpeechToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TextToSpeechToolStripMenuItem.Click
        ' Form3 is shown first; because Speak blocks until the phrase ends, the UI thread stays
        ' busy while the greeting plays.
        Form3.Show()
        Dim s As Object
        ' A new SpVoice COM object is created on every click instead of reusing one from Load.
        s = CreateObject("SAPI.Spvoice")
        s.Speak("Welcome To Text To Speech")

    End Sub

    Private Sub ScreenRecorderCapturerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Panel4_PreviewKeyDown(sender As System.Object, e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel4.PreviewKeyDown

    End Sub

    Private Sub Button20_DoubleClick(sender As Object, e As System.EventArgs) Handles Button20.DoubleClick
        Panel4.Hide()

    End Sub

    Private Sub JDVDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles JDVDToolStripMenuItem.Click
        ' J_DVD, EltaTor_Sound_Recorder, EltaTor_AntiVirusVb and Up_Side_Down_Text are each opened
        ' only from their menu items, with no matching button.
        J_DVD.Show()
    End Sub

    Private Sub SndRecToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SndRecToolStripMenuItem.Click
        EltaTor_Sound_Recorder.Show()

    End Sub

    Private Sub EltaTorAntiVirusVbToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EltaTorAntiVirusVbToolStripMenuItem.Click
        EltaTor_AntiVirusVb.Show()
    End Sub

    Private Sub AppsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AppsToolStripMenuItem.Click

    End Sub

    Private Sub WebBrowser1_DocumentCompleted_1(sender As Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

    Private Sub UpSideDownTextToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UpSideDownTextToolStripMenuItem.Click
        Up_Side_Down_Text.Show()

    End Sub

    Private Sub FullScreenToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub WindowToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles WindowToolStripMenuItem.Click
        ' Only the size changes to 1280 by 1024; Location stays put, so on a smaller screen part
        ' of the form may lie off-screen.
        Me.Width = 1280
        Me.Height = 1024

    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Gives a wide 1440 by 900 layout; as with WindowToolStripMenuItem, the position is not
        ' moved.
        Me.Width = 1440
        Me.Height = 900
    End Sub

    Private Sub RebootToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RebootToolStripMenuItem.Click
        ' Refresh only repaints the form and its child controls at once; panels, colours, pictures
        ' and the browser page keep their state, and Panel2 rises to the front again as it paints.
        Me.Refresh()
    End Sub
End Class
