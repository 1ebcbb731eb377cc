Public Class mbc_modul_daten_typ_cl

    ' Definition der Modul-Typen-Variablen
    Private Shared TypIsActive                          As Boolean  = False                             ' TRUE, wenn mindestens eine Größe als Modultyp definiert wurde
    Private Bezeichner                                  As String   = ""                                ' Bezeichner des Modul-Typen

    Private Image                                       As System.Drawing.Image                         ' Bild-Icon des Modul-Typen zur Darstellung

    ''' <summary>
    ''' The constructor never allocates these four arrays, so they stay Nothing on every instance it
    ''' creates.
    ''' </summary>
    Private RMImageOn()                                 As Boolean                                      ' Anzeigen des RM-Moduls auf True (nur bei RM-Module, ansonsten auf False)
    Private RMImage()                                   As System.Drawing.Image                         ' Bild-Icon der Rückmelde-Elemente eines Moduled (togglet bei Bedarf)

    Private TImageOn()                                  As Boolean                                      ' Anzeigen der Ereignis-Sensoren auf True (nur bei RM-Module, ansonsten auf False)
    Private TImage()                                    As System.Drawing.Image                         ' Bild-Icon der Ereignis-Sensoren eines Moduls (togglet bei Bedarf)
                                                            
    ''' <summary>
    ''' For mbc-80 these receive the start and the inclusive last address, so IOEnde belongs to the
    ''' range.
    ''' </summary>
    Private IOStart                                     As Integer                                      ' Start IO-Tabelle 
    Private IOEnde                                      As Integer                                      ' Ende IO-Tabelle

    ''' <summary>
    ''' Stored as the text passed in; nothing here parses or checks it.
    ''' </summary>
    Private UpgradeDatum                                As String

    Private UpgradeSoftware                             As String                                       ' Upgrade-Software-Version des Moduls

    Private Keyboard                                    As Boolean                                      ' Modul mit Keyboard 

    ' Initialisierung ..........................................................................................................

    Public Sub New(ModulBezeichner As String, ModulImage As System.Drawing.Image, ModulIOStart As Integer, ModulIOEnde As Integer, ModulUpgradeDatum As String, ModulUpgradeSoftware As String, ModulKeyboard As Boolean)
        ' TypIsActive only ever becomes True; nothing in this class resets it.
        TypIsActive         = True                                      ' Modultyp wurde für die Anwendung definiert           
        Bezeichner          = ModulBezeichner                           ' Vergabe des Modul-Bezeichners
        Image               = ModulImage                                ' Initialisierung des Modul-Icons
        IOStart             = ModulIOStart                              ' IOStart für die Modultypen-Übersicht
        IOEnde              = ModulIOEnde                               ' IOEnde für die Modultypen-Übersicht
        UpgradeDatum        = ModulUpgradeDatum                         ' Initialisierung des Upgrade-Datums
        UpgradeSoftware     = ModulUpgradeSoftware                      ' Initialisierung der Upgrade-Software-Version
        Keyboard            = ModulKeyboard                             ' Modul mit Keyboard
    End Sub

End Class
