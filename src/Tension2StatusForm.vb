''' <summary>
''' Lets the user switch tension 2 on or off after confirming through the shared Respond dialog,
''' whose answer comes back in Response. Enabling shows tension 2 controls on OScope, opens serial
''' port 2 on mCP when mComs(1) allows, then sends the Fullscale2 value to the device and reads it
''' back to check it. Disabling, or failing to open the port, goes through DisableTension2, which
''' hides those controls again. Tension2Enabled is the shared flag, and the text box colour follows
''' it through TextChanged.
''' </summary>
Public Class Tension2StatusForm

    Private Sub Tension2Button_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles Tension2Button.Click

        Dim rc As Integer
        Dim FSNum As Integer
        Dim StrZeros As String
        Dim FSTest As String

        ' The button acts as a toggle: the current Tension2Enabled value decides which question is
        ' asked.
        If Tension2Enabled Then
            Respond.ResponseLabel.Text = "Would You Like To Disable Tension 2?"
            Respond.ShowDialog()
            If Response Then
                DisableTension2()

                Try
                    ' The port is closed only after the user confirms disabling, and Com2PortOpen
                    ' is cleared only if the close succeeds.
                    mCP.Close()
                    Com2PortOpen = False
                Catch ex As Exception
                    MsgBox("Error Closing COM Ports!")
                End Try

            End If
        Else
            Respond.ResponseLabel.Text = "Would You Like To Enable Tension 2?"
            Respond.ShowDialog()
            If Response Then
                Tension2Enabled = True
                Tension2TextBox.Text = "Enabled"
                OScope.TensionLabel2.Text = "Tension 2 Enabled"
                OScope.TensionLabel2.ForeColor = Color.Black
                OScope.AxSlider2.Visible = True
                OScope.TensionBox2.Visible = True

                ' Port 2 is opened only when mComs(1) is true; otherwise tension 2 is disabled
                ' again straight away.
                If mComs(1) Then
                    Try
                        mCP.Open(2, 38400, 8, Rs232.DataParity.Parity_None, Rs232.DataStopBit.StopBit_1, 1024)
                        Com2PortOpen = True

                    Catch
                        ' Without the port no tension 2 data can come, so the enable is undone.
                        MessageBox.Show("Error Opening Comm Port 2")
                        DisableTension2()
                    End Try
                Else
                    DisableTension2()
                    Com2PortOpen = False
                    MessageBox.Show("COM2 Port NON-EXISTENT - NO Tension 2 Information!")
                End If

                'Re-Initialize the Fullscale value First

                If Com2PortOpen Then
                    FSNum = Fullscale2
                    Fullscale2 = Str(FSNum).Trim
                    ' Pads the value to five digits before sending, e.g. 250 is under 1000, so it
                    ' becomes "00250" and the device receives "00250f".
                    If FSNum < 10 Then
                        StrZeros = "0000" & Fullscale2
                    ElseIf FSNum < 100 Then
                        StrZeros = "000" & Fullscale2
                    ElseIf FSNum < 1000 Then
                        StrZeros = "00" & Fullscale2
                    ElseIf FSNum < 10000 Then
                        StrZeros = "0" & Fullscale2
                    Else
                        StrZeros = Fullscale2

                    End If

                    ' Clearing first keeps earlier bytes from being taken as the reply.
                    mCP.ClearBothBuffers()
                    mCP.WriteStringToPort(StrZeros & "f")

                    'Wait to receive data from fullscale

                    Try
                        ' Reads one byte at a time until Read returns -1; an exception also ends
                        ' the wait and is ignored.
                        While mCP.Read(1) <> -1
                        End While
                    Catch ex2 As Exception
                    End Try

                    'Check for correct fullscale data
                    mCP.ClearBothBuffers()

                    mCP.WriteStringToPort("F")

                    ' The check runs only when exactly five bytes arrive; any other count gives no
                    ' message.
                    rc = mCP.Read(5)
                    If rc = 5 Then 'the 5 bytes that I am looking for
                        FSTest = mCP.InputStreamString
                        mCP.ClearBothBuffers()
                        StrZeros = Mid(FSTest, 1, 5)
                        ' Val compares numbers, so leading zeros do not matter: "00250" and "250"
                        ' both give 250.
                        If Val(StrZeros) <> Val(Fullscale2) Then
                            MessageBox.Show("Tension 2 Fullscale does NOT match - Re-enter value!")
                        End If
                    End If

                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Turns tension 2 off: clears Tension2Enabled, then shows it disabled here and on the main
    ''' window, whose tension 2 bar is hidden.
    ''' </summary>
    Public Sub DisableTension2()
        ' The flag is cleared before the text is set, so the TextChanged handler already sees it
        ' as false and colours the box red.
        Tension2Enabled = False
        Tension2TextBox.Text = "Disabled"
        OScope.TensionLabel2.Text = "Tension 2 Disabled"
        OScope.TensionLabel2.ForeColor = Color.Red
        OScope.AxSlider2.Visible = False
        OScope.TensionBox2.Visible = False
    End Sub

    Private Sub Tension2TextBox_TextChanged(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles Tension2TextBox.TextChanged

        ' Fires whenever the status text is set, so the callers set Tension2Enabled first to get
        ' green when enabled and red when disabled.
        If Tension2Enabled Then
            Tension2TextBox.BackColor = Color.Beige
            Tension2TextBox.ForeColor = Color.Green
        Else

            Tension2TextBox.BackColor = Color.Beige
            Tension2TextBox.ForeColor = Color.Red
        End If

    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ExitButton.Click

        ' Closing the form changes no tension or port state.
        Me.Close()
    End Sub

    Private Sub Tension2StatusForm_Load(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub DiffRadioButton_CheckedChanged(ByVal sender As Object, _
    ByVal e As System.EventArgs)

    End Sub

    Private Sub LoRadioButton_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles LoRadioButton.CheckedChanged

    End Sub

    Private Sub MARadioButton_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)

    End Sub

End Class
