''' <summary>
''' Keeps the settings of MBC_89 modules in two forms: hex text slots in each module's SYS_ARRAY,
''' laid out by the offset constants below, and the parsed mbc89_s structure. mbc89_parameter_fill
''' parses the slots into the structure, and mbc89_tabpage_Werte_Show copies the structure onto the
''' frmMain controls. Each Set handler stores one edited control in the structure, records its block
''' in FLAG_Prog_Index and disables the controls of the other blocks. mbc89_Update then writes that
''' block back to SYS_ARRAY as hex, re-enables the page through mbc89_tabpage_aktivieren and queues
''' the slot range with frmMain.COMUpdateStart.
''' </summary>
Module mbc_89_md

#Region "MBC_89"

#Region "MBC_89 Definitionen ******************************************************************************"
    ''' <summary>
    ''' Slot indexes count from MBC_S_GENPURP: each S_ value is the first SYS_ARRAY slot of a block
    ''' and each L_ value its length, so every block starts right after the one before it.
    ''' </summary>
    Public MBC_89_START = MBC_S_GENPURP

    Public MBC_89_L_SW = 2
    Public MBC_89_S_SW = MBC_S_GENPURP
    Public MBC_89_SW_1 = MBC_89_S_SW
    Public MBC_89_SW_2 = MBC_89_S_SW + 1

    ''' <summary>
    ''' 810 slots lie between the two version slots and the MAGNET block, so MAGNET starts 812 slots
    ''' after MBC_89_START.
    ''' </summary>
    Public MBC_89_L_LOKS = 810
    Public MBC_89_S_LOKS = MBC_89_S_SW + MBC_89_L_SW
    Public MBC_89_LOKS = MBC_89_S_LOKS
    Public MBC_89_LOKS_ITEMS = 10

    ''' <summary>
    ''' 65 slots, one per Protokoll entry; mbc89_Update and mbc89_parameter_fill both walk indexes 0
    ''' to 64 of this block.
    ''' </summary>
    Public MBC_89_L_MAGNET = 65
    Public MBC_89_S_MAGNET = MBC_89_L_LOKS + MBC_89_S_LOKS
    Public MBC_89_MAGNET = MBC_89_S_MAGNET

    Public MBC_89_L_MAPPING = 1
    Public MBC_89_S_MAPPING = MBC_89_L_MAGNET + MBC_89_S_MAGNET
    Public MBC_89_MAPPING = MBC_89_S_MAPPING

    Public MBC_89_L_BASIS = 1
    Public MBC_89_S_BASIS = MBC_89_L_MAPPING + MBC_89_S_MAPPING
    Public MBC_89_BASIS = MBC_89_S_BASIS

    Public MBC_89_L_I2C = 1
    Public MBC_89_S_I2C = MBC_89_L_BASIS + MBC_89_S_BASIS
    Public MBC_89_I2C = MBC_89_S_I2C

    ''' <summary>
    ''' Last slot of the module: counting from MBC_S_GENPURP as G, SW is G and G+1, LOKS G+2 to
    ''' G+811, MAGNET G+812 to G+876, MAPPING G+877, BASIS G+878 and I2C G+879, which is also ENDE.
    ''' </summary>
    Public MBC_89_ENDE = MBC_89_S_I2C + MBC_89_L_I2C - 1

    ''' <summary>
    ''' Block codes handed to frmMain.COMUpdateStart as its third argument, one for each block
    ''' mbc89_Update can write.
    ''' </summary>
    Public EE_89_SW = "0A"
    Public EE_89_PROTOKOLL = "0B"
    Public EE_89_MAPPING = "0C"
    Public EE_89_BASIS = "0D"
    Public EE_89_I2C = "0E"

    ''' <summary>
    ''' Values the Set handlers store in FLAG_Prog_Index; mbc89_Update reads it to pick the one
    ''' block to write, so each Set call replaces the block chosen by an earlier one.
    ''' </summary>
    Private PROG_INDEX_SW = 1
    Private PROG_INDEX_PROTOKOLL = 2
    Private PROG_INDEX_MAPPING = 3
    Private PROG_INDEX_BASIS = 4
    Private PROG_INDEX_I2C = 5
#End Region

    ''' <summary>
    ''' Parsed settings of one module, kept in ModulGlobal(...).mbc89; the Set handlers edit it and
    ''' mbc89_Update copies its fields back to SYS_ARRAY.
    ''' </summary>
    Structure mbc89_s
        Dim SW_1 As Integer
        Dim SW_2 As Integer
        Dim Basisadressblock As Integer
        Dim Mapping As Integer
        ''' <summary>
        ''' One value per keyboard channel at index (keyboard - 1) * 4 + channel - 1, 0 or 1 for the
        ''' two choices of lists A to D; it must be dimensioned before use, which mbc89_init and
        ''' mbc89_parameter_fill do.
        ''' </summary>
        Dim Protokoll() As Integer
        Dim I2C As Integer
    End Structure


    ''' <summary>
    ''' Gives every module number 0 to MaxNr of this type default settings, then registers module 0
    ''' with its image, version text and slot range, and resets the keyboard selector to 1.
    ''' </summary>
    Public Sub mbc89_init()

        Dim u, v As Integer

        For u = 0 To MaxNr
            With ModulGlobal(TypNr_mbc89, u)
                ' ReDim with 65 gives indexes 0 to 65; the loop below zeroes 0 to 64, the range
                ' that maps onto the 65 MAGNET slots.
                ReDim .mbc89.Protokoll(MBC_89_L_MAGNET)
                .mbc89.SW_1 = 1
                .mbc89.SW_2 = 0
                .mbc89.Basisadressblock = 1
                .mbc89.Mapping = 0
                .mbc89.I2C = 40

                For v = 0 To 64
                    .mbc89.Protokoll(v) = 0
                Next

            End With
        Next

        With ModulGlobal(TypNr_mbc89, 0)
            .ModulIsActive = True
            .ModulImage = My.Resources.img_mbc_89
            ' ModulIOStart and ModulIOEnde span MBC_89_START to MBC_89_ENDE, the whole slot layout
            ' above.
            .ModulIOStart = MBC_89_START
            .ModulIOEnde = MBC_89_ENDE
            .ModulDatum = "18.02.04"
            .ModulSoftware = "1.00"
        End With

        frmMain.nud_mbc89_keyboard_nr.Value = 1
    End Sub

