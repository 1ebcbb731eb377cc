Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.gb_mbc83_CH2_nud_TIO.Size = New System.Drawing.Size(53, 20)
        Me.gb_mbc83_CH2_nud_TIO.TabIndex = 8
        Me.gb_mbc83_CH2_nud_TIO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.gb_mbc83_CH2_nud_TIO.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'gb_mbc83_CH2_lbl_ON
        '
        Me.gb_mbc83_CH2_lbl_ON.AutoSize = True
        Me.gb_mbc83_CH2_lbl_ON.Location = New System.Drawing.Point(9, 110)
        Me.gb_mbc83_CH2_lbl_ON.Name = "gb_mbc83_CH2_lbl_ON"
        Me.gb_mbc83_CH2_lbl_ON.Size = New System.Drawing.Size(52, 13)
        Me.gb_mbc83_CH2_lbl_ON.TabIndex = 9
        Me.gb_mbc83_CH2_lbl_ON.Text = "ON-Time:"
        '
        'gb_mbc83_CH2_lbl_ms
        '
        Me.gb_mbc83_CH2_lbl_ms.AutoSize = True
        Me.gb_mbc83_CH2_lbl_ms.Location = New System.Drawing.Point(126, 110)
        Me.gb_mbc83_CH2_lbl_ms.Name = "gb_mbc83_CH2_lbl_ms"
        Me.gb_mbc83_CH2_lbl_ms.Size = New System.Drawing.Size(26, 13)
        Me.gb_mbc83_CH2_lbl_ms.TabIndex = 10
        Me.gb_mbc83_CH2_lbl_ms.Text = "[ms]"
        '
        'gb_mbc83_CH1
        '
        Me.gb_mbc83_CH1.Controls.Add(Me.gb_mbc83_CH1_txt_Adresse)
        Me.gb_mbc83_CH1.Controls.Add(Me.gb_mbc83_CH1_lbl_Adresse)
        Me.gb_mbc83_CH1.Controls.Add(Me.gb_mbc83_CH1_lbl_typ)
        Me.gb_mbc83_CH1.Controls.Add(Me.gb_mbc83_CH1_clb_Typ)
        Me.gb_mbc83_CH1.Controls.Add(Me.gb_mbc83_CH1_nud_TIO)
        Me.gb_mbc83_CH1.Controls.Add(Me.gb_mbc83_CH1_lbl_ON)
        Me.gb_mbc83_CH1.Controls.Add(Me.gb_mbc83_CH1_lbl_ms)
        Me.gb_mbc83_CH1.Location = New System.Drawing.Point(12, 62)
        Me.gb_mbc83_CH1.Name = "gb_mbc83_CH1"
        Me.gb_mbc83_CH1.Size = New System.Drawing.Size(155, 142)
        Me.gb_mbc83_CH1.TabIndex = 12
        Me.gb_mbc83_CH1.TabStop = False
        Me.gb_mbc83_CH1.Text = "Ausgang 1"
        '
        'gb_mbc83_CH1_txt_Adresse
        '
        Me.gb_mbc83_CH1_txt_Adresse.Location = New System.Drawing.Point(67, 24)
        Me.gb_mbc83_CH1_txt_Adresse.Name = "gb_mbc83_CH1_txt_Adresse"
        Me.gb_mbc83_CH1_txt_Adresse.ReadOnly = True
        Me.gb_mbc83_CH1_txt_Adresse.Size = New System.Drawing.Size(54, 20)
        Me.gb_mbc83_CH1_txt_Adresse.TabIndex = 39
        '
        'gb_mbc83_CH1_lbl_Adresse
        '
        Me.gb_mbc83_CH1_lbl_Adresse.AutoSize = True
        Me.gb_mbc83_CH1_lbl_Adresse.Location = New System.Drawing.Point(9, 27)
        Me.gb_mbc83_CH1_lbl_Adresse.Name = "gb_mbc83_CH1_lbl_Adresse"
        Me.gb_mbc83_CH1_lbl_Adresse.Size = New System.Drawing.Size(48, 13)
        Me.gb_mbc83_CH1_lbl_Adresse.TabIndex = 38
        Me.gb_mbc83_CH1_lbl_Adresse.Text = "Adresse:"
        '
        'gb_mbc83_CH1_lbl_typ
        '
        Me.gb_mbc83_CH1_lbl_typ.AutoSize = True
        Me.gb_mbc83_CH1_lbl_typ.Location = New System.Drawing.Point(9, 55)
        Me.gb_mbc83_CH1_lbl_typ.Name = "gb_mbc83_CH1_lbl_typ"
        Me.gb_mbc83_CH1_lbl_typ.Size = New System.Drawing.Size(28, 13)
        Me.gb_mbc83_CH1_lbl_typ.TabIndex = 13
        Me.gb_mbc83_CH1_lbl_typ.Text = "Typ:"
        '
        'gb_mbc83_CH1_clb_Typ
        '
        Me.gb_mbc83_CH1_clb_Typ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gb_mbc83_CH1_clb_Typ.CheckOnClick = True
        Me.gb_mbc83_CH1_clb_Typ.ColumnWidth = 60
        Me.gb_mbc83_CH1_clb_Typ.FormattingEnabled = True
        Me.gb_mbc83_CH1_clb_Typ.Items.AddRange(New Object() {"Impuls", "Wechsel", "StartUp"})
        Me.gb_mbc83_CH1_clb_Typ.Location = New System.Drawing.Point(67, 55)
        Me.gb_mbc83_CH1_clb_Typ.Name = "gb_mbc83_CH1_clb_Typ"
        Me.gb_mbc83_CH1_clb_Typ.Size = New System.Drawing.Size(77, 45)
        Me.gb_mbc83_CH1_clb_Typ.TabIndex = 12
        Me.gb_mbc83_CH1_clb_Typ.TabStop = False
        '
        'gb_mbc83_CH1_nud_TIO
        '
        Me.gb_mbc83_CH1_nud_TIO.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.gb_mbc83_CH1_nud_TIO.Location = New System.Drawing.Point(67, 108)
        Me.gb_mbc83_CH1_nud_TIO.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.gb_mbc83_CH1_nud_TIO.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.gb_mbc83_CH1_nud_TIO.Name = "gb_mbc83_CH1_nud_TIO"
        Me.gb_mbc83_CH1_nud_TIO.Size = New System.Drawing.Size(53, 20)
        Me.gb_mbc83_CH1_nud_TIO.TabIndex = 8
        Me.gb_mbc83_CH1_nud_TIO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.gb_mbc83_CH1_nud_TIO.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'gb_mbc83_CH1_lbl_ON
        '
        Me.gb_mbc83_CH1_lbl_ON.AutoSize = True
        Me.gb_mbc83_CH1_lbl_ON.Location = New System.Drawing.Point(9, 110)
        Me.gb_mbc83_CH1_lbl_ON.Name = "gb_mbc83_CH1_lbl_ON"
        Me.gb_mbc83_CH1_lbl_ON.Size = New System.Drawing.Size(52, 13)
        Me.gb_mbc83_CH1_lbl_ON.TabIndex = 9
        Me.gb_mbc83_CH1_lbl_ON.Text = "ON-Time:"
        '
        'gb_mbc83_CH1_lbl_ms
        '
        Me.gb_mbc83_CH1_lbl_ms.AutoSize = True
        Me.gb_mbc83_CH1_lbl_ms.Location = New System.Drawing.Point(126, 110)
        Me.gb_mbc83_CH1_lbl_ms.Name = "gb_mbc83_CH1_lbl_ms"
        Me.gb_mbc83_CH1_lbl_ms.Size = New System.Drawing.Size(26, 13)
        Me.gb_mbc83_CH1_lbl_ms.TabIndex = 10
        Me.gb_mbc83_CH1_lbl_ms.Text = "[ms]"
        '
        'nud_mbc83_MMAddr
        '
        Me.nud_mbc83_MMAddr.Hexadecimal = True
        Me.nud_mbc83_MMAddr.Increment = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nud_mbc83_MMAddr.Location = New System.Drawing.Point(108, 21)
        Me.nud_mbc83_MMAddr.Maximum = New Decimal(New Integer() {13308, 0, 0, 0})
        Me.nud_mbc83_MMAddr.Minimum = New Decimal(New Integer() {12288, 0, 0, 0})
        Me.nud_mbc83_MMAddr.Name = "nud_mbc83_MMAddr"
        Me.nud_mbc83_MMAddr.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc83_MMAddr.TabIndex = 6
        Me.nud_mbc83_MMAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc83_MMAddr.Value = New Decimal(New Integer() {12288, 0, 0, 0})
        '
        'lbl_mbc83_LocID
        '
        Me.lbl_mbc83_LocID.AutoSize = True
        Me.lbl_mbc83_LocID.Location = New System.Drawing.Point(14, 23)
        Me.lbl_mbc83_LocID.Name = "lbl_mbc83_LocID"
        Me.lbl_mbc83_LocID.Size = New System.Drawing.Size(75, 13)
        Me.lbl_mbc83_LocID.TabIndex = 4
        Me.lbl_mbc83_LocID.Text = "Loc-ID in HEX"
        '
        'tab_mbc84
        '
        Me.tab_mbc84.BackColor = System.Drawing.Color.White
        Me.tab_mbc84.Controls.Add(Me.nud_mbc84_Rueck)
        Me.tab_mbc84.Controls.Add(Me.lbl_mbc84_Hinweis)
        Me.tab_mbc84.Controls.Add(Me.gb_mbc84_CH4)
        Me.tab_mbc84.Controls.Add(Me.gb_mbc84_CH3)
        Me.tab_mbc84.Controls.Add(Me.gb_mbc84_CH2)
        Me.tab_mbc84.Controls.Add(Me.gb_mbc84_CH1)
        Me.tab_mbc84.Controls.Add(Me.nud_mbc84_MMAddr)
        Me.tab_mbc84.Controls.Add(Me.lbl_mbc84_LocID)
        Me.tab_mbc84.Location = New System.Drawing.Point(4, 22)
        Me.tab_mbc84.Name = "tab_mbc84"
        Me.tab_mbc84.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_mbc84.Size = New System.Drawing.Size(680, 248)
        Me.tab_mbc84.TabIndex = 4
        Me.tab_mbc84.Text = "mbc-84"
        '
        'nud_mbc84_Rueck
        '
        Me.nud_mbc84_Rueck.Location = New System.Drawing.Point(270, 21)
        Me.nud_mbc84_Rueck.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mbc84_Rueck.Name = "nud_mbc84_Rueck"
        Me.nud_mbc84_Rueck.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_Rueck.TabIndex = 21
        Me.nud_mbc84_Rueck.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_mbc84_Hinweis
        '
        Me.lbl_mbc84_Hinweis.AutoSize = True
        Me.lbl_mbc84_Hinweis.Location = New System.Drawing.Point(199, 23)
        Me.lbl_mbc84_Hinweis.Name = "lbl_mbc84_Hinweis"
        Me.lbl_mbc84_Hinweis.Size = New System.Drawing.Size(65, 13)
        Me.lbl_mbc84_Hinweis.TabIndex = 20
        Me.lbl_mbc84_Hinweis.Text = "Meldezyklus"
        '
        'gb_mbc84_CH4
        '
        Me.gb_mbc84_CH4.Controls.Add(Me.txt_mbc84_adr_4)
        Me.gb_mbc84_CH4.Controls.Add(Me.nud_mbc84_Links_CH4)
        Me.gb_mbc84_CH4.Controls.Add(Me.lbl_mbc84_adr_CH4)
        Me.gb_mbc84_CH4.Controls.Add(Me.lbl_mbc84_Links_CH4)
        Me.gb_mbc84_CH4.Controls.Add(Me.nud_mbc84_Rechts_CH4)
        Me.gb_mbc84_CH4.Controls.Add(Me.lbl_mbc84_Rechts_CH4)
        Me.gb_mbc84_CH4.Controls.Add(Me.btn_mbc84_Weg_CH4)
        Me.gb_mbc84_CH4.Controls.Add(Me.nud_mbc84_Step_CH4)
        Me.gb_mbc84_CH4.Controls.Add(Me.lbl_mbc84_Step_CH4)
        Me.gb_mbc84_CH4.Location = New System.Drawing.Point(510, 62)
        Me.gb_mbc84_CH4.Name = "gb_mbc84_CH4"
        Me.gb_mbc84_CH4.Size = New System.Drawing.Size(155, 166)
        Me.gb_mbc84_CH4.TabIndex = 15
        Me.gb_mbc84_CH4.TabStop = False
        Me.gb_mbc84_CH4.Text = "Servo 4"
        '
        'txt_mbc84_adr_4
        '
        Me.txt_mbc84_adr_4.Location = New System.Drawing.Point(80, 23)
        Me.txt_mbc84_adr_4.Name = "txt_mbc84_adr_4"
        Me.txt_mbc84_adr_4.ReadOnly = True
        Me.txt_mbc84_adr_4.Size = New System.Drawing.Size(52, 20)
        Me.txt_mbc84_adr_4.TabIndex = 82
        '
        'nud_mbc84_Links_CH4
        '
        Me.nud_mbc84_Links_CH4.Location = New System.Drawing.Point(80, 52)
        Me.nud_mbc84_Links_CH4.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nud_mbc84_Links_CH4.Name = "nud_mbc84_Links_CH4"
        Me.nud_mbc84_Links_CH4.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_Links_CH4.TabIndex = 81
        Me.nud_mbc84_Links_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc84_Links_CH4.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'lbl_mbc84_adr_CH4
        '
        Me.lbl_mbc84_adr_CH4.AutoSize = True
        Me.lbl_mbc84_adr_CH4.Location = New System.Drawing.Point(22, 26)
        Me.lbl_mbc84_adr_CH4.Name = "lbl_mbc84_adr_CH4"
        Me.lbl_mbc84_adr_CH4.Size = New System.Drawing.Size(48, 13)
        Me.lbl_mbc84_adr_CH4.TabIndex = 81
        Me.lbl_mbc84_adr_CH4.Text = "Adresse:"
        '
        'lbl_mbc84_Links_CH4
        '
        Me.lbl_mbc84_Links_CH4.AutoSize = True
        Me.lbl_mbc84_Links_CH4.Location = New System.Drawing.Point(22, 81)
        Me.lbl_mbc84_Links_CH4.Name = "lbl_mbc84_Links_CH4"
        Me.lbl_mbc84_Links_CH4.Size = New System.Drawing.Size(33, 13)
        Me.lbl_mbc84_Links_CH4.TabIndex = 82
        Me.lbl_mbc84_Links_CH4.Text = "Grün:"
        '
        'nud_mbc84_Rechts_CH4
        '
        Me.nud_mbc84_Rechts_CH4.Location = New System.Drawing.Point(80, 79)
        Me.nud_mbc84_Rechts_CH4.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nud_mbc84_Rechts_CH4.Name = "nud_mbc84_Rechts_CH4"
        Me.nud_mbc84_Rechts_CH4.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_Rechts_CH4.TabIndex = 81
        Me.nud_mbc84_Rechts_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc84_Rechts_CH4.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'lbl_mbc84_Rechts_CH4
        '
        Me.lbl_mbc84_Rechts_CH4.AutoSize = True
        Me.lbl_mbc84_Rechts_CH4.Location = New System.Drawing.Point(22, 54)
        Me.lbl_mbc84_Rechts_CH4.Name = "lbl_mbc84_Rechts_CH4"
        Me.lbl_mbc84_Rechts_CH4.Size = New System.Drawing.Size(27, 13)
        Me.lbl_mbc84_Rechts_CH4.TabIndex = 82
        Me.lbl_mbc84_Rechts_CH4.Text = "Rot:"
        '
        'btn_mbc84_Weg_CH4
        '
        Me.btn_mbc84_Weg_CH4.Location = New System.Drawing.Point(23, 134)
        Me.btn_mbc84_Weg_CH4.Name = "btn_mbc84_Weg_CH4"
        Me.btn_mbc84_Weg_CH4.Size = New System.Drawing.Size(109, 26)
        Me.btn_mbc84_Weg_CH4.TabIndex = 75
        Me.btn_mbc84_Weg_CH4.Text = "Wegdiagramm"
        Me.btn_mbc84_Weg_CH4.UseVisualStyleBackColor = True
        '
        'nud_mbc84_Step_CH4
        '
        Me.nud_mbc84_Step_CH4.Location = New System.Drawing.Point(80, 105)
        Me.nud_mbc84_Step_CH4.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc84_Step_CH4.Name = "nud_mbc84_Step_CH4"
        Me.nud_mbc84_Step_CH4.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_Step_CH4.TabIndex = 8
        Me.nud_mbc84_Step_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc84_Step_CH4.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc84_Step_CH4
        '
        Me.lbl_mbc84_Step_CH4.AutoSize = True
        Me.lbl_mbc84_Step_CH4.Location = New System.Drawing.Point(22, 107)
        Me.lbl_mbc84_Step_CH4.Name = "lbl_mbc84_Step_CH4"
        Me.lbl_mbc84_Step_CH4.Size = New System.Drawing.Size(32, 13)
        Me.lbl_mbc84_Step_CH4.TabIndex = 9
        Me.lbl_mbc84_Step_CH4.Text = "Step:"
        '
        'gb_mbc84_CH3
        '
        Me.gb_mbc84_CH3.Controls.Add(Me.txt_mbc84_adr_3)
        Me.gb_mbc84_CH3.Controls.Add(Me.nud_mbc84_Links_CH3)
        Me.gb_mbc84_CH3.Controls.Add(Me.lbl_mbc84_adr_CH3)
        Me.gb_mbc84_CH3.Controls.Add(Me.lbl_mbc84_Links_CH3)
        Me.gb_mbc84_CH3.Controls.Add(Me.nud_mbc84_Rechts_CH3)
        Me.gb_mbc84_CH3.Controls.Add(Me.lbl_mbc84_Rechts_CH3)
        Me.gb_mbc84_CH3.Controls.Add(Me.btn_mbc84_Weg_CH3)
        Me.gb_mbc84_CH3.Controls.Add(Me.nud_mbc84_Step_CH3)
        Me.gb_mbc84_CH3.Controls.Add(Me.lbl_mbc84_Step_CH3)
        Me.gb_mbc84_CH3.Location = New System.Drawing.Point(344, 62)
        Me.gb_mbc84_CH3.Name = "gb_mbc84_CH3"
        Me.gb_mbc84_CH3.Size = New System.Drawing.Size(155, 166)
        Me.gb_mbc84_CH3.TabIndex = 16
        Me.gb_mbc84_CH3.TabStop = False
        Me.gb_mbc84_CH3.Text = "Servo 3"
        '
        'txt_mbc84_adr_3
        '
        Me.txt_mbc84_adr_3.Location = New System.Drawing.Point(80, 23)
        Me.txt_mbc84_adr_3.Name = "txt_mbc84_adr_3"
        Me.txt_mbc84_adr_3.ReadOnly = True
        Me.txt_mbc84_adr_3.Size = New System.Drawing.Size(53, 20)
        Me.txt_mbc84_adr_3.TabIndex = 80
        '
        'nud_mbc84_Links_CH3
        '
        Me.nud_mbc84_Links_CH3.Location = New System.Drawing.Point(80, 52)
        Me.nud_mbc84_Links_CH3.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nud_mbc84_Links_CH3.Name = "nud_mbc84_Links_CH3"
        Me.nud_mbc84_Links_CH3.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_Links_CH3.TabIndex = 79
        Me.nud_mbc84_Links_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc84_Links_CH3.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'lbl_mbc84_adr_CH3
        '
        Me.lbl_mbc84_adr_CH3.AutoSize = True
        Me.lbl_mbc84_adr_CH3.Location = New System.Drawing.Point(22, 26)
        Me.lbl_mbc84_adr_CH3.Name = "lbl_mbc84_adr_CH3"
        Me.lbl_mbc84_adr_CH3.Size = New System.Drawing.Size(48, 13)
        Me.lbl_mbc84_adr_CH3.TabIndex = 79
        Me.lbl_mbc84_adr_CH3.Text = "Adresse:"
        '
        'lbl_mbc84_Links_CH3
        '
        Me.lbl_mbc84_Links_CH3.AutoSize = True
        Me.lbl_mbc84_Links_CH3.Location = New System.Drawing.Point(22, 81)
        Me.lbl_mbc84_Links_CH3.Name = "lbl_mbc84_Links_CH3"
        Me.lbl_mbc84_Links_CH3.Size = New System.Drawing.Size(33, 13)
        Me.lbl_mbc84_Links_CH3.TabIndex = 80
        Me.lbl_mbc84_Links_CH3.Text = "Grün:"
        '
        'nud_mbc84_Rechts_CH3
        '
        Me.nud_mbc84_Rechts_CH3.Location = New System.Drawing.Point(80, 79)
        Me.nud_mbc84_Rechts_CH3.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nud_mbc84_Rechts_CH3.Name = "nud_mbc84_Rechts_CH3"
        Me.nud_mbc84_Rechts_CH3.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_Rechts_CH3.TabIndex = 79
        Me.nud_mbc84_Rechts_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc84_Rechts_CH3.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'lbl_mbc84_Rechts_CH3
        '
        Me.lbl_mbc84_Rechts_CH3.AutoSize = True
        Me.lbl_mbc84_Rechts_CH3.Location = New System.Drawing.Point(22, 54)
        Me.lbl_mbc84_Rechts_CH3.Name = "lbl_mbc84_Rechts_CH3"
        Me.lbl_mbc84_Rechts_CH3.Size = New System.Drawing.Size(27, 13)
        Me.lbl_mbc84_Rechts_CH3.TabIndex = 80
        Me.lbl_mbc84_Rechts_CH3.Text = "Rot:"
        '
        'btn_mbc84_Weg_CH3
        '
        Me.btn_mbc84_Weg_CH3.Location = New System.Drawing.Point(24, 134)
        Me.btn_mbc84_Weg_CH3.Name = "btn_mbc84_Weg_CH3"
        Me.btn_mbc84_Weg_CH3.Size = New System.Drawing.Size(109, 26)
        Me.btn_mbc84_Weg_CH3.TabIndex = 74
        Me.btn_mbc84_Weg_CH3.Text = "Wegdiagramm"
        Me.btn_mbc84_Weg_CH3.UseVisualStyleBackColor = True
        '
        'nud_mbc84_Step_CH3
        '
        Me.nud_mbc84_Step_CH3.Location = New System.Drawing.Point(80, 105)
        Me.nud_mbc84_Step_CH3.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc84_Step_CH3.Name = "nud_mbc84_Step_CH3"
        Me.nud_mbc84_Step_CH3.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_Step_CH3.TabIndex = 8
        Me.nud_mbc84_Step_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc84_Step_CH3.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc84_Step_CH3
        '
        Me.lbl_mbc84_Step_CH3.AutoSize = True
        Me.lbl_mbc84_Step_CH3.Location = New System.Drawing.Point(22, 107)
        Me.lbl_mbc84_Step_CH3.Name = "lbl_mbc84_Step_CH3"
        Me.lbl_mbc84_Step_CH3.Size = New System.Drawing.Size(32, 13)
        Me.lbl_mbc84_Step_CH3.TabIndex = 9
        Me.lbl_mbc84_Step_CH3.Text = "Step:"
        '
        'gb_mbc84_CH2
        '
        Me.gb_mbc84_CH2.Controls.Add(Me.txt_mbc84_adr_2)
        Me.gb_mbc84_CH2.Controls.Add(Me.nud_mbc84_Links_CH2)
        Me.gb_mbc84_CH2.Controls.Add(Me.lbl_mbc84_adr_CH2)
        Me.gb_mbc84_CH2.Controls.Add(Me.lbl_mbc84_Links_CH2)
        Me.gb_mbc84_CH2.Controls.Add(Me.nud_mbc84_Rechts_CH2)
        Me.gb_mbc84_CH2.Controls.Add(Me.lbl_mbc84_Rechts_CH2)
        Me.gb_mbc84_CH2.Controls.Add(Me.btn_mbc84_Weg_CH2)
        Me.gb_mbc84_CH2.Controls.Add(Me.nud_mbc84_Step_CH2)
        Me.gb_mbc84_CH2.Controls.Add(Me.lbl_mbc84_Step_CH2)
        Me.gb_mbc84_CH2.Location = New System.Drawing.Point(178, 62)
        Me.gb_mbc84_CH2.Name = "gb_mbc84_CH2"
        Me.gb_mbc84_CH2.Size = New System.Drawing.Size(155, 166)
        Me.gb_mbc84_CH2.TabIndex = 17
        Me.gb_mbc84_CH2.TabStop = False
        Me.gb_mbc84_CH2.Text = "Servo 2"
        '
        'txt_mbc84_adr_2
        '
        Me.txt_mbc84_adr_2.Location = New System.Drawing.Point(80, 23)
        Me.txt_mbc84_adr_2.Name = "txt_mbc84_adr_2"
        Me.txt_mbc84_adr_2.ReadOnly = True
        Me.txt_mbc84_adr_2.Size = New System.Drawing.Size(53, 20)
        Me.txt_mbc84_adr_2.TabIndex = 78
        '
        'nud_mbc84_Links_CH2
        '
        Me.nud_mbc84_Links_CH2.Location = New System.Drawing.Point(80, 52)
        Me.nud_mbc84_Links_CH2.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nud_mbc84_Links_CH2.Name = "nud_mbc84_Links_CH2"
        Me.nud_mbc84_Links_CH2.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_Links_CH2.TabIndex = 77
        Me.nud_mbc84_Links_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc84_Links_CH2.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'lbl_mbc84_adr_CH2
        '
        Me.lbl_mbc84_adr_CH2.AutoSize = True
        Me.lbl_mbc84_adr_CH2.Location = New System.Drawing.Point(22, 26)
        Me.lbl_mbc84_adr_CH2.Name = "lbl_mbc84_adr_CH2"
        Me.lbl_mbc84_adr_CH2.Size = New System.Drawing.Size(48, 13)
        Me.lbl_mbc84_adr_CH2.TabIndex = 77
        Me.lbl_mbc84_adr_CH2.Text = "Adresse:"
        '
        'lbl_mbc84_Links_CH2
        '
        Me.lbl_mbc84_Links_CH2.AutoSize = True
        Me.lbl_mbc84_Links_CH2.Location = New System.Drawing.Point(22, 81)
        Me.lbl_mbc84_Links_CH2.Name = "lbl_mbc84_Links_CH2"
        Me.lbl_mbc84_Links_CH2.Size = New System.Drawing.Size(33, 13)
        Me.lbl_mbc84_Links_CH2.TabIndex = 78
        Me.lbl_mbc84_Links_CH2.Text = "Grün:"
        '
        'nud_mbc84_Rechts_CH2
        '
        Me.nud_mbc84_Rechts_CH2.Location = New System.Drawing.Point(80, 79)
        Me.nud_mbc84_Rechts_CH2.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nud_mbc84_Rechts_CH2.Name = "nud_mbc84_Rechts_CH2"
        Me.nud_mbc84_Rechts_CH2.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_Rechts_CH2.TabIndex = 77
        Me.nud_mbc84_Rechts_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc84_Rechts_CH2.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'lbl_mbc84_Rechts_CH2
        '
        Me.lbl_mbc84_Rechts_CH2.AutoSize = True
        Me.lbl_mbc84_Rechts_CH2.Location = New System.Drawing.Point(22, 54)
        Me.lbl_mbc84_Rechts_CH2.Name = "lbl_mbc84_Rechts_CH2"
        Me.lbl_mbc84_Rechts_CH2.Size = New System.Drawing.Size(27, 13)
        Me.lbl_mbc84_Rechts_CH2.TabIndex = 78
        Me.lbl_mbc84_Rechts_CH2.Text = "Rot:"
        '
        'btn_mbc84_Weg_CH2
        '
        Me.btn_mbc84_Weg_CH2.Location = New System.Drawing.Point(24, 134)
        Me.btn_mbc84_Weg_CH2.Name = "btn_mbc84_Weg_CH2"
        Me.btn_mbc84_Weg_CH2.Size = New System.Drawing.Size(109, 26)
        Me.btn_mbc84_Weg_CH2.TabIndex = 73
        Me.btn_mbc84_Weg_CH2.Text = "Wegdiagramm"
        Me.btn_mbc84_Weg_CH2.UseVisualStyleBackColor = True
        '
        'nud_mbc84_Step_CH2
        '
        Me.nud_mbc84_Step_CH2.Location = New System.Drawing.Point(80, 105)
        Me.nud_mbc84_Step_CH2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc84_Step_CH2.Name = "nud_mbc84_Step_CH2"
        Me.nud_mbc84_Step_CH2.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_Step_CH2.TabIndex = 8
        Me.nud_mbc84_Step_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc84_Step_CH2.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc84_Step_CH2
        '
        Me.lbl_mbc84_Step_CH2.AutoSize = True
        Me.lbl_mbc84_Step_CH2.Location = New System.Drawing.Point(22, 107)
        Me.lbl_mbc84_Step_CH2.Name = "lbl_mbc84_Step_CH2"
        Me.lbl_mbc84_Step_CH2.Size = New System.Drawing.Size(32, 13)
        Me.lbl_mbc84_Step_CH2.TabIndex = 9
        Me.lbl_mbc84_Step_CH2.Text = "Step:"
        '
        'gb_mbc84_CH1
        '
        Me.gb_mbc84_CH1.Controls.Add(Me.txt_mbc84_adr_1)
        Me.gb_mbc84_CH1.Controls.Add(Me.nud_mbc84_Links_CH1)
        Me.gb_mbc84_CH1.Controls.Add(Me.lbl_mbc84_adr_CH1)
        Me.gb_mbc84_CH1.Controls.Add(Me.lbl_mbc84_Links_CH1)
        Me.gb_mbc84_CH1.Controls.Add(Me.nud_mbc84_Rechts_CH1)
        Me.gb_mbc84_CH1.Controls.Add(Me.lbl_mbc84_Rechts_CH1)
        Me.gb_mbc84_CH1.Controls.Add(Me.btn_mbc84_Weg_CH1)
        Me.gb_mbc84_CH1.Controls.Add(Me.nud_mbc84_Step_CH1)
        Me.gb_mbc84_CH1.Controls.Add(Me.lbl_mbc84_Step_CH1)
        Me.gb_mbc84_CH1.Location = New System.Drawing.Point(12, 62)
        Me.gb_mbc84_CH1.Name = "gb_mbc84_CH1"
        Me.gb_mbc84_CH1.Size = New System.Drawing.Size(155, 166)
        Me.gb_mbc84_CH1.TabIndex = 14
        Me.gb_mbc84_CH1.TabStop = False
        Me.gb_mbc84_CH1.Text = "Servo 1"
        '
        'txt_mbc84_adr_1
        '
        Me.txt_mbc84_adr_1.Location = New System.Drawing.Point(79, 23)
        Me.txt_mbc84_adr_1.Name = "txt_mbc84_adr_1"
        Me.txt_mbc84_adr_1.ReadOnly = True
        Me.txt_mbc84_adr_1.Size = New System.Drawing.Size(54, 20)
        Me.txt_mbc84_adr_1.TabIndex = 19
        '
        'nud_mbc84_Links_CH1
        '
        Me.nud_mbc84_Links_CH1.Location = New System.Drawing.Point(80, 52)
        Me.nud_mbc84_Links_CH1.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nud_mbc84_Links_CH1.Name = "nud_mbc84_Links_CH1"
        Me.nud_mbc84_Links_CH1.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_Links_CH1.TabIndex = 75
        Me.nud_mbc84_Links_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc84_Links_CH1.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'lbl_mbc84_adr_CH1
        '
        Me.lbl_mbc84_adr_CH1.AutoSize = True
        Me.lbl_mbc84_adr_CH1.Location = New System.Drawing.Point(21, 26)
        Me.lbl_mbc84_adr_CH1.Name = "lbl_mbc84_adr_CH1"
        Me.lbl_mbc84_adr_CH1.Size = New System.Drawing.Size(48, 13)
        Me.lbl_mbc84_adr_CH1.TabIndex = 18
        Me.lbl_mbc84_adr_CH1.Text = "Adresse:"
        '
        'lbl_mbc84_Links_CH1
        '
        Me.lbl_mbc84_Links_CH1.AutoSize = True
        Me.lbl_mbc84_Links_CH1.Location = New System.Drawing.Point(21, 81)
        Me.lbl_mbc84_Links_CH1.Name = "lbl_mbc84_Links_CH1"
        Me.lbl_mbc84_Links_CH1.Size = New System.Drawing.Size(33, 13)
        Me.lbl_mbc84_Links_CH1.TabIndex = 76
        Me.lbl_mbc84_Links_CH1.Text = "Grün:"
        '
        'nud_mbc84_Rechts_CH1
        '
        Me.nud_mbc84_Rechts_CH1.Location = New System.Drawing.Point(80, 79)
        Me.nud_mbc84_Rechts_CH1.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nud_mbc84_Rechts_CH1.Name = "nud_mbc84_Rechts_CH1"
        Me.nud_mbc84_Rechts_CH1.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_Rechts_CH1.TabIndex = 73
        Me.nud_mbc84_Rechts_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc84_Rechts_CH1.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'lbl_mbc84_Rechts_CH1
        '
        Me.lbl_mbc84_Rechts_CH1.AutoSize = True
        Me.lbl_mbc84_Rechts_CH1.Location = New System.Drawing.Point(21, 54)
        Me.lbl_mbc84_Rechts_CH1.Name = "lbl_mbc84_Rechts_CH1"
        Me.lbl_mbc84_Rechts_CH1.Size = New System.Drawing.Size(27, 13)
        Me.lbl_mbc84_Rechts_CH1.TabIndex = 74
        Me.lbl_mbc84_Rechts_CH1.Text = "Rot:"
        '
        'btn_mbc84_Weg_CH1
        '
        Me.btn_mbc84_Weg_CH1.Location = New System.Drawing.Point(24, 134)
        Me.btn_mbc84_Weg_CH1.Name = "btn_mbc84_Weg_CH1"
        Me.btn_mbc84_Weg_CH1.Size = New System.Drawing.Size(109, 26)
        Me.btn_mbc84_Weg_CH1.TabIndex = 72
        Me.btn_mbc84_Weg_CH1.Text = "Wegdiagramm"
        Me.btn_mbc84_Weg_CH1.UseVisualStyleBackColor = True
        '
        'nud_mbc84_Step_CH1
        '
        Me.nud_mbc84_Step_CH1.Location = New System.Drawing.Point(80, 105)
        Me.nud_mbc84_Step_CH1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc84_Step_CH1.Name = "nud_mbc84_Step_CH1"
        Me.nud_mbc84_Step_CH1.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_Step_CH1.TabIndex = 8
        Me.nud_mbc84_Step_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc84_Step_CH1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc84_Step_CH1
        '
        Me.lbl_mbc84_Step_CH1.AutoSize = True
        Me.lbl_mbc84_Step_CH1.Location = New System.Drawing.Point(22, 107)
        Me.lbl_mbc84_Step_CH1.Name = "lbl_mbc84_Step_CH1"
        Me.lbl_mbc84_Step_CH1.Size = New System.Drawing.Size(32, 13)
        Me.lbl_mbc84_Step_CH1.TabIndex = 9
        Me.lbl_mbc84_Step_CH1.Text = "Step:"
        '
        'nud_mbc84_MMAddr
        '
        Me.nud_mbc84_MMAddr.Hexadecimal = True
        Me.nud_mbc84_MMAddr.Increment = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nud_mbc84_MMAddr.Location = New System.Drawing.Point(108, 21)
        Me.nud_mbc84_MMAddr.Maximum = New Decimal(New Integer() {13308, 0, 0, 0})
        Me.nud_mbc84_MMAddr.Minimum = New Decimal(New Integer() {12288, 0, 0, 0})
        Me.nud_mbc84_MMAddr.Name = "nud_mbc84_MMAddr"
        Me.nud_mbc84_MMAddr.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc84_MMAddr.TabIndex = 9
        Me.nud_mbc84_MMAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc84_MMAddr.Value = New Decimal(New Integer() {12288, 0, 0, 0})
        '
        'lbl_mbc84_LocID
        '
        Me.lbl_mbc84_LocID.AutoSize = True
        Me.lbl_mbc84_LocID.Location = New System.Drawing.Point(14, 23)
        Me.lbl_mbc84_LocID.Name = "lbl_mbc84_LocID"
        Me.lbl_mbc84_LocID.Size = New System.Drawing.Size(75, 13)
        Me.lbl_mbc84_LocID.TabIndex = 7
        Me.lbl_mbc84_LocID.Text = "Loc-ID in HEX"
        '
        'tab_mbc85
        '
        Me.tab_mbc85.BackColor = System.Drawing.Color.White
        Me.tab_mbc85.Controls.Add(Me.btn_mbc85_Winkel)
        Me.tab_mbc85.Controls.Add(Me.gb_mbc85_DS_Integrator)
        Me.tab_mbc85.Controls.Add(Me.gb_mbc85_MMLok)
        Me.tab_mbc85.Controls.Add(Me.lbl_mbc85_bis)
        Me.tab_mbc85.Controls.Add(Me.txt_mbc85_kontakt2cs2)
        Me.tab_mbc85.Controls.Add(Me.txt_mbc85_kontakt1cs2)
        Me.tab_mbc85.Controls.Add(Me.lbl_mbc85_Kontakte)
        Me.tab_mbc85.Controls.Add(Me.txt_mbc85_BusNr)
        Me.tab_mbc85.Controls.Add(Me.lbl_mbc85_BusNr)
        Me.tab_mbc85.Controls.Add(Me.nud_mbc85_S88ModNr)
        Me.tab_mbc85.Controls.Add(Me.lbl_mbc85_ModulNr)
        Me.tab_mbc85.Controls.Add(Me.gb_mbc85_Integrator)
        Me.tab_mbc85.Location = New System.Drawing.Point(4, 22)
        Me.tab_mbc85.Name = "tab_mbc85"
        Me.tab_mbc85.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_mbc85.Size = New System.Drawing.Size(680, 248)
        Me.tab_mbc85.TabIndex = 5
        Me.tab_mbc85.Text = "mbc-85"
        '
        'btn_mbc85_Winkel
        '
        Me.btn_mbc85_Winkel.Location = New System.Drawing.Point(519, 189)
        Me.btn_mbc85_Winkel.Name = "btn_mbc85_Winkel"
        Me.btn_mbc85_Winkel.Size = New System.Drawing.Size(136, 27)
        Me.btn_mbc85_Winkel.TabIndex = 188
        Me.btn_mbc85_Winkel.Text = "Button1"
        Me.btn_mbc85_Winkel.UseVisualStyleBackColor = True
        '
        'gb_mbc85_DS_Integrator
        '
        Me.gb_mbc85_DS_Integrator.Controls.Add(Me.lbl_mbc85_P11)
        Me.gb_mbc85_DS_Integrator.Controls.Add(Me.lbl_mbc85_P11a)
        Me.gb_mbc85_DS_Integrator.Controls.Add(Me.nud_mbc85_T_P11)
        Me.gb_mbc85_DS_Integrator.Location = New System.Drawing.Point(320, 62)
        Me.gb_mbc85_DS_Integrator.Name = "gb_mbc85_DS_Integrator"
        Me.gb_mbc85_DS_Integrator.Size = New System.Drawing.Size(173, 51)
        Me.gb_mbc85_DS_Integrator.TabIndex = 187
        Me.gb_mbc85_DS_Integrator.TabStop = False
        Me.gb_mbc85_DS_Integrator.Text = "Drehscheibe Integrator"
        '
        'lbl_mbc85_P11
        '
        Me.lbl_mbc85_P11.AutoSize = True
        Me.lbl_mbc85_P11.Location = New System.Drawing.Point(12, 24)
        Me.lbl_mbc85_P11.Name = "lbl_mbc85_P11"
        Me.lbl_mbc85_P11.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc85_P11.TabIndex = 182
        Me.lbl_mbc85_P11.Text = "P11:"
        '
        'lbl_mbc85_P11a
        '
        Me.lbl_mbc85_P11a.AutoSize = True
        Me.lbl_mbc85_P11a.Location = New System.Drawing.Point(69, 23)
        Me.lbl_mbc85_P11a.Name = "lbl_mbc85_P11a"
        Me.lbl_mbc85_P11a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc85_P11a.TabIndex = 166
        Me.lbl_mbc85_P11a.Text = "[ms]"
        '
        'nud_mbc85_T_P11
        '
        Me.nud_mbc85_T_P11.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P11.Location = New System.Drawing.Point(101, 21)
        Me.nud_mbc85_T_P11.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc85_T_P11.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P11.Name = "nud_mbc85_T_P11"
        Me.nud_mbc85_T_P11.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_T_P11.TabIndex = 166
        Me.nud_mbc85_T_P11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_T_P11.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'gb_mbc85_MMLok
        '
        Me.gb_mbc85_MMLok.Controls.Add(Me.nud_mbc85_MMSpeed)
        Me.gb_mbc85_MMLok.Controls.Add(Me.lbl_mbc85_MMSpeed)
        Me.gb_mbc85_MMLok.Controls.Add(Me.lbl_mbc85_MMLok)
        Me.gb_mbc85_MMLok.Controls.Add(Me.nud_mbc85_MMLok)
        Me.gb_mbc85_MMLok.Location = New System.Drawing.Point(320, 119)
        Me.gb_mbc85_MMLok.Name = "gb_mbc85_MMLok"
        Me.gb_mbc85_MMLok.Size = New System.Drawing.Size(173, 110)
        Me.gb_mbc85_MMLok.TabIndex = 184
        Me.gb_mbc85_MMLok.TabStop = False
        Me.gb_mbc85_MMLok.Text = "Mfx-Lok"
        '
        'nud_mbc85_MMSpeed
        '
        Me.nud_mbc85_MMSpeed.Location = New System.Drawing.Point(101, 74)
        Me.nud_mbc85_MMSpeed.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.nud_mbc85_MMSpeed.Name = "nud_mbc85_MMSpeed"
        Me.nud_mbc85_MMSpeed.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_MMSpeed.TabIndex = 32
        Me.nud_mbc85_MMSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_MMSpeed.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbl_mbc85_MMSpeed
        '
        Me.lbl_mbc85_MMSpeed.AutoSize = True
        Me.lbl_mbc85_MMSpeed.Location = New System.Drawing.Point(9, 76)
        Me.lbl_mbc85_MMSpeed.Name = "lbl_mbc85_MMSpeed"
        Me.lbl_mbc85_MMSpeed.Size = New System.Drawing.Size(38, 13)
        Me.lbl_mbc85_MMSpeed.TabIndex = 31
        Me.lbl_mbc85_MMSpeed.Text = "Speed"
        '
        'lbl_mbc85_MMLok
        '
        Me.lbl_mbc85_MMLok.AutoSize = True
        Me.lbl_mbc85_MMLok.Location = New System.Drawing.Point(9, 32)
        Me.lbl_mbc85_MMLok.Name = "lbl_mbc85_MMLok"
        Me.lbl_mbc85_MMLok.Size = New System.Drawing.Size(45, 13)
        Me.lbl_mbc85_MMLok.TabIndex = 30
        Me.lbl_mbc85_MMLok.Text = "Adresse"
        '
        'nud_mbc85_MMLok
        '
        Me.nud_mbc85_MMLok.Location = New System.Drawing.Point(101, 30)
        Me.nud_mbc85_MMLok.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_mbc85_MMLok.Name = "nud_mbc85_MMLok"
        Me.nud_mbc85_MMLok.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_MMLok.TabIndex = 29
        Me.nud_mbc85_MMLok.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_MMLok.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbl_mbc85_bis
        '
        Me.lbl_mbc85_bis.AutoSize = True
        Me.lbl_mbc85_bis.Location = New System.Drawing.Point(373, 26)
        Me.lbl_mbc85_bis.Name = "lbl_mbc85_bis"
        Me.lbl_mbc85_bis.Size = New System.Drawing.Size(10, 13)
        Me.lbl_mbc85_bis.TabIndex = 178
        Me.lbl_mbc85_bis.Text = "-"
        '
        'txt_mbc85_kontakt2cs2
        '
        Me.txt_mbc85_kontakt2cs2.Location = New System.Drawing.Point(387, 23)
        Me.txt_mbc85_kontakt2cs2.Name = "txt_mbc85_kontakt2cs2"
        Me.txt_mbc85_kontakt2cs2.ReadOnly = True
        Me.txt_mbc85_kontakt2cs2.Size = New System.Drawing.Size(41, 20)
        Me.txt_mbc85_kontakt2cs2.TabIndex = 177
        '
        'txt_mbc85_kontakt1cs2
        '
        Me.txt_mbc85_kontakt1cs2.Location = New System.Drawing.Point(327, 23)
        Me.txt_mbc85_kontakt1cs2.Name = "txt_mbc85_kontakt1cs2"
        Me.txt_mbc85_kontakt1cs2.ReadOnly = True
        Me.txt_mbc85_kontakt1cs2.Size = New System.Drawing.Size(40, 20)
        Me.txt_mbc85_kontakt1cs2.TabIndex = 176
        '
        'lbl_mbc85_Kontakte
        '
        Me.lbl_mbc85_Kontakte.AutoSize = True
        Me.lbl_mbc85_Kontakte.Location = New System.Drawing.Point(249, 26)
        Me.lbl_mbc85_Kontakte.Name = "lbl_mbc85_Kontakte"
        Me.lbl_mbc85_Kontakte.Size = New System.Drawing.Size(73, 13)
        Me.lbl_mbc85_Kontakte.TabIndex = 175
        Me.lbl_mbc85_Kontakte.Text = "Kontakte CS2"
        '
        'txt_mbc85_BusNr
        '
        Me.txt_mbc85_BusNr.Location = New System.Drawing.Point(200, 23)
        Me.txt_mbc85_BusNr.Name = "txt_mbc85_BusNr"
        Me.txt_mbc85_BusNr.ReadOnly = True
        Me.txt_mbc85_BusNr.Size = New System.Drawing.Size(25, 20)
        Me.txt_mbc85_BusNr.TabIndex = 174
        '
        'lbl_mbc85_BusNr
        '
        Me.lbl_mbc85_BusNr.AutoSize = True
        Me.lbl_mbc85_BusNr.Location = New System.Drawing.Point(161, 25)
        Me.lbl_mbc85_BusNr.Name = "lbl_mbc85_BusNr"
        Me.lbl_mbc85_BusNr.Size = New System.Drawing.Size(36, 13)
        Me.lbl_mbc85_BusNr.TabIndex = 173
        Me.lbl_mbc85_BusNr.Text = "BusNr"
        '
        'nud_mbc85_S88ModNr
        '
        Me.nud_mbc85_S88ModNr.Location = New System.Drawing.Point(67, 23)
        Me.nud_mbc85_S88ModNr.Maximum = New Decimal(New Integer() {93, 0, 0, 0})
        Me.nud_mbc85_S88ModNr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mbc85_S88ModNr.Name = "nud_mbc85_S88ModNr"
        Me.nud_mbc85_S88ModNr.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_S88ModNr.TabIndex = 123
        Me.nud_mbc85_S88ModNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_S88ModNr.Value = New Decimal(New Integer() {62, 0, 0, 0})
        '
        'lbl_mbc85_ModulNr
        '
        Me.lbl_mbc85_ModulNr.AutoSize = True
        Me.lbl_mbc85_ModulNr.Location = New System.Drawing.Point(15, 25)
        Me.lbl_mbc85_ModulNr.Name = "lbl_mbc85_ModulNr"
        Me.lbl_mbc85_ModulNr.Size = New System.Drawing.Size(47, 13)
        Me.lbl_mbc85_ModulNr.TabIndex = 122
        Me.lbl_mbc85_ModulNr.Text = "ModulNr"
        '
        'gb_mbc85_Integrator
        '
        Me.gb_mbc85_Integrator.Controls.Add(Me.nud_mbc85_T_P05)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P05a)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P05)
        Me.gb_mbc85_Integrator.Controls.Add(Me.nud_mbc85_T_P06)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P06a)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P06)
        Me.gb_mbc85_Integrator.Controls.Add(Me.nud_mbc85_T_P04)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P04)
        Me.gb_mbc85_Integrator.Controls.Add(Me.nud_mbc85_T_P08)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P04a)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P08)
        Me.gb_mbc85_Integrator.Controls.Add(Me.nud_mbc85_T_P03)
        Me.gb_mbc85_Integrator.Controls.Add(Me.nud_mbc85_T_P07)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P03)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P08a)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P03a)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P07a)
        Me.gb_mbc85_Integrator.Controls.Add(Me.nud_mbc85_T_P02)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P07)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P02)
        Me.gb_mbc85_Integrator.Controls.Add(Me.nud_mbc85_T_P10)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P02a)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P10)
        Me.gb_mbc85_Integrator.Controls.Add(Me.nud_mbc85_T_P01)
        Me.gb_mbc85_Integrator.Controls.Add(Me.nud_mbc85_T_P09)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P01)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P10a)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P01a)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P09a)
        Me.gb_mbc85_Integrator.Controls.Add(Me.lbl_mbc85_P09)
        Me.gb_mbc85_Integrator.Location = New System.Drawing.Point(18, 62)
        Me.gb_mbc85_Integrator.Name = "gb_mbc85_Integrator"
        Me.gb_mbc85_Integrator.Size = New System.Drawing.Size(284, 167)
        Me.gb_mbc85_Integrator.TabIndex = 172
        Me.gb_mbc85_Integrator.TabStop = False
        Me.gb_mbc85_Integrator.Text = "Integrator"
        '
        'nud_mbc85_T_P05
        '
        Me.nud_mbc85_T_P05.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P05.Location = New System.Drawing.Point(49, 132)
        Me.nud_mbc85_T_P05.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc85_T_P05.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P05.Name = "nud_mbc85_T_P05"
        Me.nud_mbc85_T_P05.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_T_P05.TabIndex = 127
        Me.nud_mbc85_T_P05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_T_P05.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc85_P05a
        '
        Me.lbl_mbc85_P05a.AutoSize = True
        Me.lbl_mbc85_P05a.Location = New System.Drawing.Point(108, 134)
        Me.lbl_mbc85_P05a.Name = "lbl_mbc85_P05a"
        Me.lbl_mbc85_P05a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc85_P05a.TabIndex = 129
        Me.lbl_mbc85_P05a.Text = "[ms]"
        '
        'lbl_mbc85_P05
        '
        Me.lbl_mbc85_P05.AutoSize = True
        Me.lbl_mbc85_P05.Location = New System.Drawing.Point(12, 134)
        Me.lbl_mbc85_P05.Name = "lbl_mbc85_P05"
        Me.lbl_mbc85_P05.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc85_P05.TabIndex = 128
        Me.lbl_mbc85_P05.Text = "P05:"
        '
        'nud_mbc85_T_P06
        '
        Me.nud_mbc85_T_P06.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P06.Location = New System.Drawing.Point(180, 23)
        Me.nud_mbc85_T_P06.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc85_T_P06.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P06.Name = "nud_mbc85_T_P06"
        Me.nud_mbc85_T_P06.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_T_P06.TabIndex = 139
        Me.nud_mbc85_T_P06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_T_P06.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc85_P06a
        '
        Me.lbl_mbc85_P06a.AutoSize = True
        Me.lbl_mbc85_P06a.Location = New System.Drawing.Point(239, 25)
        Me.lbl_mbc85_P06a.Name = "lbl_mbc85_P06a"
        Me.lbl_mbc85_P06a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc85_P06a.TabIndex = 141
        Me.lbl_mbc85_P06a.Text = "[ms]"
        '
        'lbl_mbc85_P06
        '
        Me.lbl_mbc85_P06.AutoSize = True
        Me.lbl_mbc85_P06.Location = New System.Drawing.Point(143, 25)
        Me.lbl_mbc85_P06.Name = "lbl_mbc85_P06"
        Me.lbl_mbc85_P06.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc85_P06.TabIndex = 140
        Me.lbl_mbc85_P06.Text = "P06:"
        '
        'nud_mbc85_T_P04
        '
        Me.nud_mbc85_T_P04.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P04.Location = New System.Drawing.Point(49, 106)
        Me.nud_mbc85_T_P04.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc85_T_P04.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P04.Name = "nud_mbc85_T_P04"
        Me.nud_mbc85_T_P04.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_T_P04.TabIndex = 160
        Me.nud_mbc85_T_P04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_T_P04.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc85_P04
        '
        Me.lbl_mbc85_P04.AutoSize = True
        Me.lbl_mbc85_P04.Location = New System.Drawing.Point(12, 108)
        Me.lbl_mbc85_P04.Name = "lbl_mbc85_P04"
        Me.lbl_mbc85_P04.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc85_P04.TabIndex = 161
        Me.lbl_mbc85_P04.Text = "P04:"
        '
        'nud_mbc85_T_P08
        '
        Me.nud_mbc85_T_P08.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P08.Location = New System.Drawing.Point(180, 79)
        Me.nud_mbc85_T_P08.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc85_T_P08.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P08.Name = "nud_mbc85_T_P08"
        Me.nud_mbc85_T_P08.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_T_P08.TabIndex = 163
        Me.nud_mbc85_T_P08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_T_P08.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc85_P04a
        '
        Me.lbl_mbc85_P04a.AutoSize = True
        Me.lbl_mbc85_P04a.Location = New System.Drawing.Point(108, 108)
        Me.lbl_mbc85_P04a.Name = "lbl_mbc85_P04a"
        Me.lbl_mbc85_P04a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc85_P04a.TabIndex = 162
        Me.lbl_mbc85_P04a.Text = "[ms]"
        '
        'lbl_mbc85_P08
        '
        Me.lbl_mbc85_P08.AutoSize = True
        Me.lbl_mbc85_P08.Location = New System.Drawing.Point(143, 81)
        Me.lbl_mbc85_P08.Name = "lbl_mbc85_P08"
        Me.lbl_mbc85_P08.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc85_P08.TabIndex = 164
        Me.lbl_mbc85_P08.Text = "P08:"
        '
        'nud_mbc85_T_P03
        '
        Me.nud_mbc85_T_P03.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P03.Location = New System.Drawing.Point(49, 79)
        Me.nud_mbc85_T_P03.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc85_T_P03.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P03.Name = "nud_mbc85_T_P03"
        Me.nud_mbc85_T_P03.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_T_P03.TabIndex = 148
        Me.nud_mbc85_T_P03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_T_P03.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nud_mbc85_T_P07
        '
        Me.nud_mbc85_T_P07.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P07.Location = New System.Drawing.Point(180, 51)
        Me.nud_mbc85_T_P07.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc85_T_P07.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P07.Name = "nud_mbc85_T_P07"
        Me.nud_mbc85_T_P07.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_T_P07.TabIndex = 151
        Me.nud_mbc85_T_P07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_T_P07.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc85_P03
        '
        Me.lbl_mbc85_P03.AutoSize = True
        Me.lbl_mbc85_P03.Location = New System.Drawing.Point(12, 81)
        Me.lbl_mbc85_P03.Name = "lbl_mbc85_P03"
        Me.lbl_mbc85_P03.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc85_P03.TabIndex = 149
        Me.lbl_mbc85_P03.Text = "P03:"
        '
        'lbl_mbc85_P08a
        '
        Me.lbl_mbc85_P08a.AutoSize = True
        Me.lbl_mbc85_P08a.Location = New System.Drawing.Point(239, 81)
        Me.lbl_mbc85_P08a.Name = "lbl_mbc85_P08a"
        Me.lbl_mbc85_P08a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc85_P08a.TabIndex = 165
        Me.lbl_mbc85_P08a.Text = "[ms]"
        '
        'lbl_mbc85_P03a
        '
        Me.lbl_mbc85_P03a.AutoSize = True
        Me.lbl_mbc85_P03a.Location = New System.Drawing.Point(108, 81)
        Me.lbl_mbc85_P03a.Name = "lbl_mbc85_P03a"
        Me.lbl_mbc85_P03a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc85_P03a.TabIndex = 150
        Me.lbl_mbc85_P03a.Text = "[ms]"
        '
        'lbl_mbc85_P07a
        '
        Me.lbl_mbc85_P07a.AutoSize = True
        Me.lbl_mbc85_P07a.Location = New System.Drawing.Point(239, 53)
        Me.lbl_mbc85_P07a.Name = "lbl_mbc85_P07a"
        Me.lbl_mbc85_P07a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc85_P07a.TabIndex = 153
        Me.lbl_mbc85_P07a.Text = "[ms]"
        '
        'nud_mbc85_T_P02
        '
        Me.nud_mbc85_T_P02.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P02.Location = New System.Drawing.Point(49, 51)
        Me.nud_mbc85_T_P02.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc85_T_P02.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P02.Name = "nud_mbc85_T_P02"
        Me.nud_mbc85_T_P02.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_T_P02.TabIndex = 136
        Me.nud_mbc85_T_P02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_T_P02.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc85_P07
        '
        Me.lbl_mbc85_P07.AutoSize = True
        Me.lbl_mbc85_P07.Location = New System.Drawing.Point(143, 53)
        Me.lbl_mbc85_P07.Name = "lbl_mbc85_P07"
        Me.lbl_mbc85_P07.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc85_P07.TabIndex = 152
        Me.lbl_mbc85_P07.Text = "P07:"
        '
        'lbl_mbc85_P02
        '
        Me.lbl_mbc85_P02.AutoSize = True
        Me.lbl_mbc85_P02.Location = New System.Drawing.Point(12, 53)
        Me.lbl_mbc85_P02.Name = "lbl_mbc85_P02"
        Me.lbl_mbc85_P02.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc85_P02.TabIndex = 137
        Me.lbl_mbc85_P02.Text = "P02:"
        '
        'nud_mbc85_T_P10
        '
        Me.nud_mbc85_T_P10.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P10.Location = New System.Drawing.Point(180, 132)
        Me.nud_mbc85_T_P10.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc85_T_P10.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P10.Name = "nud_mbc85_T_P10"
        Me.nud_mbc85_T_P10.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_T_P10.TabIndex = 142
        Me.nud_mbc85_T_P10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_T_P10.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc85_P02a
        '
        Me.lbl_mbc85_P02a.AutoSize = True
        Me.lbl_mbc85_P02a.Location = New System.Drawing.Point(108, 53)
        Me.lbl_mbc85_P02a.Name = "lbl_mbc85_P02a"
        Me.lbl_mbc85_P02a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc85_P02a.TabIndex = 138
        Me.lbl_mbc85_P02a.Text = "[ms]"
        '
        'lbl_mbc85_P10
        '
        Me.lbl_mbc85_P10.AutoSize = True
        Me.lbl_mbc85_P10.Location = New System.Drawing.Point(143, 134)
        Me.lbl_mbc85_P10.Name = "lbl_mbc85_P10"
        Me.lbl_mbc85_P10.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc85_P10.TabIndex = 143
        Me.lbl_mbc85_P10.Text = "P10:"
        '
        'nud_mbc85_T_P01
        '
        Me.nud_mbc85_T_P01.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P01.Location = New System.Drawing.Point(49, 23)
        Me.nud_mbc85_T_P01.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc85_T_P01.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P01.Name = "nud_mbc85_T_P01"
        Me.nud_mbc85_T_P01.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_T_P01.TabIndex = 124
        Me.nud_mbc85_T_P01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_T_P01.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nud_mbc85_T_P09
        '
        Me.nud_mbc85_T_P09.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P09.Location = New System.Drawing.Point(180, 106)
        Me.nud_mbc85_T_P09.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.nud_mbc85_T_P09.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc85_T_P09.Name = "nud_mbc85_T_P09"
        Me.nud_mbc85_T_P09.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc85_T_P09.TabIndex = 130
        Me.nud_mbc85_T_P09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc85_T_P09.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl_mbc85_P01
        '
        Me.lbl_mbc85_P01.AutoSize = True
        Me.lbl_mbc85_P01.Location = New System.Drawing.Point(12, 25)
        Me.lbl_mbc85_P01.Name = "lbl_mbc85_P01"
        Me.lbl_mbc85_P01.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc85_P01.TabIndex = 125
        Me.lbl_mbc85_P01.Text = "P01:"
        '
        'lbl_mbc85_P10a
        '
        Me.lbl_mbc85_P10a.AutoSize = True
        Me.lbl_mbc85_P10a.Location = New System.Drawing.Point(239, 134)
        Me.lbl_mbc85_P10a.Name = "lbl_mbc85_P10a"
        Me.lbl_mbc85_P10a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc85_P10a.TabIndex = 144
        Me.lbl_mbc85_P10a.Text = "[ms]"
        '
        'lbl_mbc85_P01a
        '
        Me.lbl_mbc85_P01a.AutoSize = True
        Me.lbl_mbc85_P01a.Location = New System.Drawing.Point(108, 25)
        Me.lbl_mbc85_P01a.Name = "lbl_mbc85_P01a"
        Me.lbl_mbc85_P01a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc85_P01a.TabIndex = 126
        Me.lbl_mbc85_P01a.Text = "[ms]"
        '
        'lbl_mbc85_P09a
        '
        Me.lbl_mbc85_P09a.AutoSize = True
        Me.lbl_mbc85_P09a.Location = New System.Drawing.Point(239, 108)
        Me.lbl_mbc85_P09a.Name = "lbl_mbc85_P09a"
        Me.lbl_mbc85_P09a.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc85_P09a.TabIndex = 132
        Me.lbl_mbc85_P09a.Text = "[ms]"
        '
        'lbl_mbc85_P09
        '
        Me.lbl_mbc85_P09.AutoSize = True
        Me.lbl_mbc85_P09.Location = New System.Drawing.Point(143, 108)
        Me.lbl_mbc85_P09.Name = "lbl_mbc85_P09"
        Me.lbl_mbc85_P09.Size = New System.Drawing.Size(29, 13)
        Me.lbl_mbc85_P09.TabIndex = 131
        Me.lbl_mbc85_P09.Text = "P09:"
        '
        'tab_mbc86
        '
        Me.tab_mbc86.BackColor = System.Drawing.Color.White
        Me.tab_mbc86.Controls.Add(Me.gb_mbc86_MMLok)
        Me.tab_mbc86.Controls.Add(Me.Label39)
        Me.tab_mbc86.Controls.Add(Me.txt_mbc86_kontakt2cs2)
        Me.tab_mbc86.Controls.Add(Me.txt_mbc86_kontakt1cs2)
        Me.tab_mbc86.Controls.Add(Me.lbl_mbc86_Kontakte)
        Me.tab_mbc86.Controls.Add(Me.txt_mbc86_BusNr)
        Me.tab_mbc86.Controls.Add(Me.lbl_mbc86_BusNr)
        Me.tab_mbc86.Controls.Add(Me.nud_mbc86_S88ModNr)
        Me.tab_mbc86.Controls.Add(Me.lbl_mbc86_ModulNr)
        Me.tab_mbc86.Controls.Add(Me.gb_mbc86_Integrator)
        Me.tab_mbc86.Location = New System.Drawing.Point(4, 22)
        Me.tab_mbc86.Name = "tab_mbc86"
        Me.tab_mbc86.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_mbc86.Size = New System.Drawing.Size(680, 248)
        Me.tab_mbc86.TabIndex = 6
        Me.tab_mbc86.Text = "mbc-86"
        '
        'gb_mbc86_MMLok
        '
        Me.gb_mbc86_MMLok.Controls.Add(Me.lbl_mbc86_MMLok)
        Me.gb_mbc86_MMLok.Controls.Add(Me.nud_mbc86_MMLok)
        Me.gb_mbc86_MMLok.Location = New System.Drawing.Point(320, 119)
        Me.gb_mbc86_MMLok.Name = "gb_mbc86_MMLok"
        Me.gb_mbc86_MMLok.Size = New System.Drawing.Size(173, 110)
        Me.gb_mbc86_MMLok.TabIndex = 187
        Me.gb_mbc86_MMLok.TabStop = False
        Me.gb_mbc86_MMLok.Text = "MM2-Lok"
        '
        'lbl_mbc86_MMLok
        '
        Me.lbl_mbc86_MMLok.AutoSize = True
        Me.lbl_mbc86_MMLok.Location = New System.Drawing.Point(9, 32)
        Me.lbl_mbc86_MMLok.Name = "lbl_mbc86_MMLok"
        Me.lbl_mbc86_MMLok.Size = New System.Drawing.Size(45, 13)
        Me.lbl_mbc86_MMLok.TabIndex = 30
        Me.lbl_mbc86_MMLok.Text = "Adresse"
        '
        'nud_mbc86_MMLok
        '
        Me.nud_mbc86_MMLok.Location = New System.Drawing.Point(101, 30)
        Me.nud_mbc86_MMLok.Maximum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.nud_mbc86_MMLok.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mbc86_MMLok.Name = "nud_mbc86_MMLok"
        Me.nud_mbc86_MMLok.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc86_MMLok.TabIndex = 29
        Me.nud_mbc86_MMLok.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc86_MMLok.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(373, 26)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(10, 13)
        Me.Label39.TabIndex = 186
        Me.Label39.Text = "-"
        '
        'txt_mbc86_kontakt2cs2
        '
        Me.txt_mbc86_kontakt2cs2.Location = New System.Drawing.Point(387, 23)
        Me.txt_mbc86_kontakt2cs2.Name = "txt_mbc86_kontakt2cs2"
    End Sub

End Class
