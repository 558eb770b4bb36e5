Public Class Calculator

    ' total holds the result so far, op the operator waiting for the next number, and newNumber
    ' says that the next digit starts a new number in the display.
    Private total As Double = 0
    Private op As String = ""
    Private newNumber As Boolean = True

    Private Sub Digit_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click
        If newNumber Or TextBox1.Text = "0" Then TextBox1.Text = ""
        newNumber = False
        TextBox1.Text &= sender.Text
    End Sub

    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        If newNumber Then TextBox1.Text = "0"
        newNumber = False
        If Not TextBox1.Text.Contains(".") Then TextBox1.Text &= "."
    End Sub

    ' An operator after a number works out the pending one first, so 2 + 3 * 4 = gives 20, as on a
    ' pocket calculator. Pressed again straight after an operator, it only takes that one's place.
    Private Sub Operator_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click, Button13.Click, Button14.Click, Button15.Click
        If Not newNumber Then Calculate()
        op = sender.Text
    End Sub

    Private Sub Button16_Click(sender As System.Object, e As System.EventArgs) Handles Button16.Click
        Calculate()
        op = ""
    End Sub

    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        total = 0
        op = ""
        newNumber = True
        TextBox1.Text = "0"
    End Sub

    Private Sub Calculate()
        ' Val reads the display with a "." as the decimal point whatever the culture.
        Dim number As Double = Val(TextBox1.Text)
        Select Case op
            Case "+" : total += number
            Case "-" : total -= number
            Case "*" : total *= number
            Case "/" : total /= number
            Case Else : total = number
        End Select
        TextBox1.Text = total.ToString(Globalization.CultureInfo.InvariantCulture)
        newNumber = True
    End Sub
End Class
