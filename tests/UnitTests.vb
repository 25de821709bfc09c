''' <summary>
''' The program joined to the stand-in unit on COM1 and the tension 2 board on COM2.
''' </summary>
<Collection("Program")>
Public Class UnitTests

    ReadOnly Queries As String() = {"CA", "CF", "CJ", "CN", "CI", "CK", "CL", "CM", "CB", "CO", "CC", "CV", "CY", "C$", "C#", "C~", "C?", "C!", "C@", "C=", "C+"}

    ''' <summary>
    ''' Starts the whole program in its own process in Folder, as the start command runs it: by a
    ''' copy of Mono's runtime named after the program, with MONO_IOMAP=all.
    ''' </summary>
    Private Shared Function StartProgram(Folder As String) As Process
        Dim Runtime = Path.Combine(Folder, "Hoistman Display")
        If Not File.Exists(Runtime) Then File.Copy(Process.GetCurrentProcess().MainModule.FileName, Runtime)
        Dim Start As New ProcessStartInfo(Runtime, """" & GetType(MainModule).Assembly.Location & """") With {.UseShellExecute = False, .WorkingDirectory = Folder}
        Start.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(Start)
    End Function

    ''' <summary>
    ''' The whole program with an IXDEZA.DAT that enables tension 2; the line runs at 6000
    ''' ft/min, so a 100 ft mark passes each second.
    ''' </summary>
    <Fact>
    Public Sub ConnectedStartReadsTheSettingsSetsUpTension2AndLogsRowsAndMarks()
        Using Unit As New StandIn(6000, 2500, 1500)
            Dim Folder = Hoistman.NewFolder()
            Dim Drive = Path.Combine(Folder, "C:")
            ' Tension 1 and 2 scales, minor and major alarm sliders, gain, trigger, tension 2
            ' enabled, its fullscale and its sensitivity.
            File.WriteAllText(Path.Combine(Drive, "IXDEZA.DAT"), "5000,5000,3.3,3.3,5,800,1,6500,2" & vbCrLf)
            Using Program = StartProgram(Folder)
                Try
                    Unit.WaitFor("COM2 S", 20)
                    StandIn.WaitUntil(Function() Hoistman.ReadLog(Path.Combine(Drive, "MMKLOG0.TXT")).Contains("*  200"), 20)
                Finally
                    Program.Kill()
                End Try
            End Using
            Assert.Equal(Queries.Select(Function(Query) "COM1 " & Query), Unit.Commands().Where(Function(Line) Line.StartsWith("COM1 C")).Take(Queries.Length))
            Assert.Equal({"COM2 06500f", "COM2 F", "COM2  2000s", "COM2 S"}, Unit.Commands().Where(Function(Line) Line.StartsWith("COM2 ")))
            Dim Marks = File.ReadAllText(Path.Combine(Drive, "MMKLOG0.TXT"))
            ' The first major mark at 100 ft spacing is at 100, the next at 200.
            Assert.Equal("*  100", Text.RegularExpressions.Regex.Match(Marks, "\* +\d+").Value)
            Assert.Contains("*  200", Marks)
            ' Rows carry the unit's D reply: depth, speed, tension 1, then tension 2 from the board.
            Assert.Matches("\d\d:\d\d:\d\d E.D0\+ *\d+\.\d 6000\.0   2500  1500", File.ReadAllText(Path.Combine(Drive, "ACMULOG0.TXT")))
        End Using
    End Sub

    ''' <summary>
    ''' A second copy, started while the first runs, finds it, stops at its message and sends the
    ''' unit no start-up query.
    ''' </summary>
    <Fact>
    Public Sub ASecondCopyIsRefusedAndSendsTheUnitNoQuery()
        Using Unit As New StandIn()
            Dim Folder = Hoistman.NewFolder()
            Using First = StartProgram(Folder)
                Try
                    Unit.WaitFor("COM1 C+", 20)
                    Using Second = StartProgram(Folder)
                        Try
                            StandIn.WaitUntil(Function() Unit.Commands().Count(Function(Line) Line = "COM1 CA") > 1, 10)
                            Assert.False(Second.HasExited)
                        Finally
                            Second.Kill()
                        End Try
                    End Using
                Finally
                    First.Kill()
                End Try
            End Using
            Assert.Single(Unit.Commands(), Function(Line) Line = "COM1 CA")
        End Using
    End Sub

    ''' <summary>
    ''' A unit whose firmware answers every query with "x" but never answers those in Silent: one
    ''' connection on a free loopback port, which COM1 names.
    ''' </summary>
    Private Shared Function QuietUnit(ParamArray Silent As String()) As Net.Sockets.TcpListener
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        Environment.SetEnvironmentVariable("COM1", "127.0.0.1:" & CType(Listener.LocalEndpoint, Net.IPEndPoint).Port)
        Dim Firmware As New Threading.Thread(Sub()
                                                 Using Client = Listener.AcceptTcpClient()
                                                     Dim Stream = Client.GetStream(), Query = "", One = Stream.ReadByte()
                                                     ' Each query ends at its carriage return.
                                                     Do Until One < 0
                                                         If One <> 13 Then
                                                             Query &= ChrW(One)
                                                         Else
                                                             If Not Silent.Contains(Query) Then Stream.WriteByte(AscW("x"c))
                                                             Query = ""
                                                         End If
                                                         One = Stream.ReadByte()
                                                     Loop
                                                 End Using
                                             End Sub) With {.IsBackground = True}
        Firmware.Start()
        Return Listener
    End Function

    <Fact>
    Public Sub SettingsTheUnitDoesNotAnswerKeepTheirDefaults()
        Dim Listener = QuietUnit("CN", "CJ", "C@", "C+")
        Try
            SetDefaultParameters()
            CommMenu.CommConnect_Click(Nothing, Nothing)
            GetParametersCaller()
            Assert.Equal("F", DepthUnits)
            Assert.Equal("SPEED  (fpm)", OScope.LineSpeedLabel.Text)
            Assert.Equal("100Ft", DisableMark)
            Assert.True(MajorMarkEnable)
            Assert.True(CloseRelayOnMajorMarks)
        Finally
            oCP.Close()
            CommMenu.CommPortOpen = False
            Listener.Stop()
            Environment.SetEnvironmentVariable("COM1", Nothing)
            SetDefaultParameters()
        End Try
    End Sub

    <Fact>
    Public Sub ADepthAboveTheSurfaceKeepsItsSignWhileTheUnitDoesNotAnswer()
        Using Unit As New StandIn(-600)
            Unit.Connect()
            Encoder1Enabled = True
            StandIn.WaitUntil(Function() Val(OScope.DepthTextBox.Text) < -1)
            Unit.Hang()
            Dim Shown = OScope.DepthTextBox.Text
            StandIn.WaitUntil(Function() OScope.DepthTextBox.Text <> Shown, 2)
            Assert.Equal(Shown, OScope.DepthTextBox.Text)
            Assert.True(Val(Shown) < -1)
        End Using
    End Sub

    <Fact>
    Public Sub APollShowsDepthSpeedAndTensionAndTurnsTheBarRedAtTheTensionAlarm()
        Using Unit As New StandIn(120, 2500), User As New Hoistman()
            Unit.Connect()
            Encoder1Enabled = True
            TensionAlarm = "2400"
            MainMenu.Timer1.Start()
            StandIn.WaitUntil(Function() OScope.TensionBox.Text = "  2500")
            Assert.Equal("  2500", OScope.TensionBox.Text)
            Assert.Equal(" 120.0", OScope.LineSpeedBox.Text)
            Assert.InRange(Val(OScope.DepthTextBox.Text), 0.1, 20)
            Assert.Equal(2500, OScope.AxSlider.Value)
            Assert.Equal(Drawing.Color.Red, OScope.AxSlider.OnColor)
        End Using
    End Sub
End Class
