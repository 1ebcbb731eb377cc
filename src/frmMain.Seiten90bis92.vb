' Event handlers for the module pages of the main form, each working on the module that AktTyp and
' AktNr select in ModulGlobal. Numeric and checked-list handlers hand the changed control, and for
' timing values the matching field of that module's record, to a per-type helper. The Refresh,
' Verwerfen and Update buttons dispatch on the module's ModulBezeichner string to a per-type
' routine. Refresh and Verwerfen then start a COM refresh over a range taken from entry 0 of the
' current type. Reset and Loeschen change ModulStatus and redraw both the actuator view and the
' tree icon, while the keyboard routines build switch messages from an address split into two
' space-separated pairs.
Imports FENVEZO.utils
Imports FENVEZO.definitionen
Partial Public Class frmMain
    Inherits Form

#Region "Modulbehandlung"

#Region "Command Buttons"
#Region "mbc-90 Timing"
    ''' <summary>
    ''' Every timing handler here follows one pattern: the changed control and the matching S88VZ_nn
    ''' field of the selected module's mbc90 record go to mbc90_tabpage_TimeSet. Adding a point
    ''' therefore needs a control, a field and a handler pairing them by the same two-digit suffix.
    ''' </summary>
    Private Sub Register_nud_mbc90_T_P03_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P03.ValueChanged
        ' ModulGlobal is indexed with AktTyp and AktNr as they stand when the event fires, so the
        ' record touched is whichever module is selected at that moment.
        mbc90_tabpage_TimeSet(nud_mbc90_T_P03, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_03)
    End Sub

    Private Sub Register_nud_mbc90_T_P04_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P04.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P04, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_04)
    End Sub

    Private Sub Register_nud_mbc90_T_P05_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P05.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P05, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_05)
    End Sub

    Private Sub Register_nud_mbc90_T_P06_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P06.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P06, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_06)
    End Sub

    Private Sub Register_nud_mbc90_T_P07_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P07.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P07, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_07)
    End Sub

    Private Sub Register_nud_mbc90_T_P08_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P08.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P08, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_08)
    End Sub

    Private Sub Register_nud_mbc90_T_P09_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P09.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P09, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_09)
    End Sub

    Private Sub Register_nud_mbc90_T_P10_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P10.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P10, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_10)
    End Sub

    Private Sub Register_nud_mbc90_T_P11_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P11.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P11, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_11)
    End Sub

    Private Sub Register_nud_mbc90_T_P12_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P12.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P12, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_12)
    End Sub

    Private Sub Register_nud_mbc90_T_P13_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P13.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P13, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_13)
    End Sub

    Private Sub Register_nud_mbc90_T_P14_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P14.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P14, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_14)
    End Sub

    Private Sub Register_nud_mbc90_T_P15_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P15.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P15, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_15)
    End Sub

    Private Sub Register_nud_mbc90_T_P16_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc90_T_P16.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P16, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_16)
    End Sub
#End Region

#Region "mbc-091 Märklin Adresse"
    ''' <summary>
    ''' The address, output and feedback handlers pass no arguments, unlike the timeout and timing
    ''' handlers, so the helper alone decides which control and which record it uses.
    ''' </summary>
    Private Sub Register_nud_mbc91_MMAddr_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc91_MMAddr.ValueChanged
        mbc91_tabpage_AddrSet()
    End Sub
#End Region

#Region "mbc-091 Ausgang"
    Private Sub Register_nud_mbc91_Aus_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc91_Aus.ValueChanged
        mbc91_tabpage_AusSet()
    End Sub
#End Region

#Region "mbc-091 Rückmeldung"
    Private Sub Register_nud_mbc91_Rueck_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc91_Rueck.ValueChanged
        mbc91_tabpage_RueckSet()
    End Sub
#End Region

#Region "mbc-091 Timeout"
    Private Sub Register_nud_mbc91_TIO_CH1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc91_CH1_TIO.ValueChanged
        ' Channel n's timeout control is paired with MMTiming_n; the CH1 to CH4 suffixes must
        ' match on both sides or a change would be handed over with another channel's field.
        mbc91_tabpage_TimeSet(nud_mbc91_CH1_TIO, ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_1)
    End Sub

    Private Sub Register_nud_mbc91_TIO_CH2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc91_CH2_TIO.ValueChanged
        mbc91_tabpage_TimeSet(nud_mbc91_CH2_TIO, ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_2)
    End Sub

    Private Sub Register_nud_mbc91_TIO_CH3_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc91_CH3_TIO.ValueChanged
        mbc91_tabpage_TimeSet(nud_mbc91_CH3_TIO, ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_3)
    End Sub

    Private Sub Register_nud_mbc91_TIO_CH4_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc91_CH4_TIO.ValueChanged
        mbc91_tabpage_TimeSet(nud_mbc91_CH4_TIO, ModulGlobal(AktTyp, AktNr).mbc91.MMTiming_4)
    End Sub
#End Region

#Region "mbc-091 Typ"
    ''' <summary>
    ''' As on the mbc-83 page, the number passed is the channel, 1 to 4.
    ''' </summary>
    Private Sub Register_mbc91_clb_CH1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles clb_mbc91_CH1.SelectedIndexChanged
        mbc91_tabpage_NutzungSet(clb_mbc91_CH1, 1)
    End Sub

    Private Sub Register_mbc91_clb_CH2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles clb_mbc91_CH2.SelectedIndexChanged
        mbc91_tabpage_NutzungSet(clb_mbc91_CH2, 2)
    End Sub

    Private Sub Register_mbc91_clb_CH3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles clb_mbc91_CH3.SelectedIndexChanged
        mbc91_tabpage_NutzungSet(clb_mbc91_CH3, 3)
    End Sub

    Private Sub Register_mbc91_clb_CH4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles clb_mbc91_CH4.SelectedIndexChanged
        mbc91_tabpage_NutzungSet(clb_mbc91_CH4, 4)
    End Sub
