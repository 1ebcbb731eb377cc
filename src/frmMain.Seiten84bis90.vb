' Connects the settings controls on the tab pages for module kinds 84 to 90 to their update
' routines, and each handler only forwards the event. Numeric fields, selection lists and buttons
' each call a routine for their kind, named after its tab page. Handlers for value controls pass
' the control together with a field of ModulGlobal(AktTyp, AktNr), so AktTyp and AktNr must
' already select the module being edited before any control changes. Two buttons open frmWinkel
' and frmLoks instead of writing module data. All binding comes from Handles clauses, so no
' AddHandler calls are needed.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "MBC -84"

    ''' <summary>
    ''' A NumericUpDown raises ValueChanged whenever its value changes, whether the user edits it or
    ''' code assigns Value. Filling these controls from a stored module therefore calls
    ''' mbc84_tabpage_ServoSet, just as a user edit does.
    ''' </summary>
    Private Sub Register_nud_mbc84_Rechts_CH3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc84_Rechts_CH3.ValueChanged
        ' ModulGlobal(AktTyp, AktNr) is evaluated when the event fires. The servo field passed
        ' therefore belongs to whichever module AktTyp and AktNr select at that moment, not when
        ' the form was created.
        mbc84_tabpage_ServoSet(nud_mbc84_Rechts_CH3, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R3)
    End Sub

    ''' <summary>
    ''' Left and right channel controls share one pattern: the control and the MMServo_L or
    ''' MMServo_R field with the same channel number go to one shared routine, for example Links_CH4
    ''' with MMServo_L4.
    ''' </summary>
    Private Sub Register_nud_mbc84_Links_CH4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc84_Links_CH4.ValueChanged
        mbc84_tabpage_ServoSet(nud_mbc84_Links_CH4, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L4)
    End Sub

    Private Sub Register_nud_mbc84_Rechts_CH4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc84_Rechts_CH4.ValueChanged
        ' These handlers do no range checking. Any limit on the value comes from the control's own
        ' bounds or from mbc84_tabpage_ServoSet.
        mbc84_tabpage_ServoSet(nud_mbc84_Rechts_CH4, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R4)
    End Sub

    ''' <summary>
    ''' Step controls pair channel n with field MMServo_nVZ, for example Step_CH3 with MMServo_3VZ,
    ''' and use the same routine as the left and right controls.
    ''' </summary>
    Private Sub Register_nud_mbc84_Step_CH1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc84_Step_CH1.ValueChanged
        mbc84_tabpage_ServoSet(nud_mbc84_Step_CH1, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_1VZ)
    End Sub

    Private Sub Register_nud_mbc84_Step_CH2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc84_Step_CH2.ValueChanged
        mbc84_tabpage_ServoSet(nud_mbc84_Step_CH2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_2VZ)
    End Sub

    Private Sub Register_nud_mbc84_Step_CH3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc84_Step_CH3.ValueChanged
        mbc84_tabpage_ServoSet(nud_mbc84_Step_CH3, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_3VZ)
    End Sub

    Private Sub Register_nud_mbc84_Step_CH4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc84_Step_CH4.ValueChanged
        mbc84_tabpage_ServoSet(nud_mbc84_Step_CH4, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_4VZ)
    End Sub

    ''' <summary>
    ''' The Weg buttons pass a zero-based channel index to mbc84_tabpage_Servos_Show: CH1 gives 0
    ''' and CH4 gives 3. Keep that offset if more channels are added.
    ''' </summary>
    Private Sub Register_btn_mbc84_Weg_CH1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_mbc84_Weg_CH1.Click
        mbc84_tabpage_Servos_Show(0)
    End Sub

    Private Sub Register_btn_mbc84_Weg_CH2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_mbc84_Weg_CH2.Click
        ' Each button passes a fixed literal. A button wired to the wrong number would show the
        ' wrong channel and raise no error.
        mbc84_tabpage_Servos_Show(1)
    End Sub

    Private Sub Register_btn_mbc84_Weg_CH3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_mbc84_Weg_CH3.Click
        mbc84_tabpage_Servos_Show(2)
    End Sub

    Private Sub Register_btn_mbc84_Weg_CH4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_mbc84_Weg_CH4.Click
        mbc84_tabpage_Servos_Show(3)
    End Sub



    ''' <summary>
    ''' mbc84_tabpage_RueckSet takes no arguments, so the value it reads is fixed inside that
    ''' routine and not chosen here.
    ''' </summary>
    Private Sub Register_nud_mbc84_Rueck_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc84_Rueck.ValueChanged
        mbc84_tabpage_RueckSet()
    End Sub
