' Shows the currently selected module, the entry of ModulGlobal at AktTyp and AktNr, on the
' register page of the main form. It fills the parameter text boxes, shows that module type's
' single parameter tab and paints the status LED picture boxes from a bitmask value.
' Register_Modul_Werte_Show is the entry point. With True it enables editing and refreshes the
' type tab, but only when ModulStatus is 2. With False it puts placeholders in the fields and
' locks the page. FLAG_Edit_Enable is shared state: these methods set it and clear it around
' control updates. Register_Modul_Aktorstellung_Show assigns the image fields that Register_Init
' loads, so its LED images only appear once Register_Init has run.
Option Explicit On
Option Strict On

Imports System
Imports System.IO.Ports

Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Öffentliche Sub/Functions "

    ''' <summary>
    ''' Puts the register into its idle state first, then loads the image resources into the shared
    ''' fields. The reset through Register_Modul_Werte_Show(False) therefore runs before any image
    ''' field has been filled here.
    ''' </summary>
    Public Sub Register_Init()

        'Diverse Betriebsparameter im Register Initialisieren
        '----------------------------------------------------
        Register_Modul_Werte_Show(False)
        ' Passes False for all six arguments. Register_Modul_Edit_Enable(False) makes this same
        ' call, and it has already been reached through Register_Modul_Werte_Show(False).
        Register_Modul_Buttons_Enable(False, False, False, False, False, False)
        rtb_MonitorReceived.Enabled = False
        ' The origin label starts with the Sprache.Sprachen entry for i_Mainfrm and i_None.
        lbl_MonitorNachrichtenherkunft.Text = Sprache.Sprachen(i_Mainfrm, i_None)

        'Bilder für Register ManagerModul einlesen   
        '------------------------------------------
        ImROT = My.Resources.img_rot
        ImGRUEN = My.Resources.img_gruen
        ImGRAU = My.Resources.img_grau
        ImGELB = My.Resources.img_gelb

        ImGLEIS = My.Resources.img_gleis
        ImMODUL = My.Resources.img_modul
        ImHAKEN = My.Resources.img_haken
        ImPUNKT = My.Resources.img_punkt
        ImKREUZ = My.Resources.img_kreuz
        ImDELETE = My.Resources.img_delete

        ' The list is cleared and then filled in a fixed order, so image indexes 0 to 5 are always
        ' GLEIS, MODUL, HAKEN, PUNKT, KREUZ and DELETE. Calling Register_Init again gives the same
        ' six entries instead of appending a second set, and anything that picks menu images by
        ' index depends on this order.
        MenueImage.Images.Clear()
        MenueImage.Images.Add(ImGLEIS)
        MenueImage.Images.Add(ImMODUL)
        MenueImage.Images.Add(ImHAKEN)
        MenueImage.Images.Add(ImPUNKT)
        MenueImage.Images.Add(ImKREUZ)
        MenueImage.Images.Add(ImDELETE)

        ' The mbc91 and mbc83 pages share the same Impuls and Wechsel image objects, and only the
        ' mbc83 page gets the StartUp image.
        ImImpuls = My.Resources.img_impuls
        ImWechsel = My.Resources.img_wechsel
        ImStartUp = My.Resources.img_startup
        pic_mbc91_Impuls.Image = ImImpuls
        pic_mbc91_Wechsel.Image = ImWechsel

        pic_mbc83_Impuls.Image = ImImpuls
        pic_mbc83_Wechsel.Image = ImWechsel
        pic_mbc83_Startup.Image = ImStartUp

        ' All eight ASM status boxes start with the same image field.
        ImX = My.Resources.img_x_black
        pic_Status_ASM01.Image = ImX
        pic_Status_ASM02.Image = ImX
        pic_Status_ASM03.Image = ImX
        pic_Status_ASM04.Image = ImX
        pic_Status_ASM05.Image = ImX
        pic_Status_ASM06.Image = ImX
        pic_Status_ASM07.Image = ImX
        pic_Status_ASM08.Image = ImX

    End Sub

    ''' <summary>
    ''' Removes all thirteen type pages and then, when show is True, adds back only the page whose
    ''' TypNr constant equals AktTyp. Removing everything first keeps pages from piling up over
    ''' repeated calls. For example, AktTyp = TypNr_mbc83 leaves tab_mbc83 as the only one of these
    ''' pages. If AktTyp matches no constant, no page is added, yet the control is still enabled.
    ''' </summary>
    Public Sub Register_Modul_TabParameter_Show(ByVal show As Boolean)
        tab_Module.Enabled = False
        tab_Module.TabPages.Remove(tab_mbc80)
        tab_Module.TabPages.Remove(tab_mbc81)
        tab_Module.TabPages.Remove(tab_mbc82)
        tab_Module.TabPages.Remove(tab_mbc83)
        tab_Module.TabPages.Remove(tab_mbc84)
        tab_Module.TabPages.Remove(tab_mbc85)
        tab_Module.TabPages.Remove(tab_mbc86)
        tab_Module.TabPages.Remove(tab_mbc87)
        tab_Module.TabPages.Remove(tab_mbc88)
        tab_Module.TabPages.Remove(tab_mbc89)
        tab_Module.TabPages.Remove(tab_mbc90)
        tab_Module.TabPages.Remove(tab_mbc91)
        tab_Module.TabPages.Remove(tab_mbc92)

        ' The control was disabled above and is enabled again only on this path, so show = False
        ' leaves it disabled with none of the thirteen pages.
        If (show = True) Then
            tab_Module.Enabled = True
            If (AktTyp = TypNr_mbc80) Then tab_Module.TabPages.Add(tab_mbc80)
            If (AktTyp = TypNr_mbc81) Then tab_Module.TabPages.Add(tab_mbc81)
            If (AktTyp = TypNr_mbc82) Then tab_Module.TabPages.Add(tab_mbc82)
            If (AktTyp = TypNr_mbc83) Then tab_Module.TabPages.Add(tab_mbc83)
            If (AktTyp = TypNr_mbc84) Then tab_Module.TabPages.Add(tab_mbc84)
            If (AktTyp = TypNr_mbc85) Then tab_Module.TabPages.Add(tab_mbc85)
            If (AktTyp = TypNr_mbc86) Then tab_Module.TabPages.Add(tab_mbc86)
            If (AktTyp = TypNr_mbc87) Then tab_Module.TabPages.Add(tab_mbc87)
            If (AktTyp = TypNr_mbc88) Then tab_Module.TabPages.Add(tab_mbc88)
            If (AktTyp = TypNr_mbc89) Then tab_Module.TabPages.Add(tab_mbc89)
            If (AktTyp = TypNr_mbc90) Then tab_Module.TabPages.Add(tab_mbc90)
            If (AktTyp = TypNr_mbc91) Then tab_Module.TabPages.Add(tab_mbc91)
            If (AktTyp = TypNr_mbc92) Then tab_Module.TabPages.Add(tab_mbc92)
        End If
    End Sub


    ''' <summary>
    ''' Switches the parameter, status and keyboard groups, the module tab control, the buttons and
    ''' FLAG_Edit_Enable together, so that FLAG_Edit_Enable ends up matching Enable.
    ''' </summary>
    Public Sub Register_Modul_Edit_Enable(ByVal Enable As Boolean)
        If (Enable = True) Then     'Aktivierung
            gb_Parameter.Enabled = True
            gb_Status.Enabled = True
            ' The keyboard flag is read from row 0 of the type found in the current module's
            ' ModulTyp, not from the current entry itself. When that flag is False, gb_Keyboard
            ' keeps whatever Enabled state it already had.
            If (ModulGlobal(ModulGlobal(AktTyp, AktNr).ModulTyp, 0).ModulKeyboard = True) Then gb_Keyboard.Enabled = True

            tab_Module.Enabled = True
            ' Only the first, fourth and fifth button arguments are True while editing is enabled.
            Register_Modul_Buttons_Enable(True, False, False, True, True, False)
            FLAG_Edit_Enable = True
        Else                        'Deaktivierung
            gb_Parameter.Enabled = False
            gb_Status.Enabled = False
            gb_Keyboard.Enabled = False

            tab_Module.Enabled = False
            ' The disable path passes False to all six button arguments.
            Register_Modul_Buttons_Enable(False, False, False, False, False, False)
            FLAG_Edit_Enable = False
        End If

    End Sub

    ''' <summary>
    ''' Called with True to load the current module into the page and with False to blank it. Only a
    ''' ModulStatus of 2 opens editing and the type tab. Any other status still fills the text
    ''' fields but keeps the page locked.
    ''' </summary>
    Public Sub Register_Modul_Werte_Show(ByVal Enable As Boolean)
        If (Enable = True) Then     'Aktivierung
            If (ModulGlobal(AktTyp, AktNr).ModulStatus = 2) Then
                Register_Modul_Edit_Enable(True)
                Register_Modul_TabParameter_Show(True)

                ' Register_Modul_Edit_Enable(True) has just set the flag to True. It is forced to
                ' False here so that any code reading FLAG_Edit_Enable while the type routines
                ' fill their controls sees False, and it is set back to True once they finish.
                FLAG_Edit_Enable = False
                ' The type routines are chosen by the ModulBezeichner string, while the tab was
                ' chosen by AktTyp. Each If needs an exact match: "mbc-83" runs the mbc83 activate
                ' routine and then its value display. A name that matches none of the thirteen
                ' runs no routine at all.
                If (ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-80") Then
                    mbc80_tabpage_aktivieren()
                    mbc80_tabpage_Werte_Show()
                End If

                If (ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-81") Then
                    mbc81_tabpage_aktivieren()
                    mbc81_tabpage_Werte_Show()
                End If

                If (ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-82") Then
                    mbc82_tabpage_aktivieren()
                    mbc82_tabpage_Werte_Show()
                End If

                If (ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-83") Then
                    mbc83_tabpage_aktivieren()
                    mbc83_tabpage_Werte_Show()
                End If

                If (ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-84") Then
                    mbc84_tabpage_aktivieren()
                    mbc84_tabpage_Werte_Show()
                End If

                If (ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-85") Then
                    mbc85_tabpage_aktivieren()
                    mbc85_tabpage_Werte_Show()
                End If

                If (ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-86") Then
                    mbc86_tabpage_aktivieren()
                    mbc86_tabpage_Werte_Show()
                End If

                If (ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-87") Then
                    mbc87_tabpage_aktivieren()
                    mbc87_tabpage_Werte_Show()
                End If

                If (ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-88") Then
                    mbc88_tabpage_aktivieren()
                    mbc88_tabpage_Werte_Show()
                End If

                If (ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-89") Then
                    mbc89_tabpage_aktivieren()
                    mbc89_tabpage_Werte_Show()
                End If
                If (ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-90") Then
                    mbc90_tabpage_aktivieren()
                    mbc90_tabpage_Werte_Show()
                End If
                If (ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-91") Then
                    mbc91_tabpage_aktivieren()
                    mbc91_tabpage_Werte_Show()
                End If
                If (ModulGlobal(AktTyp, AktNr).ModulBezeichner = "mbc-92") Then
                    mbc92_tabpage_aktivieren()
                    mbc92_tabpage_Werte_Show()
                End If

                ' The flag is set back to True only after every matching type routine has
                ' returned.
                FLAG_Edit_Enable = True
            Else
                ' A status other than 2 locks editing and removes every type tab, but execution
                ' still falls through and the text fields are filled from the same entry.
                Register_Modul_Edit_Enable(False)
                Register_Modul_TabParameter_Show(False)
            End If

            ' These fields are filled for any status whenever Enable is True. txt_ParameterDecTyp
            ' shows the same ModulBezeichner string used above to choose the type routines.
            txt_ParameterName.Text = ModulGlobal(AktTyp, AktNr).ModulName
            txt_ParameterDecTyp.Text = ModulGlobal(AktTyp, AktNr).ModulBezeichner
            txt_ParameterArtNum.Text = ModulGlobal(AktTyp, AktNr).ModulArtNum
            txt_ParameterSerNr.Text = ModulGlobal(AktTyp, AktNr).ModulSerNr
            txt_ParameterGUID.Text = ModulGlobal(AktTyp, AktNr).ModulGUiD
            txt_ParameterSW.Text = ModulGlobal(AktTyp, AktNr).ModulSW
            txt_ParameterHW.Text = ModulGlobal(AktTyp, AktNr).ModulHW
            txt_ParameterPlugged.Text = ModulGlobal(AktTyp, AktNr).ModulPlugged
            txt_ParameterSpannung.Text = ModulGlobal(AktTyp, AktNr).ModulSpannung
            txt_ParameterTemperatur.Text = ModulGlobal(AktTyp, AktNr).ModulTemperatur
        Else                        'Deaktivierung
            ' Text fields get "-/-" and the voltage and temperature fields get "0.00". This path
            ' never reads ModulGlobal.
            txt_ParameterName.Text = "-/-"
            txt_ParameterDecTyp.Text = "-/-"
            txt_ParameterArtNum.Text = "-/-"
            txt_ParameterGUID.Text = "-/-"
            txt_ParameterSW.Text = "-/-"
            txt_ParameterHW.Text = "-/-"
            txt_ParameterSerNr.Text = "-/-"
            txt_ParameterPlugged.Text = "-/-"
            txt_ParameterSpannung.Text = "0.00"
            txt_ParameterTemperatur.Text = "0.00"

            ' Locks editing, repaints the LEDs and then removes the tabs, in that order. The LEDs
            ' are repainted only if the current entry still has status 2, because
            ' Register_Modul_Aktorstellung_Show does nothing otherwise. The True path never calls
            ' it.
            Register_Modul_Edit_Enable(False)
            Register_Modul_Aktorstellung_Show()
            Register_Modul_TabParameter_Show(False)
        End If
    End Sub

    ''' <summary>
    ''' For a module with status 2, the module's value is fetched as text and converted with Val and
    ''' CInt. Each LED is then painted from one bit, and the bit-to-LED layout depends on ModulTyp.
    ''' Val yields 0 for text without a leading number, so every LED tested turns grey. CInt rounds
    ''' the Double and throws OverflowException outside the Integer range. Types other than 4, 5, 6,
    ''' 7, 9, 11, 12 and 13, and any LED a type does not test, keep their previous images.
    ''' </summary>
    Public Sub Register_Modul_Aktorstellung_Show()
        Dim show As Integer
        Dim mt As Integer

        mt = ModulGlobal(AktTyp, AktNr).ModulTyp
        If (ModulGlobal(AktTyp, AktNr).ModulStatus = 2) Then
            ' Types 4, 5 and 12 read Register_Get_MMValue and use four bit pairs, with the odd bit
            ' green and the even bit red: 1/2 go to LED03/LED01, 4/8 to LED08/LED06, 16/32 to
            ' LED14/LED12, and 64/128 to LED19/LED17. For example, show = 6 gives LED01 red, LED03
            ' grey, LED08 green and LED06 grey, and the remaining four LEDs are grey.
            If (mt = 4 Or mt = 5 Or mt = 12) Then
                show = CInt(Val(Register_Get_MMValue(AktTyp, AktNr)))
                If ((show And 2) = 2) Then
                    pic_Status_LED01.Image = ImROT
                Else
                    pic_Status_LED01.Image = ImGRAU
                End If
                If ((show And 1) = 1) Then
                    pic_Status_LED03.Image = ImGRUEN
                Else
                    pic_Status_LED03.Image = ImGRAU
                End If

                If ((show And 8) = 8) Then
                    pic_Status_LED06.Image = ImROT
                Else
                    pic_Status_LED06.Image = ImGRAU
                End If
                If ((show And 4) = 4) Then
                    pic_Status_LED08.Image = ImGRUEN
                Else
                    pic_Status_LED08.Image = ImGRAU
                End If

                If ((show And 32) = 32) Then
                    pic_Status_LED12.Image = ImROT
                Else
                    pic_Status_LED12.Image = ImGRAU
                End If
                If ((show And 16) = 16) Then
                    pic_Status_LED14.Image = ImGRUEN
                Else
                    pic_Status_LED14.Image = ImGRAU
                End If

                If ((show And 128) = 128) Then
                    pic_Status_LED17.Image = ImROT
                Else
                    pic_Status_LED17.Image = ImGRAU
                End If
                If ((show And 64) = 64) Then
                    pic_Status_LED19.Image = ImGRUEN
                Else
                    pic_Status_LED19.Image = ImGRAU
                End If
            End If

            ' Type 6 reads Register_Get_S88Value. Bits 1 to 1024 light LED01 to LED11 yellow in
            ' order, and bit 2048 drives LED13. Bits from 4096 upward are ignored.
            If (mt = 6) Then
                show = CInt(Val(Register_Get_S88Value(AktTyp, AktNr)))
                If ((show And 1) = 1) Then
                    pic_Status_LED01.Image = ImGELB
                Else
                    pic_Status_LED01.Image = ImGRAU
                End If
                If ((show And 2) = 2) Then
                    pic_Status_LED02.Image = ImGELB
                Else
                    pic_Status_LED02.Image = ImGRAU
                End If

                If ((show And 4) = 4) Then
                    pic_Status_LED03.Image = ImGELB
                Else
                    pic_Status_LED03.Image = ImGRAU
                End If
                If ((show And 8) = 8) Then
                    pic_Status_LED04.Image = ImGELB
                Else
                    pic_Status_LED04.Image = ImGRAU
                End If

                If ((show And 16) = 16) Then
                    pic_Status_LED05.Image = ImGELB
                Else
                    pic_Status_LED05.Image = ImGRAU
                End If
                If ((show And 32) = 32) Then
                    pic_Status_LED06.Image = ImGELB
                Else
                    pic_Status_LED06.Image = ImGRAU
                End If

                If ((show And 64) = 64) Then
                    pic_Status_LED07.Image = ImGELB
                Else
                    pic_Status_LED07.Image = ImGRAU
                End If
                If ((show And 128) = 128) Then
                    pic_Status_LED08.Image = ImGELB
                Else
                    pic_Status_LED08.Image = ImGRAU
                End If

                If ((show And 256) = 256) Then
                    pic_Status_LED09.Image = ImGELB
                Else
                    pic_Status_LED09.Image = ImGRAU
                End If
                If ((show And 512) = 512) Then
                    pic_Status_LED10.Image = ImGELB
                Else
                    pic_Status_LED10.Image = ImGRAU
                End If

                If ((show And 1024) = 1024) Then
                    pic_Status_LED11.Image = ImGELB
                Else
                    pic_Status_LED11.Image = ImGRAU
                End If
                ' Unlike every other test, LED13 here is never grey: it is green when bit 2048 is
                ' set and red when it is clear. For example, show = 2049 gives LED01 yellow and
                ' LED13 green, with LED02 to LED11 grey.
                If ((show And 2048) = 2048) Then
                    pic_Status_LED13.Image = ImGRUEN
                Else
                    pic_Status_LED13.Image = ImROT
                End If


            End If
            ' Type 7 maps bits 1 to 256 onto LED11 to LED19 in yellow and bit 512 onto LED07 in
            ' red. LED01 to LED06, LED08, LED09 and LED10 are left untouched.
            If (mt = 7) Then
                show = CInt(Val(Register_Get_S88Value(AktTyp, AktNr)))
                If ((show And 1) = 1) Then
                    pic_Status_LED11.Image = ImGELB
                Else
                    pic_Status_LED11.Image = ImGRAU
                End If
                If ((show And 2) = 2) Then
                    pic_Status_LED12.Image = ImGELB
                Else
                    pic_Status_LED12.Image = ImGRAU
                End If

                If ((show And 4) = 4) Then
                    pic_Status_LED13.Image = ImGELB
                Else
                    pic_Status_LED13.Image = ImGRAU
                End If
                If ((show And 8) = 8) Then
                    pic_Status_LED14.Image = ImGELB
                Else
                    pic_Status_LED14.Image = ImGRAU
                End If

                If ((show And 16) = 16) Then
                    pic_Status_LED15.Image = ImGELB
                Else
                    pic_Status_LED15.Image = ImGRAU
                End If
                If ((show And 32) = 32) Then
                    pic_Status_LED16.Image = ImGELB
                Else
                    pic_Status_LED16.Image = ImGRAU
                End If

                If ((show And 64) = 64) Then
                    pic_Status_LED17.Image = ImGELB
                Else
                    pic_Status_LED17.Image = ImGRAU
                End If
                If ((show And 128) = 128) Then
                    pic_Status_LED18.Image = ImGELB
                Else
                    pic_Status_LED18.Image = ImGRAU
                End If

                If ((show And 256) = 256) Then
                    pic_Status_LED19.Image = ImGELB
                Else
                    pic_Status_LED19.Image = ImGRAU
                End If
                ' Bit 512 is the only type 7 bit shown in red, and it goes to LED07, below the
                ' yellow run.
                If ((show And 512) = 512) Then
                    pic_Status_LED07.Image = ImROT
                Else
                    pic_Status_LED07.Image = ImGRAU
                End If
            End If

            ' Type 9 uses only eight bits: 1 to 128 light LED12 to LED19 yellow. For example, show
            ' = 5 lights LED12 and LED14.
            If (mt = 9) Then
                show = CInt(Val(Register_Get_S88Value(AktTyp, AktNr)))
                If ((show And 1) = 1) Then
                    pic_Status_LED12.Image = ImGELB
                Else
                    pic_Status_LED12.Image = ImGRAU
                End If
                If ((show And 2) = 2) Then
                    pic_Status_LED13.Image = ImGELB
                Else
                    pic_Status_LED13.Image = ImGRAU
                End If

                If ((show And 4) = 4) Then
                    pic_Status_LED14.Image = ImGELB
                Else
                    pic_Status_LED14.Image = ImGRAU
                End If
                If ((show And 8) = 8) Then
                    pic_Status_LED15.Image = ImGELB
                Else
                    pic_Status_LED15.Image = ImGRAU
                End If

                If ((show And 16) = 16) Then
                    pic_Status_LED16.Image = ImGELB
                Else
                    pic_Status_LED16.Image = ImGRAU
                End If
                If ((show And 32) = 32) Then
                    pic_Status_LED17.Image = ImGELB
                Else
                    pic_Status_LED17.Image = ImGRAU
                End If

                If ((show And 64) = 64) Then
                    pic_Status_LED18.Image = ImGELB
                Else
                    pic_Status_LED18.Image = ImGRAU
                End If
                If ((show And 128) = 128) Then
                    pic_Status_LED19.Image = ImGELB
                Else
                    pic_Status_LED19.Image = ImGRAU
                End If

            End If

            ' Type 11 uses sixteen bits. The low byte lights LED01 to LED08 and the high byte
            ' lights LED12 to LED19. LED09, LED10 and LED11 are never touched. For example, show =
            ' 257 turns LED01 and LED12 yellow and the rest of these sixteen grey.
            If (mt = 11) Then
                show = CInt(Val(Register_Get_S88Value(AktTyp, AktNr)))
                If ((show And 1) = 1) Then
                    pic_Status_LED01.Image = ImGELB
                Else
                    pic_Status_LED01.Image = ImGRAU
                End If
                If ((show And 2) = 2) Then
                    pic_Status_LED02.Image = ImGELB
                Else
                    pic_Status_LED02.Image = ImGRAU
                End If

                If ((show And 4) = 4) Then
                    pic_Status_LED03.Image = ImGELB
                Else
                    pic_Status_LED03.Image = ImGRAU
                End If
                If ((show And 8) = 8) Then
                    pic_Status_LED04.Image = ImGELB
                Else
                    pic_Status_LED04.Image = ImGRAU
                End If

                If ((show And 16) = 16) Then
                    pic_Status_LED05.Image = ImGELB
                Else
                    pic_Status_LED05.Image = ImGRAU
                End If
                If ((show And 32) = 32) Then
                    pic_Status_LED06.Image = ImGELB
                Else
                    pic_Status_LED06.Image = ImGRAU
                End If

                If ((show And 64) = 64) Then
                    pic_Status_LED07.Image = ImGELB
                Else
                    pic_Status_LED07.Image = ImGRAU
                End If
                If ((show And 128) = 128) Then
                    pic_Status_LED08.Image = ImGELB
                Else
                    pic_Status_LED08.Image = ImGRAU
                End If

                ' From here on, bits 256 to 32768 skip LED09 to LED11, so the second byte starts
                ' at LED12.
                If ((show And 256) = 256) Then
                    pic_Status_LED12.Image = ImGELB
                Else
                    pic_Status_LED12.Image = ImGRAU
                End If
                If ((show And 512) = 512) Then
                    pic_Status_LED13.Image = ImGELB
                Else
                    pic_Status_LED13.Image = ImGRAU
                End If

                If ((show And 1024) = 1024) Then
                    pic_Status_LED14.Image = ImGELB
                Else
                    pic_Status_LED14.Image = ImGRAU
                End If
                If ((show And 2048) = 2048) Then
                    pic_Status_LED15.Image = ImGELB
                Else
                    pic_Status_LED15.Image = ImGRAU
                End If

                If ((show And 4096) = 4096) Then
                    pic_Status_LED16.Image = ImGELB
                Else
                    pic_Status_LED16.Image = ImGRAU
                End If
                If ((show And 8192) = 8192) Then
                    pic_Status_LED17.Image = ImGELB
                Else
                    pic_Status_LED17.Image = ImGRAU
                End If

                If ((show And 16384) = 16384) Then
                    pic_Status_LED18.Image = ImGELB
                Else
                    pic_Status_LED18.Image = ImGRAU
                End If
                If ((show And 32768) = 32768) Then
                    pic_Status_LED19.Image = ImGELB
                Else
                    pic_Status_LED19.Image = ImGRAU
                End If

            End If
            ' Type 13 uses only six bits: 1 to 32 light LED01 to LED06 yellow. Higher bits and the
            ' other LEDs are left as they were.
            If (mt = 13) Then
                show = CInt(Val(Register_Get_S88Value(AktTyp, AktNr)))
                If ((show And 1) = 1) Then
                    pic_Status_LED01.Image = ImGELB
                Else
                    pic_Status_LED01.Image = ImGRAU
                End If
                If ((show And 2) = 2) Then
                    pic_Status_LED02.Image = ImGELB
                Else
                    pic_Status_LED02.Image = ImGRAU
                End If

                If ((show And 4) = 4) Then
                    pic_Status_LED03.Image = ImGELB
                Else
                    pic_Status_LED03.Image = ImGRAU
                End If
                If ((show And 8) = 8) Then
                    pic_Status_LED04.Image = ImGELB
                Else
                    pic_Status_LED04.Image = ImGRAU
                End If

                If ((show And 16) = 16) Then
                    pic_Status_LED05.Image = ImGELB
                Else
                    pic_Status_LED05.Image = ImGRAU
                End If
                If ((show And 32) = 32) Then
                    pic_Status_LED06.Image = ImGELB
                Else
                    pic_Status_LED06.Image = ImGRAU
                End If
            End If
        End If

    End Sub


#End Region

End Class
