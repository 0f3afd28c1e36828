''' <summary>
''' The main window's jobs: live readings, the log, data points, controller commands, the simulator,
''' Exit and resizing, then the rules under them (frame checks, averaging, SAE band, alarms, clamps).
''' Tests that feed frames of their own first stop the controller's stream ("v") and resume it after.
''' </summary>
<Collection("app")>
Public Class MainTests

    ' Runs Display on one frame, as Receiver does for a line from the controller.
    Private Shared Sub Feed(frame As String)
        ' Display reads its frame from the RXtxt field rather than taking an argument, so the
        ' field is set and Display is run together in one call on the UI thread. This keeps a live
        ' frame from the receive path from landing in between.
        App.Ui(Sub()
                   App.SetFld(App.Form, "RXtxt", frame)
                   App.Run(App.Form, "Display")
               End Sub)
    End Sub

    ''' <summary>
    ''' Builds a minimal controller line: speed appears as both RPM fields, torque goes third, load
    ''' is 0, mode is CM, and a1 lands at index 8 after the Z. For example, Frame(1000, 10, 0) gives
    ''' "Z1000 1000 10 0 CM 0 0 0 0 0 0 0". The invariant culture keeps torque's decimal point a dot
    ''' on any locale.
    ''' </summary>
    Private Shared Function Frame(speed As Integer, torque As Double, Optional a1 As Integer = 0) As String
        Return String.Format(Globalization.CultureInfo.InvariantCulture, "Z{0} {0} {1} 0 CM 0 0 0 {2} 0 0 0", speed, torque, a1)
    End Function

    Private Shared Sub StopFrames()
        ' Sending "v" makes the controller stop streaming. The sleep lets frames already in flight
        ' arrive and be displayed before the test feeds its own.
        App.Ui(Sub() App.Run(App.Form, "COMout", "v"))
        Thread.Sleep(800)
    End Sub

    Private Shared Sub ResumeFrames()
        App.Ui(Sub()
                   ' TextBox1 is cleared first; otherwise the wait below would pass at once on the
                   ' last frame still shown from before the stop.
                   App.Form.TextBox1.Text = ""
                   App.Form.Button2.PerformClick()
               End Sub)
        Assert.True(App.WaitFor(Function() App.Form.TextBox1.Text.StartsWith("Z"), 10), "the controller did not resume")
    End Sub

    Private Shared Function Thr() As Single
        ' The global throttle is held at ten times the percent, so 10 % reads back as 100.
        Return Global.DynoMonitor.DefineGlobals.throttle
    End Function

    Private Shared Function Num(text As String) As Double
        Return Double.Parse(text, Globalization.NumberStyles.Any)
    End Function

    ''' <summary>The time of the newest point of the speed trace.</summary>
    Private Shared Function LastX(f As Global.DynoMonitor.DynoMonitor) As Double
        ' X is read through App.Fld on the chart point itself rather than through a typed
        ' property.
        Return App.Fld(f.Chart2.Series(2).Points.Last(), "X")
    End Function

    Private Shared Function Arr(name As String) As Double()
        Return App.Fld(App.Form, name)
    End Function

    ' Answers the dialog a press opened and waits until the press is done.
    Private Shared Sub Reply(press As Action, text As String, Optional button As String = Nothing)
        ' The press is posted rather than run with App.Ui because the dialog it opens is modal and
        ' would block the UI call. App.Answer fills that dialog, and the async handle shows when
        ' the click handler has returned, waiting up to 20000 ms.
        Dim done = App.Post(press)
        App.Answer(text, button)
        Assert.True(done.AsyncWaitHandle.WaitOne(20000), "the press did not end")
    End Sub

    ' Presses a button, then waits until the controller's frames show mode and setpoint.
    Private Shared Sub Command(press As Action, mode As String, setpoint As String)
        App.Ui(press)
        ' This wait passes only once both the mode and the setpoint the controller echoes back
        ' match. On failure, the message shows what the two boxes held instead.
        Assert.True(App.WaitFor(Function() App.Form.TextBox7.Text = mode And App.Form.TextBox8.Text = setpoint, 10),
                    "expected " & mode & " " & setpoint & ", shown " & App.Ui(Function() App.Form.TextBox7.Text & " " & App.Form.TextBox8.Text))
    End Sub

    Private Shared Sub SetPoint(mode As RadioButton, value As String, shown As String, setpoint As String)
        Command(Sub()
                    ' Picking the radio button sets the mode. ButSP then sends RemCmd as that
                    ' mode's setpoint.
                    mode.Checked = True : App.Form.RemCmd.Text = value : App.Form.ButSP.PerformClick()
                End Sub, shown, setpoint)
    End Sub

    Private Shared Sub BackToManualZero()
        App.Ui(Sub()
                   Dim f = App.Form
                   ' CB4 is the manual-load mode (shown as CM): a setpoint of 0 there and a
                   ' throttle of 0 bring the controller back to rest. Afterwards, all four mode
                   ' buttons are cleared.
                   f.CB4.Checked = True : f.RemCmd.Text = "0" : f.ButSP.PerformClick()
                   f.TTLCmd.Text = "0" : f.ButTtlSend.PerformClick()
                   f.CB1.Checked = False : f.CB2.Checked = False : f.CB3.Checked = False : f.CB4.Checked = False
               End Sub)
        ' The result is not asserted, so a slow controller makes the cleanup wait but never fails
        ' the test.
        App.WaitFor(Function() App.Form.TextBox8.Text = "0" And Thr() = 0, 10)
    End Sub

    <Fact>
    Public Sub LiveFramesReachReadoutsGaugesAndCharts()
        Dim f = App.Form
        Dim t0 As Double = App.Ui(Function() LastX(f))
        ' A new chart point at least one time unit after t0 shows that live frames are flowing
        ' before the readouts are compared.
        Assert.True(App.WaitFor(Function() LastX(f) >= t0 + 1, 10), "no frames reach the charts")
        ' All readouts are captured in one UI call so that they come from the same frame. Reading
        ' them one by one could mix two frames.
        Dim s() As String = App.Ui(Function() New String() {f.TextBox1.Text, f.TBG1.Text, f.TextBox4.Text, f.TextBox7.Text, f.TextBox8.Text,
            f.TBG3.Text, f.TBG2.Text, f.TextBox9.Text, f.Label11.Text, f.TBana1.Text, f.Lana1.Text,
            App.Fld(f.Chart2.Series(2).Points.Last(), "Y").ToString(), App.Fld(f.Chart4.Series(0).Points.Last(), "X").ToString()})
        ' The leading Z is dropped and the rest is split on single spaces, so z(0) is RPM1, z(3)
        ' load, z(4) mode, z(5) setpoint, z(7) the alarm flag and z(8) analog 1.
        Dim z() As String = s(0).Trim().Substring(1).Split(" "c)
        Assert.Equal(z(0), s(1))                                 ' RPM1 gauge
        Assert.Equal(Val(z(1)), Num(s(2)))                        ' engine rpm
        Assert.Equal(z(4), s(3))                                  ' mode, e.g. CM
        Assert.Equal(z(5), s(4))                                  ' setpoint
        ' The load field is in tenths, so a raw 250 reads as 25 on the gauge.
        Assert.Equal(Val(z(3)) / 10, Num(s(5)))                   ' load gauge
        ' The power readout must equal RPM1 × torque × 2π/60 within ±2. For example, 3000 rpm at
        ' 100 Nm gives 31415.9.
        Assert.InRange(Num(s(7)), Val(z(0)) * Num(s(6)) * 2 * Math.PI / 60 - 2, Val(z(0)) * Num(s(6)) * 2 * Math.PI / 60 + 2)
        Assert.Equal(If(z(7) = "1", "ALARM!", " OK "), s(8))
        ' Analog counts are scaled by 5/1023 volts and then by channel 1's factor of 2. So 1023
        ' counts read "10.000".
        Assert.Equal((Val(z(8)) * 5 / 1023 * 2).ToString("n3"), s(9)) ' analog 1: counts to volts, factor 2
        Assert.Equal("1: Oil", s(10))
        ' The speed trace is plotted as a percentage of an 8000 rpm axis, so 2000 rpm sits at 25.
        Assert.Equal(Val(z(0)) * 100 / 8000, CDbl(s(11)), 6)      ' speed trace, % of the RPM axis
        Assert.Equal(Val(z(0)), CDbl(s(12)))                      ' torque curve against speed
    End Sub

    <Fact>
    Public Sub HistoryChartsScrollPast600PointsWithAnAnalogChannelUnused()
        Dim f = App.Form, fact = Arr("anafact"), was = fact(2)
        ' The run time must pass 31 before the history charts have filled and started to scroll.
        Assert.True(App.WaitFor(Function() App.Fld(f, "time") > 31, 40), "the charts do not scroll yet")
        Try
            ' Channel 2 unused: its trace is empty while the others are full.
            Dim t0 As Double = App.Ui(Function()
                                          ' A factor of 0 marks channel 2 as unused. Clearing
                                          ' Chart3's series 1 lets the check below see whether
                                          ' anything is still plotted into it.
                                          fact(2) = 0
                                          f.Chart3.Series(1).Points.Clear()
                                          For k = 0 To 3
                                              ' Padding each speed-chart series to 700 points with
                                              ' blank points at the front pushes the charts past
                                              ' the 600-point scroll limit.
                                              Do While f.Chart2.Series(k).Points.Count < 700
                                                  f.Chart2.Series(k).Points.Insert(0, New Global.System.Windows.Forms.DataVisualization.Charting.DataPoint())
                                              Loop
                                          Next
                                          Return LastX(f)
                                      End Function)
            ' The newest X must keep advancing after the padding. This shows that the scrolling
            ' code coped with more than 600 points and did not stop the chart updates.
            Assert.True(App.WaitFor(Function() LastX(f) >= t0 + 1, 5), "the charts stopped")
            Assert.Equal(0, App.Ui(Function() f.Chart3.Series(1).Points.Count))
        Finally
            App.Ui(Sub()
                       fact(2) = was
                       For k = 0 To 3
                           ' Trimming back to 601 points undoes the padding so that later tests
                           ' see the charts at their normal length.
                           Do While f.Chart2.Series(k).Points.Count > 601
                               f.Chart2.Series(k).Points.RemoveAt(0)
                           Loop
                       Next
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub LogWritesRowsEveryIntervalWithTheAnnotation()
        Dim f = App.Form
        Dim log As String = App.Fld(f, "SaveFile")
        Try
            ' The interval dialog accepts "3", and the box then shows it with a leading space.
            Reply(Sub() f.LogIntBox.PerformClick(), "3")
            Assert.Equal(" 3", App.Ui(Function() f.LogIntBox.Text))
            Reply(Sub() f.ButAnnotate.PerformClick(), "mark one")
            Dim rows As List(Of String) = Nothing
            Assert.True(App.WaitFor(Function()
                                        rows = App.ReadShared(log).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).ToList()
                                        ' The file is re-read on every poll until at least 8 rows
                                        ' exist from the annotated row onward. This gives a run of
                                        ' rows written after the annotation for the timing check.
                                        Return rows.SkipWhile(Function(r) Not r.Contains("mark one")).Count() >= 8
                                    End Function, 30), "rows or annotation missing")
            ' The note must appear in exactly one row, not repeat on each later row.
            Assert.Single(rows.Where(Function(r) r.Contains("mark one")))
            Assert.EndsWith(",""mark one""", rows.First(Function(r) r.Contains("mark one")))
            ' The first column of each row is the time. Seven rows give six intervals.
            Dim t = rows.Skip(rows.Count - 7).Select(Function(r) Double.Parse(r.Split(","c)(0), Globalization.CultureInfo.InvariantCulture)).ToList()
            Dim frame As Double = App.Fld(f, "timeav")
            ' The average interval divided by one frame time should be near 3. The 2.4–3.6 band
            ' absorbs frame jitter.
            Assert.InRange((t.Last() - t.First()) / 6 / frame, 2.4, 3.6)   ' one row per 3 frames
        Finally
            ' Setting the interval back to 1 leaves logging as other tests expect it.
            Reply(Sub() f.LogIntBox.PerformClick(), "1")
        End Try
    End Sub

    <Fact>
    Public Sub SaveWritesTheHeaderThenOneDataPointPerPress()
        Dim f = App.Form
        Dim dat = Path.Combine(App.Dir, "Point.DAT")
        ' With savedat false, the first press asks for a file name, so Reply can answer with the
        ' path.
        App.Ui(Sub() App.SetFld(f, "savedat", False))
        ' This waits for the averaged speed to settle before saving. Its result is not asserted.
        App.WaitFor(Function() App.Fld(f, "HAspeed1") > 600, 20)            ' the averages have settled
        Try
            Reply(Sub() f.ButSav.PerformClick(), dat)
            ' After the first press, the file holds a version header, a column header and one
            ' point: three lines.
            Assert.True(App.WaitFor(Function() File.Exists(dat) AndAlso File.ReadAllLines(dat).Length = 3, 10), "no data file")
            Dim t0 As Double = App.Fld(f, "time")
            ' The run time must advance so that the second point has a later time than the first.
            App.WaitFor(Function() App.Fld(f, "time") > t0)
            ' Once a file is chosen, later presses open no dialog, so a plain App.Ui call is
            ' enough.
            App.Ui(Sub() f.ButSav.PerformClick())
            Dim l = File.ReadAllLines(dat)
            Assert.Equal(4, l.Length)
            Assert.Contains("Dyno Controller Log Version: T1", l(0))
            Assert.StartsWith("""Time (s)"",""RPM1"",""RPM2"",""Torque Raw (Nm)"",""Total Torque (Nm)"",""Power (W)"",""Load"",""Throttle"",""1:Oil""", l(1))
            For Each r In {l(2), l(3)}
                Dim c = r.Split(","c)
                Assert.Equal(15, c.Length)
                Assert.InRange(Val(c(1)), 500, 1000)                ' averaged RPM1 at idle
            Next
            ' Val reads only the leading number, which is the time column, so this checks that the
            ' second point was taken later than the first.
            Assert.True(Val(l(3)) > Val(l(2)))
        Finally
            App.Ui(Sub() App.SetFld(f, "savedat", False))
        End Try
    End Sub

    <Fact>
    Public Sub SetPointInEachModeReachesTheController()
        Dim f = App.Form
        Try
            ' In manual-load mode, the controller holds the load in tenths of a percent: 20 % is
            ' sent and echoed as 200.
            SetPoint(f.CB4, "20", "CM", "200")                    ' load % x 10
            SetPoint(f.CB2, "5", "CT", "5")
            SetPoint(f.CB1, "12", "CR", "12")
            SetPoint(f.CB3, "1500", "CS", "1500")
            ' In speed mode, the up and down buttons each move the setpoint by 100 rpm: 1500
            ' becomes 1600 and then returns to 1500.
            Command(Sub() f.BUTUpSp.PerformClick(), "CS", "1600")
            Command(Sub() f.BUTDnSP.PerformClick(), "CS", "1500")
            Assert.Equal("rpm", App.Ui(Function() f.CmdUnit.Text))
        Finally
            BackToManualZero()
        End Try
    End Sub

    <Fact>
    Public Sub ThrottleTareStopResetAndResumeReachTheController()
        Dim f = App.Form
        Dim raw = Function() CDbl(App.Fld(f, "TorqueRaw"))
        Try
            App.Ui(Sub()
                       f.TTLCmd.Text = "10" : f.ButTtlSend.PerformClick()
                   End Sub)
            ' The throttle steps go 10 % to 11 % and back, reported as 100, 110 and 100, since the
            ' global is in tenths.
            Assert.True(App.WaitFor(Function() Thr() = 100, 10), "throttle 10 % not reported")
            App.Ui(Sub() f.ButTTLUp.PerformClick())
            Assert.True(App.WaitFor(Function() Thr() = 110, 10), "throttle up not reported")
            App.Ui(Sub() f.ButTTLDn.PerformClick())
            Assert.True(App.WaitFor(Function() Thr() = 100, 10), "throttle down not reported")

            App.Ui(Sub() f.EStop.PerformClick())
            ' An E-stop shows the alarm text on a red label and drops the throttle to 0.
            Assert.True(App.WaitFor(Function() f.Label11.Text = "ALARM!" And f.Label11.BackColor = Color.Red And Thr() = 0, 10), "E-stop not shown")
            App.Ui(Sub() f.AlarmReset.PerformClick())
            Assert.True(App.WaitFor(Function() f.Label11.Text = " OK " And f.Label11.BackColor = Color.Green, 10), "alarm not reset")

            ' Tare with 10 % load on zeroes the reading; after the load comes off, a tare zeroes it again.
            SetPoint(f.CB4, "10", "CM", "100")
            ' Under a 10 % load, the raw torque must exceed 5 before a tare makes sense.
            Assert.True(App.WaitFor(Function() raw() > 5, 10), "no load torque")
            ' The two-second pause lets the reading settle so that the tare captures a steady
            ' offset.
            Thread.Sleep(2000)
            App.Ui(Sub() f.BuTare.PerformClick())
            Assert.True(App.WaitFor(Function() Math.Abs(raw()) < 1, 10), "tare under load")
            App.Ui(Sub()
                       f.RemCmd.Text = "0" : f.ButSP.PerformClick()
                   End Sub)
            ' After the tare, the load offset is subtracted, so removing the load drives the
            ' reading below −5 until it is tared again.
            Assert.True(App.WaitFor(Function() raw() < -5, 10), "load off not seen")
            Thread.Sleep(2000)
            App.Ui(Sub() f.BuTare.PerformClick())
            Assert.True(App.WaitFor(Function() Math.Abs(raw()) < 1, 10), "tare without load")

            ' Frames stop on "v"; Resume (Button2) starts them again.
            StopFrames()
            Dim n As Double = App.Ui(Function() LastX(f))
            Thread.Sleep(1000)
            ' With the stream stopped, no new chart point may appear for a whole second.
            Assert.Equal(n, App.Ui(Function() LastX(f)))
        Finally
            ResumeFrames()
            ' Both cleanups run even after a failed assertion: frames resume first, so that the
            ' manual zero can be echoed back.
            BackToManualZero()
        End Try
    End Sub

    <Fact>
    Public Sub SimMovesReadingsWithoutTheControllerAndUntickingRestores()
        Dim f = App.Form
        ' Controller frames are stopped first so that only simulated frames drive the readouts.
        StopFrames()
        Thread.Sleep(1000)
        Try
            App.Ui(Sub() f.CBForce.Checked = True)
            ' The simulator reports its own mode, SM, in the mode box.
            Assert.True(App.WaitFor(Function() f.TextBox7.Text = "SM", 5), "no simulated frames")
            Dim seen As New HashSet(Of String)
            ' The speed is sampled 12 times, 250 ms apart. Three or more distinct values show that
            ' it moves.
            For i = 1 To 12
                seen.Add(App.Ui(Function() f.TBG1.Text))
                Thread.Sleep(250)
            Next
            Assert.True(seen.Count >= 3, "speed does not move")
            Assert.InRange(Val(seen.Last()), 500, 7600)
            Assert.Equal("Simulation", App.Ui(Function() f.batlines.Text))
            App.Ui(Sub() f.CBForce.Checked = False)
            ' Unticking restores the controller version, the connection label and inert at 2.0
            ' without waiting for a controller frame.
            Assert.Equal("T1", App.Ui(Function() f.VerBox.Text))
            Assert.Equal("Direct", App.Ui(Function() f.batlines.Text))
            Assert.Equal(2.0, App.Fld(f, "inert"))
            ResumeFrames()
            Assert.True(App.WaitFor(Function() f.TextBox7.Text = "CM", 5), "controller frames not back")
        Finally
            ' What the simulator set and unticking leaves: analog and friction calibration, chart scale, fuel.
            App.Ui(Sub()
                       f.CBForce.Checked = False
                       ' loadcals reloads the calibration, and the chart maxima go back to tgrafX
                       ' and tgrafY. These undo what the simulator changed.
                       App.Run(f, "loadcals")
                       f.TBRpmMax.Text = App.Fld(f, "tgrafX") : f.TBTorqMax.Text = App.Fld(f, "tgrafY")
                       App.SetFld(f, "FSon", False)
                   End Sub)
            ' Frames are resumed again only if the mode box does not already show a controller
            ' mode, which begins with C.
            If App.Ui(Function() Not f.TextBox7.Text.StartsWith("C")) Then ResumeFrames()
        End Try
    End Sub

    ' A window of the program started by the test, by its name: Mono gives every control an X window
    ' named by its text. Windows that were there before it started are the tests' own.
    Private Shared Function Window(name As String, before As String()) As String
        Dim w As String = Nothing
        SpinWait.SpinUntil(Function()
                               ' The name is anchored at both ends for an exact match. Windows in
                               ' before are removed so that only the started program's windows are
                               ' found. Polling every 300 ms, the search gives up after 60000 ms.
                               w = App.Sh("xdotool", "search --name ""^" & name & "$""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Except(before).FirstOrDefault()
                               If w Is Nothing Then Thread.Sleep(300)
                               Return w IsNot Nothing
                           End Function, 60000)
        Assert.True(w IsNot Nothing, "no window " & name)
        Return w
    End Function

    ' In a program of its own, since Exit ends it: a new log, then Exit.
    <Fact>
    Public Sub NewLogThenExitSavesTheCalibrationClosesTheLogsAndEnds()
        ' This test has a directory of its own so that its calibration and log files do not touch
        ' those of the shared program.
        Dim d = Path.Combine(App.Dir, "exit")
        Directory.CreateDirectory(d)
        Dim cal = Path.Combine(d, "DynoCal.CSV"), log = Path.Combine(d, "DynoLOG.CSV"), log2 = Path.Combine(d, "NewLog.CSV")
        File.WriteAllLines(cal, App.CalLines())
        ' The simulated devices are started on a port offset from the shared one so that both
        ' programs can run side by side.
        Dim devs = App.StartDevices(d, "controller 1", App.OnlinePort + 10006)
        Dim prog As Process = Nothing
        ' A finished log ends with CRLF, starts with the version header, has rows beyond the
        ' headers, and its last row has all 18 fields. A log cut off mid-row fails at least one of
        ' these checks.
        Dim complete = Sub(file As String)
                           Dim text = IO.File.ReadAllText(file)
                           Assert.EndsWith(vbCrLf, text)
                           Dim rows = text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                           Assert.Contains("Dyno Controller Log Version: T1", rows(0))
                           Assert.True(rows.Length > 3, "no rows in " & file)
                           Assert.Equal(18, rows.Last().Split(","c).Length)
                       End Sub
        Try
            Assert.True(SpinWait.SpinUntil(Function() File.Exists(Path.Combine(d, "COM1")), 30000), "no controller")
            ' All windows that exist now are recorded so that Window can tell the new program's
            ' windows apart from them.
            Dim before = App.Sh("xdotool", "search --name .").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim ps As New ProcessStartInfo("mono", """" & Path.Combine(App.Root, "src/bin/Debug/net48/DynoMonitor.exe") & """ """ & cal & """") With {.UseShellExecute = False, .WorkingDirectory = d}
            ' MONO_IOMAP=all makes Mono map path case and separators.
            ps.EnvironmentVariables("MONO_IOMAP") = "all"
            ps.EnvironmentVariables("LD_PRELOAD") = App.Root & "/stubs/bin/modemlines.so"
            prog = Process.Start(ps)
            ' Moved away from the tests' own window, so that clicks reach this one.
            App.Sh("xdotool", "windowmove " & Window("DynoMon-5", before) & " 500 290")
            ' The program must have written more than six lines before the clicks begin.
            Assert.True(SpinWait.SpinUntil(Function() File.Exists(log) AndAlso App.ReadShared(log).Split(vbLf).Length > 6, 30000), "nothing logged")
            ' TARE and Anotate take a click where they show, over the history chart: the tare zeroes the
            ' idle torque (the stand-in's load cell reads about 1.7 Nm), the note lands in the log.
            Dim torque = Function()
                             ' The second-to-last row is read because the last may still be half
                             ' written. Column 3 is the raw torque.
                             Dim rows = App.ReadShared(log).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                             Return Val(rows(rows.Length - 2).Split(","c)(3))
                         End Function
            Assert.True(torque() > 1, "no torque before the tare")
            App.Sh("xdotool", "mousemove --window " & Window("TARE", before) & " 10 10 click 1")
            ' After the tare, the logged torque must fall below 0.5 in magnitude.
            Assert.True(SpinWait.SpinUntil(Function() Math.Abs(torque()) < 0.5, 30000), "TARE did not take the click")
            App.Sh("xdotool", "mousemove --window " & Window("Anotate", before) & " 10 10 click 1")
            ' The annotation dialog must be open before typing. The pause lets its text box take
            ' focus.
            Window("Enter Annotation: ", before)
            Thread.Sleep(500)
            App.Sh("xdotool", "type ""clicked note""")
            App.Sh("xdotool", "key Return")
            Assert.True(SpinWait.SpinUntil(Function() App.ReadShared(log).Contains("clicked note"), 30000), "Anotate did not take the click")
            App.Sh("xdotool", "mousemove --window " & Window("Log File", before) & " 10 10 click 1")
            Window("Log File to SAVE to", before)
            Thread.Sleep(500)
            ' ctrl+a selects the proposed name so that the typed path replaces it.
            App.Sh("xdotool", "key ctrl+a type """ & log2 & """")
            App.Sh("xdotool", "key Return")
            Assert.True(SpinWait.SpinUntil(Function() File.Exists(log2) AndAlso App.ReadShared(log2).Split(vbLf).Length > 6, 30000), "nothing in the new log")
            ' The first log is checked before Exit: starting the new log must already have closed
            ' it completely.
            complete(log)
            App.Sh("xdotool", "mousemove --window " & Window("Exit", before) & " 10 10 click 1")
            Assert.True(prog.WaitForExit(30000), "the program did not end")
            complete(log2)
            ' On exit, the calibration loaded at start must be kept line for line as
            ' DynoCalBAK.CSV.
            Assert.Equal(App.CalLines(), File.ReadAllLines(Path.Combine(d, "DynoCalBAK.CSV")))
            Dim c = File.ReadAllLines(cal)
            Assert.Equal("BelviTec Dynamometer Calibration File, DC5", c(0))
            ' The first line is skipped and the spacing after commas is dropped. ",  " is replaced
            ' before ", ", since doing it the other way round would leave one space behind.
            Dim same = Function(l As IEnumerable(Of String)) String.Join(vbLf, l.Skip(1)).Replace(",  ", ",").Replace(", ", ",")
            Assert.Equal(same(App.CalLines()), same(c))             ' every value as it was loaded
        Finally
            ' The program is killed only if Exit failed to end it. The devices are always stopped.
            If prog IsNot Nothing AndAlso Not prog.HasExited Then prog.Kill()
            App.Sh("kill", devs.Id.ToString())
            devs.WaitForExit(10000)
        End Try
    End Sub

    <Fact>
    Public Sub ResizeScalesTheControlsWithTheForm()
        Dim f = App.Form
        Dim size0 As Size = App.Ui(Function() f.ClientSize)
        Dim b0 As Rectangle = App.Ui(Function() f.ButEx.Bounds)
        Dim font0 As Single = App.Ui(Function() f.Label1.Font.Size)
        Try
            ' The width grows by 5/4 and the height by 6/5, with integer division keeping whole
            ' pixels.
            App.Ui(Sub() f.ClientSize = New Size(size0.Width * 5 \ 4, size0.Height * 6 \ 5))
            Dim b As Rectangle = App.Ui(Function() f.ButEx.Bounds)
            ' Each edge of the Exit button must scale by the same factor as its axis, within 2
            ' pixels of rounding.
            Assert.InRange(b.X, b0.X * 1.25 - 2, b0.X * 1.25 + 2)
            Assert.InRange(b.Y, b0.Y * 1.2 - 2, b0.Y * 1.2 + 2)
            Assert.InRange(b.Width, b0.Width * 1.25 - 2, b0.Width * 1.25 + 2)
            Assert.InRange(b.Height, b0.Height * 1.2 - 2, b0.Height * 1.2 + 2)
            ' Fonts follow the height factor of 1.2.
            Assert.Equal(font0 * 1.2, App.Ui(Function() f.Label1.Font.Size), 1)
        Finally
            App.Ui(Sub() f.ClientSize = size0)
        End Try
        Dim back As Rectangle = App.Ui(Function() f.ButEx.Bounds)
        ' Shrinking back must return the button to within a pixel of where it was, so rounding
        ' does not drift over repeated resizes.
        Assert.InRange(back.X, b0.X - 1, b0.X + 1)
        Assert.InRange(back.Y, b0.Y - 1, b0.Y + 1)
        Assert.Equal(font0, App.Ui(Function() f.Label1.Font.Size), 1)
    End Sub

    <Fact>
    Public Sub FramesCountOnlyWhenTheyStartWithZAreLongerThan30AndClean()
        Dim f = App.Form
        Dim ok = "Z1500 1500 5 0 CM 0 0 0 0 0 0 0"
        ' This length matters: removing one character leaves 30, which must be rejected.
        Assert.Equal(31, ok.Length)
        StopFrames()
        Try
            ' A valid frame first sets the RPM1 gauge to 1234, so that any rejected frame can be
            ' seen to leave it there.
            Feed(Frame(1234, 5))
            Assert.Equal("1234", App.Ui(Function() f.TBG1.Text))
            ' The rejected cases are a wrong first letter, a 30-character frame, two frames with a
            ' stray trailing character, and a mode with a non-alphanumeric character.
            For Each bad In {"Y" & ok.Substring(1), ok.Remove(1, 1), ok & "!", ok.Replace("CM", "C<"), ok & "?"}
                Feed(bad)
                Assert.Equal("Invalid Serial Input", App.Ui(Function() f.TextBox1.Text))
                Assert.Equal("1234", App.Ui(Function() f.TBG1.Text))
            Next
            Feed(ok)
            ' A valid frame clears the error text and shows the frame itself.
            Assert.Equal(ok, App.Ui(Function() f.TextBox1.Text))
            Assert.Equal("1500", App.Ui(Function() f.TBG1.Text))
        Finally
            ResumeFrames()
        End Try
    End Sub

    <Fact>
    Public Sub AveragingFactorsSmoothSpeedTorqueAndAnalogs()
        Dim f = App.Form
        ' All four factors are saved so that the finally block can restore them exactly.
        Dim keep As Object() = App.Ui(Function() New Object() {App.Fld(f, "torqueAF"), App.Fld(f, "speedaf"), App.Fld(f, "inert"), Arr("anafilt")(1)})
        StopFrames()
        Try
            App.Ui(Sub()
                       ' With every factor at 0, each primer frame replaces the values outright,
                       ' so the averages start from 1000 rpm, 10 Nm and 0 V.
                       App.SetFld(f, "torqueAF", 0) : App.SetFld(f, "speedaf", 0) : App.SetFld(f, "inert", 0)
                       Arr("anafilt")(1) = 0
                   End Sub)
            Feed(Frame(1000, 10, 0))
            Feed(Frame(1000, 10, 0))
            ' Each factor is the share the old value keeps.
            App.Ui(Sub()
                       App.SetFld(f, "speedaf", 0.75) : App.SetFld(f, "torqueAF", 0.25)
                       Arr("anafilt")(1) = 0.8
                   End Sub)
            ' Worked through: speed is 0.75×1000 + 0.25×2000 = 1250. Torque is 0.25×10 + 0.75×30 =
            ' 25. Analog 1 is 0.8×0 + 0.2×10 V = 2 V.
            Feed(Frame(2000, 30, 1023))
            Assert.Equal("1250", App.Ui(Function() f.TBG1.Text))           ' 1000 to 2000 rpm
            Assert.Equal(30.0, CDbl(App.Fld(f, "TorqueRaw")), 3)            ' raw torque is not averaged
            Assert.Equal("25.00", App.Ui(Function() f.TBG2.Text))         ' 10 to 30 Nm
            Assert.Equal("2.000", App.Ui(Function() f.TBana1.Text))       ' 0 to 10 V
            ' Power is taken from the averaged values: 1250 × 25 × 2π/60 = 3272.5, shown as 3272.
            Assert.Equal("3272", App.Ui(Function() f.TextBox9.Text))      ' 1250 rpm at 25 Nm
        Finally
            App.Ui(Sub()
                       App.SetFld(f, "torqueAF", keep(0)) : App.SetFld(f, "speedaf", keep(1)) : App.SetFld(f, "inert", keep(2))
                       Arr("anafilt")(1) = keep(3)
                   End Sub)
            ResumeFrames()
        End Try
    End Sub

    <Fact>
    Public Sub SaeCorrectionAppliesOnlyInsideItsBand()
        Dim f = App.Form
        Dim keep As Object() = App.Ui(Function() New Object() {App.Fld(f, "saepress"), App.Fld(f, "saetemp"), App.Fld(f, "inert")})
        ' Sets the SAE pressure, temperature and tick box, feeds a 3000 rpm, 100 Nm frame, and
        ' returns the power and correction text joined by "|".
        Dim at = Function(p As Double, t As Double, box As Boolean) As String
                     App.Ui(Sub()
                                App.SetFld(f, "saepress", p) : App.SetFld(f, "saetemp", t) : f.SAEBox.Checked = box
                            End Sub)
                     Feed(Frame(3000, 100))
                     Return App.Ui(Function() f.TextBox9.Text & "|" & f.SCF.Text)
                 End Function
        StopFrames()
        Try
            ' Inert is zeroed so that power is speed × torque alone: 3000 × 100 × 2π/60 = 31415.9,
            ' shown as 31415.
            App.Ui(Sub() App.SetFld(f, "inert", 0))
            Feed(Frame(3000, 100))
            ' Inside the band, the power is corrected and the percent shown. Here 32492 is about
            ' 3.4 % above 31415.9.
            Assert.Equal("32492| 103%", at(97, 30, True))    ' 31416 W x 1.034
            Assert.Equal("28715| 91%", at(105, 15, True))    ' band edges count
            ' Pressure 94.9 or temperature 35.5 falls outside the band. The power is then left
            ' alone, and "100*" marks that no correction applied.
            Assert.Equal("31415| 100*", at(94.9, 25, True))
            Assert.Equal("31415| 100*", at(100, 35.5, True))
            ' With the box unticked, no correction is made and the correction text is empty.
            Assert.Equal("31415|", at(97, 30, False))
        Finally
            App.Ui(Sub()
                       App.SetFld(f, "saepress", keep(0)) : App.SetFld(f, "saetemp", keep(1)) : App.SetFld(f, "inert", keep(2))
                       f.SAEBox.Checked = False
                   End Sub)
            ResumeFrames()
        End Try
    End Sub

    <Fact>
    Public Sub SaeFieldsFollowAnalog4InTheFrame()
        Dim f = App.Form
        Dim names = {"saeauto", "saepress", "saetemp", "saerh", "SchT", "SchP", "SchR"}
        Dim keep As Object() = App.Ui(Function() names.Select(Function(n) App.Fld(f, n)).ToArray())
        StopFrames()
        Try
            ' No analog channel stands in for the SAE readings (AutoTemp and the like are A1 to A3).
            App.Ui(Sub()
                       App.SetFld(f, "saeauto", True)
                       ' Empty channel names mean that no analog channel supplies the SAE
                       ' readings, so they must come from the frame itself.
                       App.SetFld(f, "SchT", "") : App.SetFld(f, "SchP", "") : App.SetFld(f, "SchR", "")
                   End Sub)
            ' This frame carries analog 4 at index 11, followed by three further fields that feed
            ' the SAE pressure, temperature and humidity.
            Feed("Z3000 3000 100 0 CM 0 0 0 0 0 0 512 895 25 50 ")
            ' Analog 4 uses a factor of 5: 512 × 5/1023 × 5 = 12.512.
            Assert.Equal(512 * 5 / 1023 * 5, App.Ui(Function() Global.DynoMonitor.DefineGlobals.analog(4)), 3)  ' factor 5
            Assert.Equal({99.5, 25.0, 50.0}, App.Ui(Function() New Double() {App.Fld(f, "saepress"), App.Fld(f, "saetemp"), App.Fld(f, "saerh")}))
        Finally
            App.Ui(Sub()
                       For i = 0 To names.Length - 1
                           App.SetFld(f, names(i), keep(i))
                       Next
                   End Sub)
            ResumeFrames()
        End Try
    End Sub

    <Fact>
    Public Sub ArmedAnalogAlarmStopsTheControllerAndNamesTheChannel()
        Dim f = App.Form
        Dim max1 As Double = Arr("anamax")(1)
        Try
            ' A limit of 0.01 lies below any oil reading, so only the arm switch decides whether
            ' the alarm fires.
            App.Ui(Sub() Arr("anamax")(1) = 0.01)
            ' For a full second unarmed, the label must stay OK.
            Thread.Sleep(1000)
            Assert.Equal(" OK ", App.Ui(Function() f.Label11.Text))       ' not armed: nothing happens
            App.Ui(Sub() f.AAlarmArm.Checked = True)
            ' The alarm names the channel, starting with "Oil:", on a red label.
            Assert.True(App.WaitFor(Function() f.Label11.Text.StartsWith("Oil:") And f.Label11.BackColor = Color.Red, 10),
                        "shown: " & App.Ui(Function() f.Label11.Text))
        Finally
            App.Ui(Sub()
                       f.AAlarmArm.Checked = False
                       Arr("anamax")(1) = max1
                       ' Disarming comes before the reset, or the still-exceeded limit could raise
                       ' the alarm again.
                       f.AlarmReset.PerformClick()
                   End Sub)
            Assert.True(App.WaitFor(Function() f.Label11.Text = " OK ", 10))
        End Try
    End Sub

    <Fact>
    Public Sub LogIntervalIsHeldBetween1And1200AndCancelKeepsIt()
        Dim f = App.Form
        Try
            ' Each pair is the value typed and the value expected. 0 is raised to 1 and 5000 is
            ' capped at 1200; 7 stays. A Nothing entry presses Cancel, which must keep the
            ' previous 7.
            For Each c As String() In {({"0", "1"}), ({"5000", "1200"}), ({"7", "7"}), ({Nothing, "7"})}
                Reply(Sub() f.LogIntBox.PerformClick(), c(0), If(c(0) Is Nothing, "Cancel", Nothing))
                Assert.Equal(c(1) & " " & c(1), App.Ui(Function() f.LogIntBox.Text.Trim() & " " & App.Fld(f, "saveint")))
            Next
        Finally
            Reply(Sub() f.LogIntBox.PerformClick(), "1")
        End Try
    End Sub

    <Fact>
    Public Sub SetPointAndThrottleStepsStayInRange()
        Dim f = App.Form
        Dim stepped = Function(radio As RadioButton, start As String, up As Boolean) As String
                          Return App.Ui(Function()
                                            radio.Checked = True : f.RemCmd.Text = start
                                            If up Then f.BUTUpSp.PerformClick() Else f.BUTDnSP.PerformClick()
                                            ' sendcmd is the text the button sent, so the box and
                                            ' the command can be checked together without a round
                                            ' trip to the controller.
                                            Return f.RemCmd.Text & " " & Global.DynoMonitor.DynoMonitor.sendcmd
                                        End Function)
                      End Function
        Dim ttl = Function(start As String, up As Boolean) As String
                      Return App.Ui(Function()
                                        f.TTLCmd.Text = start
                                        If up Then f.ButTTLUp.PerformClick() Else f.ButTTLDn.PerformClick()
                                        Return f.TTLCmd.Text & " " & Global.DynoMonitor.DynoMonitor.sendcmd
                                    End Function)
                  End Function
        Try
            ' Load steps stop at 100 %, sent in tenths as M1000. Steps stop at 255 in the CB1 mode
            ' and at 0 going down.
            Assert.Equal("100.0 M1000", stepped(f.CB4, "100", True))
            Assert.Equal("0.0 M0", stepped(f.CB4, "0", False))
            Assert.Equal("255 R255", stepped(f.CB1, "255", True))
            Assert.Equal("0 R0", stepped(f.CB1, "0", False))
            Assert.Equal("0.0 T0.0", stepped(f.CB2, "0", False))
            ' Speed steps down by 100 but stop at 0, so 50 goes to 0 rather than below.
            Assert.Equal("0.0 S0", stepped(f.CB3, "50", False))
            ' The throttle stops at 100 % and is sent in tenths as P1000.
            Assert.Equal("100 P1000", ttl("100", True))
            Assert.Equal("0 P0", ttl("0", False))
        Finally
            BackToManualZero()
        End Try
    End Sub
End Class
