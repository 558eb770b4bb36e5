Public Class LoginTests

    Private Function Speech(act As Action) As String
        Dim out As New StringWriter, old = Console.Out
        Console.SetOut(out)
        Try
            act()
        Finally
            Console.SetOut(old)
        End Try
        Return out.ToString()
    End Function

    <Fact>
    Public Sub AdminLogsInAndOpensDesktop()
        Dim login = MyProject.Forms.Login
        login.Show()
        login.Usernamebox1.Text = "Admin"
        login.Passwordbox1.Text = ""
        Dim box As New Modal()
        Dim said = Speech(Sub() login.Button1.PerformClick())
        box.Stop()
        Assert.Equal({"You Are Logged In"}, box.Texts)
        Assert.True(MyProject.Forms.EltaTor_OS.Visible)
        Assert.Contains("Logging On", said)
        Assert.Equal("Admin", MyProject.Forms.Login.Usernamebox1.Text)
    End Sub
End Class
