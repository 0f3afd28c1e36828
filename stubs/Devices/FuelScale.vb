' Fuel scale stand-in (the program's FSport): five lines a second, each the weight in grams of the
' fuel tank on the scale ("  11985.3 g", CR LF ended), falling as the engine burns fuel.
' Options: start weight in grams (default 12000) and mean burn rate in g/min (default 25).
Public Class FuelScale
    Implements IDevice
    Dim Full As Double = 12000, Rate As Double = 25
    Dim Weight As Double
    Dim Clock As Stopwatch = Stopwatch.StartNew()
    Dim Last As Double

    Public Sub New(ByVal opts As String())
        If opts.Length > 0 Then Full = Val(opts(0))
        If opts.Length > 1 Then Rate = Val(opts(1))
        Weight = Full
    End Sub

    Public Sub Serve(ByVal s As NetworkStream) Implements IDevice.Serve
        Do
            Dim t As Double = Clock.Elapsed.TotalSeconds
            ' The engine's demand swings +-30 % over a two-minute cycle.
            Weight -= Rate / 60 * (t - Last) * (1 + 0.3 * Math.Sin(t * 2 * Math.PI / 120))
            Last = t
            If Weight < 0.05 * Full Then Weight = Full ' refilled
            Send(s, String.Format(Inv, "{0,9:0.0} g", Weight + Jitter(0.1)) & vbCrLf)
            Thread.Sleep(200)
        Loop
    End Sub
End Class
