''' <summary>
''' Drives the Hangman and Labyrinth forms through their controls as a user would, opening each from
''' the desktop's menu, and checks their labels, drawn pixels and the texts of the message boxes
''' they raise. Each action that may open a box runs between creating a Modal and calling its Stop:
''' the Modal closes every new modal form and records its text. The Hangman tests read the secret
''' word from Label2 and derive hits and misses from it, so they hold for whatever word the game
''' picks. Protected handlers such as OnKeyDown, OnMouseMove and OnMouseHover are reached by
''' reflection on Control.
''' </summary>
Public Class HangmanAndLabyrinthTests

    Private Function OpenHangman() As Hangman
        ' Clearing the default instance first makes the menu click build a new Hangman form, so
        ' each test starts a fresh game instead of reusing one left by an earlier test.
        MyProject.Forms.Hangman = Nothing
        Dim d = DesktopTests.OpenDesktop()
        d.HangmanToolStripMenuItem.PerformClick()
        Return MyProject.Forms.Hangman
    End Function

    ''' <summary>
    ''' Selects letter and presses Guess; the Modal made before the click closes any box the guess
    ''' raises, and the returned list is empty when none opened.
    ''' </summary>
    Private Function Guess(h As Hangman, letter As String) As List(Of String)
        h.lstLetters.SelectedItem = letter
        Dim box As New Modal()
        h.btnGuess.PerformClick()
        box.Stop()
        Return box.Texts
    End Function

    <Fact>
    Public Sub NewGamePicksALongEnoughWordAndDrawsTheGallows()
        Dim h = OpenHangman()
        ' A minimum of 9 is set before Button1 starts a game, so the word must be at least that
        ' long, masked by one dash per letter, with all 26 letters offered and no misses counted.
        h.NumericUpDown1.Value = 9
        h.Button1.PerformClick()
        Dim word = h.Label2.Text
        Assert.True(word.Length >= 9)
        Assert.Equal(New String("-"c, word.Length), h.lblGuess.Text)
        Assert.Equal(26, h.lstLetters.Items.Count)
        Assert.Equal("0", h.lblChances.Text)
        ' The gallows' post is drawn.
        Dim img = DirectCast(h.PictureBox1.Image, Bitmap)
        ' The post is sampled at a fifth of the width and half the height, e.g. (40, 75) in a 200
        ' by 150 picture.
        Assert.Equal(Color.Black.ToArgb(), img.GetPixel(img.Width \ 5, img.Height \ 2).ToArgb())
    End Sub

    <Fact>
    Public Sub GuessesFillPlacesCountMissesAndWin()
        Dim h = OpenHangman()
        Dim word = h.Label2.Text
        ' The first letter absent from the word, compared in lower case, is a sure miss; for
        ' "banana" it would be C.
        Dim miss = "ABCDEFGHIJKLMNOPQRSTUVWXYZ".First(Function(c) Not word.Contains(Char.ToLower(c))).ToString()
        ' The head's leftmost point, blank before the first miss and drawn after it.
        Dim w = h.PictureBox1.Image.Width, ht = h.PictureBox1.Image.Height
        ' Example: with w = 300 and ht = 200 this is (180 - 20, 40 + 20) = (160, 60).
        Dim head As New Point(w * 3 \ 5 - ht \ 10, ht \ 5 + ht \ 10)
        Assert.NotEqual(Color.Black.ToArgb(), DirectCast(h.PictureBox1.Image, Bitmap).GetPixel(head.X, head.Y).ToArgb())
        Assert.Empty(Guess(h, miss))
        Assert.Equal("1", h.lblChances.Text)
        Assert.Equal(Color.Black.ToArgb(), DirectCast(h.PictureBox1.Image, Bitmap).GetPixel(head.X, head.Y).ToArgb())
        Dim first = word(0).ToString().ToUpper()
        Guess(h, first)
        Assert.Equal(first, h.lblGuess.Text.Substring(0, 1))
        Dim won As List(Of String) = Nothing
        ' Distinct keeps the order of first appearance, so Skip(1) leaves every other letter once;
        ' only the last guess completes the word and shows "You Win!", after which the miss count
        ' reads 0 again.
        For Each c In word.ToUpper().Distinct().Skip(1)
            won = Guess(h, c.ToString())
        Next
        Assert.Equal({"You Win!"}, won)
        Assert.Equal("0", h.lblChances.Text)
    End Sub

    <Fact>
    Public Sub SixthMissLosesAndNoLetterAsksForOne()
        Dim h = OpenHangman()
        Dim word = h.Label2.Text
        ' Six different letters missing from the word; for "banana" they would be C, D, E, F, G
        ' and H.
        Dim misses = "ABCDEFGHIJKLMNOPQRSTUVWXYZ".Where(Function(c) Not word.Contains(Char.ToLower(c))).Take(6).ToList()
        Dim lost As List(Of String) = Nothing
        For Each c In misses
            lost = Guess(h, c.ToString())
        Next
        ' Only the sixth miss opens a box, and it names the word in upper case.
        Assert.Equal({"You Lose! The Word Was: " & word.ToUpper()}, lost)
        Assert.False(h.btnGuess.Enabled)
        ' Enter in the letter list guesses no more once the game is lost.
        h.lstLetters.SelectedIndex = 0
        Dim enter As New Modal()
        ' OnKeyDown is protected, so it is invoked by reflection to press Enter in the list
        ' without a real key event.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(h.lstLetters, {New KeyEventArgs(Keys.Enter)})
        enter.Stop()
        Assert.Empty(enter.Texts)
        Assert.Equal("6", h.lblChances.Text)
        ' 26 letters less the six guessed leave 21, so each guessed letter is taken off the list.
        Assert.Equal(21, h.lstLetters.Items.Count)
        ' Guess is enabled again with nothing selected, to reach the box that asks for a letter.
        h.btnGuess.Enabled = True
        h.lstLetters.SelectedIndex = -1
        Dim box As New Modal()
        h.btnGuess.PerformClick()
        box.Stop()
        Assert.Equal({"Select A Letter!"}, box.Texts)
    End Sub

    <Fact>
    Public Sub GiveUpShowsTheWordAndStartsAnew()
        Dim h = OpenHangman()
        Dim word = h.Label2.Text
        ' One miss is made first, so giving up with Button2 must both name the word and set the
        ' miss count back to 0.
        Guess(h, "ABCDEFGHIJKLMNOPQRSTUVWXYZ".First(Function(c) Not word.Contains(Char.ToLower(c))).ToString())
        Dim box As New Modal()
        h.Button2.PerformClick()
        box.Stop()
        Assert.Equal({"You Lose! The Word Was: " & word.ToUpper()}, box.Texts)
        Assert.Equal("0", h.lblChances.Text)
    End Sub

    ' The pointer is put on p in c, and c is told that it moved there, as the pointer's moves tell it.
    Private Sub MoveTo(c As Control, p As Point)
        ' The pointer itself is moved because, when the container's hover timer fires, it
        ' hit-tests Cursor.Position, not the coordinates of this event.
        Cursor.Position = c.PointToScreen(p)
        GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.None, 0, p.X, p.Y, 0)})
    End Sub

    <Fact>
    Public Sub LabyrinthWallsDisableFinishStartEnablesItAndFinishWins()
        Dim d = DesktopTests.OpenDesktop()
        d.TheLabyrinthToolStripMenuItem.PerformClick()
        Dim m = MyProject.Forms.The_Labyrinth__EltaTor_Co_
        m.Location = Point.Empty
        m.Activate()
        ' Button2 starts the run and must hide itself.
        m.Button2.PerformClick()
        Assert.False(m.Button2.Visible)
        ' The walls are scaled with the form: the Start label stays in the corridor between LineShape1 and LineShape2.
        Assert.InRange(m.Label1.Top, m.LineShape1.Y1, m.LineShape2.Y1 - m.Label1.Height)
        ' The container's hover timer runs for the system hover time, so waiting 300 ms longer
        ' lets it fire after each move.
        Dim rest = SystemInformation.MouseHoverTime + 300
        ' Halfway between the two lines touches no wall, so Finish (Button1) stays enabled; e.g.
        ' lines at y 100 and 160 give y = 130.
        MoveTo(m.ShapeContainer1, New Point(80, (m.LineShape1.Y1 + m.LineShape2.Y1) \ 2))
        DesktopTests.Wait(rest)
        Assert.True(m.Button1.Enabled)
        ' A point on LineShape1's row is within the 3 pixels HitTest allows, so the wall's hover
        ' disables Finish.
        MoveTo(m.ShapeContainer1, New Point(80, m.LineShape1.Y1))
        DesktopTests.Wait(rest)
        Assert.False(m.Button1.Enabled)
        ' Mono's own hover on a label is not waited for: the pointer is put there and the label told that it rests.
        Cursor.Position = m.Label1.PointToScreen(New Point(10, 6))
        GetType(Control).GetMethod("OnMouseHover", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m.Label1, {EventArgs.Empty})
        Assert.True(m.Button1.Enabled)
        Dim box As New Modal()
        ' Finish must show "YOU WON!" and hide the form.
        m.Button1.PerformClick()
        box.Stop()
        Assert.Equal({"YOU WON!"}, box.Texts)
        Assert.False(m.Visible)
    End Sub
End Class
