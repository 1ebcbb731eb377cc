Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.txt_mbc86_kontakt2cs2.ReadOnly = True
        Me.txt_mbc86_kontakt2cs2.Size = New System.Drawing.Size(41, 20)
        Me.txt_mbc86_kontakt2cs2.TabIndex = 185
        '
        'txt_mbc86_kontakt1cs2
        '
        Me.txt_mbc86_kontakt1cs2.Location = New System.Drawing.Point(327, 23)
        Me.txt_mbc86_kontakt1cs2.Name = "txt_mbc86_kontakt1cs2"
        Me.txt_mbc86_kontakt1cs2.ReadOnly = True
        Me.txt_mbc86_kontakt1cs2.Size = New System.Drawing.Size(40, 20)
        Me.txt_mbc86_kontakt1cs2.TabIndex = 184
        '
        'lbl_mbc86_Kontakte
        '
        Me.lbl_mbc86_Kontakte.AutoSize = True
        Me.lbl_mbc86_Kontakte.Location = New System.Drawing.Point(249, 26)
        Me.lbl_mbc86_Kontakte.Name = "lbl_mbc86_Kontakte"
        Me.lbl_mbc86_Kontakte.Size = New System.Drawing.Size(73, 13)
        Me.lbl_mbc86_Kontakte.TabIndex = 183
        Me.lbl_mbc86_Kontakte.Text = "Kontakte CS2"
        '
        'txt_mbc86_BusNr
        '
        Me.txt_mbc86_BusNr.Location = New System.Drawing.Point(200, 23)
        Me.txt_mbc86_BusNr.Name = "txt_mbc86_BusNr"
        Me.txt_mbc86_BusNr.ReadOnly = True
        Me.txt_mbc86_BusNr.Size = New System.Drawing.Size(25, 20)
        Me.txt_mbc86_BusNr.TabIndex = 182
        '
        'lbl_mbc86_BusNr
        '
        Me.lbl_mbc86_BusNr.AutoSize = True
        Me.lbl_mbc86_BusNr.Location = New System.Drawing.Point(161, 25)
        Me.lbl_mbc86_BusNr.Name = "lbl_mbc86_BusNr"
        Me.lbl_mbc86_BusNr.Size = New System.Drawing.Size(36, 13)
        Me.lbl_mbc86_BusNr.TabIndex = 181
        Me.lbl_mbc86_BusNr.Text = "BusNr"
        '
        'nud_mbc86_S88ModNr
        '
        Me.nud_mbc86_S88ModNr.Location = New System.Drawing.Point(67, 23)
        Me.nud_mbc86_S88ModNr.Maximum = New Decimal(New Integer() {93, 0, 0, 0})
        Me.nud_mbc86_S88ModNr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mbc86_S88ModNr.Name = "nud_mbc86_S88ModNr"
        Me.nud_mbc86_S88ModNr.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc86_S88ModNr.TabIndex = 180
        Me.nud_mbc86_S88ModNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc86_S88ModNr.Value = New Decimal(New Integer() {62, 0, 0, 0})
        '
        'lbl_mbc86_ModulNr
        '
        Me.lbl_mbc86_ModulNr.AutoSize = True
        Me.lbl_mbc86_ModulNr.Location = New System.Drawing.Point(15, 25)
        Me.lbl_mbc86_ModulNr.Name = "lbl_mbc86_ModulNr"
        Me.lbl_mbc86_ModulNr.Size = New System.Drawing.Size(47, 13)
        Me.lbl_mbc86_ModulNr.TabIndex = 179
        Me.lbl_mbc86_ModulNr.Text = "ModulNr"
        '
        'gb_mbc86_Integrator
        '
        Me.gb_mbc86_Integrator.Controls.Add(Me.nud_mbc86_T_P05)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label12)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label13)
        Me.gb_mbc86_Integrator.Controls.Add(Me.nud_mbc86_T_P06)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label14)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label15)
        Me.gb_mbc86_Integrator.Controls.Add(Me.nud_mbc86_T_P04)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label16)
        Me.gb_mbc86_Integrator.Controls.Add(Me.nud_mbc86_T_P08)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label17)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label20)
        Me.gb_mbc86_Integrator.Controls.Add(Me.nud_mbc86_T_P03)
        Me.gb_mbc86_Integrator.Controls.Add(Me.nud_mbc86_T_P07)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label21)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label22)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label23)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label24)
        Me.gb_mbc86_Integrator.Controls.Add(Me.nud_mbc86_T_P02)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label25)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label28)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label29)
        Me.gb_mbc86_Integrator.Controls.Add(Me.nud_mbc86_T_P01)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label31)
        Me.gb_mbc86_Integrator.Controls.Add(Me.Label33)
        Me.gb_mbc86_Integrator.Location = New System.Drawing.Point(18, 62)
        Me.gb_mbc86_Integrator.Name = "gb_mbc86_Integrator"
        Me.gb_mbc86_Integrator.Size = New System.Drawing.Size(284, 167)
        Me.gb_mbc86_Integrator.TabIndex = 173
        Me.gb_mbc86_Integrator.TabStop = False
        Me.gb_mbc86_Integrator.Text = "Integrator"
        '
        'nud_mbc86_T_P05
        '
        Me.nud_mbc86_T_P05.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P05.Location = New System.Drawing.Point(49, 132)
        Me.nud_mbc86_T_P05.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc86_T_P05.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P05.Name = "nud_mbc86_T_P05"
        Me.nud_mbc86_T_P05.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc86_T_P05.TabIndex = 127
        Me.nud_mbc86_T_P05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc86_T_P05.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(108, 134)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 13)
        Me.Label12.TabIndex = 129
        Me.Label12.Text = "[ms]"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 134)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 13)
        Me.Label13.TabIndex = 128
        Me.Label13.Text = "P05:"
        '
        'nud_mbc86_T_P06
        '
        Me.nud_mbc86_T_P06.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P06.Location = New System.Drawing.Point(180, 23)
        Me.nud_mbc86_T_P06.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc86_T_P06.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P06.Name = "nud_mbc86_T_P06"
        Me.nud_mbc86_T_P06.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc86_T_P06.TabIndex = 139
        Me.nud_mbc86_T_P06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc86_T_P06.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(239, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(26, 13)
        Me.Label14.TabIndex = 141
        Me.Label14.Text = "[ms]"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(143, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 13)
        Me.Label15.TabIndex = 140
        Me.Label15.Text = "P06:"
        '
        'nud_mbc86_T_P04
        '
        Me.nud_mbc86_T_P04.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P04.Location = New System.Drawing.Point(49, 106)
        Me.nud_mbc86_T_P04.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc86_T_P04.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P04.Name = "nud_mbc86_T_P04"
        Me.nud_mbc86_T_P04.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc86_T_P04.TabIndex = 160
        Me.nud_mbc86_T_P04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc86_T_P04.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 108)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 13)
        Me.Label16.TabIndex = 161
        Me.Label16.Text = "P04:"
        '
        'nud_mbc86_T_P08
        '
        Me.nud_mbc86_T_P08.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P08.Location = New System.Drawing.Point(180, 79)
        Me.nud_mbc86_T_P08.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc86_T_P08.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P08.Name = "nud_mbc86_T_P08"
        Me.nud_mbc86_T_P08.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc86_T_P08.TabIndex = 163
        Me.nud_mbc86_T_P08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc86_T_P08.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(108, 108)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(26, 13)
        Me.Label17.TabIndex = 162
        Me.Label17.Text = "[ms]"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(143, 81)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(29, 13)
        Me.Label20.TabIndex = 164
        Me.Label20.Text = "P08:"
        '
        'nud_mbc86_T_P03
        '
        Me.nud_mbc86_T_P03.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P03.Location = New System.Drawing.Point(49, 79)
        Me.nud_mbc86_T_P03.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc86_T_P03.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P03.Name = "nud_mbc86_T_P03"
        Me.nud_mbc86_T_P03.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc86_T_P03.TabIndex = 148
        Me.nud_mbc86_T_P03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc86_T_P03.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nud_mbc86_T_P07
        '
        Me.nud_mbc86_T_P07.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P07.Location = New System.Drawing.Point(180, 51)
        Me.nud_mbc86_T_P07.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc86_T_P07.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P07.Name = "nud_mbc86_T_P07"
        Me.nud_mbc86_T_P07.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc86_T_P07.TabIndex = 151
        Me.nud_mbc86_T_P07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc86_T_P07.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(12, 81)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 13)
        Me.Label21.TabIndex = 149
        Me.Label21.Text = "P03:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(239, 81)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(26, 13)
        Me.Label22.TabIndex = 165
        Me.Label22.Text = "[ms]"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(108, 81)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(26, 13)
        Me.Label23.TabIndex = 150
        Me.Label23.Text = "[ms]"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(239, 53)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(26, 13)
        Me.Label24.TabIndex = 153
        Me.Label24.Text = "[ms]"
        '
        'nud_mbc86_T_P02
        '
        Me.nud_mbc86_T_P02.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P02.Location = New System.Drawing.Point(49, 51)
        Me.nud_mbc86_T_P02.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc86_T_P02.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P02.Name = "nud_mbc86_T_P02"
        Me.nud_mbc86_T_P02.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc86_T_P02.TabIndex = 136
        Me.nud_mbc86_T_P02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc86_T_P02.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(143, 53)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(29, 13)
        Me.Label25.TabIndex = 152
        Me.Label25.Text = "P07:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(12, 53)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 13)
        Me.Label28.TabIndex = 137
        Me.Label28.Text = "P02:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(108, 53)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(26, 13)
        Me.Label29.TabIndex = 138
        Me.Label29.Text = "[ms]"
        '
        'nud_mbc86_T_P01
        '
        Me.nud_mbc86_T_P01.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P01.Location = New System.Drawing.Point(49, 23)
        Me.nud_mbc86_T_P01.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc86_T_P01.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc86_T_P01.Name = "nud_mbc86_T_P01"
        Me.nud_mbc86_T_P01.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc86_T_P01.TabIndex = 124
        Me.nud_mbc86_T_P01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc86_T_P01.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(12, 25)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 13)
        Me.Label31.TabIndex = 125
        Me.Label31.Text = "P01:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(108, 25)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(26, 13)
        Me.Label33.TabIndex = 126
        Me.Label33.Text = "[ms]"
        '
        'tab_mbc87
        '
        Me.tab_mbc87.BackColor = System.Drawing.Color.White
        Me.tab_mbc87.Controls.Add(Me.nud_mbc87_MMAddr)
        Me.tab_mbc87.Controls.Add(Me.lbl_mbc87_1)
        Me.tab_mbc87.Location = New System.Drawing.Point(4, 22)
        Me.tab_mbc87.Name = "tab_mbc87"
        Me.tab_mbc87.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_mbc87.Size = New System.Drawing.Size(680, 248)
        Me.tab_mbc87.TabIndex = 7
        Me.tab_mbc87.Text = "mbc-87"
        '
        'nud_mbc87_MMAddr
        '
        Me.nud_mbc87_MMAddr.Location = New System.Drawing.Point(108, 21)
        Me.nud_mbc87_MMAddr.Maximum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.nud_mbc87_MMAddr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mbc87_MMAddr.Name = "nud_mbc87_MMAddr"
        Me.nud_mbc87_MMAddr.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc87_MMAddr.TabIndex = 12
        Me.nud_mbc87_MMAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc87_MMAddr.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'lbl_mbc87_1
        '
        Me.lbl_mbc87_1.AutoSize = True
        Me.lbl_mbc87_1.Location = New System.Drawing.Point(14, 23)
        Me.lbl_mbc87_1.Name = "lbl_mbc87_1"
        Me.lbl_mbc87_1.Size = New System.Drawing.Size(93, 13)
        Me.lbl_mbc87_1.TabIndex = 10
        Me.lbl_mbc87_1.Text = "MM2-Lok-Adresse"
        '
        'tab_mbc88
        '
        Me.tab_mbc88.BackColor = System.Drawing.Color.White
        Me.tab_mbc88.Controls.Add(Me.cmb_mbc88_Halbmodul)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_bis)
        Me.tab_mbc88.Controls.Add(Me.txt_mbc88_kontakt2cs2)
        Me.tab_mbc88.Controls.Add(Me.txt_mbc88_kontakt1cs2)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_kontaktecs2)
        Me.tab_mbc88.Controls.Add(Me.txt_mbc88_busnr)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_busnr)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_halbmodul)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P16)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P16)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P16a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P12)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P12)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P12a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P08)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P08)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P08a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P04)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P04)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P04a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P15)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P15)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P15a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P11)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P11)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P11a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P07)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P07)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P07a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P03)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P03)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P03a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P14)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P14)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P14a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P10)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P10)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P10a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P06)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P06)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P06a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P02)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P02)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P02a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P13)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P13)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P13a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P09)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P09)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P09a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P05)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P05)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P05a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_T_P01)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P01)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_P01a)
        Me.tab_mbc88.Controls.Add(Me.nud_mbc88_S88ModNr)
        Me.tab_mbc88.Controls.Add(Me.lbl_mbc88_modulnr)
        Me.tab_mbc88.Controls.Add(Me.gb_mbc88)
        Me.tab_mbc88.Location = New System.Drawing.Point(4, 22)
        Me.tab_mbc88.Name = "tab_mbc88"
        Me.tab_mbc88.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_mbc88.Size = New System.Drawing.Size(680, 248)
        Me.tab_mbc88.TabIndex = 8
        Me.tab_mbc88.Text = "mbc-88"
        '
        'cmb_mbc88_Halbmodul
        '
        Me.cmb_mbc88_Halbmodul.FormattingEnabled = True
        Me.cmb_mbc88_Halbmodul.Items.AddRange(New Object() {"Eingänge 1 - 8", "Eingänge 9 - 16"})
        Me.cmb_mbc88_Halbmodul.Location = New System.Drawing.Point(218, 21)
        Me.cmb_mbc88_Halbmodul.Name = "cmb_mbc88_Halbmodul"
        Me.cmb_mbc88_Halbmodul.Size = New System.Drawing.Size(112, 21)
        Me.cmb_mbc88_Halbmodul.TabIndex = 69
        '
        'lbl_mbc88_bis
        '
        Me.lbl_mbc88_bis.AutoSize = True
        Me.lbl_mbc88_bis.Location = New System.Drawing.Point(598, 23)
        Me.lbl_mbc88_bis.Name = "lbl_mbc88_bis"
        Me.lbl_mbc88_bis.Size = New System.Drawing.Size(10, 13)
        Me.lbl_mbc88_bis.TabIndex = 68
        Me.lbl_mbc88_bis.Text = "-"
        '
        'txt_mbc88_kontakt2cs2
        '
        Me.txt_mbc88_kontakt2cs2.Location = New System.Drawing.Point(612, 21)
        Me.txt_mbc88_kontakt2cs2.Name = "txt_mbc88_kontakt2cs2"
        Me.txt_mbc88_kontakt2cs2.ReadOnly = True
        Me.txt_mbc88_kontakt2cs2.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc88_kontakt2cs2.TabIndex = 67
        '
        'txt_mbc88_kontakt1cs2
        '
        Me.txt_mbc88_kontakt1cs2.Location = New System.Drawing.Point(543, 21)
        Me.txt_mbc88_kontakt1cs2.Name = "txt_mbc88_kontakt1cs2"
        Me.txt_mbc88_kontakt1cs2.ReadOnly = True
        Me.txt_mbc88_kontakt1cs2.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc88_kontakt1cs2.TabIndex = 66
        '
        'lbl_mbc88_kontaktecs2
        '
        Me.lbl_mbc88_kontaktecs2.AutoSize = True
        Me.lbl_mbc88_kontaktecs2.Location = New System.Drawing.Point(463, 23)
        Me.lbl_mbc88_kontaktecs2.Name = "lbl_mbc88_kontaktecs2"
        Me.lbl_mbc88_kontaktecs2.Size = New System.Drawing.Size(73, 13)
        Me.lbl_mbc88_kontaktecs2.TabIndex = 65
        Me.lbl_mbc88_kontaktecs2.Text = "Kontakte CS2"
        '
        'txt_mbc88_busnr
        '
        Me.txt_mbc88_busnr.Location = New System.Drawing.Point(404, 21)
        Me.txt_mbc88_busnr.Name = "txt_mbc88_busnr"
        Me.txt_mbc88_busnr.ReadOnly = True
        Me.txt_mbc88_busnr.Size = New System.Drawing.Size(40, 20)
        Me.txt_mbc88_busnr.TabIndex = 64
        '
        'lbl_mbc88_busnr
        '
        Me.lbl_mbc88_busnr.AutoSize = True
        Me.lbl_mbc88_busnr.Location = New System.Drawing.Point(357, 23)
        Me.lbl_mbc88_busnr.Name = "lbl_mbc88_busnr"
        Me.lbl_mbc88_busnr.Size = New System.Drawing.Size(36, 13)
        Me.lbl_mbc88_busnr.TabIndex = 63
        Me.lbl_mbc88_busnr.Text = "BusNr"
        '
        'lbl_mbc88_halbmodul
        '
        Me.lbl_mbc88_halbmodul.AutoSize = True
        Me.lbl_mbc88_halbmodul.Location = New System.Drawing.Point(155, 23)
        Me.lbl_mbc88_halbmodul.Name = "lbl_mbc88_halbmodul"
        Me.lbl_mbc88_halbmodul.Size = New System.Drawing.Size(57, 13)
        Me.lbl_mbc88_halbmodul.TabIndex = 62
        Me.lbl_mbc88_halbmodul.Text = "Halbmodul"
        '
        'nud_mbc88_T_P16
        '
        Me.nud_mbc88_T_P16.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P16.Location = New System.Drawing.Point(558, 198)
        Me.nud_mbc88_T_P16.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P16.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P16.Name = "nud_mbc88_T_P16"
        Me.nud_mbc88_T_P16.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P16.TabIndex = 56
        Me.nud_mbc88_T_P16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P16.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P16
        '
        Me.lbl_mbc88_P16.AutoSize = True
        Me.lbl_mbc88_P16.Location = New System.Drawing.Point(521, 200)
        Me.lbl_mbc88_P16.Name = "lbl_mbc88_P16"
        Me.lbl_mbc88_P16.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P16.TabIndex = 57
        Me.lbl_mbc88_P16.Text = "P16:"
        '
        'lbl_mbc88_P16a
        '
        Me.lbl_mbc88_P16a.AutoSize = True
        Me.lbl_mbc88_P16a.Location = New System.Drawing.Point(618, 200)
        Me.lbl_mbc88_P16a.Name = "lbl_mbc88_P16a"
        Me.lbl_mbc88_P16a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P16a.TabIndex = 58
        Me.lbl_mbc88_P16a.Text = "[ms]"
        '
        'nud_mbc88_T_P12
        '
        Me.nud_mbc88_T_P12.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P12.Location = New System.Drawing.Point(394, 198)
        Me.nud_mbc88_T_P12.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P12.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P12.Name = "nud_mbc88_T_P12"
        Me.nud_mbc88_T_P12.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P12.TabIndex = 53
        Me.nud_mbc88_T_P12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P12.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P12
        '
        Me.lbl_mbc88_P12.AutoSize = True
        Me.lbl_mbc88_P12.Location = New System.Drawing.Point(357, 200)
        Me.lbl_mbc88_P12.Name = "lbl_mbc88_P12"
        Me.lbl_mbc88_P12.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P12.TabIndex = 54
        Me.lbl_mbc88_P12.Text = "P12:"
        '
        'lbl_mbc88_P12a
        '
        Me.lbl_mbc88_P12a.AutoSize = True
        Me.lbl_mbc88_P12a.Location = New System.Drawing.Point(453, 200)
        Me.lbl_mbc88_P12a.Name = "lbl_mbc88_P12a"
        Me.lbl_mbc88_P12a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P12a.TabIndex = 55
        Me.lbl_mbc88_P12a.Text = "[ms]"
        '
        'nud_mbc88_T_P08
        '
        Me.nud_mbc88_T_P08.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P08.Location = New System.Drawing.Point(230, 198)
        Me.nud_mbc88_T_P08.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P08.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P08.Name = "nud_mbc88_T_P08"
        Me.nud_mbc88_T_P08.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P08.TabIndex = 50
        Me.nud_mbc88_T_P08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P08.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P08
        '
        Me.lbl_mbc88_P08.AutoSize = True
        Me.lbl_mbc88_P08.Location = New System.Drawing.Point(193, 200)
        Me.lbl_mbc88_P08.Name = "lbl_mbc88_P08"
        Me.lbl_mbc88_P08.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P08.TabIndex = 51
        Me.lbl_mbc88_P08.Text = "P08:"
        '
        'lbl_mbc88_P08a
        '
        Me.lbl_mbc88_P08a.AutoSize = True
        Me.lbl_mbc88_P08a.Location = New System.Drawing.Point(289, 200)
        Me.lbl_mbc88_P08a.Name = "lbl_mbc88_P08a"
        Me.lbl_mbc88_P08a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P08a.TabIndex = 52
        Me.lbl_mbc88_P08a.Text = "[ms]"
        '
        'nud_mbc88_T_P04
        '
        Me.nud_mbc88_T_P04.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P04.Location = New System.Drawing.Point(66, 198)
        Me.nud_mbc88_T_P04.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P04.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P04.Name = "nud_mbc88_T_P04"
        Me.nud_mbc88_T_P04.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P04.TabIndex = 47
        Me.nud_mbc88_T_P04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P04.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P04
        '
        Me.lbl_mbc88_P04.AutoSize = True
        Me.lbl_mbc88_P04.Location = New System.Drawing.Point(29, 200)
        Me.lbl_mbc88_P04.Name = "lbl_mbc88_P04"
        Me.lbl_mbc88_P04.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P04.TabIndex = 48
        Me.lbl_mbc88_P04.Text = "P04:"
        '
        'lbl_mbc88_P04a
        '
        Me.lbl_mbc88_P04a.AutoSize = True
        Me.lbl_mbc88_P04a.Location = New System.Drawing.Point(125, 200)
        Me.lbl_mbc88_P04a.Name = "lbl_mbc88_P04a"
        Me.lbl_mbc88_P04a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P04a.TabIndex = 49
        Me.lbl_mbc88_P04a.Text = "[ms]"
        '
        'nud_mbc88_T_P15
        '
        Me.nud_mbc88_T_P15.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P15.Location = New System.Drawing.Point(558, 158)
        Me.nud_mbc88_T_P15.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P15.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P15.Name = "nud_mbc88_T_P15"
        Me.nud_mbc88_T_P15.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P15.TabIndex = 44
        Me.nud_mbc88_T_P15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P15.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P15
        '
        Me.lbl_mbc88_P15.AutoSize = True
        Me.lbl_mbc88_P15.Location = New System.Drawing.Point(521, 160)
        Me.lbl_mbc88_P15.Name = "lbl_mbc88_P15"
        Me.lbl_mbc88_P15.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P15.TabIndex = 45
        Me.lbl_mbc88_P15.Text = "P15:"
        '
        'lbl_mbc88_P15a
        '
        Me.lbl_mbc88_P15a.AutoSize = True
        Me.lbl_mbc88_P15a.Location = New System.Drawing.Point(618, 160)
        Me.lbl_mbc88_P15a.Name = "lbl_mbc88_P15a"
        Me.lbl_mbc88_P15a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P15a.TabIndex = 46
        Me.lbl_mbc88_P15a.Text = "[ms]"
        '
        'nud_mbc88_T_P11
        '
        Me.nud_mbc88_T_P11.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P11.Location = New System.Drawing.Point(394, 158)
        Me.nud_mbc88_T_P11.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P11.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P11.Name = "nud_mbc88_T_P11"
        Me.nud_mbc88_T_P11.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P11.TabIndex = 41
        Me.nud_mbc88_T_P11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P11.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P11
        '
        Me.lbl_mbc88_P11.AutoSize = True
        Me.lbl_mbc88_P11.Location = New System.Drawing.Point(357, 160)
        Me.lbl_mbc88_P11.Name = "lbl_mbc88_P11"
        Me.lbl_mbc88_P11.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P11.TabIndex = 42
        Me.lbl_mbc88_P11.Text = "P11:"
        '
        'lbl_mbc88_P11a
        '
        Me.lbl_mbc88_P11a.AutoSize = True
        Me.lbl_mbc88_P11a.Location = New System.Drawing.Point(453, 160)
        Me.lbl_mbc88_P11a.Name = "lbl_mbc88_P11a"
        Me.lbl_mbc88_P11a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P11a.TabIndex = 43
        Me.lbl_mbc88_P11a.Text = "[ms]"
        '
        'nud_mbc88_T_P07
        '
        Me.nud_mbc88_T_P07.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P07.Location = New System.Drawing.Point(230, 158)
        Me.nud_mbc88_T_P07.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P07.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P07.Name = "nud_mbc88_T_P07"
        Me.nud_mbc88_T_P07.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P07.TabIndex = 38
        Me.nud_mbc88_T_P07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P07.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P07
        '
        Me.lbl_mbc88_P07.AutoSize = True
        Me.lbl_mbc88_P07.Location = New System.Drawing.Point(193, 160)
        Me.lbl_mbc88_P07.Name = "lbl_mbc88_P07"
        Me.lbl_mbc88_P07.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P07.TabIndex = 39
        Me.lbl_mbc88_P07.Text = "P07:"
        '
        'lbl_mbc88_P07a
        '
        Me.lbl_mbc88_P07a.AutoSize = True
        Me.lbl_mbc88_P07a.Location = New System.Drawing.Point(289, 160)
        Me.lbl_mbc88_P07a.Name = "lbl_mbc88_P07a"
        Me.lbl_mbc88_P07a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P07a.TabIndex = 40
        Me.lbl_mbc88_P07a.Text = "[ms]"
        '
        'nud_mbc88_T_P03
        '
        Me.nud_mbc88_T_P03.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P03.Location = New System.Drawing.Point(66, 158)
        Me.nud_mbc88_T_P03.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P03.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P03.Name = "nud_mbc88_T_P03"
        Me.nud_mbc88_T_P03.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P03.TabIndex = 35
        Me.nud_mbc88_T_P03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P03.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P03
        '
        Me.lbl_mbc88_P03.AutoSize = True
        Me.lbl_mbc88_P03.Location = New System.Drawing.Point(29, 160)
        Me.lbl_mbc88_P03.Name = "lbl_mbc88_P03"
        Me.lbl_mbc88_P03.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P03.TabIndex = 36
        Me.lbl_mbc88_P03.Text = "P03:"
        '
        'lbl_mbc88_P03a
        '
        Me.lbl_mbc88_P03a.AutoSize = True
        Me.lbl_mbc88_P03a.Location = New System.Drawing.Point(125, 160)
        Me.lbl_mbc88_P03a.Name = "lbl_mbc88_P03a"
        Me.lbl_mbc88_P03a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P03a.TabIndex = 37
        Me.lbl_mbc88_P03a.Text = "[ms]"
        '
        'nud_mbc88_T_P14
        '
        Me.nud_mbc88_T_P14.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P14.Location = New System.Drawing.Point(558, 118)
        Me.nud_mbc88_T_P14.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P14.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P14.Name = "nud_mbc88_T_P14"
        Me.nud_mbc88_T_P14.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P14.TabIndex = 32
        Me.nud_mbc88_T_P14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P14.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P14
        '
        Me.lbl_mbc88_P14.AutoSize = True
        Me.lbl_mbc88_P14.Location = New System.Drawing.Point(521, 120)
        Me.lbl_mbc88_P14.Name = "lbl_mbc88_P14"
        Me.lbl_mbc88_P14.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P14.TabIndex = 33
        Me.lbl_mbc88_P14.Text = "P14:"
        '
        'lbl_mbc88_P14a
        '
        Me.lbl_mbc88_P14a.AutoSize = True
        Me.lbl_mbc88_P14a.Location = New System.Drawing.Point(618, 120)
        Me.lbl_mbc88_P14a.Name = "lbl_mbc88_P14a"
        Me.lbl_mbc88_P14a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P14a.TabIndex = 34
        Me.lbl_mbc88_P14a.Text = "[ms]"
        '
        'nud_mbc88_T_P10
        '
        Me.nud_mbc88_T_P10.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P10.Location = New System.Drawing.Point(394, 118)
        Me.nud_mbc88_T_P10.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P10.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P10.Name = "nud_mbc88_T_P10"
        Me.nud_mbc88_T_P10.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P10.TabIndex = 29
        Me.nud_mbc88_T_P10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P10.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P10
        '
        Me.lbl_mbc88_P10.AutoSize = True
        Me.lbl_mbc88_P10.Location = New System.Drawing.Point(357, 120)
        Me.lbl_mbc88_P10.Name = "lbl_mbc88_P10"
        Me.lbl_mbc88_P10.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P10.TabIndex = 30
        Me.lbl_mbc88_P10.Text = "P10:"
        '
        'lbl_mbc88_P10a
        '
        Me.lbl_mbc88_P10a.AutoSize = True
        Me.lbl_mbc88_P10a.Location = New System.Drawing.Point(453, 120)
        Me.lbl_mbc88_P10a.Name = "lbl_mbc88_P10a"
        Me.lbl_mbc88_P10a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P10a.TabIndex = 31
        Me.lbl_mbc88_P10a.Text = "[ms]"
        '
        'nud_mbc88_T_P06
        '
        Me.nud_mbc88_T_P06.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P06.Location = New System.Drawing.Point(230, 118)
        Me.nud_mbc88_T_P06.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P06.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P06.Name = "nud_mbc88_T_P06"
        Me.nud_mbc88_T_P06.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P06.TabIndex = 26
        Me.nud_mbc88_T_P06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P06.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P06
        '
        Me.lbl_mbc88_P06.AutoSize = True
        Me.lbl_mbc88_P06.Location = New System.Drawing.Point(193, 120)
        Me.lbl_mbc88_P06.Name = "lbl_mbc88_P06"
        Me.lbl_mbc88_P06.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P06.TabIndex = 27
        Me.lbl_mbc88_P06.Text = "P06:"
        '
        'lbl_mbc88_P06a
        '
        Me.lbl_mbc88_P06a.AutoSize = True
        Me.lbl_mbc88_P06a.Location = New System.Drawing.Point(289, 120)
        Me.lbl_mbc88_P06a.Name = "lbl_mbc88_P06a"
        Me.lbl_mbc88_P06a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P06a.TabIndex = 28
        Me.lbl_mbc88_P06a.Text = "[ms]"
        '
        'nud_mbc88_T_P02
        '
        Me.nud_mbc88_T_P02.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P02.Location = New System.Drawing.Point(66, 118)
        Me.nud_mbc88_T_P02.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P02.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P02.Name = "nud_mbc88_T_P02"
        Me.nud_mbc88_T_P02.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P02.TabIndex = 23
        Me.nud_mbc88_T_P02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P02.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P02
        '
        Me.lbl_mbc88_P02.AutoSize = True
        Me.lbl_mbc88_P02.Location = New System.Drawing.Point(29, 120)
        Me.lbl_mbc88_P02.Name = "lbl_mbc88_P02"
        Me.lbl_mbc88_P02.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P02.TabIndex = 24
        Me.lbl_mbc88_P02.Text = "P02:"
        '
        'lbl_mbc88_P02a
        '
        Me.lbl_mbc88_P02a.AutoSize = True
        Me.lbl_mbc88_P02a.Location = New System.Drawing.Point(125, 120)
        Me.lbl_mbc88_P02a.Name = "lbl_mbc88_P02a"
        Me.lbl_mbc88_P02a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P02a.TabIndex = 25
        Me.lbl_mbc88_P02a.Text = "[ms]"
        '
        'nud_mbc88_T_P13
        '
        Me.nud_mbc88_T_P13.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P13.Location = New System.Drawing.Point(558, 78)
        Me.nud_mbc88_T_P13.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P13.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P13.Name = "nud_mbc88_T_P13"
        Me.nud_mbc88_T_P13.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P13.TabIndex = 20
        Me.nud_mbc88_T_P13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P13.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P13
        '
        Me.lbl_mbc88_P13.AutoSize = True
        Me.lbl_mbc88_P13.Location = New System.Drawing.Point(521, 80)
        Me.lbl_mbc88_P13.Name = "lbl_mbc88_P13"
        Me.lbl_mbc88_P13.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P13.TabIndex = 21
        Me.lbl_mbc88_P13.Text = "P13:"
        '
        'lbl_mbc88_P13a
        '
        Me.lbl_mbc88_P13a.AutoSize = True
        Me.lbl_mbc88_P13a.Location = New System.Drawing.Point(618, 80)
        Me.lbl_mbc88_P13a.Name = "lbl_mbc88_P13a"
        Me.lbl_mbc88_P13a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P13a.TabIndex = 22
        Me.lbl_mbc88_P13a.Text = "[ms]"
        '
        'nud_mbc88_T_P09
        '
        Me.nud_mbc88_T_P09.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P09.Location = New System.Drawing.Point(394, 78)
        Me.nud_mbc88_T_P09.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P09.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P09.Name = "nud_mbc88_T_P09"
        Me.nud_mbc88_T_P09.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P09.TabIndex = 17
        Me.nud_mbc88_T_P09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P09.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P09
        '
        Me.lbl_mbc88_P09.AutoSize = True
        Me.lbl_mbc88_P09.Location = New System.Drawing.Point(357, 80)
        Me.lbl_mbc88_P09.Name = "lbl_mbc88_P09"
        Me.lbl_mbc88_P09.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P09.TabIndex = 18
        Me.lbl_mbc88_P09.Text = "P09:"
        '
        'lbl_mbc88_P09a
        '
        Me.lbl_mbc88_P09a.AutoSize = True
        Me.lbl_mbc88_P09a.Location = New System.Drawing.Point(453, 80)
        Me.lbl_mbc88_P09a.Name = "lbl_mbc88_P09a"
        Me.lbl_mbc88_P09a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P09a.TabIndex = 19
        Me.lbl_mbc88_P09a.Text = "[ms]"
        '
        'nud_mbc88_T_P05
        '
        Me.nud_mbc88_T_P05.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P05.Location = New System.Drawing.Point(230, 78)
        Me.nud_mbc88_T_P05.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P05.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P05.Name = "nud_mbc88_T_P05"
        Me.nud_mbc88_T_P05.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P05.TabIndex = 14
        Me.nud_mbc88_T_P05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P05.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P05
        '
        Me.lbl_mbc88_P05.AutoSize = True
        Me.lbl_mbc88_P05.Location = New System.Drawing.Point(193, 80)
        Me.lbl_mbc88_P05.Name = "lbl_mbc88_P05"
        Me.lbl_mbc88_P05.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P05.TabIndex = 15
        Me.lbl_mbc88_P05.Text = "P05:"
        '
        'lbl_mbc88_P05a
        '
        Me.lbl_mbc88_P05a.AutoSize = True
        Me.lbl_mbc88_P05a.Location = New System.Drawing.Point(289, 80)
        Me.lbl_mbc88_P05a.Name = "lbl_mbc88_P05a"
        Me.lbl_mbc88_P05a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P05a.TabIndex = 16
        Me.lbl_mbc88_P05a.Text = "[ms]"
        '
        'nud_mbc88_T_P01
        '
        Me.nud_mbc88_T_P01.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P01.Location = New System.Drawing.Point(66, 78)
        Me.nud_mbc88_T_P01.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc88_T_P01.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc88_T_P01.Name = "nud_mbc88_T_P01"
        Me.nud_mbc88_T_P01.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_T_P01.TabIndex = 11
        Me.nud_mbc88_T_P01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_T_P01.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc88_P01
        '
        Me.lbl_mbc88_P01.AutoSize = True
        Me.lbl_mbc88_P01.Location = New System.Drawing.Point(29, 80)
        Me.lbl_mbc88_P01.Name = "lbl_mbc88_P01"
        Me.lbl_mbc88_P01.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc88_P01.TabIndex = 12
        Me.lbl_mbc88_P01.Text = "P01:"
        '
        'lbl_mbc88_P01a
        '
        Me.lbl_mbc88_P01a.AutoSize = True
        Me.lbl_mbc88_P01a.Location = New System.Drawing.Point(125, 80)
        Me.lbl_mbc88_P01a.Name = "lbl_mbc88_P01a"
        Me.lbl_mbc88_P01a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc88_P01a.TabIndex = 13
        Me.lbl_mbc88_P01a.Text = "[ms]"
        '
        'nud_mbc88_S88ModNr
        '
        Me.nud_mbc88_S88ModNr.Location = New System.Drawing.Point(66, 21)
        Me.nud_mbc88_S88ModNr.Maximum = New Decimal(New Integer() {93, 0, 0, 0})
        Me.nud_mbc88_S88ModNr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mbc88_S88ModNr.Name = "nud_mbc88_S88ModNr"
        Me.nud_mbc88_S88ModNr.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc88_S88ModNr.TabIndex = 9
        Me.nud_mbc88_S88ModNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc88_S88ModNr.Value = New Decimal(New Integer() {62, 0, 0, 0})
        '
        'lbl_mbc88_modulnr
        '
        Me.lbl_mbc88_modulnr.AutoSize = True
        Me.lbl_mbc88_modulnr.Location = New System.Drawing.Point(14, 23)
        Me.lbl_mbc88_modulnr.Name = "lbl_mbc88_modulnr"
        Me.lbl_mbc88_modulnr.Size = New System.Drawing.Size(47, 13)
        Me.lbl_mbc88_modulnr.TabIndex = 7
        Me.lbl_mbc88_modulnr.Text = "ModulNr"
        '
        'gb_mbc88
        '
        Me.gb_mbc88.Location = New System.Drawing.Point(17, 47)
        Me.gb_mbc88.Name = "gb_mbc88"
        Me.gb_mbc88.Size = New System.Drawing.Size(648, 186)
        Me.gb_mbc88.TabIndex = 60
        Me.gb_mbc88.TabStop = False
        Me.gb_mbc88.Text = "Integrator"
        '
        'tab_mbc89
        '
        Me.tab_mbc89.BackColor = System.Drawing.Color.White
        Me.tab_mbc89.Controls.Add(Me.gb_mbc89_I2C)
        Me.tab_mbc89.Controls.Add(Me.gb_mbc89_Basisadresse)
        Me.tab_mbc89.Controls.Add(Me.btn_mbc89_Loks)
        Me.tab_mbc89.Controls.Add(Me.gb_mbc89_Mapping)
        Me.tab_mbc89.Controls.Add(Me.gb_mbc89_Keyboard)
        Me.tab_mbc89.Controls.Add(Me.gb_mbc89_Version)
        Me.tab_mbc89.Controls.Add(Me.txt_mbc89_alt)
        Me.tab_mbc89.Location = New System.Drawing.Point(4, 22)
        Me.tab_mbc89.Name = "tab_mbc89"
        Me.tab_mbc89.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_mbc89.Size = New System.Drawing.Size(680, 248)
        Me.tab_mbc89.TabIndex = 9
        Me.tab_mbc89.Text = "mbc-89"
        '
        'gb_mbc89_I2C
        '
        Me.gb_mbc89_I2C.Controls.Add(Me.lbl_mbc89_frequenz)
        Me.gb_mbc89_I2C.Controls.Add(Me.lbl_mbc89_takt)
        Me.gb_mbc89_I2C.Controls.Add(Me.nud_mbc89_i2c)
        Me.gb_mbc89_I2C.Location = New System.Drawing.Point(440, 108)
        Me.gb_mbc89_I2C.Name = "gb_mbc89_I2C"
        Me.gb_mbc89_I2C.Size = New System.Drawing.Size(234, 41)
        Me.gb_mbc89_I2C.TabIndex = 72
        Me.gb_mbc89_I2C.TabStop = False
        Me.gb_mbc89_I2C.Text = "I2C-Bus-Clock"
        '
        'lbl_mbc89_frequenz
        '
        Me.lbl_mbc89_frequenz.AutoSize = True
        Me.lbl_mbc89_frequenz.Location = New System.Drawing.Point(176, 17)
        Me.lbl_mbc89_frequenz.Name = "lbl_mbc89_frequenz"
        Me.lbl_mbc89_frequenz.Size = New System.Drawing.Size(32, 13)
        Me.lbl_mbc89_frequenz.TabIndex = 31
        Me.lbl_mbc89_frequenz.Text = "[kHz]"
        '
        'lbl_mbc89_takt
        '
        Me.lbl_mbc89_takt.AutoSize = True
        Me.lbl_mbc89_takt.Location = New System.Drawing.Point(11, 17)
        Me.lbl_mbc89_takt.Name = "lbl_mbc89_takt"
        Me.lbl_mbc89_takt.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc89_takt.TabIndex = 30
        Me.lbl_mbc89_takt.Text = "Takt"
        '
        'nud_mbc89_i2c
        '
        Me.nud_mbc89_i2c.Location = New System.Drawing.Point(95, 15)
        Me.nud_mbc89_i2c.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mbc89_i2c.Name = "nud_mbc89_i2c"
        Me.nud_mbc89_i2c.Size = New System.Drawing.Size(69, 20)
        Me.nud_mbc89_i2c.TabIndex = 29
        Me.nud_mbc89_i2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nud_mbc89_i2c.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gb_mbc89_Basisadresse
        '
        Me.gb_mbc89_Basisadresse.Controls.Add(Me.lbl_mbc89_Basisadresse)
        Me.gb_mbc89_Basisadresse.Controls.Add(Me.nud_mbc89_basis)
        Me.gb_mbc89_Basisadresse.Location = New System.Drawing.Point(440, 6)
        Me.gb_mbc89_Basisadresse.Name = "gb_mbc89_Basisadresse"
        Me.gb_mbc89_Basisadresse.Size = New System.Drawing.Size(234, 42)
        Me.gb_mbc89_Basisadresse.TabIndex = 71
        Me.gb_mbc89_Basisadresse.TabStop = False
        Me.gb_mbc89_Basisadresse.Text = "Basisadresse"
        '
        'lbl_mbc89_Basisadresse
        '
        Me.lbl_mbc89_Basisadresse.AutoSize = True
        Me.lbl_mbc89_Basisadresse.Location = New System.Drawing.Point(11, 17)
        Me.lbl_mbc89_Basisadresse.Name = "lbl_mbc89_Basisadresse"
        Me.lbl_mbc89_Basisadresse.Size = New System.Drawing.Size(78, 13)
        Me.lbl_mbc89_Basisadresse.TabIndex = 30
        Me.lbl_mbc89_Basisadresse.Text = "Keyboard Nr. 1"
        '
        'nud_mbc89_basis
        '
        Me.nud_mbc89_basis.Increment = New Decimal(New Integer() {256, 0, 0, 0})
        Me.nud_mbc89_basis.Location = New System.Drawing.Point(95, 15)
        Me.nud_mbc89_basis.Maximum = New Decimal(New Integer() {769, 0, 0, 0})
        Me.nud_mbc89_basis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mbc89_basis.Name = "nud_mbc89_basis"
        Me.nud_mbc89_basis.Size = New System.Drawing.Size(69, 20)
        Me.nud_mbc89_basis.TabIndex = 29
        Me.nud_mbc89_basis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nud_mbc89_basis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btn_mbc89_Loks
        '
        Me.btn_mbc89_Loks.Location = New System.Drawing.Point(499, 207)
        Me.btn_mbc89_Loks.Name = "btn_mbc89_Loks"
        Me.btn_mbc89_Loks.Size = New System.Drawing.Size(119, 29)
        Me.btn_mbc89_Loks.TabIndex = 70
        Me.btn_mbc89_Loks.Text = "Lokeigenschaften"
        Me.btn_mbc89_Loks.UseVisualStyleBackColor = True
        '
        'gb_mbc89_Mapping
        '
        Me.gb_mbc89_Mapping.Controls.Add(Me.clb_mbc89_Mapping)
        Me.gb_mbc89_Mapping.Location = New System.Drawing.Point(440, 52)
        Me.gb_mbc89_Mapping.Name = "gb_mbc89_Mapping"
        Me.gb_mbc89_Mapping.Size = New System.Drawing.Size(234, 54)
        Me.gb_mbc89_Mapping.TabIndex = 68
        Me.gb_mbc89_Mapping.TabStop = False
        Me.gb_mbc89_Mapping.Text = "Mapping"
        '
        'clb_mbc89_Mapping
        '
        Me.clb_mbc89_Mapping.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clb_mbc89_Mapping.FormattingEnabled = True
        Me.clb_mbc89_Mapping.Items.AddRange(New Object() {"Mapping", "Mapping & Direkt"})
        Me.clb_mbc89_Mapping.Location = New System.Drawing.Point(13, 17)
        Me.clb_mbc89_Mapping.Name = "clb_mbc89_Mapping"
        Me.clb_mbc89_Mapping.Size = New System.Drawing.Size(136, 30)
        Me.clb_mbc89_Mapping.TabIndex = 69
        '
        'gb_mbc89_Keyboard
        '
        Me.gb_mbc89_Keyboard.Controls.Add(Me.clb_mbc89_D)
        Me.gb_mbc89_Keyboard.Controls.Add(Me.clb_mbc89_C)
        Me.gb_mbc89_Keyboard.Controls.Add(Me.clb_mbc89_B)
        Me.gb_mbc89_Keyboard.Controls.Add(Me.clb_mbc89_A)
        Me.gb_mbc89_Keyboard.Controls.Add(Me.lbl_mbc89_D)
        Me.gb_mbc89_Keyboard.Controls.Add(Me.lbl_mbc89_C)
        Me.gb_mbc89_Keyboard.Controls.Add(Me.lbl_mbc89_B)
        Me.gb_mbc89_Keyboard.Controls.Add(Me.lbl_mbc89_A)
        Me.gb_mbc89_Keyboard.Controls.Add(Me.nud_mbc89_keyboard_nr)
        Me.gb_mbc89_Keyboard.Controls.Add(Me.pb_mbc89_keyboard)
        Me.gb_mbc89_Keyboard.Location = New System.Drawing.Point(7, 6)
        Me.gb_mbc89_Keyboard.Name = "gb_mbc89_Keyboard"
        Me.gb_mbc89_Keyboard.Size = New System.Drawing.Size(422, 229)
        Me.gb_mbc89_Keyboard.TabIndex = 69
        Me.gb_mbc89_Keyboard.TabStop = False
        Me.gb_mbc89_Keyboard.Text = "Keyboard"
        '
        'clb_mbc89_D
        '
        Me.clb_mbc89_D.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clb_mbc89_D.FormattingEnabled = True
        Me.clb_mbc89_D.Items.AddRange(New Object() {"MM", "DCC"})
        Me.clb_mbc89_D.Location = New System.Drawing.Point(317, 153)
        Me.clb_mbc89_D.Name = "clb_mbc89_D"
        Me.clb_mbc89_D.Size = New System.Drawing.Size(49, 30)
        Me.clb_mbc89_D.TabIndex = 28
        '
        'clb_mbc89_C
        '
        Me.clb_mbc89_C.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clb_mbc89_C.FormattingEnabled = True
        Me.clb_mbc89_C.Items.AddRange(New Object() {"MM", "DCC"})
        Me.clb_mbc89_C.Location = New System.Drawing.Point(21, 153)
        Me.clb_mbc89_C.Name = "clb_mbc89_C"
        Me.clb_mbc89_C.Size = New System.Drawing.Size(49, 30)
        Me.clb_mbc89_C.TabIndex = 27
        '
        'clb_mbc89_B
        '
        Me.clb_mbc89_B.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clb_mbc89_B.FormattingEnabled = True
        Me.clb_mbc89_B.Items.AddRange(New Object() {"MM", "DCC"})
        Me.clb_mbc89_B.Location = New System.Drawing.Point(317, 88)
        Me.clb_mbc89_B.Name = "clb_mbc89_B"
        Me.clb_mbc89_B.Size = New System.Drawing.Size(49, 30)
        Me.clb_mbc89_B.TabIndex = 26
        '
        'clb_mbc89_A
        '
        Me.clb_mbc89_A.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clb_mbc89_A.FormattingEnabled = True
        Me.clb_mbc89_A.Items.AddRange(New Object() {"MM", "DCC"})
        Me.clb_mbc89_A.Location = New System.Drawing.Point(21, 88)
        Me.clb_mbc89_A.Name = "clb_mbc89_A"
        Me.clb_mbc89_A.Size = New System.Drawing.Size(49, 30)
        Me.clb_mbc89_A.TabIndex = 25
        '
        'lbl_mbc89_D
        '
        Me.lbl_mbc89_D.AutoSize = True
        Me.lbl_mbc89_D.Location = New System.Drawing.Point(317, 136)
        Me.lbl_mbc89_D.Name = "lbl_mbc89_D"
        Me.lbl_mbc89_D.Size = New System.Drawing.Size(70, 13)
        Me.lbl_mbc89_D.TabIndex = 24
        Me.lbl_mbc89_D.Text = "D: xxxx - xxxx"
        '
        'lbl_mbc89_C
        '
        Me.lbl_mbc89_C.AutoSize = True
        Me.lbl_mbc89_C.Location = New System.Drawing.Point(21, 137)
        Me.lbl_mbc89_C.Name = "lbl_mbc89_C"
        Me.lbl_mbc89_C.Size = New System.Drawing.Size(69, 13)
        Me.lbl_mbc89_C.TabIndex = 23
        Me.lbl_mbc89_C.Text = "C: xxxx - xxxx"
        '
        'lbl_mbc89_B
        '
        Me.lbl_mbc89_B.AutoSize = True
        Me.lbl_mbc89_B.Location = New System.Drawing.Point(317, 71)
        Me.lbl_mbc89_B.Name = "lbl_mbc89_B"
        Me.lbl_mbc89_B.Size = New System.Drawing.Size(69, 13)
        Me.lbl_mbc89_B.TabIndex = 22
        Me.lbl_mbc89_B.Text = "B: xxxx - xxxx"
        '
        'lbl_mbc89_A
        '
        Me.lbl_mbc89_A.AutoSize = True
        Me.lbl_mbc89_A.Location = New System.Drawing.Point(21, 71)
        Me.lbl_mbc89_A.Name = "lbl_mbc89_A"
        Me.lbl_mbc89_A.Size = New System.Drawing.Size(69, 13)
        Me.lbl_mbc89_A.TabIndex = 21
        Me.lbl_mbc89_A.Text = "A: xxxx - xxxx"
        '
        'nud_mbc89_keyboard_nr
        '
        Me.nud_mbc89_keyboard_nr.BackColor = System.Drawing.Color.Black
        Me.nud_mbc89_keyboard_nr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.nud_mbc89_keyboard_nr.Font = New System.Drawing.Font("Arial", 15.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nud_mbc89_keyboard_nr.ForeColor = System.Drawing.Color.White
        Me.nud_mbc89_keyboard_nr.Location = New System.Drawing.Point(132, 28)
        Me.nud_mbc89_keyboard_nr.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.nud_mbc89_keyboard_nr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    End Sub

End Class
