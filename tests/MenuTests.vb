''' <summary>
''' The main menu, Depth and Mark Reset, joined to the stand-in unit. Each test opens the menu as
''' the button before it does and presses what the hoistman presses.
''' </summary>
<Collection("Program")>
Public Class MenuTests

    <Fact>
    Public Sub TheMainMenuOpensDepthSetupAndHelpAndBackToOscopeClosesIt()
        ' Pressing's queue lasts across showings, so each time the main menu is back on top the
        ' hoistman presses its next button. Depth, Setup and Help each open a form that the bare
        ' When closes. The fourth press, ExitButton, is expected to end ShowDialog.
        Using User = New Hoistman().When(MainMenu, Hoistman.Pressing(MainMenu.DepthButton, MainMenu.SetupButton, MainMenu.HelpButton1, MainMenu.ExitButton)).When(DepthMenu).When(SetupMenu).When(HelpMenu)
            MainMenu.ShowDialog()
            ' Seen gets a form only the first time it is on top with a step, so this array is the
            ' order in which the forms were first shown.
            Assert.Equal({MainMenu, DepthMenu, SetupMenu, HelpMenu}, User.Seen.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub MarkSpacingSends100FootSpacingInFeetAndRefuses50MetersThere()
        ' The first press gets the answer 100 in feet mode. The second gets 50, which feet mode
        ' refuses with the message checked below.
        Using Unit As New StandIn(), User = New Hoistman("100", "50").When(MainMenu, Hoistman.Pressing(MainMenu.MarkSpacingButton, MainMenu.MarkSpacingButton, MainMenu.ExitButton))
            Unit.Connect()
            DepthUnits = "F"
            DisableMark = "100Ft"
            MainMenu.ShowDialog()
            Unit.WaitFor("COM1 XC")
            Assert.Equal({"Value NOT Accepted - You Must Change To Metric Mode To Use 50 MT Mark Spacing!"}, User.Messages)
            Assert.Equal("100", DisableMark)
            ' Only one mark-spacing command reached the unit, so the refused 50 sent nothing.
            Assert.Equal({"COM1 XC"}, Unit.Commands().Where(Function(Line) Line.StartsWith("COM1 X")))
        End Using
    End Sub

    <Fact>
    Public Sub MarkSpacingSends25MeterSpacingInMeters()
        Using Unit As New StandIn(Units:="F"), User = New Hoistman("25").When(MainMenu, Hoistman.Pressing(MainMenu.MarkSpacingButton, MainMenu.ExitButton))
            Unit.Connect()
            DepthUnits = "M"
            MainMenu.ShowDialog()
            ' Put back after the dialog, since every test in the collection shares the one started
            ' program and the others expect feet.
            DepthUnits = "F"
            Unit.WaitFor("COM1 XF")
            Assert.Equal("25", DisableMark)
        End Using
    End Sub

    <Fact>
    Public Sub SetDepthSendsTheDepthAndTheDisplayFollowsTheUnit()
        Using Unit As New StandIn(), User = New Hoistman("1234.5").When(DepthMenu, Hoistman.Pressing(DepthMenu.SetDepthButton, DepthMenu.ExitButton))
            Unit.Connect()
            Encoder1Enabled = True
            DepthMenu.ShowDialog()
            Unit.WaitFor("COM1 Z1234.5")
            ' WaitUntil returns quietly at its deadline, so the Assert that follows is what fails
            ' the test when the display never catches up.
            StandIn.WaitUntil(Function() OScope.DepthTextBox.Text = " 1234.5")
            Assert.Equal(" 1234.5", OScope.DepthTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SetDepthRefusesADepthOutOfRangeAndSendsNothing()
        Using Unit As New StandIn(), User = New Hoistman("100000").When(DepthMenu, Hoistman.Pressing(DepthMenu.SetDepthButton, DepthMenu.ExitButton))
            Unit.Connect()
            DepthMenu.ShowDialog()
            ' The refusal is already noted when ShowDialog returns, because the hoistman closes
            ' the message box inside the modal loop, so no WaitFor is needed.
            Assert.Equal({"Out-Of-Range Value NOT Accepted!"}, User.Messages)
            Assert.DoesNotContain(Unit.Commands(), Function(Line) Line.StartsWith("COM1 Z"))
        End Using
    End Sub

    <Fact>
    Public Sub ShimInMetersIsSentInFeet()
        Using Unit As New StandIn(Units:="F"), User = New Hoistman("1.5").When(DepthMenu, Hoistman.Pressing(DepthMenu.ShimButton, DepthMenu.ExitButton))
            Unit.Connect()
            DepthUnits = "M"
            DepthMenu.ShowDialog()
            ' 1.5 meters times 3.2808399 feet per meter gives 4.92125985, the value the unit must
            ' receive, while Shim keeps the 1.5 that was typed.
            Unit.WaitFor("COM1 %4.92125985")
            Assert.Equal(1.5, Val(Shim))
        End Using
    End Sub

    <Fact>
    Public Sub ResetMarksOnlySendsItsCommandAndLogsIt()
        Using Unit As New StandIn(), User = New Hoistman("yes").When(MarkReset, Hoistman.Pressing(MarkReset.ResetMarksOnlyButton, MarkReset.ExitButton))
            Unit.Connect()
            MinorMarkCounter = 35
            MarkReset.ShowDialog()
            Unit.WaitFor("COM1 }")
            Assert.Equal(0, MinorMarkCounter)
            Assert.Contains(" } Reset Marks Only Command", Hoistman.ReadLog(LogFileName))
            Assert.Contains(" } Reset Marks Only Command", Hoistman.ReadLog(MMKLogFileName))
        End Using
    End Sub

    <Fact>
    Public Sub ResetMarksAndDepthSendsItsCommandClearsTheMarkTableAndLogsIt()
        Using Unit As New StandIn(), User = New Hoistman("yes").When(MarkReset, Hoistman.Pressing(MarkReset.ResetMarksAndDepthButton, MarkReset.ExitButton))
            Unit.Connect()
            ' A table with one mark after its blank first entry, and a matching index, so the
            ' reset has something to clear back to the single blank entry.
            MarkTableArray = {"", "*  100"}
            MarkTableIndex = 2
            MarkDepth = " 100"
            MarkReset.ShowDialog()
            Unit.WaitFor("COM1 O")
            Assert.Equal({""}, MarkTableArray)
            Assert.Equal("", MarkDepth)
            Assert.Contains(" O Reset Marks And Depth Command", Hoistman.ReadLog(LogFileName))
        End Using
    End Sub
End Class
