Public Class EltaTor_AntiVirusVb

    ' Scan: every file under the chosen folder is hashed with MD5, and the files whose hash is in
    ' signatures.txt (beside the program, one lowercase hex MD5 a line) are listed.
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim signatures = IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "signatures.txt"))
        Dim scanned As Integer = 0
        ListBox1.Items.Clear()
        Try
            For Each file In IO.Directory.GetFiles(FolderBrowserDialog1.SelectedPath, "*", IO.SearchOption.AllDirectories)
                Dim hash As String
                Using md5 = Security.Cryptography.MD5.Create(), stream = IO.File.OpenRead(file)
                    hash = BitConverter.ToString(md5.ComputeHash(stream)).Replace("-", "").ToLower()
                End Using
                scanned += 1
                If signatures.Contains(hash) Then ListBox1.Items.Add(file)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Label1.Text = "Files scanned: " & scanned & "  Found: " & ListBox1.Items.Count
    End Sub

    ' Delete: removes the listed files.
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        For Each file As String In ListBox1.Items
            IO.File.Delete(file)
        Next
        ListBox1.Items.Clear()
    End Sub
End Class
