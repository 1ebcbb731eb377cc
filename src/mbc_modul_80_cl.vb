''' <summary>
''' Defines the mbc-80 module type and keeps its instances. The private fields lay out an 11-byte
''' address range that starts at MBC_S_GENPURP: the Bluetooth password, then the Bluetooth name,
''' then two L88 switch bytes. Each block's start is the previous block's start plus its length. The
''' constructor wraps the first and last address, the icon and fixed version data into an
''' mbc_modul_daten_typ_cl held in Allg. Add then appends one mbc_modul_daten_80_cl per module to
''' the Modul collection.
''' </summary>
Public Class mbc_modul_80_cl

    ' --------------------------------------------------------------------------------------------------------------------------------------------------------
    ' Adressierung der Modul-Adressierungs-Bereiche GLOBAL für das Modul mbc-80
    Public Allg                                         As New Object
    ''' <summary>
    ''' Declared as a plain Object but replaced by a Collection in New, so Add is called on it
    ''' late-bound.
    ''' </summary>
    Public Modul                                        As New Object

    Private MBC_80_START                                = MBC_S_GENPURP                                 ' Modul-Adressierung-Startadresse
    
    Private MBC_80_L_BT_PW                              = 4                                              ' Länge Bluetooth-Passwort 
    Private MBC_80_S_BT_PW                              = MBC_S_GENPURP                                  ' Start-Byte Bluetooth-Passwort
    ''' <summary>
    ''' Same address as the block start; it names the password's first byte.
    ''' </summary>
    Private MBC_80_BT_PW                                = MBC_80_S_BT_PW
    
    Private MBC_80_L_BT_NAME                            = 5                                              ' Länge Bluetooth-Name
    ''' <summary>
    ''' With start S, the name block begins at S + 4 and covers S + 4 to S + 8.
    ''' </summary>
    Private MBC_80_S_BT_NAME                            = MBC_80_L_BT_PW + MBC_80_S_BT_PW                            ' Start-Byte Bluetooth-Name
    Private MBC_80_BT_Name                              = MBC_80_S_BT_NAME

    Private MBC_80_L_L88_SW                             = 2
    ''' <summary>
    ''' The switch block begins at S + 4 + 5 = S + 9, so switch 1 is at S + 9 and switch 2 at S +
    ''' 10.
    ''' </summary>
    Private MBC_80_S_L88_SW                             = MBC_80_L_BT_NAME + MBC_80_S_BT_NAME
    Private MBC_80_L88_SW_1                             = MBC_80_S_L88_SW
    Private MBC_80_L88_SW_2                             = MBC_80_S_L88_SW + 1

    ''' <summary>
    ''' This is the inclusive last byte: 2 + (S + 9) - 1 = S + 10, giving 11 bytes in total. If a
    ''' block is added, both its start chain and this sum must change.
    ''' </summary>
    Private MBC_80_ENDE                                 = MBC_80_L_L88_SW + MBC_80_S_L88_SW - 1

    ' --------------------------------------------------------------------------------------------------------------------------------------------------------
    ' Adressierung der Modul-Adressierungs-Bereiche INTERN für das Modul mbc-80
    ' EEProm
    Private EE_BT_Passwort                              = "0A"                                       ' 4 Byte (Beginn 0A)
    ''' <summary>
    ''' The EEPROM blocks are named by string codes, not by the offsets computed above.
    ''' </summary>
    Private EE_BT_Name                                  = "0B"                                       ' 5 Byte (Beginn 0B)
    Private EE_L88_SW                                   = "0C"                                       ' 2 Byte für L88 Bauzubehör (Beginn 0C)

    ' --------------------------------------------------------------------------------------------------------------------------------------------------------
    ' Programmier-Index für das Modul mbc-80
    Private PROG_INDEX_BTPWD                            = 1
    ''' <summary>
    ''' Indices 1 to 3 follow the same order as the address blocks.
    ''' </summary>
    Private PROG_INDEX_BTName                           = 2                            ' Kopplung der Programmier-Indez zu Variablen
    Private PROG_INDEX_L88SW                            = 3

    ' *******************************************************************************************************************************************************
    ' Initialisierung *************************************************************************************************************************************
    ' *******************************************************************************************************************************************************
    '
    Public Sub New(ModulBezeichner As String)

        ' The computed range is passed as the IO start and end. The date, the version and the
        ' False keyboard flag are fixed for this type.
        Allg = New mbc_modul_daten_typ_cl(ModulBezeichner, My.Resources.img_mbc_80, MBC_80_START, MBC_80_ENDE, "17.02.01", "1.05", False)
        Modul = New Collection        ' Definition Gruppen-Collection

    End Sub

    ' *******************************************************************************************************************************************************
    ' Stamm-Daten Funktionen ******************************************************************************************************************************
    ' *******************************************************************************************************************************************************
    ' Hinzufügen eines Moduls an letzter Stelle
    ' 
    Public Sub Add()

        ' Each call appends a new, empty data object at the end, with no limit and no duplicate
        ' check.
        Modul.Add(New mbc_modul_daten_80_cl)

    End Sub

End Class
