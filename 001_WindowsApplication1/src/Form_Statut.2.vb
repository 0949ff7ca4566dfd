''' <summary>
''' One status poll of the selected plug (frame 0x0C). Only the connection, firmware and RSSI are
''' placed in the reply by the code; the mode, output state and clock labels keep their dashes.
''' </summary>
Partial Public Class Form_Statut
    Private Sub Get_Statut_GZ()
        Dim R As Integer = StatutLive_Res_sel
        Dim G As Integer = StatutLive_Group_sel
        Dim Z As Integer = StatutLive_GZ_sel
        Dim RSSI As Integer

        Send_Pending = True
        Pic_Send.BackColor = Color.FromArgb(169, 212, 45)
        Pic_Send.Refresh()
        Transaction_Count += 1
        If Z > 0 And RF_EN Then RF_Count += 1
        If Lire_Statut(R, G, Z) Then
            L_USB_Status.Text = LG_Connexion_Ok(LG_Sel)
            L_USB_Status.ForeColor = Color.FromArgb(169, 212, 45)
            L_GZ_Version.Text = Version_Statut(Comm_Lan.RX_Buf)
            RSSI = Comm_Lan.RX_Buf(17)
            If RSSI >= 32 And RSSI <= 63 Then
                L_RSSI.Text = String.Format("{0} dBm", -90 + 3 * (RSSI - 32 - 1))
            Else
                L_RSSI.Text = "N/A"
            End If
            Transaction_Success += 1
            If Z > 0 And RF_EN Then RF_Success += 1
        ElseIf Not AnnulerStatus Then
            Nb_Err += 1
            L_USB_Status.Text = Erreur_Statut(R)
            L_USB_Status.ForeColor = Color.Red
            ' No value of an earlier answer stays under the error, as before any answer.
            L_GZ_Version.Text = "-"
            L_RSSI.Text = "N/A"
        End If
        If Transaction_Count > 0 Then L_Res_Transaction.Text = String.Format("{0}/{1} ({2}%)", Transaction_Success, Transaction_Count, Transaction_Success * 100 \ Transaction_Count)
        If RF_Count > 0 Then L_Res_RF.Text = String.Format("{0}/{1} ({2}%)", RF_Success, RF_Count, RF_Success * 100 \ RF_Count)
        Pic_Send.BackColor = Color.Gainsboro
        Send_Pending = False
    End Sub

    ''' <summary>
    ''' Asks plug Z for its status, retrying as the other pollers do (5 times for the master, 20
    ''' for a slave), through the local or the remote address of the network. True when a status
    ''' reply came back; it is then in Reponse_Statut.
    ''' </summary>
    Friend Function Lire_Statut(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer) As Boolean
        Dim DestIP As String
        Dim Essais As Integer = If(Z = 0, CST_RETRY_LAN, CST_RETRY_WAN)

        If Comm_Lan.TX_Buf Is Nothing Then
            ReDim Comm_Lan.RX_Buf(220)
            ReDim Comm_Lan.TX_Buf(300)
            TimeOutSocket = 2000
        End If
        If (RGZ(R).Flags And 1) = 0 Then
            DestIP = RGZ(R).Groups(G).IP
        Else
            DestIP = RGZ(R).IP_Distante
        End If
        Comm_Result = 1
        If DestIP = "0.0.0.0" Then Return False
        For Essai As Integer = 1 To Essais
            If BackgroundWorker1.IsBusy Then
                Threading.Thread.Sleep(100)
            Else
                Comm_Result = -1
                LAN_Get_Statut_GZ(DestIP, R, G, Z)
                Do While Comm_Result = -1
                    Application.DoEvents()
                    If AnnulerStatus Then Return False
                Loop
                If Comm_Result = 0 AndAlso (Comm_Lan.RX_Buf(1) = Asc("U") Or Comm_Lan.RX_Buf(1) = Asc("[")) AndAlso Comm_Lan.RX_Buf(16) = 12 Then Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Why the last Lire_Statut failed: the master answered without the module's status (radio),
    ''' or the master itself was silent on the network's local or remote address.
    ''' </summary>
    Friend Function Erreur_Statut(ByVal R As Integer) As String
        If Comm_Result = 0 Then Return LG_ConnexionRF_Err(LG_Sel)
        If (RGZ(R).Flags And 1) = 0 Then Return LG_Connexion_LAN_Err(LG_Sel)
        Return LG_Connexion_WAN_Err(LG_Sel)
    End Function

    Friend ReadOnly Property Reponse_Statut() As Byte()
        Get
            Return Comm_Lan.RX_Buf
        End Get
    End Property

    ''' <summary>
    ''' Firmware of a status reply: 'U' replies hold it at bytes 34, 35 and 41, '[' replies at 40,
    ''' 41 and 42 (major, minor, index letter).
    ''' </summary>
    Friend Shared Function Version_Statut(ByVal Rx() As Byte) As String
        If Rx(1) = Asc("U") Then
            Return Rx(34).ToString & "." & Rx(35).ToString("00") & Chr(Rx(41))
        Else
            Return Rx(40).ToString & "." & Rx(41).ToString("00") & Chr(Rx(42))
        End If
    End Function
End Class
