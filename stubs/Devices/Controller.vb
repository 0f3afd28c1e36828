' Dyno controller stand-in (the program's COMport): streams the Dyno's frames, newline ended, every
' calibration-byte-1 x 10 ms while streaming is on, and takes the commands the program writes.
' Options: "sae" appends the SAE pressure, temperature and RH fields to each frame; any other
' option names the file where G burns the calibration (read back at start).
Public Class Controller
    Implements IDevice
    Dim D As Dyno
    Dim Sae As Boolean

    Public Sub New(ByVal opts As String())
        Sae = opts.Contains("sae")
        D = New Dyno("controller", If(opts.FirstOrDefault(Function(o) o <> "sae"), ""))
    End Sub

    Public Sub Serve(ByVal s As NetworkStream) Implements IDevice.Serve
        Dim reader As New Thread(Sub() ReadCommands(s))
        reader.IsBackground = True
        reader.Start()
        Dim nextFrame As Date = Now
        Do While reader.IsAlive
            Dim frame As String = Nothing
            SyncLock D
                If D.Streaming And Now >= nextFrame Then
                    frame = D.Frame(Sae) & vbCrLf
                    nextFrame = Now.AddMilliseconds(D.PeriodMs)
                End If
            End SyncLock
            If frame IsNot Nothing Then Send(s, frame)
            Thread.Sleep(5)
        Loop
    End Sub

    Sub ReadCommands(ByVal s As NetworkStream)
        Dim buf(255) As Byte
        Dim reply As New List(Of Byte)
        Try
            Do
                Dim n As Integer = s.Read(buf, 0, buf.Length)
                If n = 0 Then Exit Do
                SyncLock D
                    For i = 0 To n - 1 : D.Feed(buf(i), reply) : Next
                End SyncLock
                If reply.Count > 0 Then
                    SyncLock s
                        s.Write(reply.ToArray(), 0, reply.Count)
                    End SyncLock
                    reply.Clear()
                End If
            Loop
        Catch ex As IOException
        End Try
    End Sub
End Class
