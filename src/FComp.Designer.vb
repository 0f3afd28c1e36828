<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FComp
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
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FComp))
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.CB1 = New System.Windows.Forms.CheckBox
        Me.CB2 = New System.Windows.Forms.CheckBox
        Me.CB3 = New System.Windows.Forms.CheckBox
        Me.CB4 = New System.Windows.Forms.CheckBox
        Me.cb8 = New System.Windows.Forms.CheckBox
        Me.cb7 = New System.Windows.Forms.CheckBox
        Me.cb6 = New System.Windows.Forms.CheckBox
        Me.cb5 = New System.Windows.Forms.CheckBox
        Me.cb12 = New System.Windows.Forms.CheckBox
        Me.cb11 = New System.Windows.Forms.CheckBox
        Me.cb10 = New System.Windows.Forms.CheckBox
        Me.cb9 = New System.Windows.Forms.CheckBox
        Me.cb16 = New System.Windows.Forms.CheckBox
        Me.cb15 = New System.Windows.Forms.CheckBox
        Me.cb14 = New System.Windows.Forms.CheckBox
        Me.cb13 = New System.Windows.Forms.CheckBox
        Me.LT1 = New System.Windows.Forms.Label
        Me.LP1 = New System.Windows.Forms.Label
        Me.LP2 = New System.Windows.Forms.Label
        Me.LT2 = New System.Windows.Forms.Label
        Me.LP3 = New System.Windows.Forms.Label
        Me.LT3 = New System.Windows.Forms.Label
        Me.LP4 = New System.Windows.Forms.Label
        Me.LT4 = New System.Windows.Forms.Label
        Me.LP8 = New System.Windows.Forms.Label
        Me.LT8 = New System.Windows.Forms.Label
        Me.LP7 = New System.Windows.Forms.Label
        Me.LT7 = New System.Windows.Forms.Label
        Me.LP6 = New System.Windows.Forms.Label
        Me.LT6 = New System.Windows.Forms.Label
        Me.LP5 = New System.Windows.Forms.Label
        Me.LT5 = New System.Windows.Forms.Label
        Me.LP12 = New System.Windows.Forms.Label
        Me.LT12 = New System.Windows.Forms.Label
        Me.LP11 = New System.Windows.Forms.Label
        Me.LT11 = New System.Windows.Forms.Label
        Me.LP10 = New System.Windows.Forms.Label
        Me.LT10 = New System.Windows.Forms.Label
        Me.LP9 = New System.Windows.Forms.Label
        Me.LT9 = New System.Windows.Forms.Label
        Me.LP16 = New System.Windows.Forms.Label
        Me.LT16 = New System.Windows.Forms.Label
        Me.LP15 = New System.Windows.Forms.Label
        Me.LT15 = New System.Windows.Forms.Label
        Me.LP14 = New System.Windows.Forms.Label
        Me.LT14 = New System.Windows.Forms.Label
        Me.LP13 = New System.Windows.Forms.Label
        Me.LT13 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.Label8 = New System.Windows.Forms.Label
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        ChartArea5.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea5)
        Legend5.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend5)
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Series5.ChartArea = "ChartArea1"
        Series5.Legend = "Legend1"
        Series5.Name = "Series1"
        Me.Chart1.Series.Add(Series5)
        Me.Chart1.Size = New System.Drawing.Size(994, 467)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(1019, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(202, 24)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Current Pull Data"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.DarkRed
        Me.Button1.Location = New System.Drawing.Point(1015, 178)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(213, 27)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "File 1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Green
        Me.Button2.Location = New System.Drawing.Point(1015, 306)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(213, 27)
        Me.Button2.TabIndex = 22
        Me.Button2.Text = "File 2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Orange
        Me.Button3.Location = New System.Drawing.Point(1015, 440)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(213, 27)
        Me.Button3.TabIndex = 23
        Me.Button3.Text = "File 3"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Location = New System.Drawing.Point(1017, 601)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 28)
        Me.Button4.TabIndex = 25
        Me.Button4.Text = "Print"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Location = New System.Drawing.Point(1165, 601)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 28)
        Me.Button5.TabIndex = 26
        Me.Button5.Text = "Exit"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(1073, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Max Torque"
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1152, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Max Power"
        '
        'CB1
        '
        Me.CB1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB1.AutoSize = True
        Me.CB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB1.Location = New System.Drawing.Point(1013, 79)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(58, 17)
        Me.CB1.TabIndex = 41
        Me.CB1.Text = "Pull 1"
        Me.CB1.UseVisualStyleBackColor = True
        '
        'CB2
        '
        Me.CB2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB2.AutoSize = True
        Me.CB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB2.ForeColor = System.Drawing.Color.DarkBlue
        Me.CB2.Location = New System.Drawing.Point(1012, 102)
        Me.CB2.Name = "CB2"
        Me.CB2.Size = New System.Drawing.Size(58, 17)
        Me.CB2.TabIndex = 42
        Me.CB2.Text = "Pull 2"
        Me.CB2.UseVisualStyleBackColor = True
        '
        'CB3
        '
        Me.CB3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB3.AutoSize = True
        Me.CB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB3.ForeColor = System.Drawing.Color.Blue
        Me.CB3.Location = New System.Drawing.Point(1012, 125)
        Me.CB3.Name = "CB3"
        Me.CB3.Size = New System.Drawing.Size(58, 17)
        Me.CB3.TabIndex = 43
        Me.CB3.Text = "Pull 3"
        Me.CB3.UseVisualStyleBackColor = True
        '
        'CB4
        '
        Me.CB4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB4.AutoSize = True
        Me.CB4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB4.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.CB4.Location = New System.Drawing.Point(1012, 148)
        Me.CB4.Name = "CB4"
        Me.CB4.Size = New System.Drawing.Size(58, 17)
        Me.CB4.TabIndex = 44
        Me.CB4.Text = "Pull 4"
        Me.CB4.UseVisualStyleBackColor = True
        '
        'cb8
        '
        Me.cb8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb8.AutoSize = True
        Me.cb8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb8.ForeColor = System.Drawing.Color.LightCoral
        Me.cb8.Location = New System.Drawing.Point(1011, 279)
        Me.cb8.Name = "cb8"
        Me.cb8.Size = New System.Drawing.Size(58, 17)
        Me.cb8.TabIndex = 48
        Me.cb8.Text = "Pull 4"
        Me.cb8.UseVisualStyleBackColor = True
        '
        'cb7
        '
        Me.cb7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb7.AutoSize = True
        Me.cb7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb7.ForeColor = System.Drawing.Color.IndianRed
        Me.cb7.Location = New System.Drawing.Point(1011, 256)
        Me.cb7.Name = "cb7"
        Me.cb7.Size = New System.Drawing.Size(58, 17)
        Me.cb7.TabIndex = 47
        Me.cb7.Text = "Pull 3"
        Me.cb7.UseVisualStyleBackColor = True
        '
        'cb6
        '
        Me.cb6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb6.AutoSize = True
        Me.cb6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb6.ForeColor = System.Drawing.Color.Firebrick
        Me.cb6.Location = New System.Drawing.Point(1011, 233)
        Me.cb6.Name = "cb6"
        Me.cb6.Size = New System.Drawing.Size(58, 17)
        Me.cb6.TabIndex = 46
        Me.cb6.Text = "Pull 2"
        Me.cb6.UseVisualStyleBackColor = True
        '
        'cb5
        '
        Me.cb5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb5.AutoSize = True
        Me.cb5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb5.ForeColor = System.Drawing.Color.Maroon
        Me.cb5.Location = New System.Drawing.Point(1012, 210)
        Me.cb5.Name = "cb5"
        Me.cb5.Size = New System.Drawing.Size(58, 17)
        Me.cb5.TabIndex = 45
        Me.cb5.Text = "Pull 1"
        Me.cb5.UseVisualStyleBackColor = True
        '
        'cb12
        '
        Me.cb12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb12.AutoSize = True
        Me.cb12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb12.ForeColor = System.Drawing.Color.LightGreen
        Me.cb12.Location = New System.Drawing.Point(1010, 408)
        Me.cb12.Name = "cb12"
        Me.cb12.Size = New System.Drawing.Size(58, 17)
        Me.cb12.TabIndex = 52
        Me.cb12.Text = "Pull 4"
        Me.cb12.UseVisualStyleBackColor = True
        '
        'cb11
        '
        Me.cb11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb11.AutoSize = True
        Me.cb11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb11.ForeColor = System.Drawing.Color.LimeGreen
        Me.cb11.Location = New System.Drawing.Point(1010, 385)
        Me.cb11.Name = "cb11"
        Me.cb11.Size = New System.Drawing.Size(58, 17)
        Me.cb11.TabIndex = 51
        Me.cb11.Text = "Pull 3"
        Me.cb11.UseVisualStyleBackColor = True
        '
        'cb10
        '
        Me.cb10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb10.AutoSize = True
        Me.cb10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb10.ForeColor = System.Drawing.Color.Green
        Me.cb10.Location = New System.Drawing.Point(1010, 362)
        Me.cb10.Name = "cb10"
        Me.cb10.Size = New System.Drawing.Size(58, 17)
        Me.cb10.TabIndex = 50
        Me.cb10.Text = "Pull 2"
        Me.cb10.UseVisualStyleBackColor = True
        '
        'cb9
        '
        Me.cb9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb9.AutoSize = True
        Me.cb9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb9.ForeColor = System.Drawing.Color.DarkGreen
        Me.cb9.Location = New System.Drawing.Point(1011, 339)
        Me.cb9.Name = "cb9"
        Me.cb9.Size = New System.Drawing.Size(58, 17)
        Me.cb9.TabIndex = 49
        Me.cb9.Text = "Pull 1"
        Me.cb9.UseVisualStyleBackColor = True
        '
        'cb16
        '
        Me.cb16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb16.AutoSize = True
        Me.cb16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb16.ForeColor = System.Drawing.Color.Gold
        Me.cb16.Location = New System.Drawing.Point(1009, 542)
        Me.cb16.Name = "cb16"
        Me.cb16.Size = New System.Drawing.Size(58, 17)
        Me.cb16.TabIndex = 56
        Me.cb16.Text = "Pull 4"
        Me.cb16.UseVisualStyleBackColor = True
        '
        'cb15
        '
        Me.cb15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb15.AutoSize = True
        Me.cb15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb15.ForeColor = System.Drawing.Color.BurlyWood
        Me.cb15.Location = New System.Drawing.Point(1009, 519)
        Me.cb15.Name = "cb15"
        Me.cb15.Size = New System.Drawing.Size(58, 17)
        Me.cb15.TabIndex = 55
        Me.cb15.Text = "Pull 3"
        Me.cb15.UseVisualStyleBackColor = True
        '
        'cb14
        '
        Me.cb14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb14.AutoSize = True
        Me.cb14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb14.ForeColor = System.Drawing.Color.Goldenrod
        Me.cb14.Location = New System.Drawing.Point(1009, 496)
        Me.cb14.Name = "cb14"
        Me.cb14.Size = New System.Drawing.Size(58, 17)
        Me.cb14.TabIndex = 54
        Me.cb14.Text = "Pull 2"
        Me.cb14.UseVisualStyleBackColor = True
        '
        'cb13
        '
        Me.cb13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb13.AutoSize = True
        Me.cb13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb13.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.cb13.Location = New System.Drawing.Point(1010, 473)
        Me.cb13.Name = "cb13"
        Me.cb13.Size = New System.Drawing.Size(58, 17)
        Me.cb13.TabIndex = 53
        Me.cb13.Text = "Pull 1"
        Me.cb13.UseVisualStyleBackColor = True
        '
        'LT1
        '
        Me.LT1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT1.AutoSize = True
        Me.LT1.Location = New System.Drawing.Point(1077, 81)
        Me.LT1.Name = "LT1"
        Me.LT1.Size = New System.Drawing.Size(10, 13)
        Me.LT1.TabIndex = 57
        Me.LT1.Text = "-"
        '
        'LP1
        '
        Me.LP1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP1.AutoSize = True
        Me.LP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP1.Location = New System.Drawing.Point(1156, 80)
        Me.LP1.Name = "LP1"
        Me.LP1.Size = New System.Drawing.Size(11, 13)
        Me.LP1.TabIndex = 58
        Me.LP1.Text = "-"
        '
        'LP2
        '
        Me.LP2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP2.AutoSize = True
        Me.LP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP2.Location = New System.Drawing.Point(1156, 103)
        Me.LP2.Name = "LP2"
        Me.LP2.Size = New System.Drawing.Size(11, 13)
        Me.LP2.TabIndex = 60
        Me.LP2.Text = "-"
        '
        'LT2
        '
        Me.LT2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT2.AutoSize = True
        Me.LT2.Location = New System.Drawing.Point(1077, 103)
        Me.LT2.Name = "LT2"
        Me.LT2.Size = New System.Drawing.Size(10, 13)
        Me.LT2.TabIndex = 59
        Me.LT2.Text = "-"
        '
        'LP3
        '
        Me.LP3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP3.AutoSize = True
        Me.LP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP3.Location = New System.Drawing.Point(1156, 126)
        Me.LP3.Name = "LP3"
        Me.LP3.Size = New System.Drawing.Size(11, 13)
        Me.LP3.TabIndex = 62
        Me.LP3.Text = "-"
        '
        'LT3
        '
        Me.LT3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT3.AutoSize = True
        Me.LT3.Location = New System.Drawing.Point(1077, 126)
        Me.LT3.Name = "LT3"
        Me.LT3.Size = New System.Drawing.Size(10, 13)
        Me.LT3.TabIndex = 61
        Me.LT3.Text = "-"
        '
        'LP4
        '
        Me.LP4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP4.AutoSize = True
        Me.LP4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP4.Location = New System.Drawing.Point(1156, 149)
        Me.LP4.Name = "LP4"
        Me.LP4.Size = New System.Drawing.Size(11, 13)
        Me.LP4.TabIndex = 64
        Me.LP4.Text = "-"
        '
        'LT4
        '
        Me.LT4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT4.AutoSize = True
        Me.LT4.Location = New System.Drawing.Point(1077, 149)
        Me.LT4.Name = "LT4"
        Me.LT4.Size = New System.Drawing.Size(10, 13)
        Me.LT4.TabIndex = 63
        Me.LT4.Text = "-"
        '
        'LP8
        '
        Me.LP8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP8.AutoSize = True
        Me.LP8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP8.Location = New System.Drawing.Point(1156, 280)
        Me.LP8.Name = "LP8"
        Me.LP8.Size = New System.Drawing.Size(11, 13)
        Me.LP8.TabIndex = 72
        Me.LP8.Text = "-"
        '
        'LT8
        '
        Me.LT8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT8.AutoSize = True
        Me.LT8.Location = New System.Drawing.Point(1077, 280)
        Me.LT8.Name = "LT8"
        Me.LT8.Size = New System.Drawing.Size(10, 13)
        Me.LT8.TabIndex = 71
        Me.LT8.Text = "-"
        '
        'LP7
        '
        Me.LP7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP7.AutoSize = True
        Me.LP7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP7.Location = New System.Drawing.Point(1156, 257)
        Me.LP7.Name = "LP7"
        Me.LP7.Size = New System.Drawing.Size(11, 13)
        Me.LP7.TabIndex = 70
        Me.LP7.Text = "-"
        '
        'LT7
        '
        Me.LT7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT7.AutoSize = True
        Me.LT7.Location = New System.Drawing.Point(1077, 257)
        Me.LT7.Name = "LT7"
        Me.LT7.Size = New System.Drawing.Size(10, 13)
        Me.LT7.TabIndex = 69
        Me.LT7.Text = "-"
        '
        'LP6
        '
        Me.LP6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP6.AutoSize = True
        Me.LP6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP6.Location = New System.Drawing.Point(1156, 234)
        Me.LP6.Name = "LP6"
        Me.LP6.Size = New System.Drawing.Size(11, 13)
        Me.LP6.TabIndex = 68
        Me.LP6.Text = "-"
        '
        'LT6
        '
        Me.LT6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT6.AutoSize = True
        Me.LT6.Location = New System.Drawing.Point(1077, 234)
        Me.LT6.Name = "LT6"
        Me.LT6.Size = New System.Drawing.Size(10, 13)
        Me.LT6.TabIndex = 67
        Me.LT6.Text = "-"
        '
        'LP5
        '
        Me.LP5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP5.AutoSize = True
        Me.LP5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP5.Location = New System.Drawing.Point(1156, 211)
        Me.LP5.Name = "LP5"
        Me.LP5.Size = New System.Drawing.Size(11, 13)
        Me.LP5.TabIndex = 66
        Me.LP5.Text = "-"
        '
        'LT5
        '
        Me.LT5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT5.AutoSize = True
        Me.LT5.Location = New System.Drawing.Point(1077, 211)
        Me.LT5.Name = "LT5"
        Me.LT5.Size = New System.Drawing.Size(10, 13)
        Me.LT5.TabIndex = 65
        Me.LT5.Text = "-"
        '
        'LP12
        '
        Me.LP12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP12.AutoSize = True
        Me.LP12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP12.Location = New System.Drawing.Point(1156, 409)
        Me.LP12.Name = "LP12"
        Me.LP12.Size = New System.Drawing.Size(11, 13)
        Me.LP12.TabIndex = 80
        Me.LP12.Text = "-"
        '
        'LT12
        '
        Me.LT12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT12.AutoSize = True
        Me.LT12.Location = New System.Drawing.Point(1077, 409)
        Me.LT12.Name = "LT12"
        Me.LT12.Size = New System.Drawing.Size(10, 13)
        Me.LT12.TabIndex = 79
        Me.LT12.Text = "-"
        '
        'LP11
        '
        Me.LP11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP11.AutoSize = True
        Me.LP11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP11.Location = New System.Drawing.Point(1156, 386)
        Me.LP11.Name = "LP11"
        Me.LP11.Size = New System.Drawing.Size(11, 13)
        Me.LP11.TabIndex = 78
        Me.LP11.Text = "-"
        '
        'LT11
        '
        Me.LT11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT11.AutoSize = True
        Me.LT11.Location = New System.Drawing.Point(1077, 386)
        Me.LT11.Name = "LT11"
        Me.LT11.Size = New System.Drawing.Size(10, 13)
        Me.LT11.TabIndex = 77
        Me.LT11.Text = "-"
        '
        'LP10
        '
        Me.LP10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP10.AutoSize = True
        Me.LP10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP10.Location = New System.Drawing.Point(1156, 363)
        Me.LP10.Name = "LP10"
        Me.LP10.Size = New System.Drawing.Size(11, 13)
        Me.LP10.TabIndex = 76
        Me.LP10.Text = "-"
        '
        'LT10
        '
        Me.LT10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT10.AutoSize = True
        Me.LT10.Location = New System.Drawing.Point(1077, 363)
        Me.LT10.Name = "LT10"
        Me.LT10.Size = New System.Drawing.Size(10, 13)
        Me.LT10.TabIndex = 75
        Me.LT10.Text = "-"
        '
        'LP9
        '
        Me.LP9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP9.AutoSize = True
        Me.LP9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP9.Location = New System.Drawing.Point(1156, 340)
        Me.LP9.Name = "LP9"
        Me.LP9.Size = New System.Drawing.Size(11, 13)
        Me.LP9.TabIndex = 74
        Me.LP9.Text = "-"
        '
        'LT9
        '
        Me.LT9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT9.AutoSize = True
        Me.LT9.Location = New System.Drawing.Point(1077, 340)
        Me.LT9.Name = "LT9"
        Me.LT9.Size = New System.Drawing.Size(10, 13)
        Me.LT9.TabIndex = 73
        Me.LT9.Text = "-"
        '
        'LP16
        '
        Me.LP16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP16.AutoSize = True
        Me.LP16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP16.Location = New System.Drawing.Point(1156, 543)
        Me.LP16.Name = "LP16"
        Me.LP16.Size = New System.Drawing.Size(11, 13)
        Me.LP16.TabIndex = 88
        Me.LP16.Text = "-"
        '
        'LT16
        '
        Me.LT16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT16.AutoSize = True
        Me.LT16.Location = New System.Drawing.Point(1077, 543)
        Me.LT16.Name = "LT16"
        Me.LT16.Size = New System.Drawing.Size(10, 13)
        Me.LT16.TabIndex = 87
        Me.LT16.Text = "-"
        '
        'LP15
        '
        Me.LP15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP15.AutoSize = True
        Me.LP15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP15.Location = New System.Drawing.Point(1156, 520)
        Me.LP15.Name = "LP15"
        Me.LP15.Size = New System.Drawing.Size(11, 13)
        Me.LP15.TabIndex = 86
        Me.LP15.Text = "-"
        '
        'LT15
        '
        Me.LT15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT15.AutoSize = True
        Me.LT15.Location = New System.Drawing.Point(1077, 520)
        Me.LT15.Name = "LT15"
        Me.LT15.Size = New System.Drawing.Size(10, 13)
        Me.LT15.TabIndex = 85
        Me.LT15.Text = "-"
        '
        'LP14
        '
        Me.LP14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP14.AutoSize = True
        Me.LP14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP14.Location = New System.Drawing.Point(1156, 497)
        Me.LP14.Name = "LP14"
        Me.LP14.Size = New System.Drawing.Size(11, 13)
        Me.LP14.TabIndex = 84
        Me.LP14.Text = "-"
        '
        'LT14
        '
        Me.LT14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT14.AutoSize = True
        Me.LT14.Location = New System.Drawing.Point(1077, 497)
        Me.LT14.Name = "LT14"
        Me.LT14.Size = New System.Drawing.Size(10, 13)
        Me.LT14.TabIndex = 83
        Me.LT14.Text = "-"
        '
        'LP13
        '
        Me.LP13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LP13.AutoSize = True
        Me.LP13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP13.Location = New System.Drawing.Point(1156, 474)
        Me.LP13.Name = "LP13"
        Me.LP13.Size = New System.Drawing.Size(11, 13)
        Me.LP13.TabIndex = 82
        Me.LP13.Text = "-"
        '
        'LT13
        '
        Me.LT13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LT13.AutoSize = True
        Me.LT13.Location = New System.Drawing.Point(1077, 474)
        Me.LT13.Name = "LT13"
        Me.LT13.Size = New System.Drawing.Size(10, 13)
        Me.LT13.TabIndex = 81
        Me.LT13.Text = "-"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1021, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = "Run"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(23, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 78)
        Me.Label5.TabIndex = 90
        Me.Label5.Text = "T" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "R" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Q" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "U" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "E"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(954, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 65)
        Me.Label6.TabIndex = 91
        Me.Label6.Text = "P" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "W" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "E" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "R"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(12, 497)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 78)
        Me.Label7.TabIndex = 92
        Me.Label7.Text = "A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "N" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "L" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "G"
        '
        'Chart2
        '
        Me.Chart2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea6.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea6)
        Legend6.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend6)
        Me.Chart2.Location = New System.Drawing.Point(0, 461)
        Me.Chart2.Name = "Chart2"
        Series6.ChartArea = "ChartArea1"
        Series6.Legend = "Legend1"
        Series6.Name = "Series1"
        Me.Chart2.Series.Add(Series6)
        Me.Chart2.Size = New System.Drawing.Size(973, 180)
        Me.Chart2.TabIndex = 93
        Me.Chart2.Text = "Chart2"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(944, 461)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 180)
        Me.Label8.TabIndex = 94
        Me.Label8.Text = "-"
        '
        'FComp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1237, 641)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LP16)
        Me.Controls.Add(Me.LT16)
        Me.Controls.Add(Me.LP15)
        Me.Controls.Add(Me.LT15)
        Me.Controls.Add(Me.LP14)
        Me.Controls.Add(Me.LT14)
        Me.Controls.Add(Me.LP13)
        Me.Controls.Add(Me.LT13)
        Me.Controls.Add(Me.LP12)
        Me.Controls.Add(Me.LT12)
        Me.Controls.Add(Me.LP11)
        Me.Controls.Add(Me.LT11)
        Me.Controls.Add(Me.LP10)
        Me.Controls.Add(Me.LT10)
        Me.Controls.Add(Me.LP9)
        Me.Controls.Add(Me.LT9)
        Me.Controls.Add(Me.LP8)
        Me.Controls.Add(Me.LT8)
        Me.Controls.Add(Me.LP7)
        Me.Controls.Add(Me.LT7)
        Me.Controls.Add(Me.LP6)
        Me.Controls.Add(Me.LT6)
        Me.Controls.Add(Me.LP5)
        Me.Controls.Add(Me.LT5)
        Me.Controls.Add(Me.LP4)
        Me.Controls.Add(Me.LT4)
        Me.Controls.Add(Me.LP3)
        Me.Controls.Add(Me.LT3)
        Me.Controls.Add(Me.LP2)
        Me.Controls.Add(Me.LT2)
        Me.Controls.Add(Me.LP1)
        Me.Controls.Add(Me.LT1)
        Me.Controls.Add(Me.cb16)
        Me.Controls.Add(Me.cb15)
        Me.Controls.Add(Me.cb14)
        Me.Controls.Add(Me.cb13)
        Me.Controls.Add(Me.cb12)
        Me.Controls.Add(Me.cb11)
        Me.Controls.Add(Me.cb10)
        Me.Controls.Add(Me.cb9)
        Me.Controls.Add(Me.cb8)
        Me.Controls.Add(Me.cb7)
        Me.Controls.Add(Me.cb6)
        Me.Controls.Add(Me.cb5)
        Me.Controls.Add(Me.CB4)
        Me.Controls.Add(Me.CB3)
        Me.Controls.Add(Me.CB2)
        Me.Controls.Add(Me.CB1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.Chart2)
        Me.Controls.Add(Me.Label8)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FComp"
        Me.Text = "Compare Multiple Runs"
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CB1 As System.Windows.Forms.CheckBox
    Friend WithEvents CB2 As System.Windows.Forms.CheckBox
    Friend WithEvents CB3 As System.Windows.Forms.CheckBox
    Friend WithEvents CB4 As System.Windows.Forms.CheckBox
    Friend WithEvents cb8 As System.Windows.Forms.CheckBox
    Friend WithEvents cb7 As System.Windows.Forms.CheckBox
    Friend WithEvents cb6 As System.Windows.Forms.CheckBox
    Friend WithEvents cb5 As System.Windows.Forms.CheckBox
    Friend WithEvents cb12 As System.Windows.Forms.CheckBox
    Friend WithEvents cb11 As System.Windows.Forms.CheckBox
    Friend WithEvents cb10 As System.Windows.Forms.CheckBox
    Friend WithEvents cb9 As System.Windows.Forms.CheckBox
    Friend WithEvents cb16 As System.Windows.Forms.CheckBox
    Friend WithEvents cb15 As System.Windows.Forms.CheckBox
    Friend WithEvents cb14 As System.Windows.Forms.CheckBox
    Friend WithEvents cb13 As System.Windows.Forms.CheckBox
    Friend WithEvents LT1 As System.Windows.Forms.Label
    Friend WithEvents LP1 As System.Windows.Forms.Label
    Friend WithEvents LP2 As System.Windows.Forms.Label
    Friend WithEvents LT2 As System.Windows.Forms.Label
    Friend WithEvents LP3 As System.Windows.Forms.Label
    Friend WithEvents LT3 As System.Windows.Forms.Label
    Friend WithEvents LP4 As System.Windows.Forms.Label
    Friend WithEvents LT4 As System.Windows.Forms.Label
    Friend WithEvents LP8 As System.Windows.Forms.Label
    Friend WithEvents LT8 As System.Windows.Forms.Label
    Friend WithEvents LP7 As System.Windows.Forms.Label
    Friend WithEvents LT7 As System.Windows.Forms.Label
    Friend WithEvents LP6 As System.Windows.Forms.Label
    Friend WithEvents LT6 As System.Windows.Forms.Label
    Friend WithEvents LP5 As System.Windows.Forms.Label
    Friend WithEvents LT5 As System.Windows.Forms.Label
    Friend WithEvents LP12 As System.Windows.Forms.Label
    Friend WithEvents LT12 As System.Windows.Forms.Label
    Friend WithEvents LP11 As System.Windows.Forms.Label
    Friend WithEvents LT11 As System.Windows.Forms.Label
    Friend WithEvents LP10 As System.Windows.Forms.Label
    Friend WithEvents LT10 As System.Windows.Forms.Label
    Friend WithEvents LP9 As System.Windows.Forms.Label
    Friend WithEvents LT9 As System.Windows.Forms.Label
    Friend WithEvents LP16 As System.Windows.Forms.Label
    Friend WithEvents LT16 As System.Windows.Forms.Label
    Friend WithEvents LP15 As System.Windows.Forms.Label
    Friend WithEvents LT15 As System.Windows.Forms.Label
    Friend WithEvents LP14 As System.Windows.Forms.Label
    Friend WithEvents LT14 As System.Windows.Forms.Label
    Friend WithEvents LP13 As System.Windows.Forms.Label
    Friend WithEvents LT13 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Chart2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
