Public Class Form3

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Late-bound SAPI voice, as the desktop uses it. Speak waits until the text has been spoken.
        Dim s As Object = CreateObject("SAPI.Spvoice")
        s.Speak(TextBox1.Text)
    End Sub
End Class
