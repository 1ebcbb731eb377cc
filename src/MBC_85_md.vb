''' <summary>
''' Keeps the mbc85 module's parameters in step across three places: the record in ModulGlobal, that
''' module's hex byte table SYS_ARRAY, and the controls on frmMain. The offset constants give each
''' parameter a slot in SYS_ARRAY, counted from MBC_S_GENPURP. mbc85_parameter_fill decodes those
''' slots into the record, and mbc85_tabpage_Werte_Show copies the record into the controls. An edit
''' handler stores the new value in the record, marks its control Wheat, locks the other groups and
''' records the group in FLAG_Prog_Index. mbc85_Update then encodes only that group back into
''' SYS_ARRAY, passes its slot range to frmMain.COMUpdateStart and re-enables the page, always for
''' the module selected by AktTyp and AktNr.
''' </summary>
Module MBC_85_md

    ''' <summary>
    ''' One module's decoded parameters. S88ModNr and S88Value hold hex literals such as
    ''' "&amp;h0021", which Val and numeric comparisons parse as numbers.
    ''' </summary>
    Public Structure mbc85_s
        Dim S88Value As String
        Dim S88ModNr As String
        ''' <summary>
        ''' The eleven timing values are kept at ten times their SYS_ARRAY byte: a stored byte of 5
        ''' appears here as 50.
        ''' </summary>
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
        Dim MMLok As Integer
        Dim MMSpeed As Integer
        Dim Pos As Integer
        ''' <summary>
        ''' Indexed 1 to 16 by mbc85_parameter_fill, so it must first be sized by mbc85_init's
        ''' ReDim; each element is a 16-bit value built from two bytes.
        ''' </summary>
        Dim Winkel() As Integer
        Dim IstGleis As Integer
    End Structure

#Region "mbc85 Definitionen"
    ''' <summary>
    ''' Each group has an L_ constant (slot count) and an S_ constant (first slot), with S_ being
    ''' the previous group's start plus its length. From START the groups lie at +0 S88, +4 timing,
    ''' +20 MM lok, +21 MM speed, +22 offset, +24 position, +25 angles, +57 IstGleis.
    ''' </summary>
    Public MBC_85_START = MBC_S_GENPURP

    ''' <summary>
    ''' Four single-byte slots: the module number as high and low byte, followed by two more bytes
    ''' that fill S88Value.
    ''' </summary>
    Public MBC_85_L_S88 = 4
    Public MBC_85_S_S88 = MBC_S_GENPURP
    Public MBC_85_S88_H = MBC_85_S_S88
    Public MBC_85_S88_L = MBC_85_S_S88 + 1
    Public MBC_85_S88_RM_H = MBC_85_S_S88 + 2
    Public MBC_85_S88_RM_L = MBC_85_S_S88 + 3

    ''' <summary>
    ''' Sixteen slots are reserved, but the code reads and writes only the first eleven, one per
    ''' S88VZ field.
    ''' </summary>
    Public MBC_85_L_INTS88 = 16
    Public MBC_85_S_INTS88 = MBC_85_L_S88 + MBC_85_S_S88
    Public MBC_85_INTS88 = MBC_85_S_INTS88

    Public MBC_85_L_MMLOK = 1
    Public MBC_85_S_MMLOK = MBC_85_L_INTS88 + MBC_85_S_INTS88
    Public MBC_85_MMLOK = MBC_85_S_MMLOK

    Public MBC_85_L_MMLOK_G = 1
    Public MBC_85_S_MMLOK_G = MBC_85_L_MMLOK + MBC_85_S_MMLOK
    Public MBC_85_MMLOK_G = MBC_85_S_MMLOK_G

    Public MBC_85_L_OFFSET = 2
    Public MBC_85_S_OFFSET = MBC_85_L_MMLOK_G + MBC_85_S_MMLOK_G
    Public MBC_85_OFFSET_H = MBC_85_S_OFFSET
    Public MBC_85_OFFSET_L = MBC_85_S_OFFSET + 1

    Public MBC_85_L_POS = 1
    Public MBC_85_S_POS = MBC_85_L_OFFSET + MBC_85_S_OFFSET
    Public MBC_85_POS = MBC_85_S_POS

    ''' <summary>
    ''' Thirty-two slots hold the 16 angles as high/low byte pairs.
    ''' </summary>
    Public MBC_85_L_ANG = 32
    Public MBC_85_S_ANG = MBC_85_L_POS + MBC_85_S_POS
    Public MBC_85_ANG = MBC_85_S_ANG

    Public MBC_85_L_ISTGLEIS = 2
    Public MBC_85_S_ISTGLEIS = MBC_85_L_ANG + MBC_85_S_ANG
    Public MBC_85_ISTGLEIS_H = MBC_85_S_ISTGLEIS
    Public MBC_85_ISTGLEIS_L = MBC_85_S_ISTGLEIS + 1

    ''' <summary>
    ''' Last slot used, START+58. It and MBC_85_START form the IO range given to ModulGlobal in
    ''' mbc85_init.
    ''' </summary>
    Public MBC_85_ENDE = MBC_85_L_ISTGLEIS + MBC_85_S_ISTGLEIS - 1

    ''' <summary>
    ''' Two-character identifiers passed as the third argument of frmMain.COMUpdateStart, one per
    ''' parameter group.
    ''' </summary>
    Public EE_85_S88 = "0A"
    Public EE_85_S88_TIMING = "0B"
    Public EE_85_MM_LOK = "0C"
    Public EE_85_MM_LOK_G = "0D"
    Public EE_85_POS = "0E"
    Public EE_85_OFFSET = "0F"
    Public EE_85_WINKEL = "10"
    Public EE_85_ISTGLEIS = "11"


    ''' <summary>
    ''' Values for FLAG_Prog_Index: an edit handler sets one, and mbc85_Update uses it to choose
    ''' which group to write.
    ''' </summary>
    Private PROG_INDEX_S88ModNr = 1
    Private PROG_INDEX_S88Timing = 2
    Private PROG_INDEX_MMLOK = 3
    Private PROG_INDEX_MMSPEED = 4

    ''' <summary>
    ''' Defaults for freshly initialised modules. S88Timing_New is also the fallback when a stored
    ''' timing cannot be shown.
    ''' </summary>
    Dim S88ModNr_New As String = "&H0000"
    Dim S88Value_New As String = "&H0000"
    Dim S88Timing_New As Integer = 10

    Dim MMLok_New As Integer = 1
    Dim MMSpeed_New As Integer = 0

    Dim Pos_New As Integer = 1
    Dim IstGleis_New As Integer = 63

