Option Strict Off
Option Explicit On

Module mbc_82_md

	'----------------------------------------------------------------
	'Struktur der mbc Register-Parameter (82)
	'----------------------------------------------------------------
    Public Structure mbc82_s
        ''' <summary>
        ''' Read-only: filled by mbc82_parameter_fill and never written back by mbc82_Update.
        ''' </summary>
        Dim TRACKStatus As Integer    'TRACKStatus (Register) vom Modul (in Integerhexzahl)

        'Weitere Parameter
        Dim GFPSW_1 As Integer        'Grundfunktion: Sonderfunkt.Schalter 1
        Dim GFPSW_2 As Integer        'Grundfunktion: Sonderfunkt.Schalter 2
        Dim KURZLAT As Integer        'Schattenregister: Kurzzeitlatenzüberbrückung
    End Structure

    'Bereich MBC-82 Startpunkt (Grundfunktionen)
	Public MBC_82_START As Object = MBC_S_GENPURP
	
	'Bereich MBC-82-Layout
	Public MBC_82_L_PARA As Object = 1
	Public MBC_82_S_PARA As Object = MBC_82_START
	Public MBC_82_STATUS As Object = MBC_82_S_PARA
	Public MBC_82_L_SW As Object = 2
	''' <summary>
	''' Register offsets relative to MBC_82_START: STATUS +0, SW_1 +1, SW_2 +2, SH +3, and ENDE is
	''' also +3. Inserting a register means shifting every later start and ENDE.
	''' </summary>
	Public MBC_82_S_SW As Object = MBC_82_L_PARA + MBC_82_S_PARA
	Public MBC_82_SW_1 As Object = MBC_82_S_SW
	Public MBC_82_SW_2 As Object = MBC_82_S_SW + 1
	Public MBC_82_L_SH As Object = 1
	Public MBC_82_S_SH As Object = MBC_82_L_SW + MBC_82_S_SW
	Public MBC_82_SH As Object = MBC_82_S_SH
	
	'Bereich MBC-82 ENDPunkt
    Public MBC_82_ENDE As Object = (MBC_82_L_SH + MBC_82_S_SH) - 1
	
	'EEPROM Adressen
    Public EE_82_SW As Object = "0A"
    Public EE_82_SH As Object = "0B"
	
	''' <summary>
	''' Selects which register group mbc82_Update writes. It is set by the two edit handlers.
	''' </summary>
	Private PROG_INDEX_GFPSW As Object = 1
	Private PROG_INDEX_KURZLAT As Object = 2
	
	'*********************************************************************************************************
    '* Zuweisung der MBC-Spezifischen Parameter für Modulklasse
    '*********************************************************************************************************
    Sub mbc82_init()


        ' Inclusive bound, so MaxNr + 1 entries are reset.
        For i As Integer = 0 To MaxNr

            With ModulGlobal(TypNr_mbc82, i).mbc82
                .TRACKStatus = 0   'TRACKStatus (Register) vom Modul (in Integerhexzahl)

                'Weitere Parameter
                .GFPSW_1 = 1        'Grundfunktion: Sonderfunkt.Schalter 1
                .GFPSW_2 = 0        'Grundfunktion: Sonderfunkt.Schalter 2
                .KURZLAT = 0        'Schattenregister: Kurzzeitlatenzüberbrückung
            End With
        Next

        'Spezifische Zusatzparameter für das 1. Modul festlegen (wird als Default verwendet)
        With ModulGlobal(TypNr_mbc82, 0)
            .ModulIsActive = True
            .ModulImage = My.Resources.img_mbc_82
            .ModulIOStart = CInt(MBC_82_START)

            .ModulIOEnde = CInt(MBC_82_ENDE)

            .ModulRMImageOn(6) = True 'S88-IN vorhanden
            .ModulRMImageOn(15) = True 'GleisXpress vorhanden

            .ModulDatum = "20.11.01"
            .ModulSoftware = "1.00"
        End With

	End Sub
	
	'******************************************************************
	'**** Definition der Tabpages und Komponenten sperren/aktivieren
	'******************************************************************
	Sub mbc82_tabpage_sperren(ByVal block As Integer)
		'Werte-Combos sperren
		
		'Kurzzeitlatenz Interaktion sperren
		If block = 0 Then
            frmMain.nud_mbc82_Latenz.Enabled = False
		End If
		
		'GFP-Sonderfunktions-Schalter sperren
        If block = 1 Then
            frmMain.nud_mbc82_GFPSW1.Enabled = False
            frmMain.nud_mbc82_GFPSW2.Enabled = False
        End If
	End Sub
	
    Sub mbc82_tabpage_aktivieren()
        'Werte-Combos aktivieren (freischalten)

        'Kurzzeitlatenz Interaktion aktivieren
        If FLAG_CS2_Active = True Then
            frmMain.nud_mbc82_Latenz.Enabled = False
        Else
            frmMain.nud_mbc82_Latenz.Enabled = True
        End If


        'GFP-Sonderfunktions-Schalter freischalten
        frmMain.nud_mbc82_GFPSW1.Enabled = True
        frmMain.nud_mbc82_GFPSW2.Enabled = True

        'immer alle Textfarben freischalten
        frmMain.nud_mbc82_GFPSW1.BackColor = Color.White
        frmMain.nud_mbc82_GFPSW2.BackColor = Color.White
        frmMain.nud_mbc82_Latenz.BackColor = Color.White

    End Sub

    '******************************************************************
    '**** Definition der Tabpages und Komponenten mit Daten laden
    '********************************************************************
    Sub mbc82_tabpage_Werte_Show()

        'Kurzzeitlatenzzeit überbrücken
        Try
            ' Assigning a value outside the control's Minimum/Maximum throws, and the catch then
            ' shows a fallback instead.
            frmMain.nud_mbc82_Latenz.Value = CDec(ModulGlobal(AktTyp, AktNr).mbc82.KURZLAT)

        Catch ex As Exception
            'wenn Index beim einlesen aus der 2030 nicht gefunden wurde
            frmMain.nud_mbc82_Latenz.Value = CDec(50)
        End Try

        'Sonderfunktion 1
        Try
            frmMain.nud_mbc82_GFPSW1.Value = CDec(ModulGlobal(AktTyp, AktNr).mbc82.GFPSW_1)

        Catch ex As Exception
            'wenn Index beim einlesen aus der 2030 nicht gefunden wurde
            frmMain.nud_mbc82_GFPSW1.Value = CDec(3)

        End Try

        'Sonderfunktion 2
        Try
            frmMain.nud_mbc82_GFPSW2.Value = CDec(ModulGlobal(AktTyp, AktNr).mbc82.GFPSW_2)


        Catch ex As Exception
            'wenn Index beim einlesen aus der 2030 nicht gefunden wurde
            frmMain.nud_mbc82_GFPSW2.Value = CDec(81)

        End Try



        'Aktorstellung immer anzeigen
        frmMain.Register_Modul_Aktorstellung_Show()

    End Sub
	'******************************************************************
	'**** Kurzzeitlatenz
	'******************************************************************
    Sub mbc82_tabpage_KurzLatenz()

        If FLAG_Edit_Enable = True Then
            'Index setzen
            FLAG_Prog_Index = PROG_INDEX_KURZLAT

            ' Editing the latency locks the switch controls, so only one FLAG_Prog_Index group is
            ' pending. mbc82_Update unlocks them again through mbc82_tabpage_aktivieren.
            mbc82_tabpage_sperren(1)

            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

            ' CInt on the Decimal value rounds halves to even.
            ModulGlobal(AktTyp, AktNr).mbc82.KURZLAT = CInt(frmMain.nud_mbc82_Latenz.Value)

            'Textfarben wieder neu setzen
            frmMain.nud_mbc82_Latenz.BackColor = Color.Wheat

        End If
    End Sub

    '******************************************************************
    '**** GPFSW
    '******************************************************************
    Sub mbc82_tabpage_GFPSWSet()

        'Sonderfunktion 2 Werte setzen
        If FLAG_Edit_Enable = True Then
            'Index setzen
            FLAG_Prog_Index = PROG_INDEX_GFPSW

            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

            ' Editing the switches locks the latency control, for the same single-pending-group
            ' reason.
            mbc82_tabpage_sperren(0)

            ModulGlobal(AktTyp, AktNr).mbc82.GFPSW_1 = CInt(frmMain.nud_mbc82_GFPSW1.Value)
            ModulGlobal(AktTyp, AktNr).mbc82.GFPSW_2 = CInt(frmMain.nud_mbc82_GFPSW2.Value)

            'Textfarben wieder neu setzen
            frmMain.nud_mbc82_GFPSW1.BackColor = Color.Wheat
            ' Wheat marks edited, not-yet-sent values. mbc82_tabpage_aktivieren resets them to
            ' white after the update.
            frmMain.nud_mbc82_GFPSW2.BackColor = Color.Wheat

        End If
    End Sub
	
    '******************************************************************
    '*
    '* Beschreibung:
    '* Datenvorbereitung zum senden von Parametern an das Modul
    '* Achtung: bei UpdateModul wird mehrere Werte gesetzt, also
    '*           darauf achten, die Register-Parameter nur in einem case=3
    '*           zuzuweisen.
    '*
	'******************************************************************
	Sub mbc82_Update()
		Dim TAddr As Integer = 0
		Dim EEAdress As String = ""
        Dim Laenge_a As Integer = 0


        If FLAG_Prog_Index = PROG_INDEX_GFPSW Then
            'SW-1 // SW-2
            TAddr = CInt(MBC_82_SW_1)
            ' Both branches pass the last register address of the written range, not a count. For
            ' SH, the start and the last register are the same.
            Laenge_a = CInt(MBC_82_SW_2)

            EEAdress = CStr(EE_82_SW)

            ' Written as two-digit hex strings because mbc82_parameter_fill parses these entries
            ' with base 16.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(CInt(MBC_82_SW_1)) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc82.GFPSW_1) 'Decimal in Hex-String umwandeln
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(CInt(MBC_82_SW_2)) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc82.GFPSW_2) 'Decimal in Hex-String umwandeln

            mbc82_tabpage_aktivieren()
        End If


        If FLAG_Prog_Index = PROG_INDEX_KURZLAT Then
            'Kurzzeitlatenz
            TAddr = CInt(MBC_82_SH)
            Laenge_a = CInt(MBC_82_SH)
            EEAdress = CStr(EE_82_SH)

            ' Inverse of mbc82_parameter_fill: 200 / 50 - 1 = 3, written as "03". CInt rounds
            ' halves to even, so 125 gives 1.5 and is stored as 2.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(CInt(MBC_82_SH)) = FormHEX("0", 2, CInt((ModulGlobal(AktTyp, AktNr).mbc82.KURZLAT / 50) - 1)) 'Decimal in Hex-String umwandeln

            mbc82_tabpage_aktivieren()

        End If
		
        ' This is reached even when FLAG_Prog_Index matches neither branch, and TAddr is then 0.
        frmMain.COMUpdateStart(TAddr, Laenge_a, CStr(EEAdress))

    End Sub
	
	'******************************************************************
	'* mbc82_parameter_fill (in Register_Modul)
	'* ===============================================================
	'* Beschreibung:
	'* Modulspezischen Register-Parameter nach einem Einlesen füllen
	'* (wird nach dem einlesen augerufen)
	'* ---------------------------------------------------------------
	'******************************************************************
	Sub mbc82_parameter_fill()
		
		' The register stores the bridging time in steps of 50, offset by one: register "03" reads
		' as (3 + 1) * 50 = 200. mbc82_Update applies the inverse, so both formulas must change
		' together.
		ModulGlobal(AktTyp, AktNr).mbc82.KURZLAT = (Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(CInt(MBC_82_SH)), 16) + 1) * 50
		
		'Bereich SW
        ModulGlobal(AktTyp, AktNr).mbc82.GFPSW_1 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(CInt(MBC_82_SW_1)), 16)
        ' Convert.ToInt32 with base 16 throws on an entry that is not hex.
        ModulGlobal(AktTyp, AktNr).mbc82.GFPSW_2 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(CInt(MBC_82_SW_2)), 16)

		'TRACKStatus
		ModulGlobal(AktTyp, AktNr).mbc82.TRACKStatus = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(CInt(MBC_82_STATUS)), 16)
		'Statusleiste füllen
		If (ModulGlobal(AktTyp, AktNr).mbc82.TRACKStatus And 16) = 16 Then
            frmMain.pic_Status_LED14.Image = ImROT
        Else
            frmMain.pic_Status_LED14.Image = ImGRAU
        End If
		
		If (ModulGlobal(AktTyp, AktNr).mbc82.TRACKStatus And 32) = 32 Then
            frmMain.pic_Status_LED16.Image = ImGRUEN
        Else
            frmMain.pic_Status_LED16.Image = ImGRAU
        End If
		
    End Sub

End Module
