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

    ''' <summary>True once every module type has a module in the tree.</summary>
    Private Shared Function EveryType() As Boolean
        Return Enumerable.Range(1, MaxTyp).All(Function(t) ModulGlobal(t, 0).ModulAnzahl >= 1)
    End Function

    <Fact>
    Public Sub RegisteredModulesAndSettingsComeBackAfterClosingWhileConnected()
        Dim Tree As String
        Dim Log As String
        Dim Last As String = Nothing
        Using Zentrale As New StandIn()
            ProgramHost.Start()
            Zentrale.ConnectTcp()
            Assert.True(ProgramHost.WaitFor(Function() EveryType(), 60))
            Tree = ProgramHost.TreeText()
            Log = ProgramHost.Ui(Function() COMPfad).Replace("\", "/")
            ' Scans and polls held, the monitor's last entry is the last one the log must keep.
            ProgramHost.Ui(Sub() ProgramHost.Main.tm_Alive.Stop())
            ProgramHost.Ui(Sub() ProgramHost.Main.tm_Neu.Stop())
            Do Until Last = ProgramHost.Ui(Function() ProgramHost.Main.rtb_MonitorReceived.Text)
                Last = ProgramHost.Ui(Function() ProgramHost.Main.rtb_MonitorReceived.Text)
                Thread.Sleep(500)
            Loop
            Last = String.Join(vbCrLf, Last.Replace(vbCr, "").Split(CChar(vbLf)).Where(Function(l) l <> "").Reverse().Take(2).Reverse())

            ' System > Schliessen while connected: the program ends without a message.
            ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuSystemSchliessen.PerformClick())
            Dim Until As Date = Now.AddSeconds(20)
            Do Until ProgramHost.Main.IsDisposed OrElse Now > Until
                Thread.Sleep(100)
            Loop
            Assert.True(ProgramHost.Main.IsDisposed)
            ProgramHost.Main = Nothing
        End Using

        ' The registered modules (status 3) and the settings, in the order DB_KomPara_Laden reads them.
        Dim Db As String() = Lines("Inifiles/fenvezo_db.txt")
        Assert.Equal(Tree.Split(CChar(vbLf)).Count(Function(l) l.StartsWith("    ")), Db.Length - 1)
        Assert.All(Db.Skip(1), Sub(l) Assert.Matches("^3 mbc-\d\d \d{4} 0x\w{16} 0x6D\w{6} \d\.\d\d \d\d\.\d\d\.\d\d &H\w{4} &H\w{4} .+$", l))
        ' (The sixth line, the language, is SpracheTests' matter.)
        Assert.Equal({"-", "-", "AAAA", "6D", "127.0.0.1"}, Lines("Inifiles/fenvezo_init.txt").Take(5))
        ' The monitor's log file is closed with its last lines.
        Dim Text As String = File.ReadAllText(Log)
        File.Delete(Log)
        Assert.Contains("Logfile ohne Gewähr", Text)
        Assert.EndsWith(Last & vbCrLf, Text)

        ProgramHost.Start()
        Assert.Equal(Tree, ProgramHost.TreeText())
        Assert.True(ProgramHost.Ui(Function() Enumerable.Range(1, MaxTyp).All(Function(t) ModulGlobal(t, 1).ModulStatus = 4)))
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
        Assert.Equal({"-", "-", "AAAA", "6D", "0.0.0.0"}, Lines("Inifiles/fenvezo_init.txt").Take(5))
    End Sub

    <Fact>
    Public Sub NeuEmptiesTheDatabaseAndTheModulesRegisterAgain()
        WriteDb(Version)
        Using Zentrale As New StandIn()
            ProgramHost.Start()
            Zentrale.ConnectTcp()
            ' The stand-in's modules join the two from the file.
            Assert.True(ProgramHost.WaitFor(Function() EveryType() And ModulGlobal(TypNr_mbc85, 0).ModulAnzahl = 2 And ModulGlobal(TypNr_mbc88, 0).ModulAnzahl = 2, 60))
            Dim Tree As String = ProgramHost.TreeText()

            ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuSystemNeu.PerformClick())
            Assert.NotNull(ProgramHost.Answer(DialogResult.No))
            Assert.Equal(Tree, ProgramHost.TreeText())
            Assert.True(File.Exists("Inifiles/fenvezo_db.txt"))
            Assert.Equal(Version, ProgramHost.Ui(Function() DBVersion))

            ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuSystemNeu.PerformClick())
            Assert.NotNull(ProgramHost.Answer(DialogResult.Yes))
            Assert.Equal(String.Join(vbLf, {"FENVEZO", "  mbc-80", "  mbc-81", "  mbc-82", "  mbc-83", "  mbc-84", "  mbc-85", "  mbc-86", "  mbc-87", "  mbc-88", "  mbc-89", "  mbc-90", "  mbc-91", "  mbc-92"}), ProgramHost.TreeText())
            Assert.False(File.Exists("Inifiles/fenvezo_db.txt"))
            Dim Neu As String = ProgramHost.Ui(Function() DBVersion)
            Assert.NotEqual(Version, Neu)
            Assert.EndsWith(" " & HexOf(Neu.Substring(8)), ProgramHost.Ui(Function() MsgDatenbankLOW))
            Assert.Equal(38, ProgramHost.Ui(Function() Len(MsgDatenbankLOW)))

            ' The next scan sends the new version, and the stand-in's modules register again as new.
            Assert.NotNull(Zentrale.WaitLine("new database " & Neu))
            Assert.True(ProgramHost.WaitFor(Function() EveryType(), 60))
            Assert.Equal("0x0000000000008501", ProgramHost.Ui(Function() ModulGlobal(TypNr_mbc85, 1).ModulSerNr))
            Assert.Equal(1, ProgramHost.Ui(Function() ModulGlobal(TypNr_mbc85, 0).ModulAnzahl))
        End Using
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
