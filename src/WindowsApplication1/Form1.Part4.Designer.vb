Namespace WindowsApplication1
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TextBox18.Size = New System.Drawing.Size(88, 20)
        Me.TextBox18.TabIndex = 27
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox18.Visible = False
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(44, 140)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(88, 20)
        Me.TextBox17.TabIndex = 26
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox17.Visible = False
        '
        'TextBox16
        '
        Me.TextBox16.Font = New System.Drawing.Font("Courier New", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(44, 57)
        Me.TextBox16.MaxLength = 1
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.Size = New System.Drawing.Size(45, 26)
        Me.TextBox16.TabIndex = 25
        Me.TextBox16.TabStop = False
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(25, 108)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(109, 18)
        Me.RadioButton2.TabIndex = 24
        Me.RadioButton2.Text = "By Positions"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(25, 33)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(277, 18)
        Me.RadioButton1.TabIndex = 23
        Me.RadioButton1.Text = "Field Divisor ( ,  _   space  ecc..)"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label65.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(158, 58)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(21, 22)
        Me.Label65.TabIndex = 22
        Me.Label65.Text = "H"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Location = New System.Drawing.Point(1196, 93)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(126, 14)
        Me.Label9.TabIndex = 786
        Me.Label9.Text = "Transmission type"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label8.Location = New System.Drawing.Point(1028, 93)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 14)
        Me.Label8.TabIndex = 785
        Me.Label8.Text = "Country"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label7.Location = New System.Drawing.Point(821, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(175, 14)
        Me.Label7.TabIndex = 784
        Me.Label7.Text = "Transmit >>> (EU AF ...)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label6.Location = New System.Drawing.Point(560, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 14)
        Me.Label6.TabIndex = 783
        Me.Label6.Text = "Place"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Location = New System.Drawing.Point(414, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 14)
        Me.Label5.TabIndex = 782
        Me.Label5.Text = "Transmission Data"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.Location = New System.Drawing.Point(334, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 14)
        Me.Label4.TabIndex = 781
        Me.Label4.Text = "Time"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(171, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 14)
        Me.Label3.TabIndex = 780
        Me.Label3.Text = "Station"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label33.Location = New System.Drawing.Point(46, 93)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(70, 14)
        Me.Label33.TabIndex = 779
        Me.Label33.Text = "Frequency"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label120.Location = New System.Drawing.Point(769, 75)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(175, 14)
        Me.Label120.TabIndex = 789
        Me.Label120.Text = "Transmit >>> (EU AF ...)"
        Me.Label120.Visible = False
        '
        'TextBox50
        '
        Me.TextBox50.BackColor = System.Drawing.Color.Navy
        Me.TextBox50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox50.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox50.ForeColor = System.Drawing.Color.Lime
        Me.TextBox50.Location = New System.Drawing.Point(744, 88)
        Me.TextBox50.MaxLength = 20
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(216, 20)
        Me.TextBox50.TabIndex = 85
        Me.TextBox50.Text = "T-----EU------"
        Me.TextBox50.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 3000
        '
        'TextBox51
        '
        Me.TextBox51.BackColor = System.Drawing.Color.Navy
        Me.TextBox51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox51.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox51.ForeColor = System.Drawing.Color.Lime
        Me.TextBox51.Location = New System.Drawing.Point(926, 10)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.ReadOnly = True
        Me.TextBox51.Size = New System.Drawing.Size(146, 29)
        Me.TextBox51.TabIndex = 790
        Me.TextBox51.TabStop = False
        Me.TextBox51.Text = "-"
        Me.TextBox51.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.BackColor = System.Drawing.Color.DarkGray
        Me.Label123.Location = New System.Drawing.Point(706, 18)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(14, 14)
        Me.Label123.TabIndex = 793
        Me.Label123.Text = "-"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.BackColor = System.Drawing.Color.DarkGray
        Me.Label122.Location = New System.Drawing.Point(664, 18)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(35, 14)
        Me.Label122.TabIndex = 792
        Me.Label122.Text = "Ci-V"
        '
        'ComboBox6
        '
        Me.ComboBox6.BackColor = System.Drawing.SystemColors.InfoText
        Me.ComboBox6.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox6.ForeColor = System.Drawing.Color.Cyan
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"IC-703", "IC-706", "IC-718", "IC-725", "IC-726", "IC-728", "IC-729", "IC-735", "IC-736", "IC-746", "IC-746Pro", "IC-751", "IC-756PRO", "IC-756PROII", "IC-756PROIII", "IC-761", "IC-765", "IC-775", "IC-781", "IC-970", "IC-7000", "IC-7200", "IC-7600", "IC-7700", "IC-7800", "IC-R71", "IC-R72", "IC-R75", "IC-R7000", "IC-R7100", "IC-R8500", "IC-R8600", "IC-R9000"})
        Me.ComboBox6.Location = New System.Drawing.Point(522, 12)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(137, 25)
        Me.ComboBox6.TabIndex = 791
        Me.ComboBox6.TabStop = False
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.BackColor = System.Drawing.Color.DarkGray
        Me.Label124.Location = New System.Drawing.Point(1143, 18)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(28, 14)
        Me.Label124.TabIndex = 795
        Me.Label124.Text = "UTC"
        '
        'TextBox52
        '
        Me.TextBox52.BackColor = System.Drawing.Color.Navy
        Me.TextBox52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox52.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox52.ForeColor = System.Drawing.Color.Lime
        Me.TextBox52.Location = New System.Drawing.Point(1176, 10)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.ReadOnly = True
        Me.TextBox52.Size = New System.Drawing.Size(251, 29)
        Me.TextBox52.TabIndex = 794
        Me.TextBox52.TabStop = False
        Me.TextBox52.Text = "-"
        Me.TextBox52.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Timer3
        '
        Me.Timer3.Interval = 3000
        '
        'TextBox53
        '
        Me.TextBox53.BackColor = System.Drawing.Color.Navy
        Me.TextBox53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox53.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox53.ForeColor = System.Drawing.Color.Lime
        Me.TextBox53.Location = New System.Drawing.Point(951, 47)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.ReadOnly = True
        Me.TextBox53.Size = New System.Drawing.Size(104, 29)
        Me.TextBox53.TabIndex = 796
        Me.TextBox53.TabStop = False
        Me.TextBox53.Text = "-"
        Me.TextBox53.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox53.Visible = False
        '
        'Timer4
        '
        Me.Timer4.Interval = 3000
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.Label129)
        Me.Panel5.Controls.Add(Me.Button25)
        Me.Panel5.Controls.Add(Me.Label127)
        Me.Panel5.Controls.Add(Me.Label126)
        Me.Panel5.Controls.Add(Me.TextBox54)
        Me.Panel5.Controls.Add(Me.Button24)
        Me.Panel5.Location = New System.Drawing.Point(537, 10)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(410, 167)
        Me.Panel5.TabIndex = 797
        Me.Panel5.Visible = False
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.BackColor = System.Drawing.Color.White
        Me.Label129.Location = New System.Drawing.Point(43, 83)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(56, 14)
        Me.Label129.TabIndex = 770
        Me.Label129.Text = "Actual:"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(44, 33)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(315, 14)
        Me.Label127.TabIndex = 3
        Me.Label127.Text = "Example: Internet Explorer, Firefox, Chrome."
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(14, 12)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(371, 14)
        Me.Label126.TabIndex = 2
        Me.Label126.Text = "Input your Web Browser. Default = Internet Explorer."
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(100, 80)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(207, 20)
        Me.TextBox54.TabIndex = 1
        Me.TextBox54.TabStop = False
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(307, 135)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(75, 23)
        Me.Button24.TabIndex = 0
        Me.Button24.TabStop = False
        Me.Button24.Text = "Confirm"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.BackColor = System.Drawing.Color.DarkGray
        Me.Label125.Location = New System.Drawing.Point(1076, 18)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(28, 14)
        Me.Label125.TabIndex = 799
        Me.Label125.Text = "khz"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.afgain)
        Me.Panel6.Location = New System.Drawing.Point(1246, 56)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(170, 20)
        Me.Panel6.TabIndex = 805
        Me.Panel6.Visible = False
        '
        'afgain
        '
        Me.afgain.Location = New System.Drawing.Point(0, 0)
        Me.afgain.Name = "afgain"
        Me.afgain.Size = New System.Drawing.Size(170, 17)
        Me.afgain.TabIndex = 806
        '
        'Timer5
        '
        Me.Timer5.Enabled = True
        Me.Timer5.Interval = 1000
        '
        'Timer6
        '
        Me.Timer6.Enabled = True
        Me.Timer6.Interval = 1000
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label134.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.Location = New System.Drawing.Point(171, 17)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(18, 18)
        Me.Label134.TabIndex = 807
        Me.Label134.Text = "H"
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button31.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button31.FlatAppearance.BorderSize = 2
        Me.Button31.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.Button31.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.ForeColor = System.Drawing.Color.Yellow
        Me.Button31.Location = New System.Drawing.Point(194, 13)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(168, 25)
        Me.Button31.TabIndex = 806
        Me.Button31.TabStop = False
        Me.Button31.Text = "ELAD SW2 / DUO"
        Me.Button31.UseVisualStyleBackColor = False
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label133.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.Location = New System.Drawing.Point(290, 56)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(72, 16)
        Me.Label133.TabIndex = 809
        Me.Label133.Text = "Off-Line"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label137.ForeColor = System.Drawing.Color.Yellow
        Me.Label137.Location = New System.Drawing.Point(365, 21)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(21, 14)
        Me.Label137.TabIndex = 811
        Me.Label137.Text = "<>"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.MidnightBlue
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.Button36)
        Me.Panel8.Controls.Add(Me.Label146)
        Me.Panel8.Controls.Add(Me.Button35)
        Me.Panel8.Controls.Add(Me.Label145)
        Me.Panel8.Controls.Add(Me.TextBox57)
        Me.Panel8.Controls.Add(Me.Label144)
        Me.Panel8.Controls.Add(Me.Label143)
        Me.Panel8.Controls.Add(Me.TextBox56)
        Me.Panel8.Location = New System.Drawing.Point(700, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(282, 142)
        Me.Panel8.TabIndex = 812
        Me.Panel8.Visible = False
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(185, 108)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(85, 23)
        Me.Button36.TabIndex = 776
        Me.Button36.TabStop = False
        Me.Button36.Text = "Confirm"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label146.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label146.Location = New System.Drawing.Point(216, 50)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(18, 18)
        Me.Label146.TabIndex = 775
        Me.Label146.Text = "H"
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(13, 108)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(48, 23)
        Me.Button35.TabIndex = 775
        Me.Button35.TabStop = False
        Me.Button35.Text = "Exit"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.BackColor = System.Drawing.Color.White
        Me.Label145.Location = New System.Drawing.Point(10, 69)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(63, 14)
        Me.Label145.TabIndex = 774
        Me.Label145.Text = "New Port"
        '
        'TextBox57
        '
        Me.TextBox57.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox57.Location = New System.Drawing.Point(83, 66)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(91, 20)
        Me.TextBox57.TabIndex = 773
        Me.TextBox57.TabStop = False
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.ForeColor = System.Drawing.Color.Yellow
        Me.Label144.Location = New System.Drawing.Point(10, 6)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(259, 14)
        Me.Label144.TabIndex = 772
        Me.Label144.Text = "Change the Serial Port N°. COM-PORT."
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.BackColor = System.Drawing.Color.White
        Me.Label143.Location = New System.Drawing.Point(10, 38)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(56, 14)
        Me.Label143.TabIndex = 771
        Me.Label143.Text = "Actual:"
        '
        'TextBox56
        '
        Me.TextBox56.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox56.Location = New System.Drawing.Point(82, 35)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.ReadOnly = True
        Me.TextBox56.Size = New System.Drawing.Size(92, 20)
        Me.TextBox56.TabIndex = 770
        Me.TextBox56.TabStop = False
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.Button39)
        Me.Panel9.Controls.Add(Me.Button29)
        Me.Panel9.Controls.Add(Me.Button37)
        Me.Panel9.Controls.Add(Me.Label150)
        Me.Panel9.Controls.Add(Me.Label149)
        Me.Panel9.Controls.Add(Me.Label148)
        Me.Panel9.Controls.Add(Me.Label147)
        Me.Panel9.Controls.Add(Me.Label138)
        Me.Panel9.Controls.Add(Me.eladfreqinput)
        Me.Panel9.Controls.Add(Me.Label136)
        Me.Panel9.Controls.Add(Me.PictureBox6)
        Me.Panel9.Controls.Add(Me.PictureBox5)
        Me.Panel9.Controls.Add(Me.btntcpSend)
        Me.Panel9.Controls.Add(Me.btnReceive)
        Me.Panel9.Controls.Add(Me.Label139)
        Me.Panel9.Controls.Add(Me.txttcpSend)
        Me.Panel9.Controls.Add(Me.Label140)
        Me.Panel9.Controls.Add(Me.txtMessage)
        Me.Panel9.Controls.Add(Me.Label141)
        Me.Panel9.Controls.Add(Me.Label142)
        Me.Panel9.Controls.Add(Me.btnClose)
        Me.Panel9.Controls.Add(Me.btnListener)
        Me.Panel9.Controls.Add(Me.txtPort)
        Me.Panel9.Controls.Add(Me.txtAddress)
        Me.Panel9.ForeColor = System.Drawing.Color.Cyan
        Me.Panel9.Location = New System.Drawing.Point(97, 88)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(433, 321)
        Me.Panel9.TabIndex = 813
        Me.Panel9.Tag = "0"
        Me.Panel9.Visible = False
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.ForeColor = System.Drawing.Color.Cyan
        Me.Label150.Location = New System.Drawing.Point(7, 118)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(64, 16)
        Me.Label150.TabIndex = 791
        Me.Label150.Text = "Reading"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(4, 258)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(56, 14)
        Me.Label149.TabIndex = 790
        Me.Label149.Text = "Mode RX"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(4, 237)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(56, 14)
        Me.Label148.TabIndex = 789
        Me.Label148.Text = "Lock RX"
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(3, 214)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(56, 14)
        Me.Label147.TabIndex = 788
        Me.Label147.Text = "Freq RX"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label138.Location = New System.Drawing.Point(171, 68)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(14, 14)
        Me.Label138.TabIndex = 787
        Me.Label138.Text = "-"
        '
        'eladfreqinput
        '
        Me.eladfreqinput.BackColor = System.Drawing.Color.MidnightBlue
        Me.eladfreqinput.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eladfreqinput.ForeColor = System.Drawing.Color.Yellow
        Me.eladfreqinput.Location = New System.Drawing.Point(152, 282)
        Me.eladfreqinput.Name = "eladfreqinput"
        Me.eladfreqinput.Size = New System.Drawing.Size(112, 26)
        Me.eladfreqinput.TabIndex = 786
        Me.eladfreqinput.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label136.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.Location = New System.Drawing.Point(378, 171)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(26, 27)
        Me.Label136.TabIndex = 785
        Me.Label136.Text = "?"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(3, 286)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(47, 22)
        Me.PictureBox6.TabIndex = 751
        Me.PictureBox6.TabStop = False
        '
        'btntcpSend
        '
        Me.btntcpSend.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btntcpSend.FlatAppearance.BorderSize = 3
        Me.btntcpSend.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.btntcpSend.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btntcpSend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btntcpSend.Location = New System.Drawing.Point(268, 282)
        Me.btntcpSend.Name = "btntcpSend"
        Me.btntcpSend.Size = New System.Drawing.Size(88, 26)
        Me.btntcpSend.TabIndex = 787
        Me.btntcpSend.Text = "Send"
        Me.btntcpSend.UseVisualStyleBackColor = True
        '
        'btnReceive
        '
        Me.btnReceive.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnReceive.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.btnReceive.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnReceive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReceive.Location = New System.Drawing.Point(71, 282)
        Me.btnReceive.Name = "btnReceive"
        Me.btnReceive.Size = New System.Drawing.Size(75, 26)
        Me.btnReceive.TabIndex = 10
        Me.btnReceive.TabStop = False
        Me.btnReceive.Text = "Receive"
        Me.btnReceive.UseVisualStyleBackColor = True
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.Location = New System.Drawing.Point(9, 190)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(40, 16)
        Me.Label139.TabIndex = 9
        Me.Label139.Text = "Send"
        '
        'txttcpSend
        '
        Me.txttcpSend.Location = New System.Drawing.Point(71, 189)
        Me.txttcpSend.Multiline = True
        Me.txttcpSend.Name = "txttcpSend"
        Me.txttcpSend.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txttcpSend.Size = New System.Drawing.Size(285, 85)
        Me.txttcpSend.TabIndex = 8
        Me.txttcpSend.TabStop = False
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.ForeColor = System.Drawing.Color.Cyan
        Me.Label140.Location = New System.Drawing.Point(7, 99)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(35, 14)
        Me.Label140.TabIndex = 7
        Me.Label140.Text = "INFO"
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(71, 96)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(285, 85)
        Me.txtMessage.TabIndex = 6
        Me.txtMessage.TabStop = False
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.ForeColor = System.Drawing.Color.Cyan
        Me.Label141.Location = New System.Drawing.Point(218, 27)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(42, 14)
        Me.Label141.TabIndex = 5
        Me.Label141.Text = "Port:"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.ForeColor = System.Drawing.Color.Cyan
        Me.Label142.Location = New System.Drawing.Point(3, 27)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(63, 14)
        Me.Label142.TabIndex = 4
        Me.Label142.Text = "IP Addr."
        '
        'btnClose
        '
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnClose.FlatAppearance.BorderSize = 3
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(276, 60)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 3
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Disconnect"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnListener
        '
        Me.btnListener.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnListener.FlatAppearance.BorderSize = 3
        Me.btnListener.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.btnListener.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnListener.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnListener.Location = New System.Drawing.Point(86, 60)
        Me.btnListener.Name = "btnListener"
        Me.btnListener.Size = New System.Drawing.Size(75, 30)
        Me.btnListener.TabIndex = 2
        Me.btnListener.TabStop = False
        Me.btnListener.Text = "Connect"
        Me.btnListener.UseVisualStyleBackColor = True
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(264, 24)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(116, 20)
        Me.txtPort.TabIndex = 1
        Me.txtPort.TabStop = False
        Me.txtPort.Text = "1893"
        Me.txtPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(71, 24)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(116, 20)
        Me.txtAddress.TabIndex = 0
        Me.txtAddress.TabStop = False
        Me.txtAddress.Text = "0"
        Me.txtAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Controls.Add(Me.Label205)
        Me.Panel10.Controls.Add(Me.Button42)
        Me.Panel10.Controls.Add(Me.Label204)
        Me.Panel10.Controls.Add(Me.Label201)
        Me.Panel10.Controls.Add(Me.Label200)
        Me.Panel10.Controls.Add(Me.Label199)
        Me.Panel10.Controls.Add(Me.Label198)
        Me.Panel10.Controls.Add(Me.Label197)
        Me.Panel10.Controls.Add(Me.Label196)
        Me.Panel10.Controls.Add(Me.Label195)
        Me.Panel10.Controls.Add(Me.Label194)
        Me.Panel10.Controls.Add(Me.Label193)
        Me.Panel10.Controls.Add(Me.Label192)
        Me.Panel10.Controls.Add(Me.Label191)
        Me.Panel10.Controls.Add(Me.Label190)
        Me.Panel10.Controls.Add(Me.Label189)
        Me.Panel10.Controls.Add(Me.Label188)
        Me.Panel10.Controls.Add(Me.Label187)
        Me.Panel10.Controls.Add(Me.Label186)
        Me.Panel10.Controls.Add(Me.Label185)
        Me.Panel10.Controls.Add(Me.Label184)
        Me.Panel10.Controls.Add(Me.Label183)
        Me.Panel10.Controls.Add(Me.Label182)
        Me.Panel10.Controls.Add(Me.Label181)
        Me.Panel10.Controls.Add(Me.Label180)
        Me.Panel10.Controls.Add(Me.Label179)
        Me.Panel10.Controls.Add(Me.Label178)
        Me.Panel10.Controls.Add(Me.Label177)
        Me.Panel10.Controls.Add(Me.Label176)
        Me.Panel10.Controls.Add(Me.Label175)
        Me.Panel10.Controls.Add(Me.Label174)
        Me.Panel10.Controls.Add(Me.Label173)
        Me.Panel10.Controls.Add(Me.TextBox58)
        Me.Panel10.Controls.Add(Me.Label172)
        Me.Panel10.Controls.Add(Me.Label171)
        Me.Panel10.Controls.Add(Me.Label170)
        Me.Panel10.Controls.Add(Me.Label169)
        Me.Panel10.Controls.Add(Me.Label168)
        Me.Panel10.Controls.Add(Me.Label167)
        Me.Panel10.Controls.Add(Me.Label166)
        Me.Panel10.Controls.Add(Me.Label165)
        Me.Panel10.Controls.Add(Me.Label164)
        Me.Panel10.Controls.Add(Me.Label163)
        Me.Panel10.Controls.Add(Me.Label162)
        Me.Panel10.Controls.Add(Me.Label161)
        Me.Panel10.Controls.Add(Me.Label160)
        Me.Panel10.Controls.Add(Me.Label159)
        Me.Panel10.Controls.Add(Me.Label158)
        Me.Panel10.Controls.Add(Me.Label157)
        Me.Panel10.Controls.Add(Me.Label156)
        Me.Panel10.Controls.Add(Me.Label155)
        Me.Panel10.Controls.Add(Me.Label154)
        Me.Panel10.Controls.Add(Me.PictureBox8)
        Me.Panel10.Controls.Add(Me.PictureBox7)
        Me.Panel10.Controls.Add(Me.Label153)
        Me.Panel10.Controls.Add(Me.Label152)
        Me.Panel10.Location = New System.Drawing.Point(531, 81)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(644, 564)
        Me.Panel10.TabIndex = 814
        Me.Panel10.Visible = False
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.ForeColor = System.Drawing.Color.Yellow
        Me.Label204.Location = New System.Drawing.Point(14, 132)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(161, 14)
        Me.Label204.TabIndex = 805
        Me.Label204.Text = "dBase = dB-Freq + Mode"
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.ForeColor = System.Drawing.Color.Yellow
        Me.Label201.Location = New System.Drawing.Point(94, 254)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(14, 14)
        Me.Label201.TabIndex = 803
        Me.Label201.Text = "-"
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.ForeColor = System.Drawing.Color.Yellow
        Me.Label200.Location = New System.Drawing.Point(21, 254)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(70, 14)
        Me.Label200.TabIndex = 802
        Me.Label200.Text = "RX2 Step:"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label199.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label199.Location = New System.Drawing.Point(154, 300)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(18, 18)
        Me.Label199.TabIndex = 799
        Me.Label199.Text = "-"
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label198.Location = New System.Drawing.Point(320, 300)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(14, 14)
        Me.Label198.TabIndex = 798
        Me.Label198.Text = "9"
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label197.Location = New System.Drawing.Point(320, 280)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(14, 14)
        Me.Label197.TabIndex = 797
        Me.Label197.Text = "8"
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label196.Location = New System.Drawing.Point(320, 258)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(14, 14)
        Me.Label196.TabIndex = 796
        Me.Label196.Text = "7"
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label195.Location = New System.Drawing.Point(320, 239)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(14, 14)
        Me.Label195.TabIndex = 795
        Me.Label195.Text = "6"
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label194.Location = New System.Drawing.Point(320, 220)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(14, 14)
        Me.Label194.TabIndex = 794
        Me.Label194.Text = "5"
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label193.Location = New System.Drawing.Point(320, 202)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(14, 14)
        Me.Label193.TabIndex = 793
        Me.Label193.Text = "4"
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label192.Location = New System.Drawing.Point(320, 187)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(14, 14)
        Me.Label192.TabIndex = 792
        Me.Label192.Text = "3"
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label191.Location = New System.Drawing.Point(320, 171)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(14, 14)
        Me.Label191.TabIndex = 791
        Me.Label191.Text = "2"
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label190.Location = New System.Drawing.Point(320, 155)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(14, 14)
        Me.Label190.TabIndex = 790
        Me.Label190.Text = "1"
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.ForeColor = System.Drawing.Color.Yellow
        Me.Label189.Location = New System.Drawing.Point(334, 133)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(147, 14)
        Me.Label189.TabIndex = 789
        Me.Label189.Text = "click on Item x Help"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.ForeColor = System.Drawing.Color.Yellow
        Me.Label188.Location = New System.Drawing.Point(334, 258)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(266, 14)
        Me.Label188.TabIndex = 788
        Me.Label188.Text = "VP + [ELAD SW2/DUO] +/- (TCP  / Omni)"
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.BackColor = System.Drawing.Color.Black
        Me.Label187.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.ForeColor = System.Drawing.Color.Red
        Me.Label187.Location = New System.Drawing.Point(334, 300)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(128, 16)
        Me.Label187.TabIndex = 787
        Me.Label187.Text = "Troubleshooting"
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.ForeColor = System.Drawing.Color.Yellow
        Me.Label186.Location = New System.Drawing.Point(334, 280)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(224, 14)
        Me.Label186.TabIndex = 786
        Me.Label186.Text = "SW2/DUO > OmniRig + RFR OmniRig"
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.ForeColor = System.Drawing.Color.Yellow
        Me.Label185.Location = New System.Drawing.Point(334, 239)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(280, 14)
        Me.Label185.TabIndex = 785
        Me.Label185.Text = "VP + [ELAD SW2/DUO] + TCP + Omni (Full)"
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.ForeColor = System.Drawing.Color.Yellow
        Me.Label184.Location = New System.Drawing.Point(334, 220)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(133, 14)
        Me.Label184.TabIndex = 784
        Me.Label184.Text = "RFR-Omni-Rig + TCP"
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.ForeColor = System.Drawing.Color.Yellow
        Me.Label183.Location = New System.Drawing.Point(334, 202)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(287, 14)
        Me.Label183.TabIndex = 783
        Me.Label183.Text = "COM + TCP (receive / send TCP Frequency)"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.ForeColor = System.Drawing.Color.Yellow
        Me.Label182.Location = New System.Drawing.Point(334, 187)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(63, 14)
        Me.Label182.TabIndex = 782
        Me.Label182.Text = "TCP only"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.ForeColor = System.Drawing.Color.Yellow
        Me.Label181.Location = New System.Drawing.Point(334, 171)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(126, 14)
        Me.Label181.TabIndex = 781
        Me.Label181.Text = "RFR-Omni-Rig only"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.ForeColor = System.Drawing.Color.Yellow
        Me.Label180.Location = New System.Drawing.Point(334, 155)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(63, 14)
        Me.Label180.TabIndex = 780
        Me.Label180.Text = "COM only"
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.ForeColor = System.Drawing.Color.Yellow
        Me.Label178.Location = New System.Drawing.Point(94, 235)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(14, 14)
        Me.Label178.TabIndex = 778
        Me.Label178.Text = "-"
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.ForeColor = System.Drawing.Color.Yellow
        Me.Label177.Location = New System.Drawing.Point(94, 217)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(14, 14)
        Me.Label177.TabIndex = 777
        Me.Label177.Text = "-"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.ForeColor = System.Drawing.Color.Yellow
        Me.Label176.Location = New System.Drawing.Point(94, 198)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(14, 14)
        Me.Label176.TabIndex = 776
        Me.Label176.Text = "-"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.ForeColor = System.Drawing.Color.Yellow
        Me.Label175.Location = New System.Drawing.Point(94, 178)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(14, 14)
        Me.Label175.TabIndex = 775
        Me.Label175.Text = "-"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.ForeColor = System.Drawing.Color.Yellow
        Me.Label174.Location = New System.Drawing.Point(94, 159)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(14, 14)
        Me.Label174.TabIndex = 774
        Me.Label174.Text = "-"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.ForeColor = System.Drawing.Color.Yellow
        Me.Label173.Location = New System.Drawing.Point(8, 300)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(126, 14)
        Me.Label173.TabIndex = 773
        Me.Label173.Text = "Report / Comment:"
        '
        'TextBox58
        '
        Me.TextBox58.BackColor = System.Drawing.SystemColors.ControlText
        Me.TextBox58.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox58.ForeColor = System.Drawing.Color.Cyan
        Me.TextBox58.Location = New System.Drawing.Point(6, 317)
        Me.TextBox58.Multiline = True
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.ReadOnly = True
        Me.TextBox58.Size = New System.Drawing.Size(627, 239)
        Me.TextBox58.TabIndex = 772
        Me.TextBox58.Text = "-"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.ForeColor = System.Drawing.Color.Yellow
        Me.Label172.Location = New System.Drawing.Point(201, 235)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(112, 14)
        Me.Label172.TabIndex = 771
        Me.Label172.Text = "Full Connection"
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.ForeColor = System.Drawing.Color.Yellow
        Me.Label171.Location = New System.Drawing.Point(201, 217)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(42, 14)
        Me.Label171.TabIndex = 770
        Me.Label171.Text = "T C P"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.ForeColor = System.Drawing.Color.Yellow
        Me.Label170.Location = New System.Drawing.Point(201, 198)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(91, 14)
        Me.Label170.TabIndex = 769
        Me.Label170.Text = "Virtual Port"
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.ForeColor = System.Drawing.Color.Yellow
        Me.Label169.Location = New System.Drawing.Point(201, 178)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(56, 14)
        Me.Label169.TabIndex = 768
        Me.Label169.Text = "OmniRig"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.ForeColor = System.Drawing.Color.Yellow
        Me.Label168.Location = New System.Drawing.Point(201, 159)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(77, 14)
        Me.Label168.TabIndex = 767
        Me.Label168.Text = "COM-Serial"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Font = New System.Drawing.Font("Courier New", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label167.ForeColor = System.Drawing.Color.Yellow
        Me.Label167.Location = New System.Drawing.Point(333, 112)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(209, 19)
        Me.Label167.TabIndex = 766
        Me.Label167.Text = "Possible Connections"
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Font = New System.Drawing.Font("Courier New", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.ForeColor = System.Drawing.Color.Cyan
        Me.Label166.Location = New System.Drawing.Point(193, 130)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(99, 19)
        Me.Label166.TabIndex = 765
        Me.Label166.Text = "Connected"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.ForeColor = System.Drawing.Color.Yellow
        Me.Label165.Location = New System.Drawing.Point(3, 143)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(630, 14)
        Me.Label165.TabIndex = 764
        Me.Label165.Text = "------------------------------------------------------------------------------------" & _
    "-----"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.ForeColor = System.Drawing.Color.Yellow
        Me.Label164.Location = New System.Drawing.Point(7, 235)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(84, 14)
        Me.Label164.TabIndex = 763
        Me.Label164.Text = "SW2/RFR/IC:"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.ForeColor = System.Drawing.Color.Yellow
        Me.Label163.Location = New System.Drawing.Point(56, 217)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(35, 14)
        Me.Label163.TabIndex = 762
        Me.Label163.Text = "TCP:"
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.ForeColor = System.Drawing.Color.Yellow
        Me.Label162.Location = New System.Drawing.Point(63, 198)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(28, 14)
        Me.Label162.TabIndex = 761
        Me.Label162.Text = "VP:"
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.ForeColor = System.Drawing.Color.Yellow
        Me.Label161.Location = New System.Drawing.Point(49, 178)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(42, 14)
        Me.Label161.TabIndex = 760
    End Sub
End Class
End Namespace
