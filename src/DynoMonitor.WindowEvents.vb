' Handles the events raised by the dyno's child windows: the pull display, the RPM factor chooser,
' the battery diagnostic and the controller calibration editor. Resetting a pull clears every
' chart series, scales the X axes from tgrafX and prpmfact, and reloads the pull settings from the
' pull window into form-level variables that the rest of the form reads. Reading calibrations
' follows a fixed serial order: "v" stops the controller's output, "D" requests 51 bytes, the
' bytes are decoded onto FcCals and checked, and "V" turns output back on. The other handlers save
' the four runs to CSV, capture the pull panel to a JPEG, compute an automatic load or a torque
' calibration factor, and start a friction calibration.
Option Explicit On

Imports System.IO.Ports
Imports System.IO

Partial Public Class DynoMonitor
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

#Region "Defined Variables"

    ' fpull arrays

    ' Friction measurements
    Dim TrqAvgT, Speed1AvgT As Object
    ' A few global variables that may be changed anywhere in a form
    Private WithEvents fpull As New FPull
    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below bind to this instance's events, such as
    ''' BatDiagCont.
    ''' </summary>
    Private WithEvents Fbat As New FBat
    ' these are controls that go with the fpull real time 4 line display

    Private WithEvents frpmfact As New FRPMFact
    ''' <summary>
    ''' The field shares the name of its type. The Burn, CCExit, Cload and SetCal handlers are bound
    ''' to this one instance, and GetCC fills in its text boxes.
    ''' </summary>
    Private WithEvents FcCals As New FcCals

