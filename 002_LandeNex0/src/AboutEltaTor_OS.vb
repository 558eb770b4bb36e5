''' <summary>
''' An about box whose one button closes the form.
''' </summary>
Public Class AboutEltaTor_OS

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
