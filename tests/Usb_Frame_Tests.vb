Imports System.Reflection

''' <summary>
''' The frames written to the master over the USB cable, built without a port: the write to a
''' port that is not open fails quietly and the frame stays in the module's buffer.
''' </summary>
Public Class Usb_Frame_Tests
    ''' <summary>
    ''' The bytes written, up to the 10 FF end; Frame gets the same frame with the doubled 0x10 undone.
    ''' </summary>
    Private Shared Function Envoye(ByVal Ecrire As Action(Of IO.Ports.SerialPort), Optional ByRef Trame As List(Of Byte) = Nothing) As Byte()
        Ecrire(New IO.Ports.SerialPort())
        Dim Tampon() As Byte = CType(GetType(WindowsApplication1.Com_USB_Device).GetField("TX_Buf", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Byte())
        Trame = New List(Of Byte)
        Dim i As Integer = 0
        Do
            Trame.Add(Tampon(i))
            If i > 1 AndAlso Tampon(i) = &H10 Then i += 1
            i += 1
        Loop Until i > 2 AndAlso Tampon(i - 2) = &H10 AndAlso Tampon(i - 1) = &HFF
        Trame.Add(&HFF)
        Return Tampon.Take(i).ToArray()
    End Function

    <Fact>
    Public Sub Cable_Frames_Carry_Their_Command_And_Double_Each_0x10_Of_The_Payload()
        Assert.Equal(New Byte() {&H10, &H9, &H10, &HFF}, Envoye(Sub(P) WindowsApplication1.Com_USB_Device.ComUSB_Send_Get_MAC(P)))

        Dim Ecriture() As Byte = Envoye(Sub(P) WindowsApplication1.Com_USB_Device.ComUSB_Send_MAC_Address(P, &HDCAD9E100045UL, CByte(Asc("B"))))
        Assert.Equal(New Byte() {&H10, &H44, &H45, 0, &H10, &H10, &H9E, &HAD, &HDC, &H42, 0, &H10, &HFF}, Ecriture)

        WindowsApplication1.Variables_Globales.RGZ_Count = 0
        WindowsApplication1.Variables_Globales.RGZ = Nothing
        ReDim WindowsApplication1.Variables_Globales.RGZ(0)
        ReDim WindowsApplication1.Variables_Globales.RGZ(0).Groups(0)
        ReDim WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0)
        With WindowsApplication1.Variables_Globales.RGZ(0).Groups(0)
            .IP = "192.168.1.20"
            .Port = 10000
            .RF_ID = &H1234
            .RF_Canal = 5
            .Priz(0).Order_Num = 0
        End With
        Dim Trame As List(Of Byte) = Nothing
        Dim Association() As Byte = Envoye(Sub(P) WindowsApplication1.Com_USB_Device.ComUSB_Send_Association(P, 0, 0, 0), Trame)
        Assert.Equal(New Byte() {&H10, &H2, 192, 168, 1, 20, &H10, &H10, &H27, 0, &H34, &H12}, Association.Take(12).ToArray())
        Assert.Equal(28, Trame.Count)
        Assert.Equal(WindowsApplication1.Utils.ConvByte2BCD(CByte(Date.Now.Year - 2000)), Trame(15))
        Assert.Equal(5, Trame(22))
    End Sub
End Class
