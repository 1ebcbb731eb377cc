Imports FENVEZO

''' <summary>The module database and the settings across a close and a new start; System > Neu and Speichern.</summary>
Public Class DatenbankTests
    Inherits ProgramTest

    Private Const Version As String = "031524143005"
    Private Const Drehscheibe As String = "mbc-85 8501 0x0000000000012345 0x6D000100 1.05 01.02.03 &H0000 &H000C Drehscheibe       "
    Private Const Bahnhof As String = "mbc-88 8801 0x0000000000067890 0x6D000200 1.02 01.00.00 &H0000 &H0007 Bahnhof Nord      "

    Private Shared Sub WriteDb(ByVal version As String)
        File.WriteAllText("Inifiles/fenvezo_db.txt", version & vbLf & "2 " & Drehscheibe & vbLf & "4 " & Bahnhof & vbLf)
    End Sub

    Private Shared Function HexOf(ByVal text As String) As String
        Return String.Join(" ", text.Select(Function(c) Hex(Asc(c))))
    End Function

    Private Shared Function Lines(ByVal file As String) As String()
        Return IO.File.ReadAllLines(file)
    End Function

    ''' <summary>Opens Verbindung > Einstellen, types the IP address, port and Kenner, and confirms.</summary>
    Private Shared Sub Einstellen(ByVal ip As String, ByVal port As Integer, ByVal kenner As String)
        ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuVerbindungEinstellen.PerformClick())
        Dim Init As frmInit = ProgramHost.Dialog(Of frmInit)()
        ProgramHost.Ui(Sub()
                           Init.txtMBCIP.Text = ip
                           Init.txtMBCTXPort.Text = CStr(port)
                           Init.txtKenner.Text = kenner
                           Init.btnOk.PerformClick()
                       End Sub)
        Assert.True(ProgramHost.WaitFor(Function() Not Init.Visible))
    End Sub

    <Fact>
    Public Sub ModulesAndSettingsComeBackAfterClosing()
        WriteDb(Version)
        ProgramHost.Start()
        Einstellen("127.0.0.1", 15731, "1A2B")
        ProgramHost.Stop()

        ' Every module is saved in status 4, the settings in the order DB_KomPara_Laden reads them.
        Assert.Equal({Version, "4 " & Drehscheibe, "4 " & Bahnhof}, Lines("Inifiles/fenvezo_db.txt"))
        Assert.Equal({"-", "-", "1A2B", "6D", "127.0.0.1", " 1"}, Lines("Inifiles/fenvezo_init.txt"))

        ProgramHost.Start()
        Assert.Contains("  mbc-85" & vbLf & "    Drehscheibe" & vbLf & "  mbc-86", ProgramHost.TreeText())
        Assert.Contains("  mbc-88" & vbLf & "    Bahnhof Nord" & vbLf & "  mbc-89", ProgramHost.TreeText())
        Assert.Equal(4, ProgramHost.Ui(Function() ModulGlobal(TypNr_mbc85, 1).ModulStatus))
        Assert.Equal(Version, ProgramHost.Ui(Function() DBVersion))
        Assert.Equal("1A2B", ProgramHost.Ui(Function() CS2_Kenner))
        Assert.Equal("127.0.0.1", ProgramHost.Ui(Function() TCPIP))
        Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.ts_MenuVerbindungTCPVerbinden.Enabled))
    End Sub

    <Fact>
    Public Sub FirstStartMakesADbVersionFromTheClock()
        Dim Before As Date = Now
        ProgramHost.Start()
        Dim After As Date = Now

        ' MMddyy and the time of day, as DB_Modul_Laden cuts them from DateString and TimeOfDay.
        Dim Made As String = ProgramHost.Ui(Function() DBVersion)
        Dim Clock As New List(Of String)
        Dim t As Date = Before
        Do While t < After.AddSeconds(1)
            Clock.Add(t.ToString("MMddyyHHmmss"))
            t = t.AddSeconds(1)
        Loop
        Assert.Contains(Made, Clock)
        ' The DB version frames carry its characters.
        Assert.EndsWith(" " & HexOf(Made.Substring(0, 4)), ProgramHost.Ui(Function() MsgDatenbankHIGH))

        ProgramHost.Stop()
        Assert.Equal({Made}, Lines("Inifiles/fenvezo_db.txt"))
        Assert.Equal({"-", "-", "AAAA", "6D", "0.0.0.0", " 1"}, Lines("Inifiles/fenvezo_init.txt"))
    End Sub

    <Fact>
    Public Sub ClosingWhileConnectedKeepsTheLastLinesOfTheLog()
        Dim Peer As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        Peer.Start()
        Try
            WriteDb(Version)
            ProgramHost.Start()
            Einstellen("127.0.0.1", CType(Peer.LocalEndpoint, System.Net.IPEndPoint).Port, "AAAA")
            ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuVerbindungTCPVerbinden.PerformClick())
            Assert.True(ProgramHost.WaitFor(Function() TCPThreadIsActive))
            Dim Log As String = ProgramHost.Ui(Function() COMPfad)
            ' With a module selected, the read request that closing sends (frmLoks comes back to
            ' life in frmMain_FormClosing) goes out on the link instead of failing and ending it.
            ProgramHost.Ui(Sub() ProgramHost.Main.tv_Strukturbaum.SelectedNode = ProgramHost.Main.tv_Strukturbaum.Nodes(0).Nodes(5).Nodes(0))

            ProgramHost.Stop()
            Try
                Assert.Equal("Logfile ohne Gewähr", Lines(Log).ElementAtOrDefault(4))
                Assert.StartsWith("-----", Lines(Log).ElementAtOrDefault(5))
            Finally
                File.Delete(Log)
            End Try
        Finally
            Peer.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub NeuEmptiesTheDatabaseAfterYes()
        WriteDb(Version)
        ProgramHost.Start()
        Dim Tree As String = ProgramHost.TreeText()

        ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuSystemNeu.PerformClick())
        Assert.NotNull(ProgramHost.Answer(DialogResult.No))
        Assert.Equal(Tree, ProgramHost.TreeText())
        Assert.True(File.Exists("Inifiles/fenvezo_db.txt"))
        Assert.Equal(Version, ProgramHost.Ui(Function() DBVersion))

        ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuSystemNeu.PerformClick())
        Assert.NotNull(ProgramHost.Answer(DialogResult.Yes))
        Assert.True(ProgramHost.WaitFor(Function() Not File.Exists("Inifiles/fenvezo_db.txt")))
        Assert.Equal(13, ProgramHost.Ui(Function() ProgramHost.Main.tv_Strukturbaum.Nodes(0).Nodes.Count))
        Assert.DoesNotContain("Drehscheibe", ProgramHost.TreeText())
        Assert.DoesNotContain("Bahnhof", ProgramHost.TreeText())
        Assert.Equal(0, ProgramHost.Ui(Function() ModulGlobal(TypNr_mbc85, 0).ModulAnzahl))
        ' The new version goes out with the next scan.
        Dim Neu As String = ProgramHost.Ui(Function() DBVersion)
        Assert.NotEqual(Version, Neu)
        Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.tm_Neu.Enabled))
        Assert.EndsWith(" " & HexOf(Neu.Substring(8)), ProgramHost.Ui(Function() MsgDatenbankLOW))
        Assert.Equal(38, ProgramHost.Ui(Function() Len(MsgDatenbankLOW)))

        ProgramHost.Stop()
        Assert.Equal({Neu}, Lines("Inifiles/fenvezo_db.txt"))
    End Sub

    <Fact>
    Public Sub SpeichernExportsTheModulesAfterYes()
        ' A version of its own keeps the export apart from any other in Documents/FENVEZO/Datenbank.
        Dim Own As String = (Date.Now.Ticks Mod 1000000000000L).ToString("000000000000")
        Dim Export As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "/FENVEZO/Datenbank/fenvezo_db_" & Own & ".txt"
        WriteDb(Own)
        ProgramHost.Start()

        ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuSystemSpeichern.PerformClick())
        Assert.Contains(Own, ProgramHost.Answer(DialogResult.No))
        Assert.False(File.Exists(Export))

        ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuSystemSpeichern.PerformClick())
        Assert.Contains(Own, ProgramHost.Answer(DialogResult.Yes))
        Try
            Assert.True(ProgramHost.WaitFor(Function() File.Exists(Export)))
            ' The export leaves out the status and the addresses.
            Assert.Equal({Drehscheibe.Replace("&H0000 &H000C ", ""), Bahnhof.Replace("&H0000 &H0007 ", "")}, Lines(Export))
        Finally
            File.Delete(Export)
        End Try
    End Sub
End Class
