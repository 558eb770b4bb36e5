Public Class Black_Jack

End Class
