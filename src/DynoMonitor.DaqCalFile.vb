' Reads and writes the data-acquisition calibration as a CSV file with one setting per line, and
' falls back to built-in channel defaults when a file is missing or cannot be read. DaqLoadCal and
' DAQSaveCal use the same fixed line order: a header, then "name,value" lines, then a channel
' count followed by that many channel lines, then more "name,value" lines. Any new setting must
' therefore go into both routines at the same position. Both routines work on form-level fields.
' The daqcalfile path chosen during a load is the file that a later save overwrites. daqDefaults
' fills in the 17 standard channels and serves as the fallback for both load failure paths.
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports System.Management
Imports Microsoft.Win32
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class DynoMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the user pick a file, then reads it strictly by position. Text before each comma is
    ''' ignored and only the text after it is kept, so renamed labels still load, but a missing or
    ''' extra line shifts every later value. Cancelling the dialog leaves all fields unchanged.
    ''' </summary>
    Private Sub DaqLoadCal()
        Dim FO As New OpenFileDialog
        
        With FO
            ' Preselects the last used calibration path in the dialog.
            .FileName = daqcalfile
            .DefaultExt = "CSV"
            .Filter = "CSV|*.csv"
            .Title = "Load Calibration File"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                daqcalfile = .FileName
                ' A successful load clears this and never refills it; only daqDefaults sets it
                ' again.
                daqhead = ""
                If File.Exists(daqcalfile) Then
                    Try
                        Using reader As StreamReader = _
                               New StreamReader(daqcalfile)
                            ' Kept verbatim so DAQSaveCal writes the same first line back.
                            dhead = reader.ReadLine()

                            s = reader.ReadLine
                            ' Example: for "Version,2.1" InStr returns 8, so Mid starts at 9 and
                            ' returns "2.1". A line with no comma makes InStr return 0 and all
                            ' but its last character is taken.
                            dver = Mid(s, InStr(s, ",") + 1, Len(s) - 1)

                            s = reader.ReadLine
                            ' Val reads leading digits, skips blanks and stops at the first
                            ' character it cannot parse. For example, "DAQ Com Port, 3" gives 3,
                            ' and a non-numeric value gives 0 rather than an error.
                            dcompt = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dbaud = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dgrafX = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dgrafxtime = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            ddeltat = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dsaveint = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            danach = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))
                            ' Reads one line per channel, indexed from 1. A count beyond the
                            ' arrays' bounds throws an exception that ends in the Catch below. A
                            ' count of 0 skips straight to the RPM1 settings.
                            For i = 1 To danach
                                s = reader.ReadLine
                                ' The label is everything before the first comma. If the line has
                                ' no comma, Mid gets a length of -1 and throws, which also leads
                                ' to the defaults.
                                danalabel(i) = Mid(s, 1, InStr(s, ",") - 1)
                                danafact(i) = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))
                                ' Each of these steps drops the leading field, so the next Mid
                                ' reads the field after the first remaining comma. Example: "LC
                                ' N,10,2.5,0.5,10,0,True" gives factor 10, offset 2.5, min 0.5,
                                ' max 10, filter 0 and finally the text "True".
                                s = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
                                danaofs(i) = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))
                                s = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
                                danamin(i) = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))
                                s = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
                                danamax(i) = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))
                                s = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
                                danafilt(i) = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))
                                s = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
                                ' The last field is stored as the remaining text; unlike the other
                                ' channel fields, it is not passed through Val.
                                danaon(i) = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
                            Next
                            s = reader.ReadLine
                            dppr1 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dfrictoff1 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dfrictfact1 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            ddiam1 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dinert1 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dppr2 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dfrictoff2 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dfrictfact2 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            ddiam2 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dinert2 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            ' Text settings take the whole remainder of the line, including any
                            ' further commas.
                            SaveFile = Mid(s, InStr(s, ",") + 1, Len(s) - 1)

                            s = reader.ReadLine
                            dtemp2 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dtemp1 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dtemp4 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dtemp3 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dskip1 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dskip2 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dtemp5 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dtemp6 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dtemp7 = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))

                            s = reader.ReadLine
                            dfile3d = Mid(s, InStr(s, ",") + 1, Len(s) - 1)

                            s = reader.ReadLine
                            ' Trim(",") removes commas only at either end. For example, "Title,Run
                            ' A," loads as "Run A", while commas inside the value stay.
                            dcbdyno = Mid(s, InStr(s, ",") + 1, Len(s) - 1).Trim(",")

                            s = reader.ReadLine
                            dtbtitle = Mid(s, InStr(s, ",") + 1, Len(s) - 1).Trim(",")

                            s = reader.ReadLine
                            daqalarm = Mid(s, InStr(s, ",") + 1, Len(s) - 1).Trim(",")

                            reader.Close()
                            reader.Dispose()
                        End Using
                    Catch ex As Exception
                        ' Any failure while reading, such as a short file or a bad channel line,
                        ' lands here. Fields assigned before the failure keep their loaded values
                        ' unless daqDefaults overwrites them. daqDefaults does not touch the baud
                        ' rate, delta T, save interval, the RPM2 settings or the graph and file
                        ' settings.
                        MsgBox(daqcalfile & " Corrupted or wrong version. Using Defaults.")
                        daqDefaults()
                    End Try
                Else
                    MsgBox(daqcalfile & " Does Not Exist. Using Defaults.")
                    daqDefaults()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes every field in the order DaqLoadCal reads them and overwrites daqcalfile without a
    ''' dialog. Str puts a leading space before non-negative numbers, giving lines like "DAQ Baud
    ''' Rate, 9600"; Val ignores that space on reload.
    ''' </summary>
    Private Sub DAQSaveCal()
        Using writer As New StreamWriter(daqcalfile)
            writer.WriteLine(dhead)
            writer.WriteLine("Version," & dver)
            writer.WriteLine("DAQ Com Port," & Str(daqcompt))
            writer.WriteLine("DAQ Baud Rate," & Str(dbaud))
            writer.WriteLine("Graph Max X," & Str(dgrafX))
            writer.WriteLine("Graph Scrole Time," & Str(dgrafxtime))
            writer.WriteLine("Delta T," & Str(ddeltat))
            writer.WriteLine("Save Interval," & Str(dsaveint))
            writer.WriteLine("Channels," & Str(danach))
            For i = 1 To danach
                ' Fields go in the order the load loop expects: label, factor, offset, min, max,
                ' filter, on-state. A comma inside a label would shift every later field on that
                ' line when the file is reloaded.
                writer.WriteLine(danalabel(i) & "," & Str(danafact(i)) & "," & Str(danaofs(i)) & "," & Str(danamin(i)) & "," & Str(danamax(i)) & "," & Str(danafilt(i)) & "," & Str(danaon(i)))
            Next
            writer.WriteLine("Pulses per Rev RPM1," & Str(dppr1))
            writer.WriteLine("Frict Offset RPM1," & Str(dfrictoff1))
            writer.WriteLine("Frict Factor RPM1," & Str(dfrictfact1))
            writer.WriteLine("Roller Diam RPM1," & Str(ddiam1))
            writer.WriteLine("Inertia RPM1," & Str(dinert1))
            writer.WriteLine("Pulses per Rev RPM2," & Str(dppr2))
            writer.WriteLine("Frict Offset RPM2," & Str(dfrictoff2))
            writer.WriteLine("Frict Factor RPM2," & Str(dfrictfact2))
            writer.WriteLine("Roller Diam RPM2," & Str(ddiam2))
            writer.WriteLine("Inertia RPM2," & Str(dinert2))
            writer.WriteLine("Dataloging File," & SaveFile)
            writer.WriteLine("X Graf1," & Str(dtemp2))
            writer.WriteLine("Y Graf1," & Str(dtemp1))
            writer.WriteLine("X Graf2," & Str(dtemp4))
            writer.WriteLine("Y Graf2," & Str(dtemp3))
            writer.WriteLine("Skip1," & Str(dskip1))
            writer.WriteLine("Skip2," & Str(dskip2))
            writer.WriteLine("3D X," & Str(dtemp5))
            writer.WriteLine("3D Y," & Str(dtemp6))
            writer.WriteLine("3D Z," & Str(dtemp7))
            writer.WriteLine("3D Filename," & dfile3d)
            writer.WriteLine("Dyno," & Str(dcbdyno))
            writer.WriteLine("Title," & dtbtitle)
            writer.WriteLine("DAQ Alarm," & Str(daqalarm))

            ' The loader stops after the alarm line, so these trailing lines are never read back.
            writer.WriteLine("Spare,0")
            writer.WriteLine("Spare,0")
            writer.Close()
            writer.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' Resets the 17 standard channels, the header text, the RPM1 friction and inertia values, and
    ''' the graph and alarm settings to fixed values. Setting danach to 17 makes DAQSaveCal write
    ''' all 17 channel lines afterwards.
    ''' </summary>
    Private Sub daqDefaults()
        dppr1 = 4
        dtorqoff1 = 0
        dtorqfact1 = 1
        dfrictoff1 = 0
        dfrictfact1 = 0
        dinert1 = 0
        dgrafX = 1000
        dgrafxtime = 30
        daqalarm = False

        ' Channels are filled at indexes 1 to 17, matching the 1-based loops in the load and save
        ' routines, so each channel array must reach at least index 17.
        danalabel(1) = "RPM1"
        danafact(1) = 1
        danaofs(1) = 0
        danamin(1) = 0
        danamax(1) = 10000
        danafilt(1) = 0
        danaon(1) = True

        danalabel(2) = "RPM2"
        danafact(2) = 1
        danaofs(2) = 0
        danamin(2) = 0
        danamax(2) = 10000
        danafilt(2) = 0
        danaon(2) = True

        danalabel(3) = "TC1 C"
        danafact(3) = 1
        danaofs(3) = 0
        danamin(3) = 0
        danamax(3) = 100
        danafilt(3) = 0
        danaon(3) = True

        danalabel(4) = "TC2 C"
        danafact(4) = 1
        danaofs(4) = 0
        danamin(4) = 0
        danamax(4) = 100
        danafilt(4) = 0
        danaon(4) = True

        danalabel(5) = "TH1 C"
        danafact(5) = 1
        danaofs(5) = 0
        danamin(5) = 0
        danamax(5) = 100
        danafilt(5) = 0
        danaon(5) = True

        danalabel(6) = "TH2 C"
        danafact(6) = 1
        danaofs(6) = 0
        danamin(6) = 0
        danamax(6) = 100
        danafilt(6) = 0
        danaon(6) = True

        danalabel(7) = "D1 V"
        danafact(7) = 4.9
        danaofs(7) = 0
        danamin(7) = 0
        danamax(7) = 20
        danafilt(7) = 0
        danaon(7) = True

        danalabel(8) = "D2 V"
        danafact(8) = 4.9
        danaofs(8) = 0
        danamin(8) = 0
        danamax(8) = 20
        danafilt(8) = 0
        danaon(8) = True

        ' This is the one default channel with a non-zero offset and a non-zero minimum.
        danalabel(9) = "LC N"
        danafact(9) = 10
        danaofs(9) = 2.5
        danamin(9) = 0.5
        danamax(9) = 10
        danafilt(9) = 0
        danaon(9) = True

        danalabel(10) = "Mx V"
        danafact(10) = 1
        danaofs(10) = 0
        danamin(10) = 0
        danamax(10) = 5
        danafilt(10) = 0
        danaon(10) = True

        danalabel(11) = "Mn V"
        danafact(11) = 1
        danaofs(11) = 0
        danamin(11) = 0
        danamax(11) = 5
        danafilt(11) = 0
        danaon(11) = True

        danalabel(12) = "A1 V"
        danafact(12) = 1
        danaofs(12) = 0
        danamin(12) = 0
        danamax(12) = 5
        danafilt(12) = 0
        danaon(12) = True

        danalabel(13) = "A2 V"
        danafact(13) = 1
        danaofs(13) = 0
        danamin(13) = 0
        danamax(13) = 5
        danafilt(13) = 0
        danaon(13) = True

        danalabel(14) = "A3 V"
        danafact(14) = 1
        danaofs(14) = 0
        danamin(14) = 0
        danamax(14) = 5
        danafilt(14) = 0
        danaon(14) = True

        danalabel(15) = "%RH"
        danafact(15) = 1
        danaofs(15) = 0
        danamin(15) = 0
        danamax(15) = 100
        danafilt(15) = 0
        danaon(15) = True
        danalabel(16) = "P (mB)"
        danafact(16) = 1
        danaofs(16) = 0
        danamin(16) = 900
        danamax(16) = 1050
        danafilt(16) = 0
        danaon(16) = True
        danalabel(17) = "T (C)"
        danafact(17) = 1
        danaofs(17) = 0
        danamin(17) = 0
        danamax(17) = 100
        danafilt(17) = 0
        danaon(17) = True

        daqhead = "RPM1, RPM2, TC1 (C), TC2 (C), TH1 (C), TH2 (C), VD1, VD2, Load Cell, MaxV, MinV, A1, A2, A3, %RH, P (bar), T(c)"
        danach = 17

    End Sub

    ''' <summary>
    ''' Clicking Bodo sets km back to 0.
    ''' </summary>
    Private Sub Bodo_Click(sender As Object, e As EventArgs) Handles Bodo.Click

        km = 0
    End Sub


    ''' <summary>
    ''' Runs when DrvCycle raises closedW. PerformClick runs ButDrvOn's Click handler synchronously,
    ''' so that handler runs before driveInd becomes 1.
    ''' </summary>
    Private Sub DrvCycleClose() Handles DrvCycle.closedW
        ButDrvOn.PerformClick()
        driveInd = 1
    End Sub
End Class
