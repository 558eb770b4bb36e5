''' <summary>
''' Hangman game form: Button1_Click starts a round by picking a word from lstWords at least as long
''' as NumericUpDown1's value, showing one dash per letter in lblGuess and refilling lstLetters from
''' ListBox1. Each guess, from btnGuess or Enter in lstLetters, goes through guess to reveal
''' matches, counts misses in lblChances and redraws the figure with GetImage, which reads that same
''' count. Label2 keeps the hidden word for the win check and the loss message, and six misses end
''' the round. Timer1 changes the background color at random.
''' </summary>
Public Class Hangman

    ''' <summary>
    ''' The current round's answer, set by Button1_Click; guess compares each character with the
    ''' lowercased letter, so only lowercase characters can match.
    ''' </summary>
    Private word As String = ""
#Region "Guess Word"
    ''' <summary>
    ''' Every matching position is revealed, not just the first: for word "moon" and letter "O",
    ''' lblGuess goes from "----" to "-OO-" and the result is True.
    ''' </summary>
    Public Function guess(ByVal letter As String)
        Dim found As Boolean = False
        For ichr As Integer = 0 To word.Length - 1 Step 1
            If word.Substring(ichr, 1) = letter.ToLower() Then
                ' Mid is 1-based, hence the +1. The uppercase letter replaces the dash at
                ' that position.
                Mid(Me.lblGuess.Text, ichr + 1, 1) = letter
                found = True
            End If
        Next
        Return found
    End Function
#End Region

    Private Sub btnGuess_Click(sender As System.Object, e As System.EventArgs) Handles btnGuess.Click
        Try
            ' With no selection, SelectedItem is Nothing and the ToString call on the next line
            ' throws, which the Catch turns into the select prompt.
            lblGuessed.Text &= "  " & lstLetters.SelectedItem
            If guess(lstLetters.SelectedItem.ToString) = False Then
                ' The label text is converted to a number, incremented, and stored back as text,
                ' so "2" becomes "3".
                lblChances.Text += 1
            End If

            ' Redrawn after the count changes so the new body part appears.
            PictureBox1.Image = GetImage(PictureBox1.Size)

            ' Six misses matches the six parts GetImage draws; disabling btnGuess also blocks the
            ' Enter shortcut, which checks Enabled.
            If lblChances.Text = 6 Then
                btnGuess.Enabled = False
                MsgBox("You Lose! The Word Was: " & Label2.Text.ToUpper)
                lblGuessed.Text = ""
                Exit Sub
            End If
            lstLetters.Items.Remove(lstLetters.SelectedItem)
            ' lblGuess shows revealed letters in uppercase, so lowercasing it equals the word only
            ' once no dashes remain.
            If Label2.Text = lblGuess.Text.ToLower Then
                MsgBox("You Win!")
                Button1_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            MsgBox("Select A Letter!")
        End Try
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Label2.Hide()
        lstLetters.Items.Clear()
        ' ListBox1 is the master alphabet; lstLetters is rebuilt from it because guesses remove
        ' items.
        For i = 0 To ListBox1.Items.Count - 1
            lstLetters.Items.Add(ListBox1.Items(i))
        Next
        Try
            Dim ra As New Random
            ' Redraws until the word meets the minimum length; the index runs from 0 to 849.
            Do
                word = lstWords.Items(ra.Next(0, 850))
            Loop Until word.Length >= NumericUpDown1.Value
            lblChances.Text = "0"
            PictureBox1.Image = GetImage(PictureBox1.Size)
            btnGuess.Enabled = True
            lblGuess.Text = ""
            lblGuessed.Text = ""
            For ichr As Integer = 0 To word.Length - 1 Step 1
                lblGuess.Text &= "-"
            Next
            For ichr As Integer = 0 To word.Length - 1 Step 1

            Next
            Label2.Text = word
        Catch ex As Exception
            MsgBox("Error: " & ex.Message)
        End Try


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MsgBox("You Lose! The Word Was: " & Label2.Text.ToUpper)
        Button1_Click(Nothing, Nothing)
    End Sub

    Private Sub Hangman_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button1_Click(Nothing, Nothing)
    End Sub

    Private Sub lstLetters_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstLetters.KeyDown
        If e.KeyCode = Keys.Enter And btnGuess.Enabled Then
            btnGuess_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstLetters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLetters.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Parts are added per miss: head, body, left arm, right arm, left leg, right leg. For a 200 by
    ''' 200 size, cx is 120 and r is 20, so the head is a 40-pixel circle whose top is at y 40.
    ''' </summary>
    Friend Function GetImage(ByVal sz As Size) As Image
        ' Gallows, then one more part of the figure for each miss counted in lblChances.
        Dim bmp As New Bitmap(sz.Width, sz.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim w As Integer = sz.Width, h As Integer = sz.Height
        Dim p As New Pen(Color.Black, 3)
        g.DrawLine(p, w \ 10, h - 10, w \ 2, h - 10)
        g.DrawLine(p, w \ 5, h - 10, w \ 5, 10)
        g.DrawLine(p, w \ 5, 10, w * 3 \ 5, 10)
        g.DrawLine(p, w * 3 \ 5, 10, w * 3 \ 5, h \ 5)
        Dim misses As Integer = Val(lblChances.Text)
        Dim cx As Integer = w * 3 \ 5, r As Integer = h \ 10
        If misses >= 1 Then g.DrawEllipse(p, cx - r, h \ 5, r * 2, r * 2)
        If misses >= 2 Then g.DrawLine(p, cx, h \ 5 + r * 2, cx, h * 3 \ 5)
        If misses >= 3 Then g.DrawLine(p, cx, h \ 5 + r * 3, cx - w \ 8, h * 2 \ 5)
        If misses >= 4 Then g.DrawLine(p, cx, h \ 5 + r * 3, cx + w \ 8, h * 2 \ 5)
        If misses >= 5 Then g.DrawLine(p, cx, h * 3 \ 5, cx - w \ 8, h * 4 \ 5)
        If misses >= 6 Then g.DrawLine(p, cx, h * 3 \ 5, cx + w \ 8, h * 4 \ 5)
        g.Dispose()
        Return bmp
    End Function

    Friend Sub HigherHangMan()

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim r As New Random
        Dim rr As Integer
        ' Next(1, 11) yields 1 to 10, one value per color below.
        rr = r.Next(1, 11)
        If rr = 1 Then
            Me.BackColor = Color.Aqua
        End If
        If rr = 2 Then
            Me.BackColor = Color.BlanchedAlmond
        End If
        If rr = 3 Then
            Me.BackColor = Color.LawnGreen
        End If
        If rr = 4 Then
            Me.BackColor = Color.Ivory
        End If
        If rr = 5 Then
            Me.BackColor = Color.Maroon
        End If
        If rr = 6 Then
            Me.BackColor = Color.Red
        End If
        If rr = 7 Then
            Me.BackColor = Color.Yellow
        End If
        If rr = 8 Then
            Me.BackColor = Color.Bisque
        End If
        If rr = 9 Then
            Me.BackColor = Color.BlueViolet
        End If
        If rr = 10 Then
            Me.BackColor = Color.Cornsilk
        End If
    End Sub
End Class
