''' <summary>
''' The Alarms menu joined to the stand-in unit: each test opens it as Setup does and presses what
''' the hoistman presses.
''' </summary>
<Collection("Program")>
Public Class AlarmTests

    ''' <summary>A press on the slider at a fifth of its width, where the value is 2 of 10.</summary>
    Private Shared Sub DragToTwo(Slider As AxcstSlider.AxSlider)
        ' OnMouseDown is Protected, so it is reached by reflection, and Invoke still runs the
        ' slider's override, which calls MoveTo. For example, Width 101 gives x = 100 \ 5 = 20,
        ' and 20 / 100 of Max 10 is 2.
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Slider, {New MouseEventArgs(MouseButtons.Left, 1, (Slider.Width - 1) \ 5, 10, 0)})
    End Sub

    <Fact>
    Public Sub SurfaceAlarmInMetersIsSentInFeet()
        Using Unit As New StandIn(Units:="F"), User = New Hoistman("100").When(SetAlarms, Hoistman.Pressing(SetAlarms.SurfAlarm, SetAlarms.ExitButton))
            Unit.Connect()
            ' The dialog reads DepthUnits when it runs, so it is set to meters first.
            DepthUnits = "M"
            SetAlarms.ShowDialog()
            Unit.WaitFor("COM1 A328")
            ' SurfaceAlarm keeps the figure as entered, 100 m, not the 328 ft sent.
            Assert.Equal(100, Val(SurfaceAlarm))
        End Using
    End Sub

    <Fact>
    Public Sub ABlankSurfaceAlarmIsNotTakenAndMaxDepthStillAcceptsADepth()
        ' The first answer is refused as blank. The second, 20000, goes to Max Depth, whose
        ' command letter is l.
        Using Unit As New StandIn(), User = New Hoistman("1DEL", "20000").When(SetAlarms, Hoistman.Pressing(SetAlarms.SurfAlarm, SetAlarms.MaxDepthAlarmButton, SetAlarms.ExitButton))
            Unit.Connect()
            DepthUnits = "F"
            SurfaceAlarm = "100"
            SetAlarms.ShowDialog()
            Unit.WaitFor("COM1 l20000")
            Assert.Equal({"COM1 l20000"}, Unit.Commands())
            Assert.Equal("100", SurfaceAlarm)
            Assert.Empty(User.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub TensionAlarmInKilogramsIsSentInPoundsAndMustStayBelowTheShutdown()
        ' Units G is feet and kg. 9500 kg is over the 9071 kg shutdown and is refused. 1000 kg is
        ' about 2204.6 lb and goes out as M2205.
        Using Unit As New StandIn(Units:="G"), User = New Hoistman("9500", "1000").When(SetAlarms, Hoistman.Pressing(SetAlarms.TenAlarm, SetAlarms.TenAlarm, SetAlarms.ExitButton))
            Unit.Connect()
            TensionUnits = "K"
            TensionSD = "9071"
            SetAlarms.ShowDialog()
            ' These settings are shared program state that outlive the dialog, so pounds is put
            ' back for whatever runs next.
            TensionUnits = "P"
            Unit.WaitFor("COM1 M2205")
            Assert.Equal({"Out-Of-Range Value NOT Accepted!"}, User.Messages)
            ' Exactly one M command went out, so the refused 9500 kg never reached the unit.
            Assert.Single(Unit.Commands(), Function(Line) Line.StartsWith("COM1 M"))
        End Using
    End Sub

    <Fact>
    Public Sub MaxDepthAlarmMustBeDeeperThanTheSurfaceAlarm()
        ' 50 ft is not below the 100 ft surface alarm, so the first press is refused and the
        ' second, 20000, is taken.
        Using Unit As New StandIn(), User = New Hoistman("50", "20000").When(SetAlarms, Hoistman.Pressing(SetAlarms.MaxDepthAlarmButton, SetAlarms.MaxDepthAlarmButton, SetAlarms.ExitButton))
            Unit.Connect()
            DepthUnits = "F"
            SurfaceAlarm = "100"
            SetAlarms.ShowDialog()
            Unit.WaitFor("COM1 l20000")
            Assert.Equal({"Out-Of-Range Value NOT Accepted!"}, User.Messages)
            Assert.Single(Unit.Commands(), Function(Line) Line.StartsWith("COM1 l"))
        End Using
    End Sub

    <Fact>
    Public Sub DraggingTheVolumeSlidersSendsTheMinorAndMajorAlarmGains()
        ' Each volume button opens its own slider form. Its handler drags the slider to 2 and
        ' exits, and control returns to SetAlarms for the next press.
        Using Unit As New StandIn(), User = New Hoistman().When(SetAlarms, Hoistman.Pressing(SetAlarms.AlarmVolumeButton, SetAlarms.Alarm2VolumeButton, SetAlarms.ExitButton)).When(AlarmVolume, Sub(Form)
                                                                                                                                                    DragToTwo(AlarmVolume.AxSlider2)
                                                                                                                                                    AlarmVolume.ExitButton.PerformClick()
                                                                                                                                                End Sub).When(Alarm2Volume, Sub(Form)
                                                                                                                                                                                DragToTwo(Alarm2Volume.AxSlider2)
                                                                                                                                                                                Alarm2Volume.ExitButton.PerformClick()
                                                                                                                                                                            End Sub)
            Unit.Connect()
            SetAlarms.ShowDialog()
            ' 2 x 12.7 + 42 = 67.4
            Unit.WaitFor("COM1 v67")
            ' The minor gain goes out as v and the major gain as V, each as the whole number 67.
            Unit.WaitFor("COM1 V67")
            ' The program keeps the sent whole number, 67, not 67.4.
            Assert.Equal(67, AlarmMinorGainValue)
        End Using
    End Sub

    <Fact>
    Public Sub AlarmOffSilencesTheMinorAndMajorAlarms()
        ' The two yes answers confirm each press. The Alarm Off button sends n and Alarm 2 Off
        ' sends q.
        Using Unit As New StandIn(), User = New Hoistman("yes", "yes").When(SetAlarms, Hoistman.Pressing(SetAlarms.AlarmOffButton, SetAlarms.Alarm2OffButton, SetAlarms.ExitButton))
            Unit.Connect()
            SetAlarms.ShowDialog()
            Unit.WaitFor("COM1 q")
            ' The order matters: n (minor) must come before q (major), each once and nothing else.
            Assert.Equal({"COM1 n", "COM1 q"}, Unit.Commands())
        End Using
    End Sub

    <Fact>
    Public Sub TestAlarmSoundsTheMinorAndMajorAlarms()
        Using Unit As New StandIn(), User = New Hoistman("yes", "yes").When(SetAlarms, Hoistman.Pressing(SetAlarms.TestAlarmButton, SetAlarms.TestAlarm2Button, SetAlarms.ExitButton))
            Unit.Connect()
            SetAlarms.ShowDialog()
            Unit.WaitFor("COM1 ?")
            ' Test Alarm sends * and Test Alarm 2 sends ?, in the order pressed.
            Assert.Equal({"COM1 *", "COM1 ?"}, Unit.Commands())
        End Using
    End Sub

    <Fact>
    Public Sub TestRelayClosesTheRelayAndOpenRelayOpensIt()
        Using Unit As New StandIn(), User = New Hoistman("yes", "yes").When(SetAlarms, Hoistman.Pressing(SetAlarms.CloseRelayButton, SetAlarms.OpenRelayButton, SetAlarms.ExitButton))
            Unit.Connect()
            SetAlarms.ShowDialog()
            Unit.WaitFor("COM1 r")
            ' Close Relay sends R and Open Relay sends r.
            Assert.Equal({"COM1 R", "COM1 r"}, Unit.Commands())
        End Using
    End Sub
End Class