#End Region


    ''' <summary>
    ''' Clears the nine Chart1 series and the seven Chart2 series, then sets the axes and resets the
    ''' per-run state, so the next pull starts again at run 1.
    ''' </summary>
    Private Sub fpullclr() Handles fpull.clr ' reset real time dispay for new pull
        fpull.Chart1.Series(0).Points.Clear()
        fpull.Chart1.Series(1).Points.Clear()
        fpull.Chart1.Series(2).Points.Clear()
        fpull.Chart1.Series(3).Points.Clear()
        fpull.Chart1.Series(4).Points.Clear()
        fpull.Chart1.Series(5).Points.Clear()
        fpull.Chart1.Series(6).Points.Clear()
        fpull.Chart1.Series(7).Points.Clear()
        fpull.Chart1.Series(8).Points.Clear()

        fpull.Chart2.Series(0).Points.Clear()
        fpull.Chart2.Series(1).Points.Clear()
        fpull.Chart2.Series(2).Points.Clear()
        fpull.Chart2.Series(3).Points.Clear()
        fpull.Chart2.Series(4).Points.Clear()
        fpull.Chart2.Series(5).Points.Clear()
        fpull.Chart2.Series(6).Points.Clear()
        fpull.Chart1.ChartAreas(0).BackColor = Color.DarkGray
        fpull.Chart2.ChartAreas(0).BackColor = Color.DarkGray
        ' The axes start at the start speed as it stands now.
        prpm1 = Val(fpull.TBStart.Text)
        ' With RPM scaling on, the axis runs up to tgrafX*prpmfact. For a product of 6000, the
        ' interval is Int(60)*10 = 600, and Int(0.6) = 0 leaves it there. For 12000, Int(1.2) = 1,
        ' so the interval becomes Int(12)*100 = 1200.
        If fpull.CBRPM.Checked Then
            fpull.Chart1.ChartAreas(0).AxisX.Maximum = tgrafX * prpmfact
            fpull.Chart1.ChartAreas(0).AxisX.Minimum = prpm1
            fpull.Chart1.ChartAreas(0).AxisX.Interval = Int(tgrafX * prpmfact / 100) * 10
            fpull.Chart2.ChartAreas(0).AxisX.Maximum = tgrafX * prpmfact
            fpull.Chart2.ChartAreas(0).AxisX.Minimum = prpm1
            fpull.Chart2.ChartAreas(0).AxisX.Interval = Int(tgrafX * prpmfact / 100) * 10
            If Int(tgrafX * prpmfact / 10000) > 0 Then
                fpull.Chart1.ChartAreas(0).AxisX.Interval = Int(tgrafX * prpmfact / 1000) * 100
                fpull.Chart2.ChartAreas(0).AxisX.Interval = Int(tgrafX * prpmfact / 1000) * 100
            End If
        Else
            ' Without scaling, the interval starts as tgrafX/10. From 100 upward it is rounded
            ' down to a multiple of 10; for example, 550 gives Int(5.5)*10 = 50 rather than 55.
            fpull.Chart1.ChartAreas(0).AxisX.Maximum = tgrafX
            fpull.Chart1.ChartAreas(0).AxisX.Minimum = prpm1
            fpull.Chart1.ChartAreas(0).AxisX.Interval = tgrafX / 10

            fpull.Chart2.ChartAreas(0).AxisX.Maximum = tgrafX
            fpull.Chart2.ChartAreas(0).AxisX.Minimum = prpm1
            fpull.Chart2.ChartAreas(0).AxisX.Interval = tgrafX / 10

            If Int(tgrafX / 100) > 0 Then
                fpull.Chart1.ChartAreas(0).AxisX.Interval = Int(tgrafX / 100) * 10
                fpull.Chart2.ChartAreas(0).AxisX.Interval = Int(tgrafX / 100) * 10
            End If
        End If
        fpull.Chart1.ChartAreas(0).AxisY2.LabelStyle.Format = "#.##"
        ' Each of these two series starts with a point at the origin.
        fpull.Chart1.Series(8).Points.AddXY(0, 0)
        fpull.Chart2.Series(3).Points.AddXY(0, 0)
        ' A channel number of 0 leaves the analog label unchanged. For AFR, three horizontal
        ' reference lines at 14.7, 12.7 and 10.7 run from X = 0 to 99999, which spans any axis
        ' range set above.
        If pgrafanach > 0 Then
            fpull.LA.Text = analabel(pgrafanach)
            If fpull.LA.Text = "AFR" Then
                fpull.Chart2.Series(4).Points.AddXY(0, 14.7)
                fpull.Chart2.Series(4).Points.AddXY(99999, 14.7)

                fpull.Chart2.Series(5).Points.AddXY(0, 12.7)
                fpull.Chart2.Series(5).Points.AddXY(99999, 12.7)

                fpull.Chart2.Series(6).Points.AddXY(0, 10.7)
                fpull.Chart2.Series(6).Points.AddXY(99999, 10.7)
            End If
        End If

        prun = 1
        ' Index 0, or no selection (-1), leaves the Y axis as it was. Otherwise the limits are the
        ' channel's anamax and anamin, truncated by Int.
        If fpull.ListBox1.SelectedIndex > 0 Then
            fpull.Chart2.ChartAreas(0).AxisY.Maximum = Int(anamax(fpull.ListBox1.SelectedIndex))
            fpull.Chart2.ChartAreas(0).AxisY.Minimum = Int(anamin(fpull.ListBox1.SelectedIndex))
        End If
        ' Slots 1 to 4 match the four runs. Their peak torque and power are zeroed, and all four
        ' readouts show "NA" until new values arrive.
        For i = 1 To 4
            ptrq(i) = 0
            ppow(i) = 0
            mtp(i).Text = "NA"
            mtpr(i).Text = "NA"
            mpp(i).Text = "NA"
            mppr(i).Text = "NA"
        Next
        ' Val returns 0 for text that isn't numeric, so an empty box sets the value to zero. pam
        ' goes back to 0 here, while FFPullSetLoad sets it to 5.
        pc = 0
        pload1 = Val(fpull.TBLoad1.Text)
        pload2 = Val(fpull.tbLoad2.Text)
        prf = Val(fpull.TBRfact.Text)
        paf = Val(fpull.TBAfact.Text)
        prpm1 = Val(fpull.TBStart.Text)
        prpm2 = Val(fpull.TBStop.Text)
        pam = 0
    End Sub
    ''' <summary>
    ''' Toggles the factor window. Hiding it commits the choice: a preset divides its target speed
    ''' by Speed1, so 2000 with Speed1 = 400 gives 5. Speed1 itself is raised to at least 1 first,
    ''' which prevents division by zero. Showing the window puts the current factor into TBFact.
    ''' </summary>
    Private Sub frpmfactchange() Handles fpull.fact
        If frpmfact.Visible Then

            frpmfact.Hide()
            If Speed1 < 1 Then
                Speed1 = 1
            End If
            If frpmfact.RadioButton1.Checked Then
                prpmfactdisp = 500 / Speed1
            End If
            If frpmfact.RadioButton2.Checked Then
                prpmfactdisp = 1000 / Speed1
            End If
            If frpmfact.RadioButton3.Checked Then
                prpmfactdisp = 2000 / Speed1
            End If
            If frpmfact.RadioButton4.Checked Then
                prpmfactdisp = 4000 / Speed1
            End If
            If frpmfact.RadioButton5.Checked Then
                prpmfactdisp = 8000 / Speed1
            End If
            ' These two options take the typed value directly. If no option is checked,
            ' prpmfactdisp keeps its old value; if several are, the last one checked here wins.
            If frpmfact.RadioButton6.Checked Then
                prpmfactdisp = Val(frpmfact.TBFact.Text)
            End If
            If frpmfact.RadioButton7.Checked Then
                prpmfactdisp = Val(frpmfact.TBRatio2.Text)
            End If
        Else
            frpmfact.Show()
            frpmfact.TBFact.Text = Str(prpmfactdisp)
        End If
    End Sub
    ''' <summary>
    ''' Triggers the factor change through a programmatic click on the pull window's button instead
    ''' of setting anything here.
    ''' </summary>
    Private Sub frpmfactSet() Handles frpmfact.Setr ' setr transfers radios selection to ratio2 & calls this then
        fpull.ButRPMFact.PerformClick()

    End Sub
    Private Sub frpmfactQuit() Handles frpmfact.QuitR
        frpmfact.Hide()
    End Sub
    ''' <summary>
    ''' The product check prevents division by zero. prpm2*2π/60 turns rpm into rad/s. With kWe 10,
    ''' max torque 100 and stop speed 3000: 3,000,000 / (100*314.16) ≈ 95.5, so load 2 is 47.7.
    ''' </summary>
    Private Sub FFPullSetLoad() Handles fpull.goauto
        If dynoMaxTrq * prpm2 = 0 Then
            MsgBox("Dyno Max Torque (" & Str(dynoMaxTrq) & ") and Stop Speed (" & Str(prpm2) & ") must both be non-zero to auto calculate load")
        Else
            pload1 = 300 * Val(fpull.TBkWe.Text) * 1000 / (dynoMaxTrq * prpm2 * 2 * Math.PI / 60)
            pload2 = pload1 * 0.5
            pam = 5

            fpull.TBLoad1.Text = pload1.ToString("N1")
            fpull.tbLoad2.Text = pload2.ToString("N1")
        End If
    End Sub


    ''' <summary>
    ''' Writes a title line with the current time, the notes from TextBox1, a blank line and two
    ''' header rows. The chosen file name is kept in pfile as the next default. Str puts a leading
    ''' space before positive numbers.
    ''' </summary>
    Private Sub FFPullsave() Handles fpull.psave
        Dim savefd As New SaveFileDialog()
        With savefd
            .FileName = pfile
            .DefaultExt = "CSV"
            .Filter = "CSV|*.csv"
            .Title = "File to SAVE pulls to"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                pfile = .FileName
                Using sw As New StreamWriter(pfile)
                    sw.WriteLine("Contoso Labs Dynomonitor Torque Curve Data of " & Now)
                    sw.WriteLine(fpull.TextBox1.Text)
                    sw.WriteLine()
                    sw.WriteLine("Run 1," & puts & "," & pups & ",,Run 2,,,,Run 3,,,, Run4")
                    sw.WriteLine("RPM, Torque,Power, " & analabel(fpull.ListBox1.SelectedIndex) & ", RPM, Torque,Power, " & analabel(fpull.ListBox1.SelectedIndex) & ", RPM, Torque,Power, " & analabel(fpull.ListBox1.SelectedIndex) & ", RPM, Torque,Power, " & analabel(fpull.ListBox1.SelectedIndex))
                    ' Always writes 100 rows, each holding four runs of RPM, torque, power and the
                    ' analog value from pdat(run, field, row), with a trailing comma.
                    For c As Integer = 1 To 100
                        For i = 1 To 4
                            sw.Write(Str(pdat(i, 1, c)) & "," & Str(pdat(i, 2, c)) & "," & Str(pdat(i, 3, c)) & "," & Str(pdat(i, 4, c)) & ",")
                        Next
                        sw.WriteLine()
                    Next
                End Using
            End If

        End With
    End Sub

    Private Sub FFpullComp() Handles fpull.Pcomp
        If FComp.Visible Then
            FComp.Hide()
        Else
            FComp.Show()
        End If
    End Sub
    ''' <summary>
    ''' CopyFromScreen grabs whatever pixels are on screen, starting 12 and 24 pixels in from the
    ''' pull window's corner, in the size of Panel1. The window must therefore be visible and not
    ''' covered.
    ''' </summary>
    Private Sub FFpullPrint() Handles fpull.pprint
        Dim bm As System.Drawing.Bitmap
        Dim loc1 As Point
        Dim sav As Graphics = Nothing
        bm = New Bitmap(fpull.Panel1.Width, fpull.Panel1.Height)
        loc1 = fpull.Bounds.Location
        sav = Graphics.FromImage(bm)
        fpull.Lins.Text = ""
        sav.CopyFromScreen(loc1.X + 12, loc1.Y + 24, 0, 0, bm.Size)
        Dim dfile As String = InputBox("Enter Filename for Screen Shot", "", "C:\Contoso\DM5.JPG")
        ' An empty name, which is what Cancel returns, skips the save. Save errors are shown
        ' rather than thrown, and the graphics and bitmap are disposed either way.
        If dfile <> "" Then
            Try
                bm.Save(dfile, System.Drawing.Imaging.ImageFormat.Jpeg)
            Catch ex As Exception
                MsgBox("Could not save " & dfile & ": " & ex.Message)
            End Try
        End If
        sav.Dispose() : bm.Dispose()
    End Sub

    ''' <summary>
    ''' Acts only while bawait is set. It clears the flag, greys the button and moves pind one step
    ''' on. Clicks while nothing is waiting change nothing.
    ''' </summary>
    Private Sub Fbatcont() Handles Fbat.BatDiagCont
        If bawait Then
            bawait = False
            Fbat.ButCont.Text = "N/A"
            Fbat.ButCont.BackColor = Color.LightGray
            pind = pind + 1
        End If

    End Sub
    ''' <summary>
    ''' After OK, clicks CalBut and keeps copies of the tag line, the friction offset and factor,
    ''' torqueAF, speedaf and inerteng. It then zeroes them, except torqueAF, which becomes 0.5, and
    ''' sets FACon.
    ''' </summary>
    Private Sub fAutoFCcal() Handles Cals.AFbut
        temp = MessageBox.Show("Zero Torque and Spin dyno up to high speed." & Chr(13) & "Remove power/clutch Motor/Engine and hit OK" & Chr(13) & "Or Cancel this window to exit.", "Auto Calibrate Friction", MessageBoxButtons.OKCancel)
        If temp = DialogResult.OK Then
            CalBut.PerformClick()
            tempstr2 = tagline
            frictofft = frictoff
            frictfactt = frictfact
            TrqAvgT = torqueAF
            Speed1AvgT = speedaf
            torqueAF = 0.5
            speedaf = 0
            frictoff = 0
            frictfact = 0
            FAC = 0
            FACon = True
            IETemp = inerteng
            inerteng = 0

        End If
    End Sub
    ''' <summary>
    ''' ContCal is cleared first, so a read that stops early shows zeros for the bytes it never
    ''' received.
    ''' </summary>
    Private Sub GetCC() Handles Cals.GetCCbut
        For i = 1 To 100
            ContCal(i) = 0
        Next
        If Mid(mode, 1, 1) <> "C" Then
            MsgBox("Put controller in COMputer mode before attempting to EDIT calibrations.")
            Exit Sub
        End If
        If compt = 0 Then ' there is no COMport
            Exit Sub
        End If
        ' Halts streaming and waits 300 ms. Leftover bytes are then discarded so the first byte
        ' read is the first byte of the reply. A 100 ms read timeout makes a short reply throw
        ' TimeoutException.
        COMport.Write("v") ' halt output if not already
        System.Threading.Thread.Sleep(300)
        serenab = False
        COMport.DiscardInBuffer()
        COMport.ReadTimeout = 100
        COMport.Write("D")
        Try
            For i = 1 To 51 ' read back the calibaration values gets D
                ContCal(i) = COMport.ReadByte
            Next
            System.Threading.Thread.Sleep(20)
            COMport.DiscardInBuffer()
            FcCals.Show() ' place the values in the fields on FcCals
            FcCals.TextBox1.Text = Str(ContCal(1))
            FcCals.TextBox2.Text = Str(ContCal(2))
            ' Multi-byte values come low byte first; for example, 232 and 3 give 232 + 3*256 =
            ' 1000.
            FcCals.TextBox23.Text = Str(ContCal(3) + 256 * ContCal(4))
            ' A four-byte value, from byte 30 (lowest) to byte 33 (highest).
            FcCals.TextBox19.Text = Str(ContCal(30) + 256 * ContCal(31) + 65536 * ContCal(32) + 16777216 * ContCal(33))
            ' Equals the byte modulo 8, its low three bits. For 29: 29/8 = 3.625, and 0.625*8 = 5.
            FcCals.TextBox17.Text = Str(8 * ((ContCal(7) / 8) - Int(ContCal(7) / 8)))
            FcCals.TextBox3.Text = Str(ContCal(26) + ContCal(27) * 256)
            FcCals.TextBox4.Text = Str(ContCal(28) + ContCal(29) * 256)
            FcCals.TextBox24.Text = Str(ContCal(34))
            FcCals.TextBox6.Text = Str(ContCal(8)) ' torsional inertia
            FcCals.TextBox8.Text = Str(ContCal(11))
            FcCals.TextBox10.Text = Str(ContCal(14))
            FcCals.TextBox5.Text = Str(ContCal(9) + ContCal(10) * 256) ' gravrat
            FcCals.TextBox7.Text = Str(ContCal(12) + ContCal(13) * 256)
            FcCals.TextBox9.Text = Str(ContCal(15) + ContCal(16) * 256)
            FcCals.TextBox16.Text = Str(ContCal(17)) ' acal
            FcCals.TextBox14.Text = Str(ContCal(20))
            FcCals.TextBox12.Text = Str(ContCal(23))
            FcCals.TextBox15.Text = Str(ContCal(18) + ContCal(19) * 256) ' bcal
            FcCals.TextBox13.Text = Str(ContCal(21) + ContCal(22) * 256)
            FcCals.TextBox11.Text = Str(ContCal(24) + ContCal(25) * 256)
            FcCals.TextBox22.Text = Str(ContCal(35) + ContCal(36) * 256)
            FcCals.TextBox20.Text = Str(ContCal(37) + ContCal(38) * 256)
            FcCals.TextBox18.Text = Str(ContCal(39) + ContCal(40) * 256) ' Gps2 cal
            ' Scales a byte from 0 to 255 onto 0 to 4.096; for example, 128 shows as 2.06.
            FcCals.TBU1.Text = (ContCal(48) * 4.096 / 255).ToString("F2")
            FcCals.TBL1.Text = (ContCal(49) * 4.096 / 255).ToString("F2")
            FcCals.TBU2.Text = (ContCal(50) * 4.096 / 255).ToString("F2")
            FcCals.TBL2.Text = (ContCal(51) * 4.096 / 255).ToString("F2") ' fuel set point fraction * 12 bit adc
            ' The check runs only when byte 43 has its top bit set. The low 7 bits of the sum of
            ' the other 50 bytes must equal the low 7 bits of byte 43. The bytes are also copied
            ' into testb.
            If ContCal(43) > 127 Then ' it is a checksum byte so we can compare
                Dim checksum As Int32
                checksum = 0
                For i = 1 To 51
                    testb(i) = ContCal(i)
                    If i <> 43 Then
                        checksum = checksum + ContCal(i)
                    End If
                Next
                Console.WriteLine("Controller Read Checksum: " & Str(checksum And 127))
                If (checksum And 127) <> (ContCal(43) And 127) Then
                    MsgBox("Bad Read from Controller: Checksum: " & Str(checksum And 127) & " Sent CS: " & Str(ContCal(43) And 127) & Chr(13) & "Please Exit and Reload")
                End If
            End If
        Catch ex As TimeoutException
            ' i is the byte that timed out, so i-1 bytes had arrived.
            MsgBox("Not Fully Loaded: " & Str(i - 1) & " Bytes of 51" & Chr(13) & "First Bytes:" & Str(ContCal(1)) & Str(ContCal(2)) & Str(ContCal(3)) & Chr(13) & "Retry Getting Calibrations.")
            COMport.DiscardInBuffer()

        End Try
        ' Reached after success and after a timeout alike, so output always resumes.
        serenab = True
        COMport.Write("V") ' turn back on
    End Sub

    ''' <summary>
    ''' Sends only the first byte of the buffer, 71, and waits 10 ms. No reply is read.
    ''' </summary>
    Private Sub burncc() Handles FcCals.Burn
        Dim b(100) As Byte
        b(0) = 71 ' a G

        COMport.Write(b, 0, 1)
        System.Threading.Thread.Sleep(10)


        Beep()


    End Sub


    Private Sub FcCalExit() Handles FcCals.CCExit
        FcCals.Hide()
    End Sub
    Private Sub loadcc() Handles FcCals.Cload

    End Sub
    ''' <summary>
    ''' Does nothing while TorqueRaw is 0. Otherwise the factor is capped at 9999 or truncated by
    ''' Int, and then Setcals runs.
    ''' </summary>
    Private Sub SetTorqCal() Handles FcCals.SetCal
        Dim Lcal, cf As Double
        If TorqueRaw <> 0 Then
            ' The factor scales by the ratio and is written as a whole number. For example, a
            ' target of 200 over raw 45 gives 4.44, and with a factor of 250 the new factor is 1111.
            Lcal = Val(FcCals.TBTargNm.Text) / TorqueRaw
            cf = Lcal * Val(FcCals.TextBox23.Text)
            If cf > 9999 Then
                MsgBox("This gives a calibration factor of " & Str(cf) & "." & Chr(13) & "The Maximum is 9999, so change the Decimal point, or Amplifyer Gain.")
                cf = 9999
                FcCals.TextBox23.Text = Str(cf)
            Else
                FcCals.TextBox23.Text = Str(Int(Lcal * Val(FcCals.TextBox23.Text)))
            End If
            Setcals()
        End If
    End Sub

End Class