#Region "MBC_89 Parametrier - Tabsheet sperren ************************************************************"
    ''' <summary>
    ''' Disables every control except those of the block being edited, so only one block can change
    ''' before mbc89_Update writes it; block is 0 for version, 1 mapping, 2 protocol, 3 base address
    ''' and 4 I2C, and other values change nothing. Nothing is re-enabled here;
    ''' mbc89_tabpage_aktivieren does that.
    ''' </summary>
    Public Sub mbc89_tabpage_sperren(ByVal block As Integer)

        If block = 0 Then
            frmMain.nud_mbc89_keyboard_nr.Enabled = False
            frmMain.clb_mbc89_A.Enabled = False
            frmMain.clb_mbc89_B.Enabled = False
            frmMain.clb_mbc89_C.Enabled = False
            frmMain.clb_mbc89_D.Enabled = False
            frmMain.clb_mbc89_Mapping.Enabled = False
            frmMain.nud_mbc89_basis.Enabled = False
            frmMain.nud_mbc89_i2c.Enabled = False
        End If

        If block = 1 Then
            frmMain.nud_mbc89_keyboard_nr.Enabled = False
            frmMain.clb_mbc89_A.Enabled = False
            frmMain.clb_mbc89_B.Enabled = False
            frmMain.clb_mbc89_C.Enabled = False
            frmMain.clb_mbc89_D.Enabled = False

            frmMain.nud_mbc89_SW_1.Enabled = False
            frmMain.nud_mbc89_SW_2.Enabled = False
            frmMain.nud_mbc89_basis.Enabled = False
            frmMain.nud_mbc89_i2c.Enabled = False
        End If

        ' The keyboard selector and lists A to D stay enabled, so choices for several keyboards
        ' can be collected before one write of the whole MAGNET block.
        If block = 2 Then

            frmMain.clb_mbc89_Mapping.Enabled = False
            frmMain.nud_mbc89_SW_1.Enabled = False
            frmMain.nud_mbc89_SW_2.Enabled = False
            frmMain.nud_mbc89_basis.Enabled = False
            frmMain.nud_mbc89_i2c.Enabled = False
        End If

        If block = 3 Then
            frmMain.nud_mbc89_keyboard_nr.Enabled = False
            frmMain.clb_mbc89_A.Enabled = False
            frmMain.clb_mbc89_B.Enabled = False
            frmMain.clb_mbc89_C.Enabled = False
            frmMain.clb_mbc89_D.Enabled = False
            frmMain.clb_mbc89_Mapping.Enabled = False

            frmMain.nud_mbc89_SW_1.Enabled = False
            frmMain.nud_mbc89_SW_2.Enabled = False
            frmMain.nud_mbc89_i2c.Enabled = False
        End If

        If block = 4 Then
            frmMain.nud_mbc89_keyboard_nr.Enabled = False
            frmMain.clb_mbc89_A.Enabled = False
            frmMain.clb_mbc89_B.Enabled = False
            frmMain.clb_mbc89_C.Enabled = False
            frmMain.clb_mbc89_D.Enabled = False
            frmMain.clb_mbc89_Mapping.Enabled = False

            frmMain.nud_mbc89_SW_1.Enabled = False
            frmMain.nud_mbc89_SW_2.Enabled = False
            frmMain.nud_mbc89_basis.Enabled = False
        End If

    End Sub
