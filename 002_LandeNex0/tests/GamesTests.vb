''' <summary>
''' Tests for the games. Black_Jack is set up through Dealt with known hands and a known deck.
''' Rock_Paper_Scissors is checked against its full outcome table. Button_Game is played with a
''' sped-up timer. Message boxes are caught by a Modal, and its Texts are then checked.
''' </summary>
Public Class GamesTests

    ' The desktop with its games panel opened (Button20).
    Private Function Desktop() As EltaTor_OS
        Dim d = DesktopTests.OpenDesktop()
        ' Button20 opens the desktop's panel of game and app buttons.
        d.Button20.PerformClick()
        Return d
    End Function

    Private Function Dealt(player As String(), dealer As String(), deck As String()) As Black_Jack
        Dim f = MyProject.Forms.Black_Jack
        f.Show()
        ' A real deal comes first, so that hit and stand are turned on. The labels still show that
        ' random deal until the next showHands.
        f.Button1.PerformClick()
        f.player = player.ToList() : f.dealer = dealer.ToList() : f.deck = deck.ToList()
        Return f
    End Function

    <Fact>
    Public Sub BlackJackDeals()
        Desktop().BlackJackToolStripMenuItem.PerformClick()
        Dim f = MyProject.Forms.Black_Jack
        f.Button1.PerformClick()
        ' 52 cards less the 4 dealt leaves 48.
        Assert.Equal(48, f.deck.Count)
        Assert.Equal(2, f.Label5.Text.Split(" "c).Length)
        Assert.Equal(CStr(f.total(f.player)), f.Label6.Text)
        Assert.EndsWith(" ??", f.Label2.Text)
    End Sub

    <Fact>
    Public Sub BlackJackTotals()
        Dim f = MyProject.Forms.Black_Jack
        ' A and K make 21. A, A, 9 drops one ace to make 21. A, K, 5 drops the ace to make 16. Q,
        ' J, 2 has no ace and stays at 22.
        Assert.Equal(21, f.total({"A♠", "K♥"}.ToList()))
        Assert.Equal(21, f.total({"A♠", "A♥", "9♣"}.ToList()))
        Assert.Equal(16, f.total({"A♠", "K♥", "5♦"}.ToList()))
        Assert.Equal(22, f.total({"Q♠", "J♥", "2♣"}.ToList()))
        Assert.Equal(15, f.total({"7♠", "8♥"}.ToList()))
    End Sub

    <Fact>
    Public Sub DealerDrawsTo17AndEqualIsPush()
        ' The dealer has 16 and draws A♠, which gives 27 and then 17. The dealer stops there and
        ' leaves 5♥, and 17 against 17 is a push.
        Dim f = Dealt({"10♠", "7♥"}, {"10♣", "6♦"}, {"A♠", "5♥"})
        Dim box As New Modal()
        f.Button3.PerformClick()
        box.Stop()
        Assert.Equal("10♣ 6♦ A♠", f.Label2.Text)
        Assert.Equal("17", f.Label3.Text)
        Assert.Equal({"Push!"}, box.Texts)
    End Sub

    <Fact>
    Public Sub HitOver21Busts()
        ' Hitting K♦ onto 16 gives 26, which is a bust.
        Dim f = Dealt({"10♠", "6♥"}, {"10♣", "9♦"}, {"K♦"})
        Dim box As New Modal()
        f.Button2.PerformClick()
        box.Stop()
        Assert.Equal("26", f.Label6.Text)
        Assert.Equal({"Bust! You Lose!"}, box.Texts)
        Assert.False(f.Button3.Enabled)
    End Sub

    <Fact>
    Public Sub RockPaperScissorsPlaysRock()
        Desktop().Button11.PerformClick()
        Dim f = MyProject.Forms.Rock_Paper_Scissors
        f.Button1.PerformClick()
        ' The computer's pick is random, so the expected result and count are looked up from
        ' Label4. A count of 1 holds only for a form that has played no earlier round.
        Dim expected = New Dictionary(Of String, String) From {{"Rock", "Draw"}, {"Paper", "Lose"}, {"Scissors", "Win"}}
        Dim counted = New Dictionary(Of String, String) From {{"Rock", "Draws: 1"}, {"Paper", "Losses: 1"}, {"Scissors", "Wins: 1"}}
        Assert.Equal("Rock", f.Label2.Text)
        Assert.Equal("Result: " & expected(f.Label4.Text), f.Label5.Text)
        Assert.Contains(counted(f.Label4.Text), f.Label6.Text)
    End Sub

    <Fact>
    Public Sub RockPaperScissorsOutcomes()
        Dim f = MyProject.Forms.Rock_Paper_Scissors
        Dim picks = {"Rock", "Paper", "Scissors"}
        ' Rows are the player's pick and columns the computer's, in the order Rock, Paper,
        ' Scissors.
        Dim table = picks.Select(Function(you) String.Join(" ", picks.Select(Function(c) f.outcome(you, c))))
        Assert.Equal({"Draw Lose Win", "Win Draw Lose", "Lose Win Draw"}, table)
    End Sub

    <Fact>
    Public Sub ButtonGameScoresUntilTimeIsUp()
        Desktop().Button12.PerformClick()
        Dim f = MyProject.Forms.Button_Game
        ' A 50 ms interval makes the ten ticks take about half a second.
        f.Timer1.Interval = 50
        f.Button1.PerformClick()
        Dim where = f.Button2.Location
        f.Button2.PerformClick() : f.Button2.PerformClick() : f.Button2.PerformClick()
        Assert.NotEqual(where, f.Button2.Location)
        Dim box As New Modal()
        Dim t = Now
        ' Pumps messages until the time-up box appears, giving up after ten seconds.
        Do While box.Texts.Count = 0 And Now < t.AddSeconds(10)
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        box.Stop()
        Assert.Equal({"Time's Up! Your Score: 3"}, box.Texts)
        Assert.Equal("Score: 3", f.Label1.Text)
        Assert.Equal("Time: 0", f.Label2.Text)
        Assert.False(f.Button2.Enabled)
    End Sub
End Class
