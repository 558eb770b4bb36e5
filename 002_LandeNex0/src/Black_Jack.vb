''' <summary>
''' A single-hand blackjack game against a dealer, with the deck and both hands kept as fields that
''' all the handlers share. Button1 builds and shuffles a 52-card deck and deals two cards each,
''' taking turns, so it must run before hit (Button2) or stand (Button3). Every card comes off the
''' front of the deck through draw. total scores a hand and showHands puts it on the labels. endGame
''' turns off hit and stand and shows the dealer's hidden card.
''' </summary>
Public Class Black_Jack

    ' Cards are strings like "10♥" or "K♠": the value, then the suit.
    Friend deck As New List(Of String)
    Friend player As New List(Of String)
    Friend dealer As New List(Of String)

    ''' <summary>
    ''' It has no return type, so callers get the Integer as an Object and convert it where they use
    ''' it.
    ''' </summary>
    Friend Function total(ByVal hand As List(Of String))
        ' Aces count 11, then 1 each while the hand would go over 21.
        Dim t As Integer = 0
        Dim aces As Integer = 0
        For Each card As String In hand
            ' The suit is the one last character, so "10♥" leaves "10" and "K♠" leaves "K".
            Dim v As String = card.Substring(0, card.Length - 1)
            If v = "A" Then
                t += 11
                aces += 1
            ElseIf v = "J" Or v = "Q" Or v = "K" Then
                t += 10
            Else
                t += Val(v)
            End If
        Next
        ' Example: A, A, 9 adds up to 31 at first. One ace drops to 1, which gives 21, and the
        ' other ace stays at 11.
        Do While t > 21 And aces > 0
            t -= 10
            aces -= 1
        Loop
        Return t
    End Function

    ''' <summary>
    ''' Takes the top card. The deck must not be empty, because deck(0) throws on an empty list.
    ''' </summary>
    Private Function draw() As String
        Dim card As String = deck(0)
        deck.RemoveAt(0)
        Return card
    End Function

    ' Label2/Label3 hold the dealer's hand and total, Label5/Label6 the player's. While hidden,
    ' the dealer's second card shows as "??" and only the first card counts.
    Private Sub showHands(ByVal hidden As Boolean)
        Label5.Text = String.Join(" ", player)
        Label6.Text = total(player)
        If hidden Then
            Label2.Text = dealer(0) & " ??"
            Label3.Text = total(dealer.GetRange(0, 1))
        Else
            Label2.Text = String.Join(" ", dealer)
            Label3.Text = total(dealer)
        End If
    End Sub

    Private Sub endGame(ByVal result As String)
        Button2.Enabled = False
        Button3.Enabled = False
        showHands(False)
        MsgBox(result)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim r As New Random
        deck.Clear()
        For Each s As String In {"♠", "♥", "♦", "♣"}
            For Each v As String In {"A", "2", "3", "4", "5", "6", "7", "8", "9", "10", "J", "Q", "K"}
                deck.Add(v & s)
            Next
        Next
        ' Sorting on a new random key for each card shuffles the 52 cards.
        deck = deck.OrderBy(Function(c) r.Next()).ToList()
        player.Clear()
        dealer.Clear()
        player.Add(draw())
        dealer.Add(draw())
        player.Add(draw())
        dealer.Add(draw())
        Button2.Enabled = True
        Button3.Enabled = True
        showHands(True)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        player.Add(draw())
        showHands(True)
        If total(player) > 21 Then
            endGame("Bust! You Lose!")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' An ace still counts 11 when it fits, so a soft 17 such as A and 6 stops the dealer.
        Do While total(dealer) < 17
            dealer.Add(draw())
        Loop
        Dim p As Integer = total(player)
        Dim d As Integer = total(dealer)
        ' A bust turns off hit and stand, so p is at most 21 here. A dealer bust or a higher
        ' player total wins.
        If d > 21 Or p > d Then
            endGame("You Win!")
        ElseIf p < d Then
            endGame("You Lose!")
        Else
            endGame("Push!")
        End If
    End Sub
End Class
