' Parses each serial frame held in RXtxt into speed, torque, load, throttle and four analog
' channels, then runs the display loop for it. The parsed values are calibrated, filtered and
' corrected for friction, inertia and SAE conditions, then converted to shaft units and spread to
' gauges, charts, the fuel, electric and friction auto-calibration windows, and the log file. The
' same call also keeps the session clock and the interval average timeav. Outside the frame branch
' it steps the drive cycle and batch program, which read the values this frame left in the shared
' fields. Values saved at the end of a valid frame (speed1od, speedrawod and others) feed the next
' call's acceleration term, so the order of steps in the frame branch matters.
Imports System.Text.RegularExpressions
Imports System.Math


Partial Public Class DynoMonitor
    Inherits System.Windows.Forms.Form

    Private Sub Display()

        'dynamometer variables
        If T1 = False Then
            ' The session start is latched once through the T1 flag. Every later time value is
            ' seconds since this moment.
            tstart = Now.ToOADate
            T1 = True
        End If
        'call updating functions
        Lint.Text = timeav.ToString("n3")
        If Fcom.Visible Then Fcom.TBRead.AppendText(vbCrLf & RxRaw)
        ' Days since tstart times 8640000 gives hundredths of a second, truncated, then divided
        ' back to seconds. For example, 0.0001 day gives 864, so time is 8.64 s.
        time = Int(8640000 * (Now.ToOADate - tstart)) / 100
        ' If time restarts below the previous frame time, timeo is pulled back by a day of
        ' seconds. The huge interval then fails the outlier test on timeav below, so the restart
        ' gap is not averaged in.
        If time < timeo Then timeo = timeo - 86400
        ' In the first second with barf set and no batch loaded ("Direct"), the batch run button
        ' is pressed programmatically.
        If time < 1.0 And barf = True And batlines.Text = "Direct" Then ButBatRun.PerformClick()
        If online = False Then OLTset = False
        ' Online after 10 s, real time is replaced by a synthetic clock. The first pass latches
        ' OLtime to real time and picks a step ODT: 0.05 s when frames arrive faster than 0.15 s,
        ' otherwise 0.25 s. Each later call adds ODT.
        If time > 10 And online Then
            If OLTset = True Then
                time = OLtime + ODT
                OLtime = time
            Else
                OLTset = True
                OLtime = time
                Select Case timeav
                    Case Is < 0.15
                        ODT = 0.05
                    Case Else
                        ODT = 0.25
                End Select
            End If
        End If
        rt += 1
        ' Every 50th call yields to the message loop and forces the three charts to repaint.
        If rt = 50 Then
            rt = 0
            Application.DoEvents()
            Chart2.Invalidate()
            Chart3.Invalidate()
            Chart4.Invalidate()
        End If
        If FSon Then
            If Rxfs <> "" Then
                ' Non-digit, non-dot characters are stripped before Val, so a scale reply like
                ' "12.5g" becomes "12.5".
                Rxfs = Regex.Replace(Rxfs, "[^0-9\.]", "")
            End If
            FuelWt = Val(Rxfs)
            TBFW.Text = Rxfs
        Else
            TBFW.Text = " OFF "
        End If

        ' EMISSIONS
        If emiss Then
            Lemion.Text = "ON"
            ' Smoke readings older than 2 s since stime are cleared so stale values are not shown.
            If time - stime > 2 Then
                esmok1 = 0
                esmok2 = 0
                esmok3 = 0
                esmok4 = 0
                LS1.Text = ""
                LS2.Text = ""
            End If

            If EMISport.BytesToRead <> ebytes Then
                ebytes = EMISport.BytesToRead
            End If

            'reademiss() is the function that handles incoming data.
            If Math.Abs(time - etime) > 0.1 Then
                etime = time
                reademiss()
            End If
        Else
            Lo2.Text = ""
            Lco2.Text = ""
            Lco.Text = ""
            Lhc.Text = ""
            Lnox.Text = ""
            LLamb.Text = ""
            Lemion.Text = "OFF"
            emistring = ""
        End If

        'Handles input data and controls main console display
        If InStr(RXtxt, "Z") = 1 And Len(RXtxt) > 30 And InStr(RXtxt, "!") = 0 And InStr(RXtxt, "<") = 0 And InStr(RXtxt, "?") = 0 Then
            'Convert data values
            TextBox1.Text = RXtxt ' display raw data
            ' ftime is the elapsed time at tenth-second resolution and is frozen while force is
            ' set.
            If force = False Then ftime = Int(864000 * (Now.ToOADate - tstart)) / 10
            RXtxt = Mid(RXtxt, 2, Len(RXtxt) - 1) 'remove Z
            ' Each field is taken up to and including the next space (Val ignores the space), then
            ' cut off the front of RXtxt. If no space is left, InStr gives 0, the field reads as 0
            ' and the remainder stays unchanged.
            speed1d = Val(Mid(RXtxt, 1, InStr(RXtxt, " "))) * rpm1fact
            speedrawd = speed1d
            RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
            rpm2raw = Val(Mid(RXtxt, 1, InStr(RXtxt, " ")))
            RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
            TorqueRawd = Val(Mid(RXtxt, 1, InStr(RXtxt, " ")))
            RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
            dynoload = Val(Mid(RXtxt, 1, InStr(RXtxt, " "))) / 10
            RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
            ' The mode field is exactly two characters, not space-delimited.
            mode = (Mid(RXtxt, 1, 2))
            RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
            setpt = Val(Mid(RXtxt, 1, InStr(RXtxt, " ")))
            RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
            throttle = Val(Mid(RXtxt, 1, InStr(RXtxt, " ")))
            RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
            alarm = Val(Mid(RXtxt, 1, InStr(RXtxt, " ")))
            RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
            ' Raw 10-bit counts (0 to 1023) scale to 0 to 5 V, then by anafact plus anaofs, then
            ' into an exponential filter where anafilt is the weight on the old value. For
            ' example, a raw 512 gives 2.502 V; with anafact 10 that is 25.02, and with anafilt
            ' 0.9 the channel becomes 0.9·old + 2.502.
            analog(1) = analog(1) * anafilt(1) + (1 - anafilt(1)) * (Val(Mid(RXtxt, 1, InStr(RXtxt, " "))) * 5 / 1023 * anafact(1) + anaofs(1))
            RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
            analog(2) = analog(2) * anafilt(2) + (1 - anafilt(2)) * (Val(Mid(RXtxt, 1, InStr(RXtxt, " "))) * 5 / 1023 * anafact(2) + anaofs(2))
            RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
            analog(3) = analog(3) * anafilt(3) + (1 - anafilt(3)) * (Val(Mid(RXtxt, 1, InStr(RXtxt, " "))) * 5 / 1023 * anafact(3) + anaofs(3))
            RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
            ' Analog 4 ends at the next space, where the SAE fields follow, or at the frame's end.
            analog(4) = analog(4) * anafilt(4) + (1 - anafilt(4)) * (Val(Mid(RXtxt, 1, InStr(RXtxt & " ", " "))) * 5 / 1023 * anafact(4) + anaofs(4))
            ' SAE fields are read only in auto mode and only if more than four characters follow
            ' analog 4.
            If saeauto = True And Len(RXtxt) > 4 Then
                'read SAE values if on board
                RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
                ' Pressure arrives offset and in tenths, so a raw 900 gives 100.
                saepress = 10 + Val(Mid(RXtxt, 1, InStr(RXtxt, " "))) / 10
                RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
                saetemp = Val(Mid(RXtxt, 1, InStr(RXtxt, " ")))

                RXtxt = Mid(RXtxt, InStr(RXtxt, " ") + 1, Len(RXtxt) - 1)
                saerh = Val(Mid(RXtxt, 1, InStr(RXtxt, " ")))
            End If
            ' The correction factor is 1.0 at the reference of 99 and 25 °C (298 K); for example,
            ' 99 and 25 give 1.176·1·1 − 0.176 = 1. It is only computed inside 95–105 and 15–35,
            ' otherwise it is 1. It is recomputed later before use.
            If saepress >= 95 And saepress <= 105 And saetemp >= 15 And saetemp <= 35 Then
                saecf = 1.176 * (99 / (saepress) * ((saetemp + 273) / 298) ^ 0.5) - 0.176
            Else
                saecf = 1
            End If
            If SAEBox.Checked = False Then saecf = 1
            RXtxt = ""

            ' The frame interval enters timeav with a 1% weight, but only when it lies within five
            ' averages of the current value. For example, timeav 0.1 and an interval of 0.12 give
            ' 0.1002. A timeav of 0 never passes this test, so it must start nonzero.
            If Abs(Abs(time - timeo) - timeav) < timeav * 5 Then timeav = timeav * 0.99 + Abs(time - timeo) * 0.01
            timeo = time

            ' speedaf is the weight on the previous average. For the first half second the raw
            ' speed is used so the filter does not start from zero.
            speed1avD = speed1d * (1 - speedaf) + speed1avD * speedaf
            speed2 = (rpm2raw * rpm2fact + rpm2off) * (1 - rpm2av) + speed2 * rpm2av ' smooth out speed 2
            If time < 0.5 Then speed1avD = speed1d
            speed1d = speed1avD
            ' Calibrated torque adds the friction model: an offset, a linear term and a quadratic
            ' term in smoothed dyno speed.
            TorqueRawd = torqoff + TorqueRawd * torqfact
            torqued = TorqueRawd + frictoff + (speed1avD) * frictfact + FrictQuad * speed1avD ^ 2
            If timeav <> 0 Then
                speedrawd = speed1d
                speedrawod = speed1od
                ' Speed change per interval becomes angular acceleration in rad/s², and inertia
                ' times that is added to torque. For example, +30 rpm over 0.1 s gives 30·2π/6 =
                ' 31.4 rad/s², so an inertia of 0.5 adds 15.7.
                acell = (speedrawd - speedrawod) * 2 * Math.PI / (60 * timeav)
                torqued = torqued + (inert + inerteng) * acell
            End If

            'Read analog values in case SAE or friction is specified by analog channel
            If saeauto = True Then
                ' A source string such as "A2" routes analog(2) into the SAE value. The two
                ' padding spaces keep Mid and Remove from failing on short or empty strings.
                If Mid(SchT & "  ", 1, 1) = "A" Or Mid(SchT & "  ", 1, 1) = "a" Then saetemp = analog(Val(((SchT & "  ").Remove(0, 1))))
                If Mid(SchP & "  ", 1, 1) = "A" Or Mid(SchP & "  ", 1, 1) = "a" Then saepress = analog(Val(((SchP & "  ").Remove(0, 1))))
                If Mid(SchR & "  ", 1, 1) = "A" Or Mid(SchR & "  ", 1, 1) = "a" Then saerh = analog(Val(((SchR & "  ").Remove(0, 1))))
            End If

            ' The reading is shown in user units: offset and factor are undone, then the user
            ' scale and offset on form2 are applied. A zero factor is skipped to avoid dividing by
            ' it.
            If form2.Visible = True Then 'calculates current analog values if on screen ((analog-offset)/factor)*user units
                If anafact(1) <> 0 Then form2.LAV1.Text = ((analog(1) - anaofs(1)) / anafact(1) * Val(form2.UB1.Text) + Val(form2.OB1.Text)).ToString("N2")
                If anafact(2) <> 0 Then form2.LAV2.Text = ((analog(2) - anaofs(2)) / anafact(2) * Val(form2.UB2.Text) + Val(form2.OB2.Text)).ToString("N2")
                If anafact(3) <> 0 Then form2.LAV3.Text = ((analog(3) - anaofs(3)) / anafact(3) * Val(form2.UB3.Text) + Val(form2.OB3.Text)).ToString("N2")
                If anafact(4) <> 0 Then form2.LAV4.Text = ((analog(4) - anaofs(4)) / anafact(4) * Val(form2.UB4.Text) + Val(form2.OB4.Text)).ToString("N2")
            End If

            ' This also drops the friction and inertia terms computed above.
            If time < 1 Then torqued = TorqueRawd 'don apply filter while waiting for AD
            torqueavd = torqueavd * torqueAF + torqued * (1 - torqueAF)
            torqued = torqueavd
            ' Power is rpm times torque times 2π/60. For example, 3000 rpm at 10 Nm gives 3141.6.
            power = speed1d * torqued * 2 * Math.PI / 60

            'convert to shaft units (rpm, Nm)
            Speed1 = speed1d / gr
            Speed1o = speed1od / gr
            speedraw = speedrawd / gr
            speed1av = speed1avD / gr
            torque = torqued * gr
            torqueav = torqueavd * gr
            TorqueRaw = TorqueRawd * gr

            'Graph updating
            gf(1) = Speed1 / tgrafX
            gf(2) = speed2 / tgrafX
            gf(3) = TorqueRaw / tgrafY
            gf(4) = torque / tgrafY
            gf(5) = dynoload / 100
            gf(6) = throttle / 1000
            gf(7) = power / (tgrafX * tgrafY * 6.28 / 60)
            gf(8) = (Int(Val(TBLinSpd.Text))) / (tgrafX * Math.PI * diam * 60 / 1000)
            ' Channels 9 to 12 are normalised to their anamin..anamax alarm range.
            For i = 1 To 4
                gf(8 + i) = (analog(i) - anamin(i)) / (anamax(i) - anamin(i))
            Next

            'assign units to gtexts.()
            If powmaxu = True Then gtext(8) = "kph" Else gtext(8) = "mph"
            gtext(9) = analabel(1)
            gtext(10) = analabel(2)
            gtext(11) = analabel(3)
            gtext(12) = analabel(4)

            'Fill Calc Torque Test window
            FcCals.TBActNm.Text = (TorqueRaw * gr).ToString("F2")
            FcCals.TBRPM1.Text = Speed1.ToString("F0")
            FcCals.TBRPM2.Text = speed2.ToString("F0")


            'write data to gauges
            For i = 1 To 4
                ' gage(i) picks the channel for each of the four gauges; values above 8 select
                ' analog channels 1 to 4.
                Select Case gage(i)
                    Case 1
                        gtb(i).Text = Int(Speed1)
                        If Speed1 > 1 And Speed1 < lowrpm1 Then
                            ' Below lowrpm1 (but above 1 rpm), the dial image alternates red for
                            ' the first half of each second.
                            If time - Int(time) < 0.5 Then
                                pbg(i).Image = My.Resources.gage2_R
                            Else
                                pbg(i).Image = My.Resources.gage2
                            End If
                        Else
                            pbg(i).Image = My.Resources.gage2
                        End If
                    Case 2
                        gtb(i).Text = Int(speed2)
                    Case 3
                        gtb(i).Text = (TorqueRaw).ToString("n2")
                    Case 4
                        gtb(i).Text = (torque).ToString("n2")
                    Case 5
                        gtb(i).Text = (dynoload).ToString("n1")
                    Case 6
                        gtb(i).Text = (throttle / 10).ToString("n1")
                    Case 7
                        gtb(i).Text = (power).ToString("n3")
                    Case 8
                        gtb(i).Text = TBLinSpd.Text
                        glab(i).Text = gtext(8)
                    Case Is > 8
                        ' Decimals come from the analog factor: 3 − floor(log10|anafact|). For
                        ' example, factor 10 gives 2 decimals and factor 0.5 gives 4. Mid drops
                        ' the leading space that Str puts on positive numbers.
                        gtb(i).Text = analog(gage(i) - 8).ToString("n" & Mid(Str(3 - Int(Math.Log10(Math.Abs(anafact(gage(i) - 8))))), 2))
                End Select
            Next

            'Half Average all the channels for batch file
            HAspeed1 = HAspeed1 * 0.9 + (0.1) * Speed1
            ' These feed the batch log; each takes 10% of the new value per frame.
            HASpeed2 = HASpeed2 * 0.9 + (0.1) * speed2
            HATorqueRaw = HATorqueRaw * 0.9 + (0.1) * TorqueRaw
            HATorque = HATorque * 0.9 + (0.1) * torque
            HApower = HApower * 0.9 + (0.1) * power
            HAdynoload = HAdynoload * 0.9 + (0.1) * dynoload
            HAthrottle = HAthrottle * 0.9 + (0.1) * throttle
            HAA1 = HAA1 * 0.9 + (0.1) * analog(1)
            HAA2 = HAA2 * 0.9 + (0.1) * analog(2)
            HAA3 = HAA3 * 0.9 + (0.1) * analog(3)
            HAA4 = HAA4 * 0.9 + (0.1) * analog(4)
            HABSFC = HABSFC * 0.9 + (0.1) * bsfc

            'call tuning screen if open
            If Ftune.Visible = True Then Ftune.AddReading()

            'Deal with OBD
            If OBD = True And OBDport.IsOpen Then obdprocess()

            'Calclate Fuel Use
            If fSource = "A" Then
                ' Fuel weight from an analog or DAQ channel overrides the scale reading taken
                ' earlier in this call.
                FuelWt = analog(fscompt)
                FuelRate()
                TBFW.Text = Str(FuelWt)
            ElseIf fSource = "D" And daqon Then
                FuelWt = DAQval(fscompt)
                FuelRate()
                TBFW.Text = Str(FuelWt)
            End If
            If Elect Then
                If FEDisp.Visible = False Then FEDisp.Show()
                FEDisp.L1.Text = analabel(1)
                FEDisp.L2.Text = analabel(2)
                FEDisp.TBI.Text = analog(1).ToString("n2")
                FEDisp.TBV.Text = analog(2).ToString("n2")
                ' Electrical input power is current times voltage times EF. Efficiency is output
                ' over input as a percent, truncated to 0.01. For example, 1000 W out of 10 A ·
                ' 120 V · 1 gives 83.33.
                FEDisp.TBP.Text = (analog(1) * analog(2) * EF).ToString("n0")
                If (analog(1) * analog(2) * EF) > 0 Then
                    FEDisp.TBE.Text = (Int(10000 * (power / (analog(1) * analog(2) * EF))) / 100).ToString("n1")
                Else
                    FEDisp.TBE.Text = "ERROR"
                End If
            Else
                If FEDisp.Visible Then FEDisp.Hide()
            End If
            'Friction - now handelled in the main loop
            If FACon Then
                tagline = "FRICTION AUTO CAL IN PROGRESS: DYNO RPM = " & (speed1d).ToString("N0")
                ' Coast-down samples of dyno speed and negated torque are stored. The count is
                ' capped at 2000, after which the last slot is overwritten.
                FAC += 1
                If FAC > 2000 Then FAC = 2000
                Fauto(1, FAC) = speed1d
                Fauto(2, FAC) = -(torqued)
                ' The run ends when the dyno drops below 1 rpm.
                If speed1d < 1 Then 'end test
                    tagline = tempstr2
                    LTagline.Text = tempstr2
                    FACon = False 'Autocal Finished
                    Fmin = 0
                    For FACi = 1 To FAC 'find maximum friction
                        If Fauto(2, FACi) > Fmin Then
                            Fmin = Fauto(2, FACi) 'maximum friction
                            FACiFmin = FACi
                        End If
                    Next
                    rpmin = Fauto(1, FACiFmin)
                    ' Samples are chosen nearest to 90% and 10% of the rpm at peak friction; fer90
                    ' and fer10 start at rpmin, so only samples closer than that qualify.
                    rpm90 = 0.9 * rpmin
                    rpm10 = 0.1 * rpmin
                    fer90 = rpmin
                    fer10 = rpmin
                    For FACi = 1 To FAC
                        If Abs(Fauto(1, FACi) - rpm90) < fer90 Then
                            fer90 = Abs(Fauto(1, FACi) - rpm90)
                            FACi90 = FACi
                        End If
                        If Abs(Fauto(1, FACi) - rpm10) < fer10 Then
                            fer10 = Abs(Fauto(1, FACi) - rpm10)
                            FACi10 = FACi
                        End If
                    Next
                    ' A straight line through the two samples gives slope and offset. For example,
                    ' points (900 rpm, 2.0) and (100 rpm, 1.2) give a factor of 0.001 and an
                    ' offset of 1.1.
                    If (Fauto(1, FACi90) - Fauto(1, FACi10)) <> 0 Then frictfact = (Fauto(2, FACi90) - Fauto(2, FACi10)) / (Fauto(1, FACi90) - Fauto(1, FACi10))
                    frictoff = Fauto(2, FACi10) - Fauto(1, FACi10) * frictfact
                    ' The filter constants and engine inertia are restored from their held copies
                    ' (TrqAvgT, Speed1AvgT, IETemp).
                    torqueAF = TrqAvgT
                    speedaf = Speed1AvgT
                    ' The offset is truncated to 3 decimals and the factor to 9.
                    frictoff = Math.Truncate(frictoff * 1000) / 1000
                    frictfact = Int(frictfact * 1000000000) / 1000000000
                    inerteng = IETemp
                    temp = MessageBox.Show("Previous: Offset = " & frictofft.ToString("n3") & "   Factor = " & frictfactt.ToString("n5") & vbCr &
                        "Current:  Offset = " & frictoff.ToString("n3") & "   Factor = " & frictfact.ToString("n5") & vbCr &
                        "OK to Accept, Cancel to Reject", "Friction Auto Calibration Results",
                                            MessageBoxButtons.OKCancel)
                    ' Cancel restores the previous friction values held in frictofft and
                    ' frictfactt.
                    If temp = DialogResult.Cancel Then
                        frictoff = frictofft
                        frictfact = frictfactt
                    End If ' if canceled put back the old friction
                End If ' End test
            End If ' End friction routine
            If speed2 <> 0 And Speed1 <> 0 Then
                ' The ratio of the two shafts' speeds is shown only when both are nonzero.
                Lgear.Text = (speed2 / Speed1).ToString("F2")
                LRatio.Text = "Ratio"
            Else
                Lgear.Text = ""
                LRatio.Text = ""
            End If
            ' The saechr marker shows "%" when conditions were in range and "*" when the factor
            ' fell back to 1.
            If saepress >= 95 And saepress <= 105 And saetemp >= 15 And saetemp <= 35 Then
                saecf = 1.176 * (99 / (saepress) * ((saetemp + 273) / 298) ^ 0.5) - 0.176
                saechr = "%"
            Else
                saecf = 1
                saechr = "*"
            End If
            If SAEBox.Checked = True Then
                ' The correction is applied only between 0.9 and 1.1 exclusive. Gauges and gf
                ' above show uncorrected power; the peak, power box, Chart4 and log use this
                ' corrected value.
                If saecf > 0.9 And saecf < 1.1 Then
                    power = power * saecf
                    SCF.Text = Str(Int(saecf * 100)) & saechr
                End If
            Else
                SCF.Text = ""
            End If
            If powmaxu = True Then
                ' The peak is kept in kW (divide by 1000) or hp (divide by 750), depending on the
                ' unit setting.
                If (power / 1000) > powmax Then powmax = power / 1000
                Lpow.Text = "kW"
                Lkph.Text = "kph"
                Bodo.Text = "km"
                ' Roller rpm × 60 × diameter × π gives distance per hour; /100, truncation and /10
                ' yield one decimal. For example, 1000 rpm on 0.5 gives 942.478, truncated to 942,
                ' shown as 94.2.
                TBLinSpd.Text = Int((speed1d * 60 * rollerdiam * Math.PI / 100)) / 10
                ' The odometer adds the distance covered during one average interval. For example,
                ' 1000 rpm, 0.5 and timeav 0.1 add about 0.0026.
                km = km + (speed1d * rollerdiam * Math.PI * timeav / 60 / 1000)
            Else
                If (power / 750) > powmax Then powmax = power / 750
                Lpow.Text = "hp"
                Lkph.Text = "mph"
                Bodo.Text = "miles"
                ' The mph branch scales the same expression by 0.63127.
                TBLinSpd.Text = Int((0.63127 * speed1d * 60 * rollerdiam * Math.PI / 100)) / 10
                km = km + (0.63127 * speed1d * rollerdiam * Math.PI * timeav / 60 / 1000)
            End If
            TBPowMax.Text = (powmax).ToString("n2")
            If fpull.Visible Then
                pull()
            End If 'repeatedly pull a gear for graph 2
            TBLinSpeed.Text = km.ToString("n1")
            LTagline.Text = tagline
            TextBox4.Text = speed2.ToString("n1")
            TextBox7.Text = mode
            TextBox8.Text = setpt
            TextBox9.Text = Int(power)
            If AAlarmArm.Checked = True Then
                altxt = "ALARM!"
                For i = 1 To 4
                    ' Any armed channel outside its range sends "X" to the controller; the label
                    ' text names the last offending channel.
                    If analog(i) > anamax(i) Or analog(i) < anamin(i) Then
                        COMout("X")
                        altxt = analabel(i) & ":" & Str(analog(i))
                    End If
                Next
            End If
            ' The controller's alarm field from this frame decides the colour. A clear frame also
            ' resets the stored alarm text.
            If alarm = 1 Then
                Label11.Text = altxt
                Label11.BackColor = Color.Red
            Else
                Label11.BackColor = Color.Green
                Label11.Text = " OK "
                altxt = "ALARM!"
            End If


            TBana1.Text = analog(1).ToString("n" & Mid(Str(3 - Int(Math.Log10(Math.Abs(anafact(1))))), 2))
            TBana2.Text = analog(2).ToString("n" & Mid(Str(3 - Int(Math.Log10(Math.Abs(anafact(2))))), 2))
            TBana3.Text = analog(3).ToString("n" & Mid(Str(3 - Int(Math.Log10(Math.Abs(anafact(3))))), 2))
            TBana4.Text = analog(4).ToString("n" & Mid(Str(3 - Int(Math.Log10(Math.Abs(anafact(4))))), 2))

            Lana1.Text = "1: " & analabel(1)
            Lana2.Text = "2: " & analabel(2)
            Lana3.Text = "3: " & analabel(3)
            Lana4.Text = "4: " & analabel(4)

            TimeBox.Text = (time).ToString("n1")
            SAEs = ""
            If saeauto Then
                SAEs = Str(saepress) & ", " & Str(saetemp) & ", " & Str(saerh)
            End If
            If Logging.Checked Then
                savecnt += 1
                ' A record is written once every saveint frames to file number 2. Write leaves the
                ' line open and WriteLine ends it, so emission and DAQ values go on the same line
                ' as the core data.
                If savecnt >= saveint Then
                    If daqon = False Then
                        If emiss = False Then
                            If saeauto Then
                                WriteLine(2, time, Int(Speed1), (speed2), TorqueRaw, torque, Int(10 * power) / 10, dynoload, mode, setpt, (throttle / 10), alarm, analog(1), analog(2), analog(3), analog(4), FuelWt, saepress, saetemp, saerh, ann)
                            Else
                                WriteLine(2, time, Int(Speed1), (speed2), TorqueRaw, torque, Int(10 * power) / 10, dynoload, mode, setpt, (throttle / 10), alarm, analog(1), analog(2), analog(3), analog(4), FuelWt, SAEs, ann)
                            End If
                            ann = ""
                        Else 'storing emissions
                            If saeauto Then
                                Write(2, time, Int(Speed1), (speed2), TorqueRaw, torque, Int(10 * power) / 10, dynoload, mode, setpt, (throttle / 10), alarm, analog(1), analog(2), analog(3), analog(4), FuelWt, saepress, saetemp, saerh, ann)
                            Else
                                Write(2, time, Int(Speed1), (speed2), TorqueRaw, torque, Int(10 * power) / 10, dynoload, mode, setpt, (throttle / 10), alarm, analog(1), analog(2), analog(3), analog(4), FuelWt, SAEs, ann)
                            End If
                            ' The first emissions record writes column names in place of values.
                            If efirst Then
                                efirst = False
                                WriteLine(2, "O2", "CO2", "CO", "HC", "NOx", "AFR", "Smoke%", "K")
                            Else
                                WriteLine(2, eo2, eco2, eco, ehc, enox, elam, esmok1, esmok2, ann)
                                ann = ""
                            End If
                        End If
                    Else 'daq on
                        If saeauto Then
                            Write(2, time, Int(Speed1), (speed2), TorqueRaw, torque, Int(10 * power) / 10, dynoload, mode, setpt, (throttle / 10), alarm, analog(1), analog(2), analog(3), analog(4), FuelWt, saepress, saetemp, saerh, ann)
                        Else
                            Write(2, time, Int(Speed1), (speed2), TorqueRaw, torque, Int(10 * power) / 10, dynoload, mode, setpt, (throttle / 10), alarm, analog(1), analog(2), analog(3), analog(4), FuelWt, SAEs, ann)
                        End If
                        If emiss = True Then
                            If efirst Then
                                efirst = False
                                Write(2, "O2", "CO2", "CO", "HC", "NOx", "AFR", "Smoke%", "K")
                            Else
                                Write(2, eo2, eco2, eco, ehc, enox, elam, esmok1, esmok2)
                            End If
                        End If
                        ' The first DAQ record writes the enabled channel labels; later records
                        ' write their values, skipping disabled channels.
                        If daqfirst Then
                            For i = 1 To danach
                                If danaon(i) Then Write(2, danalabel(i))
                            Next i
                            daqfirst = False
                        Else
                            For i = 1 To danach
                                If danaon(i) Then
                                    Write(2, DAQval(i))
                                End If
                                ' A DAQ channel above its maximum sends "X" when DAQ alarms are
                                ' on.
                                If daqalarm = True And DAQval(i) > danamax(i) And danaon(i) Then
                                    altxt = "ALARM!"
                                    COMout("X")
                                    altxt = danalabel(i) & ":" & Str(DAQval(i))
                                End If
                            Next i
                        End If
                        WriteLine(2, ann & " ")
                        ann = ""
                    End If
                    savecnt = 0

                End If
            End If


            'scrolling charts
            If time > 30 Then
                ' The two strip charts show a 30 s window ending at time rounded up when its
                ' fraction is 0.2 or more. For example, time 45.3 gives 16..46.
                Chart2.ChartAreas(0).AxisX.Minimum = Int(time + 0.8) - 30
                Chart2.ChartAreas(0).AxisX.Maximum = Int(time + 0.8)
                Chart3.ChartAreas(0).AxisX.Minimum = Int(time + 0.8) - 30
                Chart3.ChartAreas(0).AxisX.Maximum = Int(time + 0.8)
                tctr += timeav
                ' Chart3 series 0-3 are trimmed together with Chart2, keyed on Chart2 series 0, so
                ' each drops one point per frame past 600; a series of an unused channel is empty.
                If Chart2.Series(0).Points.Count > 600 Then
                    Chart2.Series(0).Points.RemoveAt(0)
                    Chart2.Series(1).Points.RemoveAt(0)
                    Chart2.Series(2).Points.RemoveAt(0)
                    Chart2.Series(3).Points.RemoveAt(0)
                    If Chart3.Series(0).Points.Count > 0 Then Chart3.Series(0).Points.RemoveAt(0)
                    If Chart3.Series(1).Points.Count > 0 Then Chart3.Series(1).Points.RemoveAt(0)
                    If Chart3.Series(2).Points.Count > 0 Then Chart3.Series(2).Points.RemoveAt(0)
                    If Chart3.Series(3).Points.Count > 0 Then Chart3.Series(3).Points.RemoveAt(0)
                End If
                ' Emission series 4 to 8 are filled together, so series 4's count governs all
                ' five.
                If Chart3.Series(4).Points.Count > 600 Then
                    Chart3.Series(4).Points.RemoveAt(0)
                    Chart3.Series(5).Points.RemoveAt(0)
                    Chart3.Series(6).Points.RemoveAt(0)
                    Chart3.Series(7).Points.RemoveAt(0)
                    Chart3.Series(8).Points.RemoveAt(0)
                End If
            End If
            ' Speed and torque are plotted as percent of the Chart4 full-scale values.
            Chart2.Series(0).Points.AddXY(time, dynoload) 'load
            Chart2.Series(1).Points.AddXY(time, throttle / 10) 'throttle
            Chart2.Series(2).Points.AddXY(time, Speed1 * 100 / tgrafX)
            Chart2.Series(3).Points.AddXY(time, torque * 100 / tgrafY)
            If anafact(1) <> 0 Then Chart3.Series(0).Points.AddXY(time, 100 * (analog(1) - anamin(1)) / (anamax(1) - anamin(1)))
            If anafact(2) <> 0 Then Chart3.Series(1).Points.AddXY(time, 100 * (analog(2) - anamin(2)) / (anamax(2) - anamin(2)))
            If anafact(3) <> 0 Then Chart3.Series(2).Points.AddXY(time, 100 * (analog(3) - anamin(3)) / (anamax(3) - anamin(3)))
            If anafact(4) <> 0 Then Chart3.Series(3).Points.AddXY(time, 100 * (analog(4) - anamin(4)) / (anamax(4) - anamin(4)))
            If emiss = True Then
                ' Gas readings are percent of fixed full scales: 21, 20, 10, 2500 and 2500.
                Chart3.Series(4).Points.AddXY(time, 100 * (eo2 / 21)) 'O2
                Chart3.Series(5).Points.AddXY(time, 100 * (eco2 / 20)) ' CO2
                Chart3.Series(6).Points.AddXY(time, 100 * (eco / 10)) 'CO
                Chart3.Series(7).Points.AddXY(time, 100 * (ehc / 2500)) 'HC
                Chart3.Series(8).Points.AddXY(time, 100 * (enox / 2500)) 'Nox
            End If
            Chart4.Series(0).Points.AddXY(Speed1, torque)
            ' Power is divided by full-scale rpm × 2π/60, so at full-scale speed it plots on the
            ' torque axis. Only the last 500 points are kept.
            Chart4.Series(1).Points.AddXY(Speed1, power / (tgrafX * 6.28 / 60)) 'Power
            If Chart4.Series(0).Points.Count > 500 Then
                Chart4.Series(0).Points.RemoveAt(0)
                Chart4.Series(1).Points.RemoveAt(0)
            End If
            If Clearbox.Checked = True Then
                ' The checkbox acts as a one-shot clear request and is unchecked at once.
                Clearbox.Checked = False
                Chart4.Series(0).Points.Clear()
                Chart4.Series(1).Points.Clear()
            End If

            'Update Max X and Y Values for Chart4
            If tgrafX <> Val(TBRpmMax.Text) And (TBRpmMax.Focused = False) Then
                tgrafX = Val(TBRpmMax.Text)
                If tgrafX = 0 Then tgrafX = 1
                Chart4.ChartAreas(0).AxisX.Maximum = tgrafX
            End If
            If tgrafY <> Val(TBTorqMax.Text) And (TBTorqMax.Focused = False) Then
                tgrafY = Val(TBTorqMax.Text)
                If tgrafY = 0 Then tgrafY = 1
                ' The axis label precision follows the magnitude of full-scale torque.
                If tgrafY < 1 Then
                    Chart4.ChartAreas(0).AxisY.LabelStyle.Format = "{0.00}"
                ElseIf tgrafY < 10 Then
                    Chart4.ChartAreas(0).AxisY.LabelStyle.Format = "{0.0}"
                Else
                    Chart4.ChartAreas(0).AxisY.LabelStyle.Format = "{0}"
                End If
                Chart4.ChartAreas(0).AxisY.Maximum = tgrafY
            End If
            PBG4.Invalidate(True)

            throttleo = throttle
            PBG2.Invalidate(True)
            PBG3.Invalidate(True)
            PictureBox2.Invalidate(True)
            PBG1.Invalidate(True)
            Speed1o = Speed1
            speedrawo = speedraw
            ' These previous-frame values must be stored after the inertia step; the next frame's
            ' acceleration uses speedrawod.
            speed1od = speed1d
            speedrawod = speedrawd
            throttleo = throttle
        Else
            ' An empty buffer is not reported as invalid.
            If RXtxt <> "" Then TextBox1.Text = "Invalid Serial Input"
        End If
        ' When several boxes are checked, the last one checked in this order sets the unit.
        If CB1.Checked = True Then CmdUnit.Text = "K"
        If CB2.Checked = True Then CmdUnit.Text = "Nm"
        If CB3.Checked = True Then CmdUnit.Text = "rpm"
        If CB4.Checked = True Then CmdUnit.Text = "%"
        'Drive Cycle
        If DrvCycle.Visible = True Then
            TextBox30.Text = DCn
            DrvCycle.TextBox1.Text = drivecyc
            DrvCycle.TextBox2.Text = Int((time - tss) * 10) / 10
            ' After 5 s the drive-cycle chart shows 5 s behind to 10 s ahead of elapsed cycle
            ' time.
            If time - tss > 5 Then
                DrvCycle.Chart1.ChartAreas(0).AxisX.Minimum = (Int((time - tss) * 10)) / 10 - 5
                DrvCycle.Chart1.ChartAreas(0).AxisX.Maximum = (Int((time - tss) * 10)) / 10 + 10
            End If
            DrvCycle.Chart1.Series(0).Points.AddXY(time - tss, Int((Speed1 * 60 * rollerdiam * Math.PI / 100)) / 10)
            ' At most one scheduled command is taken per call. It is sent to the controller only
            ' when the mode starts with "C", and the index stops at 1000.
            If time - tss >= drivecmdT(driveInd) Then
                DrvCycle.LCMD.Text = drivecmd(driveInd)
                If Mid(mode, 1, 1) = "C" Then COMout(drivecmd(driveInd))
                driveInd += 1
                If driveInd > 1000 Then driveInd = 1000
            End If
            If DrvCycle.Chart1.Series(0).Points.Count > 200 Then
                DrvCycle.Chart1.Series(0).Points.RemoveAt(0)
            End If
            ' Past tcmax the drive-on button handler is invoked directly to end the cycle.
            If time - tss > tcmax Then ButDrvOn_Click(Me, EventArgs.Empty) 'end drive cycle
        End If
        If batrun Then
            If bPause = False Then
                btime = time - Bstart

            Else
                ' While paused, the start and next-step times slide forward by one interval per
                ' call, so elapsed batch time and the step deadline stay frozen.
                Bstart += timeav 'correct for pause
                Tnext += timeav
            End If
            ' Remaining time is split into hours, minutes and rounded seconds without zero
            ' padding. For example, 3725 s remaining shows 1:2:5.
            hrs = Int((btimetot - btime) / 3600)
            min = Int((btimetot - btime) / 60 - 60 * hrs)
            Fbat.Ltime.Text = hrs.ToString & ":" & min.ToString & ":" & (btimetot - btime - 3600 * hrs - 60 * min).ToString("N0") & " / "
            hrs = Int(btimetot / 3600)
            min = Int(btimetot / 60 - 60 * hrs)
            Fbat.Ltime.Text = Fbat.Ltime.Text & hrs.ToString & ":" & min.ToString & ":" & (btimetot - 3600 * hrs - 60 * min).ToString("N0")
            ' Each armed speed limit sends "X" followed by LF and CR, and labels which limit
            ' tripped.
            If batRPML1 And Speed1 < batRPMn1 Then
                COMout("X" & vbLf & vbCr)
                Label11.Text = "STALL-1"
                Label11.BackColor = Color.Red
            End If
            If batRPML2 And speed2 < batRPMn2 Then
                COMout("X" & vbLf & vbCr)
                Label11.Text = "STALL-2"
                Label11.BackColor = Color.Red
            End If
            If batRPMH1 And Speed1 > batRPMx1 Then
                COMout("X" & vbLf & vbCr)
                Label11.Text = "OVER-1"
                Label11.BackColor = Color.Red
            End If
            If batRPMH2 And speed2 > batRPMx2 Then
                COMout("X" & vbLf & vbCr)
                Label11.Text = "OVER-2"
                Label11.BackColor = Color.Red
            End If
            'Servo
            If batsrvo = True Then
                ' Servo correction runs once per second of time (tnexts).
                If time > tnexts Then
                    Select Case batsvc
                        Case "T"
                            batsav = torque
                        Case "S"
                            batsav = Speed1
                        Case "1"
                            batsav = analog(1)
                        Case "2"
                            batsav = analog(2)
                        Case "3"
                            batsav = analog(3)
                        Case "4"
                            batsav = analog(4)
                    End Select
                    Kp = 1
                    properr = 0
                    ' Gain steps up with relative error: 1, then 2 above 2%, 5 above 4%, and 10
                    ' above 10%. For example, a target of 50 Nm reading 45 is exactly 10%, so Kp
                    ' is 5 and the throttle moves by 5 × batsvr.
                    If batsvv <> 0 Then properr = Abs(batsav - batsvv) / batsvv
                    If properr > 0.02 Then Kp = 2
                    If properr > 0.04 Then Kp = 5
                    If properr > 0.1 Then Kp = 10
                    If batsav < batsvv Then
                        Console.Write("Was: " & Str(SrvTTL) & " + " & Str(batsvr) & "  Is ")
                        SrvTTL = SrvTTL + batsvr * Kp
                        ' The throttle command is clamped to the 0–1023 range and sent as "P"
                        ' followed by its integer.
                        If SrvTTL > 1023 Then SrvTTL = 1023
                        Console.WriteLine(Str(SrvTTL))
                        COMout("P" & LTrim(Str(Int(SrvTTL))))
                    Else
                        Console.Write("Was: " & Str(SrvTTL) & " - " & Str(batsvr) & "  Is ")
                        SrvTTL = SrvTTL - batsvr * Kp
                        If SrvTTL < 0 Then SrvTTL = 0
                        Console.WriteLine(Str(SrvTTL))
                        COMout("P" & LTrim(Str(Int(SrvTTL))))
                    End If
                    tnexts = time + 1
                    ' The servo stops once the step's duration ends.
                    If time >= Tnext Then batsrvo = False
                End If
            End If
            If (time >= Tnext) Or Bskip = True Then
                If Bskip Then
                    Console.WriteLine("Start:" & Str(Bstart) & "  Next: " & Str(Tnext))
                    ' A skip moves Bstart back by the unused dwell, so elapsed batch time jumps
                    ' forward by the skipped amount.
                    Bstart = Bstart - (Tnext - time)
                    Tnext = time
                End If
                Bskip = False
                batsrvo = False
                cmdval = 0
                dwell = 0
                ' The value is parsed after the command letter, and dwell after the first comma.
                ' For example, "S1500,10" gives cmdval 1500 (Val stops at the comma) and dwell 10.
                If Len(prog(pind)) > 1 Then cmdval = Val(Mid(prog(pind), 2, Len(prog(pind)) - 1))
                If InStr(prog(pind), ",") > 0 Then dwell = Val(Mid(prog(pind), InStr(prog(pind), ",") + 1, Len(prog(pind)) - 1))
                disptime = False
                Select Case Mid(prog(pind), 1, 1)
                    Case "C" 'servo controlled changing quantity
                        batsrvo = True
                        batsvc = Mid(prog(pind), 2, 1)
                        ' For example, "CT50,2,30" gives servo channel T, target 50, a step of
                        ' 10.24 × 2 = 20.48 per correction and a 30 s duration. tnexts set to time
                        ' − 1 makes the first correction happen on the next call.
                        scmd = Mid(prog(pind), 3, Len(prog(pind)) - 2)
                        batsvv = Val(scmd) 'servo control value
                        scmd = Mid(scmd, InStr(scmd, ",") + 1, Len(scmd) - 1)
                        batsvr = 10.24 * Val(Mid(scmd, 1, InStr(scmd, ",")))
                        Tnext = time + Val(Mid(scmd, InStr(scmd, ",") + 1, Len(scmd) - 1))
                        tnexts = time - 1
                        BatText = "Line " & Str(pind) & ": Servo " & batsvc & ":" & Str(batsvv)
                        pind += 1
                        SrvTTL = throttle
                        disptime = True
                    Case "D" 'diplay message
                        ' A display line also becomes the log annotation. With Tnext unchanged,
                        ' the next line runs on the following call.
                        Fbat.BatDiagTB.Text = Mid(prog(pind), 2, Len(prog(pind)) - 1)
                        ann = Fbat.BatDiagTB.Text

                        pind += 1
                    Case "W" 'Wait for user input
                        Fbat.BatDiagTB.Text = Mid(prog(pind), 2, Len(prog(pind)) - 1)
                        ann = Fbat.BatDiagTB.Text
                        Fbat.ButCont.Text = "Continue"
                        Fbat.ButCont.BackColor = Color.LightGreen
                        ' pind is not advanced here, so the same wait line runs every call. Bstart
                        ' keeps sliding to hold elapsed time.
                        bawait = True
                        BatText = "Line " & Str(pind) & ": Awating Click"
                        Bstart = Bstart + timeav
                    Case "L" 'Loop~
                        ' The count must be preset above 0. The L line runs N times and jumps back
                        ' N-1 of them; when done, the count (its dwell field) is set again for the
                        ' next pass of an outer loop.
                        proglcnt(cmdval) = proglcnt(cmdval) - 1
                        ' cmdval selects the counter slot, and progloop(cmdval) holds the line
                        ' index to jump back to.
                        If proglcnt(cmdval) = 0 Then
                            pind += 1 : proglcnt(cmdval) = dwell
                        Else
                            pind = progloop(cmdval)
                        End If
                    Case "M", "P"
                        ' The letter is sent with the value times ten. For example, "P5,20" sends
                        ' "P50" and waits 20 s. P stores the raw value in ft, and M stores the
                        ' scaled value in fl.
                        COMout(Mid(prog(pind), 1, 1) & LTrim(Str((Val(Str(cmdval)) * 10))))
                        If Mid(prog(pind), 1, 1) = "P" Then
                            ft = cmdval
                        Else
                            fl = cmdval * 10
                        End If
                        BatText = "Line " & Str(pind) & ": " & Mid(prog(pind), 1, 1) & LTrim(Str((Val(Str(cmdval)) * 10)))
                        Tnext = time + dwell
                        pind += 1
                        disptime = True
                    Case "S", "T", "R" '"S"  Commands not using servo motor and not changing
                        ' These commands reach the controller only when compt is nonzero. Speed
                        ' setpoints are multiplied by gr to the dyno side; for example, "S1000"
                        ' with gr 2 sends "S2000".
                        If compt <> 0 Then
                            If Mid(prog(pind), 1, 1) = "S" Then COMout(Mid(prog(pind), 1, 1) & LTrim(Str(Int((cmdval * gr)))))
                            If Mid(prog(pind), 1, 1) = "T" Then COMout(Mid(prog(pind), 1, 1) & LTrim(Str(cmdval)))
                            If Mid(prog(pind), 1, 1) = "R" Then COMout(Mid(prog(pind), 1, 1) & LTrim(Str(cmdval)))
                        End If
                        fl = cmdval
                        BatText = "Line " & Str(pind) & ": " & Mid(prog(pind), 1, 1) & LTrim(Str(cmdval))
                        Tnext = time + dwell
                        pind += 1
                        disptime = True
                    Case "X" 'ALARM Call COMout with condition condition
                        COMout("X" & vbLf & vbCr)
                        BatText = "ALARM"
                        pind += 1
                    Case "O" 'Overspeed Set RPM Max Hi
                        ' The channel digit is the second character and the limit starts at the
                        ' fourth. For example, "O1,4000" arms a 4000 overspeed on channel 1; a
                        ' zero or missing value disarms it.
                        batrpmch = Mid(prog(pind), 2, 1)
                        If batrpmch = "1" Then
                            dummy = Mid(prog(pind), 4, Len(prog(pind)) - 3)
                            batRPMx1 = 0
                            If dummy <> "" Then batRPMx1 = Val(dummy)
                            If batRPMx1 <> 0 Then
                                batRPMH1 = True
                            Else
                                batRPMH1 = False
                            End If
                        End If
                        If batrpmch = "2" Then
                            dummy = Mid(prog(pind), 4, Len(prog(pind)) - 3)
                            batRPMx2 = 0
                            If dummy <> "" Then batRPMx2 = Val(dummy)
                            If batRPMx2 <> 0 Then
                                batRPMH2 = True
                            Else
                                batRPMH2 = False
                            End If
                        End If
                        pind += 1
                    Case "U" 'RPM Min
                        batrpmch = Mid(prog(pind), 2, 1)
                        If batrpmch = "1" Then
                            dummy = Mid(prog(pind), 4, Len(prog(pind)) - 3)
                            batRPMn1 = 0
                            If dummy <> "" Then batRPMn1 = Val(dummy)
                            If batRPMn1 <> 0 Then
                                batRPML1 = True
                            Else
                                batRPML1 = False
                            End If
                        End If
                        If batrpmch = "2" Then
                            dummy = Mid(prog(pind), 4, Len(prog(pind)) - 3)
                            batRPMn2 = 0
                            If dummy <> "" Then batRPMn2 = Val(dummy)
                            If batRPMn2 <> 0 Then
                                batRPML2 = True
                            Else
                                batRPML2 = False
                            End If
                        End If
                        pind += 1
                    Case "E" 'end of batch file mode
                        ' End leaves pind on the E line and returns to direct mode.
                        batrun = False
                        batlines.Text = "Direct"
                        BatText = batchname
                        If Fbat.Visible = True Then Fbat.Hide()
                    Case Else
                        ' Unrecognised lines are skipped.
                        pind += 1
                End Select
            End If
            If disptime = True Then
                ' Timed steps show the seconds left until Tnext.
                BatchFile.Text = BatText & "  (" & (Tnext - time).ToString("N1") & "s)"
            Else
                BatchFile.Text = BatText
            End If
        End If 'batch file 
    End Sub
End Class
