Imports System.Diagnostics
Imports System.Reflection
Imports FENVEZO

''' <summary>RS232 and Bluetooth through the program's own SerialPort code, on a pty pair made by socat.</summary>
Public Class SerialTests
    Inherits ProgramTest

    ''' <summary>
    ''' Dispose runs ProgramHost.Stop before Finish, so the program has let go of its port before
    ''' this socat process is killed and the pty pair disappears.
    ''' </summary>
    Private ReadOnly Cable As Process
    ''' <summary>
    ''' GUID "N" text is lowercase hex, so the only capital A is the suffix: "/tmp/fz-1a2b3cA" here
    ''' gives "/tmp/fz-1a2b3cB" on the next line.
    ''' </summary>
    Private ReadOnly ProgramEnd As String = Path.Combine(Path.GetTempPath(), "fz-" & Guid.NewGuid().ToString("N").Substring(0, 6) & "A")
    Private ReadOnly StandInEnd As String = ProgramEnd.TrimEnd("A"c) & "B"

    Public Sub New()
        ' socat joins two raw ptys without echo and links them under these two paths. The program
        ' opens ProgramEnd, and the Zentrale process or the test itself works on StandInEnd.
        Cable = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & ProgramEnd & " pty,raw,echo=0,link=" & StandInEnd) With {.UseShellExecute = False})
        Dim Until As Date = Now.AddSeconds(10)
        ' Waits at most 10 seconds for both links to appear. Nothing fails here if they never do;
        ' the later open or the Zentrale start then fails instead.
        Do Until (File.Exists(ProgramEnd) And File.Exists(StandInEnd)) Or Now > Until
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Runs after the program has stopped, so killing socat cannot cut a port the program still
    ''' holds open.
    ''' </summary>
    Protected Overrides Sub Finish()
        Cable.Kill()
    End Sub

    ''' <summary>Verbindung > Einstellen with the port typed into the RS232 or the Bluetooth box.</summary>
    Private Sub Einstellen(ByVal rs232 As String, ByVal bt As String)
        ' Post, not Ui: the click opens frmInit modally, and Ui would wait until the dialog
        ' closed. Dialog then polls for the visible modal frmInit.
        ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuVerbindungEinstellen.PerformClick())
        Dim Init As frmInit = ProgramHost.Dialog(Of frmInit)()
        ' "-" goes into the box that is not used. OK both stores the ports and closes the dialog.
        ProgramHost.Ui(Sub()
                           Init.cmbRS232Port.Text = rs232
                           Init.cmbBTPort.Text = bt
                           Init.btnOk.PerformClick()
                       End Sub)
    End Sub

    <Fact>
    Public Sub Rs232ConnectRegistersAndPollsModules()
        ' The StandIn constructor returns only once Zentrale has printed "listening" on the pty.
        ' Leaving Using stops the program before Zentrale is killed.
        Using Zentrale As New StandIn("--serial", StandInEnd)
            ProgramHost.Start()
            Einstellen(ProgramEnd, "-")
            ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuVerbindungRS232Verbinden.PerformClick())
            ' A one-second timer makes the program scan every second, so modules register well
            ' within the waits below.
            ProgramHost.Ui(Sub() ProgramHost.Main.tm_Neu.Interval = 1000)
            Assert.Equal("RS232: " & ProgramEnd & " - 8N1 - 115200", ProgramHost.Ui(Function() ProgramHost.Main.stp_RS232.Text))
            Assert.Contains("LogfilesRS232", COMPfad)

            ' Registration over the serial line can be slow, so this waits up to 60 seconds. The
            ' condition is the ModulAnzahl of the mbc-92 entry at index 0 reaching 1.
            Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc92, 0).ModulAnzahl = 1, 60))
            ' TreeText indents two spaces per level: type nodes sit at level 1 and their modules
            ' at level 2.
            Assert.Contains("  mbc-85" & vbLf & "    Drehscheibe" & vbLf, ProgramHost.TreeText())
            ' Polled over the line: an unplugged module gets no answer and its name stays in the status bar.
            Zentrale.Command("unplug 3")
            Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.stp_Alive.Text.EndsWith(" mbc-85/Drehscheibe"), 60))

            ' Disconnecting must close the SerialPort and enable Verbinden again.
            ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuVerbindungRS232Trennen.PerformClick())
            Assert.False(RS232Client.IsOpen)
            Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.ts_MenuVerbindungRS232Verbinden.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub BluetoothConnectRegistersModulesAndRemovesAType()
        Using Zentrale As New StandIn("--serial", StandInEnd)
            ProgramHost.Start()
            ' Same flow as the RS232 test, with "-" for RS232 and the pty in the Bluetooth box.
            Einstellen("-", ProgramEnd)
            ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuVerbindungBluetoothVerbinden.PerformClick())
            ProgramHost.Ui(Sub() ProgramHost.Main.tm_Neu.Interval = 1000)
            Assert.Equal("BT: " & ProgramEnd & " - 8N1 - 115200", ProgramHost.Ui(Function() ProgramHost.Main.stp_BT.Text))
            Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc92, 0).ModulAnzahl = 1, 60))

            ' Right click on the type node mbc-88, answered Yes: its modules leave the tree and are deleted.
            Dim From As Integer = Zentrale.LineCount
            ' Posted because the right click opens a Yes/No message box that would block Ui.
            ' OnNodeMouseClick is protected and is called by reflection to raise NodeMouseClick as
            ' a real click would. The root is expanded first so the type node is shown, and a
            ' point 2 pixels inside its bounds lands on it.
            ProgramHost.Post(Sub()
                                 Dim Tree As TreeView = ProgramHost.Main.tv_Strukturbaum
                                 Tree.Nodes(0).Expand()
                                 ' Type nodes follow the root in type order, so TypNr_mbc88 - 1 is
                                 ' the index of the mbc-88 node.
                                 Dim Node As TreeNode = Tree.Nodes(0).Nodes(TypNr_mbc88 - 1)
                                 GetType(TreeView).GetMethod("OnNodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Tree,
                                     {New TreeNodeMouseClickEventArgs(Node, MouseButtons.Right, 1, Node.Bounds.X + 2, Node.Bounds.Y + 2)})
                             End Sub)
            ' Answer returns "caption: text" and waits until the box is gone.
            Assert.Contains("mbc-88", ProgramHost.Answer(DialogResult.Yes))
            Assert.NotNull(Zentrale.WaitLine("delete Bahnhof Nord", 10, From))
            Assert.Equal(0, ProgramHost.Ui(Function() ProgramHost.Main.tv_Strukturbaum.Nodes(0).Nodes(TypNr_mbc88 - 1).Nodes.Count))
            ' It registers again as a new module.
            Assert.NotNull(Zentrale.WaitLine("registered mbc-88", 30, From))
            ' The deleted module comes back through the normal scan and appears once more under
            ' its type node.
            Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.tv_Strukturbaum.Nodes(0).Nodes(TypNr_mbc88 - 1).Nodes.Count = 1, 30))

            ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuVerbindungBluetoothTrennen.PerformClick())
            Assert.False(BTClient.IsOpen)
        End Using
    End Sub

    <Fact>
    Public Sub Rs232PassesOnEachMessageOfALine()
        ' No Zentrale process here: the test writes straight into the other pty end.
        ProgramHost.Start()
        Einstellen(ProgramEnd, "-")
        ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuVerbindungRS232Verbinden.PerformClick())
        ' A single line carries two space-separated messages and ends in a line feed.
        Using Cable As New FileStream(StandInEnd, FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
            Dim Line As Byte() = System.Text.Encoding.ASCII.GetBytes("00 30 03 00 08 01 02 03 04 05 06 07 08  00 30 03 00 08 11 12 13 14 15 16 17 18" & vbLf)
            Cable.Write(Line, 0, Line.Length)
        End Using
        ' The second message shows up in the monitor only after the first, so waiting for it means
        ' both have been handled.
        Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.rtb_MonitorReceived.Text.Contains(" R PRIO: 00 ID: 30 HASH: 0300 DLC: 8 DATEN: 11 12 13 14 15 16 17 18")))
        Assert.Contains(" R PRIO: 00 ID: 30 HASH: 0300 DLC: 8 DATEN: 01 02 03 04 05 06 07 08", ProgramHost.Ui(Function() ProgramHost.Main.rtb_MonitorReceived.Text))
        ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuVerbindungRS232Trennen.PerformClick())
    End Sub

    <Fact>
    Public Sub APortThatCannotBeOpenedLeavesTheMenusAsTheyWere()
        ProgramHost.Start()
        ' This path does not exist, so opening the port fails.
        Einstellen(ProgramEnd & "-missing", "-")
        ' Posted because the failure is shown in a modal message box.
        ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuVerbindungRS232Verbinden.PerformClick())
        Assert.Contains(ProgramEnd & "-missing", ProgramHost.Answer(DialogResult.OK))
        ' After the box is answered, both menu entries must be enabled again and no receive thread
        ' may be left running.
        Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.ts_MenuVerbindungRS232Verbinden.Enabled And ProgramHost.Main.ts_MenuVerbindungEinstellen.Enabled))
        Assert.False(RS232ThreadIsActive)
    End Sub
End Class
