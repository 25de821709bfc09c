''' <summary>
''' Plays the hoistman at the screen while a test runs the program: answers the keypad (GetInput)
''' and the yes/no dialog (Respond) from a queue, notes and dismisses message boxes, and runs the
''' step given for a form each time it is seen shown. It works from a timer, which ticks inside
''' every modal loop. A keypad answer's keys are its characters, and DEL; an answer holding a
''' character that no key has is typed into the entry box instead. An empty queue cancels
''' the keypad and answers no. The first one made moves the tests into a fresh working folder
''' holding a folder C:, which MONO_IOMAP=all takes for drive C:.
''' </summary>
Public Class Hoistman
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Seen As New List(Of Form)
    Private ReadOnly Answers As New Queue(Of String)
    Private ReadOnly Steps As New Dictionary(Of Form, Action(Of Form))
    Private ReadOnly Showing As New List(Of Form), Pending As New List(Of Form)
    Private WithEvents Clock As New Timer With {.Interval = 50}

    Shared Sub New()
        Environment.CurrentDirectory = NewFolder()
    End Sub

    ''' <summary>A new working folder holding a folder C:, which MONO_IOMAP=all takes for drive C:.</summary>
    Public Shared Function NewFolder() As String
        NewFolder = Path.Combine(Path.GetTempPath(), "hoistman-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(NewFolder, "C:"))
    End Function

    Public Sub New(ParamArray answers As String())
        For Each answer In answers
            Me.Answers.Enqueue(answer)
        Next
        Clock.Start()
    End Sub

    ''' <summary>Runs TheStep whenever Shown is seen on the screen; a form with no step is closed.</summary>
    Public Function [When](Shown As Form, Optional TheStep As Action(Of Form) = Nothing) As Hoistman
        Steps(Shown) = If(TheStep, Sub(f) f.Close())
        Return Me
    End Function

    Private Function NextAnswer() As String
        Return If(Answers.Count > 0, Answers.Dequeue(), Nothing)
    End Function

    ''' <summary>
    ''' Each tick acts on the form shown last, which is the one on top: a modal dialog covers the
    ''' form that opened it.
    ''' </summary>
    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        Showing.RemoveAll(Function(f) f.IsDisposed OrElse Not f.Visible)
        Showing.AddRange(Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso Not Showing.Contains(f)).ToArray())
        If Showing.Count = 0 Then Exit Sub
        Dim Top = Showing.Last()
        If Top Is GetInput Then
            Dim answer = NextAnswer()
            If answer Is Nothing Then
                GetInput.CancelButtonIn.PerformClick()
            Else
                Dim Keys = Text.RegularExpressions.Regex.Matches(answer, "DEL|.").Cast(Of Text.RegularExpressions.Match)().Select(Function(Match) GetInput.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = Match.Value)).ToArray()
                If Keys.Contains(Nothing) Then
                    GetInput.NewValue.Text = answer
                Else
                    For Each Key In Keys
                        Key.PerformClick()
                    Next
                End If
                GetInput.OKButton.PerformClick()
            End If
        ElseIf Top Is Respond Then
            If NextAnswer() = "yes" Then Respond.YesButton.PerformClick() Else Respond.NoButton.PerformClick()
        ElseIf Top.GetType().Name = "MessageBoxForm" Then
            Messages.Add(CStr(Top.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Top)))
            Top.Close()
            ' Mono finalizes every form when the tests end. A message box still owned then lays out
            ' its owner, whose fonts may be finalized already, and the test run fails.
            Top.Owner = Nothing
        ElseIf Steps.ContainsKey(Top) AndAlso Not Pending.Contains(Top) Then
            If Not Seen.Contains(Top) Then Seen.Add(Top)
            ' Posted, not run here: a dialog the step opens must not block this timer's ticks.
            Pending.Add(Top)
            Top.BeginInvoke(Sub()
                                Pending.Remove(Top)
                                Steps(Top)(Top)
                            End Sub)
        End If
    End Sub

    ''' <summary>A step that presses the next of Buttons each time it runs.</summary>
    Public Shared Function Pressing(ParamArray Buttons As Button()) As Action(Of Form)
        Dim Presses As New Queue(Of Button)(Buttons)
        Return Sub(f)
                   If Presses.Count > 0 Then Presses.Dequeue().PerformClick()
               End Sub
    End Function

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
