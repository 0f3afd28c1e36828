Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports G = DynoMonitor.DefineGlobals

''' <summary>The tune table, the comms window, the online dyno server and the "chose" start.</summary>
<Collection("app")>
Public Class ToolTests

    ''' <summary>
    ''' The program's main form, shared by every test in the app collection; tests that change its
    ''' globals, port or online state put them back in Finally blocks.
    ''' </summary>
    ReadOnly f As Global.DynoMonitor.DynoMonitor = App.Form

    ''' <summary>
    ''' Returns the tune form held in the main form's Ftune field, so tests reach its controls and
    ''' private table without opening it.
    ''' </summary>
    Function Tune() As Global.DynoMonitor.Ftune
        Return App.Fld(f, "Ftune")
    End Function

    ''' <summary>A tune file as the tune form's Close writes it: 5 x 4 cells, X bins 1000-5000, Y bins
    ''' 25-100, targets 14.7 (cell 5,4: 0), measured 13.5, corrections 0 (cell 5,4: 7).</summary>
    Shared Sub WriteTune(file As String)
        ' Line order matters: the save test expects Accumulate at index 9 of the file Close
        ' writes, the same place it has here.
        Dim l As New List(Of String) From {"Tune Boss Version, 1", "Title,Test tune", "X Title,Dyno RPM", "Y Title,Throttle",
            "Z Title,AFR", "X Channel,RPM1", "Y Channel,Throttle", "Z Channel,A1", "Accumulation Factor, .5", "Accumulate?,True",
            "Table X Cols, 5", "Table Y Rows, 4", "X Bins,1000,2000,3000,4000,5000", "Y Bins,25,50,75,100"}
        ' Cell (5,4) gets a zero target so the fuel-mode test can show that a zero target leaves
        ' that cell's correction as it was.
        For j = 1 To 4
            l.Add("Targ Row,14.7,14.7,14.7,14.7," & If(j = 4, "0", "14.7"))
        Next
        For j = 1 To 4
            l.Add("ACT Row,13.5,13.5,13.5,13.5,13.5")
        Next
        For j = 1 To 4
            ' The 7 in cell (5,4) is the correction that the zero-target case must keep.
            l.Add("CORR Row,0,0,0,0," & If(j = 4, "7", "0"))
        Next
        l.Add("Fuel,False")
        IO.File.WriteAllLines(file, l)
    End Sub

    ''' <summary>Feeds one reading (rpm, throttle %, analog 1) to the hidden tune form's main on the UI
    ''' thread, puts the live readings back, and returns the cell it landed in.</summary>
    Function Feed(x As Double, y As Double, z As Double) As Integer()
        Dim t = Tune()
        Return App.Ui(Function()
                          ' The live globals are saved and put back after the call, so the
                          ' program's own readings are not replaced by the fed one.
                          Dim s = G.Speed1, th = G.throttle, a = G.analog(1)
                          ' y is a throttle percent, and the global holds ten times it: a y of
                          ' 37.5 is stored as 375.
                          G.Speed1 = x : G.throttle = y * 10 : G.analog(1) = z
                          App.Run(t, "AddReading")
                          G.Speed1 = s : G.throttle = th : G.analog(1) = a
                          ' xind and yind are the one-based column and row of the cell the reading
                          ' was binned into.
                          Return New Integer() {App.Fld(t, "xind"), App.Fld(t, "yind")}
                      End Function)
    End Function

    <Fact>
    Public Sub TuneTableConfiguresAccumulatesExportsAndSavesOnClose()
        Dim cfg = Path.Combine(App.Dir, "TuneJob.CSV"), exp = Path.Combine(App.Dir, "TuneExp.CSV")
        WriteTune(cfg)
        Dim t = Tune()
        Dim c As Global.DynoMonitor.FtuneCal = App.Fld(t, "FtuneCal")
        ' TFirst and TuneCal are globals the TUNE button reads; they are saved so Finally can
        ' restore them for later tests.
        Dim was = App.Ui(Function() New Object() {G.TFirst, G.TuneCal})
        Try
            ' With TFirst set, the first TUNE click asks for a tune file, which App.Answer
            ' supplies.
            App.Ui(Sub() G.TFirst = True)
            ' Posted rather than run, because the click waits in a file dialog until App.Answer
            ' fills it in.
            App.Post(Sub() f.BuTune.PerformClick())
            App.Answer(cfg)
            Assert.True(App.WaitFor(Function() t.Visible AndAlso t.Ltit.Text = "Test tune"), "the tune file was not loaded")
            App.Ui(Sub() t.BCfg.PerformClick())
            ' Numbers show with a leading space; RBX1 and RBZ1 are set because the file names RPM1
            ' and A1 as the X and Z channels.
            Assert.True(App.Ui(Function() c.Visible AndAlso c.TBXn.Text = " 5" AndAlso c.Tbxs.Text = " 1000" AndAlso c.RBX1.Checked AndAlso c.RBZ1.Checked))
            App.Ui(Sub()
                       ' Four columns starting at 1500 give the bins 1500, 3000, 4500 and 6000;
                       ' two rows starting at 50 give 50 and 100.
                       c.Titbox.Text = "Boost map" : c.TBXn.Text = "4" : c.Tbxs.Text = "1500" : c.TBYn.Text = "2" : c.tbys.Text = "50"
                       ' Z channel A2 makes the table take analog 2 instead of analog 1.
                       c.RBZ2.Checked = True
                       c.ButClCfg.PerformClick()
                   End Sub)
            Assert.False(App.Ui(Function() c.Visible))
            Assert.Equal("Boost map", App.Ui(Function() t.Ltit.Text))
            Assert.Equal(4, App.Ui(Function() t.Table2.ColumnCount))
            ' Column index 3 is the fourth bin, 4 x 1500.
            Assert.Equal(" 6000", App.Ui(Function() t.Table2.Columns(3).HeaderText))
            ' Idle readings land in the first cell, which moves from 13.5 toward analog 2.
            Assert.True(App.WaitFor(Function() Math.Abs(CDbl(t.Table2(0, 0).Value) - G.analog(2)) < 0.05 AndAlso
                                        t.TBCurr.Text = G.analog(2).ToString("N2"), 15), "readings did not accumulate in the table")
            ' Column 1 of row 0 (3000 rpm at 50%) gets no idle readings, so it keeps the 13.5
            ' loaded from the file.
            Assert.Equal(13.5, App.Ui(Function() CDbl(t.Table2(1, 0).Value)))
            Dim act As Double = App.Ui(Function() CDbl(t.Table2(0, 0).Value))
            ' Export opens a save dialog, so the click is posted and the dialog is answered with
            ' the export path.
            App.Post(Sub() t.ButExp.PerformClick())
            App.Answer(exp)
            Assert.True(App.WaitFor(Function() File.Exists(exp)))
            Dim l = File.ReadAllLines(exp)
            Assert.Equal({"Tune Boss Version, 1", "Title,Boost map"}, l.Take(2))
            ' Index 5 of the export is the header of the measured table, listing the new X bins.
            Assert.Equal("Actual,1500,3000,4500,6000", l(5))
            ' The first measured row is labelled with its Y bin, 50.
            Assert.StartsWith("50,", l(6))
            ' The cell goes on accumulating live readings between the read and the export.
            Assert.InRange(Val(l(6).Split(","c)(1)), act - 0.2, act + 0.2)
            ' A blank line separates the measured table from the correction table.
            Assert.Equal({"", "Correction,1500,3000,4500,6000"}, l.Skip(8).Take(2))
            ' Close saves the two boxes as they are shown, and values of 1000 and more as they are.
            Dim tt As Double(,,) = App.Fld(t, "t")
            App.Ui(Sub()
                       ' The first index picks the layer: 1 targets, 2 measured, 3 corrections, as
                       ' the averaging test below confirms.
                       tt(1, 1, 1) = 1234.5
                       ' Both boxes are changed on screen only, so the saved file shows that Close
                       ' reads the boxes and not the values loaded from the file.
                       t.CBAccum.Checked = False : t.CBFuel.Checked = True
                       t.ButClose.PerformClick()
                   End Sub)
            Assert.False(App.Ui(Function() t.Visible))
            ' Close wrote back to the file it loaded at the start.
            Dim s = File.ReadAllLines(cfg)
            Assert.Contains("Title,Boost map", s)
            Assert.Contains("Z Channel,A2", s)
            Assert.Contains("Table X Cols, 4", s)
            Assert.Contains("X Bins,1500,3000,4500,6000", s)
            ' Accumulate stays at index 9, as in WriteTune, while the saved file has five more
            ' lines after Fuel.
            Assert.Equal({"Accumulate?,False", "Fuel,True"}, {s(9), s(s.Length - 6)})
            ' Opened again, the form shows the saved table without asking.
            App.Ui(Sub() f.BuTune.PerformClick())
            ' No dialog is expected here, so the click can run directly on the UI thread.
            Assert.True(App.Ui(Function() t.Visible AndAlso t.Ltit.Text = "Boost map" AndAlso t.Table1.ColumnCount = 4))
            ' Table1 holds the targets: cell (0,0) is the 1234.5 set before Close, and its
            ' neighbour is the file's 14.7.
            Assert.Equal({1234.5, 14.7}, App.Ui(Function() New Double() {t.Table1(0, 0).Value, t.Table1(1, 0).Value}))
        Finally
            App.Ui(Sub()
                       ' TUNE toggles the form, so a click hides it if a failed assert left it
                       ' shown.
                       If t.Visible Then f.BuTune.PerformClick()
                       G.TFirst = was(0) : G.TuneCal = was(1)
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub TuneBinsToTheNearestBinAndAveragesIntoIt()
        Dim cfg = Path.Combine(App.Dir, "TuneRules.CSV")
        WriteTune(cfg)
        Dim t = Tune()
        Dim was = App.Ui(Function() New Object() {G.TFirst, G.TuneCal})
        Try
            App.Ui(Sub()
                       ' TFirst off with TuneCal naming a file makes TUNE load it without a
                       ' dialog; the second click hides the form again, so readings arrive only
                       ' through Feed.
                       G.TFirst = False : G.TuneCal = cfg
                       f.BuTune.PerformClick()
                       f.BuTune.PerformClick()
                   End Sub)
            Assert.False(App.Ui(Function() t.Visible))
            ' Columns change half way between bins; above the last but one bin is the last.
            Assert.Equal({1, 1}, Feed(-5, 0, 14))
            Assert.Equal(1, Feed(1499, 0, 14)(0))
            ' 1500 lies half way between bins 1000 and 2000, so it is the first value in column 2.
            Assert.Equal(2, Feed(1500, 0, 14)(0))
            Assert.Equal(4, Feed(4499, 0, 14)(0))
            ' 4500 lies half way between 4000 and 5000 and moves to column 5, where every higher
            ' speed also stays.
            Assert.Equal(5, Feed(4500, 0, 14)(0))
            Assert.Equal(5, Feed(90000, 0, 14)(0))
            ' 37.5 lies half way between the 25 and 50 row bins, so 37.4 is still in row 1.
            Assert.Equal(1, Feed(800, 37.4, 14)(1))
            Assert.Equal(2, Feed(800, 37.5, 14)(1))
            ' 90 is past 87.5, half way from 75 to 100, so it lands in row 4.
            Assert.Equal(4, Feed(800, 90, 14)(1))
            ' Each reading moves the cell by (1 - factor) toward it; the correction is measured - target.
            Dim tt As Double(,,) = App.Fld(t, "t")
            ' 70% is past 62.5, so it lands in row 3; 2000 rpm is column 2.
            Assert.Equal({2, 3}, Feed(2000, 70, 20))
            ' With factor 0.5 and 13.5 from the file: 13.5 x 0.5 + 20 x 0.5 = 16.75.
            Assert.Equal(16.75, tt(2, 2, 3), 6)
            Feed(2000, 70, 20)
            ' Second reading: 16.75 x 0.5 + 20 x 0.5 = 18.375.
            Assert.Equal(18.375, tt(2, 2, 3), 6)
            Assert.Equal(18.375 - 14.7, tt(3, 2, 3), 6)
            ' 3.675, shown to two decimals.
            Assert.Equal("3.68", App.Ui(Function() t.TBCorr.Text))
            ' Table2 is indexed zero-based as (column, row), so (1, 2) is cell (2,3).
            Assert.Equal(18.375, App.Ui(Function() CDbl(t.Table2(1, 2).Value)), 6)
            ' Column 3 of the same row took no reading and keeps its 13.5.
            Assert.Equal(13.5, tt(2, 3, 3))
            ' Accumulate holds the factor to 0..1: 1 keeps the cell, 0 takes the reading.
            App.Ui(Sub()
                       ' 1.5 is out of range, so the box is rewritten with the held value.
                       t.TbAF.Text = "1.5" : App.Run(t, "ButAcc_Click", Nothing, EventArgs.Empty)
                   End Sub)
            Assert.Equal("1", App.Ui(Function() t.TbAF.Text))
            Feed(2000, 70, 99)
            ' With factor 1: 18.375 x 1 + 99 x 0 leaves the cell unchanged.
            Assert.Equal(18.375, tt(2, 2, 3), 6)
            App.Ui(Sub()
                       t.TbAF.Text = "-2" : App.Run(t, "ButAcc_Click", Nothing, EventArgs.Empty)
                   End Sub)
            Feed(2000, 70, 13.23)
            ' The factor -2 was held to 0, so the cell becomes the reading, 13.23.
            Assert.Equal(13.23, tt(2, 2, 3), 6)
            ' Unticked, Accumulate leaves the cell as it is.
            App.Ui(Sub() t.CBAccum.Checked = False)
            Feed(2000, 70, 15)
            App.Ui(Sub() t.CBAccum.Checked = True)
            Assert.Equal(13.23, tt(2, 2, 3), 6)
            ' In fuel mode the correction is measured / target; a zero target keeps the old one.
            App.Ui(Sub() t.CBFuel.Checked = True)
            Feed(2000, 70, 13.23)
            ' 13.23 / 14.7 = 0.9.
            Assert.Equal(0.9, tt(3, 2, 3), 6)
            Feed(5000, 100, 13.23)
            ' Cell (5,4) still takes the reading, with factor 0; only its correction is held.
            Assert.Equal(13.23, tt(2, 5, 4), 6)
            Assert.Equal(7.0, tt(3, 5, 4))
            ' Set fills every target; Zero clears every correction (their handlers: the form is hidden).
            App.Ui(Sub()
                       t.TBSet.Text = "12.5" : App.Run(t, "Butset_Click", Nothing, EventArgs.Empty)
                       App.Run(t, "ButZeroErr_Click", Nothing, EventArgs.Empty)
                   End Sub)
            ' The zero target of cell (5,4) is overwritten too, and Table1 shows it at zero-based
            ' (4,3).
            Assert.Equal(12.5, tt(1, 5, 4))
            Assert.Equal(12.5, App.Ui(Function() CDbl(t.Table1(4, 3).Value)))
            ' Cell (2,3)'s correction of 0.9 is cleared.
            Assert.Equal(0.0, tt(3, 2, 3))
            ' A smaller table, configured while the cell lit last (5, 4) lies outside it, takes the next reading.
            Dim c As Global.DynoMonitor.FtuneCal = App.Fld(t, "FtuneCal")
            App.Ui(Sub()
                       ' The handler runs twice around the edit because the hidden form cannot be
                       ' clicked; afterwards the table is 2 x 2 while the last lit cell is still
                       ' (5,4).
                       App.Run(t, "BCfg_Click", Nothing, EventArgs.Empty)
                       c.TBXn.Text = "2" : c.TBYn.Text = "2"
                       App.Run(t, "BCfg_Click", Nothing, EventArgs.Empty)
                   End Sub)
            ' 800 rpm at zero throttle is cell (1,1) of the smaller table; the reading must not
            ' fail on the old (5,4) position.
            Assert.Equal({1, 1}, Feed(800, 0, 14))
        Finally
            App.Ui(Sub()
                       If t.Visible Then f.BuTune.PerformClick()
                       G.TFirst = was(0) : G.TuneCal = was(1)
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub TuneWithNoFileNamedAsksWhereToSaveOnClose()
        Dim cfg = Path.Combine(App.Dir, "TuneFirst.CSV")
        Dim t = Tune()
        Dim was = App.Ui(Function() New Object() {G.TFirst, G.TuneCal})
        Try
            ' A fresh calibration names no tune file; with the open dialog cancelled the defaults come up.
            App.Ui(Sub()
                       ' An empty TuneCal with TFirst set makes TUNE open a dialog first.
                       G.TFirst = True : G.TuneCal = ""
                   End Sub)
            App.Post(Sub() f.BuTune.PerformClick())
            ' Cancels the open dialog; the next, empty answer takes the window that follows
            ' without typing anything.
            App.Answer(Nothing, "Cancel")
            App.Answer()
            ' Tune Assist is the title shown when no file was loaded.
            Assert.True(App.WaitFor(Function() t.Visible AndAlso t.Ltit.Text = "Tune Assist"))
            ' Close asks where to save; cancelled, nothing is written and the window still closes.
            App.Post(Sub() t.ButClose.PerformClick())
            App.Answer(Nothing, "Cancel")
            ' TuneCal stays empty because nothing was saved.
            Assert.True(App.WaitFor(Function() Not t.Visible And G.TuneCal = ""))
            App.Post(Sub() f.BuTune.PerformClick())
            App.Answer()
            Assert.True(App.WaitFor(Function() t.Visible))
            App.Post(Sub() t.ButClose.PerformClick())
            ' Naming a file in the save dialog writes it and records it in TuneCal, as the
            ' reopening below shows.
            App.Answer(cfg)
            Assert.True(App.WaitFor(Function() Not t.Visible And File.Exists(cfg)))
            ' TUNE again reads the file saved.
            App.Ui(Sub() f.BuTune.PerformClick())
            Assert.True(App.Ui(Function() t.Visible AndAlso G.TuneCal = cfg AndAlso t.Ltit.Text = "Tune Assist"))
        Finally
            App.Ui(Sub()
                       If t.Visible Then f.BuTune.PerformClick()
                       G.TFirst = was(0) : G.TuneCal = was(1)
                   End Sub)
        End Try
    End Sub

    ''' <summary>Waits for the next frame and returns its mode and set point.</summary>
    Function NextFrame() As Object()
        ' TextBox1 shows the latest frame; a change in its text marks a new frame, waited for up
        ' to 15 seconds.
        Dim raw As String = App.Ui(Function() f.TextBox1.Text)
        Assert.True(App.WaitFor(Function() f.TextBox1.Text <> raw, 15), "no readings")
        Return App.Ui(Function() New Object() {App.Fld(f, "mode"), App.Fld(f, "setpt")})
    End Function

    <Fact>
    Public Sub CommsWindowSetsThePortClosesOpensAndSendsRawCommands()
        Dim fc As Global.DynoMonitor.Fcom = App.Fld(f, "Fcom")
        ' Mode and set point are kept so Finally can send them back to the controller.
        Dim now = NextFrame(), m As String = now(0), sp As Double = now(1)
        Try
            App.Ui(Sub() f.ComBut.PerformClick())
            ' The window opens with the calibration's port 1 at 9600 baud, already open.
            Assert.True(App.Ui(Function() fc.Visible AndAlso fc.TBPort.Text = "1" AndAlso CInt(fc.CBBR.SelectedItem) = 9600 AndAlso fc.LSTAT.Text = "OPEN"))
            App.Ui(Sub()
                       ' Index 3 of the baud list is 19200; B10 toggles the port, here closing it.
                       fc.CBBR.SelectedIndex = 3
                       fc.B10.PerformClick()
                   End Sub)
            Assert.True(App.Ui(Function() fc.LSTAT.Text = "CLOSED" AndAlso Not f.COMport.IsOpen))
            ' Reopened, the port takes the new baud rate.
            App.Ui(Sub() fc.B10.PerformClick())
            Assert.True(App.Ui(Function() fc.LSTAT.Text = "OPEN" AndAlso f.COMport.IsOpen AndAlso f.COMport.BaudRate = 19200))
            ' A raw command reaches the controller, whose frames show in the window.
            App.Ui(Sub()
                       fc.TBSend.Text = "M250" : fc.Bsend.PerformClick()
                   End Sub)
            Assert.True(App.WaitFor(Function() fc.TBRead.Text.Contains(" CM 250 "), 15), "the controller did not take M250")
            Assert.Equal(250.0, App.Ui(Function() App.Fld(f, "setpt")))
            ' A port that is not there asks for another: Cancel, or one not there either, leaves it closed.
            For Each answer In {"Cancel", "18"}
                App.Ui(Sub()
                           If f.COMport.IsOpen Then fc.B10.PerformClick()
                           fc.TBPort.Text = "17"
                       End Sub)
                ' Posted because opening a missing port waits in a prompt; the returned handle
                ' shows when the click has finished.
                Dim done = App.Post(Sub() fc.B10.PerformClick())
                If answer = "Cancel" Then
                    App.Answer(Nothing, answer)
                Else
                    ' Port 18 fails as well; the second, empty answer takes the window that
                    ' follows that failure.
                    App.Answer(answer)
                    App.Answer()
                End If
                ' Allows up to 20 seconds for the click handler to return after the prompts.
                Assert.True(done.AsyncWaitHandle.WaitOne(20000))
                Assert.True(App.Ui(Function() fc.LSTAT.Text = "CLOSED" AndAlso Not f.COMport.IsOpen))
            Next
            App.Ui(Sub()
                       fc.TBPort.Text = "1" : fc.B10.PerformClick()
                   End Sub)
            Assert.True(App.Ui(Function() fc.LSTAT.Text = "OPEN"))
            ' Its close box only hides it (COM: opens it again below).
            App.Ui(Sub() fc.Close())
            Assert.True(App.Ui(Function() Not fc.Visible AndAlso Not fc.IsDisposed))
        Finally
            App.Ui(Sub()
                       If Not fc.Visible Then f.ComBut.PerformClick()
                       ' Mid(m, 2, 1) takes the second letter of the mode, so mode CM with set
                       ' point 250 sends M250, the same form of command as above.
                       fc.TBSend.Text = Mid(m, 2, 1) & sp : fc.Bsend.PerformClick()
                       ' Index 2 is 9600 baud, the calibration's rate.
                       fc.CBBR.SelectedIndex = 2 : fc.TBPort.Text = "1"
                       ' The port is closed if it is open, then opened again so that it takes
                       ' 9600.
                       If f.COMport.IsOpen Then fc.B10.PerformClick()
                       fc.B10.PerformClick()
                       ' Bsave stores the settings; the check below shows the window hidden
                       ' afterwards and comBR set.
                       fc.Bsave.PerformClick()
                   End Sub)
        End Try
        Assert.True(App.Ui(Function() Not fc.Visible AndAlso f.COMport.IsOpen AndAlso f.COMport.BaudRate = 9600 AndAlso App.Fld(f, "comBR") = 9600))
        ' The readings confirm that the controller took the restored set point.
        Assert.True(App.WaitFor(Function() App.Fld(f, "setpt") = sp, 15))
    End Sub

    <Fact>
    Public Sub OnlineConnectsSelectsReadsChatsAndGoesBackToTheController()
        Dim fc As Global.DynoMonitor.Fcom = App.Fld(f, "Fcom")
        Dim fol As Global.DynoMonitor.FOL = App.Fld(f, "FOL")
        ' The set point is kept to check later that the controller's readings have returned.
        Dim sp As Double = NextFrame()(1)
        Try
            App.Ui(Sub() f.ComBut.PerformClick())
            ' Address and port come from the test's calibration, and the window starts OFFLINE.
            Assert.True(App.Ui(Function() fc.TBIPA.Text = "127.0.0.1" AndAlso fc.TBIPP.Text = App.OnlinePort.ToString() AndAlso fc.LOL.Text = "OFFLINE"))
            ' As the port prompt says: the controller port off, then CONN/DISCO.
            App.Ui(Sub() fc.B10.PerformClick())
            App.Ui(Sub() fc.BConOL.PerformClick())
            ' Picks the second dyno the server offers.
            App.Answer("2")
            Assert.True(App.WaitFor(Function() fol.Visible AndAlso fc.LOL.Text = "ONLINE"))
            ' Commands go to the chosen dyno, whose records become the readings.
            App.Ui(Sub()
                       fc.TBSend.Text = "M370" : fc.Bsend.PerformClick()
                   End Sub)
            ' While online, the main form's mode, set point and frame text come from the server's
            ' records.
            Assert.True(App.WaitFor(Function() App.Fld(f, "setpt") = 370 AndAlso App.Fld(f, "mode") = "CM" AndAlso
                                        f.TextBox1.Text.Contains(" CM 370 "), 15), "no records from the online dyno")
            App.Ui(Sub()
                       fol.TBSend.Text = "hello dyno" : fol.Button1.PerformClick()
                   End Sub)
            ' The chat shows the sender's own line and the dyno's reply.
            Assert.True(App.WaitFor(Function() fol.TBMsg.Text.Contains("YOU: hello dyno") AndAlso
                                        fol.TBMsg.Text.Contains("Dyno2 at ") AndAlso fol.TBMsg.Text.Contains("you said: hello dyno"), 15))
            Assert.Equal("", App.Ui(Function() fol.TBSend.Text))
            App.Ui(Sub()
                       ' Set point 0 is sent to the online dyno before leaving it.
                       fc.TBSend.Text = "M0" : fc.Bsend.PerformClick()
                   End Sub)
            App.Ui(Sub() fc.BConOL.PerformClick())
            Assert.True(App.Ui(Function() Not fol.Visible AndAlso fc.LOL.Text = "OFFLINE" AndAlso Not App.Fld(f, "online")))
            ' WaitFor returns true as soon as Stray finds and closes a dialog, so none may appear
            ' within 1.5 seconds.
            Assert.False(App.WaitFor(AddressOf Stray, 1.5), "going offline raised an error box")
            App.Ui(Sub() fc.B10.PerformClick())
            ' 370 must be gone from the frame text, which shows that the readings are the
            ' controller's again.
            Assert.True(App.WaitFor(Function() f.COMport.IsOpen AndAlso App.Fld(f, "setpt") = sp AndAlso Not f.TextBox1.Text.Contains(" CM 370 "), 15),
                        "the controller's readings did not come back")
        Finally
            App.Ui(Sub()
                       ' TogInternet flips the online state, so it is called only while still
                       ' online.
                       If App.Fld(f, "online") Then App.Run(f, "TogInternet")
                       If Not f.COMport.IsOpen Then f.COMport.Open()
                       If fc.Visible Then fc.Hide()
                       fol.Hide()
                       Stray()
                   End Sub)
        End Try
    End Sub

    ''' <summary>Dialogs the program left up (an error box), closed so they hold up no later test.</summary>
    Shared Function Stray() As Boolean
        ' Takes only visible forms whose type comes from another assembly, such as the framework's
        ' message boxes, and not the program's own windows.
        Dim l = Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.GetType().Assembly IsNot GetType(Global.DynoMonitor.DynoMonitor).Assembly).ToList()
        For Each x In l
            ' BeginInvoke queues Close on each form's own thread, so this can be called from the
            ' test thread or inside App.Ui without blocking.
            x.BeginInvoke(New Action(AddressOf x.Close))
        Next
        ' True when any form was found, which lets WaitFor use this to detect an error box.
        Return l.Count > 0
    End Function

    ''' <summary>Reads what the program sent until it holds text.</summary>
    Shared Function Heard(s As NetworkStream, text As String, ByRef got As String) As Boolean
        Dim b(4095) As Byte
        Dim t As New Stopwatch : t.Start()
        ' The short read timeout turns a quiet socket into IOExceptions, so the loop keeps
        ' checking the 10 second limit.
        s.ReadTimeout = 500
        ' got is ByRef and only appended to, so the caller sees everything read, including text
        ' past the match.
        Do Until got.Contains(text) Or t.ElapsedMilliseconds > 10000
            Try
                Dim n = s.Read(b, 0, b.Length)
                ' Zero bytes means the program closed the connection.
                If n = 0 Then Exit Do
                got &= Encoding.UTF8.GetString(b, 0, n)
            Catch ex As IOException
            End Try
        Loop
        Return got.Contains(text)
    End Function

    <Fact>
    Public Sub OnlineTakesOnly12FieldRecordsAndFramesMessagesByTag()
        Dim fol As Global.DynoMonitor.FOL = App.Fld(f, "FOL")
        ' Port 0 lets the system pick a free port, read back from LocalEndpoint.
        Dim srv As New TcpListener(IPAddress.Loopback, 0)
        srv.Start()
        Dim ip As String = App.Fld(f, "IPAs"), port As String = App.Fld(f, "IPorts")
        Dim cl As TcpClient = Nothing
        Try
            App.Ui(Sub()
                       ' The controller port is closed first, as it is in the comms window before
                       ' going online.
                       f.COMport.Close()
                       App.SetFld(f, "IPAs", "127.0.0.1") : App.SetFld(f, "IPorts", CType(srv.LocalEndpoint, IPEndPoint).Port.ToString())
                       App.Run(f, "TogInternet")
                   End Sub)
            ' Blocks until the program connects.
            cl = srv.AcceptTcpClient()
            Dim s = cl.GetStream(), got = ""
            ' The first text the program sends on connecting.
            Assert.True(Heard(s, "/CONNECT|DMT7", got))
            Dim send = Sub(x As String)
                           Dim b = Encoding.UTF8.GetBytes(x)
                           s.Write(b, 0, b.Length)
                       End Sub
            ' Twelve space-separated fields with the first one prefixed by Z; the first, second
            ' and sixth become Speed1, speed2 and Dynoload.
            send("Z1111 1112 12.5 300 CM 30 0 0 100 100 100 100")
            Assert.True(App.WaitFor(Function() G.Speed1 = 1111 AndAlso G.speed2 = 1112 AndAlso G.Dynoload = 30), "a 12 field record was not read")
            ' 11 or 13 fields: dropped.
            send("Z2222 2222 12.5 300 CM 30 0 0 100 100 100")
            ' Gives the program time to read and drop the record before the check.
            Thread.Sleep(700)
            send("Z3333 3333 12.5 300 CM 30 0 0 100 100 100 100 7")
            Thread.Sleep(700)
            Assert.Equal(1111.0, App.Ui(Function() G.Speed1))
            ' Records run together in one message are split at each Z; the last one stands.
            send("Z4444 4444 12.5 300 CM 30 0 0 100 100 100 100Z5555 5556 12.5 400 CM 40 0 0 100 100 100 100")
            ' Split at each Z, 4444 is read first and 5555 then replaces it.
            Assert.True(App.WaitFor(Function() G.Speed1 = 5555 AndAlso G.speed2 = 5556 AndAlso G.Dynoload = 40))
            ' "/MESSAGE|" carries chat text (everything after the first bar), not readings.
            send("/MESSAGE|Z9 a|b")
            Assert.True(App.WaitFor(Function() fol.TBMsg.Text.Contains("Z9 a|b")))
            ' The Z inside the message text is not read as a record.
            Assert.Equal(5555.0, App.Ui(Function() G.Speed1))
            ' "/SELECT|" offers the dynos by number; the choice goes back as "/SELECT|<name>".
            send("/SELECT|DynoA|DynoB")
            ' The choice is a one-based number.
            App.Answer("2")
            ' Reset so that only the reply to this choice is matched.
            got = ""
            Assert.True(Heard(s, "/SELECT|DynoB", got))
            ' A number below 1, or one that rounds past the last dyno, sends nothing.
            For Each answer In {"-1", "2.6"}
                send("/SELECT|DynoA|DynoB")
                App.Answer(answer)
            Next
            send("/SELECT|DynoA|DynoB")
            ' 1.4 rounds to 1, which is DynoA.
            App.Answer("1.4")
            got = ""
            Assert.True(Heard(s, "/SELECT|DynoA", got))
            ' Equality shows that the two bad answers sent nothing ahead of it.
            Assert.Equal("/SELECT|DynoA", got)
            ' While online, controller commands go to the server.
            App.Ui(Sub() f.BuTare.PerformClick())
            got = ""
            ' The check needs only a Z in the text that arrives after the tare click.
            Assert.True(Heard(s, "Z", got))
            App.Ui(Sub() App.Run(f, "TogInternet"))
            ' got still holds the tare text, so Contains finds the disconnect message after it.
            Assert.True(Heard(s, "/DISCONNECT|DM", got))
            Assert.False(App.Ui(Function() App.Fld(f, "online")))
            Assert.False(App.WaitFor(AddressOf Stray, 1.5), "going offline raised an error box")
        Finally
            App.Ui(Sub()
                       If App.Fld(f, "online") Then App.Run(f, "TogInternet")
                       App.SetFld(f, "IPAs", ip) : App.SetFld(f, "IPorts", port)
                       If Not f.COMport.IsOpen Then f.COMport.Open()
                       fol.Hide()
                       Stray()
                   End Sub)
            If cl IsNot Nothing Then cl.Close()
            srv.Stop()
        End Try
    End Sub

    ''' <summary>Polls cond (off the UI thread) until it holds.</summary>
    Shared Function Waited(cond As Func(Of Boolean), seconds As Double) As Boolean
        ' cond runs on the calling thread; it is tried once before any time check, then every 200
        ' ms until the limit passes.
        Dim t As New Stopwatch : t.Start()
        Do
            If cond() Then Return True
            Thread.Sleep(200)
        Loop While t.Elapsed.TotalSeconds < seconds
        Return False
    End Function

    ''' <summary>Starts another copy of the program in folder d, as the README says, with argument arg.</summary>
    Shared Function StartCopy(d As String, arg As String) As Process
        ' exec makes bash become mono, so the returned Process is the program itself and Kill
        ' stops it; its output is discarded.
        Dim run As New ProcessStartInfo("bash", "-c ""exec mono " & App.Root & "/src/bin/Debug/net48/DynoMonitor.exe " & arg & " >/dev/null 2>&1""") With {
            .UseShellExecute = False, .WorkingDirectory = d}
        ' MONO_IOMAP=all lets Mono match file names and paths regardless of case and separator.
        run.EnvironmentVariables("MONO_IOMAP") = "all"
        run.EnvironmentVariables("LD_PRELOAD") = App.Root & "/stubs/bin/modemlines.so"
        Return Process.Start(run)
    End Function

    <Fact>
    Public Sub StartOnAMissingPortTakesTheAnswerAndRunsWhenItFailsToo()
        ' No controller on COM9, and nothing listening for the online dyno.
        Dim srv As New TcpListener(IPAddress.Loopback, 0)
        srv.Start()
        ' Started and stopped only to get a port number that nothing listens on.
        Dim closed = CType(srv.LocalEndpoint, IPEndPoint).Port
        srv.Stop()
        ' "o" goes online, "9" asks for the baud rate and opens COM9: each fails, says so, and the program runs on.
        For Each answer In {"o", "9"}
            Dim d = Path.Combine(App.Dir, "start" & answer), cal = Path.Combine(d, "PortCal.CSV"), log = Path.Combine(d, "PortLOG.CSV")
            Directory.CreateDirectory(d)
            ' The test calibration, with ComPort 9 and the IPort set to the closed port.
            File.WriteAllLines(cal, App.CalLines().Select(Function(l) If(l = "ComPort, 1", "ComPort, 9", If(l.StartsWith("IPort,"), "IPort," & closed, l))))
            Dim prog = StartCopy(d, cal), asked = False
            Try
                ' Each poll answers the port prompt once and presses any OK box after it, until
                ' the log shows the program running.
                Assert.True(Waited(Function()
                                       Dim w = App.Sh("xdotool", "search", "--onlyvisible", "--name", """^Enter New Com Port Number$""").Trim()
                                       Dim ok = App.Sh("xdotool", "search", "--onlyvisible", "--name", """^OK$""").Trim()
                                       If w <> "" And Not asked Then
                                           ' search can list several windows; the first id is
                                           ' used.
                                           App.Sh("xdotool", "windowfocus", "--sync", w.Split(ChrW(10))(0))
                                           ' ctrl+a selects the prompt's default so the typed
                                           ' answer replaces it.
                                           App.Sh("xdotool", "key", "ctrl+a")
                                           App.Sh("xdotool", "type", answer & vbLf)
                                           asked = True
                                       ElseIf ok <> "" Then
                                           App.Sh("xdotool", "windowfocus", "--sync", ok.Split(ChrW(10))(0))
                                           App.Sh("xdotool", "key", "Return")
                                       End If
                                       ' The channel label from the calibration appearing in the
                                       ' log shows that start got as far as logging.
                                       Return File.Exists(log) AndAlso App.ReadShared(log).Contains("""1:Oil""")
                                   End Function, 60), "the program did not start after " & answer)
                Assert.True(asked)
                ' The program is still running after the failure.
                Assert.False(prog.HasExited)
            Finally
                If Not prog.HasExited Then prog.Kill()
            End Try
        Next
    End Sub

    <Fact>
    Public Sub ChoseAsksForTheCalibrationFileAndUsesIt()
        ' The folder's name has "cal" and a dot in it, the file's name no dot: the log is named from the file's name.
        Dim d = Path.Combine(App.Dir, "chose.local"), cal = Path.Combine(d, "PickCal")
        Directory.CreateDirectory(d)
        File.WriteAllLines(cal, App.CalLines())
        File.WriteAllText(Path.Combine(d, "PickLOG"), "older log")
        Dim dev = App.StartDevices(d, "controller 1", App.OnlinePort + 10007), prog As Process = Nothing
        Try
            ' The COM1 file in the folder is waited for before the program starts.
            Assert.True(Waited(Function() File.Exists(Path.Combine(d, "COM1")), 30))
            ' The chose argument makes the program ask for a calibration file.
            prog = StartCopy(d, "chose")
            Dim w = ""
            Assert.True(Waited(Function()
                                  w = App.Sh("xdotool", "search", "--name", """Load Calibration File""").Trim()
                                  Return w <> ""
                              End Function, 60), "no file dialog")
            App.Sh("xdotool", "windowfocus", "--sync", w.Split(ChrW(10))(0))
            ' Types the full path into the dialog and confirms it.
            App.Sh("xdotool", "type", cal)
            App.Sh("xdotool", "key", "Return")
            Dim bak = Path.Combine(d, "PickLOGBAK.CSV")
            ' The log is PickLOG and its backup PickLOGBAK.CSV, both named from PickCal with Cal
            ' changed to LOG.
            Assert.True(Waited(Function() File.Exists(bak) AndAlso App.ReadShared(Path.Combine(d, "PickLOG")).Contains("""1:Oil"""), 30),
                        "the picked calibration's log was not opened")
            Assert.Equal("older log", File.ReadAllText(bak))
            Assert.StartsWith("""Brightline Instruments Dyno Controller Log Version: T1", App.ReadShared(Path.Combine(d, "PickLOG")))
        Finally
            If prog IsNot Nothing AndAlso Not prog.HasExited Then prog.Kill()
            ' Stops the devices started for this test.
            App.Sh("kill", dev.Id.ToString())
        End Try
    End Sub
End Class
