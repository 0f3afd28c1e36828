<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FBat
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FBat))
        Me.ButCont = New System.Windows.Forms.Button()
        Me.BatDiagTB = New System.Windows.Forms.TextBox()
        Me.ButPause = New System.Windows.Forms.Button()
        Me.ButSkip = New System.Windows.Forms.Button()
        Me.ButQuit = New System.Windows.Forms.Button()
        Me.Ltime = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ButCont
        '
        Me.ButCont.Location = New System.Drawing.Point(199, 38)
        Me.ButCont.Name = "ButCont"
        Me.ButCont.Size = New System.Drawing.Size(75, 23)
        Me.ButCont.TabIndex = 0
        Me.ButCont.Text = "N/A"
        Me.ButCont.UseVisualStyleBackColor = True
        '
        'BatDiagTB
        '
        Me.BatDiagTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BatDiagTB.Location = New System.Drawing.Point(16, 3)
        Me.BatDiagTB.Name = "BatDiagTB"
        Me.BatDiagTB.Size = New System.Drawing.Size(443, 29)
        Me.BatDiagTB.TabIndex = 1
        Me.BatDiagTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButPause
        '
        Me.ButPause.Location = New System.Drawing.Point(199, 73)
        Me.ButPause.Name = "ButPause"
        Me.ButPause.Size = New System.Drawing.Size(75, 23)
        Me.ButPause.TabIndex = 2
        Me.ButPause.Text = "Pause"
        Me.ButPause.UseVisualStyleBackColor = True
        '
        'ButSkip
        '
        Me.ButSkip.Location = New System.Drawing.Point(294, 73)
        Me.ButSkip.Name = "ButSkip"
        Me.ButSkip.Size = New System.Drawing.Size(75, 23)
        Me.ButSkip.TabIndex = 3
        Me.ButSkip.Text = "Skip"
        Me.ButSkip.UseVisualStyleBackColor = True
        '
        'ButQuit
        '
        Me.ButQuit.Location = New System.Drawing.Point(384, 73)
        Me.ButQuit.Name = "ButQuit"
        Me.ButQuit.Size = New System.Drawing.Size(75, 23)
        Me.ButQuit.TabIndex = 4
        Me.ButQuit.Text = "Quit"
        Me.ButQuit.UseVisualStyleBackColor = True
        '
        'Ltime
        '
        Me.Ltime.AutoSize = True
        Me.Ltime.Location = New System.Drawing.Point(17, 78)
        Me.Ltime.Name = "Ltime"
        Me.Ltime.Size = New System.Drawing.Size(39, 13)
        Me.Ltime.TabIndex = 5
        Me.Ltime.Text = "Label1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "TIME REMAINING"
        '
        'FBat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 100)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Ltime)
        Me.Controls.Add(Me.ButQuit)
        Me.Controls.Add(Me.ButSkip)
        Me.Controls.Add(Me.ButPause)
        Me.Controls.Add(Me.BatDiagTB)
        Me.Controls.Add(Me.ButCont)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FBat"
        Me.Text = "Batch Program Operator Instructions"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButCont As System.Windows.Forms.Button
    Friend WithEvents BatDiagTB As System.Windows.Forms.TextBox
    Friend WithEvents ButPause As System.Windows.Forms.Button
    Friend WithEvents ButSkip As System.Windows.Forms.Button
    Friend WithEvents ButQuit As System.Windows.Forms.Button
    Friend WithEvents Ltime As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
