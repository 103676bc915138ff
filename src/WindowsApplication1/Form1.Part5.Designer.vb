Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Label161.Text = "Omni:"
        '
        'Label160
        '
        Label160.AutoSize = True
        Label160.ForeColor = System.Drawing.Color.Yellow
        Label160.Location = New System.Drawing.Point(56, 159)
        Label160.Name = "Label160"
        Label160.Size = New System.Drawing.Size(35, 14)
        Label160.TabIndex = 759
        Label160.Text = "COM:"
        '
        'Label158
        '
        Label158.AutoSize = True
        Label158.ForeColor = System.Drawing.Color.Yellow
        Label158.Location = New System.Drawing.Point(14, 112)
        Label158.Name = "Label158"
        Label158.Size = New System.Drawing.Size(140, 14)
        Label158.TabIndex = 757
        Label158.Text = "TCP = NetworkStream"
        '
        'Label157
        '
        Label157.AutoSize = True
        Label157.ForeColor = System.Drawing.Color.Yellow
        Label157.Location = New System.Drawing.Point(14, 94)
        Label157.Name = "Label157"
        Label157.Size = New System.Drawing.Size(126, 14)
        Label157.TabIndex = 756
        Label157.Text = "VP = Virtual Port"
        '
        'Label156
        '
        Label156.AutoSize = True
        Label156.ForeColor = System.Drawing.Color.Yellow
        Label156.Location = New System.Drawing.Point(14, 76)
        Label156.Name = "Label156"
        Label156.Size = New System.Drawing.Size(161, 14)
        Label156.TabIndex = 755
        Label156.Text = "COM = Com / SerialPort"
        '
        'Label155
        '
        Label155.AutoSize = True
        Label155.ForeColor = System.Drawing.Color.Yellow
        Label155.Location = New System.Drawing.Point(14, 59)
        Label155.Name = "Label155"
        Label155.Size = New System.Drawing.Size(112, 14)
        Label155.TabIndex = 754
        Label155.Text = "IC = Icom Radio"
        '
        'Label154
        '
        Label154.AutoSize = True
        Label154.ForeColor = System.Drawing.Color.Yellow
        Label154.Location = New System.Drawing.Point(14, 43)
        Label154.Name = "Label154"
        Label154.Size = New System.Drawing.Size(105, 14)
        Label154.TabIndex = 753
        Label154.Text = "Omni = OmniRig"
        '
        'PictureBox8
        '
        PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        PictureBox8.Location = New System.Drawing.Point(594, 3)
        PictureBox8.Name = "PictureBox8"
        PictureBox8.Size = New System.Drawing.Size(47, 22)
        PictureBox8.TabIndex = 752
        PictureBox8.TabStop = False
        '
        'Label153
        '
        Label153.AutoSize = True
        Label153.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label153.ForeColor = System.Drawing.Color.Cyan
        Label153.Location = New System.Drawing.Point(209, 21)
        Label153.Name = "Label153"
        Label153.Size = New System.Drawing.Size(332, 17)
        Label153.TabIndex = 1
        Label153.Text = "The RadioFrequency Connection Status"
        '
        'Label152
        '
        Label152.AutoSize = True
        Label152.ForeColor = System.Drawing.Color.Yellow
        Label152.Location = New System.Drawing.Point(14, 27)
        Label152.Name = "Label152"
        Label152.Size = New System.Drawing.Size(147, 14)
        Label152.TabIndex = 0
        Label152.Text = "RFR = RadioFrequency"
        '
        'TextBox55
        '
        TextBox55.Location = New System.Drawing.Point(1427, 81)
        TextBox55.Name = "TextBox55"
        TextBox55.Size = New System.Drawing.Size(69, 20)
        TextBox55.TabIndex = 816
        TextBox55.Visible = False
        '
        'Panel11
        '
        Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel11.Controls.Add(Label208)
        Panel11.Controls.Add(Label206)
        Panel11.Controls.Add(Button41)
        Panel11.Controls.Add(Button40)
        Panel11.Controls.Add(ComboBox9)
        Panel11.Controls.Add(Label203)
        Panel11.Controls.Add(Label202)
        Panel11.Location = New System.Drawing.Point(154, 80)
        Panel11.Name = "Panel11"
        Panel11.Size = New System.Drawing.Size(333, 230)
        Panel11.TabIndex = 817
        Panel11.Visible = False
        '
        'Label208
        '
        Label208.AutoSize = True
        Label208.BackColor = System.Drawing.Color.PaleTurquoise
        Label208.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label208.Location = New System.Drawing.Point(158, 180)
        Label208.Name = "Label208"
        Label208.Size = New System.Drawing.Size(18, 18)
        Label208.TabIndex = 808
        Label208.Text = "H"
        '
        'Label206
        '
        Label206.AutoSize = True
        Label206.BackColor = System.Drawing.Color.LightSteelBlue
        Label206.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label206.Location = New System.Drawing.Point(77, 72)
        Label206.Name = "Label206"
        Label206.Size = New System.Drawing.Size(176, 16)
        Label206.TabIndex = 807
        Label206.Text = "RX2 is the Default RX"
        '
        'Button41
        '
        Button41.BackColor = System.Drawing.Color.MidnightBlue
        Button41.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Button41.FlatAppearance.BorderSize = 2
        Button41.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Button41.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Button41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Button41.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button41.ForeColor = System.Drawing.Color.Yellow
        Button41.Location = New System.Drawing.Point(13, 175)
        Button41.Name = "Button41"
        Button41.Size = New System.Drawing.Size(89, 25)
        Button41.TabIndex = 785
        Button41.TabStop = False
        Button41.Text = "Exit"
        Button41.UseVisualStyleBackColor = False
        '
        'Button40
        '
        Button40.BackColor = System.Drawing.Color.MidnightBlue
        Button40.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Button40.FlatAppearance.BorderSize = 2
        Button40.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Button40.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Button40.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Button40.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button40.ForeColor = System.Drawing.Color.Yellow
        Button40.Location = New System.Drawing.Point(226, 175)
        Button40.Name = "Button40"
        Button40.Size = New System.Drawing.Size(89, 25)
        Button40.TabIndex = 784
        Button40.TabStop = False
        Button40.Text = "Confirm"
        Button40.UseVisualStyleBackColor = False
        '
        'ComboBox9
        '
        ComboBox9.BackColor = System.Drawing.Color.MidnightBlue
        ComboBox9.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox9.ForeColor = System.Drawing.Color.Cyan
        ComboBox9.FormattingEnabled = True
        ComboBox9.Items.AddRange(New Object() {"RX2", "RX3", "RX4"})
        ComboBox9.Location = New System.Drawing.Point(104, 114)
        ComboBox9.Name = "ComboBox9"
        ComboBox9.Size = New System.Drawing.Size(121, 26)
        ComboBox9.TabIndex = 2
        ComboBox9.TabStop = False
        ComboBox9.Text = "RX2"
        '
        'Label203
        '
        Label203.AutoSize = True
        Label203.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label203.ForeColor = System.Drawing.Color.Cyan
        Label203.Location = New System.Drawing.Point(17, 46)
        Label203.Name = "Label203"
        Label203.Size = New System.Drawing.Size(298, 18)
        Label203.TabIndex = 1
        Label203.Text = "Comunicate with RX2, RX3, RX4"
        '
        'Label202
        '
        Label202.AutoSize = True
        Label202.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label202.ForeColor = System.Drawing.Color.Cyan
        Label202.Location = New System.Drawing.Point(50, 14)
        Label202.Name = "Label202"
        Label202.Size = New System.Drawing.Size(248, 18)
        Label202.TabIndex = 0
        Label202.Text = "Select the SW2 Receiver."
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.BackColor = System.Drawing.Color.MidnightBlue
        Me.ClientSize = New System.Drawing.Size(1549, 728)
        Me.Controls.Add(Button43)
        Me.Controls.Add(Label209)
        Me.Controls.Add(ComboBox8)
        Me.Controls.Add(Label207)
        Me.Controls.Add(Panel11)
        Me.Controls.Add(TextBox55)
        Me.Controls.Add(Label151)
        Me.Controls.Add(Panel10)
        Me.Controls.Add(Panel9)
        Me.Controls.Add(Panel8)
        Me.Controls.Add(Label137)
        Me.Controls.Add(Button33)
        Me.Controls.Add(Label133)
        Me.Controls.Add(Button32)
        Me.Controls.Add(Label134)
        Me.Controls.Add(Button31)
        Me.Controls.Add(Panel6)
        Me.Controls.Add(Label130)
        Me.Controls.Add(Button28)
        Me.Controls.Add(Button23)
        Me.Controls.Add(Button27)
        Me.Controls.Add(Button26)
        Me.Controls.Add(Label125)
        Me.Controls.Add(Button10)
        Me.Controls.Add(Panel5)
        Me.Controls.Add(TextBox53)
        Me.Controls.Add(Label124)
        Me.Controls.Add(TextBox52)
        Me.Controls.Add(Label123)
        Me.Controls.Add(Label122)
        Me.Controls.Add(ComboBox6)
        Me.Controls.Add(TextBox51)
        Me.Controls.Add(Label120)
        Me.Controls.Add(TextBox50)
        Me.Controls.Add(Button17)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label33)
        Me.Controls.Add(Panel3)
        Me.Controls.Add(ProgressBar1)
        Me.Controls.Add(datapanel)
        Me.Controls.Add(Label58)
        Me.Controls.Add(Label35)
        Me.Controls.Add(Label32)
        Me.Controls.Add(TextBox13)
        Me.Controls.Add(Label31)
        Me.Controls.Add(SMeter)
        Me.Controls.Add(Label27)
        Me.Controls.Add(Button7)
        Me.Controls.Add(Label50)
        Me.Controls.Add(Label25)
        Me.Controls.Add(Label24)
        Me.Controls.Add(Label23)
        Me.Controls.Add(Label22)
        Me.Controls.Add(Label21)
        Me.Controls.Add(Label20)
        Me.Controls.Add(Label19)
        Me.Controls.Add(Label61)
        Me.Controls.Add(Label60)
        Me.Controls.Add(Label57)
        Me.Controls.Add(Label56)
        Me.Controls.Add(Label55)
        Me.Controls.Add(Label29)
        Me.Controls.Add(Button13)
        Me.Controls.Add(PictureBox3)
        Me.Controls.Add(TextBox4)
        Me.Controls.Add(Label53)
        Me.Controls.Add(Label13)
        Me.Controls.Add(ComboBox3)
        Me.Controls.Add(TextBox12)
        Me.Controls.Add(Label26)
        Me.Controls.Add(Button8)
        Me.Controls.Add(TextBox11)
        Me.Controls.Add(TextBox10)
        Me.Controls.Add(TextBox9)
        Me.Controls.Add(TextBox8)
        Me.Controls.Add(TextBox7)
        Me.Controls.Add(TextBox6)
        Me.Controls.Add(TextBox5)
        Me.Controls.Add(rtbDisplay)
        Me.Controls.Add(Panel2)
        Me.Controls.Add(ListBox4)
        Me.Controls.Add(ListBox3)
        Me.Controls.Add(ListBox2)
        Me.Controls.Add(ListBox1)
        Me.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1565, 767)
        Me.Name = "Form1"
        Me.Text = AppTitle
        Panel2.ResumeLayout(False)
        Panel2.PerformLayout()
        Panel7.ResumeLayout(False)
        Panel7.PerformLayout()
        CType(PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox2.ResumeLayout(False)
        GroupBox2.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        GroupBox4.ResumeLayout(False)
        GroupBox4.PerformLayout()
        CType(PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        datapanel.ResumeLayout(False)
        datapanel.PerformLayout()
        Panel3.ResumeLayout(False)
        Panel3.PerformLayout()
        Panel4.ResumeLayout(False)
        CType(PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox3.ResumeLayout(False)
        GroupBox3.PerformLayout()
        Panel5.ResumeLayout(False)
        Panel5.PerformLayout()
        Panel6.ResumeLayout(False)
        Panel8.ResumeLayout(False)
        Panel8.PerformLayout()
        Panel9.ResumeLayout(False)
        Panel9.PerformLayout()
        CType(PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Panel10.ResumeLayout(False)
        Panel10.PerformLayout()
        CType(PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Panel11.ResumeLayout(False)
        Panel11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
End Namespace
