''' <summary>
''' Keeps the editable settings of one module type (a five-character Bluetooth name, a
''' four-character Bluetooth password and two L88 switch values) in three places: the mbc80 record
''' of the current ModulGlobal entry, the form controls, and hex text in that entry's SYS_ARRAY.
''' mbc80_init fills defaults and sets the module's IO range, mbc80_parameter_fill decodes SYS_ARRAY
''' into the record, and mbc80_tabpage_Werte_Show copies the record into the controls. Each Set
''' handler copies one edited group back into the record, locks the other groups and stores that
''' group in FLAG_Prog_Index. mbc80_Update reads FLAG_Prog_Index to encode and send only that group,
''' and mbc80_tabpage_aktivieren unlocks the controls again according to the module's hardware and
''' software version.
''' </summary>
Module mbc_80_md
    'Module mbc_80_md
    '
    'Diese Datei enthält alle allgemeinen Modul spezifischen Programmierungen für das Modul mbc_80.
    '
    '----------------------------------------------------------

    'Zugriff auf das Array MODUL ist nicht mehr über die Konstante der mbc_ALLG sondern über die des jeweiligen Moduls charakterisiert.
    'Benötigte Konstanten um auf das Array MODUL zuzugreifen werden an dieser Stelle festgelegt.


    Public MBC_80_START = MBC_S_GENPURP
    ''' <summary>
    ''' The byte map is built from relative offsets: the password occupies START to START+3, the
    ''' name START+4 to START+8, and the two switch bytes START+9 and START+10, so MBC_80_ENDE is
    ''' START+10. These untyped fields are initialised in declaration order, so each one must follow
    ''' the fields it adds up.
    ''' </summary>
    Public MBC_80_L_BT_PW = 4
    Public MBC_80_S_BT_PW = MBC_S_GENPURP

    ''' <summary>
    ''' Alias of the password start, used as the first index by mbc80_Update and
    ''' mbc80_parameter_fill.
    ''' </summary>
    Public MBC_80_BT_PW = MBC_80_S_BT_PW
    Public MBC_80_L_BT_NAME = 5
    ''' <summary>
    ''' The name starts right after the four password bytes.
    ''' </summary>
    Public MBC_80_S_BT_NAME = MBC_80_L_BT_PW + MBC_80_S_BT_PW
    Public MBC_80_BT_Name = MBC_80_S_BT_NAME

    Public MBC_80_L_L88_SW = 2
    ''' <summary>
    ''' The switch bytes start right after the five name bytes.
    ''' </summary>
    Public MBC_80_S_L88_SW = MBC_80_L_BT_NAME + MBC_80_S_BT_NAME
    Public MBC_80_L88_SW_1 = MBC_80_S_L88_SW
    Public MBC_80_L88_SW_2 = MBC_80_S_L88_SW + 1
    ''' <summary>
    ''' Last byte of the range; mbc80_init stores it as ModulIOEnde of entry 0.
    ''' </summary>
    Public MBC_80_ENDE = MBC_80_L_L88_SW + MBC_80_S_L88_SW - 1

    ''' <summary>
    ''' Block identifiers passed as the third argument of COMUpdateStart, one per group.
    ''' </summary>
    Public EE_BT_Passwort = "0A"
    Public EE_BT_Name = "0B"
    Public EE_L88_SW = "0C"

    ''' <summary>
    ''' Values that the Set handlers store in FLAG_Prog_Index and that mbc80_Update compares to
    ''' choose which block to encode and send.
    ''' </summary>
    Private PROG_INDEX_BTPWD = 1
    Private PROG_INDEX_BTName = 2
    Private PROG_INDEX_L88SW = 3

    '#############################################################################################################
    '#############################################################################################################
    'Initialisiert die Opjekteigenschaften und weitere Modulparameter des Modules mbc_80
    Sub mbc80_init()

        ' Every entry from 0 to MaxNr gets the same default name and password characters and the
        ' S88 code from CS2_S88_Kenner; L88SW_1 and L88SW_2 are not set here.
        For i = 0 To MaxNr

            With ModulGlobal(TypNr_mbc80, i)
                .mbc80.BTName_0 = "M"
                .mbc80.BTName_1 = "B"
                .mbc80.BTName_2 = "C"
                .mbc80.BTName_3 = "A"
                .mbc80.BTName_4 = "M"

                .mbc80.BTPWD_0 = "1"
                .mbc80.BTPWD_1 = "2"
                .mbc80.BTPWD_2 = "3"
                .mbc80.BTPWD_3 = "4"

                .mbc80.S88AK = CS2_S88_Kenner
            End With

        Next

        ' Only entry 0 receives the active flag, image, IO range and version texts; mbc80_Update
        ' reads ModulIOEnde from entry 0 when it refreshes.
        With ModulGlobal(TypNr_mbc80, 0)
            .ModulIsActive = True

            .ModulImage = My.Resources.img_mbc_80

            .ModulIOStart = MBC_80_START
            .ModulIOEnde = MBC_80_ENDE

            .ModulDatum = "17.02.01"
            .ModulSoftware = "1.05"
        End With
    End Sub
    '#############################################################################################################
    '#############################################################################################################
    'Sperren der mbc_80 bezogenen Eingabefelder, in Abhängigkeit von Bytepositionen der Module
    Sub mbc80_tabpage_sperren(ByVal block As Integer)

        ' Each case locks the two groups other than the one being edited, so only one group can
        ' hold pending changes, matching mbc80_Update, which sends only the group named by
        ' FLAG_Prog_Index. Values other than 0, 1 and 2 change nothing, and nothing here
        ' re-enables controls; that is left to mbc80_tabpage_aktivieren.
        Select Case block
            ' Called by mbc80_tabpage_NameSet, so the name field stays editable.
            Case 0
                'Übergebener Wert 0 - Eingabefeld Bluetooth Passwort wird geblockt
                frmMain.txt_mbc80_Passwort.Enabled = False
                frmMain.nud_mbc80_SW1.Enabled = False
                frmMain.nud_mbc80_SW2.Enabled = False
            ' Called by mbc80_tabpage_PWDSet, so the password field stays editable.
            Case 1
                'Übergebener Wert 1 - Eingabefeld Bluetooth Name wird geblockt
                frmMain.txt_mbc80_Name.Enabled = False
                frmMain.nud_mbc80_SW1.Enabled = False
                frmMain.nud_mbc80_SW2.Enabled = False
            ' Called by mbc80_tabpage_GFPSWSet, so only the switch inputs stay editable.
            Case 2
                frmMain.txt_mbc80_Name.Enabled = False
                frmMain.txt_mbc80_Passwort.Enabled = False
        End Select

    End Sub
    '#############################################################################################################
    '#############################################################################################################
    'Spezielle Projekt abhängiges Aktivieren von Bedienelementen in Abhängigkeit von Modulparametern
    '
    'Achtung! mbc80 bezogenen Eingabefelder müssen an dieser Stelle wieder frei geschaltet werden
    Sub mbc80_tabpage_aktivieren()

        ' HW and SW are compared as strings, character by character, not as numbers; for example
        ' SW "2.05" against "3.00" already differs at the first character and fails, so the
        ' Bluetooth fields are enabled. When either test passes, the Bluetooth group is locked and
        ' a status image is chosen.
        If ModulGlobal(AktTyp, AktNr).ModulHW > "21.00.00" Or ModulGlobal(AktTyp, AktNr).ModulSW >= "3.00" Then

            frmMain.gb_mbc80_BT.Enabled = False
            frmMain.txt_mbc80_Name.Enabled = False
            frmMain.txt_mbc80_Name.BackColor = Color.White
            frmMain.txt_mbc80_Passwort.Enabled = False
            frmMain.txt_mbc80_Passwort.BackColor = Color.White

            ' Hardware is tested first, so a module meeting both tests gets the image for the
            ' newer hardware.
            If ModulGlobal(AktTyp, AktNr).ModulHW > "21.00.00" Then
                frmMain.pic_Status_Decoder.Image = My.Resources.img_mbc_80_neu
            ElseIf ModulGlobal(AktTyp, AktNr).ModulSW >= "3.00" Then
                frmMain.pic_Status_Decoder.Image = My.Resources.img_mbc_80_wlan
            Else
                frmMain.pic_Status_Decoder.Image = My.Resources.img_mbc_80
            End If

        Else

            frmMain.gb_mbc80_BT.Enabled = True
            frmMain.txt_mbc80_Name.Enabled = True
            frmMain.txt_mbc80_Name.BackColor = Color.White
            frmMain.txt_mbc80_Passwort.Enabled = True
            frmMain.txt_mbc80_Passwort.BackColor = Color.White

        End If

        ' The switch inputs are unlocked in every case, undoing mbc80_tabpage_sperren for them.
        frmMain.nud_mbc80_SW1.Enabled = True
        frmMain.nud_mbc80_SW2.Enabled = True
        frmMain.nud_mbc80_SW1.BackColor = Color.White
        frmMain.nud_mbc80_SW2.BackColor = Color.White

    End Sub
    '#############################################################################################################
    '#############################################################################################################
    'Projekt spezifische Verarbeitung der Eingaben für die protokollabhängigen Daten BT-Name
    Sub mbc80_tabpage_NameSet()
        'Projekt spezifische Verarbeitung der Eingaben für den Bluetooth Namen

        If FLAG_Edit_Enable = True Then

            ' Marks the name as the pending group; mbc80_Update reads this to choose the name
            ' block.
            FLAG_Prog_Index = PROG_INDEX_BTName

            mbc80_tabpage_sperren(0)

            ' Only a name of exactly five characters is copied into the record and enables the
            ' third button argument; any other length leaves the stored characters unchanged. Mid
            ' takes one character at a 1-based position, so "ABCDE" gives "A" to BTName_0 and "E"
            ' to BTName_4.
            If Len(frmMain.txt_mbc80_Name.Text) = 5 Then
                frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

                ModulGlobal(AktTyp, AktNr).mbc80.BTName_0 = Mid(frmMain.txt_mbc80_Name.Text, 1, 1)
                ModulGlobal(AktTyp, AktNr).mbc80.BTName_1 = Mid(frmMain.txt_mbc80_Name.Text, 2, 1)
                ModulGlobal(AktTyp, AktNr).mbc80.BTName_2 = Mid(frmMain.txt_mbc80_Name.Text, 3, 1)
                ModulGlobal(AktTyp, AktNr).mbc80.BTName_3 = Mid(frmMain.txt_mbc80_Name.Text, 4, 1)
                ModulGlobal(AktTyp, AktNr).mbc80.BTName_4 = Mid(frmMain.txt_mbc80_Name.Text, 5, 1)

            Else
                frmMain.Register_Modul_Buttons_Enable(False, True, False, False, False, False)

            End If
            ' The wheat background marks the field as edited but not yet sent;
            ' mbc80_tabpage_aktivieren sets it back to white.
            frmMain.txt_mbc80_Name.BackColor = Color.Wheat

        End If

    End Sub
    '#############################################################################################################
    '#############################################################################################################
    'Projekt spezifische Verarbeitung der Eingaben für die protokollabhängigen Daten BT-Passwort
    Sub mbc80_tabpage_PWDSet()
        'Projekt spezifische Verarbeitung der Eingaben für das Bluetooth Passwort

        If FLAG_Edit_Enable = True Then

            ' Same pattern as the name handler, for the four-character password.
            FLAG_Prog_Index = PROG_INDEX_BTPWD

            mbc80_tabpage_sperren(1)

            ' A length other than four leaves BTPWD_0 to BTPWD_3 unchanged and calls the button
            ' routine with its third argument False.
            If Len(frmMain.txt_mbc80_Passwort.Text) = 4 Then

                frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

                ModulGlobal(AktTyp, AktNr).mbc80.BTPWD_0 = Mid(frmMain.txt_mbc80_Passwort.Text, 1, 1)
                ModulGlobal(AktTyp, AktNr).mbc80.BTPWD_1 = Mid(frmMain.txt_mbc80_Passwort.Text, 2, 1)
                ModulGlobal(AktTyp, AktNr).mbc80.BTPWD_2 = Mid(frmMain.txt_mbc80_Passwort.Text, 3, 1)
                ModulGlobal(AktTyp, AktNr).mbc80.BTPWD_3 = Mid(frmMain.txt_mbc80_Passwort.Text, 4, 1)

            Else
                frmMain.Register_Modul_Buttons_Enable(False, True, False, False, False, False)

            End If
            frmMain.txt_mbc80_Passwort.BackColor = Color.Wheat

        End If

    End Sub
    '#############################################################################################################
    '#############################################################################################################
    'Projekt spezifische Verarbeitung der Eingaben für die protokollabhängigen Daten L88-Schalter
    Sub mbc80_tabpage_GFPSWSet()
        'Projekt spezifische Verarbeitung der Eingaben für die L88-Schalterwerte

        If FLAG_Edit_Enable = True Then

            ' Unlike name and password there is no length check, so the button call always passes
            ' True as third argument and both values are stored.
            FLAG_Prog_Index = PROG_INDEX_L88SW

            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

            mbc80_tabpage_sperren(2)

            ' NumericUpDown.Value is a Decimal and is converted implicitly to the Integer fields.
            ModulGlobal(AktTyp, AktNr).mbc80.L88SW_1 = frmMain.nud_mbc80_SW1.Value
            ModulGlobal(AktTyp, AktNr).mbc80.L88SW_2 = frmMain.nud_mbc80_SW2.Value

            frmMain.nud_mbc80_SW1.BackColor = Color.Wheat
            frmMain.nud_mbc80_SW2.BackColor = Color.Wheat

        End If

    End Sub
    '#############################################################################################################
    '#############################################################################################################
    'Allgemeine Projekt spezifische Rückschreibung in die Eingabeelemente.
    Sub mbc80_tabpage_Werte_Show()

        ' Name and password are rebuilt by joining the single characters; a failure shows a
        ' message, and the later blocks still run. The message box result is not used.
        Try
            frmMain.txt_mbc80_Passwort.Text = ModulGlobal(AktTyp, AktNr).mbc80.BTPWD_0 & ModulGlobal(AktTyp, AktNr).mbc80.BTPWD_1 & ModulGlobal(AktTyp, AktNr).mbc80.BTPWD_2 & ModulGlobal(AktTyp, AktNr).mbc80.BTPWD_3
            frmMain.txt_mbc80_Name.Text = ModulGlobal(AktTyp, AktNr).mbc80.BTName_0 & ModulGlobal(AktTyp, AktNr).mbc80.BTName_1 & ModulGlobal(AktTyp, AktNr).mbc80.BTName_2 & ModulGlobal(AktTyp, AktNr).mbc80.BTName_3 & ModulGlobal(AktTyp, AktNr).mbc80.BTName_4
        Catch ex As Exception
            MsgBox("Beim Datenimport ist leider ein Fehler aufgetreten. Bitte versuchen Sie es noch einmal!", MsgBoxStyle.OkCancel)
        End Try

        Try
            ' S88AK holds text such as "&H" followed by hex digits, as built by
            ' mbc80_parameter_fill; Val reads the &H prefix as hexadecimal, so "&H002A" shows as
            ' 42. If conversion fails, 1 is shown.
            frmMain.txt_mbc80_AK.Text = Val(ModulGlobal(AktTyp, AktNr).mbc80.S88AK)
        Catch ex As Exception
            frmMain.txt_mbc80_AK.Text = 1
        End Try

        Try
            ' A value outside the control's Minimum and Maximum makes the assignment throw, and
            ' the fallback 1 (0 for the second switch) is shown instead.
            frmMain.nud_mbc80_SW1.Value = ModulGlobal(AktTyp, AktNr).mbc80.L88SW_1
        Catch ex As Exception
            frmMain.nud_mbc80_SW1.Value = 1
        End Try

        Try
            frmMain.nud_mbc80_SW2.Value = ModulGlobal(AktTyp, AktNr).mbc80.L88SW_2
        Catch ex As Exception
            frmMain.nud_mbc80_SW2.Value = 0
        End Try


        frmMain.Register_Modul_Aktorstellung_Show()

    End Sub
    '#############################################################################################################
    '#############################################################################################################
    'Modul spezifischen Konstanten einstellen! Soll an sehr vielen Stellen redundante Codierungen vermeiden
    'Konfigurationsdaten zum Update versenden.
    'Bitte nur nutzen wenn mehr als ein Byte zu versenden ist
    Sub mbc80_Update()
        ' Block_Start and Block_Ende are both inside the range sent: five entries for the name,
        ' four for the password, two for the switches.
        Dim Block_Start = 0
        Dim Block_Ende = 0
        Dim Block_String = ""
        Dim value As Integer

        'Spezifische Einstellung des Byteblocks zum Versenden der Daten
        If FLAG_Prog_Index = PROG_INDEX_BTName Then
            'Projekt spezifische Konstanten einstellen! Soll an sehr vielen Stellen redundante Codierungen vermeiden

            Block_Start = MBC_80_BT_Name
            Block_Ende = MBC_80_BT_Name + 4
            Block_String = EE_BT_Name

            ' The controls are unlocked before the confirmation dialog, so they are free again
            ' whether or not the user agrees.
            mbc80_tabpage_aktivieren()

            value = MsgBox("Die Änderungen an der Bluetooth-Einstellung haben zur Folge, dass das Modul nach einem Neustart neu mit dem PC gekoppelt werden muss. Sind Sie damit einverstanden?", MsgBoxStyle.YesNo, "FENVEZO - Bluetooth")
            ' 6 is the value MsgBox returns for Yes. On Yes each name character's code from Asc is
            ' passed to FormHEX with width 2, and mbc80_parameter_fill later parses these entries
            ' as hexadecimal.
            If value = 6 Then
                ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_Name) = FormHEX("0", 2, Asc(ModulGlobal(AktTyp, AktNr).mbc80.BTName_0))
                ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_Name + 1) = FormHEX("0", 2, Asc(ModulGlobal(AktTyp, AktNr).mbc80.BTName_1))
                ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_Name + 2) = FormHEX("0", 2, Asc(ModulGlobal(AktTyp, AktNr).mbc80.BTName_2))
                ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_Name + 3) = FormHEX("0", 2, Asc(ModulGlobal(AktTyp, AktNr).mbc80.BTName_3))
                ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_Name + 4) = FormHEX("0", 2, Asc(ModulGlobal(AktTyp, AktNr).mbc80.BTName_4))
            Else
                ' On No, COMRefreshStart is started for MBC_ALLG_START up to entry 0's
                ' ModulIOEnde, and the sub returns before COMUpdateStart, so this block is not
                ' sent.
                frmMain.COMRefreshStart(MBC_ALLG_START, ModulGlobal(AktTyp, 0).ModulIOEnde)
                Exit Sub
            End If

        End If

        If FLAG_Prog_Index = PROG_INDEX_BTPWD Then
            'Projekt spezifische Konstanten einstellen! Soll an sehr vielen Stellen redundante Codierungen vermeiden

            Block_Start = MBC_80_BT_PW
            Block_Ende = MBC_80_BT_PW + 3
            Block_String = EE_BT_Passwort

            mbc80_tabpage_aktivieren()

            value = MsgBox("Die Änderungen an der Bluetooth-Einstellung haben zur Folge, dass das Modul nach einem Neustart neu mit dem PC gekoppelt werden muss. Sind Sie damit einverstanden?", MsgBoxStyle.YesNo, "FENVEZO - Bluetooth")
            ' Same confirmation as for the name; Yes writes the four password character codes at
            ' START to START+3.
            If value = 6 Then
                ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_PW) = FormHEX("0", 2, Asc(ModulGlobal(AktTyp, AktNr).mbc80.BTPWD_0))
                ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_PW + 1) = FormHEX("0", 2, Asc(ModulGlobal(AktTyp, AktNr).mbc80.BTPWD_1))
                ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_PW + 2) = FormHEX("0", 2, Asc(ModulGlobal(AktTyp, AktNr).mbc80.BTPWD_2))
                ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_PW + 3) = FormHEX("0", 2, Asc(ModulGlobal(AktTyp, AktNr).mbc80.BTPWD_3))
            Else
                frmMain.COMRefreshStart(MBC_ALLG_START, ModulGlobal(AktTyp, 0).ModulIOEnde)
                Exit Sub
            End If

        End If

        ' The switch block has no confirmation; both values go through FormHEX and the two entries
        ' from MBC_80_L88_SW_1 are sent.
        If FLAG_Prog_Index = PROG_INDEX_L88SW Then
            'Projekt spezifische Konstanten einstellen! Soll an sehr vielen Stellen redundante Codierungen vermeiden

            Block_Start = MBC_80_L88_SW_1
            Block_Ende = MBC_80_L88_SW_1 + 1
            Block_String = EE_L88_SW

            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_L88_SW_1) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc80.L88SW_1)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_L88_SW_2) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc80.L88SW_2)

            mbc80_tabpage_aktivieren()

        End If

        ' Reached only when no confirmation was declined; sends the block chosen above with its
        ' identifier.
        frmMain.COMUpdateStart(Block_Start, Block_Ende, Block_String)

    End Sub
    '#############################################################################################################
    '#############################################################################################################
    'Modul spezifischen Konstanten einstellen! Soll an sehr vielen Stellen redundante Codierungen vermeiden
    'Konfigurationsdaten zum Füllen der Parameter lesen.
    Sub mbc80_parameter_fill()

        ' Reverse of mbc80_Update: each SYS_ARRAY entry is hex text, CInt("&H" & entry) turns it
        ' into a code and Chr into a character, so "41" becomes 65 and then "A". An entry that is
        ' not valid hex makes CInt throw, and nothing here catches it.
        With ModulGlobal(AktTyp, AktNr).mbc80
            'Projekt spezifische Konstanten einstellen! Soll an sehr vielen Stellen redundante Codierungen vermeiden

            .BTName_0 = Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_Name)))
            .BTName_1 = Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_Name + 1)))
            .BTName_2 = Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_Name + 2)))
            .BTName_3 = Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_Name + 3)))
            .BTName_4 = Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_Name + 4)))

            .BTPWD_0 = Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_PW)))
            .BTPWD_1 = Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_PW + 1)))
            .BTPWD_2 = Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_PW + 2)))
            .BTPWD_3 = Chr(CInt("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_BT_PW + 3)))

            ' The access code is kept as a hex literal string joined from the high and low
            ' entries; for example "&H" & "00" & "2A" gives "&H002A", which
            ' mbc80_tabpage_Werte_Show converts with Val.
            .S88AK = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_AK_H) & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_AK_L)

            ' Convert.ToInt32 with base 16 parses the switch entries directly, so "0A" gives 10.
            .L88SW_1 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_L88_SW_1), 16)
            .L88SW_2 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_80_L88_SW_2), 16)

        End With


    End Sub
    '#############################################################################################################
    '#############################################################################################################
    Structure mbc80_s

        'Parameter für das mbc80 Modul

        Dim BTName_0 As String  'In diesen Variablen wird der KompletteBluetootname gespeichert
        ''' <summary>
        ''' Each field holds one character; mbc80_Update takes its code with Asc, and
        ''' mbc80_parameter_fill restores it with Chr.
        ''' </summary>
        Dim BTName_1 As String  'in 5 Einzelzeichen zerteilt
        Dim BTName_2 As String
        Dim BTName_3 As String
        Dim BTName_4 As String

        Dim BTPWD_0 As String   'In diesen Variablen wird das kompl. Bluetooth Passwort gespeichert in 4 Einzelzeichen
        Dim BTPWD_1 As String
        Dim BTPWD_2 As String
        Dim BTPWD_3 As String

        ''' <summary>
        ''' Filled from the switch inputs and from SYS_ARRAY, and written back through FormHEX by
        ''' mbc80_Update.
        ''' </summary>
        Dim L88SW_1 As Integer 'z1
        Dim L88SW_2 As Integer 'z1

        Dim S88AK As String

    End Structure

End Module
