<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cals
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cals))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SAEON = New System.Windows.Forms.CheckBox()
        Me.ButAnaClose = New System.Windows.Forms.Button()
        Me.TBTagLineInput = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CbMaxPowUnits = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TBRollerDiam = New System.Windows.Forms.TextBox()
        Me.TBInert = New System.Windows.Forms.TextBox()
        Me.bsave = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TBDynoType = New System.Windows.Forms.TextBox()
        Me.TBDTMax = New System.Windows.Forms.TextBox()
        Me.TBR2A = New System.Windows.Forms.TextBox()
        Me.TBR2L = New System.Windows.Forms.TextBox()
        Me.TBR2O = New System.Windows.Forms.TextBox()
        Me.TBR2F = New System.Windows.Forms.TextBox()
        Me.TBRPM1Fact = New System.Windows.Forms.TextBox()
        Me.TBGR = New System.Windows.Forms.TextBox()
        Me.ButAutoF = New System.Windows.Forms.Button()
        Me.ButGetCC = New System.Windows.Forms.Button()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TBIeng = New System.Windows.Forms.TextBox()
        Me.CBE = New System.Windows.Forms.CheckBox()
        Me.TBEF = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TBAR = New System.Windows.Forms.TextBox()
        Me.TBAP = New System.Windows.Forms.TextBox()
        Me.TBAT = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TBLA1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CBCalDate = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TBIPA = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TBiPort = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(264, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Torque Offset (Nm)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(407, 59)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(78, 20)
        Me.TextBox1.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.TextBox1, "Typically 0")
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(407, 85)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(78, 20)
        Me.TextBox2.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.TextBox2, "Typically 1 unless this system has an" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unusually large or small torque ra" & _
                "nge")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(264, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Torque Factor "
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(166, 64)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(59, 20)
        Me.TextBox3.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TextBox3, "Static Friction" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can measure this by what weight is requ" & _
                "ired" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to spin the dynamometer at a given radius")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(57, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Friction Offset (Nm)"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(166, 90)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(59, 20)
        Me.TextBox4.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TextBox4, "Friction increases with speed approximately linearly" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Measure the decell" & _
                "eration from a high speed to estimate")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(57, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Frict Factor (Nm/rpm)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(0, 514)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(245, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "LOAD calibrations  from or SAVE to an existing file:"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(128, 87)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(47, 20)
        Me.TextBox5.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.TextBox5, "Normally 40%")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "% Rel. Humidity"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(128, 61)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(47, 20)
        Me.TextBox6.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.TextBox6, "Normally 101.3")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 312)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Pressure (90-105 kPa)"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(128, 35)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(47, 20)
        Me.TextBox7.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.TextBox7, "normally 25C")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 285)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(121, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Ambient Temp (15-35 C)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 255)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(154, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Power Correction Factors:"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(407, 32)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(78, 20)
        Me.TextBox8.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.TextBox8, "Typically 0.6 - 0.9" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       0 = No averaging" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 0.99 = Heavy Ave" & _
                "raging")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(264, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(131, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Torque Averaging (0-0.99)"
        '
        'SAEON
        '
        Me.SAEON.AutoSize = True
        Me.SAEON.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SAEON.Location = New System.Drawing.Point(176, 1)
        Me.SAEON.Name = "SAEON"
        Me.SAEON.Size = New System.Drawing.Size(67, 31)
        Me.SAEON.TabIndex = 19
        Me.SAEON.Text = "AUTO Data"
        Me.ToolTip1.SetToolTip(Me.SAEON, "Automatically reads Temp, Press & %RH" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from chan" & _
                "nels slected below")
        Me.SAEON.UseVisualStyleBackColor = True
        '
        'ButAnaClose
        '
        Me.ButAnaClose.Location = New System.Drawing.Point(456, 533)
        Me.ButAnaClose.Name = "ButAnaClose"
        Me.ButAnaClose.Size = New System.Drawing.Size(48, 23)
        Me.ButAnaClose.TabIndex = 41
        Me.ButAnaClose.Text = "SET"
        Me.ToolTip1.SetToolTip(Me.ButAnaClose, "Close window and use these calibration factors.")
        Me.ButAnaClose.UseVisualStyleBackColor = True
        '
        'TBTagLineInput
        '
        Me.TBTagLineInput.Location = New System.Drawing.Point(8, 419)
        Me.TBTagLineInput.Name = "TBTagLineInput"
        Me.TBTagLineInput.Size = New System.Drawing.Size(347, 20)
        Me.TBTagLineInput.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.TBTagLineInput, "This title is displayed above the history graph")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(173, 403)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Overall Title:"
        '
        'CbMaxPowUnits
        '
        Me.CbMaxPowUnits.AutoSize = True
        Me.CbMaxPowUnits.Location = New System.Drawing.Point(193, 375)
        Me.CbMaxPowUnits.Name = "CbMaxPowUnits"
        Me.CbMaxPowUnits.Size = New System.Drawing.Size(55, 17)
        Me.CbMaxPowUnits.TabIndex = 44
        Me.CbMaxPowUnits.Text = "Metric"
        Me.CbMaxPowUnits.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(30, 376)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 13)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "Speed/Distance/Power Units:"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(406, 112)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(78, 20)
        Me.TextBox9.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.TextBox9, "Typically set at 0.5 to smooth Speed display.")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(263, 115)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 13)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "Speed Averaging (0-0.99)"
        '
        'TBRollerDiam
        '
        Me.TBRollerDiam.Location = New System.Drawing.Point(147, 6)
        Me.TBRollerDiam.Name = "TBRollerDiam"
        Me.TBRollerDiam.Size = New System.Drawing.Size(77, 20)
        Me.TBRollerDiam.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TBRollerDiam, "Outer Diameter of Roller in meters")
        '
        'TBInert
        '
        Me.TBInert.Location = New System.Drawing.Point(147, 31)
        Me.TBInert.Name = "TBInert"
        Me.TBInert.Size = New System.Drawing.Size(77, 20)
        Me.TBInert.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TBInert, resources.GetString("TBInert.ToolTip"))
        '
        'bsave
        '
        Me.bsave.Location = New System.Drawing.Point(133, 533)
        Me.bsave.Name = "bsave"
        Me.bsave.Size = New System.Drawing.Size(108, 23)
        Me.bsave.TabIndex = 52
        Me.bsave.Text = "Save Cals to File"
        Me.ToolTip1.SetToolTip(Me.bsave, "This allows you to save all the calibration factors" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to th" & _
                "e standard DynoCal file, or a new file. ")
        Me.bsave.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(2, 533)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(117, 23)
        Me.Button1.TabIndex = 53
        Me.Button1.Text = "Load Cals from FIle"
        Me.ToolTip1.SetToolTip(Me.Button1, "This allows you to Load all the calibration factors" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from an alternative Dy" & _
                "no Calibration file. ")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TBDynoType
        '
        Me.TBDynoType.Location = New System.Drawing.Point(379, 419)
        Me.TBDynoType.Name = "TBDynoType"
        Me.TBDynoType.Size = New System.Drawing.Size(120, 20)
        Me.TBDynoType.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.TBDynoType, "This is a unique identifyer for the Dyno system." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Usually this is the mode" & _
                "l number & power (kW)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "It is used to confirm that the calibrat" & _
                "ions are" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "correct for the actual dyno being used. ")
        '
        'TBDTMax
        '
        Me.TBDTMax.Location = New System.Drawing.Point(147, 143)
        Me.TBDTMax.Name = "TBDTMax"
        Me.TBDTMax.Size = New System.Drawing.Size(77, 20)
        Me.TBDTMax.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.TBDTMax, "Maximum Torque Rating of this dynamometer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'TBR2A
        '
        Me.TBR2A.Location = New System.Drawing.Point(405, 333)
        Me.TBR2A.Name = "TBR2A"
        Me.TBR2A.Size = New System.Drawing.Size(78, 20)
        Me.TBR2A.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.TBR2A, "Typically set at 0.5 to smooth RPM2 display")
        '
        'TBR2L
        '
        Me.TBR2L.Location = New System.Drawing.Point(406, 247)
        Me.TBR2L.Name = "TBR2L"
        Me.TBR2L.Size = New System.Drawing.Size(78, 20)
        Me.TBR2L.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.TBR2L, "RPM2 can be used to measure the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Engine speed on a chassis dyno," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or " & _
                """pulse"" type sensors such as" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FUEL flow or similar devices. ")
        '
        'TBR2O
        '
        Me.TBR2O.Location = New System.Drawing.Point(406, 301)
        Me.TBR2O.Name = "TBR2O"
        Me.TBR2O.Size = New System.Drawing.Size(78, 20)
        Me.TBR2O.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.TBR2O, "0 or offset of sensor")
        '
        'TBR2F
        '
        Me.TBR2F.Location = New System.Drawing.Point(406, 275)
        Me.TBR2F.Name = "TBR2F"
        Me.TBR2F.Size = New System.Drawing.Size(78, 20)
        Me.TBR2F.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.TBR2F, "Typically 1, used to scale input")
        '
        'TBRPM1Fact
        '
        Me.TBRPM1Fact.Location = New System.Drawing.Point(405, 141)
        Me.TBRPM1Fact.Name = "TBRPM1Fact"
        Me.TBRPM1Fact.Size = New System.Drawing.Size(78, 20)
        Me.TBRPM1Fact.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.TBRPM1Fact, "Set to 1 to read Controller RPM")
        '
        'TBGR
        '
        Me.TBGR.Location = New System.Drawing.Point(131, 194)
        Me.TBGR.Name = "TBGR"
        Me.TBGR.Size = New System.Drawing.Size(65, 20)
        Me.TBGR.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.TBGR, resources.GetString("TBGR.ToolTip"))
        '
        'ButAutoF
        '
        Me.ButAutoF.Location = New System.Drawing.Point(10, 77)
        Me.ButAutoF.Name = "ButAutoF"
        Me.ButAutoF.Size = New System.Drawing.Size(37, 23)
        Me.ButAutoF.TabIndex = 71
        Me.ButAutoF.Text = "Auto"
        Me.ToolTip1.SetToolTip(Me.ButAutoF, "This will automatically calculate the Firction Offset and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Friction Factor" & _
                " when performing an unloaded spindown." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Gear Ratio and Engine Inertia a" & _
                "re ""bypassed"" temporatily.  ")
        Me.ButAutoF.UseVisualStyleBackColor = True
        '
        'ButGetCC
        '
        Me.ButGetCC.Location = New System.Drawing.Point(351, 488)
        Me.ButGetCC.Name = "ButGetCC"
        Me.ButGetCC.Size = New System.Drawing.Size(119, 23)
        Me.ButGetCC.TabIndex = 72
        Me.ButGetCC.Text = "EDIT Controller Cals"
        Me.ToolTip1.SetToolTip(Me.ButGetCC, "This reads all the calibration factors" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "From the Dyno Controller, and a" & _
                "llows" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "editing, and burning (saving) to controller")
        Me.ButGetCC.UseVisualStyleBackColor = True
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(165, 119)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(59, 20)
        Me.TextBox10.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.TextBox10, "Friction increases with square of speed." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Generally zero unless spinnin" & _
                "g a big fan. ")
        '
        'TBIeng
        '
        Me.TBIeng.Location = New System.Drawing.Point(407, 6)
        Me.TBIeng.Name = "TBIeng"
        Me.TBIeng.Size = New System.Drawing.Size(78, 20)
        Me.TBIeng.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.TBIeng, "Depends on gear ratio, Engine size" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "~0.1 for 200cc motorcycle 5th ge" & _
                "ar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "~0.< for ""hub motor"" EVs")
        '
        'CBE
        '
        Me.CBE.AutoSize = True
        Me.CBE.Location = New System.Drawing.Point(23, 224)
        Me.CBE.Name = "CBE"
        Me.CBE.Size = New System.Drawing.Size(142, 17)
        Me.CBE.TabIndex = 79
        Me.CBE.TabStop = False
        Me.CBE.Text = "Electrical Power Display "
        Me.ToolTip1.SetToolTip(Me.CBE, "Click ON to display Electrical Power" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and Efficiency in seperate window." & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Reads V and I from Analog Inputs 1 and 2")
        Me.CBE.UseVisualStyleBackColor = True
        '
        'TBEF
        '
        Me.TBEF.Location = New System.Drawing.Point(297, 222)
        Me.TBEF.Name = "TBEF"
        Me.TBEF.Size = New System.Drawing.Size(78, 20)
        Me.TBEF.TabIndex = 81
        Me.ToolTip1.SetToolTip(Me.TBEF, "Cos(Phi), typically around 0.86")
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(183, 226)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(111, 13)
        Me.Label27.TabIndex = 80
        Me.Label27.Text = "Electric Power Factor:"
        Me.ToolTip1.SetToolTip(Me.Label27, "Typically1 for DC motors, or" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """Power Factor"" Cos(phi) (~.86) for AC Mot" & _
                "ors" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or Cos(Phi) x Sqrt(3) (1.49) for 3-Phase AC" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "")
        '
        'TBAR
        '
        Me.TBAR.Location = New System.Drawing.Point(191, 87)
        Me.TBAR.Name = "TBAR"
        Me.TBAR.Size = New System.Drawing.Size(37, 20)
        Me.TBAR.TabIndex = 84
        Me.ToolTip1.SetToolTip(Me.TBAR, "Auto Data Source:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A1-4 for Analog Channels" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "D1-40 for " & _
                "Daq Channels" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A2 means Analog channel 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "D17 means e" & _
                "xtension Daq channel 17")
        '
        'TBAP
        '
        Me.TBAP.Location = New System.Drawing.Point(191, 61)
        Me.TBAP.Name = "TBAP"
        Me.TBAP.Size = New System.Drawing.Size(37, 20)
        Me.TBAP.TabIndex = 83
        Me.ToolTip1.SetToolTip(Me.TBAP, "Auto Data Source:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A1-4 for Analog Channels" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "D1-40 for " & _
                "Daq Channels" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A2 means Analog channel 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "D17 means e" & _
                "xtension Daq channel 17")
        '
        'TBAT
        '
        Me.TBAT.Location = New System.Drawing.Point(191, 35)
        Me.TBAT.Name = "TBAT"
        Me.TBAT.Size = New System.Drawing.Size(36, 20)
        Me.TBAT.TabIndex = 82
        Me.ToolTip1.SetToolTip(Me.TBAT, "Auto Data Source:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A1-4 for Analog Channels" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "D1-40 for " & _
                "Daq Channels" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A2 means Analog channel 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "D17 means e" & _
                "xtension Daq channel 17")
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(389, 533)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 23)
        Me.Button2.TabIndex = 86
        Me.Button2.Text = "Abort"
        Me.ToolTip1.SetToolTip(Me.Button2, "Close window WITHOUT changes.")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TBLA1
        '
        Me.TBLA1.Location = New System.Drawing.Point(405, 167)
        Me.TBLA1.Name = "TBLA1"
        Me.TBLA1.Size = New System.Drawing.Size(78, 20)
        Me.TBLA1.TabIndex = 87
        Me.ToolTip1.SetToolTip(Me.TBLA1, "Alarm will show if rpm1<limit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Normally 0 for no alarm")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(124, 13)
        Me.Label14.TabIndex = 48
        Me.Label14.Text = "Roller Diameter (Chassis)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 34)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(99, 13)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "Dyno Inertia (kg m²)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(365, 403)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(144, 13)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "Dyno Type (BD10, CCD50...)"
        '
        'CBCalDate
        '
        Me.CBCalDate.AutoSize = True
        Me.CBCalDate.Location = New System.Drawing.Point(303, 376)
        Me.CBCalDate.Name = "CBCalDate"
        Me.CBCalDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CBCalDate.Size = New System.Drawing.Size(157, 17)
        Me.CBCalDate.TabIndex = 56
        Me.CBCalDate.Text = "Set Calibration Date to Now"
        Me.CBCalDate.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 144)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(117, 13)
        Me.Label17.TabIndex = 57
        Me.Label17.Text = "Dyno Max Torque (Nm)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(262, 336)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(127, 13)
        Me.Label18.TabIndex = 65
        Me.Label18.Text = "RPM2 Averaging (0-0.99)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(263, 250)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 13)
        Me.Label19.TabIndex = 63
        Me.Label19.Text = "RPM2 Label"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(263, 304)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 13)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = "RPM2 Offset"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(263, 278)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 13)
        Me.Label21.TabIndex = 59
        Me.Label21.Text = "RPM2 Factor"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(262, 144)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 13)
        Me.Label22.TabIndex = 67
        Me.Label22.Text = "Speed Factor (RPM1)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 197)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(380, 13)
        Me.Label23.TabIndex = 69
        Me.Label23.Text = "Gear Ratio (Dyno/Input)                            Always 1 unless using Mul" & _
            "ti-Gear Box"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(18, 493)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(332, 13)
        Me.Label24.TabIndex = 74
        Me.Label24.Text = "Controller Calibration Factors (Torque, Speed, PIDs etc.):"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(56, 119)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(106, 13)
        Me.Label25.TabIndex = 75
        Me.Label25.Text = "Frict Quad (Nm/rpm²)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(264, 9)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(107, 13)
        Me.Label26.TabIndex = 77
        Me.Label26.Text = "Engine Inertia (kg m²)"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TBAR)
        Me.Panel1.Controls.Add(Me.TBAP)
        Me.Panel1.Controls.Add(Me.TBAT)
        Me.Panel1.Controls.Add(Me.SAEON)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Controls.Add(Me.TextBox7)
        Me.Panel1.Location = New System.Drawing.Point(0, 248)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(244, 113)
        Me.Panel1.TabIndex = 85
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(255, 170)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(148, 13)
        Me.Label28.TabIndex = 88
        Me.Label28.Text = "RPM1 Lower Alarm (usually 0)"
        '
        'TBIPA
        '
        Me.TBIPA.Location = New System.Drawing.Point(187, 453)
        Me.TBIPA.Name = "TBIPA"
        Me.TBIPA.Size = New System.Drawing.Size(158, 20)
        Me.TBIPA.TabIndex = 90
        Me.ToolTip1.SetToolTip(Me.TBIPA, "Usually 203.0.113.10")
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(126, 457)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(58, 13)
        Me.Label29.TabIndex = 89
        Me.Label29.Text = "IP Address"
        Me.ToolTip1.SetToolTip(Me.Label29, "FOR ONLINE DYNO ONLY" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'TBiPort
        '
        Me.TBiPort.Location = New System.Drawing.Point(429, 454)
        Me.TBiPort.Name = "TBiPort"
        Me.TBiPort.Size = New System.Drawing.Size(50, 20)
        Me.TBiPort.TabIndex = 92
        Me.ToolTip1.SetToolTip(Me.TBiPort, "Usually 8999, or 80 (if local)")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(356, 457)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(62, 13)
        Me.Label30.TabIndex = 91
        Me.Label30.Text = "Online Port:"
        Me.ToolTip1.SetToolTip(Me.Label30, "FOR ONLINE DYNO ONLY" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(12, 458)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(101, 13)
        Me.Label31.TabIndex = 93
        Me.Label31.Text = "ONLINE ACESS:"
        '
        'Cals
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 557)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.TBiPort)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.TBIPA)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TBLA1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TBEF)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.CBE)
        Me.Controls.Add(Me.TBIeng)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.ButGetCC)
        Me.Controls.Add(Me.ButAutoF)
        Me.Controls.Add(Me.TBGR)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TBRPM1Fact)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TBR2A)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TBR2L)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TBR2O)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TBR2F)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TBDTMax)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.CBCalDate)
        Me.Controls.Add(Me.TBDynoType)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bsave)
        Me.Controls.Add(Me.TBInert)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TBRollerDiam)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.CbMaxPowUnits)
        Me.Controls.Add(Me.TBTagLineInput)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ButAnaClose)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Cals"
        Me.Text = "Standard Calibrations and Title"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SAEON As System.Windows.Forms.CheckBox
    Friend WithEvents ButAnaClose As System.Windows.Forms.Button
    Friend WithEvents TBTagLineInput As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CbMaxPowUnits As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TBRollerDiam As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TBInert As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents bsave As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TBDynoType As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CBCalDate As System.Windows.Forms.CheckBox
    Friend WithEvents TBDTMax As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TBR2A As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TBR2L As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TBR2O As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TBR2F As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TBRPM1Fact As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TBGR As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ButAutoF As System.Windows.Forms.Button
    Friend WithEvents ButGetCC As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TBIeng As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CBE As System.Windows.Forms.CheckBox
    Friend WithEvents TBEF As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TBAR As System.Windows.Forms.TextBox
    Friend WithEvents TBAP As System.Windows.Forms.TextBox
    Friend WithEvents TBAT As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TBLA1 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TBIPA As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TBiPort As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
End Class
