' Handles the main form's module tree, status bar, menu commands and message traffic for the
' serial, Bluetooth and TCP links. Received text is moved onto the UI thread, logged to the
' monitor box, and, for a few identifiers, decoded into the shared Befehl record before
' COMCmdReceive is called. COMMsgSend writes an outgoing message to every open link and logs it
' through the same monitor routine. The tree routines share one layout: root, then one node per
' module type, then one child per module number, both offset by one from ModulGlobal's indices.
Imports System.IO.Ports
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private n As String
    Private r As String

    ''' <summary>
    ''' Mirrors a module's status into ModulGlobal and the tree, where the status number doubles as
    ''' the icon index. For example, ModulTyp 2, ModulNr 3 and status 4 set icon 4 on child 2 of
    ''' type node 1. If Change is set and this is the current module (AktTyp/AktNr), the view is
    ''' updated as well.
    ''' </summary>
    Public Sub Strukturbaum_MenueIconChange(ByRef LocalModul As Object, ByVal Italic As Boolean, Change As Boolean)
        Dim ModulTyp As Integer
        Dim ModulNr As Integer
        Dim ModulSta As Integer
        Dim Mainnode As Integer
        Dim Subnode As Integer


        ModulTyp = LocalModul.ModulTyp
        ModulNr = LocalModul.ModulNr
        ModulSta = LocalModul.ModulStatus

        Mainnode = ModulTyp - 1
        Subnode = ModulNr - 1

        ' The global status is stored before the tree check, so it is kept even when the type node
        ' has no children yet.
        ModulGlobal(ModulTyp, ModulNr).ModulStatus = ModulSta


        ' A type node without children has not been filled by Strukturbaum_MenueAddItem, so there
        ' is no child to restyle.
        If tv_Strukturbaum.Nodes(0).Nodes(Mainnode).Nodes.Count = 0 Then
            Exit Sub
        End If

        tv_Strukturbaum.Nodes(0).Nodes(Mainnode).Nodes(Subnode).ImageIndex = ModulSta
        tv_Strukturbaum.Nodes(0).Nodes(Mainnode).Nodes(Subnode).SelectedImageIndex = ModulSta

        If Italic Then
            tv_Strukturbaum.Nodes(0).Nodes(Mainnode).Nodes(Subnode).NodeFont = New Font(tv_Strukturbaum.Font, FontStyle.Italic)
        Else
            tv_Strukturbaum.Nodes(0).Nodes(Mainnode).Nodes(Subnode).NodeFont = New Font(tv_Strukturbaum.Font, FontStyle.Regular)
        End If

        If (AktTyp = ModulTyp And AktNr = ModulNr) And Change Then
            ModulGlobal(AktTyp, AktNr).ModulStatus = ModulSta

            ' For any status other than 2, the tree selection is cleared and focus moves to the
            ' tab control.
            If ModulSta <> 2 Then
                tv_Strukturbaum.SelectedNode = Nothing
                tab_Control.Select()
            End If

            ' Status 5 hides the module's value tabs; every other status shows them.
            If Not ModulSta = 5 Then
                Register_Modul_Werte_Show(True)
            Else
                Register_Modul_Werte_Show(False)
            End If

        End If
    End Sub



    ''' <summary>
    ''' Appends one child under the type node given by the leading number in text; Val reads only
    ''' the leading digits, so "3" gives type 3 and type node 2. The new child's position plus one
    ''' is used as the module number, so children must be added in module-number order to match
    ''' ModulGlobal.
    ''' </summary>
    Public Sub Strukturbaum_MenueAddItem(text As String)
        Dim Typ As Integer
        Dim MainNode As Integer
        Dim SubNode As Integer

        Typ = Val(text)

        MainNode = Typ - 1

        tv_Strukturbaum.Nodes(0).Nodes(MainNode).Nodes.Add("")
        SubNode = tv_Strukturbaum.Nodes(0).Nodes(MainNode).Nodes.Count - 1


        tv_Strukturbaum.Nodes(0).Nodes(MainNode).Nodes(SubNode).Text = ModulGlobal(Typ, SubNode + 1).ModulName

        ' Statuses 2 and 5 get their icon and italic text. Statuses 3 and 4 get only their icon.
        ' Any other status keeps the tree's default icon.
        If ModulGlobal(Typ, SubNode + 1).ModulStatus = 2 Then
            tv_Strukturbaum.Nodes(0).Nodes(MainNode).Nodes(SubNode).ImageIndex = 2
            tv_Strukturbaum.Nodes(0).Nodes(MainNode).Nodes(SubNode).SelectedImageIndex = 2
            tv_Strukturbaum.Nodes(0).Nodes(MainNode).Nodes(SubNode).NodeFont = New Font(tv_Strukturbaum.Font, FontStyle.Italic)
        End If

        If ModulGlobal(Typ, SubNode + 1).ModulStatus = 3 Then
            tv_Strukturbaum.Nodes(0).Nodes(MainNode).Nodes(SubNode).ImageIndex = 3
            tv_Strukturbaum.Nodes(0).Nodes(MainNode).Nodes(SubNode).SelectedImageIndex = 3
        End If

        If ModulGlobal(Typ, SubNode + 1).ModulStatus = 4 Then
            tv_Strukturbaum.Nodes(0).Nodes(MainNode).Nodes(SubNode).ImageIndex = 4
            tv_Strukturbaum.Nodes(0).Nodes(MainNode).Nodes(SubNode).SelectedImageIndex = 4
        End If

        If ModulGlobal(Typ, SubNode + 1).ModulStatus = 5 Then
            tv_Strukturbaum.Nodes(0).Nodes(MainNode).Nodes(SubNode).ImageIndex = 5
            tv_Strukturbaum.Nodes(0).Nodes(MainNode).Nodes(SubNode).SelectedImageIndex = 5
            tv_Strukturbaum.Nodes(0).Nodes(MainNode).Nodes(SubNode).NodeFont = New Font(tv_Strukturbaum.Font, FontStyle.Italic)
        End If

    End Sub

    ''' <summary>
    ''' Renames the current module's tree node after its name in ModulGlobal has changed; AktTyp and
    ''' AktNr must point at an existing child.
    ''' </summary>
    Public Sub Strukturbaum_MenueChangeLabel()
       tv_Strukturbaum.Nodes(0).Nodes(AktTyp - 1).Nodes(AktNr - 1).Text = ModulGlobal(AktTyp, AktNr).ModulName
    End Sub

    ''' <summary>
    ''' Resets every status-bar field to its localised "none" state and empties and disables the
    ''' refresh progress bar.
    ''' </summary>
    Private Sub Statusleiste_Init()
        stp_RS232.Text = "RS232: " & Sprachen(i_Mainfrm, i_None)
        stp_BT.Text = "BT: " & Sprachen(i_Mainfrm, i_None)
        stp_Refresh.Text = Sprachen(i_Mainfrm, i_stp_Refresh)
        stp_Upgrade.Text = Sprachen(i_Mainfrm, i_stp_Upgrade_None)
        spb_Refresh.Value = 0
        spb_Refresh.Enabled = False
        stp_Alive.Text = Sprachen(i_Mainfrm, i_stp_Alive_None)
    End Sub

    ''' <summary>
    ''' Disables every connect and disconnect entry for all three link types.
    ''' </summary>
    Private Sub Menue_Init()
        ts_MenuVerbindungRS232.Enabled = False
        ts_MenuVerbindungRS232Trennen.Enabled = False
        ts_MenuVerbindungRS232Verbinden.Enabled = False
        ts_MenuVerbindungBluetooth.Enabled = False
        ts_MenuVerbindungBluetoothTrennen.Enabled = False
        ts_MenuVerbindungBluetoothVerbinden.Enabled = False
        ts_MenuVerbindungTCP.Enabled = False
        ts_MenuVerbindungTCPTrennen.Enabled = False
        ts_MenuVerbindungTCPVerbinden.Enabled = False
    End Sub
#Region "Hauptmenue Click Events"
    Private Sub Menue_System_Beenden_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ts_MenuSystemSchliessen.Click
        Me.Close()
    End Sub

    Private Sub Menue_System_Speichern_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ts_MenuSystemSpeichern.Click

        Dim Answer As Integer
        ' Saving happens only after the user confirms a dialog that names DBVersion; any other
        ' answer leaves the data unsaved.
        Answer = MsgBox(Sprachen(15, 1) & DBVersion & Sprachen(15, 2), MsgBoxStyle.YesNo, Sprachen(15, 3))

        If Answer = vbYes Then
            DB_Modul_Speichern(1)
        End If
    End Sub


    Private Sub Menue_System_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_MenuSystemNeu.Click
        DB_Modul_Neu(ModulGlobal)
    End Sub

    Private Sub Menu_System_Sprache_Deutsch_Click(sender As System.Object, e As System.EventArgs) Handles ts_MenuSystemSprache_Deutsch.Click
        ' Each language entry sets its own SprachIndex (1, 2 or 3 here) and then calls SetSprache
        ' to relabel the UI.
        SprachIndex = 1
        SetSprache()
    End Sub

    Private Sub Menu_System_Sprache_Französisch_Click(sender As System.Object, e As System.EventArgs) Handles ts_MenuSystemSprache_Französisch.Click
        SprachIndex = 2
        SetSprache()
    End Sub

    Private Sub Menu_System_Sprache_Englisch_Click(sender As System.Object, e As System.EventArgs) Handles ts_MenuSystemSprache_Englisch.Click
        SprachIndex = 3
        SetSprache()
    End Sub


    Private Sub Menue_Verbindung_Einstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_MenuVerbindungEinstellen.Click
        frmInit.ShowDialog()
    End Sub

    Private Sub Menue_Verbindung_RS232_Verbinden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ts_MenuVerbindungRS232Verbinden.Click
        ' The language menu stays disabled while a link is open and is enabled again by each
        ' disconnect handler.
        ts_MenuSystemSprache.Enabled = False
        RS232Oeffnen()
    End Sub

    Private Sub Menue_Verbindung_RS232_Trennen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ts_MenuVerbindungRS232Trennen.Click
        ts_MenuSystemSprache.Enabled = True
        RS232Schliessen()
    End Sub

    Private Sub Menue_Verbindung_Bluetooth_Verbinden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_MenuVerbindungBluetoothVerbinden.Click
        ts_MenuSystemSprache.Enabled = False
        BTOeffnen()
    End Sub

    Private Sub Menue_Verbindung_Bluetooth_Trennen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_MenuVerbindungBluetoothTrennen.Click
        ts_MenuSystemSprache.Enabled = True
        BTSchliessen()
    End Sub

    Private Sub Menue_Verbindung_TCP_Verbinden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ts_MenuVerbindungTCPVerbinden.Click
        ts_MenuSystemSprache.Enabled = False
        TCPOeffnen()
    End Sub

    Private Sub Menue_Verbindung_TCP_Trennen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_MenuVerbindungTCPTrennen.Click
        ts_MenuSystemSprache.Enabled = True
        TCPSchliessen()
    End Sub

    Private Sub Menue_Info_Hilfe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ts_MenuInfoHilfe.Click
        ' Mono's shell execute finds xdg-open but does not start it, so on Unix the desktop's
        ' opener is started by name.
        If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", "https://www.modulhilfe.example") Else Process.Start("https://www.modulhilfe.example")
    End Sub

    Private Sub Menue_Info_Bedienungsanleitung_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ts_MenuInfoBedienungsanleitung.Click
        ' The help PDF is written out from the embedded resource on every call, so the file on
        ' disk always matches the build.
        Dim FileName As String = ("Inifiles\Bedienungsanleitung.pdf")
        ' Check if file exists with its full path (with "/", which Mono's File.Exists needs too)
        If File.Exists("Inifiles/Bedienungsanleitung.pdf") Then
            ' If the old copy cannot be deleted (for example because a viewer still has it open),
            ' a message is shown and nothing is written or opened.
            Try
                File.Delete("Inifiles/Bedienungsanleitung.pdf")
            Catch ex As Exception
                MsgBox(Sprachen(16, 1), MsgBoxStyle.OkOnly, Sprachen(16, 2))
                Exit Sub
            End Try
        End If

        IO.File.WriteAllBytes(FileName, My.Resources.mbc_verwalten_bd_parametriercenter)
        ' Opens the PDF with the program associated with the file type (on Unix through xdg-open,
        ' as in Menue_Info_Hilfe_Click, with the path in "/").
        If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", FileName.Replace("\", "/")) Else Process.Start(FileName)
    End Sub

    Private Sub Menue_Info_Copyright_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ts_MenuInfoCopyright.Click
        frmInfo.ShowDialog()
    End Sub
#End Region

    ''' <summary>
    ''' Entry point for received text, which may be called from a reader thread; on that thread the
    ''' call re-invokes itself through Me.Invoke, so everything after the check runs on the UI
    ''' thread.
    ''' </summary>
    Public Sub COMMsgReceived(ByVal [text] As String)


        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.tv_Strukturbaum.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf COMMsgReceived)

            Me.Invoke(d, New Object() {[text]})
        Else
            Dim MsgBuild As String
            Dim MsgBuild2 As String

            ' Every received message is counted and logged with a millisecond timestamp and " R ",
            ' before any filtering.
            COMMsgCount = COMMsgCount + 1

            COMBuildMsgMonitor(text, MsgBuild, MsgBuild2)
            COMMonitorMsgReceived(TimeString & Format(Now, ".fff") & " R " & MsgBuild, MsgBuild2)

            ' Only identifiers 16, 17 and 23 are decoded; all other messages are only logged.
            If (Mid([text], 4, 2) = "16") Or (Mid([text], 4, 2) = "17") Or (Mid([text], 4, 2) = "23") Then
                Befehl.CanID = Mid([text], 4, 2)
                ' The low bit of the identifier is the response flag and the remaining bits form
                ' the command. For "17" (23), Response is 1 and Command is "&HB"; for "16" (22),
                ' Response is 0 and Command is the same.
                Befehl.Response = Convert.ToInt32(Mid([text], 4, 2), 16) And 1
                Befehl.Command = "&H" & Hex(Convert.ToInt32(Mid([text], 4, 2), 16) >> 1)
                ' The text holds two-digit hex bytes three characters apart, so D0 to D7 are bytes
                ' 5 to 12, and ID is D2 × 256 + D3. For example, D2 "01" and D3 "2C" give 256 + 44
                ' = 300.
                Befehl.ID = (Convert.ToInt32(Mid([text], 22, 2), 16) * 256)
                Befehl.ID += Convert.ToInt32(Mid([text], 25, 2), 16)
                Befehl.Count = Convert.ToInt32(Mid([text], 34, 2), 16)
                Befehl.D0 = Mid([text], 16, 2)
                Befehl.D1 = Mid([text], 19, 2)
                Befehl.D2 = Mid([text], 22, 2)
                Befehl.D3 = Mid([text], 25, 2)
                Befehl.D4 = Mid([text], 28, 2)
                Befehl.D5 = Mid([text], 31, 2)
                Befehl.D6 = Mid([text], 34, 2)
                Befehl.D7 = Mid([text], 37, 2)
                Befehl.Msg = [text]

                If (Mid([text], 4, 2) = "31") And (Mid([text], 16, 2) = "43") And (Mid([text], 19, 2) = "53") And ((Mid([text], 22, 2) = "32") Or (Mid([text], 22, 2) = "33")) Then
                    FLAG_CS2_Active = True
                End If

                ' Befehl is shared state that COMCmdReceive reads, so every field must be filled
                ' before this call.
                COMCmdReceive()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds one entry to the monitor box as two parts: text1 in regular black and text2 in italic
    ''' blue. It also marshals itself onto the UI thread, and it serves both received and sent
    ''' messages.
    ''' </summary>
    Public Sub COMMonitorMsgReceived(ByVal [text1] As String, ByVal text2 As String)
        Dim appendText1 As String
        Dim appendText2 As String
        Dim FontGlobal As System.Drawing.Font
        Dim MsgSplit() As String
        Dim TabIndex As Integer

        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.rtb_MonitorReceived.InvokeRequired Then
            Dim d As New SetTextCallback2(AddressOf COMMonitorMsgReceived)

            Me.Invoke(d, New Object() {[text1], [text2]})
        Else
            appendText1 = [text1]
            appendText2 = [text2]

            FontGlobal = rtb_MonitorReceived.SelectionFont
            MsgSplit = rtb_MonitorReceived.Lines

            Dim appendText(34) As String


            If MsgSplit.Length > 34 Then
                rtb_MonitorReceived.Clear()

                For TabIndex = 0 To 31 Step 2
                    MsgSplit(TabIndex) = MsgSplit(TabIndex + 2)
                    MsgSplit(TabIndex + 1) = MsgSplit(TabIndex + 3)


                    ' A new Font is set before each append because RichTextBox styles appended
                    ' text with the current selection font and colour.
                    rtb_MonitorReceived.SelectionFont = New Font(FontGlobal.FontFamily, FontGlobal.Size, FontStyle.Regular)
                    rtb_MonitorReceived.SelectionColor = Color.Black
                    rtb_MonitorReceived.AppendText(MsgSplit(TabIndex) & vbCrLf)

                    rtb_MonitorReceived.SelectionFont = New Font(FontGlobal.FontFamily, FontGlobal.Size, FontStyle.Italic)
                    rtb_MonitorReceived.SelectionColor = Color.Blue
                    rtb_MonitorReceived.AppendText(MsgSplit(TabIndex + 1) & vbCrLf)

                Next
            End If

            rtb_MonitorReceived.SelectionFont = New Font(FontGlobal.FontFamily, FontGlobal.Size, FontStyle.Regular)
            rtb_MonitorReceived.SelectionColor = Color.Black

            rtb_MonitorReceived.AppendText(appendText1)

            rtb_MonitorReceived.SelectionFont = New Font(FontGlobal.FontFamily, FontGlobal.Size, FontStyle.Italic)
            rtb_MonitorReceived.SelectionColor = Color.Blue

            rtb_MonitorReceived.AppendText(appendText2)

            ' The entry is also written to the recording file while one is open; write errors are
            ' swallowed so logging never interrupts the monitor.
            If Not IsNothing(COMRecFile) Then
                Try
                    COMRecFileWr.Write(appendText1 + appendText2)
                Catch ex As Exception

                End Try
            End If

        End If

    End Sub

    ''' <summary>
    ''' Sends Msg on every open link in turn: serial and Bluetooth as a text line, TCP as 13 raw
    ''' bytes. If any write fails, that link is closed, the user is told, and the method returns
    ''' without logging the message.
    ''' </summary>
    Public Sub COMMsgSend(ByVal Msg As String)

        Dim SimpleBuffer(12) As Byte
        Dim a As Integer
        Dim MSGSent As Boolean = False
        Dim MsgBuild As String
        Dim MsgBuild2 As String

        If (RS232Client.IsOpen) Then

            Try
                RS232Client.WriteLine(Msg)

                MSGSent = True

            Catch ex As Exception
                RS232Schliessen()
                MsgBox(Sprachen(17, 2) & " (" & RS232Client.PortName & ") " & Sprachen(17, 3), MsgBoxStyle.OkOnly, Sprachen(17, 1))
                Exit Sub
            End Try

        End If

        If (BTClient.IsOpen) Then

            Try
                BTClient.WriteLine(Msg)

                MSGSent = True

            Catch ex As Exception
                BTSchliessen()
                MsgBox(Sprachen(18, 2) & " (" & BTClient.PortName & ") " & Sprachen(18, 3), MsgBoxStyle.OkOnly, Sprachen(18, 1))
                Exit Sub
            End Try

        End If

        If (TCPThreadIsActive = True) Then
            Try

                ' Byte a is read from characters a × 3 + 1 and a × 3 + 2, so Msg must hold 13 hex
                ' pairs with one separator between them. For example, "0A 1F ..." gives bytes &H0A
                ' and &H1F.
                For a = 0 To 12
                    SimpleBuffer(a) = "&H" & Mid(Msg, a * 3 + 1, 2)
                Next

                TCPstream.Write(SimpleBuffer, 0, SimpleBuffer.Length)

                MSGSent = True
            Catch ex As Exception
                TCPSchliessen()
                MsgBox(Sprachen(19, 2), MsgBoxStyle.OkOnly, Sprachen(19, 1))
                Exit Sub
            End Try
        End If

        ' Only a message that went out on at least one link is counted, logged with " S " and kept
        ' in MsgSend as the last message sent.
        If MSGSent Then
            COMMsgCount = COMMsgCount + 1

            COMBuildMsgMonitor(Msg, MsgBuild, MsgBuild2)
            COMMonitorMsgReceived(TimeString & Format(Now, ".fff") & " S " & MsgBuild, MsgBuild2)

            MsgSend = Msg
        End If

    End Sub

End Class
