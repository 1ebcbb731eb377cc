' Runs the link to the selected module and the transfers sent over it: opening and closing the
' serial port with its receive thread and log file, reading a module's register image, writing a
' register range, and loading a firmware file page by page. Each Start routine stops the alive and
' polling timers, clears the transfer flags, sets up the progress bar, stores the index range in
' IOStart/IOMax, sends a request message and then raises its request flag. The matching Stop or
' Complete routine clears those flags and restarts the timers. Every routine works on the
' ModulGlobal entry chosen by AktTyp and AktNr. COMUpgradeButton splits the file into pages in
' UpgradeBuffer, and each COMUpgradeStart call copies one page into SYS_ARRAY.
Imports System.Threading
Imports System.Threading.Thread
Imports System.IO.Ports
Imports System.IO
Imports System.Math
Imports Microsoft.VisualBasic.DateAndTime


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "COM"
    ' --------------------------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------------------------
    ' COM
    ' --------------------------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------------------------
#Region "COM Funktion"

#Region "COM Cmd"

    ''' <summary>
    ''' Handles an alive reply. It only acts while a request is pending. The reply is accepted when
    ''' the last 11 characters of the message equal the expected GUID.
    ''' </summary>
    Private Sub COMCmdReceiveAlive()
        If FLAG_Alive_Request Then
            If ModulAliveGUiD = Strings.Right(Befehl.Msg, 11) Then FLAG_Alive_Ack = True

            ' The request is cleared even when the GUID does not match, so a wrong reply ends the
            ' wait without an acknowledge.
            FLAG_Alive_Request = False
            ' A 1 ms interval makes the alive timer fire again almost at once, so the result is
            ' handled without waiting for the normal period.
            tm_Alive.Interval = 1
        End If
    End Sub

#End Region

#End Region
#End Region

