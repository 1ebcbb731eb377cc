Imports FENVEZO

''' <summary>
''' End-to-end tests that start the program against a StandIn reached over TCP, then check what the
''' program shows and stores once modules have registered.
''' </summary>
Public Class MonitorTests
    Inherits ProgramTest

    <Fact>
    Public Sub AlivePollingMarksAnUnpluggedModuleAndBringsItBack()
        Using Zentrale As New StandIn()
            ProgramHost.Start()
            Zentrale.ConnectTcp()
            Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc89, 0).ModulAnzahl = 1, 30))
            Zentrale.Command("unplug 3")
            ' The status bar names the module being polled while it waits for the answer.
            Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.stp_Alive.Text.EndsWith(" mbc-85/Drehscheibe"), 30))
            ' The longer wait gives the alive polling time to notice the missing answer and set
            ' status 4.
            Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc85, 1).ModulStatus = 4, 60))
            ' The tree icon follows the status: the module's node sits at Nodes(0).Nodes(type -
            ' 1).Nodes(0), and its ImageIndex becomes 4 as well.
            Assert.Equal(4, ProgramHost.Ui(Function() ProgramHost.Main.tv_Strukturbaum.Nodes(0).Nodes(TypNr_mbc85 - 1).Nodes(0).ImageIndex))
            Assert.Equal(3, ModulGlobal(TypNr_mbc88, 1).ModulStatus)

            Zentrale.Command("plug 3")
            ' Once the module is plugged back in, the next poll answers and the status returns to
            ' 3.
            Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc85, 1).ModulStatus = 3, 30))
        End Using
    End Sub

    <Fact>
    Public Sub MonitorShowsDecodedFramesAndKeepsThemInTheLogFile()
        Dim Log As String
        Using Zentrale As New StandIn()
            ProgramHost.Start()
            Zentrale.ConnectTcp()
            Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc80, 0).ModulAnzahl = 1, 30))

            ' Control text is read through ProgramHost.Ui, so it is read on the form's own thread.
            Dim Monitor As String = ProgramHost.Ui(Function() ProgramHost.Main.rtb_MonitorReceived.Text)
            ' Each frame should appear twice: once as a raw line and once as a decoded line
            ' starting with ">".
            Assert.Contains(" S PRIO: 00 ID: 16 HASH: 0300 DLC: 8 DATEN: 00 00 18 06 00 00 ", Monitor)
            Assert.Contains("> Zubehör schalten FENVEZO Sub-Cmd: Neuanmeldung Kanal", Monitor)
            Assert.Contains(" R PRIO: 00 ID: 17 HASH: 0300 DLC: 8 DATEN: 00 00 18 10 00 00 ", Monitor)
            Assert.Contains("> Zubehör schalten (Antwort) FENVEZO Sub-Cmd: Modul: Neuanmeldung Daten", Monitor)

            ' The path is taken before the link is closed, and backslashes are turned into "/" so
            ' it can be compared with the expected folder below.
            Log = COMPfad.Replace("\", "/")
            ' Closing the link ends the log file, so it can be read in full outside the Using
            ' block.
            ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuVerbindungTCPTrennen.PerformClick())
        End Using
        Assert.StartsWith(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "/FENVEZO/LogfilesTCP/", Log)
        Assert.EndsWith(" - CAN over TCP.txt", Log)
        ' Closed on Trennen: the whole file is there and can be opened by others.
        Dim Text As String = File.ReadAllText(Log)
        Assert.StartsWith("CAN-Telegramme", Text)
        Assert.Contains("Daten gelesen über die TCP-Schnittstelle", Text)
        Assert.Contains("FENVEZO Sub-Cmd: Neuanmeldungs-Ping", Text)
        Assert.Contains("FENVEZO Sub-Cmd: Modul: Neuanmeldung Daten", Text)
        ' The log is removed so later runs start without it.
        File.Delete(Log)
    End Sub
End Class
