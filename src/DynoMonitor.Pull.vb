' Runs one step of a dyno power-pull test each time pull is called, and draws the speed-target
' needle. The pull phase in pam moves from idle (0) through pre-pull (1), ramp-up (2) and the
' measured pull (3) to ending (4), then back to 1. Each phase builds a load command in sendcmd and
' passes it to COMout. The step also rescales the fpull chart axes for the chosen units and speed
' factor, and in phase 3 it records torque, power and an optional analog channel into per-run
' chart series, pdat and peak labels. State shared across calls (pospeed, psc, pt1, pt2,
' precentrpm, prun, oldcb) ties one call to the next.
Option Explicit On

Partial Public Class DynoMonitor
    Inherits System.Windows.Forms.Form



    '=================================
    '
    '     Procedure: pull
    '
    Private Sub pull()
        ' Fraction of the start speed prpm1 that marks the edge between idle, ramp-up and
        ' unloading; with prpm1 = 3000 and prpmfact = 1 the edge is 1500.
        Dim rpmefrac As Double = 0.5

        If Mid(mode, 1, 1) <> "C" Then
            fpull.LAuto.Text = "PUT CONTROLLER IN COM FOR AUTO LOADING"
        Else
            fpull.LAuto.Text = ""
        End If


        ' punitt multiplies torque for display and punit divides power, so later torque values are
        ' torque*punitt and power values are power/punit.
        If (fpull.cbunitrq.Checked = True) Then
            punitt = 0.73756  'ft#
            puts = " ft#"
        Else
            punitt = 1.0 'Nm
            puts = " Nm"
        End If

        If (fpull.CBUnits.Checked = True) Then
            punit = 750.0 'hp
            pups = " Hp"
        Else
            punit = 1000.0 'kw
            pups = " kW"

        End If


        fpull.Lrun.Text = Str$(prun)
        fpull.LTrqUnit.Text = puts
        fpull.LpowUnit.Text = pups


        If frpmfact.Visible = True Then
            If (fpull.CBrpm2.Checked = True) Then
                'set point is second speed
                frpmfact.TBRPM.Text = Str(Int(Speed1 * Val(frpmfact.TBFact.Text)))
                'added shows second speed
                frpmfact.TBRPM2.Text = Str(Int(speed2))
                ' Shows the speed2/Speed1 ratio only when both are nonzero, e.g. 3000 and 1500
                ' give "2.00".
                If speed2 <> 0 And Speed1 <> 0 Then
                    frpmfact.TBRatio2.Text = (speed2 / Speed1).ToString("F2")
                End If

            Else
                frpmfact.TBRPM.Text = Str$(Int(Speed1 * prpmfactdisp))
            End If


            ' The guard keeps the divisions below off zero and near-zero speeds; with Speed1 =
            ' 2000 and RadioButton2 checked, TBRat shows 0.5.
            If (Speed1 > 1.0) Then
                If (frpmfact.RadioButton1.Checked) Then frpmfact.TBRat.Text = Str(500.0 / Speed1)
                If (frpmfact.RadioButton2.Checked) Then frpmfact.TBRat.Text = Str(1000.0 / Speed1)
                If (frpmfact.RadioButton3.Checked) Then frpmfact.TBRat.Text = Str(2000.0 / Speed1)
                If (frpmfact.RadioButton4.Checked) Then frpmfact.TBRat.Text = Str(4000.0 / Speed1)
                If (frpmfact.RadioButton5.Checked) Then frpmfact.TBRat.Text = Str(8000.0 / Speed1)
            End If
        End If



        ' CBRPM wins: when both boxes are checked, CBrpm2 is cleared before the test below.
        If fpull.CBRPM.Checked = True Then fpull.CBrpm2.Checked = False
        If (fpull.CBRPM.Checked = True Or fpull.CBrpm2.Checked = True) Then


            prpmfact = prpmfactdisp
            ' A zero factor becomes 1 because prpmfact divides torque, speeds and axis limits
            ' further down.
            If prpmfact = 0 Then prpmfact = 1

            fpull.TBEF.Text = prpmfact
            ' oldcb records that the start and stop boxes already hold scaled speeds, so they are
            ' multiplied once on entry (1000 with factor 3 becomes 3000) and divided back once on
            ' leaving.
            If oldcb = False Then
                oldcb = True
                fpull.TBStart.Text = Int(Val(fpull.TBStart.Text) * prpmfact)
                fpull.TBStop.Text = Int(Val(fpull.TBStop.Text) * prpmfact)

            End If


            ' With tgrafX = 6000 and prpmfact = 1 the X interval is Int(60)*10 = 600.
            fpull.Chart1.ChartAreas.Item(0).AxisX.Interval = Int(tgrafX * prpmfact / 100) * 10

        Else
            If oldcb = True Then

                fpull.TBStart.Text = Int(Val(fpull.TBStart.Text) / prpmfact)
                fpull.TBStop.Text = Int(Val(fpull.TBStop.Text) / prpmfact)
                oldcb = False
            End If

            fpull.TBEF.Text = "DYNO"
            fpull.TBRPM.Text = Speed1.ToString("N0")
            ' Without a speed factor every speed is used as measured.
            prpmfact = 1



        End If


        ' The torque axis tops out at pmxt in display units, cut to two decimals, with a tenth of
        ' that as the interval; pmxt = 500, punitt = 1 and prpmfact = 1 give a maximum of 500 and
        ' an interval of 50.
        fpull.Chart1.ChartAreas.Item(0).AxisY.Maximum = Int(100 * pmxt * punitt / prpmfact) / 100
        fpull.Chart1.ChartAreas.Item(0).AxisY.Interval = Int(10 * pmxt * punitt / prpmfact) / 100

        ' The power scale is tgrafX*tgrafY*2π/60/punit, with 6.28 standing in for 2π; 6000, 500
        ' and punit = 1000 give 314. When the test value truncates to zero, the untruncated value
        ' is used for the kW axis instead.
        If Int(10000 * tgrafX * tgrafY * 6.28 / 60 / punit / prpmfact) > 0 Then
            If fpull.CBUnits.Checked = True Then
                fpull.Chart1.ChartAreas.Item(0).AxisY2.Maximum = fpull.Chart1.ChartAreas.Item(0).AxisY.Maximum
            Else
                fpull.Chart1.ChartAreas.Item(0).AxisY2.Maximum = Int(10000 * tgrafX * tgrafY * 6.28 / 60 / punit) / 10000

            End If
        Else
            If fpull.CBUnits.Checked = True Then
                fpull.Chart1.ChartAreas.Item(0).AxisY2.Maximum = fpull.Chart1.ChartAreas.Item(0).AxisY.Maximum
            Else
                fpull.Chart1.ChartAreas.Item(0).AxisY2.Maximum = tgrafX * tgrafY * 6.28 / 60 / punit


            End If
        End If


        ' The X maximum is pmxr scaled to the displayed speed and truncated.
        fpull.Chart1.ChartAreas.Item(0).AxisX.Maximum = Int(pmxr * prpmfact)


        ' pm and pi are indexed by phase, so the mode label and instruction follow pam.
        fpull.Lmode.Text = pm(pam)
        fpull.Lins.Text = pi(pam)

        ' Each box is only read back and reformatted when it has no focus, so text being typed is
        ' not overwritten. pload2 is clamped here from its previous value before it is reread
        ' below.
        If fpull.TBLoad1.Focused = False Then
            pload1 = Val(fpull.TBLoad1.Text)
            If pload1 > 100 Then pload1 = 100
            If pload2 > 100 Then pload2 = 100

            fpull.TBLoad1.Text = pload1.ToString("N1")
        End If
        If fpull.tbLoad2.Focused = False Then
            pload2 = Val(fpull.tbLoad2.Text)
            If pload2 > 100 Then pload2 = 100
            fpull.tbLoad2.Text = pload2.ToString("N1")
        End If

        If fpull.TBRfact.Focused = False Then
            prf = Val(fpull.TBRfact.Text)
            ' The road factor is capped at 255. The acceleration factor below is not capped.
            If prf > 255 Then prf = 255
            fpull.TBRfact.Text = prf.ToString("N1")
        End If

        If fpull.TBAfact.Focused = False Then
            paf = Val(fpull.TBAfact.Text)
            fpull.TBAfact.Text = paf.ToString("N1")
        End If

        If pam = 0 Then
            fpull.PBSpeedTarg.Visible = False
        End If

        ' Leaves idle once Speed1 passes half the start speed in measured units; with prpm1 = 3000
        ' and prpmfact = 2 that is above 750.
        If pam = 0 And Speed1 > (rpmefrac * prpm1 / prpmfact) Then pam = 1

        '  REM pam = 0 idle
        '  REM pam = 1 pre pull
        '  REM pam = 2 ramp up
        '  REM pam = 3 pull
        '  REM pam = 4 ending
        Select Case pam
            Case 1
                ' plm selects the load law: 1 road, 4 acceleration target, 5 two-point load (also
                ' the default). The last checked radio button wins.
                plm = 5
                If fpull.RBRoad.Checked = True Then
                    plm = 1
                    pload = Val(fpull.TBRfact.Text)
                End If
                If fpull.RBAcell.Checked = True Then
                    plm = 4
                    PullTargAcell = Val(fpull.TBAfact.Text)
                    pload = Val(fpull.TBLoad1.Text)
                    pload1 = pload
                End If


                If fpull.RB2L.Checked = True Then
                    plm = 5
                    pload2 = Val(fpull.tbLoad2.Text)

                    pload = Val(fpull.TBLoad1.Text)
                    pload1 = pload
                End If

                fpull.Lvalid.Text = "PENDING"
                If fpull.TBStart.Focused = False Then
                    prpm1 = Val(fpull.TBStart.Text)
                End If
                If fpull.TBStop.Focused = False Then
                    prpm2 = Val(fpull.TBStop.Text)
                End If
                ' The pre-pull command is zero load unless road mode replaces it.
                sendcmd = "M0"
                If fpull.RBRoad.Checked = True Then
                    ' Road mode sends "R" followed by the road factor without the leading space.
                    sendcmd = "R" + Mid(Str(pload), 2, Len(Str(pload) - 1))

                End If

                COMout(sendcmd)
                ' TBL shows the number after the command letter divided by ten, so "M0" shows 0.
                fpull.TBL.Text = Val(Mid(sendcmd, 2)) / 10
                ' prl1 is where the ramp starts, in the same scaled units as prpm1.
                prl1 = prpm1 * rpmefrac

                ' Entering the ramp clears the steady-speed counter psc and the point counter pc.
                If Speed1 > (prpm1 * rpmefrac / prpmfact) Then
                    pam = 2
                    psc = 0
                    pc = 0
                End If

            Case 2

                ' Load rises linearly from 0 at prl1 to pload at prpm1: prl1 = 1500, prpm1 = 3000,
                ' pload = 40 and speed 2250 give 20, sent as "M200". Above prpm1 the full load is
                ' held (pload1 in mode 5) and below prl1 it is zero. Road mode (plm 1) builds no
                ' new command here.
                If plm = 2 Or plm = 3 Or plm = 5 Or plm = 4 Then

                    ploadtemp = (pload * (Speed1 * prpmfact - prl1) / (prpm1 - prl1))
                    If Speed1 * prpmfact > prpm1 Then

                        ploadtemp = pload
                        If plm = 5 Then ploadtemp = pload1
                    End If
                    If Speed1 * prpmfact < prl1 Then ploadtemp = 0
                    sendcmd = "M" + Mid((Str(Int(10.0 * ploadtemp))), 2, Len(Str(Int(10.0 * ploadtemp)) - 1))

                End If


                If Speed1 * prpmfact > prl1 Then
                    fpull.PBSpeedTarg.Visible = True
                Else
                    fpull.PBSpeedTarg.Visible = False
                End If

                ' Invalidate causes the needle to be redrawn by PbSpeedTarg_Paint with the new
                ' Speed1.
                fpull.PBSpeedTarg.Invalidate(True)

                COMout(sendcmd)

                fpull.TBL.Text = Val(Mid(sendcmd, 2)) / 10

                ' Fast smoothing during the ramp seeds the averages that phase 3 uses to detect a
                ' drop.
                precentrpm = precentrpm * 0.5 + Speed1 * 0.5
                precenttrq = precenttrq * 0.5 + torqueav * 0.5

                ' Counts consecutive calls where speed changed under 10% since the last call and
                ' is within 10% of the start speed. The countdown is 3 - Int(psc*timeav): with
                ' timeav = 0.5 and psc = 2 it shows "=  2  =".
                If Math.Abs(Speed1 - pospeed) / Speed1 < 0.1 And Math.Abs(Speed1 - (prpm1 / prpmfact)) < (0.1 * prpm1 / prpmfact) Then
                    psc = psc + 1
                    pi(2) = "=  " + Str(3 - Int(psc * timeav)) + "  ="
                Else
                    psc = 0
                    If Speed1 > (1.1 * prpm1 / prpmfact) Then pi(2) = p1ins + " SLOW DOWN"
                    If Speed1 < (0.9 * prpm1 / prpmfact) Then pi(2) = p1ins + " SPEED UP"
                End If

                ' After three seconds of steady speed the pull starts. pt1 stamps the start, the
                ' load switches to pload1, and sendcmdO is primed so phase 3 only resends changed
                ' commands.
                If psc * timeav >= 3 Then
                    pam = 3
                    pt1 = time
                    psc = 0
                    pload = pload1
                    sendcmdO = sendcmd
                End If
            Case 3
                fpull.PBSpeedTarg.Visible = False
                ' Mode 2 falls linearly from pload at prpm1 to zero at prpm2, in measured speed.
                If plm = 2 Then
                    If Speed1 < prpm2 / prpmfact Then
                        ploadtemp = (pload * ((prpm2 / prpmfact) - Speed1) / ((prpm2 / prpmfact) - (prpm1 / prpmfact)))
                    Else
                        ploadtemp = 0
                    End If
                    sendcmd = "M" + Mid((Str(Int(10.0 * ploadtemp))), 2, Len(Str(Int(10.0 * ploadtemp)) - 1))
                ElseIf plm = 3 Then
                    sendcmd = "M" + Mid((Str(Int(10.0 * pload))), 2, Len(Str(Int(10.0 * pload)) - 1))
                ElseIf plm = 4 Then
                    ' Moves the load by 0.2 times the relative acceleration error: target 100 with
                    ' measured (Speed1-pospeed)/timeav = 150 adds 0.1. The load is then clamped to
                    ' 0..255.
                    pload = pload + 0.2 * (((Speed1 - pospeed) / timeav) - PullTargAcell) / PullTargAcell
                    If pload < 0 Then pload = 0
                    If pload > 255 Then pload = 255

                    sendcmd = "M" + Mid((Str(Int(10.0 * pload))), 2, Len(Str(Int(10.0 * pload)) - 1))
                ElseIf plm = 5 Then
                    ' Interpolates from pload1 at prpm1 to pload2 at prpm2: 50, 30, 2000, 6000 and
                    ' speed 4000 give 40, sent as "M400".
                    ploadtemp = pload1 - (pload1 - pload2) * (Speed1 * prpmfact - prpm1) / (prpm2 - prpm1)
                    sendcmd = "M" + Mid((Str(Int(10.0 * ploadtemp))), 2, Len(Str(Int(10.0 * ploadtemp)) - 1))
                End If
                ' Only a changed command goes to COMout.
                If sendcmd <> sendcmdO Then
                    COMout(sendcmd)
                    Console.WriteLine("2 Point Load: " & sendcmd)
                End If
                sendcmdO = sendcmd
                If Len(sendcmd) > 1 Then
                    fpull.TBL.Text = Val(Mid(sendcmd, 2)) / 10
                End If
                ' Slower smoothing during the pull makes precentrpm and precenttrq lag, so a
                ' sudden fall stands out against them.
                precentrpm = precentrpm * 0.9 + Speed1 * 0.1
                precenttrq = precenttrq * 0.9 + torqueav * 0.1

                If Math.Abs(Speed1 - pospeed) / Speed1 < (0.02 * timeav) Then
                    psc = psc + 1

                Else
                    psc = 0
                End If

                fpull.TBdt.Text = (time - pt1).ToString("N1")

                ' The pull ends after six seconds of stalled speed (relative change under 2% times
                ' timeav), on reaching the stop speed, or after 42 time units.
                If psc * timeav >= 6 Or Speed1 >= prpm2 / prpmfact Or ((time - pt1) > 42) Then
                    pam = 4
                    pt2 = time
                End If
                ' A fall of speed below 95% of its average with torque under 60% of its average
                ' also ends the pull.
                If (Speed1 < (precentrpm * 0.95)) And (torque < (precenttrq * 0.6)) Then
                    pam = 4
                    pt2 = time
                End If

            Case 4
                ' A pull is valid only when it lasted strictly more than 7 and less than 20.
                If pt2 - pt1 > 7 And pt2 - pt1 < 20 Then
                    fpull.Lvalid.Text = "VALID"
                Else
                    fpull.Lvalid.Text = "INVALID"
                End If
                fpull.TBdt.Text = (pt2 - pt1).ToString("N1")
                ' Below half the start speed the load drops to zero, pam returns to pre-pull, and
                ' prun steps to the next of runs 1 to 4, wrapping from 4 to 1.
                If Speed1 < (rpmefrac * prpm1 / prpmfact) Then
                    sendcmd = "M0"
                    COMout(sendcmd)
                    fpull.TBL.Text = Val(Mid(sendcmd, 2)) / 10
                    pam = 1
                    prun = prun + 1
                    If prun = 5 Then prun = 1
                    ' Auto mode rescales the load law for the next run: a pull shorter than 7
                    ' makes it heavier (factors and loads ×1.25, acceleration target ÷1.25), and
                    ' one longer than 20 makes it lighter (×0.8, ÷0.8). Durations from 7 to 20
                    ' leave it unchanged.
                    If fpull.CBAuto.Checked = True Then
                        If pt2 = pt1 Then pt2 = pt1 + 1
                        If pt2 - pt1 < 7 Then
                            If plm = 1 Then
                                prf = prf * 1.25
                                fpull.TBRfact.Text = prf.ToString("N1")
                            End If
                            If plm = 4 Then
                                paf = paf / 1.25
                                fpull.TBAfact.Text = paf.ToString("N1")
                            End If
                            If plm = 5 Then
                                pload1 = pload1 * 1.25
                                fpull.TBLoad1.Text = pload1.ToString("N2")
                                pload2 = pload2 * 1.25
                                fpull.tbLoad2.Text = pload2.ToString("N2")
                            End If
                        ElseIf pt2 - pt1 > 20 Then
                            If plm = 1 Then
                                prf = prf * 0.8
                                fpull.TBRfact.Text = prf.ToString("N1")
                            End If
                            If plm = 4 Then
                                paf = paf / 0.8
                                fpull.TBAfact.Text = paf.ToString("N1")
                            End If
                            If plm = 5 Then
                                pload1 = pload1 * 0.8
                                fpull.TBLoad1.Text = pload1.ToString("N2")
                                pload2 = pload2 * 0.8
                                fpull.tbLoad2.Text = pload2.ToString("N2")
                            End If


                        End If
                    End If
                Else
                    ' While speed is still above the threshold, sendcmd is set to the second load;
                    ' this branch makes no COMout call.
                    sendcmd = "M" + Mid((Str(Int(10.0 * pload2))), 2, Len(Str(Int(10.0 * pload2)) - 1))

                End If
        End Select
        ' pospeed must be updated after the phase logic, which compares against the previous
        ' call's speed.
        pospeed = Speed1

        If fpull.CBrpm2.Checked = True Then
            fpull.TBRPM.Text = speed2.ToString("N0")
        Else
            fpull.TBRPM.Text = (Speed1 * prpmfact).ToString("N0")
        End If

        If pam = 3 Then

            ' Points are recorded only above 5% of pmxt torque and half the start speed. Run prun
            ' uses torque series 2*prun-2 and power series 2*prun-1, so run 3 uses series 4 and 5.
            If torque > 0.05 * pmxt And Speed1 > prpm1 / 2 / prpmfact Then  'at 5% of pmxt plot
                If fpull.CBrpm2.Checked = True Then
                    ' With the second speed, torque is derived as power over speed2*2π/60: 30000
                    ' at 3000 rpm (314.16 rad/s) gives 95.5.
                    fpull.Chart1.Series(prun * 2 - 2).Points.AddXY(speed2, power * punitt / (speed2 * 2 * Math.PI / 60))
                    fpull.Chart1.Series(prun * 2 - 1).Points.AddXY(speed2, power / punit)

                    pc = pc + 1 '
                    ' pdat keeps at most 100 points per run, so later points keep overwriting slot
                    ' 100. Fields are 1 speed, 2 torque, 3 power and 4 the chosen analog channel.
                    If pc > 100 Then pc = 100
                    pdat(prun, 1, pc) = Int(10 * speed2) / 10
                    pdat(prun, 2, pc) = Int(100 * power * punitt / (speed2 * 2 * Math.PI / 60)) / 100
                    pdat(prun, 3, pc) = Int(10 * power / punit) / 10
                    ' List index 0 means no analog channel is plotted.
                    If fpull.ListBox1.SelectedIndex > 0 Then

                        fpull.Chart2.Series(prun - 1).Points.AddXY(speed2, analog(fpull.ListBox1.SelectedIndex))
                        fpull.Chart2.Series(prun - 1).Name = analabel(fpull.ListBox1.SelectedIndex) + Str(prun)
                        pdat(prun, 4, pc) = Int(100 * analog(fpull.ListBox1.SelectedIndex)) / 100

                    End If


                Else

                    fpull.Chart1.Series(prun * 2 - 2).Points.AddXY(Speed1 * prpmfact, torque * punitt / prpmfact)
                    fpull.Chart1.Series(prun * 2 - 1).Points.AddXY(Speed1 * prpmfact, power / punit)
                    pc = pc + 1 '
                    If pc > 100 Then pc = 100
                    pdat(prun, 1, pc) = Int(10 * Speed1 * prpmfact) / 10
                    pdat(prun, 2, pc) = Int(100 * torque * punitt / prpmfact) / 100
                    pdat(prun, 3, pc) = Int(10 * power / punit) / 10
                    If fpull.ListBox1.SelectedIndex > 0 Then
                        fpull.Chart2.Series(prun - 1).Points.AddXY(Speed1 * prpmfact, analog(fpull.ListBox1.SelectedIndex))
                        fpull.Chart2.Series(prun - 1).Name = analabel(fpull.ListBox1.SelectedIndex) + Str(prun)
                        pdat(prun, 4, pc) = Int(100 * analog(fpull.ListBox1.SelectedIndex)) / 100
                    End If


                End If
            End If

            ' Peaks are kept per run. In this branch ptrq holds torque already converted with
            ' punitt, while the other branch stores raw torque and converts it only for display.
            If fpull.CBrpm2.Checked = True Then

                If power * punitt / (speed2 * 2 * Math.PI / 60) > ptrq(prun) Then

                    ptrq(prun) = power * punitt / (speed2 * 2 * Math.PI / 60)
                    mtp(prun).Text = ptrq(prun).ToString("N2") + puts
                    mtpr(prun).Text = speed2.ToString("N0")
                End If

                If power > ppow(prun) Then
                    ppow(prun) = power
                    mpp(prun).Text = (ppow(prun) / punit).ToString("N1") + pups
                    mppr(prun).Text = speed2.ToString("N0")
                End If

            Else
                If torque > ptrq(prun) Then
                    ptrq(prun) = torque
                    mtp(prun).Text = (ptrq(prun) * punitt / prpmfact).ToString("N2") + puts
                    mtpr(prun).Text = (prpmfact * Speed1).ToString("N0")
                End If
                If power > ppow(prun) Then
                    ppow(prun) = power
                    mpp(prun).Text = (ppow(prun) / punit).ToString("N1") + pups
                    mppr(prun).Text = (prpmfact * Speed1).ToString("N0")
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws the speed-target needle whose tip position follows Speed1 relative to the start speed.
    ''' </summary>
    Private Sub PbSpeedTarg_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim w, h As Integer
        Dim w1 As Integer
        Dim w3 As Integer
        Dim d2 As Integer
        Dim d3 As Integer
        Dim dy As Integer
        Dim f As Double

        w = fpull.PBSpeedTarg.Width / 2

        h = fpull.PBSpeedTarg.Height
        w1 = fpull.PBSpeedTarg.Height * 0.53
        w3 = fpull.PBSpeedTarg.Height * 0.8

        ' f maps speed to 0..2 with 1 at the start speed: two-thirds of it gives 0 and four-thirds
        ' gives 2.
        f = 3 * Speed1 / (prpm1 / prpmfact) - 2
        If f < 0 Then f = 0
        If f > 2 Then f = 2

        ' The tip x runs from 0.2 to 1.8 of the half-width and the tip y rises as speed nears
        ' target. With a 200×100 box at target speed, the tip is at (100,18) and the base at
        ' (100,63).
        d2 = w - w * 0.8 * (1 - f)
        w = w * 0.1 + d2 * 0.9
        d3 = h * (0.18 + 0.2 * Math.Abs(1 - f))
        h = h * 0.56 + d3 * 0.4

        ' Three dark red lines give a thick needle, and two black lines offset by dy outline it.
        dy = 2
        e.Graphics.DrawLine(Pens.DarkRed, w, h, d2, d3)
        e.Graphics.DrawLine(Pens.DarkRed, w - 1, h, d2, d3)
        e.Graphics.DrawLine(Pens.DarkRed, w + 1, h, d2, d3)
        e.Graphics.DrawLine(Pens.Black, w - 1, h - dy, d2, d3)
        e.Graphics.DrawLine(Pens.Black, w + 1, h + dy, d2, d3)

    End Sub

End Class
