''' <summary>
''' Keeps the per-instance settings of one module type in a structure and mirrors them into a string
''' array of hex entries, with the index layout set by the constants. mbc84_init fills every
''' instance with defaults and sets the device properties on instance 0. When FLAG_Edit_Enable is
''' True, a *Set method does four things: it records the block being programmed in FLAG_Prog_Index,
''' locks the form controls outside that block, stores the new value and tints the field.
''' mbc84_Update then re-enables the form, writes that block into SYS_ARRAY and passes its index
''' range and EE code to COMUpdateStart. mbc84_parameter_fill copies SYS_ARRAY back into the
''' structure, and mbc84_tabpage_Werte_Show copies the structure into the form. Apart from
''' mbc84_init, the data methods work on ModulGlobal(AktTyp, AktNr), so both must point at the right
''' instance first.
''' </summary>
Module mbc_84_md

    ''' <summary>
    ''' Settings of one module instance. MMAddr is a string with a two-character hex prefix. The
    ''' servo limits and step values are integers that mbc84_Update turns into hex entries of
    ''' SYS_ARRAY.
    ''' </summary>
    Structure mbc84_s
        ''' <summary>
        ''' Only mbc84_parameter_fill sets this, from the entry at MBC_84_MM with an "&amp;H"
        ''' prefix. No method here writes it back.
        ''' </summary>
        Dim MMValue As String
        Dim MMAddr As String
        Dim MMRueck As Integer
        Dim MMServo_L1 As Integer
        Dim MMServo_L2 As Integer
        Dim MMServo_L3 As Integer
        Dim MMServo_L4 As Integer
        Dim MMServo_R1 As Integer
        Dim MMServo_R2 As Integer
        Dim MMServo_R3 As Integer
        Dim MMServo_R4 As Integer
        ''' <summary>
        ''' mbc84_parameter_fill reads this from offset 8 of the servo block. Neither mbc84_init nor
        ''' mbc84_Update sets it.
        ''' </summary>
        Dim MMServo_Center As Integer
        Dim MMServo_1VZ As Integer
        Dim MMServo_2VZ As Integer
        Dim MMServo_3VZ As Integer
        Dim MMServo_4VZ As Integer
        ''' <summary>
        ''' mbc84_tabpage_Servos_Show sets this to the SYS_ARRAY start index of one channel's
        ''' 240-entry slice before frmServo opens.
        ''' </summary>
        Dim MMServo_S_Weg As Integer
        Dim MMServo_Steps As Integer
    End Structure

    'Strukturbelegung

    'Konstante
    Public MBC_84_START = MBC_S_GENPURP
    ''' <summary>
    ''' Layout of this type's SYS_ARRAY section: each S_ constant is a start index and each L_
    ''' constant a length. The first block has four entries starting at MBC_S_GENPURP: address high,
    ''' address low, the MM value and the Rueck value.
    ''' </summary>
    Public MBC_84_L_MM = 4
    Public MBC_84_S_MM = MBC_S_GENPURP
    Public MBC_84_MM_H = MBC_84_S_MM
    Public MBC_84_MM_L = MBC_84_S_MM + 1
    Public MBC_84_MM = MBC_84_S_MM + 2
    Public MBC_84_RUECK = MBC_84_S_MM + 3
    ''' <summary>
    ''' Servo block of 13 entries right after the first block. Offsets 0 to 7 hold the left/right
    ''' pairs of channels 1 to 4, offset 8 the center value, and offsets 9 to 12 the step values of
    ''' channels 1 to 4.
    ''' </summary>
    Public MBC_84_L_SVMAX = 13
    Public MBC_84_S_SVMAX = MBC_84_L_MM + MBC_84_S_MM
    Public MBC_84_SVMAX = MBC_84_S_SVMAX
    ''' <summary>
    ''' Path block of 960 entries, which mbc84_tabpage_Servos_Show splits into four slices of 240.
    ''' It starts 4 + 13 = 17 entries after MBC_S_GENPURP.
    ''' </summary>
    Public MBC_84_L_SVWEG = 960
    Public MBC_84_S_SVWEG = MBC_84_L_SVMAX + MBC_84_S_SVMAX
    Public MBC_84_SVWEG = MBC_84_S_SVWEG
    ''' <summary>
    ''' Last index of the section. With MBC_S_GENPURP = G, the path block starts at G + 17, so this
    ''' is G + 17 + 960 - 1 = G + 976. mbc84_init reports START..ENDE as the module's IO range.
    ''' </summary>
    Public MBC_84_ENDE = MBC_84_L_SVWEG + MBC_84_S_SVWEG - 1

    'Konstanten eeprom
    Public EE_84_MMAddr = "0A"
    ''' <summary>
    ''' EE codes that mbc84_Update passes as the third argument to COMUpdateStart. EE_84_MMAddr,
    ''' EE_84_SERVOSMAX and EE_84_RUECK each go with the block of matching name.
    ''' </summary>
    Public EE_84_AKTOR = "0B"
    Public EE_84_SERVOSMAX = "0C"
    Public EE_84_SERVOSWEG = "0D"
    Public EE_84_RUECK = "0E"

    ''' <summary>
    ''' Values the *Set methods store in the shared FLAG_Prog_Index. mbc84_Update compares against
    ''' them to choose the block to send.
    ''' </summary>
    Private PROG_INDEX_MMAddr = 0
    Private PROG_INDEX_MMRueck = 1
    Private PROG_INDEX_SERVOMAX = 2
    Private PROG_INDEX_SERVOWEG = 3

    ''' <summary>
    ''' Defaults that mbc84_init copies into every instance. MM_New is also the fallback address in
    ''' mbc84_tabpage_Werte_Show; its "&amp;H" prefix makes Val read it as hexadecimal.
    ''' </summary>
    Private MM_New As String = "&H33FC"
    Private MMRueck_New As Integer = 0
    Private MMServo_L_New As Integer = 0
    Private MMServo_R_New As Integer = 0
    Private MMServo_VZ_New As Integer = 0
    Private MMServo_Steps_New As Integer = 120
    Private MMServo_S_Weg_New As Integer = 0

    ''' <summary>
    ''' Resets the settings of every instance from 0 to MaxNr, then sets the device properties on
    ''' instance 0 of this type only. MMValue and MMServo_Center are left unchanged.
    ''' </summary>
    Sub mbc84_init()
        Dim count, lauf As Integer

        For count = 0 To MaxNr

            With ModulGlobal(TypNr_mbc84, count).mbc84
                .MMAddr = MM_New
                .MMRueck = MMRueck_New
                .MMServo_L1 = MMServo_L_New
                .MMServo_L2 = MMServo_L_New
                .MMServo_L3 = MMServo_L_New
                .MMServo_L4 = MMServo_L_New
                .MMServo_R1 = MMServo_R_New
                .MMServo_R2 = MMServo_R_New
                .MMServo_R3 = MMServo_R_New
                .MMServo_R4 = MMServo_R_New
                .MMServo_1VZ = MMServo_VZ_New
                .MMServo_2VZ = MMServo_VZ_New
                .MMServo_3VZ = MMServo_VZ_New
                .MMServo_4VZ = MMServo_VZ_New
                .MMServo_Steps = MMServo_Steps_New
                .MMServo_S_Weg = MMServo_S_Weg_New
            End With

        Next

        'Geraeteeigenschaften
        With ModulGlobal(TypNr_mbc84, 0)

            'Fertigung
            .ModulIsActive = True
            .ModulImage = My.Resources.img_mbc_84
            ' The IO range spans all three SYS_ARRAY blocks defined above.
            .ModulIOStart = MBC_84_START
            .ModulIOEnde = MBC_84_ENDE


            'User
            For lauf = 1 To 8
                .ModulRMImageOn(lauf) = True
            Next
            .ModulKeyboard = True

            .ModulDatum = "18.02.03"
            .ModulSoftware = "1.00"
        End With

    End Sub

    ''' <summary>
    ''' Always disables the four path buttons. It then disables every input field except one group
    ''' chosen by block: 0 leaves the servo limit and step fields editable, 1 the address field, 3
    ''' the Rueck field, and 2 leaves none. Any other value disables only the buttons. The fields
    ''' each branch disables define the mapping.
    ''' </summary>
    Sub mbc84_tabpage_sperren(ByVal block As Integer)

        'gemeinsame elemente
        frmMain.btn_mbc84_Weg_CH1.Enabled = False
        frmMain.btn_mbc84_Weg_CH2.Enabled = False
        frmMain.btn_mbc84_Weg_CH3.Enabled = False
        frmMain.btn_mbc84_Weg_CH4.Enabled = False

        ' Used by mbc84_tabpage_ServoSet.
        If block = 0 Then 'MM_Addr
            frmMain.nud_mbc84_MMAddr.Enabled = False
            frmMain.nud_mbc84_Rueck.Enabled = False
        End If

        ' Used by mbc84_tabpage_AddrSet; nud_mbc84_MMAddr stays enabled.
        If block = 1 Then 'Servo MAX
            frmMain.nud_mbc84_Rueck.Enabled = False

            frmMain.nud_mbc84_Links_CH1.Enabled = False
            frmMain.nud_mbc84_Rechts_CH1.Enabled = False

            frmMain.nud_mbc84_Links_CH2.Enabled = False
            frmMain.nud_mbc84_Rechts_CH2.Enabled = False

            frmMain.nud_mbc84_Links_CH3.Enabled = False
            frmMain.nud_mbc84_Rechts_CH3.Enabled = False

            frmMain.nud_mbc84_Links_CH4.Enabled = False
            frmMain.nud_mbc84_Rechts_CH4.Enabled = False

            frmMain.nud_mbc84_Step_CH1.Enabled = False
            frmMain.nud_mbc84_Step_CH2.Enabled = False
            frmMain.nud_mbc84_Step_CH3.Enabled = False
            frmMain.nud_mbc84_Step_CH4.Enabled = False


        End If


        ' Used by mbc84_tabpage_ServoWeg; nothing stays editable.
        If block = 2 Then 'Servo WEG
            frmMain.nud_mbc84_MMAddr.Enabled = False
            frmMain.nud_mbc84_Rueck.Enabled = False
            frmMain.nud_mbc84_Links_CH1.Enabled = False
            frmMain.nud_mbc84_Rechts_CH1.Enabled = False

            frmMain.nud_mbc84_Links_CH2.Enabled = False
            frmMain.nud_mbc84_Rechts_CH2.Enabled = False

            frmMain.nud_mbc84_Links_CH3.Enabled = False
            frmMain.nud_mbc84_Rechts_CH3.Enabled = False

            frmMain.nud_mbc84_Links_CH4.Enabled = False
            frmMain.nud_mbc84_Rechts_CH4.Enabled = False

            frmMain.nud_mbc84_Step_CH1.Enabled = False
            frmMain.nud_mbc84_Step_CH2.Enabled = False
            frmMain.nud_mbc84_Step_CH3.Enabled = False
            frmMain.nud_mbc84_Step_CH4.Enabled = False


        End If

        ' Used by mbc84_tabpage_RueckSet; nud_mbc84_Rueck stays enabled.
        If block = 3 Then 'rueckmeldung
            frmMain.nud_mbc84_MMAddr.Enabled = False

            frmMain.nud_mbc84_Links_CH1.Enabled = False
            frmMain.nud_mbc84_Rechts_CH1.Enabled = False

            frmMain.nud_mbc84_Links_CH2.Enabled = False
            frmMain.nud_mbc84_Rechts_CH2.Enabled = False

            frmMain.nud_mbc84_Links_CH3.Enabled = False
            frmMain.nud_mbc84_Rechts_CH3.Enabled = False

            frmMain.nud_mbc84_Links_CH4.Enabled = False
            frmMain.nud_mbc84_Rechts_CH4.Enabled = False

            frmMain.nud_mbc84_Step_CH1.Enabled = False
            frmMain.nud_mbc84_Step_CH2.Enabled = False
            frmMain.nud_mbc84_Step_CH3.Enabled = False
            frmMain.nud_mbc84_Step_CH4.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Undoes mbc84_tabpage_sperren and the Wheat marking of the *Set methods by enabling every
    ''' field and button and turning every field white again. mbc84_Update calls it for each block
    ''' it sends.
    ''' </summary>
    Sub mbc84_tabpage_aktivieren()

        'gemeinsame elemente

        frmMain.nud_mbc84_MMAddr.Enabled = True
        frmMain.nud_mbc84_MMAddr.BackColor = Color.White

        frmMain.nud_mbc84_Rueck.Enabled = True
        frmMain.nud_mbc84_Rueck.BackColor = Color.White

        frmMain.nud_mbc84_Links_CH1.Enabled = True
        frmMain.nud_mbc84_Links_CH1.BackColor = Color.White

        frmMain.nud_mbc84_Rechts_CH1.Enabled = True
        frmMain.nud_mbc84_Rechts_CH1.BackColor = Color.White

        frmMain.nud_mbc84_Links_CH2.Enabled = True
        frmMain.nud_mbc84_Links_CH2.BackColor = Color.White

        frmMain.nud_mbc84_Rechts_CH2.Enabled = True
        frmMain.nud_mbc84_Rechts_CH2.BackColor = Color.White

        frmMain.nud_mbc84_Links_CH3.Enabled = True
        frmMain.nud_mbc84_Links_CH3.BackColor = Color.White

        frmMain.nud_mbc84_Rechts_CH3.Enabled = True
        frmMain.nud_mbc84_Rechts_CH3.BackColor = Color.White

        frmMain.nud_mbc84_Links_CH4.Enabled = True
        frmMain.nud_mbc84_Links_CH4.BackColor = Color.White

        frmMain.nud_mbc84_Rechts_CH4.Enabled = True
        frmMain.nud_mbc84_Rechts_CH4.BackColor = Color.White

        frmMain.nud_mbc84_Step_CH1.Enabled = True
        frmMain.nud_mbc84_Step_CH1.BackColor = Color.White

        frmMain.nud_mbc84_Step_CH2.Enabled = True
        frmMain.nud_mbc84_Step_CH2.BackColor = Color.White

        frmMain.nud_mbc84_Step_CH3.Enabled = True
        frmMain.nud_mbc84_Step_CH3.BackColor = Color.White

        frmMain.nud_mbc84_Step_CH4.Enabled = True
        frmMain.nud_mbc84_Step_CH4.BackColor = Color.White

        frmMain.btn_mbc84_Weg_CH1.Enabled = True
        frmMain.btn_mbc84_Weg_CH2.Enabled = True
        frmMain.btn_mbc84_Weg_CH3.Enabled = True
        frmMain.btn_mbc84_Weg_CH4.Enabled = True


    End Sub

    ''' <summary>
    ''' Handles a change of the address field. If FLAG_Edit_Enable is not True nothing happens.
    ''' Otherwise FLAG_Prog_Index tells mbc84_Update to send the two address entries.
    ''' </summary>
    Sub mbc84_tabpage_AddrSet()

        If FLAG_Edit_Enable = True Then

            'Programmiervorgang kennzeichnen
            FLAG_Prog_Index = PROG_INDEX_MMAddr

            'alle Elemente der Bank 0 sperren
            mbc84_tabpage_sperren(1)

            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)

            'Archiv anpassen
            'ID Bank 1-> 4 Adresse f. Master Module, High , min, 0-3200
            '(Ascii-Wert-12288d+1) ergibt die HEX-Wertigkeit
            '1234h -> ('1'-0+1) = 4643h-3000h+1h = 1644h + Offset 1000h= 2644h
            ModulGlobal(AktTyp, AktNr).mbc84.MMAddr = "&h" & FormHEX("0", 4, frmMain.nud_mbc84_MMAddr.Value)
            ' Wheat marks the field as changed but not yet sent; mbc84_tabpage_aktivieren resets
            ' it.
            frmMain.nud_mbc84_MMAddr.BackColor = Color.Wheat

            ' Each caption is the field value minus 12288 plus n. For example, &H3000 (12288) goes
            ' through Hex and Val unchanged and gives captions 1, 2, 3 and 4.
            ' mbc84_tabpage_Werte_Show repeats this calculation.
            frmMain.txt_mbc84_adr_1.Text = Val("&H" & Hex(frmMain.nud_mbc84_MMAddr.Value)) - 12288 + 1
            frmMain.txt_mbc84_adr_2.Text = Val("&H" & Hex(frmMain.nud_mbc84_MMAddr.Value)) - 12288 + 2
            frmMain.txt_mbc84_adr_3.Text = Val("&H" & Hex(frmMain.nud_mbc84_MMAddr.Value)) - 12288 + 3
            frmMain.txt_mbc84_adr_4.Text = Val("&H" & Hex(frmMain.nud_mbc84_MMAddr.Value)) - 12288 + 4


        End If

    End Sub

    ''' <summary>
    ''' Handles a change of the Rueck field. It uses the same guard and flow as
    ''' mbc84_tabpage_AddrSet, but it locks every group except the Rueck field and selects the
    ''' single Rueck entry for mbc84_Update.
    ''' </summary>
    Sub mbc84_tabpage_RueckSet()

        If FLAG_Edit_Enable = True Then

            'Programmiervorgang kennzeichnen
            FLAG_Prog_Index = PROG_INDEX_MMRueck

            'alle Elemente der Bank 0 sperren
            mbc84_tabpage_sperren(3)

            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)
            'Archiv anpassen
            ModulGlobal(AktTyp, AktNr).mbc84.MMRueck = frmMain.nud_mbc84_Rueck.Value
            frmMain.nud_mbc84_Rueck.BackColor = Color.Wheat

        End If

    End Sub

    ''' <summary>
    ''' Shared handler for the servo limit and step fields. nud is the changed control, and servo is
    ''' the caller's variable, which receives nud.Value through the ByRef parameter. Because both
    ''' are Object and late bound, nud must have Value and BackColor members.
    ''' </summary>
    Sub mbc84_tabpage_ServoSet(ByRef nud As Object, ByRef servo As Object)

        If FLAG_Edit_Enable = True Then

            'Programmiervorgang kennzeichnen
            FLAG_Prog_Index = PROG_INDEX_SERVOMAX

            'alle Elemente der Bank 0 sperren
            mbc84_tabpage_sperren(0)

            frmMain.Register_Modul_Buttons_Enable(False, True, True, False, False, False)
            'Archiv anpassen
            servo = nud.Value
            ' Marks the field as changed until mbc84_Update calls mbc84_tabpage_aktivieren.
            nud.BackColor = Color.Wheat

        End If

    End Sub

    ''' <summary>
    ''' Prepares path editing: it marks the path block in FLAG_Prog_Index and locks every field and
    ''' the path buttons. It stores no value itself.
    ''' </summary>
    Sub mbc84_tabpage_ServoWeg()

        If FLAG_Edit_Enable = True Then

            'Programmiervorgang kennzeichnen
            FLAG_Prog_Index = PROG_INDEX_SERVOWEG

            'alle Elemente der Bank 0 sperren
            mbc84_tabpage_sperren(2)

            ' Unlike the other *Set methods, it passes False for every flag of
            ' Register_Modul_Buttons_Enable.
            frmMain.Register_Modul_Buttons_Enable(False, False, False, False, False, False)

        End If

    End Sub

    ''' <summary>
    ''' Points MMServo_S_Weg at the 240-entry slice for the channel index, then opens frmServo
    ''' modally; ShowDialog returns only after that form closes. For example, index 2 gives
    ''' MBC_84_S_SVWEG + 480, and indexes 0 to 3 cover the 960 path entries.
    ''' </summary>
    Sub mbc84_tabpage_Servos_Show(ByVal index As Integer)

        'zeigt Weg:

        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_S_Weg = MBC_84_S_SVWEG + 240 * index
        frmServo.ShowDialog()

    End Sub

    ''' <summary>
    ''' Copies the current instance's structure into the form fields, then recomputes the four
    ''' address captions from the address field.
    ''' </summary>
    Sub mbc84_tabpage_Werte_Show()

        'Zahlenwerte eintragen:

        'werte aus archiv lesen -> wert eintragen

        Try
            ' Val reads the "&h"-prefixed string as hexadecimal. A NumericUpDown throws when the
            ' value lies outside its Minimum and Maximum, so the catch falls back to the default
            ' address MM_New.
            frmMain.nud_mbc84_MMAddr.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMAddr)
        Catch ex As Exception
            frmMain.nud_mbc84_MMAddr.Value = Val(MM_New)
        End Try
        ' Same fallback for the Rueck field, here to 0.
        Try
            frmMain.nud_mbc84_Rueck.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMRueck)
        Catch ex As Exception
            frmMain.nud_mbc84_Rueck.Value = 0
        End Try

        'definieren der adressen fuer ueberschriften
        frmMain.txt_mbc84_adr_1.Text = Val("&H" & Hex(frmMain.nud_mbc84_MMAddr.Value)) - 12288 + 1
        frmMain.txt_mbc84_adr_2.Text = Val("&H" & Hex(frmMain.nud_mbc84_MMAddr.Value)) - 12288 + 2
        frmMain.txt_mbc84_adr_3.Text = Val("&H" & Hex(frmMain.nud_mbc84_MMAddr.Value)) - 12288 + 3
        frmMain.txt_mbc84_adr_4.Text = Val("&H" & Hex(frmMain.nud_mbc84_MMAddr.Value)) - 12288 + 4

        'definieren der anwenderfelder
        frmMain.nud_mbc84_Links_CH1.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L1)
        frmMain.nud_mbc84_Rechts_CH1.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R1)
        frmMain.nud_mbc84_Step_CH1.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_1VZ)
        frmMain.nud_mbc84_Links_CH2.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L2)
        frmMain.nud_mbc84_Rechts_CH2.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R2)
        frmMain.nud_mbc84_Step_CH2.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_2VZ)
        frmMain.nud_mbc84_Links_CH3.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L3)
        frmMain.nud_mbc84_Rechts_CH3.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R3)
        frmMain.nud_mbc84_Step_CH3.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_3VZ)
        frmMain.nud_mbc84_Links_CH4.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L4)
        frmMain.nud_mbc84_Rechts_CH4.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R4)
        frmMain.nud_mbc84_Step_CH4.Value = Val(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_4VZ)

        frmMain.Register_Modul_Aktorstellung_Show()

    End Sub

    ''' <summary>
    ''' Sends the block chosen by FLAG_Prog_Index. It first copies the structure values into
    ''' SYS_ARRAY as hex strings, then calls COMUpdateStart once with the block's first and last
    ''' index and its EE code. Only the address, servo limit and Rueck indexes have a branch.
    ''' </summary>
    Sub mbc84_Update()

        ' Start and end index in SYS_ARRAY of the block to send; a single entry has both equal.
        Dim Wert_H, Wert_L As Integer
        Dim EE_Nr As String

        'Programmierung auswerten

        Wert_H = 0
        Wert_L = 0
        EE_Nr = ""

        If FLAG_Prog_Index = PROG_INDEX_MMAddr Then
            Wert_H = MBC_84_MM_H
            Wert_L = MBC_84_MM_L
            EE_Nr = EE_84_MMAddr


            'Dialogfunktion updaten
            mbc84_tabpage_aktivieren()

            'Archivfunktion updaten
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_MM_H) = Mid(ModulGlobal(AktTyp, AktNr).mbc84.MMAddr, 3, 2)
            ' With MMAddr as "&h" plus four hex digits, e.g. "&h3400", Mid from position 3 yields
            ' "34" for the high entry and Right yields "00" for the low one. mbc84_parameter_fill
            ' joins them back in the same order.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_MM_L) = Microsoft.VisualBasic.Right(ModulGlobal(AktTyp, AktNr).mbc84.MMAddr, 2)

        End If

        If FLAG_Prog_Index = PROG_INDEX_SERVOMAX Then
            Wert_H = MBC_84_S_SVMAX
            ' The range covers all 13 servo entries, offsets 0 to 12.
            Wert_L = MBC_84_S_SVMAX + MBC_84_L_SVMAX - 1
            EE_Nr = EE_84_SERVOSMAX


            'Dialogfunktion updaten
            mbc84_tabpage_aktivieren()

            'Archivfunktion updaten
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L1)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX + 1) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R1)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX + 2) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L2)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX + 3) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R2)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX + 4) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L3)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX + 5) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R3)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX + 6) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L4)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX + 7) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R4)
            ' Offset 8 is skipped, so the center value already in SYS_ARRAY goes out unchanged
            ' within the range.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX + 9) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_1VZ)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX + 10) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_2VZ)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX + 11) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_3VZ)
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX + 12) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_4VZ)

        End If

        ' Rueck is a single entry, so start and end index are the same.
        If FLAG_Prog_Index = PROG_INDEX_MMRueck Then
            Wert_H = MBC_84_RUECK
            Wert_L = MBC_84_RUECK
            EE_Nr = EE_84_RUECK


            'Dialogfunktion updaten
            mbc84_tabpage_aktivieren()

            'Archivfunktion updaten
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_RUECK) = FormHEX("0", 2, ModulGlobal(AktTyp, AktNr).mbc84.MMRueck)

        End If


        ' Runs after the branches have written SYS_ARRAY, so the range sent already holds the new
        ' values.
        frmMain.COMUpdateStart(Wert_H, Wert_L, EE_Nr)

    End Sub

    ''' <summary>
    ''' Rebuilds the current instance's structure from SYS_ARRAY, reversing mbc84_Update and also
    ''' reading MMValue and the center value. Convert.ToInt32 with base 16 throws a FormatException
    ''' if an entry is not a valid hexadecimal string.
    ''' </summary>
    Sub mbc84_parameter_fill()

        '1. Parameter aktualisieren
        'Archiv ->Parameter füllen
        ModulGlobal(AktTyp, AktNr).mbc84.MMAddr = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_MM_H) & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_MM_L)
        ' MMValue keeps its hex prefix and stays a string, like the address.
        ModulGlobal(AktTyp, AktNr).mbc84.MMValue = "&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_MM)
        ModulGlobal(AktTyp, AktNr).mbc84.MMRueck = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_RUECK), 16)

        ' MBC_84_SVMAX equals MBC_84_S_SVMAX, so these offsets match the ones mbc84_Update writes.
        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L1 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_SVMAX), 16)
        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R1 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_SVMAX + 1), 16)
        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L2 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_SVMAX + 2), 16)
        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R2 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_SVMAX + 3), 16)
        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L3 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_SVMAX + 4), 16)
        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R3 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_SVMAX + 5), 16)
        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L4 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_SVMAX + 6), 16)
        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R4 = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_SVMAX + 7), 16)
        ' Offset 8 is read here, but mbc84_Update never writes it.
        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_Center = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_SVMAX + 8), 16)

        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_1VZ = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_SVMAX + 9), 16)
        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_2VZ = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_SVMAX + 10), 16)
        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_3VZ = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_SVMAX + 11), 16)
        ModulGlobal(AktTyp, AktNr).mbc84.MMServo_4VZ = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_SVMAX + 12), 16)

    End Sub

End Module
