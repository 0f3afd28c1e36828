' Dynamometer stand-in: the engine, eddy-current absorber and controller behind the dyno
' controller's serial port (Controller.vb) and behind each dyno of the online server
' (OnlineServer.vb). Its state moves with real time and is steered by the controller commands
' the program sends: M<load x10>, R<n>, T<Nm>, S<rpm>, P<throttle x10>, X, x, Z, V, v, D, L+51 bytes, G.
Public Class Dyno
    Public Name As String
    Public Streaming As Boolean = True
    Public Cal(51) As Byte          ' calibration bytes 1-51 (RAM), answered to D, replaced by L
    Public EepromFile As String     ' where G burns the calibration, if given

    Const Inertia As Double = 0.6   ' kg m^2, engine plus absorber rotor
    Dim Rpm As Double = 800         ' shaft speed
    Dim Load As Double              ' absorber excitation, percent
    Dim LoadCmd As Double           ' excitation the control loop asks for
    Dim Thr As Double, ThrCmd As Double ' throttle 0-1000 and its command
    Dim ModeLetter As String = "M"  ' last control command: M, R, T or S
    Dim SetPoint As Double          ' its value as sent
    Dim Alarm As Integer
    Dim Tare As Double              ' load-cell reading taken as zero by Z
    Const CellDrift As Double = 1.7 ' load-cell zero offset, Nm
    Dim Coolant As Double = 22, AbsTemp As Double = 22, Egt As Double = 22
    Dim Clock As Stopwatch = Stopwatch.StartNew()
    Dim Done As Double              ' seconds of physics already run
    Dim Letter As Char              ' command letter whose number is being read
    Dim Arg As String = ""
    Dim CalLeft As Integer          ' calibration bytes still to come after L

    Public Sub New(ByVal dynoName As String, ByVal eeprom As String)
        Name = dynoName : EepromFile = eeprom
        Dim init As Integer() = {0, 20, 10, 232, 3, 0, 0, 2, 100, 50, 0, 100, 0, 2, 100, 0, 2, 40, 232, 3, 1, 0, 0, 1, _
                                 120, 0, 100, 0, 132, 3, 60, 0, 0, 0, 20, 244, 1, 0, 0, 4, 41, 0, 0, 128, 0, 0, 0, 0, 249, 217, 62, 31}
        For i = 1 To 51 : Cal(i) = init(i) : Next
        If eeprom <> "" AndAlso File.Exists(eeprom) Then
            Dim b As Byte() = File.ReadAllBytes(eeprom)
            For i = 1 To Math.Min(51, b.Length) : Cal(i) = b(i - 1) : Next
        End If
    End Sub

    ' Frame period from calibration byte 1 (sample period, tens of milliseconds).
    Public ReadOnly Property PeriodMs As Integer
        Get
            Return Math.Max(20, 10 * Cal(1))
        End Get
    End Property

    ' Runs the physics up to now in 5 ms steps.
    Public Sub Advance()
        Dim now As Double = Clock.Elapsed.TotalSeconds
        If now - Done > 60 Then Done = now - 60
        Do While Done + 0.005 <= now
            StepPhysics(0.005)
            Done += 0.005
        Loop
    End Sub

    ' Absorber torque at 100 % excitation grows with speed, as an eddy-current brake does.
    Function FullTorque() As Double
        Return 300 * (1 - Math.Exp(-Rpm / 1500))
    End Function

    Function AbsTorque() As Double
        Return Load / 100 * FullTorque()
    End Function

    ' Load-cell torque as the controller reports it: tared and scaled by the calibration factor in
    ' bytes 3-4 (1000 = 1:1).
    Function Measured() As Double
        Return (AbsTorque() + CellDrift - Tare) * (Cal(3) + 256 * Cal(4)) / 1000
    End Function

    Sub StepPhysics(ByVal dt As Double)
        Dim tmax As Double = Math.Max(0, 160 * (1 - ((Rpm - 4000) / 5000) ^ 2))
        ' Idle governor near 800 rpm, friction rising with speed, fuel cut above 7000 rpm.
        Dim friction As Double = 4 + 0.002 * Rpm
        Dim te As Double = Thr / 1000 * tmax + Math.Max(0, Math.Min(40, 0.2 * (800 - Rpm))) - friction
        If Rpm > 7000 Then te = Math.Min(te, 0)
        ' E-STOP cuts the ignition too: until Reset only friction acts, and the shaft coasts to rest.
        If Alarm = 1 Then te = -friction
        Dim ta As Double = AbsTorque()
        Select Case ModeLetter
            Case "M" : LoadCmd = SetPoint / 10
            Case "R" ' road load: K/10 * (rpm/1000)^2 Nm
                If FullTorque() > 1 Then LoadCmd = 100 * (SetPoint / 10 * (Rpm / 1000) ^ 2) / FullTorque() Else LoadCmd = 0
            Case "T" : LoadCmd += 0.5 * (SetPoint - Measured()) * dt
            Case "S" : LoadCmd += 0.05 * (Rpm - SetPoint) * dt
        End Select
        LoadCmd = Math.Max(0, Math.Min(100, LoadCmd))
        ' The S loop adds a proportional part to its integral.
        Dim want As Double = LoadCmd
        If ModeLetter = "S" Then want = Math.Max(0, Math.Min(100, LoadCmd + 0.05 * (Rpm - SetPoint)))
        Load += (want - Load) * Math.Min(1, dt / 0.1)
        Dim thrWant As Double = If(Alarm = 1, 0, ThrCmd)
        Thr += Math.Max(-2000 * dt, Math.Min(2000 * dt, thrWant - Thr))
        Rpm += (te - ta) / Inertia * dt * 60 / (2 * Math.PI)
        If Rpm < 0 Then Rpm = 0
        Dim kw As Double = Math.Max(0, te) * Rpm * 2 * Math.PI / 60 / 1000
        Dim absKw As Double = ta * Rpm * 2 * Math.PI / 60 / 1000
        Coolant += (If(Rpm > 300, 80 + kw / 4, 22) - Coolant) * dt / 60
        AbsTemp += (22 + absKw * 3 - AbsTemp) * dt / 30
        Egt += (If(Rpm > 300, 150 + Rpm * 0.05 + Thr * 0.4, 22) - Egt) * dt / 3
    End Sub

    ' ADC counts (0-1023 for 0-5 V) of a voltage.
    Shared Function Adc(ByVal volts As Double) As Integer
        Return Math.Max(0, Math.Min(1023, CInt(volts / 5 * 1023)))
    End Function

    ' One frame: Z<speed1> <rpm2> <torque> <load x10> <mode> <setpoint> <throttle> <alarm> <a1>..<a4>,
    ' with the SAE pressure ((kPa-10) x10), temperature and RH after it when withSae.
    ' a1 coolant and a2 absorber temperature at 10 mV/C, a3 exhaust temperature at 5 mV/C, a4 the
    ' throttle position sensor at 0.5-4.5 V.
    Public Function Frame(ByVal withSae As Boolean) As String
        Advance()
        Dim torque As Double = Measured() + Jitter(0.3)
        Dim f As String = String.Format(Inv, "Z{0} {1} {2:0.0} {3} C{4} {5:0.#} {6} {7} {8} {9} {10} {11}", _
            CInt(Math.Max(0, Rpm + Jitter(3))), CInt(Math.Max(0, Rpm + Jitter(3))), torque, CInt(Load * 10), ModeLetter, _
            SetPoint, CInt(Thr), Alarm, Adc(Coolant * 0.01), Adc(AbsTemp * 0.01), Adc(Egt * 0.005), Adc(0.5 + 4 * Thr / 1000))
        If withSae Then f &= String.Format(Inv, " {0} {1} {2} ", CInt((101.3 - 10) * 10), 24, 45)
        Return f
    End Function

    ' Short state text for the online server's chat answers.
    Public Function Status() As String
        Advance()
        Return String.Format(Inv, "{0} at {1:0} rpm, {2:0.0} Nm, load {3:0.0} %, throttle {4:0.0} %, mode C{5}{6}", _
                             Name, Rpm, Measured(), Load, Thr / 10, ModeLetter, If(Alarm = 1, ", ALARM", ""))
    End Function

    ' Takes one received byte; bytes to answer (the calibration for D) go to reply.
    Public Sub Feed(ByVal b As Byte, ByVal reply As List(Of Byte))
        If CalLeft > 0 Then
            Cal(52 - CalLeft) = b : CalLeft -= 1
            Return
        End If
        Dim c As Char = ChrW(b)
        If Letter <> Nothing Then
            If Char.IsDigit(c) Or c = "."c Or c = "-"c Then
                Arg &= c
                Return
            End If
            Finish()
        End If
        Advance()
        Select Case c
            Case "M"c, "R"c, "T"c, "S"c, "P"c
                Letter = c : Arg = ""
            Case "X"c ' stop: alarm, throttle closed, ignition off
                Alarm = 1 : ThrCmd = 0
            Case "x"c ' reset: the engine runs again
                Alarm = 0
            Case "Z"c
                Tare = AbsTorque() + CellDrift
            Case "V"c
                Streaming = True
            Case "v"c
                Streaming = False
            Case "D"c ' answer the 51 calibration bytes, byte 43 = 128 + low 7 bits of the others' sum
                Dim sum As Integer = 0
                For i = 1 To 51
                    If i <> 43 Then sum += Cal(i)
                Next
                Cal(43) = 128 + (sum And 127)
                For i = 1 To 51 : reply.Add(Cal(i)) : Next
            Case "L"c
                CalLeft = 51
            Case "G"c
                If EepromFile <> "" Then File.WriteAllBytes(EepromFile, Cal.Skip(1).ToArray())
        End Select
    End Sub

    ' Ends a numeric command (at its terminator, or at the end of a network message).
    Public Sub Finish()
        If Letter = Nothing Then Return
        Dim v As Double = Val(Arg)
        Advance()
        If Letter = "P"c Then
            If Alarm = 0 Then ThrCmd = Math.Max(0, Math.Min(1000, v))
        Else
            ' Bumpless change: the loop starts from the present excitation.
            If ModeLetter <> Letter Then LoadCmd = Load
            ModeLetter = Letter : SetPoint = v
        End If
        Letter = Nothing
    End Sub
End Class
