<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fgage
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
        Me.RB1 = New System.Windows.Forms.RadioButton()
        Me.RB2 = New System.Windows.Forms.RadioButton()
        Me.RB3 = New System.Windows.Forms.RadioButton()
        Me.RB4 = New System.Windows.Forms.RadioButton()
        Me.RB5 = New System.Windows.Forms.RadioButton()
        Me.RB6 = New System.Windows.Forms.RadioButton()
        Me.RB7 = New System.Windows.Forms.RadioButton()
        Me.RB8 = New System.Windows.Forms.RadioButton()
        Me.RB9 = New System.Windows.Forms.RadioButton()
        Me.RB10 = New System.Windows.Forms.RadioButton()
        Me.RB11 = New System.Windows.Forms.RadioButton()
        Me.RB12 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'RB1
        '
        Me.RB1.AutoSize = True
        Me.RB1.Location = New System.Drawing.Point(24, 46)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(89, 17)
        Me.RB1.TabIndex = 0
        Me.RB1.TabStop = True
        Me.RB1.Text = "RPM1 - Dyno"
        Me.RB1.UseVisualStyleBackColor = True
        '
        'RB2
        '
        Me.RB2.AutoSize = True
        Me.RB2.Location = New System.Drawing.Point(24, 69)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(97, 17)
        Me.RB2.TabIndex = 1
        Me.RB2.TabStop = True
        Me.RB2.Text = "RPM2 - Engine"
        Me.RB2.UseVisualStyleBackColor = True
        '
        'RB3
        '
        Me.RB3.AutoSize = True
        Me.RB3.Location = New System.Drawing.Point(24, 92)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(87, 17)
        Me.RB3.TabIndex = 2
        Me.RB3.TabStop = True
        Me.RB3.Text = "Dyno Torque"
        Me.RB3.UseVisualStyleBackColor = True
        '
        'RB4
        '
        Me.RB4.AutoSize = True
        Me.RB4.Location = New System.Drawing.Point(24, 115)
        Me.RB4.Name = "RB4"
        Me.RB4.Size = New System.Drawing.Size(86, 17)
        Me.RB4.TabIndex = 3
        Me.RB4.TabStop = True
        Me.RB4.Text = "Total Torque"
        Me.RB4.UseVisualStyleBackColor = True
        '
        'RB5
        '
        Me.RB5.AutoSize = True
        Me.RB5.Location = New System.Drawing.Point(24, 138)
        Me.RB5.Name = "RB5"
        Me.RB5.Size = New System.Drawing.Size(60, 17)
        Me.RB5.TabIndex = 4
        Me.RB5.TabStop = True
        Me.RB5.Text = "Load %"
        Me.RB5.UseVisualStyleBackColor = True
        '
        'RB6
        '
        Me.RB6.AutoSize = True
        Me.RB6.Location = New System.Drawing.Point(24, 161)
        Me.RB6.Name = "RB6"
        Me.RB6.Size = New System.Drawing.Size(61, 17)
        Me.RB6.TabIndex = 5
        Me.RB6.TabStop = True
        Me.RB6.Text = "Throttle"
        Me.RB6.UseVisualStyleBackColor = True
        '
        'RB7
        '
        Me.RB7.AutoSize = True
        Me.RB7.Location = New System.Drawing.Point(24, 184)
        Me.RB7.Name = "RB7"
        Me.RB7.Size = New System.Drawing.Size(55, 17)
        Me.RB7.TabIndex = 6
        Me.RB7.TabStop = True
        Me.RB7.Text = "Power"
        Me.RB7.UseVisualStyleBackColor = True
        '
        'RB8
        '
        Me.RB8.AutoSize = True
        Me.RB8.Location = New System.Drawing.Point(24, 207)
        Me.RB8.Name = "RB8"
        Me.RB8.Size = New System.Drawing.Size(88, 17)
        Me.RB8.TabIndex = 7
        Me.RB8.TabStop = True
        Me.RB8.Text = "Linear Speed"
        Me.RB8.UseVisualStyleBackColor = True
        '
        'RB9
        '
        Me.RB9.AutoSize = True
        Me.RB9.Location = New System.Drawing.Point(24, 230)
        Me.RB9.Name = "RB9"
        Me.RB9.Size = New System.Drawing.Size(67, 17)
        Me.RB9.TabIndex = 8
        Me.RB9.TabStop = True
        Me.RB9.Text = "Analog 1"
        Me.RB9.UseVisualStyleBackColor = True
        '
        'RB10
        '
        Me.RB10.AutoSize = True
        Me.RB10.Location = New System.Drawing.Point(24, 253)
        Me.RB10.Name = "RB10"
        Me.RB10.Size = New System.Drawing.Size(67, 17)
        Me.RB10.TabIndex = 9
        Me.RB10.TabStop = True
        Me.RB10.Text = "Analog 2"
        Me.RB10.UseVisualStyleBackColor = True
        '
        'RB11
        '
        Me.RB11.AutoSize = True
        Me.RB11.Location = New System.Drawing.Point(24, 276)
        Me.RB11.Name = "RB11"
        Me.RB11.Size = New System.Drawing.Size(67, 17)
        Me.RB11.TabIndex = 10
        Me.RB11.TabStop = True
        Me.RB11.Text = "Analog 3"
        Me.RB11.UseVisualStyleBackColor = True
        '
        'RB12
        '
        Me.RB12.AutoSize = True
        Me.RB12.Location = New System.Drawing.Point(24, 299)
        Me.RB12.Name = "RB12"
        Me.RB12.Size = New System.Drawing.Size(67, 17)
        Me.RB12.TabIndex = 11
        Me.RB12.TabStop = True
        Me.RB12.Text = "Analog 4"
        Me.RB12.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 344)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(57, 23)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "ABORT"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(103, 344)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 23)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "SET"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 26)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Select what data to display" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          on this gage. "
        '
        'Fgage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(160, 372)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.RB12)
        Me.Controls.Add(Me.RB11)
        Me.Controls.Add(Me.RB10)
        Me.Controls.Add(Me.RB9)
        Me.Controls.Add(Me.RB8)
        Me.Controls.Add(Me.RB7)
        Me.Controls.Add(Me.RB6)
        Me.Controls.Add(Me.RB5)
        Me.Controls.Add(Me.RB4)
        Me.Controls.Add(Me.RB3)
        Me.Controls.Add(Me.RB2)
        Me.Controls.Add(Me.RB1)
        Me.Name = "Fgage"
        Me.Text = "Gage Selection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB3 As System.Windows.Forms.RadioButton
    Friend WithEvents RB4 As System.Windows.Forms.RadioButton
    Friend WithEvents RB5 As System.Windows.Forms.RadioButton
    Friend WithEvents RB6 As System.Windows.Forms.RadioButton
    Friend WithEvents RB7 As System.Windows.Forms.RadioButton
    Friend WithEvents RB8 As System.Windows.Forms.RadioButton
    Friend WithEvents RB9 As System.Windows.Forms.RadioButton
    Friend WithEvents RB10 As System.Windows.Forms.RadioButton
    Friend WithEvents RB11 As System.Windows.Forms.RadioButton
    Friend WithEvents RB12 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
