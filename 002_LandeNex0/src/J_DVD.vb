''' <summary>
''' Plays the file picked in the open dialog in the Shockwave Flash control.
''' </summary>
Public Class J_DVD

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            AxShockwaveFlash1.Movie = OpenFileDialog1.FileName
            AxShockwaveFlash1.Play()
        End If
    End Sub
End Class
