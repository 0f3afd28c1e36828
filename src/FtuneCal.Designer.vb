<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FtuneCal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FtuneCal))
        Me.ButClCfg = New System.Windows.Forms.Button()
        Me.ButAbortCfg = New System.Windows.Forms.Button()
        Me.Titbox = New System.Windows.Forms.TextBox()
        Me.Title = New System.Windows.Forms.Label()
        Me.RBX1 = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.titboxx = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RBX2 = New System.Windows.Forms.RadioButton()
        Me.RBX3 = New System.Windows.Forms.RadioButton()
        Me.RBX4 = New System.Windows.Forms.RadioButton()
        Me.RBX5 = New System.Windows.Forms.RadioButton()
        Me.RBX6 = New System.Windows.Forms.RadioButton()
        Me.RBY6 = New System.Windows.Forms.RadioButton()
        Me.RBY5 = New System.Windows.Forms.RadioButton()
        Me.RBY4 = New System.Windows.Forms.RadioButton()
        Me.RBY3 = New System.Windows.Forms.RadioButton()
        Me.RBY2 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.titboxy = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.RBY1 = New System.Windows.Forms.RadioButton()
        Me.RBZ4 = New System.Windows.Forms.RadioButton()
        Me.RBZ3 = New System.Windows.Forms.RadioButton()
        Me.RBZ2 = New System.Windows.Forms.RadioButton()
        Me.RBZ1 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.titboxz = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TBXn = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TBYn = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbys = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Tbxs = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButClCfg
        '
        Me.ButClCfg.Location = New System.Drawing.Point(248, 328)
        Me.ButClCfg.Name = "ButClCfg"
        Me.ButClCfg.Size = New System.Drawing.Size(63, 24)
        Me.ButClCfg.TabIndex = 0
        Me.ButClCfg.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.ButClCfg, "Exit Config and accept changes ")
        Me.ButClCfg.UseVisualStyleBackColor = True
        '
        'ButAbortCfg
        '
        Me.ButAbortCfg.Location = New System.Drawing.Point(156, 328)
        Me.ButAbortCfg.Name = "ButAbortCfg"
        Me.ButAbortCfg.Size = New System.Drawing.Size(63, 24)
        Me.ButAbortCfg.TabIndex = 1
        Me.ButAbortCfg.Text = "Abort"
        Me.ToolTip1.SetToolTip(Me.ButAbortCfg, "Exit Config without saving changes. ")
        Me.ButAbortCfg.UseVisualStyleBackColor = True
        '
        'Titbox
        '
        Me.Titbox.Location = New System.Drawing.Point(12, 20)
        Me.Titbox.Name = "Titbox"
        Me.Titbox.Size = New System.Drawing.Size(299, 20)
        Me.Titbox.TabIndex = 2
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.Location = New System.Drawing.Point(122, 4)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(63, 13)
        Me.Title.TabIndex = 3
        Me.Title.Text = "Overall Title"
        '
        'RBX1
        '
        Me.RBX1.AutoSize = True
        Me.RBX1.Location = New System.Drawing.Point(9, 25)
        Me.RBX1.Name = "RBX1"
        Me.RBX1.Size = New System.Drawing.Size(55, 17)
        Me.RBX1.TabIndex = 4
        Me.RBX1.TabStop = True
        Me.RBX1.Text = "RPM1"
        Me.RBX1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "X-Axis Title"
        '
        'titboxx
        '
        Me.titboxx.Location = New System.Drawing.Point(19, 71)
        Me.titboxx.Name = "titboxx"
        Me.titboxx.Size = New System.Drawing.Size(74, 20)
        Me.titboxx.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Source"
        '
        'RBX2
        '
        Me.RBX2.AutoSize = True
        Me.RBX2.Location = New System.Drawing.Point(9, 46)
        Me.RBX2.Name = "RBX2"
        Me.RBX2.Size = New System.Drawing.Size(55, 17)
        Me.RBX2.TabIndex = 8
        Me.RBX2.TabStop = True
        Me.RBX2.Text = "RPM2"
        Me.RBX2.UseVisualStyleBackColor = True
        '
        'RBX3
        '
        Me.RBX3.AutoSize = True
        Me.RBX3.Location = New System.Drawing.Point(9, 69)
        Me.RBX3.Name = "RBX3"
        Me.RBX3.Size = New System.Drawing.Size(67, 17)
        Me.RBX3.TabIndex = 9
        Me.RBX3.TabStop = True
        Me.RBX3.Text = "Analog 1"
        Me.RBX3.UseVisualStyleBackColor = True
        '
        'RBX4
        '
        Me.RBX4.AutoSize = True
        Me.RBX4.Location = New System.Drawing.Point(9, 92)
        Me.RBX4.Name = "RBX4"
        Me.RBX4.Size = New System.Drawing.Size(67, 17)
        Me.RBX4.TabIndex = 10
        Me.RBX4.TabStop = True
        Me.RBX4.Text = "Analog 2"
        Me.RBX4.UseVisualStyleBackColor = True
        '
        'RBX5
        '
        Me.RBX5.AutoSize = True
        Me.RBX5.Location = New System.Drawing.Point(9, 115)
        Me.RBX5.Name = "RBX5"
        Me.RBX5.Size = New System.Drawing.Size(67, 17)
        Me.RBX5.TabIndex = 11
        Me.RBX5.TabStop = True
        Me.RBX5.Text = "Analog 3"
        Me.RBX5.UseVisualStyleBackColor = True
        '
        'RBX6
        '
        Me.RBX6.AutoSize = True
        Me.RBX6.Location = New System.Drawing.Point(9, 138)
        Me.RBX6.Name = "RBX6"
        Me.RBX6.Size = New System.Drawing.Size(67, 17)
        Me.RBX6.TabIndex = 12
        Me.RBX6.TabStop = True
        Me.RBX6.Text = "Analog 4"
        Me.RBX6.UseVisualStyleBackColor = True
        '
        'RBY6
        '
        Me.RBY6.AutoSize = True
        Me.RBY6.Location = New System.Drawing.Point(11, 138)
        Me.RBY6.Name = "RBY6"
        Me.RBY6.Size = New System.Drawing.Size(67, 17)
        Me.RBY6.TabIndex = 21
        Me.RBY6.TabStop = True
        Me.RBY6.Text = "Analog 4"
        Me.RBY6.UseVisualStyleBackColor = True
        '
        'RBY5
        '
        Me.RBY5.AutoSize = True
        Me.RBY5.Location = New System.Drawing.Point(11, 115)
        Me.RBY5.Name = "RBY5"
        Me.RBY5.Size = New System.Drawing.Size(67, 17)
        Me.RBY5.TabIndex = 20
        Me.RBY5.TabStop = True
        Me.RBY5.Text = "Analog 3"
        Me.RBY5.UseVisualStyleBackColor = True
        '
        'RBY4
        '
        Me.RBY4.AutoSize = True
        Me.RBY4.Location = New System.Drawing.Point(11, 92)
        Me.RBY4.Name = "RBY4"
        Me.RBY4.Size = New System.Drawing.Size(67, 17)
        Me.RBY4.TabIndex = 19
        Me.RBY4.TabStop = True
        Me.RBY4.Text = "Analog 2"
        Me.RBY4.UseVisualStyleBackColor = True
        '
        'RBY3
        '
        Me.RBY3.AutoSize = True
        Me.RBY3.Location = New System.Drawing.Point(11, 69)
        Me.RBY3.Name = "RBY3"
        Me.RBY3.Size = New System.Drawing.Size(67, 17)
        Me.RBY3.TabIndex = 18
        Me.RBY3.TabStop = True
        Me.RBY3.Text = "Analog 1"
        Me.RBY3.UseVisualStyleBackColor = True
        '
        'RBY2
        '
        Me.RBY2.AutoSize = True
        Me.RBY2.Location = New System.Drawing.Point(11, 46)
        Me.RBY2.Name = "RBY2"
        Me.RBY2.Size = New System.Drawing.Size(49, 17)
        Me.RBY2.TabIndex = 17
        Me.RBY2.TabStop = True
        Me.RBY2.Text = "Load"
        Me.RBY2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 16)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Source"
        '
        'titboxy
        '
        Me.titboxy.Location = New System.Drawing.Point(123, 71)
        Me.titboxy.Name = "titboxy"
        Me.titboxy.Size = New System.Drawing.Size(74, 20)
        Me.titboxy.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(123, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Y-Axis Title"
        '
        'RBY1
        '
        Me.RBY1.AutoSize = True
        Me.RBY1.Location = New System.Drawing.Point(11, 23)
        Me.RBY1.Name = "RBY1"
        Me.RBY1.Size = New System.Drawing.Size(61, 17)
        Me.RBY1.TabIndex = 13
        Me.RBY1.TabStop = True
        Me.RBY1.Text = "Throttle"
        Me.RBY1.UseVisualStyleBackColor = True
        '
        'RBZ4
        '
        Me.RBZ4.AutoSize = True
        Me.RBZ4.Location = New System.Drawing.Point(11, 138)
        Me.RBZ4.Name = "RBZ4"
        Me.RBZ4.Size = New System.Drawing.Size(67, 17)
        Me.RBZ4.TabIndex = 30
        Me.RBZ4.TabStop = True
        Me.RBZ4.Text = "Analog 4"
        Me.RBZ4.UseVisualStyleBackColor = True
        '
        'RBZ3
        '
        Me.RBZ3.AutoSize = True
        Me.RBZ3.Location = New System.Drawing.Point(11, 115)
        Me.RBZ3.Name = "RBZ3"
        Me.RBZ3.Size = New System.Drawing.Size(67, 17)
        Me.RBZ3.TabIndex = 29
        Me.RBZ3.TabStop = True
        Me.RBZ3.Text = "Analog 3"
        Me.RBZ3.UseVisualStyleBackColor = True
        '
        'RBZ2
        '
        Me.RBZ2.AutoSize = True
        Me.RBZ2.Location = New System.Drawing.Point(11, 92)
        Me.RBZ2.Name = "RBZ2"
        Me.RBZ2.Size = New System.Drawing.Size(67, 17)
        Me.RBZ2.TabIndex = 28
        Me.RBZ2.TabStop = True
        Me.RBZ2.Text = "Analog 2"
        Me.RBZ2.UseVisualStyleBackColor = True
        '
        'RBZ1
        '
        Me.RBZ1.AutoSize = True
        Me.RBZ1.Location = New System.Drawing.Point(11, 69)
        Me.RBZ1.Name = "RBZ1"
        Me.RBZ1.Size = New System.Drawing.Size(67, 17)
        Me.RBZ1.TabIndex = 27
        Me.RBZ1.TabStop = True
        Me.RBZ1.Text = "Analog 1"
        Me.RBZ1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 16)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Source"
        '
        'titboxz
        '
        Me.titboxz.Location = New System.Drawing.Point(225, 71)
        Me.titboxz.Name = "titboxz"
        Me.titboxz.Size = New System.Drawing.Size(74, 20)
        Me.titboxz.TabIndex = 24
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(225, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Z-Axis Title"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBZ4)
        Me.GroupBox1.Controls.Add(Me.RBZ3)
        Me.GroupBox1.Controls.Add(Me.RBZ2)
        Me.GroupBox1.Controls.Add(Me.RBZ1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(218, 102)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(92, 162)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RBY6)
        Me.GroupBox2.Controls.Add(Me.RBY5)
        Me.GroupBox2.Controls.Add(Me.RBY4)
        Me.GroupBox2.Controls.Add(Me.RBY3)
        Me.GroupBox2.Controls.Add(Me.RBY2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.RBY1)
        Me.GroupBox2.Location = New System.Drawing.Point(115, 102)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(92, 162)
        Me.GroupBox2.TabIndex = 32
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RBX6)
        Me.GroupBox3.Controls.Add(Me.RBX5)
        Me.GroupBox3.Controls.Add(Me.RBX4)
        Me.GroupBox3.Controls.Add(Me.RBX3)
        Me.GroupBox3.Controls.Add(Me.RBX2)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.RBX1)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 102)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(92, 162)
        Me.GroupBox3.TabIndex = 33
        Me.GroupBox3.TabStop = False
        '
        'TBXn
        '
        Me.TBXn.Location = New System.Drawing.Point(55, 274)
        Me.TBXn.Name = "TBXn"
        Me.TBXn.Size = New System.Drawing.Size(49, 20)
        Me.TBXn.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.TBXn, "Number of X bins (typically 10)")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 277)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "X-Bins"
        '
        'TBYn
        '
        Me.TBYn.Location = New System.Drawing.Point(55, 300)
        Me.TBYn.Name = "TBYn"
        Me.TBYn.Size = New System.Drawing.Size(49, 20)
        Me.TBYn.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.TBYn, "Number of Y bins (typically 10)")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 303)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Y-Bins"
        '
        'tbys
        '
        Me.tbys.Location = New System.Drawing.Point(191, 300)
        Me.tbys.Name = "tbys"
        Me.tbys.Size = New System.Drawing.Size(71, 20)
        Me.tbys.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.tbys, "Eg. 10% Throttle")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(127, 303)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Y-Bin Step"
        '
        'Tbxs
        '
        Me.Tbxs.Location = New System.Drawing.Point(191, 274)
        Me.Tbxs.Name = "Tbxs"
        Me.Tbxs.Size = New System.Drawing.Size(71, 20)
        Me.Tbxs.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.Tbxs, "Eg. 500 rpm")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(127, 277)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "X-Bin Step"
        '
        'FtuneCal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(328, 357)
        Me.Controls.Add(Me.tbys)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Tbxs)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TBYn)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TBXn)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.titboxz)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.titboxy)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.titboxx)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.Titbox)
        Me.Controls.Add(Me.ButAbortCfg)
        Me.Controls.Add(Me.ButClCfg)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FtuneCal"
        Me.Text = "Tuneing Configuration"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButClCfg As System.Windows.Forms.Button
    Friend WithEvents ButAbortCfg As System.Windows.Forms.Button
    Friend WithEvents Titbox As System.Windows.Forms.TextBox
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents RBX1 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents titboxx As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RBX2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBX3 As System.Windows.Forms.RadioButton
    Friend WithEvents RBX4 As System.Windows.Forms.RadioButton
    Friend WithEvents RBX5 As System.Windows.Forms.RadioButton
    Friend WithEvents RBX6 As System.Windows.Forms.RadioButton
    Friend WithEvents RBY6 As System.Windows.Forms.RadioButton
    Friend WithEvents RBY5 As System.Windows.Forms.RadioButton
    Friend WithEvents RBY4 As System.Windows.Forms.RadioButton
    Friend WithEvents RBY3 As System.Windows.Forms.RadioButton
    Friend WithEvents RBY2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents titboxy As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RBY1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBZ4 As System.Windows.Forms.RadioButton
    Friend WithEvents RBZ3 As System.Windows.Forms.RadioButton
    Friend WithEvents RBZ2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBZ1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents titboxz As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TBXn As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBYn As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbys As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Tbxs As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
