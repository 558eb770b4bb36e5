''' <summary>
''' Drives the tool apps: Calculator by the texts of its buttons, Task Manager against a real sleep
''' process, and Explorer and AntiVirus on temporary folders that each test builds and removes.
''' Press clicks one button per character and returns the display. PickFolder walks the folder
''' browser's tree from My Computer down to a folder and presses OK; a Modal calls it on each tick
''' while the dialog is open.
''' </summary>
Public Class ToolsTests

    Private Function Press(c As Calculator, keys As String) As String
        Dim buttons = c.Controls.OfType(Of Button)()
        ' Spaces are dropped, so every other character must be the exact text of a button; First
        ' throws when none matches.
        For Each k In keys.Replace(" ", "")
            buttons.First(Function(b) b.Text = k).PerformClick()
        Next
        Return c.TextBox1.Text
    End Function

    ' Picks the folder in the folder browser's tree as a user would: My Computer, then each folder
    ' down to it (the nodes' tags are their paths), then OK.
    Private Sub PickFolder(f As Form, folder As String)
        Dim tree = f.Controls.OfType(Of TreeView)().First()
        Dim node = tree.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "My Computer")
        Do Until CStr(node.Tag) = folder
            node.Expand()
            ' Each step takes the child tagged "/" or whose tag is a leading part of folder;
            ' appending "/" to both sides keeps "/tmp/a" from matching "/tmp/ab". For "/tmp/x" the
            ' walk goes "/", "/tmp", "/tmp/x".
            node = node.Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag) = "/" OrElse (folder & "/").StartsWith(CStr(n.Tag) & "/"))
        Loop
        tree.SelectedNode = node
        f.AcceptButton.PerformClick()
    End Sub

    <Fact>
    Public Sub CalculatorRules()
        DesktopTests.OpenDesktop().CalculatorToolStripMenuItem.PerformClick()
        Dim c = MyProject.Forms.Calculator
        ' An operator after a number applies the pending one; a second operator only replaces it.
        Assert.Equal("15", Press(c, "C 1 2 + 3 *"))
        ' The pending 15 * 2 gives 30.
        Assert.Equal("30", Press(c, "2 ="))
        ' 7 is followed by /, then * and - each only replace it, and / again, so 7 / 2 = 3.5.
        Assert.Equal("3.5", Press(c, "7 / * - / 2 ="))
        ' One decimal point a number, and a number may start with it.
        Assert.Equal("0.52", Press(c, ". 5 . 2"))
        ' 0.52 + 1.25 = 1.77.
        Assert.Equal("1.77", Press(c, "+ 1 . 2 5 ="))
        ' C clears the display and the pending operator.
        Assert.Equal("0", Press(c, "9 + C"))
        ' After C, 4 = shows 4 alone, not 9 + 4.
        Assert.Equal("4", Press(c, "4 ="))
    End Sub

    <Fact>
    Public Sub TaskManagerEndsAProcess()
        ' A real sleep process gives a known Id to look for; Finally kills it if the test stops
        ' before ending it.
        Dim p = Process.Start("sleep", "60")
        Try
            DesktopTests.OpenDesktop().TaskManagerToolStripMenuItem.PerformClick()
            Dim t = MyProject.Forms.Task_Manager
            t.Button1.PerformClick()
            ' Column 1 holds the process Id and the row's text its name; Single also fails if the
            ' Id is listed twice.
            Dim row = t.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = p.Id.ToString())
            Assert.Equal("sleep", row.Text)
            row.Selected = True
            t.Button2.PerformClick()
            ' WaitForExit shows the process really ended, and its row must then be gone.
            Assert.True(p.WaitForExit(5000))
            Assert.DoesNotContain(t.ListView1.Items.Cast(Of ListViewItem)(), Function(i) i.SubItems(1).Text = p.Id.ToString())
        Finally
            If Not p.HasExited Then p.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub ExplorerBrowsesFolders()
        Dim dir = Path.Combine(Path.GetTempPath(), "explorer-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "Sub"))
        File.WriteAllText(Path.Combine(dir, "a.txt"), "a")
        ' dir holds a.txt and the folder Sub, and Sub holds b.txt.
        File.WriteAllText(Path.Combine(dir, "Sub", "b.txt"), "b")
        Try
            DesktopTests.OpenDesktop().ExplorerToolStripMenuItem.PerformClick()
            Dim x = MyProject.Forms.EltaTor_Explorer
            Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), x.TextBox1.Text)
            x.TextBox1.Text = dir
            x.Button1.PerformClick()
            ' The folder is listed with a trailing separator, ahead of the file.
            Assert.Equal({"Sub" & Path.DirectorySeparatorChar, "a.txt"}, x.ListBox1.Items.Cast(Of String)())
            x.ListBox1.SelectedIndex = 0
            ' Double-clicking the selected folder entry, invoked by reflection, enters it.
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(x.ListBox1, {EventArgs.Empty})
            Assert.Equal(Path.Combine(dir, "Sub"), x.TextBox1.Text)
            Assert.Equal({"b.txt"}, x.ListBox1.Items.Cast(Of String)())
            ' Button2 goes up to the parent folder.
            x.Button2.PerformClick()
            Assert.Equal(dir, x.TextBox1.Text)
        Finally
            Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub AntiVirusFindsAndDeletesTheTestFile()
        Dim dir = Path.Combine(Path.GetTempPath(), "antivirus-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "Sub"))
        ' One harmless file and one test file in a subfolder, so the scan must descend and count 2
        ' files.
        Dim clean = Path.Combine(dir, "clean.txt"), bad = Path.Combine(dir, "Sub", "test.com")
        File.WriteAllText(clean, "nothing here")
        ' The standard antivirus test file, put together here so that no file of the repo holds it.
        File.WriteAllText(bad, "X5O!P%@AP[4\PZX54(P^)7CC)7}$" & "EICAR-STANDARD-ANTIVIRUS-" & "TEST-FILE!$H+H*")
        Try
            DesktopTests.OpenDesktop().EltaTorAntiVirusVbToolStripMenuItem.PerformClick()
            Dim av = MyProject.Forms.EltaTor_AntiVirusVb
            ' The folder browser is answered by picking dir in its tree.
            Dim box As New Modal(Sub(f) PickFolder(f, dir))
            av.Button1.PerformClick()
            box.Stop()
            Assert.Equal({"Browse For Folder"}, box.Texts)
            Assert.Equal("Files scanned: 2  Found: 1", av.Label1.Text)
            Assert.Equal({bad}, av.ListBox1.Items.Cast(Of String)())
            ' Button2 deletes what was found and must leave the harmless file.
            av.Button2.PerformClick()
            Assert.False(File.Exists(bad))
            Assert.True(File.Exists(clean))
        Finally
            Directory.Delete(dir, True)
        End Try
    End Sub
End Class
