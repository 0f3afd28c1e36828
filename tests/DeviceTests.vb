''' <summary>
''' The add-on devices: DAQ unit (COM4), fuel scale (COM2), emissions analyser (COM3 type 0, a type 1
''' started here) and OBD scanner (COM5), each switched on by its button as the user does.
''' </summary>
<Collection("app")>
Public Class DeviceTests

    ''' <summary>
    ''' Every helper and test reads and drives this one running form, so a test that changes a form
    ''' field puts it back before it ends.
    ''' </summary>
    Shared ReadOnly Property F As Global.DynoMonitor.DynoMonitor
        Get
            Return App.Form
        End Get
    End Property

    Shared Function A(name As String) As Object
        ' Fields come back as Object, so callers can index arrays, compare values or call members
        ' on the result through late binding.
        Return App.Fld(F, name)
    End Function

    ''' <summary>A DAQ calibration file in DAQSaveCal's line order: 16 channels, "Half" scaled 0.5 + 10, "Off" off.</summary>
    Shared Function DaqCalFile() As String
        ' DAQ settings load from this file, and a later save by the program rewrites it, so tests
        ' check the file itself to see what was kept.
        Dim file = Path.Combine(App.Dir, "DAQCal.CSV")
        ' Channel lines hold label, factor, offset, two range values, filter and on flag; the
        ' saved "Boost" line shows the filter as the sixth field.
        Dim l As New List(Of String) From {"DAQ test", "Version,1", "DAQ Com Port, 4", "DAQ Baud Rate, 19200", "Graph Max X, 1000",
            "Graph Scrole Time, 30", "Delta T, 1", "Save Interval, 1", "Channels, 16", "TC1 C,1,0,0,1000,0,True",
            "Half,.5,10,0,1000,0,True", "Off,1,0,0,1000,0,False"}
        ' Ch4 to Ch16 give 3 + 13 = 16 channel lines, matching "Channels, 16".
        For i = 4 To 16 : l.Add("Ch" & i & ",1,0,0,1000,0,True") : Next
        l.AddRange(Enumerable.Repeat("x, 0", 10))
        ' The logging file is the form's current SaveFile, so loading this file leaves the log
        ' where it was.
        l.Add("Dataloging File," & A("SaveFile"))
        l.AddRange(Enumerable.Repeat("x, 0", 9))
        l.AddRange({"3D Filename,", "Dyno,False", "Title,T", "DAQ Alarm,False", "Spare,0", "Spare,0"})
        IO.File.WriteAllLines(file, l)
        Return file
    End Function

    ''' <summary>The lines the log got after its first n characters.</summary>
    Shared Function LogLines(n As Integer) As String()
        ' Cutting off the first n characters (the log length taken before a test) limits the
        ' search to text written during that test; a trailing newline leaves an empty last
        ' element.
        Return App.ReadShared(A("SaveFile")).Substring(n).Split({vbCrLf, vbLf}, StringSplitOptions.None)
    End Function

    ''' <summary>The log's last whole line when at least 3 follow the first line holding marker after the log's first n characters.</summary>
    Shared Function LogRowAfter(marker As String, n As Integer) As String()
        Dim rows = LogLines(n)
        Dim i = Array.FindIndex(rows, Function(r) r.Contains(marker))
        ' i + 5 <= length leaves at least four elements after the marker line. The last one is the
        ' empty or half-written tail, so at least three whole lines follow. For example, a marker
        ' at 2 in 7 elements returns element 5.
        If i < 0 OrElse i + 5 > rows.Length Then Return Nothing
        ' Length - 2 skips that tail and takes the newest complete row.
        Return rows(rows.Length - 2).Split(","c)
    End Function

    ''' <summary>Waits until the controller has sent n more frames.</summary>
    Shared Sub Frames(n As Integer)
        Dim t0 As Double = A("time")
        ' Each frame moves time on by about 0.2. The 0.05 slack absorbs rounding, so Frames(4)
        ' waits until time reaches t0 + 0.75.
        Assert.True(App.WaitFor(Function() A("time") >= t0 + 0.2 * n - 0.05), "no controller frames")
    End Sub

    ''' <summary>Starts stand-ins (start-devices.sh arguments) on ports of this test's own.</summary>
    Shared Function StartDevices(args As String) As Process
        Return App.StartDevices(App.Dir, args, App.OnlinePort + 10100)
    End Function

    Shared Sub EmissionsOn(port As Integer, type As Integer)
        ' Port and analyser type are set before the click, so the button works with them.
        App.SetFld(F, "EmisCompt", port) : App.SetFld(F, "EAType", type)
        App.Ui(Sub() F.ButEmiss.PerformClick())
        ' Both the emiss flag and the lamp text must change before the analyser counts as running.
        Assert.True(App.WaitFor(Function() A("emiss") AndAlso F.Lemion.Text = "ON"))
    End Sub

    Shared Sub EmissionsOff()
        App.Ui(Sub()
                   ' The button toggles, so it is clicked only when the analyser is on; a second
                   ' click would switch it back on.
                   If A("emiss") Then F.ButEmiss.PerformClick()
                   ' The port is closed here as well, so the next test can open the same COM
                   ' number again.
                   F.EMISport.Close()
               End Sub)
        ' COM3 and type 0 are the starting values other tests expect.
        App.SetFld(F, "EmisCompt", 3) : App.SetFld(F, "EAType", 0)
    End Sub

    <Fact>
    Public Sub DaqShowsScaledChannelsAndLogsThem()
        Dim cal = DaqCalFile(), d As Global.DynoMonitor.DaqForm = A("daqform")
        ' The log length before the run marks where this test's rows begin.
        Dim n = App.ReadShared(A("SaveFile")).Length
        ' Post does not wait for the click, because the click blocks on prompts: first the port
        ' number, then the calibration file.
        App.Post(Sub() F.ButDaq.PerformClick())
        App.Answer("4")
        App.Answer(cal)
        Try
            ' TB1 above 15 and more than 40 characters of raw text mean a full frame has been
            ' parsed, not a partial one. The wait allows up to 15 s.
            Assert.True(App.WaitFor(Function() d.Visible AndAlso Val(d.TB1.Text) > 15 AndAlso Len(d.TextBox1.Text) > 40, 15), "no DAQ readings")
            ' One UI call reads every box, so all readings come from the same frame.
            Dim shown As String() = App.Ui(Function() {d.TextBox1.Text, d.TB1.Text, d.TB2.Text, d.TB3.Text, d.DL1.Text, d.DL2.Text, F.DaqBox.Text, d.TextBox2.Text})
            Dim raw = shown(0).Split(","c)
            ' Channel 1 has factor 1 and offset 0, so it shows its raw reading.
            Assert.Equal(Val(raw(0)), Val(shown(1)), 3)
            ' For example, a raw 20 on the "Half" channel shows 0.5 x 20 + 10 = 20.
            Assert.Equal(0.5 * Val(raw(1)) + 10, Val(shown(2)), 3)
            ' Channel 3 is off, so TB3 reads OFF. The two labels follow, then the main form's DAQ
            ' box and the port text.
            Assert.Equal({"OFF", "TC1 C", "Half", "ON", " 4"}, shown.Skip(3))
            ' The first DAQ record names the channels that are on; the rows after it carry their values.
            Assert.True(App.WaitFor(Function() LogRowAfter("""TC1 C"",""Half"",""Ch4""", n) IsNot Nothing), "no DAQ columns in the log")
            Dim row = LogRowAfter("""TC1 C"",""Half"",""Ch4""", n)
            Dim labels = LogLines(n).First(Function(r) r.Contains("""TC1 C""")).Split(","c)
            Assert.Equal(labels.Length, row.Length)
            Dim c = Array.IndexOf(labels, """TC1 C""")
            ' The "Off" channel is left out of the log, so the header runs TC1 C, Half, then Ch4
            ' to Ch16. Ch16 therefore sits 2 + 12 = 14 places after TC1 C.
            Assert.Equal("""Ch16""", labels(c + 14))
            Assert.InRange(Val(row(c)), 15, 700)
        Finally
            ' The switch-off is conditional because the button toggles.
            App.Ui(Sub() If A("daqon") Then F.ButDaq.PerformClick())
        End Try
        Assert.False(App.Ui(Function() d.Visible))
        Assert.Equal("OFF", App.Ui(Function() F.DaqBox.Text))
        ' The file now has spaces the test file did not have, so switching off wrote the
        ' calibration back.
        Assert.Contains("Half, .5, 10, 0, 1000, 0,True", IO.File.ReadAllText(cal))
        ' Off leaves COM4 open; on again with a port that is not there, and then another, DAQ stays off.
        Dim done = App.Post(Sub() F.ButDaq.PerformClick())
        App.Answer("17")
        App.Answer(cal)
        App.Answer("18")
        App.Answer()
        Assert.True(done.AsyncWaitHandle.WaitOne(20000))
        Assert.False(App.Ui(Function() A("daqon") OrElse F.DAQport.IsOpen OrElse d.Visible))
        ' The DAQ port is set back to 4 after the failed attempts.
        App.SetFld(F, "daqcompt", 4)
    End Sub

    <Fact>
    Public Sub DaqCalFormEditsAreSavedAndLoadedBack()
        Dim cal = DaqCalFile(), c As Global.DynoMonitor.DaqCal = A("daqcal"), log As String = A("SaveFile")
        ' The form's last field (channel 16's filter) is filled last on showing.
        Dim show = Sub()
                       ' Clearing the last field first lets the wait below detect a fresh fill
                       ' rather than text left over from an earlier show.
                       App.Ui(Sub() A("ts")(16).Text = "")
                       App.Post(Sub() F.DaqCalBut.PerformClick())
                       App.Answer(cal)
                       Assert.True(App.WaitFor(Function() c.Visible AndAlso A("ts")(16).Text <> ""))
                   End Sub
        show()
        ' Each channel has its own offset box: channel 33's keeps its text when channel 23's changes.
        Dim ofs33 As String = App.Ui(Function() A("tbd")(33).Text)
        App.Ui(Sub() A("tbd")(23).Text = "-23")
        Assert.Equal(ofs33, App.Ui(Function() A("tbd")(33).Text))
        ' These come from the file: channel 2 is "Half" with 0.5 and 10, channel 3 is unticked,
        ' the port is 4 and there are 16 channels.
        Assert.Equal({"Half", "0.5", "10", "False", "4", "16"}, App.Ui(Function() {A("lcd")(2).Text, A("tf")(2).Text, A("tbd")(2).Text,
                                                                             A("acb")(3).Checked.ToString(), c.DPBox.Text, c.DCBox.Text}))
        App.Ui(Sub()
                   ' A filter of 0.995 is entered to see it limited on save.
                   A("lcd")(2).Text = "Boost" : A("tf")(2).Text = "2" : A("tbd")(2).Text = "-1" : A("ts")(2).Text = "0.995"
                   ' This button saves the edits to the calibration file and closes the form.
                   c.ButAnaClose.PerformClick()
               End Sub)
        Assert.False(App.Ui(Function() c.Visible))
        Dim text = IO.File.ReadAllText(cal)
        ' The filter is held at 0.99; the log file named in the file is kept.
        Assert.Contains("Boost, 2,-1, 0, 1000, .99,True", text)
        Assert.Contains("Dataloging File," & log, text)
        ' Showing the form again reloads the file, so the saved values must come back.
        show()
        Assert.Equal({"Boost", "2", "-1", "0.99"}, App.Ui(Function() {A("lcd")(2).Text, A("tf")(2).Text, A("tbd")(2).Text, A("ts")(2).Text}))
        ' Button1 closes the form; SaveFile must stay the log the file names.
        App.Ui(Sub() c.Button1.PerformClick())
        Assert.False(App.Ui(Function() c.Visible))
        Assert.Equal(log, A("SaveFile"))
    End Sub

    <Fact>
    Public Sub DaqParseSkipsBadFramesAndScalesFiltersChannels()
        Dim d As Global.DynoMonitor.DaqForm = A("daqform")
        Dim parse = Function(frame As String) As String()
                        Return App.Ui(Function()
                                          ' RxDAQ is set and DAQParse is called directly on the UI
                                          ' thread, as if the frame had just arrived.
                                          App.SetFld(F, "RxDAQ", frame)
                                          App.Run(F, "DAQParse")
                                          Return {d.TextBox1.Text, d.TB1.Text, d.TB2.Text, d.TB3.Text}
                                      End Function)
                    End Function
        ' These arrays are taken from the form once. Setting their elements below changes what
        ' DAQParse uses, because the test and the form hold the same arrays.
        Dim v As Double() = A("DAQval"), fact As Double() = A("danafact"), ofs As Double() = A("danaofs"), filt As Double() = A("danafilt"), onv As Boolean() = A("danaon")
        App.Ui(Sub()
                   ' Only three channels are parsed, so the short test frames cover every channel.
                   App.SetFld(F, "danach", 3)
                   v(1) = 10 : fact(1) = 2 : ofs(1) = 0 : filt(1) = 0.8 : onv(1) = True
                   v(2) = 0 : fact(2) = 0.5 : ofs(2) = 10 : filt(2) = 0 : onv(2) = True
                   v(3) = 7 : fact(3) = 1 : ofs(3) = 0 : filt(3) = 0 : onv(3) = False
               End Sub)
        Try
            ' New value = old x filter + (1 - filter) x (reading x factor + offset).
            Assert.Equal({"10,30,40,0000000000", " 12", " 25", "OFF"}, parse("10,30,40,0000000000"))
            ' The off channel's value is still stored, even though it shows OFF.
            Assert.Equal(40.0, v(3))
            ' A frame under 20 characters is shown but leaves every channel as it was.
            Assert.Equal({"1,2,3", " 12", " 25", "OFF"}, parse("1,2,3"))
            ' A reading too large for a Single is taken as the channel's last value.
            parse("10,30,9e99,00000000000")
            ' 9e99 overflows a Single, so channel 3 keeps 40.
            Assert.Equal(40.0, v(3))
        Finally
            ' Channel count 16 matches the calibration the other tests load.
            App.SetFld(F, "danach", 16)
        End Try
    End Sub

    <Fact>
    Public Sub DaqAlarmStopsTheDynoAndNamesTheChannel()
        Dim v As Double() = A("DAQval"), max As Double() = A("danamax"), onv As Boolean() = A("danaon"), label As String() = A("danalabel")
        App.Ui(Sub()
                   ' Every other channel is cleared, so only channel 5 can go over its limit.
                   Array.Clear(v, 0, v.Length)
                   ' 650 is above the 600 limit, but the channel starts off.
                   v(5) = 650 : max(5) = 600 : onv(5) = False : label(5) = "EGT"
                   ' daqon and daqfirst are set so the frame loop treats the DAQ as running.
                   App.SetFld(F, "daqalarm", True) : App.SetFld(F, "daqfirst", False) : App.SetFld(F, "daqon", True)
               End Sub)
        Try
            ' A channel that is off never alarms.
            Frames(4)
            ' After four controller frames, the off channel has raised no alarm.
            Assert.Equal(0, A("alarm"))
            App.Ui(Sub() onv(5) = True)
            ' The alarm label shows the channel's label and value, on red.
            Assert.True(App.WaitFor(Function() F.Label11.Text = "EGT: 650" AndAlso F.Label11.BackColor = Color.Red), "no DAQ alarm")
            Assert.Equal(1, A("alarm"))
        Finally
            App.SetFld(F, "daqalarm", False) : App.SetFld(F, "daqon", False)
            ' AlarmReset clears the label back to " OK " for other tests.
            App.Ui(Sub() F.AlarmReset.PerformClick())
            Assert.True(App.WaitFor(Function() F.Label11.Text = " OK "))
        End Try
    End Sub

    <Fact>
    Public Sub FuelScaleOnComShowsWeightAndRate()
        App.Post(Sub() F.Fuelbut.PerformClick())
        ' "2" is the COM port number the click asks for.
        App.Answer("2")
        Try
            ' The weight is shown at once, while the rate box still shows how much of its window
            ' is left.
            Assert.True(App.WaitFor(Function() F.FSport.IsOpen AndAlso Val(F.TBFW.Text) > 500 AndAlso F.TextBox26.Text.StartsWith("PEND:")), "no fuel weight")
            ' The rate needs 160 weights (five a second) before it shows, in g/min.
            Assert.True(App.WaitFor(Function() Not F.TextBox26.Text.StartsWith("PEND"), 60), "no fuel rate")
            Assert.InRange(Val(App.Ui(Function() F.TextBox26.Text)), 12, 40)
            ' BSFC (g/kWh) follows while the dyno makes power.
            Dim bsfc As String = App.Ui(Function() F.TextBox27.Text)
            ' Commas are removed because BSFC can be shown with a thousands separator. The text
            ' must also change from its earlier value.
            Assert.True(App.WaitFor(Function() F.TextBox27.Text <> bsfc AndAlso Val(F.TextBox27.Text.Replace(",", "")) > 0), "no BSFC")
        Finally
            App.Ui(Sub() If A("FSon") Then F.Fuelbut.PerformClick())
        End Try
        Assert.False(App.Ui(Function() F.FSport.IsOpen))
        ' Switching off resets both boxes to their off texts.
        Assert.True(App.WaitFor(Function() F.TextBox26.Text = "N/A" AndAlso F.TBFW.Text = " OFF "))
        ' A port that is not there, and then another: the scale stays off.
        Dim done = App.Post(Sub() F.Fuelbut.PerformClick())
        App.Answer("17")
        App.Answer("18")
        App.Answer()
        Assert.True(done.AsyncWaitHandle.WaitOne(20000))
        Assert.False(App.Ui(Function() A("FSon") OrElse F.FSport.IsOpen))
        ' The source and port are put back after the answers given above.
        App.SetFld(F, "fSource", "COM") : App.SetFld(F, "fscompt", 2)
    End Sub

    <Fact>
    Public Sub FuelWeightFromAnalogOrDaqChannel()
        Dim v As Double() = A("DAQval")
        Try
            App.Post(Sub() F.Fuelbut.PerformClick())
            ' "A4" takes the weight from analog input 4 instead of a COM port.
            App.Answer("A4")
            Assert.True(App.WaitFor(Function() Math.Abs(Val(F.TBFW.Text) - Global.DynoMonitor.DefineGlobals.analog(4)) < 0.0001 AndAlso F.TextBox26.Text.StartsWith("PEND:")), "no analog fuel weight")
            ' The scale is switched off before it is reselected with another source.
            App.Ui(Sub() F.Fuelbut.PerformClick())
            App.Ui(Sub()
                       v(3) = 1234.5
                       ' daqon is set so the program accepts a DAQ channel as the weight source.
                       App.SetFld(F, "daqon", True)
                   End Sub)
            App.Post(Sub() F.Fuelbut.PerformClick())
            ' "D3" reads DAQ channel 3, which holds 1234.5.
            App.Answer("D3")
            Assert.True(App.WaitFor(Function() F.TBFW.Text = " 1234.5" AndAlso F.TextBox26.Text.StartsWith("PEND:")), "no DAQ fuel weight")
        Finally
            App.SetFld(F, "daqon", False)
            App.Ui(Sub() If A("FSon") Then F.Fuelbut.PerformClick())
            App.SetFld(F, "fSource", "COM") : App.SetFld(F, "fscompt", 2)
        End Try
    End Sub

    ''' <summary>Feeds FuelRate weights dt s apart falling at gps g/s as its sample at+1 (160 fills the window), with power pw W.</summary>
    Shared Function Burn(gps As Double, pw As Double, Optional at As Integer = 159, Optional dt As Double = 0.25) As String()
        Return App.Ui(Function()
                          Dim fwt As Single(,) = A("fwt")
                          ' This is the time since tstart in tenths of a second (864000 per day),
                          ' truncated, then turned back into seconds.
                          Dim t As Double = Int(864000 * (Now.ToOADate - A("tstart"))) / 10
                          For i = 1 To 159
                              ' Column 1 is weight and column 2 is time. With gps 1 and dt 0.25,
                              ' sample 1 is 12000 g at t - 39.75 and sample 159 is 11960.5 at t -
                              ' 0.25.
                              fwt(i, 1) = 12000 - gps * dt * (i - 1) : fwt(i, 2) = t - dt * (160 - i)
                          Next
                          ' FuelWt continues the same fall as the current weight at time t, and
                          ' "find" tells FuelRate where in the window it is.
                          App.SetFld(F, "find", at) : App.SetFld(F, "power", pw) : App.SetFld(F, "FuelWt", 12000 - gps * dt * 159)
                          App.Run(F, "FuelRate")
                          Return {F.TextBox26.Text, F.TextBox27.Text}
                      End Function)
    End Function

    <Fact>
    Public Sub FuelRateOverTheWindowAndBsfc()
        Dim shown As String = App.Ui(Function() F.TextBox27.Text)
        ' The starting average rate is 30 and the starting BSFC is 180, so the blended results can
        ' be worked out.
        App.SetFld(F, "FSon", True) : App.SetFld(F, "fcav", 30) : App.SetFld(F, "bsfc", 180)
        Try
            ' 1 g/s is 60 g/min, taken in at 5 %: 31.5 g/min; BSFC 60 x rate / kW, taken in at 10 %: 180.9 g/kWh.
            Dim r = Burn(1, 10000)
            Assert.Equal(31.5, Val(r(0)), 1)
            ' 180.9 shows rounded to "181".
            Assert.Equal("181", r(1))
            ' Rates of 500 g/min and more are dropped.
            Dim r2 = Burn(10, 10000)
            ' 10 g/s is 600 g/min, so the rate is dropped and the average stays 31.5.
            Assert.Equal(r(0), r2(0))
            ' Without power BSFC stays.
            r = Burn(1, 0)
            ' 0.95 x 31.5 + 0.05 x 60 = 32.9.
            Assert.Equal(0.95 * 31.5 + 3, Val(r(0)), 1)
            ' With zero power, BSFC keeps the text from the dropped run.
            Assert.Equal(r2(1), r(1))
            ' Until the window is full the share still to fill shows; a window under a second starts again.
            Assert.Equal("PEND: 50", Burn(1, 0, 79)(0))
            ' 159 x 0.005 s is under a second, so the window restarts and nearly all of it shows
            ' as still to fill.
            Assert.Equal("PEND: 99", Burn(1, 0, 150, 0.005)(0))
        Finally
            App.SetFld(F, "FSon", False) : App.SetFld(F, "find", 0) : App.SetFld(F, "fcav", 0) : App.SetFld(F, "bsfc", 0)
            ' The display texts are restored because this test wrote them directly.
            App.Ui(Sub()
                       F.TextBox26.Text = "N/A" : F.TextBox27.Text = shown
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub EmissionsType0And1ReachReadoutsAndLog()
        Dim dev = StartDevices("emissions1 6")
        Try
            ' A port that is not there, and then another: the analyser stays off.
            App.SetFld(F, "EmisCompt", 17)
            Dim done = App.Post(Sub() F.ButEmiss.PerformClick())
            App.Answer("18")
            App.Answer()
            Assert.True(done.AsyncWaitHandle.WaitOne(20000))
            Assert.False(App.Ui(Function() A("emiss") OrElse F.EMISport.IsOpen))
            Dim n = App.ReadShared(A("SaveFile")).Length
            EmissionsOn(3, 0)
            Dim gas = Function() As Double()
                          ' Mid skips each label prefix, for example "O2: 1.05" gives " 1.05", and
                          ' Val ignores the leading space.
                          Return {Val(Mid(F.Lo2.Text, 4)), Val(Mid(F.Lco2.Text, 5)), Val(Mid(F.Lco.Text, 4)), Val(Mid(F.Lhc.Text, 4)), Val(Mid(F.Lnox.Text, 5)), Val(Mid(F.LLamb.Text, 5))}
                      End Function
            Dim inRange = Function(g As Double()) g(0) < 4 And g(1) > 10 And g(1) < 16 And g(2) < 5 And g(3) >= 50 And g(3) < 400 And g(4) >= 50 And g(5) > 12 And g(5) < 17
            Const header = """O2"",""CO2"",""CO"",""HC"",""NOx"",""AFR"",""Smoke%"",""K"""
            Assert.True(App.WaitFor(Function() inRange(gas()), 15), "type 0 readouts: " & String.Join(" ", CType(App.Ui(gas), Double())))
            Assert.True(App.WaitFor(Function() LogRowAfter(header, n) IsNot Nothing), "no emissions columns in the log")
            Dim row = LogRowAfter(header, n)
            ' Log columns 18 to 23 hold O2, CO2, CO, HC, NOx and AFR, in the order the readouts
            ' are checked.
            Assert.True(inRange(row.Skip(18).Take(6).Select(Function(x) Val(x)).ToArray()), String.Join(",", row))
            App.Ui(Sub() F.ButEmiss.PerformClick())
            ' Switching off clears the readouts.
            Assert.True(App.WaitFor(Function() F.Lemion.Text = "OFF" AndAlso F.Lco2.Text = ""))

            Assert.True(App.WaitFor(Function() IO.File.Exists(Path.Combine(App.Dir, "COM6")), 120), "no type 1 analyser")
            App.SetFld(F, "elam", 0)
            n = App.ReadShared(A("SaveFile")).Length
            EmissionsOn(6, 1)
            Assert.True(App.WaitFor(Function() inRange(gas()), 15), "type 1 readouts: " & String.Join(" ", CType(App.Ui(gas), Double())))
            Assert.True(App.WaitFor(Function() LogRowAfter(header, n) IsNot Nothing), "no type 1 columns in the log")
            Assert.True(inRange(LogRowAfter(header, n).Skip(18).Take(6).Select(Function(x) Val(x)).ToArray()))
        Finally
            EmissionsOff()
            Process.Start("kill", "-TERM " & dev.Id).WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub EmissionsFramesAreReadAtTheirOffsets()
        ' socat joins COM7 and COM8 in the test folder. The app reads COM7 and the test writes
        ' COM8.
        Dim pty = Process.Start(New ProcessStartInfo("socat", "PTY,link=COM7,raw,echo=0 PTY,link=COM8,raw,echo=0") With {.UseShellExecute = False, .WorkingDirectory = App.Dir})
        Dim port As New IO.Ports.SerialPort("COM8")
        Dim shown = Function() As String()
                        Return {F.Lo2.Text, F.Lco2.Text, F.Lco.Text, F.Lhc.Text, F.Lnox.Text, F.LLamb.Text, F.LS1.Text, F.LS2.Text}
                    End Function
        Try
            ' The link file must exist before the port can be opened.
            Assert.True(App.WaitFor(Function() IO.File.Exists(Path.Combine(App.Dir, "COM8"))))
            port.Open()
            EmissionsOn(7, 0)
            ' Type 0: byte 1 = 6, then 16-bit little-endian words at bytes 8 CO2, 10 CO, 12 HC, 16 O2, 18 NOx, 20 AFR, 28 smoke, 30 K.
            Dim frame = Function(first As Byte, words As Integer()) As Byte()
                            Dim b(35) As Byte
                            b(0) = first
                            Dim at = {8, 10, 12, 16, 18, 20, 28, 30}
                            For i = 0 To 7
                                ' The low byte goes before the high byte, so 1234 becomes 210 then
                                ' 4 (4 x 256 + 210).
                                b(at(i) - 1) = words(i) And 255 : b(at(i)) = words(i) >> 8
                            Next
                            Return b
                        End Function
            port.Write(frame(6, {1234, 567, 321, 105, 876, 1420, 123, 456}), 0, 36)
            ' CO2 1234 / 100 = 12.34, CO 567 / 1000 = .567, O2 105 / 100 = 1.05, AFR 1420 / 100 =
            ' 14.2, smoke 123 / 10 = 12.3 and K 456 / 1000 = .456.
            Dim want = {"O2: 1.05", "CO2: 12.34", "CO: .567", "HC: 321", "NOx: 876", "AFR: 14.2", "Smoke%: 12.3", "K:  .456"}
            Assert.True(App.WaitFor(Function() shown().SequenceEqual(want)), String.Join("|", CType(App.Ui(shown), String())))
            ' A frame that does not start with 6 is dropped; smoke readouts clear 2 s after the last good frame.
            port.Write(frame(7, {999, 999, 999, 999, 999, 999, 999, 999}), 0, 36)
            ' The rejected frame's bytes must still be read off the port; the wait allows up to 6
            ' s.
            Assert.True(App.WaitFor(Function() F.LS1.Text = "" AndAlso F.EMISport.BytesToRead = 0, 6))
            ' The six gas readouts keep the good frame's values, not 999.
            Assert.Equal(want.Take(6), CType(App.Ui(shown), String()).Take(6))
            App.Ui(Sub() F.ButEmiss.PerformClick())
            ' Type 1: text from "Gas": CO cols 4-8, CO2 9-13, HC 14-17, O2 19-22, lambda 24-28, NOx 29-33, AFR 34-38.
            EmissionsOn(7, 1)
            ' The fields are fixed-width: " 0.57" fills columns 4-8, "13.50" columns 34-38. Lambda
            ' is read but not checked here.
            port.Write("17" & vbCrLf & "Gas" & " 0.57" & " 9.87" & " 222" & " 2.10" & " 1.000" & "  543" & "13.50" & vbCrLf)
            ' The values are shown with trailing zeros dropped, for example 2.10 as 2.1.
            Assert.True(App.WaitFor(Function() shown().Take(6).SequenceEqual({"O2: 2.1", "CO2: 9.87", "CO: .57", "HC: 222", "NOx: 543", "AFR: 13.5"})), String.Join("|", CType(App.Ui(shown), String())))
        Finally
            EmissionsOff()
            port.Close()
            pty.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub DataFileRowsLineUpWithTheirHeaderWithEmissionsAndDaq()
        Dim dat = Path.Combine(App.Dir, "EmisDaq.DAT"), v As Double() = A("DAQval"), onv As Boolean() = A("danaon"), label As String() = A("danalabel")
        ' Channel 2's old flag and label are kept so the finally block can put them back.
        Dim was = {onv(2), label(2)}
        EmissionsOn(3, 0)
        Try
            App.Ui(Sub()
                       onv(2) = True : label(2) = "Probe"
                       App.SetFld(F, "savedat", False) : App.SetFld(F, "efirst", False)
                       ' The data file gets DAQ columns only while DAQ is on.
                       App.SetFld(F, "daqon", True) : App.SetFld(F, "daqfirst", False)
                   End Sub)
            ' The save button asks for the file name; this first click starts saving.
            Dim done = App.Post(Sub() F.ButSav.PerformClick())
            App.Answer(dat)
            Assert.True(done.AsyncWaitHandle.WaitOne(20000))
            Const k = 2
            Dim gas As Double() = App.Ui(Function()
                                             ' The channel value and the second click share one UI
                                             ' call, so the written row holds 1234.5 and the gases
                                             ' read here.
                                             v(k) = 1234.5
                                             F.ButSav.PerformClick()
                                             Return New Double() {A("eo2"), A("esmok2")}
                                         End Function)
            Dim l = File.ReadAllLines(dat), head = l(1).Split(","c), row = l(3).Split(","c)
            ' Emission columns come before the DAQ channels, in the header as in the rows.
            Assert.Equal(head.Length, row.Length)
            Assert.Equal(gas(0), Val(row(Array.IndexOf(head, """O2"""))), 3)
            ' The "K" column holds esmok2.
            Assert.Equal(gas(1), Val(row(Array.IndexOf(head, """K"""))), 3)
            Assert.Equal(1234.5, Val(row(Array.IndexOf(head, """" & label(k) & """"))))
        Finally
            App.Ui(Sub()
                       App.SetFld(F, "daqon", False) : App.SetFld(F, "savedat", False)
                       onv(2) = was(0) : label(2) = was(1)
                   End Sub)
            EmissionsOff()
        End Try
    End Sub

    ''' <summary>Ticks the OBD window's boxes (1-11) listed, unticks the rest.</summary>
    Shared Sub Tick(ParamArray boxes As Integer())
        App.Ui(Sub()
                   For i = 1 To 11
                       ' All 11 boxes are set, so boxes not listed end up unticked; Tick() with no
                       ' arguments unticks them all.
                       A("OBDCB")(i).Checked = boxes.Contains(i)
                   Next
               End Sub)
    End Sub

    Shared Sub ObdOff()
        ' Polling stops before the window is switched off.
        Tick()
        App.Ui(Sub() If A("OBD") Then F.ButOBD.PerformClick())
        Assert.False(App.Ui(Function() A("FOBD").Visible OrElse F.OBDport.IsOpen))
    End Sub

    <Fact>
    Public Sub ObdAsksTheTickedPidsShowsThemAndSendsByHand()
        Dim o As Global.DynoMonitor.OBD = A("FOBD")
        ' Port 0 means none is set, so the click asks for one.
        App.SetFld(F, "obdcom", 0)
        ' No port yet: the program asks for its number and baud rate.
        App.Post(Sub() F.ButOBD.PerformClick())
        App.Answer("5")
        App.Answer("38400")
        Try
            Assert.True(App.WaitFor(Function() o.Visible AndAlso F.OBDport.IsOpen))
            Assert.Equal("COM5", F.OBDport.PortName)
            Tick(1, 5, 9)
            ' Boxes 1, 5 and 9 ask PIDs 05, 0C and 11, sent as one mode 01 request.
            Assert.True(App.WaitFor(Function() o.TBOut.Text = "01050C11" AndAlso o.TBIn.Text.StartsWith("41 05 ") AndAlso
                                        Val(o.TextBox1.Text) >= 20 AndAlso Val(o.TextBox5.Text) >= 500 AndAlso o.TextBox9.Text <> ""),
                        "no OBD values: " & App.Ui(Function() String.Join("|", o.TBOut.Text, o.TBIn.Text, o.TextBox1.Text, o.TextBox5.Text, o.TextBox9.Text)))
            ' PID 11 is x / 255, so it lies between 0 and 1.
            Assert.InRange(Val(App.Ui(Function() o.TextBox9.Text)), 0, 1)
            Tick()
            ' After unticking, three frames pass so polling stops and cannot overwrite the manual
            ' answer.
            Frames(3)
            App.Ui(Sub()
                       o.TBOut.Text = "010D"
                       o.Button1.PerformClick()
                   End Sub)
            ' "??" matches the single data byte of PID 0D.
            Assert.True(App.WaitFor(Function() o.TBIn.Text Like "41 0D ??"), "no answer to 010D: " & App.Ui(Function() o.TBIn.Text & "|" & o.TBOut.Text))
        Finally
            ObdOff()
        End Try
    End Sub

    <Fact>
    Public Sub ObdPortThatDoesNotOpenLeavesTheWindowOffline()
        Dim o As Global.DynoMonitor.OBD = A("FOBD")
        Try
            ' 0 = offline, and a port that does not exist either, with the dyno port set: the window shows, closed.
            For Each answer In {"0", "19"}
                ' The port is reset on each pass, so the click asks again.
                App.SetFld(F, "obdcom", 0)
                App.Post(Sub() F.ButOBD.PerformClick())
                App.Answer(answer)
                App.Answer("38400")
                ' Port 19 fails, which brings one more prompt to answer.
                If answer = "19" Then App.Answer()
                Assert.True(App.WaitFor(Function() o.Visible), "no OBD window after " & answer)
                Assert.Equal("CLOSED", App.Ui(Function() o.L1.Text))
                Assert.False(F.OBDport.IsOpen)
                ObdOff()
            Next
        Finally
            ' COM5 is where the other OBD tests expect the scanner.
            App.SetFld(F, "obdcom", 5)
        End Try
    End Sub

    <Fact>
    Public Sub ObdPidFormulas()
        Dim o As Global.DynoMonitor.OBD = A("FOBD")
        ' Box i asks PID pid(i) with size(i) data bytes.
        Dim pid = {"", "05", "04", "0A", "0B", "0C", "0D", "0E", "10", "11", "14", "15"}
        ' Index 0 is unused, so box i matches element i.
        Dim size = {0, 1, 1, 1, 1, 2, 1, 1, 2, 1, 2, 2}
        Dim value = Function(p As String, x As Integer) As Double
                        Select Case p
                            Case "05" : Return x - 40
                            Case "04", "11" : Return x / 255
                            Case "0A" : Return x * 3
                            Case "0C" : Return x / 4
                            Case "0E" : Return x / 2 - 64
                            Case "10" : Return x / 100
                            ' Only the first of the two bytes is used.
                            Case "14", "15" : Return Int(x / 256) / 200
                        End Select
                        Return x
                    End Function
        ' True when every box shows the value its PID has in the last answer.
        Dim agree = Function() As Boolean
                        Dim h = o.TBIn.Text.Split(" "c), k = 1
                        ' "41" plus 11 PIDs plus 15 data bytes (1+1+1+1+2+1+1+2+1+2+2) makes 27
                        ' fields.
                        If h(0) <> "41" Or h.Length <> 27 Then Return False
                        For i = 1 To 11
                            If h(k) <> pid(i) Then Return False
                            ' The first byte is the high byte.
                            Dim x = CInt("&H" & h(k + 1)) : If size(i) = 2 Then x = x * 256 + CInt("&H" & h(k + 2))
                            If Math.Abs(Val(A("OBDTB")(i).Text) - value(pid(i), x)) > 0.001 Then Return False
                            ' Move past the PID and its data bytes to the next PID.
                            k += size(i) + 1
                        Next
                        Return True
                    End Function
        App.SetFld(F, "obdcom", 5) : App.SetFld(F, "obdBR", 38400)
        ' With the port and baud rate set, the click opens COM5 without prompts.
        App.Ui(Sub() F.ButOBD.PerformClick())
        Try
            Tick(1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11)
            Assert.True(App.WaitFor(agree, 15), "boxes: " & App.Ui(Function() String.Join(" ", Enumerable.Range(1, 11).Select(Function(i) CStr(A("OBDTB")(i).Text)))) & " answer: " & App.Ui(Function() o.TBIn.Text))
        Finally
            ObdOff()
        End Try
    End Sub
End Class
