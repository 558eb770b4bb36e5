Public Class EltaTor_Explorer

End Class
