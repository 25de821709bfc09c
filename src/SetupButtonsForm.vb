''' <summary>
''' Setup menu whose buttons either open another modal dialog or change one setting of a device on a
''' serial port, sending it a short ASCII command through oCP. Value buttons fill the shared
''' GetInput dialog's labels, show it, range-check the entry with Val and store it in a global
''' setting. Lengths and speeds entered in metric mode are converted to feet for the command. Each
''' port send runs inside the shared TimeDrive flag after both port buffers are cleared.
''' Single-character commands such as "$", "E" and "~" go out bare, while value commands end with a
''' carriage return. The CCL and simulator sends also drain the reply before releasing TimeDrive,
''' and the Summary and MarkTable buttons only format global settings into text boxes.
''' </summary>
Public Class SetupButtonsForm
    Dim ReadPort As String
    ''' <summary>
    ''' WritePort holds the command text of the current send; every handler that writes to the port
    ''' sets it just before encoding, so an earlier click's value never goes out.
    ''' </summary>
    Dim WritePort As String

    Private Sub LineSizeButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        SetLineSize.ShowDialog()
    End Sub


    Private Sub SetupButtons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub EncStatButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EncStatButton.Click
        EncoderStatus.ShowDialog()
    End Sub

    Private Sub EncoderPPRButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EncoderPPRButton.Click

        ' EncoderPPR is shown as the previous value and, after a valid entry, replaced by the
        ' entry text, so what was typed is what the summary shows and what is sent.
        GetInput.PreviousValue.Text = EncoderPPR
        GetInput.NewLabel.Text = "Set Encoder PPR (1-2000)"
        GetInput.Note.Text = ""
        GetInput.ShowDialog()
        ' UpdateData is read right after the modal dialog closes; when it is False the entry is
        ' ignored and neither the setting nor the port changes.
        If (UpdateData) Then
            ' An entry of 0 fails the lower bound of 1 and shows the range error.
            If (Val(GetInput.NewValue.Text) >= 1 And Val(GetInput.NewValue.Text) <= 2000) Then
                EncoderPPR = GetInput.NewValue.Text
                ' TimeDrive is raised for the whole clear-and-write sequence and lowered after it;
                ' if it is already raised, the new PPR stays stored but no P command goes out.
                If (Not TimeDrive) Then
                    TimeDrive = True
                    ' Both buffers are emptied before the write so nothing queued from earlier
                    ' traffic is sent with this command or read after it.
                    oCP.ClearBothBuffers()
                    ' EncoderPPR holds the number the keypad read with Val and wrote back with Str,
                    ' so it has a period as the decimal point, whatever the Windows culture, and
                    ' "1,5" was read as 1. Trim keeps the command P500 and not "P 500".
                    WritePort = "P" & EncoderPPR.Trim
                    Dim message As Byte()
                    Dim encoder As New System.Text.ASCIIEncoding
                    ' Chr(13) ends value commands with a carriage return, so an entry of 500 sends
                    ' the four bytes "P500" followed by CR.
                    message = encoder.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(message)
                    Catch ex As Exception
                        ' A write failure only shows a message; EncoderPPR already holds the new
                        ' value and TimeDrive is still released below.
                        MessageBox.Show("Unable To Send P To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
            End If
        End If

    End Sub

    Private Sub MMDButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' MMD_CCLnot records the current mode: True after this handler, False after the CCL
        ' handler. "$" is sent only when switching from CCL to MMD, with the port open and
        ' TimeDrive clear, but the flag is set and SetMMD shown either way.
        If (Not MMD_CCLnot) Then
            If (CommMenu.CommPortOpen) Then
                If (Not TimeDrive) Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "$"
                    Dim message As Byte()
                    Dim encoder As New System.Text.ASCIIEncoding
                    ' "$" is sent bare, without the carriage return that value commands carry.
                    message = encoder.GetBytes(WritePort)
                    Try
                        oCP.WriteToPort(message)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send $ To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            End If
        End If
        MMD_CCLnot = True
        SetMMD.ShowDialog()

    End Sub

    Private Sub WheelSizeButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WheelSizeButton.Click

        GetInput.PreviousValue.Text = WheelSize
        Dim Limit As Double
        Dim LowLimit As Double
        ' Limits follow DepthUnits: "M" gives 0.1 to 3.05 meters, and any other value gives 0.3 to
        ' 10 feet, about the same physical range.
        If (DepthUnits = "M") Then
            LowLimit = 0.1
            Limit = 3.05
            GetInput.NewLabel.Text = "Wheel Range: .1 - 3.05 Mt"
        Else
            LowLimit = 0.3
            Limit = 10
            GetInput.NewLabel.Text = "Wheel Range: .3 - 10.0 Ft"
        End If
        ' The range is in the label, so the note from an earlier prompt is cleared.
        GetInput.Note.Text = ""
        GetInput.ShowDialog()
        If (UpdateData) Then
            ' Val reads only the leading number of the text, so "2.5ft" counts as 2.5 and
            ' non-numeric text as 0, which fails both lower limits.
            If (Val(GetInput.NewValue.Text) >= LowLimit And Val(GetInput.NewValue.Text) <= Limit) Then
                ' WheelSize keeps the entry as typed, in the current display units; only the copy
                ' sent to the port is converted.
                WheelSize = GetInput.NewValue.Text
                Dim WheelSizeCopy As String
                If (DepthUnits = "M") Then
                    ' Meters are converted to feet: 1.5 Mt gives Str(4.92125985) = " 4.92125985".
                    ' Str adds the leading space for positive numbers and Trim removes it, so
                    ' "W4.92125985" is sent.
                    WheelSizeCopy = Str(Val(WheelSize) * 3.2808399)
                Else
                    WheelSizeCopy = WheelSize
                End If
                If (Not TimeDrive) Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "W" & WheelSizeCopy.Trim
                    Dim message As Byte()
                    Dim encoder As New System.Text.ASCIIEncoding
                    message = encoder.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(message)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send W To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
            End If
        End If

    End Sub

    Private Sub CCLButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Mirror of the MMD handler: "$" goes out only when switching from MMD to CCL, and then
        ' MMD_CCLnot is cleared.
        If (MMD_CCLnot) Then
            If (CommMenu.CommPortOpen) Then
                If (Not TimeDrive) Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "$"
                    Dim message As Byte()
                    Dim encoder As New System.Text.ASCIIEncoding
                    message = encoder.GetBytes(WritePort)
                    Try
                        oCP.WriteToPort(message)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send $ To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            End If
        End If
        MMD_CCLnot = False
        ' The oscilloscope form's slider, gain label and min and max labels are made visible
        ' before the CCL prompts, whether or not any value is later accepted.
        OScope.AxSlider1.Visible = True
        OScope.GainLabel.Visible = True
        OScope.Min.Visible = True
        OScope.Max.Visible = True
        ' Two prompts follow in a fixed order, offset then delay. The delay prompt appears even if
        ' the offset was cancelled or rejected, and Limit is reused with new values for it.
        GetInput.PreviousValue.Text = Str(CCLOffset)
        GetInput.NewLabel.Text = "Set CCL Depth Offset"
        Dim Limit As Integer
        If (DepthUnits = "M") Then
            Limit = 100
            GetInput.Note.Text = "Range: -100 Mt - 100 Mt"
        Else
            Limit = 300
            GetInput.Note.Text = "Range: -300 Ft - 300 Ft"
        End If
        GetInput.ShowDialog()
        If (UpdateData) Then
            If (Val(GetInput.NewValue.Text) >= (-Limit) And Val(GetInput.NewValue.Text) <= Limit) Then
                ' Unlike the other settings, CCLOffset stores the numeric Val result, so Str is
                ' needed both to show it and to send it.
                CCLOffset = Val(GetInput.NewValue.Text)
                Dim CCLOffsetCopy As String
                If (DepthUnits = "M") Then
                    ' Metric offsets are sent in feet: -10 Mt gives Str(-32.808399) =
                    ' "-32.808399", sent as "#-32.808399". Negative results get no leading space
                    ' from Str.
                    CCLOffsetCopy = Str(CCLOffset * 3.2808399)
                Else
                    CCLOffsetCopy = Str(CCLOffset)
                End If
                If (Not TimeDrive) Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "#" & CCLOffsetCopy.Trim
                    Dim message As Byte()
                    Dim encoder As New System.Text.ASCIIEncoding
                    message = encoder.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(message)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send # To Comm Port!")
                    End Try
                    Try
                        ' Incoming bytes are read and discarded one at a time until Read(1)
                        ' returns -1. An exception from Read simply ends the drain, and the
                        ' buffers are cleared again before TimeDrive is released.
                        Do Until oCP.Read(1) = -1
                        Loop
                    Catch ex As Exception

                    End Try
                    oCP.ClearBothBuffers()
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
            End If
        End If

        GetInput.PreviousValue.Text = CCLDelay
        GetInput.NewLabel.Text = "Set CCL Delay"
        If (DepthUnits = "M") Then
            Limit = 3
            GetInput.Note.Text = "Range: -3 Mt - 3 Mt"
        Else
            Limit = 10
            GetInput.Note.Text = "Range: -10 Ft - 10 Ft"
        End If
        GetInput.ShowDialog()
        If (UpdateData) Then
            If (Val(GetInput.NewValue.Text) >= (-Limit) And Val(GetInput.NewValue.Text) <= Limit) Then
                ' CCLDelay keeps the text as typed; only the sent copy is converted to feet.
                CCLDelay = GetInput.NewValue.Text
                Dim CCLDelayCopy As String
                If (DepthUnits = "M") Then
                    CCLDelayCopy = Str(Val(CCLDelay) * 3.2808399)
                Else
                    CCLDelayCopy = CCLDelay
                End If
                If (Not TimeDrive) Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    ' The delay is prefixed by "-", so a negative delay sends two minus signs:
                    ' "-3" typed in feet mode goes out as "--3" plus CR.
                    WritePort = "-" & CCLDelayCopy.Trim
                    Dim message As Byte()
                    Dim encoder As New System.Text.ASCIIEncoding
                    message = encoder.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(message)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send - To Comm Port!")
                    End Try
                    Try
                        Do Until oCP.Read(1) = -1
                        Loop
                    Catch ex As Exception

                    End Try
                    oCP.ClearBothBuffers()
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
            End If
        End If

    End Sub

    Private Sub EngMetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngMetButton.Click

        SetUnits.ShowDialog()

    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click

        Me.Close()

    End Sub

    Private Sub EncoderDirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EncoderDirButton.Click

        ' Respond is shown modally and its answer is read from the shared Response flag, which is
        ' reset to False after a True so the next question starts from False.
        Respond.ResponseLabel.Text = "Would You Like To Reverse Encoder Direction?"
        Respond.ShowDialog()
        If (Response) Then
            Response = False
            If Not (TimeDrive) Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                WritePort = "E"
                Dim message As Byte()
                Dim encoder As New System.Text.ASCIIEncoding
                ' "E" is sent bare, with no carriage return.
                message = encoder.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(message)
                Catch ex As Exception
                    MessageBox.Show("Unable To Send E To Comm Port!")
                End Try
                TimeDrive = False
            End If
            ' The local EncoderDir flag flips after a yes even when TimeDrive kept the E command
            ' from being sent; the summary shows True as Default.
            If (EncoderDir) Then
                EncoderDir = False
            Else
                EncoderDir = True
            End If
        End If

    End Sub

    Private Sub SummaryButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SummaryButton.Click

        ' Each setting is turned into display text. Flags become Enabled or Disabled, and unit
        ' codes fall back: any DepthUnits but "F" shows Meters and any TensionUnits but "P" shows
        ' Kilograms.
        Dim CloseRelayWhen As String
        If (CloseRelayOnMajorMarks) Then
            CloseRelayWhen = "Major Marks"
        Else
            CloseRelayWhen = "All Marks"
        End If
        Dim Marks, Encoder1, EncDir, LengthUnit As String
        If (MajorMarkEnable) Then
            Marks = "Enabled"
        Else
            Marks = "Disabled"
        End If
        If (Encoder1Enabled) Then
            Encoder1 = "Enabled"
        Else
            Encoder1 = "Disabled"
        End If
        If (EncoderDir) Then
            EncDir = "Default"
        Else
            EncDir = "Reversed"
        End If
        If (DepthUnits = "F") Then
            LengthUnit = "Feet"
        Else
            LengthUnit = "Meters"
        End If
        Dim WeightUnit, ten1, ten2, ten1mode As String
        If (TensionUnits = "P") Then
            WeightUnit = "Pounds"
        Else
            WeightUnit = "Kilograms"
        End If
        If (Tension1Enabled) Then
            ten1 = "Enabled"
        Else
            ten1 = "Disabled"
        End If
        If (Tension2Enabled) Then
            ten2 = "Enabled"
        Else
            ten2 = "Disabled"
        End If
        ' Tension1Mode "1" shows Differential and "3" shows Low Voltage; every other value shows
        ' 4-20 MilliAmp.
        If (Tension1Mode = "1") Then
            ten1mode = "Differential"
        Else
            If (Tension1Mode = "3") Then
                ten1mode = "Low Voltage"
            Else
                ten1mode = "4-20 MilliAmp"
            End If
        End If
        ' Each line ends with vbCrLf, the CR LF pair that a multiline TextBox needs for a break.
        ' Tension 2 Mode is fixed text and does not read any setting.
        Summary.SummaryTextBox.Text = _
                  "       Depth Units:                                  " & LengthUnit & vbCrLf & _
                  "       Depth Shim:                                   " & Shim & vbCrLf & _
                  "       Max Depth Alarm:                      " & MaxDepthAlarm & vbCrLf & _
                  "       Surface Alarm:                          " & SurfaceAlarm & vbCrLf & _
        "       Mark Distance:                           " & DisableMark & vbCrLf & _
                  "       Wheel Size:                               " & WheelSize & vbCrLf & _
                  "       Tension Units:                             " & WeightUnit & vbCrLf & _
                  "       Tension Alarm:                           " & TensionAlarm & vbCrLf & _
                  "       Tension 1 Mode:                     " & ten1mode & vbCrLf & _
                  "       Tension 1 Status:                      " & ten1 & vbCrLf & _
                  "       Ten1 Weight Fullscale(Lbs):      " & Fullscale & vbCrLf & _
                  "       Ten1 Volts Fullscale:              " & VoltsFullscale & vbCrLf & _
                  "       Tension 2 Mode:                      Low Voltage" & vbCrLf & _
                  "       Tension 2 Status:                       " & ten2 & vbCrLf & _
                  "       Ten2 Weight Fullscale(Lbs):      " & Fullscale2 & vbCrLf & _
                  "       Ten2 Sensitivity(mv/v):             " & Sensitivity2 & vbCrLf & _
                  "       Sheave Whl Factor:                   " & SheaveFactor & vbCrLf & _
                  "       Encoder PPR:                              " & EncoderPPR & vbCrLf & _
                  "       Encoder 1:                                    " & Encoder1 & vbCrLf & _
                  "       Encoder Direction:                        " & EncDir & vbCrLf & _
                  "       Major Mark Dis/Enable:                       " & Marks & vbCrLf & _
                  "       Close Relay On:                           " & CloseRelayWhen & vbCrLf & _
                  "                                                     " & vbCrLf
        ' ExitButton is selected before the dialog opens so it is the active control once the
        ' summary is shown.
        Summary.ExitButton.Select()
        Summary.ShowDialog()

    End Sub

    Private Sub MarkTableButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkTableButton.Click

        Dim Tempstring As String = ""
        Dim i As Int16
        ' Each MarkTableArray entry becomes one line ending in CRLF, and an array with no elements
        ' (UBound -1) leaves the text empty. The Int16 index limits the loop to arrays whose last
        ' index is at most 32767.
        For i = 0 To (UBound(MarkTableArray))
            Tempstring = Tempstring & MarkTableArray(i) & vbCrLf
        Next
        ' The text is rebuilt on every click, so the table shows MarkTableArray as it is at that
        ' moment.
        MarkTable.MarkTextBox.Text = Tempstring
        MarkTable.ExitButton.Select()
        MarkTable.ShowDialog()

    End Sub

    Private Sub CCLTableButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub RestoreDefaultsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreDefaultsButton.Click

        Respond.ResponseLabel.Text = "Are You SURE That You Want To Restore Defaults?"
        Respond.ShowDialog()
        If (Response) Then
            Response = False
            If Not (TimeDrive) Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                ' "~" is sent bare, without a carriage return.
                WritePort = "~"
                Dim message As Byte()
                Dim encoder As New System.Text.ASCIIEncoding
                message = encoder.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(message)
                Catch ex As Exception
                    MessageBox.Show("Unable To Send ~ To Comm Port!")
                End Try
                TimeDrive = False
                ' ProgramStart is raised only for the SetDefaultParameters call. The whole step
                ' sits inside the TimeDrive check, so when TimeDrive is already set neither the
                ' "~" nor the local defaults happen.
                ProgramStart = True
                SetDefaultParameters()
                ProgramStart = False
            End If
        End If

    End Sub

    Private Sub StretchParamsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        StretchParams.ShowDialog()

    End Sub

    Private Sub SimulatorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' SimSpeed is a signed speed, so negative entries are accepted down to the low limit.
        GetInput.PreviousValue.Text = SimSpeed
        GetInput.NewLabel.Text = "Set Simulator Speed"
        Dim Limit, LowLimit As Double
        If (DepthUnits = "M") Then
            LowLimit = -304
            Limit = 304
            GetInput.Note.Text = "Speed Range: -304->304 M/Min"
        Else
            LowLimit = -1000
            Limit = 1000
            GetInput.Note.Text = "Speed Range: -1000->1000 Ft/Min"
        End If
        GetInput.ShowDialog()
        If (UpdateData) Then
            If (Val(GetInput.NewValue.Text) >= LowLimit And Val(GetInput.NewValue.Text) <= Limit) Then
                SimSpeed = GetInput.NewValue.Text
                ' A speed of 0 turns SimulatorOn off and any other accepted speed turns it on. The
                ' "{" command is sent either way, so 0 goes out as "{0".
                If (Val(SimSpeed) = 0) Then
                    SimulatorOn = False
                Else
                    SimulatorOn = True
                End If
                Dim SimSpeedCopy As String
                If (DepthUnits = "M") Then
                    ' Speeds are sent in feet per minute. 304 M/Min goes out as 997.3753296, close
                    ' to the 1000 Ft/Min limit in English mode. The feet branch only turns the
                    ' text into a number string through Str.
                    SimSpeedCopy = Str(Val(SimSpeed) * 3.2808399)
                Else
                    SimSpeedCopy = Str(Val(SimSpeed))
                End If
                If (Not TimeDrive) Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    WritePort = "{" & SimSpeedCopy.Trim
                    Dim message As Byte()
                    Dim encoder As New System.Text.ASCIIEncoding
                    message = encoder.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(message)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send '{' To Comm Port!")
                    End Try
                    Try
                        ' As with the CCL commands, the reply is drained until Read(1) returns -1,
                        ' and the buffers are cleared again before TimeDrive is released.
                        Do Until oCP.Read(1) = -1
                        Loop
                    Catch ex As Exception

                    End Try

                    oCP.ClearBothBuffers()
                    TimeDrive = False
                End If
            Else
                MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
            End If
        End If

    End Sub


    Private Sub OScopeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        OScope.ShowDialog()

    End Sub


    Private Sub TensionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TensionButton.Click
        ' These buttons only open their dialogs modally; each call returns when that dialog
        ' closes.
        TensionSettings.ShowDialog()
    End Sub

    Private Sub AlarmButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlarmButton.Click
        SetAlarms.ShowDialog()
    End Sub

    Private Sub DepthButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepthButton.Click
        DepthMenu.ShowDialog()
    End Sub


    Private Sub MarkSpacingButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkSpacingButton.Click
        ' StateChange stays False unless a spacing allowed in the current units is chosen, and
        ' only then is an X command sent.
        Dim CommandString As String
        Dim StateChange As Boolean = False
        GetInput.NewLabel.Text = "Mark Spacing"
        GetInput.PreviousValue.Text = DisableMark
        GetInput.Note.Text = "Valid: 10M,20M,25M,50M,50F,100F"
        GetInput.ShowDialog()
        If (UpdateData) Then
            ' Mark spacing is chosen by thresholds, not by exact match. 100 or more gives 100Ft
            ' (English only). 50 to below 100 gives 50Mt or 50Ft. 25 to below 50 gives 25Mt and 20
            ' to below 25 gives 20Mt (both metric only). Anything below 20, including 0, gives
            ' 10Mt (metric only). For example, 30 in metric mode selects 25Mt and sends XF, and 75
            ' in English mode selects 50Ft and sends XG.
            If (Val(GetInput.NewValue.Text) >= 100) Then
                ' 100 Ft spacing is English only; in metric mode a message is shown and nothing
                ' changes.
                If (DepthUnits = "F") Then
                    StateChange = True
                    DisableMark = "100Ft"
                    WritePort = "XC"
                    CommandString = "Set 100 Feet Magnetic Mark Spacing Command From Hoistman"
                Else
                    MessageBox.Show("Value NOT Accepted - You Must Change To English Mode To Use 100 FT Mark Spacing!", "                                                         ERROR!")
                End If
            Else
                ' 50 is the one threshold valid in both unit systems, choosing XL in metric mode
                ' and XG in English mode.
                If (Val(GetInput.NewValue.Text) >= 50) Then
                    StateChange = True
                    If (DepthUnits = "M") Then
                        DisableMark = "50Mt"
                        WritePort = "XL"
                        CommandString = "Set 50 Meter Magnetic Mark Spacing Command From Hoistman"
                    Else
                        DisableMark = "50Ft"
                        WritePort = "XG"
                        CommandString = "Set 50 Feet Magnetic Mark Spacing Command From Hoistman"
                    End If
                Else
                    If (Val(GetInput.NewValue.Text) >= 25) Then
                        If (DepthUnits = "M") Then
                            StateChange = True
                            DisableMark = "25Mt"
                            WritePort = "XF"
                            CommandString = "Set 25 Meter Magnetic Mark Spacing Command From Hoistman"
                        Else
                            MessageBox.Show("Value NOT Accepted - You Must Change To Metric Mode To Use 25 MT Mark Spacing!", "                                                           ERROR!")
                        End If
                    Else
                        If (Val(GetInput.NewValue.Text) >= 20) Then
                            If (DepthUnits = "M") Then
                                StateChange = True
                                DisableMark = "20Mt"
                                WritePort = "XT"
                                CommandString = "Set 20 Meter Magnetic Mark Spacing Command From Hoistman"
                            Else
                                MessageBox.Show("Value NOT Accepted - You Must Change To Metric Mode To Use 20 MT Mark Spacing!", "                                                           ERROR!")
                            End If
                        Else
                            ' Values under 20 fall through to 10 Mt, so in English mode they are
                            ' rejected; for example, 10 typed in feet mode shows the metric-mode
                            ' error.
                            If (DepthUnits = "M") Then
                                StateChange = True
                                DisableMark = "10Mt"
                                WritePort = "XX"
                                CommandString = "Set 10 Meter Magnetic Mark Spacing Command From Hoistman"
                            Else
                                MessageBox.Show("Value NOT Accepted - You Must Change To Metric Mode To Use 10 MT Mark Spacing!", "                                                           ERROR!")
                            End If
                        End If
                    End If
                End If
            End If
            ' DisableMark is already updated when this send runs, so it keeps the new spacing even
            ' if TimeDrive blocks the X command.
            If (StateChange) Then
                If (Not TimeDrive) Then
                    TimeDrive = True
                    oCP.ClearBothBuffers()
                    Dim message As Byte()
                    Dim encoder As New System.Text.ASCIIEncoding
                    ' Every mark spacing code is two letters followed by a carriage return.
                    message = encoder.GetBytes(WritePort & Chr(13))
                    Try
                        oCP.WriteToPort(message)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send X To Comm Port!")
                    End Try
                    TimeDrive = False
                End If
            End If
        End If

    End Sub

    Private Sub HelpsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpsButton.Click
        HelpMenu.ShowDialog()
    End Sub

    Private Sub DblMarkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DblMarkButton.Click
        DoubleMarkEnable.ShowDialog()
    End Sub

    Private Sub RelaySettingButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelaySettingButton.Click
        RelaySetting.ShowDialog()
    End Sub

End Class
