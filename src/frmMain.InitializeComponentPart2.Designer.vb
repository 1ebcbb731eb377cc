Imports System.IO.Ports
Imports System.Text
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))

        '
        'ts_MenuSystemNeu
        '
        Me.ts_MenuSystemNeu.Text = "Datenbank erneuern ..."
        '
        'ts_MenuSystemSpeichern
        '
        Me.ts_MenuSystemSpeichern.Name = "ts_MenuSystemSpeichern"
        Me.ts_MenuSystemSpeichern.Size = New System.Drawing.Size(197, 22)
        Me.ts_MenuSystemSpeichern.Text = "Datenbank speichern ..."
        '
        'ts_MenuSystemSprache
        '
        Me.ts_MenuSystemSprache.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_MenuSystemSprache_Deutsch, Me.ts_MenuSystemSprache_Französisch, Me.ts_MenuSystemSprache_Englisch})
        Me.ts_MenuSystemSprache.Name = "ts_MenuSystemSprache"
        Me.ts_MenuSystemSprache.Size = New System.Drawing.Size(197, 22)
        Me.ts_MenuSystemSprache.Text = "Sprache"
        '
        'ts_MenuSystemSprache_Deutsch
        '
        Me.ts_MenuSystemSprache_Deutsch.Name = "ts_MenuSystemSprache_Deutsch"
        Me.ts_MenuSystemSprache_Deutsch.Size = New System.Drawing.Size(135, 22)
        Me.ts_MenuSystemSprache_Deutsch.Text = "Deutsch"
        '
        'ts_MenuSystemSprache_Französisch
        '
        Me.ts_MenuSystemSprache_Französisch.Name = "ts_MenuSystemSprache_Französisch"
        Me.ts_MenuSystemSprache_Französisch.Size = New System.Drawing.Size(135, 22)
        Me.ts_MenuSystemSprache_Französisch.Text = "Französisch"
        '
        'ts_MenuSystemSprache_Englisch
        '
        Me.ts_MenuSystemSprache_Englisch.Name = "ts_MenuSystemSprache_Englisch"
        Me.ts_MenuSystemSprache_Englisch.Size = New System.Drawing.Size(135, 22)
        Me.ts_MenuSystemSprache_Englisch.Text = "Englisch"
        '
        'ts_MenuSystemSchliessen
        '
        Me.ts_MenuSystemSchliessen.Name = "ts_MenuSystemSchliessen"
        Me.ts_MenuSystemSchliessen.Size = New System.Drawing.Size(197, 22)
        Me.ts_MenuSystemSchliessen.Text = "Beenden"
        '
        'ts_MenuVerbindung
        '
        Me.ts_MenuVerbindung.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_MenuVerbindungEinstellen, Me.ts_MenuVerbindungRS232, Me.ts_MenuVerbindungBluetooth, Me.ts_MenuVerbindungTCP})
        Me.ts_MenuVerbindung.Name = "ts_MenuVerbindung"
        Me.ts_MenuVerbindung.Size = New System.Drawing.Size(80, 22)
        Me.ts_MenuVerbindung.Text = "Verbindung"
        '
        'ts_MenuVerbindungEinstellen
        '
        Me.ts_MenuVerbindungEinstellen.Name = "ts_MenuVerbindungEinstellen"
        Me.ts_MenuVerbindungEinstellen.Size = New System.Drawing.Size(126, 22)
        Me.ts_MenuVerbindungEinstellen.Text = "Einstellen"
        '
        'ts_MenuVerbindungRS232
        '
        Me.ts_MenuVerbindungRS232.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_MenuVerbindungRS232Verbinden, Me.ts_MenuVerbindungRS232Trennen})
        Me.ts_MenuVerbindungRS232.Name = "ts_MenuVerbindungRS232"
        Me.ts_MenuVerbindungRS232.Size = New System.Drawing.Size(126, 22)
        Me.ts_MenuVerbindungRS232.Text = "RS232"
        '
        'ts_MenuVerbindungRS232Verbinden
        '
        Me.ts_MenuVerbindungRS232Verbinden.Name = "ts_MenuVerbindungRS232Verbinden"
        Me.ts_MenuVerbindungRS232Verbinden.Size = New System.Drawing.Size(127, 22)
        Me.ts_MenuVerbindungRS232Verbinden.Text = "Verbinden"
        '
        'ts_MenuVerbindungRS232Trennen
        '
        Me.ts_MenuVerbindungRS232Trennen.Name = "ts_MenuVerbindungRS232Trennen"
        Me.ts_MenuVerbindungRS232Trennen.Size = New System.Drawing.Size(127, 22)
        Me.ts_MenuVerbindungRS232Trennen.Text = "Trennen"
        '
        'ts_MenuVerbindungBluetooth
        '
        Me.ts_MenuVerbindungBluetooth.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_MenuVerbindungBluetoothVerbinden, Me.ts_MenuVerbindungBluetoothTrennen})
        Me.ts_MenuVerbindungBluetooth.Name = "ts_MenuVerbindungBluetooth"
        Me.ts_MenuVerbindungBluetooth.Size = New System.Drawing.Size(126, 22)
        Me.ts_MenuVerbindungBluetooth.Text = "Bluetooth"
        '
        'ts_MenuVerbindungBluetoothVerbinden
        '
        Me.ts_MenuVerbindungBluetoothVerbinden.Name = "ts_MenuVerbindungBluetoothVerbinden"
        Me.ts_MenuVerbindungBluetoothVerbinden.Size = New System.Drawing.Size(127, 22)
        Me.ts_MenuVerbindungBluetoothVerbinden.Text = "Verbinden"
        '
        'ts_MenuVerbindungBluetoothTrennen
        '
        Me.ts_MenuVerbindungBluetoothTrennen.Name = "ts_MenuVerbindungBluetoothTrennen"
        Me.ts_MenuVerbindungBluetoothTrennen.Size = New System.Drawing.Size(127, 22)
        Me.ts_MenuVerbindungBluetoothTrennen.Text = "Trennen"
        '
        'ts_MenuVerbindungTCP
        '
        Me.ts_MenuVerbindungTCP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_MenuVerbindungTCPVerbinden, Me.ts_MenuVerbindungTCPTrennen})
        Me.ts_MenuVerbindungTCP.Name = "ts_MenuVerbindungTCP"
        Me.ts_MenuVerbindungTCP.Size = New System.Drawing.Size(126, 22)
        Me.ts_MenuVerbindungTCP.Text = "TCP"
        '
        'ts_MenuVerbindungTCPVerbinden
        '
        Me.ts_MenuVerbindungTCPVerbinden.Name = "ts_MenuVerbindungTCPVerbinden"
        Me.ts_MenuVerbindungTCPVerbinden.Size = New System.Drawing.Size(127, 22)
        Me.ts_MenuVerbindungTCPVerbinden.Text = "Verbinden"
        '
        'ts_MenuVerbindungTCPTrennen
        '
        Me.ts_MenuVerbindungTCPTrennen.Name = "ts_MenuVerbindungTCPTrennen"
        Me.ts_MenuVerbindungTCPTrennen.Size = New System.Drawing.Size(127, 22)
        Me.ts_MenuVerbindungTCPTrennen.Text = "Trennen"
        '
        'ts_MenuInfo
        '
        Me.ts_MenuInfo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_MenuInfoHilfe, Me.ts_MenuInfoBedienungsanleitung, Me.ts_MenuInfoCopyright})
        Me.ts_MenuInfo.Name = "ts_MenuInfo"
        Me.ts_MenuInfo.Size = New System.Drawing.Size(40, 22)
        Me.ts_MenuInfo.Text = "Info"
        '
        'ts_MenuInfoHilfe
        '
        Me.ts_MenuInfoHilfe.Name = "ts_MenuInfoHilfe"
        Me.ts_MenuInfoHilfe.Size = New System.Drawing.Size(186, 22)
        Me.ts_MenuInfoHilfe.Text = "Über FENVEZO ..."
        '
        'ts_MenuInfoBedienungsanleitung
        '
        Me.ts_MenuInfoBedienungsanleitung.Name = "ts_MenuInfoBedienungsanleitung"
        Me.ts_MenuInfoBedienungsanleitung.Size = New System.Drawing.Size(186, 22)
        Me.ts_MenuInfoBedienungsanleitung.Text = "Bedienungsanleitung"
        '
        'ts_MenuInfoCopyright
        '
        Me.ts_MenuInfoCopyright.Name = "ts_MenuInfoCopyright"
        Me.ts_MenuInfoCopyright.Size = New System.Drawing.Size(186, 22)
        Me.ts_MenuInfoCopyright.Text = "Copyright"
        '
        'sc_Main
        '
        Me.sc_Main.BackColor = System.Drawing.Color.White
        Me.sc_Main.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sc_Main.Dock = System.Windows.Forms.DockStyle.Top
        Me.sc_Main.Location = New System.Drawing.Point(7, 24)
        Me.sc_Main.Name = "sc_Main"
        '
        'sc_Main.Panel1
        '
        Me.sc_Main.Panel1.Controls.Add(Me.tv_Strukturbaum)
        '
        'sc_Main.Panel2
        '
        Me.sc_Main.Panel2.Controls.Add(Me.tab_Control)
        Me.sc_Main.Size = New System.Drawing.Size(924, 638)
        Me.sc_Main.SplitterDistance = 206
        Me.sc_Main.TabIndex = 1
        '
        'tv_Strukturbaum
        '
        Me.tv_Strukturbaum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tv_Strukturbaum.Location = New System.Drawing.Point(0, 0)
        Me.tv_Strukturbaum.Name = "tv_Strukturbaum"
        Me.tv_Strukturbaum.Size = New System.Drawing.Size(204, 636)
        Me.tv_Strukturbaum.TabIndex = 0
        '
        'tab_Control
        '
        Me.tab_Control.Controls.Add(Me.tab_Modul)
        Me.tab_Control.Controls.Add(Me.tab_Monitor)
        Me.tab_Control.Controls.Add(Me.tab_Adressen)
        Me.tab_Control.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tab_Control.Location = New System.Drawing.Point(0, 0)
        Me.tab_Control.Name = "tab_Control"
        Me.tab_Control.SelectedIndex = 0
        Me.tab_Control.Size = New System.Drawing.Size(712, 636)
        Me.tab_Control.TabIndex = 0
        '
        'tab_Modul
        '
        Me.tab_Modul.BackColor = System.Drawing.Color.White
        Me.tab_Modul.Controls.Add(Me.btn_ControlUpdate)
        Me.tab_Modul.Controls.Add(Me.btn_ControlVerwerfen)
        Me.tab_Modul.Controls.Add(Me.btn_ControlUpgrade)
        Me.tab_Modul.Controls.Add(Me.btn_ControlLoeschen)
        Me.tab_Modul.Controls.Add(Me.btn_ControlReset)
        Me.tab_Modul.Controls.Add(Me.btn_ControlRefresh)
        Me.tab_Modul.Controls.Add(Me.tab_Module)
        Me.tab_Modul.Controls.Add(Me.gb_Keyboard)
        Me.tab_Modul.Controls.Add(Me.gb_Status)
        Me.tab_Modul.Controls.Add(Me.gb_Parameter)
        Me.tab_Modul.Location = New System.Drawing.Point(4, 22)
        Me.tab_Modul.Name = "tab_Modul"
        Me.tab_Modul.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Modul.Size = New System.Drawing.Size(704, 610)
        Me.tab_Modul.TabIndex = 1
        Me.tab_Modul.Text = "Modul"
        '
        'btn_ControlUpdate
        '
        Me.btn_ControlUpdate.Location = New System.Drawing.Point(250, 566)
        Me.btn_ControlUpdate.Name = "btn_ControlUpdate"
        Me.btn_ControlUpdate.Size = New System.Drawing.Size(96, 26)
        Me.btn_ControlUpdate.TabIndex = 71
        Me.btn_ControlUpdate.Text = "Update"
        Me.btn_ControlUpdate.UseVisualStyleBackColor = True
        '
        'btn_ControlVerwerfen
        '
        Me.btn_ControlVerwerfen.Location = New System.Drawing.Point(134, 566)
        Me.btn_ControlVerwerfen.Name = "btn_ControlVerwerfen"
        Me.btn_ControlVerwerfen.Size = New System.Drawing.Size(96, 26)
        Me.btn_ControlVerwerfen.TabIndex = 70
        Me.btn_ControlVerwerfen.Text = "Verwerfen"
        Me.btn_ControlVerwerfen.UseVisualStyleBackColor = True
        '
        'btn_ControlUpgrade
        '
        Me.btn_ControlUpgrade.Location = New System.Drawing.Point(366, 566)
        Me.btn_ControlUpgrade.Name = "btn_ControlUpgrade"
        Me.btn_ControlUpgrade.Size = New System.Drawing.Size(96, 26)
        Me.btn_ControlUpgrade.TabIndex = 69
        Me.btn_ControlUpgrade.Text = "Upgrade"
        Me.btn_ControlUpgrade.UseVisualStyleBackColor = True
        '
        'btn_ControlLoeschen
        '
        Me.btn_ControlLoeschen.Location = New System.Drawing.Point(598, 566)
        Me.btn_ControlLoeschen.Name = "btn_ControlLoeschen"
        Me.btn_ControlLoeschen.Size = New System.Drawing.Size(96, 26)
        Me.btn_ControlLoeschen.TabIndex = 68
        Me.btn_ControlLoeschen.Text = "Löschen"
        Me.btn_ControlLoeschen.UseVisualStyleBackColor = True
        '
        'btn_ControlReset
        '
        Me.btn_ControlReset.Location = New System.Drawing.Point(482, 566)
        Me.btn_ControlReset.Name = "btn_ControlReset"
        Me.btn_ControlReset.Size = New System.Drawing.Size(96, 26)
        Me.btn_ControlReset.TabIndex = 67
        Me.btn_ControlReset.Text = "Reset"
        Me.btn_ControlReset.UseVisualStyleBackColor = True
        '
        'btn_ControlRefresh
        '
        Me.btn_ControlRefresh.Location = New System.Drawing.Point(18, 566)
        Me.btn_ControlRefresh.Name = "btn_ControlRefresh"
        Me.btn_ControlRefresh.Size = New System.Drawing.Size(96, 26)
        Me.btn_ControlRefresh.TabIndex = 66
        Me.btn_ControlRefresh.Text = "Refresh"
        Me.btn_ControlRefresh.UseVisualStyleBackColor = True
        '
        'tab_Module
        '
        Me.tab_Module.Controls.Add(Me.tab_mbc80)
        Me.tab_Module.Controls.Add(Me.tab_mbc81)
        Me.tab_Module.Controls.Add(Me.tab_mbc82)
        Me.tab_Module.Controls.Add(Me.tab_mbc83)
        Me.tab_Module.Controls.Add(Me.tab_mbc84)
        Me.tab_Module.Controls.Add(Me.tab_mbc85)
        Me.tab_Module.Controls.Add(Me.tab_mbc86)
        Me.tab_Module.Controls.Add(Me.tab_mbc87)
        Me.tab_Module.Controls.Add(Me.tab_mbc88)
        Me.tab_Module.Controls.Add(Me.tab_mbc89)
        Me.tab_Module.Controls.Add(Me.tab_mbc90)
        Me.tab_Module.Controls.Add(Me.tab_mbc91)
        Me.tab_Module.Controls.Add(Me.tab_mbc92)
        Me.tab_Module.Location = New System.Drawing.Point(14, 286)
        Me.tab_Module.Name = "tab_Module"
        Me.tab_Module.SelectedIndex = 0
        Me.tab_Module.Size = New System.Drawing.Size(688, 274)
        Me.tab_Module.TabIndex = 65
        '
        'tab_mbc80
        '
        Me.tab_mbc80.BackColor = System.Drawing.Color.White
        Me.tab_mbc80.Controls.Add(Me.gb_mbc80_SW)
        Me.tab_mbc80.Controls.Add(Me.gb_mbc80_AK)
        Me.tab_mbc80.Controls.Add(Me.gb_mbc80_BT)
        Me.tab_mbc80.Location = New System.Drawing.Point(4, 22)
        Me.tab_mbc80.Name = "tab_mbc80"
        Me.tab_mbc80.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_mbc80.Size = New System.Drawing.Size(680, 248)
        Me.tab_mbc80.TabIndex = 0
        Me.tab_mbc80.Text = "mbc-80"
        '
        'gb_mbc80_SW
        '
        Me.gb_mbc80_SW.Controls.Add(Me.nud_mbc80_SW2)
        Me.gb_mbc80_SW.Controls.Add(Me.lbl_mbc80_SWPunkt)
        Me.gb_mbc80_SW.Controls.Add(Me.nud_mbc80_SW1)
        Me.gb_mbc80_SW.Controls.Add(Me.lbl_mbc80_SWBeschreibung)
        Me.gb_mbc80_SW.Controls.Add(Me.lbl_mbc80_SWBezeichnung)
        Me.gb_mbc80_SW.Location = New System.Drawing.Point(226, 85)
        Me.gb_mbc80_SW.Name = "gb_mbc80_SW"
        Me.gb_mbc80_SW.Size = New System.Drawing.Size(437, 80)
        Me.gb_mbc80_SW.TabIndex = 66
        Me.gb_mbc80_SW.TabStop = False
        Me.gb_mbc80_SW.Text = "L88-Softwareversion"
        '
        'nud_mbc80_SW2
        '
        Me.nud_mbc80_SW2.Location = New System.Drawing.Point(376, 37)
        Me.nud_mbc80_SW2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_mbc80_SW2.Name = "nud_mbc80_SW2"
        Me.nud_mbc80_SW2.Size = New System.Drawing.Size(52, 20)
        Me.nud_mbc80_SW2.TabIndex = 70
        Me.nud_mbc80_SW2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_mbc80_SWPunkt
        '
        Me.lbl_mbc80_SWPunkt.AutoSize = True
        Me.lbl_mbc80_SWPunkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mbc80_SWPunkt.Location = New System.Drawing.Point(365, 33)
        Me.lbl_mbc80_SWPunkt.Name = "lbl_mbc80_SWPunkt"
        Me.lbl_mbc80_SWPunkt.Size = New System.Drawing.Size(15, 24)
        Me.lbl_mbc80_SWPunkt.TabIndex = 71
        Me.lbl_mbc80_SWPunkt.Text = "."
        '
        'nud_mbc80_SW1
        '
        Me.nud_mbc80_SW1.Location = New System.Drawing.Point(311, 37)
        Me.nud_mbc80_SW1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_mbc80_SW1.Name = "nud_mbc80_SW1"
        Me.nud_mbc80_SW1.Size = New System.Drawing.Size(52, 20)
        Me.nud_mbc80_SW1.TabIndex = 69
        Me.nud_mbc80_SW1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_mbc80_SWBeschreibung
        '
        Me.lbl_mbc80_SWBeschreibung.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_mbc80_SWBeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_mbc80_SWBeschreibung.Location = New System.Drawing.Point(15, 24)
        Me.lbl_mbc80_SWBeschreibung.Multiline = True
        Me.lbl_mbc80_SWBeschreibung.Name = "lbl_mbc80_SWBeschreibung"
        Me.lbl_mbc80_SWBeschreibung.ReadOnly = True
        Me.lbl_mbc80_SWBeschreibung.Size = New System.Drawing.Size(193, 45)
        Me.lbl_mbc80_SWBeschreibung.TabIndex = 65
        Me.lbl_mbc80_SWBeschreibung.Text = "Die aktuelle Softwareversion des L88 von Märklin, um die Update-Aufforderung von " & _
            "der CSx zu umgehen. "
        '
        'lbl_mbc80_SWBezeichnung
        '
        Me.lbl_mbc80_SWBezeichnung.AutoSize = True
        Me.lbl_mbc80_SWBezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mbc80_SWBezeichnung.Location = New System.Drawing.Point(224, 39)
        Me.lbl_mbc80_SWBezeichnung.Name = "lbl_mbc80_SWBezeichnung"
        Me.lbl_mbc80_SWBezeichnung.Size = New System.Drawing.Size(84, 13)
        Me.lbl_mbc80_SWBezeichnung.TabIndex = 63
        Me.lbl_mbc80_SWBezeichnung.Text = "L88-SW-Version"
        '
        'gb_mbc80_AK
        '
        Me.gb_mbc80_AK.Controls.Add(Me.lbl_mbc80_AK)
        Me.gb_mbc80_AK.Controls.Add(Me.txt_mbc80_AK)
        Me.gb_mbc80_AK.Location = New System.Drawing.Point(226, 24)
        Me.gb_mbc80_AK.Name = "gb_mbc80_AK"
        Me.gb_mbc80_AK.Size = New System.Drawing.Size(437, 47)
        Me.gb_mbc80_AK.TabIndex = 65
        Me.gb_mbc80_AK.TabStop = False
        Me.gb_mbc80_AK.Text = "s88-Automatikgerät"
        '
        'lbl_mbc80_AK
        '
        Me.lbl_mbc80_AK.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_mbc80_AK.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_mbc80_AK.Location = New System.Drawing.Point(15, 21)
        Me.lbl_mbc80_AK.Multiline = True
        Me.lbl_mbc80_AK.Name = "lbl_mbc80_AK"
        Me.lbl_mbc80_AK.ReadOnly = True
        Me.lbl_mbc80_AK.Size = New System.Drawing.Size(236, 17)
        Me.lbl_mbc80_AK.TabIndex = 65
        Me.lbl_mbc80_AK.Text = "Durch CSx zugewiesener Automatik-Kenner:"
        '
        'txt_mbc80_AK
        '
        Me.txt_mbc80_AK.BackColor = System.Drawing.SystemColors.Control
        Me.txt_mbc80_AK.Location = New System.Drawing.Point(311, 18)
        Me.txt_mbc80_AK.Name = "txt_mbc80_AK"
        Me.txt_mbc80_AK.ReadOnly = True
        Me.txt_mbc80_AK.Size = New System.Drawing.Size(117, 20)
        Me.txt_mbc80_AK.TabIndex = 62
        Me.txt_mbc80_AK.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gb_mbc80_BT
        '
        Me.gb_mbc80_BT.Controls.Add(Me.txt_mbc80_Passwort)
        Me.gb_mbc80_BT.Controls.Add(Me.lbl_mbc80_PasswortBeschreibung)
        Me.gb_mbc80_BT.Controls.Add(Me.lbl_mbc80_BTNameBeschreibung)
        Me.gb_mbc80_BT.Controls.Add(Me.txt_mbc80_Name)
        Me.gb_mbc80_BT.Controls.Add(Me.lbl_mbc80_Name)
        Me.gb_mbc80_BT.Controls.Add(Me.lbl_mbc80_Passwort)
        Me.gb_mbc80_BT.Location = New System.Drawing.Point(14, 24)
        Me.gb_mbc80_BT.Name = "gb_mbc80_BT"
        Me.gb_mbc80_BT.Size = New System.Drawing.Size(206, 200)
        Me.gb_mbc80_BT.TabIndex = 6
        Me.gb_mbc80_BT.TabStop = False
        Me.gb_mbc80_BT.Text = "Bluetooth"
        '
        'txt_mbc80_Passwort
        '
        Me.txt_mbc80_Passwort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_mbc80_Passwort.Location = New System.Drawing.Point(83, 148)
        Me.txt_mbc80_Passwort.MaxLength = 4
        Me.txt_mbc80_Passwort.Name = "txt_mbc80_Passwort"
        Me.txt_mbc80_Passwort.Size = New System.Drawing.Size(108, 20)
        Me.txt_mbc80_Passwort.TabIndex = 13
        Me.txt_mbc80_Passwort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_mbc80_PasswortBeschreibung
        '
        Me.lbl_mbc80_PasswortBeschreibung.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_mbc80_PasswortBeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_mbc80_PasswortBeschreibung.Location = New System.Drawing.Point(15, 102)
        Me.lbl_mbc80_PasswortBeschreibung.Multiline = True
        Me.lbl_mbc80_PasswortBeschreibung.Name = "lbl_mbc80_PasswortBeschreibung"
        Me.lbl_mbc80_PasswortBeschreibung.ReadOnly = True
        Me.lbl_mbc80_PasswortBeschreibung.Size = New System.Drawing.Size(176, 32)
        Me.lbl_mbc80_PasswortBeschreibung.TabIndex = 12
        Me.lbl_mbc80_PasswortBeschreibung.Text = "Das Passwort ist numerisch im Bereich 0000 ... 9999 einstellbar."
        '
        'lbl_mbc80_BTNameBeschreibung
        '
        Me.lbl_mbc80_BTNameBeschreibung.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_mbc80_BTNameBeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_mbc80_BTNameBeschreibung.Location = New System.Drawing.Point(15, 21)
        Me.lbl_mbc80_BTNameBeschreibung.Multiline = True
        Me.lbl_mbc80_BTNameBeschreibung.Name = "lbl_mbc80_BTNameBeschreibung"
        Me.lbl_mbc80_BTNameBeschreibung.ReadOnly = True
        Me.lbl_mbc80_BTNameBeschreibung.Size = New System.Drawing.Size(176, 35)
        Me.lbl_mbc80_BTNameBeschreibung.TabIndex = 7
        Me.lbl_mbc80_BTNameBeschreibung.Text = "Die Länge des Modulnamens ist mit fünf Buchstaben fest vorgegeben. "
        '
        'txt_mbc80_Name
        '
        Me.txt_mbc80_Name.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_mbc80_Name.Location = New System.Drawing.Point(83, 62)
        Me.txt_mbc80_Name.MaxLength = 5
        Me.txt_mbc80_Name.Name = "txt_mbc80_Name"
        Me.txt_mbc80_Name.Size = New System.Drawing.Size(108, 20)
        Me.txt_mbc80_Name.TabIndex = 7
        Me.txt_mbc80_Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_mbc80_Name
        '
        Me.lbl_mbc80_Name.AutoSize = True
        Me.lbl_mbc80_Name.Location = New System.Drawing.Point(12, 65)
        Me.lbl_mbc80_Name.Name = "lbl_mbc80_Name"
        Me.lbl_mbc80_Name.Size = New System.Drawing.Size(38, 13)
        Me.lbl_mbc80_Name.TabIndex = 6
        Me.lbl_mbc80_Name.Text = "Name:"
        '
        'lbl_mbc80_Passwort
        '
        Me.lbl_mbc80_Passwort.AutoSize = True
        Me.lbl_mbc80_Passwort.Location = New System.Drawing.Point(12, 151)
        Me.lbl_mbc80_Passwort.Name = "lbl_mbc80_Passwort"
        Me.lbl_mbc80_Passwort.Size = New System.Drawing.Size(53, 13)
        Me.lbl_mbc80_Passwort.TabIndex = 5
        Me.lbl_mbc80_Passwort.Text = "Passwort:"
        '
        'tab_mbc81
        '
        Me.tab_mbc81.BackColor = System.Drawing.Color.White
        Me.tab_mbc81.Controls.Add(Me.lbl_mbc81_Nutzung_Erlaeuterung_3)
        Me.tab_mbc81.Controls.Add(Me.lbl_mbc81_Nutzung_Erlaeuterung_2)
        Me.tab_mbc81.Controls.Add(Me.lbl_mbc81_Nutzung_Erlaeuterung_1)
        Me.tab_mbc81.Controls.Add(Me.lbl_mbc81_NutzungErlaeuterung)
        Me.tab_mbc81.Controls.Add(Me.lbl_mbc81_Nutzung)
        Me.tab_mbc81.Controls.Add(Me.cmb_mbc81_Nutzung)
        Me.tab_mbc81.Controls.Add(Me.lbl_mbc81_Adresse2)
        Me.tab_mbc81.Controls.Add(Me.txt_mbc81_Adresse2)
        Me.tab_mbc81.Controls.Add(Me.txt_mbc81_Adresse1)
        Me.tab_mbc81.Controls.Add(Me.lbl_mbc81_Adresse1)
        Me.tab_mbc81.Controls.Add(Me.nud_mbc81_LocID)
        Me.tab_mbc81.Controls.Add(Me.lbl_mbc81_LocID)
        Me.tab_mbc81.Location = New System.Drawing.Point(4, 22)
        Me.tab_mbc81.Name = "tab_mbc81"
        Me.tab_mbc81.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_mbc81.Size = New System.Drawing.Size(680, 248)
        Me.tab_mbc81.TabIndex = 1
        Me.tab_mbc81.Text = "mbc-81"
        '
        'lbl_mbc81_Nutzung_Erlaeuterung_3
        '
        Me.lbl_mbc81_Nutzung_Erlaeuterung_3.AutoSize = True
        Me.lbl_mbc81_Nutzung_Erlaeuterung_3.Location = New System.Drawing.Point(14, 182)
        Me.lbl_mbc81_Nutzung_Erlaeuterung_3.Name = "lbl_mbc81_Nutzung_Erlaeuterung_3"
        Me.lbl_mbc81_Nutzung_Erlaeuterung_3.Size = New System.Drawing.Size(507, 13)
        Me.lbl_mbc81_Nutzung_Erlaeuterung_3.TabIndex = 49
        Me.lbl_mbc81_Nutzung_Erlaeuterung_3.Text = "CS3: Bei der Einstellung <Tastenmatrix> entsprechen die Kontakte 1-32 und 33-64 d" & _
            "en jeweiligen Tasten. "
        '
        'lbl_mbc81_Nutzung_Erlaeuterung_2
        '
        Me.lbl_mbc81_Nutzung_Erlaeuterung_2.AutoSize = True
        Me.lbl_mbc81_Nutzung_Erlaeuterung_2.Location = New System.Drawing.Point(14, 146)
        Me.lbl_mbc81_Nutzung_Erlaeuterung_2.Name = "lbl_mbc81_Nutzung_Erlaeuterung_2"
        Me.lbl_mbc81_Nutzung_Erlaeuterung_2.Size = New System.Drawing.Size(490, 13)
        Me.lbl_mbc81_Nutzung_Erlaeuterung_2.TabIndex = 48
        Me.lbl_mbc81_Nutzung_Erlaeuterung_2.Text = "CS2: Die Tasten 1-32 entsprechen den Kontakten 101-132, die Tasten 33-64 den Konta" & _
            "kte 133-164.  "
        '
        'lbl_mbc81_Nutzung_Erlaeuterung_1
        '
        Me.lbl_mbc81_Nutzung_Erlaeuterung_1.Location = New System.Drawing.Point(14, 85)
        Me.lbl_mbc81_Nutzung_Erlaeuterung_1.Name = "lbl_mbc81_Nutzung_Erlaeuterung_1"
        Me.lbl_mbc81_Nutzung_Erlaeuterung_1.Size = New System.Drawing.Size(641, 61)
        Me.lbl_mbc81_Nutzung_Erlaeuterung_1.TabIndex = 47
        Me.lbl_mbc81_Nutzung_Erlaeuterung_1.Text = resources.GetString("lbl_mbc81_Nutzung_Erlaeuterung_1.Text")
        '
        'lbl_mbc81_NutzungErlaeuterung
        '
        Me.lbl_mbc81_NutzungErlaeuterung.AutoSize = True
        Me.lbl_mbc81_NutzungErlaeuterung.Location = New System.Drawing.Point(11, 104)
        Me.lbl_mbc81_NutzungErlaeuterung.Name = "lbl_mbc81_NutzungErlaeuterung"
        Me.lbl_mbc81_NutzungErlaeuterung.Size = New System.Drawing.Size(0, 13)
        Me.lbl_mbc81_NutzungErlaeuterung.TabIndex = 46
        '
        'lbl_mbc81_Nutzung
        '
        Me.lbl_mbc81_Nutzung.AutoSize = True
        Me.lbl_mbc81_Nutzung.Location = New System.Drawing.Point(11, 29)
        Me.lbl_mbc81_Nutzung.Name = "lbl_mbc81_Nutzung"
        Me.lbl_mbc81_Nutzung.Size = New System.Drawing.Size(104, 13)
        Me.lbl_mbc81_Nutzung.TabIndex = 45
        Me.lbl_mbc81_Nutzung.Text = "Nutzung des Moduls"
        '
        'cmb_mbc81_Nutzung
        '
        Me.cmb_mbc81_Nutzung.FormattingEnabled = True
        Me.cmb_mbc81_Nutzung.Location = New System.Drawing.Point(14, 45)
        Me.cmb_mbc81_Nutzung.Name = "cmb_mbc81_Nutzung"
        Me.cmb_mbc81_Nutzung.Size = New System.Drawing.Size(182, 21)
        Me.cmb_mbc81_Nutzung.TabIndex = 44
        '
        'lbl_mbc81_Adresse2
        '
        Me.lbl_mbc81_Adresse2.AutoSize = True
        Me.lbl_mbc81_Adresse2.Location = New System.Drawing.Point(561, 48)
        Me.lbl_mbc81_Adresse2.Name = "lbl_mbc81_Adresse2"
        Me.lbl_mbc81_Adresse2.Size = New System.Drawing.Size(20, 13)
        Me.lbl_mbc81_Adresse2.TabIndex = 43
        Me.lbl_mbc81_Adresse2.Text = "bis"
        '
        'txt_mbc81_Adresse2
        '
        Me.txt_mbc81_Adresse2.Location = New System.Drawing.Point(596, 45)
        Me.txt_mbc81_Adresse2.Name = "txt_mbc81_Adresse2"
        Me.txt_mbc81_Adresse2.ReadOnly = True
        Me.txt_mbc81_Adresse2.Size = New System.Drawing.Size(54, 20)
        Me.txt_mbc81_Adresse2.TabIndex = 42
        '
        'txt_mbc81_Adresse1
        '
        Me.txt_mbc81_Adresse1.Location = New System.Drawing.Point(493, 45)
        Me.txt_mbc81_Adresse1.Name = "txt_mbc81_Adresse1"
        Me.txt_mbc81_Adresse1.ReadOnly = True
        Me.txt_mbc81_Adresse1.Size = New System.Drawing.Size(54, 20)
        Me.txt_mbc81_Adresse1.TabIndex = 41
        '
        'lbl_mbc81_Adresse1
        '
        Me.lbl_mbc81_Adresse1.AutoSize = True
        Me.lbl_mbc81_Adresse1.Location = New System.Drawing.Point(435, 48)
        Me.lbl_mbc81_Adresse1.Name = "lbl_mbc81_Adresse1"
        Me.lbl_mbc81_Adresse1.Size = New System.Drawing.Size(48, 13)
        Me.lbl_mbc81_Adresse1.TabIndex = 40
        Me.lbl_mbc81_Adresse1.Text = "Adresse:"
        '
        'nud_mbc81_LocID
        '
        Me.nud_mbc81_LocID.Hexadecimal = True
        Me.nud_mbc81_LocID.Increment = New Decimal(New Integer() {16, 0, 0, 0})
        Me.nud_mbc81_LocID.Location = New System.Drawing.Point(314, 46)
        Me.nud_mbc81_LocID.Maximum = New Decimal(New Integer() {13296, 0, 0, 0})
        Me.nud_mbc81_LocID.Minimum = New Decimal(New Integer() {12288, 0, 0, 0})
        Me.nud_mbc81_LocID.Name = "nud_mbc81_LocID"
        Me.nud_mbc81_LocID.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc81_LocID.TabIndex = 9
        Me.nud_mbc81_LocID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_mbc81_LocID.Value = New Decimal(New Integer() {12288, 0, 0, 0})
        '
        'lbl_mbc81_LocID
        '
        Me.lbl_mbc81_LocID.AutoSize = True
        Me.lbl_mbc81_LocID.Location = New System.Drawing.Point(220, 48)
        Me.lbl_mbc81_LocID.Name = "lbl_mbc81_LocID"
        Me.lbl_mbc81_LocID.Size = New System.Drawing.Size(75, 13)
        Me.lbl_mbc81_LocID.TabIndex = 7
        Me.lbl_mbc81_LocID.Text = "Loc-ID in HEX"
        '
        'tab_mbc82
        '
        Me.tab_mbc82.BackColor = System.Drawing.Color.White
        Me.tab_mbc82.Controls.Add(Me.gb_mbc82_Latenz)
        Me.tab_mbc82.Controls.Add(Me.gb_mbc82_GFP)
        Me.tab_mbc82.Location = New System.Drawing.Point(4, 22)
        Me.tab_mbc82.Name = "tab_mbc82"
        Me.tab_mbc82.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_mbc82.Size = New System.Drawing.Size(680, 248)
        Me.tab_mbc82.TabIndex = 2
        Me.tab_mbc82.Text = "mbc-82"
        '
        'gb_mbc82_Latenz
        '
        Me.gb_mbc82_Latenz.Controls.Add(Me.lbl_mbc82_LatenzBeschreibung_3)
        Me.gb_mbc82_Latenz.Controls.Add(Me.lbl_mbc82_LatenzBeschreibung_2)
        Me.gb_mbc82_Latenz.Controls.Add(Me.nud_mbc82_Latenz)
        Me.gb_mbc82_Latenz.Controls.Add(Me.lbl_mbc82_LatenzBeschreibung_1)
        Me.gb_mbc82_Latenz.Controls.Add(Me.lbl_mbc82_LatenzBezeichnung)
        Me.gb_mbc82_Latenz.Location = New System.Drawing.Point(338, 16)
        Me.gb_mbc82_Latenz.Name = "gb_mbc82_Latenz"
        Me.gb_mbc82_Latenz.Size = New System.Drawing.Size(317, 212)
        Me.gb_mbc82_Latenz.TabIndex = 69
        Me.gb_mbc82_Latenz.TabStop = False
        Me.gb_mbc82_Latenz.Text = "Latenzzeit Kurzschlusserkennung"
        '
        'lbl_mbc82_LatenzBeschreibung_3
        '
        Me.lbl_mbc82_LatenzBeschreibung_3.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_mbc82_LatenzBeschreibung_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_mbc82_LatenzBeschreibung_3.Location = New System.Drawing.Point(9, 125)
        Me.lbl_mbc82_LatenzBeschreibung_3.Multiline = True
        Me.lbl_mbc82_LatenzBeschreibung_3.Name = "lbl_mbc82_LatenzBeschreibung_3"
        Me.lbl_mbc82_LatenzBeschreibung_3.ReadOnly = True
        Me.lbl_mbc82_LatenzBeschreibung_3.Size = New System.Drawing.Size(302, 42)
        Me.lbl_mbc82_LatenzBeschreibung_3.TabIndex = 71
        Me.lbl_mbc82_LatenzBeschreibung_3.Text = "Bei einer CS2 bitte diesen Wert ausschließlich in der CS2-GUI ändern und über den" & _
            " <Refresh>-Button aktualisieren. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lbl_mbc82_LatenzBeschreibung_2
        '
        Me.lbl_mbc82_LatenzBeschreibung_2.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_mbc82_LatenzBeschreibung_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_mbc82_LatenzBeschreibung_2.Location = New System.Drawing.Point(9, 74)
        Me.lbl_mbc82_LatenzBeschreibung_2.Multiline = True
        Me.lbl_mbc82_LatenzBeschreibung_2.Name = "lbl_mbc82_LatenzBeschreibung_2"
        Me.lbl_mbc82_LatenzBeschreibung_2.ReadOnly = True
        Me.lbl_mbc82_LatenzBeschreibung_2.Size = New System.Drawing.Size(302, 45)
        Me.lbl_mbc82_LatenzBeschreibung_2.TabIndex = 70
        Me.lbl_mbc82_LatenzBeschreibung_2.Text = "Nach dem <Update> des Moduls bitte dieses aus der GUI der CS3 löschen. Der neue L" & _
            "atenzwert wird dann in der CS3 angezeigt."
        '
        'nud_mbc82_Latenz
        '
        Me.nud_mbc82_Latenz.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nud_mbc82_Latenz.Location = New System.Drawing.Point(75, 174)
        Me.nud_mbc82_Latenz.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nud_mbc82_Latenz.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nud_mbc82_Latenz.Name = "nud_mbc82_Latenz"
        Me.nud_mbc82_Latenz.Size = New System.Drawing.Size(52, 20)
        Me.nud_mbc82_Latenz.TabIndex = 69
        Me.nud_mbc82_Latenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nud_mbc82_Latenz.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'lbl_mbc82_LatenzBeschreibung_1
        '
        Me.lbl_mbc82_LatenzBeschreibung_1.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_mbc82_LatenzBeschreibung_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_mbc82_LatenzBeschreibung_1.Location = New System.Drawing.Point(9, 32)
        Me.lbl_mbc82_LatenzBeschreibung_1.Multiline = True
        Me.lbl_mbc82_LatenzBeschreibung_1.Name = "lbl_mbc82_LatenzBeschreibung_1"
        Me.lbl_mbc82_LatenzBeschreibung_1.ReadOnly = True
        Me.lbl_mbc82_LatenzBeschreibung_1.Size = New System.Drawing.Size(302, 36)
        Me.lbl_mbc82_LatenzBeschreibung_1.TabIndex = 65
        Me.lbl_mbc82_LatenzBeschreibung_1.Text = "Die Latenzzeit bis zum Ansprechen der Kurzschlusserkennung kann hier in Schritten" & _
            " von 50 ms eingestellt werden."
        '
        'lbl_mbc82_LatenzBezeichnung
        '
        Me.lbl_mbc82_LatenzBezeichnung.AutoSize = True
        Me.lbl_mbc82_LatenzBezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mbc82_LatenzBezeichnung.Location = New System.Drawing.Point(8, 176)
        Me.lbl_mbc82_LatenzBezeichnung.Name = "lbl_mbc82_LatenzBezeichnung"
        Me.lbl_mbc82_LatenzBezeichnung.Size = New System.Drawing.Size(61, 13)
        Me.lbl_mbc82_LatenzBezeichnung.TabIndex = 63
        Me.lbl_mbc82_LatenzBezeichnung.Text = "Latenz [ms]"
        '
        'gb_mbc82_GFP
        '
        Me.gb_mbc82_GFP.Controls.Add(Me.lbl_mbc82_GFPBeschreibung_2)
        Me.gb_mbc82_GFP.Controls.Add(Me.lbl_mbc82_GFPPunkt)
        Me.gb_mbc82_GFP.Controls.Add(Me.nud_mbc82_GFPSW2)
        Me.gb_mbc82_GFP.Controls.Add(Me.nud_mbc82_GFPSW1)
        Me.gb_mbc82_GFP.Controls.Add(Me.lbl_mbc82_GFPBeschreibung_1)
        Me.gb_mbc82_GFP.Controls.Add(Me.lbl_mbc82_GFPBezeichnung)
        Me.gb_mbc82_GFP.Location = New System.Drawing.Point(19, 16)
        Me.gb_mbc82_GFP.Name = "gb_mbc82_GFP"
        Me.gb_mbc82_GFP.Size = New System.Drawing.Size(270, 212)
        Me.gb_mbc82_GFP.TabIndex = 67
        Me.gb_mbc82_GFP.TabStop = False
        Me.gb_mbc82_GFP.Text = "GFP-Softwareversion"
        '
        'lbl_mbc82_GFPBeschreibung_2
        '
        Me.lbl_mbc82_GFPBeschreibung_2.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_mbc82_GFPBeschreibung_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_mbc82_GFPBeschreibung_2.Location = New System.Drawing.Point(9, 86)
        Me.lbl_mbc82_GFPBeschreibung_2.Multiline = True
        Me.lbl_mbc82_GFPBeschreibung_2.Name = "lbl_mbc82_GFPBeschreibung_2"
        Me.lbl_mbc82_GFPBeschreibung_2.ReadOnly = True
        Me.lbl_mbc82_GFPBeschreibung_2.Size = New System.Drawing.Size(231, 50)
        Me.lbl_mbc82_GFPBeschreibung_2.TabIndex = 69
        Me.lbl_mbc82_GFPBeschreibung_2.Text = "Nach dem <Update> das Modul bitte per <Reset> neu starten. Die neue Softwareversi" & _
            "on wird dann in der CSx angezeigt."
        '
        'lbl_mbc82_GFPPunkt
        '
        Me.lbl_mbc82_GFPPunkt.AutoSize = True
        Me.lbl_mbc82_GFPPunkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mbc82_GFPPunkt.Location = New System.Drawing.Point(153, 170)
        Me.lbl_mbc82_GFPPunkt.Name = "lbl_mbc82_GFPPunkt"
        Me.lbl_mbc82_GFPPunkt.Size = New System.Drawing.Size(15, 24)
        Me.lbl_mbc82_GFPPunkt.TabIndex = 68
        Me.lbl_mbc82_GFPPunkt.Text = "."
        '
        'nud_mbc82_GFPSW2
        '
        Me.nud_mbc82_GFPSW2.Location = New System.Drawing.Point(173, 174)
        Me.nud_mbc82_GFPSW2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_mbc82_GFPSW2.Name = "nud_mbc82_GFPSW2"
        Me.nud_mbc82_GFPSW2.Size = New System.Drawing.Size(52, 20)
        Me.nud_mbc82_GFPSW2.TabIndex = 67
        Me.nud_mbc82_GFPSW2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc82_GFPSW1
        '
        Me.nud_mbc82_GFPSW1.Location = New System.Drawing.Point(99, 174)
        Me.nud_mbc82_GFPSW1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_mbc82_GFPSW1.Name = "nud_mbc82_GFPSW1"
        Me.nud_mbc82_GFPSW1.Size = New System.Drawing.Size(52, 20)
        Me.nud_mbc82_GFPSW1.TabIndex = 66
        Me.nud_mbc82_GFPSW1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_mbc82_GFPBeschreibung_1
        '
        Me.lbl_mbc82_GFPBeschreibung_1.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_mbc82_GFPBeschreibung_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_mbc82_GFPBeschreibung_1.Location = New System.Drawing.Point(9, 32)
        Me.lbl_mbc82_GFPBeschreibung_1.Multiline = True
        Me.lbl_mbc82_GFPBeschreibung_1.Name = "lbl_mbc82_GFPBeschreibung_1"
        Me.lbl_mbc82_GFPBeschreibung_1.ReadOnly = True
        Me.lbl_mbc82_GFPBeschreibung_1.Size = New System.Drawing.Size(231, 48)
        Me.lbl_mbc82_GFPBeschreibung_1.TabIndex = 65
        Me.lbl_mbc82_GFPBeschreibung_1.Text = "Die aktuelle Softwareversion des GFP/Booster von Märklin, um die Update-Aufforderu" & _
            "ng von der CSx zu umgehen."
        '
        'lbl_mbc82_GFPBezeichnung
        '
        Me.lbl_mbc82_GFPBezeichnung.AutoSize = True
        Me.lbl_mbc82_GFPBezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mbc82_GFPBezeichnung.Location = New System.Drawing.Point(6, 176)
        Me.lbl_mbc82_GFPBezeichnung.Name = "lbl_mbc82_GFPBezeichnung"
        Me.lbl_mbc82_GFPBezeichnung.Size = New System.Drawing.Size(87, 13)
        Me.lbl_mbc82_GFPBezeichnung.TabIndex = 63
        Me.lbl_mbc82_GFPBezeichnung.Text = "GFP-SW-Version"
        '
        'tab_mbc83
        '
        Me.tab_mbc83.BackColor = System.Drawing.Color.White
        Me.tab_mbc83.Controls.Add(Me.lbl_mbc83_Startup)
        Me.tab_mbc83.Controls.Add(Me.pic_mbc83_Startup)
        Me.tab_mbc83.Controls.Add(Me.lbl_mbc83_Wechsel)
        Me.tab_mbc83.Controls.Add(Me.lbl_mbc83_Impuls)
        Me.tab_mbc83.Controls.Add(Me.pic_mbc83_Wechsel)
        Me.tab_mbc83.Controls.Add(Me.pic_mbc83_Impuls)
        Me.tab_mbc83.Controls.Add(Me.lbl_mbc83_ms)
        Me.tab_mbc83.Controls.Add(Me.lbl_mbc83_Meldezyklus)
        Me.tab_mbc83.Controls.Add(Me.lbl_mbc83_AutoAus)
        Me.tab_mbc83.Controls.Add(Me.nud_mbc83_Rueck)
        Me.tab_mbc83.Controls.Add(Me.nud_mbc83_Aus)
        Me.tab_mbc83.Controls.Add(Me.lbl_mbc83_Dimmer)
        Me.tab_mbc83.Controls.Add(Me.nud_mbc83_Dimmer)
        Me.tab_mbc83.Controls.Add(Me.gb_mbc83_CH4)
        Me.tab_mbc83.Controls.Add(Me.gb_mbc83_CH3)
        Me.tab_mbc83.Controls.Add(Me.gb_mbc83_CH2)
        Me.tab_mbc83.Controls.Add(Me.gb_mbc83_CH1)
        Me.tab_mbc83.Controls.Add(Me.nud_mbc83_MMAddr)
        Me.tab_mbc83.Controls.Add(Me.lbl_mbc83_LocID)
        Me.tab_mbc83.Location = New System.Drawing.Point(4, 22)
        Me.tab_mbc83.Name = "tab_mbc83"
        Me.tab_mbc83.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_mbc83.Size = New System.Drawing.Size(680, 248)
        Me.tab_mbc83.TabIndex = 3
        Me.tab_mbc83.Text = "mbc-83"
        '
        'lbl_mbc83_Startup
        '
        Me.lbl_mbc83_Startup.AutoSize = True
        Me.lbl_mbc83_Startup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mbc83_Startup.Location = New System.Drawing.Point(379, 218)
        Me.lbl_mbc83_Startup.Name = "lbl_mbc83_Startup"
        Me.lbl_mbc83_Startup.Size = New System.Drawing.Size(75, 13)
        Me.lbl_mbc83_Startup.TabIndex = 37
        Me.lbl_mbc83_Startup.Text = "StartUp-Signal"
        '
        'pic_mbc83_Startup
        '
        Me.pic_mbc83_Startup.InitialImage = My.Resources.Resources.img_wechsel
        Me.pic_mbc83_Startup.Location = New System.Drawing.Point(344, 210)
        Me.pic_mbc83_Startup.Name = "pic_mbc83_Startup"
        Me.pic_mbc83_Startup.Size = New System.Drawing.Size(26, 26)
        Me.pic_mbc83_Startup.TabIndex = 36
        Me.pic_mbc83_Startup.TabStop = False
        '
        'lbl_mbc83_Wechsel
        '
        Me.lbl_mbc83_Wechsel.AutoSize = True
        Me.lbl_mbc83_Wechsel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mbc83_Wechsel.Location = New System.Drawing.Point(214, 218)
        Me.lbl_mbc83_Wechsel.Name = "lbl_mbc83_Wechsel"
        Me.lbl_mbc83_Wechsel.Size = New System.Drawing.Size(86, 13)
        Me.lbl_mbc83_Wechsel.TabIndex = 31
        Me.lbl_mbc83_Wechsel.Text = "Wechselschalter"
        '
        'lbl_mbc83_Impuls
        '
        Me.lbl_mbc83_Impuls.AutoSize = True
        Me.lbl_mbc83_Impuls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mbc83_Impuls.Location = New System.Drawing.Point(46, 218)
        Me.lbl_mbc83_Impuls.Name = "lbl_mbc83_Impuls"
        Me.lbl_mbc83_Impuls.Size = New System.Drawing.Size(78, 13)
        Me.lbl_mbc83_Impuls.TabIndex = 30
        Me.lbl_mbc83_Impuls.Text = "Impulsausgang"
        '
        'pic_mbc83_Wechsel
        '
        Me.pic_mbc83_Wechsel.InitialImage = My.Resources.Resources.img_wechsel
        Me.pic_mbc83_Wechsel.Location = New System.Drawing.Point(179, 210)
        Me.pic_mbc83_Wechsel.Name = "pic_mbc83_Wechsel"
        Me.pic_mbc83_Wechsel.Size = New System.Drawing.Size(26, 26)
        Me.pic_mbc83_Wechsel.TabIndex = 29
        Me.pic_mbc83_Wechsel.TabStop = False
        '
        'pic_mbc83_Impuls
        '
        Me.pic_mbc83_Impuls.InitialImage = My.Resources.Resources.img_impuls
        Me.pic_mbc83_Impuls.Location = New System.Drawing.Point(12, 210)
        Me.pic_mbc83_Impuls.Name = "pic_mbc83_Impuls"
        Me.pic_mbc83_Impuls.Size = New System.Drawing.Size(26, 26)
        Me.pic_mbc83_Impuls.TabIndex = 28
        Me.pic_mbc83_Impuls.TabStop = False
        '
        'lbl_mbc83_ms
        '
        Me.lbl_mbc83_ms.AutoSize = True
        Me.lbl_mbc83_ms.Location = New System.Drawing.Point(470, 23)
        Me.lbl_mbc83_ms.Name = "lbl_mbc83_ms"
        Me.lbl_mbc83_ms.Size = New System.Drawing.Size(26, 13)
        Me.lbl_mbc83_ms.TabIndex = 11
        Me.lbl_mbc83_ms.Text = "[ms]"
        '
        'lbl_mbc83_Meldezyklus
        '
        Me.lbl_mbc83_Meldezyklus.AutoSize = True
        Me.lbl_mbc83_Meldezyklus.Location = New System.Drawing.Point(521, 23)
        Me.lbl_mbc83_Meldezyklus.Name = "lbl_mbc83_Meldezyklus"
        Me.lbl_mbc83_Meldezyklus.Size = New System.Drawing.Size(65, 13)
        Me.lbl_mbc83_Meldezyklus.TabIndex = 19
        Me.lbl_mbc83_Meldezyklus.Text = "Meldezyklus"
        '
        'lbl_mbc83_AutoAus
        '
        Me.lbl_mbc83_AutoAus.AutoSize = True
        Me.lbl_mbc83_AutoAus.Location = New System.Drawing.Point(353, 23)
        Me.lbl_mbc83_AutoAus.Name = "lbl_mbc83_AutoAus"
        Me.lbl_mbc83_AutoAus.Size = New System.Drawing.Size(54, 13)
        Me.lbl_mbc83_AutoAus.TabIndex = 18
        Me.lbl_mbc83_AutoAus.Text = "Auto-AUS"
        '
        'nud_mbc83_Rueck
        '
        Me.nud_mbc83_Rueck.Location = New System.Drawing.Point(593, 21)
        Me.nud_mbc83_Rueck.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mbc83_Rueck.Name = "nud_mbc83_Rueck"
        Me.nud_mbc83_Rueck.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc83_Rueck.TabIndex = 17
        Me.nud_mbc83_Rueck.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nud_mbc83_Aus
        '
        Me.nud_mbc83_Aus.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_mbc83_Aus.Location = New System.Drawing.Point(411, 21)
        Me.nud_mbc83_Aus.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.nud_mbc83_Aus.Name = "nud_mbc83_Aus"
        Me.nud_mbc83_Aus.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc83_Aus.TabIndex = 16
        Me.nud_mbc83_Aus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_mbc83_Dimmer
        '
        Me.lbl_mbc83_Dimmer.AutoSize = True
        Me.lbl_mbc83_Dimmer.Location = New System.Drawing.Point(187, 23)
        Me.lbl_mbc83_Dimmer.Name = "lbl_mbc83_Dimmer"
        Me.lbl_mbc83_Dimmer.Size = New System.Drawing.Size(81, 13)
        Me.lbl_mbc83_Dimmer.TabIndex = 15
        Me.lbl_mbc83_Dimmer.Text = "Dimmer StartUp"
        '
        'nud_mbc83_Dimmer
        '
        Me.nud_mbc83_Dimmer.Location = New System.Drawing.Point(275, 21)
        Me.nud_mbc83_Dimmer.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nud_mbc83_Dimmer.Name = "nud_mbc83_Dimmer"
        Me.nud_mbc83_Dimmer.Size = New System.Drawing.Size(53, 20)
        Me.nud_mbc83_Dimmer.TabIndex = 14
        Me.nud_mbc83_Dimmer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gb_mbc83_CH4
        '
        Me.gb_mbc83_CH4.Controls.Add(Me.gb_mbc83_CH4_txt_Adresse)
        Me.gb_mbc83_CH4.Controls.Add(Me.gb_mbc83_CH4_lbl_Adresse)
        Me.gb_mbc83_CH4.Controls.Add(Me.gb_mbc83_CH4_lbl_Typ)
        Me.gb_mbc83_CH4.Controls.Add(Me.gb_mbc83_CH4_clb_Typ)
        Me.gb_mbc83_CH4.Controls.Add(Me.gb_mbc83_CH4_nud_TIO)
        Me.gb_mbc83_CH4.Controls.Add(Me.gb_mbc83_CH4_lbl_ON)
        Me.gb_mbc83_CH4.Controls.Add(Me.gb_mbc83_CH4_lbl_ms)
        Me.gb_mbc83_CH4.Location = New System.Drawing.Point(510, 62)
        Me.gb_mbc83_CH4.Name = "gb_mbc83_CH4"
        Me.gb_mbc83_CH4.Size = New System.Drawing.Size(155, 142)
        Me.gb_mbc83_CH4.TabIndex = 13
        Me.gb_mbc83_CH4.TabStop = False
        Me.gb_mbc83_CH4.Text = "Ausgang 4"
        '
        'gb_mbc83_CH4_txt_Adresse
        '
        Me.gb_mbc83_CH4_txt_Adresse.Location = New System.Drawing.Point(66, 24)
        Me.gb_mbc83_CH4_txt_Adresse.Name = "gb_mbc83_CH4_txt_Adresse"
        Me.gb_mbc83_CH4_txt_Adresse.ReadOnly = True
        Me.gb_mbc83_CH4_txt_Adresse.Size = New System.Drawing.Size(54, 20)
        Me.gb_mbc83_CH4_txt_Adresse.TabIndex = 45
        '
        'gb_mbc83_CH4_lbl_Adresse
        '
        Me.gb_mbc83_CH4_lbl_Adresse.AutoSize = True
        Me.gb_mbc83_CH4_lbl_Adresse.Location = New System.Drawing.Point(8, 27)
        Me.gb_mbc83_CH4_lbl_Adresse.Name = "gb_mbc83_CH4_lbl_Adresse"
        Me.gb_mbc83_CH4_lbl_Adresse.Size = New System.Drawing.Size(48, 13)
        Me.gb_mbc83_CH4_lbl_Adresse.TabIndex = 44
        Me.gb_mbc83_CH4_lbl_Adresse.Text = "Adresse:"
        '
        'gb_mbc83_CH4_lbl_Typ
        '
        Me.gb_mbc83_CH4_lbl_Typ.AutoSize = True
        Me.gb_mbc83_CH4_lbl_Typ.Location = New System.Drawing.Point(8, 55)
        Me.gb_mbc83_CH4_lbl_Typ.Name = "gb_mbc83_CH4_lbl_Typ"
        Me.gb_mbc83_CH4_lbl_Typ.Size = New System.Drawing.Size(28, 13)
        Me.gb_mbc83_CH4_lbl_Typ.TabIndex = 15
        Me.gb_mbc83_CH4_lbl_Typ.Text = "Typ:"
        '
        'gb_mbc83_CH4_clb_Typ
        '
        Me.gb_mbc83_CH4_clb_Typ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gb_mbc83_CH4_clb_Typ.CheckOnClick = True
        Me.gb_mbc83_CH4_clb_Typ.ColumnWidth = 60
        Me.gb_mbc83_CH4_clb_Typ.FormattingEnabled = True
        Me.gb_mbc83_CH4_clb_Typ.Items.AddRange(New Object() {"Impuls", "Wechsel", "StartUp"})
        Me.gb_mbc83_CH4_clb_Typ.Location = New System.Drawing.Point(66, 55)
        Me.gb_mbc83_CH4_clb_Typ.Name = "gb_mbc83_CH4_clb_Typ"
        Me.gb_mbc83_CH4_clb_Typ.Size = New System.Drawing.Size(77, 45)
        Me.gb_mbc83_CH4_clb_Typ.TabIndex = 14
        Me.gb_mbc83_CH4_clb_Typ.TabStop = False
        '
        'gb_mbc83_CH4_nud_TIO
        '
        Me.gb_mbc83_CH4_nud_TIO.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.gb_mbc83_CH4_nud_TIO.Location = New System.Drawing.Point(66, 108)
        Me.gb_mbc83_CH4_nud_TIO.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.gb_mbc83_CH4_nud_TIO.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.gb_mbc83_CH4_nud_TIO.Name = "gb_mbc83_CH4_nud_TIO"
        Me.gb_mbc83_CH4_nud_TIO.Size = New System.Drawing.Size(53, 20)
        Me.gb_mbc83_CH4_nud_TIO.TabIndex = 8
        Me.gb_mbc83_CH4_nud_TIO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.gb_mbc83_CH4_nud_TIO.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'gb_mbc83_CH4_lbl_ON
        '
        Me.gb_mbc83_CH4_lbl_ON.AutoSize = True
        Me.gb_mbc83_CH4_lbl_ON.Location = New System.Drawing.Point(8, 110)
        Me.gb_mbc83_CH4_lbl_ON.Name = "gb_mbc83_CH4_lbl_ON"
        Me.gb_mbc83_CH4_lbl_ON.Size = New System.Drawing.Size(52, 13)
        Me.gb_mbc83_CH4_lbl_ON.TabIndex = 9
        Me.gb_mbc83_CH4_lbl_ON.Text = "ON-Time:"
        '
        'gb_mbc83_CH4_lbl_ms
        '
        Me.gb_mbc83_CH4_lbl_ms.AutoSize = True
        Me.gb_mbc83_CH4_lbl_ms.Location = New System.Drawing.Point(125, 110)
        Me.gb_mbc83_CH4_lbl_ms.Name = "gb_mbc83_CH4_lbl_ms"
        Me.gb_mbc83_CH4_lbl_ms.Size = New System.Drawing.Size(26, 13)
        Me.gb_mbc83_CH4_lbl_ms.TabIndex = 10
        Me.gb_mbc83_CH4_lbl_ms.Text = "[ms]"
        '
        'gb_mbc83_CH3
        '
        Me.gb_mbc83_CH3.Controls.Add(Me.gb_mbc83_CH3_txt_Adresse)
        Me.gb_mbc83_CH3.Controls.Add(Me.gb_mbc83_CH3_lbl_Adresse)
        Me.gb_mbc83_CH3.Controls.Add(Me.gb_mbc83_CH3_lbl_Typ)
        Me.gb_mbc83_CH3.Controls.Add(Me.gb_mbc83_CH3_clb_Typ)
        Me.gb_mbc83_CH3.Controls.Add(Me.gb_mbc83_CH3_nud_TIO)
        Me.gb_mbc83_CH3.Controls.Add(Me.gb_mbc83_CH3_lbl_ON)
        Me.gb_mbc83_CH3.Controls.Add(Me.gb_mbc83_CH3_lbl_ms)
        Me.gb_mbc83_CH3.Location = New System.Drawing.Point(344, 62)
        Me.gb_mbc83_CH3.Name = "gb_mbc83_CH3"
        Me.gb_mbc83_CH3.Size = New System.Drawing.Size(155, 142)
        Me.gb_mbc83_CH3.TabIndex = 13
        Me.gb_mbc83_CH3.TabStop = False
        Me.gb_mbc83_CH3.Text = "Ausgang 3"
        '
        'gb_mbc83_CH3_txt_Adresse
        '
        Me.gb_mbc83_CH3_txt_Adresse.Location = New System.Drawing.Point(67, 24)
        Me.gb_mbc83_CH3_txt_Adresse.Name = "gb_mbc83_CH3_txt_Adresse"
        Me.gb_mbc83_CH3_txt_Adresse.ReadOnly = True
        Me.gb_mbc83_CH3_txt_Adresse.Size = New System.Drawing.Size(54, 20)
        Me.gb_mbc83_CH3_txt_Adresse.TabIndex = 43
        '
        'gb_mbc83_CH3_lbl_Adresse
        '
        Me.gb_mbc83_CH3_lbl_Adresse.AutoSize = True
        Me.gb_mbc83_CH3_lbl_Adresse.Location = New System.Drawing.Point(9, 27)
        Me.gb_mbc83_CH3_lbl_Adresse.Name = "gb_mbc83_CH3_lbl_Adresse"
        Me.gb_mbc83_CH3_lbl_Adresse.Size = New System.Drawing.Size(48, 13)
        Me.gb_mbc83_CH3_lbl_Adresse.TabIndex = 42
        Me.gb_mbc83_CH3_lbl_Adresse.Text = "Adresse:"
        '
        'gb_mbc83_CH3_lbl_Typ
        '
        Me.gb_mbc83_CH3_lbl_Typ.AutoSize = True
        Me.gb_mbc83_CH3_lbl_Typ.Location = New System.Drawing.Point(9, 55)
        Me.gb_mbc83_CH3_lbl_Typ.Name = "gb_mbc83_CH3_lbl_Typ"
        Me.gb_mbc83_CH3_lbl_Typ.Size = New System.Drawing.Size(28, 13)
        Me.gb_mbc83_CH3_lbl_Typ.TabIndex = 15
        Me.gb_mbc83_CH3_lbl_Typ.Text = "Typ:"
        '
        'gb_mbc83_CH3_clb_Typ
        '
        Me.gb_mbc83_CH3_clb_Typ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gb_mbc83_CH3_clb_Typ.CheckOnClick = True
        Me.gb_mbc83_CH3_clb_Typ.ColumnWidth = 60
        Me.gb_mbc83_CH3_clb_Typ.FormattingEnabled = True
        Me.gb_mbc83_CH3_clb_Typ.Items.AddRange(New Object() {"Impuls", "Wechsel", "StartUp"})
        Me.gb_mbc83_CH3_clb_Typ.Location = New System.Drawing.Point(67, 55)
        Me.gb_mbc83_CH3_clb_Typ.Name = "gb_mbc83_CH3_clb_Typ"
        Me.gb_mbc83_CH3_clb_Typ.Size = New System.Drawing.Size(77, 45)
        Me.gb_mbc83_CH3_clb_Typ.TabIndex = 14
        Me.gb_mbc83_CH3_clb_Typ.TabStop = False
        '
        'gb_mbc83_CH3_nud_TIO
        '
        Me.gb_mbc83_CH3_nud_TIO.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.gb_mbc83_CH3_nud_TIO.Location = New System.Drawing.Point(67, 108)
        Me.gb_mbc83_CH3_nud_TIO.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.gb_mbc83_CH3_nud_TIO.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.gb_mbc83_CH3_nud_TIO.Name = "gb_mbc83_CH3_nud_TIO"
        Me.gb_mbc83_CH3_nud_TIO.Size = New System.Drawing.Size(53, 20)
        Me.gb_mbc83_CH3_nud_TIO.TabIndex = 8
        Me.gb_mbc83_CH3_nud_TIO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.gb_mbc83_CH3_nud_TIO.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'gb_mbc83_CH3_lbl_ON
        '
        Me.gb_mbc83_CH3_lbl_ON.AutoSize = True
        Me.gb_mbc83_CH3_lbl_ON.Location = New System.Drawing.Point(9, 110)
        Me.gb_mbc83_CH3_lbl_ON.Name = "gb_mbc83_CH3_lbl_ON"
        Me.gb_mbc83_CH3_lbl_ON.Size = New System.Drawing.Size(52, 13)
        Me.gb_mbc83_CH3_lbl_ON.TabIndex = 9
        Me.gb_mbc83_CH3_lbl_ON.Text = "ON-Time:"
        '
        'gb_mbc83_CH3_lbl_ms
        '
        Me.gb_mbc83_CH3_lbl_ms.AutoSize = True
        Me.gb_mbc83_CH3_lbl_ms.Location = New System.Drawing.Point(126, 110)
        Me.gb_mbc83_CH3_lbl_ms.Name = "gb_mbc83_CH3_lbl_ms"
        Me.gb_mbc83_CH3_lbl_ms.Size = New System.Drawing.Size(26, 13)
        Me.gb_mbc83_CH3_lbl_ms.TabIndex = 10
        Me.gb_mbc83_CH3_lbl_ms.Text = "[ms]"
        '
        'gb_mbc83_CH2
        '
        Me.gb_mbc83_CH2.Controls.Add(Me.txt_mbc83_adr_2)
        Me.gb_mbc83_CH2.Controls.Add(Me.gb_mbc83_CH2_lbl_Adresse)
        Me.gb_mbc83_CH2.Controls.Add(Me.gb_mbc83_CH2_lbl_Typ)
        Me.gb_mbc83_CH2.Controls.Add(Me.gb_mbc83_CH2_clb_Typ)
        Me.gb_mbc83_CH2.Controls.Add(Me.gb_mbc83_CH2_nud_TIO)
        Me.gb_mbc83_CH2.Controls.Add(Me.gb_mbc83_CH2_lbl_ON)
        Me.gb_mbc83_CH2.Controls.Add(Me.gb_mbc83_CH2_lbl_ms)
        Me.gb_mbc83_CH2.Location = New System.Drawing.Point(178, 62)
        Me.gb_mbc83_CH2.Name = "gb_mbc83_CH2"
        Me.gb_mbc83_CH2.Size = New System.Drawing.Size(155, 142)
        Me.gb_mbc83_CH2.TabIndex = 13
        Me.gb_mbc83_CH2.TabStop = False
        Me.gb_mbc83_CH2.Text = "Ausgang 2"
        '
        'txt_mbc83_adr_2
        '
        Me.txt_mbc83_adr_2.Location = New System.Drawing.Point(66, 24)
        Me.txt_mbc83_adr_2.Name = "txt_mbc83_adr_2"
        Me.txt_mbc83_adr_2.ReadOnly = True
        Me.txt_mbc83_adr_2.Size = New System.Drawing.Size(54, 20)
        Me.txt_mbc83_adr_2.TabIndex = 41
        '
        'gb_mbc83_CH2_lbl_Adresse
        '
        Me.gb_mbc83_CH2_lbl_Adresse.AutoSize = True
        Me.gb_mbc83_CH2_lbl_Adresse.Location = New System.Drawing.Point(8, 27)
        Me.gb_mbc83_CH2_lbl_Adresse.Name = "gb_mbc83_CH2_lbl_Adresse"
        Me.gb_mbc83_CH2_lbl_Adresse.Size = New System.Drawing.Size(48, 13)
        Me.gb_mbc83_CH2_lbl_Adresse.TabIndex = 40
        Me.gb_mbc83_CH2_lbl_Adresse.Text = "Adresse:"
        '
        'gb_mbc83_CH2_lbl_Typ
        '
        Me.gb_mbc83_CH2_lbl_Typ.AutoSize = True
        Me.gb_mbc83_CH2_lbl_Typ.Location = New System.Drawing.Point(9, 55)
        Me.gb_mbc83_CH2_lbl_Typ.Name = "gb_mbc83_CH2_lbl_Typ"
        Me.gb_mbc83_CH2_lbl_Typ.Size = New System.Drawing.Size(28, 13)
        Me.gb_mbc83_CH2_lbl_Typ.TabIndex = 15
        Me.gb_mbc83_CH2_lbl_Typ.Text = "Typ:"
        '
        'gb_mbc83_CH2_clb_Typ
        '
        Me.gb_mbc83_CH2_clb_Typ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gb_mbc83_CH2_clb_Typ.CheckOnClick = True
        Me.gb_mbc83_CH2_clb_Typ.ColumnWidth = 60
        Me.gb_mbc83_CH2_clb_Typ.FormattingEnabled = True
        Me.gb_mbc83_CH2_clb_Typ.Items.AddRange(New Object() {"Impuls", "Wechsel", "StartUp"})
        Me.gb_mbc83_CH2_clb_Typ.Location = New System.Drawing.Point(67, 55)
        Me.gb_mbc83_CH2_clb_Typ.Name = "gb_mbc83_CH2_clb_Typ"
        Me.gb_mbc83_CH2_clb_Typ.Size = New System.Drawing.Size(77, 45)
        Me.gb_mbc83_CH2_clb_Typ.TabIndex = 14
        Me.gb_mbc83_CH2_clb_Typ.TabStop = False
        '
        'gb_mbc83_CH2_nud_TIO
        '
        Me.gb_mbc83_CH2_nud_TIO.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.gb_mbc83_CH2_nud_TIO.Location = New System.Drawing.Point(67, 108)
        Me.gb_mbc83_CH2_nud_TIO.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.gb_mbc83_CH2_nud_TIO.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.gb_mbc83_CH2_nud_TIO.Name = "gb_mbc83_CH2_nud_TIO"
    End Sub

End Class
