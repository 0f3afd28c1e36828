' Emissions analyser stand-in (the program's EMISport; it sends no requests). It samples the exhaust
' of an engine whose mixture (lambda) swings 0.88-1.12 over 90 s and, twice a second, sends
'  type 0: a 36-byte binary frame, byte 1 = 6, 16-bit little-endian values at bytes (1-based)
'          8 CO2 %x100, 10 CO %x1000, 12 HC ppm, 16 O2 %x100, 18 NOx ppm, 20 AFR x100,
'          28 opacity %x10, 30 K m^-1 x1000, 32 smoke-meter tube temperature C x10;
'  type 1: text "Gas" + CO % (cols 4-8), CO2 % (9-13), HC ppm (14-17), O2 % (19-22),
'          lambda (24-28), NOx ppm (29-33), AFR (34-38), CR LF.
Public Class Emissions
    Implements IDevice
    Dim Type As Integer
    Dim Clock As Stopwatch = Stopwatch.StartNew()

    Public Sub New(ByVal analyserType As Integer)
        Type = analyserType
    End Sub

    Public Sub Serve(ByVal s As NetworkStream) Implements IDevice.Serve
        Do
            Dim t As Double = Clock.Elapsed.TotalSeconds
            Dim lam As Double = 1 + 0.12 * Math.Sin(t * 2 * Math.PI / 90) + Jitter(0.005)
            Dim co As Double = If(lam < 1, 0.1 + 25 * (1 - lam), 0.1 / (1 + 20 * (lam - 1)))
            Dim o2 As Double = 0.2 + If(lam > 1, 20.9 * (lam - 1) / lam, 0)
            Dim co2 As Double = 14.7 - 0.5 * co - 0.7 * (o2 - 0.2)
            Dim hc As Double = 60 + 1500 * Math.Max(0, 1 - lam) + 400 * Math.Max(0, lam - 1.1)
            Dim nox As Double = 60 + 1800 * Math.Exp(-((lam - 1.05) / 0.06) ^ 2)
            Dim afr As Double = 14.7 * lam
            Dim opacity As Double = 2 + 40 * Math.Max(0, 1 - lam)
            Dim k As Double = -Math.Log(1 - opacity / 100) / 0.43
            Dim tube As Double = 100 - 78 * Math.Exp(-t / 120)
            If Type = 0 Then
                Dim f(35) As Byte
                f(0) = 6
                Dim put = Sub(pos As Integer, v As Double)
                              Dim w As Integer = Math.Max(0, Math.Min(65535, CInt(v)))
                              f(pos - 1) = w And 255 : f(pos) = w >> 8
                          End Sub
                put(8, co2 * 100) : put(10, co * 1000) : put(12, hc) : put(16, o2 * 100) : put(18, nox)
                put(20, afr * 100) : put(28, opacity * 10) : put(30, k * 1000) : put(32, tube * 10)
                Send(s, Encoding.GetEncoding(28591).GetString(f))
            Else
                Send(s, "Gas" & co.ToString("0.00", Inv).PadLeft(5) & co2.ToString("0.00", Inv).PadLeft(5) & _
                     CInt(hc).ToString(Inv).PadLeft(4) & " " & o2.ToString(If(o2 < 10, "0.00", "0.0"), Inv).PadLeft(4) & " " & _
                     lam.ToString("0.000", Inv) & CInt(nox).ToString(Inv).PadLeft(5) & afr.ToString("0.00", Inv).PadLeft(5) & vbCrLf)
            End If
            Thread.Sleep(500)
        Loop
    End Sub
End Class
