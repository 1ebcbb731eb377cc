' Manages the settings of one kind of S88 feedback module: where its values sit in the module's
' SYS_ARRAY, the mbc88_s structure that holds them per module, and the tab page controls that edit
' them. An edit starts in one of the *Set handlers. The handler locks the other controls, tints
' the edited one and records in FLAG_Prog_Index which block changed. mbc88_Update then writes that
' block into SYS_ARRAY as hex byte strings, sends the range with its EEPROM address through
' frmMain.COMUpdateStart and redraws the page, while mbc88_parameter_fill turns SYS_ARRAY back
' into the structure. Every routine except mbc88_init works on the module selected by AktTyp and
' AktNr in ModulGlobal, and the bus number and contact range on the page are recomputed wherever
' the module number or half changes.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Module mbc_88_md

    'Konstanten
    Public MBC_88_START = MBC_S_GENPURP

    'Arraykonstanten immer low anfangen und high+ letztes Byte
    Public MBC_88_L_S88 = 4     '4 Nummern für Ergebnis Status Text Datei
    ''' <summary>
    ''' The S88 block takes four consecutive SYS_ARRAY indexes from MBC_S_GENPURP: module number
    ''' high byte, low byte, half-module byte, and a byte that mbc88_parameter_fill reads into
    ''' S88Value.
    ''' </summary>
    Public MBC_88_S_S88 = MBC_S_GENPURP
    Public MBC_88_S88_H = MBC_88_S_S88
    Public MBC_88_S88_L = MBC_88_S_S88 + 1
    Public MBC_88_S88_MOD = MBC_88_S_S88 + 2
    Public MBC_88_S88_RM = MBC_88_S_S88 + 3

    Public MBC_88_L_INTS88 = 8            '8 Timings für Folgemeldungen abgelegt als 1Byte *10, also 255*10=2550ms
    ''' <summary>
    ''' The delay bytes start directly after the four-byte S88 block, so the two blocks together end
    ''' at MBC_S_GENPURP + 11.
    ''' </summary>
    Public MBC_88_S_INTS88 = MBC_88_L_S88 + MBC_88_S_S88
    Public MBC_88_INTS88 = MBC_88_S_INTS88
    Public MBC_88_ENDE = MBC_88_S_INTS88 + MBC_88_L_INTS88 - 1

    ''' <summary>
    ''' EEPROM start addresses as hex strings, passed with the register range to COMUpdateStart: the
    ''' first for the two module number bytes, the second for the eight delays, the third for the
    ''' half-module byte.
    ''' </summary>
    Public EE_88_S88 = "0A"       'Adressarraystart im EEProm INFOS
    Public EE_88_S88_TIMING = "0B"
    Public EE_88_S88_MOD = "0C"

    'Programmindizes
    Private PROG_INDEX_S88ModNr = 1
    ''' <summary>
    ''' Values for FLAG_Prog_Index: the *Set handlers store one, and mbc88_Update reads it to choose
    ''' which register block and EEPROM address to send.
    ''' </summary>
    Private PROG_INDEX_S88Timing = 2
    Private PROG_INDEX_S88ModNrHalb = 3


    'Default auf einem Modul wenn eingeschaltet oder rückgesetzt
    Private S88ModNr_New As String = "&H0000"
    ''' <summary>
    ''' Reset values for each module slot; the delay default of 10 also fills the timing fields of
    ''' the half not being shown, and a half number of 0 selects the first eight contacts.
    ''' </summary>
    Private S88Value_New As String = "&H0000"
    Private S88Timing_New As Integer = 10
    Private S88ModHalbNr_New As Integer = 0

    'PRO Modul 
    Structure mbc88_s
        ''' <summary>
        ''' S88ModNr and S88Value hold hex literal strings starting with &amp;H, S88ModHalbNr is the
        ''' half-module combo index 0 or 1, and S88VZ_01 to S88VZ_08 are delays in milliseconds that
        ''' are sent divided by ten.
        ''' </summary>
        Dim S88Value As String
        Dim S88ModNr As String
        Dim S88ModHalbNr As Integer
        Dim S88VZ_01 As Integer
        Dim S88VZ_02 As Integer
        Dim S88VZ_03 As Integer
        Dim S88VZ_04 As Integer
        Dim S88VZ_05 As Integer
        Dim S88VZ_06 As Integer
        Dim S88VZ_07 As Integer
        Dim S88VZ_08 As Integer
    End Structure


    ''' <summary>
    ''' Resets the mbc88 part of slots 0 to MaxNr of this type to the defaults, then fills only slot
    ''' 0 with the descriptive data: active flag, image, remembered LED slots, register range and
    ''' version fields.
    ''' </summary>
    Public Sub mbc88_init()

        'Init für jedes Aktor im Array
        Dim j As Integer
        Dim i As Integer
        'Alle Konstanten und Modulinhalte löschen:

        For j = 0 To MaxNr
            With ModulGlobal(TypNr_mbc88, j).mbc88
                .S88ModNr = S88ModNr_New
                .S88ModHalbNr = S88ModHalbNr_New
                .S88Value = S88Value_New
                .S88VZ_01 = S88Timing_New
                .S88VZ_02 = S88Timing_New
                .S88VZ_03 = S88Timing_New
                .S88VZ_04 = S88Timing_New
                .S88VZ_05 = S88Timing_New
                .S88VZ_06 = S88Timing_New
                .S88VZ_07 = S88Timing_New
                .S88VZ_08 = S88Timing_New
            End With
        Next

        With ModulGlobal(TypNr_mbc88, 0)

            .ModulIsActive = True       'Wird gleich bei init aktiviert

            .ModulImage = My.Resources.img_mbc_88

            'Default remember image ein
            For Each i In New Integer() {5, 13, 6, 14, 15, 7, 16, 8}
                ' One entry per contact of a half-module: these slots show LED12 to LED19, where
                ' Register_Modul_Aktorstellung_Show puts the eight input bits.
                .ModulRMImageOn(i) = True
            Next

            ' The register range spans both the S88 block and the eight delays, MBC_S_GENPURP
            ' through MBC_S_GENPURP + 11.
            .ModulIOStart = MBC_88_START
            .ModulIOEnde = MBC_88_ENDE
            .ModulDatum = "18.03.29"
            .ModulSoftware = "1.00"

        End With
    End Sub

    'Sperren des Tabpages bei Neustart RM send from Parents Enable(TabPageCmd.Enable = False)
    Public Sub mbc88_tabpage_sperren(ByVal block As Integer)
        ' Each block value locks the edit controls other than the one being changed: 0 leaves the
        ' delay fields alone (TimeSet), 1 leaves the module number free (AddrSet), and 2 leaves
        ' the half-module combo free (HalbmodulSet). Any other value changes nothing, and
        ' mbc88_tabpage_aktivieren lifts the lock.
        If block = 0 Then
            frmMain.nud_mbc88_S88ModNr.Enabled = False
            frmMain.cmb_mbc88_Halbmodul.Enabled = False
        End If
        If block = 1 Then
            frmMain.cmb_mbc88_Halbmodul.Enabled = False
            frmMain.nud_mbc88_T_P01.Enabled = False
            frmMain.nud_mbc88_T_P02.Enabled = False
            frmMain.nud_mbc88_T_P03.Enabled = False
            frmMain.nud_mbc88_T_P04.Enabled = False
            frmMain.nud_mbc88_T_P05.Enabled = False
            frmMain.nud_mbc88_T_P06.Enabled = False
            frmMain.nud_mbc88_T_P07.Enabled = False
            frmMain.nud_mbc88_T_P08.Enabled = False

            frmMain.nud_mbc88_T_P09.Enabled = False
            frmMain.nud_mbc88_T_P10.Enabled = False
            frmMain.nud_mbc88_T_P11.Enabled = False
            frmMain.nud_mbc88_T_P12.Enabled = False
            frmMain.nud_mbc88_T_P13.Enabled = False
            frmMain.nud_mbc88_T_P14.Enabled = False
            frmMain.nud_mbc88_T_P15.Enabled = False
            frmMain.nud_mbc88_T_P16.Enabled = False

        End If
        If block = 2 Then
            frmMain.nud_mbc88_S88ModNr.Enabled = False

            frmMain.nud_mbc88_T_P01.Enabled = False
            frmMain.nud_mbc88_T_P02.Enabled = False
            frmMain.nud_mbc88_T_P03.Enabled = False
            frmMain.nud_mbc88_T_P04.Enabled = False
            frmMain.nud_mbc88_T_P05.Enabled = False
            frmMain.nud_mbc88_T_P06.Enabled = False
            frmMain.nud_mbc88_T_P07.Enabled = False
            frmMain.nud_mbc88_T_P08.Enabled = False

            frmMain.nud_mbc88_T_P09.Enabled = False
            frmMain.nud_mbc88_T_P10.Enabled = False
            frmMain.nud_mbc88_T_P11.Enabled = False
            frmMain.nud_mbc88_T_P12.Enabled = False
            frmMain.nud_mbc88_T_P13.Enabled = False
            frmMain.nud_mbc88_T_P14.Enabled = False
            frmMain.nud_mbc88_T_P15.Enabled = False
            frmMain.nud_mbc88_T_P16.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Ends an edit: it re-enables the module number and the half combo, clears the Wheat tint from
    ''' every field, and lets TimeShow decide which eight delay fields are editable. mbc88_Update
    ''' calls it before sending.
    ''' </summary>
    Public Sub mbc88_tabpage_aktivieren()

        frmMain.nud_mbc88_S88ModNr.Enabled = True
        frmMain.nud_mbc88_S88ModNr.BackColor = Color.White
        frmMain.cmb_mbc88_Halbmodul.Enabled = True
        frmMain.cmb_mbc88_Halbmodul.BackColor = Color.White


        frmMain.nud_mbc88_T_P01.BackColor = Color.White
        frmMain.nud_mbc88_T_P02.BackColor = Color.White
        frmMain.nud_mbc88_T_P03.BackColor = Color.White
        frmMain.nud_mbc88_T_P04.BackColor = Color.White
        frmMain.nud_mbc88_T_P05.BackColor = Color.White
        frmMain.nud_mbc88_T_P06.BackColor = Color.White
        frmMain.nud_mbc88_T_P07.BackColor = Color.White
        frmMain.nud_mbc88_T_P08.BackColor = Color.White

        frmMain.nud_mbc88_T_P09.BackColor = Color.White
        frmMain.nud_mbc88_T_P10.BackColor = Color.White
        frmMain.nud_mbc88_T_P11.BackColor = Color.White
        frmMain.nud_mbc88_T_P12.BackColor = Color.White
        frmMain.nud_mbc88_T_P13.BackColor = Color.White
        frmMain.nud_mbc88_T_P14.BackColor = Color.White
        frmMain.nud_mbc88_T_P15.BackColor = Color.White
        frmMain.nud_mbc88_T_P16.BackColor = Color.White

        mbc88_tabpage_TimeShow()
    End Sub

    ''' <summary>
    ''' Only the delays of the chosen half stay editable: index 0 enables P01 to P08, any other
    ''' index enables P09 to P16. The other eight fields are reset to the default delay and
    ''' disabled, so they never show stored values. Setting Value raises ValueChanged whenever the
    ''' value differs.
    ''' </summary>
    Public Sub mbc88_tabpage_TimeShow()
        If frmMain.cmb_mbc88_Halbmodul.SelectedIndex = 0 Then
            'Halbmodul unten 9-16 anzeigen
            frmMain.nud_mbc88_T_P09.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P10.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P11.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P12.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P13.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P14.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P15.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P16.Value = Val(S88Timing_New)

            'Alle an
            frmMain.nud_mbc88_T_P01.Enabled = True
            frmMain.nud_mbc88_T_P02.Enabled = True
            frmMain.nud_mbc88_T_P03.Enabled = True
            frmMain.nud_mbc88_T_P04.Enabled = True
            frmMain.nud_mbc88_T_P05.Enabled = True
            frmMain.nud_mbc88_T_P06.Enabled = True
            frmMain.nud_mbc88_T_P07.Enabled = True
            frmMain.nud_mbc88_T_P08.Enabled = True

            'Alle aus
            frmMain.nud_mbc88_T_P09.Enabled = False
            frmMain.nud_mbc88_T_P10.Enabled = False
            frmMain.nud_mbc88_T_P11.Enabled = False
            frmMain.nud_mbc88_T_P12.Enabled = False
            frmMain.nud_mbc88_T_P13.Enabled = False
            frmMain.nud_mbc88_T_P14.Enabled = False
            frmMain.nud_mbc88_T_P15.Enabled = False
            frmMain.nud_mbc88_T_P16.Enabled = False
        Else
            'Halbmodul oben 1-8 anzeigen
            frmMain.nud_mbc88_T_P01.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P02.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P03.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P04.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P05.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P06.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P07.Value = Val(S88Timing_New)
            frmMain.nud_mbc88_T_P08.Value = Val(S88Timing_New)

            'Alle aus
            frmMain.nud_mbc88_T_P01.Enabled = False
            frmMain.nud_mbc88_T_P02.Enabled = False
            frmMain.nud_mbc88_T_P03.Enabled = False
            frmMain.nud_mbc88_T_P04.Enabled = False
            frmMain.nud_mbc88_T_P05.Enabled = False
            frmMain.nud_mbc88_T_P06.Enabled = False
            frmMain.nud_mbc88_T_P07.Enabled = False
            frmMain.nud_mbc88_T_P08.Enabled = False

            'Alle an
            frmMain.nud_mbc88_T_P09.Enabled = True
            frmMain.nud_mbc88_T_P10.Enabled = True
            frmMain.nud_mbc88_T_P11.Enabled = True
            frmMain.nud_mbc88_T_P12.Enabled = True
            frmMain.nud_mbc88_T_P13.Enabled = True
            frmMain.nud_mbc88_T_P14.Enabled = True
            frmMain.nud_mbc88_T_P15.Enabled = True
            frmMain.nud_mbc88_T_P16.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for a changed delay field. Only in edit mode does it lock the module number and half
    ''' combo, point FLAG_Prog_Index at the delay block and copy the field's value into timing.
    ''' Because timing is ByRef, the caller's variable receives the new milliseconds; nud and timing
    ''' are late-bound under Option Strict Off.
    ''' </summary>
    Public Sub mbc88_tabpage_TimeSet(ByRef nud As Object, ByRef timing As Object)

        If FLAG_Edit_Enable Then
            mbc88_tabpage_sperren(0)
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

            FLAG_Prog_Index = PROG_INDEX_S88Timing
            timing = nud.value
            ' Wheat marks the field as edited until mbc88_tabpage_aktivieren sets every field back
            ' to white.
            nud.BackColor = Color.Wheat
        End If
    End Sub


    ''' <summary>
    ''' Handler for a changed module number. In edit mode it stores the number, points
    ''' FLAG_Prog_Index at the two address bytes, locks the other controls and refreshes the bus
    ''' number and contact range.
    ''' </summary>
    Public Sub mbc88_tabpage_AddrSet()
        If FLAG_Edit_Enable Then
            FLAG_Prog_Index = PROG_INDEX_S88ModNr
            mbc88_tabpage_sperren(1)
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)
            ' Stored as &h plus four hex digits. mbc88_Update splits this string by position,
            ' taking characters 3 and 4 as the high byte and the last two as the low byte, so this
            ' six-character layout must be kept.
            ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr = "&h" + FormHEX("0", 4, CInt(frmMain.nud_mbc88_S88ModNr.Value))  '0x0000
            frmMain.nud_mbc88_S88ModNr.BackColor = Color.Wheat

            'Canbusnummer und Kontakte errechnen
            If ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr > 0 And ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr < 32 Then frmMain.txt_mbc88_busnr.Text = 1 'CAN1id 0-31
            ' The hex string is compared as a number: 1 to 31 gives bus 1, 32 to 62 gives bus 2,
            ' and 63 and up gives bus 3. A number of 0 matches no range and leaves the text as it
            ' was.
            If ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr > 31 And ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr < 63 Then frmMain.txt_mbc88_busnr.Text = 2 'CAN2-id 32-62
            If ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr > 62 Then frmMain.txt_mbc88_busnr.Text = 3 'CAN3id > 63

            ' The first and last contact are bus*1000, plus 16 contacts per module counted from
            ' the bus's first module (31 modules per bus), plus 1 or 8, plus 8 for the second
            ' half. Example: module 33 is on bus 2 and (33-1-31)*16 = 16, so half 0 gives 2017 to
            ' 2024 and half 1 gives 2025 to 2032; module 1 with half 0 gives 1001 to 1008.
            frmMain.txt_mbc88_kontakt1cs2.Text = CDbl(frmMain.txt_mbc88_busnr.Text) * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr) - 1 - (CDbl(frmMain.txt_mbc88_busnr.Text) - 1) * 31) * 16) + 1 + 8 * Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModHalbNr) 'max 2*16 bei Module 31*16
            frmMain.txt_mbc88_kontakt2cs2.Text = CDbl(frmMain.txt_mbc88_busnr.Text) * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr) - 1 - (CDbl(frmMain.txt_mbc88_busnr.Text) - 1) * 31) * 16) + 8 + 8 * Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModHalbNr) 'max 2*16 bei Module
        End If

    End Sub

    ''' <summary>
    ''' Handler for the half-module combo. In edit mode it stores the index, points FLAG_Prog_Index
    ''' at the half-module byte, locks the other controls and recomputes the contact range with the
    ''' same formula as mbc88_tabpage_AddrSet.
    ''' </summary>
    Public Sub mbc88_tabpage_HalbmodulSet()
        If FLAG_Edit_Enable Then

            FLAG_Prog_Index = PROG_INDEX_S88ModNrHalb
            mbc88_tabpage_sperren(2)

            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

            ' The combo index is stored as it is: 0 covers the first eight contacts of the module
            ' and 1 the second eight, which is the +8 in the contact formula.
            ModulGlobal(AktTyp, AktNr).mbc88.S88ModHalbNr = frmMain.cmb_mbc88_Halbmodul.SelectedIndex 'Oben oder unten
            frmMain.cmb_mbc88_Halbmodul.BackColor = Color.Wheat

            'Canbusnummer und Kontakte errechnen
            If ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr > 0 And ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr < 32 Then frmMain.txt_mbc88_busnr.Text = 1 'CAN1id 0-31
            If ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr > 31 And ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr < 63 Then frmMain.txt_mbc88_busnr.Text = 2 'CAN2-id 32-62
            If ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr > 62 Then frmMain.txt_mbc88_busnr.Text = 3 'CAN3id > 63

            frmMain.txt_mbc88_kontakt1cs2.Text = CDbl(frmMain.txt_mbc88_busnr.Text) * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr) - 1 - (CDbl(frmMain.txt_mbc88_busnr.Text) - 1) * 31) * 16) + 1 + 8 * Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModHalbNr) 'max 2*16 bei Module 31*16
            frmMain.txt_mbc88_kontakt2cs2.Text = CDbl(frmMain.txt_mbc88_busnr.Text) * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr) - 1 - (CDbl(frmMain.txt_mbc88_busnr.Text) - 1) * 31) * 16) + 8 + 8 * Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModHalbNr) 'max 2*16 bei Module
        End If
    End Sub


    ''' <summary>
    ''' Redraws the page from the selected module's stored values. Each control is filled in its own
    ''' Try, so a value the control rejects, such as a number outside a NumericUpDown's range, falls
    ''' back to a default while the other controls still load.
    ''' </summary>
    Public Sub mbc88_tabpage_Werte_Show()
        Try
            frmMain.nud_mbc88_S88ModNr.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr)
        Catch ex As Exception
            frmMain.nud_mbc88_S88ModNr.Value = 1
        End Try

        Try
            frmMain.cmb_mbc88_Halbmodul.SelectedIndex = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModHalbNr)
        Catch ex As Exception
            frmMain.cmb_mbc88_Halbmodul.SelectedIndex = Val(S88ModHalbNr_New)
        End Try

        'Canbusnummer und Kontakte errechnen
        If frmMain.nud_mbc88_S88ModNr.Value > 0 And frmMain.nud_mbc88_S88ModNr.Value < 32 Then frmMain.txt_mbc88_busnr.Text = 1 'CAN1id 0-31
        If frmMain.nud_mbc88_S88ModNr.Value > 31 And frmMain.nud_mbc88_S88ModNr.Value < 63 Then frmMain.txt_mbc88_busnr.Text = 2 'CAN2-id 32-62
        If frmMain.nud_mbc88_S88ModNr.Value > 62 Then frmMain.txt_mbc88_busnr.Text = 3 'CAN3id > 63


        ' Same contact range as in mbc88_tabpage_AddrSet; CDbl reads the bus number back from the
        ' text box the lines above just filled.
        frmMain.txt_mbc88_kontakt1cs2.Text = CDbl(frmMain.txt_mbc88_busnr.Text) * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr) - 1 - (CDbl(frmMain.txt_mbc88_busnr.Text) - 1) * 31) * 16) + 1 + 8 * Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModHalbNr) 'max 2*16 bei Module 31*16
        frmMain.txt_mbc88_kontakt2cs2.Text = CDbl(frmMain.txt_mbc88_busnr.Text) * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr) - 1 - (CDbl(frmMain.txt_mbc88_busnr.Text) - 1) * 31) * 16) + 8 + 8 * Val(ModulGlobal(AktTyp, AktNr).mbc88.S88ModHalbNr) 'max 2*16 bei Module


        ' The eight stored delays always belong to the chosen half: index 0 puts them into P01 to
        ' P08, any other index into P09 to P16. TimeShow then resets and disables the other eight
        ' fields, which is why it runs after the loading and not before.
        If frmMain.cmb_mbc88_Halbmodul.SelectedIndex = 0 Then
            'immer unten 1-8 zeigen wenn Index 0, Oben aktiv
            Try
                frmMain.nud_mbc88_T_P01.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_01)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P01.Value = Val(S88Timing_New)
            End Try

            Try
                frmMain.nud_mbc88_T_P02.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_02)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P02.Value = Val(S88Timing_New)
            End Try
            Try
                frmMain.nud_mbc88_T_P03.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_03)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P03.Value = Val(S88Timing_New)
            End Try

            Try
                frmMain.nud_mbc88_T_P04.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_04)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P04.Value = Val(S88Timing_New)
            End Try

            Try
                frmMain.nud_mbc88_T_P05.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_05)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P05.Value = Val(S88Timing_New)
            End Try

            Try
                frmMain.nud_mbc88_T_P06.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_06)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P06.Value = Val(S88Timing_New)
            End Try

            Try
                frmMain.nud_mbc88_T_P07.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_07)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P07.Value = Val(S88Timing_New)
            End Try

            Try
                frmMain.nud_mbc88_T_P08.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_08)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P08.Value = Val(S88Timing_New)
            End Try

            mbc88_tabpage_TimeShow()
        Else
            'immer unten 9-16 zeigen wenn Index 1, unten aktiv
            Try
                frmMain.nud_mbc88_T_P09.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_01)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P09.Value = Val(S88Timing_New)
            End Try

            Try
                frmMain.nud_mbc88_T_P10.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_02)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P10.Value = Val(S88Timing_New)
            End Try
            Try
                frmMain.nud_mbc88_T_P11.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_03)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P11.Value = Val(S88Timing_New)
            End Try

            Try
                frmMain.nud_mbc88_T_P12.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_04)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P12.Value = Val(S88Timing_New)
            End Try

            Try
                frmMain.nud_mbc88_T_P13.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_05)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P13.Value = Val(S88Timing_New)
            End Try

            Try
                frmMain.nud_mbc88_T_P14.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_06)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P14.Value = Val(S88Timing_New)
            End Try

            Try
                frmMain.nud_mbc88_T_P15.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_07)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P15.Value = Val(S88Timing_New)
            End Try

            Try
                frmMain.nud_mbc88_T_P16.Value = Val(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_08)
            Catch ex As Exception
                frmMain.nud_mbc88_T_P16.Value = Val(S88Timing_New)
            End Try

            mbc88_tabpage_TimeShow()
        End If

        frmMain.Register_Modul_Aktorstellung_Show()

    End Sub

    ''' <summary>
    ''' Sends the block named by FLAG_Prog_Index. It picks the first and last SYS_ARRAY index and
    ''' the EEPROM start, writes the edited values into SYS_ARRAY as two-digit hex strings, calls
    ''' COMUpdateStart with that range, and then redraws through mbc88_tabpage_Werte_Show.
    ''' </summary>
    Public Sub mbc88_Update()

        Dim update_HByte As Integer = 0
        Dim update_LByte As Integer = 0
        Dim update_eeprom As String = ""


        If FLAG_Prog_Index = PROG_INDEX_S88ModNr Then
            update_HByte = MBC_88_S88_H     'Startlage wegen eeprom Block
            update_LByte = MBC_88_S88_L
            update_eeprom = EE_88_S88

            mbc88_tabpage_aktivieren()

            'Update internes SysArray für Aktorstellung
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S88_H) = Mid(ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr, 3, 2)
            ' From &h0020, the Mid above takes 00 for the high byte and Right takes 20 for the low
            ' byte.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S88_L) = Right(ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr, 2)
        End If

        If FLAG_Prog_Index = PROG_INDEX_S88ModNrHalb Then
            ' A single byte, so the first and last index of the range are both MBC_88_S88_MOD.
            update_HByte = MBC_88_S88_MOD
            update_LByte = MBC_88_S88_MOD
            update_eeprom = EE_88_S88_MOD

            ' This redraws the delays of the half no longer shown, whose handlers then set
            ' FLAG_Prog_Index to the delays: the ElseIf below keeps the half-module byte as the block.
            mbc88_tabpage_aktivieren()

            'Update internes SysArray für Aktorstellung
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S88_MOD) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc88.S88ModHalbNr)
        ElseIf FLAG_Prog_Index = PROG_INDEX_S88Timing Then 'ACHTUNG 8 BYTE
            mbc88_tabpage_aktivieren()
            ' All eight delay bytes go out as one consecutive range, from MBC_88_S_INTS88 to
            ' MBC_88_S_INTS88 + 7.
            update_HByte = MBC_88_S_INTS88
            update_LByte = MBC_88_S_INTS88 + MBC_88_L_INTS88 - 1
            update_eeprom = EE_88_S88_TIMING  'Eeprom start for register*10

            'Update internes SysArray für Aktorstellung  /10
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88) = FormHEX("0", 2, CInt(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_01 / 10))
            ' Each delay is stored in tens of milliseconds. CInt rounds halves to even, so 125 ms
            ' becomes 12 and reads back as 120 ms, while 250 ms becomes 25 (hex 19).
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 1) = FormHEX("0", 2, CInt(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_02 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 2) = FormHEX("0", 2, CInt(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_03 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 3) = FormHEX("0", 2, CInt(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_04 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 4) = FormHEX("0", 2, CInt(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_05 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 5) = FormHEX("0", 2, CInt(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_06 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 6) = FormHEX("0", 2, CInt(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_07 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 7) = FormHEX("0", 2, CInt(ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_08 / 10))
        End If

        frmMain.COMUpdateStart(update_HByte, update_LByte, update_eeprom)
        ' Reloading after the send refills both halves of the delay fields from the structure, now
        ' that mbc88_tabpage_aktivieren has cleared the edit tints.
        mbc88_tabpage_Werte_Show()
    End Sub

    ''' <summary>
    ''' Rebuilds the selected module's structure from the hex byte strings in SYS_ARRAY, the reverse
    ''' of mbc88_Update. The two address bytes are joined behind &amp;H, so 00 and 20 give
    ''' &amp;H0020, which is module 32.
    ''' </summary>
    Public Sub mbc88_parameter_fill()
        ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S88_H) & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S88_L)
        ' Convert.ToInt32 with base 16 throws FormatException if the byte string is not hex.
        ModulGlobal(AktTyp, AktNr).mbc88.S88ModHalbNr = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S88_MOD), 16) 'Oben oder unten nur 0 oder 1
        ' S88Value takes the fourth byte of the S88 block, MBC_88_S88_RM.
        ModulGlobal(AktTyp, AktNr).mbc88.S88Value = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S88_RM)

        ' Each delay comes back as the byte value times ten: 19 is 25, giving 250 ms, which
        ' matches what mbc88_Update wrote for 250 ms.
        ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_01 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88), 16)
        ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_02 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 1), 16)
        ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_03 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 2), 16)
        ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_04 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 3), 16)
        ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_05 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 4), 16)
        ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_06 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 5), 16)
        ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_07 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 6), 16)
        ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_08 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_88_S_INTS88 + 7), 16)
    End Sub

End Module
