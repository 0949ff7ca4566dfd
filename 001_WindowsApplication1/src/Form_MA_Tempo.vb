' Provides a dialog that picks a mode for the selected RGZ entry and sends it over UDP: either
' calendar mode, or an ON or OFF mode that lasts until a chosen day and time. The Load handler
' seeds the controls from the entry's stored GZ_Mode and Param_Mode, and Aff_Time keeps the OK
' button in step with the chosen time. On OK, Smartphone_Send_Set_Mode retries LAN_set_mode_GZ,
' which builds a frame in Comm_Lan and starts BackgroundWorker1. The retry loop pumps UI messages
' until RunWorkerCompleted copies the reply back and sets Comm_Result. Send_Pending and
' AnnulerMATempo let Cancel or Escape stop a send in progress instead of closing the dialog.
Imports System.ComponentModel
Imports System.Threading
Imports System.Net.Sockets
Imports System.Net

Public Class Form_MA_Tempo
    ''' <summary>
    ''' True from the start of Smartphone_Send_Set_Mode until it finishes; while set, Cancel and
    ''' Escape only raise AnnulerMATempo.
    ''' </summary>
    Dim Send_Pending As Boolean
    Dim AnnulerMATempo As Boolean
    Dim TimeOutSocket As Integer
    Dim Comm_Lan As STR_Comm
    ''' <summary>
    ''' Reply code from the worker: -1 while waiting, 0 when a reply arrived, 1 when nothing could
    ''' be sent, 2 for a bad address or a failed send, 3 when no reply came before the timeout.
    ''' </summary>
    Dim Comm_Result As Integer
    ''' <summary>
    ''' Request and reply for one UDP exchange. It is passed to the worker as its argument and comes
    ''' back as its result.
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
    ''' Anchors the dialog near the right edge of Form1 and loads the captions. It then restores the
    ''' stored mode and deadline, falling back to calendar mode with a default of now plus 15
    ''' minutes.
    ''' </summary>
    Private Sub Form_MA_Tempo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Date_init As Date, Min As Integer

        Me.KeyPreview = True
        Me.Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        Me.Width = Panel_Header.Width

        ReDim Comm_Lan.RX_Buf(220)
        ReDim Comm_Lan.TX_Buf(300)

        L_Title.Text = Intercaler_Espaces(LG_Force_MA_Title(LG_Sel))
        RadioButton1.Text = LG_Mode_Cal(LG_Sel)
        RadioButton2.Text = LG_Mode_ON_Timer(LG_Sel)
        RadioButton3.Text = LG_Mode_OFF_Timer(LG_Sel)
        Label1.Text = LG_GZ_Mode(LG_Sel)
        But_Cancel.Text = LG_Cancel(LG_Sel)
        But_ok.Text = LG_Envoyer(LG_Sel)
        Label2.Text = LG_jusquau(LG_Sel)
        L_Status.Text = ""
        TimeOutSocket = 2000

        But_ok.Enabled = True

        ' Modes 1 and 2 keep their deadline in Param_Mode as Date ticks. Any other mode value
        ' leaves Date_init at its default of zero ticks, so the check below resets it to mode 0.
        Select Case RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).GZ_Mode
            Case 0
                RadioButton1.Checked = True
                Date_init = Date.Now.AddMinutes(15)
                Panel_Date.Enabled = False
            Case 1
                RadioButton2.Checked = True
                Date_init = New Date(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param_Mode)
                Panel_Date.Enabled = True
            Case 2
                RadioButton3.Checked = True
                Date_init = New Date(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param_Mode)
                Panel_Date.Enabled = True
        End Select

        ' A deadline that has already passed cannot be re-sent, so the entry falls back to
        ' calendar mode with a fresh default time.
        If Date_init.Ticks < Date.Now.Ticks Then
            Date_init = Date.Now
            Date_init = Date_init.AddMinutes(15)
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).GZ_Mode = 0
            RadioButton1.Checked = True
            Panel_Date.Enabled = False
        End If

        ' Rounds the minute down to a quarter hour so it matches the Num_Minute steps. For
        ' example, 37 becomes 30 and 59 becomes 45.
        Min = Date_init.Minute
        If Min >= 45 Then
            Min = 45
        ElseIf Min >= 30 Then
            Min = 30
        ElseIf Min >= 15 Then
            Min = 15
        ElseIf Min >= 0 Then
            Min = 0
        End If

        ' The calendar picks the day only; the hour and minute come from Num_Hour and Num_Minute.
        DateTimePicker1.MinDate = Date_init.Date
        ' MinDate is the day of Date_init, so no earlier day can be selected.
        DateTimePicker1.SetDate(DateTimePicker1.MinDate)

        Num_Minute.Value = Min
        Num_Hour.Value = Date_init.Hour

        Send_Pending = False

        If RadioButton1.Checked Then
            Panel_Date.Enabled = False
            Panel_Date.Visible = False
            PictureModeCal.Visible = True
            PanelModeONOFF.Visible = True
        ElseIf RadioButton2.Checked Then
            Panel_Date.Enabled = True
            Panel_Date.Visible = True
            PictureModeCal.Visible = False
            PanelModeONOFF.Visible = True
            PictureModeON.Visible = True
            PictureModeOFF.Visible = False
        ElseIf RadioButton3.Checked Then
            Panel_Date.Enabled = True
            Panel_Date.Visible = True
            PictureModeCal.Visible = False
            PanelModeONOFF.Visible = True
            PictureModeON.Visible = False
            PictureModeOFF.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' During a send this only asks the wait loop in Smartphone_Send_Set_Mode to stop; otherwise it
    ''' closes the dialog with Cancel.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Cancel.Click

        If Send_Pending = True Then
            AnnulerMATempo = True
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If

    End Sub

    Private Sub Num_Hour_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Num_Hour.ValueChanged

        ' Wraps the hour spinner: 60 becomes 0 and any negative value becomes 23. Each change then
        ' refreshes the time label.
        If Num_Hour.Value = 60 Then
            Num_Hour.Value = 0
        End If

        If Num_Hour.Value < 0 Then
            Num_Hour.Value = 23
        End If

        Aff_Time()

    End Sub

    Private Sub Num_Minute_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Num_Minute.ValueChanged

        ' Rolls the minute over at the hour boundaries. 60 becomes 0 and moves the hour forward
        ' (23 wraps to 0). -15 becomes 45 and moves the hour back (0 wraps to 23).
        If Num_Minute.Value = 60 Then
            If Num_Hour.Value < 23 Then
                Num_Hour.Value += 1
            Else
                Num_Hour.Value = 0
            End If
            Num_Minute.Value = 0
        End If

        If Num_Minute.Value = -15 Then
            If Num_Hour.Value > 0 Then
                Num_Hour.Value -= 1
            Else
                Num_Hour.Value = 23
            End If
            Num_Minute.Value = 45
        End If

        Aff_Time()

    End Sub

    Private Sub Aff_Time()

        Dim time_stop As Date, Time_start As Date

        ' The minute is padded to two characters with spaces, which are then turned into zeros.
        ' For example, hour 9 and minute 5 show as "9:05".
        L_Time.Text = String.Format("{0}:{1,2}", Convert.ToInt32(Num_Hour.Value), Convert.ToInt32(Num_Minute.Value)).Replace(" ", "0")

        ' In the timed modes the deadline is the selected day at midnight plus the spinner time.
        ' Sending is allowed only while that moment is still in the future.
        If (RadioButton2.Checked Or RadioButton3.Checked) Then
            Time_start = DateTimePicker1.SelectionRange.Start
            Time_start = New Date(Time_start.Year, DateTimePicker1.SelectionRange.Start.Month, DateTimePicker1.SelectionRange.Start.Day, 0, 0, 0)
            time_stop = Time_start.AddMinutes((Convert.ToDouble(Num_Hour.Value) * 60) + Convert.ToDouble(Num_Minute.Value))
            If time_stop > Date.Now Then
                But_ok.Enabled = True
            Else
                But_ok.Enabled = False
            End If
        Else
            But_ok.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Stores the requested deadline in Param_Mode before sending, but only updates GZ_Mode once
    ''' the device has accepted the mode.
    ''' </summary>
    Private Sub But_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_ok.Click
        Dim time_start, time_stop As Date
        Dim Mode As Byte

        time_start = DateTimePicker1.SelectionStart
        time_start = New Date(time_start.Year, time_start.Month, time_start.Day, 0, 0, 0)

        ' Example: a 14:45 selection adds 14*60+45 = 885 minutes to the selected day's midnight.
        time_stop = time_start.AddMinutes((Convert.ToDouble(Num_Hour.Value) * 60) + Convert.ToDouble(Num_Minute.Value))

        If RadioButton1.Checked Then
            Mode = 0
            ' Calendar mode has no deadline, so -1 is stored as Param_Mode.
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param_Mode = -1
        ElseIf RadioButton2.Checked Then
            Mode = 1
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param_Mode = time_stop.Ticks
        Else
            Mode = 2
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param_Mode = time_stop.Ticks
        End If

        If Smartphone_Send_Set_Mode(ResGZ_sel, GroupGZ_sel, GZ_sel, Mode) = True Then
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).GZ_Mode = Mode
            Me.DialogResult = Windows.Forms.DialogResult.OK
            ' Setting DialogResult closes the modal form only after this handler returns, so the
            ' pause keeps the success status visible for about a second.
            Thread.Sleep(1000)
        End If

    End Sub

    ''' <summary>
    ''' These three handlers do not test Checked, so each one runs both when its button is checked
    ''' and when it is unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Panel_Date.Enabled = False
        Panel_Date.Visible = False
        PictureModeCal.Visible = True
        PanelModeONOFF.Visible = True
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Panel_Date.Enabled = True
        Panel_Date.Visible = True
        PictureModeCal.Visible = False
        PanelModeONOFF.Visible = True
        PictureModeON.Visible = True
        PictureModeOFF.Visible = False
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Panel_Date.Enabled = True
        Panel_Date.Visible = True
        PictureModeCal.Visible = False
        PanelModeONOFF.Visible = True
        PictureModeON.Visible = False
        PictureModeOFF.Visible = True
    End Sub
    ''' <summary>
    ''' The calendar's DateChanged event also feeds Aff_Time, so changing the day re-checks whether
    ''' the deadline is still in the future.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.DateChanged
        Aff_Time()
    End Sub

    ''' <summary>
    ''' Escape cancels only when no send is in progress. Form_Statut_GZ_KeyDown below also handles
    ''' the same key.
    ''' </summary>
    Private Sub Form_MA_Tempo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape AndAlso Not Send_Pending Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Fills Comm_Lan.TX_Buf with a fixed-layout frame for device Z and starts the worker. The
    ''' caller must make sure BackgroundWorker1 is idle first.
    ''' </summary>
    Public Sub LAN_set_mode_GZ(ByVal IP As String, ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer, ByVal Mode As Byte)
        Dim Checksum As UInt16
        Dim time_stop As Long
        Dim time_to_stop As Integer
        Dim MAC As ULong
        Dim MAC_RepeaterRF1 As ULong
        Dim MAC_RepeaterRF2 As ULong
        Dim i As Integer
        MAC = RGZ(R).Groups(G).Priz(Z).MAC

        Comm_Lan.IP = IP
        Comm_Lan.Port = RGZ(R).Groups(G).Port

        MAC_RepeaterRF1 = 0
        MAC_RepeaterRF2 = 0

        ' A repeater index counts only when it lies inside 1 to Priz_Count-1. The second repeater
        ' is considered only when the first is valid; otherwise its MAC stays 0.
        If ((RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0) AndAlso (RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count)) Then
            MAC_RepeaterRF1 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC
            If ((RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0) AndAlso (RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < RGZ(R).Groups(G).Priz_Count)) Then
                MAC_RepeaterRF2 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC
            End If
        End If
        Comm_Lan.TX_Buf(0) = &H10
        Comm_Lan.TX_Buf(1) = &HB
        ' The low four bytes of each MAC are written least significant byte first.
        Comm_Lan.TX_Buf(2) = MAC And &HFF
        Comm_Lan.TX_Buf(3) = (MAC >> 8) And &HFF
        Comm_Lan.TX_Buf(4) = (MAC >> 16) And &HFF
        Comm_Lan.TX_Buf(5) = (MAC >> 24) And &HFF
        Comm_Lan.TX_Buf(6) = MAC_RepeaterRF1 And &HFF
        Comm_Lan.TX_Buf(7) = (MAC_RepeaterRF1 >> 8) And &HFF
        Comm_Lan.TX_Buf(8) = (MAC_RepeaterRF1 >> 16) And &HFF
        Comm_Lan.TX_Buf(9) = (MAC_RepeaterRF1 >> 24) And &HFF

        Comm_Lan.TX_Buf(10) = MAC_RepeaterRF2 And &HFF
        Comm_Lan.TX_Buf(11) = (MAC_RepeaterRF2 >> 8) And &HFF
        Comm_Lan.TX_Buf(12) = (MAC_RepeaterRF2 >> 16) And &HFF
        Comm_Lan.TX_Buf(13) = (MAC_RepeaterRF2 >> 24) And &HFF

        Comm_Lan.TX_Buf(14) = 0
        ' LAN_trame_Count is shared outside this form and is incremented for every frame built.
        LAN_trame_Count += 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count
        Comm_Lan.TX_Buf(16) = RGZ(R).Groups(G).RF_ID And &HFF
        Comm_Lan.TX_Buf(17) = (RGZ(R).Groups(G).RF_ID >> 8) And &HFF
        Comm_Lan.TX_Buf(18) = Mode

        Dim Date_Ref As Date
        Date_Ref = New Date(2001, 1, 1)
        If Mode = 1 Or Mode = 2 Then
            ' Param_Mode minus the reference date gives ticks of 100 ns, and 9,000,000,000 ticks
            ' equal 15 minutes. For example, a deadline one hour after the reference gives
            ' 36,000,000,000 / 9,000,000,000 = 4. The count is sent as three bytes, and modes
            ' without a deadline send 0xFFFFFF.
            time_stop = RGZ(R).Groups(G).Priz(Z).Param_Mode - Date_Ref.Ticks
            time_to_stop = time_stop / 9000000000L
        Else
            time_to_stop = &HFFFFFF
        End If

        Comm_Lan.TX_Buf(19) = time_to_stop And &HFF
        Comm_Lan.TX_Buf(20) = (time_to_stop >> 8) And &HFF
        Comm_Lan.TX_Buf(21) = (time_to_stop >> 16) And &HFF
        Comm_Lan.TX_Buf(22) = 0
        Comm_Lan.TX_Buf(23) = 0
        Comm_Lan.TX_Buf(24) = 0
        Comm_Lan.TX_Buf(25) = 0
        Comm_Lan.TX_Buf(26) = 0
        Comm_Lan.TX_Buf(27) = 0
        Comm_Lan.TX_Buf(28) = 0

        ' The checksum covers bytes 2 through 28. Their UInt16 sum is subtracted from 0xFFFF, so a
        ' sum of 0x0123 is sent as DC FE.
        Checksum = 0
        i = 2
        Do
            Checksum = Checksum + Comm_Lan.TX_Buf(i)
            i = i + 1
        Loop While i <= 28
        Checksum = &HFFFF - Checksum

        ' The loop leaves i at 29, so the checksum sits at bytes 29 and 30 and the two closing
        ' bytes at 31 and 32. That makes a frame size of 33.
        Comm_Lan.TX_Buf(i) = Checksum And &HFF
        Comm_Lan.TX_Buf(i + 1) = (Checksum >> 8) And &HFF
        Comm_Lan.TX_Buf(i + 2) = &H10
        Comm_Lan.TX_Buf(i + 3) = &HFF

        Comm_Lan.TX_Size = i + 4
        Comm_Lan.RX_Size = 0
        Comm_Lan.Result = -1

        BackgroundWorker1.RunWorkerAsync(Comm_Lan)

    End Sub

    ''' <summary>
    ''' Returns True only when a reply arrives whose bytes 1 and 16 match the expected values and
    ''' whose byte 17 is zero. Every path clears the status label's pending look and re-enables OK.
    ''' </summary>
    Function Smartphone_Send_Set_Mode(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer, ByVal Mode As Byte) As Boolean
        Dim I As Integer
        Dim I_max As Integer
        Dim OK As Boolean
        Dim IP As String

        OK = True
        ' Z = 0 addresses a resource and gets 5 attempts; any other Z gets 20.
        If Z = 0 Then ' Ressource
            I_max = 5
        Else
            I_max = 20
        End If

        But_ok.Enabled = False
        Send_Pending = True
        AnnulerMATempo = False

        L_Status.Text = LG_Sending_Mode(LG_Sel)
        L_Status.ForeColor = Color.White
        L_Status.Refresh()

        ' Bit 0 of the RGZ flags selects the remote address instead of the group's own address.
        If ((RGZ(ResGZ_sel).Flags And 1) = 0) Then
            IP = RGZ(ResGZ_sel).Groups(GroupGZ_sel).IP
        Else
            IP = RGZ(ResGZ_sel).IP_Distante
        End If

        If IP = "0.0.0.0" Then
            OK = False
            Comm_Result = 1
        Else
            For I = 1 To I_max
                ' If the worker stays busy on every attempt, Comm_Result ends at 1 and the send is
                ' reported as failed.
                Comm_Result = 1

                If Not BackgroundWorker1.IsBusy Then
                    Comm_Result = -1
                    LAN_set_mode_GZ(IP, R, G, Z, Mode)

                    ' Pumps window messages so that RunWorkerCompleted can run on the UI thread
                    ' and replace the -1. The same pumping lets the Cancel button and Escape set
                    ' AnnulerMATempo.
                    While True
                        Application.DoEvents()
                        If Comm_Result <> -1 Then Exit While

                        If AnnulerMATempo = True Then
                            Comm_Result = 0 ' sortir sans attendre la réponse
                            GoTo Rx_OK
                        End If
                    End While

                    ' Only a matching reply ends the retries. Timeouts (3), send errors (2) and
                    ' unexpected replies move on to the next attempt after a 75 ms pause.
                    If (Comm_Result = 0) AndAlso (Comm_Lan.RX_Buf(1) = &H50) AndAlso (Comm_Lan.RX_Buf(16) = &HB) Then Exit For
                Else
                    OK = False
                    Thread.Sleep(500)
                End If

                System.Threading.Thread.Sleep(75)
            Next
        End If
