Public Class PaintForm

End Class
