' Turns hex-encoded bus messages into readable monitor text, and applies received bit changes to
' the register values stored for the currently selected module. COMBuildMsgMonitor cuts
' fixed-width hex fields out of a message string at positions taken from definitionen. It writes
' one line of raw fields and appends a decoded line whose layout is chosen by the message ID and
' the data length. COMs88Receive and COMMMReceive do not take the message as a parameter: they
' read the already parsed command in definitionen.Befehl and change the value kept for
' definitionen.AktTyp and definitionen.AktNr, so all three must be set before either is called.
' COMGetPlugged maps a two-character state code to localized text.
Imports System.IO.Ports
Imports System.Resources

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MsgLine1 is overwritten with the raw fields, while MsgLine2 is only appended to, so any text
    ''' the caller already holds in it stays in front. Each field is read with Mid, which returns a
    ''' shorter or empty string rather than failing when Msg is too short.
    ''' </summary>
    Private Sub COMBuildMsgMonitor(ByVal Msg As String, ByRef MsgLine1 As String, ByRef MsgLine2 As String)
        Dim Hash As String
        Dim MsgPrio As String, MsgHashH As String, MsgHashL As String, MsgID As String, MsgDLC As String
        Dim MsgD0 As String, MsgD1 As String, MsgD2 As String, MsgD3 As String, MsgD4 As String, MsgD5 As String, MsgD6 As String, MsgD7 As String
        Dim MsgData As String
        Dim WertDouble As Double

        MsgPrio = Mid(Msg, definitionen.MsgPRIO, 2)
        MsgID = Mid(Msg, definitionen.MsgID, 2)
        MsgHashH = Mid(Msg, definitionen.MsgHashH, 2)
        MsgHashL = Mid(Msg, definitionen.MsgHashL, 2)
        Hash = MsgHashH & MsgHashL
        ' Only the second character of the DLC field is taken, so a DLC of "08" becomes "8"; every
        ' later test such as MsgDLC = "7" relies on this single digit.
        MsgDLC = Mid(Msg, definitionen.MsgDLC + 1, 1)
        MsgD0 = Mid(Msg, definitionen.MsgD0, 2)
        MsgD1 = Mid(Msg, definitionen.MsgD1, 2)
        MsgD2 = Mid(Msg, definitionen.MsgD2, 2)
        MsgD3 = Mid(Msg, definitionen.MsgD3, 2)
        MsgD4 = Mid(Msg, definitionen.MsgD4, 2)
        MsgD5 = Mid(Msg, definitionen.MsgD5, 2)
        MsgD6 = Mid(Msg, definitionen.MsgD6, 2)
        MsgD7 = Mid(Msg, definitionen.MsgD7, 2)
        If Val("&H" & MsgDLC) = 0 Then
            MsgData = " -"
        Else
            ' Data bytes start at position 15 and take three characters each, so DLC 1 gives 3
            ' characters and DLC 8 gives 3 + 3 * 7 = 24.
            MsgData = Mid(Msg, 15, 3 + 3 * (Val("&H" & MsgDLC) - 1))
        End If
        MsgLine1 = "PRIO: " & MsgPrio & " ID: " & MsgID & " HASH: " & Hash & " DLC: " & MsgDLC & " DATEN:" & MsgData & vbNewLine
        ' IDs at or above NachrichtenMax skip every decoder below and get only the "Nicht
        ' implementiert" line.
        If Val("&H" & MsgID) < definitionen.NachrichtenMax Then
            Try
                ' If the name lookup throws, the fallback text is used instead, and the decoders
                ' below still run for the same ID.
                MsgLine2 = MsgLine2 & "             > " & definitionen.Nachrichten(Val("&H" & MsgID))
            Catch ex As Exception
                MsgLine2 = MsgLine2 & "             > Unknown Command"
            End Try
            ' Each decoder tests a pair of consecutive IDs, one even and one odd, that share one
            ' layout; an ID matching no pair keeps only its command name.
            If Val("&H" & MsgID) = &H0 Or Val("&H" & MsgID) = &H1 Then
                MsgLine2 = MsgLine2 & "0x" & MsgD0 & MsgD1 & MsgD2 & MsgD3 & " "
                ' Sub-command byte D4 indexes the name table when it is below the table size; 0x30
                ' and 0x80 have their own names, and any other value adds no name.
                If Val("&H" & MsgD4) < definitionen.NachrichtenSystemBefehleMax Then
                    MsgLine2 = MsgLine2 & definitionen.NachrichtenSystemBefehle(Val("&H" & MsgD4))
                Else
                    If Val("&H" & MsgD4) = &H30 Then
                        MsgLine2 = MsgLine2 & definitionen.NachrichtenSystemBefehle0x30
                    End If
                    If Val("&H" & MsgD4) = &H80 Then
                        MsgLine2 = MsgLine2 & definitionen.NachrichtenSystemBefehle0x80
                    End If
                End If
                ' The width of the value depends on the sub-command: 0x05, 0x08 and 0x0A show one
                ' byte (D5), while 0x06, 0x07 and 0x09 show two bytes (D5 D6).
                If Val("&H" & MsgD4) = &H5 Or Val("&H" & MsgD4) = &H8 Or Val("&H" & MsgD4) = &HA Then
                    MsgLine2 = MsgLine2 & " W: 0x" & MsgD5
                End If
                If Val("&H" & MsgD4) = &H6 Or Val("&H" & MsgD4) = &H7 Or Val("&H" & MsgD4) = &H9 Then
                    MsgLine2 = MsgLine2 & " W: 0x" & MsgD5 & MsgD6
                End If
                ' For 0x0B, DLC 7 prints D5 without the 0x prefix and DLC 8 prints D5 D6 as hex;
                ' for 0x0C only DLC 7 adds a value.
                If Val("&H" & MsgD4) = &HB Then
                    If MsgDLC = "7" Then
                        MsgLine2 = MsgLine2 & " W: " & MsgD5
                    End If
                    If MsgDLC = "8" Then
                        MsgLine2 = MsgLine2 & " W: 0x" & MsgD5 & MsgD6
                    End If
                End If
                If Val("&H" & MsgD4) = &HC Then
                    If MsgDLC = "7" Then
                        MsgLine2 = MsgLine2 & " W: 0x" & MsgD5 & MsgD6
                    End If
                End If
            End If
            ' The layout is chosen by DLC alone: 1, 5 and 6 each have their own, and any other
            ' length adds nothing.
            If Val("&H" & MsgID) = &H2 Or Val("&H" & MsgID) = &H3 Then
                If MsgDLC = "1" Then
                    MsgLine2 = MsgLine2 & "Protokoll-Kennung: 0x" & MsgD0
                End If
                If MsgDLC = "5" Then
                    MsgLine2 = MsgLine2 & "Loc-ID: 0x" & MsgD0 & MsgD1 & MsgD2 & MsgD3 & " "
                    MsgLine2 = MsgLine2 & "Protokoll-Kennung: 0x" & MsgD4
                End If
                If MsgDLC = "6" Then
                    MsgLine2 = MsgLine2 & "Loc-ID: 0x" & MsgD0 & MsgD1 & MsgD2 & MsgD3 & " "
                    MsgLine2 = MsgLine2 & "Range: 0x" & MsgD4 & " "
                    MsgLine2 = MsgLine2 & "ASK: 0x" & MsgD5
                End If
            End If
            If Val("&H" & MsgID) = &H4 Or Val("&H" & MsgID) = &H5 Then
                MsgLine2 = MsgLine2 & "MFX-UID: 0x" & MsgD0 & MsgD1 & MsgD2 & MsgD3 & " "
                MsgLine2 = MsgLine2 & "MFX-SID: 0x" & MsgD4 & MsgD5
            End If
            If Val("&H" & MsgID) = &H6 Or Val("&H" & MsgID) = &H7 Then
                MsgLine2 = MsgLine2 & "MFX-UID: 0x" & MsgD0 & MsgD1 & MsgD2 & MsgD3 & " "
                MsgLine2 = MsgLine2 & "MFX-SID: 0x" & MsgD4 & MsgD5
                If MsgDLC = "7" Then
                    MsgLine2 = MsgLine2 & " ASK: " & MsgD6
                End If
            End If
            If Val("&H" & MsgID) = &H8 Or Val("&H" & MsgID) = &H9 Then
                ' D2 selects the protocol label, and only D3 is printed as the address, in decimal
                ' ("0A" shows 10). Any other D2 prints no address, but the parts after it are
                ' still appended.
                If MsgD2 = "00" Then
                    MsgLine2 = MsgLine2 & "MM-Lok Adresse: " & Val("&H" & MsgD3)
                End If
                If MsgD2 = "08" Then
                    MsgLine2 = MsgLine2 & "SX-Lok Adresse: " & Val("&H" & MsgD3)
                End If
                If MsgD2 = "40" Then
                    MsgLine2 = MsgLine2 & "MFX-Lok Adresse: " & Val("&H" & MsgD3)
                End If
                If MsgD2 = "C0" Then
                    MsgLine2 = MsgLine2 & "DCC-Lok Adresse: " & Val("&H" & MsgD3)
                End If
                If MsgDLC = "6" Then
                    ' Speed is the 16-bit value D4 D5 divided by 10 and rounded to one decimal: D4
                    ' "01" and D5 "F4" give 500 / 10 = 50%, and "03" "E8" gives 100%.
                    WertDouble = Math.Round(((Val("&H" & MsgD4) * 256) + Val("&H" & MsgD5)) / 10, 1)
                    MsgLine2 = MsgLine2 & " Geschwindigkeit: " & WertDouble & "%"
                End If
            End If
            If Val("&H" & MsgID) = &HA Or Val("&H" & MsgID) = &HB Then
                If MsgD2 = "00" Then
                    MsgLine2 = MsgLine2 & "MM-Lok Adresse: " & Val("&H" & MsgD3)
                End If
                If MsgD2 = "08" Then
                    MsgLine2 = MsgLine2 & "SX-Lok Adresse: " & Val("&H" & MsgD3)
                End If
                If MsgD2 = "40" Then
                    MsgLine2 = MsgLine2 & "MFX-Lok Adresse: " & Val("&H" & MsgD3)
                End If
                If MsgD2 = "C0" Then
                    MsgLine2 = MsgLine2 & "DCC-Lok Adresse: " & Val("&H" & MsgD3)
                End If
                If MsgDLC = "5" Then
                    MsgLine2 = MsgLine2 & " Richtung: "
                    ' Any D4 other than 01, 02 or 03, including 00, is shown as "bleibt".
                    If MsgD4 = "01" Then
                        MsgLine2 = MsgLine2 & "vorwärts"
                    Else
                        If MsgD4 = "02" Then
                            MsgLine2 = MsgLine2 & "rückwärts"
                        Else
                            If MsgD4 = "03" Then
                                MsgLine2 = MsgLine2 & "umschalten"
                            Else
                                MsgLine2 = MsgLine2 & "bleibt"
                            End If
                        End If
                    End If
                End If
            End If
            If Val("&H" & MsgID) = &HC Or Val("&H" & MsgID) = &HD Then
                If MsgD2 = "00" Then
                    MsgLine2 = MsgLine2 & "MM-Lok Adresse: " & Val("&H" & MsgD3)
                End If
                If MsgD2 = "08" Then
                    MsgLine2 = MsgLine2 & "SX-Lok Adresse: " & Val("&H" & MsgD3)
                End If
                If MsgD2 = "40" Then
                    MsgLine2 = MsgLine2 & "MFX-Lok Adresse: " & Val("&H" & MsgD3)
                End If
                If MsgD2 = "C0" Then
                    MsgLine2 = MsgLine2 & "DCC-Lok Adresse: " & Val("&H" & MsgD3)
                End If
                ' The function number D4 is printed in decimal; DLC 6 or 8 adds the value D5, and
                ' DLC 8 also adds D6 D7.
                MsgLine2 = MsgLine2 & " Funktion: " & Val("&H" & MsgD4)
                If MsgDLC = "6" Or MsgDLC = "8" Then
                    MsgLine2 = MsgLine2 & " W: 0x" & MsgD5
                End If
                If MsgDLC = "8" Then
                    MsgLine2 = MsgLine2 & " SW: 0x" & MsgD6 & MsgD7
                End If
            End If
            If Val("&H" & MsgID) = &HE Or Val("&H" & MsgID) = &HF Then 'Lok
                MsgLine2 = MsgLine2 & "Loc-ID: 0x" & MsgD0 & MsgD1 & MsgD2 & MsgD3
                MsgLine2 = MsgLine2 & " CV: 0x" & MsgD4 & MsgD5
                If MsgDLC = "7" Then
                    MsgLine2 = MsgLine2 & " W: 0x" & MsgD6
                End If
            End If
            If Val("&H" & MsgID) = &H10 Or Val("&H" & MsgID) = &H11 Then
                MsgLine2 = MsgLine2 & "Loc-ID: 0x" & MsgD0 & MsgD1 & MsgD2 & MsgD3
                MsgLine2 = MsgLine2 & " CV: 0x" & MsgD4 & MsgD5
                MsgLine2 = MsgLine2 & " W1: 0x" & MsgD6 & " W2: 0x" & MsgD7
            End If
            If Val("&H" & MsgID) = &H16 Or Val("&H" & MsgID) = &H17 Then
                ' D2 = "18" marks an FENVEZO sub-command in D3 instead of an accessory address. D3
                ' is accepted up to and including NachrichtenFENVEZOMax.
                If MsgD2 <> "18" Then
                    MsgLine2 = MsgLine2 & "Zubehör Schalten Adr: 0x" & MsgD0 & MsgD1 & MsgD2 & MsgD3
                    MsgLine2 = MsgLine2 & " Pos: " & Val("&H" & MsgD4)
                    MsgLine2 = MsgLine2 & " Str: " & Val("&H" & MsgD5)
                    If MsgDLC = "8" Then
                        ' D6 and D7 are joined into one 16-bit number before conversion: "01" and
                        ' "2C" give 0x012C = 300.
                        MsgLine2 = MsgLine2 & " SW: " & Val("&H" & MsgD6 & MsgD7)
                    End If
                Else
                    MsgLine2 = MsgLine2 & "FENVEZO Sub-Cmd: "
                    If Val("&H" & MsgD3) <= definitionen.NachrichtenFENVEZOMax Then
                        MsgLine2 = MsgLine2 & definitionen.NachrichtenFENVEZO(Val("&H" & MsgD3))
                    End If
                End If
            End If
            If Val("&H" & MsgID) = &H20 Or Val("&H" & MsgID) = &H21 Then
                MsgLine2 = MsgLine2 & "GUiD: 0x" & MsgD0 & MsgD1 & MsgD2 & MsgD3 & " "
                If MsgDLC = "5" Then
                    MsgLine2 = MsgLine2 & "Mod-Anzahl: " & Val("&H" & MsgD4)
                End If
                If MsgDLC = "7" Then
                    MsgLine2 = MsgLine2 & "Mod-Nr: " & Val("&H" & MsgD4)
                    MsgLine2 = MsgLine2 & " Zustand: " & Val("&H" & MsgD5)
                End If
            End If
            If Val("&H" & MsgID) = &H22 Or Val("&H" & MsgID) = &H23 Then
                MsgLine2 = MsgLine2 & "GK: 0x" & MsgD0 & MsgD1
                MsgLine2 = MsgLine2 & " KK: 0x" & MsgD2 & MsgD3 & " "
                If MsgDLC = "5" Then
                    MsgLine2 = MsgLine2 & "Parameter: 0x" & MsgD4
                End If
                If MsgDLC = "8" Then
                    MsgLine2 = MsgLine2 & "Z(a): " & Val("&H" & MsgD4)
                    MsgLine2 = MsgLine2 & " Z(n): " & Val("&H" & MsgD5)
                    ' Zeit joins D6 and D7 the same way: "00" and "64" give 100 ms.
                    MsgLine2 = MsgLine2 & " Zeit: " & Val("&H" & MsgD6 & MsgD7) & " ms"
                End If
            End If
            If Val("&H" & MsgID) = &H30 Or Val("&H" & MsgID) = &H31 Then ' System Antwort
                If Not MsgDLC = "0" Then
                    ' The software version is printed as the decimal values of D4 and D5, so "01"
                    ' and "0A" give "1.10". DLC 0 adds nothing.
                    MsgLine2 = MsgLine2 & "GUiD: 0x" & MsgD0 & MsgD1 & MsgD2 & MsgD3 & " SW: " & Val("&H" & MsgD4) & "." & Val("&H" & MsgD5) & " GK: 0x" & MsgD6 & MsgD7
                End If
            End If
            ' Every decoded message ends MsgLine2 with a newline, so repeated calls build up one
            ' line per message.
            MsgLine2 = MsgLine2 & vbNewLine
        Else
            MsgLine2 = MsgLine2 & "               Nicht implementiert" & vbNewLine
        End If
    End Sub

    ''' <summary>
    ''' Returns the localized text for "00" or "01" from the Sprache table; any other code gives an
    ''' empty string.
    ''' </summary>
    Public Function COMGetPlugged(ByVal Plugged As String) As String

        COMGetPlugged = ""

        If Plugged = "00" Then COMGetPlugged = Sprache.Sprachen(i_Mainfrm, i_COMGetPlugged_1)
        If Plugged = "01" Then COMGetPlugged = Sprache.Sprachen(i_Mainfrm, i_COMGetPlugged_2)

    End Function

    ''' <summary>
    ''' Applies one received S88 bit change to the selected module. Messages whose module number
    ''' does not match the one stored for that module are ignored.
    ''' </summary>
    Private Sub COMs88Receive()
        Dim Buchse As Integer, LastValue As Integer
        Dim ModulBuchse As Integer

        Dim BitSetClear As Integer

        ' A D7 of zero clears the bit, and any other value sets it.
        BitSetClear = Val("&H" & definitionen.Befehl.D7)

        ' The module number is 16 bits, with D4 as the high byte and D5 as the low byte: "00" and
        ' "03" give 3.
        Buchse = Val("&H" & definitionen.Befehl.D4) << 8
        Buchse = Buchse + Val("&H" & definitionen.Befehl.D5)

        If Buchse = Val(Register_Get_S88ModNr(definitionen.AktTyp, definitionen.AktNr)) Then

            If definitionen.ModulGlobal(definitionen.AktTyp, definitionen.AktNr).ModulBezeichner = "mbc-88" Then
                ' An mbc-88 covers one half addressed by S88ModHalbNr, so eight inputs per half
                ' are subtracted: D6 "0B" with half 1 gives 11 - 8 = 3.
                ModulBuchse = Val("&H" & definitionen.Befehl.D6) - (8 * definitionen.ModulGlobal(definitionen.AktTyp, definitionen.AktNr).mbc88.S88ModHalbNr)
            Else
                ModulBuchse = Val("&H" & definitionen.Befehl.D6)
            End If

            LastValue = Val(Register_Get_S88Value(definitionen.AktTyp, definitionen.AktNr))

            If BitSetClear = 0 Then

                ' Both branches keep the result within 16 bits. Clearing bit 0 of 5 gives 4, and
                ' setting bit 1 of 5 gives 7.
                LastValue = LastValue And Not (2 ^ ModulBuchse) And 65535

            Else

                LastValue = (LastValue Or (2 ^ ModulBuchse)) And 65535

            End If

            ' The value is stored before the display refresh so that
            ' Register_Modul_Aktorstellung_Show shows the new state.
            Register_Set_S88Value(LastValue, definitionen.AktTyp, definitionen.AktNr)
            Register_Modul_Aktorstellung_Show()

        End If

    End Sub

    ''' <summary>
    ''' Keeps the bits of the stored MM value that are set in AND1, then ORs in OR1 when D4 is "01"
    ''' or OR2 otherwise. The caller chooses the masks: a value of 5 with AND1 &amp;HFC becomes 4,
    ''' then 5 with OR1 1 or 6 with OR2 2.
    ''' </summary>
    Private Sub COMMMReceive(ByVal AND1 As Integer, ByVal OR1 As Integer, ByVal OR2 As Integer)
        Dim LastValue As Integer

        LastValue = Val(Register_Get_MMValue(definitionen.AktTyp, definitionen.AktNr))

        If definitionen.Befehl.D4 = "01" Then
            Register_Set_MMValue((LastValue And AND1) Or OR1, definitionen.AktTyp, definitionen.AktNr)
        Else
            Register_Set_MMValue((LastValue And AND1) Or OR2, definitionen.AktTyp, definitionen.AktNr)
        End If

    End Sub

End Class