#End Region

#Region "MBc - 85"
    ''' <summary>
    ''' Each of the eleven T_P controls pairs with the S88VZ field of the same number, from T_P01
    ''' with S88VZ_01 to T_P11 with S88VZ_11, in the mbc85 part of the current module entry.
    ''' </summary>
    Private Sub Register_nud_mbc85_T_P01_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_T_P01.ValueChanged
        mbc85_tabpage_TimeSet(nud_mbc85_T_P01, ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_01)
    End Sub

    Private Sub Register_nud_mbc85_T_P02_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_T_P02.ValueChanged
        mbc85_tabpage_TimeSet(nud_mbc85_T_P02, ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_02)
    End Sub

    Private Sub Register_nud_mbc85_T_P03_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_T_P03.ValueChanged
        mbc85_tabpage_TimeSet(nud_mbc85_T_P03, ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_03)
    End Sub

    Private Sub Register_nud_mbc85_T_P04_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_T_P04.ValueChanged
        mbc85_tabpage_TimeSet(nud_mbc85_T_P04, ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_04)
    End Sub

    Private Sub Register_nud_mbc85_T_P05_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_T_P05.ValueChanged
        mbc85_tabpage_TimeSet(nud_mbc85_T_P05, ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_05)
    End Sub

    Private Sub Register_nud_mbc85_T_P06_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_T_P06.ValueChanged
        mbc85_tabpage_TimeSet(nud_mbc85_T_P06, ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_06)
    End Sub

    Private Sub Register_nud_mbc85_T_P07_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_T_P07.ValueChanged
        mbc85_tabpage_TimeSet(nud_mbc85_T_P07, ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_07)
    End Sub

    Private Sub Register_nud_mbc85_T_P08_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_T_P08.ValueChanged
        mbc85_tabpage_TimeSet(nud_mbc85_T_P08, ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_08)
    End Sub

    Private Sub Register_nud_mbc85_T_P09_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_T_P09.ValueChanged
        mbc85_tabpage_TimeSet(nud_mbc85_T_P09, ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_09)
    End Sub

    Private Sub Register_nud_mbc85_T_P10_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_T_P10.ValueChanged
        mbc85_tabpage_TimeSet(nud_mbc85_T_P10, ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_10)
    End Sub

    Private Sub Register_nud_mbc85_T_P11_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_T_P11.ValueChanged
        mbc85_tabpage_TimeSet(nud_mbc85_T_P11, ModulGlobal(AktTyp, AktNr).mbc85.S88VZ_11)
    End Sub

    ''' <summary>
    ''' The module number, MM locomotive and MM speed controls each go to their own routine with no
    ''' arguments, not to the shared mbc85_tabpage_TimeSet.
    ''' </summary>
    Private Sub Register_nud_mbc85_S88ModNr_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_S88ModNr.ValueChanged
        mbc85_tabpage_AddrSet()
    End Sub

    Private Sub Register_nud_mbc85_mmlok_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_MMLok.ValueChanged
        mbc85_tabpage_MM_Set()
    End Sub

    Private Sub Register_nud_mbc85_MMSpeed_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc85_MMSpeed.ValueChanged
        mbc85_tabpage_MMSpeed_Set()
    End Sub

    ''' <summary>
    ''' Show opens frmWinkel modeless through the Visual Basic default instance, so the main form
    ''' stays usable while it is open. Nothing from the current module is passed from here.
    ''' </summary>
    Private Sub Register_btn_mbc85_Winkel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_mbc85_Winkel.Click
        frmWinkel.Show()
    End Sub

#End Region

