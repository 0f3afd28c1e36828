' Handles the monitor form's buttons and child-window events. Controller commands go through
' COMout, which sends them as a network message when online or over COMport otherwise.
' ButEmiss_click opens EMISport and sets emiss. reademiss then parses analyser frames into the
' shared fields eo2, eco2, eco, ehc, enox, elam and esmok1..4. ButSav_Click appends those fields,
' with the HA* readings and DAQ channels, as rows of a data file on file number 4; ButLog_Click
' writes the CSV header on file number 2. The flags emiss, daqon, efirst and daqfirst decide which
' columns appear and whether a row holds labels or values.
Imports System.IO.Ports
Imports System.Net.Sockets

Partial Public Class DynoMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends nothing while force is set, so every command from this form is dropped then. When
    ''' offline and COMport is closed, the command is discarded without any error.
    ''' </summary>
    Private Sub COMout(ByVal COS As String)
        If Not force Then
            If online Then
                SendMessage(COS)
            Else
                If COMport.IsOpen Then
                    COMport.WriteLine(COS)
                End If
            End If
        End If
    End Sub

    Private Sub BuTare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuTare.Click
        ' Sends the same "Z" command as CalTare, so a tare from the calibration window and from
        ' this button reach the controller identically.
        COMout("Z")
    End Sub

    Private Sub CalTare() Handles FcCals.CTare
        COMout("Z")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        COMout("V")
    End Sub

    Private Sub ButEmiss_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButEmiss.Click
        ' When emissions reading is on, this press only clears the flag and leaves EMISport open;
        ' when it is off, the port is set up and opened.
        If emiss Then
            emiss = False
        Else
            EMISport.Dispose()
            ' Str puts a leading space before a positive number, which LTrim removes, so EmisCompt
            ' 3 gives "COM3" rather than "COM 3".
            emistr = "COM" + LTrim(Str(EmisCompt))
            EMISport.PortName = emistr
            ' Analyser type 1 uses 9600 baud and every other type uses 19200, matching the text
            ' and binary frame formats parsed in reademiss.
            If EAType = 1 Then
                EMISport.BaudRate = 9600
            Else
                EMISport.BaudRate = 19200
            End If
            EMISport.StopBits = StopBits.One
            EMISport.Parity = Parity.None
            EMISport.ReadBufferSize = 64
            Try
                EMISport.Open()
            Catch ex As Exception
                ' When the open fails, the user is shown every port in use plus the available
                ' ports. The offered default is the text after "COM", so "COM3" offers "3".
                serports = ""
                For Each s As String In My.Computer.Ports.SerialPortNames
                    serports = serports + s + ", "
                Next

                cpstr = InputBox("currently reading from: " + emistr + vbCr + _
                                                          "daq port: " + Str(daqcompt) + vbCr + _
                                                          "controller port: " + Str(compt) + vbCr + _
                                                          "fuel scale port: " + Str(fscompt) + vbCr + _
                                                          "available ports: " + serports, "enter sae/daq com port ", Mid(emistr, 4, Len(emistr) - 1))
                If EMISport.IsOpen Then EMISport.Close()
                EMISport.Dispose()
                ' A cancelled or empty reply skips the retry. A non-numeric reply makes Val return
                ' 0, giving "COM0".
                If cpstr <> "" Then
                    EmisCompt = Val(cpstr)
                    emistr = "COM" + LTrim(Str(EmisCompt))
                    EMISport.PortName = emistr
                    Try
                        If Not EMISport.IsOpen Then EMISport.Open()
                        ' Clears bytes that arrived before reading begins, so the first frame
                        ' starts on fresh data.
                        EMISport.DiscardInBuffer()
                    Catch
                        MsgBox(emistr + " could not be opened.")
                    End Try
                End If
            End Try
            ' emiss turns on only if one of the two open attempts succeeded. efirst marks that the
            ' next data-file row should carry emissions column labels instead of values.
            If EMISport.IsOpen Then
                emiss = True
                etime = time
                efirst = True
            End If
        End If
    End Sub

    Private Sub reademiss()
        Select Case EAType
            Case 0
                Try
                    ' Type 0 sends fixed 36-byte binary frames; nothing is read until a whole
                    ' frame's worth is buffered.
                    If EMISport.BytesToRead >= 36 Then
                        tempstr = "Read(" + Str(EMISport.BytesToRead) + ")"
                        For i = 1 To 36
                            emisdat(i) = EMISport.ReadByte
                        Next i

                        ' Byte 1 must be 6 for the frame to be used; otherwise the bytes are still
                        ' discarded and the previous readings stay in place.
                        If (emisdat(1) = 6) Then
                            ' Each value is a 16-bit little-endian pair, low byte first, then
                            ' scaled; low 44 and high 5 give 44 + 1280 = 1324, so CO2 reads 13.24.
                            eco2 = (emisdat(8) + 256 * emisdat(9)) / 100
                            eco = (emisdat(10) + 256 * emisdat(11)) / 1000
                            ehc = emisdat(12) + 256 * emisdat(13)
                            eo2 = (emisdat(16) + 256 * emisdat(17)) / 100
                            enox = (emisdat(18) + 256 * emisdat(19))
                            elam = (emisdat(20) + 256 * emisdat(21)) / 100
                            eafr = elam / 14.7
                            esmok1 = (emisdat(28) + 256 * emisdat(29)) / 10.0
                            esmok2 = (emisdat(30) + 256 * emisdat(31)) / 1000.0
                            esmok3 = (emisdat(32) + 256 * emisdat(33)) / 10.0
                            esmok4 = (emisdat(34) + 256 * emisdat(35)) / 10.0
                            Lo2.Text = "O2:" + Str(eo2)
                            Lco2.Text = "CO2:" + Str(eco2)
                            Lco.Text = "CO:" + Str(eco)
                            Lhc.Text = "HC:" + Str(ehc)
                            Lnox.Text = "NOx:" + Str(enox)
                            LLamb.Text = "AFR:" + Str(elam)
                            LS1.Text = "Smoke%:" + Str(esmok1)
                            LS2.Text = "K: " + Str(esmok2)
                            ' stime advances only when a frame passes the header check, so it
                            ' records the time of the last valid reading.
                            stime = time
                        End If
                        ' Whatever is left after the 36 bytes is thrown away, so the next read
                        ' waits for a new complete frame instead of parsing from mid-frame.
                        EMISport.DiscardInBuffer()
                        ' tempstr collects the byte count and raw bytes as a comma-separated text
                        ' for inspection.
                        For i = 1 To 36
                            tempstr = tempstr + "," + Str(emisdat(i))
                        Next
                    End If
                    ' Display is marshalled onto the form's UI thread with Invoke, and it runs
                    ' even when no frame was read.
                    Me.Invoke(New MethodInvoker(AddressOf Display))
                Catch ex As Exception
                    ' Any serial or parse exception is reduced to this status text; the stored
                    ' readings keep their previous values.
                    RXtxt = "SerCom Error"
                End Try
            Case 1
                Try
                    If EMISport.BytesToRead >= 36 Then
                        tempstr = "Read(" + Str(EMISport.BytesToRead) + ")"
                        Dim VT As String
                        VT = EMISport.ReadExisting()
                        ' Type 1 sends text. If "Gas" appears but not at the start, the text is
                        ' cut to begin there, so the fixed column positions below line up.
                        If Not Mid(VT, 1, 3) = "Gas" AndAlso InStr(VT, "Gas") <> 0 Then
                            VT = Mid(VT, InStr(VT, "Gas"))
                        End If
                        Console.WriteLine("Emissions O2: " + Mid(VT, 19, 5))
                        ' Fields sit at fixed 1-based columns, each five characters wide. Mid past
                        ' the end of a short text returns "", and Val of that is 0.
                        eo2 = Val(Mid(VT, 18, 5))
                        eco = Val(Mid(VT, 4, 5))
                        ehc = Val(Mid(VT, 14, 5))
                        eco2 = Val(Mid(VT, 9, 5))
                        enox = Val(Mid(VT, 29, 5))
                        elam = Val(Mid(VT, 34, 5))
                        Lo2.Text = "O2:" + Str(eo2)
                        Lco2.Text = "CO2:" + Str(eco2)
                        Lco.Text = "CO:" + Str(eco)
                        Lhc.Text = "HC:" + Str(ehc)
                        Lnox.Text = "NOx:" + Str(enox)
                        LLamb.Text = "AFR:" + Str(elam)
                        EMISport.DiscardInBuffer()
                        For i = 1 To 36
                            tempstr = tempstr + "," + Str(emisdat(i))
                        Next
                    End If
                    Me.Invoke(New MethodInvoker(AddressOf Display))
                Catch ex As Exception
                    RXtxt = "SerCom Error"
                End Try
        End Select
        ' etime is updated on every call, whatever the analyser type and whether or not data was
        ' read.
        etime = time
    End Sub

    Private Sub BatchFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchFile.Click
        Dim filed As New System.Windows.Forms.OpenFileDialog
        ' The dialog opens at the previously chosen file; the stored name changes only when the
        ' user confirms with OK.
        With filed
            .FileName = batchname
            .DefaultExt = "BAT"
            .Filter = "BAT|*.BAT"
            .Title = "Select Batch File"
        End With
        If filed.ShowDialog() = DialogResult.OK Then
            batchname = filed.FileName
            BatchFile.Text = batchname
        End If
    End Sub

    Private Sub DrvCycBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrvCycBox.Click
        Dim filed As New System.Windows.Forms.OpenFileDialog
        With filed
            .FileName = drvfile
            .DefaultExt = "DRV"
            .Filter = "DRV|*.DRV"
            .Title = "Select Drive Cycle File"
        End With
        If filed.ShowDialog() = DialogResult.OK Then
            drvfile = filed.FileName
            ' Both drvfile and drivecyc receive the chosen path, so either name sees the new drive
            ' cycle.
            drivecyc = filed.FileName
            DrvCycBox.Text = drvfile
        End If
    End Sub

    Private Sub ButEx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButEx.Click
        ' The text boxes are copied into dynotype and ver before savecal runs, so the saved
        ' calibration holds the values as currently edited.
        dynotype = TBDynoType.Text
        ver = VerBox.Text
        savecal()
        If online Then
            ' COMout sends the disconnect notice only when force is clear; the client socket is
            ' closed either way.
            COMout("/DISCONNECT|DM")
            client.Close()
        End If
        FileClose(1)
        FileClose(2)
        Me.Close()
    End Sub

    Private Sub AnaBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnaBut.Click
        ' The button toggles: a press while form2 is open closes the analog window instead of
        ' refreshing it.
        If form2.Visible Then
            closeanalogs()
            Exit Sub
        End If
        form2.Show()
        form2.LB1.Text = analabel(1)
        form2.UB1.Text = anafact(1)
        form2.LB2.Text = analabel(2)
        form2.UB2.Text = anafact(2)
        form2.LB4.Text = analabel(4)
        form2.UB4.Text = anafact(4)
        form2.LB3.Text = analabel(3)
        form2.UB3.Text = anafact(3)
        form2.OB1.Text = anaofs(1)
        form2.OB2.Text = anaofs(2)
        form2.OB3.Text = anaofs(3)
        form2.OB4.Text = anaofs(4)
        form2.FB1.Text = anafilt(1)
        form2.FB2.Text = anafilt(2)
        form2.FB3.Text = anafilt(3)
        form2.FB4.Text = anafilt(4)
        form2.Amin1.Text = anamin(1)
        form2.Amin2.Text = anamin(2)
        form2.Amin3.Text = anamin(3)
        form2.Amin4.Text = anamin(4)
        form2.Amax1.Text = anamax(1)
        form2.Amax2.Text = anamax(2)
        form2.amax3.Text = anamax(3)
        form2.amax4.Text = anamax(4)
        ' Caps each channel's filter factor at 0.99 after the boxes are filled, so the boxes show
        ' the stored value as it was before the cap.
        For i = 1 To 4
            If (anafilt(i) > 0.99) Then
                anafilt(i) = 0.99
            End If
        Next
    End Sub

    Private Sub ButLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLog.Click
        Dim filed As New System.Windows.Forms.SaveFileDialog
        With filed
            .FileName = SaveFile
            .DefaultExt = "CSV"
            .Filter = "CSV|*.csv"
            .Title = "Log File to SAVE to"
        End With
        If filed.ShowDialog() = DialogResult.OK Then
            SaveFile = filed.FileName
            ' Any log already open on file number 2 is closed first, so choosing a new log ends
            ' writing to the old one.
            FileClose(2)
            FileOpen(2, SaveFile, OpenMode.Output)
            WriteLine(2, "Contoso Dyno Controller Log" + " Version: " + ver + "    Opened: " + Now())
            ' Write puts comma-separated quoted headings on one line without ending it; the extra
            ' SAE pressure, temperature and humidity columns appear only when saeauto is set.
            If saeauto Then
                Write(2, "Time (s)", "RPM1", "RPM2", "Torque Raw (Nm)", "Total Torque (Nm)", "Power (W)", "Load", "Mode", "SetPoint", "Throttle", "Alarm", _
                      "1:" + analabel(1), "2:" + analabel(2), "3:" + analabel(3), "4:" + analabel(4), "Fuel (g)", "SAE Pres (kPa)", "SAE Temp (C)", "SAE %RH")
            Else
                Write(2, "Time (s)", "RPM1", "RPM2", "Torque Raw (Nm)", "Total Torque (Nm)", "Power (W)", "Load", "Mode", "SetPoint", "Throttle", "Alarm", _
                      "1:" + analabel(1), "2:" + analabel(2), "3:" + analabel(3), "4:" + analabel(4), "Fuel (g)")
            End If
            If emiss Then
                Write(2, "O2", "CO2", "CO", "HC", "NOx", "AFR", "Smoke%", "K")
            End If
            If daqon Then
                For i = 1 To danach
                    If danaon(i) Then
                        Write(2, danalabel(i))
                    End If
                Next
                ' The DAQ labels have already gone into this header, so daqfirst is cleared.
                daqfirst = False
            End If
            ' Ends the heading row that the preceding Write calls built.
            WriteLine(2, " ")
            TextBox2.Text = SaveFile
        End If
    End Sub

    Private Sub ButAnnotate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAnnotate.Click
        ' The note is held in ann until ButSav_Click adds it to the next data row, which then
        ' clears it.
        ann = InputBox("Enter Annotation: ")
    End Sub

    Private Sub ButSav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSav.Click
        ' The first save asks for a data file and writes its header. The same press then falls
        ' through and appends the first row, because savedat is already true below.
        If Not savedat Then
            Dim filed As New System.Windows.Forms.SaveFileDialog
            With filed
                ' Offers the log name with "CSV" or "csv" replaced by "DAT" anywhere in the path,
                ' so "run1.csv" becomes "run1.DAT".
                datafile = SaveFile.Replace("CSV", "DAT")
                datafile = datafile.Replace("csv", "DAT")
                .FileName = datafile
                .DefaultExt = "DAT"
                .Filter = "DAT|*.dat"
                .Title = "Save Data File"
            End With
            ' Cancelling leaves savedat false, so nothing is written and the next press asks
            ' again.
            If filed.ShowDialog() = DialogResult.OK Then
                datafile = filed.FileName
                FileClose(4)
                FileOpen(4, datafile, OpenMode.Output)
                WriteLine(4, "Contoso Dyno Controller Log" + " Version: " + ver + "    Opened: " + Now())
                Write(4, "Time (s)", "RPM1", "RPM2", "Torque Raw (Nm)", "Total Torque (Nm)", "Power (W)", "Load", "Throttle",
                      "1:" + analabel(1), "2:" + analabel(2), "3:" + analabel(3), "4:" + analabel(4), "Fuel (g)", "BSFC")
                If emiss Then
                    Write(4, "O2", "CO2", "CO", "HC", "NOx", "AFR", "Smoke%", "K")
                End If
                If daqon Then
                    For i = 1 To danach
                        If danaon(i) Then
                            Write(4, danalabel(i))
                        End If
                    Next
                End If
                WriteLine(4, "")
                FileClose(4)
                savedat = True
            End If
        End If
        If savedat Then
            Try
                ' The file is reopened in append mode and closed again on each press, so it is not
                ' held open between saves.
                FileOpen(4, datafile, OpenMode.Append)
                If Not daqon Then
                    If Not emiss Then
                        ' Int(10 * HApower) / 10 truncates power to one decimal, so 123.47 becomes
                        ' 123.4; throttle is divided by 10, so 455 is stored as 45.5.
                        WriteLine(4, time, Int(HAspeed1), HASpeed2, HATorqueRaw, HATorque, Int(10 * HApower) / 10, HAdynoload, HAthrottle / 10,
                                  HAA1, HAA2, HAA3, HAA4, FuelWt, HABSFC, ann)
                        ann = ""
                    Else
                        Write(4, time, Int(HAspeed1), HASpeed2, HATorqueRaw, HATorque, Int(10 * HApower) / 10, HAdynoload, HAthrottle / 10,
                                      HAA1, HAA2, HAA3, HAA4, FuelWt, HABSFC)
                        ' While efirst is set, the emissions part of the row holds column names
                        ' instead of readings.
                        If efirst Then
                            WriteLine(4, "O2", "CO2", "CO", "HC", "NOx", "AFR", "Smoke%", "K")
                        Else
                            WriteLine(4, eo2, eco2, eco, ehc, enox, elam, esmok1, esmok2, ann)
                            ann = ""
                        End If
                    End If
                Else
                    Write(4, time, Int(HAspeed1), HASpeed2, HATorqueRaw, HATorque, Int(10 * HApower) / 10, HAdynoload, HAthrottle / 10,
                          HAA1, HAA2, HAA3, HAA4, FuelWt, HABSFC)
                    If emiss Then
                        If efirst Then
                            Write(4, "O2", "CO2", "CO", "HC", "NOx", "AFR", "Smoke%", "K")
                        Else
                            Write(4, eo2, eco2, eco, ehc, enox, elam, esmok1, esmok2)
                        End If
                    End If
                    ' daqfirst chooses between DAQ channel labels and their current DAQval values;
                    ' only channels with danaon set get a column.
                    If daqfirst Then
                        For i = 1 To danach
                            If danaon(i) Then
                                Write(4, danalabel(i))
                            End If
                        Next
                    Else
                        For i = 1 To danach
                            If danaon(i) Then
                                Write(4, DAQval(i))
                            End If
                        Next
                    End If
                    ' The annotation always closes the DAQ row with a trailing space, even when
                    ' ann is empty.
                    WriteLine(4, (ann + " "))
                End If
                ' The beep tells the user a row was written; it is skipped if the open fails.
                Beep()
                FileClose(4)
            Catch ex As Exception
                MsgBox("Cant open the datafile file " + datafile + "." + Chr(13) + "Make sure you havn't opened or removed it and let me try again.")
            End Try
        End If
    End Sub

    Private Sub BuTune_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuTune.Click
        ' Ftune is shown and hidden, never closed, so the same tuning window and its contents are
        ' reused.
        If Ftune.Visible Then
            Ftune.Hide()
        Else
            Ftune.Show()
        End If
    End Sub

    Private Sub TuneClose() Handles Ftune.closeTune
        Ftune.Hide()
    End Sub

    Private Sub GageAbort() Handles fgage.gageAbort
        fgage.Hide()
    End Sub

    Private Sub GageSet() Handles fgage.GageSet
        Dim K As Integer
        ' The last checked of the 12 options sets K; if none is checked, K stays 0 and index 0 is
        ' used.
        For gi As Integer = 1 To 12
            If grb(gi).Checked Then
                K = gi
            End If
        Next
        ' gindex comes from whichever PBG button opened the gauge chooser.
        glab(gindex).Text = gtext(K)
        gage(gindex) = K
        fgage.Hide()
    End Sub

    Private Sub PBG4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBG4.Click
        ' Ignored while the chooser is open, so gindex cannot change partway through a selection.
        If fgage.Visible Then
            Exit Sub
        End If
        gindex = 4
        ' The chooser opens with this gauge's current selection already checked.
        grb(gage(4)).Checked = True
        fgage.Show()
    End Sub

    Private Sub PBG3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBG3.Click
        If fgage.Visible Then
            Exit Sub
        End If
        gindex = 3
        grb(gage(3)).Checked = True
        fgage.Show()
    End Sub

    Private Sub PBG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBG2.Click
        If fgage.Visible Then
            Exit Sub
        End If
        gindex = 2
        grb(gage(2)).Checked = True
        fgage.Show()
    End Sub

    Private Sub PBG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBG1.Click
        If fgage.Visible Then
            Exit Sub
        End If
        gindex = 1
        grb(gage(1)).Checked = True
        fgage.Show()
    End Sub

    Private Sub batquit() Handles Fbat.Batquit
        ' Quitting from the batch window is handled by clicking ButBatRun, so it goes through that
        ' button's own handler.
        ButBatRun.PerformClick()
    End Sub

    Private Sub batPause() Handles Fbat.Batpause
        ' Each event flips bPause and sets the batch window's button caption to the action that is
        ' now available.
        If (Not bPause) Then
            bPause = True
            Fbat.ButPause.Text = "Resume"
        Else
            bPause = False
            Fbat.ButPause.Text = "Pause"
        End If
    End Sub

    Private Sub batskip() Handles Fbat.Batskip
        ' The flag is only set here; repeated skips before it is cleared count as one.
        If Not Bskip Then
            Bskip = True
        End If
    End Sub

End Class
