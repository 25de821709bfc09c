' Lets the operator edit alarm and shutdown thresholds and send alarm, relay and shutdown commands
' to a device through the shared port object oCP. Each threshold handler fills the shared GetInput
' dialog with a label, the current value and a range note. If UpdateData is set after the dialog
' closes, the handler checks the entry, stores its text in a shared setting, converts metric
' entries to feet or pounds, and writes a command letter, the number and a carriage return as
' ASCII. Each command handler asks for confirmation through Respond, acts only when Response is
' set, clears Response, and sends one character with no carriage return. Every write is guarded by
' the shared TimeDrive flag: it is set before the buffers are cleared and the write is made, and
' cleared afterwards; when it is already set, the write is skipped while the new setting stays
' stored.
Partial Public Class AlarmButtons

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim ReadPort As String = " "
    ''' <summary>
    ''' Holds the command text a handler has just built; every handler overwrites it before
    ''' encoding, so nothing in it carries over from one click to the next.
    ''' </summary>
    Dim WritePort As String = " "

    ''' <summary>
    ''' Sets the surface alarm depth and sends it as command A, always expressed in feet on the
    ''' wire.
    ''' </summary>
    Private Sub SurfAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SurfAlarm.Click
        GetInput.NewLabel.Text = "Set Surface Alarm"
        GetInput.PreviousValue.Text = SurfaceAlarm
        Dim MaxRange As Integer
        ' DepthUnits "M" selects metres; any other value is handled as feet, both for the range
        ' and for the conversion below.
        If DepthUnits = "M" Then
            ' 304 m × 3.2808399 ≈ 997.4 ft, which rounds to 997 and stays inside the 999 ft limit
            ' used for feet.
            MaxRange = 304
            GetInput.Note.Text = "Range: 0 - 304 Mt"
        Else
            MaxRange = 999
            GetInput.Note.Text = "Range: 0 - 999 Ft"
        End If
        GetInput.ShowDialog()
        ' UpdateData is the shared flag read after GetInput closes; when it is False the entry is
        ' ignored and the stored alarm is unchanged.
        If UpdateData Then
            ' An entry of 0 is accepted. The number entered is what gets stored in SurfaceAlarm.
            If Val(GetInput.NewValue.Text) >= 0 And Val(GetInput.NewValue.Text) <= MaxRange Then
                SurfaceAlarm = GetInput.NewValue.Text
                ' When the current DEPTH reading is shallower than the new surface alarm, both
                ' armed flags are cleared; for example, DEPTH 50 with a new alarm of 100 clears
                ' them, while DEPTH 150 leaves them as they were.
                If Val(DEPTH) < Val(SurfaceAlarm) Then
                    DepthAlarmArmed = False
                    SurfaceShutdownArmed = False
                End If
                Dim SurfaceAlarmToSend As String
                If DepthUnits = "M" Then
                    ' Metres become whole feet before sending: 100 m × 3.2808399 = 328.08, which
                    ' Math.Round turns into 328. Str yields " 328" with a leading sign space, and
                    ' the Trim below removes it, so the command is "A328".
                    SurfaceAlarmToSend = Str(Math.Round(Val(SurfaceAlarm) * 3.2808399))
                Else
                    SurfaceAlarmToSend = SurfaceAlarm
                End If
                ' While TimeDrive is already set no command is written, but SurfaceAlarm has
                ' already taken the new value above.
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "A" & SurfaceAlarmToSend.Trim
                    Dim WriteBuffer() As Byte
                    Dim asciiEncoding As New System.Text.ASCIIEncoding()
                    ' The carriage return ends every value command; the single-letter commands
                    ' further down are sent without one.
                    WriteBuffer = asciiEncoding.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(WriteBuffer)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send A To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value " & _
                 "NOT Accepted!", "                   ERROR!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the tension alarm, sent as command M in pounds, and kept strictly below the tension
    ''' shutdown value.
    ''' </summary>
    Private Sub TenAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TenAlarm.Click
        GetInput.NewLabel.Text = "Set Tension Alarm"
        GetInput.PreviousValue.Text = TensionAlarm
        Dim MaxRange As Integer
        If TensionUnits = "K" Then
            ' 9071 kg × 2.2046226 ≈ 19998.1 lb, which rounds to 19998, inside the 19999 lb limit.
            MaxRange = 9071
            GetInput.Note.Text = "Range: 0.1 - 9071 AND < S/D"
        Else
            MaxRange = 19999
            GetInput.Note.Text = "Range: 0.1 - 19999 AND < S/D"
        End If
        GetInput.ShowDialog()
        If UpdateData Then
            ' All three tests must pass: at least 0.1, at most MaxRange, and strictly below the
            ' current TensionSD. This means the alarm cannot be set equal to or above the shutdown
            ' value from this dialog.
            If Val(GetInput.NewValue.Text) >= 0.1 And Val(GetInput.NewValue.Text) <= MaxRange And Val(GetInput.NewValue.Text) < TensionSD Then
                TensionAlarm = GetInput.NewValue.Text
                Dim TensionAlarmToSend As String
                If TensionUnits = "K" Then
                    ' Example: 1000 kg × 2.2046226 = 2204.6, which rounds to 2205 and is sent as
                    ' "M2205". Math.Round uses banker's rounding by default, so an exact .5 goes
                    ' to the even whole number.
                    TensionAlarmToSend = Str(Math.Round(Val(TensionAlarm) * 2.2046226))
                Else
                    TensionAlarmToSend = TensionAlarm
                End If
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "M" & TensionAlarmToSend.Trim
                    Dim WriteBuffer() As Byte
                    Dim asciiEncoding As New System.Text.ASCIIEncoding()
                    WriteBuffer = asciiEncoding.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(WriteBuffer)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send M To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value " & _
                 "NOT Accepted!", "                   ERROR!")
            End If
        End If
    End Sub

    Private Sub AlarmButtons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Close()
    End Sub

    ''' <summary>
    ''' Counterpart of TenAlarm_Click: sets the tension shutdown value, sent as command G. It must
    ''' be strictly greater than TensionAlarm, so the two checks keep alarm below shutdown from both
    ''' sides.
    ''' </summary>
    Private Sub TenSD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetInput.NewLabel.Text = "Set Tension S/D"
        GetInput.PreviousValue.Text = TensionSD
        Dim MaxRange As Integer
        If TensionUnits = "K" Then
            MaxRange = 9071
            GetInput.Note.Text = "Range: 0.1 - 9071 AND > Alarm"
        Else
            MaxRange = 19999
            GetInput.Note.Text = "Range: 0.1 - 19999 AND > Alarm"
        End If
        GetInput.ShowDialog()
        If UpdateData Then
            If Val(GetInput.NewValue.Text) >= 0.1 And Val(GetInput.NewValue.Text) <= MaxRange And Val(GetInput.NewValue.Text) > TensionAlarm Then
                TensionSD = GetInput.NewValue.Text

                Dim TensionSDtoSend As String
                If TensionUnits = "K" Then
                    TensionSDtoSend = Str(Math.Round(Val(TensionSD) * 2.2046226))
                Else
                    TensionSDtoSend = TensionSD
                End If
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "G" & TensionSDtoSend.Trim
                    Dim WriteBuffer() As Byte
                    Dim asciiEncoding As New System.Text.ASCIIEncoding()
                    WriteBuffer = asciiEncoding.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(WriteBuffer)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send G To Comm Port!")
                    End Try
                    TimeDrive = False
                End If

            Else
                MessageBox.Show("Out-Of-Range Value " & _
                 "NOT Accepted!", "                   ERROR!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the AlarmVolume dialog modally; nothing here reads a result from it afterwards.
    ''' </summary>
    Private Sub AlarmVolumeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlarmVolumeButton.Click
        AlarmVolume.ShowDialog()
    End Sub

    ''' <summary>
    ''' Turns the minor mark alarm off by sending a lone "n" once the user confirms.
    ''' </summary>
    Private Sub AlarmOffButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlarmOffButton.Click
        Respond.ResponseLabel.Text = "Would You Like To Turn Minor Mark Alarm Off ?"
        Respond.ShowDialog()
        ' Response is set by the Respond dialog and cleared here at once, so the next confirmation
        ' starts from False.
        If Response Then
            Response = False
            If Not TimeDrive Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                WritePort = "n"
                Dim WriteBuffer() As Byte
                Dim asciiEncoding As New System.Text.ASCIIEncoding()
                WriteBuffer = asciiEncoding.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(WriteBuffer)
                Catch ex As Exception
                    MessageBox.Show("Unable To Send n To Comm Port!")
                End Try
                TimeDrive = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the differential tension shutdown value, sent as command ")"; it must exceed
    ''' DeltaTensionAlarm.
    ''' </summary>
    Private Sub DiffTensionSDAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetInput.NewLabel.Text = "Set Diff Tension S/D"
        GetInput.PreviousValue.Text = DeltaTensionSD
        Dim MaxRange As Integer
        If TensionUnits = "K" Then
            ' 2268 kg × 2.2046226 ≈ 5000.1 lb, which rounds to the 5000 lb imperial limit.
            MaxRange = 2268
            GetInput.Note.Text = "Range: 0.1 - 2268 AND > Alarm"
        Else
            MaxRange = 5000
            GetInput.Note.Text = "Range: 0.1 - 5000 AND > Alarm"
        End If
        GetInput.ShowDialog()
        If UpdateData Then
            ' Same shape as the tension checks: the value runs from 0.1 up to MaxRange and must be
            ' strictly above the current DeltaTensionAlarm.
            If Val(GetInput.NewValue.Text) >= 0.1 And Val(GetInput.NewValue.Text) <= MaxRange And Val(GetInput.NewValue.Text) > DeltaTensionAlarm Then
                DeltaTensionSD = GetInput.NewValue.Text
                Dim DeltaTensionSalarmToSend As String
                If TensionUnits = "K" Then
                    DeltaTensionSalarmToSend = Str(Math.Round(Val(DeltaTensionSD) * 2.2046226))
                Else
                    DeltaTensionSalarmToSend = DeltaTensionSD
                End If
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = ")" & DeltaTensionSalarmToSend.Trim
                    Dim WriteBuffer() As Byte
                    Dim asciiEncoding As New System.Text.ASCIIEncoding()
                    WriteBuffer = asciiEncoding.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(WriteBuffer)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send ')' To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value " & _
                 "NOT Accepted!", "                   ERROR!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the differential tension alarm, sent as command "(", and kept strictly below
    ''' DeltaTensionSD.
    ''' </summary>
    Private Sub DiffTension_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetInput.NewLabel.Text = "Set Diff Tension Alarm"
        GetInput.PreviousValue.Text = DeltaTensionAlarm
        Dim MaxRange As Integer
        If TensionUnits = "K" Then
            ' 907 kg × 2.2046226 ≈ 1999.6 lb, which rounds to 2000 and matches the pound limit.
            MaxRange = 907
            GetInput.Note.Text = "Range: 0.1 - 907 AND < S/D"
        Else
            MaxRange = 2000
            GetInput.Note.Text = "Range: 0.1 - 2000 AND < S/D"
        End If
        GetInput.ShowDialog()
        If UpdateData Then
            If Val(GetInput.NewValue.Text) >= 0.1 And Val(GetInput.NewValue.Text) <= MaxRange And Val(GetInput.NewValue.Text) < DeltaTensionSD Then
                DeltaTensionAlarm = GetInput.NewValue.Text
                Dim DeltaTensionAlarmToSend As String
                If TensionUnits = "K" Then
                    DeltaTensionAlarmToSend = Str(Math.Round(Val(DeltaTensionAlarm) * 2.2046226))
                Else
                    DeltaTensionAlarmToSend = DeltaTensionAlarm
                End If
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "(" & DeltaTensionAlarmToSend.Trim
                    Dim WriteBuffer() As Byte
                    Dim asciiEncoding As New System.Text.ASCIIEncoding()
                    WriteBuffer = asciiEncoding.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(WriteBuffer)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send '(' To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value " & _
                 "NOT Accepted!", "                   ERROR!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends "*" to test the minor mark alarm once the user confirms.
    ''' </summary>
    Private Sub TestAlarmButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestAlarmButton.Click
        Respond.ResponseLabel.Text = "Would You Like To Test The Minor Mark Alarm?"
        Respond.ShowDialog()
        If Response Then
            Response = False
            If Not TimeDrive Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                WritePort = "*"
                Dim WriteBuffer() As Byte
                Dim asciiEncoding As New System.Text.ASCIIEncoding()
                WriteBuffer = asciiEncoding.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(WriteBuffer)
                Catch ex As Exception
                    MessageBox.Show("Unable To Send * To Comm Port!")
                End Try
                TimeDrive = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends lowercase "r" on confirmation; CloseRelayButton_Click below sends uppercase "R", so
    ''' only the letter's case separates the two relay commands.
    ''' </summary>
    Private Sub OpenRelayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenRelayButton.Click
        Respond.ResponseLabel.Text = "Would You Like To Open The Relay?"
        Respond.ShowDialog()
        If Response Then
            Response = False
            If Not TimeDrive Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                WritePort = "r"
                Dim WriteBuffer() As Byte
                Dim asciiEncoding As New System.Text.ASCIIEncoding()
                WriteBuffer = asciiEncoding.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(WriteBuffer)
                Catch ex As Exception
                    MessageBox.Show("Unable To Send r To Comm Port!")
                End Try
                TimeDrive = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sends uppercase "R" after the user confirms the relay prompt.
    ''' </summary>
    Private Sub CloseRelayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseRelayButton.Click
        Respond.ResponseLabel.Text = "Would You Like To Test The Relay?"
        Respond.ShowDialog()
        If Response Then
            Response = False
            If Not TimeDrive Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                WritePort = "R"
                Dim WriteBuffer() As Byte
                Dim asciiEncoding As New System.Text.ASCIIEncoding()
                WriteBuffer = asciiEncoding.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(WriteBuffer)
                Catch ex As Exception
                    MessageBox.Show("Unable To Send R To Comm Port!")
                End Try
                TimeDrive = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flips SurfaceShutdown after confirmation and sends "K". The same letter is sent whether
    ''' enabling or disabling, so the direction is recorded only in SurfaceShutdown.
    ''' </summary>
    Private Sub SurfaceShutdownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If SurfaceShutdown Then
            Respond.ResponseLabel.Text = "Would You Like To Disable Surface Shutdown?"
            Respond.ShowDialog()
            If Response Then SurfaceShutdown = False
        Else
            Respond.ResponseLabel.Text = "Would You Like To Enable Surface Shutdown?"
            Respond.ShowDialog()
            If Response Then SurfaceShutdown = True
        End If
        ' Response still holds the answer from whichever prompt was shown above, so the send
        ' happens only when the toggle was accepted.
        If Response Then
            Response = False
            If Not TimeDrive Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                WritePort = "K"
                Dim WriteBuffer() As Byte
                Dim asciiEncoding As New System.Text.ASCIIEncoding()
                WriteBuffer = asciiEncoding.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(WriteBuffer)
                Catch ex As Exception
                    MessageBox.Show("Unable To Send K To Comm Port!")
                    ' Undoes the toggle made above when K could not be written, so SurfaceShutdown
                    ' matches its state before the click. If TimeDrive was already set, no K is
                    ' sent and the toggle stays as made.
                    SurfaceShutdown = Not SurfaceShutdown
                End Try
                TimeDrive = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the maximum depth alarm, sent as command "l"; its lower bound is the current
    ''' SurfaceAlarm rather than a fixed number.
    ''' </summary>
    Private Sub MaxDepthAlarmButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxDepthAlarmButton.Click
        GetInput.NewLabel.Text = "Set Max Depth Alarm"
        GetInput.PreviousValue.Text = MaxDepthAlarm
        Dim MaxRange As Integer
        If DepthUnits = "M" Then
            ' 9144 m × 3.2808399 ≈ 30000 ft, so both unit choices share the same limit.
            MaxRange = 9144
            GetInput.Note.Text = "Range: Surface Alarm - 9144 Mt"
        Else
            MaxRange = 30000
            GetInput.Note.Text = "Range: Surface Alarm - 30000 Ft"
        End If
        GetInput.ShowDialog()
        If UpdateData Then
            ' The entry must be strictly greater than SurfaceAlarm: with SurfaceAlarm "100", an
            ' entry of 100 is rejected and 101 is accepted. There is no fixed floor such as 0.1
            ' here.
            If Val(GetInput.NewValue.Text) > Val(SurfaceAlarm) And Val(GetInput.NewValue.Text) <= MaxRange Then
                MaxDepthAlarm = GetInput.NewValue.Text
                Dim MaxDepthAlarmToSend As String
                If DepthUnits = "M" Then
                    ' No Math.Round is applied, so the fraction is kept: 100 m gives 328.08399,
                    ' sent as "l328.08399" after Trim removes Str's leading space.
                    MaxDepthAlarmToSend = Str((Val(MaxDepthAlarm) * 3.2808399))
                Else
                    MaxDepthAlarmToSend = MaxDepthAlarm
                End If
                If Not TimeDrive Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "l" & MaxDepthAlarmToSend.Trim
                    Dim WriteBuffer() As Byte
                    Dim asciiEncoding As New System.Text.ASCIIEncoding()
                    WriteBuffer = asciiEncoding.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(WriteBuffer)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send l To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value " & _
                 "NOT Accepted!", "                   ERROR!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the Alarm2Volume dialog modally; as with AlarmVolume, no result is read back here.
    ''' </summary>
    Private Sub Alarm2VolumeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alarm2VolumeButton.Click
        Alarm2Volume.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sends "?" to test the major mark alarm once the user confirms.
    ''' </summary>
    Private Sub TestAlarm2Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestAlarm2Button.Click
        Respond.ResponseLabel.Text = "Would You Like To Test The Major Mark Alarm?"
        Respond.ShowDialog()
        If Response Then
            Response = False
            If Not TimeDrive Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                WritePort = "?"
                Dim WriteBuffer() As Byte
                Dim asciiEncoding As New System.Text.ASCIIEncoding()
                WriteBuffer = asciiEncoding.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(WriteBuffer)
                Catch ex As Exception
                    MessageBox.Show("Unable To Send ? To Comm Port!")
                End Try
                TimeDrive = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends "q" to turn the major mark alarm off; this is the major counterpart of the "n" sent by
    ''' AlarmOffButton_Click.
    ''' </summary>
    Private Sub Alarm2OffButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alarm2OffButton.Click
        Respond.ResponseLabel.Text = "Would You Like To Turn Major Mark Alarm Off ?"
        Respond.ShowDialog()
        If Response Then
            Response = False
            If Not TimeDrive Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                WritePort = "q"
                Dim WriteBuffer() As Byte
                Dim asciiEncoding As New System.Text.ASCIIEncoding()
                WriteBuffer = asciiEncoding.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(WriteBuffer)
                Catch ex As Exception
                    MessageBox.Show("Unable To Send q To Comm Port!")
                End Try
                TimeDrive = False
            End If
        End If
    End Sub
End Class