#Region "MBC -86"
    ''' <summary>
    ''' mbc86 repeats the mbc85 layout with its own routines and the mbc86 part of the entry. It has
    ''' eight timing controls, T_P01 to T_P08, and no speed handler.
    ''' </summary>
    Private Sub nud_mbc86_S88ModNr_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc86_S88ModNr.ValueChanged
        mbc86_tabpage_AddrSet()
    End Sub

    ''' <summary>
    ''' As with mbc85, the control and its matching S88VZ field travel together, so the routine gets
    ''' both the new value and the place that holds it.
    ''' </summary>
    Private Sub nud_mbc86_T_P01_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc86_T_P01.ValueChanged
        mbc86_tabpage_TimeSet(nud_mbc86_T_P01, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_01)
    End Sub

    Private Sub nud_mbc86_T_P02_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc86_T_P02.ValueChanged
        mbc86_tabpage_TimeSet(nud_mbc86_T_P02, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_02)
    End Sub

    Private Sub nud_mbc86_T_P03_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc86_T_P03.ValueChanged
        mbc86_tabpage_TimeSet(nud_mbc86_T_P03, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_03)
    End Sub

    Private Sub nud_mbc86_T_P04_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc86_T_P04.ValueChanged
        mbc86_tabpage_TimeSet(nud_mbc86_T_P04, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_04)
    End Sub

    Private Sub nud_mbc86_T_P05_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc86_T_P05.ValueChanged
        mbc86_tabpage_TimeSet(nud_mbc86_T_P05, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_05)
    End Sub

    Private Sub nud_mbc86_T_P06_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc86_T_P06.ValueChanged
        mbc86_tabpage_TimeSet(nud_mbc86_T_P06, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_06)
    End Sub

    Private Sub nud_mbc86_T_P07_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc86_T_P07.ValueChanged
        mbc86_tabpage_TimeSet(nud_mbc86_T_P07, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_07)
    End Sub

    Private Sub nud_mbc86_T_P08_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc86_T_P08.ValueChanged
        mbc86_tabpage_TimeSet(nud_mbc86_T_P08, ModulGlobal(AktTyp, AktNr).mbc86.S88VZ_08)
    End Sub

    ''' <summary>
    ''' MMLok on mbc86 calls mbc86_tabpage_MM_Set, which is separate from the mbc85 routine with the
    ''' same kind of name. A change to one routine does not affect the other kind.
    ''' </summary>
    Private Sub nud_mbc86_MMLok_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc86_MMLok.ValueChanged
        mbc86_tabpage_MM_Set()
    End Sub
#End Region

#Region "MBC -87"
    ''' <summary>
    ''' The mbc87 page has one handler here, for the MM address, and it routes to
    ''' mbc87_tabpage_AddrSet with no arguments.
    ''' </summary>
    Private Sub Register_mbc87_nud_MMAddr_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc87_MMAddr.ValueChanged
        mbc87_tabpage_AddrSet()
    End Sub
#End Region

#Region "MBC - 88"
    Private Sub Register_nud_mbc88_s88Addr_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_S88ModNr.ValueChanged
        mbc88_tabpage_AddrSet()
    End Sub

    ''' <summary>
    ''' The selection event also fires when code changes the index, for example while loading a
    ''' module. In that case mbc88_tabpage_HalbmodulSet runs as well.
    ''' </summary>
    Private Sub cmb_mbc88_Halbmodul_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_mbc88_Halbmodul.SelectedIndexChanged
        mbc88_tabpage_HalbmodulSet()
    End Sub

    ''' <summary>
    ''' Timing controls pass the control and a field of the mbc88 part of the current entry to
    ''' mbc88_tabpage_TimeSet, in the same way as the other kinds.
    ''' </summary>
    Private Sub Register_nud_mbc88_T_P01_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P01.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P01, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_01)
    End Sub

    Private Sub Register_nud_mbc88_T_P02_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P02.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P02, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_02)
    End Sub

    Private Sub Register_nud_mbc88_T_P03_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P03.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P03, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_03)
    End Sub

    Private Sub Register_nud_mbc88_T_P04_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P04.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P04, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_04)
    End Sub

    Private Sub Register_nud_mbc88_T_P05_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P05.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P05, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_05)
    End Sub

    Private Sub Register_nud_mbc88_T_P06_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P06.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P06, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_06)
    End Sub

    Private Sub Register_nud_mbc88_T_P07_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P07.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P07, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_07)
    End Sub

    Private Sub Register_nud_mbc88_T_P08_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P08.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P08, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_08)
    End Sub

    Private Sub Register_nud_mbc88_T_P09_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P09.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P09, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_01)
    End Sub

    Private Sub Register_nud_mbc88_T_P10_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P10.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P10, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_02)
    End Sub

    Private Sub Register_nud_mbc88_T_P11_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P11.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P11, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_03)
    End Sub

    Private Sub Register_nud_mbc88_T_P12_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P12.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P12, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_04)
    End Sub

    Private Sub Register_nud_mbc88_T_P13_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P13.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P13, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_05)
    End Sub

    Private Sub Register_nud_mbc88_T_P14_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P14.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P14, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_06)
    End Sub

    Private Sub Register_nud_mbc88_T_P15_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P15.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P15, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_07)
    End Sub

    Private Sub Register_nud_mbc88_T_P16_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc88_T_P16.ValueChanged
        mbc88_tabpage_TimeSet(nud_mbc88_T_P16, ModulGlobal(AktTyp, AktNr).mbc88.S88VZ_08)
    End Sub
