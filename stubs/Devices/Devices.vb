' Entry point of the device stand-ins: `mono Devices.exe <device> <tcpport> [options]` runs one
' device (controller, fuel, daq, emissions0, emissions1, obd) listening on 127.0.0.1:<tcpport> for
' one client at a time (socat joins it to a COM<n> pseudo-terminal), or the online dyno server.
Public Interface IDevice
    ' Talks to one connected client until it goes away.
    Sub Serve(ByVal s As NetworkStream)
End Interface

Public Module Devices
    Public ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Public ReadOnly Noise As New Random()

    Sub Main(ByVal args As String())
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: Devices.exe controller|fuel|daq|emissions0|emissions1|obd|online <tcpport> [options]")
            Environment.Exit(2)
        End If
        Dim opts As String() = args.Skip(2).ToArray()
        Dim dev As IDevice = Nothing
        Select Case args(0)
            Case "controller" : dev = New Controller(opts)
            Case "fuel" : dev = New FuelScale(opts)
            Case "daq" : dev = New Daq(opts)
            Case "emissions0" : dev = New Emissions(0)
            Case "emissions1" : dev = New Emissions(1)
            Case "obd" : dev = New ObdScanner()
            Case "online" : dev = New OnlineServer(opts)
            Case Else
                Console.Error.WriteLine("unknown device " & args(0))
                Environment.Exit(2)
        End Select
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(1)))
        listener.Start()
        Console.WriteLine(args(0) & " listening on 127.0.0.1:" & args(1))
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                client.NoDelay = True
                Try
                    dev.Serve(client.GetStream())
                Catch ex As IOException
                Catch ex As ObjectDisposedException
                End Try
            End Using
        Loop
    End Sub

    ' Writes text as bytes: Latin-1, so binary frames pass unchanged, or UTF-8.
    Public Sub Send(ByVal s As NetworkStream, ByVal text As String, Optional ByVal utf8 As Boolean = False)
        Dim b As Byte() = If(utf8, Encoding.UTF8, Encoding.GetEncoding(28591)).GetBytes(text)
        SyncLock s
            s.Write(b, 0, b.Length)
        End SyncLock
    End Sub

    ' Gaussian-ish noise of about the given size.
    Public Function Jitter(ByVal size As Double) As Double
        SyncLock Noise
            Return (Noise.NextDouble() + Noise.NextDouble() - 1) * size
        End SyncLock
    End Function
End Module
