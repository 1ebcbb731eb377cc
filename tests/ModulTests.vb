Imports System.Reflection
Imports FENVEZO

''' <summary>Reading, writing, upgrade, reset, delete, rename, live LEDs and test buttons of a module.</summary>
Public Class ModulTests
    Inherits ProgramTest

    ' Line of the module in stubs/Zentrale/module.txt.
    Private Const Stand_mbc80 = 1, Stand_mbc84 = 2, Stand_mbc90 = 11
    ' First line of Inifiles/fenvezo_db.txt (the database version); the modules' lines follow.
    Private Const Gespeichert As String = "031524143005" & vbLf

    ''' <summary>Starts the program, connects to the stand-in and waits until module typ has registered.</summary>
    Private Shared Sub Verbinden(ByVal zentrale As StandIn, ByVal typ As Integer)
        ProgramHost.Start()
        zentrale.ConnectTcp()
        Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(typ, 0).ModulAnzahl = 1 AndAlso ModulGlobal(typ, 1).ModulStatus = 3, 30))
    End Sub

    Private Shared Function Knoten(ByVal typ As Integer) As TreeNode
        ' The path runs root, then type node (typ - 1), then the first module node of that type.
        Return ProgramHost.Main.tv_Strukturbaum.Nodes(0).Nodes(typ - 1).Nodes(0)
    End Function

    ''' <summary>Clicks the first module of typ in the tree and waits for its read to end (status 2).</summary>
    Private Shared Sub Lesen(ByVal typ As Integer)
        ProgramHost.Ui(Sub() ProgramHost.Main.tv_Strukturbaum.SelectedNode = Knoten(typ))
        ' A read counts as finished only when slot 1 has status 2 and FLAG_Refresh_Acomplished is
        ' set.
        Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(typ, 1).ModulStatus = 2 AndAlso FLAG_Refresh_Acomplished, 30))
    End Sub

    Private Shared Sub Klick(ByVal control As Control, ByVal name As String, ByVal e As EventArgs)
        ' Calls a non-public instance method of the control, such as OnMouseDown, through
        ' reflection. This raises its events as real input would, and runs on the UI thread.
        ProgramHost.Ui(Sub() control.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {e}))
    End Sub

    <Fact>
    Public Sub TypeNodeShowsItsPictureAndLedLayout()
        Using Zentrale As New StandIn()
            Verbinden(Zentrale, TypNr_mbc85)
            ' The type node itself is selected, not a module below it.
            ProgramHost.Ui(Sub() ProgramHost.Main.tv_Strukturbaum.SelectedNode = ProgramHost.Main.tv_Strukturbaum.Nodes(0).Nodes(TypNr_mbc85 - 1))
            With ProgramHost.Main
                Assert.True(ProgramHost.Ui(Function() .pic_Status_Decoder.Visible AndAlso .pic_Status_Decoder.Image Is ModulGlobal(TypNr_mbc85, 0).ModulImage))
                ' The mbc-85 has 12 LEDs and no outputs.
                Assert.True(ProgramHost.Ui(Function() .pic_Status_LED01.Visible And .pic_Status_LED13.Visible And .pic_Status_LED11.Visible))
                ' The hidden LEDs are checked with Or, so the test fails if any one of them is
                ' visible.
                Assert.False(ProgramHost.Ui(Function() .pic_Status_LED12.Visible Or .pic_Status_LED14.Visible Or .pic_Status_ASM01.Visible))
                ' Its LEDs are grey (Register_Init loads ImGRAU again, so the pixels are compared).
                Assert.True(ProgramHost.Ui(Function() CType(.pic_Status_LED01.Image, Bitmap).GetPixel(0, 0) = CType(ImGRAU, Bitmap).GetPixel(0, 0)))
                Assert.Equal("-/-", ProgramHost.Ui(Function() .txt_ParameterName.Text))

                ProgramHost.Ui(Sub() .tv_Strukturbaum.SelectedNode = .tv_Strukturbaum.Nodes(0))
                ' Selecting the root hides both the module picture and the LEDs.
                Assert.False(ProgramHost.Ui(Function() .pic_Status_Decoder.Visible Or .pic_Status_LED01.Visible))
            End With
        End Using
    End Sub

    <Fact>
    Public Sub SelectingAModuleReadsItsMemoryAndShowsIt()
        Using Zentrale As New StandIn()
            Verbinden(Zentrale, TypNr_mbc84)
            ProgramHost.Ui(Sub() ProgramHost.Main.tv_Strukturbaum.SelectedNode = Knoten(TypNr_mbc84))
            ' The progress bar moves while the module's memory comes in.
            Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.spb_Refresh.Value > 0))
            Assert.Equal(Sprachen(1, 12), ProgramHost.Ui(Function() ProgramHost.Main.stp_Refresh.Text))
            Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc84, 1).ModulStatus = 2))
            Assert.NotNull(Zentrale.WaitLine("read Servo Weiche"))
            Assert.Equal(Sprachen(1, 7), ProgramHost.Ui(Function() ProgramHost.Main.stp_Refresh.Text))

            With ProgramHost.Main
                ' Name, type, article number, serial, GUID, versions, plug state, voltage and
                ' temperature all come from the memory just read.
                Assert.Equal({"Servo Weiche", "mbc-84", "8401", "0x0000000000008401", "0x6D383400", "1.03", "01.01.00", Sprachen(1, 69), "12.5", "23.4"},
                             ProgramHost.Ui(Function() {.txt_ParameterName.Text, .txt_ParameterDecTyp.Text, .txt_ParameterArtNum.Text, .txt_ParameterSerNr.Text,
                                                        .txt_ParameterGUID.Text, .txt_ParameterSW.Text, .txt_ParameterHW.Text, .txt_ParameterPlugged.Text,
                                                        .txt_ParameterSpannung.Text, .txt_ParameterTemperatur.Text}))
                ' Only the mbc-84's own page stays in the tab control.
                Assert.Equal({"tab_mbc84"}, ProgramHost.Ui(Function() .tab_Module.TabPages.Cast(Of TabPage)().Select(Function(p) p.Name).ToArray()))
                Assert.True(ProgramHost.Ui(Function() .tab_Module.Enabled And .btn_ControlRefresh.Enabled And .gb_Keyboard.Enabled))
            End With
            Dim Ende As Integer = ModulGlobal(TypNr_mbc84, 0).ModulIOEnde
            Assert.Equal(Zentrale.Peek(Stand_mbc84, Ende - 3, 4), String.Join(" ", ModulGlobal(TypNr_mbc84, 1).SYS_ARRAY.Skip(Ende - 3).Take(4)))
        End Using
    End Sub

    <Fact>
    Public Sub ReadCursorSkipsTheBootArea()
        Using Zentrale As New StandIn()
            Verbinden(Zentrale, TypNr_mbc80)
            ' Marks on both sides of the boot area and at its ends: only the marks outside are read over.
            Dim Stellen As Integer() = {MBC_BOOT_START - 1, MBC_BOOT_START, MBC_BOOT_ENDE, MBC_BOOT_ENDE + 1}
            ProgramHost.Ui(Sub()
                               For Each Stelle As Integer In Stellen
                                   ModulGlobal(TypNr_mbc80, 1).SYS_ARRAY(Stelle) = "EE"
                               Next
                           End Sub)
            Lesen(TypNr_mbc80)
            ' The marks just outside the boot area get the module's values, while the two at its
            ' ends keep "EE". The read therefore leaves the boot area out, ends included.
            Assert.Equal({Zentrale.Peek(Stand_mbc80, Stellen(0)), "EE", "EE", Zentrale.Peek(Stand_mbc80, Stellen(3))}, Stellen.Select(Function(s) ModulGlobal(TypNr_mbc80, 1).SYS_ARRAY(s)))
        End Using
    End Sub

    <Fact>
    Public Sub RefreshReadsTheModuleAgain()
        Using Zentrale As New StandIn()
            Verbinden(Zentrale, TypNr_mbc80)
            Lesen(TypNr_mbc80)
            Dim Zeile As Integer = Zentrale.LineCount
            ProgramHost.Ui(Sub()
                               ' The voltage byte is altered in the program's copy before Refresh.
                               ' Getting "31" back proves the block was read from the module
                               ' again.
                               ModulGlobal(TypNr_mbc80, 1).SYS_ARRAY(MBC_SPG_1) = "39"
                               ProgramHost.Main.btn_ControlRefresh.PerformClick()
                           End Sub)
            Assert.NotNull(Zentrale.WaitLine("read Funkbruecke", 20, Zeile))
            Assert.True(ProgramHost.WaitFor(Function() FLAG_Refresh_Acomplished And ModulGlobal(TypNr_mbc80, 1).SYS_ARRAY(MBC_SPG_1) = "31"))
            ' The voltage shown, 12.5, comes from the byte read back.
            Assert.Equal("12.5", ProgramHost.Ui(Function() ProgramHost.Main.txt_ParameterSpannung.Text))
        End Using
    End Sub

    <Fact>
    Public Sub VerwerfenDropsAnEditAndReadsTheBlockBack()
        Using Zentrale As New StandIn()
            Verbinden(Zentrale, TypNr_mbc90)
            Lesen(TypNr_mbc90)
            Dim Alt As Decimal = ProgramHost.Ui(Function() ProgramHost.Main.nud_mbc90_S88ModNr.Value)
            ProgramHost.Ui(Sub() ProgramHost.Main.nud_mbc90_S88ModNr.Value = Alt + 1)
            ' An edited field turns Wheat, and Verwerfen and Update become enabled.
            Assert.Equal(Color.Wheat, ProgramHost.Ui(Function() ProgramHost.Main.nud_mbc90_S88ModNr.BackColor))
            Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.btn_ControlVerwerfen.Enabled And ProgramHost.Main.btn_ControlUpdate.Enabled))

            Dim Zeile As Integer = Zentrale.LineCount
            ProgramHost.Ui(Sub() ProgramHost.Main.btn_ControlVerwerfen.PerformClick())
            Assert.NotNull(Zentrale.WaitLine("read Melder West", 20, Zeile))
            Assert.True(ProgramHost.WaitFor(Function() FLAG_Refresh_Acomplished))
            ' After the read the box holds the module's value again, its colour is white, and the
            ' module record holds the same number.
            Assert.Equal(Alt, ProgramHost.Ui(Function() ProgramHost.Main.nud_mbc90_S88ModNr.Value))
            Assert.Equal(Color.White, ProgramHost.Ui(Function() ProgramHost.Main.nud_mbc90_S88ModNr.BackColor))
            Assert.Equal(Alt, CDec(Val(ModulGlobal(TypNr_mbc90, 1).mbc90.S88ModNr)))
            ' Discarding must send no write. The test waits one second for a "write " line and
            ' expects none.
            Assert.Null(Zentrale.WaitLine("write ", 1))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateWritesTheBlockCommitsItAndReadsItBack()
        Using Zentrale As New StandIn()
            Verbinden(Zentrale, TypNr_mbc90)
            Lesen(TypNr_mbc90)
            ' The S88 number is the block at MBC_S_GENPURP, the offset of the mbc-80's Bluetooth password.
            Dim Neu As Integer = CInt(ProgramHost.Ui(Function() ProgramHost.Main.nud_mbc90_S88ModNr.Value)) + 1
            Dim Zeile As Integer = Zentrale.LineCount
            ProgramHost.Ui(Sub()
                               ProgramHost.Main.nud_mbc90_S88ModNr.Value = Neu
                               ProgramHost.Main.btn_ControlUpdate.PerformClick()
                           End Sub)
            ' Update writes the block through the EEPROM command for EE_90_S88 and then reads the
            ' module again.
            Assert.NotNull(Zentrale.WaitLine("eeprom Melder West " & EE_90_S88, 20, Zeile))
            Assert.NotNull(Zentrale.WaitLine("read Melder West", 20, Zeile))
            Assert.True(ProgramHost.WaitFor(Function() FLAG_Refresh_Acomplished))
            Assert.Equal(Sprachen(1, 7), ProgramHost.Ui(Function() ProgramHost.Main.stp_Refresh.Text))
            ' The new number is stored at MBC_S_GENPURP + 1 as FormHEX gives it with two digits.
            Assert.Equal(FormHEX("0", 2, Neu), Zentrale.Peek(Stand_mbc90, MBC_S_GENPURP + 1))
            Assert.Equal(Neu, ProgramHost.Ui(Function() CInt(ProgramHost.Main.nud_mbc90_S88ModNr.Value)))
            Assert.Equal(Color.White, ProgramHost.Ui(Function() ProgramHost.Main.nud_mbc90_S88ModNr.BackColor))
            ' After the commit nothing is pending, so Refresh is enabled and Update is not.
            Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.btn_ControlRefresh.Enabled And Not ProgramHost.Main.btn_ControlUpdate.Enabled))
        End Using
    End Sub

    ''' <summary>Upgrade (or only its file part) > the file dialog: types the file's path and clicks Open, as a user does.</summary>
    Private Shared Sub Oeffnen(ByVal datei As String, Optional ByVal knopf As Boolean = True)
        ' With knopf True the upgrade button is clicked. Otherwise COMUpgradeButton is called
        ' directly, which needs AktTyp and AktNr set beforehand. Either way the call is posted, so
        ' the file dialog it opens can then be fetched with Dialog.
        ProgramHost.Post(Sub() If knopf Then ProgramHost.Main.btn_ControlUpgrade.PerformClick() Else ProgramHost.Main.COMUpgradeButton())
        Dim Dialog As Form = ProgramHost.Dialog(Of Form)()
        ProgramHost.Ui(Sub()
                           ' The file name box is the upper of the two plain combo boxes (below it: the file types).
                           Dialog.Controls.OfType(Of ComboBox)().Where(Function(c) c.GetType() Is GetType(ComboBox)).OrderBy(Function(c) c.Top).First().Text = datei
                           ' Clicking "Open" after typing the path takes the same route as a user
                           ' who chooses a file.
                           Dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                       End Sub)
    End Sub

    <Fact>
    Public Sub UpgradeSendsTheFilePageByPageAndBootsTheModule()
        Dim Fremd As String = Path.Combine(ProgramHost.Folder, "mbc85.hex")
        ' The first line of an upgrade file names the module type. This one names mbc-85 for an
        ' mbc-80.
        File.WriteAllText(Fremd, "mbc-85" & vbLf & "0123" & vbLf)
        Dim Datei As String = Path.Combine(ProgramHost.Folder, "mbc80.hex")
        ' Ten lines of 16 characters give 160 characters of data.
        File.WriteAllText(Datei, "mbc-80" & vbLf & String.Concat(Enumerable.Repeat("0123456789ABCDEF" & vbLf, 10)))
        Using Zentrale As New StandIn()
            Verbinden(Zentrale, TypNr_mbc80)
            Lesen(TypNr_mbc80)
            ' A file for another type is refused.
            Oeffnen(Fremd)
            ' The refusal quotes the expected type, 'mbc-80'.
            Assert.Equal(Sprachen(21, 2) & ": " & Sprachen(21, 1) & ":                 'mbc-80'", ProgramHost.Answer(DialogResult.OK))

            Dim Zeile As Integer = Zentrale.LineCount
            Oeffnen(Datei)
            ' The first answer confirms the start of the upgrade. Pages are then sent until the
            ' last one.
            Assert.StartsWith(Sprachen(22, 4) & ":", ProgramHost.Answer(DialogResult.OK))
            ' 160 characters: page 0 of FF, one full page and one padded page.
            Assert.NotNull(Zentrale.WaitLine("upgrade Funkbruecke page 3", 20, Zeile))
            Assert.NotNull(ProgramHost.Dialog(Of Form)())
            Assert.Equal(Sprachen(1, 17) & " 3 / 3", ProgramHost.Ui(Function() ProgramHost.Main.stp_Upgrade.Text))
            ' After the last page another question appears. Answering Yes boots the module, and no
            ' page beyond the last is sent.
            Assert.StartsWith(Sprachen(23, 8) & ":", ProgramHost.Answer(DialogResult.Yes))
            Assert.NotNull(Zentrale.WaitLine("boot Funkbruecke", 20, Zeile))
            Assert.Null(Zentrale.WaitLine("upgrade Funkbruecke page 4", 0, Zeile))

            ' The module comes back with its new firmware and registers again in its slot.
            Assert.NotNull(Zentrale.WaitLine("registered mbc-80", 20, Zeile))
            ' After booting, the module registers again and keeps its single slot, so ModulAnzahl
            ' stays 1.
            Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc80, 1).ModulStatus = 3))
            Assert.Equal(1, ModulGlobal(TypNr_mbc80, 0).ModulAnzahl)
            Assert.Equal(Sprachen(1, 16), ProgramHost.Ui(Function() ProgramHost.Main.stp_Upgrade.Text))
        End Using
    End Sub

    <Fact>
    Public Sub UpgradeIsOfferedOnlyToAModuleOlderThanTheCard()
        ' The card (row 0) of mbc-80 holds HW 17.02.01 and SW 1.05.
        Dim Moduls As String = Path.Combine(ProgramHost.Folder, "module.txt")
        File.WriteAllLines(Moduls, {"modul mbc-80 8001 0000000000008001 105 170201 Aktuell", "modul mbc-80 8002 0000000000008002 104 170201 Veraltet"})
        Using Zentrale As New StandIn("--modules", Moduls)
            ProgramHost.Start()
            Zentrale.ConnectTcp()
            Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc80, 0).ModulAnzahl = 2, 30))
            For Each Fall In {(1, False), (2, True)}
                ' Fall.Item1 is the module's slot, and its tree node sits at index Item1 - 1 under
                ' the mbc-80 type node.
                ProgramHost.Ui(Sub() ProgramHost.Main.tv_Strukturbaum.SelectedNode = Knoten(TypNr_mbc80).Parent.Nodes(Fall.Item1 - 1))
                Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc80, Fall.Item1).ModulStatus = 2 AndAlso FLAG_Refresh_Acomplished, 30))
                ' Upgrade is enabled only for the module with older software, slot 2.
                Assert.Equal(Fall.Item2, ProgramHost.Ui(Function() ProgramHost.Main.btn_ControlUpgrade.Enabled))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub VerwerfenCancelsARunningUpgrade()
        Dim Datei As String = Path.Combine(ProgramHost.Folder, "mbc80.hex")
        ' A file of 200 pages keeps the upgrade running long enough to cancel it.
        File.WriteAllText(Datei, "mbc-80" & vbLf & New String("A"c, MBC_BOOT_PGSZ * 200) & vbLf)
        Using Zentrale As New StandIn()
            Verbinden(Zentrale, TypNr_mbc80)
            Lesen(TypNr_mbc80)
            Dim Zeile As Integer = Zentrale.LineCount
            Oeffnen(Datei)
            ProgramHost.Answer(DialogResult.OK)
            Assert.NotNull(Zentrale.WaitLine("upgrade Funkbruecke page 2", 20, Zeile))
            ' During the upgrade Verwerfen carries the cancel text Sprachen(1, 33), and it returns
            ' to Sprachen(1, 32) afterwards.
            Assert.Equal(Sprachen(1, 33), ProgramHost.Ui(Function() ProgramHost.Main.btn_ControlVerwerfen.Text))
            ProgramHost.Ui(Sub() ProgramHost.Main.btn_ControlVerwerfen.PerformClick())

            Assert.Equal(Sprachen(1, 16), ProgramHost.Ui(Function() ProgramHost.Main.stp_Upgrade.Text))
            Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.tv_Strukturbaum.Enabled))
            Assert.Equal(Sprachen(1, 32), ProgramHost.Ui(Function() ProgramHost.Main.btn_ControlVerwerfen.Text))
            Dim Seiten As Integer = Zentrale.LineCount
            ' From the point of cancelling on, the test waits one second and expects no further
            ' page. No boot may appear at any point after the start.
            Assert.Null(Zentrale.WaitLine("upgrade Funkbruecke page", 1, Seiten))
            Assert.Null(Zentrale.WaitLine("boot", 0, Zeile))
        End Using
    End Sub

    <Fact>
    Public Sub UpgradeFileIsCutIntoPagesOfBootPageSize()
        ' No link: the rule is the file's cut before anything is sent.
        File.WriteAllText("Inifiles/fenvezo_db.txt", Gespeichert & "2 mbc-80 8001 0x0000000000008001 0x6D383001 1.05 01.02.03 000000 000000 Funkbruecke       " & vbLf)
        Dim Datei As String = Path.Combine(ProgramHost.Folder, "mbc80.hex")
        ' The empty line in the data is skipped. The 100 A's and 158 B's are joined into one
        ' stream before cutting.
        File.WriteAllText(Datei, "mbc-80" & vbLf & New String("A"c, 100) & vbLf & vbLf & New String("B"c, 158) & vbLf)
        ProgramHost.Start()
        ProgramHost.Ui(Sub()
                           ' These set the current module, which COMUpgradeButton uses when it is
                           ' called without the tree.
                           AktTyp = TypNr_mbc80 : AktNr = 1
                       End Sub)
        Oeffnen(Datei, False)
        ProgramHost.Answer(DialogResult.OK)

        ' 258 characters fill two whole pages. Rest is what is left over for the third page, which
        ' is padded with F.
        Dim Rest As Integer = 100 + 158 - 2 * MBC_BOOT_PGSZ
        ' UpgradePageMax counts the three data pages. Page 0 in buffer index 0 is not among them.
        Assert.Equal(3, UpgradePageMax)
        Assert.Equal({New String("A"c, 100) & New String("B"c, MBC_BOOT_PGSZ - 100), New String("B"c, MBC_BOOT_PGSZ),
                      New String("B"c, Rest) & New String("F"c, MBC_BOOT_PGSZ - Rest)}, UpgradeBuffer.Skip(1))
        ' The data pages are also written, one per line, to Inifiles/test.hex.
        Assert.Equal(UpgradeBuffer.Skip(1), File.ReadAllLines("Inifiles/test.hex"))
        ' Page 0 goes first, a full page of FF, behind its page number 0000.
        Assert.Equal(New String(Chr(&HFF), MBC_BOOT_PGSZ), UpgradeBuffer(0))
        ' The progress counts four pages, page 0 included, and page 0 is first.
        Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.stp_Upgrade.Text = Sprachen(1, 17) & " 1 / 4"))
        ' Page 0's transfer area in SYS_ARRAY begins with the page number 00 00, followed by the
        ' first FF.
        Assert.Equal({"00", "00", "FF"}, ModulGlobal(TypNr_mbc80, 1).SYS_ARRAY.Skip(MBC_BOOT_ARRAY).Take(3))
    End Sub

    <Fact>
    Public Sub RegistrationOfAKnownSerialReusesItsSlot()
        File.WriteAllText("Inifiles/fenvezo_db.txt", Gespeichert & "2 mbc-85 8501 0x0000000000008501 0x6D383500 1.02 01.01.00 000000 000012 Alte Drehscheibe  " & vbLf)
        Using Zentrale As New StandIn()
            ProgramHost.Start()
            ' Before any connection, a module known only from the database has status 4.
            Assert.Equal(4, ModulGlobal(TypNr_mbc85, 1).ModulStatus)
            Zentrale.ConnectTcp()
            Assert.NotNull(Zentrale.WaitLine("registered mbc-85"))
            Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc85, 1).ModulStatus = 3))
            Assert.Equal(1, ModulGlobal(TypNr_mbc85, 0).ModulAnzahl)
            ' The tree keeps the stored name when the module registers. Its node sits under mbc-85
            ' and before mbc-86.
            Assert.Contains("  mbc-85" & vbLf & "    Alte Drehscheibe" & vbLf & "  mbc-86", ProgramHost.TreeText())
            Assert.Equal("0x6D383500", ModulGlobal(TypNr_mbc85, 1).ModulGUiD)
        End Using
    End Sub

    <Fact>
    Public Sub ResetTakesTheModuleDownAndItRegistersAgain()
        Using Zentrale As New StandIn()
            Verbinden(Zentrale, TypNr_mbc80)
            Lesen(TypNr_mbc80)
            Dim Zeile As Integer = Zentrale.LineCount
            ProgramHost.Ui(Sub() ProgramHost.Main.btn_ControlReset.PerformClick())
            Assert.Equal(4, ModulGlobal(TypNr_mbc80, 1).ModulStatus)
            Assert.Equal(4, ProgramHost.Ui(Function() Knoten(TypNr_mbc80).ImageIndex))
            Assert.NotNull(Zentrale.WaitLine("reset Funkbruecke", 20, Zeile))

            Dim Anmeldung As String = Zentrale.WaitLine("registered mbc-80", 20, Zeile)
            Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc80, 1).ModulStatus = 3))
            Assert.Equal(1, ModulGlobal(TypNr_mbc80, 0).ModulAnzahl)
            ' The stand-in answers polls to the address it got now, which is the one the program polls.
            Assert.EndsWith(" registered " & ModulGlobal(TypNr_mbc80, 1).ModulMsgGUiD, Anmeldung)
        End Using
    End Sub

    <Fact>
    Public Sub LoeschenMarksAMissingModuleDeletedAndItIsNotSaved()
        File.WriteAllText("Inifiles/fenvezo_db.txt", Gespeichert & "2 mbc-86 8601 0x0000000000000099 0x6D383600 1.01 01.00.00 000000 000003 Alter Melder      " & vbLf)
        Using Zentrale As New StandIn()
            Verbinden(Zentrale, TypNr_mbc85)
            ' It is deleted while a poll waits for it, after three polls without answer.
            Dim Abfrage As Func(Of Boolean) = Function() ProgramHost.Main.stp_Alive.Text.Contains("mbc-86/Alter Melder")
            Assert.True(ProgramHost.WaitFor(Abfrage, 30))
            ProgramHost.Ui(Sub()
                               ' Setting ModulIsAlive to 3 stands for three polls without an
                               ' answer, while the poll for this module is waiting.
                               ModulGlobal(TypNr_mbc86, 1).ModulIsAlive = 3
                               ProgramHost.Main.tv_Strukturbaum.SelectedNode = Knoten(TypNr_mbc86)
                           End Sub)
            Assert.Equal("Alter Melder", ProgramHost.Ui(Function() ProgramHost.Main.txt_ParameterName.Text.TrimEnd()))
            ProgramHost.Ui(Sub() ProgramHost.Main.btn_ControlLoeschen.PerformClick())
            ' Loeschen sets status 5 and the matching tree icon, and disables itself.
            Assert.Equal(5, ModulGlobal(TypNr_mbc86, 1).ModulStatus)
            Assert.Equal(5, ProgramHost.Ui(Function() Knoten(TypNr_mbc86).ImageIndex))
            Assert.False(ProgramHost.Ui(Function() ProgramHost.Main.btn_ControlLoeschen.Enabled))
            ' Polling then passes over the module, and its status stays 5.
            Assert.True(ProgramHost.WaitFor(Function() Not Abfrage()))
            Assert.Equal(5, ModulGlobal(TypNr_mbc86, 1).ModulStatus)
        End Using
        Dim Db As String = File.ReadAllText("Inifiles/fenvezo_db.txt")
        Assert.DoesNotContain("Alter Melder", Db)
        Assert.Contains(" Drehscheibe", Db)
    End Sub

    <Fact>
    Public Sub RenamingAModuleWritesTheNameBlock()
        Using Zentrale As New StandIn()
            Verbinden(Zentrale, TypNr_mbc90)
            Lesen(TypNr_mbc90)
            ' A right click on the module opens its label for editing.
            Dim Modul As TreeNode = ProgramHost.Ui(Function() Knoten(TypNr_mbc90))
            Dim Stelle As Rectangle = ProgramHost.Ui(Function() Modul.Bounds)
            ' The right click is raised through OnNodeMouseClick, at a point just inside the
            ' node's bounds.
            Klick(ProgramHost.Main.tv_Strukturbaum, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(Modul, MouseButtons.Right, 1, Stelle.X + 2, Stelle.Y + 2))
            Assert.True(ProgramHost.Ui(Function() Modul.IsEditing))
            Dim Zeile As Integer = Zentrale.LineCount
            ProgramHost.Ui(Sub()
                               ProgramHost.Main.tv_Strukturbaum.Controls.OfType(Of TextBox)().Single().Text = "Melder Sued"
                               ' EndEdit(False) accepts the typed text, which starts writing the
                               ' name block.
                               Modul.EndEdit(False)
                           End Sub)

            Assert.NotNull(Zentrale.WaitLine("eeprom Melder West " & EE_NAME, 20, Zeile))
            Assert.NotNull(Zentrale.WaitLine("read Melder West", 20, Zeile))
            Assert.True(ProgramHost.WaitFor(Function() FLAG_Refresh_Acomplished And ModulGlobal(TypNr_mbc90, 1).ModulName = "Melder Sued"))
            ' The whole name block is compared, including the 81 filler bytes after the new name
            ' up to MBC_L_NAMEBLOCK.
            Assert.Equal("4D 65 6C 64 65 72 20 53 75 65 64 81 81 81 81 81 81 81 81 81", Zentrale.Peek(Stand_mbc90, MBC_S_NAMEBLOCK, MBC_L_NAMEBLOCK))
            Assert.Contains("  mbc-90" & vbLf & "    Melder Sued" & vbLf, ProgramHost.TreeText())
            Assert.Equal("Melder Sued", ProgramHost.Ui(Function() ProgramHost.Main.txt_ParameterName.Text))
        End Using
    End Sub

    <Fact>
    Public Sub S88EventLightsTheInputsLed()
        Using Zentrale As New StandIn()
            Verbinden(Zentrale, TypNr_mbc90)
            Lesen(TypNr_mbc90)
            ' The module's S88 number is read from its register, so the events are sent to the
            ' number it really has.
            Dim Nummer As Integer = CInt(Val(ProgramHost.Ui(Function() ProgramHost.Main.Register_Get_S88ModNr(TypNr_mbc90, 1))))
            Assert.Same(ImGRAU, ProgramHost.Ui(Function() ProgramHost.Main.pic_Status_LED04.Image))
            ' Input 3 of the mbc-90 is its fourth LED.
            Zentrale.Command("s88 " & Nummer & " 3 1")
            Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.pic_Status_LED04.Image Is ImGELB))
            Assert.Same(ImGRAU, ProgramHost.Ui(Function() ProgramHost.Main.pic_Status_LED03.Image))
            ' Another module's event leaves it, the input going off turns it grey again.
            Zentrale.Command("s88 " & (Nummer + 1) & " 4 1")
            Zentrale.Command("s88 " & Nummer & " 3 0")
            ' Input 3 going back to 0 turns LED04 grey again.
            Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.pic_Status_LED04.Image Is ImGRAU))
            Assert.Same(ImGRAU, ProgramHost.Ui(Function() ProgramHost.Main.pic_Status_LED05.Image))
        End Using
    End Sub

    <Fact>
    Public Sub TestButtonsSwitchTheOutputAndItsLedFollowsTheEcho()
        Using Zentrale As New StandIn()
            Verbinden(Zentrale, TypNr_mbc83)
            Lesen(TypNr_mbc83)
            Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.gb_Keyboard.Enabled))
            Dim Adresse As Integer = CInt(Val(ProgramHost.Ui(Function() ProgramHost.Main.Register_Get_MMAddr(0, TypNr_mbc83, 1))))
            Assert.Equal(&H33F0, Adresse)
            Dim Taste As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)

            ' G1 held: green on, the output's green LED lights from the central station's echo.
            Klick(ProgramHost.Main.btn_KeyboardG1, "OnMouseDown", Taste)
            ' Pressing G1 sends pos 1 with power 1, and releasing it sends power 0. The LED
            ' follows the station's echo, not the button.
            Assert.NotNull(Zentrale.WaitLine("switch " & Adresse & " pos 1 power 1"))
            Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.pic_Status_LED03.Image Is ImGRUEN))
            Klick(ProgramHost.Main.btn_KeyboardG1, "OnMouseUp", Taste)
            Assert.NotNull(Zentrale.WaitLine("switch " & Adresse & " pos 1 power 0"))

            ' R1: red lights, green goes off; R2 switches the next address.
            Klick(ProgramHost.Main.btn_KeyboardR1, "OnMouseDown", Taste)
            Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.pic_Status_LED01.Image Is ImROT))
            ' Red lighting up on LED01 turns green on LED03 grey.
            Assert.Same(ImGRAU, ProgramHost.Ui(Function() ProgramHost.Main.pic_Status_LED03.Image))
            Klick(ProgramHost.Main.btn_KeyboardR2, "OnMouseDown", Taste)
            ' R2 switches address + 1 with pos 0, which lights LED06 red.
            Assert.NotNull(Zentrale.WaitLine("switch " & (Adresse + 1) & " pos 0 power 1"))
            Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.pic_Status_LED06.Image Is ImROT))
        End Using
    End Sub
End Class
