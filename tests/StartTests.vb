<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramStart)
End Class

''' <summary>
''' Starts the program once for every test, through MainModule.Main with no unit attached, as the
''' start command does: the hoistman enters 600 ft/min and closes the main window after three
''' seconds, having opened the main menu and Mark Reset from it. The logs it opens stay open for the
' tests that follow, and a new main window is shown for them.
''' </summary>
Public Class ProgramStart
    Public ReadOnly Messages As List(Of String)
    Public DepthShown As String, Seen As List(Of Form)

    Public Sub New()
        For Port = 1 To 4
            Environment.SetEnvironmentVariable("COM" & Port, Nothing)
        Next
        Dim FirstShown As Date = Date.MinValue
        Dim OpenMenus = Hoistman.Pressing(OScope.MenuButton, OScope.MarkResetButton)
        Using User = New Hoistman("600").When(OScope, Sub(Scope)
                                                          OpenMenus(Scope)
                                                          If FirstShown = Date.MinValue Then FirstShown = Date.Now
                                                          If (Date.Now - FirstShown).TotalSeconds > 3 Then
                                                              DepthShown = OScope.DepthTextBox.Text
                                                              Scope.Close()
                                                          End If
                                                      End Sub).When(MainMenu, Hoistman.Pressing(MainMenu.ExitButton)).When(MarkReset, Hoistman.Pressing(MarkReset.ExitButton))
            MainModule.Main()
            Messages = User.Messages
            Seen = User.Seen
        End Using
        ' Closing it ended Main. For the tests that follow, a main window stays open as it does
        ' while the program runs.
        OScope = New Form1()
        OScope.Show()
    End Sub
End Class

''' <summary>
''' The program's start without a port, as the hoistman sees it.
''' </summary>
<Collection("Program")>
Public Class StartTests
    ReadOnly Start As ProgramStart

    Public Sub New(Start As ProgramStart)
        Me.Start = Start
    End Sub

    <Fact>
    Public Sub StartWithoutAPortAsksForTheSimulatorSpeedAndDrivesTheDepth()
        Assert.Contains("Unable To Open Comm Port! Will Start In TimeDrive Mode", Start.Messages)
        ' 600 ft/min is 10 ft a second.
        Assert.InRange(Val(Start.DepthShown), 20, 50)
        Assert.Equal("C:\ACMULOG0.TXT", LogFileName)
        Assert.Contains("  TIME    SPEED  MARKDEPTH  TENSION1  TENSION2  ENCODERDEPTH", Hoistman.ReadLog(LogFileName))
        Assert.StartsWith("MMK Log Begins On: ", Hoistman.ReadLog(MMKLogFileName))
    End Sub

    <Fact>
    Public Sub TheMainWindowOpensTheMainMenuAndMarkReset()
        Assert.Equal({"Form1", "MenuForm", "MarkResetForm"}, Start.Seen.Select(Function(Form) Form.GetType().Name))
    End Sub
End Class
