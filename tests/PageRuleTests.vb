Imports FENVEZO

''' <summary>
''' The rules the module pages rest on, through the program's own page code: a module of each type
''' is stored, selected in the tree, and shown as a finished read leaves it (its memory from
''' MBC_S_GENPURP on, then COMRefreshComplete). Without a link, Update only prepares the write.
''' </summary>
Public Class PageRuleTests
    Inherits ProgramTest

    ''' <summary>Starts the program with one stored module of each of the 13 types.</summary>
    Private Shared Sub StartWithAllTypes()
        Dim Db As String = "031524143005" & vbLf
        For Nr As Integer = 80 To 92
            Db &= "2 mbc-" & Nr & " " & Nr & "01 0x00000000000000" & Nr & " 0x6D0000" & Nr & " 1.05 " &
                  If(Nr = 89, "22.01.00", "01.02.03") & " 000000 000000 Test              " & vbLf
        Next
        File.WriteAllText("Inifiles/fenvezo_db.txt", Db)
        ProgramHost.Start()
    End Sub

    ''' <summary>Selects the module of type typ and shows it with these memory bytes from MBC_S_GENPURP.</summary>
    Private Shared Sub Show(ByVal typ As Integer, ByVal bytes As String)
        ProgramHost.Ui(Sub()
                           With ProgramHost.Main
                               .tv_Strukturbaum.SelectedNode = .tv_Strukturbaum.Nodes(0).Nodes(typ - 1).Nodes(0)
                               Dim Mem() As String = ModulGlobal(typ, 1).SYS_ARRAY
                               For i As Integer = 0 To 19
                                   Mem(MBC_S_NAMEBLOCK + i) = If(i < 4, FormHEX("0", 2, Asc("Test"(i))), "81")
                               Next
                               Dim Values() As String = bytes.Split(" "c)
                               For i As Integer = 0 To Values.Length - 1
                                   Mem(MBC_S_GENPURP + i) = Values(i)
                               Next
                               .COMRefreshComplete()
                               .tm_Alive.Stop()
                               .tm_Neu.Stop()
                           End With
                       End Sub)
    End Sub

    ''' <summary>Clicks Update as the user does and returns the block the write was prepared for.</summary>
    Private Shared Function Update() As String
        Return ProgramHost.Ui(Function()
                                  ProgramHost.Main.btn_ControlUpdate.PerformClick()
                                  Return (IOStart - MBC_S_GENPURP) & ".." & (IOMax - MBC_S_GENPURP) & " " & IOEEPROM
                              End Function)
    End Function

    Private Shared Function Memory(ByVal typ As Integer, ByVal offset As Integer, ByVal count As Integer) As String
        Return String.Join(" ", ModulGlobal(typ, 1).SYS_ARRAY.Skip(MBC_S_GENPURP + offset).Take(count))
    End Function

    <Fact>
    Public Sub TimesAreShownInMillisecondsAndStoredAsTenths()
        StartWithAllTypes()
        With ProgramHost.Main
            ' mbc-85: the delay bytes follow the four S88 bytes.
            Show(TypNr_mbc85, "00 05 00 00 19 01 FA")
            Assert.Equal(New Decimal() {250, 10, 2500}, ProgramHost.Ui(Function() { .nud_mbc85_T_P01.Value, .nud_mbc85_T_P02.Value, .nud_mbc85_T_P03.Value}))
            ProgramHost.Ui(Sub() .nud_mbc85_T_P02.Value = 120)
            Assert.Equal(Color.Wheat, ProgramHost.Ui(Function() .nud_mbc85_T_P02.BackColor))
            Assert.Equal("4..19 0B", Update())
            Assert.Equal("19 0C FA", Memory(TypNr_mbc85, 4, 3))

            ' mbc-91: the four channel times follow six address and mode bytes.
            Show(TypNr_mbc91, "33 FC 00 00 64 00 0A 14 1E 28")
            Assert.Equal(New Decimal() {1000, 100, 400}, ProgramHost.Ui(Function() { .nud_mbc91_Aus.Value, .nud_mbc91_CH1_TIO.Value, .nud_mbc91_CH4_TIO.Value}))
            ProgramHost.Ui(Sub() .nud_mbc91_CH3_TIO.Value = 2500)
            Assert.Equal("6..9 0B", Update())
            Assert.Equal("0A 14 FA 28", Memory(TypNr_mbc91, 6, 4))

            ' mbc-82: the short-circuit latency is kept in steps of 50 ms, offset by one.
            Show(TypNr_mbc82, "00 01 02 03")
            Assert.Equal(200D, ProgramHost.Ui(Function() .nud_mbc82_Latenz.Value))
            ProgramHost.Ui(Sub() .nud_mbc82_Latenz.Value = 300)
            Assert.Equal("3..3 0B", Update())
            Assert.Equal("05", Memory(TypNr_mbc82, 3, 1))
        End With
    End Sub

    <Fact>
    Public Sub S88NumberGivesBusAndContactRange()
        StartWithAllTypes()
        With ProgramHost.Main
            ' 31 module numbers of 16 contacts per bus: number 40 is on bus 2 with 2129 to 2144.
            Show(TypNr_mbc85, "00 28")
            Assert.Equal({"2", "2129", "2144"}, ProgramHost.Ui(Function() { .txt_mbc85_BusNr.Text, .txt_mbc85_kontakt1cs2.Text, .txt_mbc85_kontakt2cs2.Text}))
            ProgramHost.Ui(Sub() .nud_mbc85_S88ModNr.Value = 63)
            Assert.Equal({"3", "3001", "3016"}, ProgramHost.Ui(Function() { .txt_mbc85_BusNr.Text, .txt_mbc85_kontakt1cs2.Text, .txt_mbc85_kontakt2cs2.Text}))
            Assert.Equal("0..1 0A", Update())
            Assert.Equal("00 3F", Memory(TypNr_mbc85, 0, 2))

            ' mbc-88 covers half a module: number 5, second half, gives 1073 to 1080.
            Show(TypNr_mbc88, "00 05 01 00")
            Assert.Equal({"1", "1073", "1080"}, ProgramHost.Ui(Function() { .txt_mbc88_busnr.Text, .txt_mbc88_kontakt1cs2.Text, .txt_mbc88_kontakt2cs2.Text}))
            ProgramHost.Ui(Sub() .cmb_mbc88_Halbmodul.SelectedIndex = 0)
            Assert.Equal({"1065", "1072"}, ProgramHost.Ui(Function() { .txt_mbc88_kontakt1cs2.Text, .txt_mbc88_kontakt2cs2.Text}))
        End With
    End Sub

    <Fact>
    Public Sub S88NumberZeroShowsTheSpinnersLowestNumber()
        StartWithAllTypes()
        With ProgramHost.Main
            For Each Typ As Integer In {TypNr_mbc85, TypNr_mbc86, TypNr_mbc88, TypNr_mbc92}
                Show(Typ, "00 00")
                Assert.True(ProgramHost.Ui(Function() .tab_Module.Enabled And FLAG_Edit_Enable))
            Next
            Assert.Equal({1D, 1D, 1D, 1D}, ProgramHost.Ui(Function() { .nud_mbc85_S88ModNr.Value, .nud_mbc86_S88ModNr.Value, .nud_mbc88_S88ModNr.Value, .nud_mbc92_S88ModNr.Value}))
        End With
    End Sub

    <Fact>
    Public Sub LocIdGivesTheAccessoryAddresses()
        StartWithAllTypes()
        With ProgramHost.Main
            ' mbc-81: the Loc-ID read from the module covers 16 addresses.
            Show(TypNr_mbc81, "33 F0 00")
            Assert.Equal({"13296", "1009", "1024"}, ProgramHost.Ui(Function() { .nud_mbc81_LocID.Value.ToString(), .txt_mbc81_Adresse1.Text, .txt_mbc81_Adresse2.Text}))
            ProgramHost.Ui(Sub() .nud_mbc81_LocID.Value = &H3010)
            Assert.Equal({"17", "32"}, ProgramHost.Ui(Function() { .txt_mbc81_Adresse1.Text, .txt_mbc81_Adresse2.Text}))
            Assert.Equal("0..1 0A", Update())
            Assert.Equal("30 10", Memory(TypNr_mbc81, 0, 2))

            ' mbc-83 and mbc-91: four outputs from the Loc-ID on.
            Show(TypNr_mbc83, "30 04")
            Assert.Equal({"5", "8"}, ProgramHost.Ui(Function() { .gb_mbc83_CH1_txt_Adresse.Text, .gb_mbc83_CH4_txt_Adresse.Text}))
            Show(TypNr_mbc91, "33 FC")
            Assert.Equal({"1021", "1024"}, ProgramHost.Ui(Function() { .txt_mbc91_CH1_Addr.Text, .txt_mbc91_CH4_Addr.Text}))

            ' mbc-92 has a Loc-ID for its test buttons too.
            Show(TypNr_mbc92, "00 01")
            Assert.Equal("&H33FD", ProgramHost.Ui(Function() CStr(.Register_Get_MMAddr(1, AktTyp, AktNr))))
        End With
    End Sub

    <Fact>
    Public Sub Mbc91OutputTypeIsEditedLikeMbc83s()
        StartWithAllTypes()
        With ProgramHost.Main
            Show(TypNr_mbc91, "33 FC 00 11")
            Assert.Equal({True, False, True, True}, ProgramHost.Ui(Function() { .clb_mbc91_CH1.GetItemChecked(1), .clb_mbc91_CH2.GetItemChecked(1), .clb_mbc91_CH2.GetItemChecked(0), .clb_mbc91_CH2.Enabled}))
            ProgramHost.Ui(Sub() .clb_mbc91_CH2.SelectedIndex = 1)
            Assert.Equal({True, False, False}, ProgramHost.Ui(Function() { .clb_mbc91_CH2.GetItemChecked(1), .clb_mbc91_CH2.GetItemChecked(0), .nud_mbc91_MMAddr.Enabled}))
            Assert.Equal("3..3 0C", Update())
            Assert.Equal("15", Memory(TypNr_mbc91, 3, 1))
        End With
    End Sub

    <Fact>
    Public Sub EditingOneGroupLocksTheOthersUntilUpdate()
        StartWithAllTypes()
        With ProgramHost.Main
            ' mbc-82: a switch edit locks the latency, the write unlocks it again.
            Show(TypNr_mbc82, "00 01 02 03")
            ProgramHost.Ui(Sub() .nud_mbc82_GFPSW1.Value = 7)
            Assert.False(ProgramHost.Ui(Function() .nud_mbc82_Latenz.Enabled))
            Assert.Equal("1..2 0A", Update())
            Show(TypNr_mbc82, "00 07 02 03")
            Assert.True(ProgramHost.Ui(Function() .nud_mbc82_Latenz.Enabled))

            ' mbc-88: a half-module edit writes the half-module byte, not the delays shown for it.
            Show(TypNr_mbc88, "00 05 00 00 05 06 07 08 09 0A 0B 0C")
            ProgramHost.Ui(Sub() .cmb_mbc88_Halbmodul.SelectedIndex = 1)
            Assert.Equal("2..2 0C", Update())
            Assert.Equal("01 00 05 06", Memory(TypNr_mbc88, 2, 4))
        End With
    End Sub

    <Fact>
    Public Sub Mbc88InputsLightTheLedsItShows()
        StartWithAllTypes()
        With ProgramHost.Main
            Show(TypNr_mbc88, "00 05 00 05")
            Dim Leds() As PictureBox = { .pic_Status_LED12, .pic_Status_LED13, .pic_Status_LED14, .pic_Status_LED15, .pic_Status_LED16, .pic_Status_LED17, .pic_Status_LED18, .pic_Status_LED19}
            Assert.All(Leds, Sub(l) Assert.True(ProgramHost.Ui(Function() l.Visible)))
            Assert.Equal({ImGELB, ImGRAU, ImGELB}, ProgramHost.Ui(Function() Leds.Take(3).Select(Function(l) l.Image).ToArray()))
            Assert.False(ProgramHost.Ui(Function() .pic_Status_LED01.Visible))
        End With
    End Sub
End Class
