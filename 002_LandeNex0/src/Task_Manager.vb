Public Class Task_Manager

End Class
