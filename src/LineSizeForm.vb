''' <summary>
''' Sends a line-size selection to a device over the shared serial link oCP and reads three settings
''' back after each change. Each line-size radio handler runs only when its button becomes checked
''' outside startup. It sends an "N" command numbered 0 to 8 with a carriage return, drains and
''' clears the port, then queries "CC", "CP" and "CA" through GetParameters, retrying each up to
''' RETRYDEFINE times. Replies fill the shared TensionAlarm, TensionSD and SheaveFactor, and the two
''' tension values are scaled when TensionUnits is "K". The shared TimeDrive flag keeps one exchange
''' on the port at a time. The grooved-wheel button sends a single-letter command after a
''' confirmation dialog.
''' </summary>
Public Class LineSizeForm
    Dim ReadPort As String
    ''' <summary>
    ''' Holds the command text for the port. The grooved-wheel handler sets it inside its dialog
    ''' branches and sends it later in a shared step, so it must be assigned before that step runs.
    ''' </summary>
    Dim WritePort As String
    ''' <summary>
    ''' Holds the last reply from GetParameters. The value "-1" is treated as no answer and keeps
    ''' the retry loops going.
    ''' </summary>
    Dim Parameter As String = ""
    ''' <summary>
    ''' Attempt counter shared by all three query loops of a handler; the reset to 0 before each
    ''' loop is what gives every query its own full set of tries.
    ''' </summary>
    Dim Retry As Integer = 0
    ''' <summary>
    ''' Caps the query attempts. With 6, a loop whose every reply is "-1" stops after the sixth call
    ''' and leaves the target setting as it was.
    ''' </summary>
    Dim RETRYDEFINE As Integer = 6
    Private Sub LineSizeForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Selecting this size sends command "N0". CheckedChanged fires both for the button being
    ''' checked and for the one being unchecked, so the Checked test lets only the newly selected
    ''' button talk to the port.
    ''' </summary>
    Private Sub Button7_32_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7_32.CheckedChanged
        ' ProgramStart skips the whole exchange while it is set, so setting the buttons during
        ' startup sends nothing to the port.
        If Not ProgramStart Then
            If (SetLineSize.Button7_32.Checked = True) Then
                ' TimeDrive marks the serial link as busy. If another exchange already holds it,
                ' the selection changes on screen but nothing is sent or read back.
                If Not TimeDrive Then
                    TimeDrive = True
                    ' Clearing both buffers first keeps leftover bytes from an earlier exchange
                    ' from being read as part of this one.
                    oCP.ClearBothBuffers()
                    WritePort = "N0"
                    Dim usAscii As New System.Text.ASCIIEncoding
                    ' The command is ASCII-encoded with a trailing carriage return, so "N0"
                    ' becomes three bytes: N, 0 and CR.
                    Dim CommandWrite() As Byte = usAscii.GetBytes(WritePort & vbCr)
                    Try
                        oCP.WriteToPort(CommandWrite)        'send data.
                    Catch ex As Exception
                        ' A failed write only shows a message. The handler still drains the port
                        ' and runs all three queries afterward.
                        MessageBox.Show("Unable To Send N0 To Comm Port!")
                    End Try
                    Try
                        ' Reads one byte at a time until Read returns -1, throwing away whatever
                        ' arrived after the N command. Any exception simply ends the drain.
                        Do
                        Loop While (oCP.Read(1) <> -1)
                    Catch ex As Exception
                    End Try
                    ' The second clear comes after the drain, so the CC query starts from empty
                    ' buffers.
                    oCP.ClearBothBuffers()
                    Retry = 0
                    ' Do ... Loop Until runs the body before testing, so GetParameters is called
                    ' at least once per setting and at most RETRYDEFINE times.
                    Do
                        ' Requests "CC" with 5 as the second argument. Any reply other than "-1"
                        ' becomes the alarm tension.
                        Parameter = GetParameters("CC", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                ' With "K" units the reply is converted: Val reads the leading
                                ' number, it is multiplied by 0.4535924, Math.Round rounds to the
                                ' nearest whole number (ties to even), and Str adds a leading
                                ' space for a non-negative result. A reply "1000" gives 453.5924,
                                ' then 454, stored as " 454".
                                TensionAlarm = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                ' In other units the reply text is stored as received, without
                                ' rounding and without the leading space Str would add.
                                TensionAlarm = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        ' Same retry pattern for "CP", filling TensionSD.
                        Parameter = GetParameters("CP", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                ' A reply "500" gives 226.7962, rounded to 227 and stored as "
                                ' 227". A non-numeric reply makes Val return 0, so " 0" is stored.
                                TensionSD = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionSD = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        ' The "CA" query passes 4 instead of 5, and its reply goes to SheaveFactor
                        ' with no unit conversion.
                        Parameter = GetParameters("CA", 4)
                        If Parameter <> "-1" Then
                            SheaveFactor = Parameter
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    ' TimeDrive is released only after all three queries, which keeps other
                    ' handlers off the port for the whole exchange.
                    TimeDrive = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same exchange as the N0 handler, but sends "N1" for this size. Any change to the query
    ''' sequence has to be repeated in every size handler.
    ''' </summary>
    Private Sub Button9_32_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9_32.CheckedChanged
        If Not ProgramStart Then
            If (SetLineSize.Button9_32.Checked = True) Then
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    ' Only this command text and its error message differ from the other size
                    ' handlers.
                    WritePort = "N1"
                    Dim usAscii As New System.Text.ASCIIEncoding
                    Dim CommandWrite() As Byte = usAscii.GetBytes(WritePort & vbCr)
                    Try
                        oCP.WriteToPort(CommandWrite)        'send data.
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send N1 To Comm Port!")
                    End Try
                    Try
                        Do
                        Loop While (oCP.Read(1) <> -1)
                    Catch ex As Exception
                    End Try
                    ' Clears again after draining the reply to N1, so a late byte cannot be read
                    ' as the start of the CC answer.
                    oCP.ClearBothBuffers()
                    Retry = 0
                    Do
                        Parameter = GetParameters("CC", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                ' A reply "120" gives 54.431088, rounded to 54 and stored as "
                                ' 54". Val ignores blanks, so a padded reply converts the same
                                ' way.
                                TensionAlarm = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionAlarm = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CP", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                TensionSD = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionSD = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        ' SheaveFactor keeps its previous text if all six CA attempts return "-1".
                        Parameter = GetParameters("CA", 4)
                        If Parameter <> "-1" Then
                            SheaveFactor = Parameter
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    TimeDrive = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends "N2" for this size, then reads back the same three settings.
    ''' </summary>
    Private Sub Button5_16_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5_16.CheckedChanged
        If Not ProgramStart Then
            If (SetLineSize.Button5_16.Checked = True) Then
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "N2"
                    Dim usAscii As New System.Text.ASCIIEncoding
                    Dim CommandWrite() As Byte = usAscii.GetBytes(WritePort & vbCr)
                    Try
                        oCP.WriteToPort(CommandWrite)        'send data.
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send N2 To Comm Port!")
                    End Try
                    Try
                        Do
                        Loop While (oCP.Read(1) <> -1)
                    Catch ex As Exception
                    End Try
                    oCP.ClearBothBuffers()
                    Retry = 0
                    Do
                        Parameter = GetParameters("CC", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                ' A reply "250" gives 113.3981, rounded down to 113 and stored as
                                ' " 113".
                                TensionAlarm = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionAlarm = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CP", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                TensionSD = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionSD = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CA", 4)
                        If Parameter <> "-1" Then
                            SheaveFactor = Parameter
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    TimeDrive = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends "N3" for this size. The button names do not follow the order of the command digits, so
    ''' the mapping is fixed only by the string written at WritePort.
    ''' </summary>
    Private Sub Button3_8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3_8.CheckedChanged
        If Not ProgramStart Then
            If (SetLineSize.Button3_8.Checked = True) Then
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "N3"
                    Dim usAscii As New System.Text.ASCIIEncoding
                    Dim CommandWrite() As Byte = usAscii.GetBytes(WritePort & vbCr)
                    Try
                        oCP.WriteToPort(CommandWrite)        'send data.
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send N3 To Comm Port!")
                    End Try
                    Try
                        Do
                        Loop While (oCP.Read(1) <> -1)
                    Catch ex As Exception
                    End Try
                    oCP.ClearBothBuffers()
                    Retry = 0
                    Do
                        ' The CC loop must finish before CP starts, because both loops share
                        ' Parameter and Retry.
                        Parameter = GetParameters("CC", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                TensionAlarm = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionAlarm = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CP", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                TensionSD = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionSD = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CA", 4)
                        If Parameter <> "-1" Then
                            SheaveFactor = Parameter
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    TimeDrive = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends "N4" for this size. The rest of the exchange is the same as in the other size
    ''' handlers.
    ''' </summary>
    Private Sub Button7_16_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7_16.CheckedChanged
        If Not ProgramStart Then
            If (SetLineSize.Button7_16.Checked = True) Then
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "N4"
                    Dim usAscii As New System.Text.ASCIIEncoding
                    Dim CommandWrite() As Byte = usAscii.GetBytes(WritePort & vbCr)
                    Try
                        oCP.WriteToPort(CommandWrite)        'send data.
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send N4 To Comm Port!")
                    End Try
                    Try
                        Do
                        Loop While (oCP.Read(1) <> -1)
                    Catch ex As Exception
                    End Try
                    oCP.ClearBothBuffers()
                    Retry = 0
                    Do
                        Parameter = GetParameters("CC", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                ' Rounding uses the default to-even rule, so a product ending
                                ' exactly in .5 goes to the even whole number, for example 226.5
                                ' to 226.
                                TensionAlarm = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionAlarm = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CP", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                TensionSD = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionSD = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CA", 4)
                        If Parameter <> "-1" Then
                            SheaveFactor = Parameter
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    TimeDrive = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends "N5" for this size.
    ''' </summary>
    Private Sub Button15_32_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button15_32.CheckedChanged
        If Not ProgramStart Then
            If (SetLineSize.Button15_32.Checked = True) Then
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "N5"
                    Dim usAscii As New System.Text.ASCIIEncoding
                    Dim CommandWrite() As Byte = usAscii.GetBytes(WritePort & vbCr)
                    Try
                        oCP.WriteToPort(CommandWrite)        'send data.
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send N5 To Comm Port!")
                    End Try
                    Try
                        Do
                        Loop While (oCP.Read(1) <> -1)
                    Catch ex As Exception
                    End Try
                    ' The port is empty again before the first GetParameters call.
                    oCP.ClearBothBuffers()
                    Retry = 0
                    Do
                        Parameter = GetParameters("CC", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                TensionAlarm = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionAlarm = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CP", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                TensionSD = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionSD = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CA", 4)
                        If Parameter <> "-1" Then
                            SheaveFactor = Parameter
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    TimeDrive = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends "N6" for this size.
    ''' </summary>
    Private Sub Button474_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button474.CheckedChanged
        If Not ProgramStart Then
            If (SetLineSize.Button474.Checked = True) Then
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "N6"
                    Dim usAscii As New System.Text.ASCIIEncoding
                    Dim CommandWrite() As Byte = usAscii.GetBytes(WritePort & vbCr)
                    Try
                        oCP.WriteToPort(CommandWrite)        'send data.
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send N6 To Comm Port!")
                    End Try
                    Try
                        Do
                        Loop While (oCP.Read(1) <> -1)
                    Catch ex As Exception
                    End Try
                    oCP.ClearBothBuffers()
                    Retry = 0
                    Do
                        Parameter = GetParameters("CC", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                ' TensionUnits is read on each pass, so the conversion follows
                                ' whatever unit setting is current when the reply arrives.
                                TensionAlarm = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionAlarm = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CP", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                TensionSD = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionSD = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CA", 4)
                        If Parameter <> "-1" Then
                            SheaveFactor = Parameter
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    TimeDrive = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends "N7" for this size.
    ''' </summary>
    Private Sub Button484_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button484.CheckedChanged
        If Not ProgramStart Then
            If (SetLineSize.Button484.Checked = True) Then
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "N7"
                    Dim usAscii As New System.Text.ASCIIEncoding
                    Dim CommandWrite() As Byte = usAscii.GetBytes(WritePort & vbCr)
                    Try
                        oCP.WriteToPort(CommandWrite)        'send data.
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send N7 To Comm Port!")
                    End Try
                    Try
                        Do
                        Loop While (oCP.Read(1) <> -1)
                    Catch ex As Exception
                    End Try
                    oCP.ClearBothBuffers()
                    Retry = 0
                    Do
                        Parameter = GetParameters("CC", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                TensionAlarm = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionAlarm = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CP", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                TensionSD = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionSD = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        ' As in every handler, the CA query is tried last, after both tension
                        ' values have been attempted.
                        Parameter = GetParameters("CA", 4)
                        If Parameter <> "-1" Then
                            SheaveFactor = Parameter
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    TimeDrive = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing only dismisses the form. Each size choice was already sent when its button was
    ''' checked.
    ''' </summary>
    Private Sub ExitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends "N8" like the fixed sizes, and also tracks LineOther. When this button loses its
    ''' check, it resets WheelSize.
    ''' </summary>
    Private Sub ButtonOther_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOther.CheckedChanged
        If Not ProgramStart Then
            If (SetLineSize.ButtonOther.Checked = True) Then
                ' LineOther is set before the TimeDrive test, so it records the choice even when
                ' the port is busy and no command goes out.
                LineOther = True
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "N8"
                    Dim usAscii As New System.Text.ASCIIEncoding
                    Dim CommandWrite() As Byte = usAscii.GetBytes(WritePort & vbCr)
                    Try
                        oCP.WriteToPort(CommandWrite)        'send data.
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send N8 To Comm Port!")
                    End Try
                    Try
                        Do
                        Loop While (oCP.Read(1) <> -1)
                    Catch ex As Exception
                    End Try
                    oCP.ClearBothBuffers()
                    Retry = 0
                    Do
                        Parameter = GetParameters("CC", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                TensionAlarm = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionAlarm = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CP", 5)
                        If Parameter <> "-1" Then
                            If TensionUnits = "K" Then
                                TensionSD = Str(Math.Round(Val(Parameter) * 0.4535924))
                            Else
                                TensionSD = Parameter
                            End If
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    Retry = 0
                    Do
                        Parameter = GetParameters("CA", 4)
                        If Parameter <> "-1" Then
                            SheaveFactor = Parameter
                        End If
                        Retry = Retry + 1
                    Loop Until Retry = RETRYDEFINE Or Parameter <> "-1"
                    TimeDrive = False
                End If
            Else
                ' Runs when this button loses its check because another size was picked. LineOther
                ' is cleared and WheelSize goes back to a default chosen by DepthUnits. Nothing is
                ' sent to the port in this branch.
                LineOther = False
                ' WheelSize is text: "2.0000" when DepthUnits is "F", and ".6096" for any other
                ' unit code.
                If DepthUnits = "F" Then
                    WheelSize = "2.0000"
                Else
                    WheelSize = ".6096"
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Colours the YES/NO text from GroovedWheel: green when it is True, red otherwise, on a beige
    ''' background either way. The flag is read when the text changes, so it must be updated before
    ''' Text is assigned.
    ''' </summary>
    Private Sub GroovedWheelTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroovedWheelTextBox.TextChanged
        If GroovedWheel Then
            GroovedWheelTextBox.BackColor = Color.Beige
            GroovedWheelTextBox.ForeColor = Color.Green
        Else
            GroovedWheelTextBox.BackColor = Color.Beige
            GroovedWheelTextBox.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation through the Respond dialog, which answers through the shared Response
    ''' flag. On a yes it flips GroovedWheel, updates the text box and sends "V" when switching off
    ''' or "H" when switching on.
    ''' </summary>
    Private Sub GroovedWheelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroovedWheelButton.Click
        If GroovedWheel Then
            Respond.ResponseLabel.Text = "Are You Sure That You Do Not Have A DEEP Grooved Wheel?"
            Respond.ShowDialog()
            ' Response is read right after ShowDialog returns. Declining leaves GroovedWheel, the
            ' text and WritePort unchanged.
            If Response Then
                ' GroovedWheel changes before the text, so the TextChanged handler picks the new
                ' colour, red in this case.
                GroovedWheel = False
                GroovedWheelTextBox.Text = "NO"
                WritePort = "V"
            End If
        Else
            Respond.ResponseLabel.Text = "Are You Sure That You Do Have A DEEP Grooved Wheel?"
            Respond.ShowDialog()
            If Response Then
                ' Set before the text for the same reason, so "YES" is drawn in green.
                GroovedWheel = True
                GroovedWheelTextBox.Text = "YES"
                WritePort = "H"
            End If
        End If
        ' Response is tested again so that only a confirmed change is sent. It is reset to False
        ' so the next dialog starts from a clear answer.
        If Response Then
            Response = False
            ' If another exchange holds TimeDrive, the on-screen state has already changed but the
            ' command is not sent.
            If Not TimeDrive Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                Dim usAscii As New System.Text.ASCIIEncoding
                ' Unlike the N commands, the letter is sent without a carriage return, and no
                ' reply is drained or read.
                Dim CommandWrite() As Byte = usAscii.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(CommandWrite)        'send data.
                Catch ex As Exception
                    MessageBox.Show("Unable To Send DEEP Grooved Wheel Command To Comm Port!")
                End Try
                ' No reply is awaited, so TimeDrive is held only for the single write.
                TimeDrive = False
            End If
        End If
    End Sub

End Class