Rx_OK:

        ' RX_Buf holds the last reply copied back by RunWorkerCompleted. Byte 17 carries the
        ' device's status.
        If Comm_Result = 0 Then
            If (Comm_Lan.RX_Buf(1) = &H50) And (Comm_Lan.RX_Buf(16) = &HB) Then

                If Comm_Lan.RX_Buf(17) = 0 Then ' OK
                    L_Status.Text = LG_MAF_OK(LG_Sel)
                    L_Status.ForeColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
                    L_Status.Refresh()
                    But_ok.Enabled = True
                    Return True
                Else
                    L_Status.Text = LG_Send_Err(LG_Sel)
                    L_Status.ForeColor = Color.Red
                    L_Status.Refresh()
                    But_ok.Enabled = True
                End If
            Else
                L_Status.Text = LG_Send_Err(LG_Sel)
                L_Status.ForeColor = Color.Red

                L_Status.Refresh()
                But_ok.Enabled = True
                Send_Pending = False
            End If
            Send_Pending = False
        Else
            L_Status.Text = LG_Send_Err(LG_Sel)
            L_Status.ForeColor = Color.Red
            L_Status.Refresh()
            But_ok.Enabled = True
            Send_Pending = False
        End If

        Send_Pending = False
        Return False

    End Function

    ''' <summary>
    ''' Runs on the worker thread and uses only its own copy of the request. It connects a UDP
    ''' socket, sends TX_Size bytes and waits up to TimeOutSocket ms for one datagram.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim Comm_Lan As STR_Comm
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Comm_Lan = CType(e.Argument, STR_Comm)

        If Comm_Lan.TX_Size > 0 Then
            Dim serverAddr As System.Net.IPAddress
            Dim endPoint As IPEndPoint
            Dim send_len As Integer
            If Not IPAddress.TryParse(Comm_Lan.IP, serverAddr) Then
                Comm_Lan.Result = 2
                e.Result = Comm_Lan
                Exit Sub
            End If
            endPoint = New IPEndPoint(serverAddr, Comm_Lan.Port)
            Dim sock As New Socket(endPoint.AddressFamily, SocketType.Dgram, ProtocolType.Udp)
            sock.ReceiveTimeout = TimeOutSocket
            sock.SendTimeout = TimeOutSocket
            Try
                ' Connect on a UDP socket only fixes the default peer for Send and Receive; no
                ' handshake takes place.
                sock.Connect(endPoint)
                send_len = sock.Send(Comm_Lan.TX_Buf, 0, Comm_Lan.TX_Size, SocketFlags.None)

                Try
                    Comm_Lan.RX_Size = sock.Receive(Comm_Lan.RX_Buf)
                    Comm_Lan.Result = 0
                Catch ex As Exception
                    Comm_Lan.Result = 3
                End Try
            Catch ex As Exception
                Comm_Lan.Result = 2
            End Try

            sock.Close()
            sock.Dispose()
        Else
            ' A request with nothing to send completes at once with result 0.
            Comm_Lan.Result = 0
        End If

        e.Result = Comm_Lan
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. It publishes the worker's result to Comm_Result, which ends the wait
    ''' loop, and clears TX_Size.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Comm_Lan = CType(e.Result, STR_Comm)
        Comm_Result = Comm_Lan.Result
        Comm_Lan.TX_Size = 0
    End Sub

    ''' <summary>
    ''' Escape while sending asks the loop to stop; otherwise it closes the dialog with Cancel.
    ''' </summary>
    Private Sub Form_Statut_GZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Send_Pending = True Then
                AnnulerMATempo = True
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If
    End Sub

    ''' <summary>
    ''' A second, empty handler for the same DateChanged event; Aff_Time is called by the handler
    ''' above.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles DateTimePicker1.DateChanged
    End Sub

End Class
