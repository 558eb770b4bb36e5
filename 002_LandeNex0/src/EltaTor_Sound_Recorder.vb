''' <summary>
''' A sound recorder that drives a late-bound Multimedia Control by setting its Command property.
''' Load opens the wave device, and Button1 and Button2 then start and stop recording. Button3 saves
''' to a chosen file and Button4 plays the last name picked in the save dialog. Closing the form
''' closes the device.
''' </summary>
Public Class EltaTor_Sound_Recorder

    ' A late-bound Multimedia Control on the wave audio device, opened on a new, empty recording.
    Private mci As Object

    Private Sub EltaTor_Sound_Recorder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mci = CreateObject("MCI.MMControl")
        mci.DeviceType = "WaveAudio"
        ' An empty file name opens a new, empty recording and not an existing file.
        mci.FileName = ""
        mci.Command = "Open"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        mci.Command = "Record"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        mci.Command = "Stop"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The file name has to be set before Save, which writes to whatever FileName holds.
            mci.FileName = SaveFileDialog1.FileName
            mci.Command = "Save"
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' FileName is empty until a save dialog has been accepted, and then nothing is played.
        If SaveFileDialog1.FileName <> "" Then My.Computer.Audio.Play(SaveFileDialog1.FileName)
    End Sub

    Private Sub EltaTor_Sound_Recorder_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        mci.Command = "Close"
    End Sub
End Class
