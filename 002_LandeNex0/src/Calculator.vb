Public Class Calculator

End Class
