' Keeps one module type's settings (a two-byte address and a usage choice) in step across its
' ModulGlobal record, that record's SYS_ARRAY register image and the frmMain controls. mbc81_init
' seeds defaults for every instance. While FLAG_Edit_Enable is True, AddrSet or Bus_0 captures one
' edit and sets FLAG_Prog_Index. mbc81_Update then reads that index to pick which registers to
' write into SYS_ARRAY and pass to frmMain.COMUpdateStart. mbc81_parameter_fill goes the other
' way, rebuilding the record from SYS_ARRAY.
Option Explicit On
Module mbc_81_md

    Public Structure mbc81_s

        Dim MMAddr As String
        Dim BUS0 As Integer

    End Structure


    'Register in EinzelAktormodul
    Public MBC_81_START = MBC_S_GENPURP
    Public MBC_81_L_MM = 2
    ''' <summary>
    ''' The address takes two registers starting at MBC_S_GENPURP, high byte first. If MBC_S_GENPURP
    ''' is N, then MM_H is N and MM_L is N+1.
    ''' </summary>
    Public MBC_81_S_MM = MBC_S_GENPURP
    Public MBC_81_MM_H = MBC_81_S_MM
    Public MBC_81_MM_L = MBC_81_S_MM + 1

    Public MBC_81_L_STATUS = 1
    ''' <summary>
    ''' The status register follows the address pair, so with base N it is N+2, and so is
    ''' MBC_81_ENDE (the last register used, counted inclusively).
    ''' </summary>
    Public MBC_81_S_STATUS = MBC_81_L_MM + MBC_81_S_MM
    Public MBC_81_STATUS = MBC_81_S_STATUS


    Public MBC_81_ENDE = MBC_81_S_STATUS + MBC_81_L_STATUS - 1

    'System-Addresse -> SysArray
    Public EE_81_MMAddr = "0A"
    ''' <summary>
    ''' These strings are the addr_ptr values that mbc81_Update hands to COMUpdateStart, one per
    ''' editable field.
    ''' </summary>
    Public EE_81_Nutzung = "0B"

    ''' <summary>
    ''' FLAG_Prog_Index holds one of these values so mbc81_Update knows which field was edited; they
    ''' must stay distinct.
    ''' </summary>
    Private PROG_INDEX_MMAddr = 0
    Private PROG_INDEX_BUS0 = 1

    ''' <summary>
    ''' The default is kept in the "&amp;H" string form that Val parses and that Update slices.
    ''' "&amp;H33F0" yields high "33" and low "F0".
    ''' </summary>
    Private MM_SW_New As String = "&H33F0"

    ''' <summary>
    ''' Initialisert das Modul: 
    ''' Bild, IOStart, IOEnde, Datum, Software-Version, Comboboxen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc81_init()

        ' Every instance from 0 to MaxNr gets the default address and usage 0 (Switchboard), while
        ' only instance 0 receives the image and IO range below.
        For i As Integer = 0 To MaxNr
            With ModulGlobal(TypNr_mbc81, i)
                .mbc81.MMAddr = MM_SW_New
                .mbc81.BUS0 = 0
            End With
        Next

        With ModulGlobal(TypNr_mbc81, 0)

            .ModulIsActive = True
            .ModulImage = My.Resources.img_mbc_81
            .ModulIOStart = MBC_81_START
            .ModulIOEnde = MBC_81_ENDE
            .ModulDatum = "18.02.12"
            .ModulSoftware = "1.00"

        End With

        With frmMain

            ' The item order is significant because SelectedIndex is stored unchanged as BUS0 and
            ' written to the status register; any index above 0 disables the address inputs.
            .cmb_mbc81_Nutzung.Items.Clear()
            .cmb_mbc81_Nutzung.Items.Add("Switchboard")
            .cmb_mbc81_Nutzung.Items.Add("Bus 0 Matrix  1...32")
            .cmb_mbc81_Nutzung.Items.Add("Bus 0 Matrix 33...64")

        End With
    End Sub

    ''' <summary>
    ''' Sperrt das TabPage 'Basis' des Moduls für Eingabe
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc81_tabpage_sperren(ByVal block As Integer)

        ' Block 0 locks the usage combo while an address edit is pending, and block 1 locks the
        ' address input while a usage edit is pending; other values change nothing.
        If block = 0 Then

            frmMain.cmb_mbc81_Nutzung.Enabled = False

        End If

        If block = 1 Then

           frmMain.nud_mbc81_LocID.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Aktiviert das TabPage 'Basis' des Moduls für Eingabe
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc81_tabpage_aktivieren()

        frmMain.cmb_mbc81_Nutzung.Enabled = True
        frmMain.cmb_mbc81_Nutzung.BackColor = Color.White

        ' Setting SelectedIndex throws if BUS0 is outside the item range, for example a status
        ' value of 3 or more; the exception is swallowed and the previous selection stays.
        Try
            frmMain.cmb_mbc81_Nutzung.SelectedIndex = ModulGlobal(AktTyp, AktNr).mbc81.BUS0

        Catch ex As Exception

        End Try


        If ModulGlobal(AktTyp, AktNr).mbc81.BUS0 > 0 Then

            frmMain.nud_mbc81_LocID.Enabled = False
            frmMain.txt_mbc81_Adresse1.Enabled = False
            frmMain.txt_mbc81_Adresse2.Enabled = False

        Else

            frmMain.nud_mbc81_LocID.Enabled = True
            frmMain.txt_mbc81_Adresse1.Enabled = True
            frmMain.txt_mbc81_Adresse2.Enabled = True

        End If

        frmMain.nud_mbc81_LocID.BackColor = Color.White

    End Sub

    ''' <summary>
    ''' definiert Modul für Programmierung in Folge und sperrt die anderen Felder zur Eingabe
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc81_tabpage_AddrSet()

        If FLAG_Edit_Enable = True Then

            FLAG_Prog_Index = PROG_INDEX_MMAddr
            mbc81_tabpage_sperren(0)

            frmMain.Register_Modul_Buttons_Enable(0, 1, 1, 0, 0, 0)

            ' The "&h" prefix takes two characters, so Update's Mid(...,3,2) and Right(...,2) only
            ' split this into high and low bytes correctly when the formatted part is four
            ' characters long.
            ModulGlobal(AktTyp, AktNr).mbc81.MMAddr = "&h" & FormHEX("0", 4, frmMain.nud_mbc81_LocID.Value)

            frmMain.nud_mbc81_LocID.BackColor = Color.Wheat

            ' The value is subtracted by 12288 (&H3000). LocID 12288 gives 1 and 16, and LocID
            ' 12303 gives 16 and 31.
            frmMain.txt_mbc81_Adresse1.Text = Val("&H" & Hex(frmMain.nud_mbc81_LocID.Value)) - 12288 + 1
            frmMain.txt_mbc81_Adresse2.Text = Val("&H" & Hex(frmMain.nud_mbc81_LocID.Value)) - 12288 + 16

        End If

    End Sub

    ''' <summary>
    ''' definiert Modul für Programmierung in Folge und sperrt die anderen Felder zur Eingabe
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc81_tabpage_Bus_0()

        If FLAG_Edit_Enable = True Then

            FLAG_Prog_Index = PROG_INDEX_BUS0
            mbc81_tabpage_sperren(1)

            frmMain.Register_Modul_Buttons_Enable(0, 1, 1, 0, 0, 0)

            ' The combo index is stored directly, becoming the status byte in Update.
            ModulGlobal(AktTyp, AktNr).mbc81.BUS0 = frmMain.cmb_mbc81_Nutzung.SelectedIndex
            frmMain.cmb_mbc81_Nutzung.BackColor = Color.Wheat

        End If
    End Sub

    ''' <summary>
    ''' Allgemeine im Modul-Array ModulGlobal gespeicherte Werte ins GUI übertragen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc81_tabpage_Werte_Show()

        Try
            ' If the parsed address lies outside the control's Minimum/Maximum, the exception is
            ' swallowed and the control keeps its old value, which the next lines then use.
            frmMain.nud_mbc81_LocID.Value = Val(ModulGlobal(AktTyp, AktNr).mbc81.MMAddr)
        Catch ex As Exception

        End Try

        frmMain.txt_mbc81_Adresse1.Text = Val("&H" & Hex(frmMain.nud_mbc81_LocID.Value)) - 12288 + 1
        frmMain.txt_mbc81_Adresse2.Text = Val("&H" & Hex(frmMain.nud_mbc81_LocID.Value)) - 12288 + 16

        frmMain.Register_Modul_Aktorstellung_Show()

    End Sub

    ''' <summary>
    ''' Modul-Interface Update 
    ''' Werte vom GUI kopieren und an frmMain.Updatemodul  zu übergeben
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc81_Update()

        Dim addr_h As Integer = 0
        Dim addr_l As Integer = 0
        Dim addr_ptr As String = ""

        ' Only the branch matching FLAG_Prog_Index runs. For any other index, zeros and an empty
        ' pointer reach COMUpdateStart.
        If FLAG_Prog_Index = PROG_INDEX_MMAddr Then

            addr_h = MBC_81_MM_H
            addr_l = MBC_81_MM_L
            addr_ptr = EE_81_MMAddr
            mbc81_tabpage_aktivieren()

            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_81_MM_H) = Mid(ModulGlobal(AktTyp, AktNr).mbc81.MMAddr, 3, 2)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_81_MM_L) = Right(ModulGlobal(AktTyp, AktNr).mbc81.MMAddr, 2)

        End If

        If FLAG_Prog_Index = PROG_INDEX_BUS0 Then

            ' Usage fits in one register, so both bounds name the status register.
            addr_h = MBC_81_STATUS
            addr_l = MBC_81_STATUS
            addr_ptr = EE_81_Nutzung
            mbc81_tabpage_aktivieren()

            ' BUS0 is written as two hex digits, so 2 becomes "02".
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_81_STATUS) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc81.BUS0)

        End If

        frmMain.COMUpdateStart(addr_h, addr_l, addr_ptr)

    End Sub

    ''' <summary>
    ''' Daten aus FENVEZO->SysArray -> GUi übertragen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc81_parameter_fill()

        ' This reverses Update: the SYS_ARRAY entries "33" and "F0" become "&H33F0". The status
        ' byte is parsed as hex.
        ModulGlobal(AktTyp, AktNr).mbc81.MMAddr = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_81_MM_H) & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_81_MM_L)
        ModulGlobal(AktTyp, AktNr).mbc81.BUS0 = Val("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_81_STATUS))

        ' This only disables the fields. Re-enabling them for usage 0 happens in
        ' mbc81_tabpage_aktivieren.
        If ModulGlobal(AktTyp, AktNr).mbc81.BUS0 > 0 Then

            frmMain.nud_mbc81_LocID.Enabled = False
            frmMain.txt_mbc81_Adresse1.Enabled = False
            frmMain.txt_mbc81_Adresse2.Enabled = False

        End If


        Try
            frmMain.cmb_mbc81_Nutzung.SelectedIndex = ModulGlobal(AktTyp, AktNr).mbc81.BUS0
        Catch ex As Exception

        End Try

    End Sub

End Module
