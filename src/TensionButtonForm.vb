' A settings form for two tension channels: buttons open calibration, status and scale dialogs, or
' prompt for a numeric setting through the shared GetInput dialog, check its range, store it in a
' shared variable and send it as an ASCII command over a serial port object. Channel one sends
' through oCP as a letter prefix, the value and a carriage return, and only while
' CommMenu.CommPortOpen is true. Channel two sends through mCP as the value and a letter suffix
' with no terminator, and only while Com2PortOpen is true. Each send clears both port buffers
' first and holds TimeDrive True until the write attempt ends. The scale buttons relabel a scale
' dialog for the current units, show it, then size the matching OScope slider from whichever radio
' button is checked.
Option Strict Off
Option Explicit On
Partial Public Class TensionButtonForm
    ''' <summary>
    ''' Each sending handler overwrites WritePort with the command text it builds, just before that
    ''' text is encoded to ASCII bytes.
    ''' </summary>
    Private ReadPort, WritePort As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens the channel one calibration dialog modally; this form does no work of its own around
    ''' it.
    ''' </summary>
    Private Sub TenCalButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TenCalButton.Click
        CalibrateTension.ShowDialog()
    End Sub
    Private Sub TenScaleButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TenScaleButton.Click
        ' One scale dialog serves both units. The radio buttons are named after their pound
        ' ranges; in kilograms only their captions are relabelled, to half of each range.
        If TensionUnits = "P" Then
            SetTensionScale.FeetMetersBox.Text = "POUNDS"
            SetTensionScale.BarScale0_5000.Text = "0-5000"
            SetTensionScale.BarScale0_10000.Text = "0-10000"
            SetTensionScale.BarScale0_2000.Text = "0-2000"
            SetTensionScale.BarScale0_20000.Text = "0-20000"
        Else
            SetTensionScale.FeetMetersBox.Text = "KILOGRAMS"
            SetTensionScale.BarScale0_5000.Text = "0-2500"
            SetTensionScale.BarScale0_10000.Text = "0-5000"
            SetTensionScale.BarScale0_2000.Text = "0-1000"
            SetTensionScale.BarScale0_20000.Text = "0-10000"
        End If

        ' ShowDialog blocks until the dialog closes, so the Checked states read below are the
        ' user's final choice.
        SetTensionScale.ShowDialog()

        ' In pounds, Max and TicEnd both equal the pound range chosen; for example, the 0-10000
        ' button gives Max 10000, 10 numbered tics and 20 tic lines.
        If TensionUnits = "P" Then

            If SetTensionScale.BarScale0_5000.Checked Then
                OScope.AxSlider.TicMaxNumber = 5
                OScope.AxSlider.TicLineNum = 10
                OScope.AxSlider.Max = 5000
                OScope.AxSlider.TicEnd = 5000
            ElseIf SetTensionScale.BarScale0_10000.Checked Then
                OScope.AxSlider.TicMaxNumber = 10
                OScope.AxSlider.TicLineNum = 20
                OScope.AxSlider.Max = 10000
                OScope.AxSlider.TicEnd = 10000
            ElseIf SetTensionScale.BarScale0_2000.Checked Then
                OScope.AxSlider.TicMaxNumber = 2
                OScope.AxSlider.TicLineNum = 10
                OScope.AxSlider.Max = 2000
                OScope.AxSlider.TicEnd = 2000
            Else
                OScope.AxSlider.TicMaxNumber = 20
                OScope.AxSlider.TicLineNum = 20
                OScope.AxSlider.Max = 20000
                OScope.AxSlider.TicEnd = 20000
            End If
        Else
            ' In kilograms, Max follows the relabelled caption, which is half the pound range; for
            ' example, the BarScale0_2000 button, shown as "0-1000", sets Max 1000 with one
            ' numbered tic.
            If SetTensionScale.BarScale0_5000.Checked Then
                OScope.AxSlider.TicMaxNumber = 5
                OScope.AxSlider.TicLineNum = 20
                OScope.AxSlider.Max = 2500
                OScope.AxSlider.TicEnd = 5000
            ElseIf SetTensionScale.BarScale0_10000.Checked Then
                OScope.AxSlider.TicMaxNumber = 10
                OScope.AxSlider.TicLineNum = 20
                OScope.AxSlider.Max = 5000
                OScope.AxSlider.TicEnd = 10000
            ElseIf SetTensionScale.BarScale0_2000.Checked Then
                OScope.AxSlider.TicMaxNumber = 1
                OScope.AxSlider.TicLineNum = 10
                OScope.AxSlider.Max = 1000
                OScope.AxSlider.TicEnd = 1000
            Else
                OScope.AxSlider.TicMaxNumber = 10
                OScope.AxSlider.TicLineNum = 20
                OScope.AxSlider.Max = 10000
                OScope.AxSlider.TicEnd = 10000
            End If
        End If

    End Sub
    ''' <summary>
    ''' Prompts for the sheave factor and sends it as "L" plus the trimmed value plus a carriage
    ''' return through oCP. It sends only while TimeDrive is False, and it does not check
    ''' CommMenu.CommPortOpen.
    ''' </summary>
    Private Sub SheaveButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        GetInput.PreviousValue.Text = SheaveFactor
        GetInput.NewLabel.Text = "Set Sheave (LC Angle) Factor (0-3)"
        GetInput.ShowDialog()
        If UpdateData Then
            ' An entry of 0 passes the 0-3 check here, while the 1-based checks elsewhere reject
            ' it.
            If Val(GetInput.NewValue.Text) >= 0 And Val(GetInput.NewValue.Text) <=
              3 Then

                ' The factor is stored as the text the user typed; only Val of it was
                ' range-checked.
                SheaveFactor = GetInput.NewValue.Text
                If Not TimeDrive Then
                    TimeDrive = True
                    ' Clearing both buffers first means the device's reply is not mixed with stale
                    ' bytes.
                    oCP.ClearBothBuffers()
                    ' A factor of "2" gives "L2", which is sent as the bytes for "L2" followed by
                    ' CR.
                    WritePort = "L" & SheaveFactor.Trim
                    Dim TextBytes As Byte()
                    Dim Ascii As New System.Text.ASCIIEncoding()
                    TextBytes = Ascii.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(TextBytes)
                    Catch exp As Exception
                        System.Windows.Forms.MessageBox.Show("Unable To Send L To Comm Port!")
                    End Try
                    ' TimeDrive is reset after the Try block, so it is cleared even when the write
                    ' throws and the error is only shown in a message box.
                    TimeDrive = False
                End If


            Else
                MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
            End If
        Else
            ' This message is shown whenever UpdateData is False after the dialog closes.
            MessageBox.Show("Line Size Must Be Set To: OTHER!", "                 ERROR!")
        End If

    End Sub
    Private Sub ExitButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub
    Private Sub TensionButtonForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub LoadCell2RadioButton_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    Private Sub LoadCell1RadioButton_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    Private Sub Ten2CalButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ten2CalButton.Click
        CalibrateTension2.ShowDialog()
    End Sub
    ''' <summary>
    ''' Works like the channel one scale handler, but uses SetTensionScale2 and OScope.AxSlider2,
    ''' with the same numbers for each button and unit.
    ''' </summary>
    Private Sub Ten2ScaleButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ten2ScaleButton.Click
        If TensionUnits = "P" Then
            SetTensionScale2.FeetMetersBox.Text = "POUNDS"
            SetTensionScale2.BarScale0_5000.Text = "0-5000"
            SetTensionScale2.BarScale0_10000.Text = "0-10000"
            SetTensionScale2.BarScale0_2000.Text = "0-2000"
            SetTensionScale2.BarScale0_20000.Text = "0-20000"
        Else
            SetTensionScale2.FeetMetersBox.Text = "KILOGRAMS"
            SetTensionScale2.BarScale0_5000.Text = "0-2500"
            SetTensionScale2.BarScale0_10000.Text = "0-5000"
            SetTensionScale2.BarScale0_2000.Text = "0-1000"
            SetTensionScale2.BarScale0_20000.Text = "0-10000"
        End If

        SetTensionScale2.ShowDialog()

        If TensionUnits = "P" Then

            If SetTensionScale2.BarScale0_5000.Checked Then
                OScope.AxSlider2.TicMaxNumber = 5
                OScope.AxSlider2.TicLineNum = 10
                OScope.AxSlider2.Max = 5000
                OScope.AxSlider2.TicEnd = 5000
            ElseIf SetTensionScale2.BarScale0_10000.Checked Then
                OScope.AxSlider2.TicMaxNumber = 10
                OScope.AxSlider2.TicLineNum = 20
                OScope.AxSlider2.Max = 10000
                OScope.AxSlider2.TicEnd = 10000
            ElseIf SetTensionScale2.BarScale0_2000.Checked Then
                OScope.AxSlider2.TicMaxNumber = 2
                OScope.AxSlider2.TicLineNum = 10
                OScope.AxSlider2.Max = 2000
                OScope.AxSlider2.TicEnd = 2000
            Else
                OScope.AxSlider2.TicMaxNumber = 20
                OScope.AxSlider2.TicLineNum = 20
                OScope.AxSlider2.Max = 20000
                OScope.AxSlider2.TicEnd = 20000
            End If
        Else
            If SetTensionScale2.BarScale0_5000.Checked Then
                OScope.AxSlider2.TicMaxNumber = 5
                OScope.AxSlider2.TicLineNum = 20
                OScope.AxSlider2.Max = 2500
                OScope.AxSlider2.TicEnd = 5000
            ElseIf SetTensionScale2.BarScale0_10000.Checked Then
                OScope.AxSlider2.TicMaxNumber = 10
                OScope.AxSlider2.TicLineNum = 20
                OScope.AxSlider2.Max = 5000
                OScope.AxSlider2.TicEnd = 10000
            ElseIf SetTensionScale2.BarScale0_2000.Checked Then
                OScope.AxSlider2.TicMaxNumber = 1
                OScope.AxSlider2.TicLineNum = 10
                OScope.AxSlider2.Max = 1000
                OScope.AxSlider2.TicEnd = 1000
            Else
                OScope.AxSlider2.TicMaxNumber = 10
                OScope.AxSlider2.TicLineNum = 20
                OScope.AxSlider2.Max = 10000
                OScope.AxSlider2.TicEnd = 10000
            End If
        End If

    End Sub
    Private Sub Sheave2Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    Private Sub Tension2StatusButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tension2StatusButton.Click
        Tension2Status.ShowDialog()
    End Sub
    Private Sub Tension1StatusButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tension1StatusButton.Click
        Tension1Status.ShowDialog()
    End Sub
    ''' <summary>
    ''' Prompts for channel one's fullscale tension, checks it is between 1 and 50000, and sends "a"
    ''' plus the value plus a carriage return through oCP.
    ''' </summary>
    Private Sub Tension1FullscaleButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tension1FullscaleButton.Click
        GetInput.PreviousValue.Text = Fullscale

        ' Only the prompt text depends on Tension1Mode; when it is "1" the value is a fullscale,
        ' otherwise it is the tension at 20mA. The range and the command are the same in both
        ' cases.
        If Tension1Mode = "1" Then
            GetInput.NewLabel.Text = "Set Fullscale Tension(1-50000)Lbs"
        Else
            GetInput.NewLabel.Text = "Set Tension(1-50000)Lbs @ 20mA"
        End If

        GetInput.ShowDialog()
        If UpdateData Then
            If Val(GetInput.NewValue.Text) >= 1 And
              Val(GetInput.NewValue.Text) <= 50000 Then
                ' The value is stored even when the port is closed, so it can be accepted without
                ' ever reaching the device.
                Fullscale = GetInput.NewValue.Text
                If CommMenu.CommPortOpen Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    ' An entry of "2500" is sent as "a2500" followed by CR.
                    WritePort = "a" & Fullscale.Trim
                    Dim TextBytes As Byte()
                    Dim Ascii As New System.Text.ASCIIEncoding()
                    TextBytes = Ascii.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(TextBytes)
                    Catch exp As Exception
                        System.Windows.Forms.MessageBox.Show("Unable To Send a To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
            End If
        End If


    End Sub
    ''' <summary>
    ''' Channel two's fullscale is sent as exactly five digits followed by "f", with no carriage
    ''' return.
    ''' </summary>
    Private Sub Tension2FullscaleButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tension2FullscaleButton.Click
        Dim StrZeros As String


        GetInput.PreviousValue.Text = Fullscale2

        GetInput.NewLabel.Text = "Set Fullscale Tension(1-50000)Lbs"

        GetInput.ShowDialog()
        If UpdateData Then
            If Val(GetInput.NewValue.Text) >= 1 And
              Val(GetInput.NewValue.Text) <= 50000 Then
                Fullscale2 = GetInput.NewValue.Text
                ' CInt rounds a fractional entry that passed the range check, for example 12.7 to
                ' 13. Fullscale2 is then rewritten in that whole-number form.
                Dim FSNum As Integer = CInt(Fullscale2)
                ' Str puts a leading space before a positive number, and Trim removes it; without
                ' the Trim the padding below would yield six characters.
                Fullscale2 = Str(FSNum).Trim
                ' Pads with zeros to five digits; for example, 250 becomes "00250" and is sent as
                ' "00250f", while 10000 or more is sent unpadded.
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

                If Com2PortOpen Then
                    TimeDrive = True
                    mCP.ClearBothBuffers()
                    WritePort = StrZeros & "f"
                    Dim TextBytes As Byte()
                    Dim Ascii As New System.Text.ASCIIEncoding()
                    ' Unlike the oCP commands, no Chr(13) is appended, so the trailing letter ends
                    ' the command.
                    TextBytes = Ascii.GetBytes(WritePort)
                    Try
                        mCP.WriteToPort(TextBytes)
                    Catch exp As Exception
                        MessageBox.Show("Unable To Send f To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Takes a sensitivity of 1 to 5 mV/V and sends it to channel two as thousandths followed by
    ''' "s".
    ''' </summary>
    Private Sub Tension2SensitivityButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tension2SensitivityButton.Click
        Dim StrSensitivity As String
        Dim DecAdjustment As Integer
        GetInput.PreviousValue.Text = Sensitivity2
        GetInput.NewLabel.Text = "Set Sensitivity in mv/v (1-5)"
        GetInput.ShowDialog()
        If UpdateData Then
            If Val(GetInput.NewValue.Text) >= 1 And
              Val(GetInput.NewValue.Text) <= 5 Then
                Sensitivity2 = GetInput.NewValue.Text
                ' Scales by 1000 and rounds to an integer; for example, 2.5 gives 2500 and is sent
                ' as "2500s". Any digits beyond the third decimal place are lost.
                DecAdjustment = CInt(Val(Sensitivity2) * 1000)
                ' Str adds a leading space for positive numbers, which the next line trims off.
                StrSensitivity = Str(DecAdjustment)
                StrSensitivity = StrSensitivity.Trim
                If Com2PortOpen Then
                    TimeDrive = True
                    mCP.ClearBothBuffers()
                    WritePort = StrSensitivity & "s"
                    Dim TextBytes As Byte()
                    Dim Ascii As New System.Text.ASCIIEncoding()
                    TextBytes = Ascii.GetBytes(WritePort)
                    Try
                        mCP.WriteToPort(TextBytes)
                    Catch exp As Exception
                        MessageBox.Show("Unable To Send s To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Prompts for a volts fullscale from 0.1 to 10 and sends "=" plus the value plus a carriage
    ''' return through oCP.
    ''' </summary>
    Private Sub VoltsFullscaleButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles VoltsFullscaleButton.Click
        GetInput.PreviousValue.Text = VoltsFullscale

        GetInput.NewLabel.Text = "Set Volts Fullscale (0.1-10.0)"
        GetInput.ShowDialog()
        If UpdateData Then
            If Val(GetInput.NewValue.Text) >= 0.1 And
              Val(GetInput.NewValue.Text) <= 10 Then
                ' The text is stored and sent as typed, not normalised; for example, "5" goes out
                ' as "=5" followed by CR, and "5.00" goes out as "=5.00" followed by CR.
                VoltsFullscale = GetInput.NewValue.Text
                ' Like the channel one fullscale handler, this sends only while
                ' CommMenu.CommPortOpen is true, and then sets TimeDrive without first checking
                ' it.
                If CommMenu.CommPortOpen Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "=" & VoltsFullscale.Trim
                    Dim TextBytes As Byte()
                    Dim Ascii As New System.Text.ASCIIEncoding()
                    TextBytes = Ascii.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(TextBytes)
                    Catch exp As Exception
                        MessageBox.Show("Unable To Send = To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
            End If
        End If

    End Sub
End Class
