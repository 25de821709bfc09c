''' <summary>
''' The Setup menu joined to the stand-in unit: each test opens it as the main menu does and
''' presses what the hoistman presses.
''' </summary>
<Collection("Program")>
Public Class SetupTests

    <Fact>
    Public Sub EncoderPPRSendsTheNewPulsesPerRevolution()
        ' The answer 500 is keyed on the keypad. EncoderPPR holds it as text, so Val compares it
        ' as a number.
        Using Unit As New StandIn(), User = New Hoistman("500").When(SetupMenu, Hoistman.Pressing(SetupMenu.EncoderPPRButton, SetupMenu.ExitButton))
            Unit.Connect()
            SetupMenu.ShowDialog()
            Unit.WaitFor("COM1 P500")
            Assert.Equal(500, Val(EncoderPPR))
        End Using
    End Sub

    <Fact>
    Public Sub WheelSizeInMetersIsSentInFeet()
        Using Unit As New StandIn(Units:="F"), User = New Hoistman("1.5").When(SetupMenu, Hoistman.Pressing(SetupMenu.WheelSizeButton, SetupMenu.ExitButton))
            Unit.Connect()
            DepthUnits = "M"
            SetupMenu.ShowDialog()
            Unit.WaitFor("COM1 W4.92125985")
            Assert.Equal(1.5, Val(WheelSize))
        End Using
    End Sub

    <Fact>
    Public Sub EngMetUnitsShowsTheUnitsTheUnitReports()
        Dim Shown As String = ""
        ' The step only reads which radio buttons are checked when SetUnits first shows, then
        ' closes it, so Shown reflects what the form took from the program's state.
        Using Unit As New StandIn(Units:="M"), User = New Hoistman().When(SetupMenu, Hoistman.Pressing(SetupMenu.EngMetButton, SetupMenu.ExitButton)).When(SetUnits, Sub(Units)
                                                                                                                                Shown = If(SetUnits.MetersButton1.Checked, "meters", "feet") & If(SetUnits.KGButton.Checked, " kg", " pounds")
                                                                                                                                SetUnits.ExitButton.PerformClick()
                                                                                                                            End Sub)
            ' Feet and pounds are preset so that meters and kg in Shown can only come from the
            ' form showing what the unit reported.
            SetUnits.FeetButton.Checked = True
            SetUnits.PoundsButton.Checked = True
            Unit.Connect()
            StandIn.WaitUntil(Function() DepthUnits = "M")
            SetupMenu.ShowDialog()
        End Using
        Assert.Equal("meters kg", Shown)
        Assert.Equal("M", DepthUnits)
        Assert.Equal("K", TensionUnits)
        ' Restored to feet and pounds because the rest of the collection runs on the same program
        ' state.
        DepthUnits = "F"
        TensionUnits = "P"
    End Sub

    <Fact>
    Public Sub EncoderStatusEnablesAndDisablesEncoder1()
        ' Encoder1Enabled starts False, so the first press of Encoder1Button enables encoder 1 and
        ' the second disables it. The queue holds one yes for each press.
        Using Unit As New StandIn(), User = New Hoistman("yes", "yes").When(SetupMenu, Hoistman.Pressing(SetupMenu.EncStatButton, SetupMenu.ExitButton)).When(EncoderStatus, Hoistman.Pressing(EncoderStatus.Encoder1Button, EncoderStatus.Encoder1Button, EncoderStatus.ExitButton))
            Unit.Connect()
            Encoder1Enabled = False
            DepthUnits = "F"
            SetupMenu.ShowDialog()
            Unit.WaitFor("COM1 H")
            ' The filter keeps just these two commands, and Equal also requires their order: p
            ' from the enabling press before H from the disabling one.
            Assert.Equal({"COM1 p", "COM1 H"}, Unit.Commands().Where(Function(Line) Line = "COM1 p" Or Line = "COM1 H"))
            Assert.False(Encoder1Enabled)
            Assert.Equal("Disabled", EncoderStatus.Encoder1TextBox.Text)
            ' DepthUnits was set to F above, so the label must read feet once encoder 1 is off.
            Assert.Equal("MARK DEPTH (feet)", OScope.DepthLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EncoderDirectionReversesTheEncoderAndTheSummarySaysSo()
        Dim Summarised As String = ""
        ' Three presses in turn: reverse the encoder, open the summary, which the step reads and
        ' closes, then exit.
        Using Unit As New StandIn(), User = New Hoistman("yes").When(SetupMenu, Hoistman.Pressing(SetupMenu.EncoderDirButton, SetupMenu.SummaryButton, SetupMenu.ExitButton)).When(Summary, Sub(Form)
                                                                                                                                                      Summarised = Summary.SummaryTextBox.Text
                                                                                                                                                      Summary.ExitButton.PerformClick()
                                                                                                                                                  End Sub)
            Unit.Connect()
            EncoderDir = True
            SetupMenu.ShowDialog()
            Unit.WaitFor("COM1 E")
            Assert.False(EncoderDir)
            Assert.Matches("Encoder Direction: +Reversed", Summarised)
        End Using
    End Sub

    <Fact>
    Public Sub SummaryShowsTheSettingsReadFromTheUnitAtStart()
        Dim Summarised As String = ""
        Using Unit As New StandIn(), User = New Hoistman().When(SetupMenu, Hoistman.Pressing(SetupMenu.SummaryButton, SetupMenu.ExitButton)).When(Summary, Sub(Form)
                                                                                                                      Summarised = Summary.SummaryTextBox.Text
                                                                                                                      Summary.ExitButton.PerformClick()
                                                                                                                  End Sub)
            Unit.Connect()
            ' These local values are overwritten by GetParametersCaller, so the summary checks
            ' below show the unit's settings, not these.
            Encoder1Enabled = False
            Tension1Enabled = False
            WheelSize = "9"
            GetParametersCaller()
            SetupMenu.ShowDialog()
        End Using
        ' The wheel size of 9 set above must have become 2.0000, and the PPR of 1200 and both
        ' Enabled statuses must also come from the reload.
        Assert.Matches("Wheel Size: +2\.0000", Summarised)
        Assert.Matches("Tension 1 Status: +Enabled", Summarised)
        Assert.Matches("Encoder 1: +Enabled", Summarised)
        Assert.Matches("Encoder PPR: +1200", Summarised)
    End Sub

    <Fact>
    Public Sub MajorMarksFromTheUnitShowInTheMarkBoxAndTheMarkTable()
        Dim Table As String = ""
        Using Unit As New StandIn(6000), User = New Hoistman().When(SetupMenu, Hoistman.Pressing(SetupMenu.MarkTableButton, SetupMenu.ExitButton)).When(MarkTable, Sub(Form)
                                                                                                                             Table = MarkTable.MarkTextBox.Text
                                                                                                                             MarkTable.ExitButton.PerformClick()
                                                                                                                         End Sub)
            SetDefaultParameters()
            Unit.Connect()
            ' MarkTableArray gains entries beyond its first as marks arrive. WaitUntil does not
            ' fail on timeout, so the next Assert does.
            StandIn.WaitUntil(Function() MarkTableArray.Length > 1)
            Assert.Equal(" 100", OScope.MajorMarkTextBox.Text)
            SetupMenu.ShowDialog()
        End Using
        ' The table text must begin with a line break, then the 100 mark flagged with an asterisk.
        Assert.StartsWith(vbCrLf & "*  100" & vbCrLf, Table)
    End Sub

    <Fact>
    Public Sub RestoreDefaultsSendsItsCommandAndReloadsTheDefaults()
        Using Unit As New StandIn(), User = New Hoistman("yes").When(SetupMenu, Hoistman.Pressing(SetupMenu.RestoreDefaultsButton, SetupMenu.ExitButton))
            Unit.Connect()
            ' Set away from 1200 so that the reload after the ~ command can be seen putting 1200
            ' back.
            EncoderPPR = "500"
            SetupMenu.ShowDialog()
            Unit.WaitFor("COM1 ~")
            Assert.Equal("1200", EncoderPPR)
        End Using
    End Sub

    <Fact>
    Public Sub MarkSpacingSends25MetersInMetersAndRefuses100FeetThere()
        ' In meters mode 25 is accepted and stored as 25Mt, unlike the main menu's path, which
        ' stores 25. The 100 that follows is refused with the message below.
        Using Unit As New StandIn(Units:="F"), User = New Hoistman("25", "100").When(SetupMenu, Hoistman.Pressing(SetupMenu.MarkSpacingButton, SetupMenu.MarkSpacingButton, SetupMenu.ExitButton))
            Unit.Connect()
            DepthUnits = "M"
            SetupMenu.ShowDialog()
            DepthUnits = "F"
            Unit.WaitFor("COM1 XF")
            Assert.Equal("25Mt", DisableMark)
            Assert.Equal({"Value NOT Accepted - You Must Change To English Mode To Use 100 FT Mark Spacing!"}, User.Messages)
            Assert.Equal({"COM1 XF"}, Unit.Commands().Where(Function(Line) Line.StartsWith("COM1 X")))
        End Using
    End Sub

    <Fact>
    Public Sub MajorMarkDisableSendsItsCommandAndTheMainWindowSaysSo()
        Using Unit As New StandIn(), User = New Hoistman("yes").When(SetupMenu, Hoistman.Pressing(SetupMenu.DblMarkButton, SetupMenu.ExitButton)).When(DoubleMarkEnable, Hoistman.Pressing(DoubleMarkEnable.MajorMarkEnableButton, DoubleMarkEnable.ExitButton))
            Unit.Connect()
            ' Preset to enabled so that the single press disables major marks and sends the ]
            ' command.
            MajorMarkEnable = True
            SetupMenu.ShowDialog()
            Unit.WaitFor("COM1 ]")
            Assert.True(OScope.MajorMarkDisabledLabel.Visible)
            Assert.Equal("Disabled", DoubleMarkEnable.MajorMarkEnableTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RelaySettingClosesTheRelayOnAllMarksAndStaysWhenTheUnitCannotBeReached()
        ' Each Pressing queue holds two rounds. The first SetupMenu.ShowDialog uses the first pair
        ' of presses with the unit connected, and the second uses the rest after Unplug. There is
        ' one yes per round.
        Using Unit As New StandIn(), User = New Hoistman("yes", "yes").When(SetupMenu, Hoistman.Pressing(SetupMenu.RelaySettingButton, SetupMenu.ExitButton, SetupMenu.RelaySettingButton, SetupMenu.ExitButton)).When(RelaySetting, Hoistman.Pressing(RelaySetting.RelaySettingButton, RelaySetting.ExitButton, RelaySetting.RelaySettingButton, RelaySetting.ExitButton))
            Unit.Connect()
            CloseRelayOnMajorMarks = True
            SetupMenu.ShowDialog()
            Unit.WaitFor("COM1 i")
            Assert.Equal("All Marks", RelaySetting.CloseRelayOnTextBox.Text)
            ' Unplug closes COM1 and marks it shut, so the second round's command cannot be
            ' written and the setting must stay as it was.
            Unit.Unplug()
            SetupMenu.ShowDialog()
            Assert.Equal({"Unable To Send Close Relay On Marks Command To Comm Port!"}, User.Messages)
            ' False from the first round's change to all marks, and not toggled back by the failed
            ' second round.
            Assert.False(CloseRelayOnMajorMarks)
            Assert.Equal("All Marks", RelaySetting.CloseRelayOnTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SetupOpensTensionAlarmsDepthAndHelp()
        ' No unit is needed. Each sub-form has no step of its own, so the hoistman closes it and
        ' the next press on SetupMenu follows.
        Using User = New Hoistman().When(SetupMenu, Hoistman.Pressing(SetupMenu.TensionButton, SetupMenu.AlarmButton, SetupMenu.DepthButton, SetupMenu.HelpsButton, SetupMenu.ExitButton)).When(TensionSettings).When(SetAlarms).When(DepthMenu).When(HelpMenu)
            SetupMenu.ShowDialog()
            Assert.Equal({SetupMenu, TensionSettings, SetAlarms, DepthMenu, HelpMenu}, User.Seen.ToArray())
        End Using
    End Sub
End Class
