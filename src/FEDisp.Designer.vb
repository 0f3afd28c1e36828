<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEDisp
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
        Me.L1 = New System.Windows.Forms.Label()
        Me.TBI = New System.Windows.Forms.TextBox()
        Me.TBV = New System.Windows.Forms.TextBox()
        Me.L2 = New System.Windows.Forms.Label()
        Me.TBP = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBE = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'L1
        '
        Me.L1.AutoSize = True
        Me.L1.Location = New System.Drawing.Point(42, 14)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(41, 13)
        Me.L1.TabIndex = 0
        Me.L1.Text = "Current"
        '
        'TBI
        '
        Me.TBI.Location = New System.Drawing.Point(97, 11)
        Me.TBI.Name = "TBI"
        Me.TBI.ReadOnly = True
        Me.TBI.Size = New System.Drawing.Size(60, 20)
        Me.TBI.TabIndex = 1
        Me.TBI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBV
        '
        Me.TBV.Location = New System.Drawing.Point(97, 37)
        Me.TBV.Name = "TBV"
        Me.TBV.ReadOnly = True
        Me.TBV.Size = New System.Drawing.Size(60, 20)
        Me.TBV.TabIndex = 3
        Me.TBV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'L2
        '
        Me.L2.AutoSize = True
        Me.L2.Location = New System.Drawing.Point(42, 40)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(43, 13)
        Me.L2.TabIndex = 2
        Me.L2.Text = "Voltage"
        '
        'TBP
        '
        Me.TBP.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBP.Location = New System.Drawing.Point(77, 71)
        Me.TBP.Name = "TBP"
        Me.TBP.ReadOnly = True
        Me.TBP.Size = New System.Drawing.Size(80, 29)
        Me.TBP.TabIndex = 5
        Me.TBP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 24)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Power"
        '
        'TBE
        '
        Me.TBE.Location = New System.Drawing.Point(89, 114)
        Me.TBE.Name = "TBE"
        Me.TBE.ReadOnly = True
        Me.TBE.Size = New System.Drawing.Size(48, 20)
        Me.TBE.TabIndex = 7
        Me.TBE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(145, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Efficiency                          (%)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(173, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Reads V and I from Analog 1 and 2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(161, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 24)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "W"
        '
        'FEDisp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(212, 164)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBE)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBP)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBV)
        Me.Controls.Add(Me.L2)
        Me.Controls.Add(Me.TBI)
        Me.Controls.Add(Me.L1)
        Me.Name = "FEDisp"
        Me.Text = "Electric Power Display"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents TBI As System.Windows.Forms.TextBox
    Friend WithEvents TBV As System.Windows.Forms.TextBox
    Friend WithEvents L2 As System.Windows.Forms.Label
    Friend WithEvents TBP As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBE As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
