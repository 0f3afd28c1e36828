' OBD scanner stand-in (ELM327 style, the program's OBDport) on a car that drives a 40 s
' throttle cycle. Commands end with CR; AT commands answer "OK"; "01" followed by PIDs answers
' "41 <pid> <data bytes> <pid> <data bytes> ..." in the order asked (PIDs 04 05 0A 0B 0C 0D 0E 0F
' 10 11 14 15, unknown ones left out, "NO DATA" if none is known); other modes answer "?".
' Every answer ends with CR.
Public Class ObdScanner
    Implements IDevice
    Dim Clock As Stopwatch = Stopwatch.StartNew()
    Dim Last As Double
    Dim Rpm As Double = 800, Coolant As Double = 22, Thr As Double

    Public Sub Serve(ByVal s As NetworkStream) Implements IDevice.Serve
        Dim buf(255) As Byte
        Dim line As String = ""
        Do
            Dim n As Integer = s.Read(buf, 0, buf.Length)
            If n = 0 Then Exit Do
            For i = 0 To n - 1
                If buf(i) <> 13 Then
                    line &= ChrW(buf(i))
                ElseIf line.Trim() <> "" Then
                    Send(s, Answer(line.Replace(" ", "").ToUpperInvariant()) & vbCr)
                    line = ""
                End If
            Next
        Loop
    End Sub

    Function Answer(ByVal cmd As String) As String
        If cmd.StartsWith("AT") Then Return "OK"
        If Not cmd.StartsWith("01") Then Return "?"
        Dim t As Double = Clock.Elapsed.TotalSeconds
        Thr = Math.Max(0, 0.25 + 0.2 * Math.Sin(t * 2 * Math.PI / 40) + Jitter(0.01))
        Rpm += (800 + 4500 * Thr - Rpm) * (1 - Math.Exp(-(t - Last) / 1.5))
        Coolant += (90 - Coolant) * (1 - Math.Exp(-(t - Last) / 120))
        Last = t
        Dim map As Double = 30 + 70 * Thr
        Dim maf As Double = Rpm / 120 * 2.0 * map / 101.3 * 1.2 * 0.85
        Dim o2 As Double = 0.45 + 0.4 * Math.Sin(t * 2 * Math.PI * 1.5)
        Dim r As String = "41"
        For p = 2 To cmd.Length - 2 Step 2
            Dim pid As String = cmd.Substring(p, 2)
            Dim data As Integer() = Nothing
            Select Case pid
                Case "04" : data = {CInt(255 * (0.15 + 0.8 * Thr))}
                Case "05" : data = {CInt(Coolant + 40)}
                Case "0A" : data = {CInt(300 / 3)}
                Case "0B" : data = {CInt(map)}
                Case "0C" : data = {CInt(Rpm * 4) >> 8, CInt(Rpm * 4) And 255}
                Case "0D" : data = {CInt(Rpm / 40)}
                Case "0E" : data = {CInt((10 + Rpm / 300 - 10 * Thr + 64) * 2)}
                Case "0F" : data = {30 + 40}
                Case "10" : data = {CInt(maf * 100) >> 8, CInt(maf * 100) And 255}
                Case "11" : data = {CInt(255 * Thr)}
                Case "14" : data = {CInt(o2 * 200), 128}
                Case "15" : data = {CInt((0.65 + Jitter(0.02)) * 200), 128}
            End Select
            If data IsNot Nothing Then
                r &= " " & pid
                For Each d As Integer In data : r &= " " & Math.Max(0, Math.Min(255, d)).ToString("X2") : Next
            End If
        Next
        Return If(r = "41", "NO DATA", r)
    End Function
End Class
