' Stand-in for the SAPI speech engine (SAPI.SpVoice), a device that cannot be had here:
' CreateObject("SAPI.Spvoice") finds this class by its ProgId, and Speak writes the text to standard output.
Namespace SAPI

    <Runtime.InteropServices.ProgId("SAPI.SpVoice")>
    Public Class SpVoice
        Public Function Speak(Text As String, Optional Flags As Integer = 0) As Integer
            Console.WriteLine(Text)
            Return 0
        End Function
    End Class

End Namespace
