''' <summary>
''' Helpers shared by both programs: titles, BCD and MAC formats, file names, and the GZ date
''' (quarter-hours counted from 2001-01-01).
''' </summary>
Public Module Utils
    ''' <summary>
    ''' Puts one space between characters, for the letter-spaced titles ("D u p l i q u e r").
    ''' </summary>
    Public Function Intercaler_Espaces(ByVal Texte As String) As String
        If String.IsNullOrEmpty(Texte) Then Return ""
        Return String.Join(" ", Texte.Select(Function(c) c.ToString()))
    End Function
    ''' <summary>
    ''' 0..99 to packed BCD: 45 gives &amp;H45.
    ''' </summary>
    Public Function ConvByte2BCD(ByVal Valeur As Integer) As Byte
        Return CByte(((Valeur \ 10) << 4) Or (Valeur Mod 10))
    End Function
    ''' <summary>
    ''' The six bytes of a MAC, most significant first: "DC:AD:9E:00:00:01".
    ''' </summary>
    Public Function Conv_MAC2String(ByVal MAC As UInt64) As String
        Dim Octets(5) As String
        For i As Integer = 0 To 5
            Octets(i) = ((MAC >> (40 - 8 * i)) And &HFFUL).ToString("X2")
        Next
        Return String.Join(":", Octets)
    End Function
    Public Function Supprimer_Extension_Fichier(ByVal Nom As String) As String
        Return System.IO.Path.GetFileNameWithoutExtension(Nom)
    End Function
    Function Convert_GZDateToDate(ByVal datevalue As Integer) As DateTime
        Dim datebase As Date = New Date(2001, 1, 1)
        Dim dateres As Date
        Dim I As Int32 = datevalue
        ' One GZ date unit is 9,000,000,000 ticks, i.e. 15 minutes counted from 2001-01-01 00:00.
        ' So 4 units are one hour and 96 are one day. For example, 100 gives 2001-01-02 01:00.
        dateres = New Date(datebase.Ticks + I * 9000000000L)
        Return dateres
    End Function
    ''' <summary>
    ''' Truncates to the whole hour, so the result is always a multiple of 4. For example,
    ''' 2001-01-01 01:40 gives 4.
    ''' </summary>
    Function Convert_DateToGZDate(ByVal datevalue As Date) As Integer
        Dim dateres As New Date(datevalue.Year, datevalue.Month, datevalue.Day, datevalue.Hour, 0, 0, 0)
        Dim datebase As Date = New Date(2001, 1, 1)
        ' The division is exact because minutes and seconds were dropped, so CInt never rounds
        ' here.
        Return CInt((dateres.Ticks - datebase.Ticks) / (15 * 60 * 10 ^ 7))



    End Function
End Module
