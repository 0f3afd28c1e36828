<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form2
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LB1 = New System.Windows.Forms.TextBox()
        Me.UB1 = New System.Windows.Forms.TextBox()
        Me.OB1 = New System.Windows.Forms.TextBox()
        Me.FB1 = New System.Windows.Forms.TextBox()
        Me.Amin1 = New System.Windows.Forms.TextBox()
        Me.Amax1 = New System.Windows.Forms.TextBox()
        Me.LAV1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LB2 = New System.Windows.Forms.TextBox()
        Me.UB2 = New System.Windows.Forms.TextBox()
        Me.OB2 = New System.Windows.Forms.TextBox()
        Me.FB2 = New System.Windows.Forms.TextBox()
        Me.Amin2 = New System.Windows.Forms.TextBox()
        Me.Amax2 = New System.Windows.Forms.TextBox()
        Me.LAV2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LB3 = New System.Windows.Forms.TextBox()
        Me.UB3 = New System.Windows.Forms.TextBox()
        Me.OB3 = New System.Windows.Forms.TextBox()
        Me.FB3 = New System.Windows.Forms.TextBox()
        Me.Amin3 = New System.Windows.Forms.TextBox()
        Me.amax3 = New System.Windows.Forms.TextBox()
        Me.LAV3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LB4 = New System.Windows.Forms.TextBox()
        Me.UB4 = New System.Windows.Forms.TextBox()
        Me.OB4 = New System.Windows.Forms.TextBox()
        Me.FB4 = New System.Windows.Forms.TextBox()
        Me.Amin4 = New System.Windows.Forms.TextBox()
        Me.amax4 = New System.Windows.Forms.TextBox()
        Me.LAV4 = New System.Windows.Forms.Label()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.Text = "Channel"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(80, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.Text = "Label"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(180, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.Text = "Factor"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(250, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.Text = "Offset"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(320, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.Text = "Filter"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(390, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.Text = "Alarm Min"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(460, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.Text = "Alarm Max"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(530, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.Text = "Value"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.Text = "Analog 1"
        '
        'LB1
        '
        Me.LB1.Location = New System.Drawing.Point(80, 30)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(90, 20)
        Me.LB1.TabIndex = 0
        '
        'UB1
        '
        Me.UB1.Location = New System.Drawing.Point(180, 30)
        Me.UB1.Name = "UB1"
        Me.UB1.Size = New System.Drawing.Size(60, 20)
        Me.UB1.TabIndex = 1
        '
        'OB1
        '
        Me.OB1.Location = New System.Drawing.Point(250, 30)
        Me.OB1.Name = "OB1"
        Me.OB1.Size = New System.Drawing.Size(60, 20)
        Me.OB1.TabIndex = 2
        '
        'FB1
        '
        Me.FB1.Location = New System.Drawing.Point(320, 30)
        Me.FB1.Name = "FB1"
        Me.FB1.Size = New System.Drawing.Size(60, 20)
        Me.FB1.TabIndex = 3
        '
        'Amin1
        '
        Me.Amin1.Location = New System.Drawing.Point(390, 30)
        Me.Amin1.Name = "Amin1"
        Me.Amin1.Size = New System.Drawing.Size(60, 20)
        Me.Amin1.TabIndex = 4
        '
        'Amax1
        '
        Me.Amax1.Location = New System.Drawing.Point(460, 30)
        Me.Amax1.Name = "Amax1"
        Me.Amax1.Size = New System.Drawing.Size(60, 20)
        Me.Amax1.TabIndex = 5
        '
        'LAV1
        '
        Me.LAV1.Location = New System.Drawing.Point(530, 33)
        Me.LAV1.Name = "LAV1"
        Me.LAV1.Size = New System.Drawing.Size(80, 13)
        Me.LAV1.Text = "0"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 59)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.Text = "Analog 2"
        '
        'LB2
        '
        Me.LB2.Location = New System.Drawing.Point(80, 56)
        Me.LB2.Name = "LB2"
        Me.LB2.Size = New System.Drawing.Size(90, 20)
        Me.LB2.TabIndex = 6
        '
        'UB2
        '
        Me.UB2.Location = New System.Drawing.Point(180, 56)
        Me.UB2.Name = "UB2"
        Me.UB2.Size = New System.Drawing.Size(60, 20)
        Me.UB2.TabIndex = 7
        '
        'OB2
        '
        Me.OB2.Location = New System.Drawing.Point(250, 56)
        Me.OB2.Name = "OB2"
        Me.OB2.Size = New System.Drawing.Size(60, 20)
        Me.OB2.TabIndex = 8
        '
        'FB2
        '
        Me.FB2.Location = New System.Drawing.Point(320, 56)
        Me.FB2.Name = "FB2"
        Me.FB2.Size = New System.Drawing.Size(60, 20)
        Me.FB2.TabIndex = 9
        '
        'Amin2
        '
        Me.Amin2.Location = New System.Drawing.Point(390, 56)
        Me.Amin2.Name = "Amin2"
        Me.Amin2.Size = New System.Drawing.Size(60, 20)
        Me.Amin2.TabIndex = 10
        '
        'Amax2
        '
        Me.Amax2.Location = New System.Drawing.Point(460, 56)
        Me.Amax2.Name = "Amax2"
        Me.Amax2.Size = New System.Drawing.Size(60, 20)
        Me.Amax2.TabIndex = 11
        '
        'LAV2
        '
        Me.LAV2.Location = New System.Drawing.Point(530, 59)
        Me.LAV2.Name = "LAV2"
        Me.LAV2.Size = New System.Drawing.Size(80, 13)
        Me.LAV2.Text = "0"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 85)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 13)
        Me.Label11.Text = "Analog 3"
        '
        'LB3
        '
        Me.LB3.Location = New System.Drawing.Point(80, 82)
        Me.LB3.Name = "LB3"
        Me.LB3.Size = New System.Drawing.Size(90, 20)
        Me.LB3.TabIndex = 12
        '
        'UB3
        '
        Me.UB3.Location = New System.Drawing.Point(180, 82)
        Me.UB3.Name = "UB3"
        Me.UB3.Size = New System.Drawing.Size(60, 20)
        Me.UB3.TabIndex = 13
        '
        'OB3
        '
        Me.OB3.Location = New System.Drawing.Point(250, 82)
        Me.OB3.Name = "OB3"
        Me.OB3.Size = New System.Drawing.Size(60, 20)
        Me.OB3.TabIndex = 14
        '
        'FB3
        '
        Me.FB3.Location = New System.Drawing.Point(320, 82)
        Me.FB3.Name = "FB3"
        Me.FB3.Size = New System.Drawing.Size(60, 20)
        Me.FB3.TabIndex = 15
        '
        'Amin3
        '
        Me.Amin3.Location = New System.Drawing.Point(390, 82)
        Me.Amin3.Name = "Amin3"
        Me.Amin3.Size = New System.Drawing.Size(60, 20)
        Me.Amin3.TabIndex = 16
        '
        'amax3
        '
        Me.amax3.Location = New System.Drawing.Point(460, 82)
        Me.amax3.Name = "amax3"
        Me.amax3.Size = New System.Drawing.Size(60, 20)
        Me.amax3.TabIndex = 17
        '
        'LAV3
        '
        Me.LAV3.Location = New System.Drawing.Point(530, 85)
        Me.LAV3.Name = "LAV3"
        Me.LAV3.Size = New System.Drawing.Size(80, 13)
        Me.LAV3.Text = "0"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 111)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.Text = "Analog 4"
        '
        'LB4
        '
        Me.LB4.Location = New System.Drawing.Point(80, 108)
        Me.LB4.Name = "LB4"
        Me.LB4.Size = New System.Drawing.Size(90, 20)
        Me.LB4.TabIndex = 18
        '
        'UB4
        '
        Me.UB4.Location = New System.Drawing.Point(180, 108)
        Me.UB4.Name = "UB4"
        Me.UB4.Size = New System.Drawing.Size(60, 20)
        Me.UB4.TabIndex = 19
        '
        'OB4
        '
        Me.OB4.Location = New System.Drawing.Point(250, 108)
        Me.OB4.Name = "OB4"
        Me.OB4.Size = New System.Drawing.Size(60, 20)
        Me.OB4.TabIndex = 20
        '
        'FB4
        '
        Me.FB4.Location = New System.Drawing.Point(320, 108)
        Me.FB4.Name = "FB4"
        Me.FB4.Size = New System.Drawing.Size(60, 20)
        Me.FB4.TabIndex = 21
        '
        'Amin4
        '
        Me.Amin4.Location = New System.Drawing.Point(390, 108)
        Me.Amin4.Name = "Amin4"
        Me.Amin4.Size = New System.Drawing.Size(60, 20)
        Me.Amin4.TabIndex = 22
        '
        'amax4
        '
        Me.amax4.Location = New System.Drawing.Point(460, 108)
        Me.amax4.Name = "amax4"
        Me.amax4.Size = New System.Drawing.Size(60, 20)
        Me.amax4.TabIndex = 23
        '
        'LAV4
        '
        Me.LAV4.Location = New System.Drawing.Point(530, 111)
        Me.LAV4.Name = "LAV4"
        Me.LAV4.Size = New System.Drawing.Size(80, 13)
        Me.LAV4.Text = "0"
        '
        'ButClose
        '
        Me.ButClose.Location = New System.Drawing.Point(530, 137)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(75, 23)
        Me.ButClose.TabIndex = 24
        Me.ButClose.Text = "Close"
        '
        'form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 170)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.UB1)
        Me.Controls.Add(Me.OB1)
        Me.Controls.Add(Me.FB1)
        Me.Controls.Add(Me.Amin1)
        Me.Controls.Add(Me.Amax1)
        Me.Controls.Add(Me.LAV1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.UB2)
        Me.Controls.Add(Me.OB2)
        Me.Controls.Add(Me.FB2)
        Me.Controls.Add(Me.Amin2)
        Me.Controls.Add(Me.Amax2)
        Me.Controls.Add(Me.LAV2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LB3)
        Me.Controls.Add(Me.UB3)
        Me.Controls.Add(Me.OB3)
        Me.Controls.Add(Me.FB3)
        Me.Controls.Add(Me.Amin3)
        Me.Controls.Add(Me.amax3)
        Me.Controls.Add(Me.LAV3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.LB4)
        Me.Controls.Add(Me.UB4)
        Me.Controls.Add(Me.OB4)
        Me.Controls.Add(Me.FB4)
        Me.Controls.Add(Me.Amin4)
        Me.Controls.Add(Me.amax4)
        Me.Controls.Add(Me.LAV4)
        Me.Controls.Add(Me.ButClose)
        Me.Name = "form2"
        Me.Text = "Analog Channels"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LB1 As System.Windows.Forms.TextBox
    Friend WithEvents UB1 As System.Windows.Forms.TextBox
    Friend WithEvents OB1 As System.Windows.Forms.TextBox
    Friend WithEvents FB1 As System.Windows.Forms.TextBox
    Friend WithEvents Amin1 As System.Windows.Forms.TextBox
    Friend WithEvents Amax1 As System.Windows.Forms.TextBox
    Friend WithEvents LAV1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LB2 As System.Windows.Forms.TextBox
    Friend WithEvents UB2 As System.Windows.Forms.TextBox
    Friend WithEvents OB2 As System.Windows.Forms.TextBox
    Friend WithEvents FB2 As System.Windows.Forms.TextBox
    Friend WithEvents Amin2 As System.Windows.Forms.TextBox
    Friend WithEvents Amax2 As System.Windows.Forms.TextBox
    Friend WithEvents LAV2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LB3 As System.Windows.Forms.TextBox
    Friend WithEvents UB3 As System.Windows.Forms.TextBox
    Friend WithEvents OB3 As System.Windows.Forms.TextBox
    Friend WithEvents FB3 As System.Windows.Forms.TextBox
    Friend WithEvents Amin3 As System.Windows.Forms.TextBox
    Friend WithEvents amax3 As System.Windows.Forms.TextBox
    Friend WithEvents LAV3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LB4 As System.Windows.Forms.TextBox
    Friend WithEvents UB4 As System.Windows.Forms.TextBox
    Friend WithEvents OB4 As System.Windows.Forms.TextBox
    Friend WithEvents FB4 As System.Windows.Forms.TextBox
    Friend WithEvents Amin4 As System.Windows.Forms.TextBox
    Friend WithEvents amax4 As System.Windows.Forms.TextBox
    Friend WithEvents LAV4 As System.Windows.Forms.Label
    Friend WithEvents ButClose As System.Windows.Forms.Button
End Class