#Region "RS232"
    ' --------------------------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------------------------
    ' RS232
    ' --------------------------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------------------------

    Public Sub COMUpdateStart(Startindex As Integer, Stopindex As Integer, EEPROM As String)

        ' Editing and both timers are halted so nothing else sends on the link while the write
        ' runs.
        Register_Modul_Edit_Enable(False)
        tm_Alive.Stop()
        tm_Neu.Stop()
        FLAG_Read_IO = False
        FLAG_Read_Request = False
        FLAG_Write_IO = False
        FLAG_Write_Request = False
        FLAG_Write_Program = False
        FLAG_Write_Refresh = False

        stp_Refresh.Text = Sprachen(i_Mainfrm, i_stp_Refresh_update_start)
        stp_Alive.Text = Sprachen(i_Mainfrm, i_stp_Alive_None)
        spb_Refresh.Enabled = True
        spb_Refresh.Value = 0
        ' The bar covers the number of registers in the range plus 10 extra steps. For example, a
        ' range of 100 to 149 gives a maximum of 59.
        spb_Refresh.Maximum = Stopindex - Startindex + 10

        IOStart = Startindex
        IOMax = Stopindex
        IOEEPROM = EEPROM
        COMMsgSend(MsgIORequest & ModulGlobal(AktTyp, AktNr).ModulMsgGUiD)
        ' The write request flag goes up only after the request is sent. All other transfer flags
        ' were cleared above, so this is the only pending transfer.
        FLAG_Write_Request = True

    End Sub
    ''' <summary>
    ''' Ends a write transfer and undoes the locks set by COMUpdateStart: it clears every transfer
    ''' flag, re-enables editing and restarts both timers.
    ''' </summary>
    Public Sub COMUpdateStop()

        stp_Refresh.Text = Sprachen(i_Mainfrm, i_stp_Refresh_update_stop)
        spb_Refresh.Enabled = False
        spb_Refresh.Value = 0
        FLAG_Read_IO = False
        FLAG_Read_Request = False
        FLAG_Write_IO = False
        FLAG_Write_Request = False
        FLAG_Write_Program = False
        FLAG_Write_Refresh = False

        Register_Modul_Edit_Enable(True)
        tm_Alive.Start()
        tm_Neu.Start()

    End Sub

    ''' <summary>
    ''' Reads a firmware text file chosen by the user and splits it into fixed-size pages. It writes
    ''' the pages to Inifiles/test.hex as well, locks the UI and starts the transfer with page 0.
    ''' </summary>
    Public Sub COMUpgradeButton()

        Dim PfadTemp As String
        Dim Result As DialogResult

        Result = ofd_Oeffnen.ShowDialog()

        If Result = DialogResult.OK Then

            Dim FileRead As FileStream
            Dim StreamRead As StreamReader
            Dim FileWrite As FileStream
            Dim StreamWrite As StreamWriter

            Dim Polling As Integer
            Dim Upgrade As String
            Dim Page As Integer
            Dim Index As Integer
            Dim Index2 As Integer

            Page = 1
            Index = 1

            FileRead = New FileStream(ofd_Oeffnen.FileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            StreamRead = New StreamReader(FileRead)

            Upgrade = StreamRead.ReadLine

            ' VB compares left to right, so this is true when the first line of the file differs
            ' from the module's identifier. In that case the file is rejected and closed.
            If Upgrade = ModulGlobal(AktTyp, AktNr).ModulBezeichner = False Then
                MsgBox(Sprachen(21, 1) & ":                 " & "'" & ModulGlobal(AktTyp, AktNr).ModulBezeichner & "'", , Sprachen(21, 2))
                StreamRead.Close()
                FileRead.Close()
                Exit Sub
            End If

            ' The first pass counts the characters after the header line to size the page array.
            ' With a page size of 4 and 10 characters, Index passes 5 twice and resets each time,
            ' so the pass ends on Page 3.
            Do Until StreamRead.EndOfStream
                Upgrade = StreamRead.ReadLine
                For Polling = 1 To Len(Upgrade)
                    Index = Index + 1
                    If Index > MBC_BOOT_PGSZ Then
                        Index = 1
                        Page = Page + 1
                    End If
                Next
            Loop
            StreamRead.Close()
            FileRead.Close()

            If Index > MBC_BOOT_PGSZ Then
                Page = Page - 1
            End If

            UpgradePageMax = Page

            ' The array runs from 0 to UpgradePageMax. Entry 0 is filled separately below, and
            ' data pages start at 1.
            ReDim UpgradeBuffer(UpgradePageMax)

            PfadTemp = "Inifiles/"
            If Not Directory.Exists("Inifiles") Then
                Directory.CreateDirectory("Inifiles")
            End If

            If File.Exists(PfadTemp & "test.hex") Then
                File.Delete(PfadTemp & "test.hex")
            End If

            FileRead = New FileStream(ofd_Oeffnen.FileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            StreamRead = New StreamReader(FileRead)

            FileWrite = New FileStream(PfadTemp & "test.hex", FileMode.Create)
            StreamWrite = New StreamWriter(FileWrite)
            Page = 1
            Index = 1

            For Index2 = 0 To UpgradePageMax
                UpgradeBuffer(Index2) = ""
            Next

            ' Skips the identifier line that was checked in the first pass.
            StreamRead.ReadLine()

            ' The second pass fills the pages at the same boundaries the first pass counted. Each
            ' full page is written out as one line. In the 4-character example, pages 1 and 2 are
            ' full and page 3 holds the last 2 characters.
            Do Until StreamRead.EndOfStream
                Upgrade = StreamRead.ReadLine
                For Polling = 1 To Len(Upgrade)
                    If Index <= MBC_BOOT_PGSZ Then
                        UpgradeBuffer(Page) &= Mid(Upgrade, Polling, 1)
                        Index = Index + 1
                    End If
                    If Index > MBC_BOOT_PGSZ Then
                        StreamWrite.WriteLine(UpgradeBuffer(Page))
                        Index = 1
                        Page = Page + 1
                    End If
                Next
            Loop

            ' The last partial page is padded with "F" characters up to the full page size. In the
            ' example, page 3 becomes its 2 characters followed by "FF".
            If Len(UpgradeBuffer(Page)) < MBC_BOOT_PGSZ Then
                For Index = Len(UpgradeBuffer(Page)) + 1 To MBC_BOOT_PGSZ
                    UpgradeBuffer(Page) &= "F"
                Next
                StreamWrite.WriteLine(UpgradeBuffer(Page))
            End If

            StreamRead.Close()
            FileRead.Close()
            StreamWrite.Close()
            FileWrite.Close()

            ' Page 0 is PGSZ characters of code 255 rather than file data. It is the first page
            ' sent by COMUpgradeStart.
            UpgradeBuffer(0) = ""
            For Index = 1 To MBC_BOOT_PGSZ
                UpgradeBuffer(0) &= Chr(&HFF)
            Next

            Register_Modul_Edit_Enable(False)
            tv_Strukturbaum.Enabled = False
            tm_Alive.Stop()
            tm_Neu.Stop()
            ' Switches the program index to upgrade mode and limits the module buttons to a single
            ' enabled button.
            FLAG_Prog_Index = PROG_INDEX_Upgrade

            Register_Modul_Buttons_Enable(False, True, False, False, False, False)

            btn_ControlVerwerfen.Text = Sprachen(i_Mainfrm, i_btn_ControlVerwerfen_Stop)

            MsgBox(Sprachen(22, 1) & ":  " & "'" & ModulGlobal(AktTyp, AktNr).ModulBezeichner & "' " & Sprachen(22, 2) & "." & vbCr & vbCr & Sprachen(22, 3) & ".", , Sprachen(22, 4))
            ' The index range covers the two page-number entries plus PGSZ data entries, starting
            ' at MBC_BOOT_ARRAY.
            COMUpgradeStart(MBC_BOOT_ARRAY, MBC_BOOT_ARRAY + MBC_BOOT_PGSZ + 1, 0)
        End If

    End Sub
    ''' <summary>
    ''' Loads one page into the boot area of SYS_ARRAY and asks the module to receive it. It is
    ''' first called with page 0 and again for each following page.
    ''' </summary>
    Public Sub COMUpgradeStart(Startindex As Integer, Stopindex As Integer, Page As Integer)

        Dim Polling As Object
        Dim Msg As String

        UpgradePage = Page
        ' The page number is formatted as hex. Its first two characters go to MBC_BOOT_ARRAY and
        ' the next two to the entry after it.
        Msg = FormHEX("0", 4, Page)
        ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_BOOT_ARRAY) = Mid(Msg, 1, 2)
        ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_BOOT_ARRAY + 1) = Mid(Msg, 3, 2)

        ' Each character of the page is stored as the two-digit hex form of its character code.
        ' For example, a text "A" becomes "41", and a code-255 character on page 0 becomes "FF".
        For Polling = 1 To MBC_BOOT_PGSZ
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_BOOT_ARRAY + 1 + Polling) = FormHEX("0", 2, Asc(Mid(UpgradeBuffer(Page), Polling, 1)))
        Next


        FLAG_Upgrade_IO = False
        FLAG_Upgrade_Request = False
        ' The progress bar is reset only on the first page. Its maximum is (PGSZ + 2) entries
        ' times the number of pages, counting page 0, so it spans the whole upgrade.
        If Page = 0 Then
            spb_Refresh.Value = 0
            spb_Refresh.Maximum = (2 + MBC_BOOT_PGSZ) * (UpgradePageMax + 1)
            stp_Refresh.Text = Sprachen(i_Mainfrm, i_stp_Refresh_upgrade_start)
            stp_Alive.Text = Sprachen(i_Mainfrm, i_stp_Alive_None)
            spb_Refresh.Enabled = True
        End If

        ' The status text shows pages counted from 1. For example, page 0 of pages 0 to 3 shows "1
        ' / 4".
        stp_Upgrade.Text = Sprachen(i_Mainfrm, i_stp_Upgrade_Active) & " " & UpgradePage + 1 & " / " & UpgradePageMax + 1

        COMMsgSend(MsgUPRequest & ModulGlobal(AktTyp, AktNr).ModulMsgGUiD)

        IOStart = Startindex
        IOMax = Stopindex
        FLAG_Upgrade_Request = True

    End Sub
    ''' <summary>
    ''' Asks the user whether to send the boot command after the last page. COMUpgradeStop runs
    ''' whether the answer is yes or no.
    ''' </summary>
    Public Sub COMUpgradeComplete()

        Dim Result As Integer

        Result = MsgBox(Sprachen(23, 1) & vbCr & vbCr & Sprachen(23, 2) & ":   " & "'" & ModulGlobal(AktTyp, AktNr).ModulBezeichner & "' " & Sprachen(23, 3) & vbCr & vbCr & Sprachen(23, 4) & vbCr & vbCr & Sprachen(23, 5) & vbCr & vbCr & Sprachen(23, 6) & ":" & vbCr & vbCr & Sprachen(23, 7), vbYesNo, Sprachen(23, 8))
        If Result = vbYes Then
            COMMsgSend(MsgBOOT & ModulGlobal(AktTyp, AktNr).ModulMsgGUiD)
        End If
        COMUpgradeStop()

    End Sub
    ''' <summary>
    ''' Restores the UI after an upgrade: it resets the status texts and progress bar, clears the
    ''' upgrade flags, unlocks editing and the tree, restores the button text and restarts the
    ''' timers.
    ''' </summary>
    Public Sub COMUpgradeStop()

        stp_Refresh.Text = Sprachen(i_Mainfrm, i_stp_Refresh_upgrade_ready)
        spb_Refresh.Enabled = False
        spb_Refresh.Value = 0
        stp_Upgrade.Text = Sprachen(i_Mainfrm, i_stp_Upgrade_None)
        FLAG_Upgrade_IO = False
        FLAG_Upgrade_Request = False

        Register_Modul_Edit_Enable(True)
        tv_Strukturbaum.Enabled = True

        btn_ControlVerwerfen.Text = Sprachen(i_Mainfrm, i_btn_ControlVerwerfen)
        tm_Alive.Start()
        tm_Neu.Start()
    End Sub

    ''' <summary>
    ''' Starts reading the register range from the module. It also clears FLAG_Refresh_Acomplished,
    ''' which COMRefreshComplete sets again once the values are applied.
    ''' </summary>
    Public Sub COMRefreshStart(Startindex As Integer, Stopindex As Integer)

        Register_Modul_Edit_Enable(False)
        tm_Alive.Stop()
        tm_Neu.Stop()
        FLAG_Read_IO = False
        FLAG_Read_Request = False
        FLAG_Write_IO = False
        FLAG_Write_Request = False
        FLAG_Write_Program = False
        FLAG_Write_Refresh = False
        FLAG_Refresh_Acomplished = False
        stp_Refresh.Text = Sprachen(i_Mainfrm, i_stp_Refresh_start)
        stp_Alive.Text = Sprachen(i_Mainfrm, i_stp_Alive_None)
        spb_Refresh.Enabled = True
        spb_Refresh.Value = 0
        ' Same progress scale as a write: the register count plus 10.
        spb_Refresh.Maximum = Stopindex - Startindex + 10

        IOStart = Startindex
        IOMax = Stopindex
        COMMsgSend(MsgIORequest & ModulGlobal(AktTyp, AktNr).ModulMsgGUiD)
        FLAG_Read_Request = True

    End Sub
    ''' <summary>
    ''' Ends a read without applying the values. Unlike COMUpdateStop, it leaves editing as it is.
    ''' COMRefreshComplete is the routine that re-enables it.
    ''' </summary>
    Public Sub COMRefreshStop()

        stp_Refresh.Text = Sprachen(i_Mainfrm, i_stp_Refresh_stop)
        spb_Refresh.Enabled = False
        spb_Refresh.Value = 0
        FLAG_Read_IO = False
        FLAG_Read_Request = False
        FLAG_Write_IO = False
        FLAG_Write_Request = False
        FLAG_Write_Program = False
        FLAG_Write_Refresh = False

        tm_Alive.Start()
        tm_Neu.Start()
    End Sub
    ''' <summary>
    ''' Applies a completed read: it decodes the name, plug state, voltage and temperature from
    ''' SYS_ARRAY, fills the type-specific parameter page, marks the module initialised and unlocks
    ''' the UI.
    ''' </summary>
    Public Sub COMRefreshComplete()

        Dim NameBayDec As String
        Dim Polling As Integer


        NameBayDec = ""
        ' Each name-block entry is a hex pair that is turned into one character. Entries equal to
        ' "81" and empty entries are skipped, so they add nothing to the name.
        For Polling = MBC_S_NAMEBLOCK To (MBC_S_NAMEBLOCK + MBC_L_NAMEBLOCK) - 1
            If ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Polling) <> "81" And ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Polling) <> "" Then
                NameBayDec &= Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Polling)))
            End If
        Next

        ' The name is cut to 18 characters.
        If Len(NameBayDec) > 18 Then
            NameBayDec = Strings.Left(NameBayDec, 18)
        End If

        ' The text box, the stored name and the tree label are updated only when the name changed.
        ' This avoids relabelling the tree on every read.
        If NameBayDec <> ModulGlobal(AktTyp, AktNr).ModulName Then
            txt_ParameterName.Text = NameBayDec
            ModulGlobal(AktTyp, AktNr).ModulName = NameBayDec
            Strukturbaum_MenueChangeLabel()
        End If

        ModulGlobal(AktTyp, AktNr).ModulPlugged = COMGetPlugged(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_PLUGGED))
        ' Voltage and temperature are each built from three hex-coded characters, joined as two
        ' digits, a dot and one digit. For example, "31", "32", "35" give "12.5".
        ModulGlobal(AktTyp, AktNr).ModulSpannung = Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_SPG_1))) & Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_SPG_2))) & "." & Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_SPG_3)))
        ModulGlobal(AktTyp, AktNr).ModulTemperatur = Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_TMP_1))) & Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_TMP_2))) & "." & Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_TMP_3)))

        ' Each comparison is (AktTyp = index) = True. Every type is tested on its own, so only the
        ' fill routine whose type index matches AktTyp runs.
        If AktTyp = Strukturbaum_GetTypIndex("mbc-80") = True Then
            mbc80_parameter_fill()
        End If
        If AktTyp = Strukturbaum_GetTypIndex("mbc-81") = True Then
            mbc81_parameter_fill()
        End If
        If AktTyp = Strukturbaum_GetTypIndex("mbc-82") = True Then
            mbc82_parameter_fill()
        End If
        If AktTyp = Strukturbaum_GetTypIndex("mbc-83") = True Then
            mbc83_parameter_fill()
        End If
        If AktTyp = Strukturbaum_GetTypIndex("mbc-84") = True Then
            mbc84_parameter_fill()
        End If
        If AktTyp = Strukturbaum_GetTypIndex("mbc-85") = True Then
            MBC85_parameter_fill()
        End If
        If AktTyp = Strukturbaum_GetTypIndex("mbc-86") = True Then
            mbc86_parameter_fill()
        End If
        If AktTyp = Strukturbaum_GetTypIndex("mbc-87") = True Then
            mbc87_parameter_fill()
        End If
        If AktTyp = Strukturbaum_GetTypIndex("mbc-88") = True Then
            mbc88_parameter_fill()
        End If
        If AktTyp = Strukturbaum_GetTypIndex("mbc-89") = True Then
            mbc89_parameter_fill()
        End If
        If AktTyp = Strukturbaum_GetTypIndex("mbc-90") = True Then
            mbc90_parameter_fill()
        End If
        If AktTyp = Strukturbaum_GetTypIndex("mbc-91") = True Then
            mbc91_parameter_fill()
        End If
        If AktTyp = Strukturbaum_GetTypIndex("mbc-92") = True Then
            mbc92_parameter_fill()
        End If

        ModulGlobal(AktTyp, AktNr).ModulStatus = MODUL_STATUS_Init
        Strukturbaum_MenueIconChange(ModulGlobal(AktTyp, AktNr), False, True)

        Register_Modul_Werte_Show(True)
        Register_Modul_Edit_Enable(True)

        FLAG_Refresh_Acomplished = True
        tm_Alive.Start()
        tm_Neu.Start()

    End Sub

    ''' <summary>
    ''' Creates a new log file for the given link kind and writes its header. If LogIndex matches
    ''' none of the three kinds, the file lands in the documents folder with no kind suffix.
    ''' </summary>
    Public Sub COMLogFileOeffnen(ByVal LogIndex As Integer)

        Dim ActPath As String
        Dim Zeit As String
        Dim tt As String
        Dim mm As String
        Dim jj As String

        ActPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        If LogIndex = RS232Log Then
            ActPath &= "\FENVEZO\LogfilesRS232"
        End If
        If LogIndex = BTLog Then
            ActPath &= "\FENVEZO\LogfilesBT"
        End If
        If LogIndex = TCPLog Then
            ActPath &= "\FENVEZO\LogfilesTCP"
        End If

        If Not IO.Directory.Exists(ActPath) Then
            IO.Directory.CreateDirectory(ActPath)
        End If

        ' DateString is month-day-year, so these pieces are reordered into year-month-day for the
        ' file name.
        mm = Strings.Left(DateString, 2)
        tt = Mid(DateString, 4, 2)
        jj = Strings.Right(DateString, 4)

        COMPfad = ActPath & "\" & jj & "-" & mm & "-" & tt & " - "
        Zeit = TimeOfDay
        COMPfad &= Zeit

        If LogIndex = RS232Log Then
            COMPfad &= " - CAN over RS232.txt"
        End If
        If LogIndex = BTLog Then
            COMPfad &= " - CAN over BT.txt"
        End If
        If LogIndex = TCPLog Then
            COMPfad &= " - CAN over TCP.txt"
        End If
        ' Replace starting at position 3 returns only the text from that position on. Adding back
        ' the first two characters keeps the drive colon while changing the time colons, so
        ' "12:34:56" becomes "12-34-56".
        COMPfad = Strings.Left(COMPfad, 2) & Replace(COMPfad, ":", "-", 3, , 0)

        COMRecFile = New FileStream(COMPfad, FileMode.Create)
        COMRecFileWr = New StreamWriter(COMRecFile)
        COMRecFileWr.WriteLine("CAN-Telegramme auf dem Märklin-Bus")
        COMRecFileWr.WriteLine("(c) 2007-" & jj & " by Dr.-Ing. DorviRio")
        COMRecFileWr.WriteLine("https://www.canbus-tool.example")

        If LogIndex = RS232Log Then
            COMRecFileWr.WriteLine("Daten gelesen über die RS232-Schnittstelle")
        End If
        If LogIndex = BTLog Then
            COMRecFileWr.WriteLine("Daten gelesen über die BT-Schnittstelle")
        End If
        If LogIndex = TCPLog Then
            COMRecFileWr.WriteLine("Daten gelesen über die TCP-Schnittstelle")
        End If

        COMRecFileWr.WriteLine("Logfile ohne Gewähr")

        ' A separator line is sent through the monitor output, and the message counter restarts
        ' for the new file.
        COMMonitorMsgReceived("--------------------------------------------------------------------------------------------" & vbCrLf, vbCrLf)

        COMMsgCount = 0

    End Sub
    ''' <summary>
    ''' The writer is closed before the stream it wraps, so any buffered text is flushed to the
    ''' file.
    ''' </summary>
    Public Sub COMLogFileSchliessen()


        COMRecFileWr.Close()
        COMRecFile.Close()

    End Sub

    ''' <summary>
    ''' Opens the port and starts the receive thread. If the port fails to open, only a message is
    ''' shown, and no thread, log or menu change follows.
    ''' </summary>
    Public Sub RS232Oeffnen()

        Try
            RS232Client.Open()

        Catch ex As Exception
            MsgBox(Sprachen(17, 2) & " (" & RS232Client.PortName & ") " & Sprachen(17, 4), , Sprachen(17, 1))
            Exit Sub
        End Try
        RS232ThreadReceive = New System.Threading.Thread(AddressOf ReceiveMessagesRS232)
        ' The active flag is set before the thread starts, so the receive loop does not see a
        ' false flag when it begins.
        RS232ThreadIsActive = True
        RS232ThreadReceive.Start()


        COMLogFileOeffnen(RS232Log)

        ts_MenuVerbindungRS232Verbinden.Enabled = False
        ts_MenuVerbindungRS232Trennen.Enabled = True

        ' While the serial link is open, the Bluetooth, TCP and settings menus are disabled, so
        ' only one link is in use.
        ts_MenuVerbindungBluetooth.Enabled = False
        ts_MenuVerbindungBluetoothVerbinden.Enabled = False
        ts_MenuVerbindungBluetoothTrennen.Enabled = False

        ts_MenuVerbindungTCP.Enabled = False
        ts_MenuVerbindungTCPVerbinden.Enabled = False
        ts_MenuVerbindungTCPTrennen.Enabled = False

        ts_MenuVerbindungEinstellen.Enabled = False

        rtb_MonitorReceived.Enabled = True

        stp_RS232.Text = "RS232: " & RS232Client.PortName & " - 8N1 -" & Str(RS232BaudRate)
        lbl_MonitorNachrichtenherkunft.Text = Sprachen(i_Mainfrm, i_lbl_MonitorNachrichtenherkunftRS)

        tm_Neu.Start()
        tm_Alive.Start()

    End Sub
    ''' <summary>
    ''' Stops the receive thread, waiting up to 2 seconds before aborting it, then closes the port
    ''' and the log. Errors while closing the port are ignored.
    ''' </summary>
    Public Sub RS232Schliessen()

        RS232ThreadIsActive = False
        RS232ThreadReceive.Join(2000)
        If RS232ThreadReceive.ThreadState = System.Threading.ThreadState.Running Then
            RS232ThreadReceive.Abort()
        End If
        Try
            RS232Client.Close()
        Catch ex As Exception
        End Try

        COMLogFileSchliessen()

        ' The Bluetooth and TCP menus are re-enabled only for interfaces that were initialised.
        If BTIsInit Then

            ts_MenuVerbindungBluetooth.Enabled = True
            ts_MenuVerbindungBluetoothVerbinden.Enabled = True
            ts_MenuVerbindungBluetoothTrennen.Enabled = False

        End If

        If TCPIsInit Then

            ts_MenuVerbindungTCP.Enabled = True
            ts_MenuVerbindungTCPVerbinden.Enabled = True
            ts_MenuVerbindungTCPTrennen.Enabled = False

        End If

        ts_MenuVerbindungRS232Verbinden.Enabled = True
        ts_MenuVerbindungRS232Trennen.Enabled = False

        ts_MenuVerbindungEinstellen.Enabled = True

        rtb_MonitorReceived.Enabled = False


        lbl_MonitorNachrichtenherkunft.Text = Sprachen(i_Mainfrm, i_None)
        stp_RS232.Text = "RS232: " & Sprachen(i_Mainfrm, i_None)

    End Sub

#End Region

End Class
