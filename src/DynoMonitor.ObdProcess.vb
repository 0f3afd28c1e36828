' Polls the OBD serial port, decodes mode 01 replies into scaled readings, and sends the next
' request. Incoming text is trimmed, CAN frame labels are removed, and the rest is split into hex
' tokens. Each checked entry is matched against the reply in list order, and its one or two data
' bytes are scaled by PID into its text box. Requests are built from the same checked entries and
' throttled by OBDTime.
Imports System.Math

Partial Public Class DynoMonitor
    Inherits Form


    Private Sub obdprocess()

        If OBDport.BytesToRead > 0 Then
            FOBD.L1.Text = "DATA RECIEVED"
            OBDRecs = OBDport.ReadExisting()
            OBDRecs = OBDRecs.Replace(vbCr, "").Replace(vbLf, "")

            ' Strip out the CAN numbers
            If InStr(OBDRecs, ":") Then
                ' The two spaces of padding keep Substring in range when the colon is the last
                ' character.
                OBDRecs = OBDRecs & "  "
                ' InStr gives the colon's 1-based position, which is the 0-based index just after
                ' it, so the +1 also skips the space after the colon.
                OBDRecs = OBDRecs.Substring(InStr(OBDRecs, ":") + 1)
                OBDRecs = OBDRecs.Replace("1: ", "").Replace("2: ", "").Replace("3: ", "")
            End If
            FOBD.TBIn.Text = OBDRecs

            ' Put into Hex format
            ReDim OBDHex(20)
            For i = 1 To 20
                OBDHex(i) = ""
            Next

            OBDHex = OBDRecs.Split(" "c)

            Try
                Dim s As Integer, o As Integer, os As Integer
                ann = ""
                ' "41" marks a reply to a mode 01 request.
                If OBDHex(0) = "41" Then
                    ' o always stays at s+1, so the data bytes directly follow their PID token.
                    s = 1 : o = 2  ' Start at OBDHex(1), output to OBDat(0); Return 2 digit hex
                    For i = 1 To 11
                        If OBDCB(i).Checked Then
                            ' An entry whose PID doesn't match leaves s unchanged, so checked
                            ' entries must appear in the same order as the reply.
                            If OBDHex(s) = OBDStr(i) Then    'obd 010C often starts at wrong byte
                                os = s ' remeber where the string started
                                If OBDBytes(i) = 1 Then
                                    OBDat(s) = CInt("&H" & OBDHex(o))
                                    o += 2 ' move one hex digit
                                    s += 2
                                Else
                                    ' For "41 0C 1A F8", the value is 0x1A*256+0xF8 = 6904, which
                                    ' case "0C" shows as 1726.
                                    OBDat(s) = CInt("&H" & OBDHex(o)) * 256 + CInt("&H" & OBDHex(o + 1))
                                    o += 3 ' move two hex digit
                                    s += 3  ' 1 extra for response
                                End If
                                Select Case OBDHex(os)
                                    Case "04" : OBDTB(i).Text = OBDat(os) / 255
                                    Case "05" : OBDTB(i).Text = OBDat(os) - 40
                                    Case "0A" : OBDTB(i).Text = OBDat(os) * 3
                                    Case "0B" : OBDTB(i).Text = OBDat(os)
                                    Case "0C" : OBDTB(i).Text = OBDat(os) / 4
                                    Case "0D" : OBDTB(i).Text = OBDat(os)
                                    Case "0E" : OBDTB(i).Text = OBDat(os) / 2 - 64
                                    Case "10" : OBDTB(i).Text = OBDat(os) / 100
                                    Case "11" : OBDTB(i).Text = OBDat(os) / 255
                                    Case "14" : OBDTB(i).Text = Int(OBDat(os) / 256) / 200
                                    Case "15" : OBDTB(i).Text = Int(OBDat(os) / 256) / 200
                                    Case Else : Console.WriteLine("Blown Comand: " + OBDHex(os))
                                End Select
                                ann += OBDTB(i).Text + ", "
                            End If
                        End If
                    Next
                End If
            Catch ex As Exception
            End Try
        End If

        'build the next up
        OBDSends = "01"
        For i = 1 To 11
            If OBDCB(i).Checked Then OBDSends += OBDStr(i)
        Next

        ' Abs makes the interval check work even if time is below OBDLast. A bare "01" with no
        ' PIDs is never sent.
        If Abs(OBDLast - time) > OBDTime And Len(OBDSends) > 2 Then
            OBDport.Write(OBDSends + vbCr)
            FOBD.TBOut.Text = OBDSends
            OBDLast = time
        End If

    End Sub

End Class