#End Region

#Region "mbc85 Routinen"

    ''' <summary>
    ''' Fills every slot 0 to MaxNr of the mbc85 type with defaults, then sets the type's display
    ''' and IO metadata on slot 0 only.
    ''' </summary>
    Public Sub mbc85_init()
        Dim iii As Integer

        For iii = 0 To MaxNr
            With ModulGlobal(TypNr_mbc85, iii)
                .mbc85.S88ModNr = S88ModNr_New
                .mbc85.S88Value = S88Value_New

                .mbc85.S88VZ_01 = S88Timing_New
                .mbc85.S88VZ_02 = S88Timing_New
                .mbc85.S88VZ_03 = S88Timing_New
                .mbc85.S88VZ_04 = S88Timing_New
                .mbc85.S88VZ_05 = S88Timing_New
                .mbc85.S88VZ_06 = S88Timing_New
                .mbc85.S88VZ_07 = S88Timing_New
                .mbc85.S88VZ_08 = S88Timing_New
                .mbc85.S88VZ_09 = S88Timing_New
                .mbc85.S88VZ_10 = S88Timing_New
                .mbc85.S88VZ_11 = S88Timing_New

                .mbc85.MMLok = MMLok_New
                .mbc85.MMSpeed = MMSpeed_New

                .mbc85.Pos = Pos_New
                ' ReDim(16) gives elements 0 to 16. mbc85_parameter_fill uses 1 to 16 and leaves
                ' element 0 unused.
                ReDim .mbc85.Winkel(16)
                .mbc85.IstGleis = IstGleis_New

            End With
        Next iii

        ' Slot 0 carries the type-wide settings: active flag, picture, which feedback image
        ' indices are shown, and the SYS_ARRAY range START..ENDE.
        With ModulGlobal(TypNr_mbc85, 0)
            .ModulIsActive = True
            .ModulImage = My.Resources.img_mbc_85
            .ModulRMImageOn(1) = True
            .ModulRMImageOn(2) = True
            .ModulRMImageOn(3) = True
            .ModulRMImageOn(4) = True
            .ModulRMImageOn(9) = True
            .ModulRMImageOn(10) = True
            .ModulRMImageOn(11) = True
            .ModulRMImageOn(12) = True
            .ModulRMImageOn(13) = True
            .ModulRMImageOn(17) = True
            .ModulRMImageOn(18) = True
            .ModulRMImageOn(19) = True
            .ModulIOStart = MBC_85_START
            .ModulIOEnde = MBC_85_ENDE
            .ModulDatum = "22.07.31"
            .ModulSoftware = "1.00"
        End With

    End Sub

    ''' <summary>
    ''' Disables the controls of every group except the one being edited, so only one pending change
    ''' can exist before mbc85_Update. 0 is timing, 1 the S88 address, 3 the MM lok and 5 the MM
    ''' speed; any other value changes nothing.
    ''' </summary>
    Public Sub mbc85_tabpage_sperren(ByVal block As Integer)

        Select Case block
            Case 0
                frmMain.nud_mbc85_S88ModNr.Enabled = False
                frmMain.gb_mbc85_MMLok.Enabled = False
                frmMain.btn_mbc85_Winkel.Enabled = False
            Case 1
                frmMain.gb_mbc85_MMLok.Enabled = False
                frmMain.gb_mbc85_Integrator.Enabled = False
                frmMain.gb_mbc85_DS_Integrator.Enabled = False
                frmMain.btn_mbc85_Winkel.Enabled = False
            Case 3
                frmMain.nud_mbc85_S88ModNr.Enabled = False
                frmMain.nud_mbc85_MMSpeed.Enabled = False
                frmMain.gb_mbc85_Integrator.Enabled = False
                frmMain.gb_mbc85_DS_Integrator.Enabled = False
                frmMain.btn_mbc85_Winkel.Enabled = False
            Case 5
                frmMain.nud_mbc85_MMLok.Enabled = False
                frmMain.nud_mbc85_S88ModNr.Enabled = False
                frmMain.gb_mbc85_Integrator.Enabled = False
                frmMain.gb_mbc85_DS_Integrator.Enabled = False
                frmMain.btn_mbc85_Winkel.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Undoes mbc85_tabpage_sperren and clears the Wheat edit marks by resetting backgrounds to
    ''' White. mbc85_Update calls it once the pending group is written.
    ''' </summary>
    Public Sub mbc85_tabpage_aktivieren()

        frmMain.nud_mbc85_S88ModNr.Enabled = True
        frmMain.nud_mbc85_S88ModNr.BackColor = Color.White

        frmMain.nud_mbc85_T_P01.Enabled = True
        frmMain.nud_mbc85_T_P01.BackColor = Color.White
        frmMain.nud_mbc85_T_P02.Enabled = True
        frmMain.nud_mbc85_T_P02.BackColor = Color.White
        frmMain.nud_mbc85_T_P03.Enabled = True
        frmMain.nud_mbc85_T_P03.BackColor = Color.White
        frmMain.nud_mbc85_T_P04.Enabled = True
        frmMain.nud_mbc85_T_P04.BackColor = Color.White
        frmMain.nud_mbc85_T_P05.Enabled = True
        frmMain.nud_mbc85_T_P05.BackColor = Color.White
        frmMain.nud_mbc85_T_P06.Enabled = True
        frmMain.nud_mbc85_T_P06.BackColor = Color.White
        frmMain.nud_mbc85_T_P07.Enabled = True
        frmMain.nud_mbc85_T_P07.BackColor = Color.White
        frmMain.nud_mbc85_T_P08.Enabled = True
        frmMain.nud_mbc85_T_P08.BackColor = Color.White
        frmMain.nud_mbc85_T_P09.Enabled = True
        frmMain.nud_mbc85_T_P09.BackColor = Color.White
        frmMain.nud_mbc85_T_P10.Enabled = True
        frmMain.nud_mbc85_T_P10.BackColor = Color.White
        frmMain.nud_mbc85_T_P11.Enabled = True
        frmMain.nud_mbc85_T_P11.BackColor = Color.White

        frmMain.nud_mbc85_MMLok.Enabled = True
        frmMain.nud_mbc85_MMLok.BackColor = Color.White
        frmMain.nud_mbc85_MMSpeed.Enabled = True
        frmMain.nud_mbc85_MMSpeed.BackColor = Color.White

        frmMain.gb_mbc85_DS_Integrator.Enabled = True
        frmMain.gb_mbc85_Integrator.Enabled = True
        frmMain.gb_mbc85_MMLok.Enabled = True
        frmMain.btn_mbc85_Winkel.Enabled = True

    End Sub

    ''' <summary>
    ''' Handles an S88 address edit: stores the control value as "&amp;h" plus FormHEX's four-digit
    ''' output, then recomputes the bus and contact display.
    ''' </summary>
    Public Sub mbc85_tabpage_AddrSet()
        If FLAG_Edit_Enable = True Then
            FLAG_Prog_Index = PROG_INDEX_S88ModNr
            mbc85_tabpage_sperren(1)
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

            ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr = "&h" + FormHEX("0", 4, frmMain.nud_mbc85_S88ModNr.Value)
            frmMain.nud_mbc85_S88ModNr.BackColor = Color.Wheat

            ' Bus from module number: 0 gives bus 0, 1 to 31 gives bus 1, 32 to 62 gives bus 2,
            ' and 63 or more gives bus 3.
            If ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr = 0 Then frmMain.txt_mbc85_BusNr.Text = 0
            If ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr > 0 And ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr < 32 Then frmMain.txt_mbc85_BusNr.Text = 1
            If ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr > 31 And ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr < 63 Then frmMain.txt_mbc85_BusNr.Text = 2
            If ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr > 62 Then frmMain.txt_mbc85_BusNr.Text = 3

            ' Module 0 is shown as contacts 1 to 16. Otherwise the first contact is bus*1000 +
            ' (module-1-(bus-1)*31)*16 + 1, which is 1001 for module 1. For module 33 on bus 2 it
            ' is 2000 + (33-1-31)*16 + 1 = 2017, and the last contact is 2032.
            If frmMain.nud_mbc85_S88ModNr.Value = 0 Then
                frmMain.txt_mbc85_kontakt1cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr) + 1
                frmMain.txt_mbc85_kontakt2cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr) + 16
            Else
                frmMain.txt_mbc85_kontakt1cs2.Text = frmMain.txt_mbc85_BusNr.Text * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr) - 1 - (frmMain.txt_mbc85_BusNr.Text - 1) * 31) * 16) + 1
                frmMain.txt_mbc85_kontakt2cs2.Text = frmMain.txt_mbc85_BusNr.Text * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr) - 1 - (frmMain.txt_mbc85_BusNr.Text - 1) * 31) * 16) + 16
            End If

        End If
    End Sub

    ''' <summary>
    ''' Both parameters are late-bound and ByRef, so assigning timing writes the control's value
    ''' back into whatever field the caller passed.
    ''' </summary>
    Public Sub mbc85_tabpage_TimeSet(ByRef nud, ByRef timing)
        If FLAG_Edit_Enable = True Then
            mbc85_tabpage_sperren(0)
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

            FLAG_Prog_Index = PROG_INDEX_S88Timing
            timing = nud.value
            nud.BackColor = Color.Wheat

        End If
    End Sub

    ''' <summary>
    ''' Stores the MM lok number in the record and leaves the write to SYS_ARRAY for mbc85_Update.
    ''' </summary>
    Public Sub mbc85_tabpage_MM_Set()
        If FLAG_Edit_Enable = True Then
            FLAG_Prog_Index = PROG_INDEX_MMLOK
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)
            mbc85_tabpage_sperren(3)
            ModulGlobal(AktTyp, AktNr).mbc85.MMLok = frmMain.nud_mbc85_MMLok.Value
            frmMain.nud_mbc85_MMLok.BackColor = Color.Wheat

        End If
    End Sub
    ''' <summary>
    ''' Same as mbc85_tabpage_MM_Set, but for the speed, and it refreshes the whole page right after
    ''' storing the value.
    ''' </summary>
    Public Sub mbc85_tabpage_MMSpeed_Set()
        If FLAG_Edit_Enable = True Then
            FLAG_Prog_Index = PROG_INDEX_MMSPEED
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)
            mbc85_tabpage_sperren(5)
            ModulGlobal(AktTyp, AktNr).mbc85.MMSpeed = frmMain.nud_mbc85_MMSpeed.Value
            frmMain.nud_mbc85_MMSpeed.BackColor = Color.Wheat
            mbc85_tabpage_Werte_Show()
        End If
    End Sub

    ''' <summary>
    ''' Copies the current module's record into the page. Each control assignment sits in a Try
    ''' because a value outside the control's range throws. The fallbacks are 1 for the module
    ''' number, S88Timing_New for timings and 0 for MM lok and speed.
    ''' </summary>
    Public Sub mbc85_tabpage_Werte_Show()

        Try
            frmMain.nud_mbc85_S88ModNr.Value = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr)
        Catch ex As Exception
            frmMain.nud_mbc85_S88ModNr.Value = 1
        End Try

        If ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr = 0 Then frmMain.txt_mbc85_BusNr.Text = 0
        If ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr > 0 And ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr < 32 Then frmMain.txt_mbc85_BusNr.Text = 1
        If ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr > 31 And ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr < 63 Then frmMain.txt_mbc85_BusNr.Text = 2
        If ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr > 62 Then frmMain.txt_mbc85_BusNr.Text = 3

        ' Repeats the contact calculation of mbc85_tabpage_AddrSet, but branches on the control
        ' value, which may be the fallback 1 rather than the stored number.
        If frmMain.nud_mbc85_S88ModNr.Value = 0 Then
            frmMain.txt_mbc85_kontakt1cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr) + 1
            frmMain.txt_mbc85_kontakt2cs2.Text = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr) + 16
        Else
            frmMain.txt_mbc85_kontakt1cs2.Text = frmMain.txt_mbc85_BusNr.Text * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr) - 1 - (frmMain.txt_mbc85_BusNr.Text - 1) * 31) * 16) + 1
            frmMain.txt_mbc85_kontakt2cs2.Text = frmMain.txt_mbc85_BusNr.Text * 1000 + ((Val(ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr) - 1 - (frmMain.txt_mbc85_BusNr.Text - 1) * 31) * 16) + 16
        End If

        Try

            frmMain.nud_mbc85_T_P01.Value = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_01)
        Catch ex As Exception
            frmMain.nud_mbc85_T_P01.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc85_T_P02.Value = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_02)
        Catch ex As Exception
            frmMain.nud_mbc85_T_P02.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc85_T_P03.Value = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_03)
        Catch ex As Exception
            frmMain.nud_mbc85_T_P03.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc85_T_P04.Value = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_04)
        Catch ex As Exception
            frmMain.nud_mbc85_T_P04.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc85_T_P05.Value = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_05)
        Catch ex As Exception
            frmMain.nud_mbc85_T_P05.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc85_T_P06.Value = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_06)
        Catch ex As Exception
            frmMain.nud_mbc85_T_P06.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc85_T_P07.Value = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_07)
        Catch ex As Exception
            frmMain.nud_mbc85_T_P07.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc85_T_P08.Value = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_08)
        Catch ex As Exception
            frmMain.nud_mbc85_T_P08.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc85_T_P09.Value = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_09)
        Catch ex As Exception
            frmMain.nud_mbc85_T_P09.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc85_T_P10.Value = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_10)
        Catch ex As Exception
            frmMain.nud_mbc85_T_P10.Value = Val(S88Timing_New)
        End Try
        Try
            frmMain.nud_mbc85_T_P11.Value = Val(ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_11)
        Catch ex As Exception
            frmMain.nud_mbc85_T_P11.Value = Val(S88Timing_New)
        End Try

        Try
            frmMain.nud_mbc85_MMLok.Value = ModulGlobal(AktTyp, AktNr).mbc85.MMLok
        Catch ex As Exception
            frmMain.nud_mbc85_MMLok.Value = 0
        End Try


        Try
            frmMain.nud_mbc85_MMSpeed.Value = ModulGlobal(AktTyp, AktNr).mbc85.MMSpeed
        Catch ex As Exception
            frmMain.nud_mbc85_MMSpeed.Value = 0
        End Try

        ' Ends by refreshing the actuator position display on the main form.
        frmMain.Register_Modul_Aktorstellung_Show()
    End Sub

    ''' <summary>
    ''' Encodes the group named by FLAG_Prog_Index from the record into SYS_ARRAY as hex strings. It
    ''' then calls COMUpdateStart with the first slot, the last slot and the group identifier, and
    ''' redraws the page. If no group matches, the call still runs with the initial zeros.
    ''' </summary>
    Public Sub mbc85_Update()
        Dim xx As Integer = 0
        Dim lange As Integer = 0
        Dim xx_ex As String = ""

        If FLAG_Prog_Index = PROG_INDEX_S88ModNr Then
            xx = MBC_85_S88_H
            ' For this group lange is the last slot index, not a length, just as in the timing
            ' branch below.
            lange = MBC_85_S88_L
            xx_ex = EE_85_S88

            mbc85_tabpage_aktivieren()
            ' Splits "&h0021" into characters 3 and 4 ("00") for the high slot and the last two
            ' ("21") for the low slot, so S88ModNr must keep the two-character prefix and four hex
            ' digits.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S88_H) = Mid(ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr, 3, 2)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S88_L) = Right(ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr, 2)
        End If

        If FLAG_Prog_Index = PROG_INDEX_S88Timing Then
            mbc85_tabpage_aktivieren()
            xx = MBC_85_S_INTS88
            ' The range covers all 16 timing slots, although only the first eleven are refreshed
            ' below.
            lange = MBC_85_S_INTS88 + MBC_85_L_INTS88 - 1
            xx_ex = EE_85_S88_TIMING
            ' Divides by ten to reverse mbc85_parameter_fill's scaling: a shown value of 50 is
            ' written as byte 5.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_01 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 1) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_02 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 2) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_03 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 3) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_04 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 4) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_05 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 5) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_06 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 6) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_07 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 7) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_08 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 8) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_09 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 9) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_10 / 10))
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 10) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_11 / 10))
        End If

        If FLAG_Prog_Index = PROG_INDEX_MMLOK Then
            ' MM lok and MM speed are single slots, so the first and last index are the same.
            xx = MBC_85_S_MMLOK
            lange = MBC_85_S_MMLOK
            xx_ex = EE_85_MM_LOK
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_MMLOK) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.MMLok))
            mbc85_tabpage_aktivieren()

        End If

        If FLAG_Prog_Index = PROG_INDEX_MMSPEED Then
            xx = MBC_85_S_MMLOK_G
            lange = MBC_85_S_MMLOK_G
            xx_ex = EE_85_MM_LOK_G

            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_MMLOK_G) = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.MMSpeed))
            mbc85_tabpage_aktivieren()

        End If

        frmMain.COMUpdateStart(xx, lange, xx_ex)

        mbc85_tabpage_Werte_Show()
    End Sub

    ''' <summary>
    ''' Rebuilds the current module's record from SYS_ARRAY, the reverse of mbc85_Update.
    ''' Convert.ToInt32 with base 16 throws on any slot holding non-hex text, and the offset slots
    ''' are not read.
    ''' </summary>
    Public Sub mbc85_parameter_fill()
        Dim www As Integer

        ' Joins the two hex bytes behind "&H", so slots "00" and "21" give "&H0021", which Val
        ' reads as 33.
        ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr = "&H" + ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S88_H) + ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S88_L)
        ModulGlobal(AktTyp, AktNr).mbc85.S88Value = "&H" + ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S88_RM_H) + ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S88_RM_L)

        ' Multiplies each timing byte by ten: "05" becomes 50.
        ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_01 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88), 16)
        ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_02 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 1), 16)
        ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_03 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 2), 16)
        ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_04 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 3), 16)
        ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_05 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 4), 16)
        ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_06 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 5), 16)
        ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_07 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 6), 16)
        ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_08 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 7), 16)
        ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_09 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 8), 16)
        ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_10 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 9), 16)
        ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_11 = 10 * Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_S_INTS88 + 10), 16)

        ModulGlobal(AktTyp, AktNr).mbc85.MMLok = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_MMLOK), 16)
        ModulGlobal(AktTyp, AktNr).mbc85.MMSpeed = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_MMLOK_G), 16)

        For www = 1 To 16
            ' Angle www uses the slots at ANG+2*(www-1) (high) and the next one (low). Bytes "01"
            ' and "2C" give 1*256+44 = 300.
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(www) = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_ANG + (www - 1) * 2), 16) * 256 + Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_ANG + (www - 1) * 2 + 1), 16)
        Next

        ModulGlobal(AktTyp, AktNr).mbc85.Pos = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_POS), 16)

        ' IstGleis is a big-endian 16-bit value. High "00" and low "3F" give 63, the default used
        ' by mbc85_init.
        ModulGlobal(AktTyp, AktNr).mbc85.IstGleis = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_ISTGLEIS_H), 16) * 256 + Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_ISTGLEIS_L), 16)

    End Sub

#End Region

End Module
