''' <summary>
''' Shows one locomotive record from the current device's SYS_ARRAY while frmMain is disabled.
''' Picking a loco number works out where its record starts and passes that range of ten entries to
''' frmMain.COMRefreshStart. It then starts Timer_Refresh and fills the controls at once from the
''' values already held. When the shared FLAG_Refresh_Acomplished is set, the timer clears the flag,
''' stops and fills the controls again.
''' </summary>
Public Class frmLoks

    Private Sub frmLoks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Sperre für frmMain setzen
        frmMain.Enabled = False
        Me.nud_lok_nr.Value = 1

        If definitionen.AktTyp = TypNr_mbc89 Then
            ' The line above raises no ValueChanged (the designer set 1). A new instance read loco 1
            ' when its designer code raised the Minimum (its timer runs); the one made at the start,
            ' whose timer frmMain_Load stopped, did not: read it here.
            If Not Timer_Refresh.Enabled Then btn_Refresh_Click(sender, e)
        End If

    End Sub

    Private Sub frmLoks_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Sperre für frmMain entfernen
        frmMain.Enabled = True

    End Sub

    Private Sub lok_fill()

        ' For any AktTyp other than 10 the controls are left as they are.
        If definitionen.AktTyp <> 10 Then Exit Sub

        Dim zeig As Integer

        ' Each loco takes ten entries after MBC_89_LOKS: loco 3 starts at MBC_89_LOKS + 30, while
        ' loco 80 uses the first block at MBC_89_LOKS itself.
        If nud_lok_nr.Value <> 80 Then
            zeig = (nud_lok_nr.Value * 10) + MBC_89_LOKS
        Else
            zeig = MBC_89_LOKS
        End If

        ' Entries 4 to 7 are hex bytes, highest first; "00","00","01","2C" give 256 + 44 = 300,
        ' and Str puts a leading space before a positive number.
        lbl_alias.Text = "Alias: " & Str(Val("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(zeig + 4)) * 16777216 + Val("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(zeig + 5)) * 65536 + Val("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(zeig + 6)) * 256 + Val("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(zeig + 7)))
        pb_speed.Value = Val("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(zeig))

        ' The direction entry is compared as stored, not parsed as hex; any value other than 1
        ' shows reverse.
        If ModulGlobal(AktTyp, AktNr).SYS_ARRAY(zeig + 1) = 1 Then
            cb_Dir_V.Checked = True
            cb_Dir_R.Checked = False
        Else
            cb_Dir_V.Checked = False
            cb_Dir_R.Checked = True
        End If

        If ModulGlobal(AktTyp, AktNr).SYS_ARRAY(zeig + 8) = 1 Then
            cb_Mapped.Checked = True
        Else
            cb_Mapped.Checked = False
        End If
        If ModulGlobal(AktTyp, AktNr).SYS_ARRAY(zeig + 9) = 1 Then
            cb_Infra.Checked = True
        Else
            cb_Infra.Checked = False
        End If

        If Val("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(zeig + 2)) = 1 Then
            cb_F0.Checked = True
        Else
            cb_F0.Checked = False
        End If

        ' F1 to F4 are bits 0 to 3 of entry 3: "A" (10) checks F2 and F4 only.
        If (Val("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(zeig + 3)) And 1) = 1 Then
            cb_F1.Checked = True
        Else
            cb_F1.Checked = False
        End If

        If (Val("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(zeig + 3)) And 2) = 2 Then
            cb_F2.Checked = True
        Else
            cb_F2.Checked = False
        End If

        If (Val("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(zeig + 3)) And 4) = 4 Then
            cb_F3.Checked = True
        Else
            cb_F3.Checked = False
        End If

        If (Val("&H" & ModulGlobal(AktTyp, AktNr).SYS_ARRAY(zeig + 3)) And 8) = 8 Then
            cb_F4.Checked = True
        Else
            cb_F4.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Closing raises FormClosing, which enables frmMain again.
    ''' </summary>
    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click

        Me.Close()

    End Sub

    Private Sub nud_lok_nr_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_lok_nr.ValueChanged

        Dim zeig As Integer

        If nud_lok_nr.Value <> 80 Then
            zeig = (nud_lok_nr.Value * 10) + MBC_89_LOKS
        Else
            zeig = MBC_89_LOKS
        End If

        ' Uses the same offset rule as lok_fill; the controls show the held values now and are
        ' filled again once the refresh flag is set.
        frmMain.COMRefreshStart(zeig, zeig + 10)
        Timer_Refresh.Start()
        lok_fill()

    End Sub

    ''' <summary>
    ''' Does the same as a loco number change; frmLoks_Load also calls it directly.
    ''' </summary>
    Private Sub btn_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Refresh.Click

        Dim zeig As Integer

        If nud_lok_nr.Value <> 80 Then
            zeig = (nud_lok_nr.Value * 10) + MBC_89_LOKS
        Else
            zeig = MBC_89_LOKS
        End If

        frmMain.COMRefreshStart(zeig, zeig + 10)
        Timer_Refresh.Start()
        lok_fill()

    End Sub

    Private Sub Timer_Refresh_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Refresh.Tick

        If FLAG_Refresh_Acomplished = True Then

            ' The flag is cleared so a later refresh can signal again; the timer stays stopped
            ' until the next loco change or Refresh click.
            FLAG_Refresh_Acomplished = False
            Timer_Refresh.Stop()

            lok_fill()

        End If

    End Sub

End Class
