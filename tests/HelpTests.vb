''' <summary>
''' The Help menu: the manual in the Reader stand-in, About and Drive Space. Each test opens Help
''' as the main menu does and presses what the hoistman presses.
''' </summary>
<Collection("Program")>
Public Class HelpTests

    <Fact>
    Public Sub ManualOpensTheManualInTheReader()
        Dim Log = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("STAND_IN_LOG", Log)
        Using User = New Hoistman().When(HelpMenu, Hoistman.Pressing(HelpMenu.HelpsButton, HelpMenu.ExitButton))
            HelpMenu.ShowDialog()
        End Using
        Environment.SetEnvironmentVariable("STAND_IN_LOG", Nothing)
        ' The log may still be empty when the dialog returns, so the test polls until text
        ' appears.
        StandIn.WaitUntil(Function() File.ReadAllText(Log) <> "")
        ' Mono hands the Reader c:\MANUAL.pdf without its backslash.
        Assert.Equal("Acrobat Reader stand-in: open c:MANUAL.pdf" & vbLf, File.ReadAllText(Log))
    End Sub

    <Fact>
    Public Sub AboutShowsThisProgramsLevelAndTheUnitsFirmwareLevel()
        Dim Levels As String = ""
        Using Unit As New StandIn(), User = New Hoistman().When(HelpMenu, Hoistman.Pressing(HelpMenu.AboutButton, HelpMenu.ExitButton)).When(AboutMenu, Sub(Form)
                                                                                                                  ' The text boxes are read while AboutMenu is
                                                                                                                  ' showing, before Exit closes it.
                                                                                                                  Levels = AboutMenu.HDRevTextBox.Text & " " & AboutMenu.ARevTextBox.Text.Trim()
                                                                                                                  AboutMenu.ExitButton.PerformClick()
                                                                                                              End Sub)
            Unit.Connect()
            ' This fetches the unit's settings, including the firmware level C~, before About
            ' shows it.
            GetParametersCaller()
            HelpMenu.ShowDialog()
        End Using
        Assert.Equal("1.10 2.00", Levels)
    End Sub

    ''' <summary>This machine's figures for the folder C:, in megabytes: total, then free.</summary>
    Private Shared Function DriveC() As Double()
        ' stat -f prints the block size, the total blocks and the free blocks for the relative
        ' path C:. For example, 4096 × 262144 / 1048576 gives 1024 MB.
        Dim Stat As New ProcessStartInfo("stat", "-f -c '%S %b %a' C:") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using Run = Process.Start(Stat)
            Dim Figures = Run.StandardOutput.ReadToEnd().Split(" "c).Select(Function(Figure) Val(Figure)).ToArray()
            Return {Figures(0) * Figures(1) / 1048576, Figures(0) * Figures(2) / 1048576}
        End Using
    End Function

    Private Shared Function ShownDriveSpace() As String()
        ' This stays empty if the DriveSpace form never opens.
        Dim Shown As String() = {}
        Using User = New Hoistman().When(HelpMenu, Hoistman.Pressing(HelpMenu.DriveSpaceButton, HelpMenu.ExitButton)).When(DriveSpace, Sub(Form)
                                                                                                        Shown = {DriveSpace.TotalSizeTextBox.Text, DriveSpace.FreeSpaceTextBox.Text}
                                                                                                        DriveSpace.ExitButton.PerformClick()
                                                                                                    End Sub)
            HelpMenu.ShowDialog()
        End Using
        Return Shown
    End Function

    <Fact>
    Public Sub DriveSpaceShowsTheTotalAndFreeMegabytesOfDriveC()
        Dim Shown = ShownDriveSpace()
        Dim Expected = DriveC()
        ' The total must match to one decimal place. The free space may differ by 1% either way,
        ' since it can change between the dialog and stat.
        Assert.Equal(Expected(0), CDbl(Shown(0)), 1)
        Assert.InRange(CDbl(Shown(1)), Expected(1) * 0.99, Expected(1) * 1.01)
    End Sub

    <Fact>
    Public Sub DriveSpaceIsNotAvailableWithoutADriveC()
        Dim Here = Environment.CurrentDirectory
        ' A fresh empty folder has no C: entry inside it. Finally puts the old directory back even
        ' when the assert fails.
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "hoistman-" & Guid.NewGuid().ToString("N"))).FullName
        Try
            Assert.Equal({"Not Available", "Not Available"}, ShownDriveSpace())
        Finally
            Environment.CurrentDirectory = Here
        End Try
    End Sub
End Class
