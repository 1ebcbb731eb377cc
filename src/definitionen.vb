Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Everything here is module-level state shared by the whole program; AktTyp, AktNr and the FLAG_
''' fields are changed from several places in frmMain.
''' </summary>
Module definitionen
    'Module definitionen
    '
    'Diese Datei enthält alle globalen Definitionen: Modultabelle, Verbindungsparameter, Flags,
    'Nachrichten-Vorlagen, Speicher-Layout der Module und die Texte des Nachrichten-Monitors.
    '
    '----------------------------------------------------------

    ' Modultypen (Index = Nummer des Typs - 79, siehe Strukturbaum_GetTypIndex) ..................................................
    Public Const TypNr_mbc80 = 1
    ''' <summary>
    ''' mbc81 gives 81 - 79 = 2, and so on up to mbc92 at 13; no constant names type index 0.
    ''' </summary>
    Public Const TypNr_mbc81 = 2
    Public Const TypNr_mbc82 = 3
    Public Const TypNr_mbc83 = 4
    Public Const TypNr_mbc84 = 5
    Public Const TypNr_mbc85 = 6
    Public Const TypNr_mbc86 = 7
    Public Const TypNr_mbc87 = 8
    Public Const TypNr_mbc88 = 9
    Public Const TypNr_mbc89 = 10
    Public Const TypNr_mbc90 = 11
    Public Const TypNr_mbc91 = 12
    Public Const TypNr_mbc92 = 13

    ''' <summary>
    ''' MaxTyp equals the highest type index, TypNr_mbc92, and is the upper bound of ModulGlobal's
    ''' first dimension.
    ''' </summary>
    Public Const MaxTyp As Integer = 13
    ''' <summary>
    ''' VB array bounds are inclusive, so ModulGlobal(MaxTyp, MaxNr + 1) has 14 × 34 entries,
    ''' indices 0 to 13 and 0 to 33.
    ''' </summary>
    Public Const MaxNr As Integer = 32

    ''' <summary>
    ''' COMRefreshComplete stores this in ModulStatus once a refresh has filled the parameters.
    ''' </summary>
    Public Const MODUL_STATUS_Init As Integer = 2
    ''' <summary>
    ''' COMUpgradeButton puts this into FLAG_Prog_Index while a firmware upload runs.
    ''' </summary>
    Public Const PROG_INDEX_Upgrade As Integer = 99

    ' Modultabelle: Zeile 0 jedes Typs hält die Typdaten und die Anzahl der Module ..............................................
    Structure ModulArray
        ''' <summary>
        ''' Per the heading comment, read from row 0 of a type as its module count.
        ''' </summary>
        Dim ModulAnzahl As Integer
        Dim ModulStatus As Integer
        Dim ModulTyp As Integer
        Dim ModulNr As Integer
        ''' <summary>
        ''' COMRefreshComplete rebuilds this from the SYS_ARRAY name block and cuts it to 18
        ''' characters.
        ''' </summary>
        Dim ModulName As String
        ''' <summary>
        ''' Holds texts like "mbc-83"; the Register_ accessors select the matching typed field by
        ''' it, and an upgrade file's first line must equal it.
        ''' </summary>
        Dim ModulBezeichner As String
        Dim ModulArtNum As String
        Dim ModulGUiD As String
        ''' <summary>
        ''' Appended to the 9-byte request templates below; to reach 13 bytes it has to be 11
        ''' characters, four "XX " bytes without the trailing space.
        ''' </summary>
        Dim ModulMsgGUiD As String
        ''' <summary>
        ''' Compared against row 0's ModulSoftware: left character × 100 plus the last two
        ''' characters, so "2.15" packs to 215.
        ''' </summary>
        Dim ModulSW As String
        ''' <summary>
        ''' Packed from characters 1-2, 4-5 and 7-8 and compared against row 0's ModulDatum to
        ''' decide whether the Upgrade button may be enabled.
        ''' </summary>
        Dim ModulHW As String
        Dim ModulSerNr As String
        Dim ModulPlugged As String
        Dim ModulTemperatur As String
        Dim ModulSpannung As String
        Dim ModulDatum As String
        Dim ModulSoftware As String
        Dim ModulIOStart As Integer
        Dim ModulIOEnde As Integer
        Dim ModulIsAlive As Integer
        Dim ModulIsActive As Boolean
        Dim ModulKeyboard As Boolean
        Dim ModulImage As Image
        Dim ModulRMImageOn() As Boolean
        Dim ModulRMImage() As Image
        Dim ModulTImageOn() As Boolean
        Dim ModulTImage() As Image
        ''' <summary>
        ''' Indexed by the MBC_ layout constants below, up to MBC_ARRAY_ENDE; COMRefreshComplete
        ''' converts entries with CInt("&amp;H" &amp; entry), so outside the name block an empty
        ''' entry makes it throw.
        ''' </summary>
        Dim SYS_ARRAY() As String       ' ein Byte je Eintrag als 2 Hex-Ziffern
        ''' <summary>
        ''' The Register_ accessors pick one of these by ModulBezeichner, e.g. mbc83.MMAddr for
        ''' "mbc-83".
        ''' </summary>
        Dim mbc80 As mbc80_s
        Dim mbc81 As mbc81_s
        Dim mbc82 As mbc82_s
        Dim mbc83 As mbc83_s
        Dim mbc84 As mbc84_s
        Dim mbc85 As mbc85_s
        Dim mbc86 As mbc86_s
        Dim mbc87 As mbc87_s
        Dim mbc88 As mbc88_s
        Dim mbc89 As mbc89_s
        Dim mbc90 As mbc90_s
        Dim mbc91 As mbc91_s
        Dim mbc92 As mbc92_s
    End Structure

    ''' <summary>
    ''' Addressed as ModulGlobal(type index, module number); the frmMain code shown works on
    ''' ModulGlobal(AktTyp, AktNr).
    ''' </summary>
    Public ModulGlobal(MaxTyp, MaxNr + 1) As ModulArray
    Public AktTyp As Integer
    Public AktNr As Integer
    ''' <summary>
    ''' The test button handlers put this node back as the tree's selection after each click.
    ''' </summary>
    Public SelNode As TreeNode

    ' Empfangenes Kommando (frmMain.COMMsgReceived) .............................................................................
    Structure Befehl_s
        Dim CanID As String
        Dim Command As String
        Dim D0 As String
        Dim D1 As String
        Dim D2 As String
        Dim D3 As String
        Dim D4 As String
        Dim D5 As String
        Dim D6 As String
        Dim D7 As String
        ''' <summary>
        ''' Full text of the received message; COMCmdReceiveAlive compares its last 11 characters
        ''' with ModulAliveGUiD.
        ''' </summary>
        Dim Msg As String
        Dim Response As Integer
        ''' <summary>
        ''' Per the comment at the B_MD_ constants, D2 * 256 + D3: D2 "18" and D3 "11" give
        ''' &amp;H1811, B_MD_ALIVE.
        ''' </summary>
        Dim ID As Integer
        Dim Count As Integer
    End Structure
    Public Befehl As Befehl_s

    ' Verbindungen ("-" und "0.0.0.0" bedeuten: keine Parameter hinterlegt) ....................................................
    Public RS232Client As New SerialPort
    Public BTClient As New SerialPort
    ''' <summary>
    ''' Declared without New, so it stays Nothing until assigned.
    ''' </summary>
    Public TCPclient As TcpClient
    Public TCPstream As NetworkStream
    Public RS232ThreadReceive As Thread
    Public BTThreadReceive As Thread
    Public TCPThreadReceive As Thread
    ''' <summary>
    ''' RS232Oeffnen sets this before starting the receive thread; RS232Schliessen clears it so the
    ''' loop can end, then waits up to 2000 ms.
    ''' </summary>
    Public RS232ThreadIsActive As Boolean = False
    Public BTThreadIsActive As Boolean = False
    Public TCPThreadIsActive As Boolean = False
    ''' <summary>
    ''' RS232Schliessen re-enables the Bluetooth and TCP menu entries just when BTIsInit or
    ''' TCPIsInit is True.
    ''' </summary>
    Public RS232IsInit As Boolean = False
    Public BTIsInit As Boolean = False
    Public TCPIsInit As Boolean = False

    Public RS232Port As String = "-"
    Public BTPort As String = "-"
    Public TCPIP As String = "0.0.0.0"
    Public TCPSocketNo As Integer = 15731
    ''' <summary>
    ''' Kept as text; RS232Oeffnen shows it through Str, which turns "115200" into " 115200" with a
    ''' leading space, giving "8N1 - 115200".
    ''' </summary>
    Public RS232BaudRate As String = "115200"
    Public BTBaudRate As String = "115200"
    Public BTVirtualBaudRate As String = "115200"
    Public CS2_Kenner As String = ""
    Public CS2_Identifier As String = ""
    ''' <summary>
    ''' Same "&amp;H" plus four hex digits form as the S88 fields written by Register_Set_S88ModNr.
    ''' </summary>
    Public CS2_S88_Kenner As String = "&H0000"

    ''' <summary>
    ''' Passed to COMLogFileOeffnen to choose the log folder, the file name ending and the header
    ''' line.
    ''' </summary>
    Public Const RS232Log As Integer = 1
    Public Const BTLog As Integer = 2
    Public Const TCPLog As Integer = 3
    ''' <summary>
    ''' Opened together by COMLogFileOeffnen and closed by COMLogFileSchliessen, writer first.
    ''' </summary>
    Public COMRecFile As FileStream
    Public COMRecFileWr As StreamWriter
    Public COMPfad As String
    ''' <summary>
    ''' COMLogFileOeffnen resets this to 0 for every new log file.
    ''' </summary>
    Public COMMsgCount As Integer
    Public MsgSend As String
    Public DBVersion As String

    ' Ablauf-Flags ..................................................................................................................
    Public FLAG_Alive_Ack As Boolean = False
    ''' <summary>
    ''' COMCmdReceiveAlive clears this on any reply, matching or not.
    ''' </summary>
    Public FLAG_Alive_Request As Boolean = False
    Public FLAG_Alive_Start As Boolean = False
    Public FLAG_CS2_Active As Boolean = False
    Public FLAG_Edit_Enable As Boolean = False
    Public FLAG_Neu_Busy As Boolean = False
    ''' <summary>
    ''' The Read and Write flags are cleared as a group by COMUpdateStart, COMUpdateStop,
    ''' COMRefreshStart and COMRefreshStop.
    ''' </summary>
    Public FLAG_Read_IO As Boolean = False
    Public FLAG_Read_Request As Boolean = False
    Public FLAG_Write_IO As Boolean = False
    Public FLAG_Write_Program As Boolean = False
    Public FLAG_Write_Refresh As Boolean = False
    Public FLAG_Write_Request As Boolean = False
    ''' <summary>
    ''' COMUpgradeStart clears both upgrade flags and sets FLAG_Upgrade_Request again after sending
    ''' the request.
    ''' </summary>
    Public FLAG_Upgrade_IO As Boolean = False
    Public FLAG_Upgrade_Request As Boolean = False
    ''' <summary>
    ''' Set False by COMRefreshStart and True at the end of COMRefreshComplete.
    ''' </summary>
    Public FLAG_Refresh_Acomplished As Boolean = False
    Public FLAG_Prog_Index As Integer = 0

    ''' <summary>
    ''' Slot range of the current transfer, set by COMUpdateStart, COMRefreshStart and
    ''' COMUpgradeStart; for an upgrade page it is 30 to 30 + 124 + 1 = 155.
    ''' </summary>
    Public IOStart As Integer
    Public IOMax As Integer
    Public IOEEPROM As String
    ''' <summary>
    ''' Compared with the last 11 characters of a received message.
    ''' </summary>
    Public ModulAliveGUiD As String
    Public UpgradeHash As Integer
    Public UpgradePage As Integer
    ''' <summary>
    ''' Pages are numbered 0 to UpgradePageMax; page 0 is the filler page COMUpgradeButton builds.
    ''' </summary>
    Public UpgradePageMax As Integer
    ''' <summary>
    ''' Redimensioned to UpgradePageMax; each page holds MBC_BOOT_PGSZ characters, the last data
    ''' page padded with "F".
    ''' </summary>
    Public UpgradeBuffer() As String

    ' Bilder ........................................................................................................................
    Public ImROT As Image
    Public ImGRUEN As Image
    ''' <summary>
    ''' Just ImGRAU and ImX get a resource in this file; the other images stay Nothing until
    ''' assigned.
    ''' </summary>
    Public ImGRAU As Image = My.Resources.img_grau
    Public ImGELB As Image
    Public ImGLEIS As Image
    Public ImMODUL As Image
    Public ImHAKEN As Image
    Public ImPUNKT As Image
    Public ImKREUZ As Image
    Public ImDELETE As Image
    Public ImImpuls As Image
    Public ImWechsel As Image
    Public ImStartUp As Image
    Public ImX As Image = My.Resources.img_x_black
    Public MenueImage As New ImageList

    ' Nachrichten: 13 Bytes als Text "XX " je Byte, 38 Zeichen ...................................................................
    ' PC an Modul: "00 16 03 00 08 00 00 18 " und das FENVEZO Sub-Kommando
    Public MsgNeuanmeldungsping As String = "00 16 03 00 08 00 00 18 01 00 00 00 00"
    Public MsgDatenbankHIGH As String = "00 16 03 00 08 00 00 18 02 "
    Public MsgDatenbankMID As String = "00 16 03 00 08 00 00 18 03 "
    Public MsgDatenbankLOW As String = "00 16 03 00 08 00 00 18 04 "
    ''' <summary>
    ''' Ten bytes, so three are left for the caller.
    ''' </summary>
    Public MsgKenner As String = "00 16 03 00 08 00 00 18 05 00 "
    Public MsgNeuanmeldekanal As String = "00 16 03 00 08 00 00 18 06 00 00 "
    Public MsgAlive As String = "00 16 03 00 08 00 00 18 07 "
    Public MsgIORequest As String = "00 16 03 00 08 00 00 18 08 "
    Public MsgIOAct As String = "00 16 03 00 08 00 00 18 09 "
    ''' <summary>
    ''' Twelve bytes, leaving one.
    ''' </summary>
    Public MsgIOEEPROM As String = "00 16 03 00 08 00 00 18 0A 00 00 00 "
    Public MsgUPRequest As String = "00 16 03 00 08 00 00 18 0B "
    ''' <summary>
    ''' Just the sub-command byte, without the "00 16 ..." prefix; NachrichtenFENVEZO(12) is its
    ''' monitor text.
    ''' </summary>
    Public PC_UPGRADE_DATA As String = "0C"
    Public MsgBOOT As String = "00 16 03 00 08 00 00 18 0D "
    Public MsgReset As String = "00 16 03 00 08 00 00 18 0E "
    Public MsgMDDel As String = "00 16 03 00 08 00 00 18 0F "
    ''' <summary>
    ''' Seven bytes; the test handlers add two address bytes and four data bytes, e.g. "00 16 03 00
    ''' 06 00 00 00 12 00 01 00 00" for address &amp;H0012.
    ''' </summary>
    Public MsgSwitchCS2 As String = "00 16 03 00 06 00 00 "

    Public Const MBC_READ_Msg As String = "52"
    Public Const MBC_WRITE_Msg As String = "57"
    Public Const EE_NAME As String = "09"

    ' Modul an PC (Befehl.ID = D2 * 256 + D3)
    Public Const B_MD_NEU_DATA As Integer = &H1810
    Public Const B_MD_ALIVE As Integer = &H1811
    Public Const B_MD_ARRAY As Integer = &H1812
    Public Const B_MD_ARRAY_DATA As Integer = &H1813
    Public Const B_MD_UPGRADE As Integer = &H1814
    Public Const B_MD_UPGRADE_DATA As Integer = &H1815
    Public Const B_MD_S88 As Integer = &H1816

    ' Speicher-Layout SYS_ARRAY ....................................................................................................
    Public Const MBC_ALLG_START As Integer = 1
    Public Const MBC_S_NAMEBLOCK As Integer = 1
    ''' <summary>
    ''' The name block covers slots 1 to 1 + 20 - 1 = 20, as COMRefreshComplete reads it.
    ''' </summary>
    Public Const MBC_L_NAMEBLOCK As Integer = 20
    Public Const MBC_PLUGGED As Integer = 21
    ''' <summary>
    ''' COMRefreshComplete turns the three SPG slots, and likewise the TMP slots, into "xy.z" text
    ''' from their character codes.
    ''' </summary>
    Public Const MBC_SPG_1 As Integer = 22
    Public Const MBC_SPG_2 As Integer = 23
    Public Const MBC_SPG_3 As Integer = 24
    Public Const MBC_TMP_1 As Integer = 25
    Public Const MBC_TMP_2 As Integer = 26
    Public Const MBC_TMP_3 As Integer = 27
    Public Const MBC_AK_H As Integer = 28
    Public Const MBC_AK_L As Integer = 29
    Public Const MBC_BOOT_START As Integer = 30
    Public Const MBC_BOOT_ARRAY As Integer = MBC_BOOT_START
    Public Const MBC_BOOT_PGMAX As Integer = 31
    ''' <summary>
    ''' 4 × 31 = 124 data characters per page.
    ''' </summary>
    Public Const MBC_BOOT_PGSZ As Integer = 4 * MBC_BOOT_PGMAX
    ''' <summary>
    ''' 30 + 124 + 1 = 155: slots 30 and 31 carry the page number and 32 to 155 the page data.
    ''' </summary>
    Public Const MBC_BOOT_ENDE As Integer = MBC_BOOT_START + MBC_BOOT_PGSZ + 1
    ''' <summary>
    ''' General-purpose slots start at 156.
    ''' </summary>
    Public Const MBC_S_GENPURP As Integer = MBC_BOOT_ENDE + 1
    Public Const MBC_ARRAY_ENDE As Integer = 1200

    ' Nachrichten-Monitor: Positionen im Text und Texte ...........................................................................
    Public Const MsgPRIO As Integer = 1
    Public Const MsgID As Integer = 4
    Public Const MsgHashH As Integer = 7
    Public Const MsgHashL As Integer = 10
    Public Const MsgDLC As Integer = 13
    Public Const MsgD0 As Integer = 16
    Public Const MsgD1 As Integer = 19
    Public Const MsgD2 As Integer = 22
    Public Const MsgD3 As Integer = 25
    Public Const MsgD4 As Integer = 28
    Public Const MsgD5 As Integer = 31
    Public Const MsgD6 As Integer = 34
    Public Const MsgD7 As Integer = 37

    ' Index = Byte 1 der Nachricht (Kommando * 2 + Antwort-Bit)
    Public Const NachrichtenMax As Integer = &H32
    ''' <summary>
    ''' Byte 1 "16" of the PC messages above is 22 = 11 × 2 + 0, labelled "Zubehör schalten "; Ping
    ''' is command 24 at indices 48 and 49.
    ''' </summary>
    Public Nachrichten() As String = {
        "System-Befehl ", "System-Befehl (Antwort) ",
        "Lok-Discovery ", "Lok-Discovery (Antwort) ",
        "MFX-Bind ", "MFX-Bind (Antwort) ",
        "MFX-Verify ", "MFX-Verify (Antwort) ",
        "Lok-Geschwindigkeit ", "Lok-Geschwindigkeit (Antwort) ",
        "Lok-Richtung ", "Lok-Richtung (Antwort) ",
        "Lok-Funktion ", "Lok-Funktion (Antwort) ",
        "Read Config ", "Read Config (Antwort) ",
        "Write Config ", "Write Config (Antwort) ",
        "", "", "", "",
        "Zubehör schalten ", "Zubehör schalten (Antwort) ",
        "Zubehör Konfiguration ", "Zubehör Konfiguration (Antwort) ",
        "", "", "", "", "", "",
        "S88-Polling ", "S88-Polling (Antwort) ",
        "S88-Event ", "S88-Event (Antwort) ",
        "SX1-Event ", "SX1-Event (Antwort) ",
        "", "", "", "", "", "", "", "", "", "",
        "Ping ", "Ping (Antwort) "}

    ' Index = Sub-Kommando D4 eines System-Befehls
    Public Const NachrichtenSystemBefehleMax As Integer = &HD
    Public NachrichtenSystemBefehle() As String = {
        "System Stopp", "System Go", "System Halt", "Lok Nothalt", "Lok Zyklus beenden",
        "Lok Datenprotokoll", "Schaltzeit Zubehör", "Fast Read MFX SID", "Gleisprotokoll freischalten",
        "MFX Neuanmeldezähler", "System Überlast", "System Status", "System Kennung"}
    Public NachrichtenSystemBefehle0x30 As String = "MFX Seek"
    Public NachrichtenSystemBefehle0x80 As String = "System Reset"

    ' Index = FENVEZO Sub-Kommando D3 (D2 = 18)
    Public Const NachrichtenFENVEZOMax As Integer = &H16
    ''' <summary>
    ''' Indices 1 to &amp;H0F match the PC sub-commands in the templates above, e.g. MsgIORequest's
    ''' "08" is "IO-Anfrage".
    ''' </summary>
    Public NachrichtenFENVEZO() As String = {
        "-", "Neuanmeldungs-Ping", "DB-Version HIGH", "DB-Version MID", "DB-Version LOW", "Kenner",
        "Neuanmeldung Kanal", "Alive-Anfrage", "IO-Anfrage", "IO-Aktion", "EEPROM schreiben",
        "Upgrade-Anfrage", "Upgrade-Daten", "Boot", "Reset", "Modul löschen",
        "Modul: Neuanmeldung Daten", "Modul: Alive", "Modul: Array", "Modul: Array Daten",
        "Modul: Upgrade", "Modul: Upgrade Daten", "Modul: S88"}

End Module
