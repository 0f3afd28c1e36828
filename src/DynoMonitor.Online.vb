' Loads a drive-cycle file into a chart, runs a TCP chat and dyno-selection session, sets up the
' serial port, and saves a screenshot. The drive-cycle loader plots the scheduled speed against
' time and fills the drivecmd and drivecmdT arrays with each row's command and time. OpenInternet
' connects and starts an asynchronous read. DoRead handles each block, sending it to the chat box,
' a selection prompt or Display, and then starts the next read. The comms window reads and writes
' shared settings: ComBut fills it, SetCom stores its values, and ComOn opens or closes the serial
' port with them.
Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets
Partial Public Class DynoMonitor
    Inherits System.Windows.Forms.Form
    Private Sub ButDrvOn_Click(sender As Object, e As EventArgs) Handles ButDrvOn.Click
        ' Works as a toggle: if the chart window is showing, it empties both series and hides the
        ' window; otherwise it rebuilds the chart and loads the file.
        If DrvCycle.Visible Then
            DrvCycle.Chart1.Series(0).Points.Clear()
            DrvCycle.Chart1.Series(1).Points.Clear()
            DrvCycle.Hide()
        Else
            ' The series are rebuilt in a fixed order, so index 0 is the measured speed (green
            ' points) and index 1 is the schedule line (red); the rest of this method relies on
            ' those indices.
            DrvCycle.Chart1.Series.Clear()
            DrvCycle.Chart1.Series.Add("Speed")
            DrvCycle.Chart1.Series(0).Color = Color.Green
            DrvCycle.Chart1.Series.Add("Schedule")
            DrvCycle.Chart1.Series(1).Color = Color.Red
            DrvCycle.Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Line
            DrvCycle.Chart1.Series(1).BorderWidth = 3
            DrvCycle.Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Point
            DrvCycle.Chart1.Series(0).MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
            DrvCycle.Chart1.Series(0).MarkerSize = 20
            ' Axes start at 0–100 for speed and 0–15 for time; only the Y maximum is widened
            ' below, and only when a speed exceeds 100.
            DrvCycle.Chart1.ChartAreas(0).AxisY.Minimum = 0
            DrvCycle.Chart1.ChartAreas(0).AxisY.Maximum = 100
            DrvCycle.Chart1.ChartAreas(0).AxisX.Minimum = 0
            DrvCycle.Chart1.ChartAreas(0).AxisX.Maximum = 15
            DrvCycle.Show()
            DrvCycle.TextBox1.Text = drivecyc
            drvfile = drivecyc
            tss = time
            ' DCn goes up by one each time the chart is opened and is shown in TextBox3.
            DCn = DCn + 1
            DrvCycle.TextBox3.Text = DCn
            DCVmax = 0
            driveInd = 0
            ' Commands left from an earlier, longer cycle are cleared.
            ReDim drivecmd(1000), drivecmdT(1000)
            If File.Exists(drvfile) Then
                Dim executer As String
                Using sr As StreamReader = New StreamReader(drvfile)
                    ' The first line of the file is read and discarded as a header.
                    dummy = sr.ReadLine
                    Do
                        s = sr.ReadLine()
                        If s Is Nothing Then Exit Do
                        executer = ""
                        ' Val stops at the first comma, so for the row "12.5,40,HOLD" dt is 12.5
                        ' and s becomes "40,HOLD".
                        dt = Val(Mid(s, 1, InStr(s, ",")))
                        s = Mid(s, (InStr(s, ",")) + 1, Len(s) - 1)
                        If InStr(s, ",") Then
                            dv = Mid(s, 1, InStr(s, ","))
                            ' The command is the third field without its leading spaces, cut at
                            ' the first comma, space, apostrophe or tab, so " HOLD 'note" is
                            ' stored as "HOLD".
                            executer = LTrim(Mid(s, (InStr(s, ",")) + 1, Len(s) - 1))
                            If InStr(executer, ",") Then executer = Mid(executer, 1, InStr(executer, ",") - 1)
                            If InStr(executer, " ") Then executer = Mid(executer, 1, InStr(executer, " ") - 1)
                            If InStr(executer, "'") Then executer = Mid(executer, 1, InStr(executer, "'") - 1)
                            If InStr(executer, vbTab) Then executer = Mid(executer, 1, InStr(executer, vbTab) - 1)
                            ' Commands are stored from index 1, so the arrays hold up to 1000 of
                            ' them; row 1001 raises the warning once, and later commands are
                            ' dropped but still plotted.
                            driveInd = driveInd + 1
                            If driveInd = 1001 Then MsgBox("You have more than 1000 comands in the drive cycle." & Chr(13) & "Need to limit it to 1000")
                            If driveInd < 1001 Then
                                drivecmd(driveInd) = executer
                                drivecmdT(driveInd) = dt
                            End If
                        Else
                            ' A row with no third field supplies only a speed; executer stays
                            ' empty, so its point gets no label.
                            dv = Val(s)
                        End If
                        ' DCVmax keeps the highest scheduled speed and is used to scale the Y
                        ' axis.
                        If dv > DCVmax Then DCVmax = dv
                        DrvCycle.Chart1.Series(1).Points.AddXY(dt, dv)
                        DrvCycle.Chart1.Series(1).Points.Last.Label = executer
                    Loop Until s Is Nothing
                    ' dt still holds the time of the last row read, which becomes the cycle length
                    ' shown in TextBox4.
                    tcmax = dt
                    If DCVmax > 100 Then
                        ' The axis is rounded up to the next ten above the peak; for example,
                        ' DCVmax 123 gives Int(12.3 + 1) = 13, so the maximum is 130.
                        DrvCycle.Chart1.ChartAreas(0).AxisY.Maximum = 10 * Int(DCVmax / 10 + 1)
                    End If
                    sr.Close()
                    sr.Dispose()
                End Using
                DrvCycle.TextBox4.Text = tcmax
            Else
                MsgBox(drvfile & " Does Not Exist. Generate and retry.")
            End If
        End If
        ' On every path driveInd ends at 1, which replaces the count of loaded commands.
        driveInd = 1
    End Sub
    ''' <summary>
    ''' Writes the text as it is, with no terminator; the writer is flushed but not disposed,
    ''' because disposing a StreamWriter also closes the network stream under it.
    ''' </summary>
    Sub SendMessage(ByVal Msg As String)
        Try
            Dim networkstream As New StreamWriter(client.GetStream)
            networkstream.Write(Msg)
            networkstream.Flush()
        Catch squawk As Exception
            MessageBox.Show(squawk.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Callback for the asynchronous read: it completes the read that is pending, handles the
    ''' block, and then starts the next read, so only one read is in flight at a time.
    ''' </summary>
    Private Sub DoRead(ByVal ar As IAsyncResult)
        Dim UserChoice, UserPick() As String
        Dim UserList() As String = New String(20) {}
        UserPick = New String(20) {}
        Dim BytesRead As Integer
        Try
            If client.Connected Then
                ' When the client is no longer connected, BytesRead stays 0, nothing is handled,
                ' and the check below starts no new read, which ends the chain.
                BytesRead = client.GetStream.EndRead(ar)
            End If
        Catch ex As ObjectDisposedException
            ' Under Mono the read cut short by going offline ends before Connected turns False.
            Exit Sub
        Catch ex As Exception

            MsgBox("Got Error: " & ex.ToString)
        End Try

        If BytesRead > 0 Then
            ' Each block is decoded and matched by itself; no text is carried over from one call
            ' to the next.
            RXtxt = System.Text.Encoding.UTF8.GetString(ReadBuf, 0, BytesRead)
            RxRaw = RXtxt
            ' The raw text is echoed to the comms window's read box, through Invoke when this code
            ' runs off that control's thread.
            If Fcom.Visible Then
                If Fcom.TBRead.InvokeRequired Then
                    Fcom.TBRead.Invoke(Sub() Fcom.TBRead.AppendText("" & Chr(13) & Chr(10) & RxRaw))
                Else
                    Fcom.TBRead.AppendText("" & Chr(13) & Chr(10) & RxRaw)
                End If
            End If
            Select Case True
                ' Select Case True takes the first case that matches, so a block containing both
                ' markers is handled as a chat message.
                Case InStr(RxRaw, "/MESSAGE|") <> 0
                    ' Two spaces are added, then everything up to the first "|" is cut, so
                    ' "/MESSAGE|hi" shows as "hi  ".
                    RxRaw += "  "
                    RxRaw = Mid(RxRaw, (InStr(RxRaw, "|")) + 1)
                    If FOL.TBMsg.InvokeRequired Then
                        FOL.TBMsg.Invoke(Sub() FOL.TBMsg.AppendText("" & Chr(13) & Chr(10) & RxRaw))
                    Else
                        FOL.TBMsg.AppendText("" & Chr(13) & Chr(10) & RxRaw)
                    End If
                    RxRaw = ""
                    RXtxt = ""
                Case InStr(RxRaw, "/SELECT|") <> 0
                    If FOL.InvokeRequired Then
                        FOL.Invoke(Sub() FOL.Hide())
                    Else
                        FOL.Hide()
                    End If
                    ' For example, "/SELECT|A|B" becomes "/SELECT,A,B" and splits into three
                    ' parts; the prompt lists "1: A" and "2: B", and the answer 2 sends
                    ' "/SELECT|B". Commas inside a name also split it.
                    RxRaw = RxRaw.Replace("|", ",")
                    UserPick = RxRaw.Split(",")
                    UserChoice = ""
                    For i = 1 To (UserPick.Length - 1)
                        UserChoice &= vbCr & Str(i).Trim & ": " & UserPick(i)
                    Next
                    ' The input box blocks this callback, so no new read starts until the user
                    ' answers. It runs on the UI thread once the form has one: Mono's X11 forms crash
                    ' when shown from this thread.
                    Dim ask = Function() InputBox("Select Which Dyno you'd like to use. 0 to Exit" & UserChoice & vbCr, "DYNO SELECTION", "1")
                    Dim UsersAnswer As String = If(Me.InvokeRequired, Me.Invoke(ask), ask())
                    If UsersAnswer <> "" Then
                        ' 0, negative, non-numeric or out-of-range answers send nothing; a fraction
                        ' counts as the choice it rounds to.
                        If (Math.Round(Val(UsersAnswer)) >= 1) And (Math.Round(Val(UsersAnswer)) < UserPick.Length) Then
                            SendMessage("/SELECT|" & UserPick(Math.Round(Val(UsersAnswer))))
                        End If
                    End If
                    ' The chat window is shown again whether or not a choice was sent.
                    If FOL.InvokeRequired Then
                        FOL.Invoke(Sub() FOL.Show())
                    Else
                        FOL.Show()
                    End If

                Case Else
                    ' The text before the first "Z" is skipped because the loop starts at 1; each
                    ' later piece gets its "Z" back before it is checked.
                    Dim NA As Integer = RXtxt.Split("Z").Length - 1
                    UserList = RXtxt.Split("Z")
                    For i2 As Integer = 1 To NA
                        RXtxt = "Z" & UserList(i2)
                        ' Only a record with exactly 11 spaces (12 fields) is displayed; any other
                        ' fragment is passed over, and the one read below takes the next block.
                        ' Invoke is synchronous, so Display reads RXtxt while it still holds this
                        ' record.
                        If RXtxt.Split(" ").Length - 1 = 11 Then
                            Me.Invoke(New MethodInvoker(AddressOf Display))
                        End If
                    Next i2
            End Select
        End If
        ' The next read starts only while the client is connected; ObjectDisposedException is
        ' ignored here because going offline closes the stream under a pending read.
        Try
            If client.Connected Then
                client.GetStream.BeginRead(ReadBuf, 0, Bytes2Read, AddressOf DoRead, Nothing)
            End If
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            MsgBox("Got Error: " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sends the chat text with the "/MESSAGE|" prefix, echoes it indented under "YOU:", and clears
    ''' the input box.
    ''' </summary>
    Sub SendMsg() Handles FOL.SendTxt
        SendMessage("/MESSAGE|" & FOL.TBSend.Text)
        FOL.TBMsg.AppendText("" & Chr(13) & Chr(10) & "                               YOU: " & FOL.TBSend.Text)
        FOL.TBSend.Text = ""
    End Sub
    ''' <summary>
    ''' Works as a toggle; when opening, it fills the comms window from the shared settings and the
    ''' live port state.
    ''' </summary>
    Private Sub ComBut_Click(sender As Object, e As EventArgs) Handles ComBut.Click
        If Fcom.Visible = True Then
            Fcom.Hide()
            Return
        End If
        Dim compts As String = ""
        ' Builds a list such as "COM1, COM3, " of the ports present right now.
        For Each sp As String In My.Computer.Ports.SerialPortNames
            compts = compts & sp & ", "
        Next
        Fcom.LCports.Text = compts
        ' combaud is read from index 1 and the combo box from index 0, so entry i maps to
        ' SelectedIndex i - 1; a rate not in entries 1–10 leaves the selection unchanged.
        For i = 1 To 10
            If combaud(i) = comBR Then
                Fcom.CBBR.SelectedIndex = i - 1
            End If
        Next i
        Fcom.TBPort.Text = compt
        Fcom.TBRead.Text = ""
        If COMport.IsOpen Then
            Fcom.LSTAT.Text = "OPEN"
        Else
            Fcom.LSTAT.Text = "CLOSED"
        End If
        Fcom.TBIPA.Text = IPAs
        Fcom.TBIPC.Text = OLCode
        Fcom.TBIPP.Text = IPorts
        Fcom.CBCals.Checked = IPcal
        If IPTrx = True Then
            Fcom.RBXmit.Checked = True
        Else
            Fcom.RBRec.Checked = True
        End If
        If online = True Then
            fcom.loL.Text = "ONLINE"
        Else
            fcom.loL.Text = "OFFLINE"
        End If
        Fcom.Show()
    End Sub
    Private Sub TogInternet() Handles Fcom.InterCon
        ' The disconnect notice is sent before the stream is closed, since SendInter writes
        ' through that stream.
        If online Then
            SendInter("/DISCONNECT|DM")
            online = False
            Fcom.LOL.Text = "OFFLINE"
            If client.Connected Then client.GetStream.Close()
            If client.Connected Then client.Close()
            If FOL.InvokeRequired Then
                FOL.Invoke(Sub() FOL.Hide())
            Else
                FOL.TBMsg.Text = ""
                FOL.Hide()
            End If
        Else
            ' The chat window is shown even if OpenInternet fails and online stays False.
            OpenInternet()
            FOL.Show()
        End If
    End Sub
    ''' <summary>
    ''' Same write-and-flush as SendMessage; this one is used for the disconnect notice.
    ''' </summary>
    Sub SendInter(ByVal Msg As String)
        Try
            Dim networkstream As New StreamWriter(client.GetStream)
            networkstream.Write(Msg)
            networkstream.Flush()
        Catch squawk As Exception
            MessageBox.Show(squawk.ToString)
        End Try
    End Sub
    Private Sub OpenInternet()
        Try
            ' The read chain starts before the "/CONNECT|DM" login with OLCode is sent, and online
            ' is set only if every step succeeds.
            client = New TcpClient(IPAs, IPorts)
            client.GetStream.BeginRead(ReadBuf, 0, Bytes2Read, AddressOf DoRead, Nothing)
            Dim networkstream As New StreamWriter(client.GetStream)
            networkstream.Write("/CONNECT|DM" & OLCode)
            networkstream.Flush()
            online = True
            Fcom.LOL.Text = "ONLINE"
        Catch squawk As Exception
            MessageBox.Show("Error opening Internet:" & Chr(13) & squawk.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Works as a toggle: it closes an open port; otherwise it opens the port whose number is in
    ''' the text box, at the selected baud rate.
    ''' </summary>
    Private Sub ComOn() Handles Fcom.Com10
        Dim COM As String
        If COMport.IsOpen Then
            COMport.Close()
        Else
            Dim compts As String = ""
            For Each sp As String In My.Computer.Ports.SerialPortNames
                compts = compts & sp & ", "
            Next
            compt = Fcom.TBPort.Text
            ' The port number becomes a name, so 3 gives "COM3".
            COM = "COM" & LTrim(Str(compt))
            Console.WriteLine("Com Port Requested: " & COM)
            If COMport.IsOpen Then COMport.Close()
            COMport.PortName = COM
            comBR = combaud(Fcom.CBBR.SelectedIndex + 1)
            COMport.BaudRate = comBR
            COMport.ReadBufferSize = 64
            Try
                COMport.Open()
            Catch ex As Exception
                ' When the first open fails, the port list is refreshed and the user is asked for
                ' another number; the retry always uses 9600 baud and does not update comBR.
                compts = ""
                For Each sp As String In My.Computer.Ports.SerialPortNames
                    compts = compts & sp & ", "
                Next

                compt = Val(InputBox(COM & " is unacessable." & Chr(13) & "Available Ports: " & compts, "Enter Dyno Controller Com Port #", 1, 5, 5))
                COM = "COM" & LTrim(Str(compt))
                COMport.PortName = COM
                COMport.BaudRate = 9600
                COMport.ReadBufferSize = 64
                ' A port number of 0 (also Cancel or text) leaves the port closed, as does a
                ' port that does not open either.
                Try
                    If compt Then COMport.Open()
                Catch
                    MsgBox(COM & " could not be opened.")
                End Try
            End Try
            ' Clears stale input so the first read sees only new data.
            If COMport.IsOpen Then COMport.DiscardInBuffer()
        End If
        If COMport.IsOpen Then
            Fcom.LSTAT.Text = "OPEN"
        Else
            Fcom.LSTAT.Text = "CLOSED"
        End If
    End Sub
    ''' <summary>
    ''' Copies the window's fields into the shared settings; Val turns a port or IP port that is not
    ''' a number into 0.
    ''' </summary>
    Private Sub SetCom() Handles Fcom.ComSet
        comBR = combaud(Fcom.CBBR.SelectedIndex + 1)
        compt = Val(Fcom.TBPort.Text)
        IPAs = Fcom.TBIPA.Text
        OLCode = Fcom.TBIPC.Text
        IPorts = Val(Fcom.TBIPP.Text)
        IPcal = Fcom.CBCals.Checked
        IPTrx = Fcom.RBXmit.Checked
        Fcom.Hide()
    End Sub
    Private Sub SendCom() Handles Fcom.ComSend
        COMout(Fcom.TBSend.Text)
    End Sub
    ''' <summary>
    ''' Takes a screenshot the size of Panel2 and saves it as a JPEG.
    ''' </summary>
    Private Sub PrintBut_Click(sender As Object, e As EventArgs) Handles PrintBut.Click
        Dim screenBMP As Bitmap = New Bitmap(Panel2.Width, Panel2.Height)
        Dim g As Graphics = Nothing
        Dim screenCoords As Point = Bounds.Location
        g = Graphics.FromImage(screenBMP)
        ' Copies from 12 px right of and 24 px below the form's outer top-left corner; screen
        ' pixels are taken, so any window covering that area appears in the image.
        g.CopyFromScreen(screenCoords.X + 12, screenCoords.Y + 24, 0, 0, screenBMP.Size)
        Dim PrntDiag As New System.Windows.Forms.SaveFileDialog
        With PrntDiag
            .FileName = jfile
            .DefaultExt = "JPG"
            .Filter = "JPG|*.JPG"
            .Title = "Enter Screen Shot File Name"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' jfile keeps the chosen name so that the next save offers it as the default.
                jfile = .FileName
                screenBMP.Save(jfile, Imaging.ImageFormat.Jpeg)
            End If
        End With
        PrntDiag.Dispose() : g.Dispose() : screenBMP.Dispose()
    End Sub
    ''' <summary>
    ''' The Ex event from fpull is handled by clicking ButPull, which reuses that button's handler.
    ''' </summary>
    Private Sub FpullExit() Handles fpull.Ex
        ButPull.PerformClick()
    End Sub
End Class
