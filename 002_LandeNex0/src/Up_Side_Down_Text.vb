Public Class Up_Side_Down_Text

End Class
