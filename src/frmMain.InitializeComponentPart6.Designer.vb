Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tab_mbc92.Controls.Add(Me.Label1)
        Me.tab_mbc92.Controls.Add(Me.txt_mbc92_kontakt2cs2)
        Me.tab_mbc92.Controls.Add(Me.txt_mbc92_kontakt1cs2)
        Me.tab_mbc92.Controls.Add(Me.Label2)
        Me.tab_mbc92.Controls.Add(Me.txt_mbc92_busnr)
        Me.tab_mbc92.Controls.Add(Me.Label3)
        Me.tab_mbc92.Controls.Add(Me.nud_mbc92_T_P03)
        Me.tab_mbc92.Controls.Add(Me.Label18)
        Me.tab_mbc92.Controls.Add(Me.Label19)
        Me.tab_mbc92.Controls.Add(Me.nud_mbc92_T_P02)
        Me.tab_mbc92.Controls.Add(Me.Label26)
        Me.tab_mbc92.Controls.Add(Me.Label27)
        Me.tab_mbc92.Controls.Add(Me.nud_mbc92_T_P01)
        Me.tab_mbc92.Controls.Add(Me.Label34)
        Me.tab_mbc92.Controls.Add(Me.Label35)
        Me.tab_mbc92.Controls.Add(Me.nud_mbc92_S88ModNr)
        Me.tab_mbc92.Controls.Add(Me.Label36)
        Me.tab_mbc92.Location = New System.Drawing.Point(4, 22)
        Me.tab_mbc92.Name = "tab_mbc92"
        Me.tab_mbc92.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_mbc92.Size = New System.Drawing.Size(680, 248)
        Me.tab_mbc92.TabIndex = 12
        Me.tab_mbc92.Text = "mbc-92"
        Me.nud_mbc92_T_P06.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc92_T_P06.Location = New System.Drawing.Point(308, 147)
        Me.nud_mbc92_T_P06.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc92_T_P06.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc92_T_P06.Name = "nud_mbc92_T_P06"
        Me.nud_mbc92_T_P06.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc92_T_P06.TabIndex = 192
        Me.nud_mbc92_T_P06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc92_T_P06.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(271, 149)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 193
        Me.Label10.Text = "P06:"
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(367, 149)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 13)
        Me.Label11.TabIndex = 194
        Me.Label11.Text = "[ms]"
        Me.nud_mbc92_T_P05.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc92_T_P05.Location = New System.Drawing.Point(308, 121)
        Me.nud_mbc92_T_P05.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc92_T_P05.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc92_T_P05.Name = "nud_mbc92_T_P05"
        Me.nud_mbc92_T_P05.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc92_T_P05.TabIndex = 189
        Me.nud_mbc92_T_P05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc92_T_P05.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(271, 123)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 190
        Me.Label8.Text = "P05:"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(367, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 13)
        Me.Label9.TabIndex = 191
        Me.Label9.Text = "[ms]"
        Me.nud_mbc92_T_P04.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc92_T_P04.Location = New System.Drawing.Point(308, 95)
        Me.nud_mbc92_T_P04.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc92_T_P04.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc92_T_P04.Name = "nud_mbc92_T_P04"
        Me.nud_mbc92_T_P04.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc92_T_P04.TabIndex = 186
        Me.nud_mbc92_T_P04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc92_T_P04.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(271, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 187
        Me.Label6.Text = "P04:"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(367, 97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 188
        Me.Label7.Text = "[ms]"
        Me.GroupBox1.Controls.Add(Me.nud_mbc92_MMSpeed)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.nud_mbc92_MMLok)
        Me.GroupBox1.Location = New System.Drawing.Point(482, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(173, 89)
        Me.GroupBox1.TabIndex = 185
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mfx-Lok"
        Me.nud_mbc92_MMSpeed.Location = New System.Drawing.Point(101, 56)
        Me.nud_mbc92_MMSpeed.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.nud_mbc92_MMSpeed.Name = "nud_mbc92_MMSpeed"
        Me.nud_mbc92_MMSpeed.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc92_MMSpeed.TabIndex = 34
        Me.nud_mbc92_MMSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc92_MMSpeed.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Speed"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Adresse"
        Me.nud_mbc92_MMLok.Location = New System.Drawing.Point(101, 30)
        Me.nud_mbc92_MMLok.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_mbc92_MMLok.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mbc92_MMLok.Name = "nud_mbc92_MMLok"
        Me.nud_mbc92_MMLok.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc92_MMLok.TabIndex = 29
        Me.nud_mbc92_MMLok.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc92_MMLok.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(148, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 178
        Me.Label1.Text = "-"
        Me.txt_mbc92_kontakt2cs2.Location = New System.Drawing.Point(162, 92)
        Me.txt_mbc92_kontakt2cs2.Name = "txt_mbc92_kontakt2cs2"
        Me.txt_mbc92_kontakt2cs2.ReadOnly = True
        Me.txt_mbc92_kontakt2cs2.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc92_kontakt2cs2.TabIndex = 177
        Me.txt_mbc92_kontakt1cs2.Location = New System.Drawing.Point(94, 92)
        Me.txt_mbc92_kontakt1cs2.Name = "txt_mbc92_kontakt1cs2"
        Me.txt_mbc92_kontakt1cs2.ReadOnly = True
        Me.txt_mbc92_kontakt1cs2.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc92_kontakt1cs2.TabIndex = 176
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 175
        Me.Label2.Text = "Kontakte CS2"
        Me.txt_mbc92_busnr.Location = New System.Drawing.Point(94, 53)
        Me.txt_mbc92_busnr.Name = "txt_mbc92_busnr"
        Me.txt_mbc92_busnr.ReadOnly = True
        Me.txt_mbc92_busnr.Size = New System.Drawing.Size(40, 20)
        Me.txt_mbc92_busnr.TabIndex = 174
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 173
        Me.Label3.Text = "BusNr"
        Me.nud_mbc92_T_P03.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc92_T_P03.Location = New System.Drawing.Point(308, 69)
        Me.nud_mbc92_T_P03.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc92_T_P03.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc92_T_P03.Name = "nud_mbc92_T_P03"
        Me.nud_mbc92_T_P03.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc92_T_P03.TabIndex = 148
        Me.nud_mbc92_T_P03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc92_T_P03.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(271, 71)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 13)
        Me.Label18.TabIndex = 149
        Me.Label18.Text = "P03:"
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(367, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 13)
        Me.Label19.TabIndex = 150
        Me.Label19.Text = "[ms]"
        Me.nud_mbc92_T_P02.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc92_T_P02.Location = New System.Drawing.Point(308, 44)
        Me.nud_mbc92_T_P02.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc92_T_P02.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc92_T_P02.Name = "nud_mbc92_T_P02"
        Me.nud_mbc92_T_P02.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc92_T_P02.TabIndex = 136
        Me.nud_mbc92_T_P02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc92_T_P02.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(271, 46)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 13)
        Me.Label26.TabIndex = 137
        Me.Label26.Text = "P02:"
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(367, 46)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(26, 13)
        Me.Label27.TabIndex = 138
        Me.Label27.Text = "[ms]"
        Me.nud_mbc92_T_P01.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc92_T_P01.Location = New System.Drawing.Point(308, 19)
        Me.nud_mbc92_T_P01.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc92_T_P01.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc92_T_P01.Name = "nud_mbc92_T_P01"
        Me.nud_mbc92_T_P01.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc92_T_P01.TabIndex = 124
        Me.nud_mbc92_T_P01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc92_T_P01.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(271, 21)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(29, 13)
        Me.Label34.TabIndex = 125
        Me.Label34.Text = "P01:"
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(367, 21)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(26, 13)
        Me.Label35.TabIndex = 126
        Me.Label35.Text = "[ms]"
        Me.nud_mbc92_S88ModNr.Location = New System.Drawing.Point(94, 19)
        Me.nud_mbc92_S88ModNr.Maximum = New Decimal(New Integer() {93, 0, 0, 0})
        Me.nud_mbc92_S88ModNr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mbc92_S88ModNr.Name = "nud_mbc92_S88ModNr"
        Me.nud_mbc92_S88ModNr.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc92_S88ModNr.TabIndex = 123
        Me.nud_mbc92_S88ModNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc92_S88ModNr.Value = New Decimal(New Integer() {62, 0, 0, 0})
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(15, 21)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(47, 13)
        Me.Label36.TabIndex = 122
        Me.Label36.Text = "ModulNr"
        Me.gb_Keyboard.Controls.Add(Me.btn_KeyboardG4)
        Me.gb_Keyboard.Controls.Add(Me.btn_KeyboardG3)
        Me.gb_Keyboard.Controls.Add(Me.btn_KeyboardG2)
        Me.gb_Keyboard.Controls.Add(Me.btn_KeyboardG1)
        Me.gb_Keyboard.Controls.Add(Me.btn_KeyboardR4)
        Me.gb_Keyboard.Controls.Add(Me.btn_KeyboardR3)
        Me.gb_Keyboard.Controls.Add(Me.btn_KeyboardR2)
        Me.gb_Keyboard.Controls.Add(Me.btn_KeyboardR1)
        Me.gb_Keyboard.Location = New System.Drawing.Point(283, 234)
        Me.gb_Keyboard.Name = "gb_Keyboard"
        Me.gb_Keyboard.Size = New System.Drawing.Size(419, 46)
        Me.gb_Keyboard.TabIndex = 64
        Me.gb_Keyboard.TabStop = False
        Me.gb_Keyboard.Text = "Stellpult"
        Me.btn_KeyboardG4.BackColor = System.Drawing.Color.Green
        Me.btn_KeyboardG4.ForeColor = System.Drawing.SystemColors.Window
        Me.btn_KeyboardG4.Location = New System.Drawing.Point(367, 16)
        Me.btn_KeyboardG4.Name = "btn_KeyboardG4"
        Me.btn_KeyboardG4.Size = New System.Drawing.Size(43, 23)
        Me.btn_KeyboardG4.TabIndex = 88
        Me.btn_KeyboardG4.Text = "G"
        Me.btn_KeyboardG4.UseVisualStyleBackColor = False
        Me.btn_KeyboardG3.BackColor = System.Drawing.Color.Green
        Me.btn_KeyboardG3.ForeColor = System.Drawing.SystemColors.Window
        Me.btn_KeyboardG3.Location = New System.Drawing.Point(263, 16)
        Me.btn_KeyboardG3.Name = "btn_KeyboardG3"
        Me.btn_KeyboardG3.Size = New System.Drawing.Size(43, 23)
        Me.btn_KeyboardG3.TabIndex = 87
        Me.btn_KeyboardG3.Text = "G"
        Me.btn_KeyboardG3.UseVisualStyleBackColor = False
        Me.btn_KeyboardG2.BackColor = System.Drawing.Color.Green
        Me.btn_KeyboardG2.ForeColor = System.Drawing.SystemColors.Window
        Me.btn_KeyboardG2.Location = New System.Drawing.Point(159, 16)
        Me.btn_KeyboardG2.Name = "btn_KeyboardG2"
        Me.btn_KeyboardG2.Size = New System.Drawing.Size(43, 23)
        Me.btn_KeyboardG2.TabIndex = 86
        Me.btn_KeyboardG2.Text = "G"
        Me.btn_KeyboardG2.UseVisualStyleBackColor = False
        Me.btn_KeyboardG1.BackColor = System.Drawing.Color.Green
        Me.btn_KeyboardG1.ForeColor = System.Drawing.SystemColors.Window
        Me.btn_KeyboardG1.Location = New System.Drawing.Point(55, 16)
        Me.btn_KeyboardG1.Name = "btn_KeyboardG1"
        Me.btn_KeyboardG1.Size = New System.Drawing.Size(43, 23)
        Me.btn_KeyboardG1.TabIndex = 85
        Me.btn_KeyboardG1.Text = "G"
        Me.btn_KeyboardG1.UseVisualStyleBackColor = False
        Me.btn_KeyboardR4.BackColor = System.Drawing.Color.Red
        Me.btn_KeyboardR4.ForeColor = System.Drawing.SystemColors.Window
        Me.btn_KeyboardR4.Location = New System.Drawing.Point(321, 16)
        Me.btn_KeyboardR4.Name = "btn_KeyboardR4"
        Me.btn_KeyboardR4.Size = New System.Drawing.Size(43, 23)
        Me.btn_KeyboardR4.TabIndex = 84
        Me.btn_KeyboardR4.Text = "R"
        Me.btn_KeyboardR4.UseVisualStyleBackColor = False
        Me.btn_KeyboardR3.BackColor = System.Drawing.Color.Red
        Me.btn_KeyboardR3.ForeColor = System.Drawing.SystemColors.Window
        Me.btn_KeyboardR3.Location = New System.Drawing.Point(217, 16)
        Me.btn_KeyboardR3.Name = "btn_KeyboardR3"
        Me.btn_KeyboardR3.Size = New System.Drawing.Size(43, 23)
        Me.btn_KeyboardR3.TabIndex = 83
        Me.btn_KeyboardR3.Text = "R"
        Me.btn_KeyboardR3.UseVisualStyleBackColor = False
        Me.btn_KeyboardR2.BackColor = System.Drawing.Color.Red
        Me.btn_KeyboardR2.ForeColor = System.Drawing.SystemColors.Window
        Me.btn_KeyboardR2.Location = New System.Drawing.Point(113, 16)
        Me.btn_KeyboardR2.Name = "btn_KeyboardR2"
        Me.btn_KeyboardR2.Size = New System.Drawing.Size(43, 23)
        Me.btn_KeyboardR2.TabIndex = 82
        Me.btn_KeyboardR2.Text = "R"
        Me.btn_KeyboardR2.UseVisualStyleBackColor = False
        Me.btn_KeyboardR1.BackColor = System.Drawing.Color.Red
        Me.btn_KeyboardR1.ForeColor = System.Drawing.SystemColors.Window
        Me.btn_KeyboardR1.Location = New System.Drawing.Point(9, 16)
        Me.btn_KeyboardR1.Name = "btn_KeyboardR1"
        Me.btn_KeyboardR1.Size = New System.Drawing.Size(43, 23)
        Me.btn_KeyboardR1.TabIndex = 0
        Me.btn_KeyboardR1.Text = "R"
        Me.btn_KeyboardR1.UseVisualStyleBackColor = False
        Me.gb_Status.Controls.Add(Me.pic_Status_ASM08)
        Me.gb_Status.Controls.Add(Me.pic_Status_ASM07)
        Me.gb_Status.Controls.Add(Me.pic_Status_ASM06)
        Me.gb_Status.Controls.Add(Me.pic_Status_ASM05)
        Me.gb_Status.Controls.Add(Me.pic_Status_ASM04)
        Me.gb_Status.Controls.Add(Me.pic_Status_ASM03)
        Me.gb_Status.Controls.Add(Me.pic_Status_ASM02)
        Me.gb_Status.Controls.Add(Me.pic_Status_ASM01)
        Me.gb_Status.Controls.Add(Me.pic_Status_Decoder)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED19)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED17)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED14)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED12)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED08)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED06)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED03)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED01)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED18)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED16)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED15)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED13)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED07)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED05)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED04)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED02)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED09)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED10)
        Me.gb_Status.Controls.Add(Me.pic_Status_LED11)
        Me.gb_Status.Location = New System.Drawing.Point(283, 9)
        Me.gb_Status.Name = "gb_Status"
        Me.gb_Status.Size = New System.Drawing.Size(419, 225)
        Me.gb_Status.TabIndex = 25
        Me.gb_Status.TabStop = False
        Me.gb_Status.Text = "Status"
        Me.pic_Status_ASM08.Location = New System.Drawing.Point(340, 87)
        Me.pic_Status_ASM08.Name = "pic_Status_ASM08"
        Me.pic_Status_ASM08.Size = New System.Drawing.Size(13, 14)
        Me.pic_Status_ASM08.TabIndex = 24
        Me.pic_Status_ASM08.TabStop = False
        Me.pic_Status_ASM07.Location = New System.Drawing.Point(311, 87)
        Me.pic_Status_ASM07.Name = "pic_Status_ASM07"
        Me.pic_Status_ASM07.Size = New System.Drawing.Size(13, 14)
        Me.pic_Status_ASM07.TabIndex = 23
        Me.pic_Status_ASM07.TabStop = False
        Me.pic_Status_ASM06.Location = New System.Drawing.Point(258, 87)
        Me.pic_Status_ASM06.Name = "pic_Status_ASM06"
        Me.pic_Status_ASM06.Size = New System.Drawing.Size(13, 14)
        Me.pic_Status_ASM06.TabIndex = 22
        Me.pic_Status_ASM06.TabStop = False
        Me.pic_Status_ASM05.Location = New System.Drawing.Point(228, 87)
        Me.pic_Status_ASM05.Name = "pic_Status_ASM05"
        Me.pic_Status_ASM05.Size = New System.Drawing.Size(13, 14)
        Me.pic_Status_ASM05.TabIndex = 21
        Me.pic_Status_ASM05.TabStop = False
        Me.pic_Status_ASM04.Location = New System.Drawing.Point(175, 87)
        Me.pic_Status_ASM04.Name = "pic_Status_ASM04"
        Me.pic_Status_ASM04.Size = New System.Drawing.Size(13, 14)
        Me.pic_Status_ASM04.TabIndex = 20
        Me.pic_Status_ASM04.TabStop = False
        Me.pic_Status_ASM03.Location = New System.Drawing.Point(146, 87)
        Me.pic_Status_ASM03.Name = "pic_Status_ASM03"
        Me.pic_Status_ASM03.Size = New System.Drawing.Size(13, 14)
        Me.pic_Status_ASM03.TabIndex = 19
        Me.pic_Status_ASM03.TabStop = False
        Me.pic_Status_ASM02.Location = New System.Drawing.Point(93, 87)
        Me.pic_Status_ASM02.Name = "pic_Status_ASM02"
        Me.pic_Status_ASM02.Size = New System.Drawing.Size(13, 14)
        Me.pic_Status_ASM02.TabIndex = 18
        Me.pic_Status_ASM02.TabStop = False
        Me.pic_Status_ASM01.Location = New System.Drawing.Point(63, 87)
        Me.pic_Status_ASM01.Name = "pic_Status_ASM01"
        Me.pic_Status_ASM01.Size = New System.Drawing.Size(13, 14)
        Me.pic_Status_ASM01.TabIndex = 17
        Me.pic_Status_ASM01.TabStop = False
        Me.pic_Status_Decoder.Location = New System.Drawing.Point(44, 54)
        Me.pic_Status_Decoder.Name = "pic_Status_Decoder"
        Me.pic_Status_Decoder.Size = New System.Drawing.Size(346, 164)
        Me.pic_Status_Decoder.TabIndex = 16
        Me.pic_Status_Decoder.TabStop = False
        Me.pic_Status_LED19.Location = New System.Drawing.Point(354, 18)
        Me.pic_Status_LED19.Name = "pic_Status_LED19"
        Me.pic_Status_LED19.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED19.TabIndex = 7
        Me.pic_Status_LED19.TabStop = False
        Me.pic_Status_LED17.Location = New System.Drawing.Point(323, 18)
        Me.pic_Status_LED17.Name = "pic_Status_LED17"
        Me.pic_Status_LED17.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED17.TabIndex = 6
        Me.pic_Status_LED17.TabStop = False
        Me.pic_Status_LED14.Location = New System.Drawing.Point(275, 18)
        Me.pic_Status_LED14.Name = "pic_Status_LED14"
        Me.pic_Status_LED14.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED14.TabIndex = 5
        Me.pic_Status_LED14.TabStop = False
        Me.pic_Status_LED12.Location = New System.Drawing.Point(243, 18)
        Me.pic_Status_LED12.Name = "pic_Status_LED12"
        Me.pic_Status_LED12.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED12.TabIndex = 4
        Me.pic_Status_LED12.TabStop = False
        Me.pic_Status_LED08.Location = New System.Drawing.Point(180, 18)
        Me.pic_Status_LED08.Name = "pic_Status_LED08"
        Me.pic_Status_LED08.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED08.TabIndex = 3
        Me.pic_Status_LED08.TabStop = False
        Me.pic_Status_LED06.Location = New System.Drawing.Point(148, 18)
        Me.pic_Status_LED06.Name = "pic_Status_LED06"
        Me.pic_Status_LED06.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED06.TabIndex = 2
        Me.pic_Status_LED06.TabStop = False
        Me.pic_Status_LED03.Location = New System.Drawing.Point(100, 18)
        Me.pic_Status_LED03.Name = "pic_Status_LED03"
        Me.pic_Status_LED03.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED03.TabIndex = 1
        Me.pic_Status_LED03.TabStop = False
        Me.pic_Status_LED01.Location = New System.Drawing.Point(68, 18)
        Me.pic_Status_LED01.Name = "pic_Status_LED01"
        Me.pic_Status_LED01.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED01.TabIndex = 0
        Me.pic_Status_LED01.TabStop = False
        Me.pic_Status_LED18.Location = New System.Drawing.Point(339, 18)
        Me.pic_Status_LED18.Name = "pic_Status_LED18"
        Me.pic_Status_LED18.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED18.TabIndex = 32
        Me.pic_Status_LED18.TabStop = False
        Me.pic_Status_LED16.Location = New System.Drawing.Point(307, 18)
        Me.pic_Status_LED16.Name = "pic_Status_LED16"
        Me.pic_Status_LED16.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED16.TabIndex = 31
        Me.pic_Status_LED16.TabStop = False
        Me.pic_Status_LED15.Location = New System.Drawing.Point(291, 18)
        Me.pic_Status_LED15.Name = "pic_Status_LED15"
        Me.pic_Status_LED15.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED15.TabIndex = 30
        Me.pic_Status_LED15.TabStop = False
        Me.pic_Status_LED13.Location = New System.Drawing.Point(259, 18)
        Me.pic_Status_LED13.Name = "pic_Status_LED13"
        Me.pic_Status_LED13.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED13.TabIndex = 29
        Me.pic_Status_LED13.TabStop = False
        Me.pic_Status_LED07.Location = New System.Drawing.Point(164, 18)
        Me.pic_Status_LED07.Name = "pic_Status_LED07"
        Me.pic_Status_LED07.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED07.TabIndex = 28
        Me.pic_Status_LED07.TabStop = False
        Me.pic_Status_LED05.Location = New System.Drawing.Point(132, 18)
        Me.pic_Status_LED05.Name = "pic_Status_LED05"
        Me.pic_Status_LED05.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED05.TabIndex = 27
        Me.pic_Status_LED05.TabStop = False
        Me.pic_Status_LED04.Location = New System.Drawing.Point(116, 18)
        Me.pic_Status_LED04.Name = "pic_Status_LED04"
        Me.pic_Status_LED04.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED04.TabIndex = 26
        Me.pic_Status_LED04.TabStop = False
        Me.pic_Status_LED02.Location = New System.Drawing.Point(84, 18)
        Me.pic_Status_LED02.Name = "pic_Status_LED02"
        Me.pic_Status_LED02.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED02.TabIndex = 25
        Me.pic_Status_LED02.TabStop = False
        Me.pic_Status_LED09.Location = New System.Drawing.Point(196, 18)
        Me.pic_Status_LED09.Name = "pic_Status_LED09"
        Me.pic_Status_LED09.Size = New System.Drawing.Size(10, 50)
        Me.pic_Status_LED09.TabIndex = 33
        Me.pic_Status_LED09.TabStop = False
        Me.pic_Status_LED10.Location = New System.Drawing.Point(212, 18)
        Me.pic_Status_LED10.Name = "pic_Status_LED10"
        Me.pic_Status_LED10.Size = New System.Drawing.Size(10, 51)
        Me.pic_Status_LED10.TabIndex = 34
        Me.pic_Status_LED10.TabStop = False
        Me.pic_Status_LED11.Location = New System.Drawing.Point(227, 18)
        Me.pic_Status_LED11.Name = "pic_Status_LED11"
        Me.pic_Status_LED11.Size = New System.Drawing.Size(10, 51)
        Me.pic_Status_LED11.TabIndex = 35
        Me.pic_Status_LED11.TabStop = False
        Me.gb_Parameter.Controls.Add(Me.lbl_ParameterHW)
        Me.gb_Parameter.Controls.Add(Me.txt_ParameterHW)
        Me.gb_Parameter.Controls.Add(Me.txt_ParameterSW)
        Me.gb_Parameter.Controls.Add(Me.lbl_ParameterSW)
        Me.gb_Parameter.Controls.Add(Me.lbl_ParameterName)
        Me.gb_Parameter.Controls.Add(Me.txt_ParameterName)
        Me.gb_Parameter.Controls.Add(Me.lbl_ParameterEinheitTemperatur)
        Me.gb_Parameter.Controls.Add(Me.txt_ParameterArtNum)
        Me.gb_Parameter.Controls.Add(Me.txt_ParameterTemperatur)
        Me.gb_Parameter.Controls.Add(Me.lbl_ParameterEinheitSpannung)
        Me.gb_Parameter.Controls.Add(Me.lbl_ParameterTemperatur)
        Me.gb_Parameter.Controls.Add(Me.lbl_ParameterArtNum)
        Me.gb_Parameter.Controls.Add(Me.txt_ParameterPlugged)
        Me.gb_Parameter.Controls.Add(Me.txt_ParameterSpannung)
        Me.gb_Parameter.Controls.Add(Me.lbl_ParameterPlugged)
        Me.gb_Parameter.Controls.Add(Me.lbl_ParameterSpannung)
        Me.gb_Parameter.Controls.Add(Me.lbl_ParameterGUID)
        Me.gb_Parameter.Controls.Add(Me.txt_ParameterGUID)
        Me.gb_Parameter.Controls.Add(Me.txt_ParameterSerNr)
        Me.gb_Parameter.Controls.Add(Me.txt_ParameterDecTyp)
        Me.gb_Parameter.Controls.Add(Me.lbl_ParameterSerNr)
        Me.gb_Parameter.Controls.Add(Me.lbl_ParameterDecTyp)
        Me.gb_Parameter.Location = New System.Drawing.Point(14, 9)
        Me.gb_Parameter.Name = "gb_Parameter"
        Me.gb_Parameter.Size = New System.Drawing.Size(263, 271)
        Me.gb_Parameter.TabIndex = 24
        Me.gb_Parameter.TabStop = False
        Me.gb_Parameter.Text = "Parameter"
        Me.lbl_ParameterHW.AutoSize = True
        Me.lbl_ParameterHW.Location = New System.Drawing.Point(8, 164)
        Me.lbl_ParameterHW.Name = "lbl_ParameterHW"
        Me.lbl_ParameterHW.Size = New System.Drawing.Size(67, 13)
        Me.lbl_ParameterHW.TabIndex = 51
        Me.lbl_ParameterHW.Text = "HW-Version:"
        Me.txt_ParameterHW.Location = New System.Drawing.Point(112, 161)
        Me.txt_ParameterHW.Name = "txt_ParameterHW"
        Me.txt_ParameterHW.ReadOnly = True
        Me.txt_ParameterHW.Size = New System.Drawing.Size(136, 20)
        Me.txt_ParameterHW.TabIndex = 50
        Me.txt_ParameterSW.Location = New System.Drawing.Point(112, 137)
        Me.txt_ParameterSW.Name = "txt_ParameterSW"
        Me.txt_ParameterSW.ReadOnly = True
        Me.txt_ParameterSW.Size = New System.Drawing.Size(136, 20)
        Me.txt_ParameterSW.TabIndex = 49
        Me.lbl_ParameterSW.AutoSize = True
        Me.lbl_ParameterSW.Location = New System.Drawing.Point(8, 140)
        Me.lbl_ParameterSW.Name = "lbl_ParameterSW"
        Me.lbl_ParameterSW.Size = New System.Drawing.Size(66, 13)
        Me.lbl_ParameterSW.TabIndex = 48
        Me.lbl_ParameterSW.Text = "SW-Version:"
        Me.lbl_ParameterName.AutoSize = True
        Me.lbl_ParameterName.Location = New System.Drawing.Point(8, 20)
        Me.lbl_ParameterName.Name = "lbl_ParameterName"
        Me.lbl_ParameterName.Size = New System.Drawing.Size(38, 13)
        Me.lbl_ParameterName.TabIndex = 47
        Me.lbl_ParameterName.Text = "Name:"
        Me.txt_ParameterName.Location = New System.Drawing.Point(112, 17)
        Me.txt_ParameterName.Name = "txt_ParameterName"
        Me.txt_ParameterName.ReadOnly = True
        Me.txt_ParameterName.Size = New System.Drawing.Size(136, 20)
        Me.txt_ParameterName.TabIndex = 46
        Me.lbl_ParameterEinheitTemperatur.AutoSize = True
        Me.lbl_ParameterEinheitTemperatur.Location = New System.Drawing.Point(176, 235)
        Me.lbl_ParameterEinheitTemperatur.Name = "lbl_ParameterEinheitTemperatur"
        Me.lbl_ParameterEinheitTemperatur.Size = New System.Drawing.Size(24, 13)
        Me.lbl_ParameterEinheitTemperatur.TabIndex = 8
        Me.lbl_ParameterEinheitTemperatur.Text = "[°C]"
        Me.txt_ParameterArtNum.Location = New System.Drawing.Point(112, 65)
        Me.txt_ParameterArtNum.Name = "txt_ParameterArtNum"
        Me.txt_ParameterArtNum.ReadOnly = True
        Me.txt_ParameterArtNum.Size = New System.Drawing.Size(136, 20)
        Me.txt_ParameterArtNum.TabIndex = 45
        Me.txt_ParameterTemperatur.BackColor = System.Drawing.SystemColors.Control
        Me.txt_ParameterTemperatur.Location = New System.Drawing.Point(112, 233)
        Me.txt_ParameterTemperatur.Name = "txt_ParameterTemperatur"
        Me.txt_ParameterTemperatur.ReadOnly = True
        Me.txt_ParameterTemperatur.Size = New System.Drawing.Size(53, 20)
        Me.txt_ParameterTemperatur.TabIndex = 5
        Me.lbl_ParameterEinheitSpannung.AutoSize = True
        Me.lbl_ParameterEinheitSpannung.Location = New System.Drawing.Point(177, 212)
        Me.lbl_ParameterEinheitSpannung.Name = "lbl_ParameterEinheitSpannung"
        Me.lbl_ParameterEinheitSpannung.Size = New System.Drawing.Size(20, 13)
        Me.lbl_ParameterEinheitSpannung.TabIndex = 6
        Me.lbl_ParameterEinheitSpannung.Text = "[V]"
        Me.lbl_ParameterTemperatur.AutoSize = True
        Me.lbl_ParameterTemperatur.Location = New System.Drawing.Point(8, 236)
        Me.lbl_ParameterTemperatur.Name = "lbl_ParameterTemperatur"
        Me.lbl_ParameterTemperatur.Size = New System.Drawing.Size(64, 13)
        Me.lbl_ParameterTemperatur.TabIndex = 2
        Me.lbl_ParameterTemperatur.Text = "Temperatur:"
        Me.lbl_ParameterArtNum.AutoSize = True
        Me.lbl_ParameterArtNum.Location = New System.Drawing.Point(8, 68)
        Me.lbl_ParameterArtNum.Name = "lbl_ParameterArtNum"
        Me.lbl_ParameterArtNum.Size = New System.Drawing.Size(76, 13)
        Me.lbl_ParameterArtNum.TabIndex = 44
        Me.lbl_ParameterArtNum.Text = "Artikelnummer:"
        Me.txt_ParameterPlugged.Location = New System.Drawing.Point(112, 185)
        Me.txt_ParameterPlugged.Name = "txt_ParameterPlugged"
        Me.txt_ParameterPlugged.ReadOnly = True
        Me.txt_ParameterPlugged.Size = New System.Drawing.Size(136, 20)
        Me.txt_ParameterPlugged.TabIndex = 43
        Me.txt_ParameterSpannung.BackColor = System.Drawing.SystemColors.Control
        Me.txt_ParameterSpannung.Location = New System.Drawing.Point(112, 209)
        Me.txt_ParameterSpannung.Name = "txt_ParameterSpannung"
        Me.txt_ParameterSpannung.ReadOnly = True
        Me.txt_ParameterSpannung.Size = New System.Drawing.Size(53, 20)
        Me.txt_ParameterSpannung.TabIndex = 3
        Me.lbl_ParameterPlugged.AutoSize = True
        Me.lbl_ParameterPlugged.Location = New System.Drawing.Point(8, 188)
        Me.lbl_ParameterPlugged.Name = "lbl_ParameterPlugged"
        Me.lbl_ParameterPlugged.Size = New System.Drawing.Size(49, 13)
        Me.lbl_ParameterPlugged.TabIndex = 9
        Me.lbl_ParameterPlugged.Text = "Plugged:"
        Me.lbl_ParameterSpannung.AutoSize = True
        Me.lbl_ParameterSpannung.Location = New System.Drawing.Point(8, 212)
        Me.lbl_ParameterSpannung.Name = "lbl_ParameterSpannung"
        Me.lbl_ParameterSpannung.Size = New System.Drawing.Size(59, 13)
        Me.lbl_ParameterSpannung.TabIndex = 0
        Me.lbl_ParameterSpannung.Text = "Spannung:"
        Me.lbl_ParameterGUID.AutoSize = True
        Me.lbl_ParameterGUID.Location = New System.Drawing.Point(8, 116)
        Me.lbl_ParameterGUID.Name = "lbl_ParameterGUID"
        Me.lbl_ParameterGUID.Size = New System.Drawing.Size(63, 13)
        Me.lbl_ParameterGUID.TabIndex = 36
        Me.lbl_ParameterGUID.Text = "Geräte-UiD:"
        Me.txt_ParameterGUID.Location = New System.Drawing.Point(112, 113)
        Me.txt_ParameterGUID.Name = "txt_ParameterGUID"
        Me.txt_ParameterGUID.ReadOnly = True
        Me.txt_ParameterGUID.Size = New System.Drawing.Size(136, 20)
        Me.txt_ParameterGUID.TabIndex = 35
        Me.txt_ParameterSerNr.Location = New System.Drawing.Point(112, 89)
        Me.txt_ParameterSerNr.Name = "txt_ParameterSerNr"
        Me.txt_ParameterSerNr.ReadOnly = True
        Me.txt_ParameterSerNr.Size = New System.Drawing.Size(136, 20)
        Me.txt_ParameterSerNr.TabIndex = 31
        Me.txt_ParameterDecTyp.Location = New System.Drawing.Point(112, 41)
        Me.txt_ParameterDecTyp.Name = "txt_ParameterDecTyp"
        Me.txt_ParameterDecTyp.ReadOnly = True
        Me.txt_ParameterDecTyp.Size = New System.Drawing.Size(136, 20)
        Me.txt_ParameterDecTyp.TabIndex = 29
        Me.lbl_ParameterSerNr.AutoSize = True
        Me.lbl_ParameterSerNr.Location = New System.Drawing.Point(8, 92)
        Me.lbl_ParameterSerNr.Name = "lbl_ParameterSerNr"
        Me.lbl_ParameterSerNr.Size = New System.Drawing.Size(77, 13)
        Me.lbl_ParameterSerNr.TabIndex = 24
        Me.lbl_ParameterSerNr.Text = "Seriennummer:"
        Me.lbl_ParameterDecTyp.AutoSize = True
        Me.lbl_ParameterDecTyp.Location = New System.Drawing.Point(8, 44)
        Me.lbl_ParameterDecTyp.Name = "lbl_ParameterDecTyp"
        Me.lbl_ParameterDecTyp.Size = New System.Drawing.Size(28, 13)
        Me.lbl_ParameterDecTyp.TabIndex = 23
        Me.lbl_ParameterDecTyp.Text = "Typ:"
        Me.tab_Monitor.Controls.Add(Me.rtb_MonitorReceived)
        Me.tab_Monitor.Controls.Add(Me.lbl_MonitorNachrichtenherkunft)
        Me.tab_Monitor.Controls.Add(Me.lbl_MonitorInhalt)
        Me.tab_Monitor.Location = New System.Drawing.Point(4, 22)
        Me.tab_Monitor.Name = "tab_Monitor"
        Me.tab_Monitor.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Monitor.Size = New System.Drawing.Size(704, 610)
        Me.tab_Monitor.TabIndex = 2
        Me.tab_Monitor.Text = "Monitor"
        Me.tab_Monitor.UseVisualStyleBackColor = True
        Me.rtb_MonitorReceived.BackColor = System.Drawing.Color.White
        Me.rtb_MonitorReceived.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtb_MonitorReceived.Location = New System.Drawing.Point(19, 46)
        Me.rtb_MonitorReceived.Name = "rtb_MonitorReceived"
        Me.rtb_MonitorReceived.ReadOnly = True
        Me.rtb_MonitorReceived.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtb_MonitorReceived.Size = New System.Drawing.Size(667, 526)
        Me.rtb_MonitorReceived.TabIndex = 31
        Me.rtb_MonitorReceived.Text = ""
        Me.lbl_MonitorNachrichtenherkunft.AutoSize = True
        Me.lbl_MonitorNachrichtenherkunft.Location = New System.Drawing.Point(129, 14)
        Me.lbl_MonitorNachrichtenherkunft.Name = "lbl_MonitorNachrichtenherkunft"
        Me.lbl_MonitorNachrichtenherkunft.Size = New System.Drawing.Size(242, 13)
        Me.lbl_MonitorNachrichtenherkunft.TabIndex = 30
        Me.lbl_MonitorNachrichtenherkunft.Text = "CAN-Telegramme auf dem Märklin-Bus via RS232"
        Me.lbl_MonitorInhalt.AutoSize = True
        Me.lbl_MonitorInhalt.Location = New System.Drawing.Point(16, 14)
        Me.lbl_MonitorInhalt.Name = "lbl_MonitorInhalt"
        Me.lbl_MonitorInhalt.Size = New System.Drawing.Size(93, 13)
        Me.lbl_MonitorInhalt.TabIndex = 29
        Me.lbl_MonitorInhalt.Text = "Nachrichteninhalt:"
        Me.tab_Adressen.Controls.Add(Me.btn_AdressenS88Base)
        Me.tab_Adressen.Controls.Add(Me.lbl_AdressenS88Base)
        Me.tab_Adressen.Controls.Add(Me.dgv_AdressenS88Base)
        Me.tab_Adressen.Controls.Add(Me.dgv_AdressenLocID)
        Me.tab_Adressen.Controls.Add(Me.btn_AdressenLocID)
        Me.tab_Adressen.Controls.Add(Me.lbl_AdressenLocID)
        Me.tab_Adressen.Location = New System.Drawing.Point(4, 22)
        Me.tab_Adressen.Name = "tab_Adressen"
        Me.tab_Adressen.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Adressen.Size = New System.Drawing.Size(704, 610)
        Me.tab_Adressen.TabIndex = 3
        Me.tab_Adressen.Text = "Adressen"
        Me.tab_Adressen.UseVisualStyleBackColor = True
        Me.btn_AdressenS88Base.Location = New System.Drawing.Point(553, 35)
        Me.btn_AdressenS88Base.Name = "btn_AdressenS88Base"
        Me.btn_AdressenS88Base.Size = New System.Drawing.Size(126, 23)
        Me.btn_AdressenS88Base.TabIndex = 35
        Me.btn_AdressenS88Base.Text = "Übersicht generieren"
        Me.btn_AdressenS88Base.UseVisualStyleBackColor = True
        Me.lbl_AdressenS88Base.AutoSize = True
        Me.lbl_AdressenS88Base.Location = New System.Drawing.Point(362, 40)
        Me.lbl_AdressenS88Base.Name = "lbl_AdressenS88Base"
        Me.lbl_AdressenS88Base.Size = New System.Drawing.Size(171, 13)
        Me.lbl_AdressenS88Base.TabIndex = 34
        Me.lbl_AdressenS88Base.Text = "Zuordnung Module zu Rückmelder"
        Me.dgv_AdressenS88Base.AllowUserToAddRows = False
        Me.dgv_AdressenS88Base.AllowUserToDeleteRows = False
        Me.dgv_AdressenS88Base.AllowUserToResizeColumns = False
        Me.dgv_AdressenS88Base.AllowUserToResizeRows = False
        Me.dgv_AdressenS88Base.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_AdressenS88Base.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.S88ColumnModNr, Me.S88ColumnS88Typ, Me.S88ColumnS88Name, Me.S88ColumnS88Index})
        Me.dgv_AdressenS88Base.Location = New System.Drawing.Point(348, 87)
        Me.dgv_AdressenS88Base.Name = "dgv_AdressenS88Base"
        Me.dgv_AdressenS88Base.ReadOnly = True
        Me.dgv_AdressenS88Base.RowHeadersWidth = 62
        Me.dgv_AdressenS88Base.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_AdressenS88Base.Size = New System.Drawing.Size(357, 504)
        Me.dgv_AdressenS88Base.TabIndex = 33
        Me.S88ColumnModNr.HeaderText = "Mod-Nr"
        Me.S88ColumnModNr.MinimumWidth = 8
        Me.S88ColumnModNr.Name = "S88ColumnModNr"
        Me.S88ColumnModNr.ReadOnly = True
        Me.S88ColumnModNr.Width = 70
        Me.S88ColumnS88Typ.HeaderText = "Typ"
        Me.S88ColumnS88Typ.MinimumWidth = 8
        Me.S88ColumnS88Typ.Name = "S88ColumnS88Typ"
        Me.S88ColumnS88Typ.ReadOnly = True
        Me.S88ColumnS88Typ.Width = 45
        Me.S88ColumnS88Name.HeaderText = "Name"
        Me.S88ColumnS88Name.MinimumWidth = 8
        Me.S88ColumnS88Name.Name = "S88ColumnS88Name"
        Me.S88ColumnS88Name.ReadOnly = True
        Me.S88ColumnS88Name.Width = 140
        Me.S88ColumnS88Index.HeaderText = "Index"
        Me.S88ColumnS88Index.MinimumWidth = 8
        Me.S88ColumnS88Index.Name = "S88ColumnS88Index"
        Me.S88ColumnS88Index.ReadOnly = True
        Me.S88ColumnS88Index.Width = 40
        Me.dgv_AdressenLocID.AllowUserToAddRows = False
        Me.dgv_AdressenLocID.AllowUserToDeleteRows = False
        Me.dgv_AdressenLocID.AllowUserToResizeColumns = False
        Me.dgv_AdressenLocID.AllowUserToResizeRows = False
        Me.dgv_AdressenLocID.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_AdressenLocID.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MMColumnLocID, Me.MMColumnLocIDTyp, Me.MMColumnLocIDName, Me.MMColumnLocIDIndex})
        Me.dgv_AdressenLocID.Location = New System.Drawing.Point(4, 87)
        Me.dgv_AdressenLocID.Name = "dgv_AdressenLocID"
        Me.dgv_AdressenLocID.ReadOnly = True
        Me.dgv_AdressenLocID.RowHeadersWidth = 62
        Me.dgv_AdressenLocID.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_AdressenLocID.Size = New System.Drawing.Size(340, 504)
        Me.dgv_AdressenLocID.TabIndex = 32
        Me.MMColumnLocID.HeaderText = "Loc-ID"
        Me.MMColumnLocID.MinimumWidth = 8
        Me.MMColumnLocID.Name = "MMColumnLocID"
        Me.MMColumnLocID.ReadOnly = True
        Me.MMColumnLocID.Width = 50
        Me.MMColumnLocIDTyp.HeaderText = "Typ"
        Me.MMColumnLocIDTyp.MinimumWidth = 8
        Me.MMColumnLocIDTyp.Name = "MMColumnLocIDTyp"
        Me.MMColumnLocIDTyp.ReadOnly = True
        Me.MMColumnLocIDTyp.Width = 45
        Me.MMColumnLocIDName.HeaderText = "Name"
        Me.MMColumnLocIDName.MinimumWidth = 8
        Me.MMColumnLocIDName.Name = "MMColumnLocIDName"
        Me.MMColumnLocIDName.ReadOnly = True
        Me.MMColumnLocIDName.Width = 140
        Me.MMColumnLocIDIndex.HeaderText = "Index"
        Me.MMColumnLocIDIndex.MinimumWidth = 8
        Me.MMColumnLocIDIndex.Name = "MMColumnLocIDIndex"
        Me.MMColumnLocIDIndex.ReadOnly = True
        Me.MMColumnLocIDIndex.Width = 40
        Me.btn_AdressenLocID.Location = New System.Drawing.Point(190, 35)
        Me.btn_AdressenLocID.Name = "btn_AdressenLocID"
        Me.btn_AdressenLocID.Size = New System.Drawing.Size(126, 23)
        Me.btn_AdressenLocID.TabIndex = 31
        Me.btn_AdressenLocID.Text = "Übersicht generieren"
        Me.btn_AdressenLocID.UseVisualStyleBackColor = True
        Me.lbl_AdressenLocID.AutoSize = True
        Me.lbl_AdressenLocID.Location = New System.Drawing.Point(16, 40)
        Me.lbl_AdressenLocID.Name = "lbl_AdressenLocID"
        Me.lbl_AdressenLocID.Size = New System.Drawing.Size(146, 13)
        Me.lbl_AdressenLocID.TabIndex = 30
        Me.lbl_AdressenLocID.Text = "Zuordnung Module zu Loc-ID"
        Me.stp_Status.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stp_Status.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.stp_Status.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.stp_Status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stp_RS232, Me.stp_BT, Me.stp_TCP, Me.stp_Refresh, Me.spb_Refresh, Me.stp_Alive, Me.stp_Upgrade})
        Me.stp_Status.Location = New System.Drawing.Point(7, 662)
        Me.stp_Status.Name = "stp_Status"
        Me.stp_Status.Size = New System.Drawing.Size(924, 6)
        Me.stp_Status.SizingGrip = False
        Me.stp_Status.TabIndex = 2
        Me.stp_Status.TabStop = True
        Me.stp_Status.Text = "StatusStrip"
        Me.stp_RS232.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.stp_RS232.Name = "stp_RS232"
        Me.stp_RS232.Size = New System.Drawing.Size(77, 1)
        Me.stp_RS232.Text = "RS232: None"
        Me.stp_BT.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.stp_BT.Name = "stp_BT"
        Me.stp_BT.Size = New System.Drawing.Size(58, 1)
        Me.stp_BT.Text = "BT: None"
        Me.stp_TCP.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.stp_TCP.Name = "stp_TCP"
        Me.stp_TCP.Size = New System.Drawing.Size(66, 1)
        Me.stp_TCP.Text = "TCP: None"
        Me.stp_Refresh.Name = "stp_Refresh"
        Me.stp_Refresh.Size = New System.Drawing.Size(76, 1)
        Me.stp_Refresh.Text = "Refresh: Stop"
        Me.spb_Refresh.Name = "spb_Refresh"
        Me.spb_Refresh.Size = New System.Drawing.Size(100, 1)
        Me.stp_Alive.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stp_Alive.Name = "stp_Alive"
        Me.stp_Alive.Size = New System.Drawing.Size(230, 1)
        Me.stp_Alive.Text = "Alive: Modultyp mbcxx Modulnummer: 0"
        Me.stp_Upgrade.Name = "stp_Upgrade"
        Me.stp_Upgrade.Size = New System.Drawing.Size(45, 1)
        Me.stp_Upgrade.Text = "0 von 0"
        Me.tm_Neu.Interval = 10000
        Me.tm_Alive.Interval = 1000
        Me.ofd_Oeffnen.DefaultExt = "hex"
        Me.ofd_Oeffnen.FileName = "*.hex"
        Me.tm_Update.Interval = 1000
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(938, 668)
        Me.Controls.Add(Me.stp_Status)
        Me.Controls.Add(Me.sc_Main)
        Me.Controls.Add(Me.ms_Menu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.ms_Menu
        Me.MaximumSize = New System.Drawing.Size(958, 718)
        Me.Name = "frmMain"
        Me.Padding = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FENVEZO - Parametriercenter für mbc-Module"
        Me.ms_Menu.ResumeLayout(False)
        Me.ms_Menu.PerformLayout()
        Me.sc_Main.Panel1.ResumeLayout(False)
        Me.sc_Main.Panel2.ResumeLayout(False)
        CType(Me.sc_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sc_Main.ResumeLayout(False)
        Me.tab_Control.ResumeLayout(False)
        Me.tab_Modul.ResumeLayout(False)
        Me.tab_Module.ResumeLayout(False)
        Me.tab_mbc80.ResumeLayout(False)
        Me.gb_mbc80_SW.ResumeLayout(False)
        Me.gb_mbc80_SW.PerformLayout()
        CType(Me.nud_mbc80_SW2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc80_SW1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_mbc80_AK.ResumeLayout(False)
        Me.gb_mbc80_AK.PerformLayout()
        Me.gb_mbc80_BT.ResumeLayout(False)
        Me.gb_mbc80_BT.PerformLayout()
        Me.tab_mbc81.ResumeLayout(False)
        Me.tab_mbc81.PerformLayout()
        CType(Me.nud_mbc81_LocID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_mbc82.ResumeLayout(False)
        Me.gb_mbc82_Latenz.ResumeLayout(False)
        Me.gb_mbc82_Latenz.PerformLayout()
        CType(Me.nud_mbc82_Latenz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_mbc82_GFP.ResumeLayout(False)
        Me.gb_mbc82_GFP.PerformLayout()
        CType(Me.nud_mbc82_GFPSW2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc82_GFPSW1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_mbc83.ResumeLayout(False)
        Me.tab_mbc83.PerformLayout()
        CType(Me.pic_mbc83_Startup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_mbc83_Wechsel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_mbc83_Impuls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc83_Rueck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc83_Aus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc83_Dimmer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_mbc83_CH4.ResumeLayout(False)
        Me.gb_mbc83_CH4.PerformLayout()
        CType(Me.gb_mbc83_CH4_nud_TIO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_mbc83_CH3.ResumeLayout(False)
        Me.gb_mbc83_CH3.PerformLayout()
        CType(Me.gb_mbc83_CH3_nud_TIO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_mbc83_CH2.ResumeLayout(False)
        Me.gb_mbc83_CH2.PerformLayout()
        CType(Me.gb_mbc83_CH2_nud_TIO, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

End Class
