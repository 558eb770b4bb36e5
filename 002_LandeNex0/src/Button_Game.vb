''' <summary>
''' A ten-second clicking game. Button1 resets the score and time and starts Timer1. Each click on
''' Button2 scores a point and moves the button. Each tick counts the time down, and at zero the
''' round stops and the score is shown.
''' </summary>
Public Class Button_Game

    Private score As Integer = 0
    Private time As Integer = 0

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A round is 10 ticks of Timer1, one a second.
        score = 0
        time = 10
        Label1.Text = "Score: 0"
        Label2.Text = "Time: 10"
        Button1.Enabled = False
        Button2.Enabled = True
        Timer1.Start()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A new Random is made on each click.
        Dim r As New Random
        score += 1
        Label1.Text = "Score: " & score
        ' Jumps anywhere below the Start button and labels.
        Button2.Location = New Point(r.Next(0, ClientSize.Width - Button2.Width), r.Next(50, ClientSize.Height - Button2.Height))
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        time -= 1
        Label2.Text = "Time: " & time
        ' The countdown ends at exactly zero only because Button1 always starts it at 10.
        If time = 0 Then
            Timer1.Stop()
            Button2.Enabled = False
            Button1.Enabled = True
            MsgBox("Time's Up! Your Score: " & score)
        End If
    End Sub
End Class
