''' <summary>
''' Edits the sixteen angle values and the track bitmask of the module entry ModulGlobal(AktTyp,
''' AktNr).mbc85, shows each angle in degrees, and hands saved values to the main form for transfer.
''' On load, InitialFuellen copies the stored values into the controls, and the Initial flag keeps
''' the change handlers from treating that as an edit. The first real edit records its group in
''' PROG_INDEX and calls Sperren, which locks the other group, so one save covers either angles or
''' track bits, not both. Saving writes the values back into mbc85 and as high/low byte text into
''' SYS_ARRAY, then passes that group's index range and EEPROM start to frmMain.COMUpdateStart.
''' Discarding reloads from the stored values, which are still unchanged. The main form is disabled
''' while this form is open and re-enabled when it closes.
''' </summary>
Public Class frmWinkel
    ''' <summary>
    ''' True only while InitialFuellen loads stored values into the controls; each handler that
    ''' tracks edits skips its dirty marking while it is set.
    ''' </summary>
    Dim Initial As Boolean
    Dim PROG_INDEX As Integer       ' Angabe, welche Funktionsgruppe verarbeitet wurde
    ''' <summary>
    ''' Values for PROG_INDEX: angle boxes set WINKEL and track checkboxes set GLEIS. The save
    ''' handler uses this value to choose what to write and which SYS_ARRAY range to send.
    ''' </summary>
    Const PROG_INDEX_WINKEL As Integer = 1
    Const PROG_INDEX_GLEIS As Integer = 2

    Private Sub frmWinkel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Disabling the main form keeps it from being used while this form is open; FormClosing
        ' reverses this.
        frmMain.Enabled = False
        ' Nothing has changed yet, so only OK is usable until a handler marks an edit.
        btn_winkel_verwerfen.Enabled = False
        btn_winkel_speichern.Enabled = False
        Call InitialFuellen()
    End Sub

    ''' <summary>
    ''' Runs on every close path, including the OK button, and re-enables the main form that Load
    ''' disabled.
    ''' </summary>
    Private Sub frmWinkel_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmMain.Enabled = True
    End Sub

    ''' <summary>
    ''' OK is enabled only when no edit is pending, so closing here leaves ModulGlobal as it is.
    ''' </summary>
    Private Sub btn_winkel_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_winkel_ok.Click
        Me.Close()
    End Sub

    Private Sub btn_winkel_verwerfen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_winkel_verwerfen.Click
        ' Discard needs no undo of its own: nothing reaches ModulGlobal before save, so reloading
        ' from it restores the last saved state. The ColorWhite call inside InitialFuellen also
        ' clears the highlight and unlocks both groups.
        Call InitialFuellen()
        ' Button states return to the no-pending-edit state set in Load.
        btn_winkel_ok.Enabled = True
        btn_winkel_verwerfen.Enabled = False
        btn_winkel_speichern.Enabled = False
        btn_winkel_ok.Select()
    End Sub

    ''' <summary>
    ''' The save button is enabled only by an edit handler that also sets PROG_INDEX, so PROG_INDEX
    ''' names the edited group here, and only that group is written and sent.
    ''' </summary>
    Private Sub btn_winkel_speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_winkel_speichern.Click
        Dim index_anf As Integer
        Dim index_end As Integer
        Dim eeprom_start As String

        ' Angles are stored in mbc85 first and then encoded from mbc85, so the SYS_ARRAY bytes
        ' match the stored Integers.
        If Me.PROG_INDEX = PROG_INDEX_WINKEL Then
            ' Every angle, including the first, is taken from its box and converted from the box's
            ' Decimal value to Integer.
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(1) = CInt(nud_mbc85_g1.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(2) = CInt(nud_mbc85_g2.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(3) = CInt(nud_mbc85_g3.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(4) = CInt(nud_mbc85_g4.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(5) = CInt(nud_mbc85_g5.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(6) = CInt(nud_mbc85_g6.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(7) = CInt(nud_mbc85_g7.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(8) = CInt(nud_mbc85_g8.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(9) = CInt(nud_mbc85_g9.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(10) = CInt(nud_mbc85_g10.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(11) = CInt(nud_mbc85_g11.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(12) = CInt(nud_mbc85_g12.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(13) = CInt(nud_mbc85_g13.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(14) = CInt(nud_mbc85_g14.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(15) = CInt(nud_mbc85_g15.Value)
            ModulGlobal(AktTyp, AktNr).mbc85.Winkel(16) = CInt(nud_mbc85_g16.Value)
            ' Im ModulGlobal, Systemarray der MBC werden die Werte gesetzt.
            For index_anf = 1 To 16
                ' Each angle takes two consecutive SYS_ARRAY slots starting at MBC_85_ANG, high
                ' byte first. Angle i uses offsets (i-1)*2 and (i-1)*2+1, so angle 1 uses offsets
                ' 0 and 1 and angle 16 uses 30 and 31. For a value of 1024 (&H400), the high slot
                ' gets the text of &H04 and the low slot that of &H00.
                ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_md.MBC_85_ANG + (index_anf - 1) * 2) _
                    = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.Winkel(index_anf) >> 8))
                ' And &HFF keeps the lower eight bits; together with the shift by 8 above, this
                ' splits values of up to 16 bits into two slots.
                ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_md.MBC_85_ANG + (index_anf - 1) * 2 + 1) _
                    = FormHEX("0", 2, (ModulGlobal(AktTyp, AktNr).mbc85.Winkel(index_anf) And &HFF))
            Next
            ' Start and inclusive end of the SYS_ARRAY range to transfer, plus the EEPROM start
            ' for the angle block. The end is start plus length minus one, so a start of 10 with
            ' length 32 gives 10 to 41.
            index_anf = MBC_85_md.MBC_85_S_ANG
            index_end = MBC_85_md.MBC_85_S_ANG + MBC_85_md.MBC_85_L_ANG - 1
            eeprom_start = MBC_85_md.EE_85_WINKEL
        End If
        ' Track mode: the checkboxes are folded into one Integer bitmask.
        If Me.PROG_INDEX = PROG_INDEX_GLEIS Then
            Dim Gleis As Integer
            ' The mask is rebuilt from zero, so bits that have no checkbox here (bits 1 to 4, 6
            ' and 15) are written as 0.
            Gleis = 0
            ' Checkbox gN sets bit N-1: g1 is &H1, g6 is &H20, g8 is &H80, and g9 to g15 are &H100
            ' to &H4000. With g1, g6 and g9 ticked, the mask is &H121.
            If cb_mbc85_g1.Checked Then Gleis = Gleis Or &H1I
            If cb_mbc85_g6.Checked Then Gleis = Gleis Or &H20I
            If cb_mbc85_g8.Checked Then Gleis = Gleis Or &H80I
            If cb_mbc85_g9.Checked Then Gleis = Gleis Or &H100I
            If cb_mbc85_g10.Checked Then Gleis = Gleis Or &H200I
            If cb_mbc85_g11.Checked Then Gleis = Gleis Or &H400I
            If cb_mbc85_g12.Checked Then Gleis = Gleis Or &H800I
            If cb_mbc85_g13.Checked Then Gleis = Gleis Or &H1000I
            If cb_mbc85_g14.Checked Then Gleis = Gleis Or &H2000I
            If cb_mbc85_g15.Checked Then Gleis = Gleis Or &H4000I
            ' Aktuellen Gleiszustand in Globale Module Klasse wegschreiben.
            ModulGlobal(AktTyp, AktNr).mbc85.IstGleis = Gleis
            ' Im ModulGlobal, Systemarray der MBC werden die Werte gesetzt.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_md.MBC_85_ISTGLEIS_H) = FormHEX("0", 2, (Gleis >> 8))
            ' Low byte of the mask, following the high byte written just above. For &H121, the
            ' high slot holds the text of &H01 and this one holds that of &H21.
            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_85_md.MBC_85_ISTGLEIS_L) = FormHEX("0", 2, (Gleis And &HFF))

            ' Same inclusive range arithmetic as for the angles, applied to the track block.
            index_anf = MBC_85_md.MBC_85_S_ISTGLEIS
            index_end = MBC_85_md.MBC_85_S_ISTGLEIS + MBC_85_md.MBC_85_L_ISTGLEIS - 1
            eeprom_start = MBC_85_md.EE_85_ISTGLEIS
        End If

        ' Both branches set index_anf, index_end and eeprom_start before this call. PROG_INDEX is
        ' one of the two groups whenever the save button can be clicked.
        frmMain.COMUpdateStart(index_anf, index_end, eeprom_start)
        ' Brings this form to the front again after handing the range to the main form.
        Me.Activate()
        ' Clears the highlight and unlocks both groups, since the saved values are now the stored
        ' state.
        ColorWhite()
        ' Back to the no-pending-edit state: only OK is enabled, and it receives focus.
        btn_winkel_ok.Enabled = True
        btn_winkel_verwerfen.Enabled = False
        btn_winkel_speichern.Enabled = False
        btn_winkel_ok.Select()
    End Sub

    ''' <summary>
    ''' The first box has no edit tracking: its label always reads 0°, and changing it neither
    ''' highlights it nor enables save. Its value is still written along with the others on save.
    ''' </summary>
    Private Sub nud_mbc85_g1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g1.ValueChanged
        txt_mbc85_g1.Text = "0" & "°"
    End Sub

    ''' <summary>
    ''' Shared pattern for boxes g2 to g16. A user edit highlights the box, swaps OK for discard and
    ''' save, and locks the checkboxes; the degree label is updated on every change, including
    ''' loads.
    ''' </summary>
    Private Sub nud_mbc85_g2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g2.ValueChanged
        If Not Initial Then
            nud_mbc85_g2.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            ' Set before Sperren, which reads it to decide which group to lock.
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        ' The raw value counts 4096 steps per 360°. For example, 1024 shows 90°, and 100 shows
        ' 8.8° (8.789 rounded to one decimal).
        txt_mbc85_g2.Text = Math.Round(CDbl(nud_mbc85_g2.Value) * (360 / 4096), 1) & "°"
    End Sub

    Private Sub nud_mbc85_g3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g3.ValueChanged
        If Not Initial Then
            nud_mbc85_g3.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g3.Text = Math.Round(CDbl(nud_mbc85_g3.Value) * (360 / 4096), 1) & "°"
    End Sub

    Private Sub nud_mbc85_g4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g4.ValueChanged
        If Not Initial Then
            nud_mbc85_g4.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g4.Text = Math.Round(CDbl(nud_mbc85_g4.Value) * (360 / 4096), 1) & "°"

    End Sub

    Private Sub nud_mbc85_g5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g5.ValueChanged
        If Not Initial Then
            nud_mbc85_g5.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g5.Text = Math.Round(CDbl(nud_mbc85_g5.Value) * (360 / 4096), 1) & "°"

    End Sub

    Private Sub nud_mbc85_g6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g6.ValueChanged
        If Not Initial Then
            nud_mbc85_g6.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g6.Text = Math.Round(CDbl(nud_mbc85_g6.Value) * (360 / 4096), 1) & "°"

    End Sub

    Private Sub nud_mbc85_g7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g7.ValueChanged

        If Not Initial Then
            nud_mbc85_g7.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g7.Text = Math.Round(CDbl(nud_mbc85_g7.Value) * (360 / 4096), 1) & "°"

    End Sub

    Private Sub nud_mbc85_g8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g8.ValueChanged
        If Not Initial Then
            nud_mbc85_g8.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g8.Text = Math.Round(CDbl(nud_mbc85_g8.Value) * (360 / 4096), 1) & "°"

    End Sub

    Private Sub nud_mbc85_g9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g9.ValueChanged
        If Not Initial Then
            nud_mbc85_g9.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g9.Text = Math.Round(CDbl(nud_mbc85_g9.Value) * (360 / 4096), 1) & "°"

    End Sub

    Private Sub nud_mbc85_g10_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g10.ValueChanged
        If Not Initial Then
            nud_mbc85_g10.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g10.Text = Math.Round(CDbl(nud_mbc85_g10.Value) * (360 / 4096), 1) & "°"

    End Sub

    Private Sub nud_mbc85_g11_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g11.ValueChanged
        If Not Initial Then
            nud_mbc85_g11.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g11.Text = Math.Round(CDbl(nud_mbc85_g11.Value) * (360 / 4096), 1) & "°"

    End Sub

    Private Sub nud_mbc85_g12_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g12.ValueChanged
        If Not Initial Then
            nud_mbc85_g12.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g12.Text = Math.Round(CDbl(nud_mbc85_g12.Value) * (360 / 4096), 1) & "°"
    End Sub

    Private Sub nud_mbc85_g13_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g13.ValueChanged
        If Not Initial Then
            nud_mbc85_g13.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g13.Text = Math.Round(CDbl(nud_mbc85_g13.Value) * (360 / 4096), 1) & "°"

    End Sub

    Private Sub nud_mbc85_g14_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g14.ValueChanged
        If Not Initial Then
            nud_mbc85_g14.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g14.Text = Math.Round(CDbl(nud_mbc85_g14.Value) * (360 / 4096), 1) & "°"

    End Sub

    Private Sub nud_mbc85_g15_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g15.ValueChanged
        If Not Initial Then
            nud_mbc85_g15.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g15.Text = Math.Round(CDbl(nud_mbc85_g15.Value) * (360 / 4096), 1) & "°"

    End Sub

    ''' <summary>
    ''' Last angle box, with the same pattern as g2; its value lands at offsets 30 and 31 from
    ''' MBC_85_ANG.
    ''' </summary>
    Private Sub nud_mbc85_g16_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mbc85_g16.ValueChanged

        If Not Initial Then
            nud_mbc85_g16.BackColor = Color.Wheat
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_WINKEL
            Call Sperren()
        End If
        txt_mbc85_g16.Text = Math.Round(CDbl(nud_mbc85_g16.Value) * (360 / 4096), 1) & "°"

    End Sub

    ''' <summary>
    ''' Shared pattern for the track checkboxes. A user change swaps OK for discard and save and
    ''' locks the angle boxes; unlike the angle boxes, no highlight color is set.
    ''' </summary>
    Private Sub cb_mbc85_g1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_mbc85_g1.CheckedChanged
        If Not Initial Then
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_GLEIS
            Call Sperren()
        End If
    End Sub
    Private Sub cb_mbc85_g6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_mbc85_g6.CheckedChanged
        If Not Initial Then
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_GLEIS
            Call Sperren()
        End If
    End Sub
    Private Sub cb_mbc85_g8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_mbc85_g8.CheckedChanged
        If Not Initial Then
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_GLEIS
            Call Sperren()
        End If
    End Sub
    Private Sub cb_mbc85_g9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_mbc85_g9.CheckedChanged
        If Not Initial Then
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_GLEIS
            Call Sperren()
        End If
    End Sub
    Private Sub cb_mbc85_g10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_mbc85_g10.CheckedChanged
        If Not Initial Then
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_GLEIS
            Call Sperren()
        End If
    End Sub
    Private Sub cb_mbc85_g11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_mbc85_g11.CheckedChanged
        If Not Initial Then
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_GLEIS
            Call Sperren()
        End If
    End Sub
    Private Sub cb_mbc85_g12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_mbc85_g12.CheckedChanged
        If Not Initial Then
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_GLEIS
            Call Sperren()
        End If
    End Sub
    Private Sub cb_mbc85_g13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_mbc85_g13.CheckedChanged
        If Not Initial Then
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_GLEIS
            Call Sperren()
        End If
    End Sub
    Private Sub cb_mbc85_g14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_mbc85_g14.CheckedChanged
        If Not Initial Then
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_GLEIS
            Call Sperren()
        End If
    End Sub
    ''' <summary>
    ''' Last track checkbox, which maps to bit &amp;H4000 of the mask.
    ''' </summary>
    Private Sub cb_mbc85_g15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_mbc85_g15.CheckedChanged
        If Not Initial Then
            btn_winkel_ok.Enabled = False
            btn_winkel_verwerfen.Enabled = True
            btn_winkel_speichern.Enabled = True
            Me.PROG_INDEX = PROG_INDEX_GLEIS
            Call Sperren()
        End If
    End Sub

    ''' <summary>
    ''' Locks the group that was not edited, based on PROG_INDEX, and does nothing when PROG_INDEX
    ''' is neither value. Repeated calls only disable the same controls again.
    ''' </summary>
    Private Sub Sperren()
        If Me.PROG_INDEX = PROG_INDEX_GLEIS Then
            ' nud_mbc85_g1 is not in this list, so its enabled state is left as it is during a
            ' track edit.
            nud_mbc85_g2.Enabled = False
            nud_mbc85_g3.Enabled = False
            nud_mbc85_g4.Enabled = False
            nud_mbc85_g5.Enabled = False
            nud_mbc85_g6.Enabled = False
            nud_mbc85_g7.Enabled = False
            nud_mbc85_g8.Enabled = False
            nud_mbc85_g9.Enabled = False
            nud_mbc85_g10.Enabled = False
            nud_mbc85_g11.Enabled = False
            nud_mbc85_g12.Enabled = False
            nud_mbc85_g13.Enabled = False
            nud_mbc85_g14.Enabled = False
            nud_mbc85_g15.Enabled = False
            nud_mbc85_g16.Enabled = False
        End If
        ' An angle edit disables all ten track checkboxes so the mask cannot change in the same
        ' save.
        If Me.PROG_INDEX = PROG_INDEX_WINKEL Then
            cb_mbc85_g1.Enabled = False
            cb_mbc85_g6.Enabled = False
            cb_mbc85_g8.Enabled = False
            cb_mbc85_g9.Enabled = False
            cb_mbc85_g10.Enabled = False
            cb_mbc85_g11.Enabled = False
            cb_mbc85_g12.Enabled = False
            cb_mbc85_g13.Enabled = False
            cb_mbc85_g14.Enabled = False
            cb_mbc85_g15.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Sets angle boxes g2 to g16 to white and enables them, and enables every track checkbox. This
    ''' undoes both the Wheat highlight and any lock set by Sperren.
    ''' </summary>
    Private Sub ColorWhite()
        nud_mbc85_g2.BackColor = Color.White
        nud_mbc85_g2.Enabled = True
        nud_mbc85_g3.BackColor = Color.White
        nud_mbc85_g3.Enabled = True
        nud_mbc85_g4.BackColor = Color.White
        nud_mbc85_g4.Enabled = True
        nud_mbc85_g5.BackColor = Color.White
        nud_mbc85_g5.Enabled = True
        nud_mbc85_g6.BackColor = Color.White
        nud_mbc85_g6.Enabled = True
        nud_mbc85_g7.BackColor = Color.White
        nud_mbc85_g7.Enabled = True
        nud_mbc85_g8.BackColor = Color.White
        nud_mbc85_g8.Enabled = True
        nud_mbc85_g9.BackColor = Color.White
        nud_mbc85_g9.Enabled = True
        nud_mbc85_g10.BackColor = Color.White
        nud_mbc85_g10.Enabled = True
        nud_mbc85_g11.BackColor = Color.White
        nud_mbc85_g11.Enabled = True
        nud_mbc85_g12.BackColor = Color.White
        nud_mbc85_g12.Enabled = True
        nud_mbc85_g13.BackColor = Color.White
        nud_mbc85_g13.Enabled = True
        nud_mbc85_g14.BackColor = Color.White
        nud_mbc85_g14.Enabled = True
        nud_mbc85_g15.BackColor = Color.White
        nud_mbc85_g15.Enabled = True
        nud_mbc85_g16.BackColor = Color.White
        nud_mbc85_g16.Enabled = True

        ' Checkboxes are only re-enabled, since the edit handlers never recolor them.
        cb_mbc85_g1.Enabled = True
        cb_mbc85_g6.Enabled = True
        cb_mbc85_g8.Enabled = True
        cb_mbc85_g9.Enabled = True
        cb_mbc85_g10.Enabled = True
        cb_mbc85_g11.Enabled = True
        cb_mbc85_g12.Enabled = True
        cb_mbc85_g13.Enabled = True
        cb_mbc85_g14.Enabled = True
        cb_mbc85_g15.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies the stored angles and track bits into the controls. Initial must be set before the
    ''' first assignment and cleared only after the last; otherwise the handlers would mark the
    ''' reload as a user edit and lock a group.
    ''' </summary>
    Private Sub InitialFuellen()
        ' Textboxen für Modulwinkel initial füllen.
        Initial = True
        ' Numericbox und Winkeltextboxen auf Anfangswert setzen
        txt_mbc85_g1.Text = "0" & "°"
        ' NumericUpDown.Value throws for a value outside the box's Minimum to Maximum range, so
        ' each stored angle must fit its box. ValueChanged fires only when the value differs, so a
        ' degree label keeps its text if the value is unchanged.
        nud_mbc85_g1.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(1)
        nud_mbc85_g2.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(2)
        nud_mbc85_g3.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(3)
        nud_mbc85_g4.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(4)
        nud_mbc85_g5.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(5)
        nud_mbc85_g6.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(6)
        nud_mbc85_g7.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(7)
        nud_mbc85_g8.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(8)
        nud_mbc85_g9.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(9)
        nud_mbc85_g10.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(10)
        nud_mbc85_g11.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(11)
        nud_mbc85_g12.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(12)
        nud_mbc85_g13.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(13)
        nud_mbc85_g14.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(14)
        nud_mbc85_g15.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(15)
        nud_mbc85_g16.Value = ModulGlobal(AktTyp, AktNr).mbc85.Winkel(16)

        ' The And result is nonzero when the bit is set, and VB converts that to True (zero to False,
        ' so Verwerfen also clears a tick that is not stored).
        cb_mbc85_g1.Checked = (ModulGlobal(AktTyp, AktNr).mbc85.IstGleis And &H1I)
        ' Bits map to checkboxes the same way as in the save handler, so a save followed by a
        ' reload shows the same ticks.
        cb_mbc85_g6.Checked = (ModulGlobal(AktTyp, AktNr).mbc85.IstGleis And &H20I)
        cb_mbc85_g8.Checked = (ModulGlobal(AktTyp, AktNr).mbc85.IstGleis And &H80I)
        cb_mbc85_g9.Checked = (ModulGlobal(AktTyp, AktNr).mbc85.IstGleis And &H100I)
        cb_mbc85_g10.Checked = (ModulGlobal(AktTyp, AktNr).mbc85.IstGleis And &H200I)
        cb_mbc85_g11.Checked = (ModulGlobal(AktTyp, AktNr).mbc85.IstGleis And &H400I)
        cb_mbc85_g12.Checked = (ModulGlobal(AktTyp, AktNr).mbc85.IstGleis And &H800I)
        cb_mbc85_g13.Checked = (ModulGlobal(AktTyp, AktNr).mbc85.IstGleis And &H1000I)
        cb_mbc85_g14.Checked = (ModulGlobal(AktTyp, AktNr).mbc85.IstGleis And &H2000I)
        cb_mbc85_g15.Checked = (ModulGlobal(AktTyp, AktNr).mbc85.IstGleis And &H4000I)

        ' Cleared only after all controls are loaded; changes from here on count as user edits.
        Initial = False
        ' Also clears any highlight and lock left over from an edit that is being discarded.
        Call ColorWhite()
    End Sub

End Class
