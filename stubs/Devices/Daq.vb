' DAQ unit stand-in (the program's DAQport): twice a second a carriage-return-ended frame of
' comma-separated channel readings, channel 1 first. Channel i is a thermocouple warming from
' 22 C toward 22 + 40 i C with a 40 s time constant. Option: number of channels (default 16).
Public Class Daq
    Implements IDevice
    Dim Temps As Double()
    Dim Clock As Stopwatch = Stopwatch.StartNew()
    Dim Last As Double

    Public Sub New(ByVal opts As String())
        Dim n As Integer = If(opts.Length > 0, CInt(Val(opts(0))), 16)
        Temps = Enumerable.Repeat(22.0, n).ToArray()
    End Sub

    Public Sub Serve(ByVal s As NetworkStream) Implements IDevice.Serve
        Do
            Dim t As Double = Clock.Elapsed.TotalSeconds
            For i = 0 To Temps.Length - 1
                Temps(i) += (22 + 40 * (i + 1) - Temps(i)) * (1 - Math.Exp(-(t - Last) / 40))
            Next
            Last = t
            Send(s, String.Join(",", Temps.Select(Function(v) (v + Jitter(0.2)).ToString("0.0", Inv))) & vbCr)
            Thread.Sleep(500)
        Loop
    End Sub
End Class
