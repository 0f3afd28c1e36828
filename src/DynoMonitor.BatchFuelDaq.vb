Option Strict Off
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Management
Partial Public Class DynoMonitor
    Inherits System.Windows.Forms.Form

    'BATCH 
    '------------------------------------
    '----------------------------


    Private Sub ButBatRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBatRun.Click
        'Starts or Stops Batch Running   
        Dim tfcnt(20) As Integer
        ' One button both starts and stops. If the file does not exist, batrun stays False and
        ' nothing starts.
        If Not batrun Then
            Console.WriteLine("Starting Batch File")
            pind = 0
            badiag = True
            batRPML2 = False : batRPML1 = False : batRPMH2 = False 'set flags false
            batRPMH1 = False
            badiag = True
            Tnext = 0 : tnexts = 0
            batsrvo = False 'servo flag false
            bPause = False


            If System.IO.File.Exists(BatchFile.Text) = True Then
                Dim fdone As Boolean
                Using reader As System.IO.StreamReader = New System.IO.StreamReader(BatchFile.Text)
                    'READ BATCH FILE, LOAD PROG ARRARY
                    batchname = BatchFile.Text 'save batch file name so it read in quiet mode can be restarted automatically
                    ' The box shows loading progress. batchname keeps the path so the box can be
                    ' restored afterwards.
                    BatchFile.Text = "START!"
                    fdone = False
                    While Not fdone
                        pind = pind + 1
                        prog(pind) = reader.ReadLine()
                        ' Strip commends
                        If InStr(prog(pind), "'") Then
                            prog(pind) = Mid(prog(pind), 1, InStr(prog(pind), "'") - 1)
                        End If
                        BatchFile.Text = prog(pind)
                        ' Any D or W line opens the diagnostic window while the file is still
                        ' loading.
                        If Mid(prog(pind), 1, 1) = "D" Or Mid(prog(pind), 1, 1) = "W" Then
                            badiag = True
                            Fbat.Show() : Fbat.BatDiagTB.Text = "Running " + batchname : Fbat.ButCont.BackColor = System.Drawing.Color.LightGray
                        End If
                        ' This is a text comparison, so a line such as "3" marks the start of loop
                        ' 3. Its line index is kept so the matching L line can jump back to it.
                        If prog(pind) >= "1" And prog(pind) <= "9" Then
                            progloop(Val(prog(pind))) = pind
                        ElseIf Mid(prog(pind), 1, 1) = "L" Then
                            ' An L line has the form L<n>,<count>. Val stops at the comma, so
                            ' "L2,5" stores 5 as the repeat count of loop 2.
                            proglcnt(Val(Mid(prog(pind), 2, Len(prog(pind)) - 2))) = Val(Mid(prog(pind), InStr(prog(pind), ",") + 1, Len(prog(pind)) - 1))
                            ' tfcnt is a working copy of the counts, so the time estimate below
                            ' can count loops down and leave proglcnt untouched. It holds loop
                            ' numbers 0 to 20 only.
                            tfcnt(Val(Mid(prog(pind), 2, Len(prog(pind)) - 2))) = proglcnt(Val(Mid(prog(pind), 2, Len(prog(pind)) - 2)))
                        End If
                        If pind = 1000 Then
                            MsgBox("1000 Batch Program lines Exceeded or missing END." & Chr(13) & "Batch file truncated to 1000 lines")
                            prog(pind) = "END"
                        End If
                        ' Only these exact spellings end loading. Each is kept as END, since the
                        ' estimate and the run stop at a line whose first character is "E".
                        If prog(pind) = "END" Or prog(pind) = "end" Or prog(pind) = "E" Or prog(pind) = "End" Then
                            fdone = True : prog(pind) = "END"
                        End If
                    End While
                End Using
                'Dump the prog lines and run times
                btimetot = 0
                pind = 1 ' start at first line
                fdone = False
                Dim t As Single
                While Not fdone
                    cmdval = 0
                    ' cmdval is the number from the second character on, e.g. loop number 2 for
                    ' "L2,5". Lines of one character keep 0.
                    If Len(prog(pind)) > 1 Then cmdval = Val(Mid(prog(pind), 2, Len(prog(pind)) - 1))
                    t = timeav
                    ' A line costs the number after its first comma, or timeav when it has no
                    ' comma.
                    If InStr(prog(pind), ",") > 0 Then t = Val(Mid(prog(pind), InStr(prog(pind), ",") + 1, Len(prog(pind)) - 1))
                    Select Case Mid(prog(pind), 1, 1)
                        Case "C"
                            ' For C lines the time is the field after the second comma of the text
                            ' from the third character on, e.g. "C,A,B,12" counts as 12.
                            scmd = Mid(prog(pind), 3, Len(prog(pind)) - 2)
                            scmd = Mid(scmd, InStr(scmd, ",") + 1, Len(scmd) - 1) 'Get rid of time component
                            t = Val(Mid(scmd, InStr(scmd, ",") + 1, Len(scmd) - 1)) 'Parse number after the comma
                            pind = pind + 1
                        Case "L"
                            ' Each pass over an L line costs timeav and counts its loop down. At
                            ' zero the estimate moves past it and restores the count for the next
                            ' pass of an outer loop, otherwise it jumps back to the loop start.
                            tfcnt(cmdval) -= 1
                            If tfcnt(cmdval) = 0 Then 'Loop is done, move on
                                pind = pind + 1 : t = timeav : tfcnt(cmdval) = proglcnt(cmdval)
                            Else
                                pind = progloop(cmdval) : t = timeav 'go back to start of loop
                            End If
                        Case "E"
                            fdone = True
                        ' U and O lines always count as timeav, even when they carry a comma.
                        Case "U", "O"
                            t = timeav : pind = pind + 1
                        Case Else
                            pind = pind + 1
                    End Select
                    ' The E line is added too, with its comma value or timeav.
                    btimetot = btimetot + t
                    Console.WriteLine("Batch Time: " + pind.ToString + ":" + prog(pind - 1) & " -> " + t.ToString)

                End While
                Console.WriteLine("Total Batch Time: " + btimetot.ToString)
                batlines.Text = "PROGRAM" : batrun = True
                ' The estimate moved pind through the program, so it is reset for the run.
                pind = 1 ' start at first line
                BatchFile.Text = batchname
                Fbat.Text = "Running Batch Comand File: " + batchname
                ' Bstart records the time at which the run began.
                Bstart = time

            End If

        Else
            Console.WriteLine("Quitting Batch File")
            batrun = False
            batlines.Text = "Direct"
            BatchFile.Text = batchname
            If Fbat.Visible Then Fbat.Hide()
        End If
    End Sub

    Private Sub TTLSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTtlSend.Click
        'Set PWM duty cycle, commnand goes to MainForm to throttle control routine
        sendcmd = "P" + LTrim(Str(Int(10 * Val(TTLCmd.Text))))
        COMout(sendcmd) : ft = Val(TTLCmd.Text)
    End Sub

    Private Sub TTLDn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTTLDn.Click
        'Decrease PWM throttle cmd commnand goes to MainForm to throttle control routine
        TTLCmd.Text = Val(TTLCmd.Text) - 1
        ' Held at 0, so a step down never sends a negative command.
        If TTLCmd.Text < 0 Then
            TTLCmd.Text = "0"
        End If
        sendcmd = "P" + LTrim(Str(Int(10 * Val(TTLCmd.Text))))
        COMout(sendcmd) : ft = Val(TTLCmd.Text)
    End Sub

    Private Sub TTLUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTTLUp.Click
        'Increase PWM throttle cmd commnand goes to MainForm to throttle control routine
        TTLCmd.Text = Val(TTLCmd.Text) + 1
        ' Held at 100, which sends at most "P1000".
        If TTLCmd.Text > 100 Then
            TTLCmd.Text = "100"
        End If
        sendcmd = "P" + LTrim(Str(Int(10 * Val(TTLCmd.Text))))
        COMout(sendcmd) : ft = Val(TTLCmd.Text)
    End Sub

    Private Sub DrvCycBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrvCycBox.TextChanged

    End Sub

    Private Sub logintbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogIntBox.Click
        'Change Log save interval
        saveint = Val(LogIntBox.Text)
        If saveint < 1 Then saveint = 1
        tempstr = InputBox("Save Interval: " + Str(saveint), , saveint)
        ' Cancel returns an empty string and keeps the current value. Non-numeric text gives 0,
        ' which becomes 1.
        If tempstr <> "" Then saveint = Val(tempstr)
        If saveint < 1 Then saveint = 1
        ' The interval is kept within 1 to 1200.
        If saveint > 1200 Then saveint = 1200
        LogIntBox.Text = Str(saveint)
    End Sub

    Private Sub EStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EStop.Click
        'Send Estop Command (X) to Controller
        COMout("X")
    End Sub

    Private Sub AlarmReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlarmReset.Click
        'Send Alarm Reset command x to controller
        COMout("x") : fa = 0
    End Sub

    Private Sub Fuelbut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fuelbut.Click
        'Activate the Fuel Scale on windows com port other type (DAQ or Analog) specified in fSource
        Dim s, t As String
        Dim arg As String


        If Not FSon Then 'turn ON
            'first get list of available com ports (note not all may be available)
            serports = ""
            For Each s In My.Computer.Ports.SerialPortNames
                serports = serports + s + ", "
            Next
            If fSource = "0" Or fSource = "C" Then 'never used, or external script left fSource = "C" and fscompt holds the com port # for the port scale is connected to
                ' Str adds a leading space, so the default shows e.g. "COM 3". The Replace below
                ' strips "COM " to read the number back.
                fSource = "COM" + Str(fscompt)
            Else
                fSource = Mid(fSource, 1, 1) + Str(fscompt).Trim
            End If
            t = "Currently: " + Str(fscompt) + "  Controller Port: " + Str(compt) + _
            Chr(13) + "Ports: " + serports + _
            Chr(13) + "Enter # for Com port, or Analog or DAQ channel (eg. A4 for Analog 4, D2 for Daq channel 2)"
            ' Cancel returns an empty string, which skips everything below except clearing fwt and
            ' find.
            s = InputBox(t, "Enter Fuel Weight Source: Com Port, A1-4, D1-16 ", fSource)
            s = s.ToUpper()
            If s <> "" Then
                'CHeck if source is DAQ or ANALOG or COM
                If Mid(s, 1, 1) = "A" Then
                    ' A bare "A" is ignored and leaves the scale off.
                    If Len(s) > 1 Then
                        fscompt = Val(Mid(s, 2, Len(s) - 1))
                        fSource = "A" : FSon = True
                    End If
                ElseIf Mid(s, 1, 1) = "D" Then
                    fscompt = Val(Mid(s, 2, Len(s) - 1))
                    fSource = "D" : FSon = True
                Else
                    'Serial fuel scale option
                    fSource = "C"
                    ' Non-numeric text gives 0. Then no port is opened and the scale stays off,
                    ' although fSource is now "C".
                    fscompt = Val(s.Replace("COM ", ""))
                    If fscompt <> 0 Then
                        'Open serial connection for fuel scale if it exists
                        comstr = "COM" + LTrim(Str(fscompt))
                        FSport.Dispose() 'abort any weird attempt already in progress
                        ' 9600 baud.
                        FSport.PortName = comstr : FSport.BaudRate = 9600
                        Try
                            FSport.Dispose() 'abort any weird attempt already in progress
                            FSport.Open() 'open Fuel Scale Port separate from controller port opened at formload.

                        Catch ex As Exception
                            serports = ""
                            For Each arg In My.Computer.Ports.SerialPortNames
                                serports = serports + arg + ", "
                            Next
                            ' One retry with a new port number. Cancel leaves the port closed.
                            s = InputBox(comstr + " Does Not Exist or is buisy." + Chr(13) + "Available Ports: " + serports, "Enter Fuel Scale Com Port #", 1, 5, 5)
                            If s <> "" Then
                                fscompt = Val(s)
                                comstr = "COM" + LTrim(Str(fscompt))
                                FSport.PortName = comstr : FSport.BaudRate = 9600
                                Try
                                    FSport.Open()
                                Catch
                                    MsgBox(comstr + " could not be opened.")
                                End Try
                            End If
                        End Try
                        ' FSon is set only when a port actually opened.
                        If FSport.IsOpen Then FSport.DiscardInBuffer() : FSon = True
                    End If
                End If ' fscale source = D or A 
            End If 'Cancel button not pressed in splitstring box
            'Clear fuel weight array
            For i = 1 To 59
                fwt(i, 1) = 0 : fwt(i, 2) = 0
            Next
        Else 'Turn Off Fscale
            FSon = False
            If FSport.IsOpen Then
                FSport.DiscardInBuffer() : FSport.Close()
            End If
            TextBox26.Text = "N/A" 'code for fuel scale disabled
        End If
        ' find is reset whether the scale was turned on or off.
        find = 0
    End Sub


    Private Sub DaqFormClose() Handles daqform.closeQW
        'Kicked off by the DAQ window's Close button, turns Data Aquistion off
        ButDaq.PerformClick()
    End Sub

    Private Sub ButDaq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDaq.Click
        'Starts or restarts DAQ by opening COM port with  data from DAQ unit
        Dim s As String
        Dim arg As String
        If Not daqon Then 'Currently off - Start DAQ, open its COM port
            'first get list of available com ports (note not all may be available)
            serports = ""
            For Each s In My.Computer.Ports.SerialPortNames
                serports = serports + s + ", "
            Next
            s = InputBox("Currently Reading From: " + Str(daqcompt) + Chr(13) + "Controller Port: " + Str(compt) + _
            Chr(13) + "Fuel Scale Port: " + Str(fscompt) + Chr(13) + "Available Ports: " + serports, "Enter SAE/DAQ Com Port ", Str(daqcompt))
            ' Cancel or non-numeric input gives 0, and nothing is opened.
            daqcompt = Val(s)
            If daqcompt <> 0 Then
                'Port selected.  Open it if not open, then clear input buffer
                'pass along daq settings and open/initialize COM port
                Call DaqLoadCal()
                comstr = "COM" + LTrim(Str(daqcompt))
                ' PortName is set only when the port is closed. SerialPort does not allow PortName to
                ' change while it is open, so a port left open by turning DAQ off is closed first
                ' when another port is chosen.
                If DAQport.IsOpen = True And DAQport.PortName <> comstr Then DAQport.Close()
                If DAQport.IsOpen = True Then DAQport.DiscardInBuffer() Else DAQport.PortName = comstr
                If dbaud = 0 Then dbaud = 19200 'defaults to 19200 if dbaud not set in DAQ cal file
                DAQport.BaudRate = dbaud
                Try
                    If DAQport.IsOpen = False Then DAQport.Open()
                Catch ex As Exception 'com port dosent exist - bring up error box and allow user to set a new com num 
                    serports = ""
                    For Each arg In My.Computer.Ports.SerialPortNames
                        serports = serports + arg + ", "
                    Next
                    s = InputBox(comstr + " Does Not Exist." + Chr(13) + "Available Ports: " + serports, "Enter SAE/DAQ Com Port #", 1, 5, 5)
                    daqcompt = Val(s)
                    comstr = "COM" + LTrim(Str(daqcompt))
                    DAQport.PortName = comstr : DAQport.BaudRate = dbaud
                    ' Port 0 from the retry leaves DAQ off.
                    Try
                        If daqcompt <> 0 Then DAQport.Open()
                    Catch
                        MsgBox(comstr + " could not be opened.")
                    End Try
                End Try
                If DAQport.IsOpen Then
                    DAQport.DiscardInBuffer() : daqon = True : daqfirst = True : DAQopen = True
                    DaqBox.Text = "ON"
                    daqform.Show() 'initiate data aquisition display form only after DAQ Port succesfully opened
                    ' The form is placed beside this one only on the first show after daqdispfirst
                    ' was set.
                    If daqdispfirst Then daqform.Left = Me.Left + Me.Width : daqform.Top = Me.Top
                    daqdispfirst = False
                    daqform.TextBox2.Text = Str(daqcompt) 'show DAQ COM Port
                    ' Channel arrays are one-based, up to danach.
                    For i = 1 To danach
                        DAQL(i).Text = danalabel(i)
                    Next
                End If
            End If
        Else 'currently on - turn off
            ' Turning off leaves the port open and only discards its buffer. A later start finds
            ' it open and reuses it.
            daqon = False : DAQport.DiscardInBuffer() : daqform.Hide() : DAQSaveCal() : DaqBox.Text = "OFF"
        End If

    End Sub


    Private Sub DaqCalClose() Handles daqcal.closePW
        ' called by the DAQ calibration window's Close button
        DaqCalBut.PerformClick()
    End Sub

    Private Sub DaqCalAbort() Handles daqcal.daqabort
        ' Abort hides the form without reading its fields, so edits are dropped.
        daqcal.Hide()
    End Sub

    Private Sub DaqCalBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaqCalBut.Click
        'Shows or hides opens DaqCal form
        If daqcal.Visible Then
            daqcompt = Val(daqcal.DPBox.Text)
            ' danach is read first because it bounds the channel loop.
            danach = Val(daqcal.DCBox.Text)
            dbaud = Val(daqcal.DBBox.Text)
            DAQada = daqcal.GotDaq.Checked
            daqalarm = daqcal.DAQAlarmBox.Checked
            For i = 1 To danach
                If lcd(i).Text <> "" Then
                    danalabel(i) = lcd(i).Text
                Else
                    ' A blank label becomes the channel number with Str's leading space, e.g. "
                    ' 3".
                    danalabel(i) = Str(i)
                End If
                danaon(i) = acb(i).Checked
                ' Empty fields give 0. Other text is converted implicitly under Option Strict Off.
                danamax(i) = 0 : If tz(i).Text <> "" Then danamax(i) = tz(i).Text
                danamin(i) = 0 : If ta(i).Text <> "" Then danamin(i) = ta(i).Text
                danaofs(i) = 0 : If tbd(i).Text <> "" Then danaofs(i) = tbd(i).Text
                danafact(i) = 0 : If tf(i).Text <> "" Then danafact(i) = tf(i).Text
                danafilt(i) = 0 : If ts(i).Text <> "" Then danafilt(i) = ts(i).Text
                ' e.g. 0.995 is stored as 0.99.
                If danafilt(i) > 0.99 Then danafilt(i) = 0.99 'max alloowable filter is 99% retained from last value
            Next i
            Call DAQSaveCal()
            daqcal.Hide()
            daqfirst = True 'to recycle DAQ if it's on form 
        Else 'daqcal is hidden - set controls and values and show
            ' In this single-line If, DaqLoadCal runs only when DAQada is True.
            daqcal.Show() : If DAQada Then daqcal.GotDaq.Checked = True : DaqLoadCal()
            If daqalarm Then daqcal.DAQAlarmBox.Checked = True
            daqcal.DCBox.Text = danach : daqcal.DPBox.Text = daqcompt : daqcal.DBBox.Text = dbaud
            Dim s As String
            'Get list of VALID/POSSIBLE Serial Ports
            serports = ""
            For Each s In My.Computer.Ports.SerialPortNames
                serports = serports + s + ", "
            Next
            daqcal.Combox.Text = "Available Ports: " + serports + _
            Chr(13) + "Dyno Controller: " + Str(compt) + "  Fuel Scale: " + Str(fscompt)
            For i = 1 To danach
                lcd(i).Text = danalabel(i)
                acb(i).Checked = danaon(i)
                tz(i).Text = danamax(i)
                ta(i).Text = danamin(i)
                tbd(i).Text = danaofs(i)
                tf(i).Text = danafact(i)
                ts(i).Text = danafilt(i)
            Next

        End If
    End Sub


End Class
