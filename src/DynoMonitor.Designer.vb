Partial Class DynoMonitor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend
        Dim resources As System.ComponentModel.ComponentResourceManager
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartArea4 = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Legend4 = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartArea3 = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        resources = New System.ComponentModel.ComponentResourceManager(GetType(DynoMonitor))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LG1 = New System.Windows.Forms.Label()
        Me.Lrpm2 = New System.Windows.Forms.Label()
        Me.LG2 = New System.Windows.Forms.Label()
        Me.LG3 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TBG1 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TBG2 = New System.Windows.Forms.TextBox()
        Me.TBG3 = New System.Windows.Forms.TextBox()
        Me.ButEx = New System.Windows.Forms.Button()
        Me.TimeBox = New System.Windows.Forms.TextBox()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Chart4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Logging = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CalBut = New System.Windows.Forms.Button()
        Me.TBLinSpd = New System.Windows.Forms.TextBox()
        Me.Lkph = New System.Windows.Forms.Label()
        Me.VerBox = New System.Windows.Forms.TextBox()
        Me.TBRpmMax = New System.Windows.Forms.TextBox()
        Me.ButLog = New System.Windows.Forms.Button()
        Me.TBTorqMax = New System.Windows.Forms.TextBox()
        Me.LG4 = New System.Windows.Forms.Label()
        Me.TBG4 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TBDynoType = New System.Windows.Forms.TextBox()
        Me.ButSP = New System.Windows.Forms.Button()
        Me.ButBatRun = New System.Windows.Forms.Button()
        Me.RemCmd = New System.Windows.Forms.TextBox()
        Me.CB1 = New System.Windows.Forms.RadioButton()
        Me.CB2 = New System.Windows.Forms.RadioButton()
        Me.CB4 = New System.Windows.Forms.RadioButton()
        Me.CB3 = New System.Windows.Forms.RadioButton()
        Me.CmdUnit = New System.Windows.Forms.Label()
        Me.TTLCmd = New System.Windows.Forms.TextBox()
        Me.ButTtlSend = New System.Windows.Forms.Button()
        Me.batlines = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Fuelbut = New System.Windows.Forms.Button()
        Me.TBFW = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TBLinSpeed = New System.Windows.Forms.TextBox()
        Me.Bodo = New System.Windows.Forms.Button()
        Me.ButDrvOn = New System.Windows.Forms.Button()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.SAEBox = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BUTDnSP = New System.Windows.Forms.Button()
        Me.BUTUpSp = New System.Windows.Forms.Button()
        Me.ButTTLDn = New System.Windows.Forms.Button()
        Me.ButTTLUp = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.EStop = New System.Windows.Forms.Button()
        Me.AlarmReset = New System.Windows.Forms.Button()
        Me.Lintxt = New System.Windows.Forms.Label()
        Me.SCF = New System.Windows.Forms.Label()
        Me.BarfBox = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LTagline = New System.Windows.Forms.Label()
        Me.ComBut = New System.Windows.Forms.Button()
        Me.Lpow = New System.Windows.Forms.Label()
        Me.BuTare = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ButEmiss = New System.Windows.Forms.Button()
        Me.BatchFile = New System.Windows.Forms.Button()
        Me.DrvCycBox = New System.Windows.Forms.Button()
        Me.CBForce = New System.Windows.Forms.CheckBox()
        Me.ButAnnotate = New System.Windows.Forms.Button()
        Me.LogIntBox = New System.Windows.Forms.Button()
        Me.Lgear = New System.Windows.Forms.Label()
        Me.ButSav = New System.Windows.Forms.Button()
        Me.BuTune = New System.Windows.Forms.Button()
        Me.TBPowMax = New System.Windows.Forms.TextBox()
        Me.ButOBD = New System.Windows.Forms.Button()
        Me.PrintBut = New System.Windows.Forms.Button()
        Me.PBG4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PBG1 = New System.Windows.Forms.PictureBox()
        Me.PBG2 = New System.Windows.Forms.PictureBox()
        Me.PBG3 = New System.Windows.Forms.PictureBox()
        Me.ButPull = New System.Windows.Forms.Button()
        Me.Clearbox = New System.Windows.Forms.CheckBox()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.AnaBut = New System.Windows.Forms.Button()
        Me.AAlarmArm = New System.Windows.Forms.CheckBox()
        Me.ButDaq = New System.Windows.Forms.Button()
        Me.DaqCalBut = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.LS2 = New System.Windows.Forms.Label()
        Me.LS1 = New System.Windows.Forms.Label()
        Me.LLamb = New System.Windows.Forms.Label()
        Me.Lnox = New System.Windows.Forms.Label()
        Me.Lhc = New System.Windows.Forms.Label()
        Me.Lco = New System.Windows.Forms.Label()
        Me.Lco2 = New System.Windows.Forms.Label()
        Me.Lo2 = New System.Windows.Forms.Label()
        Me.DaqBox = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Lana4 = New System.Windows.Forms.Label()
        Me.Lana3 = New System.Windows.Forms.Label()
        Me.Lana2 = New System.Windows.Forms.Label()
        Me.Lana1 = New System.Windows.Forms.Label()
        Me.TBana4 = New System.Windows.Forms.TextBox()
        Me.TBana3 = New System.Windows.Forms.TextBox()
        Me.TBana2 = New System.Windows.Forms.TextBox()
        Me.TBana1 = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Lint = New System.Windows.Forms.Label()
        Me.LRatio = New System.Windows.Forms.Label()
        Me.LVersion = New System.Windows.Forms.Label()
        Me.Lemin = New System.Windows.Forms.Label()
        Me.Lemion = New System.Windows.Forms.Label()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PBG4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBG1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBG2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBG3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(747, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Contoso Test Systems     Dynamometer Monitor Program   DM-5"
        '
        'LG1
        '
        Me.LG1.AutoSize = True
        Me.LG1.BackColor = System.Drawing.Color.Transparent
        Me.LG1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LG1.Location = New System.Drawing.Point(18, 30)
        Me.LG1.Name = "LG1"
        Me.LG1.Size = New System.Drawing.Size(49, 16)
        Me.LG1.TabIndex = 3
        Me.LG1.Text = "RPM1"
        '
        'Lrpm2
        '
        Me.Lrpm2.AutoSize = True
        Me.Lrpm2.Location = New System.Drawing.Point(869, 67)
        Me.Lrpm2.Name = "Lrpm2"
        Me.Lrpm2.Size = New System.Drawing.Size(37, 13)
        Me.Lrpm2.TabIndex = 4
        Me.Lrpm2.Text = "RPM2"
        '
        'LG2
        '
        Me.LG2.AutoSize = True
        Me.LG2.BackColor = System.Drawing.Color.Transparent
        Me.LG2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LG2.Location = New System.Drawing.Point(174, 29)
        Me.LG2.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.LG2.Name = "LG2"
        Me.LG2.Size = New System.Drawing.Size(58, 16)
        Me.LG2.TabIndex = 5
        Me.LG2.Text = "Torque"
        '
        'LG3
        '
        Me.LG3.AutoSize = True
        Me.LG3.BackColor = System.Drawing.Color.Transparent
        Me.LG3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LG3.Location = New System.Drawing.Point(331, 30)
        Me.LG3.Name = "LG3"
        Me.LG3.Size = New System.Drawing.Size(43, 16)
        Me.LG3.TabIndex = 6
        Me.LG3.Text = "Load"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(789, 549)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 13)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Elapsed Time"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(55, 625)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(245, 20)
        Me.TextBox1.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.TextBox1, "Raw Serial Data from Controller")
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.Location = New System.Drawing.Point(453, 559)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(226, 20)
        Me.TextBox2.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.TextBox2, "Data is continually saved to this file")
        '
        'TBG1
        '
        Me.TBG1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBG1.Location = New System.Drawing.Point(43, 113)
        Me.TBG1.Multiline = True
        Me.TBG1.Name = "TBG1"
        Me.TBG1.ReadOnly = True
        Me.TBG1.Size = New System.Drawing.Size(76, 22)
        Me.TBG1.TabIndex = 18
        Me.TBG1.TabStop = False
        Me.TBG1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(864, 83)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(49, 20)
        Me.TextBox4.TabIndex = 19
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox4, "RPM2 reading. Can be set up as Engine speed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fuel Flow or similar ""pulsed"" sensor. Set nam" & _
                "e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and calibrations from Calibrations menu. ")
        '
        'TBG2
        '
        Me.TBG2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBG2.Location = New System.Drawing.Point(199, 115)
        Me.TBG2.Multiline = True
        Me.TBG2.Name = "TBG2"
        Me.TBG2.ReadOnly = True
        Me.TBG2.Size = New System.Drawing.Size(76, 22)
        Me.TBG2.TabIndex = 20
        Me.TBG2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBG3
        '
        Me.TBG3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBG3.Location = New System.Drawing.Point(356, 115)
        Me.TBG3.Multiline = True
        Me.TBG3.Name = "TBG3"
        Me.TBG3.ReadOnly = True
        Me.TBG3.Size = New System.Drawing.Size(76, 22)
        Me.TBG3.TabIndex = 21
        Me.TBG3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButEx
        '
        Me.ButEx.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButEx.Location = New System.Drawing.Point(878, 562)
        Me.ButEx.Name = "ButEx"
        Me.ButEx.Size = New System.Drawing.Size(44, 20)
        Me.ButEx.TabIndex = 30
        Me.ButEx.Text = "Exit"
        Me.ToolTip1.SetToolTip(Me.ButEx, "Saves Calibration Data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  and Quits program")
        Me.ButEx.UseVisualStyleBackColor = True
        '
        'TimeBox
        '
        Me.TimeBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TimeBox.Location = New System.Drawing.Point(784, 565)
        Me.TimeBox.Name = "TimeBox"
        Me.TimeBox.ReadOnly = True
        Me.TimeBox.Size = New System.Drawing.Size(84, 20)
        Me.TimeBox.TabIndex = 31
        Me.TimeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TimeBox, "Total time since starting program")
        '
        'Chart2
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend1)
        Me.Chart2.Location = New System.Drawing.Point(8, 161)
        Me.Chart2.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Chart2.Name = "Chart2"
        Series4.ChartArea = "ChartArea1"
        Series4.Legend = "Legend1"
        Series4.Name = "Series1"
        Me.Chart2.Series.Add(Series4)
        Me.Chart2.Size = New System.Drawing.Size(749, 163)
        Me.Chart2.TabIndex = 35
        Me.Chart2.Text = "Chart2"
        Me.ToolTip1.SetToolTip(Me.Chart2, "History of Dyno Data")
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(762, 83)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(36, 20)
        Me.TextBox7.TabIndex = 36
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox7, "First Letter: N=Normal, C=Computer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2nd Letter: Manual, Speed, Torque or Road" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(808, 83)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(42, 20)
        Me.TextBox8.TabIndex = 37
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox8, "Set Point of Mode")
        '
        'TextBox9
        '
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(797, 271)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(86, 26)
        Me.TextBox9.TabIndex = 38
        Me.TextBox9.TabStop = False
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(762, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "Mode"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(809, 67)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Set Pt"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(772, 165)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 15)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Power (W)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(633, 304)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(48, 16)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Alarm"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Chart4
        '
        Me.Chart4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea4.Name = "ChartArea1"
        Me.Chart4.ChartAreas.Add(ChartArea4)
        Legend4.Enabled = False
        Legend4.Name = "Legend1"
        Me.Chart4.Legends.Add(Legend4)
        Me.Chart4.Location = New System.Drawing.Point(0, 0)
        Me.Chart4.Name = "Chart4"
        Series3.ChartArea = "ChartArea1"
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Me.Chart4.Series.Add(Series3)
        Me.Chart4.Size = New System.Drawing.Size(285, 207)
        Me.Chart4.TabIndex = 54
        Me.Chart4.Text = "Chart4"
        Me.ToolTip1.SetToolTip(Me.Chart4, "Torque and Speed Curves")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label17.Location = New System.Drawing.Point(75, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 13)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "Torque "
        '
        'Logging
        '
        Me.Logging.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Logging.AutoSize = True
        Me.Logging.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Logging.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Logging.Location = New System.Drawing.Point(685, 561)
        Me.Logging.Name = "Logging"
        Me.Logging.Size = New System.Drawing.Size(46, 17)
        Me.Logging.TabIndex = 67
        Me.Logging.Text = "LOG"
        Me.ToolTip1.SetToolTip(Me.Logging, "Turn Loging ON/OFF")
        Me.Logging.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label23.Location = New System.Drawing.Point(656, 285)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 13)
        Me.Label23.TabIndex = 68
        Me.Label23.Text = "Alarm Status"
        '
        'CalBut
        '
        Me.CalBut.Location = New System.Drawing.Point(634, 31)
        Me.CalBut.Name = "CalBut"
        Me.CalBut.Size = New System.Drawing.Size(70, 23)
        Me.CalBut.TabIndex = 69
        Me.CalBut.Text = "Calibrations"
        Me.ToolTip1.SetToolTip(Me.CalBut, "Modifies Torque, Friction, Temp, Inertia, Roller" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pressure, Humidity and other Calibration Factors." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Allows " & _
                "Saving and Loading of alternative cal files. ")
        Me.CalBut.UseVisualStyleBackColor = True
        '
        'TBLinSpd
        '
        Me.TBLinSpd.Location = New System.Drawing.Point(708, 135)
        Me.TBLinSpd.Name = "TBLinSpd"
        Me.TBLinSpd.ReadOnly = True
        Me.TBLinSpd.Size = New System.Drawing.Size(47, 20)
        Me.TBLinSpd.TabIndex = 72
        Me.TBLinSpd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TBLinSpd, "Roller Sufrace Speed in kph")
        '
        'Lkph
        '
        Me.Lkph.AutoSize = True
        Me.Lkph.Location = New System.Drawing.Point(717, 119)
        Me.Lkph.Name = "Lkph"
        Me.Lkph.Size = New System.Drawing.Size(29, 13)
        Me.Lkph.TabIndex = 71
        Me.Lkph.Text = "KPH"
        '
        'VerBox
        '
        Me.VerBox.Location = New System.Drawing.Point(638, 82)
        Me.VerBox.Name = "VerBox"
        Me.VerBox.Size = New System.Drawing.Size(52, 20)
        Me.VerBox.TabIndex = 74
        Me.VerBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBRpmMax
        '
        Me.TBRpmMax.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBRpmMax.Location = New System.Drawing.Point(240, 178)
        Me.TBRpmMax.Name = "TBRpmMax"
        Me.TBRpmMax.Size = New System.Drawing.Size(45, 20)
        Me.TBRpmMax.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.TBRpmMax, "Speed Upper Limit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      for Graph")
        '
        'ButLog
        '
        Me.ButLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButLog.Location = New System.Drawing.Point(391, 557)
        Me.ButLog.Name = "ButLog"
        Me.ButLog.Size = New System.Drawing.Size(55, 23)
        Me.ButLog.TabIndex = 80
        Me.ButLog.Text = "Log File"
        Me.ToolTip1.SetToolTip(Me.ButLog, "Change DataLoging File Name")
        Me.ButLog.UseVisualStyleBackColor = True
        '
        'TBTorqMax
        '
        Me.TBTorqMax.Location = New System.Drawing.Point(4, 2)
        Me.TBTorqMax.Name = "TBTorqMax"
        Me.TBTorqMax.Size = New System.Drawing.Size(45, 20)
        Me.TBTorqMax.TabIndex = 81
        Me.ToolTip1.SetToolTip(Me.TBTorqMax, "Torque Upper Limit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      for Graph")
        '
        'LG4
        '
        Me.LG4.AutoSize = True
        Me.LG4.BackColor = System.Drawing.Color.Transparent
        Me.LG4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LG4.Location = New System.Drawing.Point(486, 30)
        Me.LG4.Name = "LG4"
        Me.LG4.Size = New System.Drawing.Size(61, 16)
        Me.LG4.TabIndex = 83
        Me.LG4.Text = "Throttle"
        Me.LG4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TBG4
        '
        Me.TBG4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBG4.Location = New System.Drawing.Point(514, 115)
        Me.TBG4.Multiline = True
        Me.TBG4.Name = "TBG4"
        Me.TBG4.ReadOnly = True
        Me.TBG4.Size = New System.Drawing.Size(76, 22)
        Me.TBG4.TabIndex = 82
        Me.TBG4.TabStop = False
        Me.TBG4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(645, 66)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 13)
        Me.Label25.TabIndex = 73
        Me.Label25.Text = "Version"
        '
        'TBDynoType
        '
        Me.TBDynoType.Location = New System.Drawing.Point(714, 32)
        Me.TBDynoType.Name = "TBDynoType"
        Me.TBDynoType.Size = New System.Drawing.Size(71, 20)
        Me.TBDynoType.TabIndex = 86
        Me.TBDynoType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TBDynoType, "Dyno Type. Set in Calibrations.")
        '
        'ButSP
        '
        Me.ButSP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButSP.Location = New System.Drawing.Point(351, 595)
        Me.ButSP.Margin = New System.Windows.Forms.Padding(2)
        Me.ButSP.Name = "ButSP"
        Me.ButSP.Size = New System.Drawing.Size(54, 23)
        Me.ButSP.TabIndex = 87
        Me.ButSP.Text = "SEND"
        Me.ToolTip1.SetToolTip(Me.ButSP, "Sends Mode and Setpoint to Controller" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Controller must be in COM mode to use")
        Me.ButSP.UseVisualStyleBackColor = True
        '
        'ButBatRun
        '
        Me.ButBatRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButBatRun.Location = New System.Drawing.Point(680, 591)
        Me.ButBatRun.Name = "ButBatRun"
        Me.ButBatRun.Size = New System.Drawing.Size(48, 23)
        Me.ButBatRun.TabIndex = 88
        Me.ButBatRun.Text = "Batch"
        Me.ToolTip1.SetToolTip(Me.ButBatRun, "Toggle Batch File On/OFF")
        Me.ButBatRun.UseVisualStyleBackColor = True
        '
        'RemCmd
        '
        Me.RemCmd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RemCmd.Location = New System.Drawing.Point(253, 596)
        Me.RemCmd.Name = "RemCmd"
        Me.RemCmd.Size = New System.Drawing.Size(44, 20)
        Me.RemCmd.TabIndex = 89
        Me.RemCmd.Text = "0"
        Me.RemCmd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.RemCmd, "Set Point")
        '
        'CB1
        '
        Me.CB1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CB1.Location = New System.Drawing.Point(10, 596)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(56, 17)
        Me.CB1.TabIndex = 91
        Me.CB1.TabStop = True
        Me.CB1.Text = "ROAD"
        Me.ToolTip1.SetToolTip(Me.CB1, "Road or Pump/Fan Mode")
        Me.CB1.UseVisualStyleBackColor = True
        '
        'CB2
        '
        Me.CB2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CB2.Location = New System.Drawing.Point(68, 596)
        Me.CB2.Name = "CB2"
        Me.CB2.Size = New System.Drawing.Size(56, 17)
        Me.CB2.TabIndex = 92
        Me.CB2.TabStop = True
        Me.CB2.Text = "TORQ"
        Me.ToolTip1.SetToolTip(Me.CB2, "Torque Control Mode")
        Me.CB2.UseVisualStyleBackColor = True
        '
        'CB4
        '
        Me.CB4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CB4.Location = New System.Drawing.Point(181, 596)
        Me.CB4.Name = "CB4"
        Me.CB4.Size = New System.Drawing.Size(49, 17)
        Me.CB4.TabIndex = 94
        Me.CB4.TabStop = True
        Me.CB4.Text = "MAN"
        Me.ToolTip1.SetToolTip(Me.CB4, "Manual Control Mode")
        Me.CB4.UseVisualStyleBackColor = True
        '
        'CB3
        '
        Me.CB3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CB3.Location = New System.Drawing.Point(128, 596)
        Me.CB3.Name = "CB3"
        Me.CB3.Size = New System.Drawing.Size(49, 17)
        Me.CB3.TabIndex = 93
        Me.CB3.TabStop = True
        Me.CB3.Text = "RPM"
        Me.ToolTip1.SetToolTip(Me.CB3, "Speed Control Mode")
        Me.CB3.UseVisualStyleBackColor = True
        '
        'CmdUnit
        '
        Me.CmdUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdUnit.Location = New System.Drawing.Point(325, 599)
        Me.CmdUnit.Name = "CmdUnit"
        Me.CmdUnit.Size = New System.Drawing.Size(38, 17)
        Me.CmdUnit.TabIndex = 95
        Me.CmdUnit.Text = "%"
        '
        'TTLCmd
        '
        Me.TTLCmd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TTLCmd.Location = New System.Drawing.Point(483, 593)
        Me.TTLCmd.Name = "TTLCmd"
        Me.TTLCmd.Size = New System.Drawing.Size(39, 20)
        Me.TTLCmd.TabIndex = 97
        Me.TTLCmd.Text = "0"
        Me.TTLCmd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TTLCmd, "Throttle Position")
        '
        'ButTtlSend
        '
        Me.ButTtlSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButTtlSend.Location = New System.Drawing.Point(548, 592)
        Me.ButTtlSend.Name = "ButTtlSend"
        Me.ButTtlSend.Size = New System.Drawing.Size(62, 23)
        Me.ButTtlSend.TabIndex = 96
        Me.ButTtlSend.Text = "Throttle %"
        Me.ToolTip1.SetToolTip(Me.ButTtlSend, "Sends Throttle Set Point to Controller" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Controller must be in COM mode to use")
        Me.ButTtlSend.UseVisualStyleBackColor = True
        '
        'batlines
        '
        Me.batlines.Location = New System.Drawing.Point(702, 83)
        Me.batlines.Name = "batlines"
        Me.batlines.ReadOnly = True
        Me.batlines.Size = New System.Drawing.Size(51, 20)
        Me.batlines.TabIndex = 100
        Me.batlines.Text = "Local or Remote control"
        Me.batlines.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(706, 67)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(44, 13)
        Me.Label29.TabIndex = 101
        Me.Label29.Text = "Remote"
        '
        'Fuelbut
        '
        Me.Fuelbut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fuelbut.Location = New System.Drawing.Point(4, 554)
        Me.Fuelbut.Name = "Fuelbut"
        Me.Fuelbut.Size = New System.Drawing.Size(35, 23)
        Me.Fuelbut.TabIndex = 103
        Me.Fuelbut.Text = "Fuel "
        Me.ToolTip1.SetToolTip(Me.Fuelbut, "Toggle Fuel reading ON/OFF" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fuel Scale can connect to COM port" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Or come from Analog 1" & _
                "-4, or DAQ channel")
        Me.Fuelbut.UseVisualStyleBackColor = True
        '
        'TBFW
        '
        Me.TBFW.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBFW.Location = New System.Drawing.Point(46, 556)
        Me.TBFW.Name = "TBFW"
        Me.TBFW.ReadOnly = True
        Me.TBFW.Size = New System.Drawing.Size(49, 20)
        Me.TBFW.TabIndex = 102
        Me.ToolTip1.SetToolTip(Me.TBFW, "Instantanious Fuel Weight (g)")
        '
        'TextBox26
        '
        Me.TextBox26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox26.Location = New System.Drawing.Point(143, 556)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.Size = New System.Drawing.Size(56, 20)
        Me.TextBox26.TabIndex = 104
        Me.ToolTip1.SetToolTip(Me.TextBox26, "Average Fuel Consumption")
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(96, 559)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(41, 13)
        Me.Label30.TabIndex = 105
        Me.Label30.Text = "Weight"
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(197, 560)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(34, 13)
        Me.Label31.TabIndex = 106
        Me.Label31.Text = "g/min"
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(283, 560)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 13)
        Me.Label32.TabIndex = 108
        Me.Label32.Text = "g/kWh"
        '
        'TextBox27
        '
        Me.TextBox27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox27.Location = New System.Drawing.Point(239, 556)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ReadOnly = True
        Me.TextBox27.Size = New System.Drawing.Size(42, 20)
        Me.TextBox27.TabIndex = 107
        Me.ToolTip1.SetToolTip(Me.TextBox27, "BSFC")
        '
        'TBLinSpeed
        '
        Me.TBLinSpeed.Location = New System.Drawing.Point(768, 135)
        Me.TBLinSpeed.Name = "TBLinSpeed"
        Me.TBLinSpeed.ReadOnly = True
        Me.TBLinSpeed.Size = New System.Drawing.Size(57, 20)
        Me.TBLinSpeed.TabIndex = 110
        Me.TBLinSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TBLinSpeed, "Odometer")
        '
        'Bodo
        '
        Me.Bodo.Location = New System.Drawing.Point(774, 112)
        Me.Bodo.Name = "Bodo"
        Me.Bodo.Size = New System.Drawing.Size(47, 23)
        Me.Bodo.TabIndex = 111
        Me.Bodo.Text = "KM"
        Me.ToolTip1.SetToolTip(Me.Bodo, "Reset Odometer")
        Me.Bodo.UseVisualStyleBackColor = True
        '
        'ButDrvOn
        '
        Me.ButDrvOn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButDrvOn.Location = New System.Drawing.Point(576, 624)
        Me.ButDrvOn.Name = "ButDrvOn"
        Me.ButDrvOn.Size = New System.Drawing.Size(51, 23)
        Me.ButDrvOn.TabIndex = 113
        Me.ButDrvOn.Text = "DRIVE"
        Me.ToolTip1.SetToolTip(Me.ButDrvOn, "Toggle Drive Cycle Display")
        Me.ButDrvOn.UseVisualStyleBackColor = True
        '
        'TextBox30
        '
        Me.TextBox30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox30.Location = New System.Drawing.Point(636, 624)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.ReadOnly = True
        Me.TextBox30.Size = New System.Drawing.Size(43, 20)
        Me.TextBox30.TabIndex = 114
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox30, "Displays number of cycles run")
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.DarkRed
        Me.Label33.Location = New System.Drawing.Point(150, 2)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(46, 13)
        Me.Label33.TabIndex = 115
        Me.Label33.Text = "Power "
        '
        'SAEBox
        '
        Me.SAEBox.AutoSize = True
        Me.SAEBox.BackColor = System.Drawing.Color.Silver
        Me.SAEBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SAEBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SAEBox.Location = New System.Drawing.Point(868, 166)
        Me.SAEBox.Name = "SAEBox"
        Me.SAEBox.Size = New System.Drawing.Size(45, 17)
        Me.SAEBox.TabIndex = 116
        Me.SAEBox.Text = "SAE"
        Me.ToolTip1.SetToolTip(Me.SAEBox, "Toggle SAE Compensation ON/OFF" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Uses Temp, Press and %RH from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Calibrations or We" & _
                "ather Station")
        Me.SAEBox.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.BUTDnSP)
        Me.Panel1.Controls.Add(Me.BUTUpSp)
        Me.Panel1.Controls.Add(Me.ButTTLDn)
        Me.Panel1.Controls.Add(Me.ButTTLUp)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Location = New System.Drawing.Point(4, 586)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(613, 35)
        Me.Panel1.TabIndex = 117
        '
        'BUTDnSP
        '
        Me.BUTDnSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTDnSP.Location = New System.Drawing.Point(224, 8)
        Me.BUTDnSP.Name = "BUTDnSP"
        Me.BUTDnSP.Size = New System.Drawing.Size(22, 23)
        Me.BUTDnSP.TabIndex = 147
        Me.BUTDnSP.Text = "-"
        Me.ToolTip1.SetToolTip(Me.BUTDnSP, "Decrements the Mode Spesific Set Point")
        Me.BUTDnSP.UseVisualStyleBackColor = True
        '
        'BUTUpSp
        '
        Me.BUTUpSp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTUpSp.Location = New System.Drawing.Point(294, 7)
        Me.BUTUpSp.Name = "BUTUpSp"
        Me.BUTUpSp.Size = New System.Drawing.Size(22, 23)
        Me.BUTUpSp.TabIndex = 146
        Me.BUTUpSp.Text = "+"
        Me.ToolTip1.SetToolTip(Me.BUTUpSp, "Increments the Mode Spesific Set Point")
        Me.BUTUpSp.UseVisualStyleBackColor = True
        '
        'ButTTLDn
        '
        Me.ButTTLDn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTTLDn.Location = New System.Drawing.Point(452, 4)
        Me.ButTTLDn.Name = "ButTTLDn"
        Me.ButTTLDn.Size = New System.Drawing.Size(22, 23)
        Me.ButTTLDn.TabIndex = 145
        Me.ButTTLDn.Text = "-"
        Me.ToolTip1.SetToolTip(Me.ButTTLDn, "Sends Throttle Set Point to Controller" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Controller must be in COM mode to use")
        Me.ButTTLDn.UseVisualStyleBackColor = True
        '
        'ButTTLUp
        '
        Me.ButTTLUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTTLUp.Location = New System.Drawing.Point(519, 3)
        Me.ButTTLUp.Name = "ButTTLUp"
        Me.ButTTLUp.Size = New System.Drawing.Size(22, 23)
        Me.ButTTLUp.TabIndex = 144
        Me.ButTTLUp.Text = "+"
        Me.ToolTip1.SetToolTip(Me.ButTTLUp, "Sends Throttle Set Point to Controller" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Controller must be in COM mode to use")
        Me.ButTTLUp.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(404, 3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(43, 26)
        Me.Label34.TabIndex = 121
        Me.Label34.Text = " COM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MODE"
        '
        'EStop
        '
        Me.EStop.BackColor = System.Drawing.Color.RosyBrown
        Me.EStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EStop.Location = New System.Drawing.Point(637, 121)
        Me.EStop.Name = "EStop"
        Me.EStop.Size = New System.Drawing.Size(60, 23)
        Me.EStop.TabIndex = 118
        Me.EStop.Text = "E-STOP"
        Me.ToolTip1.SetToolTip(Me.EStop, "Raise ALARM")
        Me.EStop.UseVisualStyleBackColor = False
        '
        'AlarmReset
        '
        Me.AlarmReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlarmReset.Location = New System.Drawing.Point(702, 301)
        Me.AlarmReset.Margin = New System.Windows.Forms.Padding(2)
        Me.AlarmReset.Name = "AlarmReset"
        Me.AlarmReset.Size = New System.Drawing.Size(50, 22)
        Me.AlarmReset.TabIndex = 120
        Me.AlarmReset.Text = "Reset"
        Me.ToolTip1.SetToolTip(Me.AlarmReset, "Remote Reset of ALARM state" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Be sure to clear the alarm condition first")
        Me.AlarmReset.UseVisualStyleBackColor = True
        '
        'Lintxt
        '
        Me.Lintxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lintxt.AutoSize = True
        Me.Lintxt.Location = New System.Drawing.Point(732, 549)
        Me.Lintxt.Name = "Lintxt"
        Me.Lintxt.Size = New System.Drawing.Size(42, 13)
        Me.Lintxt.TabIndex = 122
        Me.Lintxt.Text = "Interval"
        '
        'SCF
        '
        Me.SCF.AutoSize = True
        Me.SCF.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SCF.Location = New System.Drawing.Point(889, 184)
        Me.SCF.Name = "SCF"
        Me.SCF.Size = New System.Drawing.Size(20, 12)
        Me.SCF.TabIndex = 126
        Me.SCF.Text = "100"
        Me.ToolTip1.SetToolTip(Me.SCF, "SAE COmpensation Factor (%)")
        '
        'BarfBox
        '
        Me.BarfBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BarfBox.AutoSize = True
        Me.BarfBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BarfBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BarfBox.Location = New System.Drawing.Point(627, 595)
        Me.BarfBox.Name = "BarfBox"
        Me.BarfBox.Size = New System.Drawing.Size(52, 17)
        Me.BarfBox.TabIndex = 127
        Me.BarfBox.Text = "BARF"
        Me.ToolTip1.SetToolTip(Me.BarfBox, "  Batch Auto Run " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "at Program Startup")
        Me.BarfBox.UseVisualStyleBackColor = True
        '
        'LTagline
        '
        Me.LTagline.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.LTagline.Location = New System.Drawing.Point(79, 161)
        Me.LTagline.Name = "LTagline"
        Me.LTagline.Size = New System.Drawing.Size(565, 14)
        Me.LTagline.TabIndex = 130
        Me.LTagline.Text = "NO Comunications with Dyno Controller. Power on, connect and click COM button to " & _
            "select port. "
        Me.LTagline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LTagline, "Resetable Tagline. Set in Calibrations")
        '
        'ComBut
        '
        Me.ComBut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComBut.Location = New System.Drawing.Point(4, 625)
        Me.ComBut.Name = "ComBut"
        Me.ComBut.Size = New System.Drawing.Size(45, 23)
        Me.ComBut.TabIndex = 132
        Me.ComBut.Text = "COM:"
        Me.ToolTip1.SetToolTip(Me.ComBut, "Click to Check or Change" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Com Port & Internet Acess")
        Me.ComBut.UseVisualStyleBackColor = True
        '
        'Lpow
        '
        Me.Lpow.AutoSize = True
        Me.Lpow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lpow.Location = New System.Drawing.Point(891, 138)
        Me.Lpow.Name = "Lpow"
        Me.Lpow.Size = New System.Drawing.Size(26, 13)
        Me.Lpow.TabIndex = 131
        Me.Lpow.Text = "kW"
        Me.ToolTip1.SetToolTip(Me.Lpow, "kW or hp selectable in Calibrations")
        '
        'BuTare
        '
        Me.BuTare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuTare.Location = New System.Drawing.Point(659, 257)
        Me.BuTare.Margin = New System.Windows.Forms.Padding(2)
        Me.BuTare.Name = "BuTare"
        Me.BuTare.Size = New System.Drawing.Size(50, 22)
        Me.BuTare.TabIndex = 135
        Me.BuTare.Text = "TARE"
        Me.ToolTip1.SetToolTip(Me.BuTare, "Zeros the Torque reading")
        Me.BuTare.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(309, 624)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(62, 23)
        Me.Button2.TabIndex = 135
        Me.Button2.Text = "Verbose"
        Me.ToolTip1.SetToolTip(Me.Button2, "Click to put controller in ""Verbose"" mode if not comunicating")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ButEmiss
        '
        Me.ButEmiss.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButEmiss.Location = New System.Drawing.Point(426, 624)
        Me.ButEmiss.Name = "ButEmiss"
        Me.ButEmiss.Size = New System.Drawing.Size(62, 23)
        Me.ButEmiss.TabIndex = 136
        Me.ButEmiss.Text = "Emissions"
        Me.ToolTip1.SetToolTip(Me.ButEmiss, "Turns Emissions Data Reading ON/OFF")
        Me.ButEmiss.UseVisualStyleBackColor = True
        '
        'BatchFile
        '
        Me.BatchFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BatchFile.Location = New System.Drawing.Point(735, 591)
        Me.BatchFile.Name = "BatchFile"
        Me.BatchFile.Size = New System.Drawing.Size(188, 23)
        Me.BatchFile.TabIndex = 139
        Me.BatchFile.Text = "Batch"
        Me.ToolTip1.SetToolTip(Me.BatchFile, "Select Batch File")
        Me.BatchFile.UseVisualStyleBackColor = True
        '
        'DrvCycBox
        '
        Me.DrvCycBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DrvCycBox.Location = New System.Drawing.Point(685, 624)
        Me.DrvCycBox.Name = "DrvCycBox"
        Me.DrvCycBox.Size = New System.Drawing.Size(239, 23)
        Me.DrvCycBox.TabIndex = 140
        Me.DrvCycBox.Text = "Drive On/Off"
        Me.ToolTip1.SetToolTip(Me.DrvCycBox, "Select Drive Cycle File. Format is CSV:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Time, Speed, Load Command (eg. 1.5, 20, R100)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Single hea" & _
                "der row. Comand is optional" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.DrvCycBox.UseVisualStyleBackColor = True
        '
        'CBForce
        '
        Me.CBForce.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBForce.AutoSize = True
        Me.CBForce.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBForce.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CBForce.Location = New System.Drawing.Point(381, 628)
        Me.CBForce.Name = "CBForce"
        Me.CBForce.Size = New System.Drawing.Size(43, 17)
        Me.CBForce.TabIndex = 142
        Me.CBForce.Text = "SIM"
        Me.ToolTip1.SetToolTip(Me.CBForce, "Simulate Comunications to use interface" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "even when dyno controller isn't present. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use COM mode" & _
                " controls for load (MAN)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and Engine Throttle. Simulates a 1.6l" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tuned engine onr AED-200kW Dy" & _
                "namometer")
        Me.CBForce.UseVisualStyleBackColor = True
        '
        'ButAnnotate
        '
        Me.ButAnnotate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButAnnotate.Location = New System.Drawing.Point(650, 230)
        Me.ButAnnotate.Margin = New System.Windows.Forms.Padding(2)
        Me.ButAnnotate.Name = "ButAnnotate"
        Me.ButAnnotate.Size = New System.Drawing.Size(67, 22)
        Me.ButAnnotate.TabIndex = 144
        Me.ButAnnotate.Text = "Anotate"
        Me.ToolTip1.SetToolTip(Me.ButAnnotate, "Add an annotation to the Data Log File")
        Me.ButAnnotate.UseVisualStyleBackColor = True
        '
        'LogIntBox
        '
        Me.LogIntBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogIntBox.Location = New System.Drawing.Point(735, 565)
        Me.LogIntBox.Name = "LogIntBox"
        Me.LogIntBox.Size = New System.Drawing.Size(36, 21)
        Me.LogIntBox.TabIndex = 141
        Me.LogIntBox.Text = "Int"
        Me.ToolTip1.SetToolTip(Me.LogIntBox, "Data Loging Interval:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 = every cycle" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 = ever" & _
                "y 2 cycles")
        Me.LogIntBox.UseVisualStyleBackColor = True
        '
        'Lgear
        '
        Me.Lgear.AutoSize = True
        Me.Lgear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lgear.Location = New System.Drawing.Point(890, 106)
        Me.Lgear.Name = "Lgear"
        Me.Lgear.Size = New System.Drawing.Size(10, 13)
        Me.Lgear.TabIndex = 146
        Me.Lgear.Text = "-"
        Me.ToolTip1.SetToolTip(Me.Lgear, "RPM1/RPM2")
        '
        'ButSav
        '
        Me.ButSav.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButSav.Location = New System.Drawing.Point(334, 557)
        Me.ButSav.Name = "ButSav"
        Me.ButSav.Size = New System.Drawing.Size(45, 23)
        Me.ButSav.TabIndex = 143
        Me.ButSav.Text = "SAVE"
        Me.ToolTip1.SetToolTip(Me.ButSav, "Save Current Data to a File" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.ButSav.UseVisualStyleBackColor = True
        '
        'BuTune
        '
        Me.BuTune.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BuTune.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuTune.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BuTune.Location = New System.Drawing.Point(115, 191)
        Me.BuTune.Margin = New System.Windows.Forms.Padding(0)
        Me.BuTune.Name = "BuTune"
        Me.BuTune.Size = New System.Drawing.Size(52, 19)
        Me.BuTune.TabIndex = 150
        Me.BuTune.Text = "TUNE"
        Me.BuTune.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.BuTune, "Opens Tune Assist screen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.BuTune.UseVisualStyleBackColor = True
        '
        'TBPowMax
        '
        Me.TBPowMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBPowMax.Location = New System.Drawing.Point(837, 135)
        Me.TBPowMax.Name = "TBPowMax"
        Me.TBPowMax.ReadOnly = True
        Me.TBPowMax.Size = New System.Drawing.Size(56, 20)
        Me.TBPowMax.TabIndex = 128
        Me.TBPowMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TBPowMax, "Maximum power measured" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click to Reset")
        '
        'ButOBD
        '
        Me.ButOBD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButOBD.Location = New System.Drawing.Point(525, 624)
        Me.ButOBD.Name = "ButOBD"
        Me.ButOBD.Size = New System.Drawing.Size(41, 23)
        Me.ButOBD.TabIndex = 144
        Me.ButOBD.Text = "OBD"
        Me.ToolTip1.SetToolTip(Me.ButOBD, "Give acess to OBD parameters (if connected)")
        Me.ButOBD.UseVisualStyleBackColor = True
        '
        'PrintBut
        '
        Me.PrintBut.BackgroundImage = My.Resources.Resources.Logo
        Me.PrintBut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PrintBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintBut.Location = New System.Drawing.Point(791, 4)
        Me.PrintBut.Name = "PrintBut"
        Me.PrintBut.Size = New System.Drawing.Size(127, 53)
        Me.PrintBut.TabIndex = 133
        Me.PrintBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.PrintBut, "Prints Screen to a file")
        Me.PrintBut.UseVisualStyleBackColor = True
        '
        'PBG4
        '
        Me.PBG4.BackColor = System.Drawing.Color.Silver
        Me.PBG4.Image = My.Resources.Resources.gage2
        Me.PBG4.Location = New System.Drawing.Point(479, 27)
        Me.PBG4.Name = "PBG4"
        Me.PBG4.Size = New System.Drawing.Size(145, 130)
        Me.PBG4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBG4.TabIndex = 84
        Me.PBG4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PBG4, "Click to change Perameter Displayed")
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox2.Image = My.Resources.Resources.gage2
        Me.PictureBox2.Location = New System.Drawing.Point(756, 161)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(163, 162)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 57
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Power is Total Torque times Speed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Total Torque includes Friction and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Acelleration of the decla" & _
                "red Inertia")
        '
        'PBG1
        '
        Me.PBG1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PBG1.Image = My.Resources.Resources.gage2
        Me.PBG1.Location = New System.Drawing.Point(9, 27)
        Me.PBG1.Name = "PBG1"
        Me.PBG1.Size = New System.Drawing.Size(145, 130)
        Me.PBG1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBG1.TabIndex = 76
        Me.PBG1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PBG1, "Click to change displayed parameter")
        '
        'PBG2
        '
        Me.PBG2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PBG2.Image = My.Resources.Resources.gage2
        Me.PBG2.Location = New System.Drawing.Point(165, 27)
        Me.PBG2.Name = "PBG2"
        Me.PBG2.Size = New System.Drawing.Size(145, 130)
        Me.PBG2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBG2.TabIndex = 77
        Me.PBG2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PBG2, "Click to change Perameter Displayed")
        '
        'PBG3
        '
        Me.PBG3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PBG3.Image = My.Resources.Resources.gage2
        Me.PBG3.Location = New System.Drawing.Point(322, 27)
        Me.PBG3.Name = "PBG3"
        Me.PBG3.Size = New System.Drawing.Size(145, 130)
        Me.PBG3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBG3.TabIndex = 78
        Me.PBG3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PBG3, "Click to change Perameter Displayed")
        '
        'ButPull
        '
        Me.ButPull.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButPull.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButPull.Location = New System.Drawing.Point(1, 189)
        Me.ButPull.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ButPull.Name = "ButPull"
        Me.ButPull.Size = New System.Drawing.Size(51, 20)
        Me.ButPull.TabIndex = 151
        Me.ButPull.Text = "PULL"
        Me.ButPull.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.ButPull, "Opens BIG Torque/Power Graph" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and Chassis Dyno Pull Controls")
        Me.ButPull.UseVisualStyleBackColor = True
        '
        'Clearbox
        '
        Me.Clearbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Clearbox.Appearance = System.Windows.Forms.Appearance.Button
        Me.Clearbox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Clearbox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Clearbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Clearbox.Location = New System.Drawing.Point(229, 1)
        Me.Clearbox.Name = "Clearbox"
        Me.Clearbox.Size = New System.Drawing.Size(55, 20)
        Me.Clearbox.TabIndex = 152
        Me.Clearbox.Text = "CLEAR"
        Me.ToolTip1.SetToolTip(Me.Clearbox, "Clears the Torque-Speed Graph")
        Me.Clearbox.UseVisualStyleBackColor = True
        '
        'Chart3
        '
        Me.Chart3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea3.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea3)
        Me.Chart3.Location = New System.Drawing.Point(8, 4)
        Me.Chart3.Name = "Chart3"
        Series2.ChartArea = "ChartArea1"
        Series2.Name = "Series1"
        Me.Chart3.Series.Add(Series2)
        Me.Chart3.Size = New System.Drawing.Size(622, 163)
        Me.Chart3.TabIndex = 53
        Me.Chart3.Text = "Chart3"
        Me.ToolTip1.SetToolTip(Me.Chart3, "Analog Input History" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0 to 100% of Scale" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from Analogs Cals")
        '
        'AnaBut
        '
        Me.AnaBut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AnaBut.Location = New System.Drawing.Point(266, 183)
        Me.AnaBut.Name = "AnaBut"
        Me.AnaBut.Size = New System.Drawing.Size(54, 23)
        Me.AnaBut.TabIndex = 70
        Me.AnaBut.Text = "Analogs"
        Me.ToolTip1.SetToolTip(Me.AnaBut, "Change Analog Channel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Filters, Scale and Name")
        Me.AnaBut.UseVisualStyleBackColor = True
        '
        'AAlarmArm
        '
        Me.AAlarmArm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AAlarmArm.AutoSize = True
        Me.AAlarmArm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AAlarmArm.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.AAlarmArm.Location = New System.Drawing.Point(328, 181)
        Me.AAlarmArm.Name = "AAlarmArm"
        Me.AAlarmArm.Size = New System.Drawing.Size(77, 30)
        Me.AAlarmArm.TabIndex = 119
        Me.AAlarmArm.Text = "  Analog" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Alarm ARM"
        Me.ToolTip1.SetToolTip(Me.AAlarmArm, "Toggles Analog Triggering" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       of ALARM state")
        Me.AAlarmArm.UseVisualStyleBackColor = True
        '
        'ButDaq
        '
        Me.ButDaq.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButDaq.Location = New System.Drawing.Point(510, 183)
        Me.ButDaq.Name = "ButDaq"
        Me.ButDaq.Size = New System.Drawing.Size(52, 23)
        Me.ButDaq.TabIndex = 121
        Me.ButDaq.Text = "DAQ"
        Me.ToolTip1.SetToolTip(Me.ButDaq, "Turns Extended DAQ ON/OFF" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Must have DAQ present to use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.ButDaq.UseVisualStyleBackColor = True
        '
        'DaqCalBut
        '
        Me.DaqCalBut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DaqCalBut.Location = New System.Drawing.Point(427, 183)
        Me.DaqCalBut.Name = "DaqCalBut"
        Me.DaqCalBut.Size = New System.Drawing.Size(62, 23)
        Me.DaqCalBut.TabIndex = 125
        Me.DaqCalBut.Text = "DAQ CAL"
        Me.ToolTip1.SetToolTip(Me.DaqCalBut, "Sets DAQ Com Port and Number of Channels" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and allows changing of offste, gain, ala" & _
                "rm" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "levels and turning channel logging ON/OFF ")
        Me.DaqCalBut.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Lint)
        Me.Panel2.Controls.Add(Me.LRatio)
        Me.Panel2.Controls.Add(Me.Lgear)
        Me.Panel2.Controls.Add(Me.LVersion)
        Me.Panel2.Controls.Add(Me.ButAnnotate)
        Me.Panel2.Controls.Add(Me.Lemin)
        Me.Panel2.Controls.Add(Me.BuTare)
        Me.Panel2.Controls.Add(Me.PrintBut)
        Me.Panel2.Controls.Add(Me.Lpow)
        Me.Panel2.Controls.Add(Me.LTagline)
        Me.Panel2.Controls.Add(Me.TBPowMax)
        Me.Panel2.Controls.Add(Me.SCF)
        Me.Panel2.Controls.Add(Me.AlarmReset)
        Me.Panel2.Controls.Add(Me.EStop)
        Me.Panel2.Controls.Add(Me.SAEBox)
        Me.Panel2.Controls.Add(Me.Bodo)
        Me.Panel2.Controls.Add(Me.TBLinSpeed)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.batlines)
        Me.Panel2.Controls.Add(Me.TBDynoType)
        Me.Panel2.Controls.Add(Me.LG4)
        Me.Panel2.Controls.Add(Me.TBG4)
        Me.Panel2.Controls.Add(Me.PBG4)
        Me.Panel2.Controls.Add(Me.VerBox)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.TBLinSpd)
        Me.Panel2.Controls.Add(Me.Lkph)
        Me.Panel2.Controls.Add(Me.CalBut)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.TextBox9)
        Me.Panel2.Controls.Add(Me.TextBox8)
        Me.Panel2.Controls.Add(Me.TextBox7)
        Me.Panel2.Controls.Add(Me.Chart2)
        Me.Panel2.Controls.Add(Me.TBG3)
        Me.Panel2.Controls.Add(Me.TBG2)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.TBG1)
        Me.Panel2.Controls.Add(Me.LG3)
        Me.Panel2.Controls.Add(Me.LG2)
        Me.Panel2.Controls.Add(Me.Lrpm2)
        Me.Panel2.Controls.Add(Me.LG1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.PBG1)
        Me.Panel2.Controls.Add(Me.PBG2)
        Me.Panel2.Controls.Add(Me.PBG3)
        Me.Panel2.Location = New System.Drawing.Point(4, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(927, 589)
        Me.Panel2.TabIndex = 134
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel4.AutoSize = True
        Me.Panel4.Controls.Add(Me.LS2)
        Me.Panel4.Controls.Add(Me.LS1)
        Me.Panel4.Controls.Add(Me.LLamb)
        Me.Panel4.Controls.Add(Me.Lnox)
        Me.Panel4.Controls.Add(Me.Lhc)
        Me.Panel4.Controls.Add(Me.Lco)
        Me.Panel4.Controls.Add(Me.Lco2)
        Me.Panel4.Controls.Add(Me.Lo2)
        Me.Panel4.Controls.Add(Me.DaqCalBut)
        Me.Panel4.Controls.Add(Me.DaqBox)
        Me.Panel4.Controls.Add(Me.ButDaq)
        Me.Panel4.Controls.Add(Me.AAlarmArm)
        Me.Panel4.Controls.Add(Me.AnaBut)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Chart3)
        Me.Panel4.Controls.Add(Me.Lana4)
        Me.Panel4.Controls.Add(Me.Lana3)
        Me.Panel4.Controls.Add(Me.Lana2)
        Me.Panel4.Controls.Add(Me.Lana1)
        Me.Panel4.Controls.Add(Me.TBana4)
        Me.Panel4.Controls.Add(Me.TBana3)
        Me.Panel4.Controls.Add(Me.TBana2)
        Me.Panel4.Controls.Add(Me.TBana1)
        Me.Panel4.Location = New System.Drawing.Point(0, 326)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(632, 222)
        Me.Panel4.TabIndex = 152
        '
        'LS2
        '
        Me.LS2.AutoSize = True
        Me.LS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LS2.Location = New System.Drawing.Point(424, 4)
        Me.LS2.Name = "LS2"
        Me.LS2.Size = New System.Drawing.Size(30, 13)
        Me.LS2.TabIndex = 149
        Me.LS2.Text = "OFF"
        '
        'LS1
        '
        Me.LS1.AutoSize = True
        Me.LS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LS1.Location = New System.Drawing.Point(288, 4)
        Me.LS1.Name = "LS1"
        Me.LS1.Size = New System.Drawing.Size(30, 13)
        Me.LS1.TabIndex = 148
        Me.LS1.Text = "OFF"
        '
        'LLamb
        '
        Me.LLamb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LLamb.AutoSize = True
        Me.LLamb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLamb.ForeColor = System.Drawing.Color.Blue
        Me.LLamb.Location = New System.Drawing.Point(496, 154)
        Me.LLamb.Name = "LLamb"
        Me.LLamb.Size = New System.Drawing.Size(30, 13)
        Me.LLamb.TabIndex = 143
        Me.LLamb.Text = "OFF"
        '
        'Lnox
        '
        Me.Lnox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lnox.AutoSize = True
        Me.Lnox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lnox.ForeColor = System.Drawing.Color.Blue
        Me.Lnox.Location = New System.Drawing.Point(418, 154)
        Me.Lnox.Name = "Lnox"
        Me.Lnox.Size = New System.Drawing.Size(30, 13)
        Me.Lnox.TabIndex = 141
        Me.Lnox.Text = "OFF"
        '
        'Lhc
        '
        Me.Lhc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lhc.AutoSize = True
        Me.Lhc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lhc.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Lhc.Location = New System.Drawing.Point(335, 154)
        Me.Lhc.Name = "Lhc"
        Me.Lhc.Size = New System.Drawing.Size(30, 13)
        Me.Lhc.TabIndex = 140
        Me.Lhc.Text = "OFF"
        '
        'Lco
        '
        Me.Lco.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lco.AutoSize = True
        Me.Lco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lco.Location = New System.Drawing.Point(255, 154)
        Me.Lco.Name = "Lco"
        Me.Lco.Size = New System.Drawing.Size(30, 13)
        Me.Lco.TabIndex = 139
        Me.Lco.Text = "OFF"
        '
        'Lco2
        '
        Me.Lco2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lco2.AutoSize = True
        Me.Lco2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lco2.ForeColor = System.Drawing.Color.Red
        Me.Lco2.Location = New System.Drawing.Point(173, 154)
        Me.Lco2.Name = "Lco2"
        Me.Lco2.Size = New System.Drawing.Size(30, 13)
        Me.Lco2.TabIndex = 138
        Me.Lco2.Text = "OFF"
        '
        'Lo2
        '
        Me.Lo2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lo2.AutoSize = True
        Me.Lo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lo2.ForeColor = System.Drawing.Color.DarkGreen
        Me.Lo2.Location = New System.Drawing.Point(93, 154)
        Me.Lo2.Name = "Lo2"
        Me.Lo2.Size = New System.Drawing.Size(30, 13)
        Me.Lo2.TabIndex = 137
        Me.Lo2.Text = "OFF"
        '
        'DaqBox
        '
        Me.DaqBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DaqBox.Location = New System.Drawing.Point(569, 185)
        Me.DaqBox.Name = "DaqBox"
        Me.DaqBox.ReadOnly = True
        Me.DaqBox.Size = New System.Drawing.Size(44, 20)
        Me.DaqBox.TabIndex = 124
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(155, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 13)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "Analog Inputs"
        '
        'Lana4
        '
        Me.Lana4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lana4.AutoSize = True
        Me.Lana4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Lana4.Location = New System.Drawing.Point(195, 178)
        Me.Lana4.Name = "Lana4"
        Me.Lana4.Size = New System.Drawing.Size(49, 13)
        Me.Lana4.TabIndex = 52
        Me.Lana4.Text = "Analog 4"
        '
        'Lana3
        '
        Me.Lana3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lana3.AutoSize = True
        Me.Lana3.ForeColor = System.Drawing.Color.Red
        Me.Lana3.Location = New System.Drawing.Point(136, 178)
        Me.Lana3.Name = "Lana3"
        Me.Lana3.Size = New System.Drawing.Size(49, 13)
        Me.Lana3.TabIndex = 51
        Me.Lana3.Text = "Analog 3"
        '
        'Lana2
        '
        Me.Lana2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lana2.AutoSize = True
        Me.Lana2.ForeColor = System.Drawing.Color.Coral
        Me.Lana2.Location = New System.Drawing.Point(73, 178)
        Me.Lana2.Name = "Lana2"
        Me.Lana2.Size = New System.Drawing.Size(49, 13)
        Me.Lana2.TabIndex = 50
        Me.Lana2.Text = "Analog 2"
        '
        'Lana1
        '
        Me.Lana1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lana1.AutoSize = True
        Me.Lana1.ForeColor = System.Drawing.Color.DarkGreen
        Me.Lana1.Location = New System.Drawing.Point(10, 178)
        Me.Lana1.Name = "Lana1"
        Me.Lana1.Size = New System.Drawing.Size(49, 13)
        Me.Lana1.TabIndex = 49
        Me.Lana1.Text = "Analog 1"
        '
        'TBana4
        '
        Me.TBana4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBana4.Location = New System.Drawing.Point(201, 194)
        Me.TBana4.Name = "TBana4"
        Me.TBana4.Size = New System.Drawing.Size(57, 20)
        Me.TBana4.TabIndex = 43
        Me.TBana4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBana3
        '
        Me.TBana3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBana3.Location = New System.Drawing.Point(138, 194)
        Me.TBana3.Name = "TBana3"
        Me.TBana3.Size = New System.Drawing.Size(57, 20)
        Me.TBana3.TabIndex = 42
        Me.TBana3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBana2
        '
        Me.TBana2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBana2.Location = New System.Drawing.Point(75, 194)
        Me.TBana2.Name = "TBana2"
        Me.TBana2.Size = New System.Drawing.Size(57, 20)
        Me.TBana2.TabIndex = 41
        Me.TBana2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBana1
        '
        Me.TBana1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBana1.Location = New System.Drawing.Point(12, 194)
        Me.TBana1.Name = "TBana1"
        Me.TBana1.Size = New System.Drawing.Size(57, 20)
        Me.TBana1.TabIndex = 40
        Me.TBana1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.AutoSize = True
        Me.Panel3.Controls.Add(Me.Clearbox)
        Me.Panel3.Controls.Add(Me.ButPull)
        Me.Panel3.Controls.Add(Me.BuTune)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.TBTorqMax)
        Me.Panel3.Controls.Add(Me.TBRpmMax)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Chart4)
        Me.Panel3.Location = New System.Drawing.Point(635, 330)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(285, 210)
        Me.Panel3.TabIndex = 151
        '
        'Lint
        '
        Me.Lint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lint.AutoSize = True
        Me.Lint.Location = New System.Drawing.Point(872, 543)
        Me.Lint.Name = "Lint"
        Me.Lint.Size = New System.Drawing.Size(42, 13)
        Me.Lint.TabIndex = 144
        Me.Lint.Text = "Interval"
        '
        'LRatio
        '
        Me.LRatio.AutoSize = True
        Me.LRatio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRatio.Location = New System.Drawing.Point(857, 106)
        Me.LRatio.Name = "LRatio"
        Me.LRatio.Size = New System.Drawing.Size(10, 13)
        Me.LRatio.TabIndex = 147
        Me.LRatio.Text = "-"
        '
        'LVersion
        '
        Me.LVersion.AutoSize = True
        Me.LVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVersion.Location = New System.Drawing.Point(755, 9)
        Me.LVersion.Name = "LVersion"
        Me.LVersion.Size = New System.Drawing.Size(26, 13)
        Me.LVersion.TabIndex = 145
        Me.LVersion.Text = "V60"
        '
        'Lemin
        '
        Me.Lemin.AutoSize = True
        Me.Lemin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lemin.ForeColor = System.Drawing.Color.Red
        Me.Lemin.Location = New System.Drawing.Point(121, 314)
        Me.Lemin.Name = "Lemin"
        Me.Lemin.Size = New System.Drawing.Size(0, 13)
        Me.Lemin.TabIndex = 142
        '
        'Lemion
        '
        Me.Lemion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lemion.AutoSize = True
        Me.Lemion.Location = New System.Drawing.Point(489, 628)
        Me.Lemion.Name = "Lemion"
        Me.Lemion.Size = New System.Drawing.Size(27, 13)
        Me.Lemion.TabIndex = 138
        Me.Lemion.Text = "OFF"
        '
        'DynoMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(925, 648)
        Me.Controls.Add(Me.ButSP)
        Me.Controls.Add(Me.ButOBD)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ButSav)
        Me.Controls.Add(Me.CBForce)
        Me.Controls.Add(Me.LogIntBox)
        Me.Controls.Add(Me.DrvCycBox)
        Me.Controls.Add(Me.BatchFile)
        Me.Controls.Add(Me.Lemion)
        Me.Controls.Add(Me.ButEmiss)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ComBut)
        Me.Controls.Add(Me.BarfBox)
        Me.Controls.Add(Me.Lintxt)
        Me.Controls.Add(Me.TextBox30)
        Me.Controls.Add(Me.ButDrvOn)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.TextBox27)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.TextBox26)
        Me.Controls.Add(Me.Fuelbut)
        Me.Controls.Add(Me.TBFW)
        Me.Controls.Add(Me.TTLCmd)
        Me.Controls.Add(Me.ButTtlSend)
        Me.Controls.Add(Me.CmdUnit)
        Me.Controls.Add(Me.CB4)
        Me.Controls.Add(Me.CB3)
        Me.Controls.Add(Me.CB2)
        Me.Controls.Add(Me.CB1)
        Me.Controls.Add(Me.RemCmd)
        Me.Controls.Add(Me.ButBatRun)
        Me.Controls.Add(Me.ButLog)
        Me.Controls.Add(Me.Logging)
        Me.Controls.Add(Me.TimeBox)
        Me.Controls.Add(Me.ButEx)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DynoMonitor"
        Me.Text = "DynoMon-5"
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PBG4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBG1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBG2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBG3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
