Public Class EltaTor_Sound_Recorder

End Class
