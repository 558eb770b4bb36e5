Public Class Rock_Paper_Scissors

End Class
