Public Class Up_Side_Down_Text

    ' Each character of normal has its upside-down look-alike at the same place in flipped. The two
    ' are read both ways, so upside-down text typed in turns back the right way up.
    Private normal As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789.,'""!?()[]{}<>_&"
    Private flipped As String = "ɐqɔpǝɟƃɥᴉɾʞꞁɯuodbɹsʇnʌʍxʎz∀ꓭƆᗡƎℲ⅁HIſꓘ⅂WNOԀΌᴚS⊥∩ΛMX⅄Z0ƖᄅƐㄣϛ9ㄥ86˙',„¡¿)(][}{><‾⅋"

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' Turning the text over puts the last character first.
        Dim s As String = ""
        For Each c As Char In TextBox1.Text
            If normal.IndexOf(c) >= 0 Then
                c = flipped(normal.IndexOf(c))
            ElseIf flipped.IndexOf(c) >= 0 Then
                c = normal(flipped.IndexOf(c))
            End If
            s = c & s
        Next
        TextBox2.Text = s
    End Sub
End Class
