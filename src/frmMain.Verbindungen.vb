' Opens, receives on and closes the form's serial, Bluetooth and TCP links. BTOeffnen and
' TCPOeffnen each start a background receive thread that loops while its ThreadIsActive flag is
' set and passes each record to COMMsgReceived. They then open the log, lock the menus of the
' other links and start tm_Neu and tm_Alive. BTSchliessen and TCPSchliessen clear that flag, wait
' for the thread, close the connection and the log, and re-enable menus only for links whose
' IsInit flag is set.
Imports System.Threading
Imports System.ComponentModel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub ReceiveMessagesRS232()
        Dim iCount, AnzByteRS232 As Integer
        Dim MessageRX As String

        ' Polls BytesToRead so the blocking ReadLine is only entered once data has arrived; a
        ' failing BytesToRead counts as zero bytes, so the loop keeps polling.
        Do While RS232ThreadIsActive
            Try
                AnzByteRS232 = RS232Client.BytesToRead()
            Catch ex As Exception
                AnzByteRS232 = 0
            End Try
            If AnzByteRS232 > 0 Then    'There are bytes waiting in the buffer
                Try
                    MessageRX = RS232Client.ReadLine() 'ReadLine is blocking uneil the string is terminated with 13+10 CR+LF
                    ' A line can carry several 38-character records spaced 40 characters apart.
                    ' For example, a 78-character line is cut at positions 1 and 41.
                    For iCount = 1 To Len(MessageRX) Step 40   'checking, that message is all there
                        ' A chunk is passed on only if its 36th character is a space. The length
                        ' test applies to the whole line, so the last chunk may be shorter than 38
                        ' characters.
                        If Len(MessageRX) > 37 And Mid(MessageRX, iCount + 35, 1) = " " Then
                            COMMsgReceived(Mid(MessageRX, iCount, 38))
                        End If
                    Next
                Catch ex As Exception

                End Try
            End If
        Loop
    End Sub

    Sub BTOeffnen()
        ' On failure the routine stops before any thread, log or menu change, so the interface
        ' stays as it was.
        Try            ' Attempt to open the Bluetooth port
            BTClient.Open()
        Catch ex As Exception   'Error trying to open the Bluetooth port
            MsgBox(Sprachen(18, 2) & " (" & BTClient.PortName & ") " & Sprachen(18, 4) & vbCr & vbCr & String.Format("Error: {0}", ex.Message), MsgBoxStyle.OkOnly, Sprachen(18, 1))
            Exit Sub
        End Try
        BTThreadReceive = New Thread(AddressOf ReceiveMessagesBT)
        ' The flag is set before Start; otherwise the receive loop could find it False and end at
        ' once.
        BTThreadIsActive = True
        BTThreadReceive.Start()
        COMLogFileOeffnen(BTLog)
        ' Other links and the settings menu stay disabled while Bluetooth is open, so only one
        ' connection at a time owns the log and the monitor.
        ts_MenuVerbindungRS232.Enabled = False
        ts_MenuVerbindungRS232Verbinden.Enabled = False
        ts_MenuVerbindungRS232Trennen.Enabled = False
        ts_MenuVerbindungTCP.Enabled = False
        ts_MenuVerbindungTCPVerbinden.Enabled = False
        ts_MenuVerbindungTCPTrennen.Enabled = False
        ts_MenuVerbindungBluetoothVerbinden.Enabled = False
        ts_MenuVerbindungBluetoothTrennen.Enabled = True
        ts_MenuVerbindungEinstellen.Enabled = False
        rtb_MonitorReceived.Enabled = True
        stp_BT.Text = "BT: " & BTClient.PortName & " - 8N1 - " & BTBaudRate
        lbl_MonitorNachrichtenherkunft.Text = Sprachen(i_Mainfrm, i_lbl_MonitorNachrichtenherkunftBT)
        tm_Neu.Start()
        tm_Alive.Start()

    End Sub

    Sub BTSchliessen()
        ' Clearing the flag ends the receive loop at its next check. ReadLine may still be
        ' blocking, so the thread gets up to 2 seconds and is aborted if it is still running.
        BTThreadIsActive = False
        BTThreadReceive.Join(2000)
        If BTThreadReceive.ThreadState = ThreadState.Running Then BTThreadReceive.Abort()
        Try
            ' Close errors are ignored so that the log and the menus are still reset.
            BTClient.Close()
        Catch
        End Try
        COMLogFileSchliessen()
        ' Menus of another link come back only if that link was initialised.
        If RS232IsInit Then
            ts_MenuVerbindungRS232.Enabled = True
            ts_MenuVerbindungRS232Verbinden.Enabled = True
            ts_MenuVerbindungRS232Trennen.Enabled = False
        End If
        If TCPIsInit Then
            ts_MenuVerbindungTCP.Enabled = True
            ts_MenuVerbindungTCPVerbinden.Enabled = True
            ts_MenuVerbindungTCPTrennen.Enabled = False
        End If
        ts_MenuVerbindungBluetoothVerbinden.Enabled = True
        ts_MenuVerbindungBluetoothTrennen.Enabled = False
        ts_MenuVerbindungEinstellen.Enabled = True
        rtb_MonitorReceived.Enabled = False
        lbl_MonitorNachrichtenherkunft.Text = Sprachen(i_Mainfrm, i_lbl_MonitorNachrichtenherkunft)
        stp_BT.Text = "BT: " & Sprachen(i_Mainfrm, i_None)
    End Sub

    Private Sub ReceiveMessagesBT()
        Dim iCount, AnzByteRS232 As Integer
        Dim MessageRX As String

        Do While BTThreadIsActive
            Try
                AnzByteRS232 = BTClient.BytesToRead()
            Catch ex As Exception
                AnzByteRS232 = 0
            End Try
            If AnzByteRS232 > 0 Then    'There are bytes waiting in the buffer
                Try
                    MessageRX = BTClient.ReadLine() 'ReadLine is blocking uneil the string is terminated with 13+10 CR+LF
                    For iCount = 1 To Len(MessageRX) Step 40   'checking, that message is all there
                        ' Unlike the serial loop, no space is checked here. Any line longer than
                        ' 37 characters is cut into 38-character pieces at 40-character steps.
                        If Len(MessageRX) > 37 Then
                            COMMsgReceived(Mid(MessageRX, iCount, 38))
                        End If
                    Next
                Catch ex As Exception

                End Try
            End If
        Loop
    End Sub
    Sub TCPOeffnen()

        stp_TCP.Text = "TCP: " & Sprachen(i_Mainfrm, i_stp_TCP_Connect)
        ' Repaints the form so the connecting status shows before the blocking Connect call.
        Me.Refresh()

        Try
            TCPclient = New System.Net.Sockets.TcpClient()
            TCPclient.Connect(TCPIP, TCPSocketNo)

            TCPstream = TCPclient.GetStream()

            ' A stream that cannot read or cannot write is rejected with its own message, and the
            ' client is closed without starting a thread.
            If Not TCPstream.CanRead Then
                MsgBox(Sprachen(19, 3), MsgBoxStyle.OkOnly, Sprachen(19, 1))
                TCPclient.Close()
                Exit Sub
            End If
            If Not TCPstream.CanWrite Then
                MsgBox(Sprachen(19, 4), MsgBoxStyle.OkOnly, Sprachen(19, 1))
                TCPclient.Close()
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(Sprachen(19, 5) & vbCr & vbCr & String.Format("Error: {0}", ex.Message), MsgBoxStyle.OkOnly, Sprachen(19, 1))
            ' After a failed connect the status bar goes back to no connection.
            stp_TCP.Text = "TCP: " & Sprachen(i_Mainfrm, i_None)
            Exit Sub

        End Try


        TCPThreadReceive = New Thread(AddressOf TCPReceiveMessages)
        TCPThreadIsActive = True 'Starting a new Thread to receive TCP-Messages
        TCPThreadReceive.Start()

        COMLogFileOeffnen(TCPLog)
        ts_MenuVerbindungRS232.Enabled = False
        ts_MenuVerbindungRS232Verbinden.Enabled = False
        ts_MenuVerbindungRS232Trennen.Enabled = False
        ts_MenuVerbindungBluetooth.Enabled = False
        ts_MenuVerbindungBluetoothVerbinden.Enabled = False
        ts_MenuVerbindungBluetoothTrennen.Enabled = False
        ts_MenuVerbindungTCPVerbinden.Enabled = False
        ts_MenuVerbindungTCPTrennen.Enabled = True
        ts_MenuVerbindungEinstellen.Enabled = False
        rtb_MonitorReceived.Enabled = True
        lbl_MonitorNachrichtenherkunft.Text = Sprachen(i_Mainfrm, i_lbl_MonitorNachrichtenherkunftTCP)
        ' The "#####" format prints the port number without leading zeros or grouping.
        stp_TCP.Text = "TCP: IP-" & TCPIP & " RX-/TX-" & Format(TCPSocketNo, "#####")
        tm_Neu.Start()
        tm_Alive.Start()

    End Sub

    Sub TCPSchliessen()
        stp_TCP.Text = "TCP: " & Sprachen(i_Mainfrm, i_stp_TCP_Disconnect)
        TCPThreadIsActive = False
        ' The thread gets up to 4 seconds to leave its blocking Read before it is aborted. The
        ' client is closed only after that.
        TCPThreadReceive.Join(4 * 1000)
        If TCPThreadReceive.ThreadState = ThreadState.Running Then TCPThreadReceive.Abort()
        Try
            TCPclient.Close()
        Catch

        End Try
        COMLogFileSchliessen()
        If RS232IsInit Then
            ts_MenuVerbindungRS232.Enabled = True
            ts_MenuVerbindungRS232Verbinden.Enabled = True
            ts_MenuVerbindungRS232Trennen.Enabled = False
        End If
        If BTIsInit Then
            ts_MenuVerbindungBluetooth.Enabled = True
            ts_MenuVerbindungBluetoothVerbinden.Enabled = True
            ts_MenuVerbindungBluetoothTrennen.Enabled = False
        End If
        ' TCP can be connected again and settings can be edited once the link is closed.
        ts_MenuVerbindungTCPVerbinden.Enabled = True
        ts_MenuVerbindungTCPTrennen.Enabled = False
        ts_MenuVerbindungEinstellen.Enabled = True
        stp_TCP.Text = "TCP: " & Sprachen(i_Mainfrm, i_None)
        rtb_MonitorReceived.Enabled = False
        lbl_MonitorNachrichtenherkunft.Text = Sprachen(i_Mainfrm, i_lbl_MonitorNachrichtenherkunft)
    End Sub


    ''' <summary>
    ''' Runs on its own thread; each pass reads a 13-byte block and passes it on as hex text. It
    ''' ends when the peer closes the link or a read fails; the next send then reports it.
    ''' </summary>
    Private Sub TCPReceiveMessages()
        Dim AnzahlBytesGelesen, Gelesen As Integer
        Dim EmpfangeneMeldung As String
        ' The array has 14 elements (0 to 13); only the first 13 are filled and formatted.
        Dim messagestream(13) As Byte

        Dim thislockobj As Object = New Object

        Do While TCPThreadIsActive
            Try
                If TCPstream.CanRead Then
                    ' A read may return part of a message, and 0 once the peer has closed.
                    AnzahlBytesGelesen = 0
                    Do
                        ' Each Read fills the buffer from the current count on and asks only for
                        ' the bytes still missing. For example, reads of 5 and then 8 bytes fill
                        ' positions 0 to 4 and then 5 to 12.
                        Gelesen = TCPstream.Read(messagestream, AnzahlBytesGelesen, 13 - AnzahlBytesGelesen)    'Read incoming message
                        AnzahlBytesGelesen += Gelesen
                    Loop Until Gelesen = 0 Or AnzahlBytesGelesen = 13
                    ' A zero-length read means the peer closed, so the thread ends instead of
                    ' passing on a partial block.
                    If Gelesen = 0 Then Exit Do

                    EmpfangeneMeldung = ""
                    ' The byte counter is reused as the index. Formatting each byte with FormHEX
                    ' at width 2 and separating them with spaces gives 13 × 2 + 12 = 38
                    ' characters, the same record length the serial paths pass on.
                    For AnzahlBytesGelesen = 0 To 12
                        EmpfangeneMeldung = EmpfangeneMeldung & FormHEX("0", 2, messagestream(AnzahlBytesGelesen))
                        If AnzahlBytesGelesen <> 12 Then EmpfangeneMeldung = EmpfangeneMeldung & " "
                    Next
                    COMMsgReceived(EmpfangeneMeldung)
                End If
            Catch
                ' Any read failure, including a stream closed by TCPSchliessen, ends the thread.
                Exit Do
            End Try
        Loop
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose; the base form is disposed in
            ' every case by the Finally block.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
