' Handles one incoming module command from the shared Befehl record, and does so only when
' Befehl.Command is "&HB". It branches on Befehl.ID to S88 data, four register-message IDs, the
' step-by-step registration of a new module, alive messages, array read/write transfers and
' firmware upgrade packets. Each call handles one step only, and the next step waits for the
' module's next message. Progress between calls lives in Static locals and in form-level flags
' (FLAG_Neu_Busy, FLAG_Write_*, FLAG_Read_*, FLAG_Upgrade_*). Read, write and upgrade transfers
' therefore only run if the matching Request flag was set before the module's start answer
' arrives.
Imports System.Math
Imports System.Threading.Thread

Partial Public Class frmMain
    Inherits Form


    '**************************************************************************************************************************
    '****************  FENVEZO Modul-Kommandos ***********
    '**************************************************************************************************************************
    Public Sub COMCmdReceive()
        ' AktKanal is a plain local; it is only filled in the final registration step, from the
        ' type's current module count.
        Dim AktKanal As Integer
        ' Static locals keep their values between calls, because the registration fields are
        ' assembled piece by piece from many separate B_MD_NEU_DATA messages, one piece per call.
        Static AktSerNr As String
        Static AktTypBez As String
        Static AktName As String
        Static AktArtNum As String
        Static AktSW As String
        Static AktHW As String
        Static AktGuiD As String
        Dim NeuTyp As Integer
        Dim NeuNr As Integer
        Dim ToTransceiver As String
        Dim M_Buf As String
        Dim M_Num As String
        ' Databyte is Static because it is the index into SYS_ARRAY that must survive across the
        ' many calls of one read, write or upgrade transfer.
        Static Databyte As Integer
        Dim ByteHi As String
        Dim ByteLo As String


        'Announce command!
        If Befehl.Command = "&HB" Then 'Annouce Command from Modul
            ' S88 data is only passed on while the current module's status is exactly 2.
            If Befehl.ID = B_MD_S88 Then 'S88 Data received
                If ModulGlobal(AktTyp, AktNr).ModulStatus = 2 Then COMs88Receive()
            ElseIf Befehl.ID = Val(Register_Get_MMAddr(0, AktTyp, AktNr)) Then 'Messages received from MD-Registers 
                If ModulGlobal(AktTyp, AktNr).ModulStatus < 4 Then
                    ' In each of the four calls the first argument equals 255 with the bits of the
                    ' other two arguments cleared, e.g. 252 = 255 - 1 - 2 and 63 = 255 - 64 - 128;
                    ' the bit pair moves up two positions per register group.
                    COMMMReceive(252, 1, 2)
                    Register_Modul_Aktorstellung_Show()
                End If
            ElseIf Befehl.ID = Val(Register_Get_MMAddr(1, AktTyp, AktNr)) Then 'Messages received from MD-Registers 
                If ModulGlobal(AktTyp, AktNr).ModulStatus < 4 Then
                    COMMMReceive(243, 4, 8)
                    Register_Modul_Aktorstellung_Show()
                End If
            ElseIf Befehl.ID = Val(Register_Get_MMAddr(2, AktTyp, AktNr)) Then 'Messages received from MD-Registers 
                If ModulGlobal(AktTyp, AktNr).ModulStatus < 4 Then
                    COMMMReceive(207, 16, 32)
                    Register_Modul_Aktorstellung_Show()
                End If
            ElseIf Befehl.ID = Val(Register_Get_MMAddr(3, AktTyp, AktNr)) Then 'Messages received from MD-Registers 
                If ModulGlobal(AktTyp, AktNr).ModulStatus < 4 Then
                    COMMMReceive(63, 64, 128)
                    Register_Modul_Aktorstellung_Show()
                End If
            ElseIf Befehl.ID = B_MD_NEU_DATA Then 'Neu: Daten vom MD
                M_Buf = MsgNeuanmeldekanal
                ' Count 1 only starts a registration when none is running; every later count
                ' requires FLAG_Neu_Busy, so pieces that arrive without a preceding count 1 are
                ' ignored. Each accepted piece is echoed back as MsgNeuanmeldekanal, the count
                ' built by FormHEX with width 2, and D7.
                If Befehl.Count = 1 And Not FLAG_Neu_Busy Then
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = MsgNeuanmeldekanal & M_Num & " " & Befehl.D7
                    ' The serial number starts with "0x", and counts 1 to 8 each append their D7,
                    ' giving eight pieces in total.
                    AktSerNr = "0x" & Befehl.D7
                    COMMsgSend(M_Buf)
                    FLAG_Neu_Busy = True
                ElseIf Befehl.Count > 1 And Befehl.Count < 9 And FLAG_Neu_Busy Then
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = MsgNeuanmeldekanal & M_Num & " " & Befehl.D7
                    AktSerNr = AktSerNr & Befehl.D7
                    COMMsgSend(M_Buf)
                ElseIf Befehl.Count = 9 And FLAG_Neu_Busy Then
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = MsgNeuanmeldekanal & M_Num & " " & Befehl.D7
                    ' For counts 9 to 12 only the last character of each D7 goes into AktArtNum
                    ' (four characters in all), while the full D7 pieces build AktGuiD.
                    AktArtNum = Strings.Right(Befehl.D7, 1)
                    AktGuiD = Befehl.D7
                    COMMsgSend(M_Buf)
                ElseIf Befehl.Count > 9 And Befehl.Count < 13 And FLAG_Neu_Busy Then
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = MsgNeuanmeldekanal & M_Num & " " & Befehl.D7
                    AktArtNum = AktArtNum & Strings.Right(Befehl.D7, 1)
                    AktGuiD = AktGuiD & Befehl.D7
                    COMMsgSend(M_Buf)
                ElseIf Befehl.Count = 13 And FLAG_Neu_Busy Then
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = MsgNeuanmeldekanal & M_Num & " " & Befehl.D7
                    ' Counts 13 to 15 form the software version: each D7 is read as a hex number
                    ' via the "&h" prefix and turned into a character, with a dot after the first,
                    ' e.g. D7 values "31", "32", "33" give "1.23".
                    AktSW = Chr(CInt("&h" & Befehl.D7)) & "."
                    COMMsgSend(M_Buf)
                ElseIf Befehl.Count > 13 And Befehl.Count < 16 And FLAG_Neu_Busy Then
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = MsgNeuanmeldekanal & M_Num & " " & Befehl.D7
                    AktSW = AktSW & Chr(CInt("&h" & Befehl.D7))
                    COMMsgSend(M_Buf)
                ElseIf Befehl.Count = 16 And FLAG_Neu_Busy Then
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = MsgNeuanmeldekanal & M_Num & " " & Befehl.D7
                    ' Counts 16 to 21 form the hardware version from six characters, with dots
                    ' added after the second and fourth, e.g. "ab.cd.ef".
                    AktHW = Chr(CInt("&h" & Befehl.D7))
                    COMMsgSend(M_Buf)
                ElseIf Befehl.Count = 17 And FLAG_Neu_Busy Then
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = MsgNeuanmeldekanal & M_Num & " " & Befehl.D7
                    AktHW = AktHW & Chr(CInt("&h" & Befehl.D7)) & "."
                    COMMsgSend(M_Buf)
                ElseIf Befehl.Count = 18 And FLAG_Neu_Busy Then
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = MsgNeuanmeldekanal & M_Num & " " & Befehl.D7
                    AktHW = AktHW & Chr(CInt("&h" & Befehl.D7))
                    COMMsgSend(M_Buf)
                ElseIf Befehl.Count = 19 And FLAG_Neu_Busy Then
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = MsgNeuanmeldekanal & M_Num & " " & Befehl.D7
                    AktHW = AktHW & Chr(CInt("&h" & Befehl.D7)) & "."
                    COMMsgSend(M_Buf)
                ElseIf Befehl.Count > 19 And Befehl.Count < 22 And FLAG_Neu_Busy Then
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = MsgNeuanmeldekanal & M_Num & " " & Befehl.D7
                    AktHW = AktHW & Chr(CInt("&h" & Befehl.D7))
                    COMMsgSend(M_Buf)
                ElseIf Befehl.Count = 22 And FLAG_Neu_Busy Then
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = MsgNeuanmeldekanal & M_Num & " " & Befehl.D7
                    ' Counts 22 to 41 build the name from up to 20 characters; a D7 of "81" adds
                    ' nothing.
                    If Befehl.D7 <> "81" Then AktName = Chr(CInt("&h" & Befehl.D7))
                    COMMsgSend(M_Buf)
                ElseIf Befehl.Count > 22 And Befehl.Count < 42 And FLAG_Neu_Busy Then
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = MsgNeuanmeldekanal & M_Num & " " & Befehl.D7
                    If Befehl.D7 <> "81" Then AktName = AktName & Chr(CInt("&h" & Befehl.D7))
                    COMMsgSend(M_Buf)
                ElseIf Befehl.Count = 42 And FLAG_Neu_Busy Then
                    ' Count 42 closes the sequence, and from here on all collected pieces are
                    ' turned into a table entry.
                    AktGuiD = "0x" & CS2_Identifier & AktGuiD
                    ' The type label is "mbc-" plus the first two characters of the article
                    ' number; its index in the structure tree decides which row of ModulGlobal is
                    ' used.
                    AktTypBez = "mbc-" & Strings.Left(AktArtNum, 2)
                    NeuTyp = Strukturbaum_GetTypIndex(AktTypBez)
                    ' Row 0 of each type holds the type's header data (active flag and module
                    ' count); the modules themselves sit at index 1 upward.
                    If Not ModulGlobal(NeuTyp, 0).ModulIsActive Then
                        FLAG_Neu_Busy = False
                        Exit Sub 'Modultyp nicht in der aktuellen Modul-Konfiguration enthalten!
                    End If
                    'Check bei gleicher Modul Seriennummer: z.B. RESET MM Command!
                    For i = 1 To ModulGlobal(NeuTyp, 0).ModulAnzahl
                        ' A serial number that is already in the table reuses that slot along with
                        ' its stored name and GUID. Clearing FLAG_Neu_Busy here marks the module
                        ' as known, so no new slot is made and no menu item is added further down.
                        If AktSerNr = ModulGlobal(NeuTyp, i).ModulSerNr Then
                            FLAG_Neu_Busy = False
                            NeuNr = i
                            AktName = ModulGlobal(NeuTyp, i).ModulName
                            AktGuiD = ModulGlobal(NeuTyp, i).ModulGUiD
                            Exit For
                        End If
                    Next i
                    ' Only reached for modules not found in the loop above.
                    If FLAG_Neu_Busy And ModulGlobal(NeuTyp, 0).ModulAnzahl <= 256 Then 'Modul noch nicht in Modultabelle enthalten, also neu!!!
                        AktKanal = ModulGlobal(NeuTyp, 0).ModulAnzahl   'Anzahl Module in Tabelle
                        ' The count before the increment is the new slot index minus one, and
                        ' MaxNr caps how many modules one type may hold.
                        If AktKanal < MaxNr Then
                            ' The GUID is cut to its first 8 characters ("0x" plus six) and given
                            ' a two-character suffix. For example, with 3 modules already present,
                            ' a non-TypNr_mbc80 type gets FormHEX of 3 and a TypNr_mbc80 type gets
                            ' FormHEX of 4, while both land in slot 4.
                            AktGuiD = Strings.Left(AktGuiD, 8)
                            If NeuTyp = TypNr_mbc80 Then  '1. MM hat Adresse 00 + 01 (Broadcast für andere MBC Module)
                                M_Num = FormHEX("0", 2, AktKanal + 1)
                            Else
                                M_Num = FormHEX("0", 2, AktKanal)
                            End If
                            AktGuiD = AktGuiD & M_Num
                            AktKanal = AktKanal + 1
                            ModulGlobal(NeuTyp, 0).ModulAnzahl = AktKanal      'Anzahl Module in Tabelle erhöhen Module in Tabelle
                            NeuNr = AktKanal
                            ModulGlobal(NeuTyp, NeuNr).ModulGUiD = AktGuiD
                        Else
                            ' When the table is full, a message built from Sprachen entry 20 and
                            ' MaxNr is shown, and the registration is dropped.
                            MsgBox(Sprachen(20, 1) & " " & Str(MaxNr) & " " & Sprachen(20, 2), , Sprachen(20, 3))
                            FLAG_Neu_Busy = False
                            Exit Sub
                        End If
                    End If

                    ' Known and new modules alike end with status 3; since that is below 4, their
                    ' register messages will be processed afterwards.
                    ModulGlobal(NeuTyp, NeuNr).ModulStatus = 3
                    ModulGlobal(NeuTyp, NeuNr).ModulSerNr = AktSerNr
                    ModulGlobal(NeuTyp, NeuNr).ModulName = AktName
                    ModulGlobal(NeuTyp, NeuNr).ModulArtNum = AktArtNum
                    ModulGlobal(NeuTyp, NeuNr).ModulSW = AktSW
                    ModulGlobal(NeuTyp, NeuNr).ModulHW = AktHW
                    ModulGlobal(NeuTyp, NeuNr).ModulBezeichner = AktTypBez
                    ModulGlobal(NeuTyp, NeuNr).ModulPlugged = "-"
                    ModulGlobal(NeuTyp, NeuNr).ModulSpannung = "0.0"
                    ModulGlobal(NeuTyp, NeuNr).ModulTemperatur = "0.0"
                    ' Mid starting at position 3 skips the "0x" prefix and splits the next eight
                    ' characters into four space-separated pairs, e.g. "0xAABBCCDD…" becomes "AA
                    ' BB CC DD".
                    ModulGlobal(NeuTyp, NeuNr).ModulMsgGUiD = Mid(ModulGlobal(NeuTyp, NeuNr).ModulGUiD, 3, 2) & " " & Mid(ModulGlobal(NeuTyp, NeuNr).ModulGUiD, 5, 2) & " " & Mid(ModulGlobal(NeuTyp, NeuNr).ModulGUiD, 7, 2) & " " & Mid(ModulGlobal(NeuTyp, NeuNr).ModulGUiD, 9, 2)

                    ' FLAG_Neu_Busy is still True here only on the new-module path, so only new
                    ' modules get a menu entry.
                    If FLAG_Neu_Busy Then Strukturbaum_MenueAddItem(Str(NeuTyp))

                    FLAG_Neu_Busy = False

                    'Anmeldung an Modul antworten!
                    M_Buf = Strings.Left(MsgNeuanmeldekanal, 30)
                    ' The reply carries the same module number as the GUID suffix at 148/150:
                    ' NeuNr for TypNr_mbc80, otherwise NeuNr - 1, which is the count before the
                    ' increment.
                    If NeuTyp = TypNr_mbc80 Then  '1. MM hat Adresse 00 + 01 (Broadcast für andere MBC Module)
                        M_Num = FormHEX("0", 2, NeuNr)
                    Else
                        M_Num = FormHEX("0", 2, NeuNr - 1)
                    End If

                    M_Buf = M_Buf & M_Num & " "
                    M_Num = FormHEX("0", 2, Befehl.Count)
                    M_Buf = M_Buf & M_Num & " " & Befehl.D7
                    COMMsgSend(M_Buf)
                End If
            ElseIf Befehl.ID = B_MD_ALIVE Then
                ' Alive messages are handled completely by COMCmdReceiveAlive.
                COMCmdReceiveAlive()
            ElseIf Befehl.ID = B_MD_ARRAY Then 'Antwort MD Array IO Start 
                ' The start request sent depends on which Request flag is set; if both are set,
                ' the write request wins.
                If FLAG_Write_Request Then '--- IO Write----
                    COMMsgSend(MsgIOAct & "01 FF " & MBC_WRITE_Msg & " 01")  'IO Start Request
                ElseIf FLAG_Read_Request Then '--- Read UPGRADE ----
                    COMMsgSend(MsgIOAct & "01 FF " & MBC_READ_Msg & " 01")  'Upgrade/Read Start Request
                End If

                'IO Read and Write Array
            ElseIf Befehl.ID = B_MD_ARRAY_DATA Then 'Daten-TX vom Modul und nächste Daten-RX an Modul
                ' The write sequence moves through the flags Request, IO, Program and Refresh, and
                ' each B_MD_ARRAY_DATA from the module moves it one step further.
                If FLAG_Write_Request Then '--- IO Write----
                    Databyte = IOStart   'immer wieder neu setzen, weil oben verändert
                    FLAG_Write_IO = True
                    FLAG_Write_Request = False
                    FLAG_Write_Program = False
                    FLAG_Write_Refresh = False
                    FLAG_Read_Request = False
                    FLAG_Read_IO = False
                    ' The four-character address is split into its first and last two characters,
                    ' e.g. "01A0" gives ByteHi "01" and ByteLo "A0"; "01" marks the message as a
                    ' write.
                    ToTransceiver = FormHEX("0", 4, Databyte)
                    ByteHi = Strings.Left(ToTransceiver, 2)
                    ByteLo = Strings.Right(ToTransceiver, 2)
                    COMMsgSend(MsgIOAct & "01 " & ByteHi & " " & ByteLo & " " & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Databyte))
                ElseIf FLAG_Write_IO Then '--- Write ---
                    ' Each acknowledgement moves to the next byte. Once the byte after IOMax is
                    ' reached, the EEPROM message is sent instead and the Program step comes next.
                    Databyte = Databyte + 1
                    If Databyte > IOMax Then
                        FLAG_Write_IO = False
                        COMMsgSend(MsgIOEEPROM & IOEEPROM)
                        FLAG_Write_Program = True
                        stp_Refresh.Text = Sprachen(i_Mainfrm, i_stp_Refresh_update_ready)
                        spb_Refresh.Value = 0
                        spb_Refresh.Enabled = False
                        ' Only the mbc-80's Bluetooth name and password end here, without "<W> 00" and read-back.
                        If AktTyp = TypNr_mbc80 And (IOStart = MBC_80_BT_Name Or IOStart = MBC_80_BT_PW) Then COMUpdateStop()
                    Else
                        ToTransceiver = FormHEX("0", 4, Databyte)
                        ByteHi = Strings.Left(ToTransceiver, 2)
                        ByteLo = Strings.Right(ToTransceiver, 2)
                        COMMsgSend(MsgIOAct & "01 " & ByteHi & " " & ByteLo & " " & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Databyte))
                        spb_Refresh.Increment(1)
                    End If
                ElseIf FLAG_Write_Program Then
                    ' The Program step sends the refresh message with a trailing "00" instead of
                    ' "01", and Refresh comes next.
                    FLAG_Write_Program = False
                    FLAG_Write_Refresh = True
                    COMMsgSend(MsgIOAct & "01 FF " & MBC_WRITE_Msg & " 00")  'Refresh Start
                ElseIf FLAG_Write_Refresh Then
                    FLAG_Write_Refresh = False
                    ' The Refresh step hands the same range over to COMRefreshStart, which ends
                    ' the write sequence here.
                    COMRefreshStart(IOStart, IOMax)
                ElseIf FLAG_Read_Request Then '--- Read IO ----
                    ' Reading starts at IOStart. The first request stores nothing, because no data
                    ' has arrived yet, and "00" marks the message as a read.
                    Databyte = IOStart
                    FLAG_Read_IO = True
                    FLAG_Read_Request = False
                    FLAG_Write_Request = False
                    FLAG_Write_IO = False
                    FLAG_Write_Program = False
                    FLAG_Write_Refresh = False
                    ToTransceiver = FormHEX("0", 4, Databyte)
                    ByteHi = Strings.Left(ToTransceiver, 2)
                    ByteLo = Strings.Right(ToTransceiver, 2)
                    COMMsgSend(MsgIOAct & "00 " & ByteHi & " " & ByteLo & " 00")
                ElseIf FLAG_Read_IO Then '--- Read IO ----
                    ' Each answer is stored at the current Databyte before that index moves on, so
                    ' the answer to a request for address N lands in SYS_ARRAY(N).
                    ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Databyte) = Befehl.D7
                    Databyte = Databyte + 1
                    ' The skip only fires when the index equals MBC_BOOT_START exactly. A read
                    ' that starts inside the boot area is therefore not skipped.
                    If Databyte = MBC_BOOT_START Then Databyte = MBC_BOOT_ENDE + 1 'Boot Area übergehen!
                    If Databyte > IOMax Then
                        FLAG_Read_IO = False
                        ' After IOMax the stop message is sent, the progress bar is reset and
                        ' COMRefreshComplete finishes the read.
                        COMMsgSend(MsgIOAct & "01 FF " & MBC_READ_Msg & " 00")  'Upgrade/Read/Refresh Stop
                        stp_Refresh.Text = Sprachen(i_Mainfrm, i_stp_Refresh_ready)
                        spb_Refresh.Value = 0
                        spb_Refresh.Enabled = False
                        COMRefreshComplete()
                    Else
                        ToTransceiver = FormHEX("0", 4, Databyte)
                        ByteHi = Strings.Left(ToTransceiver, 2)
                        ByteLo = Strings.Right(ToTransceiver, 2)
                        COMMsgSend(MsgIOAct & "00 " & ByteHi & " " & ByteLo & " 00")    'Read Request
                        spb_Refresh.Increment(1)
                    End If
                End If
            ElseIf Befehl.ID = B_MD_UPGRADE Then
                If FLAG_Upgrade_Request Then        '--- UPGRADE DATA ----

                    ' The first upgrade packet carries the four bytes from IOStart onward, with
                    ' the packet counter UpgradeHash starting at 769.
                    Databyte = IOStart   'immer wieder neu setzen, weil oben verändert
                    UpgradeHash = 769                             'auf durchgelassen setzen, sonst wird das Transceivermodul mittels Fw unterbrochen beim Aufbau eines Pakets

                    FLAG_Upgrade_IO = True
                    FLAG_Upgrade_Request = False
                    ToTransceiver = FormHEX("0", 4, UpgradeHash)
                    ByteHi = Strings.Left(ToTransceiver, 2)
                    ByteLo = Strings.Right(ToTransceiver, 2)

                    ' The packet consists of a fixed header, then the counter split into high and
                    ' low characters, then PC_UPGRADE_DATA and the data bytes.
                    M_Buf = "00 16 " & ByteHi & " " & ByteLo & " 08 00 00 18 " & PC_UPGRADE_DATA & " "

                    M_Buf = M_Buf & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Databyte) & " " & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Databyte + 1) & " " & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Databyte + 2) & " " & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Databyte + 3)
                    COMMsgSend(M_Buf)

                End If
            ElseIf Befehl.ID = B_MD_UPGRADE_DATA Then
                If FLAG_Upgrade_IO Then             '--- UPGRADE Write Flash ---

                    ' Each acknowledgement moves four bytes further. The counter goes up by one,
                    ' except at 1023, where it jumps to &H1300.
                    Databyte = Databyte + 4
                    If UpgradeHash = 1023 Then
                        UpgradeHash = &H1300        'Sprung Rollover
                    Else
                        UpgradeHash = UpgradeHash + 1
                    End If
                    ' UpgradeHash - 768 counts packets from 1 upward (769 gives 1) until the jump.
                    ' The page ends on the acknowledgement after the packet numbered
                    ' MBC_BOOT_PGMAX + 1.
                    If UpgradeHash - 768 = MBC_BOOT_PGMAX + 2 Then 'der erste Hash reserviert für Neustart "FF FF"
                        '----- letzte 4 Byte des PGMEM reserviert für UPGRADE -----
                        FLAG_Upgrade_IO = False
                        ' When a page is finished, the next page is started with the same range
                        ' until UpgradePageMax is passed, and then COMUpgradeComplete ends the
                        ' upgrade.
                        UpgradePage = UpgradePage + 1
                        If UpgradePage <= UpgradePageMax Then
                            COMUpgradeStart(IOStart, IOMax, UpgradePage)
                        Else
                            COMUpgradeComplete()
                        End If
                    Else
                        'Neuen Hash aufbauen
                        ToTransceiver = FormHEX("0", 4, UpgradeHash)
                        ByteHi = Strings.Left(ToTransceiver, 2)
                        ByteLo = Strings.Right(ToTransceiver, 2)

                        M_Buf = "00 16 " & ByteHi & " " & ByteLo & " 08 00 00 18 " & PC_UPGRADE_DATA & " "

                        ' Packets up to MBC_BOOT_PGMAX carry four array bytes. The packet numbered
                        ' MBC_BOOT_PGMAX + 1 carries only two, followed by "FF FF".
                        If UpgradeHash - 768 <= MBC_BOOT_PGMAX Then
                            'aufbauen des Paketinhalts
                            M_Buf = M_Buf & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Databyte) & " " & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Databyte + 1) & " " & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Databyte + 2) & " " & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Databyte + 3)
                            COMMsgSend(M_Buf)
                            ' The progress bar grows by four per packet, in step with Databyte.
                            spb_Refresh.Increment(4)
                        Else
                            M_Buf = M_Buf & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Databyte) & " " & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(Databyte + 1) & " FF FF"
                            COMMsgSend(M_Buf)
                            spb_Refresh.Increment(4)
                        End If
                    End If
                End If
            End If

        End If


    End Sub

End Class
