Public Class mbc_modul_daten_stamm_cl
    Private Status                                      As Integer      ' Modul-Status
    Private Name                                        As String       ' Modul-Name
    Private SW                                          As String       ' Modul-Software-Version
    Private HW                                          As String       ' Modul-Hardware-Version
    Private GUiD                                        As String       ' Modul-GUiD
    Private MsgGUiD                                     As String       ' globale GUiD (Wert zur Nachrichten-Filterung)
    Private SerNr                                       As String       ' Modul-Serien-Nummer
    Private Plugged                                     As String       ' Modul Nr. am Bus
    Private Spannung                                    As String       ' Spannung V (Volt) 
    Private Temperatur                                  As String       ' Temperatur °C (Celsius) 
    ''' <summary>
    ''' The constructor leaves this array Nothing, so code reading it has to check for that first.
    ''' </summary>
    Private SYS_ARRAY                                   As String()     ' Start- und Endwerte der Index-Reportelement-Liste

    Public Sub New()
        ' Initialisieren der Variablen
        Status                                          = 0             ' Modul-Status
        ' Text fields start as "-/-" rather than Nothing, so they can be shown before any real
        ' value is set.
        Name                                            = "-/-"         ' Modul-Name
        SW                                              = "-/-"         ' Modul-Software-Version
        HW                                              = "-/-"         ' Modul-Hardware-Version
        GUiD                                            = "-/-"         ' Modul-GUiD
        MsgGUiD                                         = "-/-"         ' Modul-GUiD
        SerNr                                           = "-/-"         ' Modul-Serien-Nummer
        Plugged                                         = "-/-"         ' Modul-Kanäle ME/AM
        ' Voltage and temperature are kept as text starting at "0.00", not as numbers.
        Spannung                                        = "0.00"
        Temperatur                                      = "0.00"

    End Sub
End Class
