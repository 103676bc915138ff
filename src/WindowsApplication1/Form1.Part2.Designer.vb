Namespace WindowsApplication1
Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.cboPort.Location = New System.Drawing.Point(9, 34)
        Me.cboPort.Name = "cboPort"
        Me.cboPort.Size = New System.Drawing.Size(76, 22)
        Me.cboPort.TabIndex = 10
        '
        'cmdOpen
        '
        Me.cmdOpen.BackColor = System.Drawing.Color.Red
        Me.cmdOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOpen.Location = New System.Drawing.Point(23, 52)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(96, 32)
        Me.cmdOpen.TabIndex = 16
        Me.cmdOpen.Text = "Open Port"
        Me.cmdOpen.UseVisualStyleBackColor = False
        '
        'rtbDisplay
        '
        Me.rtbDisplay.BackColor = System.Drawing.Color.MidnightBlue
        Me.rtbDisplay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbDisplay.ForeColor = System.Drawing.Color.Gray
        Me.rtbDisplay.Location = New System.Drawing.Point(1510, 700)
        Me.rtbDisplay.Name = "rtbDisplay"
        Me.rtbDisplay.ReadOnly = True
        Me.rtbDisplay.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDisplay.Size = New System.Drawing.Size(36, 22)
        Me.rtbDisplay.TabIndex = 4
        Me.rtbDisplay.TabStop = False
        Me.rtbDisplay.Text = ""
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.YellowGreen
        Me.Label53.Location = New System.Drawing.Point(160, 11)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(18, 18)
        Me.Label53.TabIndex = 5
        Me.Label53.Text = "X"
        Me.delinputToolTip.SetToolTip(Me.Label53, "Clear the Input Fields.")
        Me.Label53.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.Location = New System.Drawing.Point(1400, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 14)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Trans-Mode"
        Me.Label13.Visible = False
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"AM", "AM Narrow", "AM Wide", "CW", "CW Narrow", "FM", "FM Narrow", "WFM", "USB", "LSB"})
        Me.ComboBox3.Location = New System.Drawing.Point(1400, 52)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(110, 22)
        Me.ComboBox3.TabIndex = 88
        Me.ComboBox3.Visible = False
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(372, 52)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(38, 20)
        Me.TextBox12.TabIndex = 81
        Me.TextBox12.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label26.Location = New System.Drawing.Point(372, 36)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(21, 14)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "to"
        Me.Label26.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.DarkGray
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(90, 8)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(64, 24)
        Me.Button8.TabIndex = 89
        Me.Button8.Text = "Save"
        Me.Button8.UseVisualStyleBackColor = False
        Me.Button8.Visible = False
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(1196, 52)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(200, 20)
        Me.TextBox11.TabIndex = 87
        Me.TextBox11.Visible = False
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(1028, 52)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(164, 20)
        Me.TextBox10.TabIndex = 86
        Me.TextBox10.Visible = False
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(560, 52)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(180, 20)
        Me.TextBox9.TabIndex = 84
        Me.TextBox9.Visible = False
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(414, 52)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(142, 20)
        Me.TextBox8.TabIndex = 82
        Me.TextBox8.Visible = False
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(332, 52)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(38, 20)
        Me.TextBox7.TabIndex = 80
        Me.TextBox7.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(150, 52)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(178, 20)
        Me.TextBox6.TabIndex = 79
        Me.TextBox6.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(49, 52)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(96, 20)
        Me.TextBox5.TabIndex = 78
        Me.TextBox5.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(1440, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(47, 22)
        Me.PictureBox3.TabIndex = 8
        Me.PictureBox3.TabStop = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(1500, 81)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(40, 20)
        Me.TextBox4.TabIndex = 9
        Me.TextBox4.TabStop = False
        Me.TextBox4.Visible = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Gainsboro
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(726, 11)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(194, 27)
        Me.Button13.TabIndex = 11
        Me.Button13.TabStop = False
        Me.Button13.Text = "Connect > IC-R8500"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Label61
        '
        Me.Label61.ForeColor = System.Drawing.Color.Yellow
        Me.Label61.Location = New System.Drawing.Point(504, 23)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(10, 14)
        Me.Label61.TabIndex = 12
        Me.Label61.Text = "|"
        Me.lbls9plus20ToolTip.SetToolTip(Me.Label61, "S 9 + 20 dB")
        Me.Label61.Visible = False
        '
        'Label60
        '
        Me.Label60.ForeColor = System.Drawing.Color.Yellow
        Me.Label60.Location = New System.Drawing.Point(492, 23)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(10, 14)
        Me.Label60.TabIndex = 13
        Me.Label60.Text = "|"
        Me.lbls9plus10ToolTip.SetToolTip(Me.Label60, "S 9 + 10 dB")
        Me.Label60.Visible = False
        '
        'Label57
        '
        Me.Label57.ForeColor = System.Drawing.Color.Yellow
        Me.Label57.Location = New System.Drawing.Point(480, 23)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(10, 14)
        Me.Label57.TabIndex = 14
        Me.Label57.Text = "|"
        Me.lbls9ToolTip.SetToolTip(Me.Label57, "S 9")
        Me.Label57.Visible = False
        '
        'Label56
        '
        Me.Label56.ForeColor = System.Drawing.Color.Yellow
        Me.Label56.Location = New System.Drawing.Point(464, 23)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(10, 14)
        Me.Label56.TabIndex = 15
        Me.Label56.Text = "|"
        Me.lbls9ToolTip.SetToolTip(Me.Label56, "S 7")
        Me.Label56.Visible = False
        '
        'Label55
        '
        Me.Label55.ForeColor = System.Drawing.Color.Yellow
        Me.Label55.Location = New System.Drawing.Point(444, 23)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(10, 14)
        Me.Label55.TabIndex = 16
        Me.Label55.Text = "|"
        Me.lbls9ToolTip.SetToolTip(Me.Label55, "S 5")
        Me.Label55.Visible = False
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Yellow
        Me.Label29.Location = New System.Drawing.Point(389, 10)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(13, 16)
        Me.Label29.TabIndex = 17
        Me.Label29.Text = "S"
        Me.Label29.Visible = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.Yellow
        Me.Label50.Location = New System.Drawing.Point(194, 14)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(497, 14)
        Me.Label50.TabIndex = 18
        Me.Label50.Text = "Input / Modify Frequency Records. Click a Record in List 1 to modify it."
        Me.Label50.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label25.Location = New System.Drawing.Point(1196, 36)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(126, 14)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "Transmission type"
        Me.Label25.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label24.Location = New System.Drawing.Point(1028, 36)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 14)
        Me.Label24.TabIndex = 20
        Me.Label24.Text = "Country"
        Me.Label24.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label23.Location = New System.Drawing.Point(560, 36)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 14)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "Place"
        Me.Label23.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label22.Location = New System.Drawing.Point(414, 36)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(126, 14)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "Transmission Data"
        Me.Label22.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label21.Location = New System.Drawing.Point(332, 36)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 14)
        Me.Label21.TabIndex = 23
        Me.Label21.Text = "Time"
        Me.Label21.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label20.Location = New System.Drawing.Point(150, 36)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 14)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "Station"
        Me.Label20.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label19.Location = New System.Drawing.Point(49, 36)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 14)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "Frequency"
        Me.Label19.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label27.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(70, 12)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(16, 16)
        Me.Label27.TabIndex = 26
        Me.Label27.Text = "H"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.DarkGray
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(4, 8)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(64, 24)
        Me.Button7.TabIndex = 27
        Me.Button7.TabStop = False
        Me.Button7.Text = "Input"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'SMeter
        '
        Me.SMeter.BackColor = System.Drawing.Color.Black
        Me.SMeter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SMeter.Location = New System.Drawing.Point(403, 12)
        Me.SMeter.Name = "SMeter"
        Me.SMeter.Size = New System.Drawing.Size(114, 10)
        Me.SMeter.TabIndex = 28
        Me.SMeter.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btn12ToolTip
        '
        Me.btn12ToolTip.AutoPopDelay = 20000
        '
        'lbls9ToolTip
        '
        Me.lbls9ToolTip.AutoPopDelay = 20000
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(1, 272)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(46, 20)
        Me.Label58.TabIndex = 29
        Me.Label58.Text = "dB"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Location = New System.Drawing.Point(1, 298)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(46, 30)
        Me.Label35.TabIndex = 30
        Me.Label35.Text = "Import dBase"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(262, 141)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(18, 18)
        Me.Label102.TabIndex = 31
        Me.Label102.Text = "X"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(22, 141)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(18, 18)
        Me.Label101.TabIndex = 32
        Me.Label101.Text = "X"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(355, 70)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(18, 18)
        Me.Label103.TabIndex = 821
        Me.Label103.Text = "X"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(980, 70)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(18, 18)
        Me.Label104.TabIndex = 822
        Me.Label104.Text = "X"
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.DarkGray
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Location = New System.Drawing.Point(1360, 480)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(75, 23)
        Me.Button16.TabIndex = 826
        Me.Button16.Text = "Exit"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.DarkGray
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Location = New System.Drawing.Point(1110, 480)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(75, 23)
        Me.Button22.TabIndex = 823
        Me.Button22.Text = "Test"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.DarkGray
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Location = New System.Drawing.Point(1285, 480)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(70, 23)
        Me.Button21.TabIndex = 825
        Me.Button21.Text = "Save"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.DarkGray
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Location = New System.Drawing.Point(1190, 480)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(90, 23)
        Me.Button20.TabIndex = 824
        Me.Button20.Text = "Translate"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Gainsboro
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Location = New System.Drawing.Point(1, 336)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(46, 24)
        Me.Button17.TabIndex = 33
        Me.Button17.TabStop = False
        Me.Button17.Text = "Vol"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(1, 216)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(46, 20)
        Me.TextBox13.TabIndex = 34
        Me.TextBox13.TabStop = False
        Me.TextBox13.Text = "1"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(20, 135)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(75, 23)
        Me.Button25.TabIndex = 6
        Me.Button25.Text = "Exit"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Gainsboro
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(1, 112)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(46, 24)
        Me.Button10.TabIndex = 35
        Me.Button10.TabStop = False
        Me.Button10.Text = "Prop"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.Gainsboro
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Location = New System.Drawing.Point(1, 168)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(46, 24)
        Me.Button27.TabIndex = 37
        Me.Button27.TabStop = False
        Me.Button27.Text = "eQSL"
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.Gainsboro
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Location = New System.Drawing.Point(1, 140)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(46, 24)
        Me.Button26.TabIndex = 36
        Me.Button26.TabStop = False
        Me.Button26.Text = "QRZ"
        Me.Button26.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.Gainsboro
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Location = New System.Drawing.Point(1, 366)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(46, 24)
        Me.Button23.TabIndex = 38
        Me.Button23.TabStop = False
        Me.Button23.Text = "Exec1"
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.Gainsboro
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Location = New System.Drawing.Point(1, 396)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(46, 24)
        Me.Button28.TabIndex = 39
        Me.Button28.TabStop = False
        Me.Button28.Text = "Exec2"
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.DarkGray
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Location = New System.Drawing.Point(2, 38)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(44, 52)
        Me.Button30.TabIndex = 40
        Me.Button30.TabStop = False
        Me.Button30.Text = "Save Freq"
        Me.lbls9ToolTip.SetToolTip(Me.Button30, "Copy the current frequency + mode into [ Saved Radio Stations ] <List 3>.")
        Me.Button30.UseVisualStyleBackColor = False
        Me.Controls.Add(Me.Button30)
        '
        'Label130
        '
        Me.Label130.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label130.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(1420, 58)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(26, 16)
        Me.Label130.TabIndex = 41
        Me.Label130.Text = "AF"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label130.Visible = False
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.ForeColor = System.Drawing.Color.Yellow
        Me.Button33.Location = New System.Drawing.Point(92, 8)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(70, 24)
        Me.Button33.TabIndex = 42
        Me.Button33.TabStop = False
        Me.Button33.Text = "T C P"
        Me.Button33.UseVisualStyleBackColor = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(379, 286)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(47, 22)
        Me.PictureBox5.TabIndex = 30
        Me.PictureBox5.TabStop = False
        '
        'Button37
        '
        Me.Button37.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button37.ForeColor = System.Drawing.Color.Yellow
        Me.Button37.Location = New System.Drawing.Point(362, 236)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(64, 25)
        Me.Button37.TabIndex = 33
        Me.Button37.TabStop = False
        Me.Button37.Text = "> SW2"
        Me.Button37.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.ForeColor = System.Drawing.Color.Yellow
        Me.Button29.Location = New System.Drawing.Point(362, 206)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(64, 25)
        Me.Button29.TabIndex = 32
        Me.Button29.TabStop = False
        Me.Button29.Text = "< Icom"
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button39
        '
        Me.Button39.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button39.ForeColor = System.Drawing.Color.Yellow
        Me.Button39.Location = New System.Drawing.Point(362, 96)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(64, 25)
        Me.Button39.TabIndex = 31
        Me.Button39.TabStop = False
        Me.Button39.Text = "Stop"
        Me.Button39.UseVisualStyleBackColor = False
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label179.ForeColor = System.Drawing.Color.Yellow
        Me.Label179.Location = New System.Drawing.Point(3, 3)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(18, 18)
        Me.Label179.TabIndex = 770
        Me.Label179.Text = "X"
        Me.closeicomviewToolTip.SetToolTip(Me.Label179, "Close this view.")
        '
        'Label159
        '
        Me.Label159.BackColor = System.Drawing.Color.Yellow
        Me.Label159.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.Location = New System.Drawing.Point(209, 50)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(34, 20)
        Me.Label159.TabIndex = 758
        Me.Label159.Text = "0"
        Me.Label159.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(547, 3)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(47, 22)
        Me.PictureBox7.TabIndex = 751
        Me.PictureBox7.TabStop = False
        '
        'Label205
        '
        Me.Label205.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label205.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label205.Location = New System.Drawing.Point(250, 52)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(56, 18)
        Me.Label205.TabIndex = 806
        Me.Label205.Text = "RX2"
        Me.Label205.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button42
        '
        Me.Button42.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button42.ForeColor = System.Drawing.Color.Yellow
        Me.Button42.Location = New System.Drawing.Point(316, 48)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(110, 25)
        Me.Button42.TabIndex = 805
        Me.Button42.TabStop = False
        Me.Button42.Text = "Select RX"
        Me.Button42.UseVisualStyleBackColor = False
        '
        'Label151
        '
        Me.Label151.BackColor = System.Drawing.Color.Yellow
        Me.Label151.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label151.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label151.Location = New System.Drawing.Point(1, 428)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(46, 22)
        Me.Label151.TabIndex = 43
        Me.Label151.Text = "0"
        Me.Label151.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.ForeColor = System.Drawing.Color.Yellow
        Me.Button32.Location = New System.Drawing.Point(194, 56)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(92, 24)
        Me.Button32.TabIndex = 44
        Me.Button32.TabStop = False
        Me.Button32.Text = "OMNI-Rig"
        Me.Button32.UseVisualStyleBackColor = False
        '
        'Label207
        '
        Me.Label207.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label207.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label207.Location = New System.Drawing.Point(92, 36)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(70, 18)
        Me.Label207.TabIndex = 45
        Me.Label207.Text = "RX2"
        Me.Label207.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox8
        '
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"1", "2"})
        Me.ComboBox8.Location = New System.Drawing.Point(148, 57)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(42, 22)
        Me.ComboBox8.TabIndex = 46
        Me.ComboBox8.TabStop = False
        Me.ComboBox8.Text = "1"
        '
        'Label209
        '
        Me.Label209.BackColor = System.Drawing.Color.Yellow
        Me.Label209.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label209.Location = New System.Drawing.Point(50, 36)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(36, 18)
        Me.Label209.TabIndex = 47
        Me.Label209.Text = "0"
        Me.Label209.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label209.Visible = False
        '
        'Button43
        '
        Me.Button43.BackColor = System.Drawing.Color.DarkGray
        Me.Button43.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button43.Location = New System.Drawing.Point(50, 60)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(96, 24)
        Me.Button43.TabIndex = 48
        Me.Button43.TabStop = False
        Me.Button43.Text = "Save Freq"
        Me.lbls9ToolTip.SetToolTip(Me.Button43, "Copy the current frequency + mode into [ Saved Radio Stations ] <List 3>.")
        Me.Button43.UseVisualStyleBackColor = False
        Me.Button43.Visible = False
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(1, 246)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(46, 20)
        Me.Label32.TabIndex = 49
        Me.Label32.Text = "H"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label31.Location = New System.Drawing.Point(1, 200)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(46, 14)
        Me.Label31.TabIndex = 50
        Me.Label31.Text = "LIST"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'datapanel
        '
        Me.datapanel.Controls.Add(Me.Label59)
        Me.datapanel.Controls.Add(Me.Button15)
        Me.datapanel.Controls.Add(Me.Button6)
        Me.datapanel.Controls.Add(Me.Label18)
        Me.datapanel.Controls.Add(Me.Label16)
        Me.datapanel.Controls.Add(Me.Label17)
        Me.datapanel.Controls.Add(Me.Button5)
        Me.datapanel.Controls.Add(Me.Button3)
        Me.datapanel.Controls.Add(Me.Label14)
        Me.datapanel.Controls.Add(Me.Label51)
        Me.datapanel.Controls.Add(Me.TextBox1)
        Me.datapanel.Controls.Add(Me.Label1)
        Me.datapanel.Controls.Add(Me.Button2)
        Me.datapanel.Controls.Add(Me.Label12)
        Me.datapanel.Controls.Add(Me.Label28)
        Me.datapanel.Controls.Add(Me.TextBox2)
        Me.datapanel.Controls.Add(Me.TextBox3)
        Me.datapanel.Controls.Add(Me.Label10)
        Me.datapanel.Controls.Add(Me.Button4)
        Me.datapanel.Controls.Add(Me.Label11)
        Me.datapanel.Controls.Add(Me.Button1)
        Me.datapanel.Controls.Add(Me.Label15)
        Me.datapanel.Controls.Add(Me.Label30)
        Me.datapanel.Location = New System.Drawing.Point(49, 645)
        Me.datapanel.Name = "datapanel"
        Me.datapanel.Size = New System.Drawing.Size(1456, 80)
        Me.datapanel.TabIndex = 51
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label59.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(1432, 20)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(16, 16)
        Me.Label59.TabIndex = 84
        Me.Label59.Text = "H"
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.DarkGray
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Location = New System.Drawing.Point(1326, 16)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(102, 25)
        Me.Button15.TabIndex = 83
        Me.Button15.TabStop = False
        Me.Button15.Text = "Delete Item"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.DarkGray
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(1326, 48)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(102, 25)
        Me.Button6.TabIndex = 81
        Me.Button6.TabStop = False
        Me.Button6.Text = "Del. Memory"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label18.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(1432, 52)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 16)
        Me.Label18.TabIndex = 82
        Me.Label18.Text = "H"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label16.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(1078, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 16)
        Me.Label16.TabIndex = 79
        Me.Label16.Text = "H"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Location = New System.Drawing.Point(1293, 53)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(14, 14)
        Me.Label17.TabIndex = 80
        Me.Label17.Text = "-"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Gainsboro
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(1100, 48)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(186, 25)
        Me.Button5.TabIndex = 78
        Me.Button5.TabStop = False
        Me.Button5.Text = "Saved Radio Stations"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(1100, 16)
        Me.Button3.Name = "Button3"
    End Sub
End Class
End Namespace
