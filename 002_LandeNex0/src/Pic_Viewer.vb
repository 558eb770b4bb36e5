Public Class Pic_Viewer

End Class
