' Test helper: answers the modal box or dialog that the code under test opens, from a WinForms timer
' that ticks inside the modal loop, and keeps what it saw.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: StartsLikeTheProgram>

' Before each test, Windows Forms is started as the program's own start does it (visual styles first), so that
' it holds its X connection before the first picture or font is made: System.Drawing opens and closes a display
' of its own then, and Xvfb, left with no client, resets and refuses the next connection for a moment.
Public Class StartsLikeTheProgramAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute

    Public Overrides Sub Before(test As Reflection.MethodInfo)
        Application.EnableVisualStyles()
    End Sub
End Class

Public Class Modal
    Private WithEvents timer As New Timer With {.Interval = 100}
    Private ReadOnly before As New List(Of Form)
    Private ReadOnly answer As Action(Of Form)
    Public ReadOnly Texts As New List(Of String)

    ' answer gets each new modal form in turn; it is called again on later ticks until it closes the form.
    Public Sub New(Optional answer As Action(Of Form) = Nothing)
        Me.answer = If(answer, Sub(f) f.Close())
        before.AddRange(Application.OpenForms.Cast(Of Form)())
        timer.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not before.Contains(f) AndAlso f.Modal Then
                Dim msg = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Dim t As String = If(msg Is Nothing, f.Text, CStr(msg.GetValue(f)))
                If Texts.Count = 0 OrElse Texts.Last() <> t Then Texts.Add(t)
                answer(f)
            End If
        Next
    End Sub

    Public Sub [Stop]()
        timer.Stop()
        timer.Dispose()
    End Sub

    ' Fills a file dialog's name box with path and presses its default (Open/Save) button, a second after
    ' the dialog opened: Mono's file dialog makes picture thumbnails on a thread, and closing it while that
    ' thread waits on the form deadlocks.
    Private Shared ReadOnly opened As New Dictionary(Of Form, DateTime)
    Public Shared Sub FileName(f As Form, path As String)
        If Not opened.ContainsKey(f) Then opened(f) = DateTime.Now
        If (DateTime.Now - opened(f)).TotalSeconds < 1 Then Return
        opened.Remove(f)
        For Each c As Control In All(f)
            If TypeOf c Is ComboBox AndAlso c.Visible Then c.Text = path
        Next
        f.AcceptButton.PerformClick()
    End Sub

    ' Presses the button of f whose text is text.
    Public Shared Sub Press(f As Form, text As String)
        All(f).OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Sub

    Private Shared Iterator Function All(c As Control) As IEnumerable(Of Control)
        For Each k As Control In c.Controls
            Yield k
            For Each d In All(k)
                Yield d
            Next
        Next
    End Function
End Class
