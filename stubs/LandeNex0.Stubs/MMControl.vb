' Stand-in for the Multimedia Control (MCI.MMControl) recording from the microphone, a device that cannot
' be had here: CreateObject("MCI.MMControl") finds this class by its ProgId. Between Record and Stop it
' records silence for the time that passes, and Save writes what was recorded to FileName as a WAV file
' (PCM, 16-bit mono, 22050 Hz).
Namespace MCI

    <Runtime.InteropServices.ProgId("MCI.MMControl")>
    Public Class MMControl
        Public Property DeviceType As String
        Public Property FileName As String

        Private started As DateTime
        Private recording As Boolean
        Private recorded As TimeSpan

        Public WriteOnly Property Command As String
            Set(value As String)
                Select Case value
                    Case "Open"
                        recorded = TimeSpan.Zero
                    Case "Record"
                        started = DateTime.Now
                        recording = True
                    Case "Stop", "Close"
                        If recording Then recorded += DateTime.Now - started
                        recording = False
                    Case "Save"
                        Save()
                End Select
            End Set
        End Property

        Private Sub Save()
            Const rate As Integer = 22050
            Dim data As Integer = CInt(recorded.TotalSeconds * rate) * 2
            Using w As New IO.BinaryWriter(IO.File.Create(FileName))
                w.Write("RIFF".ToCharArray())
                w.Write(36 + data)
                w.Write("WAVEfmt ".ToCharArray())
                w.Write(16)              ' fmt chunk size
                w.Write(CShort(1))       ' PCM
                w.Write(CShort(1))       ' mono
                w.Write(rate)
                w.Write(rate * 2)        ' bytes per second
                w.Write(CShort(2))       ' bytes per sample
                w.Write(CShort(16))      ' bits per sample
                w.Write("data".ToCharArray())
                w.Write(data)
                w.Write(New Byte(data - 1) {})
            End Using
        End Sub
    End Class

End Namespace
