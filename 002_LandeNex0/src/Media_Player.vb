Public Class Media_Player

End Class
