<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRPMFact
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
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.TBFact = New System.Windows.Forms.TextBox()
        Me.TBRatio2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBRat = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBRPM = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBRPM2 = New System.Windows.Forms.TextBox()
        Me.ButSet = New System.Windows.Forms.Button()
        Me.ButQuit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(12, 12)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "500 rpm"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(12, 35)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "1000 rpm"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(12, 58)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "2000 rpm"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(12, 81)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "4000 rpm"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(12, 104)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "8000 rpm"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(12, 127)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Text = "Own factor"
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(12, 150)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton7.TabIndex = 6
        Me.RadioButton7.Text = "RPM2 ratio"
        '
        'TBFact
        '
        Me.TBFact.Location = New System.Drawing.Point(110, 126)
        Me.TBFact.Name = "TBFact"
        Me.TBFact.Size = New System.Drawing.Size(70, 20)
        Me.TBFact.TabIndex = 7
        '
        'TBRatio2
        '
        Me.TBRatio2.Location = New System.Drawing.Point(110, 149)
        Me.TBRatio2.Name = "TBRatio2"
        Me.TBRatio2.Size = New System.Drawing.Size(70, 20)
        Me.TBRatio2.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(200, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.Text = "Ratio"
        '
        'TBRat
        '
        Me.TBRat.Location = New System.Drawing.Point(260, 12)
        Me.TBRat.Name = "TBRat"
        Me.TBRat.Size = New System.Drawing.Size(80, 20)
        Me.TBRat.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(200, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.Text = "RPM"
        '
        'TBRPM
        '
        Me.TBRPM.Location = New System.Drawing.Point(260, 38)
        Me.TBRPM.Name = "TBRPM"
        Me.TBRPM.Size = New System.Drawing.Size(80, 20)
        Me.TBRPM.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(200, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.Text = "RPM2"
        '
        'TBRPM2
        '
        Me.TBRPM2.Location = New System.Drawing.Point(260, 64)
        Me.TBRPM2.Name = "TBRPM2"
        Me.TBRPM2.Size = New System.Drawing.Size(80, 20)
        Me.TBRPM2.TabIndex = 11
        '
        'ButSet
        '
        Me.ButSet.Location = New System.Drawing.Point(200, 148)
        Me.ButSet.Name = "ButSet"
        Me.ButSet.Size = New System.Drawing.Size(65, 23)
        Me.ButSet.TabIndex = 12
        Me.ButSet.Text = "Set"
        '
        'ButQuit
        '
        Me.ButQuit.Location = New System.Drawing.Point(275, 148)
        Me.ButQuit.Name = "ButQuit"
        Me.ButQuit.Size = New System.Drawing.Size(65, 23)
        Me.ButQuit.TabIndex = 13
        Me.ButQuit.Text = "Quit"
        '
        'FRPMFact
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(355, 185)
        Me.ControlBox = False
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.RadioButton5)
        Me.Controls.Add(Me.RadioButton6)
        Me.Controls.Add(Me.RadioButton7)
        Me.Controls.Add(Me.TBFact)
        Me.Controls.Add(Me.TBRatio2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBRat)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBRPM)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBRPM2)
        Me.Controls.Add(Me.ButSet)
        Me.Controls.Add(Me.ButQuit)
        Me.Name = "FRPMFact"
        Me.Text = "RPM Factor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents TBFact As System.Windows.Forms.TextBox
    Friend WithEvents TBRatio2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBRat As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBRPM As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBRPM2 As System.Windows.Forms.TextBox
    Friend WithEvents ButSet As System.Windows.Forms.Button
    Friend WithEvents ButQuit As System.Windows.Forms.Button
End Class
