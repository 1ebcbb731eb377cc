Module mbc_87_md
    Public Structure mbc87_s

        Dim MMAddr As String

    End Structure

    'Register in EinzelAktormodul
    Public MBC_87_START = MBC_S_GENPURP
    ''' <summary>
    ''' Two registers start at MBC_S_GENPURP, the high then the low byte of the address. MBC_87_ENDE
    ''' equals MBC_S_GENPURP + 1.
    ''' </summary>
    Public MBC_87_L_MM = 2
    Public MBC_87_S_MM = MBC_S_GENPURP
    Public MBC_87_MM_H = MBC_87_S_MM
    Public MBC_87_MM_L = MBC_87_S_MM + 1

    Public MBC_87_ENDE = MBC_87_S_MM + MBC_87_L_MM - 1

    'System-Addresse -> SysArray
    Public EE_87_MMAddr = "0A"

    Private PROG_INDEX_MMAddr = 0

    ''' <summary>
    ''' There are only two hex digits, so Val reads this as 51.
    ''' </summary>
    Private MM_New As String = "&H33"


    ''' <summary>
    ''' Initialisert das Modul: 
    ''' Bild, IOStart, IOEnde, Datum, Software-Version
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc87_init()


        ' Every slot gets the default, but only slot 0 carries image, IO range and version.
        For i As Integer = 0 To MaxNr
            With ModulGlobal(TypNr_mbc87, i)
                .mbc87.MMAddr = MM_New
            End With
        Next


        With ModulGlobal(TypNr_mbc87, 0)

            .ModulIsActive = True
            .ModulImage = My.Resources.img_mbc_87
            .ModulIOStart = MBC_87_START
            .ModulIOEnde = MBC_87_ENDE
            .ModulDatum = "19.11.17"
            .ModulSoftware = "1.00"

        End With


    End Sub

    ''' <summary>
    ''' Sperrt das TabPage 'Basis' des Moduls für Eingabe
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc87_tabpage_sperren(ByVal block As Integer)

        If block = 0 Then

        End If

    End Sub

    ''' <summary>
    ''' Aktiviert das TabPage 'Basis' des Moduls für Eingabe
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc87_tabpage_aktivieren()

        With frmMain

            .nud_mbc87_MMAddr.Enabled = True
            .nud_mbc87_MMAddr.BackColor = Color.White

        End With
    End Sub

    ''' <summary>
    ''' definiert Modul für Programmierung in Folge und sperrt die anderen Felder zur Eingabe
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc87_tabpage_AddrSet()

        If FLAG_Edit_Enable = True Then

            ' This tells mbc87_Update which register to write. The field stays wheat while the
            ' value is pending.
            FLAG_Prog_Index = PROG_INDEX_MMAddr
            mbc87_tabpage_sperren(0)

            frmMain.Register_Modul_Buttons_Enable(0, 1, 1, 0, 0, 0)

            ModulGlobal(AktTyp, AktNr).mbc87.MMAddr = "&h" & FormHEX("0", 4, frmMain.nud_mbc87_MMAddr.Value)

            frmMain.nud_mbc87_MMAddr.BackColor = Color.Wheat

        End If

    End Sub

    ''' <summary>
    ''' Allgemeine im Modul-Array ModulGlobal gespeicherte Werte ins GUI übertragen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc87_tabpage_Werte_Show()

        Try
            frmMain.nud_mbc87_MMAddr.Value = Val(ModulGlobal(AktTyp, AktNr).mbc87.MMAddr)
        Catch ex As Exception
            ' This falls back to the default when the stored value is outside the control's range.
            frmMain.nud_mbc87_MMAddr.Value = Val(MM_New)
        End Try

    End Sub

    ''' <summary>
    ''' Modul-Interface Update 
    ''' Werte vom GUI kopieren und an frmMain.Updatemodul  zu übergeben
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc87_Update()

        Dim addr_h As Integer = 0
        Dim addr_l As Integer = 0
        Dim addr_ptr As String = ""

        If FLAG_Prog_Index = PROG_INDEX_MMAddr Then

            addr_h = MBC_87_MM_H
            addr_l = MBC_87_MM_L
            addr_ptr = EE_87_MMAddr
            mbc87_tabpage_aktivieren()

            ' This needs MMAddr as "&h" plus four hex digits, as set by mbc87_tabpage_AddrSet.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_87_MM_H) = Mid(ModulGlobal(AktTyp, AktNr).mbc87.MMAddr, 3, 2)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_87_MM_L) = Right(ModulGlobal(AktTyp, AktNr).mbc87.MMAddr, 2)

        End If

        frmMain.COMUpdateStart(addr_h, addr_l, addr_ptr)

    End Sub

    ''' <summary>
    ''' Daten aus FENVEZO->SysArray -> GUi übertragen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub mbc87_parameter_fill()

        ' This rebuilds "&H" + high + low, the form that mbc87_tabpage_Werte_Show parses. For
        ' example, "33" and "F0" give "&H33F0".
        ModulGlobal(AktTyp, AktNr).mbc87.MMAddr = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_87_MM_H) & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_87_MM_L)

    End Sub

End Module
