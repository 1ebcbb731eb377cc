' Stand-in for the hardware: plays the central station (CS2) and a few mbc modules for FENVEZO.
' It listens for the program on 127.0.0.1 (13-byte CAN frames over TCP) and can serve the same
' frames as text lines on serial devices (a pseudo-terminal pair stands in for the cable). Every
' answer is computed from the modules' own state and memory: what was written is read back.
'
'   mono Zentrale.exe [port] [--serial PATH]... [--modules FILE]
'
' Commands on standard input: list | unplug N | plug N | s88 MODNR BIT 0/1 | peek N ADDR [COUNT]
' (N is the module's place among the modul lines of the module file, from 1).
Module Zentrale

    Private ReadOnly Gate As New Object
    Private ReadOnly Moduls As New List(Of Modul)
    Private ReadOnly Links As New List(Of Action(Of Byte()))
    Private ReadOnly Waiting As New Queue(Of Modul)
    Private Registering As Modul
    Private Aktiv As Modul               ' the module of the running read, write or upgrade
    Private Identifier As Byte = &H6D
    Private ReadOnly Version(11) As Char
    Private UpgradeFrames As Integer

    Sub Main(ByVal args As String())
        Dim Port As Integer = 15731
        Dim File As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "module.txt")
        Dim Serials As New List(Of String)
        For i = 0 To args.Length - 1
            If args(i) = "--serial" Then
                i += 1 : Serials.Add(args(i))
            ElseIf args(i) = "--modules" Then
                i += 1 : File = args(i)
            Else
                Port = CInt(args(i))
            End If
        Next
        For Each Line As String In IO.File.ReadAllLines(File)
            If Line.StartsWith("modul ") Then
                Moduls.Add(New Modul(Line))
            ElseIf Line.StartsWith("mem ") Then
                Dim Fields As String() = Line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                For i = 2 To Fields.Length - 1
                    Moduls.Last().Memory(CInt(Fields(1)) + i - 2) = Convert.ToByte(Fields(i), 16)
                Next
            End If
        Next

        Dim Listener As New TcpListener(IPAddress.Loopback, Port)
        Listener.Start()
        StartThread(Sub() Accept(Listener))
        For Each Device As String In Serials
            ' Two streams: under Mono a write on a read-write FileStream after a read sends the read bytes again.
            Dim Input As New FileStream(Device, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim Output As New FileStream(Device, FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
            StartThread(Sub() Serve(Input, Output))
        Next
        Console.WriteLine("listening on 127.0.0.1:" & Port & " with " & Moduls.Count & " modules")

        Dim Command As String = Console.ReadLine()
        Do While Command IsNot Nothing
            SyncLock Gate
                Execute(Command.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries))
            End SyncLock
            Command = Console.ReadLine()
        Loop
        ' Without standard input it goes on serving the program.
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Sub StartThread(ByVal work As ThreadStart)
        Dim Worker As New Thread(work)
        Worker.IsBackground = True
        Worker.Start()
    End Sub

    Private Sub Accept(ByVal listener As TcpListener)
        Do
            Dim Stream As NetworkStream = listener.AcceptTcpClient().GetStream()
            StartThread(Sub()
                            Dim Send As Action(Of Byte()) = Sub(bytes) Stream.Write(bytes, 0, 13)
                            SyncLock Gate
                                Links.Add(Send)
                            End SyncLock
                            Dim Frame(12) As Byte
                            Try
                                Do
                                    Dim Count As Integer = 0
                                    Do While Count < 13
                                        Dim Got As Integer = Stream.Read(Frame, Count, 13 - Count)
                                        If Got = 0 Then Exit Try
                                        Count += Got
                                    Loop
                                    Receive(Frame, Send)
                                Loop
                            Catch ex As IOException
                            End Try
                            SyncLock Gate
                                Links.Remove(Send)
                            End SyncLock
                        End Sub)
        Loop
    End Sub

    ' A serial link carries each frame as a text line of 13 hex bytes.
    Private Sub Serve(ByVal input As FileStream, ByVal output As FileStream)
        Dim Reader As New StreamReader(input)
        Dim Send As Action(Of Byte()) = Sub(frame)
                                            Dim Line As Byte() = Text.Encoding.ASCII.GetBytes(BitConverter.ToString(frame).Replace("-", " ") & vbLf)
                                            output.Write(Line, 0, Line.Length)
                                            output.Flush()
                                        End Sub
        SyncLock Gate
            Links.Add(Send)
        End SyncLock
        Do
            Dim Line As String = Reader.ReadLine()
            If Line Is Nothing Then Thread.Sleep(50) : Continue Do
            Line = Line.Trim()
            If Line.Length >= 38 Then Receive(Line.Substring(0, 38).Split(" "c).Select(Function(b) Convert.ToByte(b, 16)).ToArray(), Send)
        Loop
    End Sub

    ''' <summary>The sub-command of one of the program's frame templates (D3, after D2 = 18).</summary>
    Private Function SubCommand(ByVal template As String) As Byte
        Return Convert.ToByte(Mid(template, MsgD3, 2), 16)
    End Function

    Private Function ModulWithGuid(ByVal frame As Byte()) As Modul
        Return Moduls.FirstOrDefault(Function(m) m.Registered AndAlso m.Plugged AndAlso m.Guid.SequenceEqual(frame.Skip(9).Take(4)))
    End Function

    ''' <summary>Sends a module's frame: answer bit set, D2 D3 the message id, then D4..D7.</summary>
    Private Sub Answer(ByVal send As Action(Of Byte()), ByVal id As Integer, ByVal d4 As Byte, ByVal d5 As Byte, ByVal d6 As Byte, ByVal d7 As Byte)
        send(New Byte() {0, &H17, 3, 0, 8, 0, 0, CByte(id >> 8), CByte(id And &HFF), d4, d5, d6, d7})
    End Sub

    Private Sub AnswerGuid(ByVal send As Action(Of Byte()), ByVal id As Integer, ByVal m As Modul)
        Answer(send, id, m.Guid(0), m.Guid(1), m.Guid(2), m.Guid(3))
    End Sub

    Private Sub Receive(ByVal frame As Byte(), ByVal send As Action(Of Byte()))
        SyncLock Gate
            Try
                If frame(1) = &H16 AndAlso frame(7) = &H18 Then
                    Fenvezo(frame(8), frame, send)
                ElseIf frame(1) = &H16 Then
                    ' Accessory switch: the central station echoes it as its answer.
                    Dim Echo As Byte() = CType(frame.Clone(), Byte())
                    Echo(1) = &H17
                    send(Echo)
                    Console.WriteLine("switch " & (frame(7) * 256 + frame(8)) & " pos " & frame(9) & " power " & frame(10))
                End If
            Catch ex As IOException
            End Try
        End SyncLock
    End Sub

    Private Sub Fenvezo(ByVal command As Byte, ByVal frame As Byte(), ByVal send As Action(Of Byte()))
        Dim M As Modul
        Select Case command
            Case SubCommand(MsgNeuanmeldungsping)
                ' Every plugged module without an address registers, one after the other.
                Registering = Nothing
                Waiting.Clear()
                For Each Waiter As Modul In Moduls.Where(Function(w) w.Plugged And Not w.Registered)
                    Waiting.Enqueue(Waiter)
                Next
                RegisterNext(send)
            Case SubCommand(MsgDatenbankHIGH), SubCommand(MsgDatenbankMID), SubCommand(MsgDatenbankLOW)
                For i = 0 To 3
                    Version((command - SubCommand(MsgDatenbankHIGH)) * 4 + i) = ChrW(frame(9 + i))
                Next
                If command = SubCommand(MsgDatenbankLOW) Then
                    ' A module registered under another database version must register again.
                    For Each Old As Modul In Moduls.Where(Function(w) w.Registered And w.DBVersion <> New String(Version))
                        Old.Registered = False
                        Console.WriteLine("new database " & New String(Version) & ": " & Old.Name & " unregistered")
                    Next
                End If
            Case SubCommand(MsgKenner)
                Identifier = frame(10)
            Case SubCommand(MsgNeuanmeldekanal)
                If Registering Is Nothing Then Return
                If frame(11) < 42 Then
                    Dim Count As Integer = frame(11) + 1
                    Answer(send, B_MD_NEU_DATA, 0, 0, CByte(Count), Registering.RegistrationByte(Count))
                Else
                    Registering.Guid = {Identifier, Registering.RegistrationByte(9), Registering.RegistrationByte(10), frame(10)}
                    Registering.Registered = True
                    Registering.DBVersion = New String(Version)
                    Console.WriteLine("registered " & Registering.Describe())
                    RegisterNext(send)
                End If
            Case SubCommand(MsgAlive)
                M = ModulWithGuid(frame)
                If M IsNot Nothing Then AnswerGuid(send, B_MD_ALIVE, M)
            Case SubCommand(MsgIORequest)
                Aktiv = ModulWithGuid(frame)
                If Aktiv IsNot Nothing Then AnswerGuid(send, B_MD_ARRAY, Aktiv)
            Case SubCommand(MsgIOAct)
                If Aktiv Is Nothing Then Return
                Dim Address As Integer = frame(10) * 256 + frame(11)
                If frame(10) = &HFF Then
                    ' Start or stop of a read or write; the end of a read gets no answer.
                    If frame(11) = Convert.ToByte(MBC_READ_Msg, 16) And frame(12) = 0 Then
                        Console.WriteLine("read " & Aktiv.Name) : Return
                    End If
                    Answer(send, B_MD_ARRAY_DATA, frame(9), frame(10), frame(11), frame(12))
                ElseIf frame(9) = 0 Then
                    Answer(send, B_MD_ARRAY_DATA, frame(9), frame(10), frame(11), Aktiv.Memory(Address))
                Else
                    Aktiv.Memory(Address) = frame(12)
                    Console.WriteLine("write " & Aktiv.Name & " " & Address & " " & frame(12).ToString("X2"))
                    Answer(send, B_MD_ARRAY_DATA, frame(9), frame(10), frame(11), frame(12))
                End If
            Case SubCommand(MsgIOEEPROM)
                If Aktiv Is Nothing Then Return
                Console.WriteLine("eeprom " & Aktiv.Name & " " & frame(12).ToString("X2"))
                Answer(send, B_MD_ARRAY_DATA, 0, 0, 0, frame(12))
            Case SubCommand(MsgUPRequest)
                Aktiv = ModulWithGuid(frame)
                UpgradeFrames = 0
                If Aktiv IsNot Nothing Then AnswerGuid(send, B_MD_UPGRADE, Aktiv)
            Case Convert.ToByte(PC_UPGRADE_DATA, 16)
                If Aktiv Is Nothing Then Return
                ' A page is MBC_BOOT_PGMAX frames of four bytes and a last one of two bytes and FF FF.
                UpgradeFrames += 1
                If UpgradeFrames = MBC_BOOT_PGMAX + 1 Then
                    Aktiv.Pages += 1
                    Console.WriteLine("upgrade " & Aktiv.Name & " page " & Aktiv.Pages)
                End If
                Answer(send, B_MD_UPGRADE_DATA, frame(9), frame(10), frame(11), frame(12))
            Case SubCommand(MsgBOOT), SubCommand(MsgReset), SubCommand(MsgMDDel)
                M = ModulWithGuid(frame)
                If M Is Nothing Then Return
                ' After a boot, reset or delete the module has no address until it registers again.
                M.Registered = False
                Console.WriteLine(If(command = SubCommand(MsgBOOT), "boot ", If(command = SubCommand(MsgReset), "reset ", "delete ")) & M.Name)
        End Select
    End Sub

    Private Sub RegisterNext(ByVal send As Action(Of Byte()))
        Registering = If(Waiting.Count > 0, Waiting.Dequeue(), Nothing)
        If Registering IsNot Nothing Then Answer(send, B_MD_NEU_DATA, 0, 0, 1, Registering.RegistrationByte(1))
    End Sub

    Private Sub Execute(ByVal words As String())
        If words.Length = 0 Then Return
        Select Case words(0)
            Case "list"
                For i = 0 To Moduls.Count - 1
                    Console.WriteLine((i + 1) & " " & Moduls(i).Describe())
                Next
            Case "unplug", "plug"
                Moduls(CInt(words(1)) - 1).Plugged = (words(0) = "plug")
                Console.WriteLine(words(0) & " " & Moduls(CInt(words(1)) - 1).Name)
            Case "s88"
                Dim Nummer As Integer = CInt(words(1))
                For Each Send As Action(Of Byte()) In Links.ToArray()
                    Answer(Send, B_MD_S88, CByte(Nummer >> 8), CByte(Nummer And &HFF), CByte(words(2)), CByte(words(3)))
                Next
                Console.WriteLine("s88 " & Nummer & " " & words(2) & " " & words(3))
            Case "peek"
                Dim M As Modul = Moduls(CInt(words(1)) - 1)
                Dim Count As Integer = If(words.Length > 3, CInt(words(3)), 1)
                Console.WriteLine("peek " & words(1) & " " & words(2) & ": " & BitConverter.ToString(M.Memory, CInt(words(2)), Count).Replace("-", " "))
        End Select
    End Sub

End Module
