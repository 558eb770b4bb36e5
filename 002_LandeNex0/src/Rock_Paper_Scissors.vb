''' <summary>
''' Rock, paper, scissors against a random pick. Each button calls play with its choice, and play
''' scores the round through outcome. The win, loss and draw counts last for the life of the form.
''' </summary>
Public Class Rock_Paper_Scissors

    Private wins As Integer = 0
    Private losses As Integer = 0
    Private draws As Integer = 0

    ''' <summary>
    ''' Returns "Draw", "Win" or "Lose" from the first player's side. Any unequal pair that is not
    ''' one of the three winning cases counts as a loss.
    ''' </summary>
    Friend Function outcome(ByVal you As String, ByVal computer As String) As String
        If you = computer Then Return "Draw"
        ' Rock beats Scissors, Paper beats Rock, Scissors beats Paper.
        If (you = "Rock" And computer = "Scissors") Or (you = "Paper" And computer = "Rock") Or (you = "Scissors" And computer = "Paper") Then
            Return "Win"
        End If
        Return "Lose"
    End Function

    Private Sub play(ByVal you As String)
        Dim r As New Random
        ' Next's upper bound is exclusive, so the index is 0, 1 or 2.
        Dim computer As String = {"Rock", "Paper", "Scissors"}(r.Next(0, 3))
        Dim result As String = outcome(you, computer)
        If result = "Win" Then wins += 1
        If result = "Lose" Then losses += 1
        If result = "Draw" Then draws += 1
        Label2.Text = you
        Label4.Text = computer
        Label5.Text = "Result: " & result
        Label6.Text = "Wins: " & wins & "   Losses: " & losses & "   Draws: " & draws
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        play("Rock")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        play("Paper")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        play("Scissors")
    End Sub
End Class
