''' <summary>
''' Keeps the settings of each mbc83 module entry in ModulGlobal, shows them on the frmMain tab page
''' and moves them to and from the module's SYS_ARRAY hex slots. An edit handler (the ...Set subs)
''' records which setting is being edited in FLAG_Prog_Index, locks the other controls with
''' mbc83_tabpage_sperren and writes the new value into the entry's mbc83 structure. mbc83_Update
''' then encodes just that setting into SYS_ARRAY, re-enables the page and hands the slot range and
''' EEPROM address to COMUpdateStart. mbc83_parameter_fill runs the other way, decoding SYS_ARRAY
''' into the structure, and mbc83_tabpage_Werte_Show copies the structure into the controls. All of
''' these act on the entry picked by AktTyp and AktNr.
''' </summary>
Module mbc_83_md

    ' ********** Modul - Bereichs - Definitonen ****************************************
    Public MBC_83_START = MBC_S_GENPURP
    ''' <summary>
    ''' The MM block spans seven slots from MBC_83_S_MM. Offsets 0 to 6 hold the address high and
    ''' low byte, the MM value, the type, the off delay, the fallback and the dimmer start-up.
    ''' </summary>
    Public MBC_83_L_MM = 7
    Public MBC_83_S_MM = MBC_S_GENPURP
    Public MBC_83_MM_H = MBC_83_S_MM
    Public MBC_83_MM_L = MBC_83_S_MM + 1
    Public MBC_83_MM = MBC_83_S_MM + 2
    Public MBC_83_MM_ART = MBC_83_S_MM + 3
    Public MBC_83_AUS = MBC_83_S_MM + 4
    Public MBC_83_RUECK = MBC_83_S_MM + 5
    Public MBC_83_DIMM = MBC_83_S_MM + 6
    Public MBC_83_L_ZEIT = 4
    ''' <summary>
    ''' The four timing slots follow the seven MM slots directly. With MBC_83_S_MM = s they occupy
    ''' s+7 to s+10, MBC_83_ENDE is s+10, and the module's IO range covers eleven consecutive slots.
    ''' </summary>
    Public MBC_83_S_ZEIT = MBC_83_L_MM + MBC_83_S_MM
    ''' <summary>
    ''' Names the same slot as the first timing byte.
    ''' </summary>
    Public MBC_83_TIO = MBC_83_S_ZEIT 'dk10102008
    Public MBC_83_ENDE = MBC_83_S_ZEIT + MBC_83_L_ZEIT - 1

    'EEPROM-Definitionen
    Public EE_83_MMAddr = "0A"
    ''' <summary>
    ''' Each of these codes is passed as EE_Addr to COMUpdateStart, together with the SYS_ARRAY
    ''' range of the setting being written.
    ''' </summary>
    Public EE_83_MM_TIMING = "0B"
    Public EE_83_MM_ART = "0C"
    Public EE_83_AUS = "0D"
    Public EE_83_RUECK = "0E"
    Public EE_83_DIMM = "0F"

    ''' <summary>
    ''' The edit handlers store these values in FLAG_Prog_Index, and mbc83_Update compares against
    ''' them to choose the setting to encode. They differ from the block numbers given to
    ''' mbc83_tabpage_sperren for address and timing: address uses block 1 and timing uses block 0.
    ''' </summary>
    Dim PROG_INDEX_MMAddr = 0
    Dim PROG_INDEX_MMTiming = 1
    Dim PROG_INDEX_MMDimmerStartUp = 2
    Dim PROG_INDEX_MMAus = 3
    Dim PROG_INDEX_MMRueck = 4
    Dim PROG_INDEX_MMArt = 5


    ''' <summary>
    ''' Defaults used by mbc83_init for every entry and as fallbacks in mbc83_tabpage_Werte_Show.
    ''' The address keeps the "&amp;H" prefix and four hex digits, which mbc83_Update splits into
    ''' high and low byte.
    ''' </summary>
    Private MM_New As String = "&H33FC"
    ''' <summary>
    ''' Assigned from text, so it holds the Integer 0. mbc83_init stores that into the String field
    ''' MMArt as its decimal text.
    ''' </summary>
    Private MMArt_New As Integer = "&H00"
    ''' <summary>
    ''' The off delay and the timings use the structure's scale, which is ten times the byte that
    ''' reaches SYS_ARRAY: 1000 is written as 100, and 10 as 1.
    ''' </summary>
    Private MMAus_New As Integer = 1000
    Private MMRueck_New As Integer = 0
    Private MMDimmerStartUp_New As Integer = 0
    Private MMTiming_New As Integer = 10


    ' ********** Modul - Bereichs Datenstrukturen ************************************
    Structure mbc83_s


        ''' <summary>
        ''' Per-entry settings. MMAddr, MMArt and MMValue are text with an "&amp;H" prefix, so Val
        ''' reads them as hex; the integers are in the form shown on the page.
        ''' </summary>
        Dim MMValue As String
        Dim MMAddr As String
        Dim MMArt As String
        Dim MMDimmerStartUp As Integer 'verworfen MM Menue 03 (0x00 - 0x07, 8 Messages, mit Startup Dimmung/ relais hochfahren)
        Dim MMAus As Integer 'MM Menue 04 (Verzögerung 0,01 - 2,5 Sekunden, aus)
        Dim MMRueck As Integer 'verworfen MM Menue 05 (0x00 - 0xFF, Rückfallzeit interne Nachläufe Timer 0,01 - 2,4 Sekunden, 10 Millisekunden Raster)

        ''' <summary>
        ''' Per-channel times, stored as ten times the SYS_ARRAY byte. mbc83_parameter_fill
        ''' multiplies by 10 and mbc83_Update divides by 10.
        ''' </summary>
        Dim MMTiming_1 As Integer
        Dim MMTiming_2 As Integer
        Dim MMTiming_3 As Integer
        Dim MMTiming_4 As Integer

    End Structure

    ''' <summary>
    ''' Sets every entry from 0 to MaxNr of the mbc83 type to the defaults. It then stores the
    ''' module-type data (active flag, image, IO slot range, RM image flags, keyboard flag,
    ''' ModulDatum and ModulSoftware texts) in entry 0 only.
    ''' </summary>
    Public Sub mbc83_init()

        '******** Globales Array füllen
        Dim LoopVar As Integer
        Dim LoopVar1 As Integer
        For LoopVar = 0 To MaxNr
            With ModulGlobal(TypNr_mbc83, LoopVar)
                .mbc83.MMAddr = MM_New
                .mbc83.MMArt = MMArt_New
                .mbc83.MMDimmerStartUp = MMDimmerStartUp_New
                .mbc83.MMAus = MMAus_New
                .mbc83.MMRueck = MMRueck_New
                .mbc83.MMTiming_1 = MMTiming_New
                .mbc83.MMTiming_2 = MMTiming_New
                .mbc83.MMTiming_3 = MMTiming_New
                .mbc83.MMTiming_4 = MMTiming_New
            End With

        Next

        '*************** Modul Grundeinstellungen ablegen
        With ModulGlobal(TypNr_mbc83, 0)
            .ModulIsActive = True
            .ModulImage = My.Resources.img_mbc_83
            .ModulIOStart = MBC_83_START
            .ModulIOEnde = MBC_83_ENDE
            ' Marks all eight RM images, indices 1 to 8.
            For LoopVar1 = 1 To 8
                .ModulRMImageOn(LoopVar1) = True
            Next
            .ModulKeyboard = True
            .ModulDatum = "18.02.10"
            .ModulSoftware = "1.00"
        End With

    End Sub

    'Hier wird definiert, welche Elemente auf der Form 
    'vor der Eingabe gesperrt werden sollen
    Public Sub mbc83_tabpage_sperren(ByVal block As Integer)

        ' MM Adresse 1 sperren
        If block = 0 Then
            ' Each block disables every control on the page except the one being edited. Block 0
            ' leaves the four timing fields enabled, 1 the address, 2 the dimmer, 3 the off delay,
            ' 4 the fallback and 5 the four type lists. Any other value changes nothing, and
            ' mbc83_tabpage_aktivieren undoes the lock.
            frmMain.gb_mbc83_CH1_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH2_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH3_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH4_clb_Typ.Enabled = False
            frmMain.nud_mbc83_MMAddr.Enabled = False
            frmMain.nud_mbc83_Dimmer.Enabled = False
            frmMain.nud_mbc83_Aus.Enabled = False
            frmMain.nud_mbc83_Rueck.Enabled = False
        End If

        If block = 1 Then
            frmMain.gb_mbc83_CH1_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH2_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH3_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH4_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH1_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH2_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH3_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH4_clb_Typ.Enabled = False
            frmMain.nud_mbc83_Dimmer.Enabled = False
            frmMain.nud_mbc83_Aus.Enabled = False
            frmMain.nud_mbc83_Rueck.Enabled = False
        End If

        If block = 2 Then
            frmMain.gb_mbc83_CH1_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH2_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH3_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH4_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH1_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH2_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH3_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH4_clb_Typ.Enabled = False
            frmMain.nud_mbc83_MMAddr.Enabled = False
            frmMain.nud_mbc83_Aus.Enabled = False
            frmMain.nud_mbc83_Rueck.Enabled = False
        End If

        If block = 3 Then
            frmMain.gb_mbc83_CH1_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH2_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH3_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH4_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH1_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH2_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH3_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH4_clb_Typ.Enabled = False
            frmMain.nud_mbc83_MMAddr.Enabled = False
            frmMain.nud_mbc83_Dimmer.Enabled = False
            frmMain.nud_mbc83_Rueck.Enabled = False
        End If

        If block = 4 Then
            frmMain.gb_mbc83_CH1_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH2_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH3_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH4_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH1_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH2_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH3_clb_Typ.Enabled = False
            frmMain.gb_mbc83_CH4_clb_Typ.Enabled = False
            frmMain.nud_mbc83_MMAddr.Enabled = False
            frmMain.nud_mbc83_Dimmer.Enabled = False
            frmMain.nud_mbc83_Aus.Enabled = False
        End If

        'MM Art 
        If block = 5 Then
            frmMain.gb_mbc83_CH1_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH2_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH3_nud_TIO.Enabled = False
            frmMain.gb_mbc83_CH4_nud_TIO.Enabled = False
            frmMain.nud_mbc83_MMAddr.Enabled = False
            frmMain.nud_mbc83_Dimmer.Enabled = False
            frmMain.nud_mbc83_Aus.Enabled = False
            frmMain.nud_mbc83_Rueck.Enabled = False
        End If

    End Sub

    Public Sub mbc83_tabpage_aktivieren()

        ' Called from every branch of mbc83_Update. It re-enables all twelve controls the lock can
        ' disable and resets the Wheat highlight set by the edit handlers to white.
        frmMain.nud_mbc83_MMAddr.Enabled = True
        frmMain.nud_mbc83_MMAddr.BackColor = Color.White

        frmMain.nud_mbc83_Aus.Enabled = True
        frmMain.nud_mbc83_Aus.BackColor = Color.White

        frmMain.nud_mbc83_Rueck.Enabled = True
        frmMain.nud_mbc83_Rueck.BackColor = Color.White

        frmMain.gb_mbc83_CH1_nud_TIO.Enabled = True
        frmMain.gb_mbc83_CH1_nud_TIO.BackColor = Color.White

        frmMain.gb_mbc83_CH2_nud_TIO.Enabled = True
        frmMain.gb_mbc83_CH2_nud_TIO.BackColor = Color.White

        frmMain.gb_mbc83_CH3_nud_TIO.Enabled = True
        frmMain.gb_mbc83_CH3_nud_TIO.BackColor = Color.White

        frmMain.gb_mbc83_CH4_nud_TIO.Enabled = True
        frmMain.gb_mbc83_CH4_nud_TIO.BackColor = Color.White

        frmMain.gb_mbc83_CH1_clb_Typ.Enabled = True
        frmMain.gb_mbc83_CH1_clb_Typ.BackColor = Color.White

        frmMain.gb_mbc83_CH2_clb_Typ.Enabled = True
        frmMain.gb_mbc83_CH2_clb_Typ.BackColor = Color.White

        frmMain.gb_mbc83_CH3_clb_Typ.Enabled = True
        frmMain.gb_mbc83_CH3_clb_Typ.BackColor = Color.White

        frmMain.gb_mbc83_CH4_clb_Typ.Enabled = True
        frmMain.gb_mbc83_CH4_clb_Typ.BackColor = Color.White


        frmMain.nud_mbc83_Dimmer.Enabled = True
        frmMain.nud_mbc83_Dimmer.BackColor = Color.White

    End Sub

    'Hier wird der Status der einzelnen Modul - Typen abgefragt
    Public Sub mbc83_tabpage_typ()
        ' Channel is reused below as the list item index, not as a channel number.
        Dim Channel As Integer

        '/******* Bits in den Checkboxen löschen
        For Channel = 0 To 2
            ' Clears items 0 to 2 of all four lists first, so only the decoded item stays checked.
            frmMain.gb_mbc83_CH1_clb_Typ.SetItemChecked(Channel, False)
            frmMain.gb_mbc83_CH2_clb_Typ.SetItemChecked(Channel, False)
            frmMain.gb_mbc83_CH3_clb_Typ.SetItemChecked(Channel, False)
            frmMain.gb_mbc83_CH4_clb_Typ.SetItemChecked(Channel, False)
        Next
        ' *** MBC 81 Taster  Bit 0-5 = 0/1/2 
        '   0 = Nicht Ausgeschaltet, 1=Schalter, 2=Taster
        '
        Channel = Val(ModulGlobal(AktTyp, AktNr).mbc83.MMArt) And 3
        ' MMArt packs two bits per channel: channel 1 uses bits 0-1, channel 2 bits 2-3, channel 3
        ' bits 4-5 and channel 4 bits 6-7. The field value 3 has no list item, so that list stays
        ' empty.
        If Channel < 3 Then frmMain.gb_mbc83_CH1_clb_Typ.SetItemChecked(Channel, True)

        ' *** MBC 81 Taster  Bit 0-5 = 0/1/2 
        '   0 = Nicht Ausgeschaltet, 1=Schalter, 2=Taster
        '
        Channel = (Val(ModulGlobal(AktTyp, AktNr).mbc83.MMArt) And 12) / 4
        ' Masking and dividing shifts each field down. Example: MMArt "&H24" is 36, giving channel
        ' 1 item 0, channel 2 item 1 (36 And 12 = 4, then /4), channel 3 item 2 (36 And 48 = 32,
        ' then /16) and channel 4 item 0.
        If Channel < 3 Then frmMain.gb_mbc83_CH2_clb_Typ.SetItemChecked(Channel, True)

        ' *** MBC 81 Taster  Bit 0-5 = 0/1/2 
        '   0 = Nicht Ausgeschaltet, 1=Schalter, 2=Taster
        '
        Channel = (Val(ModulGlobal(AktTyp, AktNr).mbc83.MMArt) And 48) / 16
        If Channel < 3 Then frmMain.gb_mbc83_CH3_clb_Typ.SetItemChecked(Channel, True)

        ' *** MBC 81 Taster  Bit 0-5 = 0/1/2 
        '   0 = Nicht Ausgeschaltet, 1=Schalter, 2=Taster
        '
        Channel = (Val(ModulGlobal(AktTyp, AktNr).mbc83.MMArt) And 192) / 64
        If Channel < 3 Then frmMain.gb_mbc83_CH4_clb_Typ.SetItemChecked(Channel, True)

    End Sub

    ' Färbt das Nummerfeld eimal gelb
    ' Nummerfeld und die Adresse im NUM. Control werden gesperrt
    Public Sub mbc83_tabpage_TimeSet(ByRef nud As Object, ByRef timing As Object)
        ' Every edit handler starts with this guard and does nothing while editing is not enabled.
        If FLAG_Edit_Enable = False Then Exit Sub

        ' Block 0 leaves only the timing fields enabled.
        mbc83_tabpage_sperren(0)
        frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)    ' COM-Port sperrern

        FLAG_Prog_Index = PROG_INDEX_MMTiming 'gerade editierten Wert speichern
        ' The control value goes into the argument passed by reference. mbc83_Update encodes only
        ' the MMTiming fields of the current entry, so the caller must pass the field of the
        ' edited channel.
        timing = nud.value
        ' Wheat marks the value as pending until mbc83_Update resets the page to white.
        nud.BackColor = Color.Wheat

    End Sub

    ' Färbt das Nummerfeld eimal gelb
    ' Nummerfeld und die Adresse im NUM. Control werden gesperrt
    Public Sub mbc83_tabpage_AddrSet()
        If FLAG_Edit_Enable = False Then Exit Sub

        FLAG_Prog_Index = PROG_INDEX_MMAddr 'gerade editierten Wert speichern
        mbc83_tabpage_sperren(1)

        frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)    ' COM-Port sperrern

        ' mbc83_Update relies on the layout "&h" followed by four hex digits. It takes characters
        ' 3-4 as the high byte and the last two as the low byte, so "&h33FC" splits into "33" and
        ' "FC".
        ModulGlobal(AktTyp, AktNr).mbc83.MMAddr = "&h" + FormHEX("0", 4, frmMain.nud_mbc83_MMAddr.Value)
        frmMain.nud_mbc83_MMAddr.BackColor = Color.Wheat

        ' Each channel address is the MM address minus &H3000 plus the channel number, because Hex
        ' followed by Val returns the same number. With &H33FC (13308), the four boxes show 1021
        ' to 1024.
        frmMain.gb_mbc83_CH1_txt_Adresse.Text = Val("&H" + Hex(frmMain.nud_mbc83_MMAddr.Value)) - &H3000 + 1
        frmMain.txt_mbc83_adr_2.Text = Val("&H" + Hex(frmMain.nud_mbc83_MMAddr.Value)) - &H3000 + 2
        frmMain.gb_mbc83_CH3_txt_Adresse.Text = Val("&H" + Hex(frmMain.nud_mbc83_MMAddr.Value)) - &H3000 + 3
        frmMain.gb_mbc83_CH4_txt_Adresse.Text = Val("&H" + Hex(frmMain.nud_mbc83_MMAddr.Value)) - &H3000 + 4

    End Sub

    ' Färbt das Nummerfeld einmal gelb
    ' Nummerfeld werden gesperrt
    Public Sub mbc83_tabpage_DimmerSet()
        If FLAG_Edit_Enable = False Then Exit Sub

        ' Block 2 leaves only the dimmer field enabled. The value is stored unscaled and later
        ' written as one hex byte.
        FLAG_Prog_Index = PROG_INDEX_MMDimmerStartUp 'gerade editierten Wert speichern
        mbc83_tabpage_sperren(2)
        frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)    ' COM-Port sperrern


        ModulGlobal(AktTyp, AktNr).mbc83.MMDimmerStartUp = frmMain.nud_mbc83_Dimmer.Value
        frmMain.nud_mbc83_Dimmer.BackColor = Color.Wheat

    End Sub


    ' Färbt das Nummerfeld einmal gelb
    ' Nummerfeld werden gesperrt
    Public Sub mbc83_tabpage_AusSet()
        If FLAG_Edit_Enable = False Then Exit Sub

        ' Block 3 leaves only the off-delay field enabled. The value is stored in the structure's
        ' scale, which mbc83_Update divides by 10.
        FLAG_Prog_Index = PROG_INDEX_MMAus 'gerade editierten Wert speichern
        mbc83_tabpage_sperren(3)
        frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)    ' COM-Port sperrern


        'Wert  'Dezimal im Array * 10, da 1 Millisekunden Auflösung
        ModulGlobal(AktTyp, AktNr).mbc83.MMAus = frmMain.nud_mbc83_Aus.Value
        frmMain.nud_mbc83_Aus.BackColor = Color.Wheat

    End Sub


    ' Färbt das Nummerfeld einmal gelb
    ' Nummerfeld werden gesperrt
    Public Sub mbc83_tabpage_RueckSet()
        If FLAG_Edit_Enable = False Then Exit Sub

        FLAG_Prog_Index = PROG_INDEX_MMRueck 'gerade editierten Wert speichern
        mbc83_tabpage_sperren(4)
        frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)    ' COM-Port sperrern

        ' Stored unscaled, unlike the off delay, and written by mbc83_Update as one hex byte.
        ' Block 4 leaves only this field enabled.
        ModulGlobal(AktTyp, AktNr).mbc83.MMRueck = frmMain.nud_mbc83_Rueck.Value
        frmMain.nud_mbc83_Rueck.BackColor = Color.Wheat

    End Sub

    ' Färbt das Nummerfeld einmal gelb
    ' Nummerfeld werden gesperrt
    Public Sub mbc83_tabpage_NutzungSet(ByRef nud As Object, ByVal channel As Integer)

        ' nud is the type list of one channel and channel is its number, 1 to 4. The handler keeps
        ' the three items mutually exclusive and writes the clicked index into that channel's two
        ' bits of MMArt.
        If FLAG_Edit_Enable = False Then Exit Sub

        FLAG_Prog_Index = PROG_INDEX_MMArt 'gerade editierten Wert speichern
        mbc83_tabpage_sperren(5)
        frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)    ' COM-Port sperrern

        ' Nur das Editier kein Enterprozess ist, dann wurde nur aus einer anderen CheckBox ein Häkchen Enfernt
        Dim NudIndex As Integer = nud.SelectedIndex
        ' SelectedIndex=-1 0=Nicht ausgeschatet 1=Taster, 2=Schalter
        If NudIndex <> -1 Then
            ' es ist keine Enterprozess
            ' alle Bit der nud des MMArt löschen
            ' *** die anderen Checkboxen löschen
            If NudIndex = 0 Then  ' Nicht Ausgeschaltet
                ' Unchecks the other two items, so at most one type stays checked per channel.
                nud.SetItemChecked(1, False)
                nud.SetItemChecked(2, False)
            End If

            If NudIndex = 1 Then  ' Taster
                nud.SetItemChecked(0, False)
                nud.SetItemChecked(2, False)
            End If

            If NudIndex = 2 Then  ' Schalter
                nud.SetItemChecked(0, False)
                nud.SetItemChecked(1, False)
            End If


            nud.BackColor = Color.Wheat
            ' Clearing the selection makes SelectedIndex -1, so a call with no item selected
            ' leaves MMArt as it is.
            nud.ClearSelected()
            ' Decodes all four current fields, overwrites the edited one with the clicked index
            ' whatever its check state, and then packs them again.
            Dim Wert1 As Integer = Val(ModulGlobal(AktTyp, AktNr).mbc83.MMArt) And 3
            Dim Wert2 As Integer = (Val(ModulGlobal(AktTyp, AktNr).mbc83.MMArt) And 12) / 4
            Dim Wert3 As Integer = (Val(ModulGlobal(AktTyp, AktNr).mbc83.MMArt) And 48) / 16
            Dim Wert4 As Integer = (Val(ModulGlobal(AktTyp, AktNr).mbc83.MMArt) And 192) / 64
            If channel = 1 Then
                Wert1 = NudIndex
            End If
            If channel = 2 Then
                Wert2 = NudIndex
            End If
            If channel = 3 Then
                Wert3 = NudIndex
            End If
            If channel = 4 Then
                Wert4 = NudIndex
            End If
            ' Example: MMArt "&H24" has fields 0,1,2,0, and setting channel 1 to 2 gives 2 + 1*4 +
            ' 2*16 + 0*64 = 38, stored after "&H" via FormHEX with width 2. A channel outside 1 to
            ' 4 rewrites the value unchanged.
            ModulGlobal(AktTyp, AktNr).mbc83.MMArt = "&H" + FormHEX("0", 2, Wert1 + Wert2 * 4 + Wert3 * 16 + Wert4 * 64)

        End If
    End Sub

    Public Sub mbc83_tabpage_Werte_Show()

        Try
            ' Each assignment has its own Try because a NumericUpDown throws when Value lies
            ' outside its Minimum and Maximum. The fallback is the module default, so one bad
            ' field does not stop the rest.
            frmMain.nud_mbc83_MMAddr.Value = Val(ModulGlobal(AktTyp, AktNr).mbc83.MMAddr)
        Catch ex As Exception
            ' Val reads the "&H" prefix as hex, so this fallback is 13308.
            frmMain.nud_mbc83_MMAddr.Value = Val(MM_New)
        End Try

        ' Computed from the control rather than the stored text, so the boxes also match the
        ' fallback.
        frmMain.gb_mbc83_CH1_txt_Adresse.Text = Val("&H" + Hex(frmMain.nud_mbc83_MMAddr.Value)) - &H3000 + 1
        frmMain.txt_mbc83_adr_2.Text = Val("&H" + Hex(frmMain.nud_mbc83_MMAddr.Value)) - &H3000 + 2
        frmMain.gb_mbc83_CH3_txt_Adresse.Text = Val("&H" + Hex(frmMain.nud_mbc83_MMAddr.Value)) - &H3000 + 3
        frmMain.gb_mbc83_CH4_txt_Adresse.Text = Val("&H" + Hex(frmMain.nud_mbc83_MMAddr.Value)) - &H3000 + 4

        Try
            frmMain.nud_mbc83_Dimmer.Value = Val(ModulGlobal(AktTyp, AktNr).mbc83.MMDimmerStartUp)
        Catch ex As Exception
            frmMain.nud_mbc83_Dimmer.Value = 0
        End Try

        Try
            frmMain.nud_mbc83_Aus.Value = Val(ModulGlobal(AktTyp, AktNr).mbc83.MMAus)
        Catch ex As Exception
            frmMain.nud_mbc83_Aus.Value = 1000
        End Try

        Try
            frmMain.nud_mbc83_Rueck.Value = Val(ModulGlobal(AktTyp, AktNr).mbc83.MMRueck)
        Catch ex As Exception
            frmMain.nud_mbc83_Rueck.Value = 0
        End Try

        Try
            frmMain.gb_mbc83_CH1_nud_TIO.Value = Val(ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_1)
        Catch ex As Exception
            frmMain.gb_mbc83_CH1_nud_TIO.Value = Val(MMTiming_New)
        End Try

        Try
            frmMain.gb_mbc83_CH2_nud_TIO.Value = Val(ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_2)
        Catch ex As Exception
            frmMain.gb_mbc83_CH2_nud_TIO.Value = Val(MMTiming_New)
        End Try

        Try
            frmMain.gb_mbc83_CH3_nud_TIO.Value = Val(ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_3)
        Catch ex As Exception
            frmMain.gb_mbc83_CH3_nud_TIO.Value = Val(MMTiming_New)
        End Try

        Try
            frmMain.gb_mbc83_CH4_nud_TIO.Value = Val(ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_4)
        Catch ex As Exception
            frmMain.gb_mbc83_CH4_nud_TIO.Value = Val(MMTiming_New)
        End Try

        ' The type lists and the actuator display are refreshed last, after all numbers are set.
        mbc83_tabpage_typ()
        frmMain.Register_Modul_Aktorstellung_Show()

    End Sub

    ''' <summary>
    ''' Encodes only the setting named by FLAG_Prog_Index. Each branch picks its inclusive SYS_ARRAY
    ''' slot range and EEPROM code, re-enables the page and writes hex text into the slots, and
    ''' COMUpdateStart receives all three. If no branch matches, the initial values set below are
    ''' passed on.
    ''' </summary>
    Public Sub mbc83_Update()

        '******************************************* Programmierung des Arrays
        ''This can be passed on to our COMUpdate routine, which will take 
        ''the value and stuff it, in the right order, into the array. 

        Dim TempArray_Start As Integer = 0
        Dim TempArray_Ende As Integer = 0
        Dim EE_Addr As String = ""


        ' MM Addresse Programmierung
        If FLAG_Prog_Index = PROG_INDEX_MMAddr Then

            ' Two slots: the high byte, then the low byte of the address.
            TempArray_Start = MBC_83_MM_H
            TempArray_Ende = MBC_83_MM_L
            EE_Addr = EE_83_MMAddr
            mbc83_tabpage_aktivieren()
            'SYS_ARRAY umformen
            'MMAddr
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_MM_H) = Mid(ModulGlobal(AktTyp, AktNr).mbc83.MMAddr, 3, 2)
            ' Mid from position 3 skips the two-character "&H" prefix.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_MM_L) = Right(ModulGlobal(AktTyp, AktNr).mbc83.MMAddr, 2)

        End If

        ' Timing Programmierung

        If FLAG_Prog_Index = PROG_INDEX_MMTiming Then

            ' Four slots, one per channel, ending at MBC_83_ENDE. Each time is divided by 10
            ' before FormHEX formats it, so 100 goes in as 10.
            TempArray_Start = MBC_83_S_ZEIT
            TempArray_Ende = MBC_83_S_ZEIT + MBC_83_L_ZEIT - 1
            EE_Addr = EE_83_MM_TIMING
            mbc83_tabpage_aktivieren()
            'SYS_ARRAY umformen
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_S_ZEIT) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_1 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_S_ZEIT + 1) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_2 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_S_ZEIT + 2) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_3 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_S_ZEIT + 3) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_4 / 10)

        End If

        ' Timing Programmierung
        If FLAG_Prog_Index = PROG_INDEX_MMTiming Then

            TempArray_Start = MBC_83_S_ZEIT
            TempArray_Ende = MBC_83_S_ZEIT + MBC_83_L_ZEIT - 1
            EE_Addr = EE_83_MM_TIMING
            mbc83_tabpage_aktivieren()
            'SYS_ARRAY umformen
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_S_ZEIT) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_1 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_S_ZEIT + 1) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_2 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_S_ZEIT + 2) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_3 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_S_ZEIT + 3) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_4 / 10)

        End If


        ' Dimmer Start Up  Programmierung
        If FLAG_Prog_Index = PROG_INDEX_MMDimmerStartUp Then

            ' The dimmer start-up is written as is, without scaling.
            TempArray_Start = MBC_83_DIMM
            TempArray_Ende = MBC_83_DIMM
            EE_Addr = EE_83_DIMM

            mbc83_tabpage_aktivieren()
            'SYS_ARRAY umformen
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_DIMM) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc83.MMDimmerStartUp)

        End If

        'Einschaltverzögerung 
        If FLAG_Prog_Index = PROG_INDEX_MMAus Then

            ' One slot; the structure value is divided by 10, so 1000 becomes 100.
            TempArray_Start = MBC_83_AUS
            TempArray_Ende = MBC_83_AUS
            EE_Addr = EE_83_AUS

            mbc83_tabpage_aktivieren()
            'SYS_ARRAY umformen
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_AUS) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc83.MMAus / 10)

        End If

        'Helligkeitsrückfall
        If FLAG_Prog_Index = PROG_INDEX_MMRueck Then

            ' One slot, unscaled, so a value of 255 goes in as is.
            TempArray_Start = MBC_83_RUECK
            TempArray_Ende = MBC_83_RUECK
            EE_Addr = EE_83_RUECK

            mbc83_tabpage_aktivieren()
            'SYS_ARRAY umformen
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_RUECK) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc83.MMRueck)

        End If

        If FLAG_Prog_Index = PROG_INDEX_MMArt Then

            ' One slot holding MMArt's last two characters, the hex digits after "&H"; for
            ' example, "&H26" gives "26".
            TempArray_Start = MBC_83_MM_ART
            TempArray_Ende = MBC_83_MM_ART
            EE_Addr = EE_83_MM_ART

            mbc83_tabpage_aktivieren()
            'SYS_ARRAY umformen
            'MMArt
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_MM_ART) = Right(ModulGlobal(AktTyp, AktNr).mbc83.MMArt, 2)

        End If


        ' jetzt an die Routine übergeben
        frmMain.COMUpdateStart(TempArray_Start, TempArray_Ende, EE_Addr)

    End Sub

    ''' <summary>
    ''' The inverse of mbc83_Update, covering all settings at once. It rebuilds the current entry's
    ''' structure from the hex text in SYS_ARRAY, restoring the "&amp;H" prefix on text fields and
    ''' the factor 10 on the off delay and timings.
    ''' </summary>
    Public Sub mbc83_parameter_fill()

        ' MM Addresse zusammensetzen in HEX
        ModulGlobal(AktTyp, AktNr).mbc83.MMAddr = "&H" _
            + ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_MM_H) _
            + ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_MM_L)

        ' High "33" and low "FC" above rebuild "&H33FC". MMValue is filled only here; mbc83_Update
        ' never writes the MBC_83_MM slot.
        ModulGlobal(AktTyp, AktNr).mbc83.MMValue = "&H" _
            + ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_MM)

        ' Convert.ToInt32 with base 16 throws on text that is not hex. Nothing here catches it, so
        ' the exception reaches the caller and the later fields stay unchanged.
        ModulGlobal(AktTyp, AktNr).mbc83.MMDimmerStartUp = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_DIMM), 16)
        ' Byte "64" (100) becomes 1000, matching the division by 10 in mbc83_Update.
        ModulGlobal(AktTyp, AktNr).mbc83.MMAus = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_AUS), 16)
        ModulGlobal(AktTyp, AktNr).mbc83.MMRueck = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_RUECK), 16)
        ModulGlobal(AktTyp, AktNr).mbc83.MMArt = "&H" _
            + ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_MM_ART)


        ' Each channel uses the same factor 10, so "0A" becomes 100.
        ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_1 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_S_ZEIT), 16)
        ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_2 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_S_ZEIT + 1), 16)
        ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_3 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_S_ZEIT + 2), 16)
        ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_4 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_83_S_ZEIT + 3), 16)


    End Sub

End Module
