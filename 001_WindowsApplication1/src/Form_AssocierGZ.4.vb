' Runs the pairing dialog's UDP exchanges with a gateway. A timer repeatedly asks the gateway to
' pair a module, then, for a regular module, queries that device's status, and enables Next once
' an address and firmware revision come back. Every request follows one path: a builder fills the
' shared Comm_Lan frame with a fresh sequence counter and starts BackgroundWorker1. The calling
' function pumps UI messages until the completion handler stores the result in Comm_Result, and it
' retries a fixed number of times. Setting AnnulerAssocier breaks any wait and ends the polling.
Imports System.ComponentModel
Imports System.Net.Sockets

Partial Public Class Form_AssocierGZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Describes one UDP exchange. TX_Size is the frame length to send, and zero means nothing is
    ''' sent and success is reported; RX_Size is what Receive returned. Result is -1 while pending,
    ''' 0 on a reply, 2 when the IP does not parse or connect/send fails, and 3 when no reply
    ''' arrives in time. Both buffers must exist before a frame is built: frames built here reach
    ''' index 27, and replies are read up to index 42.
    ''' </summary>
    Structure STR_Comm
        Dim IP As String
        Dim Port As Integer
        Dim TX_Size As Integer
        Dim TX_Buf() As Byte
        Dim RX_Size As Integer
        Dim RX_Buf() As Byte
        Dim Result As Integer
    End Structure

    Private Sub Form_AssocierGZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape stops the polling timer before closing with Cancel, so no further pairing request
        ' is started once the dialog is dismissed.
        If e.KeyCode = Keys.Escape Then
            Timer1.Stop()
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' The timer is stopped for the whole step because Req_Pairing_GZ and Get_Statut_GZ wait inside
    ''' DoEvents loops, where further ticks could otherwise re-enter. On success Next is enabled and
    ''' the timer stays stopped. Otherwise it restarts, unless AnnulerAssocier is set, in which case
    ''' the dialog closes with OK.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        If Req_Pairing_GZ() Then
            Dim MACNum As UInt64
            ' RF_str_MAC is six colon-separated hex pairs, so dropping the colons leaves 12 hex
            ' digits that parse into the low 48 bits.
            MACNum = Convert.ToUInt64(RF_str_MAC.Replace(":", ""), 16)
            If Is_Accessory = 0 Then
                ' Index 9 is the first hex digit of the fourth pair, which comes from RX_Buf(19)
                ' of the pairing reply. For a regular module a 9 there means an accessory
                ' answered, so the status query is skipped and polling continues.
                If RF_str_MAC.Substring(9, 1) <> "9" Then
                    If Get_Statut_GZ(MACNum) Then
                        But_Next.Enabled = True
                        Label7.Text = ""
                        L_RF_Pairing_Statut.Text = Langue.LG_RF_Pairing_Found(Langue.LG_Sel) & RF_str_MAC
                        L_RF_Pairing_Statut.ForeColor = Color.FromArgb(169, 212, 45)
                        Exit Sub
                    End If
                End If
            Else
                ' In accessory mode the digit after that 9 (index 10) picks the type: 0-2 gives 1,
                ' 3-5 gives 2 and 6-8 gives 3. For example, "12:34:56:94:..." yields type 2. A 9
                ' or a letter leaves type 0, and polling continues.
                If RF_str_MAC.Substring(9, 1) = "9" Then
                    Accessoty_type = 0
                    If RF_str_MAC.Substring(10, 1) = "0" Or RF_str_MAC.Substring(10, 1) = "1" Or RF_str_MAC.Substring(10, 1) = "2" Then
                        Accessoty_type = 1
                        L_RF_Pairing_Statut.Text = Langue.LG_RF_Accessory1_Pairing_Found(Langue.LG_Sel) & RF_str_MAC
                        L_RF_Pairing_Statut.ForeColor = Color.FromArgb(169, 212, 45)
                    ElseIf RF_str_MAC.Substring(10, 1) = "3" Or RF_str_MAC.Substring(10, 1) = "4" Or RF_str_MAC.Substring(10, 1) = "5" Then
                        Accessoty_type = 2
                        L_RF_Pairing_Statut.Text = Langue.LG_RF_Accessory2_Pairing_Found(Langue.LG_Sel) & RF_str_MAC
                        L_RF_Pairing_Statut.ForeColor = Color.FromArgb(169, 212, 45)
                    ElseIf RF_str_MAC.Substring(10, 1) = "6" Or RF_str_MAC.Substring(10, 1) = "7" Or RF_str_MAC.Substring(10, 1) = "8" Then
                        Accessoty_type = 3
                        L_RF_Pairing_Statut.Text = Langue.LG_RF_Accessory3_Pairing_Found(Langue.LG_Sel) & RF_str_MAC
                        L_RF_Pairing_Statut.ForeColor = Color.FromArgb(169, 212, 45)
                    End If
                    If Accessoty_type <> 0 Then
                        But_Next.Enabled = True
                        Label7.Text = ""
                        Exit Sub
                    End If
                End If
            End If
        End If
        ' Reached when pairing did not complete, the address did not qualify for the current mode,
        ' or the status query failed.
        If AnnulerAssocier Then
            Timer1.Stop()
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            Timer1.Start()
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread with the structure taken from e.Argument. It touches no controls;
    ''' the outcome reaches the form only through e.Result and the completion handler.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Dim Comm_info As STR_Comm
        Comm_info = CType(e.Argument, STR_Comm)
        If (Comm_info.TX_Size > 0) Then
            ' send frame
            Dim ipAddress As System.Net.IPAddress = Nothing
            ' An unparsable address gets code 2, the same as a connect or send failure, and no
            ' socket is created.
            If Not System.Net.IPAddress.TryParse(Comm_info.IP, ipAddress) Then
                Comm_info.Result = 2
                e.Result = Comm_info
                Exit Sub
            End If
            Dim ipEndPoint As New System.Net.IPEndPoint(ipAddress, Comm_info.Port)
            Dim udpSocket As New Socket(ipEndPoint.AddressFamily, SocketType.Dgram, ProtocolType.Udp)
            Dim SendSize As Integer
            ' TimeOutSocket is set by the request functions: 2000 ms for the local IP and 5000 ms
            ' for the remote one. A silent gateway therefore makes Receive throw, and the result
            ' becomes 3.
            udpSocket.ReceiveTimeout = TimeOutSocket
            udpSocket.SendTimeout = TimeOutSocket
            Try
                ' Connect on a UDP socket only fixes the default peer for Send and Receive; no
                ' handshake takes place.
                udpSocket.Connect(ipEndPoint)
                SendSize = udpSocket.Send(Comm_info.TX_Buf, 0, Comm_info.TX_Size, SocketFlags.None)
                ' receive
                Try
                    ' RX_Size records the datagram length, but the reply parsers below read fixed
                    ' offsets regardless of it.
                    Comm_info.RX_Size = udpSocket.Receive(Comm_info.RX_Buf)
                    Comm_info.Result = 0
                Catch ex As Exception
                    Comm_info.Result = 3
                End Try
            Catch ex As Exception
                Comm_info.Result = 2
            End Try
            udpSocket.Close()
            udpSocket.Dispose()
        Else
            ' With nothing to send, the exchange counts as successful and RX_Buf is left as it
            ' was.
            Comm_info.Result = 0
        End If
        e.Result = Comm_info
    End Sub

    ''' <summary>
    ''' Runs on the UI thread inside the caller's Application.DoEvents; moving Comm_Result away from
    ''' -1 is what ends that wait. Comm_Lan is replaced by the worker's copy so that RX_Size and
    ''' Result reach the form, and TX_Size is cleared.
    ''' </summary>
    Private Sub BW1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Me.Comm_Lan = CType(e.Result, STR_Comm)
        Comm_Result = Me.Comm_Lan.Result
        Comm_Lan.TX_Size = 0
    End Sub

    Function Req_Pairing_GZ() As Boolean
        Dim DestIP As String
        Req_Pairing_GZ = True
        Send_Pending = True
        ' CurMap is the Priz index that Sel_Mod maps from the module chosen in
        ' ComboBox_Pairing_Module, and it is the module LAN_Pairing_GZ addresses.
        Dim CurMap As Integer = CInt(Sel_Mod(ComboBox_Pairing_Module.SelectedIndex))

        Dim NumTentativeMax As Integer = 5
        ' Bit 0 of Flags selects the route. Clear uses the group's local IP with a 2 s timeout
        ' (IPType 0); set uses IP_Distante with 5 s (IPType 1). IPType later picks the LAN or WAN
        ' error text.
        If ((RGZ(ResGz_Sel).Flags And 1) = 0) Then
            DestIP = RGZ(ResGz_Sel).Groups(GroupGz_Sel).IP
            TimeOutSocket = 2000
            IPType = 0
        Else
            DestIP = RGZ(ResGz_Sel).IP_Distante
            TimeOutSocket = 5000
            IPType = 1
        End If

        ' An unset address counts as a failed exchange (Comm_Result 1), so E_Suite shows the
        ' connection error and nothing is sent.
        If DestIP = "0.0.0.0" Then
            Req_Pairing_GZ = False
            Comm_Result = 1
            GoTo E_Suite
        End If
        Dim OrderNUM As Byte
        ' Accessories are paired with order number 0; otherwise the selected module's Order_Num
        ' goes into the frame's Mod_Num byte.
        If Is_Accessory Then
            OrderNUM = 0
        Else
            OrderNUM = RGZ(ResGz_Sel).Groups(GroupGz_Sel).Priz(GZ_sel).Order_Num
        End If

        ' Quit stays disabled while requests are in flight; every path reaches E_Suite, which
        ' enables it again.
        But_Quit.Enabled = False

        ' Each attempt starts at Comm_Result 1, so an attempt skipped because the worker is busy
        ' counts as a failure if it is the last one.
        For jj As Integer = 1 To NumTentativeMax Step 1
            Comm_Result = 1
            ' A worker still busy from an earlier exchange costs this attempt plus a 500 ms pause.
            If Not BackgroundWorker1.IsBusy Then
                Comm_Result = -1
                LAN_Pairing_GZ(DestIP, ResGz_Sel, GroupGz_Sel, CurMap, Pairing_Reset, OrderNUM)
                ' Pumps messages until the completion handler replaces -1 with a result, or until
                ' AnnulerAssocier is seen.
                Do While True
                    Application.DoEvents()
                    If Comm_Result <> -1 Then
                        Exit Do
                    ElseIf AnnulerAssocier Then
                        Comm_Result = 0
                        GoTo E_Suite
                    End If
                Loop
                If Comm_Result = 0 Then
                    ' A reply carrying another command letter in byte 1 counts as a failed
                    ' attempt, and the request is sent again after 75 ms.
                    If Comm_Lan.RX_Buf(1) = Asc("W") Then Exit For
                End If
            Else
                Req_Pairing_GZ = False
                Threading.Thread.Sleep(500)
            End If
            Threading.Thread.Sleep(75)
        Next
