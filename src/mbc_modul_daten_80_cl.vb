''' <summary>
''' Holds the values of one mbc-80 module, on top of the common module fields it inherits. The five
''' name strings and four password strings mirror the 5-byte and 4-byte address blocks. The
''' constructor sets nothing, so the strings start as Nothing and the integers as 0.
''' </summary>
Public Class mbc_modul_daten_80_cl
    Inherits mbc_modul_daten_stamm_cl
    Private BTName_0                                    As String
    Private BTName_1                                    As String
    Private BTName_2                                    As String
    Private BTName_3                                    As String
    Private BTName_4                                    As String

    Private BTPWD_0                                     As String
    Private BTPWD_1                                     As String
    Private BTPWD_2                                     As String
    Private BTPWD_3                                     As String

    ''' <summary>
    ''' One value for each of the two L88 switch bytes.
    ''' </summary>
    Private L88SW_1                                     As Integer
    Private L88SW_2                                     As Integer

    Private S88AK                                       As String

    Public Sub New()

    End Sub

End Class
