Imports FENVEZO

''' <summary>
''' Each module type's page against the stand-in, which plays that module of its module.txt: the
''' module registers, a click in the tree reads it, the page shows the stand-in's memory, one field
''' group is edited and written with Update, and the page and the stand-in's memory hold the value.
''' </summary>
Public Class PageTests
    Inherits ProgramTest
    Implements IDisposable

    ''' <summary>
    ''' Set by Read; it stays Nothing if Read never ran, which Dispose allows for.
    ''' </summary>
    Private Zentrale As StandIn

    ''' <summary>The program lets go of the link before the stand-in ends.</summary>
    Public Shadows Sub Dispose() Implements IDisposable.Dispose
        Try
            ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuVerbindungTCPTrennen.PerformClick())
        Catch ex As Exception
        End Try
        If Zentrale IsNot Nothing Then Zentrale.Dispose()
        MyBase.Dispose()
    End Sub

    ''' <summary>Starts the stand-in with only the module of type typ, lets it register and reads it.</summary>
    Private Sub Read(ByVal typ As Integer)
        ' The path is relative to the test output directory, four levels up to the stub's module
        ' list.
        Dim Source As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/Zentrale/module.txt")
        Dim Taken As Boolean = False
        Dim Lines As New List(Of String)
        For Each Line As String In File.ReadAllLines(Source)
            ' Each "modul " line starts a new block, and Taken stays set until the next one. Type
            ' n selects mbc-(n+79), so type 1 keeps the "modul mbc-80 " block. Lines before the
            ' first block are dropped because Taken starts False.
            If Line.StartsWith("modul ") Then Taken = Line.StartsWith("modul mbc-" & (typ + 79) & " ")
            If Taken Then Lines.Add(Line)
        Next
        File.WriteAllLines("module.txt", Lines)
        Zentrale = New StandIn("--modules", Path.GetFullPath("module.txt"))
        ProgramHost.Start()
        Zentrale.ConnectTcp()
        ' Status 3 must be reached before the click. Selecting the node then starts a read, and
        ' the read counts as finished once the status is 2 and Refresh is enabled again.
        Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(typ, 1).ModulStatus = 3, 30))
        ProgramHost.Ui(Sub() ProgramHost.Main.tv_Strukturbaum.SelectedNode = ProgramHost.Main.tv_Strukturbaum.Nodes(0).Nodes(typ - 1).Nodes(0))
        Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(typ, 1).ModulStatus = 2 And ProgramHost.Main.btn_ControlRefresh.Enabled, 30))
        ' After the read, the page for this module type must be the first tab.
        Assert.Equal("tab_mbc" & (typ + 79), ProgramHost.Ui(Function() ProgramHost.Main.tab_Module.TabPages(0).Name))
    End Sub

    ''' <summary>Checks that the edit is marked, clicks Update and waits until write and read-back are done.</summary>
    Private Shared Sub Update(ByVal edited As Control)
        ' These are the preconditions of an edit: the field is marked Wheat, Refresh is disabled,
        ' and both Discard and Update are enabled.
        Assert.Equal(Color.Wheat, ProgramHost.Ui(Function() edited.BackColor))
        Assert.False(ProgramHost.Ui(Function() ProgramHost.Main.btn_ControlRefresh.Enabled))
        Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.btn_ControlVerwerfen.Enabled And ProgramHost.Main.btn_ControlUpdate.Enabled))
        ProgramHost.Ui(Sub() ProgramHost.Main.btn_ControlUpdate.PerformClick())
        ' Refresh is enabled again only after the write and the read-back are both done; after
        ' that the mark must be cleared to White.
        Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.btn_ControlRefresh.Enabled, 30))
        Assert.Equal(Color.White, ProgramHost.Ui(Function() edited.BackColor))
    End Sub

    ''' <summary>The named controls of the page as text: a spinner's value, a check list's checked items.</summary>
    Private Shared Function Values(ByVal names As String) As String
        ' Controls.Find searches nested containers. Single throws if a name is missing or appears
        ' twice, so a wrong name in the data fails loudly.
        Return ProgramHost.Ui(Function() String.Join(" ", names.Split(" "c).Select(Function(n) Shown(ProgramHost.Main.Controls.Find(n, True).Single()))))
    End Function

    Private Shared Function Shown(ByVal c As Control) As String
        If TypeOf c Is NumericUpDown Then Return CType(c, NumericUpDown).Value.ToString()
        ' A check list is shown as its checked indices joined by commas, for example "0,2", inside
        ' the space-joined result.
        If TypeOf c Is CheckedListBox Then Return String.Join(",", CType(c, CheckedListBox).CheckedIndices.Cast(Of Integer)())
        Return c.Text
    End Function

    <Theory>
    <InlineData(TypNr_mbc80, "txt_mbc80_Passwort txt_mbc80_Name nud_mbc80_SW1 nud_mbc80_SW2", "1234 MBCAM 1 2", "nud_mbc80_SW2", 5, "1234 MBCAM 1 5", 9, "01 05")>
    <InlineData(TypNr_mbc81, "nud_mbc81_LocID txt_mbc81_Adresse1 txt_mbc81_Adresse2 cmb_mbc81_Nutzung", "12304 17 32 Switchboard", "cmb_mbc81_Nutzung", 2, "12304 17 32 Bus 0 Matrix 33...64", 0, "30 10 02")>
    <InlineData(TypNr_mbc82, "nud_mbc82_GFPSW1 nud_mbc82_GFPSW2 nud_mbc82_Latenz", "1 2 200", "nud_mbc82_Latenz", 400, "1 2 400", 3, "07")>
    <InlineData(TypNr_mbc83, "gb_mbc83_CH1_txt_Adresse gb_mbc83_CH4_txt_Adresse nud_mbc83_Aus nud_mbc83_Dimmer gb_mbc83_CH1_clb_Typ gb_mbc83_CH2_clb_Typ gb_mbc83_CH1_nud_TIO gb_mbc83_CH2_nud_TIO gb_mbc83_CH4_nud_TIO",
                "1009 1012 1000 10 1 2 50 100 200", "gb_mbc83_CH2_nud_TIO", 250, "1009 1012 1000 10 1 2 50 250 200", 7, "05 19 0F 14")>
    <InlineData(TypNr_mbc84, "txt_mbc84_adr_1 txt_mbc84_adr_4 nud_mbc84_Links_CH1 nud_mbc84_Rechts_CH1 nud_mbc84_Step_CH4 nud_mbc84_Rueck", "17 20 40 45 10 1", "nud_mbc84_Rueck", 0, "17 20 40 45 10 0", 3, "00")>
    <InlineData(TypNr_mbc85, "nud_mbc85_S88ModNr txt_mbc85_BusNr txt_mbc85_kontakt1cs2 txt_mbc85_kontakt2cs2 nud_mbc85_T_P01 nud_mbc85_T_P11 nud_mbc85_MMLok nud_mbc85_MMSpeed",
                "40 2 2129 2144 250 100 5 100", "nud_mbc85_MMLok", 7, "40 2 2129 2144 250 100 7 100", 20, "07 64")>
    <InlineData(TypNr_mbc86, "nud_mbc86_S88ModNr txt_mbc86_BusNr txt_mbc86_kontakt1cs2 txt_mbc86_kontakt2cs2 nud_mbc86_T_P01 nud_mbc86_T_P08 nud_mbc86_MMLok", "33 2 2017 2032 150 150 3", "nud_mbc86_MMLok", 4, "33 2 2017 2032 150 150 4", 20, "04")>
    <InlineData(TypNr_mbc87, "nud_mbc87_MMAddr", "51", "nud_mbc87_MMAddr", 52, "52", 0, "00 34")>
    <InlineData(TypNr_mbc88, "nud_mbc88_S88ModNr txt_mbc88_busnr txt_mbc88_kontakt1cs2 txt_mbc88_kontakt2cs2 nud_mbc88_T_P01 nud_mbc88_T_P09 nud_mbc88_T_P16",
                "5 1 1073 1080 10 50 120", "cmb_mbc88_Halbmodul", 0, "5 1 1065 1072 50 10 10", 2, "00 00 05 06 07 08 09 0A 0B 0C")>
    <InlineData(TypNr_mbc89, "nud_mbc89_SW_1 nud_mbc89_SW_2 nud_mbc89_basis lbl_mbc89_A clb_mbc89_A clb_mbc89_B clb_mbc89_Mapping nud_mbc89_i2c",
                "1 2 257 A: 257 - 260 1 0 1 40", "nud_mbc89_i2c", 50, "1 2 257 A: 257 - 260 1 0 1 50", 877, "01 02 32")>
    <InlineData(TypNr_mbc90, "nud_mbc90_S88ModNr txt_mbc90_busnr txt_mbc90_kontakt1cs2 txt_mbc90_kontakt2cs2 nud_mbc90_T_P01 nud_mbc90_T_P16", "64 3 3017 3032 100 200", "nud_mbc90_T_P01", 200, "64 3 3017 3032 200 200", 4, "14 0A")>
    <InlineData(TypNr_mbc91, "txt_mbc91_CH1_Addr txt_mbc91_CH4_Addr nud_mbc91_Aus nud_mbc91_Rueck nud_mbc91_CH4_TIO clb_mbc91_CH1 clb_mbc91_CH2 clb_mbc91_CH3",
                "1017 1020 1000 1 400 1 0 1", "clb_mbc91_CH2", 1, "1017 1020 1000 1 400 1 1 1", 3, "15")>
    <InlineData(TypNr_mbc92, "nud_mbc92_S88ModNr txt_mbc92_busnr txt_mbc92_kontakt1cs2 txt_mbc92_kontakt2cs2 nud_mbc92_T_P01 nud_mbc92_T_P06 nud_mbc92_MMLok nud_mbc92_MMSpeed",
                "62 2 2481 2496 100 600 9 80", "nud_mbc92_MMLok", 10, "62 2 2481 2496 100 600 10 80", 20, "0A 50")>
    Public Sub PageShowsEditsAndWritesTheModulesValues(ByVal typ As Integer, ByVal names As String, ByVal before As String, ByVal edited As String, ByVal value As Integer,
                                                       ByVal after As String, ByVal offset As Integer, ByVal memory As String)
        Read(typ)
        Assert.Equal(before, Values(names))
        Dim Field As Control = ProgramHost.Ui(Function() ProgramHost.Main.Controls.Find(edited, True).Single())
        ProgramHost.Ui(Sub()
                           ' A spinner gets the value itself; any other control is cast to
                           ' ListControl and gets it as a list index, so a control of another kind
                           ' would fail the cast.
                           If TypeOf Field Is NumericUpDown Then CType(Field, NumericUpDown).Value = value Else CType(Field, ListControl).SelectedIndex = value
                       End Sub)
        Update(Field)
        Assert.Equal(after, Values(names))
        Assert.Equal(memory, Zentrale.Peek(1, MBC_S_GENPURP + offset, memory.Split(" "c).Length))
    End Sub
End Class
