''' <summary>
''' The Tension menu joined to the stand-in unit (COM1) and tension 2 board (COM2): each test opens
''' it as Setup does and presses what the hoistman presses.
''' </summary>
<Collection("Program")>
Public Class TensionTests

    <Fact>
    Public Sub Tension1CalibrationZeroesTension1()
        ' No answers are queued, because the calibration needs only the zero button. Waiting for
        ' COM1 o shows that the command was sent.
        Using Unit As New StandIn(), User = New Hoistman().When(TensionSettings, Hoistman.Pressing(TensionSettings.TenCalButton, TensionSettings.ExitButton)).When(CalibrateTension, Hoistman.Pressing(CalibrateTension.TenZeroButton, CalibrateTension.ExitButton))
            Unit.Connect()
            TensionSettings.ShowDialog()
            Unit.WaitFor("COM1 o")
        End Using
    End Sub

    <Fact>
    Public Sub Tension2CalibrationZeroesTension2OnTheBoard()
        ' ConnectTension2 opens COM2 first, so the zero goes to the tension 2 board on that port
        ' rather than to COM1.
        Using Unit As New StandIn(), User = New Hoistman().When(TensionSettings, Hoistman.Pressing(TensionSettings.Ten2CalButton, TensionSettings.ExitButton)).When(CalibrateTension2, Hoistman.Pressing(CalibrateTension2.TenZeroButton, CalibrateTension2.ExitButton))
            Unit.Connect()
            Unit.ConnectTension2()
            TensionSettings.ShowDialog()
            Unit.WaitFor("COM2 z")
        End Using
    End Sub

    <Fact>
    Public Sub Tension1ScaleSetsTheBarToTheChosenPounds()
        Using User = New Hoistman().When(TensionSettings, Hoistman.Pressing(TensionSettings.TenScaleButton, TensionSettings.ExitButton)).When(SetTensionScale, Sub(Form)
                                                                                                                      SetTensionScale.BarScale0_5000.Checked = True
                                                                                                                      SetTensionScale.ExitButton.PerformClick()
                                                                                                                  End Sub)
            ' In pounds, the 0-5000 option sets a bar with a Max of 5000 and five major ticks.
            TensionUnits = "P"
            TensionSettings.ShowDialog()
        End Using
        Assert.Equal("0-5000", SetTensionScale.BarScale0_5000.Text)
        Assert.Equal(5000, OScope.AxSlider.Max)
        Assert.Equal(5, OScope.AxSlider.TicMaxNumber)
    End Sub

    <Fact>
    Public Sub Tension2ScaleSetsTheBarToTheChosenKilograms()
        ' In kilograms, the option named for 10000 is labelled 0-5000. The bar gets a Max of 5000
        ' while its TicEnd is 10000.
        Using User = New Hoistman().When(TensionSettings, Hoistman.Pressing(TensionSettings.Ten2ScaleButton, TensionSettings.ExitButton)).When(SetTensionScale2, Sub(Form)
                                                                                                                        SetTensionScale2.BarScale0_10000.Checked = True
                                                                                                                        SetTensionScale2.ExitButton.PerformClick()
                                                                                                                    End Sub)
            TensionUnits = "K"
            TensionSettings.ShowDialog()
            ' Restored inside Using so that later tests in the shared program run in pounds.
            TensionUnits = "P"
        End Using
        Assert.Equal("0-5000", SetTensionScale2.BarScale0_10000.Text)
        Assert.Equal(5000, OScope.AxSlider2.Max)
        Assert.Equal(10000, OScope.AxSlider2.TicEnd)
    End Sub

    <Fact>
    Public Sub Tension1StatusEnablesTension1AndTheMainWindowShowsItsBarButNotWhenTheUnitCannotBeReached()
        ' Two rounds, as in the relay test. The first enables tension 1 with the unit connected
        ' and sends u. The second, after Unplug, must fail and leave tension 1 enabled.
        Using Unit As New StandIn(), User = New Hoistman("yes", "yes").When(TensionSettings, Hoistman.Pressing(TensionSettings.Tension1StatusButton, TensionSettings.ExitButton, TensionSettings.Tension1StatusButton, TensionSettings.ExitButton)).When(Tension1Status, Hoistman.Pressing(Tension1Status.Tension1Button, Tension1Status.ExitButton, Tension1Status.Tension1Button, Tension1Status.ExitButton))
            Unit.Connect()
            Tension1Enabled = False
            TensionSettings.ShowDialog()
            Unit.WaitFor("COM1 u")
            Assert.Equal("Tension 1 Enabled", OScope.TensionLabel.Text)
            Assert.True(OScope.AxSlider.Visible)
            Unit.Unplug()
            TensionSettings.ShowDialog()
            ' The only noted message is the second round's, because the first round's send
            ' succeeded.
            Assert.Equal({"Unable To Send Tension1 Command To Comm Port!"}, User.Messages)
            Assert.True(Tension1Enabled)
            Assert.Equal("Tension 1 Enabled", OScope.TensionLabel.Text)
            Assert.True(OScope.AxSlider.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Tension1StatusMilliampModeTurnsVoltsFullscaleOff()
        ' The step only changes the radio button and exits. The check after the dialog shows that
        ' the command goes out from the change itself.
        Using Unit As New StandIn(), User = New Hoistman().When(TensionSettings, Hoistman.Pressing(TensionSettings.Tension1StatusButton, TensionSettings.ExitButton)).When(Tension1Status, Sub(Form)
                                                                                                                                         Tension1Status.MARadioButton.Checked = True
                                                                                                                                         Tension1Status.ExitButton.PerformClick()
                                                                                                                                     End Sub)
            Unit.Connect()
            ' Differential mode and an enabled Volts Fullscale button are the starting point, so
            ' the switch to milliamp mode visibly sends Q2 and disables the button.
            Tension1Status.DiffRadioButton.Checked = True
            TensionSettings.VoltsFullscaleButton.Enabled = True
            TensionSettings.ShowDialog()
            Unit.WaitFor("COM1 Q2")
            Assert.Equal("2", Tension1Mode)
            Assert.False(TensionSettings.VoltsFullscaleButton.Enabled)
            ' Checked outside any dialog: changing the radio button alone sends Q1 and enables the
            ' button again, which also leaves the state the following tests expect.
            Tension1Status.DiffRadioButton.Checked = True
            Unit.WaitFor("COM1 Q1")
            Assert.True(TensionSettings.VoltsFullscaleButton.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Tension2StatusOpensCom2AndSendsTheFullscaleThenClosesIt()
        ' The test does not open COM2. Enabling tension 2 must open it and send Fullscale2, 6500,
        ' as 06500f. The second press must send F, disable tension 2 and leave COM2 closed.
        Using Unit As New StandIn(), User = New Hoistman("yes", "yes").When(TensionSettings, Hoistman.Pressing(TensionSettings.Tension2StatusButton, TensionSettings.ExitButton)).When(Tension2Status, Hoistman.Pressing(Tension2Status.Tension2Button, Tension2Status.Tension2Button, Tension2Status.ExitButton))
            Unit.Connect()
            Tension2Enabled = False
            Fullscale2 = "6500"
            Dim Shown As String = ""
            ' Every text change is appended with a semicolon, so Shown records each label text in
            ' order.
            AddHandler OScope.TensionLabel2.TextChanged, Sub(Label, e) Shown &= OScope.TensionLabel2.Text & ";"
            TensionSettings.ShowDialog()
            ' Only COM2 lines are kept, in order. The tension 2 polls t and d are already left out
            ' by Commands.
            Assert.Equal({"COM2 06500f", "COM2 F"}, Unit.Commands().Where(Function(Line) Line.StartsWith("COM2 ")))
            Assert.Empty(User.Messages)
            Assert.Equal("Tension 2 Enabled;Tension 2 Disabled;", Shown)
            Assert.False(Com2PortOpen)
        End Using
    End Sub

    <Fact>
    Public Sub Tension2StatusStaysDisabledWhenCom2CannotBeOpened()
        Using User = New Hoistman("yes").When(TensionSettings, Hoistman.Pressing(TensionSettings.Tension2StatusButton, TensionSettings.ExitButton)).When(Tension2Status, Hoistman.Pressing(Tension2Status.Tension2Button, Tension2Status.ExitButton))
            Tension2Enabled = False
            ' The port was found at start-up, but nothing answers there now.
            mComs(1) = True
            TensionSettings.ShowDialog()
            ' Reset straight after the dialog so that later tests do not see port 2 as found.
            mComs(1) = False
            Assert.Equal({"Error Opening Comm Port 2"}, User.Messages)
            Assert.False(Tension2Enabled)
            Assert.Equal("Tension 2 Disabled", OScope.TensionLabel2.Text)
            Assert.False(OScope.AxSlider2.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Tension1FullscaleSendsThePounds()
        ' 15000 must go out as a15000.
        Using Unit As New StandIn(), User = New Hoistman("15000").When(TensionSettings, Hoistman.Pressing(TensionSettings.Tension1FullscaleButton, TensionSettings.ExitButton))
            Unit.Connect()
            TensionSettings.ShowDialog()
            Unit.WaitFor("COM1 a15000")
        End Using
    End Sub

    <Fact>
    Public Sub Tension2FullscaleSendsFiveDigitsToTheBoardAndATypedUnitIsDropped()
        ' 6000 is keyed and sent as 06000f, in five digits. 5000lb holds letters that no keypad
        ' key has, so the hoistman types it into the entry box instead. The lb is dropped, leaving
        ' 05000f and a Fullscale2 of 5000.
        Using Unit As New StandIn(), User = New Hoistman("6000", "5000lb").When(TensionSettings, Hoistman.Pressing(TensionSettings.Tension2FullscaleButton, TensionSettings.Tension2FullscaleButton, TensionSettings.ExitButton))
            Unit.Connect()
            Unit.ConnectTension2()
            TensionSettings.ShowDialog()
            Unit.WaitFor("COM2 06000f")
            Unit.WaitFor("COM2 05000f")
            Assert.Equal("5000", Fullscale2)
        End Using
    End Sub

    <Fact>
    Public Sub Tension2SensitivityIsSentInThousandthsAndRefusedOutOfRange()
        ' 6 is refused as out of range and sends nothing. 2.5 goes out in thousandths, 2.5 times
        ' 1000 = 2500, followed by s.
        Using Unit As New StandIn(), User = New Hoistman("6", "2.5").When(TensionSettings, Hoistman.Pressing(TensionSettings.Tension2SensitivityButton, TensionSettings.Tension2SensitivityButton, TensionSettings.ExitButton))
            Unit.Connect()
            Unit.ConnectTension2()
            TensionSettings.ShowDialog()
            Unit.WaitFor("COM2 2500s")
            Assert.Equal({"Out-Of-Range Value NOT Accepted!"}, User.Messages)
            ' Exactly one command ends in s, which shows that the refused 6 reached neither port.
            Assert.Single(Unit.Commands(), Function(Line) Line.EndsWith("s"))
        End Using
    End Sub

    <Fact>
    Public Sub VoltsFullscaleSendsTheVolts()
        Using Unit As New StandIn(), User = New Hoistman("2.5").When(TensionSettings, Hoistman.Pressing(TensionSettings.VoltsFullscaleButton, TensionSettings.ExitButton))
            Unit.Connect()
            ' Enabled first because milliamp mode disables it, as the milliamp test shows, and
            ' PerformClick on a disabled button does nothing.
            TensionSettings.VoltsFullscaleButton.Enabled = True
            TensionSettings.ShowDialog()
            Unit.WaitFor("COM1 =2.5")
        End Using
    End Sub
End Class
