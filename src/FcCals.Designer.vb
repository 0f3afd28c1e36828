<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FcCals
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TBU1 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TBL1 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TBU2 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TBL2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TBTargNm = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TBActNm = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TBRPM1 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TBRPM2 = New System.Windows.Forms.TextBox()
        Me.ButTare = New System.Windows.Forms.Button()
        Me.ButSetCal = New System.Windows.Forms.Button()
        Me.ButWrite = New System.Windows.Forms.Button()
        Me.ButBurn = New System.Windows.Forms.Button()
        Me.ButLoad = New System.Windows.Forms.Button()
        Me.ButExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 13)
        Me.Label1.Text = "Sample Period"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(150, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(70, 20)
        Me.TextBox1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 13)
        Me.Label2.Text = "Sample Rate"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(150, 38)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(70, 20)
        Me.TextBox2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 13)
        Me.Label3.Text = "PWM Limit Low"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(150, 64)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(70, 20)
        Me.TextBox3.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(135, 13)
        Me.Label4.Text = "PWM Limit High"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(150, 90)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(70, 20)
        Me.TextBox4.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 13)
        Me.Label5.Text = "Throttle Offset"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(150, 116)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(70, 20)
        Me.TextBox5.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 13)
        Me.Label6.Text = "A2D Multiplier"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(150, 142)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(70, 20)
        Me.TextBox6.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 13)
        Me.Label7.Text = "Throttle Offset 2"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(150, 168)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(70, 20)
        Me.TextBox7.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 13)
        Me.Label8.Text = "Temp Multiplier"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(150, 194)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(70, 20)
        Me.TextBox8.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(135, 13)
        Me.Label9.Text = "Amperage Offset"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(150, 220)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(70, 20)
        Me.TextBox9.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(12, 249)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 13)
        Me.Label10.Text = "Amp Multiplier"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(150, 246)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(70, 20)
        Me.TextBox10.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 275)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(135, 13)
        Me.Label11.Text = "Temp Max"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(150, 272)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(70, 20)
        Me.TextBox11.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(12, 301)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(135, 13)
        Me.Label12.Text = "Temp Options"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(150, 298)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(70, 20)
        Me.TextBox12.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(242, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(135, 13)
        Me.Label13.Text = "Throttle Min"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(380, 12)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(70, 20)
        Me.TextBox13.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(242, 41)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(135, 13)
        Me.Label14.Text = "Throttle Options"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(380, 38)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(70, 20)
        Me.TextBox14.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(242, 67)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(135, 13)
        Me.Label15.Text = "Throttle Max"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(380, 64)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(70, 20)
        Me.TextBox15.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(242, 93)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(135, 13)
        Me.Label16.Text = "Temp Offset"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(380, 90)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(70, 20)
        Me.TextBox16.TabIndex = 15
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(242, 119)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(135, 13)
        Me.Label17.Text = "Flags (0-7)"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(380, 116)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(70, 20)
        Me.TextBox17.TabIndex = 16
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(242, 145)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(135, 13)
        Me.Label18.Text = "Empty Battery mV"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(380, 142)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(70, 20)
        Me.TextBox18.TabIndex = 17
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(242, 171)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(135, 13)
        Me.Label19.Text = "Auto Save Interval"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(380, 168)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(70, 20)
        Me.TextBox19.TabIndex = 18
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(242, 197)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(135, 13)
        Me.Label20.Text = "Battery Temp Coef"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(380, 194)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(70, 20)
        Me.TextBox20.TabIndex = 19
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(242, 223)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(135, 13)
        Me.Label21.Text = "Power Start"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(380, 220)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(70, 20)
        Me.TextBox22.TabIndex = 20
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(242, 249)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(135, 13)
        Me.Label22.Text = "Main Loop Period (ms)"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(380, 246)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(70, 20)
        Me.TextBox23.TabIndex = 21
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(242, 275)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(135, 13)
        Me.Label23.Text = "Prop Gain"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(380, 272)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(70, 20)
        Me.TextBox24.TabIndex = 22
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(472, 15)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(135, 13)
        Me.Label24.Text = "Throttle Bottom Upper V"
        '
        'TBU1
        '
        Me.TBU1.Location = New System.Drawing.Point(610, 12)
        Me.TBU1.Name = "TBU1"
        Me.TBU1.Size = New System.Drawing.Size(70, 20)
        Me.TBU1.TabIndex = 23
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(472, 41)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(135, 13)
        Me.Label25.Text = "Throttle Bottom Lower V"
        '
        'TBL1
        '
        Me.TBL1.Location = New System.Drawing.Point(610, 38)
        Me.TBL1.Name = "TBL1"
        Me.TBL1.Size = New System.Drawing.Size(70, 20)
        Me.TBL1.TabIndex = 24
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(472, 67)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(135, 13)
        Me.Label26.Text = "Throttle Top Upper V"
        '
        'TBU2
        '
        Me.TBU2.Location = New System.Drawing.Point(610, 64)
        Me.TBU2.Name = "TBU2"
        Me.TBU2.Size = New System.Drawing.Size(70, 20)
        Me.TBU2.TabIndex = 25
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(472, 93)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(135, 13)
        Me.Label27.Text = "Throttle Top Lower V"
        '
        'TBL2
        '
        Me.TBL2.Location = New System.Drawing.Point(610, 90)
        Me.TBL2.Name = "TBL2"
        Me.TBL2.Size = New System.Drawing.Size(70, 20)
        Me.TBL2.TabIndex = 26
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(472, 145)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(135, 13)
        Me.Label28.Text = "Target Nm"
        '
        'TBTargNm
        '
        Me.TBTargNm.Location = New System.Drawing.Point(610, 142)
        Me.TBTargNm.Name = "TBTargNm"
        Me.TBTargNm.Size = New System.Drawing.Size(70, 20)
        Me.TBTargNm.TabIndex = 27
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(472, 171)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(135, 13)
        Me.Label29.Text = "Actual Nm"
        '
        'TBActNm
        '
        Me.TBActNm.Location = New System.Drawing.Point(610, 168)
        Me.TBActNm.Name = "TBActNm"
        Me.TBActNm.Size = New System.Drawing.Size(70, 20)
        Me.TBActNm.TabIndex = 28
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(472, 197)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(135, 13)
        Me.Label30.Text = "RPM1"
        '
        'TBRPM1
        '
        Me.TBRPM1.Location = New System.Drawing.Point(610, 194)
        Me.TBRPM1.Name = "TBRPM1"
        Me.TBRPM1.Size = New System.Drawing.Size(70, 20)
        Me.TBRPM1.TabIndex = 29
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(472, 223)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(135, 13)
        Me.Label31.Text = "RPM2"
        '
        'TBRPM2
        '
        Me.TBRPM2.Location = New System.Drawing.Point(610, 220)
        Me.TBRPM2.Name = "TBRPM2"
        Me.TBRPM2.Size = New System.Drawing.Size(70, 20)
        Me.TBRPM2.TabIndex = 30
        '
        'ButTare
        '
        Me.ButTare.Location = New System.Drawing.Point(472, 246)
        Me.ButTare.Name = "ButTare"
        Me.ButTare.Size = New System.Drawing.Size(75, 23)
        Me.ButTare.TabIndex = 31
        Me.ButTare.Text = "Tare"
        '
        'ButSetCal
        '
        Me.ButSetCal.Location = New System.Drawing.Point(605, 246)
        Me.ButSetCal.Name = "ButSetCal"
        Me.ButSetCal.Size = New System.Drawing.Size(75, 23)
        Me.ButSetCal.TabIndex = 32
        Me.ButSetCal.Text = "Set Cal"
        '
        'ButWrite
        '
        Me.ButWrite.Location = New System.Drawing.Point(12, 330)
        Me.ButWrite.Name = "ButWrite"
        Me.ButWrite.Size = New System.Drawing.Size(75, 23)
        Me.ButWrite.TabIndex = 33
        Me.ButWrite.Text = "Write"
        '
        'ButBurn
        '
        Me.ButBurn.Location = New System.Drawing.Point(102, 330)
        Me.ButBurn.Name = "ButBurn"
        Me.ButBurn.Size = New System.Drawing.Size(75, 23)
        Me.ButBurn.TabIndex = 34
        Me.ButBurn.Text = "Burn"
        '
        'ButLoad
        '
        Me.ButLoad.Location = New System.Drawing.Point(192, 330)
        Me.ButLoad.Name = "ButLoad"
        Me.ButLoad.Size = New System.Drawing.Size(75, 23)
        Me.ButLoad.TabIndex = 35
        Me.ButLoad.Text = "Load"
        '
        'ButExit
        '
        Me.ButExit.Location = New System.Drawing.Point(282, 330)
        Me.ButExit.Name = "ButExit"
        Me.ButExit.Size = New System.Drawing.Size(75, 23)
        Me.ButExit.TabIndex = 36
        Me.ButExit.Text = "Exit"
        '
        'FcCals
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 365)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TBU1)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.TBL1)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TBU2)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.TBL2)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TBTargNm)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.TBActNm)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.TBRPM1)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.TBRPM2)
        Me.Controls.Add(Me.ButTare)
        Me.Controls.Add(Me.ButSetCal)
        Me.Controls.Add(Me.ButWrite)
        Me.Controls.Add(Me.ButBurn)
        Me.Controls.Add(Me.ButLoad)
        Me.Controls.Add(Me.ButExit)
        Me.Name = "FcCals"
        Me.Text = "Controller Calibration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TBU1 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TBL1 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TBU2 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TBL2 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TBTargNm As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TBActNm As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TBRPM1 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TBRPM2 As System.Windows.Forms.TextBox
    Friend WithEvents ButTare As System.Windows.Forms.Button
    Friend WithEvents ButSetCal As System.Windows.Forms.Button
    Friend WithEvents ButWrite As System.Windows.Forms.Button
    Friend WithEvents ButBurn As System.Windows.Forms.Button
    Friend WithEvents ButLoad As System.Windows.Forms.Button
    Friend WithEvents ButExit As System.Windows.Forms.Button
End Class
