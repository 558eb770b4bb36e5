Public Class Task_Manager

    Private Sub Task_Manager_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Button1_Click(Nothing, Nothing)
    End Sub

    ' Refresh: one row per running process, its name and its id.
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ListView1.Items.Clear()
        For Each p As Process In Process.GetProcesses()
            Try
                ListView1.Items.Add(p.ProcessName).SubItems.Add(p.Id.ToString())
            Catch ex As InvalidOperationException
                ' The process ended while the list was being made.
            End Try
        Next
    End Sub

    ' End Task: kills the selected process and reloads the list.
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        Try
            Dim p As Process = Process.GetProcessById(CInt(ListView1.SelectedItems(0).SubItems(1).Text))
            p.Kill()
            p.WaitForExit(3000)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Button1_Click(Nothing, Nothing)
    End Sub
End Class
