' Lets the operator clear the mark state, either the minor mark count alone or the mark and depth
' records together. Each reset button asks for confirmation through the Respond dialog and reads
' the answer from the shared Response flag. On a yes, it resets the counters and the OScope lamps,
' writes a one-character command to the serial port through oCP, and appends a timestamped line to
' both log files.
Partial Public Class MarkResetForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub ResetMarksOnlyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetMarksOnlyButton.Click
        Dim LogString As String
        LogString = "Reset Marks Only Command"
        Respond.ResponseLabel.Text = "Are You Sure That You Want To Reset Marks?"
        Respond.ShowDialog()
        ' ShowDialog blocks until Respond closes, so Response already holds the operator's answer
        ' when it is tested here.
        If Response Then
            ' Response is cleared at once so the next prompt does not start from a stale yes.
            Response = False
            FirstTime = True
            MinorMarkCounter = 0.0
            OScope.LampMajorBig.StartColor = Color.Red
            OScope.LampMajorBig.EndColor = Color.Red
            OScope.MinorMarkTextBox.BackColor = Color.Red
            OScope.LampMinorBigTop.StartColor = Color.LightGray
            OScope.LampMinorBigTop.EndColor = Color.LightGray
            OScope.LampMinorBigBottom.StartColor = Color.LightGray
            OScope.LampMinorBigBottom.EndColor = Color.LightGray
            oCP.ClearBothBuffers()
            Dim Commands As String = "}"
            Dim bytCommands As Byte()
            Dim encCommands As New System.Text.ASCIIEncoding()
            bytCommands = encCommands.GetBytes(Commands)
            ' A failed write only shows a message. The reset of local state and both log writes
            ' still go ahead.
            Try
                oCP.WriteToPort(bytCommands)
            Catch ex As Exception
                MessageBox.Show("Unable To Send O To Comm Port!")
            End Try
            TimeDrive = False
            OScope.MinorMarkTextBox.Text = ""
            ThresholdChanged = True

            Try
                ' Each line is TimeString, the command character and the description, separated by
                ' spaces, for example "<time> } Reset Marks Only Command".
                PrintLine(FileHandle, TimeString & " " & Commands & " " & LogString)
            Catch
                MsgBox("Error Appending To Hoistman Log File")
            Finally

            End Try

            ' Each log gets its own Try, so an error on the hoistman log does not stop the mark
            ' log from being written.
            Try
                PrintLine(MMKFileHandle, TimeString & " " & Commands & " " & LogString)
            Catch
                MsgBox("Error Appending To Mark Log File")
            Finally

            End Try
        End If
    End Sub
    ''' <summary>
    ''' This follows the same sequence as the marks-only reset. It also zeroes MajorMarkCounter,
    ''' sends "O" instead, and empties the mark table, the depth and the major mark box.
    ''' </summary>
    Private Sub ResetMarksAndDepthButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetMarksAndDepthButton.Click
        Dim LogString As String
        LogString = "Reset Marks And Depth Command"
        Respond.ResponseLabel.Text = "Are You Sure That You Want To Reset Marks And Depth?"
        Respond.ShowDialog()
        If Response Then
            Response = False
            FirstTime = True
            MinorMarkCounter = 0.0
            MajorMarkCounter = 0.0
            OScope.LampMajorBig.StartColor = Color.Red
            OScope.LampMajorBig.EndColor = Color.Red
            OScope.MinorMarkTextBox.BackColor = Color.Red
            OScope.LampMinorBigTop.StartColor = Color.LightGray
            OScope.LampMinorBigTop.EndColor = Color.LightGray
            OScope.LampMinorBigBottom.StartColor = Color.LightGray
            OScope.LampMinorBigBottom.EndColor = Color.LightGray
            oCP.ClearBothBuffers()
            Dim Commands As String = "O"
            Dim bytCommands As Byte()
            Dim encCommands As New System.Text.ASCIIEncoding()
            bytCommands = encCommands.GetBytes(Commands)
            Try
                oCP.WriteToPort(bytCommands)
            Catch ex As Exception
                MessageBox.Show("Unable To Send O To Comm Port!")
            End Try
            TimeDrive = False
            ' ReDim to index 0 leaves a one-element array holding "". The index then moves to 1,
            ' so the next mark is stored after that empty slot.
            MarkTableIndex = 0
            ReDim MarkTableArray(MarkTableIndex)
            MarkTableArray(MarkTableIndex) = ""
            MarkTableIndex = MarkTableIndex + 1
            MarkDepth = ""
            OScope.MinorMarkTextBox.Text = ""
            OScope.MajorMarkTextBox.Text = ""
            ThresholdChanged = True

            Try
                PrintLine(FileHandle, TimeString & " " & Commands & " " & LogString)
            Catch
                MsgBox("Error Appending To Hoistman Log File")
            Finally

            End Try

            Try
                PrintLine(MMKFileHandle, TimeString & " " & Commands & " " & LogString)
            Catch
                MsgBox("Error Appending To Mark Log File")
            Finally

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Closing the form changes no mark state.
    ''' </summary>
    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub
End Class
