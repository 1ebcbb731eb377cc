''' <summary>
''' A settings dialog for the TCP, RS232 and Bluetooth connections and the device identifier values,
''' which are all held in shared variables outside this class. Load disables the main form, lists
''' the serial port names and shows the stored values. The TextChanged handlers colour invalid
''' fields wheat, and the two identifier handlers write valid input straight back. When the form
''' closes, each connection is either set up with its menu entries enabled, or reset to a
''' placeholder with its menus disabled, and then the main form is enabled again.
''' </summary>
Public Class frmInit
    ''' <summary>
    ''' This is set only by txtMBCIP_TextChanged and starts False, so OK will not close the form
    ''' until that handler has seen a valid address.
    ''' </summary>
    Dim ValidIPMBC As Boolean

    Private Function IsValidAddress(ByVal Address As String) As Boolean
        'Eingabetest auf korrekte IP-Adresse (IP-V4)
        If (Address.Length - Address.Replace(".", "").Length) <> 3 Then
            Return False
        End If

        Dim Values As String() = Address.Split("."c)

        For Each Value In Values
            Dim CheckValue As String = Value
            Dim ByteValue As Byte = 0
            ' Each part must parse as a Byte (0 to 255). An empty part, as in "1..2.3", fails the
            ' parse.
            If Not Byte.TryParse(CheckValue, ByteValue) Then
                Return False
            End If
        Next
        Return True
    End Function

    'Änderungen an der IP-Adresse bearbeiten
    Private Sub txtMBCIP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMBCIP.TextChanged

        If Not IsValidAddress(txtMBCIP.Text) Then
            txtMBCIP.BackColor = Color.Wheat
            ValidIPMBC = False

        Else
            txtMBCIP.BackColor = Color.White
            ValidIPMBC = True
        End If
    End Sub

    'Änderungen an der Gerätekennung bearbeiten
    Private Sub txtKenner_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKenner.TextChanged
        ' Only text of exactly four characters is stored. Shorter text keeps the previous
        ' CS2_Kenner and only turns the field wheat.
        If Len(txtKenner.Text) = 4 Then
            CS2_Kenner = txtKenner.Text
            txtKenner.BackColor = Color.White
        Else
            txtKenner.BackColor = Color.Wheat
        End If
    End Sub

    'Eingabe der Gerätekennung auf gültige Hex-Werte filtern
    Private Sub txtKenner_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKenner.KeyPress
        Select Case Asc(e.KeyChar)
            ' This accepts the digits 0 to 9, uppercase A to F and backspace (8). Every other key,
            ' including lowercase a to f, is discarded.
            Case 48 To 57, 65 To 70, 8
            Case Else
                e.Handled = True
        End Select
    End Sub

    'Änderungen am Index bearbeiten
    Private Sub txtIndex_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIndex.TextChanged
        If Len(txtIndex.Text) = 1 Then
            CS2_Identifier = FormHEX("0", 2, Asc(txtIndex.Text))
            txtIndex.BackColor = Color.White
        Else
            txtIndex.BackColor = Color.Wheat
        End If
    End Sub

    'Eingabe auf gültige Kleinbuchstaben prüfen
    Private Sub txtIndex_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIndex.KeyPress
        Select Case Asc(e.KeyChar)
            ' This accepts only lowercase a to z (97 to 122) and backspace.
            Case 97 To 122, 8
            Case Else
                e.Handled = True
        End Select
    End Sub

    'Form nach Eintragungen prüfen und schließen
    Private Sub frmInit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If txtMBCIP.Text <> "0.0.0.0" And IsValidAddress(txtMBCIP.Text) = True Then
            frmMain.ts_MenuVerbindungTCP.Enabled = True
            frmMain.ts_MenuVerbindungTCPVerbinden.Enabled = True
            ' Disconnect stays disabled because nothing is connected yet.
            frmMain.ts_MenuVerbindungTCPTrennen.Enabled = False
            ' CInt needs the port box to hold an integer.
            TCPSocketNo = CInt(txtMBCTXPort.Text)
            TCPIP = txtMBCIP.Text
            TCPIsInit = True
        Else
            frmMain.ts_MenuVerbindungTCP.Enabled = False
            frmMain.ts_MenuVerbindungTCPVerbinden.Enabled = False
            frmMain.ts_MenuVerbindungTCPTrennen.Enabled = False
            TCPIP = "0.0.0.0"
            TCPIsInit = False
        End If

        ' "-" means no port is selected. The same marker is stored in RS232Port and shown again by
        ' Load.
        If cmbRS232Port.Text <> "-" Then
            With RS232Client
                .PortName = cmbRS232Port.Text
                ' Val reads the leading number of the text, so "9600 Baud" gives 9600.
                .BaudRate = CInt(Val(cmbRS232BaudRate.Text))
                .Parity = IO.Ports.Parity.None
                .StopBits = IO.Ports.StopBits.One
                .DtrEnable = False
                .RtsEnable = False
                .DataBits = 8
            End With

            frmMain.ts_MenuVerbindungRS232.Enabled = True
            frmMain.ts_MenuVerbindungRS232Verbinden.Enabled = True
            frmMain.ts_MenuVerbindungRS232Trennen.Enabled = False
            RS232Port = cmbRS232Port.Text
            RS232BaudRate = CStr(Val(cmbRS232BaudRate.Text))
            RS232IsInit = True
        Else
            RS232Client.PortName = " "
            frmMain.ts_MenuVerbindungRS232.Enabled = False
            frmMain.ts_MenuVerbindungRS232Verbinden.Enabled = False
            frmMain.ts_MenuVerbindungRS232Trennen.Enabled = False
            RS232Port = "-"
            RS232IsInit = False
        End If

        If cmbBTPort.Text <> "-" Then
            With BTClient
                .PortName = cmbBTPort.Text
                ' The Bluetooth rate comes from BTVirtualBaudRate, not from the cmbBTBaudRate
                ' selection.
                .BaudRate = CInt(Val(BTVirtualBaudRate))
            End With

            frmMain.ts_MenuVerbindungBluetooth.Enabled = True
            frmMain.ts_MenuVerbindungBluetoothVerbinden.Enabled = True
            frmMain.ts_MenuVerbindungBluetoothTrennen.Enabled = False
            BTPort = cmbBTPort.Text
            BTIsInit = True
        Else
            BTClient.PortName = " "
            frmMain.ts_MenuVerbindungBluetooth.Enabled = False
            frmMain.ts_MenuVerbindungBluetoothVerbinden.Enabled = False
            frmMain.ts_MenuVerbindungBluetoothTrennen.Enabled = False
            BTPort = "-"
            BTIsInit = False
        End If
        ' This runs on every path and undoes the disabling done in Load.
        frmMain.Enabled = True
    End Sub

    'Beim Laden des Forms alle gültigen RS232-Ports suchen und eintragen. Bisher gesetzte Werte anzeigen
    Private Sub frmInit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The main form stays unusable while this dialog is open.
        frmMain.Enabled = False
        txtMBCIP.Text = TCPIP
        txtMBCTXPort.Text = CStr(TCPSocketNo)

        Dim Ports As Array
        Ports = IO.Ports.SerialPort.GetPortNames
        cmbRS232Port.Items.Clear()
        cmbBTPort.Items.Clear()
        'RS232-Ports suchen
        For a = 0 To UBound(Ports)
            cmbRS232Port.Items.Add(Ports(a))
            cmbBTPort.Items.Add(Ports(a))
        Next

        ' Setting Text shows the stored value even when it is not in the list, as with "-".
        cmbRS232Port.Text = RS232Port
        cmbRS232BaudRate.Text = RS232BaudRate

        cmbBTPort.Text = BTPort
        cmbBTBaudRate.Text = BTBaudRate

        txtKenner.Text = CS2_Kenner
        ' For example, "61" becomes &H61, which is 97, which is "a". Assigning it raises
        ' txtIndex_TextChanged, which stores the value again.
        txtIndex.Text = Chr(CInt("&H" & CS2_Identifier))
    End Sub

    'OK-Button-Verhalten
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Only the IP address blocks closing. Closing the window another way skips this check, and
        ' FormClosing then disables TCP.
        If ValidIPMBC = False Then
            MsgBox("IP-Adresse nicht korrekt eingegeben. Bitte anpassen!")
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cmbRS232Port_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRS232Port.SelectedIndexChanged

    End Sub
End Class