E_Suite:
        But_Quit.Enabled = True
        If Comm_Result = 0 Then
            If Comm_Lan.RX_Buf(1) = Asc("W") Then
                ' RX_Buf(15) must echo the counter sent in byte 15 of this request, so a late
                ' answer to an earlier frame is ignored.
                If LAN_trame_Count = Comm_Lan.RX_Buf(15) Then
                    ' Pairing_Reset travels as the frame's rst byte. It is cleared after a
                    ' matching reply, so later requests carry 0.
                    Pairing_Reset = 0
                    If Comm_Lan.RX_Buf(16) = 1 Then 'Pairing OK
                        ' Bytes 17-22 hold the address least significant first and are printed
                        ' most significant first. {n,2:X} right-aligns each byte in two
                        ' characters, so 0x0A becomes " A", and the Replace turns that into "0A".
                        RF_str_MAC = String.Format("{0,2:X}:{1,2:X}:{2,2:X}:{3,2:X}:{4,2:X}:{5,2:X}", Comm_Lan.RX_Buf(22), Comm_Lan.RX_Buf(21), Comm_Lan.RX_Buf(20), Comm_Lan.RX_Buf(19), Comm_Lan.RX_Buf(18), Comm_Lan.RX_Buf(17)).Replace(" ", "0")
                        FirmwareHi = CByte(Comm_Lan.RX_Buf(23))
                        FirmwareLo = CByte(Comm_Lan.RX_Buf(24))
                        FirmwareIndix = Chr(Comm_Lan.RX_Buf(25))
                        PictureBox4.Visible = False
                        But_Quit.Enabled = True
                        Return True
                    Else
                        ' The gateway answered but the device is not paired yet. The button hint
                        ' is shown and False is returned, so the timer polls again.
                        Label7.Text = Langue.LG_RF_Pairing_InfoButton(Langue.LG_Sel)
                        L_RF_Pairing_Statut.Text = Langue.LG_Pairing_(Langue.LG_Sel)
                        L_RF_Pairing_Statut.ForeColor = Color.White
                        L_RF_Pairing_Statut.Refresh()
                    End If
                End If
            End If
            Send_Pending = False
        Else
            If IPType = 0 Then
                L_RF_Pairing_Statut.Text = Langue.LG_Connexion_LAN_Err(Langue.LG_Sel)
            Else
                L_RF_Pairing_Statut.Text = Langue.LG_Connexion_WAN_Err(Langue.LG_Sel)
            End If
            L_RF_Pairing_Statut.ForeColor = Color.Red
            Panel_Header.BackColor = Color.FromArgb(189, 22, 34)
            L_Loadingtxt.Visible = True
            L_Loadingtxt.Text = Langue.LG_LoadingTxt(Langue.LG_Sel)
            But_Quit.Enabled = True
            L_RF_Pairing_Statut.Refresh()
            Send_Pending = False
        End If
        Return False
    End Function

    ''' <summary>
    ''' Builds the 24-byte pair frame (command 0x0D) in Comm_Lan and starts the worker. Z indexes
    ''' Priz in group G. That entry's address and up to two repeater addresses are sent as their low
    ''' 32 bits, little endian.
    ''' </summary>
    Sub LAN_Pairing_GZ(ByVal IP As String, ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer, ByVal rst As Byte, ByVal Mod_Num As Byte)
        Dim CRCVAl As UInt16
        Dim tmp As Integer

        Dim MACPrisDest As UInt64
        MACPrisDest = RGZ(R).Groups(G).Priz(Z).MAC
        Dim RF1 As UInt64 = 0
        Dim RF2 As UInt64 = 0
        ' A repeater index counts only when it is above 0 and below Priz_Count. RF2 is examined
        ' only when RF1 is valid, and any unused slot stays 0.
        If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 Then
            If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count Then
                RF1 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC
                If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0 Then
                    If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < RGZ(R).Groups(G).Priz_Count Then
                        RF2 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC
                    End If
                End If
            End If
        End If

        With Comm_Lan
            .IP = IP
            .Port = RGZ(R).Groups(G).Port
            .TX_Buf(0) = CByte(&H10)
            .TX_Buf(1) = CByte(&HD)
            tmp = 2
            .TX_Buf(tmp) = CByte(MACPrisDest And CULng(&HFF))
            .TX_Buf(tmp + 1) = CByte((MACPrisDest >> 8) And CULng(&HFF))
            .TX_Buf(tmp + 2) = CByte((MACPrisDest >> 16) And CULng(&HFF))
            .TX_Buf(tmp + 3) = CByte((MACPrisDest >> 24) And CULng(&HFF))

            .TX_Buf(tmp + 4) = CByte(RF1 And CULng(&HFF))
            .TX_Buf(tmp + 5) = CByte((RF1 >> 8) And CULng(&HFF))
            .TX_Buf(tmp + 6) = CByte((RF1 >> 16) And CULng(&HFF))
            .TX_Buf(tmp + 7) = CByte((RF1 >> 24) And CULng(&HFF))

            .TX_Buf(tmp + 8) = CByte(RF2 And CULng(&HFF))
            .TX_Buf(tmp + 9) = CByte((RF2 >> 8) And CULng(&HFF))
            .TX_Buf(tmp + 10) = CByte((RF2 >> 16) And CULng(&HFF))
            .TX_Buf(tmp + 11) = CByte((RF2 >> 24) And CULng(&HFF))

            .TX_Buf(tmp + 12) = CByte(&H0)
            ' The counter is advanced before every frame, so each request carries a new byte-15
            ' value for the reply check.
            LAN_trame_Count += 1
            .TX_Buf(tmp + 13) = LAN_trame_Count
            .TX_Buf(tmp + 14) = Mod_Num
            .TX_Buf(tmp + 15) = rst
            .TX_Buf(tmp + 16) = CByte(&H0)
            .TX_Buf(tmp + 17) = CByte(&H0)
            ' Bytes 2-19 are summed, at most 18 × 255 = 4590, so the UInt16 sum cannot overflow,
            ' and the sum is subtracted from 0xFFFF. For example, a sum of 0x0123 gives 0xFEDC,
            ' sent as 0xDC then 0xFE. The loop leaves tmp at 20, so the checksum fills bytes
            ' 20-21.
            CRCVAl = 0
            For tmp = 2 To 19

                CRCVAl += .TX_Buf(tmp)
            Next
            CRCVAl = &HFFFFUS - CRCVAl
            .TX_Buf(tmp) = CByte(CRCVAl And CByte(&HFF))
            .TX_Buf(tmp + 1) = CByte((CRCVAl >> 8US) And CByte(&HFF))
            ' 0x10 0xFF closes the frame, mirroring the opening 0x10, and TX_Size comes out as 24.
            .TX_Buf(tmp + 2) = CByte(&H10)
            .TX_Buf(tmp + 3) = CByte(&HFF)
            .TX_Size = tmp + 4

            .RX_Size = 0
            .Result = -1
            BackgroundWorker1.RunWorkerAsync(Comm_Lan)
        End With
    End Sub

    ''' <summary>
    ''' Sends the write-address request, with 5 attempts when GZ_sel is 0 and 20 otherwise. It
    ''' succeeds on a 'P' reply with the matching counter. The device is addressed by RF_str_MAC, so
    ''' that string must already hold an address, as Req_Pairing_GZ leaves it.
    ''' </summary>
    Function RF_Write_MAC() As Boolean
        Dim DestIP As String
        Dim MACPrisDest As UInt64
        Dim MACAdr As UInt64
        RF_Write_MAC = True
        Send_Pending = True
        Dim CurMap As Integer = CInt(Sel_Mod(ComboBox_Pairing_Module.SelectedIndex))
        Dim NumTentativeMax As Integer

        If GZ_sel = 0 Then
            NumTentativeMax = 5
        Else
            NumTentativeMax = 20
        End If

        If ((RGZ(ResGz_Sel).Flags And 1) = 0) Then
            DestIP = RGZ(ResGz_Sel).Groups(GroupGz_Sel).IP
            TimeOutSocket = 2000
            IPType = 0
        Else
            DestIP = RGZ(ResGz_Sel).IP_Distante
            TimeOutSocket = 5000
            IPType = 1
        End If

        If DestIP = "0.0.0.0" Then
            RF_Write_MAC = False
            Comm_Result = 1
            GoTo E_Suite
        End If

        ' The target is the 48-bit address from the last pairing reply; only its low 32 bits go
        ' into the frame.
        MACPrisDest = Convert.ToUInt64(RF_str_MAC.Replace(":", ""), 16)
        ' ADR_MAC may contain colons and spaces. After they are removed only hex digits may
        ' remain, and an empty box gives address 0.
        Dim strMACPrisHexa As String = ADR_MAC.Text.Replace(":", "").Replace(" ", "")
        If strMACPrisHexa = "" Then strMACPrisHexa = "0"
        MACAdr = UInt64.Parse(strMACPrisHexa, System.Globalization.NumberStyles.HexNumber)
        For jj As Integer = 1 To NumTentativeMax Step 1
            Comm_Result = 1
            If Not BackgroundWorker1.IsBusy Then
                Comm_Result = -1
                LAN_Write_MAC(DestIP, ResGz_Sel, GroupGz_Sel, GZ_sel, MACPrisDest, MACAdr)
                Do While True
                    Application.DoEvents()
                    If Comm_Result <> -1 Then
                        Exit Do
                    ElseIf AnnulerAssocier Then
                        Comm_Result = 0
                        GoTo E_Suite
                    End If
                Loop
                If Comm_Result = 0 Then
                    If Comm_Lan.RX_Buf(1) = Asc("P") Then Exit For
                End If
            Else
                RF_Write_MAC = False
                Threading.Thread.Sleep(500)
            End If
            Threading.Thread.Sleep(75)
        Next
