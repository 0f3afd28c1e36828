<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fcom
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
        Me.Bsend = New System.Windows.Forms.Button()
        Me.TBSend = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TBRead = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CBBR = New System.Windows.Forms.ComboBox()
        Me.LSTAT = New System.Windows.Forms.Label()
        Me.B10 = New System.Windows.Forms.Button()
        Me.TBPort = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LCports = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TBIPC = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CBCals = New System.Windows.Forms.CheckBox()
        Me.LOL = New System.Windows.Forms.Label()
        Me.BConOL = New System.Windows.Forms.Button()
        Me.TBIPP = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TBIPA = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RBRec = New System.Windows.Forms.RadioButton()
        Me.RBXmit = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Babort = New System.Windows.Forms.Button()
        Me.Bsave = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Bsend
        '
        Me.Bsend.Location = New System.Drawing.Point(571, 111)
        Me.Bsend.Name = "Bsend"
        Me.Bsend.Size = New System.Drawing.Size(50, 23)
        Me.Bsend.TabIndex = 41
        Me.Bsend.Text = "SEND"
        Me.Bsend.UseVisualStyleBackColor = True
        '
        'TBSend
        '
        Me.TBSend.Location = New System.Drawing.Point(297, 111)
        Me.TBSend.Name = "TBSend"
        Me.TBSend.Size = New System.Drawing.Size(268, 20)
        Me.TBSend.TabIndex = 40
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(220, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Text to SEND:"
        '
        'TBRead
        '
        Me.TBRead.BackColor = System.Drawing.Color.Black
        Me.TBRead.ForeColor = System.Drawing.Color.Gold
        Me.TBRead.Location = New System.Drawing.Point(15, 136)
        Me.TBRead.Multiline = True
        Me.TBRead.Name = "TBRead"
        Me.TBRead.Size = New System.Drawing.Size(607, 117)
        Me.TBRead.TabIndex = 38
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 13)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "INCOMMING DATA:"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.CBBR)
        Me.Panel2.Controls.Add(Me.LSTAT)
        Me.Panel2.Controls.Add(Me.B10)
        Me.Panel2.Controls.Add(Me.TBPort)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.LCports)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(2, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(628, 93)
        Me.Panel2.TabIndex = 36
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(118, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(364, 24)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "DYNO (USB/Serial) COMUNICATIONS"
        '
        'CBBR
        '
        Me.CBBR.FormattingEnabled = True
        Me.CBBR.Location = New System.Drawing.Point(206, 61)
        Me.CBBR.MaxDropDownItems = 10
        Me.CBBR.Name = "CBBR"
        Me.CBBR.Size = New System.Drawing.Size(88, 21)
        Me.CBBR.TabIndex = 15
        '
        'LSTAT
        '
        Me.LSTAT.AutoSize = True
        Me.LSTAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSTAT.Location = New System.Drawing.Point(480, 59)
        Me.LSTAT.Name = "LSTAT"
        Me.LSTAT.Size = New System.Drawing.Size(78, 20)
        Me.LSTAT.TabIndex = 12
        Me.LSTAT.Text = "STATUS"
        '
        'B10
        '
        Me.B10.Location = New System.Drawing.Point(365, 56)
        Me.B10.Name = "B10"
        Me.B10.Size = New System.Drawing.Size(89, 23)
        Me.B10.TabIndex = 7
        Me.B10.Text = "OPEN/CLOSE"
        Me.B10.UseVisualStyleBackColor = True
        '
        'TBPort
        '
        Me.TBPort.Location = New System.Drawing.Point(73, 64)
        Me.TBPort.Name = "TBPort"
        Me.TBPort.Size = New System.Drawing.Size(60, 20)
        Me.TBPort.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(144, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Baud Rate:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "COM Port:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LCports
        '
        Me.LCports.AutoSize = True
        Me.LCports.Location = New System.Drawing.Point(111, 36)
        Me.LCports.Name = "LCports"
        Me.LCports.Size = New System.Drawing.Size(100, 13)
        Me.LCports.TabIndex = 1
        Me.LCports.Text = "Available Comports:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Available Comports:"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TBIPC)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.CBCals)
        Me.Panel1.Controls.Add(Me.LOL)
        Me.Panel1.Controls.Add(Me.BConOL)
        Me.Panel1.Controls.Add(Me.TBIPP)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.TBIPA)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.RBRec)
        Me.Panel1.Controls.Add(Me.RBXmit)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(2, 264)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(630, 142)
        Me.Panel1.TabIndex = 35
        '
        'TBIPC
        '
        Me.TBIPC.Location = New System.Drawing.Point(365, 72)
        Me.TBIPC.Name = "TBIPC"
        Me.TBIPC.Size = New System.Drawing.Size(74, 20)
        Me.TBIPC.TabIndex = 27
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(325, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "CODE:"
        '
        'CBCals
        '
        Me.CBCals.AutoSize = True
        Me.CBCals.Location = New System.Drawing.Point(467, 74)
        Me.CBCals.Name = "CBCals"
        Me.CBCals.Size = New System.Drawing.Size(140, 17)
        Me.CBCals.TabIndex = 25
        Me.CBCals.Text = "Allow Calibrations Acess"
        Me.CBCals.UseVisualStyleBackColor = True
        '
        'LOL
        '
        Me.LOL.AutoSize = True
        Me.LOL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOL.Location = New System.Drawing.Point(315, 109)
        Me.LOL.Name = "LOL"
        Me.LOL.Size = New System.Drawing.Size(78, 20)
        Me.LOL.TabIndex = 24
        Me.LOL.Text = "STATUS"
        '
        'BConOL
        '
        Me.BConOL.Location = New System.Drawing.Point(205, 106)
        Me.BConOL.Name = "BConOL"
        Me.BConOL.Size = New System.Drawing.Size(95, 23)
        Me.BConOL.TabIndex = 23
        Me.BConOL.Text = "CONN/DISCO"
        Me.BConOL.UseVisualStyleBackColor = True
        '
        'TBIPP
        '
        Me.TBIPP.Location = New System.Drawing.Point(252, 72)
        Me.TBIPP.Name = "TBIPP"
        Me.TBIPP.Size = New System.Drawing.Size(52, 20)
        Me.TBIPP.TabIndex = 22
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(207, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "IP Port:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TBIPA
        '
        Me.TBIPA.Location = New System.Drawing.Point(76, 72)
        Me.TBIPA.Name = "TBIPA"
        Me.TBIPA.Size = New System.Drawing.Size(109, 20)
        Me.TBIPA.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "IP Address:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'RBRec
        '
        Me.RBRec.AutoSize = True
        Me.RBRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBRec.Location = New System.Drawing.Point(303, 35)
        Me.RBRec.Name = "RBRec"
        Me.RBRec.Size = New System.Drawing.Size(247, 24)
        Me.RBRec.TabIndex = 18
        Me.RBRec.TabStop = True
        Me.RBRec.Text = "RECIEVE (Dyno is THERE)"
        Me.RBRec.UseVisualStyleBackColor = True
        '
        'RBXmit
        '
        Me.RBXmit.AutoSize = True
        Me.RBXmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBXmit.Location = New System.Drawing.Point(41, 35)
        Me.RBXmit.Name = "RBXmit"
        Me.RBXmit.Size = New System.Drawing.Size(247, 24)
        Me.RBXmit.TabIndex = 17
        Me.RBXmit.TabStop = True
        Me.RBXmit.Text = "TRANSMIT (Dyno is HERE)"
        Me.RBXmit.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(117, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(365, 24)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "REMOTE (Internet) COMUNICATIONS"
        '
        'Babort
        '
        Me.Babort.Location = New System.Drawing.Point(2, 412)
        Me.Babort.Name = "Babort"
        Me.Babort.Size = New System.Drawing.Size(59, 23)
        Me.Babort.TabIndex = 34
        Me.Babort.Text = "ABORT"
        Me.Babort.UseVisualStyleBackColor = True
        '
        'Bsave
        '
        Me.Bsave.Location = New System.Drawing.Point(573, 412)
        Me.Bsave.Name = "Bsave"
        Me.Bsave.Size = New System.Drawing.Size(59, 23)
        Me.Bsave.TabIndex = 33
        Me.Bsave.Text = "SET"
        Me.Bsave.UseVisualStyleBackColor = True
        '
        'Fcom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 437)
        Me.Controls.Add(Me.Bsend)
        Me.Controls.Add(Me.TBSend)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TBRead)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Babort)
        Me.Controls.Add(Me.Bsave)
        Me.Name = "Fcom"
        Me.Text = "Form5"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Bsend As System.Windows.Forms.Button
    Friend WithEvents TBSend As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TBRead As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CBBR As System.Windows.Forms.ComboBox
    Friend WithEvents LSTAT As System.Windows.Forms.Label
    Friend WithEvents B10 As System.Windows.Forms.Button
    Friend WithEvents TBPort As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LCports As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TBIPC As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CBCals As System.Windows.Forms.CheckBox
    Friend WithEvents LOL As System.Windows.Forms.Label
    Friend WithEvents BConOL As System.Windows.Forms.Button
    Friend WithEvents TBIPP As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TBIPA As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RBRec As System.Windows.Forms.RadioButton
    Friend WithEvents RBXmit As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Babort As System.Windows.Forms.Button
    Friend WithEvents Bsave As System.Windows.Forms.Button
End Class
