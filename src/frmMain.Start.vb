' Startup, shutdown and background polling for the main window. The Load handler resets the shared
' ModulGlobal table to placeholders, and stored settings and modules are then loaded over it;
' FormClosing saves them back and shuts down whichever serial, Bluetooth or TCP receive thread is
' active. Two timers send through COMMsgSend: tm_Neu repeats a fixed registration sequence, and
' tm_Alive polls one module per tick in round robin, judging the previous poll through
' FLAG_Alive_Ack before it sends the next. The remaining handlers pass control changes on the
' module tabs to setter routines, several of them with fields of ModulGlobal(AktTyp, AktNr).
Imports System.IO.Ports
Imports System.Threading.Thread
Imports System.Net.WebRequestMethods
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        frmLoks.Timer_Refresh.Stop()

        ' Order matters here: Modul_Init fills every entry with defaults before DB_KomPara_Laden
        ' and DB_Modul_Laden overwrite them from storage, and SetSprache runs after all controls
        ' are initialised. The timers are only stopped and given intervals in this handler;
        ' nothing here starts them.
        Timer_Neu_Init()

        Timer_Alive_Init()

        Modul_Init()

        Strukturbaum_Init()

        Register_Init()

        Statusleiste_Init()

        Menue_Init()

        DB_KomPara_Laden()
        DB_Modul_Laden()

        Sprache.SetSprache()

        Register_Modul_Bilder_Show(0)

    End Sub
    Private Sub frmMain_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Each child window is closed in its own Try, so a failure while closing one does not stop
        ' the others or the saving further down.
        Try
            frmServo.Close()
        Catch ex As Exception
        End Try

        ' Stopped before Close, which disposes frmLoks: a later frmLoks would make a new one, whose
        ' first loco request goes out on the open link while it is being closed.
        frmLoks.Timer_Refresh.Stop()
        Try
            frmLoks.Close()
        Catch ex As Exception
        End Try
        Try
            frmInfo.Close()
        Catch ex As Exception
        End Try
        Try
            frmInit.Close()
        Catch ex As Exception
        End Try

        ' Both timers send through COMMsgSend when they tick, so they are stopped before the links
        ' below are closed.
        tm_Alive.Stop()
        tm_Neu.Stop()

        ' Settings and module data are saved before any link is taken down, so an exception during
        ' the thread shutdown below cannot skip the save.
        DB_KomPara_Speichern()

        DB_Modul_Speichern(0)

        If RS232ThreadIsActive = True Then
            ' Clearing the flag first gives the receive thread up to two seconds to finish; Abort
            ' is then issued regardless, and again if the thread still reports Running.
            RS232ThreadIsActive = False
            RS232ThreadReceive.Join(2000)
            RS232ThreadReceive.Abort()
            If RS232ThreadReceive.ThreadState = Threading.ThreadState.Running Then
                RS232ThreadReceive.Abort()
            End If
            RS232Client.Close()
            COMLogFileSchliessen()
        End If

        If BTThreadIsActive = True Then
            ' Same sequence as the serial link, applied to the Bluetooth receive thread and
            ' client.
            BTThreadIsActive = False
            BTThreadReceive.Join(2000)
            BTThreadReceive.Abort()
            If BTThreadReceive.ThreadState = Threading.ThreadState.Running Then
                BTThreadReceive.Abort()
            End If
            BTClient.Close()
            COMLogFileSchliessen()
        End If

        If TCPThreadIsActive = True Then
            stp_TCP.Text = "TCP: " + Sprachen(i_Mainfrm, i_stp_TCP_Disconnect)
            TCPThreadIsActive = False

            ' The TCP reader gets up to four seconds and is aborted only if it still reports
            ' Running. Close is wrapped so that an error on the socket still lets the log file be
            ' closed.
            TCPThreadReceive.Join(4000)
            If TCPThreadReceive.ThreadState = Threading.ThreadState.Running Then
                TCPThreadReceive.Abort()
            End If
            Try
                TCPclient.Close()
            Catch ex As Exception
            End Try
            COMLogFileSchliessen()
        End If

    End Sub

    ''' <summary>
    ''' Index 0 on both axes is reset too. Row 0 of each type also holds type-wide data: its
    ''' ModulAnzahl is read by the alive poll as the number of modules of that type, and it alone
    ''' receives the two image arrays.
    ''' </summary>
    Public Sub Modul_Init()
        Dim lp_Addr As Integer
        Dim lp_ID As Integer
        Dim lp_Idx As Object

        For lp_ID = 0 To MaxTyp
            For lp_Addr = 0 To MaxNr
                With ModulGlobal(lp_ID, lp_Addr)
                    .ModulAnzahl = 0
                    .ModulStatus = 0
                    .ModulTyp = lp_ID
                    .ModulNr = lp_Addr
                    .ModulName = "-/-"
                    .ModulBezeichner = "-/-"
                    .ModulArtNum = "-/-"
                    .ModulGUiD = "-/-"
                    .ModulSW = "-/-"
                    .ModulHW = "-/-"
                    .ModulSerNr = "-/-"
                    .ModulPlugged = "-/-"
                    .ModulTemperatur = "0.00"
                    .ModulSpannung = "0.00"
                    .ModulIOStart = 0
                    .ModulIOEnde = 0
                    .ModulIsAlive = 0
                End With

                ' SYS_ARRAY is reallocated for each module, so earlier contents are dropped.
                ' Entries 1 to MBC_ARRAY_ENDE become "00", while entry 0 keeps the default
                ' Nothing.
                ReDim ModulGlobal(lp_ID, lp_Addr).SYS_ARRAY(MBC_ARRAY_ENDE)
                For lp_Idx = 1 To MBC_ARRAY_ENDE
                    ModulGlobal(lp_ID, lp_Addr).SYS_ARRAY(lp_Idx) = "00"
                Next
            Next

            ' Only address 0 of each type gets these arrays. Slot 0 of each is allocated but not
            ' filled; entries 1..19 start as ImGRAU and entries 1..8 start as ImX.
            ReDim ModulGlobal(lp_ID, 0).ModulRMImageOn(19)
            ReDim ModulGlobal(lp_ID, 0).ModulRMImage(19)
            For lp_Addr = 1 To 19
                ModulGlobal(lp_ID, 0).ModulRMImageOn(lp_Addr) = False
                ModulGlobal(lp_ID, 0).ModulRMImage(lp_Addr) = ImGRAU
            Next
            ReDim ModulGlobal(lp_ID, 0).ModulTImageOn(8)
            ReDim ModulGlobal(lp_ID, 0).ModulTImage(8)
            For lp_Addr = 1 To 8
                ModulGlobal(lp_ID, 0).ModulTImageOn(lp_Addr) = False
                ModulGlobal(lp_ID, 0).ModulTImage(lp_Addr) = ImX
            Next

        Next

        ' The per-type init routines run after the generic reset, so anything they set takes
        ' precedence over the placeholders above.
        mbc80_init()
        mbc81_init()
        mbc82_init()
        mbc83_init()
        mbc84_init()
        mbc85_init()
        mbc86_init()
        mbc87_init()
        mbc88_init()
        mbc89_init()
        mbc90_init()
        mbc91_init()
        mbc92_init()
        ' Selection returns to type 0, address 0, which is the slot the tab handlers below read
        ' through AktTyp and AktNr.
        AktNr = 0
        AktTyp = 0

    End Sub

    Private Sub Timer_Neu_Init()
        tm_Neu.Stop()
        tm_Neu.Interval = 10000

    End Sub
    ''' <summary>
    ''' The timer is not stopped here, so while it runs this sequence repeats every 10 s. It sends
    ''' the three database messages, then an identifier message, then the registration ping, always
    ''' in that order. The identifier uses the first two and last two characters of CS2_Kenner: for
    ''' "ABCD" it appends "AB CD" after CS2_Identifier and a space.
    ''' </summary>
    Private Sub Timer_Neu_Tick(sender As Object, e As EventArgs) Handles tm_Neu.Tick

        FLAG_Neu_Busy = False
        COMMsgSend(MsgDatenbankHIGH) ' HIGH
        COMMsgSend(MsgDatenbankMID) ' Mid    
        COMMsgSend(MsgDatenbankLOW) ' LOW
        COMMsgSend(MsgKenner & CS2_Identifier & " " & Strings.Left(CS2_Kenner, 2) & " " & Strings.Right(CS2_Kenner, 2))

        Dim Msg As String = MsgNeuanmeldungsping
        COMMsgSend(Msg)

    End Sub

    Private Sub Timer_Update_Tick(sender As Object, e As EventArgs) Handles tm_Update.Tick

        ' This is a one-shot: the timer stops itself before it sends a reset to the selected
        ' module's GUID. The module is then marked status 4 and drawn with the third argument
        ' True, the same call the alive poll makes on reaching status 4.
        tm_Update.Stop()
        COMMsgSend(MsgReset & ModulGlobal(AktTyp, AktNr).ModulMsgGUiD)
        ModulGlobal(AktTyp, AktNr).ModulStatus = 4
        Register_Modul_Aktorstellung_Show()
        Strukturbaum_MenueIconChange(ModulGlobal(AktTyp, AktNr), False, True)

    End Sub

    Private Sub Timer_Alive_Init()
        tm_Alive.Stop()
        ' This interval applies only to the first tick after a start; the tick handler then sets
        ' its own interval each time it runs.
        tm_Alive.Interval = 2000
        stp_Alive.Text = Sprachen(i_Mainfrm, i_stp_Alive_None)
    End Sub
    Private Sub Timer_Alive_Tick(sender As Object, e As EventArgs) Handles tm_Alive.Tick
        ' Static_Lp_3 (type) and Static_Lp_Addr (address) form the cursor for the next module to
        ' poll. Static_Lp_1 and Static_Lp_2 name the module polled on the previous tick, whose
        ' reply is judged first. All four start at 1, and the type wraps back to 1, so type 0 and
        ' address 0 are never polled.
        Static Static_Lp_3 = 1
        Static Static_Lp_Addr = 1
        Static Static_Lp_1 = 1
        Static Static_Lp_2 = 1
        Static ModulAKT As ModulArray
        Dim Lp_Addr As Integer = 0

        ' The timer is stopped on entry and restarted at the end with an interval chosen by the
        ' outcome, so ticks never overlap and each poll gets its full wait.
        tm_Alive.Stop()

        ModulAKT = ModulGlobal(Static_Lp_1, Static_Lp_2)
        ' The previous request got no reply. The fourth miss in a row marks the module status 4
        ' with the alternate icon, then the counter starts again at 0. A module deleted (status 5)
        ' while its request waited keeps status 5.
        If (FLAG_Alive_Start = True) And (FLAG_Alive_Ack = False) And (ModulGlobal(Static_Lp_1, Static_Lp_2).ModulStatus <> 5) Then

            ModulGlobal(Static_Lp_1, Static_Lp_2).ModulIsAlive += 1
            If ModulGlobal(Static_Lp_1, Static_Lp_2).ModulIsAlive = 4 Then

                ModulGlobal(Static_Lp_1, Static_Lp_2).ModulStatus = 4
                Strukturbaum_MenueIconChange(ModulGlobal(Static_Lp_1, Static_Lp_2), False, True)

                ModulGlobal(Static_Lp_1, Static_Lp_2).ModulIsAlive = 0

            End If
        End If

        ' A reply arrived. Statuses 2 and 3 are kept and drawn with the normal icon, and a module
        ' in status 4 returns to 3 but keeps the alternate icon. Any other status, including 5, is
        ' left unchanged.
        If (FLAG_Alive_Start = True) And (FLAG_Alive_Ack = True) Then
            Select Case (ModulGlobal(Static_Lp_1, Static_Lp_2).ModulStatus)
                Case 2
                    ModulGlobal(Static_Lp_1, Static_Lp_2).ModulStatus = 2
                    Strukturbaum_MenueIconChange(ModulGlobal(Static_Lp_1, Static_Lp_2), False, False)
                Case 3
                    ModulGlobal(Static_Lp_1, Static_Lp_2).ModulStatus = 3
                    Strukturbaum_MenueIconChange(ModulGlobal(Static_Lp_1, Static_Lp_2), False, False)
                Case 4
                    ModulGlobal(Static_Lp_1, Static_Lp_2).ModulStatus = 3
                    Strukturbaum_MenueIconChange(ModulGlobal(Static_Lp_1, Static_Lp_2), False, True)
            End Select
        End If

        ' Cleared here so that, if no request goes out on this tick, the next tick judges nothing.
        FLAG_Alive_Start = False

        ' These are copied before the address advances, so they hold exactly the slot polled
        ' below. Example: if type 1 has ModulAnzahl 2, ticks poll (1,1) and then (1,2), after
        ' which the address passes 2, wraps to 1 and the type moves to 2. If type 2 has
        ' ModulAnzahl 0, that tick sends nothing and only moves on to type 3.
        Static_Lp_1 = Static_Lp_3
        Static_Lp_2 = Static_Lp_Addr
        If ModulGlobal(Static_Lp_3, 0).ModulAnzahl >= Static_Lp_Addr Then
            ModulAliveGUiD = ModulGlobal(Static_Lp_3, Static_Lp_Addr).ModulMsgGUiD

            ModulAKT = ModulGlobal(Static_Lp_3, Static_Lp_Addr)

            ' A module in status 5 gets no request, but the cursor still moves past it.
            If Not (ModulGlobal(Static_Lp_3, Static_Lp_Addr).ModulStatus = 5) Then ' keine Statusabfrage bei Programmieraktivitäten auf S88 Modul

                FLAG_Alive_Ack = False
                FLAG_Alive_Start = True
                FLAG_Alive_Request = True
            End If
            Static_Lp_Addr += 1
        End If
        If Static_Lp_Addr > ModulGlobal(Static_Lp_3, 0).ModulAnzahl Then

            Static_Lp_Addr = 1
            Static_Lp_3 += 1
            If Static_Lp_3 > MaxTyp Then
                Static_Lp_3 = 1
            End If
        End If

        ' When a request has gone out, the next tick comes after 5 s, which is the time a reply
        ' has to set FLAG_Alive_Ack. When nothing was sent, the cursor moves on after 1 s.
        If FLAG_Alive_Start = True Then
            tm_Alive.Interval = 5000
            tm_Alive.Start()

            ' ModulAKT was set to the module chosen above, so this sends the same GUID just stored
            ' in ModulAliveGUiD.
            COMMsgSend(MsgAlive & ModulAKT.ModulMsgGUiD)

            stp_Alive.Text = Sprachen(i_Mainfrm, i_stp_Alive_Active) & " " & ModulAKT.ModulBezeichner & "/" & ModulAKT.ModulName

        Else
            tm_Alive.Interval = 1000
            tm_Alive.Start()
            stp_Alive.Text = Sprachen(i_Mainfrm, i_stp_Alive_None)
        End If

    End Sub

    Private Sub Register_mbc80_txt_BTPWD_TextChanged(sender As Object, e As EventArgs) Handles txt_mbc80_Passwort.TextChanged
        ' TextChanged also fires when code sets the text, so every edit, typed or programmatic,
        ' calls the setter.
        mbc80_tabpage_PWDSet()
    End Sub
    Private Sub Register_mbc80_txt_BTPWD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_mbc80_Passwort.KeyPress
        Dim KEY_ASCII As Integer
        KEY_ASCII = Asc(e.KeyChar)

        ' Only digits 0-9 (ASCII 48-57) and Backspace (8) reach the box; any other key is marked
        ' handled and dropped.
        If (KEY_ASCII >= 48) And (KEY_ASCII <= 57) Then
        Else
            If KEY_ASCII <> 8 Then
                e.Handled = True
            End If
        End If

    End Sub
    Private Sub Register_mbc80_txt_BTName_TextChanged(sender As Object, e As EventArgs) Handles txt_mbc80_Name.TextChanged
        mbc80_tabpage_NameSet()

    End Sub
    Private Sub Register_mbc80_txt_BTName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_mbc80_Name.KeyPress
        Dim KEY_ASCII As Integer
        KEY_ASCII = Asc(e.KeyChar)

        ' Only uppercase A-Z (ASCII 65-90) and Backspace are accepted; lowercase letters are
        ' dropped rather than converted.
        If (KEY_ASCII >= 65) And (KEY_ASCII <= 90) Then

        Else
            If KEY_ASCII <> 8 Then e.Handled = True 'Backspace
        End If

    End Sub

    Private Sub Register_mbc80_nud_SW_1_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc80_SW1.ValueChanged
        ' Both value controls call the same setter, so a change to either one runs it.
        mbc80_tabpage_GFPSWSet()

    End Sub
    Private Sub Register_mbc80_nud_SW_2_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc80_SW2.ValueChanged
        mbc80_tabpage_GFPSWSet()

    End Sub

    Private Sub Register_mbc81_nud_MMAddr_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc81_LocID.ValueChanged
        mbc81_tabpage_AddrSet()
    End Sub
    Private Sub mbc81_cmb_Nutzung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_mbc81_Nutzung.SelectedIndexChanged
        mbc81_tabpage_Bus_0()
    End Sub

    Private Sub Register_mbc82_nud_SW_1_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc82_GFPSW1.ValueChanged
        mbc82_tabpage_GFPSWSet()

    End Sub
    Private Sub Register_mbc82_nud_SW_2_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc82_GFPSW2.ValueChanged
        mbc82_tabpage_GFPSWSet()

    End Sub
    Private Sub Register_mbc82_nud_latenz_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc82_Latenz.ValueChanged
        mbc82_tabpage_KurzLatenz()
    End Sub

    Private Sub Register_nud_mbc83_MMAddr_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc83_MMAddr.ValueChanged
        mbc83_tabpage_AddrSet()

    End Sub
    Private Sub Register_nud_mbc83_Dimmer_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc83_Dimmer.ValueChanged
        mbc83_tabpage_DimmerSet()

    End Sub
    Private Sub Register_nud_mbc83_Aus_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc83_Aus.ValueChanged
        mbc83_tabpage_AusSet()

    End Sub
    Private Sub Register_nud_mbc83_Rueck_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc83_Rueck.ValueChanged
        mbc83_tabpage_RueckSet()

    End Sub
    Private Sub Register_nud_mbc83_TIO_CH1_ValueChanged(sender As Object, e As EventArgs) Handles gb_mbc83_CH1_nud_TIO.ValueChanged
        ' Each channel handler passes its own control together with the matching MMTiming field of
        ' the selected module, so one setter serves all four channels.
        mbc83_tabpage_TimeSet(gb_mbc83_CH1_nud_TIO, ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_1)

    End Sub
    Private Sub Register_nud_mbc83_TIO_CH2_ValueChanged(sender As Object, e As EventArgs) Handles gb_mbc83_CH2_nud_TIO.ValueChanged
        mbc83_tabpage_TimeSet(gb_mbc83_CH2_nud_TIO, ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_2)
    End Sub
    Private Sub Register_nud_mbc83_TIO_CH3_ValueChanged(sender As Object, e As EventArgs) Handles gb_mbc83_CH3_nud_TIO.ValueChanged

        mbc83_tabpage_TimeSet(gb_mbc83_CH3_nud_TIO, ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_3)

    End Sub
    Private Sub Register_nud_mbc83_TIO_CH4_ValueChanged(sender As Object, e As EventArgs) Handles gb_mbc83_CH4_nud_TIO.ValueChanged
        mbc83_tabpage_TimeSet(gb_mbc83_CH4_nud_TIO, ModulGlobal(AktTyp, AktNr).mbc83.MMTiming_4)

    End Sub
    Private Sub Register_mbc83_clb_CH1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles gb_mbc83_CH1_clb_Typ.SelectedIndexChanged
        ' The second argument is the channel number, 1 to 4, matching the group box that raised
        ' the event.
        mbc83_tabpage_NutzungSet(gb_mbc83_CH1_clb_Typ, 1)

    End Sub
    Private Sub Register_mbc83_clb_CH2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles gb_mbc83_CH2_clb_Typ.SelectedIndexChanged
        mbc83_tabpage_NutzungSet(gb_mbc83_CH2_clb_Typ, 2)
    End Sub
    Private Sub Register_mbc83_clb_CH3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles gb_mbc83_CH3_clb_Typ.SelectedIndexChanged
        mbc83_tabpage_NutzungSet(gb_mbc83_CH3_clb_Typ, 3)
    End Sub
    Private Sub Register_mbc83_clb_CH4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles gb_mbc83_CH4_clb_Typ.SelectedIndexChanged
        mbc83_tabpage_NutzungSet(gb_mbc83_CH4_clb_Typ, 4)
    End Sub

    Private Sub Register_nud_mbc84_MMAddr_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc84_MMAddr.ValueChanged
        mbc84_tabpage_AddrSet()

    End Sub
    Private Sub Register_nud_mbc84_Links_CH1_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc84_Links_CH1.ValueChanged
        ' The left and right limits of each channel go to one setter, together with the matching
        ' MMServo field of the selected module ModulGlobal(AktTyp, AktNr).
        mbc84_tabpage_ServoSet(nud_mbc84_Links_CH1, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L1)
    End Sub
    Private Sub Register_nud_mbc84_Rechts_CH1_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc84_Rechts_CH1.ValueChanged
        mbc84_tabpage_ServoSet(nud_mbc84_Rechts_CH1, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R1)
    End Sub
    Private Sub Register_nud_mbc84_Links_CH2_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc84_Links_CH2.ValueChanged
        mbc84_tabpage_ServoSet(nud_mbc84_Links_CH2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L2)
    End Sub
    Private Sub Register_nud_mbc84_Rechts_CH2_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc84_Rechts_CH2.ValueChanged
        mbc84_tabpage_ServoSet(nud_mbc84_Rechts_CH2, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_R2)
    End Sub
    Private Sub Register_nud_mbc84_Links_CH3_ValueChanged(sender As Object, e As EventArgs) Handles nud_mbc84_Links_CH3.ValueChanged
        mbc84_tabpage_ServoSet(nud_mbc84_Links_CH3, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_L3)
    End Sub


End Class
