Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Partial Class DynoMonitor
    Inherits System.Windows.Forms.Form

    Private Const Bytes2Read As Integer = 255

    'Controller Calibrations
    Private Sub Setcals() Handles FcCals.SetCCbut
        'Controller Calibrations =============================================================================
        Dim FcParam As Byte() = New Byte(100) {}
        CCz = 0
        'Write Control Calibration ------------------------------------------------------------
        If Val(FcCals.TextBox1.Text) > 255 Then FcCals.TextBox1.Text = "255"
        If Val(FcCals.TextBox2.Text) > 255 Then FcCals.TextBox2.Text = "255"
        ContCal(1) = Val(FcCals.TextBox1.Text) 'Sample Period
        ContCal(2) = Val(FcCals.TextBox2.Text) 'Sample rate
        ' A Byte cannot be negative, so this only catches 0.
        If ContCal(1) < 1 Then
            ContCal(1) = 1
            FcCals.TextBox1.Text = "1"
        End If
        If ContCal(2) < 1 Then
            ContCal(2) = 1
            FcCals.TextBox2.Text = "1"
        End If
        If ContCal(1) > 255 Then
            ContCal(1) = 255
            FcCals.TextBox1.Text = "255"
        End If
        If ContCal(2) > 255 Then
            ContCal(2) = 255
            FcCals.TextBox2.Text = "255"
        End If

        ContCal(4) = Int(Val(FcCals.TextBox23.Text) / 256)
        ' Two-byte fields store the low byte first. For example, 1000 gives ContCal(4) = 3 and
        ' ContCal(3) = 1000 - 768 = 232. Each value must be 0-65535, or assigning it to a Byte
        ' throws.
        ContCal(3) = (Val(FcCals.TextBox23.Text) - 256 * ContCal(4)) 'Main Loop Period (Must be in Milliseconds (to avoid overflow)
        ' Keeps the upper five bits of the existing flags byte and puts the low three bits of the
        ' typed value in the low three bits.
        ContCal(7) = Int(ContCal(7) / 8) * 8 + (Val(FcCals.TextBox17.Text) And 7) 'Flags
        Dim tmp As Integer
        Dim tmp1 As Integer
        tmp1 = Val(FcCals.TextBox19.Text)
        ' Splits a 32-bit value across bytes 30-33, with the most significant byte in 33. For
        ' example, 70000 gives 33 = 0, 32 = 1, 31 = 17 and 30 = 112.
        tmp = Int(tmp1 / (256 * 256 * 256))           'Auto Save Interval
        ContCal(33) = tmp
        tmp1 = tmp1 - (256 * 256 * 256) * tmp

        tmp = Int(tmp1 / (256 * 256))
        ContCal(32) = tmp
        tmp1 = tmp1 - (256 * 256) * tmp

        tmp = Int(tmp1 / 256)
        ContCal(31) = tmp
        tmp1 = tmp1 - 256 * tmp

        ContCal(30) = tmp1  'Auto Save Interval
        ContCal(34) = Val(FcCals.TextBox24.Text) 'Prop Gain

        'Controller Calibration, should reflect above once data tested and performance shows values
        ContCal(27) = Int(Val(FcCals.TextBox3.Text) / 256) 'PWM Limit Low 
        ContCal(26) = Val(FcCals.TextBox3.Text) - 256 * ContCal(27)

        ContCal(29) = Int(Val(FcCals.TextBox4.Text) / 256) 'PWM Limit High
        ContCal(28) = Val(FcCals.TextBox4.Text) - 256 * ContCal(29)

        ContCal(8) = Val(FcCals.TextBox6.Text)                                           'A2D Multiplier
        ContCal(11) = Val(FcCals.TextBox8.Text)                                         'Temp Multiplier
        ContCal(14) = Val(FcCals.TextBox10.Text)                                         'Amp Multiplier

        ContCal(10) = Int(Val(FcCals.TextBox5.Text) / 256)                               'Throttle Offset
        ContCal(9) = Val(FcCals.TextBox5.Text) - 256 * ContCal(10)

        ContCal(13) = Int(Val(FcCals.TextBox7.Text) / 256)                               'Throttle Offset
        ContCal(12) = Val(FcCals.TextBox7.Text) - 256 * ContCal(13)

        ContCal(16) = Int(Val(FcCals.TextBox9.Text) / 256)                               'Amperage Offset
        ContCal(15) = Val(FcCals.TextBox9.Text) - 256 * ContCal(16)

        ContCal(17) = Val(FcCals.TextBox16.Text)                                         'Temp Offset

        ContCal(20) = Val(FcCals.TextBox14.Text)    'Throttle Options
        ContCal(23) = Val(FcCals.TextBox12.Text)    'Temp options

        ContCal(19) = Int(Val(FcCals.TextBox15.Text) / 256)  'Throttle Max
        ContCal(18) = Val(FcCals.TextBox15.Text) - 256 * ContCal(19)

        ContCal(22) = Int(Val(FcCals.TextBox13.Text) / 256)  'Throttle Min
        ContCal(21) = Val(FcCals.TextBox13.Text) - 256 * ContCal(22)

        ContCal(25) = Int(Val(FcCals.TextBox11.Text) / 256)   'Temp Max
        ContCal(24) = Val(FcCals.TextBox11.Text) - 256 * ContCal(25)

        ContCal(36) = Int(Val(FcCals.TextBox22.Text) / 256)   'Power Start
        ContCal(35) = Val(FcCals.TextBox22.Text) - 256 * ContCal(36)

        ContCal(38) = Int(Val(FcCals.TextBox20.Text) / 256)   'Battery Temp Coef
        ContCal(37) = Val(FcCals.TextBox20.Text) - 256 * ContCal(38)

        ContCal(40) = Int(Val(FcCals.TextBox18.Text) / 256)   'Empty Battery Millivolts.  (Initial capacity amount for lithium's without fuel gauge)
        ContCal(39) = Val(FcCals.TextBox18.Text) - 256 * ContCal(40)

        If Val(FcCals.TBU1.Text) > 4.096 Then FcCals.TBU1.Text = "4.096"
        If Val(FcCals.TBL1.Text) > 4.096 Then FcCals.TBL1.Text = "4.096"
        If Val(FcCals.TBU2.Text) > 4.096 Then FcCals.TBU2.Text = "4.096"
        If Val(FcCals.TBL2.Text) > 4.096 Then FcCals.TBL2.Text = "4.096"

        ' Scales 0-4.096 volts onto 0-255. For example, 2.048 gives Int(127.5) = 127. The clamp
        ' above keeps the result within a Byte.
        ContCal(48) = Int(Val(FcCals.TBU1.Text) * 255 / 4.096)                         'ThrottleBottomUpper (coming in from Pot 0-4.095 Volts)
        ContCal(49) = Int(Val(FcCals.TBL1.Text) * 255 / 4.096)                         'ThrottleBottomLower
        ContCal(50) = Int(Val(FcCals.TBU2.Text) * 255 / 4.096)                         'ThrottleTopUpper
        ContCal(51) = Int(Val(FcCals.TBL2.Text) * 255 / 4.096)                         'ThrottleTopLower

        'Checksum...
        Dim chksum As Integer
        chksum = 0
        For i = 1 To 51      'cks sum each byte for control calibrations
            ' Byte 43 holds the checksum itself, so it is left out of the sum.
            If i <> 43 Then chksum = chksum + ContCal(i)
        Next
        Console.WriteLine("Controller WRITE Checksum: " & Str(chksum And 127))
        ' The top bit of byte 43 is kept as a flag. When it is set, the low seven bits take the
        ' sum. For example, a sum of 1000 gives 128 + 104 = 232. Otherwise the byte is cleared.
        If ContCal(43) > 127 Then
            ContCal(43) = 128 + (chksum And 127)
        Else
            ContCal(43) = 0
        End If

        For i = 1 To 51        'Kind of hope that reprogramming controller calibration doesn't take too long, so that getting back into the main loop quickly can be uneventful.
            'Controller Calibration Was Saved------------------------------------
            FcParam(i) = ContCal(i)
            If ContCal(i) = 0 Then
                CCz = CCz + 1
            End If
            ' testb must cover indexes 1-51. Differences are only logged and never block the
            ' write.
            If testb(i) <> ContCal(i) Then
                Console.WriteLine("Different from read at " & Str(i) & " Byte: " & Str(ContCal(i)) & "  Ori: " & Str(testb(i)))
            End If

        Next

        ' If more than 30 of the 51 bytes are zero, the data is treated as invalid and is not
        ' sent. "V" is still sent afterwards in both cases.
        If CCz > 30 Then
            MsgBox("Controller Calibrations look INVALID (" & Str(CCz) & ") are Zero's")
        Else

            'Send signal to avr to start flashing with new values.
            COMport.WriteLine("v")  'I am guessing that flashing takes about 50 milli seconds from having so referred to avr 
            System.Threading.Thread.Sleep(50)
            FcParam(0) = AscW("L")
            ' Sends 52 bytes: the "L" header plus calibration bytes 1-51.
            COMport.Write(FcParam, 0, 52)

            System.Threading.Thread.Sleep(100)
            Beep()
        End If
        COMport.WriteLine("V") 'See if that slows things down noticeably.?
        '=======================================================================================
        Exit Sub
    End Sub
End Class
