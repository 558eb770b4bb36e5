''' <summary>
''' Shows an image picked in the open dialog.
''' </summary>
Public Class Pic_Viewer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim old As Image = PictureBox1.Image
            PictureBox1.Image = Image.FromFile(OpenFileDialog1.FileName)
            ' The old image is disposed only after the new one is in place, which frees the file
            ' it was loaded from.
            If old IsNot Nothing Then old.Dispose()
        End If
    End Sub
End Class
