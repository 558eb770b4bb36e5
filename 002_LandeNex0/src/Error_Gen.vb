Public Class Error_Gen

End Class
