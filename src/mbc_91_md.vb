''' <summary>
''' Holds the slot layout, defaults and tab-page logic for the mbc-91 module type, working on the
''' module selected by ModulGlobal(AktTyp, AktNr). mbc91_parameter_fill decodes that module's
''' SYS_ARRAY hex strings into its mbc91 structure, and mbc91_tabpage_Werte_Show copies the
''' structure into the frmMain controls. While FLAG_Edit_Enable is set, each ...Set handler stores
''' one edited value, records its block in FLAG_Prog_Index, locks the other fields through
''' mbc91_tabpage_sperren and tints the edited control. mbc91_Update then encodes only that block
''' back into SYS_ARRAY, unlocks the page and passes the slot range and EEPROM code to
''' frmMain.COMUpdateStart.
''' </summary>
Module mbc_91_md

    Public MBC_91_START As Object = MBC_S_GENPURP     ' Startadresse für E/A, Anzeige in Anzeigebox
    ''' <summary>
    ''' Slots are offsets from MBC_S_GENPURP. Six multimaster slots come first: address high and
    ''' low, value, type, Aus and Rueck at +0 to +5. Four timing slots follow at +6 to +9. The
    ''' fields are typed Object, so these additions are evaluated late-bound at run time.
    ''' </summary>
    Public MBC_91_L_MM As Object = 6
    Public MBC_91_S_MM As Object = MBC_S_GENPURP 'Aktorbox Startadresse
    Public MBC_91_MM_H As Object = MBC_91_S_MM
    Public MBC_91_MM_L As Object = MBC_91_S_MM + 1
    Public MBC_91_MM As Object = MBC_91_S_MM + 2
    Public MBC_91_MM_ART As Object = MBC_91_S_MM + 3
    Public MBC_91_AUS As Object = MBC_91_S_MM + 4
    Public MBC_91_RUECK As Object = MBC_91_S_MM + 5
    Public MBC_91_L_ZEIT As Object = 4
    Public MBC_91_S_ZEIT As Object = MBC_91_L_MM + MBC_91_S_MM
    Public MBC_91_TIO As Object = MBC_91_S_ZEIT
    ''' <summary>
    ''' With L_MM 6 and L_ZEIT 4 this is MBC_S_GENPURP + 9, so the I/O range set in mbc91_init spans
    ''' ten slots.
    ''' </summary>
    Public MBC_91_ENDE As Object = (MBC_91_S_ZEIT + MBC_91_L_ZEIT) - 1

    ''' <summary>
    ''' Holds one module's settings in editing form. MMAddr and MMArt are "&amp;H" hex strings,
    ''' MMAus and the four timings are in units ten times the stored byte, and MMRueck is unscaled.
    ''' In this module MMValue is filled only by mbc91_parameter_fill.
    ''' </summary>
    Public Structure mbc91_s
        Dim MMValue, MMAddr, MMArt As String
        Dim MMAus, MMRueck, MMTiming_1, MMTiming_2, MMTiming_3, MMTiming_4 As Integer
    End Structure

    ''' <summary>
    ''' The matching branch of mbc91_Update passes each code as the third argument of
    ''' frmMain.COMUpdateStart. The timing code covers all four timing slots in one send.
    ''' </summary>
    Public EE_91_MMAddr As Object = "0A"    'EEPROM ADDR MULTIMASTER Sub
    Public EE_91_MM_TIMING As Object = "0B"    'EEPROM ADDR MULTIMASTER Sub
    Public EE_91_MM_ART As Object = "0C"    'EEPROM ADDR MULTIMASTER Sub
    Public EE_91_AUS As Object = "0D"  'EEPROM ADDR Einschaltverzögerung
    Public EE_91_RUECK As Object = "0E"  'EEPROM ADDR Ausschaltverzögerung

    ''' <summary>
    ''' The ...Set handlers store these in FLAG_Prog_Index and mbc91_Update tests them. Their
    ''' numbering differs from the block numbers of mbc91_tabpage_sperren, where address is block 1
    ''' and timing is block 0.
    ''' </summary>
    Dim PROG_INDEX_MMAddr As Object = 0
    Dim PROG_INDEX_MMTiming As Object = 1
    Dim PROG_INDEX_MMAus As Object = 2
    Dim PROG_INDEX_MMRueck As Object = 3
    Dim PROG_INDEX_MMArt As Object = 4

    ''' <summary>
    ''' mbc91_init writes these defaults to every module. MM_New and MMTiming_New also serve as
    ''' fallbacks in mbc91_tabpage_Werte_Show. MMArt_New is 0, so all four channels start on type
    ''' item 0.
    ''' </summary>
    Dim MM_New As String = "&H33FC"
    Dim MMArt_New As Integer = CInt("&H00")
    Dim MMAus_New As Integer = 1000
    Dim MMRueck_New As Integer = 0
    Dim MMDimmerStartUp_New As Integer = 0
    Dim MMTiming_New As Integer = 10

    ''' <summary>
    ''' Resets every mbc-91 slot from 0 to MaxNr to the defaults. The shared display data (image,
    ''' I/O range, indicator images, version strings) is filled only in slot 0. MMArt receives the
    ''' Integer 0 and so holds the string "0" until a type edit rewrites it as "&amp;H" plus two hex
    ''' digits.
    ''' </summary>
    Public Sub mbc91_init()
        Dim Index As Integer
        Dim z As Integer
        For Index = 0 To MaxNr
            With ModulGlobal(TypNr_mbc91, Index).mbc91
                .MMAddr = MM_New
                .MMArt = MMArt_New
                .MMAus = MMAus_New
                .MMRueck = MMRueck_New
                .MMTiming_1 = MMTiming_New
                .MMTiming_2 = MMTiming_New
                .MMTiming_3 = MMTiming_New
                .MMTiming_4 = MMTiming_New

            End With
        Next Index
        With ModulGlobal(TypNr_mbc91, 0)
            .ModulIsActive = True
            .ModulImage = My.Resources.img_mbc_91
            .ModulIOStart = MBC_91_START
            .ModulIOEnde = MBC_91_ENDE
            For z = 1 To 8
                .ModulRMImageOn(z) = True
            Next
            For z = 1 To 8
                .ModulTImageOn(z) = True
            Next z
            For z = 1 To 8
                .ModulTImage(z) = My.Resources.img_x_black
            Next z
            .ModulKeyboard = True
            .ModulDatum = "16.10.02"
            .ModulSoftware = "1.05"
        End With
    End Sub

    ''' <summary>
    ''' Disables every field except the one being edited, so only one block is pending when
    ''' mbc91_Update sends. Block 0 leaves all four timing fields enabled because the four timing
    ''' bytes are sent together, and block 4 leaves the four type lists, whose bits share one byte.
    ''' </summary>
    Public Sub mbc91_tabpage_sperren(ByVal block As Integer)
        ' Blocks map to edits as 0 timing, 1 address, 2 Aus, 3 Rueck and 4 type. Each block leaves
        ' only its own controls enabled.
        If block <> 4 Then
            frmMain.clb_mbc91_CH1.Enabled = False
            frmMain.clb_mbc91_CH2.Enabled = False
            frmMain.clb_mbc91_CH3.Enabled = False
            frmMain.clb_mbc91_CH4.Enabled = False
        End If
        If block = 0 Then
            frmMain.nud_mbc91_MMAddr.Enabled = False
            frmMain.nud_mbc91_Aus.Enabled = False
            frmMain.nud_mbc91_Rueck.Enabled = False
        End If
        If block = 1 Then
            frmMain.nud_mbc91_CH1_TIO.Enabled = False
            frmMain.nud_mbc91_CH2_TIO.Enabled = False
            frmMain.nud_mbc91_CH3_TIO.Enabled = False
            frmMain.nud_mbc91_CH4_TIO.Enabled = False

            frmMain.nud_mbc91_Aus.Enabled = False
            frmMain.nud_mbc91_Rueck.Enabled = False
        End If
        If block = 2 Then
            frmMain.nud_mbc91_CH1_TIO.Enabled = False
            frmMain.nud_mbc91_CH2_TIO.Enabled = False
            frmMain.nud_mbc91_CH3_TIO.Enabled = False
            frmMain.nud_mbc91_CH4_TIO.Enabled = False

            frmMain.nud_mbc91_MMAddr.Enabled = False
            frmMain.nud_mbc91_Rueck.Enabled = False
        End If
        If block = 3 Then
            frmMain.nud_mbc91_CH1_TIO.Enabled = False
            frmMain.nud_mbc91_CH2_TIO.Enabled = False
            frmMain.nud_mbc91_CH3_TIO.Enabled = False
            frmMain.nud_mbc91_CH4_TIO.Enabled = False

            frmMain.nud_mbc91_MMAddr.Enabled = False
            frmMain.nud_mbc91_Aus.Enabled = False
        End If
        If block = 4 Then
            frmMain.nud_mbc91_CH1_TIO.Enabled = False
            frmMain.nud_mbc91_CH2_TIO.Enabled = False
            frmMain.nud_mbc91_CH3_TIO.Enabled = False
            frmMain.nud_mbc91_CH4_TIO.Enabled = False

            frmMain.nud_mbc91_MMAddr.Enabled = False
            frmMain.nud_mbc91_Aus.Enabled = False
            frmMain.nud_mbc91_Rueck.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Re-enables all eleven editing controls and turns them back to white, clearing the Wheat tint
    ''' that the ...Set handlers use to mark a pending value. mbc91_Update calls this in each
    ''' matched branch, so the page unlocks once the pending block is sent.
    ''' </summary>
    Public Sub mbc91_tabpage_aktivieren()
        frmMain.nud_mbc91_MMAddr.Enabled = True
        frmMain.nud_mbc91_MMAddr.BackColor = Color.White
        frmMain.nud_mbc91_Aus.Enabled = True
        frmMain.nud_mbc91_Aus.BackColor = Color.White
        frmMain.nud_mbc91_Rueck.Enabled = True
        frmMain.nud_mbc91_Rueck.BackColor = Color.White

        frmMain.nud_mbc91_CH1_TIO.Enabled = True
        frmMain.nud_mbc91_CH1_TIO.BackColor = Color.White
        frmMain.nud_mbc91_CH2_TIO.Enabled = True
        frmMain.nud_mbc91_CH2_TIO.BackColor = Color.White
        frmMain.nud_mbc91_CH3_TIO.Enabled = True
        frmMain.nud_mbc91_CH3_TIO.BackColor = Color.White
        frmMain.nud_mbc91_CH4_TIO.Enabled = True
        frmMain.nud_mbc91_CH4_TIO.BackColor = Color.White

        frmMain.clb_mbc91_CH1.Enabled = True
        frmMain.clb_mbc91_CH1.BackColor = Color.White
        frmMain.clb_mbc91_CH2.Enabled = True
        frmMain.clb_mbc91_CH2.BackColor = Color.White
        frmMain.clb_mbc91_CH3.Enabled = True
        frmMain.clb_mbc91_CH3.BackColor = Color.White
        frmMain.clb_mbc91_CH4.Enabled = True
        frmMain.clb_mbc91_CH4.BackColor = Color.White

    End Sub

    ''' <summary>
    ''' Shows MMArt on the four type lists and the status pictures. For each channel whose bit is
    ''' set, item 1 is checked and the even-numbered ASM picture is shown; otherwise item 0 is
    ''' checked and the odd-numbered picture is shown. Example: MMArt "&amp;H11" is 17, with bits 1
    ''' and 16 set, so channels 1 and 3 show item 1 and pictures 02 and 06.
    ''' </summary>
    Public Sub mbc91_tabpage_typ()
        ' 1.ART = 1
        If (Val(ModulGlobal(AktTyp, AktNr).mbc91.MMArt) And 1) Then
            frmMain.clb_mbc91_CH1.SetItemChecked(1, True)
            frmMain.clb_mbc91_CH1.SetItemChecked(0, False)
            frmMain.pic_Status_ASM02.Visible = True
            frmMain.pic_Status_ASM01.Visible = False
        Else
            frmMain.clb_mbc91_CH1.SetItemChecked(1, False)
            frmMain.clb_mbc91_CH1.SetItemChecked(0, True)
            frmMain.pic_Status_ASM01.Visible = True
            frmMain.pic_Status_ASM02.Visible = False
        End If
        ' 2.ART = 4
        If (Val(ModulGlobal(AktTyp, AktNr).mbc91.MMArt) And 4) Then
            frmMain.clb_mbc91_CH2.SetItemChecked(1, True)
            frmMain.clb_mbc91_CH2.SetItemChecked(0, False)
            frmMain.pic_Status_ASM04.Visible = True
            frmMain.pic_Status_ASM03.Visible = False
        Else
            frmMain.clb_mbc91_CH2.SetItemChecked(1, False)
            frmMain.clb_mbc91_CH2.SetItemChecked(0, True)
            frmMain.pic_Status_ASM03.Visible = True
            frmMain.pic_Status_ASM04.Visible = False
        End If
        '3.ART = 16
        If (Val(ModulGlobal(AktTyp, AktNr).mbc91.MMArt) And 16) Then
            frmMain.clb_mbc91_CH3.SetItemChecked(1, True)
            frmMain.clb_mbc91_CH3.SetItemChecked(0, False)
            frmMain.pic_Status_ASM06.Visible = True
            frmMain.pic_Status_ASM05.Visible = False
        Else
            frmMain.clb_mbc91_CH3.SetItemChecked(1, False)
            frmMain.clb_mbc91_CH3.SetItemChecked(0, True)
            frmMain.pic_Status_ASM05.Visible = True
            frmMain.pic_Status_ASM06.Visible = False
        End If
        '4.ART = 64
        If (Val(ModulGlobal(AktTyp, AktNr).mbc91.MMArt) And 64) Then
            frmMain.clb_mbc91_CH4.SetItemChecked(1, True)
            frmMain.clb_mbc91_CH4.SetItemChecked(0, False)
            frmMain.pic_Status_ASM08.Visible = True
            frmMain.pic_Status_ASM07.Visible = False
        Else
            frmMain.clb_mbc91_CH4.SetItemChecked(1, False)
            frmMain.clb_mbc91_CH4.SetItemChecked(0, True)
            frmMain.pic_Status_ASM07.Visible = True
            frmMain.pic_Status_ASM08.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Serves all four timing fields. The caller passes the control and the timing value it edits,
    ''' and the control's value is written into that ByRef argument. Nothing is stored while
    ''' FLAG_Edit_Enable is False.
    ''' </summary>
    Public Sub mbc91_tabpage_TimeSet(ByRef nud As Object, ByRef timing As Object)
        If FLAG_Edit_Enable = True Then
            mbc91_tabpage_sperren(0)
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)


            FLAG_Prog_Index = PROG_INDEX_MMTiming
            timing = nud.value
            nud.BackColor = Color.Wheat
        End If
    End Sub

    ''' <summary>
    ''' Stores the multimaster address as "&amp;h" followed by four hex digits, the form that
    ''' mbc91_Update splits into the high and low slots.
    ''' </summary>
    Public Sub mbc91_tabpage_AddrSet()
        If FLAG_Edit_Enable = True Then
            FLAG_Prog_Index = PROG_INDEX_MMAddr
            mbc91_tabpage_sperren(1)

            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)


            ModulGlobal(AktTyp, AktNr).mbc91.MMAddr = "&h" & FormHEX("0", 4, frmMain.nud_mbc91_MMAddr.Value)
            frmMain.nud_mbc91_MMAddr.BackColor = Color.Wheat
            ' Each channel's shown address is the multimaster address minus &H3000 plus the
            ' channel number. Example: &H33FC is 13308, and 13308 - 12288 + 1 gives 1021 for
            ' channel 1, up to 1024 for channel 4.
            frmMain.txt_mbc91_CH1_Addr.Text = Val("&H" & Hex(frmMain.nud_mbc91_MMAddr.Value)) - &H3000 + 1   'Offset 1 má_e_ig 4092
            frmMain.txt_mbc91_CH2_Addr.Text = Val("&H" & Hex(frmMain.nud_mbc91_MMAddr.Value)) - &H3000 + 2   'Offset 1 má_e_ig 4092
            frmMain.txt_mbc91_CH3_Addr.Text = Val("&H" & Hex(frmMain.nud_mbc91_MMAddr.Value)) - &H3000 + 3   'Offset 1 má_e_ig 4092
            frmMain.txt_mbc91_CH4_Addr.Text = Val("&H" & Hex(frmMain.nud_mbc91_MMAddr.Value)) - &H3000 + 4   'Offset 1 má_e_ig 4092
        End If
    End Sub

    ''' <summary>
    ''' As on the mbc-83 page: the two items of a channel's type list act like option buttons, and the
    ''' chosen index goes into that channel's bit of MMArt (1, 4, 16 or 64 for channels 1 to 4, as
    ''' mbc91_tabpage_typ reads them). A SelectedIndex of -1 stores nothing.
    ''' </summary>
    Public Sub mbc91_tabpage_NutzungSet(ByRef nud As Object, ByVal channel As Integer)
        Dim NudIndex As Integer = nud.SelectedIndex
        ' Channels 1 to 4 use bits 0, 2, 4 and 6; for example, channel 3 gives 4 ^ 2 = 16.
        Dim Bit As Integer = 4 ^ (channel - 1)

        If FLAG_Edit_Enable = False Or NudIndex = -1 Then Exit Sub

        FLAG_Prog_Index = PROG_INDEX_MMArt
        mbc91_tabpage_sperren(4)
        frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

        ' The list has two items, so 1 - NudIndex is the other item and exactly one stays checked.
        nud.SetItemChecked(NudIndex, True)
        nud.SetItemChecked(1 - NudIndex, False)
        nud.BackColor = Color.Wheat
        ' Back to -1, so that a second click on the same item is seen again.
        nud.ClearSelected()
        ' Clears the channel's bit, sets it again when item 1 was chosen, and stores the result as
        ' two hex digits. Example: with MMArt "&H05", channel 2 and item 0, Bit is 4 and (5 And
        ' Not 4) Or 0 = 1, stored as "&H01".
        ModulGlobal(AktTyp, AktNr).mbc91.MMArt = "&H" & FormHEX("0", 2, (Val(ModulGlobal(AktTyp, AktNr).mbc91.MMArt) And Not Bit) Or Bit * NudIndex)
    End Sub

    ''' <summary>
    ''' Takes the Aus value unscaled. mbc91_Update sends it divided by 10 and mbc91_parameter_fill
    ''' multiplies by 10 on reading, so 1000 travels as byte 100, hex "64". Only multiples of 10 up
    ''' to 2550 fit in two hex digits.
    ''' </summary>
    Public Sub mbc91_tabpage_AusSet()
        If FLAG_Edit_Enable = True Then
            FLAG_Prog_Index = PROG_INDEX_MMAus
            mbc91_tabpage_sperren(2)
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

            ModulGlobal(AktTyp, AktNr).mbc91.MMAus = frmMain.nud_mbc91_Aus.Value
            frmMain.nud_mbc91_Aus.BackColor = Color.Wheat
        End If
    End Sub

    ''' <summary>
    ''' Unlike Aus and the timings, Rueck is sent and read back without scaling, so the byte holds
    ''' the control value directly.
    ''' </summary>
    Public Sub mbc91_tabpage_RueckSet()
        If FLAG_Edit_Enable = True Then
            FLAG_Prog_Index = PROG_INDEX_MMRueck
            mbc91_tabpage_sperren(3)
            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)
            ModulGlobal(AktTyp, AktNr).mbc91.MMRueck = frmMain.nud_mbc91_Rueck.Value

            frmMain.nud_mbc91_Rueck.BackColor = Color.Wheat
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected module's settings into the page. Each NumericUpDown assignment sits in a
    ''' Try because the control throws when a value lies outside its Minimum and Maximum. The Catch
    ''' puts in the same default that mbc91_init uses.
    ''' </summary>
    Public Sub mbc91_tabpage_Werte_Show()
        Try
            frmMain.nud_mbc91_MMAddr.Value = Val(ModulGlobal(AktTyp, AktNr).mbc91.MMAddr)
        Catch ex As Exception
            frmMain.nud_mbc91_MMAddr.Value = Val(MM_New)
        End Try
        ' The channel addresses follow whatever value the control ended up with, including the
        ' fallback.
        frmMain.txt_mbc91_CH1_Addr.Text = Val("&H" & Hex(frmMain.nud_mbc91_MMAddr.Value)) - &H3000 + 1   'Offset 1 má_e_ig 4092
        frmMain.txt_mbc91_CH2_Addr.Text = Val("&H" & Hex(frmMain.nud_mbc91_MMAddr.Value)) - &H3000 + 2   'Offset 1 má_e_ig 4092
        frmMain.txt_mbc91_CH3_Addr.Text = Val("&H" & Hex(frmMain.nud_mbc91_MMAddr.Value)) - &H3000 + 3   'Offset 1 má_e_ig 4092
        frmMain.txt_mbc91_CH4_Addr.Text = Val("&H" & Hex(frmMain.nud_mbc91_MMAddr.Value)) - &H3000 + 4   'Offset 1 má_e_ig 4092

        Try
            frmMain.nud_mbc91_Aus.Value = Val(ModulGlobal(AktTyp, AktNr).mbc91.MMAus)
        Catch ex As Exception
            frmMain.nud_mbc91_Aus.Value = 1000
        End Try
        Try
            frmMain.nud_mbc91_Rueck.Value = Val(ModulGlobal(AktTyp, AktNr).mbc91.MMRueck)
        Catch ex As Exception
            frmMain.nud_mbc91_Rueck.Value = 0
        End Try
        '1
        Try
            frmMain.nud_mbc91_CH1_TIO.Value = Val(ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_1)
        Catch ex As Exception
            frmMain.nud_mbc91_CH1_TIO.Value = Val(MMTiming_New)
        End Try
        Try
            frmMain.nud_mbc91_CH2_TIO.Value = Val(ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_2)
        Catch ex As Exception
            frmMain.nud_mbc91_CH2_TIO.Value = Val(MMTiming_New)
        End Try
        Try
            frmMain.nud_mbc91_CH3_TIO.Value = Val(ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_3)
        Catch ex As Exception
            frmMain.nud_mbc91_CH3_TIO.Value = Val(MMTiming_New)
        End Try
        Try
            frmMain.nud_mbc91_CH4_TIO.Value = Val(ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_4)
        Catch ex As Exception
            frmMain.nud_mbc91_CH4_TIO.Value = Val(MMTiming_New)
        End Try

        ' The type lists are not NumericUpDowns, so mbc91_tabpage_typ sets them from the MMArt
        ' bits.
        mbc91_tabpage_typ()
        frmMain.Register_Modul_Aktorstellung_Show()

    End Sub

    ''' <summary>
    ''' Encodes the block named by FLAG_Prog_Index into its SYS_ARRAY slots as hex strings, unlocks
    ''' the page, and hands the first slot, last slot and EEPROM code to frmMain.COMUpdateStart.
    ''' Only one block is pending at a time, because each ...Set handler locks the other blocks'
    ''' controls until this runs.
    ''' </summary>
    Public Sub mbc91_Update()

        Dim von As Integer = 0
        Dim bis As Integer = 0

        Dim eeaddr As String = ""

        ' The address uses two slots. Mid from position 3 skips "&H" or "&h", so the default
        ' "&H33FC" gives "33" for the high slot and "FC" for the low slot.
        If FLAG_Prog_Index = PROG_INDEX_MMAddr Then
            von = MBC_91_MM_H
            bis = MBC_91_MM_L
            eeaddr = EE_91_MMAddr
            mbc91_tabpage_aktivieren()
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_MM_H) = Mid(ModulGlobal(AktTyp, AktNr).mbc91.MMAddr, 3, 2)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_MM_L) = Right(ModulGlobal(AktTyp, AktNr).mbc91.MMAddr, 2)
        End If

        ' Timing uses slots MBC_91_S_ZEIT to +3, one per channel, with each value divided by 10;
        ' the default 10 is sent as 1.
        If FLAG_Prog_Index = PROG_INDEX_MMTiming Then
            von = MBC_91_S_ZEIT
            bis = MBC_91_S_ZEIT + MBC_91_L_ZEIT - 1
            eeaddr = EE_91_MM_TIMING
            mbc91_tabpage_aktivieren()
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_S_ZEIT) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_1 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_S_ZEIT + 1) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_2 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_S_ZEIT + 2) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_3 / 10)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_S_ZEIT + 3) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_4 / 10)
        End If

        ' Aus uses one slot and is divided by 10 like the timings; Rueck below is sent unscaled.
        If FLAG_Prog_Index = PROG_INDEX_MMAus Then
            von = MBC_91_AUS
            bis = MBC_91_AUS
            eeaddr = EE_91_AUS
            mbc91_tabpage_aktivieren()
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_AUS) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc91.MMAus / 10)
        End If

        If FLAG_Prog_Index = PROG_INDEX_MMRueck Then
            von = MBC_91_RUECK
            bis = MBC_91_RUECK
            eeaddr = EE_91_RUECK
            mbc91_tabpage_aktivieren()
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_RUECK) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc91.MMRueck)
        End If

        ' Right(…, 2) takes the two hex digits after "&H" written by mbc91_tabpage_NutzungSet, so
        ' "&H05" sends "05".
        If FLAG_Prog_Index = PROG_INDEX_MMArt Then
            von = MBC_91_MM_ART
            bis = MBC_91_MM_ART
            eeaddr = EE_91_MM_ART
            mbc91_tabpage_aktivieren()
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_MM_ART) = Right(ModulGlobal(AktTyp, AktNr).mbc91.MMArt, 2)
        End If

        ' If FLAG_Prog_Index matches none of the five indexes, COMUpdateStart is still called with
        ' 0, 0 and an empty address.
        frmMain.COMUpdateStart(von, bis, eeaddr)
    End Sub

    ''' <summary>
    ''' Reverses mbc91_Update. It rebuilds the structure from the SYS_ARRAY hex strings, prefixing
    ''' "&amp;H" to the string fields and scaling Aus and the timings back up by 10. Convert.ToInt32
    ''' with base 16 throws when a slot holds text that is not a hex number.
    ''' </summary>
    Public Sub mbc91_parameter_fill()
        ' Example: slots "33" and "FC" give "&H33FC", which mbc91_tabpage_Werte_Show reads with
        ' Val.
        ModulGlobal(AktTyp, AktNr).mbc91.MMAddr = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_MM_H) & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_MM_L)
        ModulGlobal(AktTyp, AktNr).mbc91.MMValue = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_MM)
        ModulGlobal(AktTyp, AktNr).mbc91.MMArt = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_MM_ART)

        ModulGlobal(AktTyp, AktNr).mbc91.MMAus = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_AUS), 16) * 10
        ModulGlobal(AktTyp, AktNr).mbc91.MMRueck = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_RUECK), 16)

        ' Example: a timing slot "01" is read as 1 and becomes 10, the default timing.
        ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_1 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_S_ZEIT), 16) * 10
        ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_2 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_S_ZEIT + 1), 16) * 10
        ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_3 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_S_ZEIT + 2), 16) * 10
        ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_4 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_91_S_ZEIT + 3), 16) * 10
    End Sub

End Module
