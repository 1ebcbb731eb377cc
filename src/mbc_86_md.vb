''' <summary>
''' Edits the S88 address, eight S88 timing values and the MM locomotive setting of each mbc86
''' module. It keeps them both as a structure and as hex bytes in the module's SYS_ARRAY. A Set
''' routine copies an edited control value into ModulGlobal(AktTyp, AktNr), records which group
''' changed in FLAG_Prog_Index and locks the other groups. mbc86_Update then turns that group into
''' bytes, sends its address range with COMUpdateStart, unlocks the page and redraws it.
''' mbc86_parameter_fill goes the other way and rebuilds the structure from SYS_ARRAY.
''' </summary>
Module mbc_86_md

    ''' <summary>
    ''' Per-module values shown on the tab page. S88ModNr and S88Value hold "&amp;H"-prefixed hex
    ''' text, the S88VZ fields hold timings in display units (ten times the stored byte), and MMLok
    ''' holds the raw byte value.
    ''' </summary>
    Structure mbc86_s
        Dim S88Value As String
        Dim S88ModNr As String
        Dim S88VZ_01 As Integer
        Dim S88VZ_02 As Integer
        Dim S88VZ_03 As Integer
        Dim S88VZ_04 As Integer
        Dim S88VZ_05 As Integer
        Dim S88VZ_06 As Integer
        Dim S88VZ_07 As Integer
        Dim S88VZ_08 As Integer
        Dim MMLok As Integer
    End Structure

    ''' <summary>
    ''' Byte layout relative to MBC_S_GENPURP: offsets 0–3 are the S88 block (address high/low,
    ''' report high/low), 4–19 are the 16-byte INTS88 timing block, and 20 is the MMLok byte. ENDE
    ''' therefore works out to MBC_S_GENPURP + 20.
    ''' </summary>
    Public MBC_86_START = MBC_S_GENPURP
    Public MBC_86_L_S88 = 4
    Public MBC_86_S_S88 = MBC_S_GENPURP
    Public MBC_86_S88_H = MBC_86_S_S88
    Public MBC_86_S88_L = MBC_86_S_S88 + 1
    Public MBC_86_S88_RM_H = MBC_86_S_S88 + 2
    Public MBC_86_S88_RM_L = MBC_86_S_S88 + 3
    Public MBC_86_L_INTS88 = 16
    Public MBC_86_S_INTS88 = MBC_86_L_S88 + MBC_86_S_S88
    Public MBC_86_INTS88 = MBC_86_S_INTS88
    Public MBC_86_L_MMLOK = 1
    Public MBC_86_S_MMLOK = MBC_86_L_INTS88 + MBC_86_S_INTS88
    Public MBC_86_MMLOK = MBC_86_S_MMLOK
    Public MBC_86_ENDE = MBC_86_S_MMLOK + MBC_86_L_MMLOK - 1

    ''' <summary>
    ''' Command codes passed to COMUpdateStart, one per editable group.
    ''' </summary>
    Public EE_86_S88 = "0A"
    Public EE_86_S88_TIMING = "0B"
    Public EE_86_MM_LOK = "0C"

    '---------- Prog_Index Zuordnung ----------------
    Private PROG_INDEX_S88ModNr = 1
    ''' <summary>
    ''' Values stored in FLAG_Prog_Index by the Set routines; mbc86_Update branches on them to
    ''' choose which bytes to write and send.
    ''' </summary>
    Private PROG_INDEX_S88Timing = 2
    Private PROG_INDEX_MMLOK = 3
    '------------------------------------------------

    '---------------- Neue Werte --------------------
    Dim S88ModNr_New As String = "&H0000"
    Dim S88Value_New As String = "&H0000"
    Dim S88Timing_New As Integer = 10
    Dim MMLok_New As Integer = 1
    '------------------------------------------------

    Public Sub mbc86_init()
        ' ----------------- Voreinstellung Kanal----------------------------------
        Dim j As Integer
        ' Every module slot from 0 to MaxNr gets the same defaults: address and report value 0 and
        ' all eight timings 10.
        For j = 0 To MaxNr
            With ModulGlobal(TypNr_mbc86, j).mbc86
                .S88ModNr = S88ModNr_New
                .S88Value = S88Value_New
                .S88VZ_01 = S88Timing_New
                .S88VZ_02 = S88Timing_New
                .S88VZ_03 = S88Timing_New
                .S88VZ_04 = S88Timing_New
                .S88VZ_05 = S88Timing_New
                .S88VZ_06 = S88Timing_New
                .S88VZ_07 = S88Timing_New
                .S88VZ_08 = S88Timing_New
                .MMLok = MMLok_New
            End With
        Next j

        ' Only slot 0 gets the type-wide data: the active flag, the image, the report-image flags
        ' and the IO range from MBC_86_START to MBC_86_ENDE.
        With ModulGlobal(TypNr_mbc86, 0)
            .ModulIsActive = True
            .ModulImage = My.Resources.img_mbc_86
            .ModulRMImageOn(5) = True
            .ModulRMImageOn(6) = True
            .ModulRMImageOn(7) = True
            .ModulRMImageOn(8) = True
            .ModulRMImageOn(12) = True
            .ModulRMImageOn(13) = True
            .ModulRMImageOn(14) = True
            .ModulRMImageOn(15) = True
            .ModulRMImageOn(16) = True
            .ModulRMImageOn(19) = True
            .ModulIOStart = MBC_86_START
            .ModulIOEnde = MBC_86_ENDE
            .ModulDatum = "24.02.20"
            .ModulSoftware = "1.00"
        End With
    End Sub

    ''' <summary>
    ''' Disables the two groups that are not being edited, so only one group changes before
    ''' mbc86_Update runs. Mode 1 (address) locks integrator and MMLok, 2 (timing) locks MMLok and
    ''' address, 3 (MMLok) locks address and integrator. Any other value changes nothing.
    ''' </summary>
    Public Sub mbc86_tabpage_sperren(ByVal block As Integer)
        If block = 1 Then
            frmMain.gb_mbc86_Integrator.Enabled = False
            frmMain.gb_mbc86_MMLok.Enabled = False
        End If
        If block = 2 Then
            frmMain.gb_mbc86_MMLok.Enabled = False
            frmMain.nud_mbc86_S88ModNr.Enabled = False
        End If
        If block = 3 Then
            frmMain.nud_mbc86_S88ModNr.Enabled = False
            frmMain.gb_mbc86_Integrator.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Undoes mbc86_tabpage_sperren and resets every Wheat edit marker to White. mbc86_Update calls
    ''' it after each group is written.
    ''' </summary>
    Public Sub mbc86_tabpage_aktivieren()
        frmMain.nud_mbc86_S88ModNr.Enabled = True                   ' Adresse
        frmMain.nud_mbc86_S88ModNr.BackColor = Color.White
        frmMain.nud_mbc86_T_P01.Enabled = True
        frmMain.nud_mbc86_T_P01.BackColor = Color.White
        frmMain.nud_mbc86_T_P02.Enabled = True
        frmMain.nud_mbc86_T_P02.BackColor = Color.White
        frmMain.nud_mbc86_T_P03.Enabled = True
        frmMain.nud_mbc86_T_P03.BackColor = Color.White
        frmMain.nud_mbc86_T_P04.Enabled = True
        frmMain.nud_mbc86_T_P04.BackColor = Color.White
        frmMain.nud_mbc86_T_P05.Enabled = True
        frmMain.nud_mbc86_T_P05.BackColor = Color.White
        frmMain.nud_mbc86_T_P06.Enabled = True
        frmMain.nud_mbc86_T_P06.BackColor = Color.White
        frmMain.nud_mbc86_T_P07.Enabled = True
        frmMain.nud_mbc86_T_P07.BackColor = Color.White
        frmMain.nud_mbc86_T_P08.Enabled = True
        frmMain.nud_mbc86_T_P08.BackColor = Color.White
        frmMain.nud_mbc86_MMLok.Enabled = True
        frmMain.nud_mbc86_MMLok.BackColor = Color.White
        frmMain.gb_mbc86_Integrator.Enabled = True
        frmMain.gb_mbc86_MMLok.Enabled = True
    End Sub

    ''' <summary>
    ''' Does nothing unless FLAG_Edit_Enable is set.
    ''' </summary>
    Public Sub mbc86_tabpage_AddrSet()
        If FLAG_Edit_Enable = True Then
            FLAG_Prog_Index = PROG_INDEX_S88ModNr
            mbc86_tabpage_sperren(1)
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)
            ' Stores the address as "&h" plus FormHEX text. mbc86_Update later splits it into its
            ' high and low bytes.
            ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr = "&h" + FormHEX("0", 4, frmMain.nud_mbc86_S88ModNr.Value)
            frmMain.nud_mbc86_S88ModNr.BackColor = Color.Wheat
            ' The bus number comes from the address: 0 gives 0, 1–31 give 1, 32–62 give 2, and 63
            ' or more give 3.
            If ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr = 0 Then
                frmMain.txt_mbc86_BusNr.Text = 0
            End If
            If ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr > 0 And ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr < 32 Then
                frmMain.txt_mbc86_BusNr.Text = 1
            End If
            If ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr > 31 And ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr < 63 Then
                frmMain.txt_mbc86_BusNr.Text = 2
            End If
            If ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr > 62 Then
                frmMain.txt_mbc86_BusNr.Text = 3
            End If
            ' Address 0 shows contacts 1 to 16. Otherwise the contact range is bus × 1000 plus 16
            ' contacts per module, counted from the bus's first module. For example, address 33 on
            ' bus 2 gives 2000 + (33 − 1 − 31) × 16 + 1 = 2017 up to 2032, and address 1 gives
            ' 1001 up to 1016.
            If frmMain.nud_mbc86_S88ModNr.Value = 0 Then
                frmMain.txt_mbc86_kontakt1cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr) + 1
                frmMain.txt_mbc86_kontakt2cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr) + 16
            Else
                frmMain.txt_mbc86_kontakt1cs2.Text = frmMain.txt_mbc86_BusNr.Text * 1000 + (Val(ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr) - 1 - (frmMain.txt_mbc86_BusNr.Text - 1) * 31) * 16 + 1
                frmMain.txt_mbc86_kontakt2cs2.Text = frmMain.txt_mbc86_BusNr.Text * 1000 + (Val(ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr) - 1 - (frmMain.txt_mbc86_BusNr.Text - 1) * 31) * 16 + 16
            End If
        End If
    End Sub

    ''' <summary>
    ''' nud and timing are late-bound and ByRef, so the caller's variable passed as timing receives
    ''' the control's value. The value is only held here; sending it is left to mbc86_Update under
    ''' PROG_INDEX_S88Timing.
    ''' </summary>
    Public Sub mbc86_tabpage_TimeSet(ByRef nud, ByRef timing)
        If FLAG_Edit_Enable = True Then
            mbc86_tabpage_sperren(2)
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)
            FLAG_Prog_Index = PROG_INDEX_S88Timing
            timing = nud.value
            nud.BackColor = Color.Wheat
        End If
    End Sub

    ''' <summary>
    ''' Copies the MMLok control into the current module and marks it. It is not sent until
    ''' mbc86_Update runs.
    ''' </summary>
    Public Sub mbc86_tabpage_MM_Set()
        If FLAG_Edit_Enable = True Then
            FLAG_Prog_Index = PROG_INDEX_MMLOK
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)
            mbc86_tabpage_sperren(3)
            ModulGlobal(AktTyp, AktNr).mbc86.MMLok = frmMain.nud_mbc86_MMLok.Value
            frmMain.nud_mbc86_MMLok.BackColor = Color.Wheat
        End If
    End Sub

    ''' <summary>
    ''' Loads the current module's values into the controls and works out the bus number and contact
    ''' range the same way as mbc86_tabpage_AddrSet.
    ''' </summary>
    Public Sub mbc86_tabpage_Werte_Show()
        Try
            ' Setting a NumericUpDown value outside its Minimum/Maximum throws, so the Catch falls
            ' back to address 1.
            frmMain.nud_mbc86_S88ModNr.Value = Val(ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr)
        Catch ex As Exception
            frmMain.nud_mbc86_S88ModNr.Value = 1
        End Try

        If ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr = 0 Then
            frmMain.txt_mbc86_BusNr.Text = 0
        End If
        If ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr > 0 And ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr < 32 Then
            frmMain.txt_mbc86_BusNr.Text = 1
        End If
        If ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr > 31 And ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr < 63 Then
            frmMain.txt_mbc86_BusNr.Text = 2
        End If
        If ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr > 62 Then
            frmMain.txt_mbc86_BusNr.Text = 3
        End If

        ' This tests the control rather than the stored text. The two match unless the Catch above
        ' replaced the address with 1.
        If frmMain.nud_mbc86_S88ModNr.Value = 0 Then
            frmMain.txt_mbc86_kontakt1cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr) + 1
            frmMain.txt_mbc86_kontakt2cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr) + 16
        Else
            frmMain.txt_mbc86_kontakt1cs2.Text = frmMain.txt_mbc86_BusNr.Text * 1000 + (Val(ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr) - 1 - (frmMain.txt_mbc86_BusNr.Text - 1) * 31) * 16 + 1
            frmMain.txt_mbc86_kontakt2cs2.Text = frmMain.txt_mbc86_BusNr.Text * 1000 + (Val(ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr) - 1 - (frmMain.txt_mbc86_BusNr.Text - 1) * 31) * 16 + 16
        End If

        ' Each timing gets its own Try, so one out-of-range value falls back to S88Timing_New
        ' without stopping the others.
        Try
            frmMain.nud_mbc86_T_P01.Value = Val(ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_01)
        Catch ex As Exception
            frmMain.nud_mbc86_T_P01.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc86_T_P02.Value = Val(ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_02)
        Catch ex As Exception
            frmMain.nud_mbc86_T_P02.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc86_T_P03.Value = Val(ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_03)
        Catch ex As Exception
            frmMain.nud_mbc86_T_P03.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc86_T_P04.Value = Val(ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_04)
        Catch ex As Exception
            frmMain.nud_mbc86_T_P04.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc86_T_P05.Value = Val(ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_05)
        Catch ex As Exception
            frmMain.nud_mbc86_T_P05.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc86_T_P06.Value = Val(ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_06)
        Catch ex As Exception
            frmMain.nud_mbc86_T_P06.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc86_T_P07.Value = Val(ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_07)
        Catch ex As Exception
            frmMain.nud_mbc86_T_P07.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc86_T_P08.Value = Val(ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_08)
        Catch ex As Exception
            frmMain.nud_mbc86_T_P08.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc86_MMLok.Value = ModulGlobal(AktTyp, AktNr).mbc86.MMLok
        Catch ex As Exception
            frmMain.nud_mbc86_MMLok.Value = 1
        End Try

        frmMain.Register_Modul_Aktorstellung_Show()

    End Sub

    ''' <summary>
    ''' Writes the pending group into SYS_ARRAY and sends it. It relies on FLAG_Prog_Index having
    ''' been set by one of the Set routines before it is called.
    ''' </summary>
    Public Sub mbc86_Update()
        Dim Addr_Start As Integer = 0 ' Start der Adressbytes im EEProm
        Dim Addr_Ende As Integer = 0 ' Ende der Adressbytes im EEProm
        Dim CMD_HEX As String = ""
        If FLAG_Prog_Index = PROG_INDEX_S88ModNr Then

            Addr_Start = MBC_86_S88_H
            Addr_Ende = MBC_86_S88_L
            CMD_HEX = EE_86_S88
            mbc86_tabpage_aktivieren()
            ' The address text has a two-character prefix. Characters 3–4 become the high byte and
            ' the last two become the low byte, so for "&h0021" that is "00" and "21".
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S88_H) = Mid(ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr, 3, 2)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S88_L) = Right(ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr, 2)

        End If

        If FLAG_Prog_Index = PROG_INDEX_S88Timing Then
            mbc86_tabpage_aktivieren()
            ' The send range covers the full MBC_86_L_INTS88 block starting at MBC_86_S_INTS88.
            ' The eight timings fill its first eight bytes.
            Addr_Start = MBC_86_S_INTS88
            Addr_Ende = MBC_86_S_INTS88 + MBC_86_L_INTS88 - 1
            CMD_HEX = EE_86_S88_TIMING

            ' Timings are stored divided by 10, and mbc86_parameter_fill multiplies by 10 again. A
            ' display value of 50 is written as 5 and read back as 50.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_01 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 1) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_02 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 2) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_03 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 3) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_04 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 4) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_05 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 5) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_06 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 6) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_07 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 7) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_08 / 10)

        End If

        If FLAG_Prog_Index = PROG_INDEX_MMLOK Then
            Addr_Start = MBC_86_S_MMLOK
            Addr_Ende = MBC_86_S_MMLOK
            CMD_HEX = EE_86_MM_LOK
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_MMLOK) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc86.MMLok)
            mbc86_tabpage_aktivieren()
        End If

        ' Sends only the byte range of the chosen group, then redraws the page from the updated
        ' structure.
        frmMain.COMUpdateStart(Addr_Start, Addr_Ende, CMD_HEX)
        mbc86_tabpage_Werte_Show()

    End Sub

    ''' <summary>
    ''' Rebuilds the structure from SYS_ARRAY and needs every byte used here to be valid hex text.
    ''' Convert.ToInt32 with base 16 throws otherwise, and nothing here catches it.
    ''' </summary>
    Public Sub mbc86_parameter_fill()
        ' The address and report value are rebuilt as "&H" + high byte + low byte, which is the
        ' same form mbc86_Update splits.
        ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S88_H) & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S88_L)
        ModulGlobal(AktTyp, AktNr).mbc86.S88Value = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S88_RM_H) & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S88_RM_L)
        ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_01 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88), 16)
        ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_02 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 1), 16)
        ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_03 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 2), 16)
        ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_04 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 3), 16)
        ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_05 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 4), 16)
        ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_06 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 5), 16)
        ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_07 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 6), 16)
        ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_08 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_S_INTS88 + 7), 16)
        ModulGlobal(AktTyp, AktNr).mbc86.MMLok = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_86_MMLOK), 16)

        '###############################################################################################################################
    End Sub

End Module
