''' <summary>
''' The program's start through MainModule.Main, as the hoistman sees it.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartWithoutAPortAsksForTheSimulatorSpeedAndDrivesTheDepth()
        For Port = 1 To 4
            Environment.SetEnvironmentVariable("COM" & Port, Nothing)
        Next
        Dim FirstShown As Date = Date.MinValue, DepthShown As String = ""
        Using User As New Hoistman(OScope, Sub(Scope)
                                              If FirstShown = Date.MinValue Then FirstShown = Date.Now
                                              If (Date.Now - FirstShown).TotalSeconds > 3 Then
                                                  DepthShown = OScope.DepthTextBox.Text
                                                  Scope.Close()
                                              End If
                                          End Sub, "600")
            MainModule.Main()
            Assert.Contains("Unable To Open Comm Port! Will Start In TimeDrive Mode", User.Messages)
        End Using
        ' 600 ft/min is 10 ft a second.
        Assert.InRange(Val(DepthShown), 20, 40)
        Assert.True(TimeDrive)
        Assert.Equal("C:\ACMULOG0.TXT", LogFileName)
        Assert.Contains("  TIME    SPEED  MARKDEPTH  TENSION1  TENSION2  ENCODERDEPTH", Hoistman.ReadLog(LogFileName))
        Assert.StartsWith("MMK Log Begins On: ", Hoistman.ReadLog(MMKLogFileName))
    End Sub
End Class
