' Stand-in for the outside serial-port class Rs232, which is not to be had here. Mono cannot
' open a pseudo-terminal as a serial port, so port N is a TCP connection to the host:port named
' by the environment variable COM<N> (e.g. COM1=127.0.0.1:7001). Only the members the program
' calls are here.
Imports System.Net.Sockets

Public Class Rs232
    Public Enum DataParity
        Parity_None
        Parity_Odd
        Parity_Even
        Parity_Mark
    End Enum

    Public Enum DataStopBit
        StopBit_1 = 1
        StopBit_2 = 2
    End Enum

    Private Client As TcpClient
    Private Received As Byte() = New Byte() {}

    ''' <summary>
    ''' Throws when COM{Port} is unset or nothing answers there, as a PC without that port does.
    ''' The line settings have no meaning on TCP and are not used.
    ''' </summary>
    Public Sub Open(ByVal Port As Integer, ByVal BaudRate As Integer, ByVal DataBit As Integer, ByVal Parity As DataParity, ByVal StopBit As DataStopBit, ByVal BufferSize As Integer)
        Close()
        Dim Address As String = Environment.GetEnvironmentVariable("COM" & Port)
        If String.IsNullOrEmpty(Address) Then Throw New System.IO.IOException("COM" & Port & " does not exist")
        Dim Colon As Integer = Address.LastIndexOf(":"c)
        Client = New TcpClient(Address.Substring(0, Colon), CInt(Address.Substring(Colon + 1)))
        Client.NoDelay = True
    End Sub

    Public Sub Close()
        If Client IsNot Nothing Then Client.Close()
        Client = Nothing
    End Sub

    ''' <summary>Drops every byte waiting; does nothing on a closed port.</summary>
    Public Sub ClearBothBuffers()
        If Client Is Nothing Then Return
        Dim Junk(1023) As Byte
        Do While Client.Available > 0
            Client.GetStream().Read(Junk, 0, Junk.Length)
        Loop
    End Sub

    Public Sub WriteToPort(ByVal Buffer As Byte())
        OpenStream().Write(Buffer, 0, Buffer.Length)
    End Sub

    Public Sub WriteStringToPort(ByVal Data As String)
        WriteToPort(System.Text.Encoding.ASCII.GetBytes(Data))
    End Sub

    ''' <summary>
    ''' Waits up to 100 ms for Bytes bytes and keeps what came in InputStream. Returns the count,
    ''' or -1 when nothing came.
    ''' </summary>
    Public Function Read(ByVal Bytes As Integer) As Integer
        Dim Stream As NetworkStream = OpenStream()
        Dim Buffer(Bytes - 1) As Byte
        Dim Count As Integer = 0
        Dim Deadline As Date = Date.Now.AddMilliseconds(100)
        Do While Count < Bytes
            Dim Left As Integer = CInt((Deadline - Date.Now).TotalMilliseconds)
            If Left <= 0 OrElse Not Client.Client.Poll(Left * 1000, SelectMode.SelectRead) Then Exit Do
            Dim Got As Integer = Stream.Read(Buffer, Count, Bytes - Count)
            If Got = 0 Then Exit Do
            Count += Got
        Loop
        ReDim Preserve Buffer(Count - 1)
        Received = Buffer
        If Count = 0 Then Return -1
        Return Count
    End Function

    Public ReadOnly Property InputStream() As Byte()
        Get
            Return Received
        End Get
    End Property

    Public ReadOnly Property InputStreamString() As String
        Get
            Return System.Text.Encoding.ASCII.GetString(Received)
        End Get
    End Property

    Private Function OpenStream() As NetworkStream
        If Client Is Nothing Then Throw New InvalidOperationException("Port is not open")
        Return Client.GetStream()
    End Function
End Class
