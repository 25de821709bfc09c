''' <summary>
''' Lets the user switch encoder 1, encoder 2 and the corrected or raw count output on the connected
''' unit. Each button first asks for confirmation through the Respond dialog and reads the answer
''' from the shared Response flag once the dialog closes. On a yes it updates the shared state and
''' sends a one-character command through oCP. The shared TimeDrive flag is set around each send,
''' and no command is sent while it is already set. A failed send flips the changed flag back.
''' </summary>
Public Class EncoderStatusForm

    ''' <summary>
    ''' Holds the one-character command picked by the latest confirmed click. It is set only in the
    ''' same branch that leaves Response true, so it is only sent after a yes.
    ''' </summary>
    Dim WritePort As String

    Private Sub Encoder2TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Close()
    End Sub

    ''' <summary>
    ''' Runs when Encoder1Button_Click sets the text. The background stays beige in both states, and
    ''' the text is green when the encoder is enabled and red when it is disabled.
    ''' </summary>
    Private Sub Encoder1TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Encoder1TextBox.TextChanged
        If Encoder1Enabled Then
            Encoder1TextBox.BackColor = Color.Beige
            Encoder1TextBox.ForeColor = Color.Green
        Else
            Encoder1TextBox.BackColor = Color.Beige
            Encoder1TextBox.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Disabling sends "H" and relabels the scope's depth as MARK DEPTH. Enabling sends "p" and
    ''' relabels it as ENCODER DEPTH. In both cases the label uses meters when DepthUnits is "M" and
    ''' feet otherwise.
    ''' </summary>
    Private Sub Encoder1Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Encoder1Button.Click
        Dim WriteBuffer As Byte()
        Dim Ascii As New System.Text.ASCIIEncoding

        If Encoder1Enabled Then
            Respond.ResponseLabel.Text = "Would You Like To Disable Encoder 1?"
            Respond.ShowDialog()
            If Response Then
                Encoder1Enabled = False
                Encoder1TextBox.Text = "Disabled"
                If DepthUnits = "M" Then
                    OScope.DepthLabel.Text = "MARK DEPTH (meters)"
                Else
                    OScope.DepthLabel.Text = "MARK DEPTH (feet)"
                End If
                WritePort = "H"
            End If
        Else
            Respond.ResponseLabel.Text = "Would You Like To Enable Encoder 1?"
            Respond.ShowDialog()
            If Response Then
                Encoder1Enabled = True
                Encoder1TextBox.Text = "Enabled"
                If DepthUnits = "M" Then
                    OScope.DepthLabel.Text = "ENCODER DEPTH (meters)"
                Else
                    OScope.DepthLabel.Text = "ENCODER DEPTH (feet)"
                End If
                WritePort = "p"
            End If
        End If
        ' Response is cleared here so the next click starts with no answer. On a no it is already
        ' False and nothing is sent.
        If Response Then
            Response = False
            If TimeDrive = False Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                ' ASCII encoding turns the one-character command into a single byte.
                WriteBuffer = Ascii.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(WriteBuffer)
                Catch ex As Exception
                    ' The unit never got the command, so the flag, text box and depth label go
                    ' back. TimeDrive is still reset below, so later commands are not blocked.
                    MessageBox.Show("Unable To Send Encoder Command To Comm Port!")
                    Encoder1Enabled = Not Encoder1Enabled
                    Encoder1TextBox.Text = If(Encoder1Enabled, "Enabled", "Disabled")
                    OScope.DepthLabel.Text = If(Encoder1Enabled, "ENCODER", "MARK") & " DEPTH (" & If(DepthUnits = "M", "meters", "feet") & ")"
                End Try
                TimeDrive = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only while encoder 1 is enabled. It sends "z" to disable encoder 2 and "y" to enable
    ''' it.
    ''' </summary>
    Private Sub Encoder2Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim WriteBuffer As Byte()
        Dim Ascii As New System.Text.ASCIIEncoding

        If Encoder1Enabled Then
            If Encoder2Enabled Then
                Respond.ResponseLabel.Text = "Would You Like To Disable Encoder 2?"
                Respond.ShowDialog()
                If Response Then
                    Encoder2Enabled = False
                    WritePort = "z"
                End If
            Else
                Respond.ResponseLabel.Text = "Would You Like To Enable Encoder 2?"
                Respond.ShowDialog()
                If Response Then
                    Encoder2Enabled = True
                    WritePort = "y"
                End If
            End If
            ' This check sits inside the encoder 1 block, so when encoder 1 is disabled no dialog
            ' appears and Response is left as it was.
            If Response Then
                Response = False
                If TimeDrive = False Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WriteBuffer = Ascii.GetBytes(WritePort)
                    Try
                        oCP.WriteToPort(WriteBuffer)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send Encoder Command To Comm Port!")
                        ' Only the flag is flipped back here, because this handler shows no text
                        ' box or label for encoder 2.
                        Encoder2Enabled = Not Encoder2Enabled
                    End Try
                    TimeDrive = False
                End If
            End If
        End If
    End Sub

    Private Sub EncoderStatusForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Both answers send the same "+" command. CorrectedOut records which of the two output modes
    ''' was chosen last.
    ''' </summary>
    Private Sub EncoderOutButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim WriteBuffer As Byte()
        Dim Ascii As New System.Text.ASCIIEncoding
        If CorrectedOut Then
            Respond.ResponseLabel.Text = "Would You Like To Output Raw Counts?"
            Respond.ShowDialog()
            If Response Then
                CorrectedOut = False
                WritePort = "+"
            End If
        Else
            Respond.ResponseLabel.Text = "Would You Like To Output Corrected Counts?"
            Respond.ShowDialog()
            If Response Then
                CorrectedOut = True
                WritePort = "+"
            End If
        End If
        If Response Then
            Response = False
            If TimeDrive = False Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                WriteBuffer = Ascii.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(WriteBuffer)
                Catch ex As Exception
                    MessageBox.Show("Unable To Send Corrected Out Command To Comm Port!")
                    ' The flag goes back so it still matches the unit's mode when the command did
                    ' not go out.
                    CorrectedOut = Not CorrectedOut
                End Try
                TimeDrive = False
            End If
        End If
    End Sub

    Private Sub EncoderOutTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not CorrectedOut Then
        End If
    End Sub

End Class
