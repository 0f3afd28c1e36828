' Provides the form's default settings, its serial input handling, the dial needles and a built-in
' engine simulator. Defaults resets the settings and asks for the calibration file, whose folder
' then sets every other file path. Each of the three serial receive handlers reads one record into
' a shared field (RXtxt, Rxfs and FuelWt, or RxDAQ) and uses Invoke so that Display, FuelRate or
' DAQParse runs on the UI thread. Timer2 offers a baud-rate change once, and the Paint handlers
' turn power or gf values into needle angles. While the SIM checkbox keeps force set, Timer1
' builds a fake controller line every 250 ms, passes it through Display and FuelRate, and then
' steps the engine and dyno model.
Imports System.IO.Ports
Imports System.IO
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.Management
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Runtime.InteropServices

Imports System.Timers 'For the delay timer.
Imports System.Timers.Timer

Partial Public Class DynoMonitor
    Inherits System.Windows.Forms.Form

    ' THE DEFAULTS SUBROUTINE  !!!!!!!!!!!!!!!

    Private Sub Defaults() 'DEFAULTS()

        'SET EACH ITEM ON THE SCREEN TO A DEFAULT VALUE, USUALLY ZERO
        ver = "Default"
        ' These values stay in force until a calibration file is loaded or the user edits them.
        ' The order at the end matters: the dialog can change CalFile before the other paths are
        ' built from its folder.
        mass = 120 'MASS
        diam = 0.4 'WHEEL DIAMETER in Meters for MPH
        ppr = 20 'PULSES PER REVOLUTION
        rpm1fact = 1 'rpm1 is Dyno Speed
        gr = 1 'GEAR RATIO
        torqoff = 0 'TORQUE CALIBRATION
        torqfact = 1 '
        torqueAF = 0.8 'Filter
        speedaf = 0.5
        frictoff = 0 'Friction/lag factors
        frictfact = 0
        FrictQuad = 0
        rpm2L = "RPM2" 'probe RPM AUX RPM transducer
        rpm2fact = 1
        rpm2off = 0
        rpm2av = 0 'Running average for zeroing RPM2
        lastcal = "N/A" 'date field for calibration
        dynotype = "Unknown" '?????Chassis/2 RollerEngine dyno'
        rollerdiam = 0.3 'Roller Diameter
        inert = 0 'Inertia factor control
        compt = 1 'Communication Port Number
        comBR = 9600
        fscompt = 0 'Fuel Scale port number
        EmisCompt = 0 'Emission Meter Port Number
        ' Analog channels are numbered 1 to 4, so index 0 of these arrays is not set here.
        For i = 1 To 4 'Analog Input Calibration
            analabel(i) = "V"
            anafact(i) = 1
            anaofs(i) = 0
            anamin(i) = 0
            anamax(i) = 999
        Next i

        ' Both graph maxima also scale the power needle in PictureBox2_Paint, so each must stay
        ' nonzero.
        tgrafX = 10000 'GRAPH MAX RPM
        tgrafY = 100 'GRAPH MAX TORQUE
        timeav = 0.25 'seconds running average

        drivecyc = "ECER40.DRV" 'Drive Cycle File Name

        saetemp = 25
        saepress = 1000
        saerh = 50
        saeauto = False

        AAlarmArm.Checked = False
        BarfBox.Checked = False

        daqcompt = 0
        daqon = False
        DAQada = False
        saveint = 1 'Minimum save interval for data
        savecnt = 0
        ' DAQParse reads this many comma-separated values from each DAQ record.
        danach = 16
        saech = 14
        barf = False 'Batch autorun (BARF).
        powmaxu = True
        tagline = "For More Information Visit: 想要查询更多的信息: WWW.BelviTec.com"
        powmax = 0
        pmxt = 0
        pmxr = 0
        pload1 = 100 'default values
        pload2 = 100 'because we do not save them in the DC file
        ' Derived from the two loads above, so 100*100/100 gives 100. Recompute it if either
        ' default changes.
        PloadSlope = 100 * pload2 / pload1
        prpmfact = 1
        plm = 5 'PLM armed
        Peng2 = False
        speedaf = 0.5
        batRPML1 = False 'Dynamic indication on bar graph for
        batRPML2 = False
        batRPMH1 = False
        batRPMH2 = False
        Logging.Checked = False 'Default to not logging excursions.

        ' Each dial PBG1 to PBG4 shows gf(gage(n)), so these values choose which gf entries the
        ' four dials display.
        gage(1) = 1 : gage(2) = 4 : gage(3) = 5 : gage(4) = 6
        CalFile = "C:\Focus\DynoCal.CSV"

        ' When defaultsupressload is set, the dialog is skipped. Cancelling the dialog also keeps
        ' the default CalFile and skips savecal.
        If defaultsupressload = False Then
            Dim DG As SaveFileDialog
            DG = New SaveFileDialog
            With DG
                .FileName = CalFile
                .DefaultExt = "CSV"
                .Filter = "CSV|*.csv"
                .Title = "Calibration File Suggest C:\Focus directory"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    CalFile = .FileName
                    savecal()
                End If
            End With
        End If

        ' All working files go in the chosen file's folder. CalFile is rebuilt so its name is
        ' always DynoCal.CSV, even if the user typed another name.
        Dim fid As New FileInfo(CalFile)
        paths = fid.DirectoryName
        pfile = paths & "\DynoPull.CSV" : batchname = paths & "\Test.BAT" '
        drivecyc = paths & "\ECER40.DRV" : jfile = paths & "\DM.JPG"
        CalFile = paths & "\DynoCal.CSV" : daqcalfile = paths & "\DAQCal.CSV"
        ' DAQParse takes a SAE value from a DAQ channel only when its source starts with D or d,
        ' so these defaults leave the SAE values unchanged.
        SchT = "A1" : SchP = "A2" : SchR = "A3" 'Automated Saetemps
        EF = 0.86
        IPAs = "203.0.113.10" 'web Address for automatic log send
        IPorts = "8999" 'Extension for ...

    End Sub 'DEFAULTS()

    ''' <summary>
    ''' The timer stops itself first, and the prompt appears only while dogcount is 0. Because
    ''' dogcount is then incremented, later ticks do nothing unless dogcount goes back to 0.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        If dogcount = 0 Then
            Dim bef As String
            ' The suggested value is 124800 minus the current rate, so it flips between the two
            ' usual rates: 9600 suggests 115200, and 115200 suggests 9600.
            bef = InputBox("Coms Seized with Baud Rate " & Str(comBR) & "." & vbCr & "Typically 115200 or 9600." & vbCr & "Change baud rate? ", "New Comunications Baud Rate", 124800 - comBR)
            Dim ibeh As Integer = 0
            If bef <> "" Then ibeh = Val(bef)
            ' Empty or non-numeric input gives 0, and any value of 300 or less leaves the port
            ' unchanged.
            If ibeh > 300 Then
                ' The port is closed before BaudRate changes and reopened after a 100 ms pause.
                If COMport.IsOpen Then COMport.Close()
                comBR = ibeh : COMport.BaudRate = comBR
                System.Threading.Thread.Sleep(100) : COMport.Open()
            End If
            Timer2.Stop() : dogcount = dogcount + 1
        End If
    End Sub

    ''' <summary>
    ''' This handler runs on a serial thread rather than the UI thread. Invoke makes it wait until
    ''' Display has finished on the UI thread.
    ''' </summary>
    Private Sub Receiver(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles COMport.DataReceived
        If serenab Then
            Try
                RXtxt = COMport.ReadLine()
                ' RxRaw keeps the unfiltered line. A line shorter than 10 characters becomes an
                ' empty string in RXtxt, so Display never gets a partial record.
                RxRaw = RXtxt : If Len(RXtxt) < 10 Then RXtxt = ""
                Me.Invoke(New MethodInvoker(AddressOf Display))
            Catch ex As System.Exception
                ' If ReadLine or Display throws, RXtxt holds this error text instead.
                RXtxt = "SerCom Error"
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The scale sends one weight per line. Val turns a non-numeric line into 0, and FuelRate then
    ''' works with that weight.
    ''' </summary>
    Private Sub ReceiveF(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles FSport.DataReceived
        Try
            Rxfs = FSport.ReadLine()
            FuelWt = Val(Rxfs)
            Me.Invoke(New MethodInvoker(AddressOf FuelRate))
        Catch ex As System.Exception
            Rxfs = "SerCom Error"
        End Try
    End Sub

    ''' <summary>
    ''' DAQ records end with a carriage return, not the port's NewLine, so ReadTo(vbCr) is used.
    ''' </summary>
    Private Sub ReceiveD(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles DAQport.DataReceived
        Try
            RxDAQ = DAQport.ReadTo(vbCr)
            Me.Invoke(New MethodInvoker(AddressOf DAQParse))
        Catch ex As System.Exception
            RxDAQ = "DAQ SerCom Error"
        End Try
    End Sub

    ''' <summary>
    ''' The angle grows from a fixed start by power divided by tgrafX*tgrafY*2*3.14/60. With the
    ''' defaults this divisor is 10000*100*6.28/60, about 104667, so full-scale power always sweeps
    ''' the same arc.
    ''' </summary>
    Private Sub PictureBox2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim lwx As Integer = PictureBox2.Width / 2
        Dim lwy As Integer = PictureBox2.Height * 0.7 + 3
        Dim lwr As Integer = PictureBox2.Height * 0.45
        Dim llx As Integer = lwx + ((0.95 * lwr) * Math.Cos(3.5342917352885173 + (power * 3.14 * 1.5) / (tgrafX * tgrafY * 2 * 3.14 / 60) / 2))
        ' The base is moved 40% of the way toward the tip, so the needle starts partway out from
        ' the centre. It is recalculated from scratch on every paint.
        lwx = (lwx * 0.6) + (llx * 0.4) 'filter transitions
        Dim lly As Integer = lwy + (lwr * Math.Sin(3.5342917352885173 + (power * 3.14 * 1.5) / (tgrafX * tgrafY * 2 * 3.14 / 60) / 2))
        lwy = (lwy * 0.6) + (lly * 0.4)
        ' Integer conversion rounds 1.5*Sin to a value from -2 to 2 pixels. This offsets the two
        ' black edge lines and gives the needle a tapered outline.
        Dim twa As Integer = 1.5 * Math.Sin(3.5342917352885173 + (power * 3.14 * 1.5) / (tgrafX * tgrafY * 2 * 3.14 / 60) / 1.5) 'width at point
        e.Graphics.DrawLine(Pens.DarkRed, lwx, lwy, llx, lly)
        e.Graphics.DrawLine(Pens.DarkRed, lwx - 1, lwy, llx, lly) 'thicker
        e.Graphics.DrawLine(Pens.DarkRed, lwx + 1, lwy, llx, lly)
        e.Graphics.DrawLine(Pens.Black, lwx - 1, lwy - twa, llx, lly)
        e.Graphics.DrawLine(Pens.Black, lwx + 1, lwy + twa, llx, lly)
    End Sub

    ''' <summary>
    ''' Works like the power needle, but gf(gage(1)) is used unscaled, so gf must already be in dial
    ''' units. A value of 1 adds 1.5*3.14/2, about 2.36 radians, to the start angle.
    ''' </summary>
    Private Sub PBG1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim lwx As Integer = PBG1.Width / 2
        Dim lwy As Integer = PBG1.Height * 0.7 + 6
        Dim lwr As Integer = PBG1.Height * 0.53
        Dim llx As Integer = lwx + (lwr * Math.Cos(3.5342917352885173 + (gf(gage(1)) * 3.14 * 1.5) / 2))
        lwx = (lwx * 0.6) + (llx * 0.4) 'filter transitions
        Dim lly As Integer = lwy + (lwr * Math.Sin(3.5342917352885173 + (gf(gage(1)) * 3.14 * 1.5) / 2))
        lwy = (lwy * 0.6) + (lly * 0.4)
        ' On this dial the taper follows Speed1/tgrafX rather than the gf value.
        Dim twa As Integer = 1.5 * Math.Sin(3.5342917352885173 + (Speed1 / tgrafX * 3.14 * 1.5)) 'width at point
        e.Graphics.DrawLine(Pens.DarkRed, lwx, lwy, llx, lly)
        e.Graphics.DrawLine(Pens.DarkRed, lwx - 1, lwy, llx, lly) 'thicker
        e.Graphics.DrawLine(Pens.DarkRed, lwx + 1, lwy, llx, lly)
        e.Graphics.DrawLine(Pens.Black, lwx - 1, lwy - twa, llx, lly)
        e.Graphics.DrawLine(Pens.Black, lwx + 1, lwy + twa, llx, lly)
    End Sub

    ''' <summary>
    ''' Same drawing as PBG1_Paint, but for gf(gage(2)), with the taper based on that value.
    ''' </summary>
    Private Sub PBG2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim lwx As Integer = PBG2.Width / 2
        Dim lwy As Integer = PBG2.Height * 0.7 + 6
        Dim lwr As Integer = PBG2.Height * 0.53
        Dim llx As Integer = lwx + (lwr * Math.Cos(3.5342917352885173 + (gf(gage(2)) * 3.14 * 1.5) / 2))
        lwx = (lwx * 0.6) + (llx * 0.4) 'filter transitions
        Dim lly As Integer = lwy + (lwr * Math.Sin(3.5342917352885173 + (gf(gage(2)) * 3.14 * 1.5) / 2))
        lwy = (lwy * 0.6) + (lly * 0.4)
        Dim twa As Integer = 1.5 * Math.Sin(3.5342917352885173 + (gf(gage(2)) * 3.14 * 1.5)) 'width at point
        e.Graphics.DrawLine(Pens.DarkRed, lwx, lwy, llx, lly)
        e.Graphics.DrawLine(Pens.DarkRed, lwx - 1, lwy, llx, lly) 'thicker
        e.Graphics.DrawLine(Pens.DarkRed, lwx + 1, lwy, llx, lly)
        e.Graphics.DrawLine(Pens.Black, lwx - 1, lwy - twa, llx, lly)
        e.Graphics.DrawLine(Pens.Black, lwx + 1, lwy + twa, llx, lly)
    End Sub

    ''' <summary>
    ''' Same drawing, for gf(gage(3)).
    ''' </summary>
    Private Sub PBG3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim lwx As Integer = PBG3.Width / 2
        Dim lwy As Integer = PBG3.Height * 0.7 + 6
        Dim lwr As Integer = PBG3.Height * 0.53
        Dim llx As Integer = lwx + (lwr * Math.Cos(3.5342917352885173 + (gf(gage(3)) * 3.14 * 1.5) / 2))
        lwx = (lwx * 0.6) + (llx * 0.4) 'filter transitions
        Dim lly As Integer = lwy + (lwr * Math.Sin(3.5342917352885173 + (gf(gage(3)) * 3.14 * 1.5) / 2))
        lwy = (lwy * 0.6) + (lly * 0.4)
        Dim twa As Integer = 1.5 * Math.Sin(3.5342917352885173 + (gf(gage(3)) * 3.14 * 1.5)) 'width at point
        e.Graphics.DrawLine(Pens.DarkRed, lwx, lwy, llx, lly)
        e.Graphics.DrawLine(Pens.DarkRed, lwx - 1, lwy, llx, lly) 'thicker
        e.Graphics.DrawLine(Pens.DarkRed, lwx + 1, lwy, llx, lly)
        e.Graphics.DrawLine(Pens.Black, lwx - 1, lwy - twa, llx, lly)
        e.Graphics.DrawLine(Pens.Black, lwx + 1, lwy + twa, llx, lly)
    End Sub

    ''' <summary>
    ''' Same drawing, for gf(gage(4)).
    ''' </summary>
    Private Sub PBG4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim lwx As Integer = PBG4.Width / 2
        Dim lwy As Integer = PBG4.Height * 0.7 + 6
        Dim lwr As Integer = PBG4.Height * 0.53
        Dim llx As Integer = lwx + (lwr * Math.Cos(3.5342917352885173 + (gf(gage(4)) * 3.14 * 1.5) / 2))
        lwx = (lwx * 0.6) + (llx * 0.4) 'filter transitions
        Dim lly As Integer = lwy + (lwr * Math.Sin(3.5342917352885173 + (gf(gage(4)) * 3.14 * 1.5) / 2))
        lwy = (lwy * 0.6) + (lly * 0.4)
        Dim twa As Integer = 1.5 * Math.Sin(3.5342917352885173 + (gf(gage(4)) * 3.14 * 1.5)) 'width at point
        e.Graphics.DrawLine(Pens.DarkRed, lwx, lwy, llx, lly)
        e.Graphics.DrawLine(Pens.DarkRed, lwx - 1, lwy, llx, lly) 'thicker
        e.Graphics.DrawLine(Pens.DarkRed, lwx + 1, lwy, llx, lly)
        e.Graphics.DrawLine(Pens.Black, lwx - 1, lwy - twa, llx, lly)
        e.Graphics.DrawLine(Pens.Black, lwx + 1, lwy + twa, llx, lly)
    End Sub

    Private Sub DAQParse()
        daqform.TextBox1.Text = RxDAQ

        '   begin parse
        RxDAQ = RxDAQ & "," 'Adds delimiter so parse knows what the last value is
        ' The added comma counts toward this length, so a raw record needs at least 19 characters.
        ' A shorter one skips every channel and the SAE update, so DAQval keeps its old values.
        If Len(RxDAQ) < 20 Then RxDAQ = "Bad Data" : GoTo daqend ' 
        RxDAQ = Replace(RxDAQ, "[^0-9][^,]", "")
        Dim currentVal As Single = 0
        For i = 1 To danach
            ' The slice up to the first comma includes the comma, which Val ignores: "12.5,3,"
            ' gives 12.5. Once the commas run out, InStr returns 0 and Val gives 0.
            currentVal = Val(Mid(RxDAQ, 1, InStr(RxDAQ, ",")))
            ' currentVal*0 is nonzero only for NaN or infinity, so such a reading is replaced by
            ' the channel's last filtered value.
            If (currentVal * 0) <> 0 Then currentVal = DAQval(i)
            ' An exponential filter. With danafilt 0.8, a previous value of 10 and a scaled
            ' reading of 20, the result is 0.8*10 + 0.2*20 = 12. With danafilt 0 the scaled
            ' reading is shown as it is.
            DAQval(i) = DAQval(i) * danafilt(i) + (1 - danafilt(i)) * (currentVal * danafact(i) + danaofs(i))
            'Send data to display
            If danaon(i) Then Me.tb(i).Text = Str(DAQval(i)) Else Me.tb(i).Text = "OFF"
            Try
                ' Drops the value just read and its comma. The length only needs to reach the end
                ' of the string.
                RxDAQ = Mid(RxDAQ, InStr(RxDAQ, ",") + 1, Len(RxDAQ) - 1)
            Catch ex As System.Exception
                RxDAQ = "DAQ SerCom Error"
            End Try
        Next i

        If saeauto Then
            ' For a source of "D3", Val of the rest selects DAQval(3). The two added spaces keep
            ' Mid and Remove from failing on an empty string.
            If Mid(SchT & "  ", 1, 1) = "D" Or Mid(SchT & "  ", 1, 1) = "d" Then saetemp = DAQval(Val((SchT & "  ").Remove(0, 1)))
            If Mid(SchP & "  ", 1, 1) = "D" Or Mid(SchP & "  ", 1, 1) = "d" Then saepress = DAQval(Val((SchP & "  ").Remove(0, 1)))
            If Mid(SchR & "  ", 1, 1) = "D" Or Mid(SchR & "  ", 1, 1) = "d" Then saerh = DAQval(Val((SchR & "  ").Remove(0, 1)))
        End If

daqend:
    End Sub 'DAQPARSE()

    ''' <summary>
    ''' fwt holds up to 160 samples: column 1 is the weight, and column 2 is seconds since tstart to
    ''' 0.1 s (864000 is tenths of a second per day). Once the buffer is full, the rate is taken
    ''' from the oldest and newest samples.
    ''' </summary>
    Private Sub FuelRate()
        'sets cfh on Tab1.Textbox26
        ' calculate mass burn rates averaged over 60 lbs of run time
        'SIMULATION "FuelWt" counts down.
        If FSon Then
            find = find + 1
            ' Past 150 entries, if the first 150 samples span less than one second, collection
            ' starts again at slot 1.
            If find > 150 And fwt(150, 2) - fwt(1, 2) < 1 Then find = 1
            ' Once the buffer is full it slides: every entry moves down one place and the newest
            ' goes in slot 160.
            If find > 160 Then
                find = 160
                For i = 1 To 159
                    fwt(i, 1) = fwt(i + 1, 1)
                    fwt(i, 2) = fwt(i + 1, 2)
                Next i
            End If
            ' Before a full-buffer rate exists, fcav is seeded from slots 100 and 158. The
            ' unequal-time check avoids a division by zero.
            If find = 159 And fwt(158, 2) <> fwt(100, 2) Then
                ' The weight drop per second is multiplied by 60, so a drop of 2 over 30 s gives
                ' 60*2/30 = 4.
                fcav = 60 * (fwt(100, 1) - fwt(158, 1)) / (fwt(158, 2) - fwt(100, 2))
            End If
            fwt(find, 1) = FuelWt
            fwt(find, 2) = Int(864000 * (Now.ToOADate - tstart)) / 10
            If find = 160 And fwt(160, 2) <> fwt(1, 2) Then
                fc = 60 * (fwt(1, 1) - fwt(160, 1)) / (fwt(160, 2) - fwt(1, 2))
                ' A rate of magnitude 500 or more is not blended in. Otherwise fcav moves 5% of
                ' the way toward fc.
                If Math.Abs(fc) < 500 Then fcav = 0.95 * fcav + 0.05 * fc
                TextBox26.Text = ((Int(1000 * fcav)) / 1000).ToString("n2")
                If power > 0 Then
                    ' Multiplies the per-minute rate by 60 and divides by power/1000, smoothed
                    ' with a weight of 0.9. This is skipped unless power is positive.
                    bsfc = (0.9 * bsfc) + (0.1 * (60 * fcav / (power / 1000)))
                    TextBox27.Text = bsfc.ToString("N0")
                End If
            Else
                ' While the buffer fills, this shows the samples still needed divided by 1.6: at
                ' find 80 it shows "PEND: 50".
                TextBox26.Text = "PEND:" & Str(Int((160 - find) / 1.6))
            End If
        Else : find = 0
        End If

    End Sub

    ''' <summary>
    ''' Turning simulation on saves the texts it overwrites in ftemps to ftemps6 and the inertia in
    ''' ftempi, then loads simulator settings and starts Timer1. Turning it off restores those texts
    ''' and inert. Timer1 keeps running, but its tick does nothing while force is False.
    ''' </summary>
    Private Sub Fake(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CBForce.Checked Then
            Timer1.Interval = 250 : Timer1.Start() 'Start the Simulator Timer, Force flag is=True
            force = True
            fx = 0 'STEPPING VARIABLE
            ftemps = batlines.Text : ftemps2 = VerBox.Text
            ftemps3 = Lana1.Text : ftemps4 = Lana2.Text : ftemps5 = Lana3.Text : ftemps6 = Lana4.Text
            anamax(1) = 18 : anamin(1) = 10 : anaofs(1) = 7 : anafact(1) = 3
            anamax(2) = 120 : anamin(2) = 20 : anaofs(2) = 0 : anafact(2) = 10
            anamax(3) = 120 : anamin(3) = 20 : anaofs(3) = 0 : anafact(3) = 10
            tgrafX = 8000 : TBRpmMax.Text = "8000" : tgrafY = 150 : TBTorqMax.Text = "150" '
            Chart4.ChartAreas(0).AxisX.Maximum = tgrafX : Chart4.ChartAreas(0).AxisY.Maximum = tgrafY
            analabel(1) = "AFR" : Lana1.Text = "AFR"
            analabel(2) = "Twater C" : Lana2.Text = "Twater C"
            analabel(3) = "Tdyno C" : Lana3.Text = "Tdyno C"
            analabel(4) = "Air kg/h" : Lana4.Text = "Air kg/h"
            VerBox.Text = "1.5NA" : batlines.Text = "Simulation" ' 
            FSon = True 'FUEL SCALE(S)
            For i = 1 To 59 : fwt(i, 1) = 0 : fwt(i, 2) = 0 : Next i 'Clear array
            TextBox26.Text = "N/A"
            fs = 1000 'FLY SPEED
            fl = 0 'FLY LOAD
            ft = 5 'FLY THROTTLE
            ftmpeng = 45 'ENGINE TEMPERATURE
            frictfact = 0.001 : frictoff = 0 : FrictQuad = 0 : rpm2fact = 1
            RemCmd.Text = Str(fl / 10) : TTLCmd.Text = Str(ft) 'SET COMMADS TO DISPLAY OBJECTS
            CB4.Select() 'SET TO SPEEDC
            ' The simulator divides by inert when it steps the speed, so inert is saved and set to
            ' 1.
            ftempi = inert : inert = 1 'SET DYNO INERTIA
            ffuelwt = 12000 : FuelWt = 12000 : ftmpdyno = 30 : simode = " SM"
            ' If ftime is within one second of the current time since tstart, the controller
            ' counts as still communicating, so the user is warned.
            If Int(864000 * (Now.ToOADate - tstart)) / 10 - ftime < 1 Then MsgBox("You have opened SIM mode while comunicating with the controller." & vbCr & _
                                                                               "Make sure you know what you are doing, or un-check the SIM box.")
        Else 'IF NOT CHECKED
            force = False : VerBox.Text = ftemps2 : batlines.Text = ftemps ' SET NORMAL SOFTWARE MODE
            inert = ftempi : ftmpdyno = 0 : Lana1.Text = ftemps3 : Lana2.Text = ftemps4 : Lana3.Text = ftemps5 : Lana4.Text = ftemps6
        End If
    End Sub

    ''' <summary>
    ''' Display reads the line built from the previous tick's model values, and only then does the
    ''' model advance. Each tick therefore reports the state reached one tick earlier.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'post to console auto 0.25 sec '
        If force = True Then 'SIMULATOR

            fx = fx + 1 'STEP COUNTER FOR DYNO WHEN IN SIM MODE
            ' CB4 gives a constant load fl. CB1 scales the load with speed squared, so at a Speed1
            ' of 3500 the load is fl*0.5*0.25 = fl*0.125.
            If CB4.Checked Then simload = fl : simode = " SM" 'SPEED SIM LOAD
            If CB1.Checked Then simload = fl * 0.5 * ((Speed1 / 7000) ^ 2) : simode = " SR"
            '"SR" For safety support code Alert operator when simulating while comunicating
            simload = Int(simload * 10) / 10
            ' The load is rounded down to 0.1 and clamped to the range 0 to 1000 before it goes
            ' into the line.
            If simload > 1000 Then simload = 1000 'LIMIT simulated load
            If simload < 0 Then simload = 0 'Negative generation???
            ' Str puts a space before non-negative numbers, and that space is what separates the
            ' fields. The Speed1-FTT term is multiplied by 0.0, so it adds nothing.
            RXtxt = "Z" & LTrim(Str(fs) + Rnd(1) * 2 - 1 + (Speed1 - FTT) * inert * 0.0 / 4) & Str(fs / 3.5) & _
                Str(ftd + (4 * Rnd(1))) & Str(simload) & simode & Str(fl) & Str(Int(ft * 10)) & Str(fa) & _
                Str((fafr - 7) * 1000 / 16) & Str(ftmpeng * 100 / 5) & Str(ftmpdyno * 100 / 5) & Str(fmdotair * 1000 / 200)
            'MESSAGE SEND IS FOR PROGRAM TESTING ENGINE SPEED A LOAD
            Rxfs = LTrim(Str(ffuelwt)) 'fuelweight( KG)
            FSon = True : FTT = Speed1 'ENABLE FUEL
            Display() 'SIMULATOR VALUES TO PROGRAM
            'SIM LOAD AND RPM LIMIT
            fte = 120 * (1 - 0.000000025 * (Speed1 - 4500) ^ 2) : fte = fte * (throttle / 1000) * (1 - (Speed1 * (1000 - throttle) / 4000000))
            ftd = ((simload * 2.2) - 10) / 10
            ' This replaces the value from the line above. Drag approaches 200*simload/1000 as
            ' speed rises and is never below 10.
            ftd = 200 * simload * (1 - 1 / Math.Exp(Speed1 / 1500)) / 1000
            If ftd < 10 Then ftd = 10
            fte = fte + (4 * Rnd(1)) - 2
            If ftd < 0 Then ftd = 0
            ' Speed is held at 600 or above. Above 7500 it is cut to 7400, engine torque is halved
            ' and fa is set to 1.
            If fs < 600 Then fs = 600
            If fs > 7500 Then fs = 7400 : fte = fte / 2 : fa = 1
            fmdotair = 0.27 * (torque / 110) * 0.0015 * Speed1 * 60 / 2 / ((throttle / 1000) ^ 0.7) / ((1 - Math.Abs(Speed1 - 3500) / 7000) ^ 0.8) + 0.5
            ffuel = fmdotair * 1.2 / 14.7 / fce / fafr
            ffuel = ffuel * 4 * 1000 / 3600 'KG/sec
            ' ffuelwt becomes the next tick's Rxfs. Both simulated weights wrap back to 12000 when
            ' they drop below zero.
            ffuelwt = ffuelwt - (ffuel)
            If FuelWt < 0 Then FuelWt = 12000
            ' Called directly, because simulated weights do not come through FSport.
            FuelRate()
            If ffuelwt < 0 Then ffuelwt = 12000
            ' First-order lags that move 0.5% of the way toward a target each tick: dyno
            ' temperature 30 to 100 as drag rises, engine temperature 75 to 100 as power rises.
            ftmpdyno = 0.995 * ftmpdyno + 0.005 * (30 + (70 * (1 - 1 / Math.Exp(ftd / 200))))
            ftmpeng = 0.995 * ftmpeng + 0.005 * (75 + (25 * (1 - 1 / Math.Exp(power / 55000))))

            ' AFR is 13.2 at full throttle (1000) and nears 14.9 as the throttle closes, with up
            ' to 0.15 of random noise either way.
            fafr = 13.2 + (1.7 * (1 - 1 / Math.Exp((1000 - throttle) / 92))) + Rnd(1) * 0.3 - 0.15
            fme = (90 - (1 - (throttle / 1000)) * 40) / 100
            fce = 0.96 - (1 - fafr / 14.7)
            ffuel = fmdotair * 1.2 / 14.7 / fce / fme
            ' Speed integrates net torque. With fte-ftd = 20, diam 0.4 and inert 1, the step is
            ' 10*0.25*20*0.2*60/6.283, about 95.5 rpm per tick.
            fs = fs + 10 * (0.25 * (fte - ftd) * (diam / 2) / inert) * 60 / (2 * Math.PI)
            If fs < 600 Then fs = 600

        End If
    End Sub
End Class