#End Region

#Region "MBC_89 Parametrier - Tabsheet aktivieren *********************************************************"
    ''' <summary>
    ''' Enables each edit control and resets its background to white, undoing mbc89_tabpage_sperren
    ''' and the Wheat marks of the Set handlers; hardware not above the threshold gets the groups
    ''' hidden and txt_mbc89_alt shown instead.
    ''' </summary>
    Public Sub mbc89_tabpage_aktivieren()

        ' ModulHW is compared as text, character by character, so versions order correctly only in
        ' the same zero-padded form: "21.00.01" passes, "21.00.00" does not.
        If (ModulGlobal(AktTyp, AktNr).ModulHW > "21.00.00") Then
            frmMain.pic_Status_Decoder.Image = My.Resources.img_mbc_89_neu
            frmMain.gb_mbc89_Keyboard.Visible = True
            frmMain.nud_mbc89_keyboard_nr.Enabled = True
            frmMain.clb_mbc89_A.Enabled = True
            frmMain.clb_mbc89_A.BackColor = Color.White
            frmMain.clb_mbc89_B.Enabled = True
            frmMain.clb_mbc89_B.BackColor = Color.White
            frmMain.clb_mbc89_C.Enabled = True
            frmMain.clb_mbc89_C.BackColor = Color.White
            frmMain.clb_mbc89_D.Enabled = True
            frmMain.clb_mbc89_D.BackColor = Color.White
            frmMain.gb_mbc89_Basisadresse.Visible = True
            frmMain.nud_mbc89_basis.Enabled = True
            frmMain.nud_mbc89_basis.BackColor = Color.White
            frmMain.gb_mbc89_Version.Visible = True
            frmMain.nud_mbc89_SW_1.Enabled = True
            frmMain.nud_mbc89_SW_1.BackColor = Color.White
            frmMain.nud_mbc89_SW_2.Enabled = True
            frmMain.nud_mbc89_SW_2.BackColor = Color.White
            frmMain.gb_mbc89_Mapping.Visible = True
            frmMain.clb_mbc89_Mapping.Enabled = True
            frmMain.clb_mbc89_Mapping.BackColor = Color.White
            frmMain.gb_mbc89_I2C.Visible = True
            frmMain.nud_mbc89_i2c.Enabled = True
            frmMain.nud_mbc89_i2c.BackColor = Color.White
            frmMain.txt_mbc89_alt.Visible = False
        Else
            frmMain.pic_Status_Decoder.Image = My.Resources.img_mbc_89

            frmMain.gb_mbc89_Keyboard.Visible = False
            frmMain.gb_mbc89_Basisadresse.Visible = False
            frmMain.gb_mbc89_Version.Visible = False
            frmMain.gb_mbc89_Mapping.Visible = False
            frmMain.gb_mbc89_I2C.Visible = False

            frmMain.txt_mbc89_alt.Visible = True
        End If

    End Sub
#End Region

#Region "MBC_89 Parametrier - SW Version ******************************************************************"
    ''' <summary>
    ''' Handler for the version fields: stops unless FLAG_Edit_Enable is set, marks the SW block for
    ''' mbc89_Update, locks the other controls and copies both fields into the structure; Wheat
    ''' marks a value not yet written.
    ''' </summary>
    Public Sub mbc89_tabpage_SW_Set()

        If FLAG_Edit_Enable = False Then Exit Sub

        ' ProgrammIndex zuweisen
        FLAG_Prog_Index = PROG_INDEX_SW
        ' Buttons aktivieren
        frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

        ' Bedienelemente sperren
        mbc89_tabpage_sperren(0)

        ' Anzeige übernehmen
        ModulGlobal(AktTyp, AktNr).mbc89.SW_1 = frmMain.nud_mbc89_SW_1.Value
        ModulGlobal(AktTyp, AktNr).mbc89.SW_2 = frmMain.nud_mbc89_SW_2.Value
        frmMain.nud_mbc89_SW_1.BackColor = Color.Wheat
        frmMain.nud_mbc89_SW_2.BackColor = Color.Wheat

    End Sub
