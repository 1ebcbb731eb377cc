Public Class mbc_system_cl

    ' Modul Parameter ...........................................................................................................................
    Private ModulTyp                                    As Integer
    Private ModulNr                                     As Integer
    Private ModulKenner                                 As String

    ' Modul-Instanzen ...........................................................................................................................
    Public mbc80                                        As New mbc_modul_80_cl("mbc-80")


    ' *******************************************************************************************************************************************************
    ' Initialisierung *************************************************************************************************************************************
    ' *******************************************************************************************************************************************************
    '
    Public Sub New()

        ' Vorbesetzung der Modul-Zustands-Variablen
        ModulTyp                                        = 0
        ModulNr                                         = 0
        ModulKenner                                     = "AAAA"

    End Sub

    ' *******************************************************************************************************************************************************
    ' Modul Stamm-Daten Funktionen ************************************************************************************************************************
    ' *******************************************************************************************************************************************************
    ' nach der Anlage des Moduls über die Selection-Funktion kann die weitere Definition der Modul-Stammdaten in das Module direkt erfolgen. Ab der 2 ist eine Abfrage über "ModulNr" erforderlich
    ' Hinzufügen eines Moduls an letzter Stelle
    ' 
    Public Sub Add(ModulBezeichner As String)

        ' Matching is exact, case-sensitive text comparison; any other identifier falls through
        ' without adding a record or raising an error.
        Select Case ModulBezeichner

            ' Each module type needs its own Case here; without one, Add silently ignores that
            ' type.
            Case "mbc-80"
                mbc80.Add()

        End Select

    End Sub

End Class