#End Region

#Region "mbc-92 Märklin Adresse"
    ''' <summary>
    ''' The mbc-92 page splits its address settings: MMLok and MMSpeed each have their own
    ''' parameterless setter, while S88ModNr below goes to mbc92_tabpage_AddrSet.
    ''' </summary>
    Private Sub Register_nud_mbc92_mmlok_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc92_MMLok.ValueChanged
        mbc92_tabpage_MM_Set()
    End Sub

    Private Sub Register_nud_mbc92_MMSpeed_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc92_MMSpeed.ValueChanged
        mbc92_tabpage_MMSpeed_Set()
    End Sub

#End Region


    Private Sub Register_nud_mbc92_S88ModNr_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc92_S88ModNr.ValueChanged
        mbc92_tabpage_AddrSet()
    End Sub

    ''' <summary>
    ''' The mbc92 timing points start at P01 and pair with S88VZ_01 onward in the mbc92 record,
    ''' using the same control-plus-field call shape as the mbc90 handlers but through
    ''' mbc92_tabpage_TimeSet.
    ''' </summary>
    Private Sub Register_nud_mbc92_T_P01_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc92_T_P01.ValueChanged
        mbc92_tabpage_TimeSet(nud_mbc92_T_P01, ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_01)
    End Sub

    Private Sub Register_nud_mbc92_T_P02_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc92_T_P02.ValueChanged
        mbc92_tabpage_TimeSet(nud_mbc92_T_P02, ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_02)
    End Sub

    Private Sub Register_nud_mbc92_T_P03_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc92_T_P03.ValueChanged
        mbc92_tabpage_TimeSet(nud_mbc92_T_P03, ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_03)
    End Sub

    Private Sub Register_nud_mbc92_T_P04_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc92_T_P04.ValueChanged
        mbc92_tabpage_TimeSet(nud_mbc92_T_P04, ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_04)
    End Sub

    Private Sub Register_nud_mbc92_T_P05_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc92_T_P05.ValueChanged
        mbc92_tabpage_TimeSet(nud_mbc92_T_P05, ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_05)
    End Sub

    Private Sub Register_nud_mbc92_T_P06_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_mbc92_T_P06.ValueChanged
        mbc92_tabpage_TimeSet(nud_mbc92_T_P06, ModulGlobal(AktTyp, AktNr).mbc92.S88VZ_06)
    End Sub


    ''' <summary>
    ''' Rebuilds the page for the selected module, then starts a COM refresh. The tests are separate
    ''' Ifs, not ElseIf, so all thirteen comparisons run, but as ModulBezeichner is one string at
    ''' most one matches. An identifier outside mbc-80 to mbc-92 rebuilds no page, yet the refresh
    ''' still starts. Its range runs from MBC_ALLG_START to ModulIOEnde of entry 0 of the current
    ''' type, not of AktNr, so the end bound is shared by every module of that type.
    ''' </summary>
    Private Sub Register_btnRefresh_Click(sender As System.Object, _
                                        e As System.EventArgs) _
                                        Handles btn_ControlRefresh.Click
        'Daten aktualisieren
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-80" Then mbc80_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-81" Then mbc81_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-82" Then mbc82_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-83" Then mbc83_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-84" Then mbc84_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-85" Then mbc85_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-86" Then mbc86_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-87" Then mbc87_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-88" Then mbc88_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-89" Then mbc89_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-90" Then mbc90_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-91" Then mbc91_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-92" Then mbc92_tabpage_aktivieren()

        'Abarbeiten starten
        COMRefreshStart(MBC_ALLG_START, ModulGlobal(AktTyp, 0).ModulIOEnde)
    End Sub

    ''' <summary>
    ''' Same dispatch as the Refresh handler, but the refresh it starts begins at ModulIOStart of
    ''' entry 0 of the type instead of MBC_ALLG_START, with the same ModulIOEnde end bound.
    ''' </summary>
    Private Sub Register_btnVerwerfen_Click(sender As System.Object, _
                                            e As System.EventArgs) _
                                            Handles btn_ControlVerwerfen.Click
        ' While FLAG_Prog_Index equals PROG_INDEX_Upgrade, this button only stops the upgrade and
        ' leaves through Exit Sub, so in that state no page is rebuilt and no refresh starts.
        If FLAG_Prog_Index = PROG_INDEX_Upgrade Then COMUpgradeStop() : Exit Sub
        'Anzeige aktualisieren
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-80" Then mbc80_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-81" Then mbc81_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-82" Then mbc82_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-83" Then mbc83_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-84" Then mbc84_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-85" Then mbc85_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-86" Then mbc86_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-87" Then mbc87_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-88" Then mbc88_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-89" Then mbc89_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-90" Then mbc90_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-91" Then mbc91_tabpage_aktivieren()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-92" Then mbc92_tabpage_aktivieren()

        'Abarbeiten starten
        COMRefreshStart(ModulGlobal(AktTyp, 0).ModulIOStart, ModulGlobal(AktTyp, 0).ModulIOEnde)
    End Sub


    ''' <summary>
    ''' Dispatches to the per-type Update routine by the same ModulBezeichner tests. Unlike Refresh,
    ''' it starts no COM refresh here, and an unlisted identifier does nothing at all.
    ''' </summary>
    Private Sub Register_btnUpdate_Click(sender As System.Object, _
                                         e As System.EventArgs) _
                                         Handles btn_ControlUpdate.Click
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-80" Then mbc80_Update()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-81" Then mbc81_Update()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-82" Then mbc82_Update()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-83" Then mbc83_Update()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-84" Then mbc84_Update()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-85" Then mbc85_Update()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-86" Then mbc86_Update()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-87" Then mbc87_Update()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-88" Then mbc88_Update()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-89" Then mbc89_Update()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-90" Then mbc90_Update()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-91" Then mbc91_Update()
        If ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-92" Then mbc92_Update()
    End Sub

    Private Sub Register_btnUpgrade_Click(sender As System.Object, _
                                          e As System.EventArgs) _
                                          Handles btn_ControlUpgrade.Click
        ' Besides this call, the only upgrade handling in this file is the COMUpgradeStop call in
        ' the Verwerfen handler.
        COMUpgradeButton()
    End Sub


    Private Sub Register_btnReset_Click(sender As System.Object, _
                                        e As System.EventArgs) _
                                        Handles btn_ControlReset.Click
        ' The reset message is MsgReset followed directly by the module's ModulMsgGUiD, with no
        ' separator added here. The status is set right after sending, without waiting for any
        ' reply, so the redraw below already shows the new status.
        COMMsgSend(MsgReset & ModulGlobal(AktTyp, AktNr).ModulMsgGUiD)
        ModulGlobal(AktTyp, AktNr).ModulStatus = 4

        'Icon, der Module in der Strukturansicht aktualisieren
        Register_Modul_Aktorstellung_Show()
        ' The two Boolean arguments are False, True here and True, True in the Loeschen handler;
        ' they are the only difference between the icon updates of the two buttons.
        Strukturbaum_MenueIconChange(ModulGlobal(AktTyp, AktNr), False, True)
    End Sub

    Private Sub Register_btnLoeschen_Click(sender As System.Object, _
                                           e As System.EventArgs) _
                                           Handles btn_ControlLoeschen.Click
        ' Disabling the button first keeps a second click from repeating the marking until other
        ' code enables it again. Unlike Reset, no message is sent; only ModulStatus changes, to 5,
        ' before the same two redraws.
        btn_ControlLoeschen.Enabled = False
        ModulGlobal(AktTyp, AktNr).ModulStatus = 5

        'Icon, der Module in der Strukturansicht aktualisieren
        Register_Modul_Aktorstellung_Show()
        Strukturbaum_MenueIconChange(ModulGlobal(AktTyp, AktNr), True, True)
    End Sub
