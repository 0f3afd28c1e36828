<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DaqForm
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
        Me.DL1 = New System.Windows.Forms.Label()
        Me.TB1 = New System.Windows.Forms.TextBox()
        Me.DL2 = New System.Windows.Forms.Label()
        Me.TB2 = New System.Windows.Forms.TextBox()
        Me.DL3 = New System.Windows.Forms.Label()
        Me.TB3 = New System.Windows.Forms.TextBox()
        Me.DL4 = New System.Windows.Forms.Label()
        Me.TB4 = New System.Windows.Forms.TextBox()
        Me.DL5 = New System.Windows.Forms.Label()
        Me.TB5 = New System.Windows.Forms.TextBox()
        Me.DL6 = New System.Windows.Forms.Label()
        Me.TB6 = New System.Windows.Forms.TextBox()
        Me.DL7 = New System.Windows.Forms.Label()
        Me.TB7 = New System.Windows.Forms.TextBox()
        Me.DL8 = New System.Windows.Forms.Label()
        Me.TB8 = New System.Windows.Forms.TextBox()
        Me.DL9 = New System.Windows.Forms.Label()
        Me.TB9 = New System.Windows.Forms.TextBox()
        Me.DL10 = New System.Windows.Forms.Label()
        Me.TB10 = New System.Windows.Forms.TextBox()
        Me.DL11 = New System.Windows.Forms.Label()
        Me.TB11 = New System.Windows.Forms.TextBox()
        Me.DL12 = New System.Windows.Forms.Label()
        Me.TB12 = New System.Windows.Forms.TextBox()
        Me.DL13 = New System.Windows.Forms.Label()
        Me.TB13 = New System.Windows.Forms.TextBox()
        Me.DL14 = New System.Windows.Forms.Label()
        Me.TB14 = New System.Windows.Forms.TextBox()
        Me.DL15 = New System.Windows.Forms.Label()
        Me.TB15 = New System.Windows.Forms.TextBox()
        Me.DL16 = New System.Windows.Forms.Label()
        Me.TB16 = New System.Windows.Forms.TextBox()
        Me.DL17 = New System.Windows.Forms.Label()
        Me.TB17 = New System.Windows.Forms.TextBox()
        Me.DL18 = New System.Windows.Forms.Label()
        Me.TB18 = New System.Windows.Forms.TextBox()
        Me.DL19 = New System.Windows.Forms.Label()
        Me.TB19 = New System.Windows.Forms.TextBox()
        Me.DL20 = New System.Windows.Forms.Label()
        Me.TB20 = New System.Windows.Forms.TextBox()
        Me.DL21 = New System.Windows.Forms.Label()
        Me.TB21 = New System.Windows.Forms.TextBox()
        Me.DL22 = New System.Windows.Forms.Label()
        Me.TB22 = New System.Windows.Forms.TextBox()
        Me.DL23 = New System.Windows.Forms.Label()
        Me.TB23 = New System.Windows.Forms.TextBox()
        Me.DL24 = New System.Windows.Forms.Label()
        Me.TB24 = New System.Windows.Forms.TextBox()
        Me.DL25 = New System.Windows.Forms.Label()
        Me.TB25 = New System.Windows.Forms.TextBox()
        Me.DL26 = New System.Windows.Forms.Label()
        Me.TB26 = New System.Windows.Forms.TextBox()
        Me.DL27 = New System.Windows.Forms.Label()
        Me.TB27 = New System.Windows.Forms.TextBox()
        Me.DL28 = New System.Windows.Forms.Label()
        Me.TB28 = New System.Windows.Forms.TextBox()
        Me.DL29 = New System.Windows.Forms.Label()
        Me.TB29 = New System.Windows.Forms.TextBox()
        Me.DL30 = New System.Windows.Forms.Label()
        Me.TB30 = New System.Windows.Forms.TextBox()
        Me.DL31 = New System.Windows.Forms.Label()
        Me.TB31 = New System.Windows.Forms.TextBox()
        Me.DL32 = New System.Windows.Forms.Label()
        Me.TB32 = New System.Windows.Forms.TextBox()
        Me.DL33 = New System.Windows.Forms.Label()
        Me.TB33 = New System.Windows.Forms.TextBox()
        Me.DL34 = New System.Windows.Forms.Label()
        Me.TB34 = New System.Windows.Forms.TextBox()
        Me.DL35 = New System.Windows.Forms.Label()
        Me.TB35 = New System.Windows.Forms.TextBox()
        Me.DL36 = New System.Windows.Forms.Label()
        Me.TB36 = New System.Windows.Forms.TextBox()
        Me.DL37 = New System.Windows.Forms.Label()
        Me.TB37 = New System.Windows.Forms.TextBox()
        Me.DL38 = New System.Windows.Forms.Label()
        Me.TB38 = New System.Windows.Forms.TextBox()
        Me.DL39 = New System.Windows.Forms.Label()
        Me.TB39 = New System.Windows.Forms.TextBox()
        Me.DL40 = New System.Windows.Forms.Label()
        Me.TB40 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'DL1
        '
        Me.DL1.Location = New System.Drawing.Point(12, 15)
        Me.DL1.Name = "DL1"
        Me.DL1.Size = New System.Drawing.Size(90, 13)
        Me.DL1.Text = "Channel 1"
        '
        'TB1
        '
        Me.TB1.Location = New System.Drawing.Point(105, 12)
        Me.TB1.Name = "TB1"
        Me.TB1.Size = New System.Drawing.Size(90, 20)
        Me.TB1.TabIndex = 0
        '
        'DL2
        '
        Me.DL2.Location = New System.Drawing.Point(12, 41)
        Me.DL2.Name = "DL2"
        Me.DL2.Size = New System.Drawing.Size(90, 13)
        Me.DL2.Text = "Channel 2"
        '
        'TB2
        '
        Me.TB2.Location = New System.Drawing.Point(105, 38)
        Me.TB2.Name = "TB2"
        Me.TB2.Size = New System.Drawing.Size(90, 20)
        Me.TB2.TabIndex = 1
        '
        'DL3
        '
        Me.DL3.Location = New System.Drawing.Point(12, 67)
        Me.DL3.Name = "DL3"
        Me.DL3.Size = New System.Drawing.Size(90, 13)
        Me.DL3.Text = "Channel 3"
        '
        'TB3
        '
        Me.TB3.Location = New System.Drawing.Point(105, 64)
        Me.TB3.Name = "TB3"
        Me.TB3.Size = New System.Drawing.Size(90, 20)
        Me.TB3.TabIndex = 2
        '
        'DL4
        '
        Me.DL4.Location = New System.Drawing.Point(12, 93)
        Me.DL4.Name = "DL4"
        Me.DL4.Size = New System.Drawing.Size(90, 13)
        Me.DL4.Text = "Channel 4"
        '
        'TB4
        '
        Me.TB4.Location = New System.Drawing.Point(105, 90)
        Me.TB4.Name = "TB4"
        Me.TB4.Size = New System.Drawing.Size(90, 20)
        Me.TB4.TabIndex = 3
        '
        'DL5
        '
        Me.DL5.Location = New System.Drawing.Point(12, 119)
        Me.DL5.Name = "DL5"
        Me.DL5.Size = New System.Drawing.Size(90, 13)
        Me.DL5.Text = "Channel 5"
        '
        'TB5
        '
        Me.TB5.Location = New System.Drawing.Point(105, 116)
        Me.TB5.Name = "TB5"
        Me.TB5.Size = New System.Drawing.Size(90, 20)
        Me.TB5.TabIndex = 4
        '
        'DL6
        '
        Me.DL6.Location = New System.Drawing.Point(12, 145)
        Me.DL6.Name = "DL6"
        Me.DL6.Size = New System.Drawing.Size(90, 13)
        Me.DL6.Text = "Channel 6"
        '
        'TB6
        '
        Me.TB6.Location = New System.Drawing.Point(105, 142)
        Me.TB6.Name = "TB6"
        Me.TB6.Size = New System.Drawing.Size(90, 20)
        Me.TB6.TabIndex = 5
        '
        'DL7
        '
        Me.DL7.Location = New System.Drawing.Point(12, 171)
        Me.DL7.Name = "DL7"
        Me.DL7.Size = New System.Drawing.Size(90, 13)
        Me.DL7.Text = "Channel 7"
        '
        'TB7
        '
        Me.TB7.Location = New System.Drawing.Point(105, 168)
        Me.TB7.Name = "TB7"
        Me.TB7.Size = New System.Drawing.Size(90, 20)
        Me.TB7.TabIndex = 6
        '
        'DL8
        '
        Me.DL8.Location = New System.Drawing.Point(12, 197)
        Me.DL8.Name = "DL8"
        Me.DL8.Size = New System.Drawing.Size(90, 13)
        Me.DL8.Text = "Channel 8"
        '
        'TB8
        '
        Me.TB8.Location = New System.Drawing.Point(105, 194)
        Me.TB8.Name = "TB8"
        Me.TB8.Size = New System.Drawing.Size(90, 20)
        Me.TB8.TabIndex = 7
        '
        'DL9
        '
        Me.DL9.Location = New System.Drawing.Point(12, 223)
        Me.DL9.Name = "DL9"
        Me.DL9.Size = New System.Drawing.Size(90, 13)
        Me.DL9.Text = "Channel 9"
        '
        'TB9
        '
        Me.TB9.Location = New System.Drawing.Point(105, 220)
        Me.TB9.Name = "TB9"
        Me.TB9.Size = New System.Drawing.Size(90, 20)
        Me.TB9.TabIndex = 8
        '
        'DL10
        '
        Me.DL10.Location = New System.Drawing.Point(12, 249)
        Me.DL10.Name = "DL10"
        Me.DL10.Size = New System.Drawing.Size(90, 13)
        Me.DL10.Text = "Channel 10"
        '
        'TB10
        '
        Me.TB10.Location = New System.Drawing.Point(105, 246)
        Me.TB10.Name = "TB10"
        Me.TB10.Size = New System.Drawing.Size(90, 20)
        Me.TB10.TabIndex = 9
        '
        'DL11
        '
        Me.DL11.Location = New System.Drawing.Point(212, 15)
        Me.DL11.Name = "DL11"
        Me.DL11.Size = New System.Drawing.Size(90, 13)
        Me.DL11.Text = "Channel 11"
        '
        'TB11
        '
        Me.TB11.Location = New System.Drawing.Point(305, 12)
        Me.TB11.Name = "TB11"
        Me.TB11.Size = New System.Drawing.Size(90, 20)
        Me.TB11.TabIndex = 10
        '
        'DL12
        '
        Me.DL12.Location = New System.Drawing.Point(212, 41)
        Me.DL12.Name = "DL12"
        Me.DL12.Size = New System.Drawing.Size(90, 13)
        Me.DL12.Text = "Channel 12"
        '
        'TB12
        '
        Me.TB12.Location = New System.Drawing.Point(305, 38)
        Me.TB12.Name = "TB12"
        Me.TB12.Size = New System.Drawing.Size(90, 20)
        Me.TB12.TabIndex = 11
        '
        'DL13
        '
        Me.DL13.Location = New System.Drawing.Point(212, 67)
        Me.DL13.Name = "DL13"
        Me.DL13.Size = New System.Drawing.Size(90, 13)
        Me.DL13.Text = "Channel 13"
        '
        'TB13
        '
        Me.TB13.Location = New System.Drawing.Point(305, 64)
        Me.TB13.Name = "TB13"
        Me.TB13.Size = New System.Drawing.Size(90, 20)
        Me.TB13.TabIndex = 12
        '
        'DL14
        '
        Me.DL14.Location = New System.Drawing.Point(212, 93)
        Me.DL14.Name = "DL14"
        Me.DL14.Size = New System.Drawing.Size(90, 13)
        Me.DL14.Text = "Channel 14"
        '
        'TB14
        '
        Me.TB14.Location = New System.Drawing.Point(305, 90)
        Me.TB14.Name = "TB14"
        Me.TB14.Size = New System.Drawing.Size(90, 20)
        Me.TB14.TabIndex = 13
        '
        'DL15
        '
        Me.DL15.Location = New System.Drawing.Point(212, 119)
        Me.DL15.Name = "DL15"
        Me.DL15.Size = New System.Drawing.Size(90, 13)
        Me.DL15.Text = "Channel 15"
        '
        'TB15
        '
        Me.TB15.Location = New System.Drawing.Point(305, 116)
        Me.TB15.Name = "TB15"
        Me.TB15.Size = New System.Drawing.Size(90, 20)
        Me.TB15.TabIndex = 14
        '
        'DL16
        '
        Me.DL16.Location = New System.Drawing.Point(212, 145)
        Me.DL16.Name = "DL16"
        Me.DL16.Size = New System.Drawing.Size(90, 13)
        Me.DL16.Text = "Channel 16"
        '
        'TB16
        '
        Me.TB16.Location = New System.Drawing.Point(305, 142)
        Me.TB16.Name = "TB16"
        Me.TB16.Size = New System.Drawing.Size(90, 20)
        Me.TB16.TabIndex = 15
        '
        'DL17
        '
        Me.DL17.Location = New System.Drawing.Point(212, 171)
        Me.DL17.Name = "DL17"
        Me.DL17.Size = New System.Drawing.Size(90, 13)
        Me.DL17.Text = "Channel 17"
        '
        'TB17
        '
        Me.TB17.Location = New System.Drawing.Point(305, 168)
        Me.TB17.Name = "TB17"
        Me.TB17.Size = New System.Drawing.Size(90, 20)
        Me.TB17.TabIndex = 16
        '
        'DL18
        '
        Me.DL18.Location = New System.Drawing.Point(212, 197)
        Me.DL18.Name = "DL18"
        Me.DL18.Size = New System.Drawing.Size(90, 13)
        Me.DL18.Text = "Channel 18"
        '
        'TB18
        '
        Me.TB18.Location = New System.Drawing.Point(305, 194)
        Me.TB18.Name = "TB18"
        Me.TB18.Size = New System.Drawing.Size(90, 20)
        Me.TB18.TabIndex = 17
        '
        'DL19
        '
        Me.DL19.Location = New System.Drawing.Point(212, 223)
        Me.DL19.Name = "DL19"
        Me.DL19.Size = New System.Drawing.Size(90, 13)
        Me.DL19.Text = "Channel 19"
        '
        'TB19
        '
        Me.TB19.Location = New System.Drawing.Point(305, 220)
        Me.TB19.Name = "TB19"
        Me.TB19.Size = New System.Drawing.Size(90, 20)
        Me.TB19.TabIndex = 18
        '
        'DL20
        '
        Me.DL20.Location = New System.Drawing.Point(212, 249)
        Me.DL20.Name = "DL20"
        Me.DL20.Size = New System.Drawing.Size(90, 13)
        Me.DL20.Text = "Channel 20"
        '
        'TB20
        '
        Me.TB20.Location = New System.Drawing.Point(305, 246)
        Me.TB20.Name = "TB20"
        Me.TB20.Size = New System.Drawing.Size(90, 20)
        Me.TB20.TabIndex = 19
        '
        'DL21
        '
        Me.DL21.Location = New System.Drawing.Point(412, 15)
        Me.DL21.Name = "DL21"
        Me.DL21.Size = New System.Drawing.Size(90, 13)
        Me.DL21.Text = "Channel 21"
        '
        'TB21
        '
        Me.TB21.Location = New System.Drawing.Point(505, 12)
        Me.TB21.Name = "TB21"
        Me.TB21.Size = New System.Drawing.Size(90, 20)
        Me.TB21.TabIndex = 20
        '
        'DL22
        '
        Me.DL22.Location = New System.Drawing.Point(412, 41)
        Me.DL22.Name = "DL22"
        Me.DL22.Size = New System.Drawing.Size(90, 13)
        Me.DL22.Text = "Channel 22"
        '
        'TB22
        '
        Me.TB22.Location = New System.Drawing.Point(505, 38)
        Me.TB22.Name = "TB22"
        Me.TB22.Size = New System.Drawing.Size(90, 20)
        Me.TB22.TabIndex = 21
        '
        'DL23
        '
        Me.DL23.Location = New System.Drawing.Point(412, 67)
        Me.DL23.Name = "DL23"
        Me.DL23.Size = New System.Drawing.Size(90, 13)
        Me.DL23.Text = "Channel 23"
        '
        'TB23
        '
        Me.TB23.Location = New System.Drawing.Point(505, 64)
        Me.TB23.Name = "TB23"
        Me.TB23.Size = New System.Drawing.Size(90, 20)
        Me.TB23.TabIndex = 22
        '
        'DL24
        '
        Me.DL24.Location = New System.Drawing.Point(412, 93)
        Me.DL24.Name = "DL24"
        Me.DL24.Size = New System.Drawing.Size(90, 13)
        Me.DL24.Text = "Channel 24"
        '
        'TB24
        '
        Me.TB24.Location = New System.Drawing.Point(505, 90)
        Me.TB24.Name = "TB24"
        Me.TB24.Size = New System.Drawing.Size(90, 20)
        Me.TB24.TabIndex = 23
        '
        'DL25
        '
        Me.DL25.Location = New System.Drawing.Point(412, 119)
        Me.DL25.Name = "DL25"
        Me.DL25.Size = New System.Drawing.Size(90, 13)
        Me.DL25.Text = "Channel 25"
        '
        'TB25
        '
        Me.TB25.Location = New System.Drawing.Point(505, 116)
        Me.TB25.Name = "TB25"
        Me.TB25.Size = New System.Drawing.Size(90, 20)
        Me.TB25.TabIndex = 24
        '
        'DL26
        '
        Me.DL26.Location = New System.Drawing.Point(412, 145)
        Me.DL26.Name = "DL26"
        Me.DL26.Size = New System.Drawing.Size(90, 13)
        Me.DL26.Text = "Channel 26"
        '
        'TB26
        '
        Me.TB26.Location = New System.Drawing.Point(505, 142)
        Me.TB26.Name = "TB26"
        Me.TB26.Size = New System.Drawing.Size(90, 20)
        Me.TB26.TabIndex = 25
        '
        'DL27
        '
        Me.DL27.Location = New System.Drawing.Point(412, 171)
        Me.DL27.Name = "DL27"
        Me.DL27.Size = New System.Drawing.Size(90, 13)
        Me.DL27.Text = "Channel 27"
        '
        'TB27
        '
        Me.TB27.Location = New System.Drawing.Point(505, 168)
        Me.TB27.Name = "TB27"
        Me.TB27.Size = New System.Drawing.Size(90, 20)
        Me.TB27.TabIndex = 26
        '
        'DL28
        '
        Me.DL28.Location = New System.Drawing.Point(412, 197)
        Me.DL28.Name = "DL28"
        Me.DL28.Size = New System.Drawing.Size(90, 13)
        Me.DL28.Text = "Channel 28"
        '
        'TB28
        '
        Me.TB28.Location = New System.Drawing.Point(505, 194)
        Me.TB28.Name = "TB28"
        Me.TB28.Size = New System.Drawing.Size(90, 20)
        Me.TB28.TabIndex = 27
        '
        'DL29
        '
        Me.DL29.Location = New System.Drawing.Point(412, 223)
        Me.DL29.Name = "DL29"
        Me.DL29.Size = New System.Drawing.Size(90, 13)
        Me.DL29.Text = "Channel 29"
        '
        'TB29
        '
        Me.TB29.Location = New System.Drawing.Point(505, 220)
        Me.TB29.Name = "TB29"
        Me.TB29.Size = New System.Drawing.Size(90, 20)
        Me.TB29.TabIndex = 28
        '
        'DL30
        '
        Me.DL30.Location = New System.Drawing.Point(412, 249)
        Me.DL30.Name = "DL30"
        Me.DL30.Size = New System.Drawing.Size(90, 13)
        Me.DL30.Text = "Channel 30"
        '
        'TB30
        '
        Me.TB30.Location = New System.Drawing.Point(505, 246)
        Me.TB30.Name = "TB30"
        Me.TB30.Size = New System.Drawing.Size(90, 20)
        Me.TB30.TabIndex = 29
        '
        'DL31
        '
        Me.DL31.Location = New System.Drawing.Point(612, 15)
        Me.DL31.Name = "DL31"
        Me.DL31.Size = New System.Drawing.Size(90, 13)
        Me.DL31.Text = "Channel 31"
        '
        'TB31
        '
        Me.TB31.Location = New System.Drawing.Point(705, 12)
        Me.TB31.Name = "TB31"
        Me.TB31.Size = New System.Drawing.Size(90, 20)
        Me.TB31.TabIndex = 30
        '
        'DL32
        '
        Me.DL32.Location = New System.Drawing.Point(612, 41)
        Me.DL32.Name = "DL32"
        Me.DL32.Size = New System.Drawing.Size(90, 13)
        Me.DL32.Text = "Channel 32"
        '
        'TB32
        '
        Me.TB32.Location = New System.Drawing.Point(705, 38)
        Me.TB32.Name = "TB32"
        Me.TB32.Size = New System.Drawing.Size(90, 20)
        Me.TB32.TabIndex = 31
        '
        'DL33
        '
        Me.DL33.Location = New System.Drawing.Point(612, 67)
        Me.DL33.Name = "DL33"
        Me.DL33.Size = New System.Drawing.Size(90, 13)
        Me.DL33.Text = "Channel 33"
        '
        'TB33
        '
        Me.TB33.Location = New System.Drawing.Point(705, 64)
        Me.TB33.Name = "TB33"
        Me.TB33.Size = New System.Drawing.Size(90, 20)
        Me.TB33.TabIndex = 32
        '
        'DL34
        '
        Me.DL34.Location = New System.Drawing.Point(612, 93)
        Me.DL34.Name = "DL34"
        Me.DL34.Size = New System.Drawing.Size(90, 13)
        Me.DL34.Text = "Channel 34"
        '
        'TB34
        '
        Me.TB34.Location = New System.Drawing.Point(705, 90)
        Me.TB34.Name = "TB34"
        Me.TB34.Size = New System.Drawing.Size(90, 20)
        Me.TB34.TabIndex = 33
        '
        'DL35
        '
        Me.DL35.Location = New System.Drawing.Point(612, 119)
        Me.DL35.Name = "DL35"
        Me.DL35.Size = New System.Drawing.Size(90, 13)
        Me.DL35.Text = "Channel 35"
        '
        'TB35
        '
        Me.TB35.Location = New System.Drawing.Point(705, 116)
        Me.TB35.Name = "TB35"
        Me.TB35.Size = New System.Drawing.Size(90, 20)
        Me.TB35.TabIndex = 34
        '
        'DL36
        '
        Me.DL36.Location = New System.Drawing.Point(612, 145)
        Me.DL36.Name = "DL36"
        Me.DL36.Size = New System.Drawing.Size(90, 13)
        Me.DL36.Text = "Channel 36"
        '
        'TB36
        '
        Me.TB36.Location = New System.Drawing.Point(705, 142)
        Me.TB36.Name = "TB36"
        Me.TB36.Size = New System.Drawing.Size(90, 20)
        Me.TB36.TabIndex = 35
        '
        'DL37
        '
        Me.DL37.Location = New System.Drawing.Point(612, 171)
        Me.DL37.Name = "DL37"
        Me.DL37.Size = New System.Drawing.Size(90, 13)
        Me.DL37.Text = "Channel 37"
        '
        'TB37
        '
        Me.TB37.Location = New System.Drawing.Point(705, 168)
        Me.TB37.Name = "TB37"
        Me.TB37.Size = New System.Drawing.Size(90, 20)
        Me.TB37.TabIndex = 36
        '
        'DL38
        '
        Me.DL38.Location = New System.Drawing.Point(612, 197)
        Me.DL38.Name = "DL38"
        Me.DL38.Size = New System.Drawing.Size(90, 13)
        Me.DL38.Text = "Channel 38"
        '
        'TB38
        '
        Me.TB38.Location = New System.Drawing.Point(705, 194)
        Me.TB38.Name = "TB38"
        Me.TB38.Size = New System.Drawing.Size(90, 20)
        Me.TB38.TabIndex = 37
        '
        'DL39
        '
        Me.DL39.Location = New System.Drawing.Point(612, 223)
        Me.DL39.Name = "DL39"
        Me.DL39.Size = New System.Drawing.Size(90, 13)
        Me.DL39.Text = "Channel 39"
        '
        'TB39
        '
        Me.TB39.Location = New System.Drawing.Point(705, 220)
        Me.TB39.Name = "TB39"
        Me.TB39.Size = New System.Drawing.Size(90, 20)
        Me.TB39.TabIndex = 38
        '
        'DL40
        '
        Me.DL40.Location = New System.Drawing.Point(612, 249)
        Me.DL40.Name = "DL40"
        Me.DL40.Size = New System.Drawing.Size(90, 13)
        Me.DL40.Text = "Channel 40"
        '
        'TB40
        '
        Me.TB40.Location = New System.Drawing.Point(705, 246)
        Me.TB40.Name = "TB40"
        Me.TB40.Size = New System.Drawing.Size(90, 20)
        Me.TB40.TabIndex = 39
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 283)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.Text = "Frame"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(65, 280)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(520, 20)
        Me.TextBox1.TabIndex = 40
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(600, 283)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.Text = "Port"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(640, 280)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(45, 20)
        Me.TextBox2.TabIndex = 41
        '
        'ButClose
        '
        Me.ButClose.Location = New System.Drawing.Point(705, 278)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(75, 23)
        Me.ButClose.TabIndex = 42
        Me.ButClose.Text = "Close"
        '
        'DaqForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 315)
        Me.ControlBox = False
        Me.Controls.Add(Me.DL1)
        Me.Controls.Add(Me.TB1)
        Me.Controls.Add(Me.DL2)
        Me.Controls.Add(Me.TB2)
        Me.Controls.Add(Me.DL3)
        Me.Controls.Add(Me.TB3)
        Me.Controls.Add(Me.DL4)
        Me.Controls.Add(Me.TB4)
        Me.Controls.Add(Me.DL5)
        Me.Controls.Add(Me.TB5)
        Me.Controls.Add(Me.DL6)
        Me.Controls.Add(Me.TB6)
        Me.Controls.Add(Me.DL7)
        Me.Controls.Add(Me.TB7)
        Me.Controls.Add(Me.DL8)
        Me.Controls.Add(Me.TB8)
        Me.Controls.Add(Me.DL9)
        Me.Controls.Add(Me.TB9)
        Me.Controls.Add(Me.DL10)
        Me.Controls.Add(Me.TB10)
        Me.Controls.Add(Me.DL11)
        Me.Controls.Add(Me.TB11)
        Me.Controls.Add(Me.DL12)
        Me.Controls.Add(Me.TB12)
        Me.Controls.Add(Me.DL13)
        Me.Controls.Add(Me.TB13)
        Me.Controls.Add(Me.DL14)
        Me.Controls.Add(Me.TB14)
        Me.Controls.Add(Me.DL15)
        Me.Controls.Add(Me.TB15)
        Me.Controls.Add(Me.DL16)
        Me.Controls.Add(Me.TB16)
        Me.Controls.Add(Me.DL17)
        Me.Controls.Add(Me.TB17)
        Me.Controls.Add(Me.DL18)
        Me.Controls.Add(Me.TB18)
        Me.Controls.Add(Me.DL19)
        Me.Controls.Add(Me.TB19)
        Me.Controls.Add(Me.DL20)
        Me.Controls.Add(Me.TB20)
        Me.Controls.Add(Me.DL21)
        Me.Controls.Add(Me.TB21)
        Me.Controls.Add(Me.DL22)
        Me.Controls.Add(Me.TB22)
        Me.Controls.Add(Me.DL23)
        Me.Controls.Add(Me.TB23)
        Me.Controls.Add(Me.DL24)
        Me.Controls.Add(Me.TB24)
        Me.Controls.Add(Me.DL25)
        Me.Controls.Add(Me.TB25)
        Me.Controls.Add(Me.DL26)
        Me.Controls.Add(Me.TB26)
        Me.Controls.Add(Me.DL27)
        Me.Controls.Add(Me.TB27)
        Me.Controls.Add(Me.DL28)
        Me.Controls.Add(Me.TB28)
        Me.Controls.Add(Me.DL29)
        Me.Controls.Add(Me.TB29)
        Me.Controls.Add(Me.DL30)
        Me.Controls.Add(Me.TB30)
        Me.Controls.Add(Me.DL31)
        Me.Controls.Add(Me.TB31)
        Me.Controls.Add(Me.DL32)
        Me.Controls.Add(Me.TB32)
        Me.Controls.Add(Me.DL33)
        Me.Controls.Add(Me.TB33)
        Me.Controls.Add(Me.DL34)
        Me.Controls.Add(Me.TB34)
        Me.Controls.Add(Me.DL35)
        Me.Controls.Add(Me.TB35)
        Me.Controls.Add(Me.DL36)
        Me.Controls.Add(Me.TB36)
        Me.Controls.Add(Me.DL37)
        Me.Controls.Add(Me.TB37)
        Me.Controls.Add(Me.DL38)
        Me.Controls.Add(Me.TB38)
        Me.Controls.Add(Me.DL39)
        Me.Controls.Add(Me.TB39)
        Me.Controls.Add(Me.DL40)
        Me.Controls.Add(Me.TB40)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.ButClose)
        Me.Name = "DaqForm"
        Me.Text = "DAQ Readings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DL1 As System.Windows.Forms.Label
    Friend WithEvents TB1 As System.Windows.Forms.TextBox
    Friend WithEvents DL2 As System.Windows.Forms.Label
    Friend WithEvents TB2 As System.Windows.Forms.TextBox
    Friend WithEvents DL3 As System.Windows.Forms.Label
    Friend WithEvents TB3 As System.Windows.Forms.TextBox
    Friend WithEvents DL4 As System.Windows.Forms.Label
    Friend WithEvents TB4 As System.Windows.Forms.TextBox
    Friend WithEvents DL5 As System.Windows.Forms.Label
    Friend WithEvents TB5 As System.Windows.Forms.TextBox
    Friend WithEvents DL6 As System.Windows.Forms.Label
    Friend WithEvents TB6 As System.Windows.Forms.TextBox
    Friend WithEvents DL7 As System.Windows.Forms.Label
    Friend WithEvents TB7 As System.Windows.Forms.TextBox
    Friend WithEvents DL8 As System.Windows.Forms.Label
    Friend WithEvents TB8 As System.Windows.Forms.TextBox
    Friend WithEvents DL9 As System.Windows.Forms.Label
    Friend WithEvents TB9 As System.Windows.Forms.TextBox
    Friend WithEvents DL10 As System.Windows.Forms.Label
    Friend WithEvents TB10 As System.Windows.Forms.TextBox
    Friend WithEvents DL11 As System.Windows.Forms.Label
    Friend WithEvents TB11 As System.Windows.Forms.TextBox
    Friend WithEvents DL12 As System.Windows.Forms.Label
    Friend WithEvents TB12 As System.Windows.Forms.TextBox
    Friend WithEvents DL13 As System.Windows.Forms.Label
    Friend WithEvents TB13 As System.Windows.Forms.TextBox
    Friend WithEvents DL14 As System.Windows.Forms.Label
    Friend WithEvents TB14 As System.Windows.Forms.TextBox
    Friend WithEvents DL15 As System.Windows.Forms.Label
    Friend WithEvents TB15 As System.Windows.Forms.TextBox
    Friend WithEvents DL16 As System.Windows.Forms.Label
    Friend WithEvents TB16 As System.Windows.Forms.TextBox
    Friend WithEvents DL17 As System.Windows.Forms.Label
    Friend WithEvents TB17 As System.Windows.Forms.TextBox
    Friend WithEvents DL18 As System.Windows.Forms.Label
    Friend WithEvents TB18 As System.Windows.Forms.TextBox
    Friend WithEvents DL19 As System.Windows.Forms.Label
    Friend WithEvents TB19 As System.Windows.Forms.TextBox
    Friend WithEvents DL20 As System.Windows.Forms.Label
    Friend WithEvents TB20 As System.Windows.Forms.TextBox
    Friend WithEvents DL21 As System.Windows.Forms.Label
    Friend WithEvents TB21 As System.Windows.Forms.TextBox
    Friend WithEvents DL22 As System.Windows.Forms.Label
    Friend WithEvents TB22 As System.Windows.Forms.TextBox
    Friend WithEvents DL23 As System.Windows.Forms.Label
    Friend WithEvents TB23 As System.Windows.Forms.TextBox
    Friend WithEvents DL24 As System.Windows.Forms.Label
    Friend WithEvents TB24 As System.Windows.Forms.TextBox
    Friend WithEvents DL25 As System.Windows.Forms.Label
    Friend WithEvents TB25 As System.Windows.Forms.TextBox
    Friend WithEvents DL26 As System.Windows.Forms.Label
    Friend WithEvents TB26 As System.Windows.Forms.TextBox
    Friend WithEvents DL27 As System.Windows.Forms.Label
    Friend WithEvents TB27 As System.Windows.Forms.TextBox
    Friend WithEvents DL28 As System.Windows.Forms.Label
    Friend WithEvents TB28 As System.Windows.Forms.TextBox
    Friend WithEvents DL29 As System.Windows.Forms.Label
    Friend WithEvents TB29 As System.Windows.Forms.TextBox
    Friend WithEvents DL30 As System.Windows.Forms.Label
    Friend WithEvents TB30 As System.Windows.Forms.TextBox
    Friend WithEvents DL31 As System.Windows.Forms.Label
    Friend WithEvents TB31 As System.Windows.Forms.TextBox
    Friend WithEvents DL32 As System.Windows.Forms.Label
    Friend WithEvents TB32 As System.Windows.Forms.TextBox
    Friend WithEvents DL33 As System.Windows.Forms.Label
    Friend WithEvents TB33 As System.Windows.Forms.TextBox
    Friend WithEvents DL34 As System.Windows.Forms.Label
    Friend WithEvents TB34 As System.Windows.Forms.TextBox
    Friend WithEvents DL35 As System.Windows.Forms.Label
    Friend WithEvents TB35 As System.Windows.Forms.TextBox
    Friend WithEvents DL36 As System.Windows.Forms.Label
    Friend WithEvents TB36 As System.Windows.Forms.TextBox
    Friend WithEvents DL37 As System.Windows.Forms.Label
    Friend WithEvents TB37 As System.Windows.Forms.TextBox
    Friend WithEvents DL38 As System.Windows.Forms.Label
    Friend WithEvents TB38 As System.Windows.Forms.TextBox
    Friend WithEvents DL39 As System.Windows.Forms.Label
    Friend WithEvents TB39 As System.Windows.Forms.TextBox
    Friend WithEvents DL40 As System.Windows.Forms.Label
    Friend WithEvents TB40 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ButClose As System.Windows.Forms.Button
End Class
