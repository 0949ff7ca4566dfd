''' <summary>
''' Builds command frames for a device and sends them over a serial port. Each sender fills a small
''' array with a command byte (0x10) and an opcode byte, then a payload, and hands it to
''' ComUSB_Send_Buffer. That routine assembles the frame in the shared module buffer TX_Buf, using
''' ComUSB_Put_TX_Buf_byte to double every payload byte equal to 0x10. It then appends the 0x10 0xFF
''' terminator and writes the result. Because TX_Buf is shared, sends must not overlap.
''' </summary>
Module Com_USB_Device
    '----------------------------------------------------------------------------------------
    ' Variables
    '----------------------------------------------------------------------------------------
    Private TX_Buf(300) As Byte

    'Envoi d'une trame GET_MAC : Demander l'adresse MAC de l'OSD au micro.
    Public Sub ComUSB_Send_Get_MAC(ByRef Port_Serie As IO.Ports.SerialPort)
        Dim TX_Trame(1) As Byte ' Tampon de la trame

        TX_Trame(0) = &H10 ' Numéro de la commande
        TX_Trame(1) = &H9 ' Octet de pad

        ComUSB_Send_Buffer(Port_Serie, TX_Trame)
    End Sub

    ' Commandes déplacée sur USB ____________________________________________
    Public Sub ComUSB_Send_MAC_Address(ByRef Port_Serie As IO.Ports.SerialPort, AdrMAC As UInt64, hard As Byte)
        Dim TX_Trame(9) As Byte ' Tampon de la trame

        TX_Trame(0) = &H10 ' Numéro de la commande
        TX_Trame(1) = &H44 ' "D" Data_Set
        ' The MAC goes out least significant byte first, and bits above 48 are dropped. For
        ' example, &H112233445566 gives 66 55 44 33 22 11.
        TX_Trame(2) = AdrMAC And &HFF
        TX_Trame(3) = (AdrMAC >> 8) And &HFF
        TX_Trame(4) = (AdrMAC >> 16) And &HFF
        TX_Trame(5) = (AdrMAC >> 24) And &HFF
        TX_Trame(6) = (AdrMAC >> 32) And &HFF
        TX_Trame(7) = (AdrMAC >> 40) And &HFF
        TX_Trame(8) = hard
        TX_Trame(9) = 0

        ComUSB_Send_Buffer(Port_Serie, TX_Trame)
    End Sub

    Public Sub ComUSB_Send_Association(ByRef Port_Serie As IO.Ports.SerialPort, R As Integer, G As Integer, Z As Integer)

        Dim TX_Trame(25) As Byte
        Dim b As Byte
        Dim i As Byte
        Dim ipadress As System.Net.IPAddress
        Dim addr_ip As Byte()
        Dim DT As DateTime
        Dim DW As Integer

        TX_Trame(0) = &H10 ' Numéro de la commande
        TX_Trame(1) = &H2 ' Op_Associate

        ' GIHP
        ipadress = System.Net.IPAddress.Parse(RGZ(R).Groups(G).IP)
        ' Only the first four address bytes are copied, so the stored IP is expected to be IPv4.
        addr_ip = ipadress.GetAddressBytes()
        TX_Trame(2) = addr_ip(0)
        TX_Trame(3) = addr_ip(1)
        TX_Trame(4) = addr_ip(2)
        TX_Trame(5) = addr_ip(3)

        ' The port is sent little-endian: low byte, then high byte.
        TX_Trame(6) = RGZ(R).Groups(G).Port And &HFF
        TX_Trame(7) = RGZ(R).Groups(G).Port >> 8

        TX_Trame(8) = RGZ(R).Groups(G).Priz(Z).Order_Num
        TX_Trame(9) = RGZ(R).Groups(G).RF_ID And &HFF
        TX_Trame(10) = RGZ(R).Groups(G).RF_ID >> 8
        TX_Trame(11) = RGZ(R).Groups(G).Priz(Z).Param1
        TX_Trame(12) = RGZ(R).Groups(G).Priz(Z).GZ_Mode

        b = 0
        ' Byte 13 is 1 when bit 0 of RGZ_params is set, otherwise 0.
        If (RGZ_params And 1) <> 0 Then
            b = b + 1
        End If
        TX_Trame(13) = b

        ' Flags
        TX_Trame(14) = RGZ(R).Groups(G).Param_Flags

        ' Date Time

        DT = System.DateTime.Now
        ' The year is sent as a two-digit offset from 2000 (2024 gives 24), and years before 2000
        ' become 0.
        If DT.Year >= 2000 Then
            i = DT.Year - 2000
        Else
            i = 0
        End If
        TX_Trame(15) = ConvByte2BCD(i)
        TX_Trame(16) = ConvByte2BCD(DT.Month)
        TX_Trame(17) = ConvByte2BCD(DT.Day)

        TX_Trame(18) = ConvByte2BCD(DT.Hour)
        TX_Trame(19) = ConvByte2BCD(DT.Minute)
        TX_Trame(20) = ConvByte2BCD(DT.Second)

        ' .NET numbers Sunday as 0. Remapping it gives Monday=1 through Sunday=7.
        DW = DT.DayOfWeek
        If DW = 0 Then
            DW = 7
        End If
        TX_Trame(21) = ConvByte2BCD(DW)

        ' RF CANAL
        TX_Trame(22) = RGZ(R).Groups(G).RF_Canal
        ' Réservé. Pour le WiShield
        TX_Trame(23) = 0
        TX_Trame(24) = 0
        TX_Trame(25) = 0

        ComUSB_Send_Buffer(Port_Serie, TX_Trame)

    End Sub

    Public Sub ComUSB_Send_Buffer(ByRef PortSerie As System.IO.Ports.SerialPort, ByRef TX_Trame As Byte())
        Dim offset As Integer
        Dim octet_index As Integer

        ' Command and opcode bytes are copied unstuffed; only the payload from index 2 on is
        ' escaped.
        offset = 2 ' Sautage des 2 premiers octets que sont l'octet de commande et l'octet de pad.
        TX_Buf(0) = TX_Trame(0)
        TX_Buf(1) = TX_Trame(1)

        If (TX_Trame.Length > 2) Then
            ' The loop bounds are fixed when the loop starts, while offset advances by reference
            ' inside the helper.
            For octet_index = offset To TX_Trame.Length - 1
                ComUSB_Put_TX_Buf_byte(TX_Trame(octet_index), offset)
            Next
        End If

        ' Every payload 0x10 is doubled, so a single 0x10 followed by 0xFF can only mean end of
        ' frame.
        TX_Buf(offset) = &H10
        offset += 1
        TX_Buf(offset) = &HFF
        offset += 1

        Try
            ' Write errors are swallowed, so callers are not told when a send fails.
            PortSerie.Write(TX_Buf, 0, offset)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Inséré le buffer  à transmettre sur le port série.
    ''' </summary>
    Private Sub ComUSB_Put_TX_Buf_byte(data As Byte, ByRef offset As Integer)
        TX_Buf(offset) = data
        offset = offset + 1
        ' A 0x10 data byte is written twice. The 26-byte association frame can therefore grow to
        ' at most 52 bytes, within TX_Buf's 301.
        If (data = &H10) Then
            TX_Buf(offset) = data
            offset = offset + 1
        End If
    End Sub

End Module