E_Suite:
        ' A reply with the wrong letter or counter returns False with no message; only transport
        ' failures update the status label.
        If Comm_Result = 0 Then
            If Comm_Lan.RX_Buf(1) = Asc("P") Then
                If LAN_trame_Count = Comm_Lan.RX_Buf(15) Then
                    Send_Pending = False
                    Return True
                End If
            End If
        Else
            If IPType = 0 Then
                L_RF_Pairing_Statut.Text = Langue.LG_Connexion_LAN_Err(Langue.LG_Sel)
            Else
                L_RF_Pairing_Statut.Text = Langue.LG_Connexion_WAN_Err(Langue.LG_Sel)
            End If
            L_RF_Pairing_Statut.ForeColor = Color.Red
            L_RF_Pairing_Statut.Refresh()
        End If
        Send_Pending = False
        Return False
    End Function

    ''' <summary>
    ''' Builds the 28-byte write frame. It holds command 'D', the target's low 32 bits in bytes 2-5,
    ''' the counter in 15 and the new six-byte address little endian in 16-21. Byte 22 holds the
    ''' character code of the selected hardware index.
    ''' </summary>
    Sub LAN_Write_MAC(ByVal IP As String, ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer, ByVal AdrDest As UInt64, ByVal AdrMAC As UInt64)
        Dim CRCVAl As UInt16
        Dim tmp As Integer
        With Comm_Lan
            .IP = IP
            .Port = RGZ(R).Groups(G).Port
            .TX_Buf(0) = CByte(&H10)
            .TX_Buf(1) = CByte(Asc("D"))
            .TX_Buf(2) = CByte(AdrDest And CULng(&HFF))
            .TX_Buf(3) = CByte((AdrDest >> 8) And CULng(&HFF))
            .TX_Buf(4) = CByte((AdrDest >> 16) And CULng(&HFF))
            .TX_Buf(5) = CByte((AdrDest >> 24) And CULng(&HFF))
            .TX_Buf(6) = CByte(&H0)
            .TX_Buf(7) = CByte(&H0)
            .TX_Buf(8) = CByte(&H0)
            .TX_Buf(9) = CByte(&H0)
            .TX_Buf(10) = CByte(&H0)
            .TX_Buf(11) = CByte(&H0)
            .TX_Buf(12) = CByte(&H0)
            .TX_Buf(13) = CByte(&H0)
            .TX_Buf(14) = CByte(&H0)
            LAN_trame_Count += 1
            .TX_Buf(15) = LAN_trame_Count
            .TX_Buf(16) = CByte(AdrMAC And CULng(&HFF))
            .TX_Buf(17) = CByte((AdrMAC >> 8) And CULng(&HFF))
            .TX_Buf(18) = CByte((AdrMAC >> 16) And CULng(&HFF))
            .TX_Buf(19) = CByte((AdrMAC >> 24) And CULng(&HFF))
            .TX_Buf(20) = CByte((AdrMAC >> 32) And CULng(&HFF))
            .TX_Buf(21) = CByte((AdrMAC >> 40) And CULng(&HFF))
            .TX_Buf(22) = CByte(Asc(ComboBox_IndiceHard.SelectedItem))
            .TX_Buf(23) = CByte(00)
            ' Same checksum as the other frames, over bytes 2-23 (at most 22 × 255 = 5610). tmp
            ' ends at 24, so the checksum sits in 24-25 and the terminator in 26-27.
            CRCVAl = 0
            For tmp = 2 To 23
                CRCVAl += .TX_Buf(tmp)
            Next
            CRCVAl = &HFFFFUS - CRCVAl
            .TX_Buf(tmp) = CByte(CRCVAl And CByte(&HFF))
            .TX_Buf(tmp + 1) = CByte((CRCVAl >> 8US) And CByte(&HFF))
            .TX_Buf(tmp + 2) = CByte(&H10)
            .TX_Buf(tmp + 3) = CByte(&HFF)
            .TX_Size = tmp + 4

            .RX_Size = 0
            .Result = -1
            BackgroundWorker1.RunWorkerAsync(Comm_Lan)
        End With
    End Sub

    Private Sub RadioButton_Ass_RF_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton_Ass_RF.CheckedChanged
        ' The module selector is shown only when there is a choice (more than one item) and RF
        ' pairing is selected.
        If (ComboBox_Pairing_Module.Items.Count > 1) AndAlso RadioButton_Ass_RF.Checked Then
            Panel_Pairing_Mod_Sel.Visible = True
        Else
            Panel_Pairing_Mod_Sel.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Queries the status of the device with address MAC and returns True only on a 'U' or '['
    ''' reply whose status byte 16 is 12 and whose revision byte is a letter A-Z. It sets neither
    ''' TimeOutSocket nor IPType, so it uses those left by Req_Pairing_GZ, which Timer1_Tick calls
    ''' first. Failures show no message.
    ''' </summary>
    Function Get_Statut_GZ(ByVal MAC As UInt64) As Boolean
        Dim DestIP As String
        Dim RetourGood As Boolean = False
        Dim NumTentativeMax As Integer
        Get_Statut_GZ = True
        Send_Pending = True
        If GZ_sel = 0 Then
            NumTentativeMax = 5
        Else
            NumTentativeMax = 20
        End If

        Dim CurMap As Integer = CInt(Sel_Mod(ComboBox_Pairing_Module.SelectedIndex))
        If ((RGZ(ResGz_Sel).Flags And 1) = 0) Then
            DestIP = RGZ(ResGz_Sel).Groups(GroupGz_Sel).IP
        Else
            DestIP = RGZ(ResGz_Sel).IP_Distante
        End If

        If DestIP = "0.0.0.0" Then
            Get_Statut_GZ = False
            Comm_Result = 1
            GoTo E_Suite
        End If
        But_Quit.Enabled = False
        For jj As Integer = 1 To NumTentativeMax Step 1
            Comm_Result = 1
            If Not BackgroundWorker1.IsBusy Then
                Comm_Result = -1
                LAN_Get_Statut_GZ(DestIP, ResGz_Sel, GroupGz_Sel, GZ_sel, CurMap, MAC)
                Do While True
                    Application.DoEvents()
                    If Comm_Result <> -1 Then
                        Exit Do
                    ElseIf AnnulerAssocier Then
                        Comm_Result = 0
                        GoTo E_Suite
                    End If
                Loop
                If Comm_Result = 0 Then
                    If Comm_Lan.RX_Buf(1) = Asc("U") Or Comm_Lan.RX_Buf(1) = Asc("[") Then Exit For
                End If
            Else
                Get_Statut_GZ = False
                Threading.Thread.Sleep(500)
            End If
            Threading.Thread.Sleep(75)
        Next
E_Suite:
        But_Quit.Enabled = True
        If Comm_Result = 0 Then
            If Comm_Lan.RX_Buf(1) = Asc("U") Or Comm_Lan.RX_Buf(1) = Asc("[") Then
                ' The two reply layouts place the firmware differently: 'U' has it at 34-35 with
                ' the letter at 41, and '[' has it at 40-41 with the letter at 42.
                If Comm_Lan.RX_Buf(16) = 12 Then
                    FirmwareIndix = ""
                    Dim Indix As Byte
                    If Comm_Lan.RX_Buf(1) = Asc("U") Then
                        FirmwareHi = CByte(Comm_Lan.RX_Buf(34))
                        FirmwareLo = CByte(Comm_Lan.RX_Buf(35))
                        Indix = CByte(Comm_Lan.RX_Buf(41))
                    Else
                        FirmwareHi = CByte(Comm_Lan.RX_Buf(40))
                        FirmwareLo = CByte(Comm_Lan.RX_Buf(41))
                        Indix = CByte(Comm_Lan.RX_Buf(42))
                    End If
                    ' A revision byte outside A-Z leaves FirmwareIndix empty and the result False,
                    ' although FirmwareHi and FirmwareLo have already been overwritten.
                    If Indix >= CByte(Asc("A")) AndAlso Indix <= CByte(Asc("Z")) Then
                        FirmwareIndix = Chr(Indix)
                        RetourGood = True
                    End If
                End If
            End If
            Send_Pending = False
        Else
            Send_Pending = False
        End If
        Threading.Thread.Sleep(75)
        Return RetourGood
    End Function

    ''' <summary>
    ''' Builds the 22-byte status frame (command 0x0C). Y is the selected module's Priz index, and 0
    ''' sends MAC with both relay slots zero. If that module has a valid RF1 repeater, bytes 6-9
    ''' carry the repeater and 10-13 the module; otherwise the module goes in 6-9 and 10-13 stay 0.
    ''' </summary>
    Sub LAN_Get_Statut_GZ(ByVal IP As String, ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer, ByVal Y As Integer, ByVal MAC As UInt64)
        Dim CRCVAl As UInt16
        Dim tmp As Integer
        Dim MAC2 As UInt64 = 0
        Dim MAC3 As UInt64 = 0
        If Y <> 0 Then
            If RGZ(R).Groups(G).Priz(Y).RepeaterRF1_ind > 0 AndAlso RGZ(R).Groups(G).Priz(Y).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count Then
                MAC2 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Y).RepeaterRF1_ind).MAC
                MAC3 = RGZ(R).Groups(G).Priz(Y).MAC
            Else
                MAC2 = RGZ(R).Groups(G).Priz(Y).MAC
            End If
        End If
        With Comm_Lan
            .IP = IP
            .Port = RGZ(R).Groups(G).Port
            .TX_Buf(0) = CByte(&H10)
            .TX_Buf(1) = CByte(&HC)
            .TX_Buf(2) = CByte(MAC And CULng(&HFF))
            .TX_Buf(3) = CByte((MAC >> 8) And CULng(&HFF))
            .TX_Buf(4) = CByte((MAC >> 16) And CULng(&HFF))
            .TX_Buf(5) = CByte((MAC >> 24) And CULng(&HFF))
            .TX_Buf(6) = CByte(MAC2 And CULng(&HFF))
            .TX_Buf(7) = CByte((MAC2 >> 8) And CULng(&HFF))
            .TX_Buf(8) = CByte((MAC2 >> 16) And CULng(&HFF))
            .TX_Buf(9) = CByte((MAC2 >> 24) And CULng(&HFF))
            .TX_Buf(10) = CByte(MAC3 And CULng(&HFF))
            .TX_Buf(11) = CByte((MAC3 >> 8) And CULng(&HFF))
            .TX_Buf(12) = CByte((MAC3 >> 16) And CULng(&HFF))
            .TX_Buf(13) = CByte((MAC3 >> 24) And CULng(&HFF))
            .TX_Buf(14) = CByte(&H0)
            LAN_trame_Count += 1
            .TX_Buf(15) = LAN_trame_Count
            .TX_Buf(16) = CByte(&H0)
            .TX_Buf(17) = CByte(&H0)
            ' Same checksum as the other frames, over bytes 2-17. tmp ends at 18, which puts the
            ' checksum in 18-19, the terminator in 20-21, and gives TX_Size 22.
            CRCVAl = 0
            For tmp = 2 To 17

                CRCVAl += .TX_Buf(tmp)
            Next
            CRCVAl = &HFFFFUS - CRCVAl
            .TX_Buf(tmp) = CByte(CRCVAl And CByte(&HFF))
            .TX_Buf(tmp + 1) = CByte((CRCVAl >> 8US) And CByte(&HFF))
            .TX_Buf(tmp + 2) = CByte(&H10)
            .TX_Buf(tmp + 3) = CByte(&HFF)
            .TX_Size = tmp + 4

            .RX_Size = 0
            .Result = -1
            BackgroundWorker1.RunWorkerAsync(Comm_Lan)
        End With
    End Sub

    ''' <summary>
    ''' Acts once: it re-enables Quit and stops itself.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        But_Quit.Enabled = True
        Timer2.Stop()
    End Sub
End Class
