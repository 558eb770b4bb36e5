''' <summary>
''' A freehand drawing pad. Button2 makes a white bitmap the size of PictureBox1 and shows it, and
''' load does the same. Dragging with the left button draws 3-pixel lines into it. Button1 picks the
''' colour and Button3 saves the bitmap as a PNG.
''' </summary>
Public Class PaintForm

    ' The canvas is a bitmap shown in PictureBox1; lines are drawn into it in ColorDialog1's colour.
    Private bmp As Bitmap
    ''' <summary>
    ''' The end of the last segment drawn. MouseDown resets it so a new stroke doesn't join on to
    ''' the last one.
    ''' </summary>
    Private last As Point

    Private Sub PaintForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button2_Click(Nothing, Nothing)
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        last = e.Location
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim g As Graphics = Graphics.FromImage(bmp)
            g.DrawLine(New Pen(ColorDialog1.Color, 3), last, e.Location)
            g.Dispose()
            last = e.Location
            ' The bitmap was changed in place, so the box is told to repaint.
            PictureBox1.Invalidate()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ColorDialog1.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The canvas takes the box's size at the moment of the click, and drawing outside it is
        ' clipped.
        bmp = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.Dispose()
        PictureBox1.Image = bmp
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            bmp.Save(SaveFileDialog1.FileName, Imaging.ImageFormat.Png)
        End If
    End Sub
End Class
