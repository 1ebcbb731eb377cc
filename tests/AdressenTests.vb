Imports System.Reflection
Imports FENVEZO

''' <summary>Tab Adressen: the S88 and Loc-ID overviews and the jump from a row to its module.</summary>
Public Class AdressenTests
    Inherits ProgramTest

    ''' <summary>The stand-in with an mbc-85 at S88 number 12, an mbc-88 at 7 and an mbc-83 and mbc-84 at Loc-IDs 0x0123 and 0x0456.</summary>
    Private Shared Function Zentrale() As StandIn
        ' Waiting for the single mbc-84 covers all four modules, because each scan queues the
        ' unregistered modules in the order of their modul lines and the mbc-84 comes last; each
        ' mem line writes its two bytes from the named address on, so 00 0C gives S88 number 12
        ' and 04 56 gives Loc-ID 0x0456.
        Return Zentrale(TypNr_mbc84, 1,
            "modul mbc-85 8501 0000000000008501 102 010100 Drehscheibe", "mem " & MBC_85_S88_H & " 00 0C",
            "modul mbc-88 8801 0000000000008801 102 010000 Bahnhof Nord", "mem " & MBC_88_S88_H & " 00 07",
            "modul mbc-83 8301 0000000000008301 104 010200 Lichtsignale", "mem " & MBC_83_MM_H & " 01 23",
            "modul mbc-84 8401 0000000000008401 103 010100 Servo Weiche", "mem " & MBC_84_MM_H & " 04 56")
    End Function

    ''' <summary>The stand-in with the given module.txt lines, connected until anzahl modules of type typ are registered.</summary>
    Private Shared Function Zentrale(ByVal typ As Integer, ByVal anzahl As Integer, ByVal ParamArray lines As String()) As StandIn
        Dim Moduls As String = Path.Combine(ProgramHost.Folder, "module.txt")
        File.WriteAllLines(Moduls, lines)
        Dim Started As New StandIn("--modules", Moduls)
        ProgramHost.Start()
        Started.ConnectTcp()
        ' Index 0 of a type carries its module count; the modules themselves are numbered from 1,
        ' as Read and the third test address them.
        Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(typ, 0).ModulAnzahl = anzahl, 30))
        Return Started
    End Function

    ''' <summary>Selects the module in the tree, which reads it, and waits until it is read (status 2).</summary>
    Private Shared Sub Read(ByVal typ As Integer)
        ' Under the root the type branches follow the type numbers, so typ - 1 picks the branch
        ' and Nodes(0) its first module.
        ProgramHost.Ui(Sub() ProgramHost.Main.tv_Strukturbaum.SelectedNode = ProgramHost.Main.tv_Strukturbaum.Nodes(0).Nodes(typ - 1).Nodes(0))
        Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(typ, 1).ModulStatus = 2, 60))
    End Sub

    Private Shared Function Rows(ByVal grid As DataGridView) As String()
        ' Cells are joined with "|" and their trailing blanks cut, so padded names compare as
        ' plain text.
        Return ProgramHost.Ui(Function() grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value).TrimEnd()))).ToArray())
    End Function

    ''' <summary>Clicks the first cell of the row as a user does.</summary>
    Private Shared Sub Click(ByVal grid As DataGridView, ByVal row As Integer)
        ProgramHost.Ui(Sub()
                           ' The current cell is set first, so the handler sees the clicked row as
                           ' current, as after a real click.
                           grid.CurrentCell = grid.Rows(row).Cells(0)
                           ' OnCellContentClick is protected, so it is called by reflection to
                           ' raise CellContentClick the way a mouse click does.
                           GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row)})
                       End Sub)
    End Sub

    <Fact>
    Public Sub S88OverviewListsTheS88ModulesAndJumpsToOne()
        Using Stand As StandIn = Zentrale()
            ' Both S88 modules must be read first; the expected rows assume status 2 for each.
            Read(TypNr_mbc85)
            Read(TypNr_mbc88)
            ProgramHost.Ui(Sub() ProgramHost.Main.tab_Control.SelectedTab = ProgramHost.Main.tab_Adressen)
            ProgramHost.Ui(Sub() ProgramHost.Main.btn_AdressenS88Base.PerformClick())

            Dim Grid As DataGridView = ProgramHost.Main.dgv_AdressenS88Base
            ' The last column is the module's number within its type; the third test compares it
            ' with AktNr.
            Assert.Equal({"12: 1-12|mbc-85|Drehscheibe|1", "7: 1-8|mbc-88|Bahnhof Nord|1"}, Rows(Grid))

            ' Row 1 is the mbc-88, so the jump must change both the module type and the tab page.
            Click(Grid, 1)
            Assert.Equal(TypNr_mbc88, AktTyp)
            Assert.Equal("Bahnhof Nord", ProgramHost.Ui(Function() ProgramHost.Main.tv_Strukturbaum.SelectedNode.Text.TrimEnd()))
            Assert.Same(ProgramHost.Main.tab_Modul, ProgramHost.Ui(Function() ProgramHost.Main.tab_Control.SelectedTab))
            Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.tab_Module.TabPages.Contains(ProgramHost.Main.tab_mbc88)))
        End Using
    End Sub

    <Fact>
    Public Sub LocIdOverviewListsTheReadModulesAndJumpsToOne()
        Using Stand As StandIn = Zentrale()
            Read(TypNr_mbc83)
            ProgramHost.Ui(Sub() ProgramHost.Main.tab_Control.SelectedTab = ProgramHost.Main.tab_Adressen)
            ProgramHost.Ui(Sub() ProgramHost.Main.btn_AdressenLocID.PerformClick())

            ' Only modules read in this session (status 2) are listed; the mbc-84 is not read yet.
            Dim Grid As DataGridView = ProgramHost.Main.dgv_AdressenLocID
            Assert.Equal({"&H0123|mbc-83|Lichtsignale|1"}, Rows(Grid))

            ' With the root selected, the asserted AktTyp and AktNr can only come from the click,
            ' not from the earlier Read.
            ProgramHost.Ui(Sub() ProgramHost.Main.tv_Strukturbaum.SelectedNode = ProgramHost.Main.tv_Strukturbaum.Nodes(0))
            Click(Grid, 0)
            Assert.Equal(TypNr_mbc83, AktTyp)
            Assert.Equal(1, AktNr)
            Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.tab_Module.TabPages.Contains(ProgramHost.Main.tab_mbc83)))
        End Using
    End Sub

    <Fact>
    Public Sub EachRowOfTwoSameNamedModulesJumpsToItsOwnModule()
        ' Both modules share a name and differ only in serial number and S88 number (7 and 9), so
        ' a jump that searched by name would reach the same module twice.
        Using Stand As StandIn = Zentrale(TypNr_mbc88, 2,
            "modul mbc-88 8801 0000000000008801 102 010000 Bahnhof Nord", "mem " & MBC_88_S88_H & " 00 07",
            "modul mbc-88 8802 0000000000008802 102 010000 Bahnhof Nord", "mem " & MBC_88_S88_H & " 00 09")
            For i As Integer = 1 To 2
                ' The copy gives the lambdas this pass's value.
                Dim Nr As Integer = i
                ProgramHost.Ui(Sub() ProgramHost.Main.tv_Strukturbaum.SelectedNode = ProgramHost.Main.tv_Strukturbaum.Nodes(0).Nodes(TypNr_mbc88 - 1).Nodes(Nr - 1))
                Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc88, Nr).ModulStatus = 2, 60))
            Next
            ProgramHost.Ui(Sub() ProgramHost.Main.tab_Control.SelectedTab = ProgramHost.Main.tab_Adressen)
            ProgramHost.Ui(Sub() ProgramHost.Main.btn_AdressenS88Base.PerformClick())

            Dim Grid As DataGridView = ProgramHost.Main.dgv_AdressenS88Base
            For i As Integer = 0 To 1
                Dim Row As Integer = i
                ' BeginInvoke with a ten-second wait makes a jump that hangs fail the test instead
                ' of blocking it.
                Dim Jump As IAsyncResult = ProgramHost.Main.BeginInvoke(Sub() Click(Grid, Row))
                Assert.True(Jump.AsyncWaitHandle.WaitOne(10000))
                Assert.Equal(ProgramHost.Ui(Function() CInt(Grid.Rows(Row).Cells(3).Value)), AktNr)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ARowWhoseModuleIsGoneEndsTheJump()
        File.WriteAllText("Inifiles/fenvezo_db.txt", "031524143005" & vbLf &
            "2 mbc-85 8501 0x0000000000012345 0x6D000100 1.05 01.02.03 &H0000 &H000C Drehscheibe       " & vbLf)
        ProgramHost.Start()
        ProgramHost.Ui(Sub() ProgramHost.Main.tab_Control.SelectedTab = ProgramHost.Main.tab_Adressen)
        ' The overview is filled before System > Neu, so its row outlives the module.
        ProgramHost.Ui(Sub() ProgramHost.Main.btn_AdressenS88Base.PerformClick())
        ' Post is used because the question dialog blocks; Answer presses Yes and gives back its
        ' text.
        ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuSystemNeu.PerformClick())
        Assert.NotNull(ProgramHost.Answer(DialogResult.Yes))

        ' The row still names the module that System > Neu removed from the tree.
        Dim Jump As IAsyncResult = ProgramHost.Main.BeginInvoke(Sub() Click(ProgramHost.Main.dgv_AdressenS88Base, 0))
        Assert.True(Jump.AsyncWaitHandle.WaitOne(10000))
        ' With its module gone, the jump selects no node and leaves AktNr at 0.
        Assert.Null(ProgramHost.Ui(Function() ProgramHost.Main.tv_Strukturbaum.SelectedNode))
        Assert.Equal(0, AktNr)
    End Sub
End Class
