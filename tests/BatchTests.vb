''' <summary>
''' The batch program (BatchFile, ButBatRun, the FBat operator window) and the drive cycle
''' (DrvCycBox, ButDrvOn, the DrvCycle window), run against the controller stand-in: its frames
''' report the mode and setpoint the program's commands gave it.
''' </summary>
<Collection("app")>
Public Class BatchTests
    Implements IDisposable
    Dim F As Global.DynoMonitor.DynoMonitor = App.Form
    Dim Fbat As Global.DynoMonitor.FBat = App.Fld(App.Form, "Fbat")
    Dim Dc As Global.DynoMonitor.DrvCycle = App.Fld(App.Form, "DrvCycle")
    Dim Mode0 As String()
    Dim Was As Object()

    Public Sub New()
        Assert.True(App.WaitFor(Function() F.TextBox7.Text <> ""), "no controller frames")
        Mode0 = Controller()
        Was = {App.Fld(F, "batchname"), App.Fld(F, "drivecyc"), App.Fld(F, "drvfile"), App.Ui(Function() F.DrvCycBox.Text)}
    End Sub

    <Fact>
    Public Sub BatchRunsTheChosenFileLineByLineOnTheController()
        Dim bat = Save("BatchTests1.BAT", "DBatch test running   'shown to the operator", "M10,1", "1", "M20,1", "M30,1", "L1,2", "END")
        App.Post(Sub() F.BatchFile.PerformClick())
        App.Answer(bat)
        Assert.True(App.WaitFor(Function() F.BatchFile.Text = bat))
        Dim timeav As Double = App.Ui(Function()
                                          F.ButBatRun.PerformClick()
                                          Return App.Fld(F, "timeav")
                                      End Function)
        Assert.True(App.Ui(Function() Fbat.Visible))
        Assert.Equal("Running Batch Comand File: " & bat, App.Ui(Function() Fbat.Text))
        ' Dwells 1 + 2 x (1 + 1); the D, loop start, L and END lines a frame each.
        Assert.Equal(5 + 6 * timeav, CDbl(App.Fld(F, "btimetot")), 3)
        Assert.Equal("PROGRAM", App.Ui(Function() F.batlines.Text))
        Assert.True(App.WaitFor(Function() Fbat.BatDiagTB.Text = "Batch test running   "))
        Dim seen = Setpoints(Function() Not App.Fld(F, "batrun"), 20)
        Assert.Equal({"100", "200", "300", "200", "300"}, seen.Select(Function(s) s.Item1).SkipWhile(Function(s) s <> "100"))
        Assert.Equal("CM", App.Ui(Function() F.TextBox7.Text))
        Assert.True(App.WaitFor(Function() Not Fbat.Visible))
        Assert.Equal("Direct", App.Ui(Function() F.batlines.Text))
        Assert.Equal(bat, App.Ui(Function() F.BatchFile.Text))
    End Sub

    <Fact>
    Public Sub DriveCycleChartsTheScheduleSendsItsCommandsOnTimeAndEnds()
        ' The format the DrvCycBox tooltip gives: header row, then time, speed, optional command.
        Dim drv = Save("BatchTests1.DRV", "Time, Speed, Load Command", "0, 0, M10", "1.5, 20, M20", "2.5, 30", "3, 40, M30 'hold", "4.5, 0")
        Dim n As Integer = App.Fld(F, "DCn")
        App.Post(Sub() F.DrvCycBox.PerformClick())
        App.Answer(drv)
        Assert.True(App.WaitFor(Function() F.DrvCycBox.Text = drv))
        Dim t0 As New Stopwatch
        App.Ui(Sub()
                   F.ButDrvOn.PerformClick()
                   t0.Start()
               End Sub)
        Assert.True(App.Ui(Function() Dc.Visible))
        Assert.Equal(drv, App.Ui(Function() Dc.TextBox1.Text))
        Assert.Equal("4.5", App.Ui(Function() Dc.TextBox4.Text))
        Assert.Equal((n + 1).ToString(), App.Ui(Function() Dc.TextBox3.Text))
        Assert.Equal({"0 0 M10", "1.5 20 M20", "2.5 30 ", "3 40 M30", "4.5 0 "}, Schedule())
        Dim seen = Setpoints(Function() Not Dc.Visible, 15, t0)
        t0.Stop()
        Dim sent = seen.SkipWhile(Function(s) s.Item1 <> "10").ToList()
        Assert.Equal({"10", "20", "30"}, sent.Select(Function(s) s.Item1))
        Assert.InRange(sent(0).Item2, 0, 0.8)
        Assert.InRange(sent(1).Item2, 1.4, 2.3)
        Assert.InRange(sent(2).Item2, 2.9, 3.8)
        Assert.InRange(t0.Elapsed.TotalSeconds, 4.4, 6)
        ' Ended: the window is down, its schedule cleared, the last command holds.
        Assert.Equal(0, App.Ui(Function() Dc.Chart1.Series(1).Points.Count))
        Thread.Sleep(1000)
        Assert.Equal("30", App.Ui(Function() F.TextBox8.Text))
        Assert.Equal((n + 1).ToString(), App.Ui(Function() F.TextBox30.Text))
    End Sub

    <Fact>
    Public Sub BatchEstimateCountsEveryLineKindAndLoopPassAndShowsTheTotal()
        Dim bat = Save("BatchTests2.BAT", "DEstimate", "WGo?", "CT50,2,30", "O1,9000", "U1,100", "2", "S1500,5", "L2,3", "T20,7", "END")
        App.Ui(Sub() F.BatchFile.Text = bat)
        Dim timeav As Double = App.Ui(Function()
                                          F.ButBatRun.PerformClick()
                                          Return App.Fld(F, "timeav")
                                      End Function)
        ' C counts its duration, S and T their dwells (S on each of 3 passes); D, W, O, U,
        ' the loop start and L lines (3 passes each) and END a frame each.
        Dim tot As Double = App.Fld(F, "btimetot")
        Assert.Equal(30 + 3 * 5 + 7 + 11 * timeav, tot, 3)
        ' The W line holds the run, so nothing below it reaches the controller.
        Assert.True(App.WaitFor(Function() Fbat.ButCont.Text = "Continue"))
        Assert.EndsWith(" / 0:0:" & tot.ToString("N0"), App.Ui(Function() Fbat.Ltime.Text))
        Assert.Equal(Mode0, Controller())
    End Sub

    <Fact>
    Public Sub BatchNestedLoopsRunAndAreEstimatedOnEveryOuterPassAndOneDigitValuesCount()
        Dim bat = Save("BatchTests6.BAT", "1", "M2,.5", "2", "M3,.5", "L2,2", "L1,2", "M5", "END")
        App.Ui(Sub() F.BatchFile.Text = bat)
        Dim timeav As Double = App.Ui(Function()
                                          F.ButBatRun.PerformClick()
                                          Return App.Fld(F, "timeav")
                                      End Function)
        ' Two outer passes of: loop start, M2, two inner passes of (loop start, M3, L2), L1; then M5 and END.
        Assert.Equal(2 * 1.5 + 14 * timeav, CDbl(App.Fld(F, "btimetot")), 3)
        Dim seen = Setpoints(Function() Not App.Fld(F, "batrun"), 15)
        Assert.Equal({"20", "30", "20", "30", "50"}, seen.Select(Function(s) s.Item1).SkipWhile(Function(s) s <> "20"))
    End Sub

    <Fact>
    Public Sub BatchOperatorButtonsContinuePauseSkipAndQuit()
        Dim bat = Save("BatchTests3.BAT", "WReady?", "M40,30", "M50,30", "END")
        App.Ui(Sub()
                   F.BatchFile.Text = bat
                   F.ButBatRun.PerformClick()
               End Sub)
        Assert.True(App.WaitFor(Function() Fbat.ButCont.Text = "Continue" And Fbat.BatDiagTB.Text = "Ready?"))
        Thread.Sleep(1000)
        Assert.Equal(Mode0(1), App.Ui(Function() F.TextBox8.Text))
        App.Ui(Sub() Fbat.ButCont.PerformClick())
        Assert.True(App.WaitFor(Function() F.TextBox8.Text = "400"))
        Assert.Equal("N/A", App.Ui(Function() Fbat.ButCont.Text))
        ' Paused, the elapsed time and the step hold.
        App.Ui(Sub() Fbat.ButPause.PerformClick())
        Assert.Equal("Resume", App.Ui(Function() Fbat.ButPause.Text))
        Dim b1 As Single = App.Fld(F, "btime")
        Thread.Sleep(1500)
        Assert.InRange(CSng(App.Fld(F, "btime")), b1 - 0.5, b1 + 0.5)
        Assert.StartsWith("Line  2: M400", App.Ui(Function() F.BatchFile.Text))
        App.Ui(Sub() Fbat.ButPause.PerformClick())
        Assert.Equal("Pause", App.Ui(Function() Fbat.ButPause.Text))
        Assert.True(App.WaitFor(Function() App.Fld(F, "btime") > b1 + 1))
        ' Skip cuts the 30 s dwell short.
        App.Ui(Sub() Fbat.ButSkip.PerformClick())
        Assert.True(App.WaitFor(Function() F.TextBox8.Text = "500", 3))
        App.Ui(Sub() Fbat.ButQuit.PerformClick())
        Assert.False(App.Fld(F, "batrun"))
        Assert.False(App.Ui(Function() Fbat.Visible))
        Assert.Equal("Direct", App.Ui(Function() F.batlines.Text))
        Assert.Equal(bat, App.Ui(Function() F.BatchFile.Text))
    End Sub

    <Fact>
    Public Sub BatchPassesOverUnknownLinesAndStopsAtEachEndSpelling()
        ' A longer file loaded first leaves its lines behind the shorter one's end.
        Dim longer = Save("BatchTests4.BAT", "DA", "DB", "DC", "DD", "DE", "M90,0", "DF", "END")
        App.Ui(Sub()
                   F.BatchFile.Text = longer
                   F.ButBatRun.PerformClick()
                   F.ButBatRun.PerformClick()
               End Sub)
        For Each last In {"end", "End", "E"}
            Dim bat = Save("BatchTests5.BAT", "Q5,3", "m60,9", "M70,0", last)
            App.Ui(Sub()
                       F.BatchFile.Text = bat
                       F.ButBatRun.PerformClick()
                   End Sub)
            Dim seen = Setpoints(Function() Not App.Fld(F, "batrun"), 5)
            ' The unknown lines pass in a frame each, without their dwells or any command.
            Assert.Equal({Mode0(1), "700"}, seen.Select(Function(s) s.Item1).Distinct())
            Assert.InRange(seen.Last.Item2, 0, 2.5)
            Assert.False(App.Fld(F, "batrun"), last)
            Thread.Sleep(500)
            Assert.Equal("700", App.Ui(Function() F.TextBox8.Text))
            Restore()
        Next
    End Sub

    <Fact>
    Public Sub DriveCycleScalesItsChartAndASecondShorterCycleSendsOnlyItsOwnCommands()
        Dim n As Integer = App.Fld(F, "DCn")
        App.SetFld(F, "drivecyc", Save("BatchTests2.DRV", "T,V,C", "0,50,M11", "0.3,123,M12", "0.6,60,M13", "1,0"))
        App.Ui(Sub() F.ButDrvOn.PerformClick())
        Assert.Equal(130.0, App.Ui(Function() Dc.Chart1.ChartAreas(0).AxisY.Maximum))
        Assert.True(App.WaitFor(Function() Not Dc.Visible))
        Assert.Equal("13", App.Ui(Function() F.TextBox8.Text))
        App.SetFld(F, "drivecyc", Save("BatchTests3.DRV", "T,V,C", "0,20,M14", "3,0"))
        App.Ui(Sub() F.ButDrvOn.PerformClick())
        Assert.Equal(100.0, App.Ui(Function() Dc.Chart1.ChartAreas(0).AxisY.Maximum))
        Assert.Equal((n + 2).ToString(), App.Ui(Function() Dc.TextBox3.Text))
        Dim seen = Setpoints(Function() False, 1.5)
        Assert.Equal({"14"}, seen.Select(Function(s) s.Item1).SkipWhile(Function(s) s <> "14"))
        ' The window's own close button ends the cycle early.
        App.Ui(Sub() Dc.ButAnaClose.PerformClick())
        Assert.False(App.Ui(Function() Dc.Visible))
        Assert.Equal(0, App.Ui(Function() Dc.Chart1.Series(1).Points.Count))
        Thread.Sleep(500)
        Assert.Equal("14", App.Ui(Function() F.TextBox8.Text))
    End Sub

    ''' <summary>Writes a file in the program's folder and returns its full name.</summary>
    Private Function Save(name As String, ParamArray lines() As String) As String
        Dim p = Path.Combine(App.Dir, name)
        File.WriteAllLines(p, lines)
        Return p
    End Function

    ''' <summary>The controller's mode and setpoint as its frames show them.</summary>
    Private Function Controller() As String()
        Return App.Ui(Function() New String() {F.TextBox7.Text, F.TextBox8.Text})
    End Function

    ''' <summary>Stops the batch and drive cycle, sends the controller back to the mode it had, and waits until its frames show it.</summary>
    Private Sub Restore()
        App.Ui(Sub()
                   If App.Fld(F, "bPause") Then Fbat.ButPause.PerformClick()
                   If App.Fld(F, "bawait") Then Fbat.ButCont.PerformClick()
                   If App.Fld(F, "batrun") Then F.ButBatRun.PerformClick()
                   If Dc.Visible Then F.ButDrvOn.PerformClick()
                   App.Run(F, "COMout", Mid(Mode0(0), 2, 1) & Mode0(1))
               End Sub)
        Assert.True(App.WaitFor(Function() F.TextBox7.Text = Mode0(0) And F.TextBox8.Text = Mode0(1)))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Restore()
        App.SetFld(F, "batchname", Was(0))
        App.SetFld(F, "drivecyc", Was(1))
        App.SetFld(F, "drvfile", Was(2))
        App.Ui(Sub()
                   F.BatchFile.Text = Was(0)
                   F.DrvCycBox.Text = Was(3)
               End Sub)
    End Sub

    ''' <summary>Each new setpoint the controller reports, with the seconds on t (from the call if none), until done.</summary>
    Private Function Setpoints(done As Func(Of Boolean), seconds As Double, Optional t As Stopwatch = Nothing) As List(Of Tuple(Of String, Double))
        Dim r As New List(Of Tuple(Of String, Double))
        If t Is Nothing Then t = Stopwatch.StartNew()
        Do
            Dim now As Object() = App.Ui(Function() New Object() {done(), F.TextBox8.Text})
            If r.Count = 0 OrElse r.Last.Item1 <> now(1) Then r.Add(Tuple.Create(CStr(now(1)), t.Elapsed.TotalSeconds))
            If now(0) Then Exit Do
            Thread.Sleep(50)
        Loop Until t.Elapsed.TotalSeconds > seconds
        Return r
    End Function

    ''' <summary>The drive cycle's schedule points: time, speed and command label.</summary>
    Private Function Schedule() As String()
        Return App.Ui(Function() Dc.Chart1.Series(1).Points.Select(Function(p) CStr(App.Fld(p, "X") & " " & App.Fld(p, "Y") & " " & p.Label)).ToArray())
    End Function
End Class
