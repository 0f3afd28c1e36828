<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPull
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
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.LA = New System.Windows.Forms.Label()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LTmax1 = New System.Windows.Forms.Label()
        Me.LTmax2 = New System.Windows.Forms.Label()
        Me.LTmax3 = New System.Windows.Forms.Label()
        Me.LTmax4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ltmaxr1 = New System.Windows.Forms.Label()
        Me.ltmaxr2 = New System.Windows.Forms.Label()
        Me.ltmaxr3 = New System.Windows.Forms.Label()
        Me.ltmaxr4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Lpmax1 = New System.Windows.Forms.Label()
        Me.Lpmax2 = New System.Windows.Forms.Label()
        Me.Lpmax3 = New System.Windows.Forms.Label()
        Me.Lpmax4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Lpmaxr1 = New System.Windows.Forms.Label()
        Me.Lpmaxr2 = New System.Windows.Forms.Label()
        Me.Lpmaxr3 = New System.Windows.Forms.Label()
        Me.Lpmaxr4 = New System.Windows.Forms.Label()
        Me.LTrqUnit = New System.Windows.Forms.Label()
        Me.LpowUnit = New System.Windows.Forms.Label()
        Me.Lins = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Lrun = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Lmode = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Lvalid = New System.Windows.Forms.Label()
        Me.RBRoad = New System.Windows.Forms.RadioButton()
        Me.RBAcell = New System.Windows.Forms.RadioButton()
        Me.RB2L = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBStart = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TBStop = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TBLoad1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbLoad2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TBRfact = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TBAfact = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TBkWe = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TBEF = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TBRPM = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TBL = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TBdt = New System.Windows.Forms.TextBox()
        Me.CBRPM = New System.Windows.Forms.CheckBox()
        Me.CBrpm2 = New System.Windows.Forms.CheckBox()
        Me.CBUnits = New System.Windows.Forms.CheckBox()
        Me.cbunitrq = New System.Windows.Forms.CheckBox()
        Me.CBAuto = New System.Windows.Forms.CheckBox()
        Me.LAuto = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.PBSpeedTarg = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ButClr = New System.Windows.Forms.Button()
        Me.ButAuto = New System.Windows.Forms.Button()
        Me.ButRPMFact = New System.Windows.Forms.Button()
        Me.ButComp = New System.Windows.Forms.Button()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.ButPrint = New System.Windows.Forms.Button()
        Me.ButEx = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBSpeedTarg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Chart1)
        Me.Panel1.Controls.Add(Me.LA)
        Me.Panel1.Controls.Add(Me.Chart2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.LTmax1)
        Me.Panel1.Controls.Add(Me.LTmax2)
        Me.Panel1.Controls.Add(Me.LTmax3)
        Me.Panel1.Controls.Add(Me.LTmax4)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ltmaxr1)
        Me.Panel1.Controls.Add(Me.ltmaxr2)
        Me.Panel1.Controls.Add(Me.ltmaxr3)
        Me.Panel1.Controls.Add(Me.ltmaxr4)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Lpmax1)
        Me.Panel1.Controls.Add(Me.Lpmax2)
        Me.Panel1.Controls.Add(Me.Lpmax3)
        Me.Panel1.Controls.Add(Me.Lpmax4)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Lpmaxr1)
        Me.Panel1.Controls.Add(Me.Lpmaxr2)
        Me.Panel1.Controls.Add(Me.Lpmaxr3)
        Me.Panel1.Controls.Add(Me.Lpmaxr4)
        Me.Panel1.Controls.Add(Me.LTrqUnit)
        Me.Panel1.Controls.Add(Me.LpowUnit)
        Me.Panel1.Controls.Add(Me.Lins)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 685)
        '
        'Chart1
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(760, 380)
        Me.Chart1.Text = "Chart1"
        '
        'LA
        '
        Me.LA.Location = New System.Drawing.Point(5, 384)
        Me.LA.Name = "LA"
        Me.LA.Size = New System.Drawing.Size(200, 13)
        '
        'Chart2
        '
        ChartArea2.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea2)
        Legend2.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend2)
        Me.Chart2.Location = New System.Drawing.Point(0, 400)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Size = New System.Drawing.Size(760, 190)
        Me.Chart2.Text = "Chart2"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(110, 596)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.Text = "Run 1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(200, 596)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.Text = "Run 2"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(290, 596)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.Text = "Run 3"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(380, 596)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.Text = "Run 4"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 614)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.Text = "Max Torque"
        '
        'LTmax1
        '
        Me.LTmax1.Location = New System.Drawing.Point(110, 614)
        Me.LTmax1.Name = "LTmax1"
        Me.LTmax1.Size = New System.Drawing.Size(80, 13)
        Me.LTmax1.Text = "-"
        '
        'LTmax2
        '
        Me.LTmax2.Location = New System.Drawing.Point(200, 614)
        Me.LTmax2.Name = "LTmax2"
        Me.LTmax2.Size = New System.Drawing.Size(80, 13)
        Me.LTmax2.Text = "-"
        '
        'LTmax3
        '
        Me.LTmax3.Location = New System.Drawing.Point(290, 614)
        Me.LTmax3.Name = "LTmax3"
        Me.LTmax3.Size = New System.Drawing.Size(80, 13)
        Me.LTmax3.Text = "-"
        '
        'LTmax4
        '
        Me.LTmax4.Location = New System.Drawing.Point(380, 614)
        Me.LTmax4.Name = "LTmax4"
        Me.LTmax4.Size = New System.Drawing.Size(80, 13)
        Me.LTmax4.Text = "-"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(5, 632)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 13)
        Me.Label6.Text = "at RPM"
        '
        'ltmaxr1
        '
        Me.ltmaxr1.Location = New System.Drawing.Point(110, 632)
        Me.ltmaxr1.Name = "ltmaxr1"
        Me.ltmaxr1.Size = New System.Drawing.Size(80, 13)
        Me.ltmaxr1.Text = "-"
        '
        'ltmaxr2
        '
        Me.ltmaxr2.Location = New System.Drawing.Point(200, 632)
        Me.ltmaxr2.Name = "ltmaxr2"
        Me.ltmaxr2.Size = New System.Drawing.Size(80, 13)
        Me.ltmaxr2.Text = "-"
        '
        'ltmaxr3
        '
        Me.ltmaxr3.Location = New System.Drawing.Point(290, 632)
        Me.ltmaxr3.Name = "ltmaxr3"
        Me.ltmaxr3.Size = New System.Drawing.Size(80, 13)
        Me.ltmaxr3.Text = "-"
        '
        'ltmaxr4
        '
        Me.ltmaxr4.Location = New System.Drawing.Point(380, 632)
        Me.ltmaxr4.Name = "ltmaxr4"
        Me.ltmaxr4.Size = New System.Drawing.Size(80, 13)
        Me.ltmaxr4.Text = "-"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(5, 650)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 13)
        Me.Label7.Text = "Max Power"
        '
        'Lpmax1
        '
        Me.Lpmax1.Location = New System.Drawing.Point(110, 650)
        Me.Lpmax1.Name = "Lpmax1"
        Me.Lpmax1.Size = New System.Drawing.Size(80, 13)
        Me.Lpmax1.Text = "-"
        '
        'Lpmax2
        '
        Me.Lpmax2.Location = New System.Drawing.Point(200, 650)
        Me.Lpmax2.Name = "Lpmax2"
        Me.Lpmax2.Size = New System.Drawing.Size(80, 13)
        Me.Lpmax2.Text = "-"
        '
        'Lpmax3
        '
        Me.Lpmax3.Location = New System.Drawing.Point(290, 650)
        Me.Lpmax3.Name = "Lpmax3"
        Me.Lpmax3.Size = New System.Drawing.Size(80, 13)
        Me.Lpmax3.Text = "-"
        '
        'Lpmax4
        '
        Me.Lpmax4.Location = New System.Drawing.Point(380, 650)
        Me.Lpmax4.Name = "Lpmax4"
        Me.Lpmax4.Size = New System.Drawing.Size(80, 13)
        Me.Lpmax4.Text = "-"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(5, 668)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 13)
        Me.Label8.Text = "at RPM"
        '
        'Lpmaxr1
        '
        Me.Lpmaxr1.Location = New System.Drawing.Point(110, 668)
        Me.Lpmaxr1.Name = "Lpmaxr1"
        Me.Lpmaxr1.Size = New System.Drawing.Size(80, 13)
        Me.Lpmaxr1.Text = "-"
        '
        'Lpmaxr2
        '
        Me.Lpmaxr2.Location = New System.Drawing.Point(200, 668)
        Me.Lpmaxr2.Name = "Lpmaxr2"
        Me.Lpmaxr2.Size = New System.Drawing.Size(80, 13)
        Me.Lpmaxr2.Text = "-"
        '
        'Lpmaxr3
        '
        Me.Lpmaxr3.Location = New System.Drawing.Point(290, 668)
        Me.Lpmaxr3.Name = "Lpmaxr3"
        Me.Lpmaxr3.Size = New System.Drawing.Size(80, 13)
        Me.Lpmaxr3.Text = "-"
        '
        'Lpmaxr4
        '
        Me.Lpmaxr4.Location = New System.Drawing.Point(380, 668)
        Me.Lpmaxr4.Name = "Lpmaxr4"
        Me.Lpmaxr4.Size = New System.Drawing.Size(80, 13)
        Me.Lpmaxr4.Text = "-"
        '
        'LTrqUnit
        '
        Me.LTrqUnit.Location = New System.Drawing.Point(470, 614)
        Me.LTrqUnit.Name = "LTrqUnit"
        Me.LTrqUnit.Size = New System.Drawing.Size(50, 13)
        Me.LTrqUnit.Text = "Nm"
        '
        'LpowUnit
        '
        Me.LpowUnit.Location = New System.Drawing.Point(470, 650)
        Me.LpowUnit.Name = "LpowUnit"
        Me.LpowUnit.Size = New System.Drawing.Size(50, 13)
        Me.LpowUnit.Text = "kW"
        '
        'Lins
        '
        Me.Lins.Location = New System.Drawing.Point(540, 614)
        Me.Lins.Name = "Lins"
        Me.Lins.Size = New System.Drawing.Size(215, 66)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(770, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.Text = "Run"
        '
        'Lrun
        '
        Me.Lrun.Location = New System.Drawing.Point(830, 10)
        Me.Lrun.Name = "Lrun"
        Me.Lrun.Size = New System.Drawing.Size(170, 13)
        Me.Lrun.Text = "1"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(770, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.Text = "Mode"
        '
        'Lmode
        '
        Me.Lmode.Location = New System.Drawing.Point(830, 28)
        Me.Lmode.Name = "Lmode"
        Me.Lmode.Size = New System.Drawing.Size(170, 13)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(770, 46)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 13)
        Me.Label11.Text = "Pull"
        '
        'Lvalid
        '
        Me.Lvalid.Location = New System.Drawing.Point(830, 46)
        Me.Lvalid.Name = "Lvalid"
        Me.Lvalid.Size = New System.Drawing.Size(170, 13)
        '
        'RBRoad
        '
        Me.RBRoad.Location = New System.Drawing.Point(770, 68)
        Me.RBRoad.Name = "RBRoad"
        Me.RBRoad.Size = New System.Drawing.Size(65, 17)
        Me.RBRoad.TabIndex = 0
        Me.RBRoad.Text = "Road"
        '
        'RBAcell
        '
        Me.RBAcell.Location = New System.Drawing.Point(840, 68)
        Me.RBAcell.Name = "RBAcell"
        Me.RBAcell.Size = New System.Drawing.Size(65, 17)
        Me.RBAcell.TabIndex = 1
        Me.RBAcell.Text = "Accel"
        '
        'RB2L
        '
        Me.RB2L.Location = New System.Drawing.Point(910, 68)
        Me.RB2L.Name = "RB2L"
        Me.RB2L.Size = New System.Drawing.Size(70, 17)
        Me.RB2L.TabIndex = 2
        Me.RB2L.Text = "2 Loads"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(770, 95)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 13)
        Me.Label12.Text = "Start RPM"
        '
        'TBStart
        '
        Me.TBStart.Location = New System.Drawing.Point(880, 92)
        Me.TBStart.Name = "TBStart"
        Me.TBStart.Size = New System.Drawing.Size(80, 20)
        Me.TBStart.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(770, 119)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 13)
        Me.Label13.Text = "Stop RPM"
        '
        'TBStop
        '
        Me.TBStop.Location = New System.Drawing.Point(880, 116)
        Me.TBStop.Name = "TBStop"
        Me.TBStop.Size = New System.Drawing.Size(80, 20)
        Me.TBStop.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(770, 143)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 13)
        Me.Label14.Text = "Load 1 %"
        '
        'TBLoad1
        '
        Me.TBLoad1.Location = New System.Drawing.Point(880, 140)
        Me.TBLoad1.Name = "TBLoad1"
        Me.TBLoad1.Size = New System.Drawing.Size(80, 20)
        Me.TBLoad1.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(770, 167)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 13)
        Me.Label15.Text = "Load 2 %"
        '
        'tbLoad2
        '
        Me.tbLoad2.Location = New System.Drawing.Point(880, 164)
        Me.tbLoad2.Name = "tbLoad2"
        Me.tbLoad2.Size = New System.Drawing.Size(80, 20)
        Me.tbLoad2.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(770, 191)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 13)
        Me.Label16.Text = "Road factor"
        '
        'TBRfact
        '
        Me.TBRfact.Location = New System.Drawing.Point(880, 188)
        Me.TBRfact.Name = "TBRfact"
        Me.TBRfact.Size = New System.Drawing.Size(80, 20)
        Me.TBRfact.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(770, 215)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 13)
        Me.Label17.Text = "Accel factor"
        '
        'TBAfact
        '
        Me.TBAfact.Location = New System.Drawing.Point(880, 212)
        Me.TBAfact.Name = "TBAfact"
        Me.TBAfact.Size = New System.Drawing.Size(80, 20)
        Me.TBAfact.TabIndex = 8
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(770, 239)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 13)
        Me.Label18.Text = "kWe"
        '
        'TBkWe
        '
        Me.TBkWe.Location = New System.Drawing.Point(880, 236)
        Me.TBkWe.Name = "TBkWe"
        Me.TBkWe.Size = New System.Drawing.Size(80, 20)
        Me.TBkWe.TabIndex = 9
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(770, 263)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 13)
        Me.Label19.Text = "RPM factor"
        '
        'TBEF
        '
        Me.TBEF.Location = New System.Drawing.Point(880, 260)
        Me.TBEF.Name = "TBEF"
        Me.TBEF.Size = New System.Drawing.Size(80, 20)
        Me.TBEF.TabIndex = 10
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(770, 287)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 13)
        Me.Label20.Text = "RPM"
        '
        'TBRPM
        '
        Me.TBRPM.Location = New System.Drawing.Point(880, 284)
        Me.TBRPM.Name = "TBRPM"
        Me.TBRPM.Size = New System.Drawing.Size(80, 20)
        Me.TBRPM.TabIndex = 11
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(770, 311)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 13)
        Me.Label21.Text = "Load sent"
        '
        'TBL
        '
        Me.TBL.Location = New System.Drawing.Point(880, 308)
        Me.TBL.Name = "TBL"
        Me.TBL.Size = New System.Drawing.Size(80, 20)
        Me.TBL.TabIndex = 12
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(770, 335)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 13)
        Me.Label22.Text = "Pull time s"
        '
        'TBdt
        '
        Me.TBdt.Location = New System.Drawing.Point(880, 332)
        Me.TBdt.Name = "TBdt"
        Me.TBdt.Size = New System.Drawing.Size(80, 20)
        Me.TBdt.TabIndex = 13
        '
        'CBRPM
        '
        Me.CBRPM.Location = New System.Drawing.Point(770, 360)
        Me.CBRPM.Name = "CBRPM"
        Me.CBRPM.Size = New System.Drawing.Size(100, 17)
        Me.CBRPM.TabIndex = 14
        Me.CBRPM.Text = "Engine RPM"
        '
        'CBrpm2
        '
        Me.CBrpm2.Location = New System.Drawing.Point(880, 360)
        Me.CBrpm2.Name = "CBrpm2"
        Me.CBrpm2.Size = New System.Drawing.Size(100, 17)
        Me.CBrpm2.TabIndex = 15
        Me.CBrpm2.Text = "RPM2"
        '
        'CBUnits
        '
        Me.CBUnits.Location = New System.Drawing.Point(770, 380)
        Me.CBUnits.Name = "CBUnits"
        Me.CBUnits.Size = New System.Drawing.Size(100, 17)
        Me.CBUnits.TabIndex = 16
        Me.CBUnits.Text = "Hp"
        '
        'cbunitrq
        '
        Me.cbunitrq.Location = New System.Drawing.Point(880, 380)
        Me.cbunitrq.Name = "cbunitrq"
        Me.cbunitrq.Size = New System.Drawing.Size(100, 17)
        Me.cbunitrq.TabIndex = 17
        Me.cbunitrq.Text = "ft-lb"
        '
        'CBAuto
        '
        Me.CBAuto.Location = New System.Drawing.Point(770, 400)
        Me.CBAuto.Name = "CBAuto"
        Me.CBAuto.Size = New System.Drawing.Size(100, 17)
        Me.CBAuto.TabIndex = 18
        Me.CBAuto.Text = "Auto load"
        '
        'LAuto
        '
        Me.LAuto.Location = New System.Drawing.Point(770, 420)
        Me.LAuto.Name = "LAuto"
        Me.LAuto.Size = New System.Drawing.Size(230, 26)
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(770, 450)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 13)
        Me.Label23.Text = "Analog"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(770, 466)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(110, 69)
        Me.ListBox1.TabIndex = 19
        '
        'PBSpeedTarg
        '
        Me.PBSpeedTarg.Location = New System.Drawing.Point(890, 450)
        Me.PBSpeedTarg.Name = "PBSpeedTarg"
        Me.PBSpeedTarg.Size = New System.Drawing.Size(110, 85)
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(770, 545)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.Text = "Title"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(810, 542)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(190, 20)
        Me.TextBox1.TabIndex = 20
        '
        'ButClr
        '
        Me.ButClr.Location = New System.Drawing.Point(770, 572)
        Me.ButClr.Name = "ButClr"
        Me.ButClr.Size = New System.Drawing.Size(100, 23)
        Me.ButClr.TabIndex = 21
        Me.ButClr.Text = "New Pull"
        '
        'ButAuto
        '
        Me.ButAuto.Location = New System.Drawing.Point(880, 572)
        Me.ButAuto.Name = "ButAuto"
        Me.ButAuto.Size = New System.Drawing.Size(100, 23)
        Me.ButAuto.TabIndex = 22
        Me.ButAuto.Text = "kWe Load"
        '
        'ButRPMFact
        '
        Me.ButRPMFact.Location = New System.Drawing.Point(770, 601)
        Me.ButRPMFact.Name = "ButRPMFact"
        Me.ButRPMFact.Size = New System.Drawing.Size(100, 23)
        Me.ButRPMFact.TabIndex = 23
        Me.ButRPMFact.Text = "RPM Factor"
        '
        'ButComp
        '
        Me.ButComp.Location = New System.Drawing.Point(880, 601)
        Me.ButComp.Name = "ButComp"
        Me.ButComp.Size = New System.Drawing.Size(100, 23)
        Me.ButComp.TabIndex = 24
        Me.ButComp.Text = "Compare"
        '
        'ButSave
        '
        Me.ButSave.Location = New System.Drawing.Point(770, 630)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(100, 23)
        Me.ButSave.TabIndex = 25
        Me.ButSave.Text = "Save"
        '
        'ButPrint
        '
        Me.ButPrint.Location = New System.Drawing.Point(880, 630)
        Me.ButPrint.Name = "ButPrint"
        Me.ButPrint.Size = New System.Drawing.Size(100, 23)
        Me.ButPrint.TabIndex = 26
        Me.ButPrint.Text = "Picture"
        '
        'ButEx
        '
        Me.ButEx.Location = New System.Drawing.Point(770, 659)
        Me.ButEx.Name = "ButEx"
        Me.ButEx.Size = New System.Drawing.Size(100, 23)
        Me.ButEx.TabIndex = 27
        Me.ButEx.Text = "Close"
        '
        'FPull
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1010, 690)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Lrun)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Lmode)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Lvalid)
        Me.Controls.Add(Me.RBRoad)
        Me.Controls.Add(Me.RBAcell)
        Me.Controls.Add(Me.RB2L)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TBStart)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TBStop)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TBLoad1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.tbLoad2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TBRfact)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TBAfact)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TBkWe)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TBEF)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TBRPM)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TBL)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TBdt)
        Me.Controls.Add(Me.CBRPM)
        Me.Controls.Add(Me.CBrpm2)
        Me.Controls.Add(Me.CBUnits)
        Me.Controls.Add(Me.cbunitrq)
        Me.Controls.Add(Me.CBAuto)
        Me.Controls.Add(Me.LAuto)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.PBSpeedTarg)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ButClr)
        Me.Controls.Add(Me.ButAuto)
        Me.Controls.Add(Me.ButRPMFact)
        Me.Controls.Add(Me.ButComp)
        Me.Controls.Add(Me.ButSave)
        Me.Controls.Add(Me.ButPrint)
        Me.Controls.Add(Me.ButEx)
        Me.Name = "FPull"
        Me.Text = "Pull Test"
        Me.Panel1.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBSpeedTarg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents LA As System.Windows.Forms.Label
    Friend WithEvents Chart2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LTmax1 As System.Windows.Forms.Label
    Friend WithEvents LTmax2 As System.Windows.Forms.Label
    Friend WithEvents LTmax3 As System.Windows.Forms.Label
    Friend WithEvents LTmax4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ltmaxr1 As System.Windows.Forms.Label
    Friend WithEvents ltmaxr2 As System.Windows.Forms.Label
    Friend WithEvents ltmaxr3 As System.Windows.Forms.Label
    Friend WithEvents ltmaxr4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Lpmax1 As System.Windows.Forms.Label
    Friend WithEvents Lpmax2 As System.Windows.Forms.Label
    Friend WithEvents Lpmax3 As System.Windows.Forms.Label
    Friend WithEvents Lpmax4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Lpmaxr1 As System.Windows.Forms.Label
    Friend WithEvents Lpmaxr2 As System.Windows.Forms.Label
    Friend WithEvents Lpmaxr3 As System.Windows.Forms.Label
    Friend WithEvents Lpmaxr4 As System.Windows.Forms.Label
    Friend WithEvents LTrqUnit As System.Windows.Forms.Label
    Friend WithEvents LpowUnit As System.Windows.Forms.Label
    Friend WithEvents Lins As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Lrun As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Lmode As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Lvalid As System.Windows.Forms.Label
    Friend WithEvents RBRoad As System.Windows.Forms.RadioButton
    Friend WithEvents RBAcell As System.Windows.Forms.RadioButton
    Friend WithEvents RB2L As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TBStart As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TBStop As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TBLoad1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tbLoad2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TBRfact As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TBAfact As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TBkWe As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TBEF As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TBRPM As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TBL As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TBdt As System.Windows.Forms.TextBox
    Friend WithEvents CBRPM As System.Windows.Forms.CheckBox
    Friend WithEvents CBrpm2 As System.Windows.Forms.CheckBox
    Friend WithEvents CBUnits As System.Windows.Forms.CheckBox
    Friend WithEvents cbunitrq As System.Windows.Forms.CheckBox
    Friend WithEvents CBAuto As System.Windows.Forms.CheckBox
    Friend WithEvents LAuto As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PBSpeedTarg As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ButClr As System.Windows.Forms.Button
    Friend WithEvents ButAuto As System.Windows.Forms.Button
    Friend WithEvents ButRPMFact As System.Windows.Forms.Button
    Friend WithEvents ButComp As System.Windows.Forms.Button
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents ButPrint As System.Windows.Forms.Button
    Friend WithEvents ButEx As System.Windows.Forms.Button
End Class
