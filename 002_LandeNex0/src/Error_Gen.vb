''' <summary>
''' Shows a message box with TextBox2's text and TextBox1 as its title, and the icon comes from the
''' radio buttons.
''' </summary>
Public Class Error_Gen

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The icon is Critical unless button 2, 3 or 4 is checked.
        Dim style As MsgBoxStyle = MsgBoxStyle.Critical
        If RadioButton2.Checked Then style = MsgBoxStyle.Exclamation
        If RadioButton3.Checked Then style = MsgBoxStyle.Information
        If RadioButton4.Checked Then style = MsgBoxStyle.Question
        MsgBox(TextBox2.Text, style, TextBox1.Text)
    End Sub
End Class
