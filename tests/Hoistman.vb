''' <summary>
''' Plays the hoistman at the screen while a test runs the program: answers the keypad (GetInput)
''' and the yes/no dialog (Respond) from a queue, notes and dismisses message boxes, and runs a
''' step once a given form shows. It works from a timer, which ticks inside every modal loop.
''' An empty queue cancels the keypad and answers no. The first one made moves the tests into a
''' fresh working folder holding a folder C:, which MONO_IOMAP=all takes for drive C:.
''' </summary>
Public Class Hoistman
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of String)
    Private WithEvents Clock As New Timer With {.Interval = 50}
    Private ReadOnly Watched As Form, WatchedStep As Action(Of Form)

    Shared Sub New()
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "hoistman-" & Guid.NewGuid().ToString("N"), "C:")).Parent.FullName
    End Sub

    Public Sub New(ParamArray answers As String())
        Me.New(Nothing, Nothing, answers)
    End Sub

    Public Sub New(whenShown As Form, thenDo As Action(Of Form), ParamArray answers As String())
        For Each answer In answers
            Me.Answers.Enqueue(answer)
        Next
        Watched = whenShown
        WatchedStep = thenDo
        Clock.Start()
    End Sub

    Private Function NextAnswer() As String
        Return If(Answers.Count > 0, Answers.Dequeue(), Nothing)
    End Function

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each shown In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToArray()
            If shown Is GetInput Then
                Dim answer = NextAnswer()
                If answer Is Nothing Then
                    GetInput.CancelButtonIn.PerformClick()
                Else
                    For Each key In answer
                        GetInput.Controls.OfType(Of Button)().First(Function(b) b.Text = key).PerformClick()
                    Next
                    GetInput.OKButton.PerformClick()
                End If
            ElseIf shown Is Respond Then
                If NextAnswer() = "yes" Then Respond.YesButton.PerformClick() Else Respond.NoButton.PerformClick()
            ElseIf shown.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(shown.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(shown)))
                shown.Close()
            ElseIf shown Is Watched Then
                WatchedStep(shown)
            End If
        Next
    End Sub

    ''' <summary>
    ''' What the program has written to a log that it keeps open. Mono refuses this process a
    ''' second handle on it, so another process reads it.
    ''' </summary>
    Public Shared Function ReadLog(Name As String) As String
        Dim Reader As New ProcessStartInfo("cat", "'" & Path.GetFullPath(Name.Replace("\", "/")) & "'") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using Cat = Process.Start(Reader)
            Return Cat.StandardOutput.ReadToEnd()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub
End Class
