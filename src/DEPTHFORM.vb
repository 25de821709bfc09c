''' <summary>
''' Edits depth settings and sends them as short ASCII commands through the shared port object oCP.
''' It also asks the device for encoder and offset readings. Every handler that uses the port first
''' checks the shared TimeDrive flag and then sets it, so two exchanges never overlap. The flag is
''' cleared once the exchange is over. Entered values come from the GetInput dialog, and only count
''' when UpdateData is set after it closes. Readings are shown in the RawEncoder dialog.
''' </summary>
Public Class DepthForm

    ''' <summary>
    ''' WritePort holds the text of the last command. ByteArray is rebuilt from it, usually with a
    ''' carriage return added as the end-of-command marker.
    ''' </summary>
    Private ReadPort As String = " "
    Private WritePort As String = " "
    Private Encoding As New System.Text.ASCIIEncoding
    Private ByteArray() As Byte = Encoding.GetBytes(WritePort & vbCr)


    ''' <summary>
    ''' For example, entering 1500 while SurfaceAlarm is 100 stores DEPTH as "1500" and arms the
    ''' depth alarm. It also disarms the surface shutdown and sends "Z1500" plus a carriage return.
    ''' </summary>
    Private Sub SetDepthButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetDepthButton.Click
        GetInput.NewLabel.Text = "Set Depth"
        GetInput.PreviousValue.Text = DEPTH
        GetInput.Note.Text = "Valid Range: -9999.9 -> 99999.8"
        GetInput.ShowDialog()
        If UpdateData Then
            ' The bounds are exclusive, so -10000 and 100000 themselves are refused.
            If Val(GetInput.NewValue.Text) > -10000 And Val(GetInput.NewValue.Text) < 100000 Then
                DEPTH = GetInput.NewValue.Text
                ' Val compares the text numerically, so a depth equal to SurfaceAlarm still arms
                ' the depth alarm.
                If Val(DEPTH) >= Val(SurfaceAlarm) Then
                    DepthAlarmArmed = True
                    SurfaceShutdownArmed = False
                Else
                    DepthAlarmArmed = False
                End If
                ' The simulator is stopped whenever a new depth is accepted, even if the port is
                ' busy and the command is not sent.
                SimSpeed = "0"
                SimulatorOn = False
                ' When another exchange already holds TimeDrive, DEPTH is still updated here but
                ' no Z command goes out.
                If TimeDrive = False Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "Z" & DEPTH.Trim
                    ByteArray = Encoding.GetBytes(WritePort & vbCr)
                    Try
                        oCP.WriteToPort(ByteArray)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send Z To Comm Port!")
                    End Try
                    ' The flag is cleared even after a failed write, because the Catch only shows
                    ' a message.
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
            End If
        End If
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends a bare "?" with no carriage return, unlike the other commands. The local ByteArray and
    ''' Encoding hide the fields of the same name.
    ''' </summary>
    Private Sub AddFootButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TimeDrive = False Then
            TimeDrive = True
            oCP.ClearBothBuffers()
            WritePort = "?"
            Dim ByteArray() As Byte
            Dim Encoding As New System.Text.ASCIIEncoding
            ByteArray = Encoding.GetBytes(WritePort)
            Try
                oCP.WriteToPort(ByteArray)
            Catch ex As Exception
                MessageBox.Show("Unable To Send ? To Comm Port!")
            End Try
            TimeDrive = False
        End If
    End Sub

    ''' <summary>
    ''' Sends a bare "q" with no carriage return, using the same busy-flag pattern as the "?"
    ''' command.
    ''' </summary>
    Private Sub SubFootButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TimeDrive = False Then
            TimeDrive = True
            oCP.ClearBothBuffers()
            WritePort = "q"
            Dim ByteArray() As Byte
            Dim Encoding As New System.Text.ASCIIEncoding
            ByteArray = Encoding.GetBytes(WritePort)
            Try
                oCP.WriteToPort(ByteArray)
            Catch ex As Exception
                MessageBox.Show("Unable To Send q To Comm Port!")
            End Try
            TimeDrive = False
        End If
    End Sub

    ''' <summary>
    ''' Sends "C)" plus a carriage return, then reads 7 characters and shows them as the encoder 2
    ''' value.
    ''' </summary>
    Private Sub Raw2Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TimeDrive = False Then
            TimeDrive = True
            oCP.ClearBothBuffers()
            WritePort = "C)"
            Dim ByteArray() As Byte
            Dim Encoding As New System.Text.ASCIIEncoding
            ByteArray = Encoding.GetBytes(WritePort & vbCr)
            Try
                oCP.WriteToPort(ByteArray)
            Catch ex As Exception
                MessageBox.Show("Unable To Send C To Comm Port!")
            End Try
            ' A failed read is ignored, so whatever InputStreamString holds is still shown.
            Try
                oCP.Read(7)
            Catch ex As Exception
            End Try
            Encoder2Raw = oCP.InputStreamString
            oCP.ClearBothBuffers()
            RawEncoder.Note1.Text = "Encoder 2 Raw Depth"
            RawEncoder.RawEncoderTextBox.Text = Encoder2Raw
            ' The dialog is modal and TimeDrive stays set while it is open. Until it closes, the
            ' other handlers skip their port writes.
            RawEncoder.ShowDialog()
            TimeDrive = False
        End If
    End Sub

    ''' <summary>
    ''' Same exchange as the encoder 2 handler, but the command is "C(" and the reply is kept in
    ''' Encoder1Raw.
    ''' </summary>
    Private Sub Raw1Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TimeDrive = False Then
            TimeDrive = True
            oCP.ClearBothBuffers()
            WritePort = "C("
            Dim ByteArray() As Byte
            Dim Encoding As New System.Text.ASCIIEncoding
            ByteArray = Encoding.GetBytes(WritePort & vbCr)
            Try
                oCP.WriteToPort(ByteArray)
            Catch ex As Exception
                MessageBox.Show("Unable To Send C To Comm Port!")
            End Try
            Try
                oCP.Read(7)
            Catch ex As Exception
            End Try
            Encoder1Raw = oCP.InputStreamString
            oCP.ClearBothBuffers()
            RawEncoder.Note1.Text = "Encoder 1 Raw Depth"
            RawEncoder.RawEncoderTextBox.Text = Encoder1Raw
            RawEncoder.ShowDialog()
            TimeDrive = False
        End If
    End Sub

    ''' <summary>
    ''' Same exchange with the command "C*". The 7-character reply is stored in Offset.
    ''' </summary>
    Private Sub OffsetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TimeDrive = False Then
            TimeDrive = True
            oCP.ClearBothBuffers()
            WritePort = "C*"
            Dim ByteArray() As Byte
            Dim Encoding As New System.Text.ASCIIEncoding
            ByteArray = Encoding.GetBytes(WritePort & vbCr)
            Try
                oCP.WriteToPort(ByteArray)
            Catch ex As Exception
                MessageBox.Show("Unable To Send * To Comm Port!")
            End Try
            Try
                oCP.Read(7)
            Catch ex As Exception
            End Try
            Offset = oCP.InputStreamString
            oCP.ClearBothBuffers()
            RawEncoder.Note1.Text = "Cummulative Depth Offset"
            RawEncoder.RawEncoderTextBox.Text = Offset
            RawEncoder.ShowDialog()
            TimeDrive = False
        End If
    End Sub

    ''' <summary>
    ''' Unlike SetDepth, both limits here are inclusive. The limits depend on DepthUnits: ±3.05 in
    ''' metres, otherwise ±10.
    ''' </summary>
    Private Sub ShimButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShimButton.Click

        GetInput.PreviousValue.Text = Shim
        GetInput.NewLabel.Text = "Set Depth Shim"
        Dim MaxLimit As Double
        Dim MinLimit As Double
        If DepthUnits = "M" Then
            MinLimit = -3.05
            MaxLimit = 3.05
            GetInput.Note.Text = "Range: -3.05 - 3.05 M/305M"
        Else
            MinLimit = -10.0
            MaxLimit = 10.0
            GetInput.Note.Text = "Range: -10.00 - 10.00 ft/Kft"
        End If
        GetInput.ShowDialog()
        If UpdateData Then
            If Val(GetInput.NewValue.Text) >= MinLimit And Val(GetInput.NewValue.Text) <= MaxLimit Then
                Shim = GetInput.NewValue.Text
                If TimeDrive = False Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    Dim TempUnits As String
                    ' The device gets the shim in feet. For example, 1.5 M becomes
                    ' Str(4.92125985), which is " 4.92125985".
                    If DepthUnits = "M" Then
                        TempUnits = Str(Val(Shim) * 3.2808399)
                    Else
                        TempUnits = Shim
                    End If
                    ' Trim drops the leading space that Str puts before non-negative numbers,
                    ' giving "%4.92125985".
                    WritePort = "%" & TempUnits.Trim
                    Dim ByteArray() As Byte
                    Dim Encoding As New System.Text.ASCIIEncoding
                    ByteArray = Encoding.GetBytes(WritePort & vbCr)
                    Try
                        oCP.WriteToPort(ByteArray)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send % To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
            End If
        End If
    End Sub

    Private Sub DepthForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
