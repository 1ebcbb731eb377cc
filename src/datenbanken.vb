''' <summary>
''' Persists the program's state in plain text files: connection and language settings, the table of
''' scanned modules, and 240-entry servo tables. Each kind of file has a load routine and a matching
''' save routine, and each pair must agree on line order or column layout. The settings and module
''' files live in a relative Inifiles folder, which the routines create before touching them, while
''' servo files and module exports go under the user's Documents folder. Loading settings also
''' configures the serial ports and enables frmMain's connection menus. Loading modules fills
''' ModulGlobal and frmMain's address registers, then derives the three MsgDatenbank strings from
''' DBVersion, and DB_Modul_Neu starts over with an empty view and a fresh DBVersion.
''' </summary>
Module datenbanken

    ''' <summary>
    ''' Reads the six settings lines in the same order DB_KomPara_Speichern writes them, then fills
    ''' in defaults and prepares only the connections that have a stored port or address.
    ''' </summary>
    Sub DB_KomPara_Laden()
        ' Lese alle Parameter
        Dim KomPara As System.IO.FileStream
        Dim KomParaReader As System.IO.StreamReader

        'Sicher stellen das Verzeichnis INIFiles existiert
        If System.IO.Directory.Exists("Inifiles") = False Then System.IO.Directory.CreateDirectory("Inifiles")

        ' Any read or parse failure is swallowed: values assigned before the failure stay, the
        ' rest keep their previous contents, and the defaults and port setup below still run.
        Try
            If System.IO.File.Exists("Inifiles/fenvezo_init.txt") = True Then
                KomPara = New System.IO.FileStream("Inifiles/fenvezo_init.txt", IO.FileMode.Open)
                KomParaReader = New System.IO.StreamReader(KomPara)

                ' Past the end of a short file ReadLine returns Nothing, which VB treats as equal
                ' to "", so the defaults below still apply; Convert.ToInt32(Nothing) gives
                ' language index 0.
                RS232Port = KomParaReader.ReadLine()
                BTPort = KomParaReader.ReadLine()
                CS2_Kenner = KomParaReader.ReadLine()
                CS2_Identifier = KomParaReader.ReadLine()
                TCPIP = KomParaReader.ReadLine()
                ' The index was written with Str, which puts a leading space before a non-negative
                ' number (3 becomes " 3"); Convert.ToInt32 accepts that surrounding whitespace.
                Sprache.SprachIndex = Convert.ToInt32(KomParaReader.ReadLine())

                KomParaReader.Close()
                KomPara.Close()
            End If
        Catch ex As Exception
            ' Releases the file after a partial read so it is not left open.
            If KomPara IsNot Nothing Then KomPara.Close()
        End Try

        'Standardwerte falls File noch nicht existierte, nicht geschrieben wurde und Werte leer sind !!!
        If CS2_Kenner = "" Then CS2_Kenner = "AAAA"
        If CS2_Identifier = "" Then CS2_Identifier = "6D"


        'NUR initialisieren falls benötigt, also Port hinterlegt ist
        'Kann Beschleunigung des SW-Starts bewirken
        'Serielle Verbindung RS232
        If RS232Port <> "-" Then         ' "-" isz Initwert, wird benötigt wegen Sprachunabhängigkeit (bedeutet keine Parameter hinterlegt)
            ' Only the port parameters are set here (8 data bits, no parity, one stop bit,
            ' one-second timeouts); the port is not opened. The menu state below marks it as ready
            ' but not connected, so Verbinden is enabled and Trennen disabled.
            With RS232Client
                .PortName = RS232Port
                ' Val takes the leading numeric part of the baud text, e.g. "9600 Baud" gives
                ' 9600, and returns 0 for text without leading digits.
                .BaudRate = CInt(Val(RS232BaudRate))
                .Parity = IO.Ports.Parity.None
                .StopBits = IO.Ports.StopBits.One
                .DataBits = 8
                .ReadTimeout = 1000
                .WriteTimeout = 1000
            End With
            frmMain.ts_MenuVerbindungRS232.Enabled = True
            frmMain.ts_MenuVerbindungRS232Trennen.Enabled = False
            frmMain.ts_MenuVerbindungRS232Verbinden.Enabled = True
            RS232IsInit = True
        End If

        'NUR initialisieren falls benötigt, also Port hinterlegt ist
        'Kann Beschleunigung des SW-Starts bewirken
        If BTPort <> "-" Then         ' "-" isz Initwert, wird benötigt wegen Sprachunabhängigkeit (bedeutet keine Parameter hinterlegt)
            ' Serielle Verbindung Bluetooth
            With BTClient
                ' Same pattern as RS232, plus no handshake and the system's default text encoding.
                .PortName = BTPort
                .BaudRate = CInt(BTVirtualBaudRate)
                .DataBits = 8
                .Parity = System.IO.Ports.Parity.None
                .StopBits = System.IO.Ports.StopBits.One
                .Handshake = System.IO.Ports.Handshake.None
                .Encoding = System.Text.Encoding.Default
                .ReadTimeout = 1000
                .WriteTimeout = 1000
            End With
            frmMain.ts_MenuVerbindungBluetooth.Enabled = True
            frmMain.ts_MenuVerbindungBluetoothTrennen.Enabled = False
            frmMain.ts_MenuVerbindungBluetoothVerbinden.Enabled = True
            BTIsInit = True
        End If

        ' No TCP client is configured here; only the menus and TCPIsInit change.
        If TCPIP <> "0.0.0.0" Then         ' "0.0.0.0" isz Initwert, wird benötigt (bedeutet keine Parameter hinterlegt),siehe InitAppVariables
            'TCP/IP Netzwerkverbindung
            frmMain.ts_MenuVerbindungTCP.Enabled = True
            frmMain.ts_MenuVerbindungTCPTrennen.Enabled = False
            frmMain.ts_MenuVerbindungTCPVerbinden.Enabled = True
            TCPIsInit = True
        End If
    End Sub

    ''' <summary>
    ''' Writes exactly the six lines DB_KomPara_Laden reads, in the same order, replacing any
    ''' earlier file; a line added or moved here must be matched there.
    ''' </summary>
    Sub DB_KomPara_Speichern()
        Dim KomPara As System.IO.FileStream
        Dim KomParaWriter As System.IO.StreamWriter

        'sicher stellen das Verzeichnis INIFiles existiert
        If System.IO.Directory.Exists("Inifiles") = False Then System.IO.Directory.CreateDirectory("Inifiles")

        'lean starten
        If System.IO.File.Exists("Inifiles/fenvezo_init.txt") = True Then
            System.IO.File.Delete("Inifiles/fenvezo_init.txt")
        End If
        KomPara = New System.IO.FileStream("Inifiles/fenvezo_init.txt", IO.FileMode.Create)
        KomParaWriter = New System.IO.StreamWriter(KomPara)

        ' Schreiben der Parameter
        KomParaWriter.WriteLine(RS232Port)
        KomParaWriter.WriteLine(BTPort)
        KomParaWriter.WriteLine(CS2_Kenner)
        KomParaWriter.WriteLine(CS2_Identifier)
        KomParaWriter.WriteLine(TCPIP)
        KomParaWriter.WriteLine(Str(Sprache.SprachIndex))

        'File-Objekte freigeben
        KomParaWriter.Close()
        KomPara.Close()
    End Sub

    ''' <summary>
    ''' Reads the module table: the first line is DBVersion, and every further line is one
    ''' fixed-column record stored in ModulGlobal under its type, with its MM and S88 addresses
    ''' passed to frmMain's registers. Without a file it builds a new 12-character DBVersion from
    ''' the current date and time instead.
    ''' </summary>
    Sub DB_Modul_Laden()
        Dim DB As System.IO.FileStream
        Dim DBReader As System.IO.StreamReader
        Dim DBDaten As String
        Dim Typindex As Integer
        Dim Modulindex As Integer
        Dim Typ As String
        Dim ArtNum As String
        Dim SerNr As String
        Dim GUiD As String
        Dim MM_Addr As String
        Dim S88_Addr As String
        Dim SWStand As String
        Dim HWStand As String
        Dim Status As Integer
        Dim ModulName As String

        'Sicher stellen das Verzeichnis INIFiles existiert
        If System.IO.Directory.Exists("Inifiles") = False Then System.IO.Directory.CreateDirectory("Inifiles")

        If System.IO.File.Exists("Inifiles/fenvezo_db.txt") = True Then
            DB = New System.IO.FileStream("Inifiles/fenvezo_db.txt", IO.FileMode.Open)
            DBReader = New System.IO.StreamReader(DB)

            ' Erste Zeile enthält DB-Version
            If DBReader.EndOfStream = False Then
                ' For an empty file DBVersion keeps its previous value, which still feeds the
                ' message strings at the end.
                DBVersion = DBReader.ReadLine()
            End If

            'Schleife bis End Of Stream
            Do While DBReader.EndOfStream = False
                DBDaten = DBReader.ReadLine()

                ' Datensatz auswerten
                Status = CInt(Val(Mid(DBDaten, 1, 1)))     ' Status des Moduls  (1=ANGELEGT; 2=GESCANNT; 5=MANUELL)
                Typ = Mid(DBDaten, 3, 6)
                ArtNum = Mid(DBDaten, 10, 4)
                SerNr = Mid(DBDaten, 15, 18)
                GUiD = Mid(DBDaten, 34, 10)
                SWStand = Mid(DBDaten, 45, 4)
                HWStand = Mid(DBDaten, 50, 8)
                MM_Addr = Mid(DBDaten, 59, 6)
                S88_Addr = Mid(DBDaten, 66, 6)
                ModulName = Mid(DBDaten, 73, 18)


                ' Abfangen falls unbekanntes Modul aufgetaucht ist
                Typindex = frmMain.Strukturbaum_GetTypIndex(Typ)
                With ModulGlobal(Typindex, 0)
                    .ModulAnzahl = .ModulAnzahl + 1
                End With

                ' Slot 0 holds only the count, so modules occupy 1..ModulAnzahl: the first module
                ' of a type lands at index 1, the third at 3, matching the loops in
                ' DB_Modul_Speichern.
                Modulindex = ModulGlobal(Typindex, 0).ModulAnzahl


                With ModulGlobal(Typindex, Modulindex)
                    .ModulBezeichner = Typ
                    .ModulArtNum = ArtNum
                    .ModulSerNr = SerNr
                    .ModulSW = SWStand
                    .ModulHW = HWStand
                    .ModulGUiD = GUiD
                    .ModulName = ModulName
                End With

                ' Val on the address columns stops at the first non-digit and gives 0 for a blank
                ' field.
                frmMain.Register_Set_MMAddr(CInt(Val(MM_Addr)), Typindex, Modulindex)
                frmMain.Register_Set_S88ModNr(CInt(Val(S88_Addr)), Typindex, Modulindex)


                ' Nachbearbeitung von Parametern
                With ModulGlobal(Typindex, Modulindex)
                    ' Drops the first two GUID characters and groups the remaining eight in pairs,
                    ' e.g. "AB12345678" becomes "12 34 56 78".
                    .ModulMsgGUiD = Mid$(.ModulGUiD, 3, 2) + " " + Mid$(.ModulGUiD, 5, 2) + " " + Mid$(.ModulGUiD, 7, 2) + " " + Mid$(.ModulGUiD, 9, 2)
                End With


                ' Setzen des Modulstatus
                If Status <> 5 Then             ' war gescannt und wieder gefunden oder nicht definiert aber inbetrieb gewesen und bleibt in Betrieb
                    ' Every stored status except 5 (1, 2 or any other value) becomes 4.
                    ' DB_Modul_Speichern skips status-5 modules, so files it wrote never contain a
                    ' 5.
                    ModulGlobal(Typindex, Modulindex).ModulStatus = 4
                Else
                    ModulGlobal(Typindex, Modulindex).ModulStatus = 5      ' manuell hinzugefügt
                End If


                ' Modul ins MenueListOPEN aufnehmen wenn nicht schon darin
                frmMain.Strukturbaum_MenueAddItem(Str(Typindex))
            Loop

            DBReader.Close()
            DB.Close()
        Else
            ' Neue Datenbank -> DBVersion anlegen
            DBVersion = DateString & TimeString
            ' DateString is MM-dd-yyyy and the time follows directly as two-digit 24-hour
            ' hh:mm:ss, so 03-15-2024 14:30:05 becomes "031524143005": month, day, last two year
            ' digits, hour, minutes and seconds.
            DBVersion = Mid(DBVersion, 1, 2) + Mid(DBVersion, 4, 2) + Mid(DBVersion, 9, 4) + Mid(DBVersion, 14, 2) + Mid(DBVersion, 17, 2)
        End If

        ' Datenbankversions-Messages berechnen
        MsgDatenbankHIGH = MsgDatenbankHIGH & FormHEX("0", 2, Asc(Mid$(DBVersion, 1, 1))) & " " & FormHEX("0", 2, Asc(Mid$(DBVersion, 2, 1))) & " " & FormHEX("0", 2, Asc(Mid$(DBVersion, 3, 1))) & " " & FormHEX("0", 2, Asc(Mid$(DBVersion, 4, 1)))
        ' Each message string gets four characters of DBVersion (HIGH 1-4, MID 5-8, LOW 9-12) as
        ' character codes formatted by FormHEX, separated by spaces and appended to what the
        ' string already holds. DB_Modul_Neu later keeps the first 27 characters and replaces the
        ' tail. A DBVersion shorter than 12 characters makes Mid$ return "", and Asc then raises
        ' an exception.
        MsgDatenbankMID = MsgDatenbankMID & FormHEX("0", 2, Asc(Mid$(DBVersion, 5, 1))) & " " & FormHEX("0", 2, Asc(Mid$(DBVersion, 6, 1))) & " " & FormHEX("0", 2, Asc(Mid$(DBVersion, 7, 1))) & " " & FormHEX("0", 2, Asc(Mid$(DBVersion, 8, 1)))
        MsgDatenbankLOW = MsgDatenbankLOW & FormHEX("0", 2, Asc(Mid$(DBVersion, 9, 1))) & " " & FormHEX("0", 2, Asc(Mid$(DBVersion, 10, 1))) & " " & FormHEX("0", 2, Asc(Mid$(DBVersion, 11, 1))) & " " & FormHEX("0", 2, Asc(Mid$(DBVersion, 12, 1)))

    End Sub


    ''' <summary>
    ''' Block 0 rewrites the working file with the version line, the status and the addresses. Any
    ''' other value exports to Documents\FENVEZO\Datenbank, named after DBVersion, without those
    ''' fields. That export layout is not the one DB_Modul_Laden reads.
    ''' </summary>
    Sub DB_Modul_Speichern(ByVal Block As Integer)
        Dim DB As System.IO.FileStream
        Dim DBWriter As System.IO.StreamWriter
        Dim DBPos As String
        Dim TypIndex As Integer
        Dim ModulIndex As Integer

        ' Block 0 targets the relative Inifiles folder; every other value targets the Documents
        ' export folder.
        If Block = 0 Then
            ' Init Speichern, Wald-und-Wiesen-DBPos
            DBPos = "Inifiles/"
            ' Sicher stellen das Verzeichnis INIFiles existiert
            If System.IO.Directory.Exists("Inifiles") = False Then System.IO.Directory.CreateDirectory("Inifiles")
            'lean starten
            If System.IO.File.Exists(DBPos + "fenvezo_db.txt") = True Then
                System.IO.File.Delete(DBPos + "fenvezo_db.txt")
            End If
            DB = New System.IO.FileStream(DBPos + "fenvezo_db.txt", IO.FileMode.Create)
            DBWriter = New System.IO.StreamWriter(DB)
            DBWriter.WriteLine(DBVersion)
        Else
            ' Export Speichern, für mehere Datenbbasen
            DBPos = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            DBPos = DBPos + "/FENVEZO/Datenbank/"
            If System.IO.Directory.Exists(DBPos) = False Then System.IO.Directory.CreateDirectory(DBPos)
            ' The export name embeds DBVersion, so saving twice under one version overwrites the
            ' earlier export, while a new version from DB_Modul_Neu yields a separate file.
            If System.IO.File.Exists(DBPos + "fenvezo_db_" + DBVersion + ".txt") = True Then
                System.IO.File.Delete(DBPos + "fenvezo_db_" + DBVersion + ".txt")
            End If
            DB = New System.IO.FileStream(DBPos + "fenvezo_db_" + DBVersion + ".txt", IO.FileMode.Create)
            DBWriter = New System.IO.StreamWriter(DB)
        End If


        ' Walks each type row from 1 to MaxTyp and each stored module from 1 to ModulAnzahl; slot
        ' 0 holds only the count and is never written.
        For TypIndex = 1 To MaxTyp
            For ModulIndex = 1 To ModulGlobal(TypIndex, 0).ModulAnzahl
                With ModulGlobal(TypIndex, ModulIndex)
                    ' Modules with status 5 are written to neither file, so the next
                    ' DB_Modul_Laden does not recreate them.
                    If .ModulStatus <> 5 Then           ' manuell erfasste KEINE DB-Daten!!!
                        If Block = 0 Then
                            ' The status is written as one character so it sits in column 1, where
                            ' DB_Modul_Laden reads it. The addresses come from frmMain's registers
                            ' rather than from ModulGlobal.
                            DBWriter.WriteLine(FormHEX("0", 1, .ModulStatus) + " " + .ModulBezeichner + " " + .ModulArtNum + " " + .ModulSerNr + " " + .ModulGUiD + " " + .ModulSW + " " + .ModulHW + " " & frmMain.Register_Get_MMAddr(0, TypIndex, ModulIndex) & " " & frmMain.Register_Get_S88ModNr(TypIndex, ModulIndex) & " " & .ModulName)
                        Else
                            DBWriter.WriteLine(.ModulBezeichner + " " + .ModulArtNum + " " + .ModulSerNr + " " + .ModulGUiD + " " + .ModulSW + " " + .ModulHW + " " + .ModulName)
                        End If
                    End If
                End With
            Next
        Next

        DBWriter.Close()
        DB.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation. On Yes it deletes the module file, creates a new DBVersion and
    ''' message tails, and resets the module variables, tree, value view and picture view, with
    ''' tm_Neu stopped for the whole reset.
    ''' </summary>
    Sub DB_Modul_Neu(ByRef Modul)
        Dim Antwort As Integer

        Antwort = MsgBox(Sprachen(25, 2), MsgBoxStyle.YesNo, Sprachen(25, 1))
        If Antwort = MsgBoxResult.Yes Then
            ' Modulansicht rücksetzen
            frmMain.tm_Neu.Stop()

            ' Anzeige für neues Scannen starten
            frmMain.stp_Alive.Text = "Searching:  -/-"

            'lean starten
            If System.IO.File.Exists("Inifiles/fenvezo_db.txt") = True Then
                ' Only the file is removed here; nothing new is written to it in this method.
                System.IO.File.Delete("Inifiles/fenvezo_db.txt")
            End If

            ' Neue Datenbank -> DBVersion anlegen
            DBVersion = DateString & TimeString
            ' Builds the same 12-character month-day-year-hour-minute-second stamp as
            ' DB_Modul_Laden.
            DBVersion = Mid(DBVersion, 1, 2) + Mid(DBVersion, 4, 2) + Mid(DBVersion, 9, 4) + Mid(DBVersion, 14, 2) + Mid(DBVersion, 17, 2)

            ' Datenbankversions-Messages neu berechnen
            MsgDatenbankHIGH = Left(MsgDatenbankHIGH, 27) + FormHEX("0", 2, Asc(Mid$(DBVersion, 1, 1))) + " " + FormHEX("0", 2, Asc(Mid$(DBVersion, 2, 1))) + " " + FormHEX("0", 2, Asc(Mid$(DBVersion, 3, 1))) + " " + FormHEX("0", 2, Asc(Mid$(DBVersion, 4, 1)))
            ' Unlike DB_Modul_Laden, which appends, this keeps the first 27 characters and
            ' replaces everything after them, so repeated resets do not grow the strings. The
            ' prefix is expected to be exactly 27 characters long.
            MsgDatenbankMID = Left(MsgDatenbankMID, 27) + FormHEX("0", 2, Asc(Mid$(DBVersion, 5, 1))) + " " + FormHEX("0", 2, Asc(Mid$(DBVersion, 6, 1))) + " " + FormHEX("0", 2, Asc(Mid$(DBVersion, 7, 1))) + " " + FormHEX("0", 2, Asc(Mid$(DBVersion, 8, 1)))
            MsgDatenbankLOW = Left(MsgDatenbankLOW, 27) + FormHEX("0", 2, Asc(Mid$(DBVersion, 9, 1))) + " " + FormHEX("0", 2, Asc(Mid$(DBVersion, 10, 1))) + " " + FormHEX("0", 2, Asc(Mid$(DBVersion, 11, 1))) + " " + FormHEX("0", 2, Asc(Mid$(DBVersion, 12, 1)))

            ' Variablen neu initialisieren 
            frmMain.Modul_Init()
            ' Strukturbaum löschen
            frmMain.tv_Strukturbaum.Nodes.Clear()
            ' Modul_Init has already run, so the tree is rebuilt only after the module variables
            ' were reset.
            frmMain.Strukturbaum_Init()

            ' Werteansicht löschen
            frmMain.Register_Modul_Werte_Show(False)

            ' Bildansicht rücksetzen
            frmMain.Register_Modul_Bilder_Show(0)

            ' tm_Neu, stopped at the start, resumes only once every reset step is done.
            frmMain.tm_Neu.Start()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a file and reads exactly 240 lines in the layout DB_Servo_Speichern
    ''' writes: an index in the first two characters and a hex value in the last two. FLAG_Change
    ''' ends True only if all 240 lines pass.
    ''' </summary>
    Sub DB_Servo_Laden()
        Dim DBPos As String
        Dim DB As System.IO.FileStream
        Dim DBReader As System.IO.StreamReader
        Dim TextReadIn As String
        Dim Zaehler As Integer

        'Datenbank-Position definieren
        DBPos = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        DBPos = DBPos + "\FENVEZO\Servos\"

        If System.IO.Directory.Exists(DBPos) = False Then
            System.IO.Directory.CreateDirectory(DBPos)
        End If

        'Dialog öffnen und Datei lesen
        frmServo.OpenFileDialogServo.InitialDirectory = DBPos
        frmServo.OpenFileDialogServo.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so 2 preselects "All files".
        frmServo.OpenFileDialogServo.FilterIndex = 2

        If frmServo.OpenFileDialogServo.ShowDialog() = DialogResult.OK Then
            ' FileShare.ReadWrite allows opening the file even while another program has it open
            ' for writing.
            DB = New System.IO.FileStream(frmServo.OpenFileDialogServo.FileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            DBReader = New System.IO.StreamReader(DB)

            ' Zaehler is both the expected line index and the ServoWeg slot, running from 0 to
            ' 239.
            Zaehler = 0

            Do
                Try
                    ' At end of file ReadLine returns Nothing rather than throwing, so a short
                    ' file is caught by the index check below, not here.
                    TextReadIn = DBReader.ReadLine()
                Catch ex As Exception
                    MsgBox(Sprachen(25, 3) + Str(Zaehler) + " " + Sprachen(25, 4), MsgBoxStyle.OkCancel, Sprachen(25, 1))
                    DBReader.Close()
                    DB.Close()
                    frmServo.FLAG_Change = False
                    Exit Sub
                End Try

                ' Rejects the line when its first two characters differ from FormHEX of the
                ' running index, or its last two are not hex digits. Left$ of Nothing is "", so a
                ' missing line always fails here. Only the first two and the last two characters
                ' are examined.
                If FormHEX("0", 2, Zaehler) <> Left$(TextReadIn, 2) OrElse Not Integer.TryParse(Right$(TextReadIn, 2), System.Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture, 0) Then
                    MsgBox(Sprachen(25, 5) + Str(Zaehler) + " !", MsgBoxStyle.OkCancel, Sprachen(25, 1))
                    DBReader.Close()
                    DB.Close()
                    frmServo.FLAG_Change = False
                    Exit Sub
                Else
                    ' Values above 120 are refused: "78" reads as 120 and is accepted, "79" reads
                    ' as 121 and aborts.
                    If Convert.ToInt32(Right$(TextReadIn, 2), 16) > 120 Then
                        MsgBox(Sprachen(25, 6) + Str(Zaehler) + " " + Sprachen(25, 7) + Str(Convert.ToInt32(Right$(TextReadIn, 2), 16)) + " " + Sprachen(25, 8), MsgBoxStyle.OkCancel, Sprachen(25, 1))
                        DBReader.Close()
                        DB.Close()
                        frmServo.FLAG_Change = False
                        Exit Sub
                    Else
                        ' Slots are overwritten as each line passes, so an abort at line n leaves
                        ' slots 0..n-1 already changed while FLAG_Change becomes False.
                        frmServo.ServoWeg(Zaehler) = Convert.ToInt32(Right$(TextReadIn, 2), 16)
                    End If
                End If

                Zaehler = Zaehler + 1
            Loop Until Zaehler = 240

            DBReader.Close()
            DB.Close()

            frmServo.FLAG_Change = True
        End If
    End Sub

    ''' <summary>
    ''' Writes all 240 ServoWeg entries through FormHEX, one per line as index, semicolon, value,
    ''' which is the layout DB_Servo_Laden checks.
    ''' </summary>
    Sub DB_Servo_Speichern()
        Dim DBPos As String
        Dim DB As System.IO.FileStream
        Dim DBWriter As System.IO.StreamWriter
        Dim Zaehler As Integer

        'Datenbank-Position definieren
        DBPos = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        DBPos = DBPos + "\FENVEZO\Servos\"

        If System.IO.Directory.Exists(DBPos) = False Then
            System.IO.Directory.CreateDirectory(DBPos)
        End If

        'Dialog öffnen und Datei ablegen
        frmServo.SaveFileDialogServo.InitialDirectory = DBPos
        frmServo.SaveFileDialogServo.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        frmServo.SaveFileDialogServo.FilterIndex = 2

        If frmServo.SaveFileDialogServo.ShowDialog() = DialogResult.OK Then
            ' FileMode.Create replaces the content of an existing file chosen in the dialog.
            DB = New System.IO.FileStream(frmServo.SaveFileDialogServo.FileName, IO.FileMode.Create)
            DBWriter = New System.IO.StreamWriter(DB)

            Zaehler = 0

            Do
                DBWriter.WriteLine(FormHEX("0", 2, Zaehler) + ";" + FormHEX("0", 2, frmServo.ServoWeg(Zaehler)))
                Zaehler = Zaehler + 1
            Loop Until Zaehler = 240

            DBWriter.Close()
            DB.Close()
        End If
    End Sub

End Module
