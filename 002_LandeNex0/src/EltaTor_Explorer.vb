''' <summary>
''' A simple folder browser built around the path in TextBox1. Button1 lists that folder into
''' ListBox1. Up and double-click change the path and then run Button1 again. On load the path is
''' set to the user profile folder.
''' </summary>
Public Class EltaTor_Explorer

    Private Sub EltaTor_Explorer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        Button1_Click(Nothing, Nothing)
    End Sub

    ' Go: lists the folder in the address box, its subfolders first (shown with a trailing
    ' separator), then its files.
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            ' Both listings are read before the box is cleared, so a path that can't be read
            ' leaves the old listing in place behind the message.
            Dim folders = IO.Directory.GetDirectories(TextBox1.Text)
            Dim files = IO.Directory.GetFiles(TextBox1.Text)
            ListBox1.Items.Clear()
            ' The entries are full paths of one folder, so sorting them sorts by name.
            For Each d In folders.OrderBy(Function(x) x)
                ' The trailing separator is how the double-click handler tells folders from files.
                ListBox1.Items.Add(IO.Path.GetFileName(d) & IO.Path.DirectorySeparatorChar)
            Next
            For Each f In files.OrderBy(Function(x) x)
                ListBox1.Items.Add(IO.Path.GetFileName(f))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ' Up: the parent folder.
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim parent = New IO.DirectoryInfo(TextBox1.Text).Parent
        ' The parent is Nothing at a drive root, where Up does nothing.
        If parent Is Nothing Then Exit Sub
        TextBox1.Text = parent.FullName
        Button1_Click(Nothing, Nothing)
    End Sub

    ' A double-click on a folder opens it.
    Private Sub ListBox1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListBox1.DoubleClick
        Dim item As String = ListBox1.SelectedItem
        ' Files and an empty selection are ignored.
        If item Is Nothing OrElse Not item.EndsWith(IO.Path.DirectorySeparatorChar) Then Exit Sub
        TextBox1.Text = IO.Path.Combine(TextBox1.Text, item.TrimEnd(IO.Path.DirectorySeparatorChar))
        Button1_Click(Nothing, Nothing)
    End Sub
End Class
