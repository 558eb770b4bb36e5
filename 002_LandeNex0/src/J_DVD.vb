Public Class J_DVD

End Class
