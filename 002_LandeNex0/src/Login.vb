''' <summary>
''' Login form that fills its text boxes from saved settings on load and checks the entered username
''' and password against a fixed set of accepted pairs. On a match it can remember either value in
''' My.Settings and then shows EltaTor_OS. Button4_Click has no Handles clause, so it runs only when
''' Button1_Click calls it for three of the accepted names.
''' </summary>
Public Class Login

    Private Sub Login_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Usernamebox1.Text = My.Settings.Username
        Passwordbox1.Text = My.Settings.Password
        My.Computer.Audio.Play(My.Resources.Windows_Logon_Sound, AudioPlayMode.Background)

    End Sub

    ''' <summary>
    ''' Four names are accepted, each only with an empty password; the "Admin" branch does
    ''' Button4_Click's steps inline and then also speaks.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click


        If Usernamebox1.Text = "Administrator" And Passwordbox1.Text = "" Then
            Button4_Click(sender, e)
        ElseIf Usernamebox1.Text = "Guest" And Passwordbox1.Text = "" Then
            Button4_Click(sender, e)
        ElseIf Usernamebox1.Text = "User" And Passwordbox1.Text = "" Then
            Button4_Click(sender, e)
        ElseIf Usernamebox1.Text = "Admin" And Passwordbox1.Text = "" Then
            If CheckBox1.Checked = True Then
                My.Settings.Username = Usernamebox1.Text
                My.Settings.Save()
                My.Settings.Reload()
            End If
            If CheckBox2.Checked = True Then
                My.Settings.Password = Passwordbox1.Text
                My.Settings.Save()
                My.Settings.Reload()
            End If
            MsgBox("You Are Logged In", vbInformation, "")
            EltaTor_OS.Show()
            Dim objVoice
            ' CreateObject late-binds the SAPI voice COM object, which is why objVoice is declared
            ' without a type.
            objVoice = CreateObject("SAPI.Spvoice")
            objVoice.Speak("Logging On")

        Else 'not verified
            MsgBox("Incorrect Username or Password", vbCritical, "")
            Dim objVoice
            objVoice = CreateObject("SAPI.Spvoice")
            objVoice.Speak("Your Username Or Password Is Incorrect")
        End If

    End Sub

    ''' <summary>
    ''' End stops the process immediately without raising the forms' closing events.
    ''' </summary>
    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        End
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        'reset username n password stored
        My.Settings.Password = ""
        My.Settings.Username = ""
        ' Saving the cleared values makes Login_Load show empty boxes on the next start.
        My.Settings.Save()
        My.Settings.Reload()
        Usernamebox1.Text = ""
        Passwordbox1.Text = ""
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs)
        ' The two checkboxes act independently, so the username can be remembered without the
        ' password, or the reverse.
        If CheckBox1.Checked = True Then
            My.Settings.Username = Usernamebox1.Text
            My.Settings.Save()
            My.Settings.Reload()
        End If
        If CheckBox2.Checked = True Then
            My.Settings.Password = Passwordbox1.Text
            My.Settings.Save()
            My.Settings.Reload()
        End If
        MsgBox("You Are Logged In", vbInformation, "")
        EltaTor_OS.Show()

    End Sub

End Class
