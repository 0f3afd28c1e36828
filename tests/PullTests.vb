Imports System.Globalization
Imports G = DynoMonitor.DefineGlobals

''' <summary>
''' The pull window (runs from start to stop speed against the controller stand-in's engine, peaks,
''' saving the runs, RPM factor, kWe load, new pull), the compare window and the pictures.
''' </summary>
<Collection("app")>
Public Class PullTests
    Shared ReadOnly Property F As Global.DynoMonitor.DynoMonitor
        Get
            Return App.Form
        End Get
    End Property

    Shared Function P() As Global.DynoMonitor.FPull
        Return App.Fld(F, "fpull")
    End Function

    Shared Function Num(s As String) As Double
        Return Double.Parse(s.Trim().Split(" "c)(0), NumberStyles.Any)
    End Function

    ' Opens the pull window (unless open) and returns its settings, for ClosePull to put back.
    Shared Function OpenPull() As Object()
        Return App.Ui(Function()
                          If Not P.Visible Then F.ButPull.PerformClick()
                          Return New Object() {P.TBStart.Text, P.TBStop.Text, P.TBLoad1.Text, P.tbLoad2.Text, P.TBRfact.Text, P.TBAfact.Text,
                                               P.RBRoad.Checked, P.RBAcell.Checked, P.RB2L.Checked}
                      End Function)
    End Function

    Shared Sub ClosePull(o As Object())
        App.Ui(Sub()
                   P.TBStart.Text = o(0) : P.TBStop.Text = o(1) : P.TBLoad1.Text = o(2) : P.tbLoad2.Text = o(3)
                   P.TBRfact.Text = o(4) : P.TBAfact.Text = o(5)
                   P.RBRoad.Checked = o(6) : P.RBAcell.Checked = o(7) : P.RB2L.Checked = o(8)
                   P.CBAuto.Checked = False : P.CBRPM.Checked = False : P.CBrpm2.Checked = False
                   P.ButClr.PerformClick()
                   If P.Visible Then F.ButPull.PerformClick()
               End Sub)
    End Sub

    Shared Sub Throttle(pct As Double)
        App.Ui(Sub()
                   F.TTLCmd.Text = pct.ToString(CultureInfo.InvariantCulture)
                   F.ButTtlSend.PerformClick()
               End Sub)
    End Sub

    ' One pull as an operator runs it: holds the start speed with the throttle until the window
    ' says RAMPING, opens it fully until DONE, then closes it. Returns the device load, mode,
    ' set point, load sent and speed a second into the ramp and at its end.
    Shared Function DoPull(start As Double, thr As Double) As Object()()
        Dim seen As Func(Of Object()) = Function() App.Ui(Function() New Object() {G.Dynoload, F.TextBox7.Text, F.TextBox8.Text, Num(P.TBL.Text), G.Speed1})
        Dim t As New Stopwatch : t.Start()
        Do Until App.Ui(Function() P.Lmode.Text) = "RAMPING"
            Assert.True(t.Elapsed.TotalSeconds < 40, "the start speed was never held")
            Throttle(Int(Math.Max(0, Math.Min(100, thr + 0.01 * (start - G.Speed1)))))
            Thread.Sleep(250)
        Loop
        Throttle(100)
        Thread.Sleep(1000)
        Dim first = seen()
        Assert.True(App.WaitFor(Function() P.Lmode.Text = "DONE", 40), "the pull never ended")
        Dim last = seen()
        Throttle(0)
        Return {first, last}
    End Function

    <Fact>
    Public Sub PullRunsFromStartToStopInEachLoadMode()
        Dim o = OpenPull()
        Try
            App.Ui(Sub()
                       P.RB2L.Checked = True
                       P.TBStart.Text = "2000" : P.TBStop.Text = "5000"
                       P.TBLoad1.Text = "50" : P.tbLoad2.Text = "40" : P.TBRfact.Text = "40" : P.TBAfact.Text = "400"
                       P.ButClr.PerformClick()
                   End Sub)
            ' Run 1, two loads: the load eases from Load 1 at the start to Load 2 at the stop speed.
            Dim r = DoPull(2000, 80)
            For Each x In r
                Assert.InRange(CDbl(x(0)), 48.0 - 10 * (CDbl(x(4)) - 2000) / 3000, 52.0 - 10 * (CDbl(x(4)) - 2000) / 3000)
            Next
            Assert.Equal("CM", r(1)(1))
            Assert.True(r(1)(4) >= 5000)
            Assert.Equal("VALID", App.Ui(Function() P.Lvalid.Text))
            Assert.InRange(Num(App.Ui(Function() P.TBdt.Text)), 7.0, 20.0)
            ' Its points and peaks are run 1's.
            Dim pd As Double(,,) = F.pdat
            Assert.InRange(pd(1, 1, 1), 1800.0, 2200.0)
            ' Each reading is stored once: rows do not come in equal pairs.
            Assert.Contains(Enumerable.Range(1, 20), Function(n) pd(1, 1, 2 * n - 1) <> pd(1, 1, 2 * n))
            Assert.InRange(Enumerable.Range(1, 100).Max(Function(n) pd(1, 1, n)), 4700.0, 5100.0)
            Assert.InRange(Num(App.Ui(Function() P.LTmax1.Text)), Enumerable.Range(1, 100).Max(Function(n) pd(1, 2, n)) - 0.01, 300)
            Assert.InRange(Num(App.Ui(Function() P.Lpmaxr1.Text)), 3000.0, 5100.0)
            Assert.Equal("NA", App.Ui(Function() P.LTmax2.Text))
            Assert.True(App.WaitFor(Function() P.Lrun.Text.Trim() = "2", 20), "run 2 never began")

            ' Run 2, road load: the controller runs its road mode with the road factor.
            App.Ui(Sub() P.RBRoad.Checked = True)
            r = DoPull(2000, 20)
            Assert.Equal("CR", r(0)(1))
            Assert.Equal("40", r(0)(2))
            Assert.True(r(1)(4) >= 5000)
            ' Under 7 s from start to stop: not a valid run.
            Assert.Equal("INVALID", App.Ui(Function() P.Lvalid.Text))
            Assert.EndsWith(" Nm", App.Ui(Function() P.LTmax2.Text))
            Assert.True(App.WaitFor(Function() P.Lrun.Text.Trim() = "3", 20), "run 3 never began")

            ' Run 3, acceleration: at Load 1 the engine gains speed faster than the 400 rpm/s asked,
            ' so the load is raised through the pull.
            App.Ui(Sub()
                       P.RBAcell.Checked = True
                       P.TBLoad1.Text = "30"
                   End Sub)
            r = DoPull(2000, 55)
            Assert.Equal("CM", r(1)(1))
            Assert.True(r(1)(4) >= 5000)
            Assert.True(r(1)(3) > r(0)(3) + 2, "the load was not raised: " & r(0)(3) & " to " & r(1)(3))
            Assert.True(App.WaitFor(Function() P.Lrun.Text.Trim() = "4", 20), "run 4 never began")
        Finally
            Throttle(0)
            ClosePull(o)
        End Try
        ' Closing the window unloads the dyno, and the engine is back at idle.
        Assert.True(App.WaitFor(Function() F.TextBox7.Text = "CM" And F.TextBox8.Text = "0", 10))
        Assert.False(App.Ui(Function() P.Visible))
        Assert.True(App.WaitFor(Function() G.Speed1 < 800, 20))
    End Sub

    ' The compare window, the default instance the program shows; only on the UI thread.
    Shared Function C() As Global.DynoMonitor.FComp
        Return Global.DynoMonitor.My.MyProject.Forms.FComp
    End Function

    Shared Function Pts(chart As Object, series As Integer) As Object
        Return chart.Series(series).Points
    End Function

    <Fact>
    Public Sub SavedPullsLoadBackIntoTheCompareWindow()
        Dim o = OpenPull()
        Dim pd As Double(,,) = F.pdat
        Dim keep = CType(pd.Clone(), Double(,,))
        Dim file = Path.Combine(App.Dir, "DynoPull.CSV")
        Try
            ' Every value tells its run, column and row apart; row 101 is past what is saved.
            For r = 1 To 4
                For k = 1 To 4
                    For n = 1 To 101
                        pd(r, k, n) = r * 10000 + k * 1000 + n + 0.5
                    Next
                Next
            Next
            App.Ui(Sub() P.TextBox1.Text = "Test engine")
            ' Save offers the pull data file of the calibration.
            App.Post(Sub() P.ButSave.PerformClick())
            App.Answer()
            Assert.True(App.WaitFor(Function() IO.File.Exists(file)), "no pull file")
            Dim l = IO.File.ReadAllLines(file)
            Assert.StartsWith("""Brightline Instruments Dyno Controller Log Version", App.ReadShared(App.Fld(F, "SaveFile")))
            Assert.Equal(105, l.Length)
            Assert.StartsWith("Contoso Labs Dynomonitor Torque Curve Data of ", l(0))
            Assert.Equal("Test engine", l(1))
            Assert.Equal("", l(2))
            Assert.Equal("Run 1, Nm, kW,,Run 2,,,,Run 3,,,, Run4", l(3))
            Assert.Equal("RPM, Torque,Power, Oil, RPM, Torque,Power, Oil, RPM, Torque,Power, Oil, RPM, Torque,Power, Oil", l(4))
            Assert.Equal(" 11001.5, 12001.5, 13001.5, 14001.5, 21001.5,", l(5).Substring(0, 45))

            ' The compare window shows the current runs' peaks and plots a ticked run from them.
            App.Ui(Sub() P.ButComp.PerformClick())
            Assert.True(App.Ui(Function() C().Visible))
            Assert.Equal(12100.5.ToString("n1") & " Nm", App.Ui(Function() C().LT1.Text))
            Assert.Equal(43100.5.ToString("n") & " kW", App.Ui(Function() C().LP4.Text))
            App.Ui(Sub() C().CB3.Checked = True)
            Assert.Equal(100, App.Ui(Function() Pts(C().Chart1, 4).Count))
            Dim pt = App.Ui(Function() Pts(C().Chart1, 5)(99))
            Assert.Equal(31100.5, App.Fld(pt, "X"))
            Assert.Equal(33100.5, App.Fld(pt, "Y"))
            Assert.Equal(34001.5, App.Fld(App.Ui(Function() Pts(C().Chart2, 2)(0)), "Y"))

            ' File 2 reads the saved file into runs 9 to 12, each as it was saved.
            App.Post(Sub() C().Button2.PerformClick())
            App.Answer(file)
            Assert.True(App.WaitFor(Function() C().Button2.Text = file))
            Dim pc As Double(,,) = App.Ui(Function() App.Fld(C(), "pcdat"))
            For r = 1 To 4
                For k = 1 To 4
                    For n = 1 To 100
                        Assert.Equal(pd(r, k, n), pc(8 + r, k, n))
                    Next
                    Assert.Equal(0.0, pc(8 + r, k, 101))
                    Assert.Equal(0.0, pc(4 + r, k, 1))
                    Assert.Equal(0.0, pc(12 + r, k, 1))
                Next
            Next
            Assert.Equal(22100.5.ToString("n1") & " Nm", App.Ui(Function() C().LT10.Text))
            Assert.Equal(43100.5.ToString("n") & " kW", App.Ui(Function() C().LP12.Text))
            App.Ui(Sub() C().cb11.Checked = True)
            Assert.Equal(100, App.Ui(Function() Pts(C().Chart1, 21).Count))
            Assert.Equal(31001.5, App.Fld(App.Ui(Function() Pts(C().Chart1, 21)(0)), "X"))
        Finally
            App.Ui(Sub() C().Button5.PerformClick())
            Array.Copy(keep, pd, keep.Length)
            ClosePull(o)
        End Try
        Assert.False(App.Ui(Function() C().Visible Or C().CB3.Checked Or C().cb11.Checked))
    End Sub

    ' A JPEG of the given size showing more than a blank screen.
    Shared Sub AssertPicture(file As String, size As Size)
        Assert.True(SpinWait.SpinUntil(Function() IO.File.Exists(file) AndAlso New FileInfo(file).Length > 0, 10000), "no picture " & file)
        Thread.Sleep(300)
        Assert.Equal({&HFF, &HD8, &HFF}, IO.File.ReadAllBytes(file).Take(3).Select(Function(x) CInt(x)).ToArray())
        Using img As New Bitmap(file)
            Assert.Equal(size, img.Size)
            Dim colours As New HashSet(Of Integer)
            For x = 0 To img.Width - 1 Step img.Width \ 20
                For y = 0 To img.Height - 1 Step img.Height \ 20
                    colours.Add(img.GetPixel(x, y).ToArgb() And &HE0E0E0)
                Next
            Next
            Assert.True(colours.Count > 3, "a blank picture " & file)
        End Using
    End Sub

    ' Windows shown just now are drawn before their picture is taken, as the user sees them.
    ''' <summary>Puts the window on screen and lets it paint: the pictures copy it from the screen, which under Mono fails past its edge.</summary>
    Shared Sub Drawn(w As Func(Of Form))
        App.Ui(Sub()
                   w().Location = Point.Empty
                   w().Refresh()
               End Sub)
        Thread.Sleep(500)
    End Sub

    <Fact>
    Public Sub PicturesAreSavedAsJpegUnderTheNameGiven()
        Dim f1 = Path.Combine(App.Dir, "main.JPG"), f2 = Path.Combine(App.Dir, "pull.JPG"), f3 = Path.Combine(App.Dir, "comp.JPG")
        Drawn(Function() F)
        App.Post(Sub() F.PrintBut.PerformClick())
        App.Answer(f1)
        AssertPicture(f1, App.Ui(Function() F.Panel2.Size))
        Dim o = OpenPull()
        Try
            Drawn(Function() P)
            App.Post(Sub() P.ButPrint.PerformClick())
            App.Answer(f2)
            AssertPicture(f2, App.Ui(Function() P.Panel1.Size))
            App.Ui(Sub() C().Show())
            Drawn(Function() C())
            App.Post(Sub() C().Button4.PerformClick())
            App.Answer(f3)
            AssertPicture(f3, App.Ui(Function() C().Size))
        Finally
            App.Ui(Sub() C().Button5.PerformClick())
            ClosePull(o)
        End Try
    End Sub

    <Fact>
    Public Sub KweLoadSetsBothLoadsAndNewPullStartsOver()
        Dim o = OpenPull()
        Try
            App.Ui(Sub()
                       P.TBStop.Text = "5000"
                       P.ButClr.PerformClick()
                       P.TBkWe.Text = "20"
                       P.ButAuto.PerformClick()
                   End Sub)
            ' 20 kW at 5000 rpm is 38.2 Nm, relative to the 400 Nm dyno times 300.
            Dim l1 = 300 * 20000 / (400 * 5000 * 2 * Math.PI / 60)
            Assert.Equal(l1.ToString("N1"), App.Ui(Function() P.TBLoad1.Text))
            Assert.Equal((l1 / 2).ToString("N1"), App.Ui(Function() P.tbLoad2.Text))

            ' New pull clears the runs shown and starts from idle at run 1.
            App.Ui(Sub()
                       App.SetFld(F, "prun", 3)
                       P.Chart1.Series(4).Points.AddXY(3000, 100)
                       P.LTmax3.Text = "100 Nm"
                       P.ButClr.PerformClick()
                   End Sub)
            Assert.True(App.WaitFor(Function() P.Lrun.Text.Trim() = "1" And P.Lmode.Text = "IDLE"))
            Assert.Equal(0, App.Ui(Function() P.Chart1.Series(4).Points.Count))
            Assert.Equal("NA", App.Ui(Function() P.LTmax3.Text))
            Assert.Equal("NA", App.Ui(Function() P.Lpmaxr1.Text))

            ' Without a stop speed there is nothing to work from: a message, loads left alone.
            App.Ui(Sub()
                       P.TBStop.Text = "0"
                       P.ButClr.PerformClick()
                   End Sub)
            App.Post(Sub() P.ButAuto.PerformClick())
            App.Answer()
            Assert.Equal(l1.ToString("N1"), App.Ui(Function() P.TBLoad1.Text))
            Assert.True(App.WaitFor(Function() P.Lmode.Text = "IDLE"))
        Finally
            ClosePull(o)
        End Try
    End Sub

    <Fact>
    Public Sub PullWindowOpenedOnANewRpmScaleListsEachAnalogOnce()
        Dim max As String = App.Ui(Function() F.TBRpmMax.Text)
        Dim o = OpenPull()
        Try
            For Each m In {"7000", max}
                App.Ui(Sub()
                           F.ButPull.PerformClick()
                           F.TBRpmMax.Text = m
                           F.ButPull.PerformClick()
                       End Sub)
                Dim labels As String() = App.Fld(F, "analabel")
                Assert.Equal({"NONE"}.Concat(labels.Skip(1).Take(4)).ToArray(), CType(App.Ui(Function() P.ListBox1.Items.Cast(Of Object).Select(Function(x) CStr(x)).ToArray()), String()))
            Next
        Finally
            App.Ui(Sub() F.TBRpmMax.Text = max)
            ClosePull(o)
        End Try
    End Sub

    Shared Function RF() As Global.DynoMonitor.FRPMFact
        Return App.Fld(F, "frpmfact")
    End Function

    <Fact>
    Public Sub RpmFactorMakesThePresentSpeedReadAsTheChosenEngineRpm()
        Dim o = OpenPull()
        Try
            App.Ui(Sub()
                       P.TBStart.Text = "2000" : P.TBStop.Text = "5000"
                       P.ButClr.PerformClick()
                       P.ButRPMFact.PerformClick()
                   End Sub)
            Assert.True(App.Ui(Function() RF.Visible))
            ' The 1000 rpm choice shows the ratio that makes the present dyno speed read 1000.
            App.Ui(Sub() RF.RadioButton2.Checked = True)
            Assert.True(App.WaitFor(Function() Math.Abs(Val(RF.TBRat.Text) * G.Speed1 - 1000) < 10))
            App.Ui(Sub() RF.ButSet.PerformClick())
            Assert.False(App.Ui(Function() RF.Visible))
            ' With Engine RPM ticked, speeds read and start and stop speeds are in engine rpm.
            App.Ui(Sub() P.CBRPM.Checked = True)
            Assert.True(App.WaitFor(Function() P.TBEF.Text <> "DYNO"))
            Dim fct = Num(App.Ui(Function() P.TBEF.Text))
            Assert.True(App.WaitFor(Function() Math.Abs(Num(P.TBRPM.Text) - 1000) < 15), "engine rpm reads " & App.Ui(Function() P.TBRPM.Text))
            Assert.Equal(Int(2000 * fct).ToString(), App.Ui(Function() P.TBStart.Text))
            Assert.Equal(Int(5000 * fct).ToString(), App.Ui(Function() P.TBStop.Text))
            ' Back to dyno rpm, they are divided back.
            App.Ui(Sub() P.CBRPM.Checked = False)
            Assert.True(App.WaitFor(Function() P.TBEF.Text = "DYNO"))
            Assert.Equal(Int(Int(2000 * fct) / fct).ToString(), App.Ui(Function() P.TBStart.Text))
        Finally
            SetFactor("1")
            ClosePull(o)
        End Try
    End Sub

    ' Sets the factor through the window's own factor choice.
    Shared Sub SetFactor(v As String)
        App.Ui(Sub()
                   If Not RF.Visible Then P.ButRPMFact.PerformClick()
                   RF.RadioButton6.Checked = True
                   RF.TBFact.Text = v
                   RF.ButSet.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub RpmFactorComesFromAPresetSpeedAnOwnFactorOrTheRpm2Ratio()
        Dim o = OpenPull()
        Try
            App.Ui(Sub()
                       P.CBRPM.Checked = True
                       P.ButRPMFact.PerformClick()
                       RF.RadioButton4.Checked = True
                       RF.ButSet.PerformClick()
                   End Sub)
            Assert.True(App.WaitFor(Function() Math.Abs(Num(P.TBRPM.Text) - 4000) < 60), "engine rpm reads " & App.Ui(Function() P.TBRPM.Text))
            SetFactor("2.5")
            Assert.True(App.WaitFor(Function() P.TBEF.Text = "2.5"))
            ' Quit leaves the factor as it was.
            App.Ui(Sub()
                       P.ButRPMFact.PerformClick()
                       RF.RadioButton5.Checked = True
                       RF.ButQuit.PerformClick()
                   End Sub)
            Assert.False(App.Ui(Function() RF.Visible))
            Thread.Sleep(500)
            Assert.Equal("2.5", App.Ui(Function() P.TBEF.Text))
            ' RPM2: the window shows the second speed over the dyno speed, and takes it as the factor.
            App.Ui(Sub()
                       App.SetFld(F, "rpm2fact", 3)
                       P.CBRPM.Checked = False
                       P.CBrpm2.Checked = True
                       P.ButRPMFact.PerformClick()
                       RF.RadioButton7.Checked = True
                   End Sub)
            Assert.True(App.WaitFor(Function() Math.Abs(Val(RF.TBRatio2.Text) - 3) < 0.03 And Math.Abs(Val(RF.TBRPM2.Text) - 3 * G.Speed1) < 30))
            App.Ui(Sub() RF.ButSet.PerformClick())
            Assert.True(App.WaitFor(Function() Math.Abs(Num(P.TBEF.Text) - 3) < 0.03))
            Assert.True(App.WaitFor(Function() Math.Abs(Num(P.TBRPM.Text) - G.speed2) < 30))
        Finally
            App.Ui(Sub()
                       App.SetFld(F, "rpm2fact", 1)
                       P.CBRPM.Checked = False
                       P.CBrpm2.Checked = False
                   End Sub)
            App.WaitFor(Function() P.TBEF.Text = "DYNO")
            SetFactor("1")
            ClosePull(o)
        End Try
    End Sub

    ' One reading handed to the pull logic, as a frame from the controller gives it.
    Shared Sub Sample(speed As Double, trq As Double)
        G.Speed1 = speed
        G.torque = trq
        App.SetFld(F, "power", speed * trq * 2 * Math.PI / 60)
        App.Run(F, "pull")
    End Sub

    ' Runs a on the UI thread with the controller port held quiet (the simulator's switch), the
    ' pull window set for 2000 to 5000 rpm, and puts the window and the readings back afterwards.
    Shared Function Quiet(a As Func(Of Object)) As Object
        Return App.Ui(Function()
                          Dim keep = {G.Speed1, G.torque, App.Fld(F, "power"), App.Fld(F, "time")}
                          App.SetFld(F, "force", True)
                          Try
                              P.TBStart.Text = "2000" : P.TBStop.Text = "5000"
                              P.ButClr.PerformClick()
                              App.SetFld(F, "precentrpm", 0)
                              App.SetFld(F, "precenttrq", 0)
                              Return a()
                          Finally
                              P.CBUnits.Checked = False : P.cbunitrq.Checked = False : P.CBRPM.Checked = False : P.CBAuto.Checked = False
                              App.Run(F, "pull")
                              App.SetFld(F, "prpmfactdisp", 1)
                              P.ButClr.PerformClick()
                              App.SetFld(F, "force", False)
                              G.Speed1 = keep(0) : G.torque = keep(1)
                              App.SetFld(F, "power", keep(2))
                              App.SetFld(F, "time", keep(3))
                          End Try
                      End Function)
    End Function

    ' Run 2 at 3000, 4000 and 4500 rpm, run 3 in Hp and ft-lb, run 4 in engine rpm at factor 2.
    Shared Function Peaks() As Object
        App.SetFld(F, "pam", 3)
        App.SetFld(F, "pt1", App.Fld(F, "time"))
        App.SetFld(F, "prun", 2)
        Sample(3000, 150) : Sample(4000, 140) : Sample(4500, 100)
        Dim a As New List(Of String) From {P.LTmax2.Text, P.ltmaxr2.Text, P.Lpmax2.Text, P.Lpmaxr2.Text, P.LTmax1.Text}
        P.CBUnits.Checked = True : P.cbunitrq.Checked = True
        App.SetFld(F, "prun", 3)
        Sample(3000, 150)
        a.AddRange({P.LTmax3.Text, P.Lpmax3.Text})
        P.CBUnits.Checked = False : P.cbunitrq.Checked = False
        App.SetFld(F, "prpmfactdisp", 2)
        P.CBRPM.Checked = True
        App.SetFld(F, "prun", 4)
        Sample(2000, 150)
        Dim pc As Integer = App.Fld(F, "pc")
        a.AddRange({P.LTmax4.Text, P.ltmaxr4.Text, P.Lpmaxr4.Text, F.pdat(4, 1, pc).ToString(), F.pdat(4, 2, pc).ToString()})
        Return a
    End Function

    <Fact>
    Public Sub PeaksKeepEachRunsHighestTorqueAndPowerInTheUnitsChosen()
        Dim o = OpenPull()
        Try
            Dim r As List(Of String) = Quiet(AddressOf Peaks)
            Assert.Equal({150.0.ToString("N2") & " Nm", 3000.0.ToString("N0"), (4000 * 140 * 2 * Math.PI / 60000).ToString("N1") & " kW", 4000.0.ToString("N0"), "NA"}, r.Take(5))
            Assert.Equal({(150 * 0.73756).ToString("N2") & " ft#", (3000 * 150 * 2 * Math.PI / 60 / 750).ToString("N1") & " Hp"}, r.Skip(5).Take(2))
            ' The engine turns twice as fast with half the torque.
            Assert.Equal({75.0.ToString("N2") & " Nm", 4000.0.ToString("N0"), 4000.0.ToString("N0"), "4000", "75"}, r.Skip(7))
        Finally
            ClosePull(o)
        End Try
    End Sub

    ' A pull that began at 100 s handed a reading at 100 + secs; notes the state and the verdict.
    Shared Sub Ending(a As List(Of String), secs As Double, speed As Double, trq As Double)
        App.SetFld(F, "pam", 3)
        App.SetFld(F, "psc", 0)
        App.SetFld(F, "pt1", 100)
        App.SetFld(F, "time", 100 + secs)
        Sample(speed, trq)
        a.Add(App.Fld(F, "pam").ToString())
        Sample(speed, trq)
        a.Add(P.Lvalid.Text)
    End Sub

    Shared Function Endings() As Object
        Dim a As New List(Of String)
        P.RB2L.Checked = True
        P.TBLoad1.Text = "40" : P.tbLoad2.Text = "20" : P.TBRfact.Text = "40" : P.TBAfact.Text = "400"
        ' Reaching the stop speed after so many seconds.
        For Each secs In {5.0, 7.0, 7.5, 19.5, 20.0}
            Ending(a, secs, 5000, 100)
        Next
        ' After 42 s the pull ends short of the stop speed.
        Ending(a, 42.5, 3000, 100)
        Ending(a, 41.5, 3000, 100)
        ' A sudden fall of speed and torque ends it too.
        App.SetFld(F, "precentrpm", 3000)
        App.SetFld(F, "precenttrq", 150)
        App.SetFld(F, "torqueav", 150)
        Ending(a, 12, 2800, 50)
        ' Back under half the start speed the next run begins, and auto load corrects for a run
        ' out of 7 to 20 s: more load after a short one (two loads), less after a long one
        ' (road, acceleration).
        P.CBAuto.Checked = True
        For Each x In {New Double() {5, 5}, New Double() {1, 25}, New Double() {4, 25}, New Double() {5, 12}}
            App.SetFld(F, "plm", x(0))
            App.SetFld(F, "pam", 4)
            App.SetFld(F, "pt1", 100)
            App.SetFld(F, "pt2", 100 + x(1))
            Sample(900, 0)
            a.AddRange({App.Fld(F, "prun").ToString(), P.TBLoad1.Text, P.tbLoad2.Text, P.TBRfact.Text, P.TBAfact.Text})
        Next
        Return a
    End Function

    <Fact>
    Public Sub ARunIsValidOnlyBetween7And20SecondsAndAutoLoadCorrectsTheNext()
        Dim o = OpenPull()
        Try
            Dim r As List(Of String) = Quiet(AddressOf Endings)
            Assert.Equal({"4", "INVALID", "4", "INVALID", "4", "VALID", "4", "VALID", "4", "INVALID"}, r.Take(10))
            Assert.Equal({"4", "INVALID", "3"}, r.Skip(10).Take(3))
            Assert.Equal({"4", "VALID"}, r.Skip(14).Take(2))
            Assert.Equal({"2", 50.0.ToString("N2"), 25.0.ToString("N2"), "40.0", "400.0"}, r.Skip(16).Take(5))
            Assert.Equal({"3", "50.0", "25.0", 32.0.ToString("N1"), "400.0"}, r.Skip(21).Take(5))
            Assert.Equal({"4", "50.0", "25.0", "32.0", 500.0.ToString("N1")}, r.Skip(26).Take(5))
            Assert.Equal({"1", "50.0", "25.0", "32.0", "500.0"}, r.Skip(31).Take(5))
        Finally
            ClosePull(o)
        End Try
    End Sub
End Class
