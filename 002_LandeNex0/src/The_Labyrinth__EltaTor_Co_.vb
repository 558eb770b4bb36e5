''' <summary>
''' Runs a maze round on a form. Resting the pointer on Label1 enables Button1, and resting it on
''' any of the listed line shapes disables it again. Clicking the enabled Button1 shows a win
''' message and hides the form. Button2 starts Timer1 and hides itself. The Enabled flag on Button1
''' is the only state the handlers share, so the last hover event before a click decides whether the
''' win can be claimed.
''' </summary>
Public Class The_Labyrinth__EltaTor_Co_

    ''' <summary>
    ''' Label1 is the only hover target that turns Button1 back on, so after touching any wall line
    ''' the player must reach Label1 again before the button responds.
    ''' </summary>
    Private Sub Label1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.MouseHover
        Button1.Enabled = True
    End Sub

    ''' <summary>
    ''' Each LineShape handler here does the same thing: touching a wall line disables Button1.
    ''' </summary>
    Private Sub LineShape1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape1.MouseHover
        Button1.Enabled = False
    End Sub

    Private Sub LineShape2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape2.MouseHover
        Button1.Enabled = False
    End Sub

    Private Sub LineShape14_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape14.MouseHover
        Button1.Enabled = False
    End Sub

    Private Sub LineShape13_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape13.MouseHover
        Button1.Enabled = False
    End Sub

    Private Sub LineShape23_mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape23.MouseHover
        Button1.Enabled = False
    End Sub

    Private Sub LineShape22_mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape22.MouseHover
        Button1.Enabled = False
    End Sub

    Private Sub LineShape26_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape26.MouseHover
        Button1.Enabled = False
    End Sub

    Private Sub LineShape12_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape12.MouseHover
        Button1.Enabled = False
    End Sub

    Private Sub LineShape24_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape24.MouseHover
        Button1.Enabled = False
    End Sub

    Private Sub LineShape4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape4.MouseHover
        Button1.Enabled = False
    End Sub

    Private Sub LineShape15_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape15.MouseHover
        Button1.Enabled = False
    End Sub

    Private Sub LineShape3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape3.MouseHover
        Button1.Enabled = False
    End Sub

    Private Sub LineShape11_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape11.MouseHover
        Button1.Enabled = False
    End Sub

    ''' <summary>
    ''' A disabled button receives no clicks, so this runs only when the latest relevant hover was
    ''' on Label1. Hide leaves the form instance in place rather than closing it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MsgBox("YOU WON!")
        Me.Hide()
    End Sub

    Private Sub LineShape5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineShape5.MouseHover
        Button1.Enabled = False
    End Sub

    ''' <summary>
    ''' Button2 hides itself, so this handler can start Timer1 only once unless Button2 is shown
    ''' again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Timer1.Start()
        Button2.Hide()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

    End Sub
End Class
