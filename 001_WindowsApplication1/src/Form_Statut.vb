' Shows a live status window for one accessory and queries it over the LAN by UDP.
' LAN_Get_Statut_GZ builds a request frame in the shared Comm_Lan buffers and hands it to
' BackgroundWorker1. DoWork sends the frame and waits for one reply, and the completion handler
' copies the outcome back into Comm_Lan and Comm_Result. Timer1 repeatedly drives Get_Statut_GZ
' and closes the form once AnnulerStatus is set, while Timer2 and ChenillardStatutModule animate
' progress images. Load must run first because it sizes the buffers and sets the socket timeout.
Imports System.Net
Imports System.Net.Sockets


Public Class Form_Statut
    Private Sub Form_Statut_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' Aligns the window's right edge with Form1's right edge less W_border, and puts its top
        ' 55 pixels below Form1's caption height.
        Me.Location = New System.Drawing.Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        Me.Width = Panel_Header.Width
        PanelTrame.Visible = False
        But_Plus.BackgroundImage = My.Resources.p_fleche_accordeon_b_w

        ' The buffers are sized only here: RX holds 221 bytes and TX holds 301, and
        ' LAN_Get_Statut_GZ writes into TX_Buf without resizing it.
        ReDim Comm_Lan.RX_Buf(220)
        ReDim Comm_Lan.TX_Buf(300)
        TimeOutSocket = 2000 'temps d'attente de la réponse derrière l'envoi d'une trame

        L_Title.Text = Utils.Intercaler_Espaces(LG_Sts_Title(LG_Sel))
        Label1.Text = LG_Sts_Connexion(LG_Sel)
        Label2.Text = LG_Sts_Mode(LG_Sel)
        Label3.Text = LG_Sts_Status(LG_Sel)
        L_Firmware.Text = LG_Sts_Firmware(LG_Sel)
        L_RSSI.Text = LG_Sts_RSSI(LG_Sel)
        L_Trame_RF.Text = LG_Sts_Trame_RF(LG_Sel)
        L_REQ_RF.Text = LG_Sts_Req_RF(LG_Sel)
        L_Statut_Avance.Text = LG_Sts_Statut_Avance(LG_Sel)

        But_Quit.Text = LG_Cancel(LG_Sel)

        L_DateGZ.Text = LG_Sts_Date_GZ(LG_Sel)

        L_GZ_Mode.Text = "-"
        L_GZ_State.Text = "-"
        L_GZ_State2.Text = "-"
        L_GZ_State3.Text = "-"
        L_GZ_Version.Text = "-"
        L_USB_Status.Text = LG_Connexion_(LG_Sel)

        ' The pending and cancel flags are cleared before Timer1 starts, so the first tick polls
        ' instead of closing the form.
        Send_Pending = False
        Pic_Send.BackColor = Color.Gainsboro
        AnnulerStatus = False
        Timer1.Start()
        Timer2.Interval = 250
        Timer2.Start()
        Pic_MovingSearchLANWAN.Visible = False
        picpointerval3 = 1

        RF_Count = 0
        RF_Success = 0
        RF_EN = True
        Transaction_Count = 0
        Transaction_Success = 0

        L_USB_Status.ForeColor = Color.White
        L_RSSI.Text = "N/A"
        L_Res_RF.Text = "-"
        L_Res_Transaction.Text = "-"

    End Sub
    ''' <summary>
    ''' Stops both timers so that no tick calls Get_Statut_GZ or swaps an image while the form is
    ''' closing.
    ''' </summary>
    Private Sub Form_Statut_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Stop()
        Timer2.Stop()
    End Sub


    ''' <summary>
    ''' Indices into RGZ, its Groups and their Priz list that select the accessory Aff_Temperature
    ''' reads.
    ''' </summary>
    Public StatutLive_Res_sel As Integer = 0
    Public StatutLive_Group_sel As Integer = 0
    Public StatutLive_GZ_sel As Integer = 0

    ''' <summary>
    ''' Carries one UDP exchange to and from the worker. TX_Buf and RX_Buf are arrays, so copies of
    ''' the structure still share them. Result is -1 while queued, 0 on success or when there is
    ''' nothing to send, 2 for a bad IP or a connect or send failure, and 3 when no reply arrives.
    ''' </summary>
    Public Structure STR_Comm
        Dim IP As String
        Dim Port As Integer
        Dim TX_Size As Integer
        Dim TX_Buf() As Byte
        Dim RX_Size As Integer
        Dim RX_Buf() As Byte
        Dim Result As Integer

    End Structure

    ''' <summary>
    ''' Send_Pending decides whether Escape and Quit only set AnnulerStatus, which Timer1 acts on,
    ''' or close the form at once.
    ''' </summary>
    Private Send_Pending As Boolean
    Friend AnnulerStatus As Boolean
    Private TimeOutSocket As Integer
    Private Nb_Err As Integer

    Private RF_Count As Integer
    Private RF_Success As Integer
    Private RF_EN As Boolean

    Private Transaction_Count As Integer
    Private Transaction_Success As Integer
    Private GZ_DateTime As Date
    Private GZ_DateTime_Available As Boolean

    Private Comm_Lan As STR_Comm
    Private Comm_Result As Integer
    Private Date_Base As Object = New Date(2001, 1, 1)

    ''' <summary>
    ''' Runs on the worker thread. With TX_Size 0 it sends nothing and reports 0. Otherwise it opens
    ''' a UDP socket for one request and one reply, each bounded by TimeOutSocket milliseconds.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim Taille As Integer
        Dim Comm As STR_Comm
        Dim Worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        Comm = CType(e.Argument, STR_Comm)
        If Comm.TX_Size > 0 Then
            Dim Nb_Envoyes As Integer
            Dim Point_Distant As IPEndPoint
            Dim Adresse As IPAddress = Nothing
            ' An IP that cannot be parsed returns code 2 before any socket is created.
            If Not IPAddress.TryParse(Comm.IP, Adresse) Then
                Comm.Result = 2
                e.Result = Comm
                Exit Sub
            End If
            Point_Distant = New IPEndPoint(Adresse, Comm.Port)
            Dim Sock As New Socket(Point_Distant.AddressFamily, SocketType.Dgram, ProtocolType.Udp)
            Sock.ReceiveTimeout = TimeOutSocket
            Sock.SendTimeout = TimeOutSocket
            Try
                ' Connect on a UDP socket only fixes the default peer, so Receive accepts
                ' datagrams from that endpoint alone; a failure here or in Send reaches the outer
                ' Catch as code 2.
                Sock.Connect(Point_Distant)
                Nb_Envoyes = Sock.Send(Comm.TX_Buf, 0, Comm.TX_Size, SocketFlags.None)
                Try
                    ' A timeout or socket error here gives code 3, and RX_Size keeps the 0 set by
                    ' the caller.
                    Comm.RX_Size = Sock.Receive(Comm.RX_Buf)
                    Comm.Result = 0
                Catch ex As Exception
                    Comm.Result = 3
                    Taille = Comm.RX_Buf.Count()
                    ' ReDim without Preserve swaps in a new zero-filled array of the same length,
                    ' so a failed exchange returns no stale reply bytes; with 221 bytes, Taille -
                    ' 1 is 220, which again gives 221 elements.
                    ReDim Comm.RX_Buf(Taille - 1)
                End Try
            Catch ex As Exception
                Comm.Result = 2
                Taille = Comm.RX_Buf.Count()
                ReDim Comm.RX_Buf(Taille - 1)
            End Try
            Sock.Close()
            Sock.Dispose()
        Else
            Comm.Result = 0
        End If
        e.Result = Comm
    End Sub

    ''' <summary>
    ''' Runs back on the UI thread. Clearing TX_Size means a later run without a new frame sends
    ''' nothing and reports 0.
    ''' </summary>
    Private Sub BW1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Comm_Lan = CType(e.Result, STR_Comm)
        Comm_Result = Comm_Lan.Result
        Comm_Lan.TX_Size = 0
    End Sub

    ''' <summary>
    ''' A Temperature_MAC of 0 blanks the label. Otherwise a reading such as 23 is formatted into
    ''' the value text, while 255 or more shows the not-available text.
    ''' </summary>
    Public Sub Aff_Temperature(ByVal Temperature As Int16)
        If RGZ(StatutLive_Res_sel).Groups(StatutLive_Group_sel).Priz(StatutLive_GZ_sel).Accessory_Temperature_MAC = 0 Then
            L_GZ_State3.Text = ""
        Else
            If Temperature < 255 Then
                L_GZ_State3.Text = String.Format(LG_Sts_Temperature_Value(LG_Sel), Temperature)
            Else
                L_GZ_State3.Text = LG_Sts_Temperature_ND(LG_Sel)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a 22-byte status request for accessory Z of group G in RGZ(R) and queues it on
    ''' BackgroundWorker1. RunWorkerAsync throws if the worker is still busy, so the previous
    ''' exchange must have completed.
    ''' </summary>
    Public Sub LAN_Get_Statut_GZ(ByVal IP As String, ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer)
        Dim Correct_checksum As UInt16
        Dim MAC As UInt64 = RGZ(R).Groups(G).Priz(Z).MAC
        Dim Rep1 As UInt64 = 0
        Dim Rep2 As UInt64 = 0

        ' A repeater index of 0, or one that is not below Priz_Count, leaves that repeater's MAC
        ' at 0. The second repeater is checked only when the first is valid.
        If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 AndAlso RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count Then
            Rep1 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC
            If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0 AndAlso RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < RGZ(R).Groups(G).Priz_Count Then
                Rep2 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC
            End If
        End If


        Comm_Lan.IP = IP

        Comm_Lan.Port = RGZ(R).Groups(G).Port
        Comm_Lan.TX_Buf(0) = &H10       '-- Header
        Comm_Lan.TX_Buf(1) = &HC         '-- Header
        ' Only the low 32 bits of each MAC are sent, least significant byte first; a MAC of
        ' &H12345678 gives bytes 78 56 34 12.
        Comm_Lan.TX_Buf(2) = MAC And &HFF
        Comm_Lan.TX_Buf(3) = (MAC >> 8) And &HFF
        Comm_Lan.TX_Buf(4) = (MAC >> 16) And &HFF
        Comm_Lan.TX_Buf(5) = (MAC >> 24) And &HFF

        Comm_Lan.TX_Buf(6) = Rep1 And &HFF
        Comm_Lan.TX_Buf(7) = (Rep1 >> 8) And &HFF
        Comm_Lan.TX_Buf(8) = (Rep1 >> 16) And &HFF
        Comm_Lan.TX_Buf(9) = (Rep1 >> 24) And &HFF

        Comm_Lan.TX_Buf(10) = Rep2 And &HFF
        Comm_Lan.TX_Buf(11) = (Rep2 >> 8) And &HFF
        Comm_Lan.TX_Buf(12) = (Rep2 >> 16) And &HFF
        Comm_Lan.TX_Buf(13) = (Rep2 >> 24) And &HFF

        Comm_Lan.TX_Buf(14) = 0     '-- no response
        ' The counter is raised for each frame and sent in byte 15, so consecutive requests carry
        ' different sequence numbers.
        LAN_trame_Count += 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count
        Comm_Lan.TX_Buf(16) = 1
        Comm_Lan.TX_Buf(17) = 0


        Correct_checksum = 0
        Dim y As Integer
        ' The checksum covers bytes 2 to 17 and skips the header. The sum is at most 16 × 255 =
        ' 4080, so the UInt16 cannot overflow. After the loop y is 18, which the next lines use as
        ' the checksum offset.
        For y = 2 To 17
            Correct_checksum += Comm_Lan.TX_Buf(y)
        Next

        ' The checksum is stored as its complement from &HFFFF, low byte first; a sum of &H0123
        ' gives &HFEDC, which is sent as DC FE in bytes 18 and 19.
        Correct_checksum = &HFFFF - Correct_checksum
        Comm_Lan.TX_Buf(y) = Correct_checksum And &HFF
        Comm_Lan.TX_Buf(y + 1) = (Correct_checksum >> 8) And &HFF

        Comm_Lan.TX_Buf(y + 2) = &H10       '-- Trailer
        Comm_Lan.TX_Buf(y + 3) = &HFF      '-- Trailer

        ' The total of 22 bytes is 18 bytes of payload, 2 of checksum and 2 of trailer. A Result
        ' of -1 marks the exchange as in progress until the completion handler overwrites it.
        Comm_Lan.TX_Size = y + 4
        Comm_Lan.RX_Size = 0
        Comm_Lan.Result = -1
        BackgroundWorker1.RunWorkerAsync(Comm_Lan)

    End Sub
    Private picpointerval As Int32 = 1
    ''' <summary>
    ''' KeyPreview, set in Load, lets the form receive Escape even when a child control has focus.
    ''' </summary>
    Private Sub Form_Statut_GZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Send_Pending Then
                AnnulerStatus = True
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If
    End Sub
    Private Sub But_Quit_Click(sender As System.Object, e As System.EventArgs) Handles But_Quit.Click
        If Send_Pending Then
            AnnulerStatus = True
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped while Get_Statut_GZ runs and restarted afterwards, so ticks never
        ' overlap and each interval counts from the end of the previous poll.
        Timer1.Stop()

        Get_Statut_GZ()

        ' A cancel request made while a send was pending takes effect here. Setting DialogResult
        ' closes the form, and the timer is not restarted.
        If AnnulerStatus Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Pic_MovingSearchLANWAN.Visible = False
        Else
            Timer1.Start()
        End If
    End Sub
    ' Fonction de remise à zéro du compteur des requetes radios de la fenetre du statut d'un accessoire
    Private Sub L_Res_DoubleClick(sender As Object, e As System.EventArgs) Handles L_Res_RF.DoubleClick
        RF_Count = 0
        RF_Success = 0
        Transaction_Count = 0
        Transaction_Success = 0
        ' Re-enabling RF_EN together with the zeroed counters restores the state Load sets up.
        RF_EN = True
    End Sub
    Private Sub But_Plus_Click(sender As System.Object, e As System.EventArgs) Handles But_Plus.Click
        If PanelTrame.Visible = True Then
            PanelTrame.Visible = False
            But_Plus.BackgroundImage = My.Resources.p_fleche_accordeon_b_w
        Else
            PanelTrame.Visible = True
            But_Plus.BackgroundImage = My.Resources.p_fleche_accordeon_t_w
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As System.EventArgs) Handles Timer2.Tick
        Dim Pic_Name As String
        ' ToString("00") pads the counter, so with the 250 ms interval set in Load the frames run
        ' from live_01_01 to live_08_01 and then wrap back to 1.
        Pic_Name = "live_" + picpointerval.ToString("00") + "_01"
        Pic_MovingStatus.Image = My.Resources.ResourceManager.GetObject(Pic_Name)
        Pic_MovingStatus.Refresh()
        picpointerval += 1
        If picpointerval > 8 Then
            picpointerval = 1
        End If
    End Sub

    Private picpointerval3 As Int32 = 1
    ''' <summary>
    ''' Advances the link animation by one frame on each call, from link_01_01 to link_08_01, and
    ''' makes the picture visible. Load resets the counter to 1, and Timer1 hides the picture when
    ''' cancelling.
    ''' </summary>
    Private Sub ChenillardStatutModule()
        Pic_MovingSearchLANWAN.Visible = True


        Dim Pic_Name As String
        Pic_Name = "link_" + picpointerval3.ToString("00") + "_01"
        Pic_MovingSearchLANWAN.Image = My.Resources.ResourceManager.GetObject(Pic_Name)


        Pic_MovingSearchLANWAN.Refresh()
        picpointerval3 += 1
        If picpointerval3 > 8 Then
            picpointerval3 = 1
        End If
    End Sub
End Class
