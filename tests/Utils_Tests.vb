''' <summary>
''' The shared conversions that the frames and files rest on.
''' </summary>
Public Class Utils_Tests
    <Fact>
    Public Sub Clock_Bytes_Are_Packed_BCD()
        ' Tens go in the high nibble and units in the low one: 45 gives &H45, and 9 gives &H09.
        Assert.Equal(CByte(&H45), WindowsApplication1.Utils.ConvByte2BCD(45))
        Assert.Equal(CByte(&H9), WindowsApplication1.Utils.ConvByte2BCD(9))
        Assert.Equal(CByte(&H99), WindowsApplication1.Utils.ConvByte2BCD(99))
    End Sub

    <Fact>
    Public Sub A_MAC_Reads_Most_Significant_Byte_First()
        ' The six bytes print from the most significant, each padded to two digits, so 1 gives
        ' 00:00:00:00:00:01.
        Assert.Equal("DC:AD:9E:0A:01:FF", WindowsApplication1.Utils.Conv_MAC2String(&HDCAD9E0A01FFUL))
        Assert.Equal("00:00:00:00:00:01", WindowsApplication1.Utils.Conv_MAC2String(1UL))
    End Sub

    <Fact>
    Public Sub GZ_Dates_Count_Quarter_Hours_From_2001_And_Drop_The_Minutes()
        ' 2001-01-02 01:40 is 25 whole hours after 2001-01-01 00:00, which is 100 quarters. The 40
        ' minutes would add 2 more but are dropped, so 100 converts back to 01:00.
        Assert.Equal(100, WindowsApplication1.Utils.Convert_DateToGZDate(New Date(2001, 1, 2, 1, 40, 0)))
        Assert.Equal(New Date(2001, 1, 2, 1, 0, 0), WindowsApplication1.Utils.Convert_GZDateToDate(100))
        Dim Maintenant As New Date(2026, 12, 15, 14, 0, 0)
        Assert.Equal(Maintenant, WindowsApplication1.Utils.Convert_GZDateToDate(WindowsApplication1.Utils.Convert_DateToGZDate(Maintenant)))
    End Sub

    <Fact>
    Public Sub Titles_Are_Letter_Spaced()
        ' A space goes between every two characters, so the one space in "Dupliquer la" becomes
        ' three. Nothing gives an empty string.
        Assert.Equal("D u p l i q u e r   l a", WindowsApplication1.Utils.Intercaler_Espaces("Dupliquer la"))
        Assert.Equal("", WindowsApplication1.Utils.Intercaler_Espaces(Nothing))
    End Sub
End Class
