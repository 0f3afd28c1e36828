''' <summary>
''' The calibration window (apply, save, load, friction auto calibration), the controller calibration
''' (read, write, burn, set torque cal), the analog setup, the gauge selection and the electric display.
''' </summary>
<Collection("app")>
Public Class CalibrationTests
    ''' <summary>
    ''' Invariant culture, so numbers written into frames and compared as text always use a dot for
    ''' the decimal point, whatever the machine's locale.
    ''' </summary>
    Shared ReadOnly Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

    Shared ReadOnly F As Global.DynoMonitor.DynoMonitor = App.Form
    ''' <summary>
    ''' The calibration and controller-calibration windows are fields of the program's form, read
    ''' once through reflection, so every test shows and hides these same instances.
    ''' </summary>
    Shared ReadOnly Cal As Global.DynoMonitor.Cals = App.Fld(F, "Cals")
    Shared ReadOnly CC As Global.DynoMonitor.FcCals = App.Fld(F, "FcCals")

    <Fact>
    Public Sub CalibrationWindowAppliesSavesWithABackupAndLoads()
        ' Works in its own folder: Bench.CSV is saved over, BenchBAK.CSV already exists and must
        ' be replaced by Bench's old text, and Other.CSV is loaded later.
        Dim dir = Path.Combine(App.Dir, "cal")
        Directory.CreateDirectory(dir)
        Dim file = Path.Combine(dir, "Bench.CSV"), bak = Path.Combine(dir, "BenchBAK.CSV"), other = Path.Combine(dir, "Other.CSV")
        IO.File.WriteAllText(file, "old calibration")
        IO.File.WriteAllText(bak, "older calibration")
        Dim want = App.CalLines()
        ' Other.CSV is the test calibration with two values changed, Inertia 7.5 and RPM1 Fact 2,
        ' so that loading it shows up in the window.
        IO.File.WriteAllLines(other, want.Select(Function(x) If(x = "Inertia, 2", "Inertia, 7.5", If(x = "RPM1 Fact, 1", "RPM1 Fact, 2", x))))
        App.Ui(Sub() F.CalBut.PerformClick())
        Try
            ' Opening the window fills it from the calibration the program loaded at start.
            Assert.Equal({"2", "Engine", "Test dyno"}, Texts(Function() {Cal.TBInert.Text, Cal.TBR2L.Text, Cal.TBTagLineInput.Text}))
            App.Ui(Sub()
                       Cal.TBInert.Text = "3.5" : Cal.TBR2L.Text = "Probe" : Cal.TBTagLineInput.Text = "Applied tag"
                       Cal.TBDynoType.Text = "Engine"
                       ' ButAnaClose hides the window and applies what was typed in it to the
                       ' program's fields and labels.
                       Cal.ButAnaClose.PerformClick()
                   End Sub)
            Assert.False(App.Ui(Function() Cal.Visible))
            Assert.Equal(3.5, App.Fld(F, "inert"))
            Assert.Equal({"Probe", "Engine"}, Texts(Function() {F.Lrpm2.Text, F.TBDynoType.Text}))
            ' Waits rather than asserting at once, because the tagline label may not change within
            ' the same UI call.
            Assert.True(App.WaitFor(Function() F.LTagline.Text = "Applied tag"))

            ' Save over a file: it gets the calibration as the window shows it, its old content goes
            ' to ...BAK.CSV.
            App.Ui(Sub()
                       F.CalBut.PerformClick()
                       ' DynoMaxTrq is changed only in the window and not applied, so the saved
                       ' file shows that save writes the window's values.
                       Cal.TBDTMax.Text = "250"
                   End Sub)
            ' Posted because bsave opens a file dialog that holds the UI thread until it is
            ' answered.
            App.Post(Sub() Cal.bsave.PerformClick())
            ' Said waits on a pool thread for the overwrite question. Its kind filter skips the
            ' file dialog, which Answer fills in meanwhile, and then presses OK.
            Dim replace = Tasks.Task.Run(Function() Said("OK", "MessageBoxForm"))
            App.Answer(file)
            ' Result blocks until the overwrite question has been seen and answered.
            Assert.Contains(file & """ already exists", replace.Result)
            Assert.True(App.WaitFor(Function() IO.File.ReadAllText(bak) = "old calibration"))
            Dim lines = IO.File.ReadAllLines(file)
            ' Compares only each line's key, the text before the first comma, leaving out the
            ' header line. The saved file must have the same keys in the same order as CalLines.
            Assert.Equal(want.Skip(1).Select(Function(x) Split(x, ",")(0)).ToArray(), lines.Skip(1).Select(Function(x) Split(x, ",")(0)).ToArray())
            ' Because the key order matches, CalLines' indexes address the saved lines: index 14
            ' is Inertia and index 5 is DynoMaxTrq.
            Assert.Equal({"Inertia, 3.5", "TagLine,Applied tag", "DynoMaxTrq, 250"}, {lines(14), lines(want.IndexOf("TagLine,Test dyno")), lines(5)})

            ' Load: the window shows the file chosen.
            App.Post(Sub() Cal.Button1.PerformClick())
            ' Button1 opens a file dialog, which is answered with Other.CSV.
            App.Answer(other)
            Assert.True(App.WaitFor(Function() Cal.TBInert.Text = "7.5" And Cal.TBTagLineInput.Text = "Test dyno" And Cal.TBRPM1Fact.Text = "2"))
        Finally
            ' Whatever the outcome, the window is hidden and the test calibration is reloaded.
            ' CalBut is then pressed twice to show and hide the window once more with those
            ' values.
            App.Ui(Sub()
                       Cal.Hide()
                       App.SetFld(F, "CalFile", App.CalFile)
                       App.Run(F, "loadcals")
                       F.CalBut.PerformClick()
                       F.CalBut.PerformClick()
                   End Sub)
        End Try
    End Sub

    ' Every value savecal writes, in its order, with a value unlike the test calibration's.
    Shared ReadOnly RoundTrip As New Dictionary(Of String, Object) From {
        {"ver", "RT2"}, {"mass", 151.5}, {"diam", 0.52}, {"FrictQuad", 0.0003}, {"dynoMaxTrq", 410}, {"torqueAF", 0.3},
        {"torqoff", 0.7}, {"torqfact", 1.1}, {"frictoff", 0.9}, {"frictfact", 0.004}, {"lastcal", "2025-03-04"},
        {"dynotype", "Engine"}, {"rollerdiam", 0.31}, {"inert", 3.3}, {"compt", 6}, {"fscompt", 7}, {"EmisCompt", 8},
        {"tgrafX", 9000}, {"tgrafY", 350}, {"batchname", "/tmp/R.BAT"}, {"drivecyc", "/tmp/R.DRV"}, {"saetemp", 21},
        {"saepress", 99}, {"saerh", 40}, {"saeauto", True}, {"saveint", 2}, {"DAQada", False}, {"daqon", True},
        {"daqcompt", 9}, {"danach", 8}, {"powmaxu", False}, {"tagline", "Round, trip"}, {"pload1", 40}, {"pload2", 70},
        {"prpmfact", 1.5}, {"pgrafanach", 2}, {"plm", 3}, {"prpmfactdisp", 2.5}, {"pfile", "/tmp/P.CSV"}, {"speedaf", 0.2},
        {"pups", "hp"}, {"puts", "lbft"}, {"prf", 1.2}, {"paf", 1.3}, {"daqcalfile", "/tmp/D.CSV"}, {"jfile", "/tmp/J.JPG"},
        {"rpm2L", "Probe"}, {"rpm2fact", 1.7}, {"rpm2off", 3}, {"rpm2av", 0.4}, {"rpm1fact", 1.8}, {"gr", 2.5},
        {"inerteng", 0.05}, {"Elect", True}, {"EF", 0.9}, {"Peng2", True}, {"comBR", 115200}, {"SchT", "A4"}, {"SchP", "B2"},
        {"SchR", "A1"}, {"fSource", "DAQ"}, {"lowrpm1", 300}, {"IPAs", "10.0.0.9"},
        {"IPorts", "7001"}, {"EAType", 1}, {"OLCode", "Q5"}, {"IPTrx", True}, {"IPcal", True}}
    ''' <summary>
    ''' Per-channel arrays that are indexed from 1. Only elements 1 to 4 are set and compared.
    ''' </summary>
    Shared ReadOnly Arrays As String() = {"analabel", "anafact", "anaofs", "anafilt", "anamin", "anamax", "gage"}

    ' The calibration values as text, read on the UI thread.
    Shared Function CalState() As List(Of String)
        ' Each round-trip field as "name=value" in invariant text, so the set and loaded states
        ' compare line by line. It reads controls, so it must run on the UI thread.
        Dim l = RoundTrip.Keys.Select(Function(n) n & "=" & Convert.ToString(App.Fld(F, n), Inv)).ToList()
        For Each a In Arrays
            Dim v As Array = App.Fld(F, a)
            For i = 1 To 4 : l.Add(a & i & "=" & Convert.ToString(v.GetValue(i), Inv)) : Next
        Next
        ' Controller calibration bytes 1 to 50; element 0 is left out.
        l.Add("ContCal=" & String.Join(",", CType(App.Fld(F, "ContCal"), Byte()).Skip(1).Take(50)))
        l.Add("AAlarmArm=" & F.AAlarmArm.Checked & " BarfBox=" & F.BarfBox.Checked)
        ' These two values live in the shared globals module rather than on the form.
        l.Add("TuneCal=" & Global.DynoMonitor.DefineGlobals.TuneCal & " Tacc=" & Global.DynoMonitor.DefineGlobals.Tacc)
        Return l
    End Function

    <Fact>
    Public Sub LoadcalsReadsBackEveryValueSavecalWrote()
        ' SaveAndLoadBack runs in a single UI call and returns two lists: the values set and the
        ' values loaded back.
        Dim r As List(Of String)() = App.Ui(AddressOf SaveAndLoadBack)
        Assert.Equal(r(0), r(1))
    End Sub

    ' Sets every calibration value to another one, saves them, loads the test calibration, then the
    ' saved file; returns the values set and the values loaded back. All on the UI thread in one go,
    ' so the main loop never runs on these values; ends on the test calibration.
    Shared Function SaveAndLoadBack() As Object
        Global.DynoMonitor.DefineGlobals.TuneCal = "tune.cfg"
        ' Set away from the test calibration's empty TuneCfg and False TuneAcc, so that reading
        ' them back proves the file carried them.
        Global.DynoMonitor.DefineGlobals.Tacc = True
        For Each kv In RoundTrip
            ' SetFld converts each value to the field's own type.
            App.SetFld(F, kv.Key, kv.Value)
        Next
        For Each a In Arrays
            Dim v As Array = App.Fld(F, a)
            For i = 1 To 4
                ' Labels become "Ch1" to "Ch4" and gauges 12 down to 9. Every other array gets
                ' i*10 plus its position/10; for example anafact channel 2 is 20.1 and anamax
                ' channel 4 is 40.5, converted to the array's element type.
                v.SetValue(If(a = "analabel", CObj("Ch" & i), Convert.ChangeType(If(a = "gage", 13 - i, i * 10 + Array.IndexOf(Arrays, a) / 10), v.GetType().GetElementType())), i)
            Next
        Next
        Dim cc As Byte() = App.Fld(F, "ContCal")
        ' For example, byte 1 becomes 107, and byte 23 becomes 261 mod 256 = 5.
        For i = 1 To 50 : cc(i) = (i * 7 + 100) Mod 256 : Next
        F.AAlarmArm.Checked = True : F.BarfBox.Checked = True
        ' The expected state is taken before saving, so it also checks what savecal writes.
        Dim want = CalState(), file = Path.Combine(App.Dir, "RoundTrip.CSV")
        App.SetFld(F, "CalFile", file)
        App.Run(F, "savecal")
        App.SetFld(F, "CalFile", App.CalFile)
        ' Loading the test calibration in between overwrites every value. What is read afterwards
        ' must therefore come from the saved file, not from memory.
        App.Run(F, "loadcals")
        App.SetFld(F, "CalFile", file)
        Try
            App.Run(F, "loadcals")
            Return {want, CalState()}
        Finally
            App.SetFld(F, "CalFile", App.CalFile)
            App.Run(F, "loadcals")
        End Try
    End Function

    <Fact>
    Public Sub LoadcalsFallsBackToDefaultsOnAMissingOrCorruptedFile()
        ' Values Defaults sets that loadcals does not read, put back at the end.
        Dim keep = {"PloadSlope", "batRPMH1", "batRPMH2", "batRPML1", "batRPML2", "paths", "pmxr", "pmxt", "powmax", "ppr",
                    "saech", "savecnt", "timeav"}.ToDictionary(Function(n) n, Function(n) App.Fld(F, n))
        ' The logging checkbox is remembered and set back in the Finally block.
        Dim logging As Boolean = App.Ui(Function() F.Logging.Checked)
        Dim bad = Path.Combine(App.Dir, "Short.CSV")
        ' The first 40 lines of the calibration make a file that ends early.
        IO.File.WriteAllLines(bad, App.CalLines().Take(40))
        Try
            App.Ui(Sub()
                       App.SetFld(F, "CalFile", bad)
                       ' With this flag True, the corrupted-file message is the only dialog here.
                       ' With it False (below), another dialog follows the message.
                       App.SetFld(F, "defaultsupressload", True)
                   End Sub)
            ' Posted because loadcals shows a message box that blocks the UI thread.
            App.Post(Sub() App.Run(F, "loadcals"))
            Assert.Contains(bad & " Corrupted or wrong version. Using Defaults.", Said("OK"))
            ' Waited for, since the defaults are applied only after the message box is closed.
            Assert.True(App.WaitFor(Function() App.Fld(F, "ver") = "Default"))
            Assert.Equal({0.0, 120.0, 0.3}, Nums("inert", "mass", "rollerdiam"))
            Assert.Equal("V", App.Fld(F, "analabel")(1))

            Dim none = Path.Combine(App.Dir, "None.CSV")
            ' Reloading the good calibration first takes ver, inert and mass away from their
            ' defaults. Otherwise the second fallback's asserts would pass on values left by the
            ' first.
            App.Ui(Sub()
                       App.SetFld(F, "CalFile", App.CalFile)
                       App.Run(F, "loadcals")
                       App.SetFld(F, "CalFile", none)
                       App.SetFld(F, "defaultsupressload", False)
                   End Sub)
            App.Post(Sub() App.Run(F, "loadcals"))
            Assert.Contains(none & " Does Not Exist. Using Defaults.", Said("OK"))
            ' The extra dialog, shown when the flag is False, is cancelled. The next assert shows
            ' that no file was created at the missing name.
            App.Answer(Nothing, "Cancel")
            Assert.True(App.WaitFor(Function() App.Fld(F, "ver") = "Default"))
            Assert.Equal({0.0, 120.0, 0.3}, Nums("inert", "mass", "rollerdiam"))
            Assert.False(IO.File.Exists(none))
        Finally
            ' Puts back the flag, the test calibration, the values loadcals does not read, and the
            ' logging checkbox.
            App.Ui(Sub()
                       App.SetFld(F, "defaultsupressload", False)
                       App.SetFld(F, "CalFile", App.CalFile)
                       App.Run(F, "loadcals")
                       For Each kv In keep : App.SetFld(F, kv.Key, kv.Value) : Next
                       F.Logging.Checked = logging
                   End Sub)
        End Try
    End Sub

    ' Passes one controller frame (dyno rpm, raw torque) to the main loop, as the serial receiver does.
    Shared Sub Frame(rpm As Integer, torque As Double)
        ' For example, Frame(1000, -3.2) sets RXtxt to "Z1000 0 -3.200 0 CM 0 0 0 45 45 45 45".
        App.SetFld(F, "RXtxt", String.Format(Inv, "Z{0} 0 {1:0.000} 0 CM 0 0 0 45 45 45 45", rpm, torque))
        App.Run(F, "Display")
    End Sub

    ' Starts the friction auto calibration from the calibration window, then stands in for the
    ' controller with a coast-down (dyno inertia 0, so the raw torque is all friction): 3.2 Nm at
    ' 1000 rpm, 3.0 at 900 and 1.4 at 100 (each level long enough for the torque filter to settle,
    ' approached from above), then stop. Returns the text of the results dialog, left open.
    Shared Function CoastDown() As String
        App.Ui(Sub() F.CalBut.PerformClick())
        ' Posted because the auto calibration opens with a "Spin dyno up" message box.
        App.Post(Sub() Cal.ButAutoF.PerformClick())
        Assert.Contains("Spin dyno up", Said("OK"))
        Assert.True(App.WaitFor(Function() Not Cal.Visible))
        Assert.True(App.WaitFor(Function() F.LTagline.Text.StartsWith("FRICTION AUTO CAL IN PROGRESS: DYNO RPM = ")))
        App.Ui(Sub()
                   ' Turned off here and back on in EndCoastDown, so only the frames passed by
                   ' Frame drive the run.
                   App.SetFld(F, "serenab", False)
                   App.SetFld(F, "inert", 0)
               End Sub)
        Thread.Sleep(500)
        App.Ui(Sub()
                   ' 40 frames at 1000 rpm, then 41 frames stepping from 940 down to 900, then 41
                   ' stepping from 140 down to 100.
                   For i = 1 To 40 : Frame(1000, -3.2) : Next
                   For r = 940 To 900 Step -1 : Frame(r, -3.0) : Next
                   For r = 140 To 100 Step -1 : Frame(r, -1.4) : Next
               End Sub)
        ' Posted: the 0 rpm frame ends the run and opens the results dialog, which would block the
        ' UI thread.
        App.Post(Sub() Frame(0, 0))
        ' The dialog is left open so the caller can choose OK or Cancel.
        Return Said(Nothing, answer:=False)
    End Function

    Shared Sub EndCoastDown(timeav As Object)
        App.Ui(Sub()
                   ' Clears the auto-calibration flag and reloads the test calibration, which puts
                   ' back inert and the friction values. timeav is not among the values loadcals
                   ' reads, so the saved value is set back directly.
                   App.SetFld(F, "FACon", False)
                   App.SetFld(F, "CalFile", App.CalFile)
                   App.Run(F, "loadcals")
                   App.SetFld(F, "timeav", timeav)
                   App.SetFld(F, "serenab", True)
               End Sub)
    End Sub

    <Fact>
    Public Sub AutoFrictionCalibrationFitsTheCoastDown()
        Dim timeav = App.Fld(F, "timeav")
        Try
            Assert.Contains("Friction Auto Calibration Results", CoastDown())
            App.Answer(Nothing, "OK")
            ' The line through the samples nearest 90% and 10% of the speed at peak friction.
            Assert.InRange(CDbl(App.Fld(F, "frictfact")), 0.0019999, 0.0020001)
            ' From the samples: slope (3.0 - 1.4) / (900 - 100) = 1.6 / 800 = 0.002, and offset
            ' 1.4 - 0.002 × 100 = 1.2. The ranges allow for Single rounding.
            Assert.InRange(CDbl(App.Fld(F, "frictoff")), 1.198, 1.2001)
            Assert.Equal({0.0, 0.0}, Nums("torqueAF", "speedaf"))
            Assert.Equal("Test dyno", App.Ui(Function() F.LTagline.Text))
            App.Ui(Sub() F.CalBut.PerformClick())
            ' The reopened window shows the factor the program now holds.
            Assert.Equal(App.Fld(F, "frictfact"), Val(App.Ui(Function() Cal.TextBox4.Text)))
            App.Ui(Sub() Cal.Button2.PerformClick())
        Finally
            EndCoastDown(timeav)
        End Try
    End Sub

    <Fact>
    Public Sub AutoFrictionCalibrationCancelledKeepsThePreviousFriction()
        Dim timeav = App.Fld(F, "timeav")
        Try
            App.Ui(Sub()
                       ' Known starting values, so the results dialog's "Previous" line can be
                       ' checked exactly.
                       App.SetFld(F, "frictoff", 0.5)
                       App.SetFld(F, "frictfact", 0.001)
                   End Sub)
            Dim said = CoastDown()
            App.Answer(Nothing, "Cancel")
            Assert.Contains("Previous: Offset = 0.500   Factor = 0.00100", said)
            ' The offset may print as 1.199 or 1.200, depending on rounding in the fit.
            Assert.Matches("Current:  Offset = 1\.(199|200)   Factor = 0\.00200", said)
            ' After Cancel the fitted values are dropped and both fields return to those set
            ' before the run.
            Assert.True(App.WaitFor(Function() App.Fld(F, "frictoff") = 0.5 And App.Fld(F, "frictfact") = 0.001))
        Finally
            EndCoastDown(timeav)
        End Try
    End Sub

    ''' <summary>
    ''' A second controller stand-in that burns its calibration into the file eeprom, or, without one,
    ''' whatever the test serves on port Tcp, joined to COM18. The program's controller port moves to
    ''' it, and back to COM1 at the end with the program's controller calibration as it was.
    ''' </summary>
    Class SpareController
        Implements IDisposable
        ''' <summary>
        ''' Derived from OnlinePort, which depends on the process id, so the port differs from run
        ''' to run like OnlinePort does.
        ''' </summary>
        Public Shared ReadOnly Tcp As Integer = App.OnlinePort + 10058
        ReadOnly dev, link As Process
        ReadOnly port As String = Path.Combine(App.Dir, "COM18")
        ''' <summary>
        ''' A copy of the controller calibration array. Dispose copies it back into the array the
        ''' program holds, rather than replacing the field.
        ''' </summary>
        ReadOnly keep As Byte() = CType(App.Fld(F, "ContCal"), Byte()).Clone()

        Sub New(Optional eeprom As String = Nothing)
            ' Any old link is deleted, so the wait below sees only the new one.
            IO.File.Delete(port)
            If eeprom IsNot Nothing Then
                IO.File.Delete(eeprom)
                dev = Start("mono", App.Root & "/stubs/bin/Devices.exe controller " & Tcp & " " & eeprom)
                dev.StandardOutput.ReadLine()
            End If
            ' socat makes a raw, echo-free pseudo-terminal linked at COM18 and joins it to the TCP
            ' port.
            link = Start("socat", "PTY,link=" & port & ",raw,echo=0 TCP:127.0.0.1:" & Tcp)
            Dim t As New Stopwatch : t.Start()
            Do Until IO.File.Exists(port) Or t.ElapsedMilliseconds > 10000
                Thread.Sleep(100)
            Loop
            Move("COM18", dev IsNot Nothing)
        End Sub

        Shared Function Start(exe As String, args As String) As Process
            Dim psi As New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
            ' LD_PRELOAD is removed here, as in App.StartDevices.
            psi.EnvironmentVariables.Remove("LD_PRELOAD")
            Return Process.Start(psi)
        End Function

        Shared Sub Move(name As String, streams As Boolean)
            App.Ui(Sub()
                       F.COMport.Close()
                       ' TextBox1 is cleared, so the check for a leading "Z" sees only frames from
                       ' the new port.
                       F.TextBox1.Text = ""
                       F.COMport.PortName = name
                       F.COMport.Open()
                   End Sub)
            ' Frames are expected to begin with "Z".
            If streams Then Assert.True(App.WaitFor(Function() F.TextBox1.Text.StartsWith("Z")), "no frames on " & name)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            App.Ui(Sub()
                       CC.Hide()
                       Cal.Hide()
                       ' Runs on the UI thread together with hiding the windows, so the program
                       ' never sees a half-copied array.
                       Array.Copy(keep, CType(App.Fld(F, "ContCal"), Byte()), keep.Length)
                   End Sub)
            Move("COM1", True)
            If dev IsNot Nothing Then dev.Kill()
            link.Kill()
            IO.File.Delete(port)
        End Sub
    End Class

    ' Reads the controller calibration (D) through the calibration window's button.
    Shared Sub ReadCC()
        App.Ui(Sub()
                   ' CalBut is pressed only when the window is hidden.
                   If Not Cal.Visible Then F.CalBut.PerformClick()
                   Cal.ButGetCC.PerformClick()
               End Sub)
        Assert.True(App.Ui(Function() CC.Visible))
    End Sub

    Shared Function ContCal() As Byte()
        ' Bytes 1 to 51, so index i here is byte i+1; for example, index 42 is the checksum byte
        ' 43.
        Return App.Ui(Function() CType(App.Fld(F, "ContCal"), Byte()).Skip(1).Take(51).ToArray())
    End Function

    <Fact>
    Public Sub ControllerCalibrationIsReadWrittenBurnedAndSetFromTorque()
        Dim eeprom = Path.Combine(App.Dir, "eeprom.bin")
        Using New SpareController(eeprom)
            ReadCC()
            Assert.Equal({" 20", " 1000", " 20", " 10500"}, Texts(Function() {CC.TextBox1.Text, CC.TextBox23.Text, CC.TextBox24.Text, CC.TextBox18.Text}))
            App.Ui(Sub()
                       CC.TextBox24.Text = "21"
                       CC.ButWrite.PerformClick()
                       CC.ButBurn.PerformClick()
                   End Sub)
            ' The eeprom file appears only after the burn.
            Assert.True(App.WaitFor(Function() IO.File.Exists(eeprom)))
            ReadCC()
            Assert.Equal(" 21", App.Ui(Function() CC.TextBox24.Text))
            ' The burned file holds the same 51 bytes that the program reads back.
            Assert.Equal(ContCal(), IO.File.ReadAllBytes(eeprom))

            ' Set Cal: the factor scales by the ratio of the target to the raw torque shown, not
            ' by its whole part.
            Assert.True(App.WaitFor(Function() App.Fld(F, "TorqueRaw") > 1))
            ' The raw torque is read in the same UI call as ButSetCal, so it is the value the
            ' button used. For example, raw 2.5 gives Int(10 / 2.5 × 1000) = 4000.
            Dim factor As Double = App.Ui(Function()
                                              CC.TBTargNm.Text = "10"
                                              Dim raw As Double = App.Fld(F, "TorqueRaw")
                                              CC.ButSetCal.PerformClick()
                                              Return Int(10 / raw * 1000)
                                          End Function)
            Assert.Equal(Str(factor), App.Ui(Function() CC.TextBox23.Text))
            Assert.True(App.WaitFor(Function() App.Fld(F, "TorqueRaw") > 5), "the controller did not take the new torque factor")
            App.Ui(Sub() CC.ButExit.PerformClick())
            Assert.False(App.Ui(Function() CC.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub ControllerCalibrationPacksLittleEndianFieldsTheFlagBitsAndTheChecksum()
        Using New SpareController(Path.Combine(App.Dir, "pack.bin"))
            ReadCC()
            App.Ui(Sub()
                       ' 1000 is hex 03E8, stored low byte first as 232, 3.
                       CC.TextBox3.Text = "1000"    ' bytes 26-27
                       ' 70000 is 65536 + 17 × 256 + 112, stored as 112, 17, 1, 0.
                       CC.TextBox19.Text = "70000"  ' bytes 30-33
                       ' 13 is binary 1101, and its low three bits, 101, make 5.
                       CC.TextBox17.Text = "13"     ' low three bits of byte 7: only 13's own low three bits, 5, are kept
                       CC.ButWrite.PerformClick()
                   End Sub)
            Dim sent = ContCal()
            ' Every byte but the checksum, at index 42, which is byte 43.
            Dim sum = sent.Where(Function(b, i) i <> 42).Sum(Function(b) CInt(b))
            ' The checksum is the sum's low 7 bits with the high bit set as a flag.
            Assert.Equal(128 + (sum And 127), CInt(sent(42)))
            ReadCC()
            Dim got = ContCal()
            Assert.Equal(sent, got)
            Assert.Equal({232, 3, 112, 17, 1, 0, 5}, {got(25), got(26), got(29), got(30), got(31), got(32), got(6)}.Select(Function(b) CInt(b)).ToArray())
            Assert.Equal({" 1000", " 70000", " 5"}, Texts(Function() {CC.TextBox3.Text, CC.TextBox19.Text, CC.TextBox17.Text}))
            App.Ui(Sub()
                       ' Writing 2, binary 010, clears bit 0 of the earlier 5. The result proves
                       ' the old flag bits do not linger in byte 7.
                       CC.TextBox17.Text = "2"
                       CC.ButWrite.PerformClick()
                   End Sub)
            ReadCC()
            Assert.Equal(2, CInt(ContCal()(6)))
            Assert.Equal(" 2", App.Ui(Function() CC.TextBox17.Text))
        End Using
    End Sub

    <Fact>
    Public Sub ControllerCalibrationReadRejectsABadChecksumAndAShortAnswer()
        ' The controller answers D with bytes 1-51 (sum without byte 43: 1283, low 7 bits 3) and a
        ' flagged checksum of 4; then with only 20 bytes.
        Dim d = Enumerable.Range(1, 51).Select(Function(i) CByte(If(i = 43, 128 + 4, i))).ToArray()
        ' One answer per D request, in order. Once the queue is empty, further requests get no
        ' reply.
        Dim answers As New Queue(Of Byte())({d, d.Take(20).ToArray()})
        Dim tcp As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, SpareController.Tcp)
        tcp.Start()
        Tasks.Task.Run(Sub()
                           Using c = tcp.AcceptTcpClient()
                               Dim s = c.GetStream(), b(0) As Byte
                               Do While s.Read(b, 0, 1) = 1
                                   ' Peek and Dequeue return the same array, so the whole answer
                                   ' is written and then dropped.
                                   If b(0) = AscW("D") And answers.Count > 0 Then s.Write(answers.Peek(), 0, answers.Dequeue().Length)
                               Loop
                           End Using
                       End Sub)
        Try
            Using New SpareController()
                App.Ui(Sub() F.CalBut.PerformClick())
                ' Posted because the checksum error shows a message box.
                App.Post(Sub() Cal.ButGetCC.PerformClick())
                Assert.Contains("Bad Read from Controller: Checksum:  3 Sent CS:  4", Said("OK"))
                App.Post(Sub() Cal.ButGetCC.PerformClick())
                ' The 20-byte answer gives a different error message.
                Assert.Contains("Not Fully Loaded", Said("OK"))
                ' Reception is enabled again after the failed read.
                Assert.True(App.WaitFor(Function() App.Fld(F, "serenab")))
                ' The program holds the 20 bytes received, then 31 zeros for bytes 21 to 51.
                Assert.Equal(Enumerable.Range(1, 20).Select(Function(i) CByte(i)).Concat(New Byte(30) {}).ToArray(), ContCal())
            End Using
        Finally
            ' Stopped in Finally, so the port is free for the next SpareController.
            tcp.Stop()
        End Try
    End Sub

    Shared Function Analog(i As Integer) As Single
        Return Global.DynoMonitor.DefineGlobals.analog(i)
    End Function

    ' Channel i's reading (factor 2, 3, 4, 5 for channels 1-4) in the units of factor ub and offset ob.
    Shared Function Live(i As Integer, ub As Double, ob As Double) As String
        ' The calibration factors for channels 1 to 4 are 2, 3, 4 and 5. For example, a reading of
        ' 10 on channel 1 with 4 and 1 typed in gives 10 / 2 × 4 + 1 = "21.00".
        Return (CDbl(Analog(i)) / (i + 1) * ub + ob).ToString("N2")
    End Function

    <Fact>
    Public Sub AnalogSetupShowsLiveValuesAndAppliesTheChannels()
        Dim a As Global.DynoMonitor.form2 = App.Fld(F, "form2")
        App.Ui(Sub() F.AnaBut.PerformClick())
        Try
            Assert.Equal({"Oil", "2", "Volts", "5"}, Texts(Function() {a.LB1.Text, a.UB1.Text, a.LB4.Text, a.UB4.Text}))
            ' Each live value is the channel's reading, rescaled by what is typed in the window.
            App.Ui(Sub()
                       a.UB1.Text = "4" : a.OB1.Text = "1"
                   End Sub)
            ' Channel 1 uses the typed factor and offset; the others use their calibration
            ' factors.
            Assert.True(App.WaitFor(Function() a.LAV1.Text = Live(1, 4, 1) And a.LAV2.Text = Live(2, 3, 0) And a.LAV3.Text = Live(3, 4, 0) And a.LAV4.Text = Live(4, 5, 0)))
            App.Ui(Sub()
                       a.UB1.Text = "0" : a.OB1.Text = "0" : a.LB1.Text = "Oil bar"
                       a.Amin1.Text = "100" : a.Amax1.Text = "10"
                       a.Amin2.Text = "7" : a.Amax2.Text = "7"
                       a.ButClose.PerformClick()
                   End Sub)
            Assert.False(App.Ui(Function() a.Visible))
            ' These asserts show that a typed factor of 0 is kept as 1, alarm limits typed in the
            ' wrong order are swapped, and equal limits get the upper one raised by 1.
            Assert.Equal({1.0, 10.0, 100.0, 7.0, 8.0}, Nums("anafact1", "anamin1", "anamax1", "anamin2", "anamax2"))
            Assert.Equal("Oil bar", App.Fld(F, "analabel")(1))
        Finally
            App.Ui(Sub()
                       If Not a.Visible Then F.AnaBut.PerformClick()
                       a.UB1.Text = "2" : a.OB1.Text = "0" : a.LB1.Text = "Oil"
                       ' The test calibration's values are put back, and AnaBut closes and applies
                       ' them.
                       a.Amin1.Text = "0" : a.Amax1.Text = "5000" : a.Amin2.Text = "0" : a.Amax2.Text = "5000"
                       F.AnaBut.PerformClick()
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub GaugeShowsTheQuantityChosenForIt()
        Dim g As Global.DynoMonitor.Fgage = App.Fld(F, "fgage")
        ' OnClick is protected, so it is called through reflection to fire the gauge's click
        ' handling as a user click would.
        App.Ui(Sub() App.Run(F.PBG4, "OnClick", EventArgs.Empty))
        Try
            ' Gauge 4 starts on selection 7, as Gage4 in the calibration file sets it.
            Assert.True(App.Ui(Function() g.Visible AndAlso g.RB7.Checked))
            App.Ui(Sub()
                       ' RB9 selects analog channel 1, labelled Oil; Button2 applies the choice
                       ' and hides the window.
                       g.RB9.Checked = True
                       g.Button2.PerformClick()
                   End Sub)
            Assert.False(App.Ui(Function() g.Visible))
            Assert.Equal("Oil", App.Ui(Function() F.LG4.Text))
            ' With a lower alarm of 0 and an upper alarm of 5000, a reading of 2500 sets the
            ' needle to 0.5.
            Assert.True(App.WaitFor(Function() F.TBG4.Text = Analog(1).ToString("n3")))
            ' Its needle stands on the analog chart's scale, between the lower and upper alarms.
            Assert.True(App.WaitFor(Function() Math.Abs(CType(App.Fld(F, "gf"), Single())(9) - Analog(1) / 5000) < 0.0001))
        Finally
            App.Ui(Sub()
                       If Not g.Visible Then App.Run(F.PBG4, "OnClick", EventArgs.Empty)
                       g.RB7.Checked = True
                       g.Button2.PerformClick()
                   End Sub)
        End Try
    End Sub

    Shared Function EDisp() As Global.DynoMonitor.FEDisp
        ' The visible electric display window, or Nothing when none is shown.
        Return Application.OpenForms.OfType(Of Global.DynoMonitor.FEDisp)().FirstOrDefault(Function(x) x.Visible)
    End Function

    <Fact>
    Public Sub ElectricDisplayShowsCurrentVoltagePowerAndEfficiency()
        App.Ui(Sub()
                   F.CalBut.PerformClick()
                   ' The window is opened, electric mode ticked with factor 0.5, and the window
                   ' closed so the values are applied.
                   Cal.CBE.Checked = True : Cal.TBEF.Text = "0.5"
                   F.CalBut.PerformClick()
               End Sub)
        Try
            Assert.True(App.WaitFor(Function() EDisp() IsNot Nothing))
            Assert.True(App.WaitFor(Function()
                                        Dim e = EDisp(), a1 = Analog(1), a2 = Analog(2)
                                        Dim p As Double = App.Fld(F, "power")
                                        ' Current comes from channel 1 and voltage from channel 2.
                                        ' Power is I × V × 0.5, and efficiency is the program's
                                        ' power over that, as a percentage truncated to two
                                        ' decimals. For example, 10 A and 8 V give 40, and a power
                                        ' of 30 shows "75.0".
                                        Return e.L1.Text = "Oil" And e.L2.Text = "Boost" And e.TBI.Text = a1.ToString("n2") And e.TBV.Text = a2.ToString("n2") _
                                            And e.TBP.Text = (a1 * a2 * 0.5).ToString("n0") And e.TBE.Text = (Int(10000 * (p / (a1 * a2 * 0.5))) / 100).ToString("n1")
                                    End Function))
        Finally
            App.Ui(Sub()
                       F.CalBut.PerformClick()
                       ' Puts back the test calibration's Efactor of .86.
                       Cal.CBE.Checked = False : Cal.TBEF.Text = "0.86"
                       F.CalBut.PerformClick()
                   End Sub)
        End Try
        Assert.True(App.WaitFor(Function() EDisp() Is Nothing))
    End Sub

    ' The text of the dialog the program shows next (its caption and message; kind: its type's name);
    ' then presses its button unless answer is False.
    Shared Function Said(button As String, Optional kind As String = Nothing, Optional answer As Boolean = True) As String
        Dim dlg As Form = Nothing
        Dim t As New Stopwatch : t.Start()
        Do While dlg Is Nothing And t.ElapsedMilliseconds < 15000
            Thread.Sleep(100)
            ' A dialog is any visible form from outside the program's assembly, optionally
            ' narrowed by its type's name.
            dlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().Assembly IsNot GetType(Global.DynoMonitor.DynoMonitor).Assembly AndAlso (kind Is Nothing OrElse x.GetType().Name = kind))
        Loop
        Assert.True(dlg IsNot Nothing, "no dialog came up")
        Return dlg.Invoke(Function()
                              ' The message is taken from the String fields declared on the
                              ' dialog's own type, then the caption is added.
                              Dim text = String.Join(" ", dlg.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.DeclaredOnly) _
                                  .Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) x.GetValue(dlg))) & " " & dlg.Text
                              ' The click is posted so that Invoke returns the text before the
                              ' button closes the dialog.
                              If answer Then dlg.BeginInvoke(New Action(Sub() Buttons(dlg).First(Function(b) b.Text.Replace("&", "") = button).PerformClick()))
                              Return text
                          End Function)
    End Function

    Shared Function Texts(f As Func(Of Object)) As String()
        ' The function's String() return type converts the Object that App.Ui gives back.
        Return App.Ui(f)
    End Function

    ' Numbers of the program's, by field name; a digit at the end indexes an array.
    Shared Function Nums(ParamArray names() As String) As Double()
        ' For example, "anamin2" reads element 2 of the anamin array, since subtracting 48 turns
        ' the digit character into its number. Only one trailing digit is read.
        Return names.Select(Function(n) If(Char.IsDigit(n.Last()), CDbl(App.Fld(F, n.Remove(n.Length - 1))(Asc(n.Last()) - 48)), CDbl(App.Fld(F, n)))).ToArray()
    End Function

    Shared Function Buttons(c As Control) As IEnumerable(Of Button)
        ' Walks nested containers, so buttons inside panels are found too.
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) If(TypeOf k Is Button, {CType(k, Button)}, Buttons(k)))
    End Function
End Class