#End Region


#End Region

#Region "Register: Keyboard Buttons"


    ''' <summary>
    ''' Sends two switch messages for the same address, first with Strom_ein appended, then with
    ''' Strom_aus. The suffixes are appended with no separator, so each must bring its own leading
    ''' space, as the literal in the R1 handler does.
    ''' </summary>
    Private Sub Register_btnTest_send(ByVal Nummer As Integer, _
                                      ByVal Strom_ein As String, _
                                      ByVal Strom_aus As String)
        Dim temp As String

        ' Mid is 1-based: characters 1-2 and 3-4 of temp become two pairs split by a space, so a
        ' temp of 1A2B gives an address part of 1A 2B. If temp were shorter than four characters,
        ' Mid would yield a short or empty part rather than raise an error.
        temp = FormHEX("0", 4, Nummer)
        COMMsgSend(MsgSwitchCS2 & Mid(temp, 1, 2) & " " & Mid(temp, 3, 2) & Strom_ein)
        COMMsgSend(MsgSwitchCS2 & Mid(temp, 1, 2) & " " & Mid(temp, 3, 2) & Strom_aus)
    End Sub

    ''' <summary>
    ''' Handled on MouseDown, so the message goes out as soon as the button is pressed rather than
    ''' on release.
    ''' </summary>
    Private Sub Register_btnTestR1_MouseDown(sender As Object, _
                                             e As System.Windows.Forms.MouseEventArgs) _
                                             Handles btn_KeyboardR1.MouseDown

        Dim MMAddr As String
        MMAddr = Register_Get_MMAddr(0, AktTyp, AktNr)
        ' Unlike Register_btnTest_send, the pairs come from characters 3-4 and 5-6 of the returned
        ' string, skipping its first two, so for abcdef the message carries cd ef. The fixed
        ' suffix is sent once, with no second message.
        COMMsgSend(MsgSwitchCS2 & Mid(MMAddr, 3, 2) & " " & Mid(MMAddr, 5, 2) & " 00 01 00 00")

        ' Reapplying SelNode and calling Select hands focus back to the tree view, so the press
        ' leaves neither the tree selection changed nor focus on the button.
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub


#End Region
End Class
