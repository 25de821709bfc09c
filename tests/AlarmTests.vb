''' <summary>
''' The Alarms menu joined to the stand-in unit: each test opens it as Setup does and presses what
''' the hoistman presses.
''' </summary>
<Collection("Program")>
Public Class AlarmTests

    Private Shared Function Alarms(ParamArray Buttons As Button()) As Action(Of Form)
        Return Hoistman.Pressing(Buttons.Concat({SetAlarms.ExitButton}).ToArray())
    End Function

    ''' <summary>A press on the slider at a fifth of its width, where the value is 2 of 10.</summary>
    Private Shared Sub DragToTwo(Slider As AxcstSlider.AxSlider)
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Slider, {New MouseEventArgs(MouseButtons.Left, 1, (Slider.Width - 1) \ 5, 10, 0)})
    End Sub

    <Fact>
    Public Sub SurfaceAlarmInMetersIsSentInFeet()
        Using Unit As New StandIn(Units:="F"), User = New Hoistman("100").When(SetAlarms, Alarms(SetAlarms.SurfAlarm))
            Unit.Connect()
            DepthUnits = "M"
            SetAlarms.ShowDialog()
            Unit.WaitFor("COM1 A328")
            Assert.Equal(100, Val(SurfaceAlarm))
        End Using
    End Sub

    <Fact>
    Public Sub TensionAlarmInKilogramsIsSentInPoundsAndMustStayBelowTheShutdown()
        Using Unit As New StandIn(Units:="G"), User = New Hoistman("9500", "1000").When(SetAlarms, Alarms(SetAlarms.TenAlarm, SetAlarms.TenAlarm))
            Unit.Connect()
            TensionUnits = "K"
            TensionSD = "9071"
            SetAlarms.ShowDialog()
            TensionUnits = "P"
            Unit.WaitFor("COM1 M2205")
            Assert.Equal({"Out-Of-Range Value NOT Accepted!"}, User.Messages)
            Assert.Single(Unit.Commands(), Function(Line) Line.StartsWith("COM1 M"))
        End Using
    End Sub

    <Fact>
    Public Sub MaxDepthAlarmMustBeDeeperThanTheSurfaceAlarm()
        Using Unit As New StandIn(), User = New Hoistman("50", "20000").When(SetAlarms, Alarms(SetAlarms.MaxDepthAlarmButton, SetAlarms.MaxDepthAlarmButton))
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
        Using Unit As New StandIn(), User = New Hoistman().When(SetAlarms, Alarms(SetAlarms.AlarmVolumeButton, SetAlarms.Alarm2VolumeButton)).When(AlarmVolume, Sub(Form)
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
            Unit.WaitFor("COM1 V67")
            Assert.Equal(67, AlarmMinorGainValue)
        End Using
    End Sub

    <Fact>
    Public Sub AlarmOffSilencesTheMinorAndMajorAlarms()
        Using Unit As New StandIn(), User = New Hoistman("yes", "yes").When(SetAlarms, Alarms(SetAlarms.AlarmOffButton, SetAlarms.Alarm2OffButton))
            Unit.Connect()
            SetAlarms.ShowDialog()
            Unit.WaitFor("COM1 q")
            Assert.Equal({"COM1 n", "COM1 q"}, Unit.Commands())
        End Using
    End Sub

    <Fact>
    Public Sub TestAlarmSoundsTheMinorAndMajorAlarms()
        Using Unit As New StandIn(), User = New Hoistman("yes", "yes").When(SetAlarms, Alarms(SetAlarms.TestAlarmButton, SetAlarms.TestAlarm2Button))
            Unit.Connect()
            SetAlarms.ShowDialog()
            Unit.WaitFor("COM1 ?")
            Assert.Equal({"COM1 *", "COM1 ?"}, Unit.Commands())
        End Using
    End Sub

    <Fact>
    Public Sub TestRelayClosesTheRelayAndOpenRelayOpensIt()
        Using Unit As New StandIn(), User = New Hoistman("yes", "yes").When(SetAlarms, Alarms(SetAlarms.CloseRelayButton, SetAlarms.OpenRelayButton))
            Unit.Connect()
            SetAlarms.ShowDialog()
            Unit.WaitFor("COM1 r")
            Assert.Equal({"COM1 R", "COM1 r"}, Unit.Commands())
        End Using
    End Sub
End Class
