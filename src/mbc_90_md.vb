''' <summary>
''' Manages the configuration of modules of type TypNr_mbc90: a port-number string, a feedback value
''' string and sixteen timing values per module, kept in ModulGlobal and mirrored as hex text in
''' SYS_ARRAY slots from MBC_S_GENPURP onwards. mbc90_init sets defaults for every instance and the
''' static module data for instance 0. An edit goes through mbc90_tabpage_TimeSet or
''' mbc90_tabpage_AddrSet, which record the edited group in FLAG_Prog_Index, lock the other group
''' and store the new value. mbc90_Update then converts that group into SYS_ARRAY bytes, passes the
''' slot range and a program index to frmMain.COMUpdateStart, unlocks the controls and redisplays
''' through mbc90_tabpage_Werte_Show. mbc90_parameter_fill runs the reverse conversion from
''' SYS_ARRAY back into the structure.
''' </summary>
Module mbc_90_md
    ''' <summary>
    ''' S88ModNr and S88Value hold "&amp;H" followed by two hex byte strings. Each timing field
    ''' holds ten times the byte value stored in its SYS_ARRAY slot.
    ''' </summary>
    Structure mbc90_s          ' Definieren der Konfigurations-Parameter
        Public S88Value As String
        Public S88ModNr As String
        Public S88VZ_01, S88VZ_02, S88VZ_03, S88VZ_04 As Integer
        Public S88VZ_05, S88VZ_06, S88VZ_07, S88VZ_08 As Integer
        Public S88VZ_09, S88VZ_10, S88VZ_11, S88VZ_12 As Integer
        Public S88VZ_13, S88VZ_14, S88VZ_15, S88VZ_16 As Integer
    End Structure

    ''' <summary>
    ''' Slot layout with G = MBC_S_GENPURP: G and G+1 hold the port number high and low byte, G+2
    ''' and G+3 the feedback bytes, G+4 to G+19 the sixteen timing bytes. MBC_90_ENDE = 16 + (G + 4)
    ''' - 1 = G + 19, so each module spans 20 slots.
    ''' </summary>
    Public MBC_90_START = MBC_S_GENPURP ' Startzeiger SYS_ARRAY Modulkonstante
    Public MBC_90_L_S88 = 4
    Public MBC_90_S_S88 = MBC_S_GENPURP 'S88(1) S88H, S88(2) S88L, S88(3) RM_H, S88(4) RM_L
    Public MBC_90_S88_H = MBC_90_S_S88
    Public MBC_90_S88_L = MBC_90_S_S88 + 1
    Public MBC_90_S88_RM_H = MBC_90_S_S88 + 2
    Public MBC_90_S88_RM_L = MBC_90_S_S88 + 3
    Public MBC_90_L_INTS88 = 16
    ''' <summary>
    ''' The timing block starts directly after the four port and feedback slots.
    ''' </summary>
    Public MBC_90_S_INTS88 = MBC_90_L_S88 + MBC_90_S_S88
    Public MBC_90_INTS88 = MBC_90_S_INTS88
    Public MBC_90_ENDE = MBC_90_L_INTS88 + MBC_90_S_INTS88 - 1

    ''' <summary>
    ''' Program index strings passed to COMUpdateStart to name the group being written: "0A" for the
    ''' port number, "0B" for the timing block.
    ''' </summary>
    Public EE_90_S88 = "0A"
    Public EE_90_S88_TIMING = "0B"

    ''' <summary>
    ''' Values for FLAG_Prog_Index; mbc90_Update branches on them to pick which group to convert and
    ''' send.
    ''' </summary>
    Private PROG_INDEX_S88ModNr = 1
    Private PROG_INDEX_S88Timing = 2

    ''' <summary>
    ''' Defaults used by mbc90_init and as fallbacks in mbc90_tabpage_Werte_Show; Val("&amp;H0000")
    ''' gives 0.
    ''' </summary>
    Private S88ModNr_New As String = "&H0000"
    Private S88Value_New As String = "&H0000"
    Private S88Timing_New As Integer = 10  ' Timing in 1/10 Sekunden

    ''' <summary>
    ''' Runs over indices 0 to MaxNr inclusive, so every instance starts with port number 0 and all
    ''' sixteen timings at 10.
    ''' </summary>
    Public Sub mbc90_init()
        Dim i As Integer
        Dim j As Integer
        ' Konfigurationsvariablen für alle mbc90 löschen; default setzen
        For i = 0 To MaxNr
            With ModulGlobal(TypNr_mbc90, i)
                .mbc90.S88ModNr = S88ModNr_New
                .mbc90.S88Value = S88Value_New
                .mbc90.S88VZ_01 = S88Timing_New
                .mbc90.S88VZ_02 = S88Timing_New
                .mbc90.S88VZ_03 = S88Timing_New
                .mbc90.S88VZ_04 = S88Timing_New
                .mbc90.S88VZ_05 = S88Timing_New
                .mbc90.S88VZ_06 = S88Timing_New
                .mbc90.S88VZ_07 = S88Timing_New
                .mbc90.S88VZ_08 = S88Timing_New
                .mbc90.S88VZ_09 = S88Timing_New
                .mbc90.S88VZ_10 = S88Timing_New
                .mbc90.S88VZ_11 = S88Timing_New
                .mbc90.S88VZ_12 = S88Timing_New
                .mbc90.S88VZ_13 = S88Timing_New
                .mbc90.S88VZ_14 = S88Timing_New
                .mbc90.S88VZ_15 = S88Timing_New
                .mbc90.S88VZ_16 = S88Timing_New
            End With
        Next
        ' Programm-Konstanten für mbc90 initialisieren
        With ModulGlobal(TypNr_mbc90, 0)
            .ModulIsActive = True           ' Modul aktivieren
            .ModulImage = My.Resources.img_mbc_90
            For j = 1 To 16
                .ModulRMImageOn(j) = True     ' alle RM-Images aktivieren
            Next
            ' The IO range G to G+19 tells the rest of the program which SYS_ARRAY slots belong to
            ' this module type.
            .ModulIOStart = MBC_90_START   ' IO-Schnittstelle initialisieren
            .ModulIOEnde = MBC_90_ENDE
            .ModulDatum = "18.03.04"
            .ModulSoftware = "1.00"
        End With
    End Sub

    ''' <summary>
    ''' Block 0 locks the port number control while a timing is being edited; block 1 locks all
    ''' sixteen timing controls while the port number is being edited. Any other value changes
    ''' nothing. This keeps the two groups from being edited in the same pass before mbc90_Update
    ''' sends one of them.
    ''' </summary>
    Public Sub mbc90_tabpage_sperren(ByVal block As Integer)
        Select Case block
            Case 0
                'Aufbau eines Moduls / führt zu S88bus Unterbrechungen
                frmMain.nud_mbc90_S88ModNr.Enabled = False
            Case 1
                'Konfigurationsdaten von bestehendem Modul
                ' Modultimings übernehmen; alle Timing-Felder sperren 
                frmMain.nud_mbc90_T_P01.Enabled = False
                frmMain.nud_mbc90_T_P02.Enabled = False
                frmMain.nud_mbc90_T_P03.Enabled = False
                frmMain.nud_mbc90_T_P04.Enabled = False
                frmMain.nud_mbc90_T_P05.Enabled = False
                frmMain.nud_mbc90_T_P06.Enabled = False
                frmMain.nud_mbc90_T_P07.Enabled = False
                frmMain.nud_mbc90_T_P08.Enabled = False
                frmMain.nud_mbc90_T_P09.Enabled = False
                frmMain.nud_mbc90_T_P10.Enabled = False
                frmMain.nud_mbc90_T_P11.Enabled = False
                frmMain.nud_mbc90_T_P12.Enabled = False
                frmMain.nud_mbc90_T_P13.Enabled = False
                frmMain.nud_mbc90_T_P14.Enabled = False
                frmMain.nud_mbc90_T_P15.Enabled = False
                frmMain.nud_mbc90_T_P16.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Undoes both lock blocks and resets the Wheat marking to white; mbc90_Update calls it before
    ''' sending either group.
    ''' </summary>
    Public Sub mbc90_tabpage_aktivieren()
        frmMain.nud_mbc90_S88ModNr.Enabled = True
        frmMain.nud_mbc90_S88ModNr.BackColor = Color.White

        frmMain.nud_mbc90_T_P01.Enabled = True
        frmMain.nud_mbc90_T_P01.BackColor = Color.White
        frmMain.nud_mbc90_T_P02.Enabled = True
        frmMain.nud_mbc90_T_P02.BackColor = Color.White
        frmMain.nud_mbc90_T_P03.Enabled = True
        frmMain.nud_mbc90_T_P03.BackColor = Color.White
        frmMain.nud_mbc90_T_P04.Enabled = True
        frmMain.nud_mbc90_T_P04.BackColor = Color.White
        frmMain.nud_mbc90_T_P05.Enabled = True
        frmMain.nud_mbc90_T_P05.BackColor = Color.White
        frmMain.nud_mbc90_T_P06.Enabled = True
        frmMain.nud_mbc90_T_P06.BackColor = Color.White
        frmMain.nud_mbc90_T_P07.Enabled = True
        frmMain.nud_mbc90_T_P07.BackColor = Color.White
        frmMain.nud_mbc90_T_P08.Enabled = True
        frmMain.nud_mbc90_T_P08.BackColor = Color.White
        frmMain.nud_mbc90_T_P09.Enabled = True
        frmMain.nud_mbc90_T_P09.BackColor = Color.White
        frmMain.nud_mbc90_T_P10.Enabled = True
        frmMain.nud_mbc90_T_P10.BackColor = Color.White
        frmMain.nud_mbc90_T_P11.Enabled = True
        frmMain.nud_mbc90_T_P11.BackColor = Color.White
        frmMain.nud_mbc90_T_P12.Enabled = True
        frmMain.nud_mbc90_T_P12.BackColor = Color.White
        frmMain.nud_mbc90_T_P13.Enabled = True
        frmMain.nud_mbc90_T_P13.BackColor = Color.White
        frmMain.nud_mbc90_T_P14.Enabled = True
        frmMain.nud_mbc90_T_P14.BackColor = Color.White
        frmMain.nud_mbc90_T_P15.Enabled = True
        frmMain.nud_mbc90_T_P15.BackColor = Color.White
        frmMain.nud_mbc90_T_P16.Enabled = True
        frmMain.nud_mbc90_T_P16.BackColor = Color.White

    End Sub

    ''' <summary>
    ''' nud and timing are late-bound Objects: nud.value is read at run time and written back
    ''' through the ByRef timing argument. Nothing happens while FLAG_Edit_Enable is False.
    ''' </summary>
    Public Sub mbc90_tabpage_TimeSet(ByRef nud As Object, ByRef timing As Object)
        If FLAG_Edit_Enable Then
            ' Editierfunktionen nur bei vorhandenem Modul freischalten
            mbc90_tabpage_sperren(0)
            ' Register- und Modul-Up/Down-Buttons sperren
            frmMain.Register_Modul_Buttons_Enable(False, True, True, _
                False, False, False)

            ' Makes mbc90_Update send the timing block rather than the port number.
            FLAG_Prog_Index = PROG_INDEX_S88Timing
            timing = nud.value
            ' Wheat marks the control as changed but not yet sent; mbc90_tabpage_aktivieren clears
            ' it.
            nud.BackColor = Color.Wheat
        End If
    End Sub

    ''' <summary>
    ''' Stores the port number control value into the current module (AktTyp, AktNr), derives the
    ''' bus number and the first and last contact numbers shown beside it, and locks the timing
    ''' controls until mbc90_Update runs.
    ''' </summary>
    Public Sub mbc90_tabpage_AddrSet()
        If FLAG_Edit_Enable Then
            ' Editierfunktionen nur bei vorhandenem Modul freischalten
            FLAG_Prog_Index = PROG_INDEX_S88ModNr
            'Konfigurationspunkte sperren
            mbc90_tabpage_sperren(1)
            ' Register- und Modul-Up/Down-Buttons sperren
            frmMain.Register_Modul_Buttons_Enable(False, True, True, _
                False, False, False)

            ' mbc90_Update later takes characters 3-4 and the last two characters of this string
            ' as the high and low byte, so it depends on "&h" followed by exactly four digits.
            ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr = "&h" & FormHEX("0", 4, frmMain.nud_mbc90_S88ModNr.Value)
            frmMain.nud_mbc90_S88ModNr.BackColor = Color.Wheat
            ' Bus number from the port number, compared numerically: 0 gives 0, 1 to 31 give 1, 32
            ' to 62 give 2, 63 and above give 3.
            If ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr = 0 Then frmMain.txt_mbc90_busnr.Text = 0
            If ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr > 0 And ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr < 32 Then frmMain.txt_mbc90_busnr.Text = 1
            If ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr > 31 And ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr < 63 Then frmMain.txt_mbc90_busnr.Text = 2
            If ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr > 62 Then frmMain.txt_mbc90_busnr.Text = 3
            ' The branch tests the control value while the formulas use the stored string; both
            ' hold the same number right after the assignment above.
            If frmMain.nud_mbc90_S88ModNr.Value = 0 Then
                ' Port number 0 shows contacts 1 to 16.
                frmMain.txt_mbc90_kontakt1cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr) + 1
                frmMain.txt_mbc90_kontakt2cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr) + 16
            Else
                ' Contact = bus * 1000 + (n - 1 - (bus - 1) * 31) * 16 + 1. For n = 5 on bus 1:
                ' 1000 + 4 * 16 + 1 = 1065, last contact 1080. For n = 33 on bus 2: 2000 + (33 - 1
                ' - 31) * 16 + 1 = 2017, last 2032. For n = 63 on bus 3 the offset is 0, giving
                ' 3001.
                frmMain.txt_mbc90_kontakt1cs2.Text = CDbl(frmMain.txt_mbc90_busnr.Text) * 1000 + (Val(ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr) - 1 - (CDbl(frmMain.txt_mbc90_busnr.Text) - 1) * 31) * 16 + 1
                frmMain.txt_mbc90_kontakt2cs2.Text = CDbl(frmMain.txt_mbc90_busnr.Text) * 1000 + (Val(ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr) - 1 - (CDbl(frmMain.txt_mbc90_busnr.Text) - 1) * 31) * 16 + 16
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the stored configuration of the current module into the controls, then derives the
    ''' bus and contact fields with the same rules as mbc90_tabpage_AddrSet; both copies must be
    ''' changed together.
    ''' </summary>
    Public Sub mbc90_tabpage_Werte_Show()
        ' Assigning a NumericUpDown value outside its Minimum and Maximum throws, so the Catch
        ' falls back to the default port number 0.
        Try
            frmMain.nud_mbc90_S88ModNr.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr)
        Catch ex As Exception
            frmMain.nud_mbc90_S88ModNr.Value = Val(S88ModNr_New)
        End Try
        ' Same bus ranges as in mbc90_tabpage_AddrSet: 0, 1 to 31, 32 to 62, 63 and above.
        If ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr = 0 Then frmMain.txt_mbc90_busnr.Text = 0
        If ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr > 0 And ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr < 32 Then frmMain.txt_mbc90_busnr.Text = 1
        If ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr > 31 And ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr < 63 Then frmMain.txt_mbc90_busnr.Text = 2
        If ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr > 62 Then frmMain.txt_mbc90_busnr.Text = 3
        If frmMain.nud_mbc90_S88ModNr.Value = 0 Then
            frmMain.txt_mbc90_kontakt1cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr) + 1
            frmMain.txt_mbc90_kontakt2cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr) + 16
        Else
            ' Same contact formula as in mbc90_tabpage_AddrSet, read back from the stored port
            ' number.
            frmMain.txt_mbc90_kontakt1cs2.Text = CDbl(frmMain.txt_mbc90_busnr.Text) * 1000 + (Val(ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr) - 1 - (CDbl(frmMain.txt_mbc90_busnr.Text) - 1) * 31) * 16 + 1
            frmMain.txt_mbc90_kontakt2cs2.Text = CDbl(frmMain.txt_mbc90_busnr.Text) * 1000 + (Val(ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr) - 1 - (CDbl(frmMain.txt_mbc90_busnr.Text) - 1) * 31) * 16 + 16
        End If

        ' Each timing control is set on its own, so one out-of-range value falls back to 10
        ' without affecting the other fifteen.
        Try
            frmMain.nud_mbc90_T_P01.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_01)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P01.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P02.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_02)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P02.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P03.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_03)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P03.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P04.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_04)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P04.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P05.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_05)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P05.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P06.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_06)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P06.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P07.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_07)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P07.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P08.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_08)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P08.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P09.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_09)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P09.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P10.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_10)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P10.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P11.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_11)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P11.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P12.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_12)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P12.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P13.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_13)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P13.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P14.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_14)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P14.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P15.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_15)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P15.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc90_T_P16.Value = Val(ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_16)
        Catch ex As Exception
            frmMain.nud_mbc90_T_P16.Value = Val(S88Timing_New)
        End Try

        ' Called after all controls are filled.
        frmMain.Register_Modul_Aktorstellung_Show()
    End Sub

    ''' <summary>
    ''' Converts the group recorded in FLAG_Prog_Index into SYS_ARRAY bytes, sends that slot range,
    ''' then redisplays. When FLAG_Prog_Index holds neither index, COMUpdateStart is called with 0,
    ''' 0 and an empty program index.
    ''' </summary>
    Public Sub mbc90_Update()
        Dim MODULADRESSE_H As Integer = 0
        Dim MODULADRESSE_L As Integer = 0
        Dim PROG_INDEX As String = ""

        If FLAG_Prog_Index = PROG_INDEX_S88ModNr Then
            ' The port number is sent as the two slots G and G+1.
            MODULADRESSE_H = MBC_90_S88_H
            MODULADRESSE_L = MBC_90_S88_L
            PROG_INDEX = EE_90_S88
            mbc90_tabpage_aktivieren()
            ' S88ModNr Konvertierung
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S88_H) = Mid$(ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr, 3, 2)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S88_L) = Right$(ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr, 2)
        End If
        If FLAG_Prog_Index = PROG_INDEX_S88Timing Then
            ' Unlocking happens before the conversion, so the Wheat marking is cleared even though
            ' the send is only started below.
            mbc90_tabpage_aktivieren()
            ' The range covers all sixteen timing slots, G+4 to G+19, even when only one timing
            ' was changed.
            MODULADRESSE_H = MBC_90_S_INTS88
            MODULADRESSE_L = MBC_90_S_INTS88 + MBC_90_L_INTS88 - 1
            PROG_INDEX = EE_90_S88_TIMING
            ' TimingConvertierung
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_01 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 1) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_02 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 2) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_03 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 3) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_04 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 4) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_05 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 5) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_06 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 6) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_07 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 7) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_08 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 8) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_09 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 9) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_10 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 10) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_11 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 11) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_12 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 12) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_13 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 13) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_14 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 14) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_15 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 15) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_16 / 10)
        End If
        ' Uses the address range and program index chosen by the branch above.
        frmMain.COMUpdateStart(MODULADRESSE_H, MODULADRESSE_L, PROG_INDEX)
        ' Redisplays from the structure, so the controls show the values as stored after the
        ' conversion.
        mbc90_tabpage_Werte_Show()
    End Sub

    ''' <summary>
    ''' Reverse of the conversion in mbc90_Update, reading the current module's SYS_ARRAY text. Its
    ''' results appear in the controls only after mbc90_tabpage_Werte_Show runs.
    ''' </summary>
    Public Sub mbc90_parameter_fill()
        ' High "00" and low "21" become "&H0021", the same six-character form mbc90_Update splits
        ' again.
        ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr = "&H" + ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S88_H) + ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S88_L)
        ModulGlobal(AktTyp, AktNr).mbc90.S88Value = "&H" + ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S88_RM_H) + ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S88_RM_L)
        ' The slot text is parsed as base-16, so "03" gives 3 and the stored timing becomes 30.
        ' Convert.ToInt32 throws for text that is not hex, which stops the remaining fields from
        ' being filled.
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_01 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_02 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 1), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_03 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 2), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_04 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 3), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_05 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 4), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_06 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 5), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_07 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 6), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_08 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 7), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_09 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 8), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_10 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 9), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_11 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 10), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_12 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 11), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_13 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 12), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_14 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 13), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_15 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 14), 16)
        ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_16 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_90_S_INTS88 + 15), 16)
    End Sub
End Module
