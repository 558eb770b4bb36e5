''' <summary>
''' Drives the text apps through their menus and buttons: Notepad saves, clears and reopens a
''' temporary file, Text To Speech is captured from standard output, the upside-down converter is
''' checked both ways, the error generator's box is inspected, and About's label and OK button are
''' checked. File dialogs and message boxes are answered by a Modal created before each action and
''' stopped after it.
''' </summary>
Public Class TextAppsTests

    <Fact>
    Public Sub NotePadSavesClearsAndOpensAFile()
        DesktopTests.OpenDesktop().NotePadToolStripMenuItem.PerformClick()
        Dim pad = MyProject.Forms.Form2
        ' A new GUID in the name keeps runs from meeting a file left by another run, and Finally
        ' deletes it.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "notepad-" & Guid.NewGuid().ToString("N") & ".txt")
        Try
            pad.TextBox1.Text = "First line" & vbCrLf & "Second line"
            Dim box As New Modal(Sub(f) Modal.FileName(f, path))
            pad.SaveToolStripMenuItem.PerformClick()
            box.Stop()
            Assert.Equal("First line" & vbCrLf & "Second line", File.ReadAllText(path))

            ' New must empty the box, so that the later Open is seen to fill it again.
            pad.NewToolStripMenuItem.PerformClick()
            Assert.Equal("", pad.TextBox1.Text)

            ' A new Modal is needed for the open dialog, because the first one's timer was stopped
            ' and disposed.
            box = New Modal(Sub(f) Modal.FileName(f, path))
            pad.OpenToolStripMenuItem.PerformClick()
            box.Stop()
            Assert.Equal("First line" & vbCrLf & "Second line", pad.TextBox1.Text)
        Finally
            File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub TextToSpeechSpeaksTheBox()
        Dim d = DesktopTests.OpenDesktop()
        ' The menu click runs inside Speech too, so the greeting spoken when the form opens is
        ' captured with the typed text.
        Dim said = LoginTests.Speech(Sub()
                                         d.TextToSpeechToolStripMenuItem.PerformClick()
                                         MyProject.Forms.Form3.TextBox1.Text = "Good morning"
                                         MyProject.Forms.Form3.Button1.PerformClick()
                                     End Sub)
        Assert.True(MyProject.Forms.Form3.Visible)
        ' Splitting on both CR and LF and dropping empty entries leaves just the spoken lines,
        ' whichever line end the output uses.
        Assert.Equal({"Welcome To Text To Speech", "Good morning"}, said.Split({vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    <Fact>
    Public Sub UpSideDownTextTurnsAMixedSentenceOverAndBack()
        DesktopTests.OpenDesktop().UpSideDownTextToolStripMenuItem.PerformClick()
        Dim f = MyProject.Forms.Up_Side_Down_Text
        ' Letters of both cases, digits and punctuation turn over, the order is reversed, and # has no
        ' look-alike so it stays.
        f.TextBox1.Text = "Quick Fox, ""jumped"" 42 times! Why? #1"
        Assert.Equal("Ɩ# ¿ʎɥM ¡sǝɯᴉʇ ᄅㄣ „pǝdɯnɾ„ 'xoℲ ʞɔᴉnΌ", f.TextBox2.Text)
        ' Feeding the result back in must give the original sentence, so the conversion undoes
        ' itself on this input.
        f.TextBox1.Text = f.TextBox2.Text
        Assert.Equal("Quick Fox, ""jumped"" 42 times! Why? #1", f.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub ErrorGenShowsTheChosenMessageBox()
        DesktopTests.OpenDesktop().ErrorGen10EltaTorOSToolStripMenuItem.PerformClick()
        Dim f = MyProject.Forms.Error_Gen
        f.TextBox1.Text = "Disk Error"
        f.TextBox2.Text = "Drive C: is full"
        ' RadioButton4 chooses the icon, which the box must carry as Question.
        f.RadioButton4.Checked = True
        Dim title As String = "", icon As String = ""
        ' The answer reads the box's title and its private alert_type field before closing it; the
        ' Modal itself records the message.
        Dim box As New Modal(Sub(m)
                                 title = m.Text
                                 icon = m.GetType().GetField("alert_type", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m).ToString()
                                 m.Close()
                             End Sub)
        f.Button1.PerformClick()
        box.Stop()
        ' The message comes from TextBox2 and the title from TextBox1.
        Assert.Equal({"Drive C: is full"}, box.Texts)
        Assert.Equal("Disk Error", title)
        Assert.Equal("Question", icon)
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersionAndOkCloses()
        DesktopTests.OpenDesktop().AboutEltaTorOSToolStripMenuItem.PerformClick()
        Dim about = MyProject.Forms.AboutEltaTor_OS
        Assert.True(about.Visible)
        Assert.Equal("EltaTor OS 1.0", about.Label1.Text)
        about.Button1.PerformClick()
        Assert.False(about.Visible)
    End Sub
End Class
