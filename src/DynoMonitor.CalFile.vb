Imports System.IO.Ports
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Net.Sockets

Partial Public Class DynoMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Before writing, any existing CalFile is renamed to a backup in the same folder. The backup
    ''' name is the file name up to its first dot plus "BAK.CSV", so "Dyno.csv" becomes
    ''' "DynoBAK.CSV" and "a.b.csv" becomes "aBAK.CSV".
    ''' </summary>
    Private Sub savecal()
        If System.IO.File.Exists(CalFile) Then
            Dim myFileInfo As New System.IO.FileInfo(CalFile)
            Dim myDirectoryInfo As String = myFileInfo.DirectoryName
            tempstr = myFileInfo.Name
            If InStr(tempstr, ".") <> 0 Then
                tempstr = Mid(tempstr, 1, InStr(tempstr, ".") - 1) & "BAK" & ".CSV"
            Else
                tempstr = tempstr & "BAK" & ".CSV"
            End If
            ' RenameFile throws if the target name already exists, so an older backup is deleted
            ' first. Only one backup generation is kept.
            If System.IO.File.Exists(myDirectoryInfo & "\" & tempstr) Then
                My.Computer.FileSystem.DeleteFile(myDirectoryInfo & "\" & tempstr)
            End If
            ' RenameFile takes a bare name rather than a path, which is why the backup stays in
            ' the directory of CalFile.
            My.Computer.FileSystem.RenameFile(CalFile, tempstr)
        End If
        ' loadcals reads this file by position, not by label. Any line added, removed or moved
        ' here must be matched at the same place there, or every later value shifts by one line.
        Using objwriter As New System.IO.StreamWriter(CalFile)
            objwriter.WriteLine("BelviTec Dynamometer Calibration File, DC5")
            objwriter.WriteLine("Ver," & ver)
            ' Str puts a leading space before non-negative numbers, giving "Mass,  120". Val skips
            ' that space when loadcals reads the line back.
            objwriter.WriteLine("Mass, " & Str(mass))
            objwriter.WriteLine("WheelDiam, " & Str(diam))
            objwriter.WriteLine("FrictQuad," & Str(FrictQuad))
            objwriter.WriteLine("DynoMaxTrq," & Str(dynoMaxTrq))
            objwriter.WriteLine("Torque Averaging," & Str(torqueAF))
            objwriter.WriteLine("Torque Offset," & Str(torqoff))
            objwriter.WriteLine("Torque Factor," & Str(torqfact))
            objwriter.WriteLine("FrictOFS," & Str(frictoff))
            objwriter.WriteLine("FrictFact," & Str(frictfact))
            objwriter.WriteLine("LastCal," & lastcal)
            objwriter.WriteLine("Type," & dynotype)
            objwriter.WriteLine("RollerDiam," & Str(rollerdiam))
            objwriter.WriteLine("Inertia," & Str(inert))
            objwriter.WriteLine("ComPort," & Str(compt))
            objwriter.WriteLine("Fuel Scale Com Port," & Str(fscompt))
            objwriter.WriteLine("Emissions Com Port," & Str(EmisCompt))
            ' The label is written as the key on these four lines. loadcals recovers analabel from
            ' the text before the comma, so the label also round-trips through the file.
            For i = 1 To 4
                objwriter.WriteLine(analabel(i) & "," & Str(anafact(i)))
            Next
            For i = 1 To 4
                objwriter.WriteLine("Analog Offset" & Str(i) & "," & Str(anaofs(i)))
            Next
            For i = 1 To 4
                objwriter.WriteLine("Analog Filter" & Str(i) & "," & Str(anafilt(i)))
            Next
            For i = 1 To 4
                objwriter.WriteLine("Analog Lower Alarm" & Str(i) & "," & Str(anamin(i)))
            Next
            For i = 1 To 4
                objwriter.WriteLine("Analog Upper Alarm" & Str(i) & "," & Str(anamax(i)))
            Next
            ' Str of a Boolean gives its text form. loadcals assigns that text straight back to
            ' Checked, so these lines must stay in a form VB can convert to Boolean.
            objwriter.WriteLine("Analog Alarm ARM," & Str(AAlarmArm.Checked))
            objwriter.WriteLine("T-Graph Max X," & Str(tgrafX))
            objwriter.WriteLine("T-Graph Max Y," & Str(tgrafY))
            objwriter.WriteLine("Batch File," & batchname)
            objwriter.WriteLine("Drive Cycle," & drivecyc)
            objwriter.WriteLine("Temp," & Str(saetemp))
            objwriter.WriteLine("Pres," & Str(saepress))
            objwriter.WriteLine("RH," & Str(saerh))
            objwriter.WriteLine("SAEAuto," & Str(saeauto))
            objwriter.WriteLine("LogInt," & Str(saveint))
            objwriter.WriteLine("DAQ Present," & Str(DAQada))
            objwriter.WriteLine("DAQ On," & Str(daqon))
            objwriter.WriteLine("Daq Com port," & Str(daqcompt))
            objwriter.WriteLine("DAQ Channels," & Str(danach))
            objwriter.WriteLine("BARF: Batch Autorun," & Str(BarfBox.Checked))
            objwriter.WriteLine("Metric," & Str(powmaxu))
            objwriter.WriteLine("TagLine," & tagline)
            objwriter.WriteLine("Load1," & Str(pload1))
            objwriter.WriteLine("Load2," & Str(pload2))
            ' Two lines carry the label "Pull RPM Factor". The first holds prpmfact and the second
            ' prpmfactdisp. Loading goes by position, so the repeated label does no harm.
            objwriter.WriteLine("Pull RPM Factor," & Str(prpmfact))
            objwriter.WriteLine("PullAnaCh," & Str(pgrafanach))
            objwriter.WriteLine("Pull Mode," & Str(plm))
            objwriter.WriteLine("Pull RPM Factor," & Str(prpmfactdisp))
            objwriter.WriteLine("Pull Data File," & pfile)
            objwriter.WriteLine("Speed Averaging Factor," & Str(speedaf))
            objwriter.WriteLine("Pull Power Units," & pups)
            objwriter.WriteLine("Pull Torque Units," & puts)
            objwriter.WriteLine("Pull Road Factor," & Str(prf))
            objwriter.WriteLine("Pull Acel Factor," & Str(paf))
            objwriter.WriteLine("DAQ Cal File," & daqcalfile)
            objwriter.WriteLine("Printscreen File," & jfile)
            objwriter.WriteLine("RPM2 Label," & rpm2L)
            objwriter.WriteLine("RPM2 Factor," & Str(rpm2fact))
            objwriter.WriteLine("RPM2 Offset," & Str(rpm2off))
            objwriter.WriteLine("RPM2 Averaging," & Str(rpm2av))
            objwriter.WriteLine("RPM1 Fact," & Str(rpm1fact))
            objwriter.WriteLine("GearRatio," & Str(gr))

            ' All 50 controller bytes go on one line after the label, using ToString so no leading
            ' spaces appear. loadcals splits this line on commas and takes fields 1 to 50, because
            ' field 0 is the label.
            objwriter.Write("Controller Cals")
            For i = 1 To 50
                objwriter.Write("," & ContCal(i).ToString)
            Next
            objwriter.WriteLine()

            objwriter.WriteLine("InertEng," & Str(inerteng))
            objwriter.WriteLine("Electric?," & Str(Elect))
            objwriter.WriteLine("Efactor," & Str(EF))
            objwriter.WriteLine("PullRPM2," & Str(Peng2))
            objwriter.WriteLine("ComBR," & Str(comBR))
            objwriter.WriteLine("AutoTemp," & SchT)
            objwriter.WriteLine("AutoPress," & SchP)
            objwriter.WriteLine("AutoRH," & SchR)
            objwriter.WriteLine("TuneCfg," & TuneCal)
            objwriter.WriteLine("TuneAcc," & Str(Tacc))
            objwriter.WriteLine("FuelSource," & fSource)
            objwriter.WriteLine("Gage1," & Str(gage(1)))
            objwriter.WriteLine("Gage2," & Str(gage(2)))
            objwriter.WriteLine("Gage3," & Str(gage(3)))
            objwriter.WriteLine("Gage4," & Str(gage(4)))
            objwriter.WriteLine("LowRPM1," & Str(lowrpm1))
            objwriter.WriteLine("IPAddres," & IPAs)
            objwriter.WriteLine("IPort," & IPorts)
            objwriter.WriteLine("EmisAnal Type," & Str(EAType))
            objwriter.WriteLine("OnlineCode," & OLCode)
            objwriter.WriteLine("IPTrans," & Str(IPTrx))
            objwriter.WriteLine("IPCal," & Str(IPcal))
            ' The Spare lines pad the end of the file. loadcals stops after IPCal and never reads
            ' them.
            objwriter.WriteLine("Spare,0")
            objwriter.WriteLine("Spare,0")
            objwriter.WriteLine("Spare,0")
            objwriter.WriteLine("Spare,0")
            objwriter.WriteLine("Spare,0")
            objwriter.Close()
            objwriter.Dispose()
        End Using
    End Sub
    ''' <summary>
    ''' Reads CalFile as savecal writes it, line by line in the same order: each value is taken
    ''' after the first comma of its line, the text before it is ignored but for the analog labels.
    ''' A missing or unreadable file gives a message and the defaults.
    ''' </summary>
    Private Sub loadcals()
        ' When no file exists, Defaults fills in the calibration and nothing is read.
        If Not System.IO.File.Exists(CalFile) Then
            MsgBox(CalFile & " Does Not Exist. Using Defaults.")
            Defaults()
            Exit Sub
        End If
        Try
            Using reader As New System.IO.StreamReader(CalFile)
                ' nx reads the next line into the shared s and returns the text after the first
                ' comma. For example, "Mass,  120" has its comma at 5, so Mid from 6 gives "
                ' 120". A line with no comma is returned whole. An empty line or the end of file
                ' makes the length -1, which Mid rejects with an exception, and the Catch below
                ' handles it.
                Dim nx As Func(Of String) = Function()
                                                s = reader.ReadLine
                                                Return Mid(s, InStr(s, ",") + 1, Len(s) - 1)
                                            End Function
                ' The title line savecal writes is skipped without being checked.
                reader.ReadLine()
                ver = nx()
                mass = Val(nx())
                diam = Val(nx())
                FrictQuad = Val(nx())
                dynoMaxTrq = Val(nx())
                torqueAF = Val(nx())
                torqoff = Val(nx())
                torqfact = Val(nx())
                frictoff = Val(nx())
                frictfact = Val(nx())
                lastcal = nx()
                dynotype = nx()
                rollerdiam = Val(nx())
                inert = Val(nx())
                compt = Val(nx())
                fscompt = Val(nx())
                EmisCompt = Val(nx())
                For i = 1 To 4
                    anafact(i) = Val(nx())
                    ' This reuses s from the nx call just above, so the label is the text before
                    ' the comma of that same line. The order of these two statements matters.
                    analabel(i) = Mid(s, 1, InStr(s, ",") - 1)
                Next
                For i = 1 To 4
                    anaofs(i) = Val(nx())
                Next
                For i = 1 To 4
                    anafilt(i) = Val(nx())
                Next
                For i = 1 To 4
                    anamin(i) = Val(nx())
                Next
                For i = 1 To 4
                    anamax(i) = Val(nx())
                Next
                ' Assigning the text to Checked relies on VB's string-to-Boolean conversion. Text
                ' that is not a Boolean raises an exception and sends the whole load to the
                ' defaults.
                AAlarmArm.Checked = nx()
                tgrafX = Val(nx())
                tgrafY = Val(nx())
                batchname = nx()
                drivecyc = nx()
                saetemp = Val(nx())
                saepress = Val(nx())
                saerh = Val(nx())
                saeauto = nx()
                saveint = Val(nx())
                DAQada = nx()
                daqon = nx()
                daqcompt = Val(nx())
                danach = Val(nx())
                barf = nx()
                BarfBox.Checked = barf
                powmaxu = nx()
                tagline = nx()
                pload1 = Val(nx())
                pload2 = Val(nx())
                prpmfact = Val(nx())
                pgrafanach = Val(nx())
                plm = Val(nx())
                prpmfactdisp = Val(nx())
                pfile = nx()
                speedaf = Val(nx())
                pups = nx()
                puts = nx()
                prf = Val(nx())
                paf = Val(nx())
                daqcalfile = nx()
                jfile = nx()
                rpm2L = nx()
                rpm2fact = Val(nx())
                rpm2off = Val(nx())
                rpm2av = Val(nx())
                rpm1fact = Val(nx())
                gr = Val(nx())
                ' This line is read directly rather than through nx because it carries 50 values.
                ' With fewer than 50 fields after the label, cc(i) goes out of range and the Catch
                ' applies.
                Dim cc() As String = Split(reader.ReadLine, ",")
                For i = 1 To 50
                    ContCal(i) = Val(cc(i))
                Next
                inerteng = Val(nx())
                Elect = nx()
                EF = Val(nx())
                Peng2 = nx()
                comBR = Val(nx())
                SchT = nx()
                SchP = nx()
                SchR = nx()
                TuneCal = nx()
                Tacc = nx()
                fSource = nx()
                For i = 1 To 4
                    gage(i) = Val(nx())
                Next
                lowrpm1 = Val(nx())
                IPAs = nx()
                IPorts = nx()
                EAType = Val(nx())
                OLCode = nx()
                IPTrx = nx()
                ' Reading stops here, leaving the trailing Spare lines unread.
                IPcal = nx()
            End Using
        Catch ex As Exception
            ' This is reached when any read or conversion fails partway. Values assigned before
            ' the failure were already changed when Defaults runs.
            MsgBox(CalFile & " Corrupted or wrong version. Using Defaults.")
            Defaults()
        End Try
    End Sub
    ''' <summary>
    ''' form2 is created together with this form and lives as long as it. WithEvents lets its
    ''' closeAW event reach AnalogClose.
    ''' </summary>
    Private WithEvents form2 As New form2
    Private Sub AnalogClose() Handles form2.closeAW
        closeanalogs()

    End Sub
    ''' <summary>
    ''' The analog window's boxes are copied into the four channels and then normalised. Reversed
    ''' alarm limits are swapped, for example min 5 and max 2 become min 2 and max 5. Equal limits
    ''' get max raised by one, so 3 and 3 become 3 and 4. A zero scale factor becomes 1.
    ''' </summary>
    Sub closeanalogs()
        analabel(1) = form2.LB1.Text
        anafact(1) = Val(form2.UB1.Text)
        analabel(2) = form2.LB2.Text
        anafact(2) = Val(form2.UB2.Text)
        analabel(3) = form2.LB3.Text
        anafact(3) = Val(form2.UB3.Text)
        analabel(4) = form2.LB4.Text
        anafact(4) = Val(form2.UB4.Text)
        anaofs(1) = Val(form2.OB1.Text)
        anaofs(2) = Val(form2.OB2.Text)
        anaofs(3) = Val(form2.OB3.Text)
        anaofs(4) = Val(form2.OB4.Text)
        anafilt(1) = Val(form2.FB1.Text)
        anafilt(2) = Val(form2.FB2.Text)
        anafilt(3) = Val(form2.FB3.Text)
        anafilt(4) = Val(form2.FB4.Text)
        anamin(1) = Val(form2.Amin1.Text)
        anamin(2) = Val(form2.Amin2.Text)
        anamin(3) = Val(form2.Amin3.Text)
        anamin(4) = Val(form2.Amin4.Text)
        anamax(1) = Val(form2.Amax1.Text)
        anamax(2) = Val(form2.Amax2.Text)
        anamax(3) = Val(form2.amax3.Text)
        anamax(4) = Val(form2.amax4.Text)
        For i = 1 To 4
            If anamax(i) < anamin(i) Then
                atemp = anamax(i)
                anamax(i) = anamin(i)
                anamin(i) = atemp
            End If
        Next
        For i = 1 To 4
            If anamax(i) <= anamin(i) Then
                anamax(i) = anamin(i) + 1
            End If
            If anafact(i) = 0 Then
                anafact(i) = 1
            End If
        Next
        ' The window is hidden rather than closed, so the same form2 and its box contents are
        ' reused next time.
        form2.Hide()
    End Sub
    ''' <summary>
    ''' closeCW and the save and load events of this window are wired to the handlers below.
    ''' </summary>
    Private WithEvents Cals As New Cals
    Private Sub CalsClose() Handles Cals.closeCW
        ' Clicking CalBut while the window is visible takes its values and hides it. Closing the
        ' window therefore behaves the same as the toggle button.
        CalBut.PerformClick()
    End Sub
    Private Sub CalsSave() Handles Cals.savecalbut
        ' The boxes are taken into the calibration before the dialog opens. Those values stay in
        ' effect even if the user cancels the save.
        takecals()
        Dim theDialog1 As New SaveFileDialog
        With theDialog1
            .FileName = CalFile
            .DefaultExt = "CSV"
            .Filter = "CSV|*.csv"
            .Title = "Save Calibration File"
        End With
        If theDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            CalFile = theDialog1.FileName
            ' savecal writes to the chosen path, and CalFile now points there for later loads and
            ' saves.
            savecal()
        End If
        theDialog1 = Nothing
    End Sub
    Private Sub CalsLoad() Handles Cals.Loadcalbut
        Dim theDialog2 As New OpenFileDialog
        With theDialog2
            .FileName = CalFile
            .DefaultExt = "CSV"
            .Filter = "CSV|*.csv"
            .Title = "Load Calibration File"
        End With
        If theDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            CalFile = theDialog2.FileName
            loadcals()
        End If
        theDialog2 = Nothing
        ' showcals runs whether or not a file was loaded, so the boxes always show the current
        ' values.
        showcals()
    End Sub
    Private Sub CalBut_Click(sender As System.Object, e As System.EventArgs) Handles CalBut.Click
        ' This toggles the window. Hiding it first takes the box values, and showing it fills the
        ' boxes from the current calibration.
        If Cals.Visible = True Then
            takecals()
            Cals.Hide()
        Else
            Cals.Show()
            showcals()
        End If
    End Sub
    ' The window's boxes into the calibration, as SET and Save take them.
    Private Sub takecals()
        inert = Val(Cals.TBInert.Text)
        inerteng = Val(Cals.TBIeng.Text)
        rollerdiam = Val(Cals.TBRollerDiam.Text)
        torqoff = Val(Cals.TextBox1.Text)
        torqfact = Val(Cals.TextBox2.Text)
        frictoff = Val(Cals.TextBox3.Text)
        frictfact = Val(Cals.TextBox4.Text)
        FrictQuad = Val(Cals.TextBox10.Text)
        saetemp = Val(Cals.TextBox7.Text)
        torqueAF = Val(Cals.TextBox8.Text)
        speedaf = Val(Cals.TextBox9.Text)
        saeauto = Cals.SAEON.Checked
        powmaxu = Cals.CbMaxPowUnits.Checked
        tagline = Cals.TBTagLineInput.Text
        dynotype = Cals.TBDynoType.Text
        dynoMaxTrq = Val(Cals.TBDTMax.Text)
        rpm2L = Cals.TBR2L.Text
        rpm2fact = Val(Cals.TBR2F.Text)
        rpm2off = Val(Cals.TBR2O.Text)
        rpm2av = Val(Cals.TBR2A.Text)
        rpm1fact = Val(Cals.TBRPM1Fact.Text)
        gr = Val(Cals.TBGR.Text)
        EF = Val(Cals.TBEF.Text)
        Elect = Cals.CBE.Checked
        SchT = Cals.TBAT.Text
        SchP = Cals.TBAP.Text
        SchR = Cals.TBAR.Text
        lowrpm1 = Val(Cals.TBLA1.Text)
        IPAs = Cals.TBIPA.Text
        IPorts = Cals.TBiPort.Text
        ' A zero gear ratio or RPM1 factor becomes 1, keeping these values non-zero.
        If gr = 0 Then gr = 1
        If rpm1fact = 0 Then rpm1fact = 1
        ' The last calibration date is stamped only when its box is ticked. Otherwise the loaded
        ' date is kept.
        If Cals.CBCalDate.Checked = True Then lastcal = Now.Date
        ' The torque averaging factor is held to 0 to 0.99. The speed averaging factor only gets
        ' the upper limit.
        If torqueAF < 0 Then torqueAF = 0
        If torqueAF > 0.99 Then torqueAF = 0.99
        If speedaf > 0.99 Then speedaf = 0.99
        ' The SAE temperature is held to 15 to 35 and the pressure to 90 to 105. For example, a
        ' typed pressure of 110 becomes 105. Relative humidity is taken unclamped.
        If saetemp < 15 Then saetemp = 15
        If saetemp > 35 Then saetemp = 35
        saepress = Val(Cals.TextBox6.Text)
        If saepress < 90 Then saepress = 90
        If saepress > 105 Then saepress = 105
        saerh = Val(Cals.TextBox5.Text)
        ' The RPM2 label and dyno type are also shown on the main window, so they refresh as soon
        ' as the values are taken.
        Lrpm2.Text = rpm2L
        TBDynoType.Text = dynotype
    End Sub
    ' The calibration into the window's boxes, as its opening and Load show them.
    Private Sub showcals()
        ' Numeric fields are assigned to Text through VB's implicit conversion to string.
        Cals.TBInert.Text = inert
        Cals.TBIeng.Text = inerteng
        Cals.TBRollerDiam.Text = rollerdiam
        Cals.TextBox9.Text = speedaf
        Cals.TextBox8.Text = torqueAF
        Cals.TextBox1.Text = torqoff
        Cals.TextBox2.Text = torqfact
        Cals.TextBox3.Text = frictoff
        Cals.TextBox4.Text = frictfact
        Cals.TextBox10.Text = FrictQuad
        Cals.TextBox7.Text = saetemp
        Cals.TextBox6.Text = saepress
        Cals.TextBox5.Text = saerh
        Cals.SAEON.Checked = saeauto
        Cals.CbMaxPowUnits.Checked = powmaxu
        Cals.TBTagLineInput.Text = tagline
        Cals.TBDynoType.Text = dynotype
        Cals.TBDTMax.Text = dynoMaxTrq
        TBDynoType.Text = dynotype
        Cals.TBR2L.Text = rpm2L

        Cals.TBR2F.Text = rpm2fact
        Cals.TBR2O.Text = rpm2off
        Cals.TBR2A.Text = rpm2av
        Cals.TBRPM1Fact.Text = rpm1fact

        Cals.TBGR.Text = gr
        Cals.TBEF.Text = EF
        Cals.CBE.Checked = Elect
        Cals.TBAT.Text = SchT
        Cals.TBAP.Text = SchP
        Cals.TBAR.Text = SchR
        Cals.TBLA1.Text = lowrpm1
        Cals.TBIPA.Text = IPAs
        Cals.TBiPort.Text = IPorts
    End Sub

    ''' <summary>
    ''' Each ticked box overwrites sendcmd, so the last ticked one of CB1 to CB4 decides the
    ''' command. If none is ticked, the previous sendcmd is sent again.
    ''' </summary>
    Private Sub ButSP_Click(sender As System.Object, e As System.EventArgs) Handles ButSP.Click
        If CB1.Checked = True Then
            sendcmd = "R" & RemCmd.Text
        End If
        If CB2.Checked = True Then
            ' T keeps one decimal by truncating. For example, 12.37 gives Int(123.7) = 123, then
            ' 12.3, which is sent as "T12.3".
            sendcmd = "T" & (Int(10 * Val(RemCmd.Text)) / 10).ToString("F1")
        End If
        If CB3.Checked = True Then
            ' S scales the typed value by the gear ratio and truncates. For example, gr 2 and 1500
            ' give "S3000".
            sendcmd = "S" & Str(Int(gr * Val(RemCmd.Text))).Trim
        End If
        If CB4.Checked = True Then
            ' M sends ten times the value as a whole number. For example, 4.56 gives Int(45.6) =
            ' 45 and "M45".
            sendcmd = "M" & Str(Int(10 * Val(RemCmd.Text))).Trim
        End If
        Console.WriteLine(sendcmd)
        COMout(sendcmd)
        ' fl keeps ten times the typed value, whichever command was sent.
        fl = Val(RemCmd.Text) * 10
    End Sub

End Class