#End Region

#Region "MBC_89 Parametrier - Mapping *********************************************************************"
    ''' <summary>
    ''' nud is a two-item checked list used late-bound and kept with exactly one item checked; its
    ''' selected index becomes the Mapping value. The AktTyp and AktNr parameters hide the globals
    ''' of the same names.
    ''' </summary>
    Public Sub mbc89_tabpage_Mapping_Set(ByRef nud As Object, AktTyp As Integer, AktNr As Integer)

        Dim cnt As Integer

        If FLAG_Edit_Enable = False Then Exit Sub

        ' ProgrammIndex zuweisen
        FLAG_Prog_Index = PROG_INDEX_MAPPING
        ' Bedienelemente sperren
        mbc89_tabpage_sperren(1)
        ' Buttons aktivieren
        frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

        ' With no selected item the handler leaves after FLAG_Prog_Index and the locks are already
        ' set, keeping Mapping unchanged.
        cnt = nud.SelectedIndex
        Select Case cnt
            Case -1
                ' Mehrfachauswahl aufheben
                Exit Sub

            ' Clicking item 0 or 1 checks it and unchecks the other, so the list acts like a pair
            ' of radio buttons.
            Case 0
                nud.SetItemChecked(0, True)
                nud.SetItemChecked(1, False)

            Case 1
                nud.SetItemChecked(0, False)
                nud.SetItemChecked(1, True)

        End Select

        nud.BackColor = Color.Wheat
        nud.ClearSelected()

        ModulGlobal(AktTyp, AktNr).mbc89.Mapping = cnt

    End Sub

    ''' <summary>
    ''' Reads the raw SYS_ARRAY slot rather than the structure; 0 or 1 checks that item, 2 or more
    ''' leaves both unchecked.
    ''' </summary>
    Private Sub mbc89_tabpage_Mapping_Show()
        Dim i As Integer

        ' Eintrag löschen
        For i = 0 To 1
            frmMain.clb_mbc89_Mapping.SetItemChecked(i, False)
        Next

        ' Eintag lesen
        i = ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_89_MAPPING)

        If i < 2 Then
            frmMain.clb_mbc89_Mapping.SetItemChecked(i, True)
        End If

    End Sub

#End Region

#Region "MBC_89 Parametrier - Protokoll *******************************************************************"
    ''' <summary>
    ''' Same pattern as the mapping handler for lists A to D; channel is 1 to 4 and, with the
    ''' keyboard selector, picks the Protokoll entry to set.
    ''' </summary>
    Public Sub mbc89_tabpage_Protokoll_Set(ByRef nud As Object, AktTyp As Integer, AktNr As Integer, channel As Integer)

        Dim cnt As Integer
        Dim nr As Integer

        If FLAG_Edit_Enable = False Then Exit Sub

        ' ProgrammIndex zuweisen
        FLAG_Prog_Index = PROG_INDEX_PROTOKOLL

        ' Bedienelemente sperren
        mbc89_tabpage_sperren(2)
        ' Buttons aktivieren
        frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

        cnt = nud.SelectedIndex
        Select Case cnt
            Case -1
                ' Mehrfachauswahl auf
                Exit Sub

            Case 0
                nud.SetItemChecked(0, True)
                nud.SetItemChecked(1, False)

            Case 1
                nud.SetItemChecked(0, False)
                nud.SetItemChecked(1, True)

        End Select

        nud.BackColor = Color.Wheat
        nud.ClearSelected()

        nr = CInt(frmMain.nud_mbc89_keyboard_nr.Value - 1)
        ' Example: keyboard 3, channel 2 gives nr 2 and index 2 * 4 + 2 - 1 = 9.
        ModulGlobal(AktTyp, AktNr).mbc89.Protokoll((nr * 4) + channel - 1) = cnt

    End Sub

    ''' <summary>
    ''' Redraws lists A to D for the selected keyboard from the structure and labels each with the
    ''' four addresses it covers: 16 per keyboard, offset by the base address field minus 1.
    ''' </summary>
    Private Sub mbc89_tabpage_Protokoll_Show()
        Dim cnt As Integer
        Dim nr As Integer
        Dim basis As Integer

        ' Eintrag löschen
        For nr = 0 To 1
            frmMain.clb_mbc89_A.SetItemChecked(nr, False)
            frmMain.clb_mbc89_B.SetItemChecked(nr, False)
            frmMain.clb_mbc89_C.SetItemChecked(nr, False)
            frmMain.clb_mbc89_D.SetItemChecked(nr, False)
        Next

        nr = CInt(frmMain.nud_mbc89_keyboard_nr.Value - 1)
        basis = CInt(frmMain.nud_mbc89_basis.Value - 1)

        ' Eintag lesen
        cnt = ModulGlobal(AktTyp, AktNr).mbc89.Protokoll(nr * 4)
        If cnt < 2 Then
            frmMain.clb_mbc89_A.SetItemChecked(cnt, True)
        End If

        ' Example: keyboard 2 and base address 257 give nr 1 and basis 256, so A covers 273 - 276,
        ' B 277 - 280, C 281 - 284 and D 285 - 288.
        frmMain.lbl_mbc89_A.Text = "A: " & (nr * 16 + 1 + basis) & " - " & (nr * 16 + 4 + basis)

        ' Eintag lesen
        cnt = ModulGlobal(AktTyp, AktNr).mbc89.Protokoll(nr * 4 + 1)
        If cnt < 2 Then
            frmMain.clb_mbc89_B.SetItemChecked(cnt, True)
        End If

        frmMain.lbl_mbc89_B.Text = "B: " & (nr * 16 + 5 + basis) & " - " & (nr * 16 + 8 + basis)

        ' Eintag lesen
        cnt = ModulGlobal(AktTyp, AktNr).mbc89.Protokoll(nr * 4 + 2)
        If cnt < 2 Then
            frmMain.clb_mbc89_C.SetItemChecked(cnt, True)
        End If

        frmMain.lbl_mbc89_C.Text = "C: " & (nr * 16 + 9 + basis) & " - " & (nr * 16 + 12 + basis)

        ' Eintag lesen
        cnt = ModulGlobal(AktTyp, AktNr).mbc89.Protokoll(nr * 4 + 3)
        If cnt < 2 Then
            frmMain.clb_mbc89_D.SetItemChecked(cnt, True)
        End If

        frmMain.lbl_mbc89_D.Text = "D: " & (nr * 16 + 13 + basis) & " - " & (nr * 16 + 16 + basis)

    End Sub
#End Region

#Region "MBC_89 Parametrier - Keyboardnummer *************************************************************"

    ''' <summary>
    ''' Changing the keyboard number only redraws lists A to D; it sets no FLAG_Prog_Index and
    ''' stores nothing.
    ''' </summary>
    Public Sub mbc89_tabpage_Keyboard_Set()
        If FLAG_Edit_Enable = False Then Exit Sub

        ' Protokollparameter neu einlesen
        mbc89_tabpage_Protokoll_Show()
    End Sub

#End Region

#Region "MBC_89 Parametrier - Basisadresse ****************************************************************"
    ''' <summary>
    ''' Stores the base address field as a block of 256 addresses, (value - 1) / 256 + 1, then
    ''' redraws, which puts the block's first address back into the field. "/" divides as floating
    ''' point and CInt rounds halves to even: 257 gives 2, and 385 gives 2.5, so 2, shown again as
    ''' 257.
    ''' </summary>
    Public Sub mbc89_tabpage_Basis_Set()
        ' Änderungen übernehmen
        If FLAG_Edit_Enable = False Then Exit Sub

        ' ProgrammIndex zuweisen
        FLAG_Prog_Index = PROG_INDEX_BASIS
        ' Bedienelemente sperren
        mbc89_tabpage_sperren(3)
        ' Buttons aktivieren
        frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

        ' Wert in globales Array schreiben
        ModulGlobal(AktTyp, AktNr).mbc89.Basisadressblock = CInt((frmMain.nud_mbc89_basis.Value - 1) / 256 + 1)
        frmMain.nud_mbc89_basis.BackColor = Color.Wheat

        ' Protokollparameter neu einlesen
        mbc89_tabpage_Werte_Show()

    End Sub
#End Region

#Region "MBC_89 Parametrier - I2C Adresse *****************************************************************"
    ''' <summary>
    ''' Stores the I2C field in the structure, locks the other blocks and redraws the page from the
    ''' structure.
    ''' </summary>
    Public Sub mbc89_tabpage_I2C_Set()

        ' auf Änderungen testen
        If FLAG_Edit_Enable = False Then Exit Sub

        ' ProgrammIndex zuweisen
        FLAG_Prog_Index = PROG_INDEX_I2C
        ' Buttons aktivieren
        frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)
        ' Bedienelemente sperren
        mbc89_tabpage_sperren(4)

        ' Anzeige übernehmen
        ModulGlobal(AktTyp, AktNr).mbc89.I2C = frmMain.nud_mbc89_i2c.Value
        frmMain.nud_mbc89_i2c.BackColor = Color.Wheat

        ' Protokollparameter neu einlesen
        mbc89_tabpage_Werte_Show()

    End Sub
#End Region

#Region " MBC_89 Parametrier - Tabsheet anzeigen ********************************************************"
    ''' <summary>
    ''' Copies the structure onto the controls. Each assignment has its own Try because a
    ''' NumericUpDown throws on a value outside its Minimum and Maximum, and the field then gets a
    ''' fallback. The base address is set before mbc89_tabpage_Protokoll_Show, whose A to D labels
    ''' read it.
    ''' </summary>
    Public Sub mbc89_tabpage_Werte_Show()

        ' Version A.B
        Try
            frmMain.nud_mbc89_SW_1.Value = ModulGlobal(AktTyp, AktNr).mbc89.SW_1
        Catch e As Exception
            frmMain.nud_mbc89_SW_1.Value = 1
        End Try

        Try
            frmMain.nud_mbc89_SW_2.Value = ModulGlobal(AktTyp, AktNr).mbc89.SW_2
        Catch e As Exception
            frmMain.nud_mbc89_SW_2.Value = 0
        End Try

        ' Block number back to its first address: block 2 gives (2 - 1) * 256 + 1 = 257.
        Try
            ' Basisadressblock
            frmMain.nud_mbc89_basis.Value = (ModulGlobal(AktTyp, AktNr).mbc89.Basisadressblock - 1) * 256 + 1
        Catch e As Exception
            frmMain.nud_mbc89_basis.Value = 1
        End Try

        ' Protokoll
        mbc89_tabpage_Protokoll_Show()

        ' Mapping
        mbc89_tabpage_Mapping_Show()

        ' I2C Adresse
        Try
            frmMain.nud_mbc89_i2c.Value = ModulGlobal(AktTyp, AktNr).mbc89.I2C
        Catch e As Exception
            ' An I2C value the control rejects shows as 50.
            frmMain.nud_mbc89_i2c.Value = 50
        End Try

        ' Aktorstellung anzeigen
        frmMain.Register_Modul_Aktorstellung_Show()

    End Sub
#End Region

#Region "MBC_89 Update-Befehl in die Warteschlange stellen ***************************************************"
    ''' <summary>
    ''' Writes the block chosen by FLAG_Prog_Index from the structure into SYS_ARRAY, re-enables the
    ''' page and calls COMUpdateStart(cnt, von, eep), where cnt is the block's first slot, von its
    ''' last and eep its block code. If FLAG_Prog_Index matches none of the five indexes, the call
    ''' still runs with the starting values.
    ''' </summary>
    Public Sub mbc89_Update()
        Dim cnt As Integer
        Dim von As Integer
        Dim eep As String
        Dim i As Integer

        cnt = 0
        von = 0
        eep = ""

        ' Programmindex übergeben
        If FLAG_Prog_Index = PROG_INDEX_SW Then

            ' Two slots: SW_1 through SW_1 + 1, the SW_2 slot.
            cnt = MBC_89_SW_1
            von = MBC_89_SW_1 + 1
            eep = EE_89_SW

            ' neue Daten einfügen
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_89_SW_1) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc89.SW_1)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_89_SW_2) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc89.SW_2)

            mbc89_tabpage_aktivieren()
        End If

        If FLAG_Prog_Index = PROG_INDEX_MAPPING Then
            ' Datensatz in EEProm schreiben
            cnt = MBC_89_MAPPING
            von = MBC_89_MAPPING
            eep = EE_89_MAPPING

            ' neue Daten einfügen
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_89_MAPPING) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc89.Mapping)

            mbc89_tabpage_aktivieren()

            ' Only a mapping write warns that the module restarts and must be read in again, and
            ' starts frmMain.tm_Update.
            MsgBox("Das Modul wird nach dem Schreibvorgang neu gestartet." & vbCrLf & _
                    "Dies dauert ca. 1 min., danach ist ein Neueinlesen im Parametriercenter notwendig!")
            frmMain.tm_Update.Start()
        End If

        If FLAG_Prog_Index = PROG_INDEX_PROTOKOLL Then
            cnt = MBC_89_MAGNET
            ' Last slot of the 65-slot block, G+876 when MAGNET starts at G+812.
            von = MBC_89_MAGNET + MBC_89_L_MAGNET - 1
            eep = EE_89_PROTOKOLL

            ' neue Daten einfügen
            For i = 0 To 64
                ' Entries 0 to 64 go to the MAGNET slots in order; index 65 of the structure is
                ' not written.
                ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_89_MAGNET + i) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc89.Protokoll(i)))
            Next

            mbc89_tabpage_aktivieren()
        End If

        If FLAG_Prog_Index = PROG_INDEX_BASIS Then
            cnt = MBC_89_BASIS
            von = MBC_89_BASIS
            eep = EE_89_BASIS

            ' neue Daten einfügen
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_89_BASIS) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc89.Basisadressblock)

            mbc89_tabpage_aktivieren()
        End If

        If FLAG_Prog_Index = PROG_INDEX_I2C Then
            cnt = MBC_89_I2C
            von = MBC_89_I2C
            eep = EE_89_I2C

            ' neue Daten einfügen
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_89_I2C) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc89.I2C)

            mbc89_tabpage_aktivieren()
        End If

        ' Befehle in die Warteschlange stellen
        frmMain.COMUpdateStart(cnt, von, eep)

    End Sub

#End Region

    ''' <summary>
    ''' Parses the module's SYS_ARRAY slots into the structure, the reverse of mbc89_Update; each
    ''' slot is read as base-16 text, so "28" gives 40, and text that is not valid hex makes
    ''' Convert.ToInt32 throw a FormatException.
    ''' </summary>
    Public Sub mbc89_parameter_fill()
        ' Dimensioning first gives a fresh 0 to 65 array before the loop below fills 0 to 64.
        ReDim ModulGlobal(AktTyp, AktNr).mbc89.Protokoll(65)

        ModulGlobal(AktTyp, AktNr).mbc89.SW_1 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_89_SW_1), 16)
        ModulGlobal(AktTyp, AktNr).mbc89.SW_2 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_89_SW_2), 16)

        ModulGlobal(AktTyp, AktNr).mbc89.Basisadressblock = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_89_BASIS), 16)
        ModulGlobal(AktTyp, AktNr).mbc89.Mapping = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_89_MAPPING), 16)

        ModulGlobal(AktTyp, AktNr).mbc89.I2C = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_89_I2C), 16)

        Dim cnt As Integer
        For cnt = 0 To 64
            ModulGlobal(AktTyp, AktNr).mbc89.Protokoll(cnt) = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_89_MAGNET + cnt), 16)
        Next

    End Sub

#End Region

End Module
