Namespace WindowsApplication1
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Button3.Size = New System.Drawing.Size(186, 25)
        Button3.TabIndex = 75
        Button3.TabStop = False
        Button3.Text = "Search List"
        Button3.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.BackColor = System.Drawing.Color.PaleTurquoise
        Label14.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.Location = New System.Drawing.Point(1078, 20)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(16, 16)
        Label14.TabIndex = 76
        Label14.Text = "H"
        '
        'Label51
        '
        Label51.AutoSize = True
        Label51.BackColor = System.Drawing.Color.Silver
        Label51.Location = New System.Drawing.Point(1293, 21)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(14, 14)
        Label51.TabIndex = 77
        Label51.Text = "-"
        '
        'TextBox1
        '
        TextBox1.BackColor = System.Drawing.Color.Navy
        TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox1.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox1.ForeColor = System.Drawing.Color.Lime
        TextBox1.Location = New System.Drawing.Point(567, 47)
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New System.Drawing.Size(271, 29)
        TextBox1.TabIndex = 64
        TextBox1.Text = "HAM"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Label1.Location = New System.Drawing.Point(578, 27)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(245, 14)
        Label1.TabIndex = 63
        Label1.Text = "Search  (China Radio Int., german)"
        '
        'Button2
        '
        Button2.BackColor = System.Drawing.Color.DarkGray
        Button2.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Button2.FlatAppearance.BorderSize = 2
        Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Button2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button2.Location = New System.Drawing.Point(847, 48)
        Button2.Name = "Button2"
        Button2.Size = New System.Drawing.Size(87, 25)
        Button2.TabIndex = 65
        Button2.Text = "Search"
        Button2.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.BackColor = System.Drawing.Color.PaleTurquoise
        Label12.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.Location = New System.Drawing.Point(545, 52)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(16, 16)
        Label12.TabIndex = 66
        Label12.Text = "H"
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Label28.Location = New System.Drawing.Point(578, 13)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(231, 14)
        Label28.TabIndex = 67
        Label28.Text = "Search  (China Radio Int., 1800)"
        '
        'TextBox2
        '
        TextBox2.BackColor = System.Drawing.Color.Navy
        TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox2.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox2.ForeColor = System.Drawing.Color.Lime
        TextBox2.Location = New System.Drawing.Point(144, 46)
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New System.Drawing.Size(125, 29)
        TextBox2.TabIndex = 58
        TextBox2.Text = "1999999.99"
        '
        'TextBox3
        '
        TextBox3.BackColor = System.Drawing.Color.Navy
        TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox3.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox3.ForeColor = System.Drawing.Color.Lime
        TextBox3.Location = New System.Drawing.Point(301, 47)
        TextBox3.Name = "TextBox3"
        TextBox3.Size = New System.Drawing.Size(125, 29)
        TextBox3.TabIndex = 59
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Label10.Location = New System.Drawing.Point(157, 27)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(266, 14)
        Label10.TabIndex = 61
        Label10.Text = "Frequency from to (2000.00 > 2000.99)"
        '
        'Button4
        '
        Button4.BackColor = System.Drawing.Color.DarkGray
        Button4.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Button4.FlatAppearance.BorderSize = 2
        Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Button4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button4.Location = New System.Drawing.Point(441, 48)
        Button4.Name = "Button4"
        Button4.Size = New System.Drawing.Size(69, 25)
        Button4.TabIndex = 60
        Button4.Text = "Search"
        Button4.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.BackColor = System.Drawing.Color.PaleTurquoise
        Label11.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.Location = New System.Drawing.Point(276, 52)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(16, 16)
        Label11.TabIndex = 62
        Label11.Text = "H"
        '
        'Button1
        '
        Button1.BackColor = System.Drawing.Color.DarkGray
        Button1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Button1.FlatAppearance.BorderSize = 3
        Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Button1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button1.Location = New System.Drawing.Point(13, 16)
        Button1.Name = "Button1"
        Button1.Size = New System.Drawing.Size(67, 41)
        Button1.TabIndex = 55
        Button1.TabStop = False
        Button1.Text = "Open"
        Button1.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.BackColor = System.Drawing.Color.DarkGray
        Label15.Location = New System.Drawing.Point(86, 31)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(14, 14)
        Label15.TabIndex = 56
        Label15.Text = "-"
        '
        'Label30
        '
        Label30.AutoSize = True
        Label30.BackColor = System.Drawing.Color.PaleTurquoise
        Label30.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.Location = New System.Drawing.Point(14, 60)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(64, 16)
        Label30.TabIndex = 57
        Label30.Text = " About "
        Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar1
        '
        ProgressBar1.Location = New System.Drawing.Point(373, 46)
        ProgressBar1.Name = "ProgressBar1"
        ProgressBar1.Size = New System.Drawing.Size(895, 25)
        ProgressBar1.TabIndex = 777
        '
        'Panel3
        '
        Panel3.BackColor = System.Drawing.Color.Goldenrod
        Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel3.Controls.Add(Me.rtxtwait)
        Panel3.Controls.Add(Me.Label2)
        Panel3.Controls.Add(Me.Label82)
        Panel3.Controls.Add(Me.Label81)
        Panel3.Controls.Add(Me.Label80)
        Panel3.Controls.Add(Me.Label79)
        Panel3.Controls.Add(Me.Label78)
        Panel3.Controls.Add(Me.Label77)
        Panel3.Controls.Add(Me.Label76)
        Panel3.Controls.Add(Me.Label75)
        Panel3.Controls.Add(Me.Label111)
        Panel3.Controls.Add(Me.Label66)
        Panel3.Controls.Add(Me.Panel4)
        Panel3.Controls.Add(Me.Button22)
        Panel3.Controls.Add(Me.Button21)
        Panel3.Controls.Add(Me.Button20)
        Panel3.Controls.Add(Me.Button19)
        Panel3.Controls.Add(Me.Label114)
        Panel3.Controls.Add(Me.Label113)
        Panel3.Controls.Add(Me.Label112)
        Panel3.Controls.Add(Me.Label110)
        Panel3.Controls.Add(Me.TextBox49)
        Panel3.Controls.Add(Me.Label62)
        Panel3.Controls.Add(Me.txtsavesession)
        Panel3.Controls.Add(Me.Button18)
        Panel3.Controls.Add(Me.Button14)
        Panel3.Controls.Add(Me.dbrecord)
        Panel3.Controls.Add(Me.Label118)
        Panel3.Controls.Add(Me.Label116)
        Panel3.Controls.Add(Me.Label115)
        Panel3.Controls.Add(Me.Button16)
        Panel3.Controls.Add(Me.Label109)
        Panel3.Controls.Add(Me.Label104)
        Panel3.Controls.Add(Me.Label93)
        Panel3.Controls.Add(Me.Label91)
        Panel3.Controls.Add(Me.Label117)
        Panel3.Controls.Add(Me.Label108)
        Panel3.Controls.Add(Me.Label106)
        Panel3.Controls.Add(Me.Label105)
        Panel3.Controls.Add(Me.ComboBox5)
        Panel3.Controls.Add(Me.Label94)
        Panel3.Controls.Add(Me.Label95)
        Panel3.Controls.Add(Me.Label96)
        Panel3.Controls.Add(Me.Label97)
        Panel3.Controls.Add(Me.Label98)
        Panel3.Controls.Add(Me.Label99)
        Panel3.Controls.Add(Me.Label100)
        Panel3.Controls.Add(Me.Label90)
        Panel3.Controls.Add(Me.Label89)
        Panel3.Controls.Add(Me.Label88)
        Panel3.Controls.Add(Me.Label87)
        Panel3.Controls.Add(Me.Label86)
        Panel3.Controls.Add(Me.Label85)
        Panel3.Controls.Add(Me.Label84)
        Panel3.Controls.Add(Me.Label83)
        Panel3.Controls.Add(Me.TextBox48)
        Panel3.Controls.Add(Me.TextBox47)
        Panel3.Controls.Add(Me.TextBox46)
        Panel3.Controls.Add(Me.TextBox45)
        Panel3.Controls.Add(Me.TextBox44)
        Panel3.Controls.Add(Me.TextBox43)
        Panel3.Controls.Add(Me.TextBox42)
        Panel3.Controls.Add(Me.TextBox41)
        Panel3.Controls.Add(Me.Label107)
        Panel3.Controls.Add(Me.Label103)
        Panel3.Controls.Add(Me.TextBox40)
        Panel3.Controls.Add(Me.TextBox39)
        Panel3.Controls.Add(Me.TextBox38)
        Panel3.Controls.Add(Me.TextBox37)
        Panel3.Controls.Add(Me.TextBox36)
        Panel3.Controls.Add(Me.TextBox35)
        Panel3.Controls.Add(Me.TextBox34)
        Panel3.Controls.Add(Me.TextBox33)
        Panel3.Controls.Add(Me.GroupBox3)
        Panel3.Location = New System.Drawing.Point(50, 132)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(1455, 510)
        Panel3.TabIndex = 778
        Panel3.Visible = False
        '
        'rtxtwait
        '
        rtxtwait.BackColor = System.Drawing.Color.Cornsilk
        rtxtwait.DetectUrls = False
        rtxtwait.Location = New System.Drawing.Point(660, 199)
        rtxtwait.MaxLength = 50
        rtxtwait.Multiline = False
        rtxtwait.Name = "rtxtwait"
        rtxtwait.ReadOnly = True
        rtxtwait.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        rtxtwait.Size = New System.Drawing.Size(315, 51)
        rtxtwait.TabIndex = 820
        rtxtwait.Text = "Translating .....Wait"
        rtxtwait.Visible = False
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(715, 433)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(84, 14)
        Label2.TabIndex = 819
        Label2.Text = "Test Record"
        '
        'Label82
        '
        Label82.AutoSize = True
        Label82.Location = New System.Drawing.Point(697, 294)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(196, 14)
        Label82.TabIndex = 818
        Label82.Text = "Transmit to >>> (EU AF ...)"
        '
        'Label81
        '
        Label81.AutoSize = True
        Label81.Location = New System.Drawing.Point(697, 380)
        Label81.Name = "Label81"
        Label81.Size = New System.Drawing.Size(126, 14)
        Label81.TabIndex = 817
        Label81.Text = "Transmission Type"
        '
        'Label80
        '
        Label80.AutoSize = True
        Label80.Location = New System.Drawing.Point(697, 335)
        Label80.Name = "Label80"
        Label80.Size = New System.Drawing.Size(56, 14)
        Label80.TabIndex = 816
        Label80.Text = "Country"
        '
        'Label79
        '
        Label79.AutoSize = True
        Label79.Location = New System.Drawing.Point(697, 254)
        Label79.Name = "Label79"
        Label79.Size = New System.Drawing.Size(42, 14)
        Label79.TabIndex = 815
        Label79.Text = "Place"
        '
        'Label78
        '
        Label78.AutoSize = True
        Label78.Location = New System.Drawing.Point(697, 213)
        Label78.Name = "Label78"
        Label78.Size = New System.Drawing.Size(126, 14)
        Label78.TabIndex = 814
        Label78.Text = "Transmission Data"
        '
        'Label77
        '
        Label77.AutoSize = True
        Label77.Location = New System.Drawing.Point(697, 174)
        Label77.Name = "Label77"
        Label77.Size = New System.Drawing.Size(231, 14)
        Label77.TabIndex = 813
        Label77.Text = "from Time to (Default 0000-2400)"
        '
        'Label76
        '
        Label76.AutoSize = True
        Label76.Location = New System.Drawing.Point(697, 136)
        Label76.Name = "Label76"
        Label76.Size = New System.Drawing.Size(56, 14)
        Label76.TabIndex = 812
        Label76.Text = "Station"
        '
        'Label75
        '
        Label75.AutoSize = True
        Label75.Location = New System.Drawing.Point(697, 97)
        Label75.Name = "Label75"
        Label75.Size = New System.Drawing.Size(70, 14)
        Label75.TabIndex = 811
        Label75.Text = "Frequency"
        '
        'Label111
        '
        Label111.AutoSize = True
        Label111.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label111.Location = New System.Drawing.Point(-1, 472)
        Label111.Name = "Label111"
        Label111.Size = New System.Drawing.Size(80, 16)
        Label111.TabIndex = 810
        Label111.Text = "FieldPos:"
        '
        'Label66
        '
        Label66.AutoSize = True
        Label66.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label66.Location = New System.Drawing.Point(83, 472)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(14, 14)
        Label66.TabIndex = 809
        Label66.Text = "0"
        '
        'Panel4
        '
        Panel4.BackColor = System.Drawing.Color.Goldenrod
        Panel4.Controls.Add(Me.PictureBox4)
        Panel4.Location = New System.Drawing.Point(528, 3)
        Panel4.Name = "Panel4"
        Panel4.Size = New System.Drawing.Size(540, 60)
        Panel4.TabIndex = 808
        Panel4.Visible = False
        '
        'PictureBox4
        '
        PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        PictureBox4.Location = New System.Drawing.Point(0, 0)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New System.Drawing.Size(540, 58)
        PictureBox4.TabIndex = 87
        PictureBox4.TabStop = False
        '
        'Button19
        '
        Button19.Location = New System.Drawing.Point(980, 480)
        Button19.Name = "Button19"
        Button19.Size = New System.Drawing.Size(117, 23)
        Button19.TabIndex = 804
        Button19.TabStop = False
        Button19.Text = "Load Session"
        Button19.UseVisualStyleBackColor = True
        '
        'Label114
        '
        Label114.AutoSize = True
        Label114.BackColor = System.Drawing.Color.DarkGray
        Label114.Location = New System.Drawing.Point(962, 484)
        Label114.Name = "Label114"
        Label114.Size = New System.Drawing.Size(14, 14)
        Label114.TabIndex = 803
        Label114.Text = ">"
        '
        'Label113
        '
        Label113.AutoSize = True
        Label113.BackColor = System.Drawing.Color.DarkGray
        Label113.Location = New System.Drawing.Point(725, 484)
        Label113.Name = "Label113"
        Label113.Size = New System.Drawing.Size(14, 14)
        Label113.TabIndex = 802
        Label113.Text = "<"
        '
        'Label112
        '
        Label112.AutoSize = True
        Label112.BackColor = System.Drawing.Color.PaleTurquoise
        Label112.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label112.Location = New System.Drawing.Point(552, 484)
        Label112.Name = "Label112"
        Label112.Size = New System.Drawing.Size(16, 16)
        Label112.TabIndex = 801
        Label112.Text = "H"
        '
        'Label110
        '
        Label110.AutoSize = True
        Label110.BackColor = System.Drawing.Color.DarkGray
        Label110.Location = New System.Drawing.Point(319, 484)
        Label110.Name = "Label110"
        Label110.Size = New System.Drawing.Size(21, 14)
        Label110.TabIndex = 800
        Label110.Text = "<>"
        '
        'TextBox49
        '
        TextBox49.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox49.Location = New System.Drawing.Point(189, 481)
        TextBox49.Name = "TextBox49"
        TextBox49.ReadOnly = True
        TextBox49.Size = New System.Drawing.Size(130, 20)
        TextBox49.TabIndex = 799
        TextBox49.TabStop = False
        '
        'Label62
        '
        Label62.AutoSize = True
        Label62.Location = New System.Drawing.Point(740, 484)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(63, 14)
        Label62.TabIndex = 798
        Label62.Text = "FileName"
        '
        'txtsavesession
        '
        txtsavesession.BackColor = System.Drawing.Color.Navy
        txtsavesession.ForeColor = System.Drawing.Color.Lime
        txtsavesession.Location = New System.Drawing.Point(802, 481)
        txtsavesession.Name = "txtsavesession"
        txtsavesession.Size = New System.Drawing.Size(158, 20)
        txtsavesession.TabIndex = 797
        '
        'Button18
        '
        Button18.Location = New System.Drawing.Point(605, 480)
        Button18.Name = "Button18"
        Button18.Size = New System.Drawing.Size(117, 23)
        Button18.TabIndex = 796
        Button18.TabStop = False
        Button18.Text = "Save Session"
        Button18.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Button14.Location = New System.Drawing.Point(339, 480)
        Button14.Name = "Button14"
        Button14.Size = New System.Drawing.Size(180, 23)
        Button14.TabIndex = 795
        Button14.TabStop = False
        Button14.Text = "Select your dB File"
        Button14.UseVisualStyleBackColor = True
        '
        'dbrecord
        '
        dbrecord.Location = New System.Drawing.Point(0, 449)
        dbrecord.Name = "dbrecord"
        dbrecord.Size = New System.Drawing.Size(1448, 20)
        dbrecord.TabIndex = 794
        dbrecord.TabStop = False
        '
        'Label118
        '
        Label118.AutoSize = True
        Label118.Location = New System.Drawing.Point(715, 433)
        Label118.Name = "Label118"
        Label118.Size = New System.Drawing.Size(84, 14)
        Label118.TabIndex = 793
        Label118.Text = "Test Record"
        '
        'Label116
        '
        Label116.AutoSize = True
        Label116.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label116.Location = New System.Drawing.Point(101, 432)
        Label116.Name = "Label116"
        Label116.Size = New System.Drawing.Size(14, 14)
        Label116.TabIndex = 792
        Label116.Text = "0"
        '
        'Label115
        '
        Label115.AutoSize = True
        Label115.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label115.Location = New System.Drawing.Point(-1, 431)
        Label115.Name = "Label115"
        Label115.Size = New System.Drawing.Size(96, 16)
        Label115.TabIndex = 791
        Label115.Text = "Rec_Length:"
        '
        'Label109
        '
        Label109.AutoSize = True
        Label109.BackColor = System.Drawing.Color.PaleTurquoise
        Label109.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label109.Location = New System.Drawing.Point(960, 380)
        Label109.Name = "Label109"
        Label109.Size = New System.Drawing.Size(16, 16)
        Label109.TabIndex = 789
        Label109.Text = "H"
        '
        'Label93
        '
        Label93.AutoSize = True
        Label93.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label93.Location = New System.Drawing.Point(938, 380)
        Label93.Name = "Label93"
        Label93.Size = New System.Drawing.Size(16, 16)
        Label93.TabIndex = 787
        Label93.Text = "8"
        '
        'Label91
        '
        Label91.AutoSize = True
        Label91.Location = New System.Drawing.Point(1291, 381)
        Label91.Name = "Label91"
        Label91.Size = New System.Drawing.Size(28, 14)
        Label91.TabIndex = 786
        Label91.Text = " >>"
        '
        'Label117
        '
        Label117.AutoSize = True
        Label117.Location = New System.Drawing.Point(1285, 364)
        Label117.Name = "Label117"
        Label117.Size = New System.Drawing.Size(42, 14)
        Label117.TabIndex = 784
        Label117.Text = "20..."
        '
        'Label108
        '
        Label108.AutoSize = True
        Label108.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label108.Location = New System.Drawing.Point(1004, 70)
        Label108.Name = "Label108"
        Label108.Size = New System.Drawing.Size(238, 18)
        Label108.TabIndex = 783
        Label108.Text = "Local Fields Translated"
        '
        'Label106
        '
        Label106.AutoSize = True
        Label106.Location = New System.Drawing.Point(1004, 363)
        Label106.Name = "Label106"
        Label106.Size = New System.Drawing.Size(266, 14)
        Label106.TabIndex = 782
        Label106.Text = "Editable. Use x 1 single Record only."
        '
        'Label105
        '
        Label105.AutoSize = True
        Label105.Location = New System.Drawing.Point(1333, 349)
        Label105.Name = "Label105"
        Label105.Size = New System.Drawing.Size(77, 28)
        Label105.TabIndex = 781
        Label105.Text = "Add" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Trans-Mode"
        '
        'ComboBox5
        '
        ComboBox5.BackColor = System.Drawing.SystemColors.InfoText
        ComboBox5.ForeColor = System.Drawing.Color.Cyan
        ComboBox5.FormattingEnabled = True
        ComboBox5.Items.AddRange(New Object() {"AM", "AM Narrow", "AM Wide", "CW", "CW Narrow", "FM", "FM Narrow", "WFM", "USB", "LSB"})
        ComboBox5.Location = New System.Drawing.Point(1336, 377)
        ComboBox5.Name = "ComboBox5"
        ComboBox5.Size = New System.Drawing.Size(101, 22)
        ComboBox5.TabIndex = 780
        '
        'Label94
        '
        Label94.AutoSize = True
        Label94.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label94.Location = New System.Drawing.Point(938, 335)
        Label94.Name = "Label94"
        Label94.Size = New System.Drawing.Size(16, 16)
        Label94.TabIndex = 779
        Label94.Text = "7"
        '
        'Label95
        '
        Label95.AutoSize = True
        Label95.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label95.Location = New System.Drawing.Point(938, 294)
        Label95.Name = "Label95"
        Label95.Size = New System.Drawing.Size(16, 16)
        Label95.TabIndex = 778
        Label95.Text = "6"
        '
        'Label96
        '
        Label96.AutoSize = True
        Label96.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label96.Location = New System.Drawing.Point(938, 252)
        Label96.Name = "Label96"
        Label96.Size = New System.Drawing.Size(16, 16)
        Label96.TabIndex = 777
        Label96.Text = "5"
        '
        'Label97
        '
        Label97.AutoSize = True
        Label97.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label97.Location = New System.Drawing.Point(938, 211)
        Label97.Name = "Label97"
        Label97.Size = New System.Drawing.Size(16, 16)
        Label97.TabIndex = 776
        Label97.Text = "4"
        '
        'Label98
        '
        Label98.AutoSize = True
        Label98.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label98.Location = New System.Drawing.Point(938, 172)
        Label98.Name = "Label98"
        Label98.Size = New System.Drawing.Size(16, 16)
        Label98.TabIndex = 775
        Label98.Text = "3"
        '
        'Label99
        '
        Label99.AutoSize = True
        Label99.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label99.Location = New System.Drawing.Point(938, 134)
        Label99.Name = "Label99"
        Label99.Size = New System.Drawing.Size(16, 16)
        Label99.TabIndex = 774
        Label99.Text = "2"
        '
        'Label100
        '
        Label100.AutoSize = True
        Label100.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label100.Location = New System.Drawing.Point(938, 97)
        Label100.Name = "Label100"
        Label100.Size = New System.Drawing.Size(16, 16)
        Label100.TabIndex = 773
        Label100.Text = "1"
        '
        'Label90
        '
        Label90.AutoSize = True
        Label90.Location = New System.Drawing.Point(1297, 336)
        Label90.Name = "Label90"
        Label90.Size = New System.Drawing.Size(21, 14)
        Label90.TabIndex = 772
        Label90.Text = "20"
        '
        'Label89
        '
        Label89.AutoSize = True
        Label89.Location = New System.Drawing.Point(1297, 297)
        Label89.Name = "Label89"
        Label89.Size = New System.Drawing.Size(21, 14)
        Label89.TabIndex = 771
        Label89.Text = "20"
        '
        'Label88
        '
        Label88.AutoSize = True
        Label88.Location = New System.Drawing.Point(1297, 255)
        Label88.Name = "Label88"
        Label88.Size = New System.Drawing.Size(21, 14)
        Label88.TabIndex = 770
        Label88.Text = "32"
        '
        'Label87
        '
        Label87.AutoSize = True
        Label87.Location = New System.Drawing.Point(1297, 216)
        Label87.Name = "Label87"
        Label87.Size = New System.Drawing.Size(21, 14)
        Label87.TabIndex = 769
        Label87.Text = "16"
        '
        'Label86
        '
        Label86.AutoSize = True
        Label86.Location = New System.Drawing.Point(1297, 175)
        Label86.Name = "Label86"
        Label86.Size = New System.Drawing.Size(14, 14)
        Label86.TabIndex = 768
        Label86.Text = "9"
        '
        'Label85
        '
        Label85.AutoSize = True
        Label85.Location = New System.Drawing.Point(1297, 140)
        Label85.Name = "Label85"
        Label85.Size = New System.Drawing.Size(21, 14)
        Label85.TabIndex = 767
        Label85.Text = "22"
        '
        'Label84
        '
        Label84.AutoSize = True
        Label84.Location = New System.Drawing.Point(1297, 98)
        Label84.Name = "Label84"
        Label84.Size = New System.Drawing.Size(21, 14)
        Label84.TabIndex = 766
        Label84.Text = "10"
        '
        'Label83
        '
        Label83.AutoSize = True
        Label83.Location = New System.Drawing.Point(1269, 73)
        Label83.Name = "Label83"
        Label83.Size = New System.Drawing.Size(91, 14)
        Label83.TabIndex = 765
        Label83.Text = "Field Length"
        '
        'TextBox48
        '
        TextBox48.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        TextBox48.Location = New System.Drawing.Point(980, 377)
        TextBox48.Name = "TextBox48"
        TextBox48.Size = New System.Drawing.Size(299, 20)
        TextBox48.TabIndex = 764
        TextBox48.TabStop = False
        '
        'TextBox47
        '
        TextBox47.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox47.Location = New System.Drawing.Point(980, 332)
        TextBox47.Name = "TextBox47"
        TextBox47.ReadOnly = True
        TextBox47.Size = New System.Drawing.Size(299, 20)
        TextBox47.TabIndex = 763
        TextBox47.TabStop = False
        '
        'TextBox46
        '
        TextBox46.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox46.Location = New System.Drawing.Point(980, 291)
        TextBox46.Name = "TextBox46"
        TextBox46.ReadOnly = True
        TextBox46.Size = New System.Drawing.Size(299, 20)
        TextBox46.TabIndex = 762
        TextBox46.TabStop = False
        '
        'TextBox45
        '
        TextBox45.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox45.Location = New System.Drawing.Point(980, 251)
        TextBox45.Name = "TextBox45"
        TextBox45.ReadOnly = True
        TextBox45.Size = New System.Drawing.Size(299, 20)
        TextBox45.TabIndex = 761
        TextBox45.TabStop = False
        '
        'TextBox44
        '
        TextBox44.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox44.Location = New System.Drawing.Point(980, 210)
        TextBox44.Name = "TextBox44"
        TextBox44.ReadOnly = True
        TextBox44.Size = New System.Drawing.Size(299, 20)
        TextBox44.TabIndex = 760
        TextBox44.TabStop = False
        '
        'TextBox43
        '
        TextBox43.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox43.Location = New System.Drawing.Point(980, 171)
        TextBox43.Name = "TextBox43"
        TextBox43.ReadOnly = True
        TextBox43.Size = New System.Drawing.Size(299, 20)
        TextBox43.TabIndex = 759
        TextBox43.TabStop = False
        '
        'TextBox42
        '
        TextBox42.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox42.Location = New System.Drawing.Point(980, 133)
        TextBox42.Name = "TextBox42"
        TextBox42.ReadOnly = True
        TextBox42.Size = New System.Drawing.Size(299, 20)
        TextBox42.TabIndex = 758
        TextBox42.TabStop = False
        '
        'TextBox41
        '
        TextBox41.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox41.Location = New System.Drawing.Point(980, 94)
        TextBox41.Name = "TextBox41"
        TextBox41.ReadOnly = True
        TextBox41.Size = New System.Drawing.Size(299, 20)
        TextBox41.TabIndex = 757
        TextBox41.TabStop = False
        '
        'Label107
        '
        Label107.AutoSize = True
        Label107.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label107.Location = New System.Drawing.Point(400, 70)
        Label107.Name = "Label107"
        Label107.Size = New System.Drawing.Size(188, 18)
        Label107.TabIndex = 755
        Label107.Text = "Your Record Fields"
        '
        'TextBox40
        '
        TextBox40.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox40.Location = New System.Drawing.Point(355, 377)
        TextBox40.Name = "TextBox40"
        TextBox40.ReadOnly = True
        TextBox40.Size = New System.Drawing.Size(299, 20)
        TextBox40.TabIndex = 753
        TextBox40.TabStop = False
        '
        'TextBox39
        '
        TextBox39.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox39.Location = New System.Drawing.Point(355, 332)
        TextBox39.Name = "TextBox39"
        TextBox39.ReadOnly = True
        TextBox39.Size = New System.Drawing.Size(299, 20)
        TextBox39.TabIndex = 752
        TextBox39.TabStop = False
        '
        'TextBox38
        '
        TextBox38.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox38.Location = New System.Drawing.Point(355, 291)
        TextBox38.Name = "TextBox38"
        TextBox38.ReadOnly = True
        TextBox38.Size = New System.Drawing.Size(299, 20)
        TextBox38.TabIndex = 751
        TextBox38.TabStop = False
        '
        'TextBox37
        '
        TextBox37.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox37.Location = New System.Drawing.Point(355, 251)
        TextBox37.Name = "TextBox37"
        TextBox37.ReadOnly = True
        TextBox37.Size = New System.Drawing.Size(299, 20)
        TextBox37.TabIndex = 750
        TextBox37.TabStop = False
        '
        'TextBox36
        '
        TextBox36.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox36.Location = New System.Drawing.Point(355, 210)
        TextBox36.Name = "TextBox36"
        TextBox36.ReadOnly = True
        TextBox36.Size = New System.Drawing.Size(299, 20)
        TextBox36.TabIndex = 749
        TextBox36.TabStop = False
        '
        'TextBox35
        '
        TextBox35.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox35.Location = New System.Drawing.Point(355, 171)
        TextBox35.Name = "TextBox35"
        TextBox35.ReadOnly = True
        TextBox35.Size = New System.Drawing.Size(299, 20)
        TextBox35.TabIndex = 748
        TextBox35.TabStop = False
        '
        'TextBox34
        '
        TextBox34.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox34.Location = New System.Drawing.Point(355, 133)
        TextBox34.Name = "TextBox34"
        TextBox34.ReadOnly = True
        TextBox34.Size = New System.Drawing.Size(299, 20)
        TextBox34.TabIndex = 747
        TextBox34.TabStop = False
        '
        'TextBox33
        '
        TextBox33.BackColor = System.Drawing.SystemColors.InactiveCaption
        TextBox33.Location = New System.Drawing.Point(355, 94)
        TextBox33.Name = "TextBox33"
        TextBox33.Size = New System.Drawing.Size(299, 20)
        TextBox33.TabIndex = 746
        TextBox33.TabStop = False
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(Me.Label119)
        GroupBox3.Controls.Add(Me.Label102)
        GroupBox3.Controls.Add(Me.Label101)
        GroupBox3.Controls.Add(Me.Label92)
        GroupBox3.Controls.Add(Me.Label64)
        GroupBox3.Controls.Add(Me.Label63)
        GroupBox3.Controls.Add(Me.TextBox32)
        GroupBox3.Controls.Add(Me.TextBox31)
        GroupBox3.Controls.Add(Me.TextBox30)
        GroupBox3.Controls.Add(Me.TextBox29)
        GroupBox3.Controls.Add(Me.TextBox28)
        GroupBox3.Controls.Add(Me.TextBox27)
        GroupBox3.Controls.Add(Me.TextBox26)
        GroupBox3.Controls.Add(Me.TextBox25)
        GroupBox3.Controls.Add(Me.Label74)
        GroupBox3.Controls.Add(Me.Label73)
        GroupBox3.Controls.Add(Me.Label72)
        GroupBox3.Controls.Add(Me.Label71)
        GroupBox3.Controls.Add(Me.Label70)
        GroupBox3.Controls.Add(Me.Label69)
        GroupBox3.Controls.Add(Me.Label68)
        GroupBox3.Controls.Add(Me.Label67)
        GroupBox3.Controls.Add(Me.TextBox24)
        GroupBox3.Controls.Add(Me.TextBox23)
        GroupBox3.Controls.Add(Me.TextBox22)
        GroupBox3.Controls.Add(Me.TextBox21)
        GroupBox3.Controls.Add(Me.TextBox19)
        GroupBox3.Controls.Add(Me.TextBox20)
        GroupBox3.Controls.Add(Me.TextBox18)
        GroupBox3.Controls.Add(Me.TextBox17)
        GroupBox3.Controls.Add(Me.TextBox16)
        GroupBox3.Controls.Add(Me.RadioButton2)
        GroupBox3.Controls.Add(Me.RadioButton1)
        GroupBox3.Controls.Add(Me.Label65)
        GroupBox3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox3.Location = New System.Drawing.Point(8, 22)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(307, 397)
        GroupBox3.TabIndex = 4
        GroupBox3.TabStop = False
        GroupBox3.Text = "Select Read by Delimiter or by-Positions"
        '
        'Label119
        '
        Label119.AutoSize = True
        Label119.BackColor = System.Drawing.Color.PaleTurquoise
        Label119.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label119.Location = New System.Drawing.Point(6, 354)
        Label119.Name = "Label119"
        Label119.Size = New System.Drawing.Size(16, 16)
        Label119.TabIndex = 749
        Label119.Text = "H"
        Label119.Visible = False
        '
        'Label92
        '
        Label92.AutoSize = True
        Label92.Location = New System.Drawing.Point(97, 63)
        Label92.Name = "Label92"
        Label92.Size = New System.Drawing.Size(42, 14)
        Label92.TabIndex = 52
        Label92.Text = "Space"
        Label92.Visible = False
        '
        'Label64
        '
        Label64.AutoSize = True
        Label64.Location = New System.Drawing.Point(206, 102)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(70, 28)
        Label64.TabIndex = 51
        Label64.Text = "Your" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Field No." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Label64.Visible = False
        '
        'Label63
        '
        Label63.AutoSize = True
        Label63.Location = New System.Drawing.Point(145, 102)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(42, 28)
        Label63.TabIndex = 50
        Label63.Text = "Local" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Field"
        '
        'TextBox32
        '
        TextBox32.Location = New System.Drawing.Point(209, 350)
        TextBox32.MaxLength = 2
        TextBox32.Name = "TextBox32"
        TextBox32.Size = New System.Drawing.Size(47, 20)
        TextBox32.TabIndex = 49
        TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox32.Visible = False
        '
        'TextBox31
        '
        TextBox31.Location = New System.Drawing.Point(209, 319)
        TextBox31.MaxLength = 2
        TextBox31.Name = "TextBox31"
        TextBox31.Size = New System.Drawing.Size(47, 20)
        TextBox31.TabIndex = 48
        TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox31.Visible = False
        '
        'TextBox30
        '
        TextBox30.Location = New System.Drawing.Point(209, 289)
        TextBox30.MaxLength = 2
        TextBox30.Name = "TextBox30"
        TextBox30.Size = New System.Drawing.Size(47, 20)
        TextBox30.TabIndex = 47
        TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox30.Visible = False
        '
        'TextBox29
        '
        TextBox29.Location = New System.Drawing.Point(209, 259)
        TextBox29.MaxLength = 2
        TextBox29.Name = "TextBox29"
        TextBox29.Size = New System.Drawing.Size(47, 20)
        TextBox29.TabIndex = 46
        TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox29.Visible = False
        '
        'TextBox28
        '
        TextBox28.Location = New System.Drawing.Point(209, 229)
        TextBox28.MaxLength = 2
        TextBox28.Name = "TextBox28"
        TextBox28.Size = New System.Drawing.Size(47, 20)
        TextBox28.TabIndex = 45
        TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox28.Visible = False
        '
        'TextBox27
        '
        TextBox27.Location = New System.Drawing.Point(209, 200)
        TextBox27.MaxLength = 2
        TextBox27.Name = "TextBox27"
        TextBox27.Size = New System.Drawing.Size(47, 20)
        TextBox27.TabIndex = 44
        TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox27.Visible = False
        '
        'TextBox26
        '
        TextBox26.Location = New System.Drawing.Point(209, 170)
        TextBox26.MaxLength = 2
        TextBox26.Name = "TextBox26"
        TextBox26.Size = New System.Drawing.Size(47, 20)
        TextBox26.TabIndex = 43
        TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox26.Visible = False
        '
        'TextBox25
        '
        TextBox25.Location = New System.Drawing.Point(209, 140)
        TextBox25.MaxLength = 2
        TextBox25.Name = "TextBox25"
        TextBox25.Size = New System.Drawing.Size(47, 20)
        TextBox25.TabIndex = 42
        TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox25.Visible = False
        '
        'Label74
        '
        Label74.AutoSize = True
        Label74.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label74.Location = New System.Drawing.Point(159, 353)
        Label74.Name = "Label74"
        Label74.Size = New System.Drawing.Size(16, 16)
        Label74.TabIndex = 41
        Label74.Text = "8"
        '
        'Label73
        '
        Label73.AutoSize = True
        Label73.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label73.Location = New System.Drawing.Point(159, 322)
        Label73.Name = "Label73"
        Label73.Size = New System.Drawing.Size(16, 16)
        Label73.TabIndex = 40
        Label73.Text = "7"
        '
        'Label72
        '
        Label72.AutoSize = True
        Label72.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label72.Location = New System.Drawing.Point(159, 292)
        Label72.Name = "Label72"
        Label72.Size = New System.Drawing.Size(16, 16)
        Label72.TabIndex = 39
        Label72.Text = "6"
        '
        'Label71
        '
        Label71.AutoSize = True
        Label71.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label71.Location = New System.Drawing.Point(159, 262)
        Label71.Name = "Label71"
        Label71.Size = New System.Drawing.Size(16, 16)
        Label71.TabIndex = 38
        Label71.Text = "5"
        '
        'Label70
        '
        Label70.AutoSize = True
        Label70.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label70.Location = New System.Drawing.Point(159, 232)
        Label70.Name = "Label70"
        Label70.Size = New System.Drawing.Size(16, 16)
        Label70.TabIndex = 37
        Label70.Text = "4"
        '
        'Label69
        '
        Label69.AutoSize = True
        Label69.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label69.Location = New System.Drawing.Point(159, 205)
        Label69.Name = "Label69"
        Label69.Size = New System.Drawing.Size(16, 16)
        Label69.TabIndex = 36
        Label69.Text = "3"
        '
        'Label68
        '
        Label68.AutoSize = True
        Label68.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label68.Location = New System.Drawing.Point(159, 175)
        Label68.Name = "Label68"
        Label68.Size = New System.Drawing.Size(16, 16)
        Label68.TabIndex = 35
        Label68.Text = "2"
        '
        'Label67
        '
        Label67.AutoSize = True
        Label67.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label67.Location = New System.Drawing.Point(159, 144)
        Label67.Name = "Label67"
        Label67.Size = New System.Drawing.Size(16, 16)
        Label67.TabIndex = 34
        Label67.Text = "1"
        '
        'TextBox24
        '
        TextBox24.Location = New System.Drawing.Point(44, 350)
        TextBox24.Name = "TextBox24"
        TextBox24.Size = New System.Drawing.Size(88, 20)
        TextBox24.TabIndex = 33
        TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox24.Visible = False
        '
        'TextBox23
        '
        TextBox23.Location = New System.Drawing.Point(44, 319)
        TextBox23.Name = "TextBox23"
        TextBox23.Size = New System.Drawing.Size(88, 20)
        TextBox23.TabIndex = 32
        TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox23.Visible = False
        '
        'TextBox22
        '
        TextBox22.Location = New System.Drawing.Point(44, 289)
        TextBox22.Name = "TextBox22"
        TextBox22.Size = New System.Drawing.Size(88, 20)
        TextBox22.TabIndex = 31
        TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox22.Visible = False
        '
        'TextBox21
        '
        TextBox21.Location = New System.Drawing.Point(44, 259)
        TextBox21.Name = "TextBox21"
        TextBox21.Size = New System.Drawing.Size(88, 20)
        TextBox21.TabIndex = 30
        TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox21.Visible = False
        '
        'TextBox19
        '
        TextBox19.Location = New System.Drawing.Point(44, 200)
        TextBox19.Name = "TextBox19"
        TextBox19.Size = New System.Drawing.Size(88, 20)
        TextBox19.TabIndex = 28
        TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox19.Visible = False
        '
        'TextBox20
        '
        TextBox20.Location = New System.Drawing.Point(44, 229)
        TextBox20.Name = "TextBox20"
        TextBox20.Size = New System.Drawing.Size(88, 20)
        TextBox20.TabIndex = 29
        TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox20.Visible = False
        '
        'TextBox18
        '
        TextBox18.Location = New System.Drawing.Point(44, 170)
        TextBox18.Name = "TextBox18"
    End Sub
End Class
End Namespace
