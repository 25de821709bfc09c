' Stand-in for the measuring unit (COM1) and the tension 2 board (COM2), devices that are not to
' be had here. A plain console program: it listens on two loopback TCP ports, one for each port
' (Rs232 reaches port N through the COM<N> setting), takes a new connection whenever one drops,
' prints every command it receives on a line of its own ("COM1 D", "COM2 06500f"), keeps the
' settings the program sends and answers its queries at the widths the program reads.
'
' It moves a simulated line: the depth changes at a speed in feet per minute, tension 1 and 2
' stay at the pounds given, and marks come every mark spacing (major) and every twentieth of it
' (minor). The unit keeps feet and pounds; its encoder and tension 1 report enabled, its
' firmware level is 2.00, and the other settings start as the program's defaults.
'
' Usage: mono StandInUnit.exe COM1-PORT COM2-PORT [SPEED-FT/MIN [TENSION-LB [TENSION2-LB [UNITS]]]]
' UNITS is the units flag the unit reports: E feet and pounds (the default), F meters and
' pounds, G feet and kg, M meters and kg.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module StandInUnit
    ''' <summary>Reply width of each query, as the program reads it.</summary>
    ReadOnly Widths As New Dictionary(Of String, Integer) From {
        {"CA", 4}, {"CF", 1}, {"CJ", 1}, {"CN", 1}, {"CI", 6}, {"CK", 3}, {"CL", 4}, {"CM", 1},
        {"CB", 3}, {"CO", 1}, {"CC", 5}, {"CV", 5}, {"CY", 1}, {"C$", 7}, {"C#", 1}, {"C~", 5},
        {"C?", 1}, {"C!", 7}, {"C@", 1}, {"C=", 7}, {"C+", 1}, {"CP", 5}, {"C(", 7}, {"C)", 7},
        {"C*", 7}, {"C&", 7}, {"C%", 7}, {"C^", 7}}

    ''' <summary>Setting commands that carry a value: command letter and the query that reads it.</summary>
    ReadOnly ValueCommands As New Dictionary(Of String, String) From {
        {"P", "CL"}, {"W", "CI"}, {"L", "CA"}, {"A", "CB"}, {"M", "CC"}, {"G", "CP"}, {"l", "CV"},
        {"a", "C!"}, {"=", "C="}, {"%", "C$"}, {"Q", "CY"}}

    ''' <summary>One-letter setting commands: the query they set and the value.</summary>
    ReadOnly SwitchCommands As New Dictionary(Of String, String()) From {
        {"p", {"CF", "1"}}, {"H", {"CF", "0"}}, {"u", {"C?", "1"}}, {"d", {"C?", "0"}},
        {"[", {"C@", "1"}}, {"]", {"C@", "0"}}, {"h", {"C+", "1"}}, {"i", {"C+", "0"}},
        {"^", {"C#", "1"}}, {"&", {"C#", "0"}},
        {"XC", {"CJ", "0"}}, {"XL", {"CJ", "1"}}, {"XT", {"CJ", "2"}}, {"XX", {"CJ", "3"}},
        {"XF", {"CJ", "4"}}, {"XG", {"CJ", "5"}}}

    ''' <summary>Mark spacing in feet for each CJ code: 100 ft, 50, 20, 10 and 25 m, 50 ft.</summary>
    ReadOnly MarkSpacings As Double() = {100, 164.04199, 65.616798, 32.808399, 82.020997, 50}

    ReadOnly Gate As New Object
    Dim Settings As Dictionary(Of String, String)
    Dim Speed, Tension, Tension2 As Double, Units As String
    Dim DepthThen As Double, DepthTime As Date = Date.Now
    Dim MarkOrigin As Double, LastMinor As Long, LastMajor As Long
    Dim Fullscale2 As String = "06500", Sensitivity2 As String = "2000"

    Function Defaults() As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"CA", "1.00"}, {"CF", "1"}, {"CJ", "0"}, {"CN", If(Units = "E" Or Units = "G", "1", "0")}, {"CI", "2.0000"}, {"CK", "5"},
            {"CL", "1200"}, {"CM", "0"}, {"CB", "100"}, {"CO", If(Units = "G" Or Units = "M", "0", "1")}, {"CC", "2400"}, {"CV", "30000"},
            {"CY", "1"}, {"C$", "0.00"}, {"C#", "0"}, {"C~", "2.00"}, {"C?", "1"}, {"C!", "20000"},
            {"C@", "1"}, {"C=", "4"}, {"C+", "1"}, {"CP", "19999"}, {"C*", "0.0"}, {"C&", "+0.0"},
            {"C%", "0"}, {"C^", "0"}}
    End Function

    Sub Main(ByVal Args As String())
        Units = If(Args.Length > 5, Args(5), "E")
        Settings = Defaults()
        Speed = If(Args.Length > 2, Val(Args(2)), 0)
        Tension = If(Args.Length > 3, Val(Args(3)), 0)
        Tension2 = If(Args.Length > 4, Val(Args(4)), 0)
        Dim Board As New Thread(Sub() Listen("COM2", CInt(Args(1))))
        Board.IsBackground = True
        Board.Start()
        Listen("COM1", CInt(Args(0)))
    End Sub

    Sub Listen(ByVal Name As String, ByVal Port As Integer)
        Dim Listener As New TcpListener(IPAddress.Loopback, Port)
        Listener.Start()
        Console.WriteLine(Name & " listening on 127.0.0.1:" & Port)
        Do
            Dim Client As TcpClient = Listener.AcceptTcpClient()
            Dim Talk As New Thread(Sub() Serve(Name, Client))
            Talk.IsBackground = True
            Talk.Start()
        Loop
    End Sub

    ''' <summary>
    ''' On COM1 a command ends at a carriage return; one that is not C, X, N or Q followed by a
    ''' number also ends at the next byte that is not part of a number, or when no byte follows for
    ''' 30 ms (one-letter commands come without a return). On COM2 a command ends at its letter
    ''' ("06500f", "t").
    ''' </summary>
    Sub Serve(ByVal Name As String, ByVal Client As TcpClient)
        Using Client
            Dim Stream As NetworkStream = Client.GetStream()
            Dim Command As String = ""
            Dim One(0) As Byte
            Try
                Do
                    If Command <> "" AndAlso Not Client.Client.Poll(30000, SelectMode.SelectRead) Then
                        Answer(Name, Command, Stream)
                        Command = ""
                        Continue Do
                    End If
                    If Stream.Read(One, 0, 1) = 0 Then Exit Do
                    Dim Character As Char = ChrW(One(0))
                    If Character = vbCr Then
                        If Command <> "" Then Answer(Name, Command, Stream)
                        Command = ""
                    ElseIf Name = "COM2" Then
                        Command &= Character
                        If Char.IsLetter(Character) Then
                            Answer(Name, Command, Stream)
                            Command = ""
                        End If
                    ElseIf Command.Length = 1 AndAlso "CXNQ".IndexOf(Command) < 0 AndAlso "0123456789.-+ ".IndexOf(Character) < 0 Then
                        Answer(Name, Command, Stream)
                        Command = Character
                    Else
                        Command &= Character
                    End If
                Loop
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is SocketException
            End Try
        End Using
    End Sub

    Sub Answer(ByVal Name As String, ByVal Command As String, ByVal Stream As NetworkStream)
        Console.WriteLine(Name & " " & Command)
        Dim Reply As String
        SyncLock Gate
            Reply = If(Name = "COM1", Unit(Command), Board(Command))
        End SyncLock
        If Reply IsNot Nothing Then
            Dim Bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(Reply)
            Stream.Write(Bytes, 0, Bytes.Length)
        End If
    End Sub

    ''' <summary>The measuring unit: the reply to a command, or Nothing.</summary>
    Function Unit(ByVal Command As String) As String
        Dim Head As String = Command.Substring(0, 1), Rest As String = Command.Substring(1).Trim()
        If Widths.ContainsKey(Command) Then
            Dim Value As String
            Select Case Command
                Case "C(", "C)"
                    Value = Format(Depth(), "0.0")
                Case Else
                    Value = Settings(Command)
            End Select
            Return Value.PadRight(Widths(Command)).Substring(0, Widths(Command))
        ElseIf Command = "D" Then
            Return Poll()
        ElseIf SwitchCommands.ContainsKey(Command) Then
            Settings(SwitchCommands(Command)(0)) = SwitchCommands(Command)(1)
            If Head = "X" Then ResetMarks(Depth())
        ElseIf ValueCommands.ContainsKey(Head) AndAlso Rest <> "" Then
            Settings(ValueCommands(Head)) = Rest
        ElseIf Head = "Z" Then
            SetDepth(Val(Rest))
            ResetMarks(Depth())
        ElseIf Head = "{" Then
            SetDepth(Depth())
            Speed = Val(Rest)
        ElseIf Command = "E" Then
            Settings("CM") = If(Settings("CM") = "0", "1", "0")
        ElseIf Command = "~" Then
            Settings = Defaults()
        ElseIf Command = "O" Then
            SetDepth(0)
            ResetMarks(0)
        ElseIf Command = "}" Then
            ResetMarks(Depth())
        End If
        Return Nothing
    End Function

    ''' <summary>The tension 2 board: the reply to a command, or Nothing.</summary>
    Function Board(ByVal Command As String) As String
        Dim Digits As String = Command.Substring(0, Command.Length - 1).Trim()
        Select Case Command.Substring(Command.Length - 1)
            Case "t"
                Return Format(Tension2, "0").PadLeft(6)
            Case "d"
                Return "3276732767"
            Case "F"
                Return Fullscale2
            Case "S"
                Return Sensitivity2
            Case "f"
                Fullscale2 = Format(Val(Digits), "00000")
                Return vbLf
            Case "s"
                Sensitivity2 = Format(Val(Digits), "0000")
                Return vbLf
        End Select
        Return Nothing
    End Function

    Function Depth() As Double
        Return DepthThen + Speed * (Date.Now - DepthTime).TotalMinutes
    End Function

    Sub SetDepth(ByVal NewDepth As Double)
        DepthThen = NewDepth
        DepthTime = Date.Now
    End Sub

    Sub ResetMarks(ByVal Origin As Double)
        MarkOrigin = Origin
        LastMinor = 0
        LastMajor = 0
    End Sub

    ''' <summary>
    ''' The 28-byte "D" reply: units, mark flag, direction, command status, sign, depth (7), space,
    ''' speed (6), space, tension (6), minor marks since the last major mark (2). A mark passed
    ''' since the last poll is reported once: "M" for a major mark, else "m".
    ''' </summary>
    Function Poll() As String
        Dim Now As Double = Depth()
        Dim Spacing As Double = MarkSpacings(CInt(Val(Settings("CJ"))) Mod MarkSpacings.Length)
        Dim Major As Long = CLng(Math.Floor((Now - MarkOrigin) / Spacing))
        Dim Minor As Long = CLng(Math.Floor((Now - MarkOrigin) * 20 / Spacing))
        Dim Flag As String = If(Major <> LastMajor, "M", If(Minor <> LastMinor, "m", " "))
        LastMajor = Major
        LastMinor = Minor
        Return Units & Flag & If(Speed >= 0, "D", "U") & "0" & If(Now < 0, "-", "+") &
            Format(Math.Abs(Now), "0.0").PadLeft(7) & " " & Format(Math.Abs(Speed), "0.0").PadLeft(6) & " " &
            Format(Tension, "0").PadLeft(6) & Format(((Minor Mod 20) + 20) Mod 20, "00")
    End Function
End Module