#End Region

#Region "MBC -89"

    ''' <summary>
    ''' The four lists A to D pass a one-based number, 1 for A and 4 for D, and pass AktTyp and
    ''' AktNr explicitly. The mbc84 buttons, by contrast, count from 0.
    ''' </summary>
    Private Sub Register_clb_mbc89_A_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clb_mbc89_A.SelectedIndexChanged
        mbc89_tabpage_Protokoll_Set(clb_mbc89_A, AktTyp, AktNr, 1)
    End Sub

    Private Sub Register_clb_mbc89_B_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clb_mbc89_B.SelectedIndexChanged
        mbc89_tabpage_Protokoll_Set(clb_mbc89_B, AktTyp, AktNr, 2)
    End Sub

    Private Sub Register_clb_mbc89_C_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clb_mbc89_C.SelectedIndexChanged
        mbc89_tabpage_Protokoll_Set(clb_mbc89_C, AktTyp, AktNr, 3)
    End Sub

    Private Sub Register_clb_mbc89_D_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clb_mbc89_D.SelectedIndexChanged
        mbc89_tabpage_Protokoll_Set(clb_mbc89_D, AktTyp, AktNr, 4)
    End Sub

    ''' <summary>
    ''' This handler is named Zentrale but is bound to clb_mbc89_Mapping, and it passes that list to
    ''' mbc89_tabpage_Mapping_Set.
    ''' </summary>
    Private Sub Register_clb_mbc89_Zentrale_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clb_mbc89_Mapping.SelectedIndexChanged
        mbc89_tabpage_Mapping_Set(clb_mbc89_Mapping, AktTyp, AktNr)
    End Sub

    ''' <summary>
    ''' The keyboard number goes to its own routine with no arguments, so the routine reads the
    ''' control itself and not a value passed from here.
    ''' </summary>
    Private Sub Register_mbc89_nud_keyboard_nr_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc89_keyboard_nr.ValueChanged
        mbc89_tabpage_Keyboard_Set()
    End Sub

    ''' <summary>
    ''' SW_1 and SW_2 both call the same mbc89_tabpage_SW_Set with no arguments, so the routine
    ''' cannot tell from its arguments which of the two changed.
    ''' </summary>
    Private Sub Register_mbc89_nud_SW_1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc89_SW_1.ValueChanged
        mbc89_tabpage_SW_Set()
    End Sub

    Private Sub Register_mbc89_nud_SW_2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc89_SW_2.ValueChanged
        mbc89_tabpage_SW_Set()
    End Sub

    ''' <summary>
    ''' The basis value and, below it, the I2C value each use their own routine with no arguments,
    ''' like the other single settings on this page.
    ''' </summary>
    Private Sub Register_mbc89_nud_basis_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc89_basis.ValueChanged
        mbc89_tabpage_Basis_Set()
    End Sub

    Private Sub Register_nud_mbc89_i2c_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc89_i2c.ValueChanged
        mbc89_tabpage_I2C_Set()
    End Sub


    ''' <summary>
    ''' Opens frmLoks modeless through its default instance. No module data is passed from here, so
    ''' anything it needs must come from shared state.
    ''' </summary>
    Private Sub Register_mbc89_btnLoks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_mbc89_Loks.Click
        frmLoks.Show()
    End Sub

#End Region

#Region "MBC - 90"
    ''' <summary>
    ''' mbc90 has a module-number handler and two timing controls, T_P01 and T_P02, bound to
    ''' S88VZ_01 and S88VZ_02 of the mbc90 part of the current entry.
    ''' </summary>
    Private Sub Register_nud_mbc90_S88ModNr_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc90_S88ModNr.ValueChanged
        mbc90_tabpage_AddrSet()
    End Sub

    Private Sub Register_nud_mbc90_T_P01_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc90_T_P01.ValueChanged
        ' ModulGlobal(AktTyp, AktNr) is read again at each event, so switching the selected module
        ' before editing sends these values to the new entry.
        mbc90_tabpage_TimeSet(nud_mbc90_T_P01, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_01)
    End Sub

    Private Sub Register_nud_mbc90_T_P02_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_mbc90_T_P02.ValueChanged
        mbc90_tabpage_TimeSet(nud_mbc90_T_P02, ModulGlobal(AktTyp, AktNr).mbc90.S88VZ_02)
    End Sub

#End Region

End Class
