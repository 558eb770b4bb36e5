''' <summary>
''' Tests the login form: stored settings fill its boxes, listed names log in and open the desktop,
''' a wrong password fails, and Forget Me clears what is kept. Each test writes MySettings and then
''' makes a fresh form, because the form reads them when shown. A Modal closes the box the login
''' raises and keeps its text, while Speech captures what is spoken on standard output.
''' </summary>
Public Class LoginTests

    ' Runs act with standard output caught: the speech stand-in writes what is spoken there.
    Friend Shared Function Speech(act As Action) As String
        Dim out As New StringWriter, old = Console.Out
        Console.SetOut(out)
        Try
            act()
        Finally
            ' Restoring the old writer in Finally keeps a throwing act from leaving later output
            ' going into this buffer.
            Console.SetOut(old)
        End Try
        Return out.ToString()
    End Function

    Private Function OpenLogin(name As String, password As String) As Login
        MySettings.Default.Username = name
        MySettings.Default.Password = password
        ' Clearing the default instance makes a new form that reads the settings just written.
        MyProject.Forms.Login = Nothing
        Dim login = MyProject.Forms.Login
        login.Show()
        Return login
    End Function

    <Fact>
    Public Sub OpenShowsStoredNameAndPassword()
        Dim login = OpenLogin("Guest", "pw")
        Assert.Equal("Guest", login.Usernamebox1.Text)
        Assert.Equal("pw", login.Passwordbox1.Text)
    End Sub

    <Fact>
    Public Sub AdminLogsInOpensDesktopAndIsRemembered()
        Dim login = OpenLogin("", "")
        login.Usernamebox1.Text = "Admin"
        ' CheckBox1 asks for the name to be remembered, so after the click the stored Username
        ' must be Admin.
        login.CheckBox1.Checked = True
        ' The desktop's default instance is cleared so that its Visible reflects only this login.
        MyProject.Forms.EltaTor_OS = Nothing
        Dim box As New Modal()
        Dim said = Speech(Sub() login.Button1.PerformClick())
        box.Stop()
        Assert.Equal({"You Are Logged In"}, box.Texts)
        Assert.True(MyProject.Forms.EltaTor_OS.Visible)
        Assert.Contains("Logging On", said)
        Assert.Equal("Admin", MySettings.Default.Username)
    End Sub

    <Theory>
    <InlineData("Guest", "", "You Are Logged In")>
    <InlineData("Administrator", "", "You Are Logged In")>
    <InlineData("Admin", "secret", "Incorrect Username or Password")>
    Public Sub ListedUsersLogInAndAWrongPasswordFails(name As String, password As String, shown As String)
        Dim login = OpenLogin(name, password)
        MyProject.Forms.EltaTor_OS = Nothing
        Dim box As New Modal()
        Dim said = Speech(Sub() login.Button1.PerformClick())
        box.Stop()
        Assert.Equal({shown}, box.Texts)
        ' For ("Admin", "secret") fails is True, so the desktop must stay hidden and the incorrect
        ' message must be spoken; the other rows expect the reverse.
        Dim fails = shown = "Incorrect Username or Password"
        Assert.Equal(Not fails, MyProject.Forms.EltaTor_OS.Visible)
        Assert.Equal(fails, said.Contains("Your Username Or Password Is Incorrect"))
    End Sub

    <Fact>
    Public Sub ForgetMeClearsStoredAndShownValues()
        Dim login = OpenLogin("Admin", "pw")
        ' Button2 must empty both settings and both boxes; joining the two box texts checks both
        ' at once.
        login.Button2.PerformClick()
        Assert.Equal("", MySettings.Default.Username)
        Assert.Equal("", MySettings.Default.Password)
        Assert.Equal("", login.Usernamebox1.Text & login.Passwordbox1.Text)
    End Sub
End Class
