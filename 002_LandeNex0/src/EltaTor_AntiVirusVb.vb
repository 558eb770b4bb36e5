Public Class EltaTor_AntiVirusVb

End Class
