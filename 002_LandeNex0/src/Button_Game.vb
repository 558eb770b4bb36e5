Public Class Button_Game

End Class
