' Stand-in for the hardware: one mbc module as the central station's stand-in plays it, with its
' identity, its memory (SYS_ARRAY, one byte per address) and its registration state.
Public Class Modul
    Public Typ As String
    Public ArtNum As String
    Public SerNr As String
    Public SW As String
    Public HW As String
    Public Name As String
    Public Memory(MBC_ARRAY_ENDE) As Byte
    Public Plugged As Boolean = True
    Public Registered As Boolean
    ''' <summary>D4..D7 of its frames once registered: identifier, two article bytes, address.</summary>
    Public Guid(3) As Byte
    Public DBVersion As String = ""
    Public Pages As Integer

    ''' <summary>A line "modul mbc-85 8501 0000000000008501 105 010203 Name of up to 18 characters".</summary>
    Public Sub New(ByVal line As String)
        Dim Fields As String() = line.Split(New Char() {" "c}, 7, StringSplitOptions.RemoveEmptyEntries)
        Typ = Fields(1) : ArtNum = Fields(2) : SerNr = Fields(3) : SW = Fields(4) : HW = Fields(5) : Name = Fields(6)
        For i = 0 To MBC_L_NAMEBLOCK - 1
            Memory(MBC_S_NAMEBLOCK + i) = If(i < Name.Length, CByte(AscW(Name(i))), CByte(&H81))
        Next
        Memory(MBC_PLUGGED) = 1
        ' 12.5 V and 23.4 °C, one digit character per byte.
        Memory(MBC_SPG_1) = AscW("1"c) : Memory(MBC_SPG_2) = AscW("2"c) : Memory(MBC_SPG_3) = AscW("5"c)
        Memory(MBC_TMP_1) = AscW("2"c) : Memory(MBC_TMP_2) = AscW("3"c) : Memory(MBC_TMP_3) = AscW("4"c)
    End Sub

    ''' <summary>The data byte of registration frame count (1..42): serial, article, SW, HW, name.</summary>
    Public Function RegistrationByte(ByVal count As Integer) As Byte
        Select Case count
            Case 1 To 8
                Return Convert.ToByte(SerNr.Substring((count - 1) * 2, 2), 16)
            Case 9 To 12
                Return AscW(ArtNum(count - 9))
            Case 13 To 15
                Return AscW(SW(count - 13))
            Case 16 To 21
                Return AscW(HW(count - 16))
            Case 22 To 41
                Return Memory(MBC_S_NAMEBLOCK + count - 22)
        End Select
        Return 0
    End Function

    Public Function Describe() As String
        Return Typ & " " & SerNr & " " & Name & If(Plugged, "", " (unplugged)") &
            If(Registered, " registered " & BitConverter.ToString(Guid).Replace("-", " "), " unregistered")
    End Function
End Class
