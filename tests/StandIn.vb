''' <summary>
''' Runs the stand-in unit (stubs/unit) as its own process on two free loopback ports, points COM1
''' and COM2 at it, and keeps every command it prints. Connect() joins this test process's program
''' to it as the start-up does when the port opens: ports probed, COM1 open, time drive off;
''' ConnectTension2() opens COM2 as the start-up does when tension 2 is on.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Private ReadOnly Unit As Process
    Private ReadOnly Received As New List(Of String)

    Public Sub New(Optional Speed As Double = 0, Optional Tension As Double = 0, Optional Tension2 As Double = 0, Optional Units As String = "E")
        Dim Ports = {FreePort(), FreePort()}
        Dim Exe = Path.Combine(Path.GetDirectoryName(GetType(StandIn).Assembly.Location), "..", "..", "..", "..", "stubs", "unit", "bin", "Debug", "net48", "StandInUnit.exe")
        Unit = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" {1} {2} {3} {4} {5} {6}", Path.GetFullPath(Exe), Ports(0), Ports(1), Speed, Tension, Tension2, Units)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        AddHandler Unit.OutputDataReceived, Sub(sender, e)
                                                SyncLock Received
                                                    If e.Data IsNot Nothing Then Received.Add(e.Data)
                                                End SyncLock
                                            End Sub
        Unit.BeginOutputReadLine()
        WaitFor("COM1 listening on 127.0.0.1:" & Ports(0))
        WaitFor("COM2 listening on 127.0.0.1:" & Ports(1))
        Environment.SetEnvironmentVariable("COM1", "127.0.0.1:" & Ports(0))
        Environment.SetEnvironmentVariable("COM2", "127.0.0.1:" & Ports(1))
    End Sub

    Private Shared Function FreePort() As Integer
        Dim Probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Probe.Start()
        FreePort = CType(Probe.LocalEndpoint, Net.IPEndPoint).Port
        Probe.Stop()
    End Function

    Public Sub Connect()
        CommMenu.CommForm_Load(Nothing, Nothing)
        CommMenu.CommConnect_Click(Nothing, Nothing)
        TimeDrive = False
    End Sub

    Public Sub ConnectTension2()
        mCP.Open(2, 38400, 8, Rs232.DataParity.Parity_None, Rs232.DataStopBit.StopBit_1, 1024)
        Com2PortOpen = True
    End Sub

    ''' <summary>Takes COM1 away, as unplugging the unit does: no command can be written to it.</summary>
    Public Sub Unplug()
        oCP.Close()
        CommMenu.CommPortOpen = False
    End Sub

    ''' <summary>Stops the unit answering, as a unit that hangs does; its connections stay open.</summary>
    Public Sub Hang()
        Process.Start("kill", "-STOP " & Unit.Id).WaitForExit()
    End Sub

    ''' <summary>The commands received so far, polls left out.</summary>
    Public Function Commands() As String()
        SyncLock Received
            Return Received.Where(Function(line) Not {"COM1 D", "COM2 t", "COM2 d"}.Contains(line) AndAlso Not line.Contains(" listening on ")).ToArray()
        End SyncLock
    End Function

    ''' <summary>Waits, pumping the program's timers, for the unit to print Line.</summary>
    Public Sub WaitFor(Line As String, Optional Seconds As Integer = 10)
        WaitUntil(Function()
                      SyncLock Received
                          Return Received.Contains(Line)
                      End SyncLock
                  End Function, Seconds)
        SyncLock Received
            Assert.Contains(Line, Received)
        End SyncLock
    End Sub

    ''' <summary>Pumps the program's timers until Done, for Seconds at most.</summary>
    Public Shared Sub WaitUntil(Done As Func(Of Boolean), Optional Seconds As Integer = 5)
        Dim Deadline = Date.Now.AddSeconds(Seconds)
        Do Until Done() OrElse Date.Now > Deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oCP.Close()
        mCP.Close()
        CommMenu.CommPortOpen = False
        Com2PortOpen = False
        TimeDrive = True
        Unit.Kill()
        Unit.Dispose()
        For Port = 1 To 2
            Environment.SetEnvironmentVariable("COM" & Port, Nothing)
        Next
    End Sub
End Class
