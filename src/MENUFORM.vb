''' <summary>
''' Polls two serial ports on timers, turns their fixed-width replies into depth, tension, speed and
''' mark values, writes mark and change records to two open log files, and shows the values on
''' OScope's controls. Timer1 sends "t" on mCP and "D" on oCP, Timer2 sends "d" on mCP, and Timer3
''' sends the alarm on and off bytes on oCP. The gain slider and the buttons send one-shot commands
''' on oCP. The In*Tick flags let only one of the timers or the slider run a port exchange at a
''' time, and buttons hold TimeDrive True while they write so Timer1 and Timer2 skip polling. Parsed
''' values persist between ticks, so each tick builds on what earlier ticks left.
''' </summary>
Public Class MenuForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The base constructor runs first, then InitializeComponent creates the controls, so nothing
    ''' that touches a control can come before it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Dim ReadPort As String = " "
    ''' <summary>
    ''' Every handler that sends a command assigns its text here and then encodes it.
    ''' </summary>
    Dim WritePort As String = " "
    ''' <summary>
    ''' Shared encoder for the gain, release and alarm commands; as an ASCIIEncoding it turns any
    ''' non-ASCII character into "?".
    ''' </summary>
    Private Encoding As System.Text.ASCIIEncoding = New System.Text.ASCIIEncoding()
    ''' <summary>
    ''' Field initializers run in declaration order, so WritePort already holds its initial value
    ''' here; every sender in this form replaces this array before writing.
    ''' </summary>
    Private ByteArray() As Byte = Encoding.GetBytes(WritePort & vbCr)
    Dim Difference As Double = 0
    Dim Hysteresis As Double = 10
    Dim TempCounter As Double = 0
    Dim DigMarkNegKick As Boolean = False
    Dim LastSDMessage As Boolean = False
    Dim LastTenAlarmMessage As Boolean = False
    Dim LastDepAlarmMessage As Boolean = False
    Dim LastSimOnMessage As Boolean = False
    ''' <summary>
    ''' True from the tick that sends "*" until Timer3 clears it; Timer3 uses it so the off byte
    ''' goes out only after an on.
    ''' </summary>
    Dim AlarmIsOn As Boolean = False
    ''' <summary>
    ''' One-shot request: Timer3 clears it, sets AlarmIsOn and sends "*" on its next free tick.
    ''' </summary>
    Dim TurnOnAlarm As Boolean = False
    ''' <summary>
    ''' Sign character from position 5 of the last full "D" reply; it keeps its value between ticks
    ''' and decides whether mark and display depths are negated.
    ''' </summary>
    Dim Sign As String
    ''' <summary>
    ''' Timer2 splits the 10-byte "d" reply into this and CCLValue: positions 1-5 here, 6-10 there.
    ''' </summary>
    Dim MarkValue As String
    Dim CCLValue As String
    ''' <summary>
    ''' Raw speed field, kept apart so it can be checked before SPEED and TENSION are overwritten.
    ''' </summary>
    Dim TempSpeed As String
    Dim TimerCounter As Double = 0

    Private Sub FileOpenMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FileCloseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuTextColorItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DepthBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    Private Sub LineSpeedBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuItem50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ShowDialog blocks until the about dialog closes; only then does this form close.
        AboutMenu.ShowDialog()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each tick first handles the counter display (lamp test or minor marks), then, when no other
    ''' exchange is in progress and TimeDrive is False, polls mCP for the second tension and oCP for
    ''' the main record, logs marks and changes, and refreshes the OScope display and alarm colours.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' ProgramStart is only cleared here, so it stays True until the first tick.
        If ProgramStart Then
            ProgramStart = False
        End If

        'test lamps first
        If TestLamps Then
            ' In lamp test mode the chain picks out counter values that are multiples of 5; below,
            ' the counter also sets DEPTH and TENSION, and a full port reply later in the same
            ' tick overwrites them.
            If TestCounter = 0 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 5 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 10 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 15 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 20 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 25 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 30 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 35 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 40 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 45 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 50 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 55 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 60 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 65 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 70 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 75 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 80 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 85 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 90 Then
                If DisableMark <> "100" Then
                End If
            ElseIf TestCounter = 95 Then
                If DisableMark <> "100" Then
                End If
            End If
            If TestCounter <> 0 Then
            End If
            If TestCounter <> 0 Then
                If TestCounter Mod 5 <> 0 Then
                End If
            End If

            ' TestCounter runs 1 to 99 and wraps to 0 when it reaches 100. Str keeps a leading
            ' space for non-negative numbers, so after the wrap DEPTH is " 0", and TENSION sweeps
            ' 0 to 4950 in steps of 50, e.g. counter 37 gives " 1850".
            TestCounter = TestCounter + 1

            If TestCounter = 100 Then
                TestCounter = 0
            End If

            DEPTH = Str(TestCounter)
            TENSION = Str(TestCounter * 50)
            ' The tension sweep moves the gauge as well as the text, so the lamp test exercises
            ' both.
            OScope.AxSlider.Value = (Val(TENSION))
            OScope.TensionBox.Text = TENSION
        Else
            ' MinorMarkCounter is set below as the minor mark count times 5, so outside lamp test
            ' this chain sees the value parsed on the previous tick, stepping 0, 5, 10 and so on.
            If MinorMarkCounter = 0 Then
                If DisableMark <> "100" Then
                    If DisableMark <> "25" Then
                    End If
                End If
            ElseIf MinorMarkCounter = 5 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 10 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 15 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 20 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 25 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 30 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 35 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 40 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 45 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 50 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 55 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 60 Then
                If DisableMark <> "100" Then
                End If

            ElseIf MinorMarkCounter = 65 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 70 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 75 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 80 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 85 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 90 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 95 Then
                If DisableMark <> "100" Then
                End If
            ElseIf MinorMarkCounter = 100 Then
            ElseIf MinorMarkCounter = 105 Then
            ElseIf MinorMarkCounter = 110 Then
            ElseIf MinorMarkCounter = 115 Then
            ElseIf MinorMarkCounter = 120 Then
            ElseIf MinorMarkCounter = 125 Then
            ElseIf MinorMarkCounter = 130 Then
            ElseIf MinorMarkCounter = 135 Then
            ElseIf MinorMarkCounter = 140 Then
            ElseIf MinorMarkCounter = 145 Then
            End If

        End If

        ' All three timers and the gain slider share oCP and mCP. These flags keep one exchange
        ' from starting while another is between its write and its read. That can happen because a
        ' MsgBox opened in a handler pumps messages and lets other ticks run, this timer's own
        ' included. A skipped tick is not retried; the next poll happens on the next interval.
        If InTimer1Tick = True Or InTimer2Tick = True Or InAxSlider1 = True Or InTimer3Tick = True Then
        Else


            ' Set before any port I/O and cleared only at the end of this block. An exception
            ' escaping in between leaves it set, and this timer, Timer2, Timer3 and the gain slider
            ' then skip every tick.
            InTimer1Tick = True


            'Read MMD or CCL 
            If TimeDrive = False Then
                ' rc starts at 0 on every tick, so if neither port is open it stays 0 and the
                ' depth sign step further down is skipped.
                Dim rc As Integer
                Dim TempScale As Double
                Dim TempDepth As String
                Dim OutString As String
                Dim TenTemp As Double
                ' Clearing both buffers before writing "t" keeps stale bytes from being read as
                ' the reply. Only an exact 6-byte reply is used; otherwise TENSION2 keeps its
                ' previous value. The same rc is reused for the oCP read, so only that read
                ' decides the later rc = 28 checks.
                If Com2PortOpen = True Then
                    mCP.ClearBothBuffers()
                    mCP.WriteStringToPort("t")
                    rc = mCP.Read(6)
                    If rc = 6 Then
                        MarkCCLstringRead = mCP.InputStreamString
                        mCP.ClearBothBuffers()
                        TENSION2 = Mid$(MarkCCLstringRead, 1, 6)
                        ' Str(Val()) normalises the field, e.g. "001234" becomes " 1234"; text
                        ' that does not start with a number becomes " 0".
                        TENSION2 = Str(Val(TENSION2))
                    End If
                End If

                ' "D" asks for a 28-byte record; any other count leaves DEPTH, SPEED, TENSION, the
                ' flags and the mark counter as they were after the last full reply.
                If CommMenu.CommPortOpen = True Then

                    oCP.ClearBothBuffers()
                    oCP.WriteStringToPort("D")
                    rc = oCP.Read(28)


                    If rc = 28 Then
                        DstringRead = oCP.InputStreamString
                        oCP.ClearBothBuffers()


                        ' Record layout by position: 1 units, 2 mark flag, 3 direction, 4 command
                        ' status, 5 sign, 6-12 depth, 14-19 speed, 21-26 tension, 27-28 minor mark
                        ' count; positions 13 and 20 are not parsed. OutString is the first 26
                        ' characters and is logged raw.
                        OutString = Mid$(DstringRead, 1, 26)
                        MUnits = Mid$(DstringRead, 1, 1) ' Get English/Metric flag
                        MarkStatus = Mid$(DstringRead, 2, 1) ' Get Mark found flag
                        ToolDirection = Mid$(DstringRead, 3, 1) ' Get tool direction F4 flag
                        CommandStatus = Mid$(DstringRead, 4, 1) ' Get Command Status
                        Sign = Mid$(DstringRead, 5, 1) ' Get sign

                        DEPTH = Mid$(DstringRead, 6, 7) ' Get depth
                        TempSpeed = Mid$(DstringRead, 14, 6) 'Get line speed
                        ' Speed and tension are accepted together only while the speed field reads
                        ' below 9999.9; a reply with speed 9999.9 or more leaves both at their
                        ' previous values, while depth was already taken above.
                        If Val(TempSpeed) < 9999.9 Then
                            SPEED = TempSpeed
                            TENSION = Mid$(DstringRead, 21, 6) ' Get tension by itself

                        End If
                        ' Val of the two digits gives the count, e.g. "07" is 7 and
                        ' MinorMarkCounter becomes 35; this value feeds the counter display and
                        ' the minor mark depth.
                        LastMinorMarks = Val(Mid$(DstringRead, 27, 2)) 'number of minor marks
                        MinorMarkCounter = LastMinorMarks * 5 'what is now the counter
                        NumberOfMarks = LastMinorMarks 'what is now the number of marks
                        'start of speed calculation
                        If NumberOfMarks <> LastNumberOfMarks Then
                            ' SpeedCounter counts polls on which the mark count changed, not marks
                            ' passed: a jump from 3 to 5 between two polls adds only 1.
                            SpeedCounter = SpeedCounter + 1
                            LastNumberOfMarks = NumberOfMarks
                        End If
                        ' SpeedInterval only advances on full replies, so the window is 50 full
                        ' replies. At its end the change count is scaled, e.g. 4 changes give "
                        ' 150" with feet depth or "45.7" (4 × 11.43, one decimal) with metre
                        ' depth, and the count restarts.
                        SpeedInterval = SpeedInterval + 1
                        If SpeedInterval = 50 Then
                            SpeedInterval = 0
                            If DepthUnits = "M" Then
                                SpeedCalculated = Format(SpeedCounter * 11.43, ".0")
                            Else
                                SpeedCalculated = Str(SpeedCounter * 37.5)
                            End If
                            SpeedCounter = 0
                        End If
                        ' Units are re-evaluated only when the flag changes: "F" gives metres and
                        ' pounds, "G" feet and kilograms, "M" metres and kilograms, "E" feet and
                        ' pounds. Each radio button pair is flipped only when it disagrees, and
                        ' any other letter leaves the units unchanged.
                        If MUnits <> LastMUnits Then
                            Select Case MUnits
                                Case "F"
                                    DepthUnits = "M"
                                    TensionUnits = "P"
                                    If SetUnits.FeetButton.Checked = True Then
                                        SetUnits.FeetButton.Checked = False
                                        SetUnits.MetersButton1.Checked = True
                                    End If
                                    If SetUnits.PoundsButton.Checked = False Then
                                        SetUnits.KGButton.Checked = False
                                        SetUnits.PoundsButton.Checked = True
                                    End If
                                Case "G"
                                    DepthUnits = "F"
                                    TensionUnits = "K"
                                    If SetUnits.FeetButton.Checked = False Then
                                        SetUnits.MetersButton1.Checked = False
                                        SetUnits.FeetButton.Checked = True
                                    End If
                                    If SetUnits.PoundsButton.Checked = True Then
                                        SetUnits.PoundsButton.Checked = False
                                        SetUnits.KGButton.Checked = True
                                    End If
                                Case "M"
                                    DepthUnits = "M"
                                    TensionUnits = "K"
                                    If SetUnits.FeetButton.Checked = True Then
                                        SetUnits.FeetButton.Checked = False
                                        SetUnits.MetersButton1.Checked = True
                                    End If
                                    If SetUnits.PoundsButton.Checked = True Then
                                        SetUnits.PoundsButton.Checked = False
                                        SetUnits.KGButton.Checked = True
                                    End If
                                Case "E"
                                    DepthUnits = "F"
                                    TensionUnits = "P"
                                    If SetUnits.FeetButton.Checked = False Then
                                        SetUnits.MetersButton1.Checked = False
                                        SetUnits.FeetButton.Checked = True
                                    End If
                                    If SetUnits.PoundsButton.Checked = False Then
                                        SetUnits.KGButton.Checked = False
                                        SetUnits.PoundsButton.Checked = True
                                    End If
                            End Select
                        End If

                        ' Recorded even for an unknown letter, so the same letter arriving again
                        ' is not re-evaluated.
                        LastMUnits = MUnits

                        ' Marks are handled only in MMD mode and only on a change of the flag into
                        ' "m" or "M"; a flag that stays set over several polls is logged once, and
                        ' a change straight from "m" to "M" counts as a new mark.
                        If MMD_CCLnot = True Then
                            If MarkStatus = "m" Or MarkStatus = "M" Then
                                If MarkStatus <> LastMarkStatus Then
                                    If MarkStatus = "M" Then
                                        ' Major mark depth is the counter times the spacing: "100"
                                        ' or "100Ft" gives 100, "25" or "25Mt" gives 25, anything
                                        ' else gives 50. For example, the 3rd mark at 25 spacing is
                                        ' " 75", or -75 when Encoder1Enabled and the sign is "-".
                                        MajorMarkCounter = MajorMarkCounter + 1
                                        If Val(DisableMark) = 100 Then
                                            MarkDepth = Str(MajorMarkCounter * 100)
                                        ElseIf Val(DisableMark) = 25 Then
                                            MarkDepth = Str(MajorMarkCounter * 25)
                                        Else
                                            MarkDepth = Str(MajorMarkCounter * 50)
                                        End If
                                        If Encoder1Enabled = True AndAlso Sign = "-" Then
                                            MarkDepth = Str(Val(MarkDepth) * -1)
                                        End If
                                        ' ReDim Preserve grows the table by one and keeps earlier
                                        ' entries; an entry reads like "*  75", since Str leaves a
                                        ' leading space on MarkDepth.
                                        ReDim Preserve MarkTableArray(MarkTableIndex)
                                        MarkTableArray(MarkTableIndex) = "*" + " " + MarkDepth
                                        MarkTableIndex = MarkTableIndex + 1
                                        Try
                                            ' A failed write only shows a message; the MsgBox is
                                            ' modal and pumps messages, and because InTimer1Tick
                                            ' is still set, every other tick and the slider skip
                                            ' their exchange until it is dismissed.
                                            PrintLine(MMKFileHandle, TimeString + " " + "*" + " " + MarkDepth)
                                        Catch
                                            MsgBox("Error Appending To MMK Log File")
                                        End Try
                                        'Get Post mark depth and tension for Bundle
                                        If Val(DisableMark) = 100 Then
                                            ' TempDepth is recomputed without the sign, so the log
                                            ' line gets the unsigned major mark depth even when
                                            ' MarkDepth was negated.
                                            TempDepth = Str(MajorMarkCounter * 100)
                                        ElseIf Val(DisableMark) = 25 Then
                                            TempDepth = Str(MajorMarkCounter * 25)
                                        Else
                                            TempDepth = Str(MajorMarkCounter * 50)
                                        End If

                                        Try
                                            ' Mark lines carry the time, the raw 26-character
                                            ' record, the second tension and then the mark depth.
                                            PrintLine(FileHandle, TimeString & " " & OutString & " " & TENSION2 & " " & TempDepth)
                                        Catch
                                            MsgBox("Error Appending To IXDEZA Log File")
                                        End Try


                                    Else
                                        ' Minor mark depth adds to the last major mark depth. At
                                        ' 100 spacing the counter is added as is, e.g. " 200" and
                                        ' counter 35 give " 235"; otherwise a third of it is
                                        ' added, e.g. "75" and 35 give 75 + 11.67, formatted as
                                        ' "86.7".
                                        If Val(DisableMark) = 100 Then
                                            TempDepth = Str(Val(MarkDepth) + MinorMarkCounter)
                                        Else
                                            TempDepth = Format(Val(MarkDepth) + Math.Round(MinorMarkCounter / 3, 2), ".0")
                                        End If

                                        ' The same minor mark line goes to both logs; each write
                                        ' has its own handler, so a failure in one does not stop
                                        ' the other.
                                        Try
                                            PrintLine(FileHandle, TimeString & " " & OutString & " " & TENSION2 & " " & TempDepth)
                                        Catch
                                            MsgBox("Error Appending To IXDEZA Log File")
                                        End Try

                                        Try
                                            PrintLine(MMKFileHandle, TimeString & " " & OutString & " " & TENSION2 & " " & TempDepth)
                                        Catch
                                            MsgBox("Error Appending To Mark Log File")
                                        End Try

                                    End If
                                End If
                            End If

                            LastMarkStatus = MarkStatus
                        End If
                        If ToolDirection <> "U" AndAlso ToolDirection <> "D" Then
                        End If

                        'update offscope screen GDI
                        OScope.AxSlider.Value = (Val(TENSION))
                        ' TENSION2 comes from this tick's "t" reply when one arrived, otherwise
                        ' from an earlier tick.
                        OScope.AxSlider2.Value = (Val(TENSION2))

                        ' LogCounter is reset to 1, not 0, so after the first pass the check runs
                        ' on every 9th full reply. A line is written if depth moved more than 0.1
                        ' since the last check, or either tension differs by more than 5 from the
                        ' previous tick's value; only the first matching case writes, so at most
                        ' one line per check.
                        LogCounter = LogCounter + 1
                        If LogCounter > 9 Then
                            If (Math.Abs(Val(DEPTH) - Val(LastDepth))) > 0.1 Then
                                Try
                                    ' Change lines end with the second tension and carry no mark
                                    ' depth, unlike mark lines.
                                    PrintLine(FileHandle, TimeString & " " & OutString & " " & TENSION2)
                                Catch
                                    MsgBox("Error Appending To IXDEZA Log File")
                                End Try

                            ElseIf Math.Abs(Val(TENSION) - Val(LastTension)) > 5 Then
                                Try
                                    PrintLine(FileHandle, TimeString & " " & OutString & " " & TENSION2)
                                Catch
                                    MsgBox("Error Appending To IXDEZA Log File")
                                End Try

                            ElseIf Math.Abs(Val(TENSION2) - Val(LastTension2)) > 5 Then
                                Try
                                    PrintLine(FileHandle, TimeString & " " & OutString & " " & TENSION2)
                                Catch
                                    MsgBox("Error Appending To IXDEZA Log File")
                                End Try

                            End If
                            ' LastDepth moves only at each check, whereas LastTension and
                            ' LastTension2 below move every tick, so a tension that rises 3 per
                            ' tick never triggers a log line.
                            LastDepth = DEPTH
                            LogCounter = 1
                        End If 'log counter
                    End If 'rc
                End If ' CommPortOpen
                ' These run outside the port checks, so they are updated on every poll tick even
                ' without a reply.
                LastTension = TENSION
                LastTension2 = TENSION2

                'check for encoderenabled
                If Encoder1Enabled = True Then
                    ' The sign is applied after logging, so only the display gets the signed
                    ' depth, e.g. "  123.4" becomes "-123.4". Only a depth just read is signed: after
                    ' a poll with no full reply DEPTH already holds its sign.
                    If Sign = "-" And rc = 28 Then
                        DEPTH = Str(Val(DEPTH) * -1)
                    End If
                End If
                ' Only with Encoder1Enabled does the depth box get DEPTH here, including the sign
                ' applied just above.
                If Encoder1Enabled = True Then
                    OScope.DepthTextBox.Text = DEPTH
                Else
                    If DisableMark <> "100" Then
                    End If
                End If

                If MMD_CCLnot = False Then
                    If Val(CCLDepth) <> 0 Then
                    Else
                    End If
                Else
                    ' In MMD mode the last major mark depth is shown, negative when it was negated
                    ' at the mark.
                    OScope.MajorMarkTextBox.Text = MarkDepth
                    OScope.MajorMarkTextBox.Text = MarkDepth
                End If
                ' The boxes are refreshed every tick from the stored strings, so after a failed
                ' poll they keep showing the last good values.
                OScope.LineSpeedBox.Text = SPEED
                OScope.TensionBox.Text = TENSION
                OScope.TensionBox2.Text = TENSION2

                If TensionUnits = "K" Then
                    TenTemp = Val(TENSION) * 2.2046226
                Else
                    TenTemp = Val(TENSION)
                End If
                ' The main gauge turns red at or above the alarm threshold, compared in whatever
                ' units TENSION is in; e.g. alarm 5000 and tension 5000 is red, 4999 is green.
                If Val(TENSION) >= Val(TensionAlarm) Then
                    OScope.AxSlider.OnColor = Color.Red
                    OScope.AxSlider.DigitalColor = Color.Red
                    OScope.TensionBox.ForeColor = Color.Red

                Else
                    OScope.AxSlider.OnColor = Color.Green
                    OScope.AxSlider.DigitalColor = Color.Green
                    OScope.TensionBox.ForeColor = Color.Green

                End If
                ' The second tension uses the same threshold as the main one.
                If Val(TENSION2) >= Val(TensionAlarm) Then
                    OScope.AxSlider2.OnColor = Color.Red
                    OScope.AxSlider2.DigitalColor = Color.Red
                    OScope.TensionBox2.ForeColor = Color.Red
                Else
                    OScope.AxSlider2.OnColor = Color.Green
                    OScope.AxSlider2.DigitalColor = Color.Green
                    OScope.TensionBox2.ForeColor = Color.Green


                End If

                If DepthUnits = "M" Then
                    TempScale = Val(DEPTH) * 3.2808399
                Else
                    TempScale = Val(DEPTH)
                End If
            End If 'TimeDrive
            InTimer1Tick = False
        End If
    End Sub

    Private Sub LineSpeedLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AxSlider_ResizeEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DepthLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SetTensionScales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DiffIncLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LineSizeMenu_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TensionCalMenu_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AxMeter_ResizeEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub LastMarkLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MarkSpacingLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MarkSpacingBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LastMarkBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TensionAlarmMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DepthCorrMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CorrectToMarkMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DualEncoderMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SetupMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FileMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TensionUnitsLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CCLCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MMDCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CCLDepthBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GainLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MinMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CCLDepthLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CommPortMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub downarrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub DepthButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepthButton.Click
        ' ShowDialog is modal but still pumps messages, so the timers keep ticking while the
        ' dialog is open.
        DepthMenu.ShowDialog()
    End Sub

    Private Sub AlarmButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetAlarms.ShowDialog()
    End Sub

    Private Sub HelpButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpButton1.Click
        HelpMenu.ShowDialog()
    End Sub

    Private Sub SetupButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupButton.Click
        SetupMenu.ShowDialog()
    End Sub

    Private Sub CorrectToTenMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TensionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TensionSettings.ShowDialog()
    End Sub

    Private Sub DepthCorrButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AutoCorrSettings.ShowDialog()
    End Sub

    Private Sub DepthLabel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Takes the current main tension as the zero reference; Val reads the numeric prefix of
        ' the stored string.
        DiffTenZero = Val(TENSION)
    End Sub

    Private Sub AxSlider1_ResizeEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Skipped entirely while any timer exchange is in progress, and GainValue is then left
    ''' unchanged, so a later slider change compares against the last accepted value. The value is
    ''' scaled by 10 and capped at 100, e.g. 7.34 gives CInt(73.4) = 73 and the command "I73" plus a
    ''' carriage return; CInt rounds halves to even, so 7.25 gives 72.
    ''' </summary>
    Private Sub AxSlider1_Value_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If InTimer1Tick = True Or InTimer2Tick = True Or InTimer3Tick = True Then
        Else

            InAxSlider1 = True
            Dim InputData As Integer
            InputData = CInt(OScope.AxSlider1.Value * 10)
            OScope.AxSlider1.Value = OScope.AxSlider1.Value


            If InputData > 100 Then
                InputData = 100
            End If

            ' Only a changed value is sent, so repeated events at the same position write nothing.
            If InputData <> GainValue Then
                GainValue = InputData
                ' Str adds a leading space for non-negative numbers and Trim removes it, so the
                ' command is "I73", not "I 73".
                SliderValue = Str(GainValue).Trim
                WritePort = "I" & SliderValue


                If CommMenu.CommPortOpen = True Then
                    ' Nothing is read back after the write; any reply bytes are discarded by the
                    ' next exchange's ClearBothBuffers.
                    oCP.ClearBothBuffers()
                    ByteArray = Encoding.GetBytes(WritePort & vbCr)
                    Try
                        oCP.WriteToPort(ByteArray)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Write New Slider Value To Comm Port 4!")
                    End Try

                End If 'sliderportopen 
            End If 'GainValue

            InAxSlider1 = False
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TenSDTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ReleaseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' TimeDrive is held True only around the write, which makes Timer1 and Timer2 skip polling
        ' if they tick during it; if it is already True, nothing is sent. "r" goes out without a
        ' carriage return, unlike the gain and spacing commands.
        If TimeDrive = False Then
            TimeDrive = True
            oCP.ClearBothBuffers()
            WritePort = "r"
            ByteArray = Encoding.GetBytes(WritePort)
            Try
                oCP.WriteToPort(ByteArray)
            Catch ex As Exception
                MessageBox.Show("Unable To Send r To Comm Port!")
            End Try

            TimeDrive = False
        End If
    End Sub

    ''' <summary>
    ''' Sends "d" plus a carriage return on mCP and expects exactly 10 bytes; any other count leaves
    ''' MarkValue and CCLValue unchanged.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If InTimer1Tick = True Or InAxSlider1 = True Or InTimer3Tick = True Then
        Else

            InTimer2Tick = True

            If TimeDrive = False Then

                If Com2PortOpen = True Then
                    mCP.ClearBothBuffers()
                    mCP.WriteStringToPort("d" & vbCr) 'Get current cyclecountervalue

                    Dim rc As Integer = mCP.Read(10)
                    If rc = 10 Then
                        MarkCCLstringRead = mCP.InputStreamString
                        mCP.ClearBothBuffers()

                        MarkValue = Mid$(MarkCCLstringRead, 1, 5)
                        CCLValue = Mid$(MarkCCLstringRead, 6, 5)

                        ' CCL readings are processed only when MMD mode is off.
                        If MMD_CCLnot = False Then
                            If Val(CCLValue) < 32867 And Val(CCLValue) > 31767 Then
                            End If
                            ' A reading above 49150 or below 16383 updates CCLSpacing as the
                            ' distance from the current depth to the absolute CCL depth, e.g.
                            ' DEPTH 1234.5 and CCLDepth -1200 give "34.5".
                            If Val(CCLValue) > 49150 Or Val(CCLValue) < 16383 Then
                                'No Alarm Needed Here - Ellipse On Screen Will Handle The Alarm

                                CCLSpacing = Format(Math.Abs(Val(DEPTH) - Math.Abs(Val(CCLDepth))), ".0")
                                Dim SpacingValue As Double
                                ' EnableMark is converted from feet to metres in metric mode, e.g.
                                ' 100 gives 30.48.
                                If DepthUnits = "M" Then
                                    SpacingValue = Val(EnableMark) * 0.3048
                                Else
                                    SpacingValue = Val(EnableMark)

                                End If
                            End If
                        End If 'mmd_ccl change
                    End If 'rc
                End If 'com2port open
            End If 'timedrive
            InTimer2Tick = False
        End If
    End Sub

    ''' <summary>
    ''' Unlike Timer1 and Timer2 this tick does not check TimeDrive. The off check runs before the
    ''' on request, so when both apply in one tick "n" is sent first and then "*".
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If InTimer1Tick = True Or InAxSlider1 = True Or InTimer2Tick = True Then
        Else


            InTimer3Tick = True

            If AlarmIsOn = True Then
                ' The alarm clears only when tension is below the threshold and depth is not below
                ' SurfaceAlarm while DepthAlarmArmed; e.g. with the depth alarm armed at 100, a
                ' depth of 80 keeps it on whatever the tension.
                If Val(TENSION) < Val(TensionAlarm) And (Not (((Val(DEPTH) < Val(SurfaceAlarm)) And (DepthAlarmArmed = True)))) Then
                    ' Cleared even when the port is closed, so no "n" is retried later.
                    AlarmIsOn = False
                    If CommMenu.CommPortOpen = True Then

                        oCP.ClearBothBuffers()
                        WritePort = "n"

                        ByteArray = Encoding.GetBytes(WritePort)
                        Try
                            oCP.WriteToPort(ByteArray)
                        Catch ex As Exception
                            MessageBox.Show("Unable To Send n To Comm Port!")
                        End Try
                    End If
                End If
            End If

            If TurnOnAlarm = True Then
                TurnOnAlarm = False
                ' Set even if the port is closed, so the off check above can still clear it later.
                AlarmIsOn = True

                If CommMenu.CommPortOpen = True Then
                    oCP.ClearBothBuffers()
                    WritePort = "*"

                    ByteArray = Encoding.GetBytes(WritePort)
                    Try
                        oCP.WriteToPort(ByteArray)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send * To Comm Port!")
                    End Try
                End If
            End If

            InTimer3Tick = False
        End If
    End Sub

    Private Sub AlarmOffButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Sends "n", reads single bytes until Read returns -1, then clears the buffers and sends
        ' "q". TimeDrive is held True throughout so the poll timers skip, and an exception from
        ' Read ends the drain loop silently. AlarmIsOn is not touched, so Timer3 may still send
        ' its own "n" later.
        If TimeDrive = False Then
            TimeDrive = True

            oCP.ClearBothBuffers()
            WritePort = "n"
            Dim myEncoding As New System.Text.ASCIIEncoding()
            Dim myByteArray() As Byte = myEncoding.GetBytes(WritePort)
            Try
                oCP.WriteToPort(myByteArray)
            Catch ex As Exception
                MessageBox.Show("Unable To Send n To Comm Port!")
            End Try

            Try
                Do
                Loop Until oCP.Read(1) = -1
            Catch ex As Exception

            End Try

            oCP.ClearBothBuffers()
            WritePort = "q"
            myByteArray = myEncoding.GetBytes(WritePort)
            Try
                oCP.WriteToPort(myByteArray)
            Catch ex As Exception
                MessageBox.Show("Unable To Send q To Comm Port!")
            End Try

            TimeDrive = False
        End If
    End Sub

    Private Sub AxMeter1_ResizeEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LampNinetyFive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OvalButton20_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LampFifty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MarkResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Respond sets Response; it is reset to False right away so an old answer is never reused.
        Respond.ResponseLabel.Text = "Are You Sure That You Want To Reset Marks?"
        Respond.ShowDialog()
        If Response = True Then
            Response = False
            If TimeDrive = False Then

                ' The reset happens only when TimeDrive was False; otherwise neither is "O" sent
                ' nor the table cleared.
                TimeDrive = True
                oCP.ClearBothBuffers()
                WritePort = "O"
                Dim myEncoding As New System.Text.ASCIIEncoding()
                Dim myByteArray() As Byte = myEncoding.GetBytes(WritePort)

                Try
                    oCP.WriteToPort(myByteArray)
                Catch ex As Exception
                    MessageBox.Show("Unable To Send O To Comm Port!")
                End Try

                TimeDrive = False
                ' The table is left with one empty entry at index 0 and the index at 1, so the
                ' next major mark is stored at index 1; MarkDepth and both mark boxes are emptied.
                MarkTableIndex = 0
                ReDim MarkTableArray(MarkTableIndex)
                MarkTableArray(MarkTableIndex) = ""
                MarkTableIndex = MarkTableIndex + 1
                MarkDepth = ""
                OScope.MinorMarkTextBox.Text = ""
                OScope.MajorMarkTextBox.Text = ""
            End If
        End If
    End Sub

    Private Sub MajorMarkTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub OScopeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub MarkSpacingButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkSpacingButton.Click
        'Allow user To Enter A New Mark Spacing
        Dim CorrectingSpacing As Boolean = False
        GetInput.NewLabel.Text = "Mark Spacing"
        GetInput.PreviousValue.Text = DisableMark
        GetInput.Note.Text = "Valid Values: 25M, 50M, 100FT"
        GetInput.ShowDialog()
        ' Nothing changes unless UpdateData is True after the dialog closes. 100 or more selects
        ' 100 ft (feet mode only, "XC"). 50 to 99 selects 50 m (metric only, "XL"). Anything
        ' lower, including 0, selects 25 m (metric only, "XF"). For example, 75 gives 50.
        ' DisableMark also sets the multiplier used for mark depths in Timer1.
        If UpdateData = True Then
            'check for legal mark spacing
            If Val(GetInput.NewValue.Text) >= 100 Then
                ' A value entered in the wrong units mode only shows an error; DisableMark and
                ' WritePort stay as they were and nothing is sent.
                If DepthUnits = "F" Then
                    CorrectingSpacing = True
                    DisableMark = "100"
                    WritePort = "XC"
                    OScope.LampGroupBox2.Visible = False
                    OScope.LampGroupBox.Visible = False
                Else
                    MessageBox.Show("Value NOT Accepted - You Must Change To English Mode To Use 100 FT Mark Spacing!" _
                    , "                                                         ERROR!")
                End If
            ElseIf Val(GetInput.NewValue.Text) >= 50 Then
                If DepthUnits = "M" Then
                    CorrectingSpacing = True
                    DisableMark = "50"
                    WritePort = "XL"
                    OScope.LampGroupBox.Visible = False
                    OScope.LampGroupBox2.Visible = False
                Else
                    MessageBox.Show("Value NOT Accepted - You Must Change To Metric Mode To Use 50 MT Mark Spacing!", _
                   "                                                           ERROR!")
                End If
            Else
                If DepthUnits = "M" Then
                    CorrectingSpacing = True
                    DisableMark = "25"
                    WritePort = "XF"
                    OScope.LampGroupBox.Visible = False
                    OScope.LampGroupBox2.Visible = False
                Else
                    MessageBox.Show("Value NOT Accepted - You Must Change To Metric Mode To Use 25 MT Mark Spacing!", _
                   "                                                           ERROR!")
                End If
            End If
            'write a "XC", "XL", "XF" to comm port

            If CorrectingSpacing = True Then
                ' If TimeDrive is already True, DisableMark has changed but the "X" command is not
                ' sent. The command goes out with a carriage return.
                If TimeDrive = False Then
                    TimeDrive = True

                    oCP.ClearBothBuffers()

                    Dim myEncoding As New System.Text.ASCIIEncoding()
                    Dim myByteArray() As Byte = myEncoding.GetBytes(WritePort & vbCr)

                    Try
                        oCP.WriteToPort(myByteArray)
                    Catch ex As Exception
                        MessageBox.Show("Unable To Send X To Comm Port!")
                    End Try

                    TimeDrive = False
                End If
            End If
        End If
    End Sub
End Class
