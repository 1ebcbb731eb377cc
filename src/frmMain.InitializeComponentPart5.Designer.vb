Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'nud_mbc89_keyboard_nr
        '
        Me.nud_mbc89_keyboard_nr.Name = "nud_mbc89_keyboard_nr"
        Me.nud_mbc89_keyboard_nr.Size = New System.Drawing.Size(53, 26)
        Me.nud_mbc89_keyboard_nr.TabIndex = 20
        Me.nud_mbc89_keyboard_nr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc89_keyboard_nr.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'pb_mbc89_keyboard
        '
        Me.pb_mbc89_keyboard.ErrorImage = My.Resources.Resources.img_mbc_89_keyboard
        Me.pb_mbc89_keyboard.Image = My.Resources.Resources.img_mbc_89_keyboard
        Me.pb_mbc89_keyboard.InitialImage = My.Resources.Resources.img_mbc_89_keyboard
        Me.pb_mbc89_keyboard.Location = New System.Drawing.Point(12, 16)
        Me.pb_mbc89_keyboard.Name = "pb_mbc89_keyboard"
        Me.pb_mbc89_keyboard.Size = New System.Drawing.Size(396, 207)
        Me.pb_mbc89_keyboard.TabIndex = 19
        Me.pb_mbc89_keyboard.TabStop = False
        '
        'gb_mbc89_Version
        '
        Me.gb_mbc89_Version.Controls.Add(Me.nud_mbc89_SW_2)
        Me.gb_mbc89_Version.Controls.Add(Me.lbl_mbc89_Dot)
        Me.gb_mbc89_Version.Controls.Add(Me.nud_mbc89_SW_1)
        Me.gb_mbc89_Version.Controls.Add(Me.lbl_mbc89_Version)
        Me.gb_mbc89_Version.Location = New System.Drawing.Point(440, 155)
        Me.gb_mbc89_Version.Name = "gb_mbc89_Version"
        Me.gb_mbc89_Version.Size = New System.Drawing.Size(234, 46)
        Me.gb_mbc89_Version.TabIndex = 67
        Me.gb_mbc89_Version.TabStop = False
        Me.gb_mbc89_Version.Text = "Connect6021-Softwareversion"
        '
        'nud_mbc89_SW_2
        '
        Me.nud_mbc89_SW_2.Location = New System.Drawing.Point(125, 19)
        Me.nud_mbc89_SW_2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_mbc89_SW_2.Name = "nud_mbc89_SW_2"
        Me.nud_mbc89_SW_2.Size = New System.Drawing.Size(52, 20)
        Me.nud_mbc89_SW_2.TabIndex = 70
        Me.nud_mbc89_SW_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_mbc89_Dot
        '
        Me.lbl_mbc89_Dot.AutoSize = True
        Me.lbl_mbc89_Dot.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mbc89_Dot.Location = New System.Drawing.Point(114, 15)
        Me.lbl_mbc89_Dot.Name = "lbl_mbc89_Dot"
        Me.lbl_mbc89_Dot.Size = New System.Drawing.Size(15, 24)
        Me.lbl_mbc89_Dot.TabIndex = 71
        Me.lbl_mbc89_Dot.Text = "."
        '
        'nud_mbc89_SW_1
        '
        Me.nud_mbc89_SW_1.Location = New System.Drawing.Point(60, 19)
        Me.nud_mbc89_SW_1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_mbc89_SW_1.Name = "nud_mbc89_SW_1"
        Me.nud_mbc89_SW_1.Size = New System.Drawing.Size(52, 20)
        Me.nud_mbc89_SW_1.TabIndex = 69
        Me.nud_mbc89_SW_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_mbc89_Version
        '
        Me.lbl_mbc89_Version.AutoSize = True
        Me.lbl_mbc89_Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mbc89_Version.Location = New System.Drawing.Point(12, 21)
        Me.lbl_mbc89_Version.Name = "lbl_mbc89_Version"
        Me.lbl_mbc89_Version.Size = New System.Drawing.Size(42, 13)
        Me.lbl_mbc89_Version.TabIndex = 63
        Me.lbl_mbc89_Version.Text = "Version"
        '
        'txt_mbc89_alt
        '
        Me.txt_mbc89_alt.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc89_alt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_mbc89_alt.Location = New System.Drawing.Point(165, 107)
        Me.txt_mbc89_alt.Multiline = True
        Me.txt_mbc89_alt.Name = "txt_mbc89_alt"
        Me.txt_mbc89_alt.ReadOnly = True
        Me.txt_mbc89_alt.Size = New System.Drawing.Size(351, 35)
        Me.txt_mbc89_alt.TabIndex = 3
        Me.txt_mbc89_alt.Text = "Das Modul mbc-89 bietet derzeit keine Parametrierungsmöglichkeiten!"
        Me.txt_mbc89_alt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tab_mbc90
        '
        Me.tab_mbc90.BackColor = System.Drawing.Color.White
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_kontaktecs2bis)
        Me.tab_mbc90.Controls.Add(Me.txt_mbc90_kontakt2cs2)
        Me.tab_mbc90.Controls.Add(Me.txt_mbc90_kontakt1cs2)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_kontaktecs2)
        Me.tab_mbc90.Controls.Add(Me.txt_mbc90_busnr)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_busnr)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P16)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P16)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P16a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P12)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P12)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P12a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P08)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P08)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P08a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P04)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P04)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P04a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P15)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P15)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P15a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P11)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P11)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P11a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P07)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P07)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P07a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P03)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P03)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P03a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P14)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P14)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P14a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P10)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P10)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P10a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P06)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P06)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P06a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P02)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P02)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P02a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P13)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P13)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P13a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P09)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P09)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P09a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P05)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P05)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P05a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_T_P01)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P01)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_P01a)
        Me.tab_mbc90.Controls.Add(Me.nud_mbc90_S88ModNr)
        Me.tab_mbc90.Controls.Add(Me.lbl_mbc90_S88ModulNr)
        Me.tab_mbc90.Controls.Add(Me.gb_mbc90)
        Me.tab_mbc90.Location = New System.Drawing.Point(4, 22)
        Me.tab_mbc90.Name = "tab_mbc90"
        Me.tab_mbc90.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_mbc90.Size = New System.Drawing.Size(680, 248)
        Me.tab_mbc90.TabIndex = 10
        Me.tab_mbc90.Text = "mbc-90"
        '
        'lbl_mbc90_kontaktecs2bis
        '
        Me.lbl_mbc90_kontaktecs2bis.AutoSize = True
        Me.lbl_mbc90_kontaktecs2bis.Location = New System.Drawing.Point(404, 23)
        Me.lbl_mbc90_kontaktecs2bis.Name = "lbl_mbc90_kontaktecs2bis"
        Me.lbl_mbc90_kontaktecs2bis.Size = New System.Drawing.Size(10, 13)
        Me.lbl_mbc90_kontaktecs2bis.TabIndex = 121
        Me.lbl_mbc90_kontaktecs2bis.Text = "-"
        '
        'txt_mbc90_kontakt2cs2
        '
        Me.txt_mbc90_kontakt2cs2.Location = New System.Drawing.Point(418, 20)
        Me.txt_mbc90_kontakt2cs2.Name = "txt_mbc90_kontakt2cs2"
        Me.txt_mbc90_kontakt2cs2.ReadOnly = True
        Me.txt_mbc90_kontakt2cs2.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc90_kontakt2cs2.TabIndex = 120
        '
        'txt_mbc90_kontakt1cs2
        '
        Me.txt_mbc90_kontakt1cs2.Location = New System.Drawing.Point(349, 20)
        Me.txt_mbc90_kontakt1cs2.Name = "txt_mbc90_kontakt1cs2"
        Me.txt_mbc90_kontakt1cs2.ReadOnly = True
        Me.txt_mbc90_kontakt1cs2.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc90_kontakt1cs2.TabIndex = 119
        '
        'lbl_mbc90_kontaktecs2
        '
        Me.lbl_mbc90_kontaktecs2.AutoSize = True
        Me.lbl_mbc90_kontaktecs2.Location = New System.Drawing.Point(272, 23)
        Me.lbl_mbc90_kontaktecs2.Name = "lbl_mbc90_kontaktecs2"
        Me.lbl_mbc90_kontaktecs2.Size = New System.Drawing.Size(73, 13)
        Me.lbl_mbc90_kontaktecs2.TabIndex = 118
        Me.lbl_mbc90_kontaktecs2.Text = "Kontakte CS2"
        '
        'txt_mbc90_busnr
        '
        Me.txt_mbc90_busnr.Location = New System.Drawing.Point(197, 21)
        Me.txt_mbc90_busnr.Name = "txt_mbc90_busnr"
        Me.txt_mbc90_busnr.ReadOnly = True
        Me.txt_mbc90_busnr.Size = New System.Drawing.Size(40, 20)
        Me.txt_mbc90_busnr.TabIndex = 117
        '
        'lbl_mbc90_busnr
        '
        Me.lbl_mbc90_busnr.AutoSize = True
        Me.lbl_mbc90_busnr.Location = New System.Drawing.Point(158, 23)
        Me.lbl_mbc90_busnr.Name = "lbl_mbc90_busnr"
        Me.lbl_mbc90_busnr.Size = New System.Drawing.Size(36, 13)
        Me.lbl_mbc90_busnr.TabIndex = 116
        Me.lbl_mbc90_busnr.Text = "BusNr"
        '
        'nud_mbc90_T_P16
        '
        Me.nud_mbc90_T_P16.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P16.Location = New System.Drawing.Point(558, 202)
        Me.nud_mbc90_T_P16.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P16.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P16.Name = "nud_mbc90_T_P16"
        Me.nud_mbc90_T_P16.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P16.TabIndex = 111
        Me.nud_mbc90_T_P16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P16.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P16
        '
        Me.lbl_mbc90_P16.AutoSize = True
        Me.lbl_mbc90_P16.Location = New System.Drawing.Point(521, 204)
        Me.lbl_mbc90_P16.Name = "lbl_mbc90_P16"
        Me.lbl_mbc90_P16.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P16.TabIndex = 112
        Me.lbl_mbc90_P16.Text = "P16:"
        '
        'lbl_mbc90_P16a
        '
        Me.lbl_mbc90_P16a.AutoSize = True
        Me.lbl_mbc90_P16a.Location = New System.Drawing.Point(618, 204)
        Me.lbl_mbc90_P16a.Name = "lbl_mbc90_P16a"
        Me.lbl_mbc90_P16a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P16a.TabIndex = 113
        Me.lbl_mbc90_P16a.Text = "[ms]"
        '
        'nud_mbc90_T_P12
        '
        Me.nud_mbc90_T_P12.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P12.Location = New System.Drawing.Point(394, 202)
        Me.nud_mbc90_T_P12.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P12.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P12.Name = "nud_mbc90_T_P12"
        Me.nud_mbc90_T_P12.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P12.TabIndex = 108
        Me.nud_mbc90_T_P12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P12.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P12
        '
        Me.lbl_mbc90_P12.AutoSize = True
        Me.lbl_mbc90_P12.Location = New System.Drawing.Point(357, 204)
        Me.lbl_mbc90_P12.Name = "lbl_mbc90_P12"
        Me.lbl_mbc90_P12.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P12.TabIndex = 109
        Me.lbl_mbc90_P12.Text = "P12:"
        '
        'lbl_mbc90_P12a
        '
        Me.lbl_mbc90_P12a.AutoSize = True
        Me.lbl_mbc90_P12a.Location = New System.Drawing.Point(453, 204)
        Me.lbl_mbc90_P12a.Name = "lbl_mbc90_P12a"
        Me.lbl_mbc90_P12a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P12a.TabIndex = 110
        Me.lbl_mbc90_P12a.Text = "[ms]"
        '
        'nud_mbc90_T_P08
        '
        Me.nud_mbc90_T_P08.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P08.Location = New System.Drawing.Point(230, 202)
        Me.nud_mbc90_T_P08.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P08.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P08.Name = "nud_mbc90_T_P08"
        Me.nud_mbc90_T_P08.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P08.TabIndex = 104
        Me.nud_mbc90_T_P08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P08.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P08
        '
        Me.lbl_mbc90_P08.AutoSize = True
        Me.lbl_mbc90_P08.Location = New System.Drawing.Point(193, 204)
        Me.lbl_mbc90_P08.Name = "lbl_mbc90_P08"
        Me.lbl_mbc90_P08.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P08.TabIndex = 105
        Me.lbl_mbc90_P08.Text = "P08:"
        '
        'lbl_mbc90_P08a
        '
        Me.lbl_mbc90_P08a.AutoSize = True
        Me.lbl_mbc90_P08a.Location = New System.Drawing.Point(289, 204)
        Me.lbl_mbc90_P08a.Name = "lbl_mbc90_P08a"
        Me.lbl_mbc90_P08a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P08a.TabIndex = 107
        Me.lbl_mbc90_P08a.Text = "[ms]"
        '
        'nud_mbc90_T_P04
        '
        Me.nud_mbc90_T_P04.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P04.Location = New System.Drawing.Point(66, 202)
        Me.nud_mbc90_T_P04.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P04.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P04.Name = "nud_mbc90_T_P04"
        Me.nud_mbc90_T_P04.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P04.TabIndex = 101
        Me.nud_mbc90_T_P04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P04.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P04
        '
        Me.lbl_mbc90_P04.AutoSize = True
        Me.lbl_mbc90_P04.Location = New System.Drawing.Point(29, 204)
        Me.lbl_mbc90_P04.Name = "lbl_mbc90_P04"
        Me.lbl_mbc90_P04.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P04.TabIndex = 102
        Me.lbl_mbc90_P04.Text = "P04:"
        '
        'lbl_mbc90_P04a
        '
        Me.lbl_mbc90_P04a.AutoSize = True
        Me.lbl_mbc90_P04a.Location = New System.Drawing.Point(125, 204)
        Me.lbl_mbc90_P04a.Name = "lbl_mbc90_P04a"
        Me.lbl_mbc90_P04a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P04a.TabIndex = 103
        Me.lbl_mbc90_P04a.Text = "[ms]"
        '
        'nud_mbc90_T_P15
        '
        Me.nud_mbc90_T_P15.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P15.Location = New System.Drawing.Point(558, 158)
        Me.nud_mbc90_T_P15.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P15.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P15.Name = "nud_mbc90_T_P15"
        Me.nud_mbc90_T_P15.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P15.TabIndex = 98
        Me.nud_mbc90_T_P15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P15.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P15
        '
        Me.lbl_mbc90_P15.AutoSize = True
        Me.lbl_mbc90_P15.Location = New System.Drawing.Point(521, 160)
        Me.lbl_mbc90_P15.Name = "lbl_mbc90_P15"
        Me.lbl_mbc90_P15.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P15.TabIndex = 99
        Me.lbl_mbc90_P15.Text = "P15:"
        '
        'lbl_mbc90_P15a
        '
        Me.lbl_mbc90_P15a.AutoSize = True
        Me.lbl_mbc90_P15a.Location = New System.Drawing.Point(618, 160)
        Me.lbl_mbc90_P15a.Name = "lbl_mbc90_P15a"
        Me.lbl_mbc90_P15a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P15a.TabIndex = 100
        Me.lbl_mbc90_P15a.Text = "[ms]"
        '
        'nud_mbc90_T_P11
        '
        Me.nud_mbc90_T_P11.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P11.Location = New System.Drawing.Point(394, 158)
        Me.nud_mbc90_T_P11.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P11.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P11.Name = "nud_mbc90_T_P11"
        Me.nud_mbc90_T_P11.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P11.TabIndex = 95
        Me.nud_mbc90_T_P11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P11.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P11
        '
        Me.lbl_mbc90_P11.AutoSize = True
        Me.lbl_mbc90_P11.Location = New System.Drawing.Point(357, 160)
        Me.lbl_mbc90_P11.Name = "lbl_mbc90_P11"
        Me.lbl_mbc90_P11.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P11.TabIndex = 96
        Me.lbl_mbc90_P11.Text = "P11:"
        '
        'lbl_mbc90_P11a
        '
        Me.lbl_mbc90_P11a.AutoSize = True
        Me.lbl_mbc90_P11a.Location = New System.Drawing.Point(453, 160)
        Me.lbl_mbc90_P11a.Name = "lbl_mbc90_P11a"
        Me.lbl_mbc90_P11a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P11a.TabIndex = 97
        Me.lbl_mbc90_P11a.Text = "[ms]"
        '
        'nud_mbc90_T_P07
        '
        Me.nud_mbc90_T_P07.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P07.Location = New System.Drawing.Point(230, 158)
        Me.nud_mbc90_T_P07.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P07.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P07.Name = "nud_mbc90_T_P07"
        Me.nud_mbc90_T_P07.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P07.TabIndex = 92
        Me.nud_mbc90_T_P07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P07.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P07
        '
        Me.lbl_mbc90_P07.AutoSize = True
        Me.lbl_mbc90_P07.Location = New System.Drawing.Point(193, 160)
        Me.lbl_mbc90_P07.Name = "lbl_mbc90_P07"
        Me.lbl_mbc90_P07.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P07.TabIndex = 93
        Me.lbl_mbc90_P07.Text = "P07:"
        '
        'lbl_mbc90_P07a
        '
        Me.lbl_mbc90_P07a.AutoSize = True
        Me.lbl_mbc90_P07a.Location = New System.Drawing.Point(289, 160)
        Me.lbl_mbc90_P07a.Name = "lbl_mbc90_P07a"
        Me.lbl_mbc90_P07a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P07a.TabIndex = 94
        Me.lbl_mbc90_P07a.Text = "[ms]"
        '
        'nud_mbc90_T_P03
        '
        Me.nud_mbc90_T_P03.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P03.Location = New System.Drawing.Point(66, 158)
        Me.nud_mbc90_T_P03.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P03.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P03.Name = "nud_mbc90_T_P03"
        Me.nud_mbc90_T_P03.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P03.TabIndex = 89
        Me.nud_mbc90_T_P03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P03.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P03
        '
        Me.lbl_mbc90_P03.AutoSize = True
        Me.lbl_mbc90_P03.Location = New System.Drawing.Point(29, 160)
        Me.lbl_mbc90_P03.Name = "lbl_mbc90_P03"
        Me.lbl_mbc90_P03.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P03.TabIndex = 90
        Me.lbl_mbc90_P03.Text = "P03:"
        '
        'lbl_mbc90_P03a
        '
        Me.lbl_mbc90_P03a.AutoSize = True
        Me.lbl_mbc90_P03a.Location = New System.Drawing.Point(125, 160)
        Me.lbl_mbc90_P03a.Name = "lbl_mbc90_P03a"
        Me.lbl_mbc90_P03a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P03a.TabIndex = 91
        Me.lbl_mbc90_P03a.Text = "[ms]"
        '
        'nud_mbc90_T_P14
        '
        Me.nud_mbc90_T_P14.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P14.Location = New System.Drawing.Point(558, 114)
        Me.nud_mbc90_T_P14.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P14.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P14.Name = "nud_mbc90_T_P14"
        Me.nud_mbc90_T_P14.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P14.TabIndex = 86
        Me.nud_mbc90_T_P14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P14.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P14
        '
        Me.lbl_mbc90_P14.AutoSize = True
        Me.lbl_mbc90_P14.Location = New System.Drawing.Point(521, 116)
        Me.lbl_mbc90_P14.Name = "lbl_mbc90_P14"
        Me.lbl_mbc90_P14.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P14.TabIndex = 87
        Me.lbl_mbc90_P14.Text = "P14:"
        '
        'lbl_mbc90_P14a
        '
        Me.lbl_mbc90_P14a.AutoSize = True
        Me.lbl_mbc90_P14a.Location = New System.Drawing.Point(618, 116)
        Me.lbl_mbc90_P14a.Name = "lbl_mbc90_P14a"
        Me.lbl_mbc90_P14a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P14a.TabIndex = 88
        Me.lbl_mbc90_P14a.Text = "[ms]"
        '
        'nud_mbc90_T_P10
        '
        Me.nud_mbc90_T_P10.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P10.Location = New System.Drawing.Point(394, 114)
        Me.nud_mbc90_T_P10.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P10.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P10.Name = "nud_mbc90_T_P10"
        Me.nud_mbc90_T_P10.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P10.TabIndex = 83
        Me.nud_mbc90_T_P10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P10.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P10
        '
        Me.lbl_mbc90_P10.AutoSize = True
        Me.lbl_mbc90_P10.Location = New System.Drawing.Point(357, 116)
        Me.lbl_mbc90_P10.Name = "lbl_mbc90_P10"
        Me.lbl_mbc90_P10.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P10.TabIndex = 84
        Me.lbl_mbc90_P10.Text = "P10:"
        '
        'lbl_mbc90_P10a
        '
        Me.lbl_mbc90_P10a.AutoSize = True
        Me.lbl_mbc90_P10a.Location = New System.Drawing.Point(453, 116)
        Me.lbl_mbc90_P10a.Name = "lbl_mbc90_P10a"
        Me.lbl_mbc90_P10a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P10a.TabIndex = 85
        Me.lbl_mbc90_P10a.Text = "[ms]"
        '
        'nud_mbc90_T_P06
        '
        Me.nud_mbc90_T_P06.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P06.Location = New System.Drawing.Point(230, 114)
        Me.nud_mbc90_T_P06.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P06.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P06.Name = "nud_mbc90_T_P06"
        Me.nud_mbc90_T_P06.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P06.TabIndex = 80
        Me.nud_mbc90_T_P06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P06.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P06
        '
        Me.lbl_mbc90_P06.AutoSize = True
        Me.lbl_mbc90_P06.Location = New System.Drawing.Point(193, 116)
        Me.lbl_mbc90_P06.Name = "lbl_mbc90_P06"
        Me.lbl_mbc90_P06.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P06.TabIndex = 81
        Me.lbl_mbc90_P06.Text = "P06:"
        '
        'lbl_mbc90_P06a
        '
        Me.lbl_mbc90_P06a.AutoSize = True
        Me.lbl_mbc90_P06a.Location = New System.Drawing.Point(289, 116)
        Me.lbl_mbc90_P06a.Name = "lbl_mbc90_P06a"
        Me.lbl_mbc90_P06a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P06a.TabIndex = 82
        Me.lbl_mbc90_P06a.Text = "[ms]"
        '
        'nud_mbc90_T_P02
        '
        Me.nud_mbc90_T_P02.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P02.Location = New System.Drawing.Point(66, 114)
        Me.nud_mbc90_T_P02.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P02.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P02.Name = "nud_mbc90_T_P02"
        Me.nud_mbc90_T_P02.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P02.TabIndex = 77
        Me.nud_mbc90_T_P02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P02.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P02
        '
        Me.lbl_mbc90_P02.AutoSize = True
        Me.lbl_mbc90_P02.Location = New System.Drawing.Point(29, 116)
        Me.lbl_mbc90_P02.Name = "lbl_mbc90_P02"
        Me.lbl_mbc90_P02.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P02.TabIndex = 78
        Me.lbl_mbc90_P02.Text = "P02:"
        '
        'lbl_mbc90_P02a
        '
        Me.lbl_mbc90_P02a.AutoSize = True
        Me.lbl_mbc90_P02a.Location = New System.Drawing.Point(125, 116)
        Me.lbl_mbc90_P02a.Name = "lbl_mbc90_P02a"
        Me.lbl_mbc90_P02a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P02a.TabIndex = 79
        Me.lbl_mbc90_P02a.Text = "[ms]"
        '
        'nud_mbc90_T_P13
        '
        Me.nud_mbc90_T_P13.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P13.Location = New System.Drawing.Point(558, 70)
        Me.nud_mbc90_T_P13.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P13.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P13.Name = "nud_mbc90_T_P13"
        Me.nud_mbc90_T_P13.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P13.TabIndex = 74
        Me.nud_mbc90_T_P13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P13.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P13
        '
        Me.lbl_mbc90_P13.AutoSize = True
        Me.lbl_mbc90_P13.Location = New System.Drawing.Point(521, 72)
        Me.lbl_mbc90_P13.Name = "lbl_mbc90_P13"
        Me.lbl_mbc90_P13.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P13.TabIndex = 75
        Me.lbl_mbc90_P13.Text = "P13:"
        '
        'lbl_mbc90_P13a
        '
        Me.lbl_mbc90_P13a.AutoSize = True
        Me.lbl_mbc90_P13a.Location = New System.Drawing.Point(618, 72)
        Me.lbl_mbc90_P13a.Name = "lbl_mbc90_P13a"
        Me.lbl_mbc90_P13a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P13a.TabIndex = 76
        Me.lbl_mbc90_P13a.Text = "[ms]"
        '
        'nud_mbc90_T_P09
        '
        Me.nud_mbc90_T_P09.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P09.Location = New System.Drawing.Point(394, 70)
        Me.nud_mbc90_T_P09.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P09.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P09.Name = "nud_mbc90_T_P09"
        Me.nud_mbc90_T_P09.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P09.TabIndex = 71
        Me.nud_mbc90_T_P09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P09.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P09
        '
        Me.lbl_mbc90_P09.AutoSize = True
        Me.lbl_mbc90_P09.Location = New System.Drawing.Point(357, 72)
        Me.lbl_mbc90_P09.Name = "lbl_mbc90_P09"
        Me.lbl_mbc90_P09.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P09.TabIndex = 72
        Me.lbl_mbc90_P09.Text = "P09:"
        '
        'lbl_mbc90_P09a
        '
        Me.lbl_mbc90_P09a.AutoSize = True
        Me.lbl_mbc90_P09a.Location = New System.Drawing.Point(453, 72)
        Me.lbl_mbc90_P09a.Name = "lbl_mbc90_P09a"
        Me.lbl_mbc90_P09a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P09a.TabIndex = 73
        Me.lbl_mbc90_P09a.Text = "[ms]"
        '
        'nud_mbc90_T_P05
        '
        Me.nud_mbc90_T_P05.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P05.Location = New System.Drawing.Point(230, 70)
        Me.nud_mbc90_T_P05.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P05.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P05.Name = "nud_mbc90_T_P05"
        Me.nud_mbc90_T_P05.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P05.TabIndex = 68
        Me.nud_mbc90_T_P05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P05.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P05
        '
        Me.lbl_mbc90_P05.AutoSize = True
        Me.lbl_mbc90_P05.Location = New System.Drawing.Point(193, 72)
        Me.lbl_mbc90_P05.Name = "lbl_mbc90_P05"
        Me.lbl_mbc90_P05.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P05.TabIndex = 69
        Me.lbl_mbc90_P05.Text = "P05:"
        '
        'lbl_mbc90_P05a
        '
        Me.lbl_mbc90_P05a.AutoSize = True
        Me.lbl_mbc90_P05a.Location = New System.Drawing.Point(289, 72)
        Me.lbl_mbc90_P05a.Name = "lbl_mbc90_P05a"
        Me.lbl_mbc90_P05a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P05a.TabIndex = 70
        Me.lbl_mbc90_P05a.Text = "[ms]"
        '
        'nud_mbc90_T_P01
        '
        Me.nud_mbc90_T_P01.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P01.Location = New System.Drawing.Point(66, 70)
        Me.nud_mbc90_T_P01.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc90_T_P01.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc90_T_P01.Name = "nud_mbc90_T_P01"
        Me.nud_mbc90_T_P01.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_T_P01.TabIndex = 65
        Me.nud_mbc90_T_P01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_T_P01.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc90_P01
        '
        Me.lbl_mbc90_P01.AutoSize = True
        Me.lbl_mbc90_P01.Location = New System.Drawing.Point(29, 72)
        Me.lbl_mbc90_P01.Name = "lbl_mbc90_P01"
        Me.lbl_mbc90_P01.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc90_P01.TabIndex = 66
        Me.lbl_mbc90_P01.Text = "P01:"
        '
        'lbl_mbc90_P01a
        '
        Me.lbl_mbc90_P01a.AutoSize = True
        Me.lbl_mbc90_P01a.Location = New System.Drawing.Point(125, 72)
        Me.lbl_mbc90_P01a.Name = "lbl_mbc90_P01a"
        Me.lbl_mbc90_P01a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc90_P01a.TabIndex = 67
        Me.lbl_mbc90_P01a.Text = "[ms]"
        '
        'nud_mbc90_S88ModNr
        '
        Me.nud_mbc90_S88ModNr.Location = New System.Drawing.Point(66, 21)
        Me.nud_mbc90_S88ModNr.Maximum = New Decimal(New Integer() {93, 0, 0, 0})
        Me.nud_mbc90_S88ModNr.Name = "nud_mbc90_S88ModNr"
        Me.nud_mbc90_S88ModNr.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc90_S88ModNr.TabIndex = 64
        Me.nud_mbc90_S88ModNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc90_S88ModNr.Value = New Decimal(New Integer() {62, 0, 0, 0})
        '
        'lbl_mbc90_S88ModulNr
        '
        Me.lbl_mbc90_S88ModulNr.AutoSize = True
        Me.lbl_mbc90_S88ModulNr.Location = New System.Drawing.Point(14, 23)
        Me.lbl_mbc90_S88ModulNr.Name = "lbl_mbc90_S88ModulNr"
        Me.lbl_mbc90_S88ModulNr.Size = New System.Drawing.Size(47, 13)
        Me.lbl_mbc90_S88ModulNr.TabIndex = 62
        Me.lbl_mbc90_S88ModulNr.Text = "ModulNr"
        '
        'gb_mbc90
        '
        Me.gb_mbc90.Location = New System.Drawing.Point(17, 47)
        Me.gb_mbc90.Name = "gb_mbc90"
        Me.gb_mbc90.Size = New System.Drawing.Size(648, 186)
        Me.gb_mbc90.TabIndex = 115
        Me.gb_mbc90.TabStop = False
        Me.gb_mbc90.Text = "Integrator"
        '
        'tab_mbc91
        '
        Me.tab_mbc91.BackColor = System.Drawing.Color.White
        Me.tab_mbc91.Controls.Add(Me.lbl_mbc91_AusEinheit)
        Me.tab_mbc91.Controls.Add(Me.lbl_mbc91_Rueck)
        Me.tab_mbc91.Controls.Add(Me.lbl_mbc91_Aus)
        Me.tab_mbc91.Controls.Add(Me.nud_mbc91_Rueck)
        Me.tab_mbc91.Controls.Add(Me.nud_mbc91_Aus)
        Me.tab_mbc91.Controls.Add(Me.lbl_mbc91_Wechsel)
        Me.tab_mbc91.Controls.Add(Me.lbl_mbc91_Impuls)
        Me.tab_mbc91.Controls.Add(Me.gb_mbc91_CH4)
        Me.tab_mbc91.Controls.Add(Me.gb_mbc91_CH3)
        Me.tab_mbc91.Controls.Add(Me.gb_mbc91_CH2)
        Me.tab_mbc91.Controls.Add(Me.gb_mbc91_CH1)
        Me.tab_mbc91.Controls.Add(Me.nud_mbc91_MMAddr)
        Me.tab_mbc91.Controls.Add(Me.lbl_mbc91_MMAddr)
        Me.tab_mbc91.Controls.Add(Me.pic_mbc91_Wechsel)
        Me.tab_mbc91.Controls.Add(Me.pic_mbc91_Impuls)
        Me.tab_mbc91.Location = New System.Drawing.Point(4, 22)
        Me.tab_mbc91.Name = "tab_mbc91"
        Me.tab_mbc91.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_mbc91.Size = New System.Drawing.Size(680, 248)
        Me.tab_mbc91.TabIndex = 11
        Me.tab_mbc91.Text = "mbc-91"
        '
        'lbl_mbc91_AusEinheit
        '
        Me.lbl_mbc91_AusEinheit.AutoSize = True
        Me.lbl_mbc91_AusEinheit.Location = New System.Drawing.Point(470, 23)
        Me.lbl_mbc91_AusEinheit.Name = "lbl_mbc91_AusEinheit"
        Me.lbl_mbc91_AusEinheit.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc91_AusEinheit.TabIndex = 28
        Me.lbl_mbc91_AusEinheit.Text = "[ms]"
        '
        'lbl_mbc91_Rueck
        '
        Me.lbl_mbc91_Rueck.AutoSize = True
        Me.lbl_mbc91_Rueck.Location = New System.Drawing.Point(521, 23)
        Me.lbl_mbc91_Rueck.Name = "lbl_mbc91_Rueck"
        Me.lbl_mbc91_Rueck.Size = New System.Drawing.Size(65, 13)
        Me.lbl_mbc91_Rueck.TabIndex = 32
        Me.lbl_mbc91_Rueck.Text = "Meldezyklus"
        '
        'lbl_mbc91_Aus
        '
        Me.lbl_mbc91_Aus.AutoSize = True
        Me.lbl_mbc91_Aus.Location = New System.Drawing.Point(353, 23)
        Me.lbl_mbc91_Aus.Name = "lbl_mbc91_Aus"
        Me.lbl_mbc91_Aus.Size = New System.Drawing.Size(54, 13)
        Me.lbl_mbc91_Aus.TabIndex = 31
        Me.lbl_mbc91_Aus.Text = "Auto-AUS"
        '
        'nud_mbc91_Rueck
        '
        Me.nud_mbc91_Rueck.Location = New System.Drawing.Point(593, 21)
        Me.nud_mbc91_Rueck.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mbc91_Rueck.Name = "nud_mbc91_Rueck"
        Me.nud_mbc91_Rueck.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc91_Rueck.TabIndex = 30
        Me.nud_mbc91_Rueck.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nud_mbc91_Aus
        '
        Me.nud_mbc91_Aus.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc91_Aus.Location = New System.Drawing.Point(411, 21)
        Me.nud_mbc91_Aus.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.nud_mbc91_Aus.Name = "nud_mbc91_Aus"
        Me.nud_mbc91_Aus.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc91_Aus.TabIndex = 29
        Me.nud_mbc91_Aus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_mbc91_Wechsel
        '
        Me.lbl_mbc91_Wechsel.AutoSize = True
        Me.lbl_mbc91_Wechsel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mbc91_Wechsel.Location = New System.Drawing.Point(214, 218)
        Me.lbl_mbc91_Wechsel.Name = "lbl_mbc91_Wechsel"
        Me.lbl_mbc91_Wechsel.Size = New System.Drawing.Size(86, 13)
        Me.lbl_mbc91_Wechsel.TabIndex = 27
        Me.lbl_mbc91_Wechsel.Text = "Wechselschalter"
        '
        'lbl_mbc91_Impuls
        '
        Me.lbl_mbc91_Impuls.AutoSize = True
        Me.lbl_mbc91_Impuls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mbc91_Impuls.Location = New System.Drawing.Point(46, 218)
        Me.lbl_mbc91_Impuls.Name = "lbl_mbc91_Impuls"
        Me.lbl_mbc91_Impuls.Size = New System.Drawing.Size(78, 13)
        Me.lbl_mbc91_Impuls.TabIndex = 26
        Me.lbl_mbc91_Impuls.Text = "Impulsausgang"
        '
        'gb_mbc91_CH4
        '
        Me.gb_mbc91_CH4.Controls.Add(Me.txt_mbc91_CH4_Addr)
        Me.gb_mbc91_CH4.Controls.Add(Me.lbl_mbc91_CH4_Addr)
        Me.gb_mbc91_CH4.Controls.Add(Me.nud_mbc91_CH4_TIO)
        Me.gb_mbc91_CH4.Controls.Add(Me.lbl_mbc91_CH4_Typ)
        Me.gb_mbc91_CH4.Controls.Add(Me.lbl_mbc91_CH4_TIO)
        Me.gb_mbc91_CH4.Controls.Add(Me.clb_mbc91_CH4)
        Me.gb_mbc91_CH4.Controls.Add(Me.lbl_mbc91_CH4_TIOEinheit)
        Me.gb_mbc91_CH4.Location = New System.Drawing.Point(510, 62)
        Me.gb_mbc91_CH4.Name = "gb_mbc91_CH4"
        Me.gb_mbc91_CH4.Size = New System.Drawing.Size(155, 142)
        Me.gb_mbc91_CH4.TabIndex = 22
        Me.gb_mbc91_CH4.TabStop = False
        Me.gb_mbc91_CH4.Text = "Ausgang 4"
        '
        'txt_mbc91_CH4_Addr
        '
        Me.txt_mbc91_CH4_Addr.Location = New System.Drawing.Point(67, 23)
        Me.txt_mbc91_CH4_Addr.Name = "txt_mbc91_CH4_Addr"
        Me.txt_mbc91_CH4_Addr.ReadOnly = True
        Me.txt_mbc91_CH4_Addr.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc91_CH4_Addr.TabIndex = 16
        '
        'lbl_mbc91_CH4_Addr
        '
        Me.lbl_mbc91_CH4_Addr.AutoSize = True
        Me.lbl_mbc91_CH4_Addr.Location = New System.Drawing.Point(9, 26)
        Me.lbl_mbc91_CH4_Addr.Name = "lbl_mbc91_CH4_Addr"
        Me.lbl_mbc91_CH4_Addr.Size = New System.Drawing.Size(48, 13)
        Me.lbl_mbc91_CH4_Addr.TabIndex = 15
        Me.lbl_mbc91_CH4_Addr.Text = "Adresse:"
        '
        'nud_mbc91_CH4_TIO
        '
        Me.nud_mbc91_CH4_TIO.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc91_CH4_TIO.Location = New System.Drawing.Point(67, 108)
        Me.nud_mbc91_CH4_TIO.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc91_CH4_TIO.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc91_CH4_TIO.Name = "nud_mbc91_CH4_TIO"
        Me.nud_mbc91_CH4_TIO.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc91_CH4_TIO.TabIndex = 8
        Me.nud_mbc91_CH4_TIO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc91_CH4_TIO.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'lbl_mbc91_CH4_Typ
        '
        Me.lbl_mbc91_CH4_Typ.AutoSize = True
        Me.lbl_mbc91_CH4_Typ.Location = New System.Drawing.Point(9, 60)
        Me.lbl_mbc91_CH4_Typ.Name = "lbl_mbc91_CH4_Typ"
        Me.lbl_mbc91_CH4_Typ.Size = New System.Drawing.Size(28, 13)
        Me.lbl_mbc91_CH4_Typ.TabIndex = 11
        Me.lbl_mbc91_CH4_Typ.Text = "Typ:"
        '
        'lbl_mbc91_CH4_TIO
        '
        Me.lbl_mbc91_CH4_TIO.AutoSize = True
        Me.lbl_mbc91_CH4_TIO.Location = New System.Drawing.Point(9, 110)
        Me.lbl_mbc91_CH4_TIO.Name = "lbl_mbc91_CH4_TIO"
        Me.lbl_mbc91_CH4_TIO.Size = New System.Drawing.Size(52, 13)
        Me.lbl_mbc91_CH4_TIO.TabIndex = 9
        Me.lbl_mbc91_CH4_TIO.Text = "ON-Time:"
        '
        'clb_mbc91_CH4
        '
        Me.clb_mbc91_CH4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clb_mbc91_CH4.ColumnWidth = 60
        Me.clb_mbc91_CH4.Enabled = False
        Me.clb_mbc91_CH4.FormattingEnabled = True
        Me.clb_mbc91_CH4.Items.AddRange(New Object() {"Impuls", "Wechsel"})
        Me.clb_mbc91_CH4.Location = New System.Drawing.Point(67, 60)
        Me.clb_mbc91_CH4.Name = "clb_mbc91_CH4"
        Me.clb_mbc91_CH4.Size = New System.Drawing.Size(77, 30)
        Me.clb_mbc91_CH4.TabIndex = 7
        Me.clb_mbc91_CH4.TabStop = False
        '
        'lbl_mbc91_CH4_TIOEinheit
        '
        Me.lbl_mbc91_CH4_TIOEinheit.AutoSize = True
        Me.lbl_mbc91_CH4_TIOEinheit.Location = New System.Drawing.Point(126, 110)
        Me.lbl_mbc91_CH4_TIOEinheit.Name = "lbl_mbc91_CH4_TIOEinheit"
        Me.lbl_mbc91_CH4_TIOEinheit.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc91_CH4_TIOEinheit.TabIndex = 10
        Me.lbl_mbc91_CH4_TIOEinheit.Text = "[ms]"
        '
        'gb_mbc91_CH3
        '
        Me.gb_mbc91_CH3.Controls.Add(Me.txt_mbc91_CH3_Addr)
        Me.gb_mbc91_CH3.Controls.Add(Me.lbl_mbc91_CH3_Addr)
        Me.gb_mbc91_CH3.Controls.Add(Me.nud_mbc91_CH3_TIO)
        Me.gb_mbc91_CH3.Controls.Add(Me.lbl_mbc91_CH3_Typ)
        Me.gb_mbc91_CH3.Controls.Add(Me.lbl_mbc91_CH3_TIO)
        Me.gb_mbc91_CH3.Controls.Add(Me.clb_mbc91_CH3)
        Me.gb_mbc91_CH3.Controls.Add(Me.lbl_mbc91_CH3_TIOEinheit)
        Me.gb_mbc91_CH3.Location = New System.Drawing.Point(344, 62)
        Me.gb_mbc91_CH3.Name = "gb_mbc91_CH3"
        Me.gb_mbc91_CH3.Size = New System.Drawing.Size(155, 142)
        Me.gb_mbc91_CH3.TabIndex = 23
        Me.gb_mbc91_CH3.TabStop = False
        Me.gb_mbc91_CH3.Text = "Ausgang 3"
        '
        'txt_mbc91_CH3_Addr
        '
        Me.txt_mbc91_CH3_Addr.Location = New System.Drawing.Point(67, 23)
        Me.txt_mbc91_CH3_Addr.Name = "txt_mbc91_CH3_Addr"
        Me.txt_mbc91_CH3_Addr.ReadOnly = True
        Me.txt_mbc91_CH3_Addr.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc91_CH3_Addr.TabIndex = 15
        '
        'lbl_mbc91_CH3_Addr
        '
        Me.lbl_mbc91_CH3_Addr.AutoSize = True
        Me.lbl_mbc91_CH3_Addr.Location = New System.Drawing.Point(9, 26)
        Me.lbl_mbc91_CH3_Addr.Name = "lbl_mbc91_CH3_Addr"
        Me.lbl_mbc91_CH3_Addr.Size = New System.Drawing.Size(48, 13)
        Me.lbl_mbc91_CH3_Addr.TabIndex = 14
        Me.lbl_mbc91_CH3_Addr.Text = "Adresse:"
        '
        'nud_mbc91_CH3_TIO
        '
        Me.nud_mbc91_CH3_TIO.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc91_CH3_TIO.Location = New System.Drawing.Point(67, 108)
        Me.nud_mbc91_CH3_TIO.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc91_CH3_TIO.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc91_CH3_TIO.Name = "nud_mbc91_CH3_TIO"
        Me.nud_mbc91_CH3_TIO.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc91_CH3_TIO.TabIndex = 8
        Me.nud_mbc91_CH3_TIO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc91_CH3_TIO.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'lbl_mbc91_CH3_Typ
        '
        Me.lbl_mbc91_CH3_Typ.AutoSize = True
        Me.lbl_mbc91_CH3_Typ.Location = New System.Drawing.Point(9, 60)
        Me.lbl_mbc91_CH3_Typ.Name = "lbl_mbc91_CH3_Typ"
        Me.lbl_mbc91_CH3_Typ.Size = New System.Drawing.Size(28, 13)
        Me.lbl_mbc91_CH3_Typ.TabIndex = 11
        Me.lbl_mbc91_CH3_Typ.Text = "Typ:"
        '
        'lbl_mbc91_CH3_TIO
        '
        Me.lbl_mbc91_CH3_TIO.AutoSize = True
        Me.lbl_mbc91_CH3_TIO.Location = New System.Drawing.Point(9, 110)
        Me.lbl_mbc91_CH3_TIO.Name = "lbl_mbc91_CH3_TIO"
        Me.lbl_mbc91_CH3_TIO.Size = New System.Drawing.Size(52, 13)
        Me.lbl_mbc91_CH3_TIO.TabIndex = 9
        Me.lbl_mbc91_CH3_TIO.Text = "ON-Time:"
        '
        'clb_mbc91_CH3
        '
        Me.clb_mbc91_CH3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clb_mbc91_CH3.ColumnWidth = 60
        Me.clb_mbc91_CH3.Enabled = False
        Me.clb_mbc91_CH3.FormattingEnabled = True
        Me.clb_mbc91_CH3.Items.AddRange(New Object() {"Impuls", "Wechsel"})
        Me.clb_mbc91_CH3.Location = New System.Drawing.Point(67, 60)
        Me.clb_mbc91_CH3.Name = "clb_mbc91_CH3"
        Me.clb_mbc91_CH3.Size = New System.Drawing.Size(77, 30)
        Me.clb_mbc91_CH3.TabIndex = 7
        Me.clb_mbc91_CH3.TabStop = False
        '
        'lbl_mbc91_CH3_TIOEinheit
        '
        Me.lbl_mbc91_CH3_TIOEinheit.AutoSize = True
        Me.lbl_mbc91_CH3_TIOEinheit.Location = New System.Drawing.Point(126, 110)
        Me.lbl_mbc91_CH3_TIOEinheit.Name = "lbl_mbc91_CH3_TIOEinheit"
        Me.lbl_mbc91_CH3_TIOEinheit.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc91_CH3_TIOEinheit.TabIndex = 10
        Me.lbl_mbc91_CH3_TIOEinheit.Text = "[ms]"
        '
        'gb_mbc91_CH2
        '
        Me.gb_mbc91_CH2.Controls.Add(Me.txt_mbc91_CH2_Addr)
        Me.gb_mbc91_CH2.Controls.Add(Me.lbl_mbc91_CH2_Addr)
        Me.gb_mbc91_CH2.Controls.Add(Me.nud_mbc91_CH2_TIO)
        Me.gb_mbc91_CH2.Controls.Add(Me.lbl_mbc91_CH2_Typ)
        Me.gb_mbc91_CH2.Controls.Add(Me.lbl_mbc91_CH2_TIO)
        Me.gb_mbc91_CH2.Controls.Add(Me.clb_mbc91_CH2)
        Me.gb_mbc91_CH2.Controls.Add(Me.lbl_mbc91_CH2_TIOEinheit)
        Me.gb_mbc91_CH2.Location = New System.Drawing.Point(178, 62)
        Me.gb_mbc91_CH2.Name = "gb_mbc91_CH2"
        Me.gb_mbc91_CH2.Size = New System.Drawing.Size(155, 142)
        Me.gb_mbc91_CH2.TabIndex = 24
        Me.gb_mbc91_CH2.TabStop = False
        Me.gb_mbc91_CH2.Text = "Ausgang 2"
        '
        'txt_mbc91_CH2_Addr
        '
        Me.txt_mbc91_CH2_Addr.Location = New System.Drawing.Point(67, 23)
        Me.txt_mbc91_CH2_Addr.Name = "txt_mbc91_CH2_Addr"
        Me.txt_mbc91_CH2_Addr.ReadOnly = True
        Me.txt_mbc91_CH2_Addr.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc91_CH2_Addr.TabIndex = 14
        '
        'lbl_mbc91_CH2_Addr
        '
        Me.lbl_mbc91_CH2_Addr.AutoSize = True
        Me.lbl_mbc91_CH2_Addr.Location = New System.Drawing.Point(9, 26)
        Me.lbl_mbc91_CH2_Addr.Name = "lbl_mbc91_CH2_Addr"
        Me.lbl_mbc91_CH2_Addr.Size = New System.Drawing.Size(48, 13)
        Me.lbl_mbc91_CH2_Addr.TabIndex = 13
        Me.lbl_mbc91_CH2_Addr.Text = "Adresse:"
        '
        'nud_mbc91_CH2_TIO
        '
        Me.nud_mbc91_CH2_TIO.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc91_CH2_TIO.Location = New System.Drawing.Point(67, 108)
        Me.nud_mbc91_CH2_TIO.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc91_CH2_TIO.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc91_CH2_TIO.Name = "nud_mbc91_CH2_TIO"
        Me.nud_mbc91_CH2_TIO.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc91_CH2_TIO.TabIndex = 8
        Me.nud_mbc91_CH2_TIO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc91_CH2_TIO.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'lbl_mbc91_CH2_Typ
        '
        Me.lbl_mbc91_CH2_Typ.AutoSize = True
        Me.lbl_mbc91_CH2_Typ.Location = New System.Drawing.Point(9, 60)
        Me.lbl_mbc91_CH2_Typ.Name = "lbl_mbc91_CH2_Typ"
        Me.lbl_mbc91_CH2_Typ.Size = New System.Drawing.Size(28, 13)
        Me.lbl_mbc91_CH2_Typ.TabIndex = 11
        Me.lbl_mbc91_CH2_Typ.Text = "Typ:"
        '
        'lbl_mbc91_CH2_TIO
        '
        Me.lbl_mbc91_CH2_TIO.AutoSize = True
        Me.lbl_mbc91_CH2_TIO.Location = New System.Drawing.Point(9, 110)
        Me.lbl_mbc91_CH2_TIO.Name = "lbl_mbc91_CH2_TIO"
        Me.lbl_mbc91_CH2_TIO.Size = New System.Drawing.Size(52, 13)
        Me.lbl_mbc91_CH2_TIO.TabIndex = 9
        Me.lbl_mbc91_CH2_TIO.Text = "ON-Time:"
        '
        'clb_mbc91_CH2
        '
        Me.clb_mbc91_CH2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clb_mbc91_CH2.ColumnWidth = 60
        Me.clb_mbc91_CH2.Enabled = False
        Me.clb_mbc91_CH2.FormattingEnabled = True
        Me.clb_mbc91_CH2.Items.AddRange(New Object() {"Impuls", "Wechsel"})
        Me.clb_mbc91_CH2.Location = New System.Drawing.Point(67, 60)
        Me.clb_mbc91_CH2.Name = "clb_mbc91_CH2"
        Me.clb_mbc91_CH2.Size = New System.Drawing.Size(77, 30)
        Me.clb_mbc91_CH2.TabIndex = 7
        Me.clb_mbc91_CH2.TabStop = False
        '
        'lbl_mbc91_CH2_TIOEinheit
        '
        Me.lbl_mbc91_CH2_TIOEinheit.AutoSize = True
        Me.lbl_mbc91_CH2_TIOEinheit.Location = New System.Drawing.Point(126, 110)
        Me.lbl_mbc91_CH2_TIOEinheit.Name = "lbl_mbc91_CH2_TIOEinheit"
        Me.lbl_mbc91_CH2_TIOEinheit.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc91_CH2_TIOEinheit.TabIndex = 10
        Me.lbl_mbc91_CH2_TIOEinheit.Text = "[ms]"
        '
        'gb_mbc91_CH1
        '
        Me.gb_mbc91_CH1.Controls.Add(Me.txt_mbc91_CH1_Addr)
        Me.gb_mbc91_CH1.Controls.Add(Me.lbl_mbc91_CH1_Addr)
        Me.gb_mbc91_CH1.Controls.Add(Me.nud_mbc91_CH1_TIO)
        Me.gb_mbc91_CH1.Controls.Add(Me.lbl_mbc91_CH1_Typ)
        Me.gb_mbc91_CH1.Controls.Add(Me.lbl_mbc91_CH1_TIO)
        Me.gb_mbc91_CH1.Controls.Add(Me.clb_mbc91_CH1)
        Me.gb_mbc91_CH1.Controls.Add(Me.lbl_mbc91_CH1_TIOEinheit)
        Me.gb_mbc91_CH1.Location = New System.Drawing.Point(12, 62)
        Me.gb_mbc91_CH1.Name = "gb_mbc91_CH1"
        Me.gb_mbc91_CH1.Size = New System.Drawing.Size(155, 142)
        Me.gb_mbc91_CH1.TabIndex = 21
        Me.gb_mbc91_CH1.TabStop = False
        Me.gb_mbc91_CH1.Text = "Ausgang 1"
        '
        'txt_mbc91_CH1_Addr
        '
        Me.txt_mbc91_CH1_Addr.Location = New System.Drawing.Point(67, 23)
        Me.txt_mbc91_CH1_Addr.Name = "txt_mbc91_CH1_Addr"
        Me.txt_mbc91_CH1_Addr.ReadOnly = True
        Me.txt_mbc91_CH1_Addr.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc91_CH1_Addr.TabIndex = 13
        '
        'lbl_mbc91_CH1_Addr
        '
        Me.lbl_mbc91_CH1_Addr.AutoSize = True
        Me.lbl_mbc91_CH1_Addr.Location = New System.Drawing.Point(9, 26)
        Me.lbl_mbc91_CH1_Addr.Name = "lbl_mbc91_CH1_Addr"
        Me.lbl_mbc91_CH1_Addr.Size = New System.Drawing.Size(48, 13)
        Me.lbl_mbc91_CH1_Addr.TabIndex = 12
        Me.lbl_mbc91_CH1_Addr.Text = "Adresse:"
        '
        'nud_mbc91_CH1_TIO
        '
        Me.nud_mbc91_CH1_TIO.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc91_CH1_TIO.Location = New System.Drawing.Point(67, 108)
        Me.nud_mbc91_CH1_TIO.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc91_CH1_TIO.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc91_CH1_TIO.Name = "nud_mbc91_CH1_TIO"
        Me.nud_mbc91_CH1_TIO.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc91_CH1_TIO.TabIndex = 8
        Me.nud_mbc91_CH1_TIO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc91_CH1_TIO.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'lbl_mbc91_CH1_Typ
        '
        Me.lbl_mbc91_CH1_Typ.AutoSize = True
        Me.lbl_mbc91_CH1_Typ.Location = New System.Drawing.Point(9, 60)
        Me.lbl_mbc91_CH1_Typ.Name = "lbl_mbc91_CH1_Typ"
        Me.lbl_mbc91_CH1_Typ.Size = New System.Drawing.Size(28, 13)
        Me.lbl_mbc91_CH1_Typ.TabIndex = 11
        Me.lbl_mbc91_CH1_Typ.Text = "Typ:"
        '
        'lbl_mbc91_CH1_TIO
        '
        Me.lbl_mbc91_CH1_TIO.AutoSize = True
        Me.lbl_mbc91_CH1_TIO.Location = New System.Drawing.Point(9, 110)
        Me.lbl_mbc91_CH1_TIO.Name = "lbl_mbc91_CH1_TIO"
        Me.lbl_mbc91_CH1_TIO.Size = New System.Drawing.Size(52, 13)
        Me.lbl_mbc91_CH1_TIO.TabIndex = 9
        Me.lbl_mbc91_CH1_TIO.Text = "ON-Time:"
        '
        'clb_mbc91_CH1
        '
        Me.clb_mbc91_CH1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clb_mbc91_CH1.ColumnWidth = 60
        Me.clb_mbc91_CH1.Enabled = False
        Me.clb_mbc91_CH1.FormattingEnabled = True
        Me.clb_mbc91_CH1.Items.AddRange(New Object() {"Impuls", "Wechsel"})
        Me.clb_mbc91_CH1.Location = New System.Drawing.Point(67, 60)
        Me.clb_mbc91_CH1.Name = "clb_mbc91_CH1"
        Me.clb_mbc91_CH1.Size = New System.Drawing.Size(77, 45)
        Me.clb_mbc91_CH1.TabIndex = 7
        Me.clb_mbc91_CH1.TabStop = False
        '
        'lbl_mbc91_CH1_TIOEinheit
        '
        Me.lbl_mbc91_CH1_TIOEinheit.AutoSize = True
        Me.lbl_mbc91_CH1_TIOEinheit.Location = New System.Drawing.Point(126, 110)
        Me.lbl_mbc91_CH1_TIOEinheit.Name = "lbl_mbc91_CH1_TIOEinheit"
        Me.lbl_mbc91_CH1_TIOEinheit.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc91_CH1_TIOEinheit.TabIndex = 10
        Me.lbl_mbc91_CH1_TIOEinheit.Text = "[ms]"
        '
        'nud_mbc91_MMAddr
        '
        Me.nud_mbc91_MMAddr.Hexadecimal = True
        Me.nud_mbc91_MMAddr.Increment = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nud_mbc91_MMAddr.Location = New System.Drawing.Point(108, 21)
        Me.nud_mbc91_MMAddr.Maximum = New Decimal(New Integer() {13308, 0, 0, 0})
        Me.nud_mbc91_MMAddr.Minimum = New Decimal(New Integer() {12288, 0, 0, 0})
        Me.nud_mbc91_MMAddr.Name = "nud_mbc91_MMAddr"
        Me.nud_mbc91_MMAddr.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc91_MMAddr.TabIndex = 19
        Me.nud_mbc91_MMAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc91_MMAddr.Value = New Decimal(New Integer() {12288, 0, 0, 0})
        '
        'lbl_mbc91_MMAddr
        '
        Me.lbl_mbc91_MMAddr.AutoSize = True
        Me.lbl_mbc91_MMAddr.Location = New System.Drawing.Point(14, 23)
        Me.lbl_mbc91_MMAddr.Name = "lbl_mbc91_MMAddr"
        Me.lbl_mbc91_MMAddr.Size = New System.Drawing.Size(75, 13)
        Me.lbl_mbc91_MMAddr.TabIndex = 17
        Me.lbl_mbc91_MMAddr.Text = "Loc-ID in HEX"
        '
        'pic_mbc91_Wechsel
        '
        Me.pic_mbc91_Wechsel.InitialImage = My.Resources.Resources.img_wechsel
        Me.pic_mbc91_Wechsel.Location = New System.Drawing.Point(179, 210)
        Me.pic_mbc91_Wechsel.Name = "pic_mbc91_Wechsel"
        Me.pic_mbc91_Wechsel.Size = New System.Drawing.Size(26, 26)
        Me.pic_mbc91_Wechsel.TabIndex = 25
        Me.pic_mbc91_Wechsel.TabStop = False
        '
        'pic_mbc91_Impuls
        '
        Me.pic_mbc91_Impuls.InitialImage = My.Resources.Resources.img_impuls
        Me.pic_mbc91_Impuls.Location = New System.Drawing.Point(12, 210)
        Me.pic_mbc91_Impuls.Name = "pic_mbc91_Impuls"
        Me.pic_mbc91_Impuls.Size = New System.Drawing.Size(26, 26)
        Me.pic_mbc91_Impuls.TabIndex = 20
        Me.pic_mbc91_Impuls.TabStop = False
        '
        'tab_mbc92
        '
        Me.tab_mbc92.BackColor = System.Drawing.Color.White
        Me.tab_mbc92.Controls.Add(Me.nud_mbc92_T_P06)
        Me.tab_mbc92.Controls.Add(Me.Label10)
        Me.tab_mbc92.Controls.Add(Me.Label11)
        Me.tab_mbc92.Controls.Add(Me.nud_mbc92_T_P05)
        Me.tab_mbc92.Controls.Add(Me.Label8)
        Me.tab_mbc92.Controls.Add(Me.Label9)
        Me.tab_mbc92.Controls.Add(Me.nud_mbc92_T_P04)
        Me.tab_mbc92.Controls.Add(Me.Label6)
        Me.tab_mbc92.Controls.Add(Me.Label7)
        Me.tab_mbc92.Controls.Add(Me.GroupBox1)
    End Sub

End Class
