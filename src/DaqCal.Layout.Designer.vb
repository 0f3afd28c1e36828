Partial Class DaqCal
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DaqCal))
        Me.GotDaq = New System.Windows.Forms.CheckBox()
        Me.DCBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DPBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Combox = New System.Windows.Forms.Label()
        Me.ButAnaClose = New System.Windows.Forms.Button()
        Me.DAQAlarmBox = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DBBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TB17 = New System.Windows.Forms.TextBox()
        Me.TB16 = New System.Windows.Forms.TextBox()
        Me.TB15 = New System.Windows.Forms.TextBox()
        Me.TB14 = New System.Windows.Forms.TextBox()
        Me.TB13 = New System.Windows.Forms.TextBox()
        Me.TB12 = New System.Windows.Forms.TextBox()
        Me.TB11 = New System.Windows.Forms.TextBox()
        Me.TB10 = New System.Windows.Forms.TextBox()
        Me.TB9 = New System.Windows.Forms.TextBox()
        Me.TB8 = New System.Windows.Forms.TextBox()
        Me.TB7 = New System.Windows.Forms.TextBox()
        Me.TB6 = New System.Windows.Forms.TextBox()
        Me.TB5 = New System.Windows.Forms.TextBox()
        Me.TB4 = New System.Windows.Forms.TextBox()
        Me.TB3 = New System.Windows.Forms.TextBox()
        Me.TB2 = New System.Windows.Forms.TextBox()
        Me.TB1 = New System.Windows.Forms.TextBox()
        Me.tb18 = New System.Windows.Forms.TextBox()
        Me.TB19 = New System.Windows.Forms.TextBox()
        Me.tf19 = New System.Windows.Forms.TextBox()
        Me.tf18 = New System.Windows.Forms.TextBox()
        Me.tf17 = New System.Windows.Forms.TextBox()
        Me.tf16 = New System.Windows.Forms.TextBox()
        Me.tf15 = New System.Windows.Forms.TextBox()
        Me.tf14 = New System.Windows.Forms.TextBox()
        Me.tf13 = New System.Windows.Forms.TextBox()
        Me.tf12 = New System.Windows.Forms.TextBox()
        Me.tf11 = New System.Windows.Forms.TextBox()
        Me.tf10 = New System.Windows.Forms.TextBox()
        Me.tf9 = New System.Windows.Forms.TextBox()
        Me.tf8 = New System.Windows.Forms.TextBox()
        Me.tf7 = New System.Windows.Forms.TextBox()
        Me.tf6 = New System.Windows.Forms.TextBox()
        Me.tf5 = New System.Windows.Forms.TextBox()
        Me.tf4 = New System.Windows.Forms.TextBox()
        Me.tf3 = New System.Windows.Forms.TextBox()
        Me.tf2 = New System.Windows.Forms.TextBox()
        Me.TF1 = New System.Windows.Forms.TextBox()
        Me.tz19 = New System.Windows.Forms.TextBox()
        Me.tz18 = New System.Windows.Forms.TextBox()
        Me.tz17 = New System.Windows.Forms.TextBox()
        Me.tz16 = New System.Windows.Forms.TextBox()
        Me.tz15 = New System.Windows.Forms.TextBox()
        Me.tz14 = New System.Windows.Forms.TextBox()
        Me.tz13 = New System.Windows.Forms.TextBox()
        Me.tz12 = New System.Windows.Forms.TextBox()
        Me.tz11 = New System.Windows.Forms.TextBox()
        Me.tz10 = New System.Windows.Forms.TextBox()
        Me.tz9 = New System.Windows.Forms.TextBox()
        Me.tz8 = New System.Windows.Forms.TextBox()
        Me.tz7 = New System.Windows.Forms.TextBox()
        Me.tz6 = New System.Windows.Forms.TextBox()
        Me.tz5 = New System.Windows.Forms.TextBox()
        Me.tz4 = New System.Windows.Forms.TextBox()
        Me.tz3 = New System.Windows.Forms.TextBox()
        Me.tz2 = New System.Windows.Forms.TextBox()
        Me.tz1 = New System.Windows.Forms.TextBox()
        Me.ta19 = New System.Windows.Forms.TextBox()
        Me.ta18 = New System.Windows.Forms.TextBox()
        Me.ta17 = New System.Windows.Forms.TextBox()
        Me.ta16 = New System.Windows.Forms.TextBox()
        Me.ta15 = New System.Windows.Forms.TextBox()
        Me.ta14 = New System.Windows.Forms.TextBox()
        Me.ta13 = New System.Windows.Forms.TextBox()
        Me.ta12 = New System.Windows.Forms.TextBox()
        Me.ta11 = New System.Windows.Forms.TextBox()
        Me.ta10 = New System.Windows.Forms.TextBox()
        Me.ta9 = New System.Windows.Forms.TextBox()
        Me.ta8 = New System.Windows.Forms.TextBox()
        Me.ta7 = New System.Windows.Forms.TextBox()
        Me.ta6 = New System.Windows.Forms.TextBox()
        Me.ta5 = New System.Windows.Forms.TextBox()
        Me.ta4 = New System.Windows.Forms.TextBox()
        Me.ta3 = New System.Windows.Forms.TextBox()
        Me.ta2 = New System.Windows.Forms.TextBox()
        Me.Ta1 = New System.Windows.Forms.TextBox()
        Me.CB1 = New System.Windows.Forms.CheckBox()
        Me.cb2 = New System.Windows.Forms.CheckBox()
        Me.cb3 = New System.Windows.Forms.CheckBox()
        Me.cb6 = New System.Windows.Forms.CheckBox()
        Me.cb5 = New System.Windows.Forms.CheckBox()
        Me.cb4 = New System.Windows.Forms.CheckBox()
        Me.cb9 = New System.Windows.Forms.CheckBox()
        Me.cb8 = New System.Windows.Forms.CheckBox()
        Me.cb7 = New System.Windows.Forms.CheckBox()
        Me.cb18 = New System.Windows.Forms.CheckBox()
        Me.cb17 = New System.Windows.Forms.CheckBox()
        Me.cb16 = New System.Windows.Forms.CheckBox()
        Me.cb15 = New System.Windows.Forms.CheckBox()
        Me.cb14 = New System.Windows.Forms.CheckBox()
        Me.cb13 = New System.Windows.Forms.CheckBox()
        Me.cb12 = New System.Windows.Forms.CheckBox()
        Me.cb11 = New System.Windows.Forms.CheckBox()
        Me.cb10 = New System.Windows.Forms.CheckBox()
        Me.cb19 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ts19 = New System.Windows.Forms.TextBox()
        Me.ts18 = New System.Windows.Forms.TextBox()
        Me.ts17 = New System.Windows.Forms.TextBox()
        Me.ts16 = New System.Windows.Forms.TextBox()
        Me.ts15 = New System.Windows.Forms.TextBox()
        Me.ts14 = New System.Windows.Forms.TextBox()
        Me.ts13 = New System.Windows.Forms.TextBox()
        Me.ts12 = New System.Windows.Forms.TextBox()
        Me.ts11 = New System.Windows.Forms.TextBox()
        Me.ts10 = New System.Windows.Forms.TextBox()
        Me.ts9 = New System.Windows.Forms.TextBox()
        Me.ts8 = New System.Windows.Forms.TextBox()
        Me.ts7 = New System.Windows.Forms.TextBox()
        Me.ts6 = New System.Windows.Forms.TextBox()
        Me.ts5 = New System.Windows.Forms.TextBox()
        Me.ts4 = New System.Windows.Forms.TextBox()
        Me.ts3 = New System.Windows.Forms.TextBox()
        Me.ts2 = New System.Windows.Forms.TextBox()
        Me.ts1 = New System.Windows.Forms.TextBox()
        Me.dl19 = New System.Windows.Forms.TextBox()
        Me.dl18 = New System.Windows.Forms.TextBox()
        Me.dl17 = New System.Windows.Forms.TextBox()
        Me.dl16 = New System.Windows.Forms.TextBox()
        Me.dl15 = New System.Windows.Forms.TextBox()
        Me.dl14 = New System.Windows.Forms.TextBox()
        Me.dl13 = New System.Windows.Forms.TextBox()
        Me.dl12 = New System.Windows.Forms.TextBox()
        Me.dl11 = New System.Windows.Forms.TextBox()
        Me.dl10 = New System.Windows.Forms.TextBox()
        Me.dl9 = New System.Windows.Forms.TextBox()
        Me.dl8 = New System.Windows.Forms.TextBox()
        Me.dl7 = New System.Windows.Forms.TextBox()
        Me.dl6 = New System.Windows.Forms.TextBox()
        Me.dl5 = New System.Windows.Forms.TextBox()
        Me.Dl4 = New System.Windows.Forms.TextBox()
        Me.dl3 = New System.Windows.Forms.TextBox()
        Me.dl2 = New System.Windows.Forms.TextBox()
        Me.DL1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.DL20 = New System.Windows.Forms.TextBox()
        Me.TS20 = New System.Windows.Forms.TextBox()
        Me.CB20 = New System.Windows.Forms.CheckBox()
        Me.TZ20 = New System.Windows.Forms.TextBox()
        Me.TA20 = New System.Windows.Forms.TextBox()
        Me.TF20 = New System.Windows.Forms.TextBox()
        Me.TB20 = New System.Windows.Forms.TextBox()
        Me.dl40 = New System.Windows.Forms.TextBox()
        Me.ts40 = New System.Windows.Forms.TextBox()
        Me.cb40 = New System.Windows.Forms.CheckBox()
        Me.tz40 = New System.Windows.Forms.TextBox()
        Me.ta40 = New System.Windows.Forms.TextBox()
        Me.tf40 = New System.Windows.Forms.TextBox()
        Me.tb40 = New System.Windows.Forms.TextBox()
        Me.dl39 = New System.Windows.Forms.TextBox()
        Me.dl38 = New System.Windows.Forms.TextBox()
        Me.dl37 = New System.Windows.Forms.TextBox()
        Me.dl36 = New System.Windows.Forms.TextBox()
        Me.dl35 = New System.Windows.Forms.TextBox()
        Me.dl34 = New System.Windows.Forms.TextBox()
        Me.dl33 = New System.Windows.Forms.TextBox()
        Me.dl32 = New System.Windows.Forms.TextBox()
        Me.dl31 = New System.Windows.Forms.TextBox()
        Me.dl30 = New System.Windows.Forms.TextBox()
        Me.dl29 = New System.Windows.Forms.TextBox()
        Me.dl28 = New System.Windows.Forms.TextBox()
        Me.dl27 = New System.Windows.Forms.TextBox()
        Me.dl26 = New System.Windows.Forms.TextBox()
        Me.dl25 = New System.Windows.Forms.TextBox()
        Me.dl24 = New System.Windows.Forms.TextBox()
        Me.dl23 = New System.Windows.Forms.TextBox()
        Me.dl22 = New System.Windows.Forms.TextBox()
        Me.DL21 = New System.Windows.Forms.TextBox()
        Me.ts39 = New System.Windows.Forms.TextBox()
        Me.ts38 = New System.Windows.Forms.TextBox()
        Me.ts37 = New System.Windows.Forms.TextBox()
        Me.ts36 = New System.Windows.Forms.TextBox()
        Me.ts35 = New System.Windows.Forms.TextBox()
        Me.ts34 = New System.Windows.Forms.TextBox()
        Me.ts33 = New System.Windows.Forms.TextBox()
        Me.ts32 = New System.Windows.Forms.TextBox()
        Me.ts31 = New System.Windows.Forms.TextBox()
        Me.ts30 = New System.Windows.Forms.TextBox()
        Me.ts29 = New System.Windows.Forms.TextBox()
        Me.ts28 = New System.Windows.Forms.TextBox()
        Me.ts27 = New System.Windows.Forms.TextBox()
        Me.ts26 = New System.Windows.Forms.TextBox()
        Me.ts25 = New System.Windows.Forms.TextBox()
        Me.ts24 = New System.Windows.Forms.TextBox()
        Me.ts23 = New System.Windows.Forms.TextBox()
        Me.Ts22 = New System.Windows.Forms.TextBox()
        Me.TS21 = New System.Windows.Forms.TextBox()
        Me.cb39 = New System.Windows.Forms.CheckBox()
        Me.cb38 = New System.Windows.Forms.CheckBox()
        Me.cb37 = New System.Windows.Forms.CheckBox()
        Me.cb36 = New System.Windows.Forms.CheckBox()
        Me.cb35 = New System.Windows.Forms.CheckBox()
        Me.cb34 = New System.Windows.Forms.CheckBox()
        Me.cb33 = New System.Windows.Forms.CheckBox()
        Me.cb32 = New System.Windows.Forms.CheckBox()
        Me.cb31 = New System.Windows.Forms.CheckBox()
        Me.cb30 = New System.Windows.Forms.CheckBox()
        Me.cb29 = New System.Windows.Forms.CheckBox()
        Me.cb28 = New System.Windows.Forms.CheckBox()
        Me.cb27 = New System.Windows.Forms.CheckBox()
        Me.cb26 = New System.Windows.Forms.CheckBox()
        Me.cb25 = New System.Windows.Forms.CheckBox()
        Me.CB24 = New System.Windows.Forms.CheckBox()
        Me.CB23 = New System.Windows.Forms.CheckBox()
        Me.cb22 = New System.Windows.Forms.CheckBox()
        Me.CB21 = New System.Windows.Forms.CheckBox()
        Me.tz39 = New System.Windows.Forms.TextBox()
        Me.tz38 = New System.Windows.Forms.TextBox()
        Me.tz37 = New System.Windows.Forms.TextBox()
        Me.tz36 = New System.Windows.Forms.TextBox()
        Me.tz35 = New System.Windows.Forms.TextBox()
        Me.tz34 = New System.Windows.Forms.TextBox()
        Me.tz33 = New System.Windows.Forms.TextBox()
        Me.tz32 = New System.Windows.Forms.TextBox()
        Me.tz31 = New System.Windows.Forms.TextBox()
        Me.tz30 = New System.Windows.Forms.TextBox()
        Me.tz29 = New System.Windows.Forms.TextBox()
        Me.tz28 = New System.Windows.Forms.TextBox()
        Me.tz27 = New System.Windows.Forms.TextBox()
        Me.tz26 = New System.Windows.Forms.TextBox()
        Me.tz25 = New System.Windows.Forms.TextBox()
        Me.tz24 = New System.Windows.Forms.TextBox()
        Me.tz23 = New System.Windows.Forms.TextBox()
        Me.tz22 = New System.Windows.Forms.TextBox()
        Me.TZ21 = New System.Windows.Forms.TextBox()
        Me.ta39 = New System.Windows.Forms.TextBox()
        Me.ta38 = New System.Windows.Forms.TextBox()
        Me.ta37 = New System.Windows.Forms.TextBox()
        Me.ta36 = New System.Windows.Forms.TextBox()
        Me.ta35 = New System.Windows.Forms.TextBox()
        Me.ta34 = New System.Windows.Forms.TextBox()
        Me.ta33 = New System.Windows.Forms.TextBox()
        Me.ta32 = New System.Windows.Forms.TextBox()
        Me.ta31 = New System.Windows.Forms.TextBox()
        Me.ta30 = New System.Windows.Forms.TextBox()
        Me.ta29 = New System.Windows.Forms.TextBox()
        Me.ta28 = New System.Windows.Forms.TextBox()
        Me.ta27 = New System.Windows.Forms.TextBox()
        Me.ta26 = New System.Windows.Forms.TextBox()
        Me.ta25 = New System.Windows.Forms.TextBox()
        Me.ta24 = New System.Windows.Forms.TextBox()
        Me.ta23 = New System.Windows.Forms.TextBox()
        Me.ta22 = New System.Windows.Forms.TextBox()
        Me.TA21 = New System.Windows.Forms.TextBox()
        Me.tf39 = New System.Windows.Forms.TextBox()
        Me.tf38 = New System.Windows.Forms.TextBox()
        Me.tf37 = New System.Windows.Forms.TextBox()
        Me.tf36 = New System.Windows.Forms.TextBox()
        Me.tf35 = New System.Windows.Forms.TextBox()
        Me.tf34 = New System.Windows.Forms.TextBox()
        Me.tf33 = New System.Windows.Forms.TextBox()
        Me.tf32 = New System.Windows.Forms.TextBox()
        Me.tf31 = New System.Windows.Forms.TextBox()
        Me.tf30 = New System.Windows.Forms.TextBox()
        Me.tf29 = New System.Windows.Forms.TextBox()
        Me.tf28 = New System.Windows.Forms.TextBox()
        Me.tf27 = New System.Windows.Forms.TextBox()
        Me.tf26 = New System.Windows.Forms.TextBox()
        Me.tf25 = New System.Windows.Forms.TextBox()
        Me.tf24 = New System.Windows.Forms.TextBox()
        Me.tf23 = New System.Windows.Forms.TextBox()
        Me.tf22 = New System.Windows.Forms.TextBox()
        Me.TF21 = New System.Windows.Forms.TextBox()
        Me.tb39 = New System.Windows.Forms.TextBox()
        Me.tb38 = New System.Windows.Forms.TextBox()
        Me.tb37 = New System.Windows.Forms.TextBox()
        Me.tb36 = New System.Windows.Forms.TextBox()
        Me.tb35 = New System.Windows.Forms.TextBox()
        Me.tb34 = New System.Windows.Forms.TextBox()
        Me.tb33 = New System.Windows.Forms.TextBox()
        Me.tb32 = New System.Windows.Forms.TextBox()
        Me.tb31 = New System.Windows.Forms.TextBox()
        Me.tb30 = New System.Windows.Forms.TextBox()
        Me.tb29 = New System.Windows.Forms.TextBox()
        Me.tb28 = New System.Windows.Forms.TextBox()
        Me.tb27 = New System.Windows.Forms.TextBox()
        Me.tb26 = New System.Windows.Forms.TextBox()
        Me.tb25 = New System.Windows.Forms.TextBox()
        Me.tb24 = New System.Windows.Forms.TextBox()
        Me.tb23 = New System.Windows.Forms.TextBox()
        Me.tb22 = New System.Windows.Forms.TextBox()
        Me.TB21 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'GotDaq
        '
        Me.GotDaq.AutoSize = True
        Me.GotDaq.Location = New System.Drawing.Point(27, 5)
        Me.GotDaq.Name = "GotDaq"
        Me.GotDaq.Size = New System.Drawing.Size(88, 17)
        Me.GotDaq.TabIndex = 0
        Me.GotDaq.Text = "DAQ Present"
        Me.ToolTip1.SetToolTip(Me.GotDaq, "Click ON to allow reading from extended DAQ")
        Me.GotDaq.UseVisualStyleBackColor = True
        '
        'DCBox
        '
        Me.DCBox.Location = New System.Drawing.Point(346, 6)
        Me.DCBox.Name = "DCBox"
        Me.DCBox.Size = New System.Drawing.Size(38, 20)
        Me.DCBox.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(265, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "DAQ Channels"
        Me.ToolTip1.SetToolTip(Me.Label1, "Number of Channels in your extended DAQ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Usually 16, or 19 with SAE Weather S" & _
        "tation ")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(838, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "DAQCom  Port"
        '
        'DPBox
        '
        Me.DPBox.Location = New System.Drawing.Point(922, 4)
        Me.DPBox.Name = "DPBox"
        Me.DPBox.Size = New System.Drawing.Size(34, 20)
        Me.DPBox.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.DPBox, "This is the Serial Com Port for the DAQ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Usually 3-20. Available ports should b" & _
        "e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "shown to the right of this box. ")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(226, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Check DAQ Present only if DAQ is connected." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Combox
        '
        Me.Combox.AutoSize = True
        Me.Combox.Location = New System.Drawing.Point(436, 9)
        Me.Combox.Name = "Combox"
        Me.Combox.Size = New System.Drawing.Size(54, 13)
        Me.Combox.TabIndex = 6
        Me.Combox.Text = "Com ports"
        '
        'ButAnaClose
        '
        Me.ButAnaClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButAnaClose.Location = New System.Drawing.Point(1049, 218)
        Me.ButAnaClose.Name = "ButAnaClose"
        Me.ButAnaClose.Size = New System.Drawing.Size(48, 23)
        Me.ButAnaClose.TabIndex = 43
        Me.ButAnaClose.Text = "Close"
        Me.ButAnaClose.UseVisualStyleBackColor = True
        '
        'DAQAlarmBox
        '
        Me.DAQAlarmBox.AutoSize = True
        Me.DAQAlarmBox.Location = New System.Drawing.Point(136, 5)
        Me.DAQAlarmBox.Name = "DAQAlarmBox"
        Me.DAQAlarmBox.Size = New System.Drawing.Size(105, 17)
        Me.DAQAlarmBox.TabIndex = 44
        Me.DAQAlarmBox.Text = "DAQ Alarm ARM"
        Me.ToolTip1.SetToolTip(Me.DAQAlarmBox, "Click ON to allow ALARM based on Extended DAQ Values")
        Me.DAQAlarmBox.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(962, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "DAQ Baud"
        '
        'DBBox
        '
        Me.DBBox.Location = New System.Drawing.Point(1032, 4)
        Me.DBBox.Name = "DBBox"
        Me.DBBox.Size = New System.Drawing.Size(62, 20)
        Me.DBBox.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.DBBox, "Typically 19200 or 38400")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(966, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 13)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "19200, 38400 or 115200"
        '
        'TB17
        '
        Me.TB17.Location = New System.Drawing.Point(894, 115)
        Me.TB17.Name = "TB17"
        Me.TB17.Size = New System.Drawing.Size(46, 20)
        Me.TB17.TabIndex = 85
        '
        'TB16
        '
        Me.TB16.Location = New System.Drawing.Point(841, 115)
        Me.TB16.Name = "TB16"
        Me.TB16.Size = New System.Drawing.Size(46, 20)
        Me.TB16.TabIndex = 83
        '
        'TB15
        '
        Me.TB15.Location = New System.Drawing.Point(789, 115)
        Me.TB15.Name = "TB15"
        Me.TB15.Size = New System.Drawing.Size(46, 20)
        Me.TB15.TabIndex = 81
        '
        'TB14
        '
        Me.TB14.Location = New System.Drawing.Point(737, 115)
        Me.TB14.Name = "TB14"
        Me.TB14.Size = New System.Drawing.Size(46, 20)
        Me.TB14.TabIndex = 78
        '
        'TB13
        '
        Me.TB13.Location = New System.Drawing.Point(685, 115)
        Me.TB13.Name = "TB13"
        Me.TB13.Size = New System.Drawing.Size(46, 20)
        Me.TB13.TabIndex = 76
        '
        'TB12
        '
        Me.TB12.Location = New System.Drawing.Point(633, 115)
        Me.TB12.Name = "TB12"
        Me.TB12.Size = New System.Drawing.Size(46, 20)
        Me.TB12.TabIndex = 74
        '
        'TB11
        '
        Me.TB11.Location = New System.Drawing.Point(581, 115)
        Me.TB11.Name = "TB11"
        Me.TB11.Size = New System.Drawing.Size(46, 20)
        Me.TB11.TabIndex = 72
        '
        'TB10
        '
        Me.TB10.Location = New System.Drawing.Point(529, 115)
        Me.TB10.Name = "TB10"
        Me.TB10.Size = New System.Drawing.Size(46, 20)
        Me.TB10.TabIndex = 70
        '
        'TB9
        '
        Me.TB9.Location = New System.Drawing.Point(477, 115)
        Me.TB9.Name = "TB9"
        Me.TB9.Size = New System.Drawing.Size(46, 20)
        Me.TB9.TabIndex = 68
        '
        'TB8
        '
        Me.TB8.Location = New System.Drawing.Point(425, 115)
        Me.TB8.Name = "TB8"
        Me.TB8.Size = New System.Drawing.Size(46, 20)
        Me.TB8.TabIndex = 66
        '
        'TB7
        '
        Me.TB7.Location = New System.Drawing.Point(373, 115)
        Me.TB7.Name = "TB7"
        Me.TB7.Size = New System.Drawing.Size(46, 20)
        Me.TB7.TabIndex = 64
        '
        'TB6
        '
        Me.TB6.Location = New System.Drawing.Point(321, 115)
        Me.TB6.Name = "TB6"
        Me.TB6.Size = New System.Drawing.Size(46, 20)
        Me.TB6.TabIndex = 62
        '
        'TB5
        '
        Me.TB5.Location = New System.Drawing.Point(269, 115)
        Me.TB5.Name = "TB5"
        Me.TB5.Size = New System.Drawing.Size(46, 20)
        Me.TB5.TabIndex = 60
        '
        'TB4
        '
        Me.TB4.Location = New System.Drawing.Point(217, 115)
        Me.TB4.Name = "TB4"
        Me.TB4.Size = New System.Drawing.Size(46, 20)
        Me.TB4.TabIndex = 58
        '
        'TB3
        '
        Me.TB3.Location = New System.Drawing.Point(165, 115)
        Me.TB3.Name = "TB3"
        Me.TB3.Size = New System.Drawing.Size(46, 20)
        Me.TB3.TabIndex = 56
        '
        'TB2
        '
        Me.TB2.Location = New System.Drawing.Point(113, 115)
        Me.TB2.Name = "TB2"
        Me.TB2.Size = New System.Drawing.Size(46, 20)
        Me.TB2.TabIndex = 54
        '
        'TB1
        '
        Me.TB1.Location = New System.Drawing.Point(62, 115)
        Me.TB1.Name = "TB1"
        Me.TB1.Size = New System.Drawing.Size(46, 20)
        Me.TB1.TabIndex = 52
        '
        'tb18
        '
        Me.tb18.Location = New System.Drawing.Point(946, 115)
        Me.tb18.Name = "tb18"
        Me.tb18.Size = New System.Drawing.Size(46, 20)
        Me.tb18.TabIndex = 87
        '
        'TB19
        '
        Me.TB19.Location = New System.Drawing.Point(998, 115)
        Me.TB19.Name = "TB19"
        Me.TB19.Size = New System.Drawing.Size(46, 20)
        Me.TB19.TabIndex = 89
        '
        'tf19
        '
        Me.tf19.Location = New System.Drawing.Point(998, 90)
        Me.tf19.Name = "tf19"
        Me.tf19.Size = New System.Drawing.Size(46, 20)
        Me.tf19.TabIndex = 108
        '
        'tf18
        '
        Me.tf18.Location = New System.Drawing.Point(946, 90)
        Me.tf18.Name = "tf18"
        Me.tf18.Size = New System.Drawing.Size(46, 20)
        Me.tf18.TabIndex = 107
        '
        'tf17
        '
        Me.tf17.Location = New System.Drawing.Point(894, 90)
        Me.tf17.Name = "tf17"
        Me.tf17.Size = New System.Drawing.Size(46, 20)
        Me.tf17.TabIndex = 106
        '
        'tf16
        '
        Me.tf16.Location = New System.Drawing.Point(841, 90)
        Me.tf16.Name = "tf16"
        Me.tf16.Size = New System.Drawing.Size(46, 20)
        Me.tf16.TabIndex = 105
        '
        'tf15
        '
        Me.tf15.Location = New System.Drawing.Point(789, 90)
        Me.tf15.Name = "tf15"
        Me.tf15.Size = New System.Drawing.Size(46, 20)
        Me.tf15.TabIndex = 104
        '
        'tf14
        '
        Me.tf14.Location = New System.Drawing.Point(737, 90)
        Me.tf14.Name = "tf14"
        Me.tf14.Size = New System.Drawing.Size(46, 20)
        Me.tf14.TabIndex = 103
        '
        'tf13
        '
        Me.tf13.Location = New System.Drawing.Point(685, 90)
        Me.tf13.Name = "tf13"
        Me.tf13.Size = New System.Drawing.Size(46, 20)
        Me.tf13.TabIndex = 102
        '
        'tf12
        '
        Me.tf12.Location = New System.Drawing.Point(633, 90)
        Me.tf12.Name = "tf12"
        Me.tf12.Size = New System.Drawing.Size(46, 20)
        Me.tf12.TabIndex = 101
        '
        'tf11
        '
        Me.tf11.Location = New System.Drawing.Point(581, 90)
        Me.tf11.Name = "tf11"
        Me.tf11.Size = New System.Drawing.Size(46, 20)
        Me.tf11.TabIndex = 100
        '
        'tf10
        '
        Me.tf10.Location = New System.Drawing.Point(529, 90)
        Me.tf10.Name = "tf10"
        Me.tf10.Size = New System.Drawing.Size(46, 20)
        Me.tf10.TabIndex = 99
        '
        'tf9
        '
        Me.tf9.Location = New System.Drawing.Point(477, 90)
        Me.tf9.Name = "tf9"
        Me.tf9.Size = New System.Drawing.Size(46, 20)
        Me.tf9.TabIndex = 98
        '
        'tf8
        '
        Me.tf8.Location = New System.Drawing.Point(425, 90)
        Me.tf8.Name = "tf8"
        Me.tf8.Size = New System.Drawing.Size(46, 20)
        Me.tf8.TabIndex = 97
        '
        'tf7
        '
        Me.tf7.Location = New System.Drawing.Point(373, 90)
        Me.tf7.Name = "tf7"
        Me.tf7.Size = New System.Drawing.Size(46, 20)
        Me.tf7.TabIndex = 96
        '
        'tf6
        '
        Me.tf6.Location = New System.Drawing.Point(321, 90)
        Me.tf6.Name = "tf6"
        Me.tf6.Size = New System.Drawing.Size(46, 20)
        Me.tf6.TabIndex = 95
        '
        'tf5
        '
        Me.tf5.Location = New System.Drawing.Point(269, 90)
        Me.tf5.Name = "tf5"
        Me.tf5.Size = New System.Drawing.Size(46, 20)
        Me.tf5.TabIndex = 94
        '
        'tf4
        '
        Me.tf4.Location = New System.Drawing.Point(217, 90)
        Me.tf4.Name = "tf4"
        Me.tf4.Size = New System.Drawing.Size(46, 20)
        Me.tf4.TabIndex = 93
        '
        'tf3
        '
        Me.tf3.Location = New System.Drawing.Point(165, 90)
        Me.tf3.Name = "tf3"
        Me.tf3.Size = New System.Drawing.Size(46, 20)
        Me.tf3.TabIndex = 92
        '
        'tf2
        '
        Me.tf2.Location = New System.Drawing.Point(113, 90)
        Me.tf2.Name = "tf2"
        Me.tf2.Size = New System.Drawing.Size(46, 20)
        Me.tf2.TabIndex = 91
        '
        'TF1
        '
        Me.TF1.Location = New System.Drawing.Point(61, 90)
        Me.TF1.Name = "TF1"
        Me.TF1.Size = New System.Drawing.Size(46, 20)
        Me.TF1.TabIndex = 90
        '
        'tz19
        '
        Me.tz19.Location = New System.Drawing.Point(998, 167)
        Me.tz19.Name = "tz19"
        Me.tz19.Size = New System.Drawing.Size(46, 20)
        Me.tz19.TabIndex = 146
        '
        'tz18
        '
        Me.tz18.Location = New System.Drawing.Point(946, 167)
        Me.tz18.Name = "tz18"
        Me.tz18.Size = New System.Drawing.Size(46, 20)
        Me.tz18.TabIndex = 145
        '
        'tz17
        '
        Me.tz17.Location = New System.Drawing.Point(894, 167)
        Me.tz17.Name = "tz17"
        Me.tz17.Size = New System.Drawing.Size(46, 20)
        Me.tz17.TabIndex = 144
        '
        'tz16
        '
        Me.tz16.Location = New System.Drawing.Point(841, 167)
        Me.tz16.Name = "tz16"
        Me.tz16.Size = New System.Drawing.Size(46, 20)
        Me.tz16.TabIndex = 143
        '
        'tz15
        '
        Me.tz15.Location = New System.Drawing.Point(789, 167)
        Me.tz15.Name = "tz15"
        Me.tz15.Size = New System.Drawing.Size(46, 20)
        Me.tz15.TabIndex = 142
        '
        'tz14
        '
        Me.tz14.Location = New System.Drawing.Point(737, 167)
        Me.tz14.Name = "tz14"
        Me.tz14.Size = New System.Drawing.Size(46, 20)
        Me.tz14.TabIndex = 141
        '
        'tz13
        '
        Me.tz13.Location = New System.Drawing.Point(685, 167)
        Me.tz13.Name = "tz13"
        Me.tz13.Size = New System.Drawing.Size(46, 20)
        Me.tz13.TabIndex = 140
        '
        'tz12
        '
        Me.tz12.Location = New System.Drawing.Point(633, 167)
        Me.tz12.Name = "tz12"
        Me.tz12.Size = New System.Drawing.Size(46, 20)
        Me.tz12.TabIndex = 139
        '
        'tz11
        '
        Me.tz11.Location = New System.Drawing.Point(581, 167)
        Me.tz11.Name = "tz11"
        Me.tz11.Size = New System.Drawing.Size(46, 20)
        Me.tz11.TabIndex = 138
        '
        'tz10
        '
        Me.tz10.Location = New System.Drawing.Point(529, 167)
        Me.tz10.Name = "tz10"
        Me.tz10.Size = New System.Drawing.Size(46, 20)
        Me.tz10.TabIndex = 137
        '
        'tz9
        '
        Me.tz9.Location = New System.Drawing.Point(477, 167)
        Me.tz9.Name = "tz9"
        Me.tz9.Size = New System.Drawing.Size(46, 20)
        Me.tz9.TabIndex = 136
        '
        'tz8
        '
        Me.tz8.Location = New System.Drawing.Point(425, 167)
        Me.tz8.Name = "tz8"
        Me.tz8.Size = New System.Drawing.Size(46, 20)
        Me.tz8.TabIndex = 135
        '
        'tz7
        '
        Me.tz7.Location = New System.Drawing.Point(373, 167)
        Me.tz7.Name = "tz7"
        Me.tz7.Size = New System.Drawing.Size(46, 20)
        Me.tz7.TabIndex = 134
        '
        'tz6
        '
        Me.tz6.Location = New System.Drawing.Point(321, 167)
        Me.tz6.Name = "tz6"
        Me.tz6.Size = New System.Drawing.Size(46, 20)
        Me.tz6.TabIndex = 133
        '
        'tz5
        '
        Me.tz5.Location = New System.Drawing.Point(269, 167)
        Me.tz5.Name = "tz5"
        Me.tz5.Size = New System.Drawing.Size(46, 20)
        Me.tz5.TabIndex = 132
        '
        'tz4
        '
        Me.tz4.Location = New System.Drawing.Point(217, 167)
        Me.tz4.Name = "tz4"
        Me.tz4.Size = New System.Drawing.Size(46, 20)
        Me.tz4.TabIndex = 131
        '
        'tz3
        '
        Me.tz3.Location = New System.Drawing.Point(165, 167)
        Me.tz3.Name = "tz3"
        Me.tz3.Size = New System.Drawing.Size(46, 20)
        Me.tz3.TabIndex = 130
        '
        'tz2
        '
        Me.tz2.Location = New System.Drawing.Point(113, 167)
        Me.tz2.Name = "tz2"
        Me.tz2.Size = New System.Drawing.Size(46, 20)
        Me.tz2.TabIndex = 129
        '
        'tz1
        '
        Me.tz1.Location = New System.Drawing.Point(61, 167)
        Me.tz1.Name = "tz1"
        Me.tz1.Size = New System.Drawing.Size(46, 20)
        Me.tz1.TabIndex = 128
        '
        'ta19
        '
        Me.ta19.Location = New System.Drawing.Point(998, 141)
        Me.ta19.Name = "ta19"
        Me.ta19.Size = New System.Drawing.Size(46, 20)
        Me.ta19.TabIndex = 127
        '
        'ta18
        '
        Me.ta18.Location = New System.Drawing.Point(946, 141)
        Me.ta18.Name = "ta18"
        Me.ta18.Size = New System.Drawing.Size(46, 20)
        Me.ta18.TabIndex = 126
        '
        'ta17
        '
        Me.ta17.Location = New System.Drawing.Point(894, 141)
        Me.ta17.Name = "ta17"
        Me.ta17.Size = New System.Drawing.Size(46, 20)
        Me.ta17.TabIndex = 125
        '
        'ta16
        '
        Me.ta16.Location = New System.Drawing.Point(841, 141)
        Me.ta16.Name = "ta16"
        Me.ta16.Size = New System.Drawing.Size(46, 20)
        Me.ta16.TabIndex = 124
        '
        'ta15
        '
        Me.ta15.Location = New System.Drawing.Point(789, 141)
        Me.ta15.Name = "ta15"
        Me.ta15.Size = New System.Drawing.Size(46, 20)
        Me.ta15.TabIndex = 123
        '
        'ta14
        '
        Me.ta14.Location = New System.Drawing.Point(737, 141)
        Me.ta14.Name = "ta14"
        Me.ta14.Size = New System.Drawing.Size(46, 20)
        Me.ta14.TabIndex = 122
        '
        'ta13
        '
        Me.ta13.Location = New System.Drawing.Point(685, 141)
        Me.ta13.Name = "ta13"
        Me.ta13.Size = New System.Drawing.Size(46, 20)
        Me.ta13.TabIndex = 121
        '
        'ta12
        '
        Me.ta12.Location = New System.Drawing.Point(633, 141)
        Me.ta12.Name = "ta12"
        Me.ta12.Size = New System.Drawing.Size(46, 20)
        Me.ta12.TabIndex = 120
        '
        'ta11
        '
        Me.ta11.Location = New System.Drawing.Point(581, 141)
        Me.ta11.Name = "ta11"
        Me.ta11.Size = New System.Drawing.Size(46, 20)
        Me.ta11.TabIndex = 119
        '
        'ta10
        '
        Me.ta10.Location = New System.Drawing.Point(529, 141)
        Me.ta10.Name = "ta10"
        Me.ta10.Size = New System.Drawing.Size(46, 20)
        Me.ta10.TabIndex = 118
        '
        'ta9
        '
        Me.ta9.Location = New System.Drawing.Point(477, 141)
        Me.ta9.Name = "ta9"
        Me.ta9.Size = New System.Drawing.Size(46, 20)
        Me.ta9.TabIndex = 117
        '
        'ta8
        '
        Me.ta8.Location = New System.Drawing.Point(425, 141)
        Me.ta8.Name = "ta8"
        Me.ta8.Size = New System.Drawing.Size(46, 20)
        Me.ta8.TabIndex = 116
        '
        'ta7
        '
        Me.ta7.Location = New System.Drawing.Point(373, 141)
        Me.ta7.Name = "ta7"
        Me.ta7.Size = New System.Drawing.Size(46, 20)
        Me.ta7.TabIndex = 115
        '
        'ta6
        '
        Me.ta6.Location = New System.Drawing.Point(321, 141)
        Me.ta6.Name = "ta6"
        Me.ta6.Size = New System.Drawing.Size(46, 20)
        Me.ta6.TabIndex = 114
        '
        'ta5
        '
        Me.ta5.Location = New System.Drawing.Point(269, 141)
        Me.ta5.Name = "ta5"
        Me.ta5.Size = New System.Drawing.Size(46, 20)
        Me.ta5.TabIndex = 113
        '
        'ta4
        '
        Me.ta4.Location = New System.Drawing.Point(217, 141)
        Me.ta4.Name = "ta4"
        Me.ta4.Size = New System.Drawing.Size(46, 20)
        Me.ta4.TabIndex = 112
        '
        'ta3
        '
        Me.ta3.Location = New System.Drawing.Point(165, 141)
        Me.ta3.Name = "ta3"
        Me.ta3.Size = New System.Drawing.Size(46, 20)
        Me.ta3.TabIndex = 111
        '
        'ta2
        '
        Me.ta2.Location = New System.Drawing.Point(113, 141)
        Me.ta2.Name = "ta2"
        Me.ta2.Size = New System.Drawing.Size(46, 20)
        Me.ta2.TabIndex = 110
        '
        'Ta1
        '
        Me.Ta1.Location = New System.Drawing.Point(61, 141)
        Me.Ta1.Name = "Ta1"
        Me.Ta1.Size = New System.Drawing.Size(46, 20)
        Me.Ta1.TabIndex = 109
        '
        'CB1
        '
        Me.CB1.AutoSize = True
        Me.CB1.Location = New System.Drawing.Point(75, 70)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(15, 14)
        Me.CB1.TabIndex = 147
        Me.CB1.UseVisualStyleBackColor = True
        '
        'cb2
        '
        Me.cb2.AutoSize = True
        Me.cb2.Location = New System.Drawing.Point(127, 70)
        Me.cb2.Name = "cb2"
        Me.cb2.Size = New System.Drawing.Size(15, 14)
        Me.cb2.TabIndex = 148
        Me.cb2.UseVisualStyleBackColor = True
        '
        'cb3
        '
        Me.cb3.AutoSize = True
        Me.cb3.Location = New System.Drawing.Point(177, 70)
        Me.cb3.Name = "cb3"
        Me.cb3.Size = New System.Drawing.Size(15, 14)
        Me.cb3.TabIndex = 149
        Me.cb3.UseVisualStyleBackColor = True
        '
        'cb6
        '
        Me.cb6.AutoSize = True
        Me.cb6.Location = New System.Drawing.Point(333, 70)
        Me.cb6.Name = "cb6"
        Me.cb6.Size = New System.Drawing.Size(15, 14)
        Me.cb6.TabIndex = 152
        Me.cb6.UseVisualStyleBackColor = True
        '
        'cb5
        '
        Me.cb5.AutoSize = True
        Me.cb5.Location = New System.Drawing.Point(283, 70)
        Me.cb5.Name = "cb5"
        Me.cb5.Size = New System.Drawing.Size(15, 14)
        Me.cb5.TabIndex = 151
        Me.cb5.UseVisualStyleBackColor = True
        '
        'cb4
        cb4.AutoSize = True
        cb4.Location = New System.Drawing.Point(231, 70)
        cb4.Name = "cb4"
        cb4.Size = New System.Drawing.Size(15, 14)
        cb4.TabIndex = 150
        cb4.UseVisualStyleBackColor = True
        '
        'cb9
        '
        cb9.AutoSize = True
        cb9.Location = New System.Drawing.Point(489, 70)
        cb9.Name = "cb9"
        cb9.Size = New System.Drawing.Size(15, 14)
        cb9.TabIndex = 155
        cb9.UseVisualStyleBackColor = True
        '
        'cb8
        '
        cb8.AutoSize = True
        cb8.Location = New System.Drawing.Point(439, 70)
        cb8.Name = "cb8"
        cb8.Size = New System.Drawing.Size(15, 14)
        cb8.TabIndex = 154
        cb8.UseVisualStyleBackColor = True
        '
        'cb7
        '
        cb7.AutoSize = True
        cb7.Location = New System.Drawing.Point(387, 70)
        cb7.Name = "cb7"
        cb7.Size = New System.Drawing.Size(15, 14)
        cb7.TabIndex = 153
        cb7.UseVisualStyleBackColor = True
        '
        'cb18
        '
        cb18.AutoSize = True
        cb18.Location = New System.Drawing.Point(961, 70)
        cb18.Name = "cb18"
        cb18.Size = New System.Drawing.Size(15, 14)
        cb18.TabIndex = 164
        cb18.UseVisualStyleBackColor = True
        '
        'cb17
        '
        cb17.AutoSize = True
        cb17.Location = New System.Drawing.Point(909, 70)
        cb17.Name = "cb17"
        cb17.Size = New System.Drawing.Size(15, 14)
        cb17.TabIndex = 163
        cb17.UseVisualStyleBackColor = True
        '
        'cb16
        '
        cb16.AutoSize = True
        cb16.Location = New System.Drawing.Point(856, 70)
        cb16.Name = "cb16"
        cb16.Size = New System.Drawing.Size(15, 14)
        cb16.TabIndex = 162
        cb16.UseVisualStyleBackColor = True
        '
        'cb15
        '
        cb15.AutoSize = True
        cb15.Location = New System.Drawing.Point(800, 70)
        cb15.Name = "cb15"
        cb15.Size = New System.Drawing.Size(15, 14)
        cb15.TabIndex = 161
        cb15.UseVisualStyleBackColor = True
        '
        'cb14
        '
        cb14.AutoSize = True
        cb14.Location = New System.Drawing.Point(750, 70)
        cb14.Name = "cb14"
        cb14.Size = New System.Drawing.Size(15, 14)
        cb14.TabIndex = 160
        cb14.UseVisualStyleBackColor = True
        '
        'cb13
        '
        cb13.AutoSize = True
        cb13.Location = New System.Drawing.Point(698, 70)
        cb13.Name = "cb13"
        cb13.Size = New System.Drawing.Size(15, 14)
        cb13.TabIndex = 159
        cb13.UseVisualStyleBackColor = True
        '
        'cb12
        '
        cb12.AutoSize = True
        cb12.Location = New System.Drawing.Point(644, 70)
        cb12.Name = "cb12"
        cb12.Size = New System.Drawing.Size(15, 14)
        cb12.TabIndex = 158
        cb12.UseVisualStyleBackColor = True
        '
        'cb11
        '
        cb11.AutoSize = True
        cb11.Location = New System.Drawing.Point(594, 70)
        cb11.Name = "cb11"
        cb11.Size = New System.Drawing.Size(15, 14)
        cb11.TabIndex = 157
        cb11.UseVisualStyleBackColor = True
        '
        'cb10
        '
        cb10.AutoSize = True
        cb10.Location = New System.Drawing.Point(542, 70)
        cb10.Name = "cb10"
        cb10.Size = New System.Drawing.Size(15, 14)
        cb10.TabIndex = 156
        cb10.UseVisualStyleBackColor = True
        '
        'cb19
        '
        cb19.AutoSize = True
        cb19.Location = New System.Drawing.Point(1011, 70)
        cb19.Name = "cb19"
        cb19.Size = New System.Drawing.Size(15, 14)
        cb19.TabIndex = 165
        cb19.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 166
        Me.Label6.Text = "Offset"
        Me.ToolTip1.SetToolTip(Me.Label6, "Offset (in channel units)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to convert Temp in C to K" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use an offset of 273")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 167
        Me.Label7.Text = "Factor"
        Me.ToolTip1.SetToolTip(Me.Label7, "Gain (Units per Volt) Factor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "250mV per bar would give 4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "so channel reads 4 bar per Volt")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(-3, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 13)
        Me.Label8.TabIndex = 168
        Me.Label8.Text = "Channel ON:"
        Me.ToolTip1.SetToolTip(Me.Label8, "Click ON to display and log. ")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 144)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 169
        Me.Label9.Text = "Minimum"
        Me.ToolTip1.SetToolTip(Me.Label9, "Trigger ALARM if the channel goes below this value")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 170
        Me.Label10.Text = "Maximum"
        Me.ToolTip1.SetToolTip(Me.Label10, "Trigger an alarm if the channel goes above this value")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(17, 195)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 190
        Me.Label11.Text = "Filter"
        Me.ToolTip1.SetToolTip(Me.Label11, "Exponential filter factor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0 for no filtering" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0.5 is a typical number" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0.99 for heavy filtering")
        '
        'ts19
        '
        ts19.Location = New System.Drawing.Point(998, 192)
        ts19.Name = "ts19"
        ts19.Size = New System.Drawing.Size(46, 20)
        ts19.TabIndex = 189
        '
        'ts18
        '
        ts18.Location = New System.Drawing.Point(946, 192)
        ts18.Name = "ts18"
        ts18.Size = New System.Drawing.Size(46, 20)
        ts18.TabIndex = 188
        '
        'ts17
        '
        ts17.Location = New System.Drawing.Point(894, 192)
        ts17.Name = "ts17"
        ts17.Size = New System.Drawing.Size(46, 20)
        ts17.TabIndex = 187
        '
        'ts16
        '
        ts16.Location = New System.Drawing.Point(841, 192)
        ts16.Name = "ts16"
        ts16.Size = New System.Drawing.Size(46, 20)
        ts16.TabIndex = 186
        '
        'ts15
        '
        ts15.Location = New System.Drawing.Point(789, 192)
        ts15.Name = "ts15"
        ts15.Size = New System.Drawing.Size(46, 20)
        ts15.TabIndex = 185
        '
        'ts14
        '
        ts14.Location = New System.Drawing.Point(737, 192)
        ts14.Name = "ts14"
        ts14.Size = New System.Drawing.Size(46, 20)
        ts14.TabIndex = 184
        '
        'ts13
        '
        ts13.Location = New System.Drawing.Point(685, 192)
        ts13.Name = "ts13"
        ts13.Size = New System.Drawing.Size(46, 20)
        ts13.TabIndex = 183
        '
        'ts12
        '
        ts12.Location = New System.Drawing.Point(633, 192)
        ts12.Name = "ts12"
        ts12.Size = New System.Drawing.Size(46, 20)
        ts12.TabIndex = 182
        '
        'ts11
        '
        ts11.Location = New System.Drawing.Point(581, 192)
        ts11.Name = "ts11"
        ts11.Size = New System.Drawing.Size(46, 20)
        ts11.TabIndex = 181
        '
        'ts10
        '
        ts10.Location = New System.Drawing.Point(529, 192)
        ts10.Name = "ts10"
        ts10.Size = New System.Drawing.Size(46, 20)
        ts10.TabIndex = 180
        '
        'ts9
        '
        ts9.Location = New System.Drawing.Point(477, 192)
        ts9.Name = "ts9"
        ts9.Size = New System.Drawing.Size(46, 20)
        ts9.TabIndex = 179
        '
        'ts8
        '
        ts8.Location = New System.Drawing.Point(425, 192)
        ts8.Name = "ts8"
        ts8.Size = New System.Drawing.Size(46, 20)
        ts8.TabIndex = 178
        '
        'ts7
        '
        ts7.Location = New System.Drawing.Point(373, 192)
        ts7.Name = "ts7"
        ts7.Size = New System.Drawing.Size(46, 20)
        ts7.TabIndex = 177
        '
        'ts6
        '
        ts6.Location = New System.Drawing.Point(321, 192)
        ts6.Name = "ts6"
        ts6.Size = New System.Drawing.Size(46, 20)
        ts6.TabIndex = 176
        '
        'ts5
        '
        ts5.Location = New System.Drawing.Point(269, 192)
        ts5.Name = "ts5"
        ts5.Size = New System.Drawing.Size(46, 20)
        ts5.TabIndex = 175
        '
        'ts4
        '
        ts4.Location = New System.Drawing.Point(217, 192)
        ts4.Name = "ts4"
        ts4.Size = New System.Drawing.Size(46, 20)
        ts4.TabIndex = 174
        '
        'ts3
        '
        ts3.Location = New System.Drawing.Point(165, 192)
        ts3.Name = "ts3"
        ts3.Size = New System.Drawing.Size(46, 20)
        ts3.TabIndex = 173
        '
        'ts2
        '
        ts2.Location = New System.Drawing.Point(113, 192)
        ts2.Name = "ts2"
        ts2.Size = New System.Drawing.Size(46, 20)
        ts2.TabIndex = 172
        '
        'ts1
        '
        ts1.Location = New System.Drawing.Point(61, 192)
        ts1.Name = "ts1"
        ts1.Size = New System.Drawing.Size(46, 20)
        ts1.TabIndex = 171
        '
        'dl19
        dl19.Location = New System.Drawing.Point(998, 45)
        dl19.Name = "dl19"
        dl19.Size = New System.Drawing.Size(46, 20)
        dl19.TabIndex = 209
        '
        'dl18
        '
        dl18.Location = New System.Drawing.Point(946, 45)
        dl18.Name = "dl18"
        dl18.Size = New System.Drawing.Size(46, 20)
        dl18.TabIndex = 208
        '
        'dl17
        '
        dl17.Location = New System.Drawing.Point(894, 45)
        dl17.Name = "dl17"
        dl17.Size = New System.Drawing.Size(46, 20)
        dl17.TabIndex = 207
        '
        'dl16
        '
        dl16.Location = New System.Drawing.Point(841, 45)
        dl16.Name = "dl16"
        dl16.Size = New System.Drawing.Size(46, 20)
        dl16.TabIndex = 206
        '
        'dl15
        '
        dl15.Location = New System.Drawing.Point(789, 45)
        dl15.Name = "dl15"
        dl15.Size = New System.Drawing.Size(46, 20)
        dl15.TabIndex = 205
        '
        'dl14
        '
        dl14.Location = New System.Drawing.Point(737, 45)
        dl14.Name = "dl14"
        dl14.Size = New System.Drawing.Size(46, 20)
        dl14.TabIndex = 204
        '
        'dl13
        '
        dl13.Location = New System.Drawing.Point(685, 45)
        dl13.Name = "dl13"
        dl13.Size = New System.Drawing.Size(46, 20)
        dl13.TabIndex = 203
        '
        'dl12
        '
        dl12.Location = New System.Drawing.Point(633, 45)
        dl12.Name = "dl12"
        dl12.Size = New System.Drawing.Size(46, 20)
        dl12.TabIndex = 202
        '
        'dl11
        '
        dl11.Location = New System.Drawing.Point(581, 45)
        dl11.Name = "dl11"
        dl11.Size = New System.Drawing.Size(46, 20)
        dl11.TabIndex = 201
        '
        'dl10
        '
        dl10.Location = New System.Drawing.Point(529, 45)
        dl10.Name = "dl10"
        dl10.Size = New System.Drawing.Size(46, 20)
        dl10.TabIndex = 200
        '
        'dl9
        dl9.Location = New System.Drawing.Point(477, 45)
        dl9.Name = "dl9"
        dl9.Size = New System.Drawing.Size(46, 20)
        dl9.TabIndex = 199
        '
        'dl8
        '
        dl8.Location = New System.Drawing.Point(425, 45)
        dl8.Name = "dl8"
        dl8.Size = New System.Drawing.Size(46, 20)
        dl8.TabIndex = 198
        '
        'dl7
        '
        dl7.Location = New System.Drawing.Point(373, 45)
        dl7.Name = "dl7"
        dl7.Size = New System.Drawing.Size(46, 20)
        dl7.TabIndex = 197
        '
        'dl6
        '
        dl6.Location = New System.Drawing.Point(321, 45)
        dl6.Name = "dl6"
        dl6.Size = New System.Drawing.Size(46, 20)
        dl6.TabIndex = 196
        '
        'dl5
        '
        dl5.Location = New System.Drawing.Point(269, 45)
        dl5.Name = "dl5"
        dl5.Size = New System.Drawing.Size(46, 20)
        dl5.TabIndex = 195
        '
        'Dl4
        '
        Dl4.Location = New System.Drawing.Point(217, 45)
        Dl4.Name = "Dl4"
        Dl4.Size = New System.Drawing.Size(46, 20)
        Dl4.TabIndex = 194
        '
        'dl3
        '
        dl3.Location = New System.Drawing.Point(165, 45)
        dl3.Name = "dl3"
        dl3.Size = New System.Drawing.Size(46, 20)
        dl3.TabIndex = 193
        '
        'dl2
        '
        dl2.Location = New System.Drawing.Point(113, 45)
        dl2.Name = "dl2"
        dl2.Size = New System.Drawing.Size(46, 20)
        dl2.TabIndex = 192
        '
        'DL1
        '
        DL1.Location = New System.Drawing.Point(62, 45)
        DL1.Name = "DL1"
        DL1.Size = New System.Drawing.Size(46, 20)
        DL1.TabIndex = 191
        '
        'Label12
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(14, 48)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(35, 13)
        Label12.TabIndex = 210
        Label12.Text = "Name"
        ToolTip1.SetToolTip(Me.Label12, "This row allows you to change the names of the various DAQ Channels")
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Location = New System.Drawing.Point(8, 223)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(953, 13)
        Label13.TabIndex = 211
        Label13.Text = resources.GetString("Label13.Text")
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Location = New System.Drawing.Point(14, 251)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(35, 13)
        Label14.TabIndex = 498
        Label14.Text = "Name"
        ToolTip1.SetToolTip(Me.Label14, "This row allows you to change the names of the various DAQ Channels")
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.Location = New System.Drawing.Point(17, 398)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(29, 13)
        Label15.TabIndex = 478
        Label15.Text = "Filter"
        ToolTip1.SetToolTip(Me.Label15, "Exponential filter factor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0 for no filtering" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0.5 is a typical number" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0.99 for heavy filtering")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 373)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 13)
        Me.Label16.TabIndex = 458
        Me.Label16.Text = "Maximum"
        Me.ToolTip1.SetToolTip(Me.Label16, "Trigger an alarm if the channel goes above this value")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 347)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 457
        Me.Label17.Text = "Minimum"
        Me.ToolTip1.SetToolTip(Me.Label17, "Trigger ALARM if the channel goes below this value")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(-3, 273)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(68, 13)
        Me.Label18.TabIndex = 456
        Me.Label18.Text = "Channel ON:"
        Me.ToolTip1.SetToolTip(Me.Label18, "Click ON to display and log. ")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(12, 297)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 13)
        Me.Label19.TabIndex = 455
        Me.Label19.Text = "Factor"
        Me.ToolTip1.SetToolTip(Me.Label19, "Gain (Units per Volt) Factor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "250mV per bar would give 4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "so channel reads 4 bar per Volt")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 323)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 13)
        Me.Label20.TabIndex = 454
        Me.Label20.Text = "Offset"
        Me.ToolTip1.SetToolTip(Me.Label20, "Offset (in channel units)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to convert Temp in C to K" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use an offset of 273")
        '
        'DL20
        '
        DL20.Location = New System.Drawing.Point(1050, 45)
        DL20.Name = "DL20"
        DL20.Size = New System.Drawing.Size(46, 20)
        DL20.TabIndex = 210
        '
        'TS20
        '
        TS20.Location = New System.Drawing.Point(1050, 192)
        TS20.Name = "TS20"
        TS20.Size = New System.Drawing.Size(46, 20)
        TS20.TabIndex = 357
        '
        'CB20
        '
        CB20.AutoSize = True
        CB20.Location = New System.Drawing.Point(1063, 70)
        CB20.Name = "CB20"
        CB20.Size = New System.Drawing.Size(15, 14)
        CB20.TabIndex = 356
        CB20.UseVisualStyleBackColor = True
        '
        'TZ20
        '
        TZ20.Location = New System.Drawing.Point(1050, 167)
        TZ20.Name = "TZ20"
        TZ20.Size = New System.Drawing.Size(46, 20)
        TZ20.TabIndex = 355
        '
        'TA20
        '
        TA20.Location = New System.Drawing.Point(1050, 141)
        TA20.Name = "TA20"
        TA20.Size = New System.Drawing.Size(46, 20)
        TA20.TabIndex = 354
        '
        'TF20
        '
        TF20.Location = New System.Drawing.Point(1050, 90)
        TF20.Name = "TF20"
        TF20.Size = New System.Drawing.Size(46, 20)
        TF20.TabIndex = 109
        '
        'TB20
        '
        TB20.Location = New System.Drawing.Point(1050, 115)
        TB20.Name = "TB20"
        TB20.Size = New System.Drawing.Size(46, 20)
        TB20.TabIndex = 352
        '
        'dl40
        dl40.Location = New System.Drawing.Point(1050, 248)
        dl40.Name = "dl40"
        dl40.Size = New System.Drawing.Size(46, 20)
        dl40.TabIndex = 498
        '
        'ts40
        '
        ts40.Location = New System.Drawing.Point(1050, 395)
        ts40.Name = "ts40"
        ts40.Size = New System.Drawing.Size(46, 20)
        ts40.TabIndex = 504
        '
        'cb40
        '
        cb40.AutoSize = True
        cb40.Location = New System.Drawing.Point(1063, 273)
        cb40.Name = "cb40"
        cb40.Size = New System.Drawing.Size(15, 14)
        cb40.TabIndex = 503
        cb40.UseVisualStyleBackColor = True
        '
        'tz40
        '
        tz40.Location = New System.Drawing.Point(1050, 370)
        tz40.Name = "tz40"
        tz40.Size = New System.Drawing.Size(46, 20)
        tz40.TabIndex = 502
        '
        'ta40
        '
        ta40.Location = New System.Drawing.Point(1050, 344)
        ta40.Name = "ta40"
        ta40.Size = New System.Drawing.Size(46, 20)
        ta40.TabIndex = 501
        '
        'tf40
        '
        tf40.Location = New System.Drawing.Point(1050, 293)
        tf40.Name = "tf40"
        tf40.Size = New System.Drawing.Size(46, 20)
        tf40.TabIndex = 397
        '
        'tb40
        '
        tb40.Location = New System.Drawing.Point(1050, 318)
        tb40.Name = "tb40"
        tb40.Size = New System.Drawing.Size(46, 20)
        tb40.TabIndex = 499
        '
        'dl39
        '
        dl39.Location = New System.Drawing.Point(998, 248)
        dl39.Name = "dl39"
        dl39.Size = New System.Drawing.Size(46, 20)
        dl39.TabIndex = 497
        '
        'dl38
        '
        dl38.Location = New System.Drawing.Point(946, 248)
        dl38.Name = "dl38"
        dl38.Size = New System.Drawing.Size(46, 20)
        dl38.TabIndex = 496
        '
        'dl37
        '
        dl37.Location = New System.Drawing.Point(894, 248)
        dl37.Name = "dl37"
        dl37.Size = New System.Drawing.Size(46, 20)
        dl37.TabIndex = 495
        '
        'dl36
        '
        dl36.Location = New System.Drawing.Point(841, 248)
        dl36.Name = "dl36"
        dl36.Size = New System.Drawing.Size(46, 20)
        dl36.TabIndex = 494
        '
        'dl35
        '
        dl35.Location = New System.Drawing.Point(789, 248)
        dl35.Name = "dl35"
        dl35.Size = New System.Drawing.Size(46, 20)
        dl35.TabIndex = 493
        '
        'dl34
        '
        dl34.Location = New System.Drawing.Point(737, 248)
        dl34.Name = "dl34"
        dl34.Size = New System.Drawing.Size(46, 20)
        dl34.TabIndex = 492
        '
        'dl33
        '
        dl33.Location = New System.Drawing.Point(685, 248)
        dl33.Name = "dl33"
        dl33.Size = New System.Drawing.Size(46, 20)
        dl33.TabIndex = 491
        '
        'dl32
        '
        dl32.Location = New System.Drawing.Point(633, 248)
        dl32.Name = "dl32"
        dl32.Size = New System.Drawing.Size(46, 20)
        dl32.TabIndex = 490
        '
        'dl31
        '
        dl31.Location = New System.Drawing.Point(581, 248)
        dl31.Name = "dl31"
        dl31.Size = New System.Drawing.Size(46, 20)
        dl31.TabIndex = 489
        '
        'dl30
        '
        dl30.Location = New System.Drawing.Point(529, 248)
        dl30.Name = "dl30"
        dl30.Size = New System.Drawing.Size(46, 20)
        dl30.TabIndex = 488
        '
        'dl29
        '
        dl29.Location = New System.Drawing.Point(477, 248)
        dl29.Name = "dl29"
        dl29.Size = New System.Drawing.Size(46, 20)
        dl29.TabIndex = 487
        '
        'dl28
        '
        dl28.Location = New System.Drawing.Point(425, 248)
        dl28.Name = "dl28"
        dl28.Size = New System.Drawing.Size(46, 20)
        dl28.TabIndex = 486
        '
        'dl27
        '
        dl27.Location = New System.Drawing.Point(373, 248)
        dl27.Name = "dl27"
        dl27.Size = New System.Drawing.Size(46, 20)
        dl27.TabIndex = 485
        '
        'dl26
        '
        dl26.Location = New System.Drawing.Point(321, 248)
        dl26.Name = "dl26"
        dl26.Size = New System.Drawing.Size(46, 20)
        dl26.TabIndex = 484
        '
        'dl25
        '
        dl25.Location = New System.Drawing.Point(269, 248)
        dl25.Name = "dl25"
        dl25.Size = New System.Drawing.Size(46, 20)
        dl25.TabIndex = 483
        '
        'dl24
        '
        dl24.Location = New System.Drawing.Point(217, 248)
        dl24.Name = "dl24"
        dl24.Size = New System.Drawing.Size(46, 20)
        dl24.TabIndex = 482
        '
        'dl23
        '
        dl23.Location = New System.Drawing.Point(165, 248)
        dl23.Name = "dl23"
        dl23.Size = New System.Drawing.Size(46, 20)
        dl23.TabIndex = 481
        '
        'dl22
        '
        dl22.Location = New System.Drawing.Point(113, 248)
        dl22.Name = "dl22"
        dl22.Size = New System.Drawing.Size(46, 20)
        dl22.TabIndex = 480
        '
        'DL21
        '
        DL21.Location = New System.Drawing.Point(62, 248)
        DL21.Name = "DL21"
        DL21.Size = New System.Drawing.Size(46, 20)
        DL21.TabIndex = 479
        '
        'ts39
        '
        ts39.Location = New System.Drawing.Point(998, 395)
        ts39.Name = "ts39"
        ts39.Size = New System.Drawing.Size(46, 20)
        ts39.TabIndex = 477
        '
        'ts38
        '
        ts38.Location = New System.Drawing.Point(946, 395)
        ts38.Name = "ts38"
        ts38.Size = New System.Drawing.Size(46, 20)
        ts38.TabIndex = 476
        '
        'ts37
        '
        ts37.Location = New System.Drawing.Point(894, 395)
        ts37.Name = "ts37"
        ts37.Size = New System.Drawing.Size(46, 20)
        ts37.TabIndex = 475
        '
        'ts36
        '
        ts36.Location = New System.Drawing.Point(841, 395)
        ts36.Name = "ts36"
        ts36.Size = New System.Drawing.Size(46, 20)
        ts36.TabIndex = 474
        '
        'ts35
        '
        ts35.Location = New System.Drawing.Point(789, 395)
        ts35.Name = "ts35"
        ts35.Size = New System.Drawing.Size(46, 20)
        ts35.TabIndex = 473
        '
        'ts34
        '
        ts34.Location = New System.Drawing.Point(737, 395)
        ts34.Name = "ts34"
        ts34.Size = New System.Drawing.Size(46, 20)
        ts34.TabIndex = 472
        '
        'ts33
        '
        ts33.Location = New System.Drawing.Point(685, 395)
        ts33.Name = "ts33"
        ts33.Size = New System.Drawing.Size(46, 20)
        ts33.TabIndex = 471
        '
        'ts32
        '
        ts32.Location = New System.Drawing.Point(633, 395)
        ts32.Name = "ts32"
        ts32.Size = New System.Drawing.Size(46, 20)
        ts32.TabIndex = 470
        '
        'ts31
        '
        ts31.Location = New System.Drawing.Point(581, 395)
        ts31.Name = "ts31"
        ts31.Size = New System.Drawing.Size(46, 20)
        ts31.TabIndex = 469
        '
        'ts30
        '
        ts30.Location = New System.Drawing.Point(529, 395)
        ts30.Name = "ts30"
        ts30.Size = New System.Drawing.Size(46, 20)
        ts30.TabIndex = 468
        '
        'ts29
        '
        ts29.Location = New System.Drawing.Point(477, 395)
        ts29.Name = "ts29"
        ts29.Size = New System.Drawing.Size(46, 20)
        ts29.TabIndex = 467
        '
        'ts28
        '
        ts28.Location = New System.Drawing.Point(425, 395)
        ts28.Name = "ts28"
        ts28.Size = New System.Drawing.Size(46, 20)
        ts28.TabIndex = 466
        '
        'ts27
        '
        ts27.Location = New System.Drawing.Point(373, 395)
        ts27.Name = "ts27"
        ts27.Size = New System.Drawing.Size(46, 20)
        ts27.TabIndex = 465
        '
        'ts26
        '
        ts26.Location = New System.Drawing.Point(321, 395)
        ts26.Name = "ts26"
        ts26.Size = New System.Drawing.Size(46, 20)
        ts26.TabIndex = 464
        '
        'ts25
        '
        ts25.Location = New System.Drawing.Point(269, 395)
        ts25.Name = "ts25"
        ts25.Size = New System.Drawing.Size(46, 20)
        ts25.TabIndex = 463
        '
        'ts24
        '
        ts24.Location = New System.Drawing.Point(217, 395)
        ts24.Name = "ts24"
        ts24.Size = New System.Drawing.Size(46, 20)
        ts24.TabIndex = 462
        '
        'ts23
        '
        ts23.Location = New System.Drawing.Point(165, 395)
        ts23.Name = "ts23"
        ts23.Size = New System.Drawing.Size(46, 20)
        ts23.TabIndex = 461
        '
        'Ts22
        '
        Ts22.Location = New System.Drawing.Point(113, 395)
        Ts22.Name = "Ts22"
        Ts22.Size = New System.Drawing.Size(46, 20)
        Ts22.TabIndex = 460
        '
        'TS21
        '
        TS21.Location = New System.Drawing.Point(61, 395)
        TS21.Name = "TS21"
        TS21.Size = New System.Drawing.Size(46, 20)
        TS21.TabIndex = 459
        '
        'cb39
        '
        cb39.AutoSize = True
        cb39.Location = New System.Drawing.Point(1011, 273)
        cb39.Name = "cb39"
        cb39.Size = New System.Drawing.Size(15, 14)
        cb39.TabIndex = 453
        cb39.UseVisualStyleBackColor = True
        '
        'cb38
        '
        cb38.AutoSize = True
        cb38.Location = New System.Drawing.Point(961, 273)
        cb38.Name = "cb38"
        cb38.Size = New System.Drawing.Size(15, 14)
        cb38.TabIndex = 452
        cb38.UseVisualStyleBackColor = True
        '
        'cb37
        '
        cb37.AutoSize = True
        cb37.Location = New System.Drawing.Point(909, 273)
        cb37.Name = "cb37"
        cb37.Size = New System.Drawing.Size(15, 14)
        cb37.TabIndex = 451
        cb37.UseVisualStyleBackColor = True
        '
        'cb36
        '
        cb36.AutoSize = True
        cb36.Location = New System.Drawing.Point(856, 273)
        cb36.Name = "cb36"
        cb36.Size = New System.Drawing.Size(15, 14)
        cb36.TabIndex = 450
        cb36.UseVisualStyleBackColor = True
        '
        'cb35
        '
        cb35.AutoSize = True
        cb35.Location = New System.Drawing.Point(800, 273)
        cb35.Name = "cb35"
        cb35.Size = New System.Drawing.Size(15, 14)
        cb35.TabIndex = 449
        cb35.UseVisualStyleBackColor = True
        '
        'cb34
        '
        cb34.AutoSize = True
        cb34.Location = New System.Drawing.Point(750, 273)
        cb34.Name = "cb34"
        cb34.Size = New System.Drawing.Size(15, 14)
        cb34.TabIndex = 448
        cb34.UseVisualStyleBackColor = True
        '
        'cb33
        '
        cb33.AutoSize = True
        cb33.Location = New System.Drawing.Point(698, 273)
        cb33.Name = "cb33"
        cb33.Size = New System.Drawing.Size(15, 14)
        cb33.TabIndex = 447
        cb33.UseVisualStyleBackColor = True
        '
        'cb32
        '
        cb32.AutoSize = True
        cb32.Location = New System.Drawing.Point(644, 273)
        cb32.Name = "cb32"
        cb32.Size = New System.Drawing.Size(15, 14)
        cb32.TabIndex = 446
        cb32.UseVisualStyleBackColor = True
        '
        'cb31
        '
        cb31.AutoSize = True
        cb31.Location = New System.Drawing.Point(594, 273)
        cb31.Name = "cb31"
        cb31.Size = New System.Drawing.Size(15, 14)
        cb31.TabIndex = 445
        cb31.UseVisualStyleBackColor = True
        '
        'cb30
        '
        cb30.AutoSize = True
        cb30.Location = New System.Drawing.Point(542, 273)
        cb30.Name = "cb30"
        cb30.Size = New System.Drawing.Size(15, 14)
        cb30.TabIndex = 444
        cb30.UseVisualStyleBackColor = True
        '
        'cb29
        '
        cb29.AutoSize = True
        cb29.Location = New System.Drawing.Point(489, 273)
        cb29.Name = "cb29"
        cb29.Size = New System.Drawing.Size(15, 14)
        cb29.TabIndex = 443
        cb29.UseVisualStyleBackColor = True
        '
        'cb28
        '
        cb28.AutoSize = True
        cb28.Location = New System.Drawing.Point(439, 273)
        cb28.Name = "cb28"
        cb28.Size = New System.Drawing.Size(15, 14)
        cb28.TabIndex = 442
        cb28.UseVisualStyleBackColor = True
        '
        'cb27
        '
        cb27.AutoSize = True
        cb27.Location = New System.Drawing.Point(387, 273)
        cb27.Name = "cb27"
        cb27.Size = New System.Drawing.Size(15, 14)
        cb27.TabIndex = 441
        cb27.UseVisualStyleBackColor = True
        '
        'cb26
        '
        cb26.AutoSize = True
        cb26.Location = New System.Drawing.Point(333, 273)
        cb26.Name = "cb26"
        cb26.Size = New System.Drawing.Size(15, 14)
        cb26.TabIndex = 440
        cb26.UseVisualStyleBackColor = True
        '
        'cb25
        '
        cb25.AutoSize = True
        cb25.Location = New System.Drawing.Point(283, 273)
        cb25.Name = "cb25"
        cb25.Size = New System.Drawing.Size(15, 14)
        cb25.TabIndex = 439
        cb25.UseVisualStyleBackColor = True
        '
        'CB24
        '
        CB24.AutoSize = True
        CB24.Location = New System.Drawing.Point(231, 273)
        CB24.Name = "CB24"
        CB24.Size = New System.Drawing.Size(15, 14)
        CB24.TabIndex = 438
        CB24.UseVisualStyleBackColor = True
        '
        'CB23
        '
        CB23.AutoSize = True
        CB23.Location = New System.Drawing.Point(177, 273)
        CB23.Name = "CB23"
        CB23.Size = New System.Drawing.Size(15, 14)
        CB23.TabIndex = 437
        CB23.UseVisualStyleBackColor = True
        '
        'cb22
        '
        cb22.AutoSize = True
        cb22.Location = New System.Drawing.Point(127, 273)
        cb22.Name = "cb22"
        cb22.Size = New System.Drawing.Size(15, 14)
        cb22.TabIndex = 436
        cb22.UseVisualStyleBackColor = True
        '
        'CB21
        '
        CB21.AutoSize = True
        CB21.Location = New System.Drawing.Point(75, 273)
        CB21.Name = "CB21"
        CB21.Size = New System.Drawing.Size(15, 14)
        CB21.TabIndex = 435
        CB21.UseVisualStyleBackColor = True
        '
        'tz39
        '
        tz39.Location = New System.Drawing.Point(998, 370)
        tz39.Name = "tz39"
        tz39.Size = New System.Drawing.Size(46, 20)
        tz39.TabIndex = 434
        '
        'tz38
        '
        tz38.Location = New System.Drawing.Point(946, 370)
        tz38.Name = "tz38"
        tz38.Size = New System.Drawing.Size(46, 20)
        tz38.TabIndex = 433
        '
        'tz37
        '
        tz37.Location = New System.Drawing.Point(894, 370)
        tz37.Name = "tz37"
        tz37.Size = New System.Drawing.Size(46, 20)
        tz37.TabIndex = 432
        '
        'tz36
        '
        tz36.Location = New System.Drawing.Point(841, 370)
        tz36.Name = "tz36"
        tz36.Size = New System.Drawing.Size(46, 20)
        tz36.TabIndex = 431
        '
        'tz35
        '
        tz35.Location = New System.Drawing.Point(789, 370)
        tz35.Name = "tz35"
        tz35.Size = New System.Drawing.Size(46, 20)
        tz35.TabIndex = 430
        '
        'tz34
        '
        tz34.Location = New System.Drawing.Point(737, 370)
        tz34.Name = "tz34"
        tz34.Size = New System.Drawing.Size(46, 20)
        tz34.TabIndex = 429
        '
        'tz33
        '
        tz33.Location = New System.Drawing.Point(685, 370)
        tz33.Name = "tz33"
        tz33.Size = New System.Drawing.Size(46, 20)
        tz33.TabIndex = 428
        '
        'tz32
        '
        tz32.Location = New System.Drawing.Point(633, 370)
        tz32.Name = "tz32"
        tz32.Size = New System.Drawing.Size(46, 20)
        tz32.TabIndex = 427
        '
        'tz31
        '
        tz31.Location = New System.Drawing.Point(581, 370)
        tz31.Name = "tz31"
        tz31.Size = New System.Drawing.Size(46, 20)
        tz31.TabIndex = 426
        '
        'tz30
        '
        tz30.Location = New System.Drawing.Point(529, 370)
        tz30.Name = "tz30"
        tz30.Size = New System.Drawing.Size(46, 20)
        tz30.TabIndex = 425
        '
        'tz29
        '
        tz29.Location = New System.Drawing.Point(477, 370)
        tz29.Name = "tz29"
        tz29.Size = New System.Drawing.Size(46, 20)
        tz29.TabIndex = 424
        '
        'tz28
        '
        tz28.Location = New System.Drawing.Point(425, 370)
        tz28.Name = "tz28"
        tz28.Size = New System.Drawing.Size(46, 20)
        tz28.TabIndex = 423
        '
        'tz27
        '
        tz27.Location = New System.Drawing.Point(373, 370)
        tz27.Name = "tz27"
        tz27.Size = New System.Drawing.Size(46, 20)
        tz27.TabIndex = 422
        '
        'tz26
        '
        tz26.Location = New System.Drawing.Point(321, 370)
        tz26.Name = "tz26"
        tz26.Size = New System.Drawing.Size(46, 20)
        tz26.TabIndex = 421
        '
        'tz25
        '
        tz25.Location = New System.Drawing.Point(269, 370)
        tz25.Name = "tz25"
        tz25.Size = New System.Drawing.Size(46, 20)
        tz25.TabIndex = 420
        '
        'tz24
        '
        tz24.Location = New System.Drawing.Point(217, 370)
        tz24.Name = "tz24"
        tz24.Size = New System.Drawing.Size(46, 20)
        tz24.TabIndex = 419
        '
        'tz23
        '
        tz23.Location = New System.Drawing.Point(165, 370)
        tz23.Name = "tz23"
        tz23.Size = New System.Drawing.Size(46, 20)
        tz23.TabIndex = 418
        '
        'tz22
        '
        tz22.Location = New System.Drawing.Point(113, 370)
        tz22.Name = "tz22"
        tz22.Size = New System.Drawing.Size(46, 20)
        tz22.TabIndex = 417
        '
        'TZ21
        '
        TZ21.Location = New System.Drawing.Point(61, 370)
        TZ21.Name = "TZ21"
        TZ21.Size = New System.Drawing.Size(46, 20)
        TZ21.TabIndex = 416
        '
        'ta39
        '
        ta39.Location = New System.Drawing.Point(998, 344)
        ta39.Name = "ta39"
        ta39.Size = New System.Drawing.Size(46, 20)
        ta39.TabIndex = 415
        '
        'ta38
        '
        ta38.Location = New System.Drawing.Point(946, 344)
        ta38.Name = "ta38"
        ta38.Size = New System.Drawing.Size(46, 20)
        ta38.TabIndex = 414
        '
        'ta37
        '
        ta37.Location = New System.Drawing.Point(894, 344)
        ta37.Name = "ta37"
        ta37.Size = New System.Drawing.Size(46, 20)
        ta37.TabIndex = 413
        '
        'ta36
        '
        ta36.Location = New System.Drawing.Point(841, 344)
        ta36.Name = "ta36"
        ta36.Size = New System.Drawing.Size(46, 20)
        ta36.TabIndex = 412
        '
        'ta35
        '
        ta35.Location = New System.Drawing.Point(789, 344)
        ta35.Name = "ta35"
        ta35.Size = New System.Drawing.Size(46, 20)
        ta35.TabIndex = 411
        '
        'ta34
        '
        ta34.Location = New System.Drawing.Point(737, 344)
        ta34.Name = "ta34"
        ta34.Size = New System.Drawing.Size(46, 20)
        ta34.TabIndex = 410
        '
        'ta33
        '
        ta33.Location = New System.Drawing.Point(685, 344)
        ta33.Name = "ta33"
        ta33.Size = New System.Drawing.Size(46, 20)
        ta33.TabIndex = 409
        '
        'ta32
        '
        ta32.Location = New System.Drawing.Point(633, 344)
        ta32.Name = "ta32"
        ta32.Size = New System.Drawing.Size(46, 20)
        ta32.TabIndex = 408
        '
        'ta31
        '
        ta31.Location = New System.Drawing.Point(581, 344)
        ta31.Name = "ta31"
        ta31.Size = New System.Drawing.Size(46, 20)
        ta31.TabIndex = 407
        '
        'ta30
        '
        ta30.Location = New System.Drawing.Point(529, 344)
        ta30.Name = "ta30"
        ta30.Size = New System.Drawing.Size(46, 20)
        ta30.TabIndex = 406
        '
        'ta29
        '
        ta29.Location = New System.Drawing.Point(477, 344)
        ta29.Name = "ta29"
        ta29.Size = New System.Drawing.Size(46, 20)
        ta29.TabIndex = 405
        '
        'ta28
        '
        ta28.Location = New System.Drawing.Point(425, 344)
        ta28.Name = "ta28"
        ta28.Size = New System.Drawing.Size(46, 20)
        ta28.TabIndex = 404
        '
        'ta27
        '
        ta27.Location = New System.Drawing.Point(373, 344)
        ta27.Name = "ta27"
        ta27.Size = New System.Drawing.Size(46, 20)
        ta27.TabIndex = 403
        '
        'ta26
        '
        ta26.Location = New System.Drawing.Point(321, 344)
        ta26.Name = "ta26"
        ta26.Size = New System.Drawing.Size(46, 20)
        ta26.TabIndex = 402
        '
        'ta25
        '
        ta25.Location = New System.Drawing.Point(269, 344)
        ta25.Name = "ta25"
        ta25.Size = New System.Drawing.Size(46, 20)
        ta25.TabIndex = 401
        '
        'ta24
        '
        ta24.Location = New System.Drawing.Point(217, 344)
        ta24.Name = "ta24"
        ta24.Size = New System.Drawing.Size(46, 20)
        ta24.TabIndex = 400
        '
        'ta23
        '
        ta23.Location = New System.Drawing.Point(165, 344)
        ta23.Name = "ta23"
        ta23.Size = New System.Drawing.Size(46, 20)
        ta23.TabIndex = 399
        '
        'ta22
        '
        ta22.Location = New System.Drawing.Point(113, 344)
        ta22.Name = "ta22"
        ta22.Size = New System.Drawing.Size(46, 20)
        ta22.TabIndex = 398
        '
        'TA21
        '
        TA21.Location = New System.Drawing.Point(61, 344)
        TA21.Name = "TA21"
        TA21.Size = New System.Drawing.Size(46, 20)
        TA21.TabIndex = 397
        '
        'tf39
        '
        tf39.Location = New System.Drawing.Point(998, 293)
        tf39.Name = "tf39"
        tf39.Size = New System.Drawing.Size(46, 20)
        tf39.TabIndex = 396
        '
        'tf38
        '
        tf38.Location = New System.Drawing.Point(946, 293)
        tf38.Name = "tf38"
        tf38.Size = New System.Drawing.Size(46, 20)
        tf38.TabIndex = 395
        '
        'tf37
        '
        tf37.Location = New System.Drawing.Point(894, 293)
        tf37.Name = "tf37"
        tf37.Size = New System.Drawing.Size(46, 20)
        tf37.TabIndex = 394
        '
        'tf36
        '
        tf36.Location = New System.Drawing.Point(841, 293)
        tf36.Name = "tf36"
        tf36.Size = New System.Drawing.Size(46, 20)
        tf36.TabIndex = 393
        '
        'tf35
        '
        tf35.Location = New System.Drawing.Point(789, 293)
        tf35.Name = "tf35"
        tf35.Size = New System.Drawing.Size(46, 20)
        tf35.TabIndex = 392
        '
        'tf34
        '
        tf34.Location = New System.Drawing.Point(737, 293)
        tf34.Name = "tf34"
        tf34.Size = New System.Drawing.Size(46, 20)
        tf34.TabIndex = 391
        '
        'tf33
        '
        tf33.Location = New System.Drawing.Point(685, 293)
        tf33.Name = "tf33"
        tf33.Size = New System.Drawing.Size(46, 20)
        tf33.TabIndex = 390
        '
        'tf32
        '
        tf32.Location = New System.Drawing.Point(633, 293)
        tf32.Name = "tf32"
        tf32.Size = New System.Drawing.Size(46, 20)
        tf32.TabIndex = 389
        '
        'tf31
        '
        tf31.Location = New System.Drawing.Point(581, 293)
        tf31.Name = "tf31"
        tf31.Size = New System.Drawing.Size(46, 20)
        tf31.TabIndex = 388
        '
        'tf30
        '
        tf30.Location = New System.Drawing.Point(529, 293)
        tf30.Name = "tf30"
        tf30.Size = New System.Drawing.Size(46, 20)
        tf30.TabIndex = 387
        '
        'tf29
        '
        tf29.Location = New System.Drawing.Point(477, 293)
        tf29.Name = "tf29"
        tf29.Size = New System.Drawing.Size(46, 20)
        tf29.TabIndex = 386
        '
        'tf28
        '
        tf28.Location = New System.Drawing.Point(425, 293)
        tf28.Name = "tf28"
        tf28.Size = New System.Drawing.Size(46, 20)
        tf28.TabIndex = 385
        '
        'tf27
        '
        tf27.Location = New System.Drawing.Point(373, 293)
        tf27.Name = "tf27"
        tf27.Size = New System.Drawing.Size(46, 20)
        tf27.TabIndex = 384
        '
        'tf26
        '
        tf26.Location = New System.Drawing.Point(321, 293)
        tf26.Name = "tf26"
        tf26.Size = New System.Drawing.Size(46, 20)
        tf26.TabIndex = 383
        '
        'tf25
        '
        tf25.Location = New System.Drawing.Point(269, 293)
        tf25.Name = "tf25"
        tf25.Size = New System.Drawing.Size(46, 20)
        tf25.TabIndex = 382
        '
        'tf24
        '
        tf24.Location = New System.Drawing.Point(217, 293)
        tf24.Name = "tf24"
        tf24.Size = New System.Drawing.Size(46, 20)
        tf24.TabIndex = 381
        '
        'tf23
        '
        tf23.Location = New System.Drawing.Point(165, 293)
        tf23.Name = "tf23"
        tf23.Size = New System.Drawing.Size(46, 20)
        tf23.TabIndex = 380
        '
        'tf22
        '
        tf22.Location = New System.Drawing.Point(113, 293)
        tf22.Name = "tf22"
        tf22.Size = New System.Drawing.Size(46, 20)
        tf22.TabIndex = 379
        '
        'TF21
        '
        TF21.Location = New System.Drawing.Point(61, 293)
        TF21.Name = "TF21"
        TF21.Size = New System.Drawing.Size(46, 20)
        TF21.TabIndex = 378
        '
        'tb39
        '
        tb39.Location = New System.Drawing.Point(998, 318)
        tb39.Name = "tb39"
        tb39.Size = New System.Drawing.Size(46, 20)
        tb39.TabIndex = 377
        '
        'tb38
        '
        tb38.Location = New System.Drawing.Point(946, 318)
        tb38.Name = "tb38"
        tb38.Size = New System.Drawing.Size(46, 20)
        tb38.TabIndex = 376
        '
        'tb37
        '
        tb37.Location = New System.Drawing.Point(894, 318)
        tb37.Name = "tb37"
        tb37.Size = New System.Drawing.Size(46, 20)
        tb37.TabIndex = 375
        '
        'tb36
        '
        tb36.Location = New System.Drawing.Point(841, 318)
        tb36.Name = "tb36"
        tb36.Size = New System.Drawing.Size(46, 20)
        tb36.TabIndex = 374
        '
        'tb35
        '
        tb35.Location = New System.Drawing.Point(789, 318)
        tb35.Name = "tb35"
        tb35.Size = New System.Drawing.Size(46, 20)
        tb35.TabIndex = 373
        '
        'tb34
        '
        tb34.Location = New System.Drawing.Point(737, 318)
        tb34.Name = "tb34"
        tb34.Size = New System.Drawing.Size(46, 20)
        tb34.TabIndex = 372
        '
        'tb33
        '
        tb33.Location = New System.Drawing.Point(685, 318)
        tb33.Name = "tb33"
        tb33.Size = New System.Drawing.Size(46, 20)
        tb33.TabIndex = 371
        '
        'tb32
        '
        tb32.Location = New System.Drawing.Point(633, 318)
        tb32.Name = "tb32"
        tb32.Size = New System.Drawing.Size(46, 20)
        tb32.TabIndex = 370
        '
        'tb31
        '
        tb31.Location = New System.Drawing.Point(581, 318)
        tb31.Name = "tb31"
        tb31.Size = New System.Drawing.Size(46, 20)
        tb31.TabIndex = 369
        '
        'tb30
        '
        tb30.Location = New System.Drawing.Point(529, 318)
        tb30.Name = "tb30"
        tb30.Size = New System.Drawing.Size(46, 20)
        tb30.TabIndex = 368
        '
        'tb29
        '
        tb29.Location = New System.Drawing.Point(477, 318)
        tb29.Name = "tb29"
        tb29.Size = New System.Drawing.Size(46, 20)
        tb29.TabIndex = 367
        '
        'tb28
        '
        tb28.Location = New System.Drawing.Point(425, 318)
        tb28.Name = "tb28"
        tb28.Size = New System.Drawing.Size(46, 20)
        tb28.TabIndex = 366
        '
        'tb27
        '
        tb27.Location = New System.Drawing.Point(373, 318)
        tb27.Name = "tb27"
        tb27.Size = New System.Drawing.Size(46, 20)
        tb27.TabIndex = 365
        '
        'tb26
        '
        tb26.Location = New System.Drawing.Point(321, 318)
        tb26.Name = "tb26"
        tb26.Size = New System.Drawing.Size(46, 20)
        tb26.TabIndex = 364
        '
        'tb25
        '
        tb25.Location = New System.Drawing.Point(269, 318)
        tb25.Name = "tb25"
        tb25.Size = New System.Drawing.Size(46, 20)
        tb25.TabIndex = 363
        '
        'tb24
        '
        tb24.Location = New System.Drawing.Point(217, 318)
        tb24.Name = "tb24"
        tb24.Size = New System.Drawing.Size(46, 20)
        tb24.TabIndex = 362
        '
        'tb23
        '
        tb23.Location = New System.Drawing.Point(165, 318)
        tb23.Name = "tb23"
        tb23.Size = New System.Drawing.Size(46, 20)
        tb23.TabIndex = 361
        '
        'tb22
        '
        tb22.Location = New System.Drawing.Point(113, 318)
        tb22.Name = "tb22"
        tb22.Size = New System.Drawing.Size(46, 20)
        tb22.TabIndex = 360
        '
        'TB21
        '
        TB21.Location = New System.Drawing.Point(62, 318)
        TB21.Name = "TB21"
        TB21.Size = New System.Drawing.Size(46, 20)
        TB21.TabIndex = 359
        '
        'Button1
        '
        Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button1.Location = New System.Drawing.Point(983, 219)
        Button1.Name = "Button1"
        Button1.Size = New System.Drawing.Size(48, 23)
        Button1.TabIndex = 506
        Button1.Text = "Abort"
        Button1.UseVisualStyleBackColor = True
        '
        'DaqCal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1102, 425)
        Me.ControlBox = False
        Me.Controls.Add(Button1)
        Me.Controls.Add(dl40)
        Me.Controls.Add(ts40)
        Me.Controls.Add(cb40)
        Me.Controls.Add(tz40)
        Me.Controls.Add(ta40)
        Me.Controls.Add(tf40)
        Me.Controls.Add(tb40)
        Me.Controls.Add(Label14)
        Me.Controls.Add(dl39)
        Me.Controls.Add(dl38)
        Me.Controls.Add(dl37)
        Me.Controls.Add(dl36)
        Me.Controls.Add(dl35)
        Me.Controls.Add(dl34)
        Me.Controls.Add(dl33)
        Me.Controls.Add(dl32)
        Me.Controls.Add(dl31)
        Me.Controls.Add(dl30)
        Me.Controls.Add(dl29)
        Me.Controls.Add(dl28)
        Me.Controls.Add(dl27)
        Me.Controls.Add(dl26)
        Me.Controls.Add(dl25)
        Me.Controls.Add(dl24)
        Me.Controls.Add(dl23)
        Me.Controls.Add(dl22)
        Me.Controls.Add(DL21)
        Me.Controls.Add(Label15)
        Me.Controls.Add(ts39)
        Me.Controls.Add(ts38)
        Me.Controls.Add(ts37)
        Me.Controls.Add(ts36)
        Me.Controls.Add(ts35)
        Me.Controls.Add(ts34)
        Me.Controls.Add(ts33)
        Me.Controls.Add(ts32)
        Me.Controls.Add(ts31)
        Me.Controls.Add(ts30)
        Me.Controls.Add(ts29)
        Me.Controls.Add(ts28)
        Me.Controls.Add(ts27)
        Me.Controls.Add(ts26)
        Me.Controls.Add(ts25)
        Me.Controls.Add(ts24)
        Me.Controls.Add(ts23)
        Me.Controls.Add(Ts22)
        Me.Controls.Add(TS21)
        Me.Controls.Add(Label16)
        Me.Controls.Add(Label17)
        Me.Controls.Add(Label18)
        Me.Controls.Add(Label19)
        Me.Controls.Add(Label20)
        Me.Controls.Add(cb39)
        Me.Controls.Add(cb38)
        Me.Controls.Add(cb37)
        Me.Controls.Add(cb36)
        Me.Controls.Add(cb35)
        Me.Controls.Add(cb34)
        Me.Controls.Add(cb33)
        Me.Controls.Add(cb32)
        Me.Controls.Add(cb31)
        Me.Controls.Add(cb30)
        Me.Controls.Add(cb29)
        Me.Controls.Add(cb28)
        Me.Controls.Add(cb27)
        Me.Controls.Add(cb26)
        Me.Controls.Add(cb25)
        Me.Controls.Add(CB24)
        Me.Controls.Add(CB23)
        Me.Controls.Add(cb22)
        Me.Controls.Add(CB21)
        Me.Controls.Add(tz39)
        Me.Controls.Add(tz38)
        Me.Controls.Add(tz37)
        Me.Controls.Add(tz36)
        Me.Controls.Add(tz35)
        Me.Controls.Add(tz34)
        Me.Controls.Add(tz33)
        Me.Controls.Add(tz32)
        Me.Controls.Add(tz31)
        Me.Controls.Add(tz30)
        Me.Controls.Add(tz29)
        Me.Controls.Add(tz28)
        Me.Controls.Add(tz27)
        Me.Controls.Add(tz26)
        Me.Controls.Add(tz25)
        Me.Controls.Add(tz24)
        Me.Controls.Add(tz23)
        Me.Controls.Add(tz22)
        Me.Controls.Add(TZ21)
        Me.Controls.Add(ta39)
        Me.Controls.Add(ta38)
        Me.Controls.Add(ta37)
        Me.Controls.Add(ta36)
        Me.Controls.Add(ta35)
        Me.Controls.Add(ta34)
        Me.Controls.Add(ta33)
        Me.Controls.Add(ta32)
        Me.Controls.Add(ta31)
        Me.Controls.Add(ta30)
        Me.Controls.Add(ta29)
        Me.Controls.Add(ta28)
        Me.Controls.Add(ta27)
        Me.Controls.Add(ta26)
        Me.Controls.Add(ta25)
        Me.Controls.Add(ta24)
        Me.Controls.Add(ta23)
        Me.Controls.Add(ta22)
        Me.Controls.Add(TA21)
        Me.Controls.Add(tf39)
        Me.Controls.Add(tf38)
        Me.Controls.Add(tf37)
        Me.Controls.Add(tf36)
        Me.Controls.Add(tf35)
        Me.Controls.Add(tf34)
        Me.Controls.Add(tf33)
        Me.Controls.Add(tf32)
        Me.Controls.Add(tf31)
        Me.Controls.Add(tf30)
        Me.Controls.Add(tf29)
        Me.Controls.Add(tf28)
        Me.Controls.Add(tf27)
        Me.Controls.Add(tf26)
        Me.Controls.Add(tf25)
        Me.Controls.Add(tf24)
        Me.Controls.Add(tf23)
        Me.Controls.Add(tf22)
        Me.Controls.Add(TF21)
        Me.Controls.Add(tb39)
        Me.Controls.Add(tb38)
        Me.Controls.Add(tb37)
        Me.Controls.Add(tb36)
        Me.Controls.Add(tb35)
        Me.Controls.Add(tb34)
        Me.Controls.Add(tb33)
        Me.Controls.Add(tb32)
        Me.Controls.Add(tb31)
        Me.Controls.Add(tb30)
        Me.Controls.Add(tb29)
        Me.Controls.Add(tb28)
        Me.Controls.Add(tb27)
        Me.Controls.Add(tb26)
        Me.Controls.Add(tb25)
        Me.Controls.Add(tb24)
        Me.Controls.Add(tb23)
        Me.Controls.Add(tb22)
        Me.Controls.Add(TB21)
        Me.Controls.Add(DL20)
        Me.Controls.Add(TS20)
        Me.Controls.Add(CB20)
        Me.Controls.Add(TZ20)
        Me.Controls.Add(TA20)
        Me.Controls.Add(TF20)
        Me.Controls.Add(TB20)
        Me.Controls.Add(Label13)
        Me.Controls.Add(Label12)
        Me.Controls.Add(dl19)
        Me.Controls.Add(dl18)
        Me.Controls.Add(dl17)
        Me.Controls.Add(dl16)
        Me.Controls.Add(dl15)
        Me.Controls.Add(dl14)
        Me.Controls.Add(dl13)
        Me.Controls.Add(dl12)
        Me.Controls.Add(dl11)
        Me.Controls.Add(dl10)
        Me.Controls.Add(dl9)
        Me.Controls.Add(dl8)
        Me.Controls.Add(dl7)
        Me.Controls.Add(dl6)
        Me.Controls.Add(dl5)
        Me.Controls.Add(Dl4)
        Me.Controls.Add(dl3)
        Me.Controls.Add(dl2)
        Me.Controls.Add(DL1)
        Me.Controls.Add(Label11)
        Me.Controls.Add(ts19)
        Me.Controls.Add(ts18)
        Me.Controls.Add(ts17)
        Me.Controls.Add(ts16)
        Me.Controls.Add(ts15)
        Me.Controls.Add(ts14)
        Me.Controls.Add(ts13)
        Me.Controls.Add(ts12)
        Me.Controls.Add(ts11)
        Me.Controls.Add(ts10)
        Me.Controls.Add(ts9)
        Me.Controls.Add(ts8)
        Me.Controls.Add(ts7)
        Me.Controls.Add(ts6)
        Me.Controls.Add(ts5)
        Me.Controls.Add(ts4)
        Me.Controls.Add(ts3)
        Me.Controls.Add(ts2)
        Me.Controls.Add(ts1)
        Me.Controls.Add(Label10)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Label6)
        Me.Controls.Add(cb19)
        Me.Controls.Add(cb18)
        Me.Controls.Add(cb17)
        Me.Controls.Add(cb16)
        Me.Controls.Add(cb15)
        Me.Controls.Add(cb14)
        Me.Controls.Add(cb13)
        Me.Controls.Add(cb12)
        Me.Controls.Add(cb11)
        Me.Controls.Add(cb10)
        Me.Controls.Add(cb9)
        Me.Controls.Add(cb8)
        Me.Controls.Add(cb7)
        Me.Controls.Add(cb6)
        Me.Controls.Add(cb5)
        Me.Controls.Add(cb4)
        Me.Controls.Add(cb3)
        Me.Controls.Add(cb2)
        Me.Controls.Add(CB1)
        Me.Controls.Add(tz19)
        Me.Controls.Add(tz18)
        Me.Controls.Add(tz17)
        Me.Controls.Add(tz16)
        Me.Controls.Add(tz15)
        Me.Controls.Add(tz14)
        Me.Controls.Add(tz13)
        Me.Controls.Add(tz12)
        Me.Controls.Add(tz11)
        Me.Controls.Add(tz10)
        Me.Controls.Add(tz9)
        Me.Controls.Add(tz8)
        Me.Controls.Add(tz7)
        Me.Controls.Add(tz6)
        Me.Controls.Add(tz5)
        Me.Controls.Add(tz4)
        Me.Controls.Add(tz3)
        Me.Controls.Add(tz2)
        Me.Controls.Add(tz1)
        Me.Controls.Add(ta19)
        Me.Controls.Add(ta18)
        Me.Controls.Add(ta17)
        Me.Controls.Add(ta16)
        Me.Controls.Add(ta15)
        Me.Controls.Add(ta14)
        Me.Controls.Add(ta13)
        Me.Controls.Add(ta12)
        Me.Controls.Add(ta11)
        Me.Controls.Add(ta10)
        Me.Controls.Add(ta9)
        Me.Controls.Add(ta8)
        Me.Controls.Add(ta7)
        Me.Controls.Add(ta6)
        Me.Controls.Add(ta5)
        Me.Controls.Add(ta4)
        Me.Controls.Add(ta3)
        Me.Controls.Add(ta2)
        Me.Controls.Add(Ta1)
        Me.Controls.Add(tf19)
        Me.Controls.Add(tf18)
        Me.Controls.Add(tf17)
        Me.Controls.Add(tf16)
        Me.Controls.Add(tf15)
        Me.Controls.Add(tf14)
        Me.Controls.Add(tf13)
        Me.Controls.Add(tf12)
        Me.Controls.Add(tf11)
        Me.Controls.Add(tf10)
        Me.Controls.Add(tf9)
        Me.Controls.Add(tf8)
        Me.Controls.Add(tf7)
        Me.Controls.Add(tf6)
        Me.Controls.Add(tf5)
        Me.Controls.Add(tf4)
        Me.Controls.Add(tf3)
        Me.Controls.Add(tf2)
        Me.Controls.Add(TF1)
        Me.Controls.Add(TB19)
        Me.Controls.Add(tb18)
        Me.Controls.Add(TB17)
        Me.Controls.Add(TB16)
        Me.Controls.Add(TB15)
        Me.Controls.Add(TB14)
        Me.Controls.Add(TB13)
        Me.Controls.Add(TB12)
        Me.Controls.Add(TB11)
        Me.Controls.Add(TB10)
        Me.Controls.Add(TB9)
        Me.Controls.Add(TB8)
        Me.Controls.Add(TB7)
        Me.Controls.Add(TB6)
        Me.Controls.Add(TB5)
        Me.Controls.Add(TB4)
        Me.Controls.Add(TB3)
        Me.Controls.Add(TB2)
        Me.Controls.Add(TB1)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label4)
        Me.Controls.Add(DBBox)
        Me.Controls.Add(DAQAlarmBox)
        Me.Controls.Add(ButAnaClose)
        Me.Controls.Add(Combox)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label2)
        Me.Controls.Add(DPBox)
        Me.Controls.Add(Label1)
        Me.Controls.Add(DCBox)
        Me.Controls.Add(GotDaq)
        Me.Name = "DaqCal"
        Me.Text = "Extended DAQ Controls"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
