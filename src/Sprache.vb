''' <summary>
''' Holds the user-interface text table for every form and fills it in one of three languages.
''' SetSprache sets SprachIndex to 1 if it is still 0, calls GetSprache, then copies entries from
''' the shared Sprachen array into the Text, HeaderText or item lists of controls on frmMain,
''' frmServo, frmInit, frmLoks and frmWinkel. GetSprache rewrites a CSV file from the embedded
''' resource and stores one translation column per record at Sprachen(group, message). The constants
''' give each form or module page a group number, used as the first index, and each text within it a
''' message number, used as the second index. These numbers must match the second and third CSV
''' fields.
''' </summary>
Module Sprache
    ''' <summary>
    ''' Chooses which CSV field GetSprache stores: 1 takes the field read into Deutsch (index 3), 2
    ''' the one read into Franz (index 4), 3 the one read into Englisch (index 5). An unset Integer
    ''' is 0, and SetSprache turns that into 1. With any other value GetSprache stores nothing, so
    ''' the array keeps whatever it already held.
    ''' </summary>
    Public SprachIndex As Integer

    ''' <summary>
    ''' Text table indexed (group, message). Visual Basic array bounds are inclusive, so the valid
    ''' indexes run 0–50 and 0–100. A CSV record whose group is above 50 or whose message is above
    ''' 100 makes the assignment in GetSprache throw IndexOutOfRangeException. A slot that no record
    ''' fills stays Nothing, and a later load overwrites only the slots present in the file.
    ''' </summary>
    Public Sprachen(50, 100) As String

    'Sprache
    Public Const i_MAIN = 1
    ''' <summary>
    ''' Group 1 is the main form. i_Mainfrm is also used as a message number, so Sprachen(1, 1)
    ''' becomes the main window title. The messages of this group run from 1 to 73.
    ''' </summary>
    Public Const i_Mainfrm = 1
    Public Const i_None = 2
    Public Const i_stp_TCP_Connect = 3
    Public Const i_stp_TCP_Disconnect = 4
    Public Const i_stp_Refresh = 5
    Public Const i_stp_Refresh_update_ready = 6
    Public Const i_stp_Refresh_ready = 7
    Public Const i_stp_Refresh_update_start = 8
    Public Const i_stp_Refresh_update_stop = 9
    Public Const i_stp_Refresh_upgrade_start = 10
    Public Const i_stp_Refresh_upgrade_ready = 11
    Public Const i_stp_Refresh_start = 12
    Public Const i_stp_Refresh_stop = 13
    Public Const i_stp_Alive_None = 14
    Public Const i_stp_Alive_Active = 15
    Public Const i_stp_Upgrade_None = 16
    Public Const i_stp_Upgrade_Active = 17
    Public Const i_MenuSystem = 18
    Public Const i_MenuSystemNeu = 19
    Public Const i_MenuSystemSpeichern = 20
    Public Const i_MenuSystemSchliessen = 21
    Public Const i_MenuVerbindung = 22
    Public Const i_MenuVerbindungEinstellen = 23
    Public Const i_MenuVerbindungVerbinden = 24
    Public Const i_MenuVerbindungTrennen = 25
    Public Const i_MenuInfo = 26
    Public Const i_MenuInfoHilfe = 27
    Public Const i_MenuInfoBedienungsanleitung = 28
    Public Const i_MenuInfoCopyright = 29
    Public Const i_tab_Modul = 30
    Public Const i_btn_ControlRefresh = 31
    Public Const i_btn_ControlVerwerfen = 32
    Public Const i_btn_ControlVerwerfen_Stop = 33
    Public Const i_btn_ControlUpdate = 34
    Public Const i_btn_ControlUpgrade = 35
    Public Const i_btn_ControlReset = 36
    Public Const i_btn_ControlLoeschen = 37
    Public Const i_gb_Parameter = 38
    Public Const i_lbl_ParameterName = 39
    Public Const i_lbl_ParameterDecTyp = 40
    Public Const i_lbl_ParameterArtNum = 41
    Public Const i_lbl_ParameterSerNr = 42
    Public Const i_lbl_ParameterGUID = 43
    Public Const i_lbl_ParameterSW = 44
    Public Const i_lbl_ParameterHW = 45
    Public Const i_lbl_ParameterPlugged = 46
    Public Const i_lbl_ParameterTemperatur = 47
    Public Const i_lbl_ParameterSpannung = 48
    Public Const i_gb_Status = 49
    Public Const i_gb_Keyboard = 50
    Public Const i_btn_KeyboardR = 51
    Public Const i_btn_KeyboardG = 52
    Public Const i_tab_Monitor = 53
    Public Const i_lbl_MonitorNachrichtenherkunft = 54
    Public Const i_lbl_MonitorNachrichtenherkunftRS = 55
    Public Const i_lbl_MonitorNachrichtenherkunftBT = 56
    Public Const i_lbl_MonitorNachrichtenherkunftTCP = 57
    Public Const i_lbl_MonitorInhalt = 58
    Public Const i_tab_Adressen = 59
    Public Const i_lbl_AdressenLocID = 60
    Public Const i_btn_AdressenUebersicht = 61
    Public Const i_dgv_AdressenColumnLocID = 62
    Public Const i_dgv_AdressenColumnLocIDTyp = 63
    Public Const i_dgv_AdressenColumnLocIDName = 64
    Public Const i_dgv_AdressenColumnLocIDIndex = 65
    Public Const i_lbl_AdressenS88Base = 66
    Public Const i_dgv_AdressenColumnModNr = 67
    Public Const i_COMGetPlugged_1 = 68
    Public Const i_COMGetPlugged_2 = 69
    ''' <summary>
    ''' Captions for the language menu entries, numbered 71–73 in the same Deutsch, Französisch,
    ''' Englisch order that GetSprache uses for SprachIndex 1–3.
    ''' </summary>
    Public Const i_ts_MenuSystemSprache = 70
    Public Const i_ts_MenuSystemSprache_Deutsch = 71
    Public Const i_ts_MenuSystemSprache_Französisch = 72
    Public Const i_ts_MenuSystemSprache_Englisch = 73

    'mbc80
    Public Const i_MBC80 = 2
    ''' <summary>
    ''' Message numbers restart at 1 inside each group. For example, a record whose fields 1 and 2
    ''' are 2 and 4 fills Sprachen(2, 4), which SetSprache shows on lbl_mbc80_Passwort.
    ''' </summary>
    Public Const i_lbl_mbc80_BTNameBeschreibung = 1
    Public Const i_lbl_mbc80_Name = 2
    Public Const i_lbl_mbc80_PasswortBeschreibung = 3
    Public Const i_lbl_mbc80_Passwort = 4
    Public Const i_gb_mbc80_AK = 5
    Public Const i_lbl_mbc80_AK = 6
    Public Const i_gb_mbc80_SW = 7
    Public Const i_lbl_mbc80_SWBeschreibung = 8
    Public Const i_lbl_mbc80_SWBezeichnung = 9

    'MBC81
    Public Const i_MBC81 = 3
    ''' <summary>
    ''' Messages 8–10 become the three items of cmb_mbc81_Nutzung in that order, so item index 0
    ''' always holds message 8 whatever the language.
    ''' </summary>
    Public Const i_lbl_mbc81_LocID = 1
    Public Const i_lbl_mbc81_Nutzung = 2
    Public Const i_lbl_mbc81_Adresse2 = 3
    Public Const i_lbl_mbc81_Adresse1 = 4
    Public Const i_lbl_mbc81_Nutzung_Erlaeuterung_1 = 5
    Public Const i_lbl_mbc81_Nutzung_Erlaeuterung_2 = 6
    Public Const i_lbl_mbc81_Nutzung_Erlaeuterung_3 = 7
    Public Const i_lbl_mbc81_Nutzung_1 = 8
    Public Const i_lbl_mbc81_Nutzung_2 = 9
    Public Const i_lbl_mbc81_Nutzung_3 = 10

    'MBC82
    Public Const i_MBC82 = 4
    Public Const i_gb_mbc82_GFP = 1
    Public Const i_lbl_mbc82_GFPBeschreibung_1 = 2
    Public Const i_lbl_mbc82_GFPBeschreibung_2 = 3
    Public Const i_lbl_mbc82_GFPBezeichnung = 4
    Public Const i_gb_mbc82_Latenz = 5
    Public Const i_lbl_mbc82_LatenzBeschreibung_1 = 6
    Public Const i_lbl_mbc82_LatenzBeschreibung_2 = 7
    Public Const i_lbl_mbc82_LatenzBeschreibung_3 = 8
    Public Const i_lbl_mbc82_LatenzBezeichnung = 9

    'MBC83
    Public Const i_MBC83 = 5
    Public Const i_lbl_mbc83_LocID = 1
    Public Const i_lbl_mbc83_Dimmer = 2
    Public Const i_lbl_mbc83_AutoAus = 3
    Public Const i_lbl_mbc83_Meldezyklus = 4
    Public Const i_lbl_mbc83_Impuls = 5
    Public Const i_lbl_mbc83_Wechsel = 6
    Public Const i_lbl_mbc83_Startup = 7
    Public Const i_gb_mbc83_CH_lbl_Adresse = 8
    Public Const i_gb_mbc83_CH_lbl_typ = 9
    ''' <summary>
    ''' Messages 10–12 become the items of each of the four channel type lists. Messages 8, 9 and 13
    ''' are shared by all four channels, while 14–17 give each channel group box its own title.
    ''' </summary>
    Public Const i_gb_mbc83_CH_clb_Typ_A = 10
    Public Const i_gb_mbc83_CH_clb_Typ_B = 11
    Public Const i_gb_mbc83_CH_clb_Typ_C = 12
    Public Const i_gb_mbc83_CH_lbl_ON = 13
    Public Const i_gb_mbc83_CH1 = 14
    Public Const i_gb_mbc83_CH2 = 15
    Public Const i_gb_mbc83_CH3 = 16
    Public Const i_gb_mbc83_CH4 = 17

    'MBC84
    Public Const i_MBC84 = 6
    Public Const i_lbl_mbc84_LocID = 1
    Public Const i_lbl_mbc84_Hinweis = 2
    ''' <summary>
    ''' Messages 3–6 are per-channel titles. Messages 7–11 are shared by the address, left, right,
    ''' Weg and step controls of all four channels.
    ''' </summary>
    Public Const i_gb_mbc84_CH1 = 3
    Public Const i_gb_mbc84_CH2 = 4
    Public Const i_gb_mbc84_CH3 = 5
    Public Const i_gb_mbc84_CH4 = 6
    Public Const i_lbl_mbc84_adr = 7
    Public Const i_lbl_mbc84_Links = 8
    Public Const i_lbl_mbc84_Rechts = 9
    Public Const i_btn_mbc84_Weg = 10
    Public Const i_lbl_mbc84_Step = 11

    'MBC85
    Public Const i_MBC85 = 7
    Public Const i_lbl_mbc85_ModulNr = 1
    Public Const i_lbl_mbc85_BusNr = 2
    Public Const i_lbl_mbc85_Kontakte = 3
    Public Const i_gb_mbc85_MMLok = 4
    Public Const i_lbl_mbc85_MMLok = 5
    Public Const i_lbl_mbc85_MMSpeed = 6
    Public Const i_gb_mbc85_Integrator = 7
    Public Const i_gb_mbc85_DS_Integrator = 8
    ''' <summary>
    ''' SetSprache assigns this message to the button btn_mbc85_Winkel, not to a group box.
    ''' </summary>
    Public Const i_gb_mbc85_Winkel = 9

    'MBC86
    Public Const i_MBC86 = 8
    Public Const i_lbl_mbc86_ModulNr = 1
    Public Const i_lbl_mbc86_BusNr = 2
    Public Const i_lbl_mbc86_Kontakte = 3
    Public Const i_gb_mbc86_MMLok = 4
    Public Const i_lbl_mbc86_MMLok = 5

    'MBC87
    Public Const i_MBC87 = 9
    Public Const i_lbl_mbc87_1 = 1
    Public Const i_gb_mbc87_drehen = 2
    Public Const i_lbl_mbc87_adr_d = 3
    Public Const i_rb_mbc87_d_rechts = 4
    Public Const i_rb_mbc87_d_stopp = 5
    Public Const i_rb_mbc87_d_links = 6
    Public Const i_gb_mbc87_hebensenken = 7
    Public Const i_gb_mbc87_heben = 8
    Public Const i_rb_mbc87_senken = 9
    Public Const i_gb_mbc87_magnet = 10
    Public Const i_rb_mbc87_m_aus = 11
    Public Const i_rb_mbc87_m_an = 12

    'MBC88
    Public Const i_MBC88 = 10
    Public Const i_lbl_mbc88_modulnr = 1
    Public Const i_lbl_mbc88_halbmodul = 2
    Public Const i_lbl_mbc88_busnr = 3
    Public Const i_lbl_mbc88_kontaktecs2 = 4
    Public Const i_gb_mbc88 = 5
    ''' <summary>
    ''' These two messages become item 0 and item 1 of cmb_mbc88_Halbmodul.
    ''' </summary>
    Public Const i_cmb_mbc88_Halbmodul_1 = 6
    Public Const i_cmb_mbc88_Halbmodul_2 = 7

    'MBC89
    Public Const i_MBC89 = 11
    Public Const i_gb_mbc89_I2C = 1
    Public Const i_lbl_mbc89_takt = 2
    Public Const i_gb_mbc89_Basisadresse = 3
    Public Const i_lbl_mbc89_Basisadresse = 4
    Public Const i_btn_mbc89_Loks = 5
    Public Const i_gb_mbc89_Mapping = 6
    ''' <summary>
    ''' These two messages become item 0 and item 1 of clb_mbc89_Mapping.
    ''' </summary>
    Public Const i_clb_mbc89_Mapping = 7
    Public Const i_clb_mbc89_MappingDirect = 8
    Public Const i_gb_mbc89_Keyboard = 9
    Public Const i_gb_mbc89_Version = 10
    Public Const i_txt_mbc89_alt = 11

    'MBC90 (91)
    Public Const i_MBC90 = 12
    ''' <summary>
    ''' SetSprache fills the mbc90 labels from group 10 (the MBC88 messages 1, 3, 4 and 5), not from
    ''' these constants.
    ''' </summary>
    Public Const i_lbl_mbc90_modulnr = 1
    Public Const i_lbl_mbc90_busnr = 2
    Public Const i_lbl_mbc90_kontaktecs2 = 3
    Public Const i_gb_mbc90 = 4

    'MBC91
    Public Const i_MBC91 = 13
    Public Const i_lbl_mbc91_MMAddr = 1
    Public Const i_lbl_mbc91_Rueck = 2
    Public Const i_lbl_mbc91_Aus = 3
    Public Const i_lbl_mbc91_CH_Addr = 4
    Public Const i_lbl_mbc91_CH_Typ = 5
    Public Const i_lbl_mbc91_CH_TIO = 6
    ''' <summary>
    ''' Messages 7 and 8 are the two items of every channel list clb_mbc91_CH1 to CH4. Messages 4–6
    ''' are shared labels for all four channels.
    ''' </summary>
    Public Const i_clb_mbc91_CH_Impuls = 7
    Public Const i_clb_mbc91_CH_Wechsel = 8
    Public Const i_gb_mbc91_CH1 = 9
    Public Const i_gb_mbc91_CH2 = 10
    Public Const i_gb_mbc91_CH3 = 11
    Public Const i_gb_mbc91_CH4 = 12
    Public Const i_lbl_mbc91_Wechsel = 13
    Public Const i_lbl_mbc91_Impuls = 14

    'MSGBOX_MAIN
    Public Const i_MSGBOX_MAIN_Neu = 14
    ''' <summary>
    ''' Message-box texts use the same two-level scheme: one group per dialog, groups 14 to 27, each
    ''' numbered from 1.
    ''' </summary>
    Public Const i_MSGBOX_MAIN_Neu_1 = 1
    Public Const i_MSGBOX_MAIN_Neu_2 = 2
    Public Const i_MSGBOX_MAIN_Neu_3 = 3
    Public Const i_MSGBOX_MAIN_Neu_4 = 4
    Public Const i_MSGBOX_MAIN_Neu_5 = 5
    Public Const i_MSGBOX_MAIN_Neu_6 = 6
    Public Const i_MSGBOX_MAIN_Neu_7 = 7
    Public Const i_MSGBOX_MAIN_Db = 15
    Public Const i_MSGBOX_MAIN_Db_1 = 1
    Public Const i_MSGBOX_MAIN_Db_2 = 2
    Public Const i_MSGBOX_MAIN_Db_3 = 3
    Public Const i_MSGBOX_MAIN_Bedien = 16
    Public Const i_MSGBOX_MAIN_Bedien_1 = 1
    Public Const i_MSGBOX_MAIN_Bedien_2 = 2
    Public Const i_MSGBOX_MAIN_RS232 = 17
    Public Const i_MSGBOX_MAIN_RS232_1 = 1
    Public Const i_MSGBOX_MAIN_RS232_2 = 2
    Public Const i_MSGBOX_MAIN_RS232_3 = 3
    Public Const i_MSGBOX_MAIN_RS232_4 = 4
    Public Const i_MSGBOX_MAIN_BT = 18
    Public Const i_MSGBOX_MAIN_BT_1 = 1
    Public Const i_MSGBOX_MAIN_BT_2 = 2
    Public Const i_MSGBOX_MAIN_BT_3 = 3
    Public Const i_MSGBOX_MAIN_BT_4 = 4
    Public Const i_MSGBOX_MAIN_TCP = 19
    Public Const i_MSGBOX_MAIN_TCP_1 = 1
    Public Const i_MSGBOX_MAIN_TCP_2 = 2
    Public Const i_MSGBOX_MAIN_TCP_3 = 3
    Public Const i_MSGBOX_MAIN_TCP_4 = 4
    Public Const i_MSGBOX_MAIN_TCP_5 = 5
    Public Const i_MSGBOX_MAIN_MAX = 20
    Public Const i_MSGBOX_MAIN_MAX_1 = 1
    Public Const i_MSGBOX_MAIN_MAX_2 = 2
    Public Const i_MSGBOX_MAIN_MAX_3 = 3
    Public Const i_MSGBOX_MAIN_UPG = 21
    Public Const i_MSGBOX_MAIN_UPG_1 = 1
    Public Const i_MSGBOX_MAIN_UPG_2 = 2
    Public Const i_MSGBOX_MAIN_UPGSEND = 22
    Public Const i_MSGBOX_MAIN_UPGSEND_1 = 1
    Public Const i_MSGBOX_MAIN_UPGSEND_2 = 2
    Public Const i_MSGBOX_MAIN_UPGSEND_3 = 3
    Public Const i_MSGBOX_MAIN_UPGSEND_4 = 4
    Public Const i_MSGBOX_MAIN_UPGCOMPLETE = 23
    Public Const i_MSGBOX_MAIN_UPGCOMPLETE_1 = 1
    Public Const i_MSGBOX_MAIN_UPGCOMPLETE_2 = 2
    Public Const i_MSGBOX_MAIN_UPGCOMPLETE_3 = 3
    Public Const i_MSGBOX_MAIN_UPGCOMPLETE_4 = 4
    Public Const i_MSGBOX_MAIN_UPGCOMPLETE_5 = 5
    Public Const i_MSGBOX_MAIN_UPGCOMPLETE_6 = 6
    Public Const i_MSGBOX_MAIN_UPGCOMPLETE_7 = 7
    Public Const i_MSGBOX_MAIN_UPGCOMPLETE_8 = 8
    Public Const i_MSGBOX_MAIN_NAME = 24
    Public Const i_MSGBOX_MAIN_NAME_1 = 1
    Public Const i_MSGBOX_MAIN_NAME_2 = 2
    Public Const i_MSGBOX_MAIN_NAME_3 = 3
    Public Const i_MSGBOX_MAIN_NAME_4 = 4
    Public Const i_MSGBOX_MAIN_NAME_5 = 5
    Public Const i_MSGBOX_MAIN_SYSDB = 25
    Public Const i_MSGBOX_MAIN_SYSDB_1 = 1
    Public Const i_MSGBOX_MAIN_SYSDB_2 = 2
    Public Const i_MSGBOX_MAIN_SYSDB_3 = 3
    Public Const i_MSGBOX_MAIN_SYSDB_4 = 4
    Public Const i_MSGBOX_MAIN_SYSDB_5 = 5
    Public Const i_MSGBOX_MAIN_SYSDB_6 = 6
    Public Const i_MSGBOX_MAIN_SYSDB_7 = 7
    Public Const i_MSGBOX_MAIN_SYSDB_8 = 8
    Public Const i_MSGBOX_MAIN_INIT = 26
    Public Const i_MSGBOX_MAIN_INIT_1 = 1
    Public Const i_MSGBOX_MAIN_INIT_2 = 2
    Public Const i_MSGBOX_MAIN_SPRACHE = 27
    ''' <summary>
    ''' GetSprache itself uses this group when the CSV file cannot be deleted: message 1 is the box
    ''' title and message 2 the prompt.
    ''' </summary>
    Public Const i_MSGBOX_MAIN_SPRACHE_1 = 1
    Public Const i_MSGBOX_MAIN_SPRACHE_2 = 2


    'SERVO
    Public Const i_SERVO = 28
    ''' <summary>
    ''' Group 28 holds the servo form texts. Messages 6 and 8 are reused on several labels, wrapped
    ''' in angle brackets.
    ''' </summary>
    Public Const i_chart_servo = 1
    Public Const i_btn_servo_ok = 2
    Public Const i_lbl_servo_step = 3
    Public Const i_lbl_servo_wert = 4
    Public Const i_btn_servo_verwerfen = 5
    Public Const i_lbl_servo_anschlaglinks = 6
    Public Const i_lbl_servo_anschlagmitte = 7
    Public Const i_lbl_servo_anschlagrechts = 8
    Public Const i_lbl_servo_drehrichtung = 9
    Public Const i_btn_servo_laden = 10
    Public Const i_btn_servo_speichern = 11
    ''' <summary>
    ''' SetSprache joins these three parts into one text for mbc84_txt_Hinweis.
    ''' </summary>
    Public Const i_mbc84_txt_Hinweis_1 = 12
    Public Const i_mbc84_txt_Hinweis_2 = 13
    Public Const i_mbc84_txt_Hinweis_3 = 14
    Public Const i_servo_Text = 15


    ''' <summary>
    ''' Group 29 holds the init form texts. The label numbers in the constant names do not follow
    ''' the message numbers: Label17 is 1, Label18 is 2, Label15 is 3, Label13 is 5, and 4 is the
    ''' window title.
    ''' </summary>
    Public Const i_INIT = 29
    Public Const i_INIT_Label17 = 1
    Public Const i_INIT_Label18 = 2
    Public Const i_INIT_Label15 = 3
    Public Const i_INIT_Text = 4
    Public Const i_INIT_Label13 = 5

    ''' <summary>
    ''' Group 30 holds the locomotive form texts. Message 7 is a shared prefix for the five function
    ''' check boxes F0–F4.
    ''' </summary>
    Public Const i_LOKS = 30
    Public Const i_LOKS_lbl_alias = 1
    Public Const i_LOKS_lbl_speed = 2
    Public Const i_LOKS_btn_ok = 3
    Public Const i_LOKS_btn_Refresh = 4
    Public Const i_LOKS_cb_Dir_V = 5
    Public Const i_LOKS_cb_Dir_R = 6
    Public Const i_LOKS_cb_Fx = 7
    Public Const i_LOKS_Text = 8

    ''' <summary>
    ''' Group 31 is the highest group defined here, well inside the array's limit of 50.
    ''' </summary>
    Public Const i_WINKEL = 31
    Public Const i_WINKEL_Text = 1
    Public Const i_WINKEL_Hinweis_1 = 2
    Public Const i_WINKEL_Hinweis_2 = 3
    Public Const i_WINKEL_btn_Save = 4
    Public Const i_WINKEL_btn_Verwerfen = 5
    Public Const i_WINKEL_btn_Ok = 6


    ''' <summary>
    ''' Rebuilds the language table. It recreates Inifiles/sprachen.csv from the embedded resource,
    ''' skips the header line, and stores the column chosen by SprachIndex at Sprachen(field 1,
    ''' field 2) for each record. Records are applied in file order, so when the same key appears
    ''' twice the later record wins. Slots not named in the file keep their earlier contents, so
    ''' switching language leaves any missing key in the previous language.
    ''' </summary>
    Public Sub GetSprache()
        Dim FileName As String
        ' This relative path is resolved against the process's current working directory. The
        ' Inifiles folder must exist there, or WriteAllText below throws
        ' DirectoryNotFoundException.
        FileName = "Inifiles/sprachen.csv"

        Dim Module1 As Integer
        Dim Nachricht As Integer
        Dim Deutsch As String
        Dim Franz As String
        Dim Englisch As String

        ' An existing copy is deleted before writing. If the delete fails, for example because the
        ' file is locked or read-only, the method shows a message box and returns without reading
        ' anything. Sprachen then stays exactly as it was.
        If System.IO.File.Exists(FileName) Then
            Try
                System.IO.File.Delete(FileName)
            Catch ex As Exception
                ' The prompt is message 2 and the title is message 1 of group 27. Both come from
                ' Sprachen itself, so if no load has succeeded yet they are Nothing and the box
                ' appears blank.
                MsgBox(Sprachen(i_MSGBOX_MAIN_SPRACHE, i_MSGBOX_MAIN_SPRACHE_2), , Sprachen(i_MSGBOX_MAIN_SPRACHE, i_MSGBOX_MAIN_SPRACHE_1))
                Exit Sub
            End Try

        End If

        ' Writes the resource string to disk. WriteAllText creates or overwrites the file, and an
        ' I/O failure here is not caught, so it propagates to the caller of SetSprache.
        System.IO.File.WriteAllText(FileName, My.Resources.sprachen)

        ' The Using block closes the parser and its file handle even if a malformed record throws
        ' partway through. Records read before the failure stay stored in Sprachen.
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FileName)
            ' Fields are split on semicolons. With HasFieldsEnclosedInQuotes set, a quoted field
            ' may contain semicolons and its quotes are removed. By default the parser also trims
            ' surrounding whitespace and skips blank lines.
            MyReader.SetDelimiters(";")
            MyReader.HasFieldsEnclosedInQuotes = True

            'lesen bis zeilenende
            Dim headers As String = MyReader.ReadLine()

            ' ReadFields consumes one record per call, so the loop runs once per data record after
            ' the header line already read above.
            While Not MyReader.EndOfData
                Dim fields As String() = MyReader.ReadFields()


                ' Field 0 is not used. Convert.ToInt16 throws FormatException on empty or
                ' non-numeric text and OverflowException outside −32768..32767. A record with
                ' fewer than six fields throws IndexOutOfRangeException at the first missing
                ' index. Any of these aborts the whole load at that record.
                Module1 = Convert.ToInt16(fields(1))
                Nachricht = Convert.ToInt16(fields(2))
                Deutsch = fields(3)
                Franz = fields(4)
                Englisch = fields(5)

                ' Only the chosen field is stored. For example, with SprachIndex 2 and fields 3–5
                ' holding "a", "b" and "c", the slot receives "b".
                If SprachIndex = 1 Then
                    Sprachen(Module1, Nachricht) = Deutsch
                ElseIf SprachIndex = 2 Then
                    Sprachen(Module1, Nachricht) = Franz
                ElseIf SprachIndex = 3 Then
                    Sprachen(Module1, Nachricht) = Englisch
                End If
            End While
        End Using
    End Sub

    ''' <summary>
    ''' Applies the current language to all five forms. It first reloads the table through
    ''' GetSprache, then assigns each control its text by fixed group and message numbers. The forms
    ''' are reached through their default instances, and referencing one creates it if it does not
    ''' exist yet. Running this again after a language change replaces every text listed here.
    ''' </summary>
    Public Sub SetSprache()
        ' 0 means no language has been chosen yet. Setting it to 1 makes GetSprache store the
        ' field read into Deutsch.
        If SprachIndex = 0 Then
            SprachIndex = 1
        End If
        ' GetSprache can return without loading when the delete fails. The assignments below then
        ' use whatever the table holds: Nothing on a first start, which leaves the controls with
        ' empty text, or the previous language later on.
        GetSprache()

        'Grundfunktionen
        frmMain.Text = Sprachen(i_Mainfrm, i_Mainfrm)
        ' All three connection status fields get message 2, and refresh, alive and upgrade get
        ' their idle texts. Calling this while connected therefore overwrites the displayed status
        ' until other code sets it again.
        frmMain.stp_RS232.Text = Sprachen(i_Mainfrm, i_None)
        frmMain.stp_BT.Text = Sprachen(i_Mainfrm, i_None)
        frmMain.stp_TCP.Text = Sprachen(i_Mainfrm, i_None)
        frmMain.stp_Refresh.Text = Sprachen(i_Mainfrm, i_stp_Refresh)
        frmMain.stp_Alive.Text = Sprachen(i_Mainfrm, i_stp_Alive_None)
        frmMain.stp_Upgrade.Text = Sprachen(i_Mainfrm, i_stp_Upgrade_None)
        frmMain.ts_MenuSystem.Text = Sprachen(i_Mainfrm, i_MenuSystem)
        frmMain.ts_MenuSystemNeu.Text = Sprachen(i_Mainfrm, i_MenuSystemNeu)
        frmMain.ts_MenuSystemSpeichern.Text = Sprachen(i_Mainfrm, i_MenuSystemSpeichern)
        frmMain.ts_MenuSystemSchliessen.Text = Sprachen(i_Mainfrm, i_MenuSystemSchliessen)
        frmMain.ts_MenuVerbindung.Text = Sprachen(i_Mainfrm, i_MenuVerbindung)
        frmMain.ts_MenuVerbindungEinstellen.Text = Sprachen(i_Mainfrm, i_MenuVerbindungEinstellen)
        ' The RS232, Bluetooth and TCP menus share messages 24 and 25 for connect and disconnect.
        frmMain.ts_MenuVerbindungRS232Verbinden.Text = Sprachen(i_Mainfrm, i_MenuVerbindungVerbinden)
        frmMain.ts_MenuVerbindungRS232Trennen.Text = Sprachen(i_Mainfrm, i_MenuVerbindungTrennen)
        frmMain.ts_MenuVerbindungBluetoothVerbinden.Text = Sprachen(i_Mainfrm, i_MenuVerbindungVerbinden)
        frmMain.ts_MenuVerbindungBluetoothTrennen.Text = Sprachen(i_Mainfrm, i_MenuVerbindungTrennen)
        frmMain.ts_MenuVerbindungTCPVerbinden.Text = Sprachen(i_Mainfrm, i_MenuVerbindungVerbinden)
        frmMain.ts_MenuVerbindungTCPTrennen.Text = Sprachen(i_Mainfrm, i_MenuVerbindungTrennen)
        frmMain.ts_MenuInfo.Text = Sprachen(i_Mainfrm, i_MenuInfo)
        frmMain.ts_MenuInfoHilfe.Text = Sprachen(i_Mainfrm, i_MenuInfoHilfe)
        frmMain.ts_MenuInfoBedienungsanleitung.Text = Sprachen(i_Mainfrm, i_MenuInfoBedienungsanleitung)
        frmMain.ts_MenuInfoCopyright.Text = Sprachen(i_Mainfrm, i_MenuInfoCopyright)
        frmMain.tab_Modul.Text = Sprachen(i_Mainfrm, i_tab_Modul)
        frmMain.btn_ControlRefresh.Text = Sprachen(i_Mainfrm, i_btn_ControlRefresh)
        frmMain.btn_ControlVerwerfen.Text = Sprachen(i_Mainfrm, i_btn_ControlVerwerfen)
        frmMain.btn_ControlUpdate.Text = Sprachen(i_Mainfrm, i_btn_ControlUpdate)
        frmMain.btn_ControlUpgrade.Text = Sprachen(i_Mainfrm, i_btn_ControlUpgrade)
        frmMain.btn_ControlReset.Text = Sprachen(i_Mainfrm, i_btn_ControlReset)
        frmMain.btn_ControlLoeschen.Text = Sprachen(i_Mainfrm, i_btn_ControlLoeschen)
        frmMain.gb_Parameter.Text = Sprachen(i_Mainfrm, i_gb_Parameter)
        frmMain.lbl_ParameterName.Text = Sprachen(i_Mainfrm, i_lbl_ParameterName)
        frmMain.lbl_ParameterDecTyp.Text = Sprachen(i_Mainfrm, i_lbl_ParameterDecTyp)
        frmMain.lbl_ParameterArtNum.Text = Sprachen(i_Mainfrm, i_lbl_ParameterArtNum)
        frmMain.lbl_ParameterSerNr.Text = Sprachen(i_Mainfrm, i_lbl_ParameterSerNr)
        frmMain.lbl_ParameterGUID.Text = Sprachen(i_Mainfrm, i_lbl_ParameterGUID)
        frmMain.lbl_ParameterSW.Text = Sprachen(i_Mainfrm, i_lbl_ParameterSW)
        frmMain.lbl_ParameterHW.Text = Sprachen(i_Mainfrm, i_lbl_ParameterHW)
        frmMain.lbl_ParameterPlugged.Text = Sprachen(i_Mainfrm, i_lbl_ParameterPlugged)
        frmMain.lbl_ParameterTemperatur.Text = Sprachen(i_Mainfrm, i_lbl_ParameterTemperatur)
        frmMain.lbl_ParameterSpannung.Text = Sprachen(i_Mainfrm, i_lbl_ParameterSpannung)
        frmMain.gb_Status.Text = Sprachen(i_Mainfrm, i_gb_Status)
        frmMain.gb_Keyboard.Text = Sprachen(i_Mainfrm, i_gb_Keyboard)
        ' All four keyboard rows share messages 51 and 52, so each pair R/G shows the same texts.
        frmMain.btn_KeyboardR1.Text = Sprachen(i_Mainfrm, i_btn_KeyboardR)
        frmMain.btn_KeyboardG1.Text = Sprachen(i_Mainfrm, i_btn_KeyboardG)
        frmMain.btn_KeyboardR2.Text = Sprachen(i_Mainfrm, i_btn_KeyboardR)
        frmMain.btn_KeyboardG2.Text = Sprachen(i_Mainfrm, i_btn_KeyboardG)
        frmMain.btn_KeyboardR3.Text = Sprachen(i_Mainfrm, i_btn_KeyboardR)
        frmMain.btn_KeyboardG3.Text = Sprachen(i_Mainfrm, i_btn_KeyboardG)
        frmMain.btn_KeyboardR4.Text = Sprachen(i_Mainfrm, i_btn_KeyboardR)
        frmMain.btn_KeyboardG4.Text = Sprachen(i_Mainfrm, i_btn_KeyboardG)
        frmMain.tab_Monitor.Text = Sprachen(i_Mainfrm, i_tab_Monitor)
        frmMain.lbl_MonitorNachrichtenherkunft.Text = Sprachen(i_Mainfrm, i_lbl_MonitorNachrichtenherkunft)
        frmMain.lbl_MonitorInhalt.Text = Sprachen(i_Mainfrm, i_lbl_MonitorInhalt)
        frmMain.tab_Adressen.Text = Sprachen(i_Mainfrm, i_tab_Adressen)
        frmMain.lbl_AdressenLocID.Text = Sprachen(i_Mainfrm, i_lbl_AdressenLocID)
        frmMain.btn_AdressenLocID.Text = Sprachen(i_Mainfrm, i_btn_AdressenUebersicht)
        ' Grid columns take their captions through HeaderText, not Text.
        frmMain.MMColumnLocID.HeaderText = Sprachen(i_Mainfrm, i_dgv_AdressenColumnLocID)
        frmMain.MMColumnLocIDTyp.HeaderText = Sprachen(i_Mainfrm, i_dgv_AdressenColumnLocIDTyp)
        frmMain.MMColumnLocIDName.HeaderText = Sprachen(i_Mainfrm, i_dgv_AdressenColumnLocIDName)
        frmMain.MMColumnLocIDIndex.HeaderText = Sprachen(i_Mainfrm, i_dgv_AdressenColumnLocIDIndex)
        frmMain.lbl_AdressenS88Base.Text = Sprachen(i_Mainfrm, i_lbl_AdressenS88Base)
        frmMain.btn_AdressenS88Base.Text = Sprachen(i_Mainfrm, i_btn_AdressenUebersicht)
        frmMain.S88ColumnModNr.HeaderText = Sprachen(i_Mainfrm, i_dgv_AdressenColumnModNr)
        ' The S88 grid reuses the LocID column messages 63–65, so editing those records changes
        ' the headers of both grids.
        frmMain.S88ColumnS88Typ.HeaderText = Sprachen(i_Mainfrm, i_dgv_AdressenColumnLocIDTyp)
        frmMain.S88ColumnS88Name.HeaderText = Sprachen(i_Mainfrm, i_dgv_AdressenColumnLocIDName)
        frmMain.S88ColumnS88Index.HeaderText = Sprachen(i_Mainfrm, i_dgv_AdressenColumnLocIDIndex)

        frmMain.ts_MenuSystemSprache.Text = Sprachen(i_Mainfrm, i_ts_MenuSystemSprache)
        frmMain.ts_MenuSystemSprache_Deutsch.Text = Sprachen(i_Mainfrm, i_ts_MenuSystemSprache_Deutsch)
        frmMain.ts_MenuSystemSprache_Französisch.Text = Sprachen(i_Mainfrm, i_ts_MenuSystemSprache_Französisch)
        frmMain.ts_MenuSystemSprache_Englisch.Text = Sprachen(i_Mainfrm, i_ts_MenuSystemSprache_Englisch)

        '#################################################################################################################################################################
        'mbc80
        '#################################################################################################################################################################
        frmMain.lbl_mbc80_BTNameBeschreibung.Text = Sprachen(i_MBC80, i_lbl_mbc80_BTNameBeschreibung)
        frmMain.lbl_mbc80_Name.Text = Sprachen(i_MBC80, i_lbl_mbc80_Name)
        frmMain.lbl_mbc80_PasswortBeschreibung.Text = Sprachen(i_MBC80, i_lbl_mbc80_PasswortBeschreibung)
        frmMain.lbl_mbc80_Passwort.Text = Sprachen(i_MBC80, i_lbl_mbc80_Passwort)
        frmMain.gb_mbc80_AK.Text = Sprachen(i_MBC80, i_gb_mbc80_AK)
        frmMain.lbl_mbc80_AK.Text = Sprachen(i_MBC80, i_lbl_mbc80_AK)
        frmMain.gb_mbc80_SW.Text = Sprachen(i_MBC80, i_gb_mbc80_SW)
        frmMain.lbl_mbc80_SWBeschreibung.Text = Sprachen(i_MBC80, i_lbl_mbc80_SWBeschreibung)
        frmMain.lbl_mbc80_SWBezeichnung.Text = Sprachen(i_MBC80, i_lbl_mbc80_SWBezeichnung)


        '#################################################################################################################################################################
        'mbc81
        '#################################################################################################################################################################
        frmMain.lbl_mbc81_LocID.Text = Sprachen(i_MBC81, i_lbl_mbc81_LocID)
        frmMain.lbl_mbc81_Nutzung.Text = Sprachen(i_MBC81, i_lbl_mbc81_Nutzung)
        frmMain.lbl_mbc81_Adresse2.Text = Sprachen(i_MBC81, i_lbl_mbc81_Adresse2)
        frmMain.lbl_mbc81_Adresse1.Text = Sprachen(i_MBC81, i_lbl_mbc81_Adresse1)
        frmMain.lbl_mbc81_Nutzung_Erlaeuterung_1.Text = Sprachen(i_MBC81, i_lbl_mbc81_Nutzung_Erlaeuterung_1)
        frmMain.lbl_mbc81_Nutzung_Erlaeuterung_2.Text = Sprachen(i_MBC81, i_lbl_mbc81_Nutzung_Erlaeuterung_2)
        frmMain.lbl_mbc81_Nutzung_Erlaeuterung_3.Text = Sprachen(i_MBC81, i_lbl_mbc81_Nutzung_Erlaeuterung_3)
        frmMain.cmb_mbc81_Nutzung.Items.Clear()
        ' Clearing first keeps the list from growing with each language change. It also resets the
        ' selection to none, so any choice made before the switch is lost unless it is set again
        ' afterwards.
        frmMain.cmb_mbc81_Nutzung.Items.AddRange(New Object() {Sprachen(i_MBC81, i_lbl_mbc81_Nutzung_1), Sprachen(i_MBC81, i_lbl_mbc81_Nutzung_2), Sprachen(i_MBC81, i_lbl_mbc81_Nutzung_3)})


        '#################################################################################################################################################################
        'mbc82
        '#################################################################################################################################################################
        frmMain.gb_mbc82_GFP.Text = Sprachen(i_MBC82, i_gb_mbc82_GFP)
        frmMain.lbl_mbc82_GFPBeschreibung_1.Text = Sprachen(i_MBC82, i_lbl_mbc82_GFPBeschreibung_1)
        frmMain.lbl_mbc82_GFPBeschreibung_2.Text = Sprachen(i_MBC82, i_lbl_mbc82_GFPBeschreibung_2)
        frmMain.lbl_mbc82_GFPBezeichnung.Text = Sprachen(i_MBC82, i_lbl_mbc82_GFPBezeichnung)
        frmMain.gb_mbc82_Latenz.Text = Sprachen(i_MBC82, i_gb_mbc82_Latenz)
        frmMain.lbl_mbc82_LatenzBeschreibung_1.Text = Sprachen(i_MBC82, i_lbl_mbc82_LatenzBeschreibung_1)
        frmMain.lbl_mbc82_LatenzBeschreibung_2.Text = Sprachen(i_MBC82, i_lbl_mbc82_LatenzBeschreibung_2)
        frmMain.lbl_mbc82_LatenzBeschreibung_3.Text = Sprachen(i_MBC82, i_lbl_mbc82_LatenzBeschreibung_3)
        frmMain.lbl_mbc82_LatenzBezeichnung.Text = Sprachen(i_MBC82, i_lbl_mbc82_LatenzBezeichnung)

        '#################################################################################################################################################################
        'mbc83
        '#################################################################################################################################################################
        frmMain.lbl_mbc83_LocID.Text = Sprachen(i_MBC83, i_lbl_mbc83_LocID)
        frmMain.lbl_mbc83_Dimmer.Text = Sprachen(i_MBC83, i_lbl_mbc83_Dimmer)
        frmMain.lbl_mbc83_AutoAus.Text = Sprachen(i_MBC83, i_lbl_mbc83_AutoAus)
        frmMain.lbl_mbc83_Meldezyklus.Text = Sprachen(i_MBC83, i_lbl_mbc83_Meldezyklus)
        frmMain.lbl_mbc83_Impuls.Text = Sprachen(i_MBC83, i_lbl_mbc83_Impuls)
        frmMain.lbl_mbc83_Wechsel.Text = Sprachen(i_MBC83, i_lbl_mbc83_Wechsel)
        frmMain.lbl_mbc83_Startup.Text = Sprachen(i_MBC83, i_lbl_mbc83_Startup)
        frmMain.gb_mbc83_CH1.Text = Sprachen(i_MBC83, i_gb_mbc83_CH1)
        frmMain.gb_mbc83_CH1_lbl_Adresse.Text = Sprachen(i_MBC83, i_gb_mbc83_CH_lbl_Adresse)
        frmMain.gb_mbc83_CH1_lbl_typ.Text = Sprachen(i_MBC83, i_gb_mbc83_CH_lbl_typ)
        ' Each channel's type list is rebuilt the same way. This drops any check marks or
        ' selection the list had before the language change.
        frmMain.gb_mbc83_CH1_clb_Typ.Items.Clear()
        frmMain.gb_mbc83_CH1_clb_Typ.Items.AddRange(New Object() {Sprachen(i_MBC83, i_gb_mbc83_CH_clb_Typ_A), Sprachen(i_MBC83, i_gb_mbc83_CH_clb_Typ_B), Sprachen(i_MBC83, i_gb_mbc83_CH_clb_Typ_C)})
        frmMain.gb_mbc83_CH1_lbl_ON.Text = Sprachen(i_MBC83, i_gb_mbc83_CH_lbl_ON)
        frmMain.gb_mbc83_CH2.Text = Sprachen(i_MBC83, i_gb_mbc83_CH2)
        frmMain.gb_mbc83_CH2_lbl_Adresse.Text = Sprachen(i_MBC83, i_gb_mbc83_CH_lbl_Adresse)
        frmMain.gb_mbc83_CH2_lbl_Typ.Text = Sprachen(i_MBC83, i_gb_mbc83_CH_lbl_typ)
        frmMain.gb_mbc83_CH2_clb_Typ.Items.Clear()
        frmMain.gb_mbc83_CH2_clb_Typ.Items.AddRange(New Object() {Sprachen(i_MBC83, i_gb_mbc83_CH_clb_Typ_A), Sprachen(i_MBC83, i_gb_mbc83_CH_clb_Typ_B), Sprachen(i_MBC83, i_gb_mbc83_CH_clb_Typ_C)})
        frmMain.gb_mbc83_CH2_lbl_ON.Text = Sprachen(i_MBC83, i_gb_mbc83_CH_lbl_ON)
        frmMain.gb_mbc83_CH3.Text = Sprachen(i_MBC83, i_gb_mbc83_CH3)
        frmMain.gb_mbc83_CH3_lbl_Adresse.Text = Sprachen(i_MBC83, i_gb_mbc83_CH_lbl_Adresse)
        frmMain.gb_mbc83_CH3_lbl_Typ.Text = Sprachen(i_MBC83, i_gb_mbc83_CH_lbl_typ)
        frmMain.gb_mbc83_CH3_clb_Typ.Items.Clear()
        frmMain.gb_mbc83_CH3_clb_Typ.Items.AddRange(New Object() {Sprachen(i_MBC83, i_gb_mbc83_CH_clb_Typ_A), Sprachen(i_MBC83, i_gb_mbc83_CH_clb_Typ_B), Sprachen(i_MBC83, i_gb_mbc83_CH_clb_Typ_C)})
        frmMain.gb_mbc83_CH3_lbl_ON.Text = Sprachen(i_MBC83, i_gb_mbc83_CH_lbl_ON)
        frmMain.gb_mbc83_CH4.Text = Sprachen(i_MBC83, i_gb_mbc83_CH4)
        frmMain.gb_mbc83_CH4_lbl_Adresse.Text = Sprachen(i_MBC83, i_gb_mbc83_CH_lbl_Adresse)
        frmMain.gb_mbc83_CH4_lbl_Typ.Text = Sprachen(i_MBC83, i_gb_mbc83_CH_lbl_typ)
        frmMain.gb_mbc83_CH4_clb_Typ.Items.Clear()
        frmMain.gb_mbc83_CH4_clb_Typ.Items.AddRange(New Object() {Sprachen(i_MBC83, i_gb_mbc83_CH_clb_Typ_A), Sprachen(i_MBC83, i_gb_mbc83_CH_clb_Typ_B), Sprachen(i_MBC83, i_gb_mbc83_CH_clb_Typ_C)})
        frmMain.gb_mbc83_CH4_lbl_ON.Text = Sprachen(i_MBC83, i_gb_mbc83_CH_lbl_ON)


        '#################################################################################################################################################################
        'mbc84
        '#################################################################################################################################################################
        frmMain.lbl_mbc84_LocID.Text = Sprachen(i_MBC84, i_lbl_mbc84_LocID)
        frmMain.lbl_mbc84_Hinweis.Text = Sprachen(i_MBC84, i_lbl_mbc84_Hinweis)

        ' Each channel gets its own title from messages 3–6, while the five controls that follow
        ' use messages shared by all four channels.
        frmMain.gb_mbc84_CH1.Text = Sprachen(i_MBC84, i_gb_mbc84_CH1)
        frmMain.lbl_mbc84_adr_CH1.Text = Sprachen(i_MBC84, i_lbl_mbc84_adr)
        frmMain.lbl_mbc84_Links_CH1.Text = Sprachen(i_MBC84, i_lbl_mbc84_Links)
        frmMain.lbl_mbc84_Rechts_CH1.Text = Sprachen(i_MBC84, i_lbl_mbc84_Rechts)
        frmMain.btn_mbc84_Weg_CH1.Text = Sprachen(i_MBC84, i_btn_mbc84_Weg)
        frmMain.lbl_mbc84_Step_CH1.Text = Sprachen(i_MBC84, i_lbl_mbc84_Step)

        frmMain.gb_mbc84_CH2.Text = Sprachen(i_MBC84, i_gb_mbc84_CH2)
        frmMain.lbl_mbc84_adr_CH2.Text = Sprachen(i_MBC84, i_lbl_mbc84_adr)
        frmMain.lbl_mbc84_Links_CH2.Text = Sprachen(i_MBC84, i_lbl_mbc84_Links)
        frmMain.lbl_mbc84_Rechts_CH2.Text = Sprachen(i_MBC84, i_lbl_mbc84_Rechts)
        frmMain.btn_mbc84_Weg_CH2.Text = Sprachen(i_MBC84, i_btn_mbc84_Weg)
        frmMain.lbl_mbc84_Step_CH2.Text = Sprachen(i_MBC84, i_lbl_mbc84_Step)

        frmMain.gb_mbc84_CH3.Text = Sprachen(i_MBC84, i_gb_mbc84_CH3)
        frmMain.lbl_mbc84_adr_CH3.Text = Sprachen(i_MBC84, i_lbl_mbc84_adr)
        frmMain.lbl_mbc84_Links_CH3.Text = Sprachen(i_MBC84, i_lbl_mbc84_Links)
        frmMain.lbl_mbc84_Rechts_CH3.Text = Sprachen(i_MBC84, i_lbl_mbc84_Rechts)
        frmMain.btn_mbc84_Weg_CH3.Text = Sprachen(i_MBC84, i_btn_mbc84_Weg)
        frmMain.lbl_mbc84_Step_CH3.Text = Sprachen(i_MBC84, i_lbl_mbc84_Step)

        frmMain.gb_mbc84_CH4.Text = Sprachen(i_MBC84, i_gb_mbc84_CH4)
        frmMain.lbl_mbc84_adr_CH4.Text = Sprachen(i_MBC84, i_lbl_mbc84_adr)
        frmMain.lbl_mbc84_Links_CH4.Text = Sprachen(i_MBC84, i_lbl_mbc84_Links)
        frmMain.lbl_mbc84_Rechts_CH4.Text = Sprachen(i_MBC84, i_lbl_mbc84_Rechts)
        frmMain.btn_mbc84_Weg_CH4.Text = Sprachen(i_MBC84, i_btn_mbc84_Weg)
        frmMain.lbl_mbc84_Step_CH4.Text = Sprachen(i_MBC84, i_lbl_mbc84_Step)

        '#################################################################################################################################################################
        'mbc85
        '#################################################################################################################################################################
        frmMain.lbl_mbc85_ModulNr.Text = Sprachen(i_MBC85, i_lbl_mbc85_ModulNr)
        frmMain.lbl_mbc85_BusNr.Text = Sprachen(i_MBC85, i_lbl_mbc85_BusNr)
        frmMain.lbl_mbc85_Kontakte.Text = Sprachen(i_MBC85, i_lbl_mbc85_Kontakte)
        frmMain.gb_mbc85_MMLok.Text = Sprachen(i_MBC85, i_gb_mbc85_MMLok)
        frmMain.lbl_mbc85_MMLok.Text = Sprachen(i_MBC85, i_lbl_mbc85_MMLok)
        frmMain.lbl_mbc85_MMSpeed.Text = Sprachen(i_MBC85, i_lbl_mbc85_MMSpeed)
        frmMain.gb_mbc85_Integrator.Text = Sprachen(i_MBC85, i_gb_mbc85_Integrator)
        frmMain.gb_mbc85_DS_Integrator.Text = Sprachen(i_MBC85, i_gb_mbc85_DS_Integrator)
        ' The Winkel button takes message 9 of group 8.
        frmMain.btn_mbc85_Winkel.Text = Sprachen(i_MBC85, i_gb_mbc85_Winkel)


        '#################################################################################################################################################################
        'mbc86
        '#################################################################################################################################################################################
        frmMain.lbl_mbc86_ModulNr.Text = Sprachen(i_MBC86, i_lbl_mbc86_ModulNr)
        frmMain.lbl_mbc86_BusNr.Text = Sprachen(i_MBC86, i_lbl_mbc86_BusNr)
        frmMain.lbl_mbc86_Kontakte.Text = Sprachen(i_MBC86, i_lbl_mbc86_Kontakte)
        frmMain.gb_mbc86_MMLok.Text = Sprachen(i_MBC86, i_gb_mbc86_MMLok)
        frmMain.lbl_mbc86_MMLok.Text = Sprachen(i_MBC86, i_lbl_mbc86_MMLok)

        '#################################################################################################################################################################
        'mbc87
        '#################################################################################################################################################################
        frmMain.lbl_mbc87_1.Text = Sprachen(i_MBC87, i_lbl_mbc87_1)

        '#################################################################################################################################################################
        'mbc88
        '#################################################################################################################################################################
        frmMain.lbl_mbc88_modulnr.Text = Sprachen(i_MBC88, i_lbl_mbc88_modulnr)
        frmMain.lbl_mbc88_halbmodul.Text = Sprachen(i_MBC88, i_lbl_mbc88_halbmodul)
        frmMain.lbl_mbc88_busnr.Text = Sprachen(i_MBC88, i_lbl_mbc88_busnr)
        frmMain.lbl_mbc88_kontaktecs2.Text = Sprachen(i_MBC88, i_lbl_mbc88_kontaktecs2)
        frmMain.gb_mbc88.Text = Sprachen(i_MBC88, i_gb_mbc88)
        frmMain.cmb_mbc88_Halbmodul.Items.Clear()
        ' Item 0 is message 6 and item 1 is message 7, so index-based reads of the half-module
        ' choice mean the same in every language.
        frmMain.cmb_mbc88_Halbmodul.Items.AddRange(New Object() {Sprachen(i_MBC88, i_cmb_mbc88_Halbmodul_1), Sprachen(i_MBC88, i_cmb_mbc88_Halbmodul_2)})

        '#################################################################################################################################################################
        'mbc89
        '#################################################################################################################################################################
        frmMain.gb_mbc89_I2C.Text = Sprachen(i_MBC89, i_gb_mbc89_I2C)
        frmMain.lbl_mbc89_takt.Text = Sprachen(i_MBC89, i_lbl_mbc89_takt)
        frmMain.gb_mbc89_Basisadresse.Text = Sprachen(i_MBC89, i_gb_mbc89_Basisadresse)
        frmMain.lbl_mbc89_Basisadresse.Text = Sprachen(i_MBC89, i_lbl_mbc89_Basisadresse)
        frmMain.btn_mbc89_Loks.Text = Sprachen(i_MBC89, i_btn_mbc89_Loks)
        frmMain.gb_mbc89_Mapping.Text = Sprachen(i_MBC89, i_gb_mbc89_Mapping)

        frmMain.clb_mbc89_Mapping.Items.Clear()
        ' Rebuilt in the same way, with message 7 at index 0 and message 8 at index 1.
        frmMain.clb_mbc89_Mapping.Items.AddRange(New Object() {Sprachen(i_MBC89, i_clb_mbc89_Mapping), Sprachen(i_MBC89, i_clb_mbc89_MappingDirect)})

        frmMain.gb_mbc89_Keyboard.Text = Sprachen(i_MBC89, i_gb_mbc89_Keyboard)
        frmMain.gb_mbc89_Version.Text = Sprachen(i_MBC89, i_gb_mbc89_Version)
        frmMain.txt_mbc89_alt.Text = Sprachen(i_MBC89, i_txt_mbc89_alt)


        '#################################################################################################################################################################
        'mbc90
        '#################################################################################################################################################################
        frmMain.lbl_mbc90_S88ModulNr.Text = Sprachen(i_MBC88, i_lbl_mbc88_modulnr)
        frmMain.lbl_mbc90_busnr.Text = Sprachen(i_MBC88, i_lbl_mbc88_busnr)
        frmMain.lbl_mbc90_kontaktecs2.Text = Sprachen(i_MBC88, i_lbl_mbc88_kontaktecs2)
        frmMain.gb_mbc90.Text = Sprachen(i_MBC88, i_gb_mbc88)

        '#################################################################################################################################################################
        'mbc91
        '#################################################################################################################################################################
        frmMain.lbl_mbc91_MMAddr.Text = Sprachen(i_MBC91, i_lbl_mbc91_MMAddr)
        frmMain.lbl_mbc91_Rueck.Text = Sprachen(i_MBC91, i_lbl_mbc91_Rueck)
        frmMain.lbl_mbc91_Aus.Text = Sprachen(i_MBC91, i_lbl_mbc91_Aus)
        frmMain.gb_mbc91_CH1.Text = Sprachen(i_MBC91, i_gb_mbc91_CH1)
        frmMain.lbl_mbc91_CH1_Addr.Text = Sprachen(i_MBC91, i_lbl_mbc91_CH_Addr)
        frmMain.lbl_mbc91_CH1_Typ.Text = Sprachen(i_MBC91, i_lbl_mbc91_CH_Typ)
        frmMain.lbl_mbc91_CH1_TIO.Text = Sprachen(i_MBC91, i_lbl_mbc91_CH_TIO)
        ' Each of the four channel lists is cleared and refilled with messages 7 and 8 in that
        ' order, which resets its check states.
        frmMain.clb_mbc91_CH1.Items.Clear()
        frmMain.clb_mbc91_CH1.Items.AddRange(New Object() {Sprachen(i_MBC91, i_clb_mbc91_CH_Impuls), Sprachen(i_MBC91, i_clb_mbc91_CH_Wechsel)})
        frmMain.gb_mbc91_CH2.Text = Sprachen(i_MBC91, i_gb_mbc91_CH2)
        frmMain.lbl_mbc91_CH2_Addr.Text = Sprachen(i_MBC91, i_lbl_mbc91_CH_Addr)
        frmMain.lbl_mbc91_CH2_Typ.Text = Sprachen(i_MBC91, i_lbl_mbc91_CH_Typ)
        frmMain.lbl_mbc91_CH2_TIO.Text = Sprachen(i_MBC91, i_lbl_mbc91_CH_TIO)
        frmMain.clb_mbc91_CH2.Items.Clear()
        frmMain.clb_mbc91_CH2.Items.AddRange(New Object() {Sprachen(i_MBC91, i_clb_mbc91_CH_Impuls), Sprachen(i_MBC91, i_clb_mbc91_CH_Wechsel)})

        frmMain.gb_mbc91_CH3.Text = Sprachen(i_MBC91, i_gb_mbc91_CH3)
        frmMain.lbl_mbc91_CH3_Addr.Text = Sprachen(i_MBC91, i_lbl_mbc91_CH_Addr)
        frmMain.lbl_mbc91_CH3_Typ.Text = Sprachen(i_MBC91, i_lbl_mbc91_CH_Typ)
        frmMain.lbl_mbc91_CH3_TIO.Text = Sprachen(i_MBC91, i_lbl_mbc91_CH_TIO)
        frmMain.clb_mbc91_CH3.Items.Clear()
        frmMain.clb_mbc91_CH3.Items.AddRange(New Object() {Sprachen(i_MBC91, i_clb_mbc91_CH_Impuls), Sprachen(i_MBC91, i_clb_mbc91_CH_Wechsel)})
        frmMain.gb_mbc91_CH4.Text = Sprachen(i_MBC91, i_gb_mbc91_CH4)
        frmMain.lbl_mbc91_CH4_Addr.Text = Sprachen(i_MBC91, i_lbl_mbc91_CH_Addr)
        frmMain.lbl_mbc91_CH4_Typ.Text = Sprachen(i_MBC91, i_lbl_mbc91_CH_Typ)
        frmMain.lbl_mbc91_CH4_TIO.Text = Sprachen(i_MBC91, i_lbl_mbc91_CH_TIO)
        frmMain.clb_mbc91_CH4.Items.Clear()
        frmMain.clb_mbc91_CH4.Items.AddRange(New Object() {Sprachen(i_MBC91, i_clb_mbc91_CH_Impuls), Sprachen(i_MBC91, i_clb_mbc91_CH_Wechsel)})

        frmMain.lbl_mbc91_Wechsel.Text = Sprachen(i_MBC91, i_lbl_mbc91_Wechsel)
        frmMain.lbl_mbc91_Impuls.Text = Sprachen(i_MBC91, i_lbl_mbc91_Impuls)


        '#################################################################################################################################################################
        'frmServo
        '#################################################################################################################################################################
        frmServo.chart_servo.Text = Sprachen(i_SERVO, i_chart_servo)
        frmServo.btn_servo_ok.Text = Sprachen(i_SERVO, i_btn_servo_ok)
        frmServo.lbl_servo_step.Text = Sprachen(i_SERVO, i_lbl_servo_step)
        frmServo.lbl_servo_wert.Text = Sprachen(i_SERVO, i_lbl_servo_wert)
        ' The bracket and suffix are added in code, not stored in the CSV. For example, if message
        ' 6 is "Left", the label reads "<Left>-MAX".
        frmServo.lbl_servo_linksmax.Text = "<" + Sprachen(i_SERVO, i_lbl_servo_anschlaglinks) + ">" + "-MAX"
        frmServo.lbl_servo_rechtsmax.Text = "<" + Sprachen(i_SERVO, i_lbl_servo_anschlagrechts) + ">" + "-MAX"
        frmServo.btn_servo_verwerfen.Text = Sprachen(i_SERVO, i_btn_servo_verwerfen)
        frmServo.lbl_servo_anschlaglinks.Text = "<" + Sprachen(i_SERVO, i_lbl_servo_anschlaglinks) + ">"
        frmServo.lbl_servo_anschlagmitte.Text = Sprachen(i_SERVO, i_lbl_servo_anschlagmitte)
        frmServo.lbl_servo_anschlagrechts.Text = "<" + Sprachen(i_SERVO, i_lbl_servo_anschlagrechts) + ">"
        ' The three direction labels reuse the left and right stop messages with the same
        ' brackets, so only messages 6 and 8 carry those words.
        frmServo.lbl_servo_dirlinksrechts.Text = "<" + Sprachen(i_SERVO, i_lbl_servo_anschlaglinks) + ">"
        frmServo.lbl_servo_dirrechts.Text = "<" + Sprachen(i_SERVO, i_lbl_servo_anschlagrechts) + ">"
        frmServo.lbl_servo_dirrechtslinks.Text = "<" + Sprachen(i_SERVO, i_lbl_servo_anschlaglinks) + ">"
        ' Both direction labels get the same message with " ---->" appended, so the arrow is not
        ' translated.
        frmServo.lbl_servo_drehrichtung_lr.Text = Sprachen(i_SERVO, i_lbl_servo_drehrichtung) + " ---->"
        frmServo.lbl_servo_drehrichtung_rl.Text = Sprachen(i_SERVO, i_lbl_servo_drehrichtung) + " ---->"
        ' The " ..." suffix is appended here and is not part of the stored text.
        frmServo.btn_servo_laden.Text = Sprachen(i_SERVO, i_btn_servo_laden) + " ..."
        frmServo.btn_servo_speichern.Text = Sprachen(i_SERVO, i_btn_servo_speichern) + " ..."
        ' For example, if the three parts are "A", "B" and "C", the result is "A: ", a line break,
        ' "B", a line break, "C".
        frmServo.mbc84_txt_Hinweis.Text = Sprachen(i_SERVO, i_mbc84_txt_Hinweis_1) + ": " + vbCrLf + Sprachen(i_SERVO, i_mbc84_txt_Hinweis_2) + vbCrLf + Sprachen(i_SERVO, i_mbc84_txt_Hinweis_3)
        frmServo.Text = Sprachen(i_SERVO, i_servo_Text)

        '#################################################################################################################################################################
        'frmInit
        '#################################################################################################################################################################
        frmInit.Label13.Text = Sprachen(i_INIT, i_INIT_Label13) + ":"
        frmInit.Label17.Text = Sprachen(i_INIT, i_INIT_Label17) + ":"
        frmInit.Label18.Text = Sprachen(i_INIT, i_INIT_Label18)
        frmInit.Label15.Text = Sprachen(i_INIT, i_INIT_Label15)
        frmInit.Text = Sprachen(i_INIT, i_INIT_Text)

        '#################################################################################################################################################################
        'frmLoks
        '#################################################################################################################################################################
        frmLoks.lbl_alias.Text = Sprachen(i_LOKS, i_LOKS_lbl_alias) + ": .........."
        frmLoks.lbl_speed.Text = Sprachen(i_LOKS, i_LOKS_lbl_speed)
        frmLoks.btn_ok.Text = Sprachen(i_LOKS, i_LOKS_btn_ok)
        frmLoks.btn_Refresh.Text = Sprachen(i_LOKS, i_LOKS_btn_Refresh)
        frmLoks.cb_Dir_V.Text = Sprachen(i_LOKS, i_LOKS_cb_Dir_V)
        frmLoks.cb_Dir_R.Text = Sprachen(i_LOKS, i_LOKS_cb_Dir_R)

        ' Each function check box gets the shared message 7 plus its own number. For example, if
        ' message 7 is "Fn", cb_F3 shows "Fn F3".
        frmLoks.cb_F0.Text = Sprachen(i_LOKS, i_LOKS_cb_Fx) + " F0"
        frmLoks.cb_F1.Text = Sprachen(i_LOKS, i_LOKS_cb_Fx) + " F1"
        frmLoks.cb_F2.Text = Sprachen(i_LOKS, i_LOKS_cb_Fx) + " F2"
        frmLoks.cb_F3.Text = Sprachen(i_LOKS, i_LOKS_cb_Fx) + " F3"
        frmLoks.cb_F4.Text = Sprachen(i_LOKS, i_LOKS_cb_Fx) + " F4"

        frmLoks.Text = Sprachen(i_LOKS, i_LOKS_Text)

        '#################################################################################################################################################################
        'frmWinkel
        '#################################################################################################################################################################
        frmWinkel.Text = Sprachen(i_WINKEL, i_WINKEL_Text)
        ' The first line replaces any earlier text and the next line appends a line break and
        ' message 3. Repeated calls therefore give exactly two lines and do not stack old hints.
        frmWinkel.lbl_mbc85_hinweis.Text = Sprachen(i_WINKEL, i_WINKEL_Hinweis_1)
        frmWinkel.lbl_mbc85_hinweis.Text += vbCrLf + Sprachen(i_WINKEL, i_WINKEL_Hinweis_2)
        frmWinkel.btn_winkel_speichern.Text = Sprachen(i_WINKEL, i_WINKEL_btn_Save)
        frmWinkel.btn_winkel_verwerfen.Text = Sprachen(i_WINKEL, i_WINKEL_btn_Verwerfen)
        frmWinkel.btn_winkel_ok.Text = Sprachen(i_WINKEL, i_WINKEL_btn_Ok)
    End Sub


End Module
