' Handles a module-configuration form's test buttons and reads and writes per-module register
' values. Each test button handler works out a hex address from the selected module's stored
' MMAddr plus a fixed offset, sends it with COMMsgSend, and then puts the structure tree's
' selection back. The Register_Get_/Register_Set_ helpers pick the sub-record inside
' ModulGlobal(AktTyp, AktNr) that matches ModulBezeichner and store every value as an
' "&H"-prefixed hex string. Register_Modul_Buttons_Enable compares the reference entry at index 0
' of the type with the selected module to decide whether Upgrade may be enabled. The DataGridView
' event handlers only forward to routines elsewhere in the form.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private d As Object

#Region "Adressengenerierung"

    ''' <summary>
    ''' Each R/G button pair uses the same address offset: pair 1 uses 0, pair 2 uses 1, pair 3 uses
    ''' 2 and pair 4 uses 3. R buttons send "00 .." and G buttons send "01 .." as the first trailing
    ''' pair, and the second pair is 01 on MouseDown and 00 on MouseUp.
    ''' </summary>
    Private Sub Register_btnTestR1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardR1.MouseUp '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(0, AktTyp, AktNr)
        ' The address string is "&H" followed by four characters. Mid(addr, 3, 2) and Mid(addr, 5,
        ' 2) take the first and second pair after the prefix and send them as two separate
        ' space-separated fields.
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 00 00 00 00")
        ' Clicking the button takes focus, so the handler re-selects SelNode and focuses the tree.
        ' This keeps the tree on the module whose address was just used.
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    ''' <summary>
    ''' Pressing G sends 01 01, and releasing it (the next handler) sends 01 00, for the same
    ''' address.
    ''' </summary>
    Private Sub Register_btnTestG1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardG1.MouseDown '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(0, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 01 01 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    Private Sub Register_btnTestG1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardG1.MouseUp '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(0, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 01 00 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    ''' <summary>
    ''' Offset 1 addresses the entry one above the module's base MMAddr.
    ''' </summary>
    Private Sub Register_btnTestR2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardR2.MouseDown '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(1, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 00 01 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    Private Sub Register_btnTestR2_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardR2.MouseUp '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(1, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 00 00 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    Private Sub Register_btnTestG2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardG2.MouseDown '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(1, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 01 01 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    Private Sub Register_btnTestG2_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardG2.MouseUp '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(1, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 01 00 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    ''' <summary>
    ''' Offset 2 gives the third consecutive address from the base MMAddr.
    ''' </summary>
    Private Sub Register_btnTestR3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardR3.MouseDown '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(2, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 00 01 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    Private Sub Register_btnTestR3_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardR3.MouseUp '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(2, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 00 00 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    Private Sub Register_btnTestG3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardG3.MouseDown '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(2, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 01 01 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    Private Sub Register_btnTestG3_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardG3.MouseUp '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(2, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 01 00 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    ''' <summary>
    ''' Offset 3 gives the fourth consecutive address, the highest one the test buttons use.
    ''' </summary>
    Private Sub Register_btnTestR4_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardR4.MouseDown '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(3, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 00 01 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    Private Sub Register_btnTestR4_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardR4.MouseUp '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(3, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 00 00 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    Private Sub Register_btnTestG4_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardG4.MouseDown '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(3, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 01 01 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub
    Private Sub Register_btnTestG4_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btn_KeyboardG4.MouseUp '! kompatibel
        Dim addr As String
        addr = Register_Get_MMAddr(3, AktTyp, AktNr)
        Call COMMsgSend(MsgSwitchCS2 & Mid(addr, 3, 2) & " " & Mid(addr, 5, 2) & " 01 00 00 00")
        tv_Strukturbaum.SelectedNode = SelNode
        tv_Strukturbaum.Select()
    End Sub

    ''' <summary>
    ''' The stored MMAddr string is turned into a number with Val, which understands the "&amp;H"
    ''' prefix, and then index is added. For example, MMAddr "&amp;H0010" with index 2 gives 16 + 2
    ''' = 18, which FormHEX formats at width 4. The return type is Object because no As clause is
    ''' given.
    ''' </summary>
    Public Function Register_Get_MMAddr(ByVal index As Integer, ByVal AktTyp As Integer, ByVal AktNr As Integer)
        Select Case ModulGlobal(AktTyp, AktNr).ModulBezeichner
            Case "mbc-83"
                Return "&H" & FormHEX("0", 4, Val(ModulGlobal(AktTyp, AktNr).mbc83.MMAddr) + index)
            Case "mbc-84"
                Return "&H" & FormHEX("0", 4, Val(ModulGlobal(AktTyp, AktNr).mbc84.MMAddr) + index)
            Case "mbc-91"
                Return "&H" & FormHEX("0", 4, Val(ModulGlobal(AktTyp, AktNr).mbc91.MMAddr) + index)
            Case "mbc-92"
                Return "&H" & FormHEX("0", 4, Val(ModulGlobal(AktTyp, AktNr).mbc92.MMAddr) + index)
        End Select
        ' Any ModulBezeichner other than the four listed falls through to this fixed default, so
        ' callers always get a string with the "&H" prefix.
        Return "&H0000"
    End Function
    ''' <summary>
    ''' Writes addr back as an "&amp;H" string with width 4. Only mbc-83, mbc-84 and mbc-91 are
    ''' handled, so for any other module type the stored data stays as it was.
    ''' </summary>
    Public Sub Register_Set_MMAddr(ByVal addr As Integer, ByVal AktTyp As Integer, ByVal AktNr As Integer)
        Select Case ModulGlobal(AktTyp, AktNr).ModulBezeichner
            Case "mbc-83"
                ModulGlobal(AktTyp, AktNr).mbc83.MMAddr = "&H" & FormHEX("0", 4, addr)
            Case "mbc-84"
                ModulGlobal(AktTyp, AktNr).mbc84.MMAddr = "&H" & FormHEX("0", 4, addr)
            Case "mbc-91"
                ModulGlobal(AktTyp, AktNr).mbc91.MMAddr = "&H" & FormHEX("0", 4, addr)
        End Select
    End Sub


    ''' <summary>
    ''' Returns the stored MMValue string unchanged, without any conversion, for mbc-83, mbc-84 or
    ''' mbc-91.
    ''' </summary>
    Public Function Register_Get_MMValue(ByVal AktTyp As Integer, ByVal AktNr As Integer)
        Select Case ModulGlobal(AktTyp, AktNr).ModulBezeichner
            Case "mbc-83"
                Return ModulGlobal(AktTyp, AktNr).mbc83.MMValue
            Case "mbc-84"
                Return ModulGlobal(AktTyp, AktNr).mbc84.MMValue
            Case "mbc-91"
                Return ModulGlobal(AktTyp, AktNr).mbc91.MMValue
        End Select
        ' This default has two hex digits, matching the width-2 format that Register_Set_MMValue
        ' writes.
        Return "&H00"
    End Function
    ''' <summary>
    ''' The index argument is the value to store. It is formatted at width 2, unlike the width-4
    ''' address and S88 fields.
    ''' </summary>
    Private Sub Register_Set_MMValue(ByVal index As Integer, ByVal AktTyp As Integer, ByVal AktNr As Integer)
        Select Case ModulGlobal(AktTyp, AktNr).ModulBezeichner
            Case "mbc-83"
                ModulGlobal(AktTyp, AktNr).mbc83.MMValue = "&H" & FormHEX("0", 2, index)
            Case "mbc-84"
                ModulGlobal(AktTyp, AktNr).mbc84.MMValue = "&H" & FormHEX("0", 2, index)
            Case "mbc-91"
                ModulGlobal(AktTyp, AktNr).mbc91.MMValue = "&H" & FormHEX("0", 2, index)
        End Select
    End Sub
    ''' <summary>
    ''' The S88 fields exist only on mbc-85, mbc-86, mbc-88, mbc-90 and mbc-92. These are a
    ''' different set of module types from the MM fields, and mbc-92 has both.
    ''' </summary>
    Public Function Register_Get_S88ModNr(ByVal AktTyp As Integer, ByVal AktNr As Integer)
        Select Case ModulGlobal(AktTyp, AktNr).ModulBezeichner
            Case "mbc-85"
                Return ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr
            Case "mbc-86"
                Return ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr
            Case "mbc-88"
                Return ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr
            Case "mbc-90"
                Return ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr
            Case "mbc-92"
                Return ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr
        End Select
        ' Unknown module types get a width-4 "&H" default, the same as the address getter.
        Return "&H0000"
    End Function
    ''' <summary>
    ''' Stores nr at width 4 into the S88ModNr of whichever of the five module types is selected;
    ''' other types are ignored.
    ''' </summary>
    Public Sub Register_Set_S88ModNr(ByVal nr As Integer, ByVal AktTyp As Integer, ByVal AktNr As Integer)
        Select Case ModulGlobal(AktTyp, AktNr).ModulBezeichner
            Case "mbc-85"
                ModulGlobal(AktTyp, AktNr).mbc85.S88ModNr = "&H" & FormHEX("0", 4, nr)
            Case "mbc-86"
                ModulGlobal(AktTyp, AktNr).mbc86.S88ModNr = "&H" & FormHEX("0", 4, nr)
            Case "mbc-88"
                ModulGlobal(AktTyp, AktNr).mbc88.S88ModNr = "&H" & FormHEX("0", 4, nr)
            Case "mbc-90"
                ModulGlobal(AktTyp, AktNr).mbc90.S88ModNr = "&H" & FormHEX("0", 4, nr)
            Case "mbc-92"
                ModulGlobal(AktTyp, AktNr).mbc92.S88ModNr = "&H" & FormHEX("0", 4, nr)
        End Select
    End Sub
    ''' <summary>
    ''' Returns the stored S88Value string as it is. The setter below writes it at width 4.
    ''' </summary>
    Public Function Register_Get_S88Value(ByVal AktTyp As Integer, ByVal AktNr As Integer)
        Select Case ModulGlobal(AktTyp, AktNr).ModulBezeichner
            Case "mbc-85"
                Return ModulGlobal(AktTyp, AktNr).mbc85.S88Value
            Case "mbc-86"
                Return ModulGlobal(AktTyp, AktNr).mbc86.S88Value
            Case "mbc-88"
                Return ModulGlobal(AktTyp, AktNr).mbc88.S88Value
            Case "mbc-90"
                Return ModulGlobal(AktTyp, AktNr).mbc90.S88Value
            Case "mbc-92"
                Return ModulGlobal(AktTyp, AktNr).mbc92.S88Value
        End Select
        Return "&H0000"
    End Function
    ''' <summary>
    ''' The index argument is the S88 value itself, stored as an "&amp;H" string of width 4.
    ''' </summary>
    Private Sub Register_Set_S88Value(ByVal index As Integer, ByVal AktTyp As Integer, ByVal AktNr As Integer)
        Select Case ModulGlobal(AktTyp, AktNr).ModulBezeichner
            Case "mbc-85"
                ModulGlobal(AktTyp, AktNr).mbc85.S88Value = "&H" & FormHEX("0", 4, index)
            Case "mbc-86"
                ModulGlobal(AktTyp, AktNr).mbc86.S88Value = "&H" & FormHEX("0", 4, index)
            Case "mbc-88"
                ModulGlobal(AktTyp, AktNr).mbc88.S88Value = "&H" & FormHEX("0", 4, index)
            Case "mbc-90"
                ModulGlobal(AktTyp, AktNr).mbc90.S88Value = "&H" & FormHEX("0", 4, index)
            Case "mbc-92"
                ModulGlobal(AktTyp, AktNr).mbc92.S88Value = "&H" & FormHEX("0", 4, index)
        End Select
    End Sub
#End Region

#Region "Modulbuttons freigeben"

    ''' <summary>
    ''' The six flags set the enable state of their buttons directly, except Upgrade. That flag only
    ''' takes effect when the reference entry ModulGlobal(AktTyp, 0) shows a higher HW or SW value
    ''' than the selected module. The method reads the form-level AktTyp and AktNr rather than
    ''' taking them as parameters.
    ''' </summary>
    Public Sub Register_Modul_Buttons_Enable(ByVal Refresh As Boolean, ByVal Verwerfen As Boolean, ByVal Update As Boolean, ByVal Upgrade As Boolean, ByVal Reset As Boolean, ByVal Loeschen As Boolean)
        btn_ControlRefresh.Enabled = Refresh
        btn_ControlVerwerfen.Enabled = Verwerfen
        btn_ControlUpdate.Enabled = Update
        'SW bzw HW upgrade möglich (auf der config Karte ist SW bzw HW grösser, als im Modul)
        Dim HWC As Integer
        Dim SWC As Integer
        Dim HWM As Integer
        Dim SWM As Integer
        ' HWC and HWM each pack three two-character fields, at positions 1, 4 and 7, into one
        ' number with the first field most significant. For example, "12.05.09" gives 12*10000 +
        ' 5*100 + 9 = 120509. The reference entry uses ModulDatum, while the module uses ModulHW.
        HWC = Val(Mid(ModulGlobal(AktTyp, 0).ModulDatum, 1, 2)) * 10000 + Val(Mid(ModulGlobal(AktTyp, 0).ModulDatum, 4, 2)) * 100 + Val(Mid(ModulGlobal(AktTyp, 0).ModulDatum, 7, 2))
        HWM = Val(Mid(ModulGlobal(AktTyp, AktNr).ModulHW, 1, 2)) * 10000 + Val(Mid(ModulGlobal(AktTyp, AktNr).ModulHW, 4, 2)) * 100 + Val(Mid(ModulGlobal(AktTyp, AktNr).ModulHW, 7, 2))
        ' The SW number is the first character times 100 plus the last two characters. For
        ' example, "1.23" gives 1*100 + 23 = 123. Strings of other lengths are still cut only by
        ' position.
        SWC = Val(Microsoft.VisualBasic.Left(ModulGlobal(AktTyp, 0).ModulSoftware, 1)) * 100 + Val(Microsoft.VisualBasic.Right(ModulGlobal(AktTyp, 0).ModulSoftware, 2))
        SWM = Val(Microsoft.VisualBasic.Left(ModulGlobal(AktTyp, AktNr).ModulSW, 1)) * 100 + Val(Microsoft.VisualBasic.Right(ModulGlobal(AktTyp, AktNr).ModulSW, 2))
        ' Upgrade is enabled if either the HW or the SW comparison favours the reference entry.
        ' Equal or lower values on both sides always disable it, whatever the Upgrade flag says.
        If HWC > HWM Then
            btn_ControlUpgrade.Enabled = Upgrade
        ElseIf SWC > SWM Then
            btn_ControlUpgrade.Enabled = Upgrade
        Else
            btn_ControlUpgrade.Enabled = False
        End If
        btn_ControlReset.Enabled = Reset
        btn_ControlLoeschen.Enabled = Loeschen
    End Sub

#End Region

#Region "Strukturbaum"

    'Strukturbaum
#End Region

#Region "LocID"
    ' LocID_Decoder
    Private Sub Register_DataGridViewLocID_btnLocID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AdressenLocID.Click
        ' Everything the button does happens in Register_DataGridViewLocID_btnLocID. The handler
        ' only connects the click to it.
        Register_DataGridViewLocID_btnLocID()
    End Sub
    Private Sub Register_DataGridViewLocID_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_AdressenLocID.CellContentClick
        ' The event arguments are not passed on, so the called routine has to find the clicked
        ' cell through the grid itself.
        Register_DataGridViewLocID_CellContent()
    End Sub
#End Region

#Region "S88-Melder"
    'S88-Melder Einstellungen
    Private Sub Register_DataGridViewS88_btnS88Melder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AdressenS88Base.Click
        ' Forwards the S88 button click to Register_DataGridViewS88_btnS88Melder.
        Register_DataGridViewS88_btnS88Melder()
    End Sub
    Private Sub Register_DataGridViewS88_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_AdressenS88Base.CellContentClick
        ' As with the LocID grid, the cell event arguments are dropped and the routine takes over
        ' from here.
        Register_DataGridViewS88_CellContent()
    End Sub
#End Region

End Class
