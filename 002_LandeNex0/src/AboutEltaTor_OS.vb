Public Class AboutEltaTor_OS

End Class
