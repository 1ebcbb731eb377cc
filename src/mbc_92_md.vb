''' <summary>
''' Keeps the settings of one module type (an S88 module number, per-input timing values and two MM
''' values) in ModulGlobal, shows them on frmMain's tab page and sends edited values out through
''' frmMain.COMUpdateStart. The module's part of each instance's SYS_ARRAY is laid out by the offset
''' constants below, starting at MBC_S_GENPURP. Editing runs in a fixed order: a *_Set handler,
''' while FLAG_Edit_Enable is on, stores the control's value in the structure, locks the other
''' controls, highlights the edited one and records FLAG_Prog_Index. mbc92_Update then encodes that
''' one value into SYS_ARRAY as hex text, re-enables the page and starts the transfer.
''' mbc92_parameter_fill decodes SYS_ARRAY text back into the structure, and
''' mbc92_tabpage_Werte_Show copies the structure into the controls.
''' </summary>
Module mbc_92_md

    ''' <summary>
    ''' Per-instance settings held in ModulGlobal(...).mbc92. S88ModNr and S88Value are text of the
    ''' form "&amp;H" plus four hex digits, which VB's late-bound comparisons and Val read as
    ''' numbers. Sixteen timing fields exist, but the tab page, mbc92_Update and
    ''' mbc92_parameter_fill use only S88VZ_01 to S88VZ_06; the other ten are set only by
    ''' mbc92_init.
    ''' </summary>
    Public Structure mbc92_s
        Dim MMLok As Integer
        Dim MMSpeed As Integer
        Dim MMAddr As String
        Dim MMValue As String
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
        Dim S88VZ_09 As Integer
        Dim S88VZ_10 As Integer
        Dim S88VZ_11 As Integer
        Dim S88VZ_12 As Integer
        Dim S88VZ_13 As Integer
        Dim S88VZ_14 As Integer
        Dim S88VZ_15 As Integer
        Dim S88VZ_16 As Integer
    End Structure


    ''' <summary>
    ''' Offsets into SYS_ARRAY; each block starts where the previous one ends. With G =
    ''' MBC_S_GENPURP, the S88 module number high and low bytes sit at G and G+1 and two RM bytes at
    ''' G+2 and G+3. Sixteen timing bytes follow at G+4..G+19, the MM loco byte at G+20 and its
    ''' speed byte at G+21. That gives MBC_92_ENDE = 1 + (G+21) - 1 = G+21, so the module spans 22
    ''' slots. Changing any length shifts every later block.
    ''' </summary>
    Private MBC_92_START = MBC_S_GENPURP
    Private MBC_92_L_S88 = 4
    Private MBC_92_S_S88 = MBC_S_GENPURP
    Private MBC_92_S88_H = MBC_92_S_S88
    Private MBC_92_S88_L = MBC_92_S_S88 + 1
    Private MBC_92_S88_RM_H = MBC_92_S_S88 + 2
    Private MBC_92_S88_RM_L = MBC_92_S_S88 + 3
    Private MBC_92_L_INTS88 = 16
    Private MBC_92_S_INTS88 = MBC_92_L_S88 + MBC_92_S_S88
    Private MBC_92_INTS88 = MBC_92_S_INTS88

    Private MBC_92_L_MMLOK = 1
    Private MBC_92_S_MMLOK = MBC_92_L_INTS88 + MBC_92_S_INTS88
    Private MBC_92_MMLOK = MBC_92_S_MMLOK

    Private MBC_92_L_MMLOK_G = 1
    Private MBC_92_S_MMLOK_G = MBC_92_L_MMLOK + MBC_92_S_MMLOK
    Private MBC_92_MMLOK_G = MBC_92_S_MMLOK_G

    Private MBC_92_ENDE = MBC_92_L_MMLOK_G + MBC_92_S_MMLOK_G - 1

    ''' <summary>
    ''' Block codes handed to frmMain.COMUpdateStart together with the slot range, one per kind of
    ''' transfer chosen in mbc92_Update.
    ''' </summary>
    Private EE_92_S88 = "0A"
    Private EE_92_S88_TIMING = "0B"
    Private EE_92_MMLOK = "0C"
    Private EE_92_MMLOK_G = "0D"
    Private EE_92_MMADDR = "0E"

    ''' <summary>
    ''' Values the edit handlers store in FLAG_Prog_Index; mbc92_Update reads it to pick the single
    ''' block to encode and send, so each handler and its branch in mbc92_Update must use the same
    ''' constant.
    ''' </summary>
    Private PROG_INDEX_S88ModNr = 1
    Private PROG_INDEX_S88Timing = 2
    Private PROG_INDEX_MMLOK = 3
    Private PROG_INDEX_MMSPEED = 4
    Private PROG_INDEX_MMADDR = 5

    '--------------------------------------------------------------------------------------------
    '
    ' Bezeichnung:      Initialisierung
    ' Beschreibung:     Bei Reset oder Start wird das Modulum definiert
    '
    '--------------------------------------------------------------------------------------------

    Private S88ModNr_New As String = "&H0000"
    ''' <summary>
    ''' Defaults written by mbc92_init into every instance. The timing default 10 is also what
    ''' mbc92_tabpage_Werte_Show falls back to, and it becomes the byte 01 after mbc92_Update
    ''' divides by 10.
    ''' </summary>
    Private S88Value_New As String = "&H0000"
    Private S88Timing_New As Integer = 10

    Private MMLok_New As Integer = 1
    Private MMSpeed_New As Integer = 0
    Private MMAddr_New As String = "&H33FC"

    ''' <summary>
    ''' Resets every instance 0..MaxNr of this type to the defaults. It then fills in the module
    ''' description on instance 0 only: active flag, image, RM image flags 1, 2, 3, 9, 10 and 11,
    ''' the SYS_ARRAY slot range MBC_92_START..MBC_92_ENDE, the date and software strings, and the
    ''' keyboard flag.
    ''' </summary>
    Public Sub mbc92_init()
        Dim num As Integer
        'WRITE PARAMETERS FOR SINGLE MODUL IN ARES
        For num = 0 To MaxNr
            With ModulGlobal(TypNr_mbc92, num)
                .mbc92.S88ModNr = S88ModNr_New
                .mbc92.S88Value = S88Value_New
                .mbc92.S88VZ_01 = S88Timing_New
                .mbc92.S88VZ_02 = S88Timing_New
                .mbc92.S88VZ_03 = S88Timing_New
                .mbc92.S88VZ_04 = S88Timing_New
                .mbc92.S88VZ_05 = S88Timing_New
                .mbc92.S88VZ_06 = S88Timing_New
                .mbc92.S88VZ_07 = S88Timing_New
                .mbc92.S88VZ_08 = S88Timing_New
                .mbc92.S88VZ_09 = S88Timing_New
                .mbc92.S88VZ_10 = S88Timing_New
                .mbc92.S88VZ_11 = S88Timing_New
                .mbc92.S88VZ_12 = S88Timing_New
                .mbc92.S88VZ_13 = S88Timing_New
                .mbc92.S88VZ_14 = S88Timing_New
                .mbc92.S88VZ_15 = S88Timing_New
                .mbc92.S88VZ_16 = S88Timing_New

                .mbc92.MMLok = MMLok_New
                .mbc92.MMSpeed = MMSpeed_New
                .mbc92.MMAddr = MMAddr_New
            End With
        Next num

        'DEFAULTPARAMETERS FOR MAIN MODUL DEFINITION
        With ModulGlobal(TypNr_mbc92, 0)
            .ModulIsActive = True
            .ModulImage = My.Resources.img_mbc_90
            .ModulRMImageOn(1) = True
            .ModulRMImageOn(2) = True
            .ModulRMImageOn(9) = True
            .ModulRMImageOn(10) = True
            .ModulRMImageOn(11) = True
            .ModulRMImageOn(3) = True
            .ModulIOStart = MBC_92_START
            .ModulIOEnde = MBC_92_ENDE
            .ModulDatum = "22.01.01"
            .ModulSoftware = "1.00"
            .ModulKeyboard = True
        End With

    End Sub

    ''' <summary>
    ''' Locks every control on the tab page except the one being edited, so only one value is
    ''' pending when mbc92_Update runs. Block 0 leaves the six timing controls enabled, 1 the module
    ''' number, 2 the MM loco and 3 the MM speed; any other value changes nothing.
    ''' mbc92_tabpage_aktivieren undoes this.
    ''' </summary>
    Public Sub mbc92_tabpage_sperren(ByVal [block] As Integer)
        If [block] = 0 Then
            'ALLE SPERREN
            frmMain.nud_mbc92_S88ModNr.Enabled = False
            frmMain.nud_mbc92_MMLok.Enabled = False
            frmMain.nud_mbc92_MMSpeed.Enabled = False
        End If

        If [block] = 1 Then
            'ALLE SPERREN
            frmMain.nud_mbc92_MMLok.Enabled = False
            frmMain.nud_mbc92_MMSpeed.Enabled = False
            frmMain.nud_mbc92_T_P01.Enabled = False
            frmMain.nud_mbc92_T_P02.Enabled = False
            frmMain.nud_mbc92_T_P03.Enabled = False
            frmMain.nud_mbc92_T_P04.Enabled = False
            frmMain.nud_mbc92_T_P05.Enabled = False
            frmMain.nud_mbc92_T_P06.Enabled = False
        End If

        If [block] = 2 Then
            'ALLE SPERREN
            frmMain.nud_mbc92_S88ModNr.Enabled = False
            frmMain.nud_mbc92_MMSpeed.Enabled = False
            frmMain.nud_mbc92_T_P01.Enabled = False
            frmMain.nud_mbc92_T_P02.Enabled = False
            frmMain.nud_mbc92_T_P03.Enabled = False
            frmMain.nud_mbc92_T_P04.Enabled = False
            frmMain.nud_mbc92_T_P05.Enabled = False
            frmMain.nud_mbc92_T_P06.Enabled = False
        End If

        If [block] = 3 Then
            'ALLE SPERREN
            frmMain.nud_mbc92_S88ModNr.Enabled = False
            frmMain.nud_mbc92_MMLok.Enabled = False
            frmMain.nud_mbc92_T_P01.Enabled = False
            frmMain.nud_mbc92_T_P02.Enabled = False
            frmMain.nud_mbc92_T_P03.Enabled = False
            frmMain.nud_mbc92_T_P04.Enabled = False
            frmMain.nud_mbc92_T_P05.Enabled = False
            frmMain.nud_mbc92_T_P06.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Re-enables every control locked by mbc92_tabpage_sperren and turns the Wheat highlight of
    ''' the edited control back to white; mbc92_Update calls it in each of its recognised branches.
    ''' </summary>
    Public Sub mbc92_tabpage_aktivieren()
        'ALLE AKTIVIEREN
        frmMain.nud_mbc92_S88ModNr.Enabled = True
        frmMain.nud_mbc92_S88ModNr.BackColor = Color.White

        frmMain.nud_mbc92_T_P01.Enabled = True
        frmMain.nud_mbc92_T_P01.BackColor = Color.White
        frmMain.nud_mbc92_T_P02.Enabled = True
        frmMain.nud_mbc92_T_P02.BackColor = Color.White
        frmMain.nud_mbc92_T_P03.Enabled = True
        frmMain.nud_mbc92_T_P03.BackColor = Color.White
        frmMain.nud_mbc92_T_P04.Enabled = True
        frmMain.nud_mbc92_T_P04.BackColor = Color.White
        frmMain.nud_mbc92_T_P05.Enabled = True
        frmMain.nud_mbc92_T_P05.BackColor = Color.White
        frmMain.nud_mbc92_T_P06.Enabled = True
        frmMain.nud_mbc92_T_P06.BackColor = Color.White

        frmMain.nud_mbc92_MMLok.Enabled = True
        frmMain.nud_mbc92_MMLok.BackColor = Color.White
        frmMain.nud_mbc92_MMSpeed.Enabled = True
        frmMain.nud_mbc92_MMSpeed.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Shared handler for the six timing controls: the caller passes the control and the structure
    ''' field that receives its value through the ByRef argument. The index it sets makes
    ''' mbc92_Update send the whole timing block rather than a single byte.
    ''' </summary>
    Public Sub mbc92_tabpage_TimeSet(ByRef nud As Object, ByRef timing As Object)
        If FLAG_Edit_Enable Then
            mbc92_tabpage_sperren(0)
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

            FLAG_Prog_Index = PROG_INDEX_S88Timing
            timing = nud.value
            nud.BackColor = Color.Wheat
        End If
    End Sub
    '--------------------------------------------------------------------------------------------
    '
    ' Bezeichnung:      Initialisierung
    ' Beschreibung:     Bei Reset oder Start wird das Modulum definiert
    '
    '
    '                   29-Dec-12   Uebernahme definition defaultwerte
    '
    '--------------------------------------------------------------------------------------------
    Public Sub mbc92_tabpage_AddrSet()
        ' Handles an edit of the S88 module number; nothing is stored unless editing is enabled.
        ' It also recomputes the bus and contact numbers shown next to the control.
        If FLAG_Edit_Enable Then
            FLAG_Prog_Index = PROG_INDEX_S88ModNr
            mbc92_tabpage_sperren(1)
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)


            ' The text is "&h" plus the four characters from FormHEX. mbc92_Update later takes
            ' characters 3-4 as the high byte and the last two as the low byte, so the width of 4
            ' must stay.
            ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr = "&h" & FormHEX("0", 4, frmMain.nud_mbc92_S88ModNr.Value)
            frmMain.nud_mbc92_S88ModNr.BackColor = Color.Wheat
            ' Bus number from the module number, compared as a number through VB's conversion of
            ' the "&h" text. Module 0 gives bus 0, 1..31 bus 1, 32..62 bus 2, and 63 and up bus 3,
            ' so each bus holds 31 modules.
            If ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr = 0 Then frmMain.txt_mbc92_busnr.Text = 0
            If ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr > 0 And ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr < 32 Then frmMain.txt_mbc92_busnr.Text = 1
            If ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr > 31 And ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr < 63 Then frmMain.txt_mbc92_busnr.Text = 2
            If ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr > 62 Then frmMain.txt_mbc92_busnr.Text = 3
            ' Contact numbers of the first and last of the module's 16 inputs, computed as
            ' bus*1000 plus the module's place within its bus times 16. Module 0 gives 1 and 16.
            ' Module 33 is on bus 2 at place 33-1-31 = 1, giving 2000+16+1 = 2017 and 2032. Module
            ' 31 gives 1000+30*16+1 = 1481 to 1496.
            If frmMain.nud_mbc92_S88ModNr.Value = 0 Then
                frmMain.txt_mbc92_kontakt1cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr) + 1
                frmMain.txt_mbc92_kontakt2cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr) + 16
            Else
                frmMain.txt_mbc92_kontakt1cs2.Text = frmMain.txt_mbc92_busnr.Text * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr)) - 1 - ((frmMain.txt_mbc92_busnr.Text - 1) * 31)) * 16 + 1
                frmMain.txt_mbc92_kontakt2cs2.Text = frmMain.txt_mbc92_busnr.Text * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr)) - 1 - ((frmMain.txt_mbc92_busnr.Text - 1) * 31)) * 16 + 16
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the MM loco value, leaves only its control enabled and selects the single-byte MMLOK
    ''' transfer in mbc92_Update.
    ''' </summary>
    Public Sub mbc92_tabpage_MM_Set()
        If FLAG_Edit_Enable Then
            FLAG_Prog_Index = PROG_INDEX_MMLOK
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

            mbc92_tabpage_sperren(2)


            ModulGlobal(AktTyp, AktNr).mbc92.MMLok = frmMain.nud_mbc92_MMLok.Value
            frmMain.nud_mbc92_MMLok.BackColor = Color.Wheat

        End If
    End Sub

    ''' <summary>
    ''' Same as mbc92_tabpage_MM_Set for the MM speed, selecting the MMLOK_G byte. It also redraws
    ''' the whole page afterwards.
    ''' </summary>
    Public Sub mbc92_tabpage_MMSpeed_Set()
        If FLAG_Edit_Enable Then
            FLAG_Prog_Index = PROG_INDEX_MMSPEED
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

            mbc92_tabpage_sperren(3)

            ModulGlobal(AktTyp, AktNr).mbc92.MMSpeed = frmMain.nud_mbc92_MMSpeed.Value
            frmMain.nud_mbc92_MMSpeed.BackColor = Color.Wheat

            mbc92_tabpage_Werte_Show()


        End If
    End Sub

    ''' <summary>
    ''' Copies the current instance's structure into the controls. Each assignment sits in its own
    ''' Try because a NumericUpDown rejects values outside its range. A rejected value makes the
    ''' control show a default (module number 1, timing 10, loco 1, speed 0) while the structure
    ''' keeps the stored value. The method ends by asking frmMain to redraw the actuator state.
    ''' </summary>
    Public Sub mbc92_tabpage_Werte_Show()

        Try
            frmMain.nud_mbc92_S88ModNr.Value = Val(ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr)
        Catch ex As Exception
            frmMain.nud_mbc92_S88ModNr.Value = 1
        End Try

        ' Same bus and contact calculation as in mbc92_tabpage_AddrSet, so both places show
        ' matching numbers for a given module number.
        If ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr = 0 Then frmMain.txt_mbc92_busnr.Text = 0
        If ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr > 0 And ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr < 32 Then frmMain.txt_mbc92_busnr.Text = 1
        If ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr > 31 And ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr < 63 Then frmMain.txt_mbc92_busnr.Text = 2
        If ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr > 62 Then frmMain.txt_mbc92_busnr.Text = 3
        If frmMain.nud_mbc92_S88ModNr.Value = 0 Then
            frmMain.txt_mbc92_kontakt1cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr) + 1
            frmMain.txt_mbc92_kontakt2cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr) + 16
        Else
            frmMain.txt_mbc92_kontakt1cs2.Text = frmMain.txt_mbc92_busnr.Text * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr)) - 1 - ((frmMain.txt_mbc92_busnr.Text - 1) * 31)) * 16 + 1
            frmMain.txt_mbc92_kontakt2cs2.Text = frmMain.txt_mbc92_busnr.Text * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr)) - 1 - ((frmMain.txt_mbc92_busnr.Text - 1) * 31)) * 16 + 16
        End If

        Try
            frmMain.nud_mbc92_T_P01.Value = Val(ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_01)
        Catch ex As Exception
            frmMain.nud_mbc92_T_P01.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc92_T_P02.Value = Val(ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_02)
        Catch ex As Exception
            frmMain.nud_mbc92_T_P02.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc92_T_P03.Value = Val(ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_03)
        Catch ex As Exception
            frmMain.nud_mbc92_T_P03.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc92_T_P04.Value = Val(ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_04)
        Catch ex As Exception
            frmMain.nud_mbc92_T_P04.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc92_T_P05.Value = Val(ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_05)
        Catch ex As Exception
            frmMain.nud_mbc92_T_P05.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc92_T_P06.Value = Val(ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_06)
        Catch ex As Exception
            frmMain.nud_mbc92_T_P06.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc92_MMLok.Value = ModulGlobal(AktTyp, AktNr).mbc92.MMLok
        Catch ex As Exception
            frmMain.nud_mbc92_MMLok.Value = 1
        End Try


        Try
            frmMain.nud_mbc92_MMSpeed.Value = ModulGlobal(AktTyp, AktNr).mbc92.MMSpeed
        Catch ex As Exception
            frmMain.nud_mbc92_MMSpeed.Value = 0
        End Try

        frmMain.Register_Modul_Aktorstellung_Show()

    End Sub
    ''' <summary>
    ''' Encodes the one value recorded in FLAG_Prog_Index into SYS_ARRAY as hex text and picks the
    ''' slot range and block code for it. It then starts the transfer with frmMain.COMUpdateStart
    ''' and redraws the page. Each branch compares against a different constant, so at most one runs
    ''' per call.
    ''' </summary>
    Public Sub mbc92_Update()
        Dim sysstart As Integer = 0
        Dim sysende As Integer = 0
        Dim sysarray As String = ""

        If FLAG_Prog_Index = PROG_INDEX_MMLOK Then
            '******************************************************************************
            '       SYSTEM VARIABLEN
            '******************************************************************************
            sysstart = MBC_92_S_MMLOK
            sysende = MBC_92_S_MMLOK
            sysarray = EE_92_MMLOK
            ' A single byte: loco 12 is written as "0C", and mbc92_parameter_fill reads it back
            ' with base 16.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_MMLOK) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc92.MMLok)
            mbc92_tabpage_aktivieren()
        End If

        If FLAG_Prog_Index = PROG_INDEX_MMSPEED Then
            '******************************************************************************
            '       SYSTEM VARIABLEN
            '******************************************************************************
            sysstart = MBC_92_S_MMLOK_G
            sysende = MBC_92_S_MMLOK_G
            sysarray = EE_92_MMLOK_G
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_MMLOK_G) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc92.MMSpeed)
            mbc92_tabpage_aktivieren()
        End If

        If FLAG_Prog_Index = PROG_INDEX_S88ModNr Then
            '******************************************************************************
            '       SYSTEM VARIABLEN
            '******************************************************************************
            sysstart = MBC_92_S88_H
            sysende = MBC_92_S88_L
            sysarray = EE_92_S88

            mbc92_tabpage_aktivieren()
            'SYS VARIABLE DEN MM WERTE ZUWEISEN
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S88_H) = Mid$(ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr, 3, 2)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S88_L) = Right$(ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr, 2)

        End If

        '***************************************************************************************
        '
        ' BESCHREIBUNG      BERECHNUNG DER S88 MODULADRESSE
        '
        ' EEPROM PRAEAMBEL:

        '
        '	.BYTE 10, 10, 10, 10, 10, 10

        '	.BYTE MBC_S88MODNR      ; S88ModNr
        '	.BYTE 63, 63            ; S88Default

        ' RAM DARSTELLUNG

        '	.BYTE PBUFF_S88_01      ; P01_Timing
        '	.BYTE PBUFF_S88_02      ; P02_Timing
        '	.BYTE PBUFF_S88_03      ; P03_Timing
        '	.BYTE PBUFF_S88_04      ; P04_Timing
        '	.BYTE PBUFF_S88_05      ; P03_Timing
        '	.BYTE PBUFF_S88_06      ; P04_Timing
        '
        '***************************************************************************************
        If FLAG_Prog_Index = PROG_INDEX_S88Timing Then
            ' The range G+4 to G+19 covers all sixteen timing slots, although only the first six
            ' are rewritten below. The other ten are sent as they currently stand in SYS_ARRAY.
            mbc92_tabpage_aktivieren()
            sysstart = MBC_92_S_INTS88
            sysende = MBC_92_S_INTS88 + MBC_92_L_INTS88 - 1
            sysarray = EE_92_S88_TIMING


            ' Timings are stored in tenths: 150 becomes 15 and is sent as "0F", and
            ' mbc92_parameter_fill multiplies by 10 to get 150 back.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S_INTS88) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_01 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S_INTS88 + 1) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_02 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S_INTS88 + 2) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_03 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S_INTS88 + 3) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_04 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S_INTS88 + 4) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_05 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S_INTS88 + 5) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_06 / 10)

        End If


        ' Called after whichever branch ran, with the range and code it set. The redraw that
        ' follows shows the structure values just encoded.
        frmMain.COMUpdateStart(sysstart, sysende, sysarray)
        mbc92_tabpage_Werte_Show()

    End Sub

    ''' <summary>
    ''' Inverse of mbc92_Update for all fields at once: reads the current instance's SYS_ARRAY hex
    ''' text back into the structure. Convert.ToInt32 with base 16 throws FormatException on text
    ''' that is not hex. Nothing here catches it, so fields assigned before the failing one keep
    ''' their new values.
    ''' </summary>
    Public Sub mbc92_parameter_fill()

        ModulGlobal(AktTyp, AktNr).mbc92.MMLok = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_MMLOK), 16)
        ModulGlobal(AktTyp, AktNr).mbc92.MMSpeed = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_MMLOK_G), 16)

        ' Rebuilds the "&H" + high + low form that mbc92_Update splits apart. S88Value is filled
        ' from the two RM slots, which mbc92_Update does not write.
        ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S88_H) & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S88_L)
        ModulGlobal(AktTyp, AktNr).mbc92.S88Value = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S88_RM_H) & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S88_RM_L)

        ' Undoes the division by 10 in mbc92_Update: "0F" becomes 15 and then 150.
        ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_01 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S_INTS88), 16)
        ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_02 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S_INTS88 + 1), 16)
        ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_03 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S_INTS88 + 2), 16)
        ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_04 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S_INTS88 + 3), 16)
        ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_05 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S_INTS88 + 4), 16)
        ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_06 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_92_S_INTS88 + 5), 16)

    End Sub

End Module
