Imports System.Threading
Imports System.IO.Ports
Imports System.Math
Partial Public Class DynoMonitor
    Inherits System.Windows.Forms.Form

    Private Delegate Sub WriteText(ByVal [text] As String)                 'for rx char data from Dyno
    Private RxRaw As String

    Dim gr As Double
 Dim compt As Integer
 Dim cpstr As String
 Dim comstr As String
 Public Shared sendcmd As String
 Dim serports As String
 Dim fl As Single

 Dim powmax As Double
 Dim OBD As Boolean
 Dim obdBR As Integer
 Dim obdcom As Integer

    Private WithEvents FOBD As New OBD
    Private WithEvents Fcom As New Fcom
    Private WithEvents FOL As New FOL

    ''' <summary>
    ''' Toggles the OBD scanner window: a second click hides it and closes the port, otherwise the
    ''' port is opened with the scanner settings.
    ''' </summary>
    Private Sub ButOBD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOBD.Click
        Dim sp As String
        If OBD Then
            OBD = False        'hide any open OBD window, close any open com port
            FOBD.Hide()
            If OBDport.IsOpen Then OBDport.Close()
        Else
            FOBD.TBIn.Text = ""
            FOBD.TBOut.Text = ""
            If OBDport.IsOpen Then OBDport.Close()
            FOBD.L1.Text = "CLOSED"
            ' Str puts a leading space before positive numbers, so LTrim is needed to get a name
            ' like "COM3".
            comstr = "COM" + LTrim(Str(obdcom))
            OBDport.PortName = comstr
            ' A baud rate of zero means none has been set yet.
            If obdBR = 0 Then obdBR = 38400                 'default BR
            OBDport.BaudRate = obdBR
            OBDport.ReadBufferSize = 512
            OBDport.Handshake = Handshake.None
            OBDport.RtsEnable = True
            OBDport.DtrEnable = True
            OBDport.ReadTimeout = 500
            OBDport.DtrEnable = True
            OBDport.RtsEnable = True
            Try
                OBDport.Open()                     'try to open serial port
                FOBD.L1.Text = "OPEN"
            Catch ex As Exception
                serports = ""
                ' Failed to open, so list the ports that exist to help pick a new one.
                For Each sp In My.Computer.Ports.SerialPortNames   'make list of existing com ports
                    serports = serports + sp + ", "
                Next sp

                cpstr = InputBox(comstr + " Does Not Exist." + Chr(13) + "Available Ports: (0 = offline), " + serports, "Enter USB Com Port #", 1, 5, 5)
                ' An empty answer (Cancel) ends the whole program.
                If cpstr <> "" Then
                    obdcom = Val(cpstr)                      'grab the input com port # from the input box
                    comstr = "COM" + LTrim(Str(obdcom))
                    OBDport.PortName = comstr

                    cpstr = InputBox("Baud Rate: " + Str(obdBR) + Chr(13) + "Typically 9600 or 38400" + Chr(13) + "Enter OBD Scanner Com Baud Rate ", "", Str(obdBR))
                    If cpstr <> "" Then obdBR = Val(cpstr)
                    OBDport.BaudRate = obdBR
                    If (obdcom = 0) = False And OBDport.IsOpen = False Then
                        Try
                            OBDport.Open()
                            FOBD.L1.Text = "OPEN"
                        Catch
                            MsgBox(comstr + " could not be opened.")
                        End Try
                    End If
                Else
                    End
                End If
            End Try

            ' Close and reopen with short pauses so the port restarts on the settings chosen
            ' above; a port that did not open (0 = offline) stays closed.
            Thread.Sleep(20)
            If OBDport.IsOpen Then OBDport.Close()
            Thread.Sleep(20)
            If FOBD.L1.Text = "OPEN" Then OBDport.Open()
            If OBDport.IsOpen Then OBDport.Write(Chr(13) + "ATSP0" + Chr(13) + "ATE0" + Chr(13))        'for ELM OBD, auto protocol, no echo

            ' Set only after the port has been reopened, so the next click takes the hide path.
            OBD = True
            FOBD.Show()
        End If
    End Sub

    ''' <summary>
    ''' Steps the setpoint down for the checked mode and clamps it at 0.
    ''' </summary>
    Private Sub BUTDnSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTDnSP.Click
        Dim temp1 As Single

        If CB1.Checked = True Then
            temp1 = Val(Me.RemCmd.Text) - 1
            If temp1 < 0 Then temp1 = 0
            Me.RemCmd.Text = temp1.ToString("F0")
            sendcmd = "R" + Me.RemCmd.Text
        End If

        If CB2.Checked = True Then
            temp1 = Val(Me.RemCmd.Text) - 0.1
            If temp1 < 0 Then temp1 = 0
            Me.RemCmd.Text = temp1.ToString("F1")
            ' Keeps one decimal, e.g. 2.5 sends "T2.5".
            sendcmd = "T" + (Int(10 * Val(Me.RemCmd.Text)) / 10).ToString("F1").Trim

        End If

        If CB3.Checked = True Then
            temp1 = Val(Me.RemCmd.Text) - 100
            If temp1 < 0 Then temp1 = 0
            Me.RemCmd.Text = temp1.ToString("F1")
            ' Scaled by gr and truncated, e.g. gr 2.5 and 1000 sends "S2500".
            sendcmd = "S" + Str(Int(gr * Val(Me.RemCmd.Text))).Trim
        End If

        If CB4.Checked = True Then
            temp1 = Val(Me.RemCmd.Text) - 1
            If temp1 < 0 Then temp1 = 0
            Me.RemCmd.Text = temp1.ToString("F1")
            ' Sends ten times the value, e.g. 45.5 sends "M455"; Trim drops the space Str adds.
            sendcmd = "M" + Str(Int(100 * Val(Me.RemCmd.Text)) / 10).Trim
        End If

        ' With no mode checked, sendcmd keeps its last value and that command is sent again.
        COMout(sendcmd)
        fl = Val(Me.RemCmd.Text) * 10

    End Sub

    Private Sub ObdSend() Handles FOBD.sendOBD
        ' Scanner commands end with a carriage return.
        OBDport.Write(FOBD.TBOut.Text + Chr(13))
    End Sub

    ''' <summary>
    ''' Steps the setpoint up; only modes 1 (max 255) and 4 (max 100) are capped.
    ''' </summary>
    Private Sub BUTUpSp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTUpSp.Click
        Dim temp1 As Single

        If CB1.Checked = True Then
            temp1 = Val(Me.RemCmd.Text) + 1
            If temp1 > 255 Then temp1 = 255
            Me.RemCmd.Text = temp1.ToString("F0")
            sendcmd = "R" + Me.RemCmd.Text
        End If

        If CB2.Checked = True Then
            temp1 = Val(Me.RemCmd.Text) + 0.1
            Me.RemCmd.Text = temp1.ToString("F1")
            sendcmd = "T" + (Int(10 * Val(Me.RemCmd.Text)) / 10).ToString("F1").Trim

        End If

        If CB3.Checked = True Then
            temp1 = Val(Me.RemCmd.Text) + 100
            Me.RemCmd.Text = temp1.ToString("F0")
            sendcmd = "S" + Str(Int(gr * Val(Me.RemCmd.Text))).Trim
        End If

        If CB4.Checked = True Then
            temp1 = Val(Me.RemCmd.Text) + 1
            If temp1 > 100 Then temp1 = 100
            Me.RemCmd.Text = temp1.ToString("F1")
            sendcmd = "M" + Str(Int(100 * Val(Me.RemCmd.Text)) / 10).Trim
        End If

        COMout(sendcmd)
        fl = Val(Me.RemCmd.Text) * 10

    End Sub


    Private Sub TBPowMax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBPowMax.TextChanged
        ' Any edit clears the stored maximum power.
        powmax = 0
    End Sub

    Private Sub DynoMonitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        rs.FindAllControls(Me)
    End Sub

    ' Under Mono, Panel2's children are stacked once as the form is shown, each below the one
    ' before; the empty auto-size labels (Lemin, SCF) have no width, so their X windows stay
    ' unmapped and cannot be stacked, and the chain starts again at each of them, which left the
    ' history chart over TARE, Anotate and the tag line. Raising each child, last first, once the
    ' form is shown puts them back in the designer's order (the .NET Framework has it already).
    Private Sub DynoMonitor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        For Each c In Panel2.Controls.Cast(Of Control).Reverse.ToList
            c.BringToFront()
        Next
    End Sub

    Private Sub DynoMonitor_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        rs.ResizeAllControls(Me)
    End Sub
End Class


Module DefineGlobals
    Public analog(4) As Single
    Public TFirst As Boolean
    Public Tacc As Boolean
    Public TuneCal As String
    Public Speed1 As Double 'dyno speed
    Public speed2 As Double 'engine speed 
    Public torque As Double
    Public throttle As Single 'throttle position
    Public Dynoload As Single
End Module
