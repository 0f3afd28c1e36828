Imports System.Reflection

''' <summary>
''' The running program for the tests: started once, as its users start it (DynoMonitor.exe with a
''' calibration file), in a folder of its own where stubs/start-devices.sh joins the device stand-ins
''' to COM1 to COM5 and the online dyno server listens on 127.0.0.1. Every test class shares it
''' through the "app" collection; UI work runs on the program's own thread through Ui.
''' </summary>
<CollectionDefinition("app")>
Public Class AppCollection
    Implements ICollectionFixture(Of App)
End Class

Public Class App
    Implements IDisposable

    Public Shared Root As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(App).Assembly.Location), "..", "..", "..", ".."))
    Public Shared Dir As String = Path.Combine(Path.GetTempPath(), "dynotest" & Process.GetCurrentProcess().Id)
    Public Shared CalFile As String = Path.Combine(Dir, "DynoCal.CSV")
    Public Shared OnlinePort As Integer = 20000 + (Process.GetCurrentProcess().Id Mod 1000) * 10
    Public Shared Form As Global.DynoMonitor.DynoMonitor
    Shared devices As Process
    Shared uiThread As Thread

    Public Sub New()
        Directory.CreateDirectory(Dir)
        Environment.CurrentDirectory = Dir
        File.WriteAllLines(CalFile, CalLines())
        File.WriteAllText(Path.Combine(Dir, "DynoLOG.CSV"), "old log")
        devices = StartDevices(Dir, "controller 1 fuel 2 emissions0 3 daq 4 obd 5 online " & OnlinePort, OnlinePort + 10000)
        Dim t As New Stopwatch : t.Start()
        Do Until File.Exists(Path.Combine(Dir, "COM5")) Or t.ElapsedMilliseconds > 30000
            Thread.Sleep(200)
        Loop
        uiThread = New Thread(Sub() Global.DynoMonitor.My.MyProject.Application.Run(New String() {CalFile}))
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        Do Until (Form IsNot Nothing AndAlso Form.IsHandleCreated) Or t.ElapsedMilliseconds > 60000
            Thread.Sleep(200)
            Form = Application.OpenForms.OfType(Of Global.DynoMonitor.DynoMonitor).FirstOrDefault()
        Loop
        If Form Is Nothing Then Throw New Exception("the program did not start")
    End Sub

    ''' <summary>Starts stand-ins (start-devices.sh arguments) in dir, on TCP ports from base up.</summary>
    Public Shared Function StartDevices(dir As String, args As String, base As Integer) As Process
        Dim psi As New ProcessStartInfo("bash", Root & "/stubs/start-devices.sh " & dir & " " & args) With {.UseShellExecute = False}
        psi.EnvironmentVariables("DEVICE_PORT_BASE") = base.ToString()
        psi.EnvironmentVariables.Remove("LD_PRELOAD")
        Return Process.Start(psi)
    End Function

    ''' <summary>A calibration file as savecal writes it, line by line in its order.</summary>
    Public Shared Function CalLines() As List(Of String)
        Dim l As New List(Of String) From {"Test Calibration File, DC5", "Ver,T1", "Mass, 150", "WheelDiam, .5", "FrictQuad, 0",
            "DynoMaxTrq, 400", "Torque Averaging, 0", "Torque Offset, 0", "Torque Factor, 1", "FrictOFS, 0", "FrictFact, 0",
            "LastCal,2026-12-01", "Type,Chassis", "RollerDiam, .25", "Inertia, 2", "ComPort, 1", "Fuel Scale Com Port, 2",
            "Emissions Com Port, 3", "Oil,2", "Boost,3", "EGT,4", "Volts,5"}
        For Each k In {"Offset", "Filter", "Lower Alarm", "Upper Alarm"}
            For i = 1 To 4
                l.Add("Analog " & k & Str(i) & "," & If(k = "Upper Alarm", " 5000", " 0"))
            Next
        Next
        l.AddRange({"Analog Alarm ARM,False", "T-Graph Max X, 8000", "T-Graph Max Y, 300", "Batch File," & Dir & "/Test.BAT",
            "Drive Cycle," & Dir & "/ECER40.DRV", "Temp, 25", "Pres, 100", "RH, 50", "SAEAuto,False", "LogInt, 1", "DAQ Present,True",
            "DAQ On,False", "Daq Com port, 4", "DAQ Channels, 16", "BARF: Batch Autorun,False", "Metric,True", "TagLine,Test dyno",
            "Load1, 50", "Load2, 80", "Pull RPM Factor, 1", "PullAnaCh, 1", "Pull Mode, 5", "Pull RPM Factor, 1",
            "Pull Data File," & Dir & "/DynoPull.CSV", "Speed Averaging Factor, 0", "Pull Power Units,kW", "Pull Torque Units,Nm",
            "Pull Road Factor, 1", "Pull Acel Factor, 1", "DAQ Cal File," & Dir & "/DAQCal.CSV", "Printscreen File," & Dir & "/DM.JPG",
            "RPM2 Label,Engine", "RPM2 Factor, 1", "RPM2 Offset, 0", "RPM2 Averaging, 0", "RPM1 Fact, 1", "GearRatio, 1",
            "Controller Cals," & String.Join(",", Enumerable.Range(1, 50).Select(Function(i) (i * 3 Mod 200).ToString())),
            "InertEng, 0", "Electric?,False", "Efactor, .86", "PullRPM2,False", "ComBR, 9600", "AutoTemp,A1", "AutoPress,A2",
            "AutoRH,A3", "TuneCfg,", "TuneAcc,False", "FuelSource,COM", "Gage1, 1", "Gage2, 4", "Gage3, 5", "Gage4, 7",
            "LowRPM1, 100", "IPAddres,127.0.0.1", "IPort," & OnlinePort, "EmisAnal Type, 0", "OnlineCode,T7", "IPTrans,False",
            "IPCal,False", "Spare,0", "Spare,0", "Spare,0", "Spare,0", "Spare,0"})
        Return l
    End Function

    ''' <summary>Runs f on the program's UI thread; fails instead of hanging when that thread is held by a dialog.</summary>
    Public Shared Function Ui(f As Func(Of Object)) As Object
        Dim r = Form.BeginInvoke(f)
        Assert.True(r.AsyncWaitHandle.WaitOne(20000), "the UI thread is blocked")
        Return Form.EndInvoke(r)
    End Function

    Public Shared Sub Ui(a As Action)
        Ui(Function()
               a()
               Return Nothing
           End Function)
    End Sub

    ''' <summary>Runs a command and returns what it printed.</summary>
    Public Shared Function Sh(cmd As String, ParamArray args() As String) As String
        Dim p = Process.Start(New ProcessStartInfo(cmd, String.Join(" ", args)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim o = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return o
    End Function

    ''' <summary>Reads a file that the program still holds open (Mono keeps this process out of it).</summary>
    Public Shared Function ReadShared(name As String) As String
        Return Sh("cat", name)
    End Function

    ''' <summary>Starts a on the UI thread without waiting, for actions that open a dialog.</summary>
    Public Shared Function Post(a As Action) As IAsyncResult
        Return Form.BeginInvoke(a)
    End Function

    ''' <summary>Waits until cond, read on the UI thread, holds.</summary>
    Public Shared Function WaitFor(cond As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim t As New Stopwatch : t.Start()
        Do
            If Ui(Function() cond()) Then Return True
            Thread.Sleep(100)
        Loop While t.Elapsed.TotalSeconds < seconds
        Return False
    End Function

    Const Any As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>A field, or WithEvents property, of the program's own, by name.</summary>
    Public Shared Function Fld(o As Object, name As String) As Object
        Dim f = o.GetType().GetField(name, Any)
        If f IsNot Nothing Then Return f.GetValue(o)
        Return o.GetType().GetProperty(name, Any).GetValue(o)
    End Function

    Public Shared Sub SetFld(o As Object, name As String, v As Object)
        Dim f = o.GetType().GetField(name, Any)
        f.SetValue(o, Convert.ChangeType(v, f.FieldType))
    End Sub

    ''' <summary>Calls a Private member of the program by name.</summary>
    Public Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Any).Invoke(o, args)
    End Function

    ''' <summary>
    ''' Answers the next dialog the program shows (a file dialog, InputBox or MsgBox): types text
    ''' into its first text field, then presses the named button, else its accept button.
    ''' </summary>
    Public Shared Sub Answer(Optional text As String = Nothing, Optional button As String = Nothing)
        Dim dlg As Form = Nothing
        Dim t As New Stopwatch : t.Start()
        Do While dlg Is Nothing And t.ElapsedMilliseconds < 30000
            Thread.Sleep(100)
            dlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().Assembly IsNot GetType(Global.DynoMonitor.DynoMonitor).Assembly)
        Loop
        Assert.True(dlg IsNot Nothing, "no dialog came up; open: " & String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(x) x.Name & If(x.Visible, "+", "-"))))
        Dim r = dlg.BeginInvoke(New Action(Sub()
                                               Dim all As New List(Of Control)
                                               Dim walk As Action(Of Control) = Sub(c)
                                                                                    all.Add(c)
                                                                                    For Each k As Control In c.Controls
                                                                                        walk(k)
                                                                                    Next
                                                                                End Sub
                                               walk(dlg)
                                               Dim field = all.FirstOrDefault(Function(c) TypeOf c Is TextBox OrElse (c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown))
                                               If text IsNot Nothing Then field.Text = text
                                               Dim b As Button = If(button Is Nothing, TryCast(dlg.AcceptButton, Button), Nothing)
                                               If b Is Nothing Then b = all.OfType(Of Button).First(Function(x) button Is Nothing OrElse x.Text.Replace("&", "") = button)
                                               b.PerformClick()
                                           End Sub))
        Assert.True(r.AsyncWaitHandle.WaitOne(20000), "the dialog did not answer")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Form.BeginInvoke(New Action(Sub() Application.ExitThread()))
            uiThread.Join(20000)
            Process.Start("pkill", "-f " & Dir).WaitForExit()
        Catch
        End Try
    End Sub
End Class
