Imports System.Net
Imports System.Net.Sockets
Imports FENVEZO

''' <summary>
''' Covers the connection dialog's address check and the TCP link, both with Zentrale and with a
''' bare socket acting as the peer.
''' </summary>
Public Class VerbindungTests
    Inherits ProgramTest

    <Fact>
    Public Sub EinstellenRefusesAMalformedAddress()
        ProgramHost.Start()
        ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuVerbindungEinstellen.PerformClick())
        Dim Init As frmInit = ProgramHost.Dialog(Of frmInit)()
        ' A three-part address is flagged at once by the box turning Wheat.
        ProgramHost.Ui(Sub() Init.txtMBCIP.Text = "127.0.0")
        Assert.Equal(Color.Wheat, ProgramHost.Ui(Function() Init.txtMBCIP.BackColor))
        ' Posted: OK with a bad address opens a message box, and the dialog stays open after it is
        ' answered.
        ProgramHost.Post(Sub() Init.btnOk.PerformClick())
        Assert.NotNull(ProgramHost.Answer(DialogResult.OK))
        Assert.True(ProgramHost.Ui(Function() Init.Visible))

        ProgramHost.Ui(Sub()
                           Init.txtMBCIP.Text = "127.0.0.1"
                           ' Only the settings are stored; no connection is made, and TCP >
                           ' Verbinden becomes enabled.
                           Init.txtMBCTXPort.Text = "15999"
                           Init.btnOk.PerformClick()
                       End Sub)
        Assert.True(ProgramHost.WaitFor(Function() Not Init.Visible))
        Assert.Equal("127.0.0.1", TCPIP)
        Assert.Equal(15999, TCPSocketNo)
        Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.ts_MenuVerbindungTCPVerbinden.Enabled))
    End Sub

    <Fact>
    Public Sub TcpConnectRegistersModulesAndDisconnects()
        ' With no extra arguments Zentrale talks TCP on its free port, which ConnectTcp enters in
        ' the dialog.
        Using Zentrale As New StandIn()
            ProgramHost.Start()
            Zentrale.ConnectTcp()
            Assert.Equal("TCP: IP-127.0.0.1 RX-/TX-" & Zentrale.Port, ProgramHost.Ui(Function() ProgramHost.Main.stp_TCP.Text))
            Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.ts_MenuVerbindungTCPTrennen.Enabled))
            Assert.True(TCPThreadIsActive)

            ' Every module of the stand-in appears under its type with its name, status 3.
            Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc89, 0).ModulAnzahl = 1, 30))
            Dim Tree As String = ProgramHost.TreeText()
            Assert.Contains("  mbc-85" & vbLf & "    Drehscheibe" & vbLf, Tree)
            Assert.Contains("  mbc-88" & vbLf & "    Bahnhof Nord" & vbLf, Tree)
            ' Modules that answered are in status 3, unlike the status 4 of modules read from the
            ' database file.
            Assert.Equal(3, ModulGlobal(TypNr_mbc85, 1).ModulStatus)
            Assert.Equal("0x0000000000008501", ModulGlobal(TypNr_mbc85, 1).ModulSerNr)
            Assert.Equal("1.02", ModulGlobal(TypNr_mbc85, 1).ModulSW)
            Assert.Equal("01.01.00", ModulGlobal(TypNr_mbc85, 1).ModulHW)

            ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuVerbindungTCPTrennen.PerformClick())
            Assert.False(TCPThreadIsActive)
            Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.ts_MenuVerbindungTCPVerbinden.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub AFrameInPiecesIsOneMessageAndALinkThePeerClosesIsReported()
        ' Port 0 lets the system pick a free port. The test then plays the peer itself through
        ' AcceptTcpClient.
        Dim Listener As New TcpListener(IPAddress.Loopback, 0)
        Listener.Start()
        ProgramHost.Start()
        StandIn.ConnectTcp(CType(Listener.LocalEndpoint, IPEndPoint).Port)
        ' Split gives one piece more than there are " R PRIO" marks, so the result is the count of
        ' messages shown.
        Dim Received As Func(Of Integer) = Function() ProgramHost.Ui(Function() Split(ProgramHost.Main.rtb_MonitorReceived.Text, " R PRIO").Length - 1)
        Using Peer As TcpClient = Listener.AcceptTcpClient()
            Dim Frame As Byte() = {0, &H30, 3, 0, 8, 1, 2, 3, 4, 5, 6, 7, 8}
            ' The 13-byte frame arrives as 6 bytes, then 7 bytes half a second later. It must
            ' still appear as one message: 00 30 03 00 08 then data 01..08.
            Peer.GetStream().Write(Frame, 0, 6)
            Thread.Sleep(500)
            Peer.GetStream().Write(Frame, 6, 7)
            Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.rtb_MonitorReceived.Text.Contains(" R PRIO: 00 ID: 30 HASH: 0300 DLC: 8 DATEN: 01 02 03 04 05 06 07 08")))
            ' The peer sends no more: nothing else is reported as received.
            Peer.Client.Shutdown(SocketShutdown.Send)
            ' Two seconds let an end of stream reach the monitor, if the program showed one.
            Thread.Sleep(2000)
            Assert.Equal(1, Received())
        End Using
        ' Closed by the peer: the next send fails and the user is told.
        Assert.Contains(Sprachen(19, 2), ProgramHost.Answer(DialogResult.OK, 30))
        Assert.False(TCPThreadIsActive)
        ' Losing the link must not add anything to the received monitor.
        Assert.Equal(1, Received())
        Listener.Stop()
    End Sub
End Class
