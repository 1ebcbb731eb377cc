Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Runs the hardware stand-in stubs/Zentrale on a free local port and reads what it reports.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Public ReadOnly Port As Integer
    Private ReadOnly Process As Process
    Private ReadOnly Lines As New List(Of String)

    Public Sub New(ParamArray extra As String())
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        Port = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
        Dim Exe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/Zentrale/bin/Debug/net48/Zentrale.exe"))
        Process = New Process()
        Process.StartInfo = New ProcessStartInfo("mono", """" & Exe & """ " & Port & " " & String.Join(" ", extra)) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
        AddHandler Process.OutputDataReceived, Sub(s, e)
                                                   If e.Data IsNot Nothing Then SyncLock Lines : Lines.Add(e.Data) : End SyncLock
                                               End Sub
        Process.Start()
        Process.BeginOutputReadLine()
        Assert.NotNull(WaitLine("listening"))
    End Sub

    ''' <summary>Sends a command line to the stand-in (list, unplug N, plug N, s88 NR BIT V, peek N ADDR COUNT).</summary>
    Public Sub Command(ByVal line As String)
        Process.StandardInput.WriteLine(line)
        Process.StandardInput.Flush()
    End Sub

    ''' <summary>Waits for a reported line that starts with prefix (counting from line index from) and returns it.</summary>
    Public Function WaitLine(ByVal prefix As String, Optional ByVal seconds As Integer = 20, Optional ByVal from As Integer = 0) As String
        Dim Until As Date = Now.AddSeconds(seconds)
        Do
            SyncLock Lines
                Dim Found As String = Lines.Skip(from).FirstOrDefault(Function(l) l.StartsWith(prefix))
                If Found IsNot Nothing Then Return Found
            End SyncLock
            Thread.Sleep(50)
        Loop While Now < Until
        Return Nothing
    End Function

    Public ReadOnly Property LineCount As Integer
        Get
            SyncLock Lines
                Return Lines.Count
            End SyncLock
        End Get
    End Property

    ''' <summary>The memory of module n (from 1) at address, as hex bytes.</summary>
    Public Function Peek(ByVal n As Integer, ByVal address As Integer, Optional ByVal count As Integer = 1) As String
        Dim From As Integer = LineCount
        Command("peek " & n & " " & address & " " & count)
        Return WaitLine("peek " & n & " " & address & ":", 10, From).Split(":"c)(1).Trim()
    End Function

    ''' <summary>Closes the program first: a link lost while it runs ends in its message box.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ProgramHost.Stop()
        Try
            Process.Kill()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Verbindung > Einstellen with 127.0.0.1 and this stand-in's port, then TCP > Verbinden; scans every second.</summary>
    Public Sub ConnectTcp()
        ConnectTcp(Port)
    End Sub

    ''' <summary>Verbindung > Einstellen with 127.0.0.1 and port, then TCP > Verbinden; scans every second.</summary>
    Public Shared Sub ConnectTcp(ByVal port As Integer)
        ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuVerbindungEinstellen.PerformClick())
        Dim Init As FENVEZO.frmInit = ProgramHost.Dialog(Of FENVEZO.frmInit)()
        ProgramHost.Ui(Sub()
                           Init.txtMBCIP.Text = "127.0.0.1"
                           Init.txtMBCTXPort.Text = CStr(port)
                           Init.btnOk.PerformClick()
                       End Sub)
        ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuVerbindungTCPVerbinden.PerformClick())
        ProgramHost.Ui(Sub() ProgramHost.Main.tm_Neu.Interval = 1000)
    End Sub
End Class
