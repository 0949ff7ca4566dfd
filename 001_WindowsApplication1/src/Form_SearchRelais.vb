' Runs a timed radio-path search for the selected module and shows the route it finds. Timer1
' drives a state machine in Search_Mode: direct (0), one relay (1), two relays (2), link test (3)
' and results (4). Each step calls Search_GZ, which builds a UDP frame and sends it through
' BackgroundWorker1. It pumps messages until the worker's completion handler fills Comm_Lan and
' Comm_Result, then parses the reply into RSSI values and relay indices. The repeater indices on
' the selected RGZ entry are cleared while searching and restored from the *_Mem copies on Cancel.
Imports System.Net
Imports System.Net.Sockets
Imports System.ComponentModel
Public Class Form_SearchRelais


#Region "Gestion des évènements"
    ''' <summary>
    ''' Prepares the dialog and starts the search in direct mode. It saves the module's repeater
    ''' indices and then clears them, so the first status frames from LAN_Get_Statut_GZ carry no
    ''' relay MACs, since only indices above 0 are inserted.
    ''' </summary>
    Private Sub Form_SearchRelais_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        KeyPreview = True

        ' Places the dialog against the right edge of Form1, just below its caption, and makes it
        ' as wide as the header panel.
        Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        Width = Panel_Header.Width

        ' Sets the send and receive timeout in milliseconds for the UDP socket in
        ' BackgroundWorker1_DoWork. With 5 attempts per Search_GZ call, one call can wait up to
        ' about 65 s when nothing answers.
        TimeOutSocket = 13000 '21022017

        Panel_Header.BackColor = Color.FromArgb(9, 113, 228)
        But_Annuler.Text = LG_Cancel(LG_Sel)
        L_Info.Visible = True
        L_Info.Text = LG_RF_Search_Info(LG_Sel)

        L_Title.Text = Intercaler_Espaces(LG_Search_Title(LG_Sel))
        L_Info.ForeColor = Color.White

        But_Rel1.Text = LG_FRL1(LG_Sel)
        But_Rel2.Text = LG_FRL2(LG_Sel)

        AnnulerSearchRelais = False
        ' Sizes the shared buffers to 221 and 301 bytes. Every frame is built in and parsed from
        ' these arrays.
        ReDim Comm_Lan.RX_Buf(220)
        ReDim Comm_Lan.TX_Buf(300)

        ProgressBar1.Value = 0
        'Mise à 0 des index des relais
        Index_rel1_Mem = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind
        Index_rel2_Mem = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF2_ind

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF2_ind = 0

        L_Status.Text = LG_Search_Direct(LG_Sel)

        L_Status.ForeColor = Color.White

        Search_Relais_Count = 0
        Search_Mode = 0
        Search_Step = 0
        Search_Err_Count = 0
        Search_Result = False

        Index_rel1 = 0
        Index_rel2 = 0


        But_Ok.Enabled = False
        But_Rel1.Enabled = False
        But_Rel2.Enabled = False

        OptionsPlus = False
        FlowLayoutPanel1.Controls.Clear()
        ProgressBar1.Style = ProgressBarStyle.Marquee
        ' Ticks every 80 ms. Each tick runs a single search step, so the total length depends on
        ' how many steps each mode needs.
        Timer1.Interval = 80
        Timer1.Start()

        toolTip1.SetToolTip(inforechauto, LG_RF_Search_Info(LG_Sel))
    End Sub
   
    ''' <summary>
    ''' Stops the timer before working, so the DoEvents loop inside Search_GZ cannot start a second
    ''' tick while the first still waits for a reply. The timer restarts at the end unless the state
    ''' machine has reached mode 4.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()

        If Search_Mode = 0 Then
            Gerer_Mode_Direct()
        ElseIf Search_Mode = 1 Then
            Gerer_Mode_1Relais()
        ElseIf Search_Mode = 2 Then
            Gerer_Mode_2Relais()
        ElseIf Search_Mode = 3 Then
            Gerer_Test_Com()
        End If
        ' This check is separate from the branch above, so a step that switches to mode 4 shows
        ' its result in the same tick.
        If Search_Mode = 4 Then ' Afficher les résultats

            If Search_Result = True Then
                Afficher_Resultat()
                If Search_Relais_Count = 0 Then
                    L_Status.Text = LG_Search_DirectOk(LG_Sel)
                Else
                    L_Status.Text = LG_Search_Found(LG_Sel)
                End If
                L_Status.ForeColor = Color.FromArgb(169, 212, 45)

                But_Ok.Enabled = True

                ' Relay searches stay disabled with only 1 or 2 modules. Manual one-relay search
                ' needs more than 2 modules, and two-relay search needs more than 3.
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 2 Then
                    But_Rel1.Enabled = True
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 3 Then
                        But_Rel2.Enabled = True
                    End If
                End If

                But_Ok.Text = LG_Ok(LG_Sel)
                ProgressBar1.Style = ProgressBarStyle.Continuous

            Else

                But_Ok.Enabled = True
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 2 Then
                    But_Rel1.Enabled = True
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 3 Then
                        But_Rel2.Enabled = True
                    End If
                End If

                ' On failure the OK button becomes a retry: But_Ok_Click restarts the direct
                ' search when Search_Result is False.
                But_Ok.Text = LG_Retry(LG_Sel)
                L_Status.Text = LG_Search_NotFound(LG_Sel)
                L_Status.ForeColor = Color.White
                Panel_Header.BackColor = Color.FromArgb(189, 22, 34)
                ProgressBar1.Style = ProgressBarStyle.Continuous
            End If
        Else
            Timer1.Start()
        End If
    End Sub
#End Region

#Region "Afficher le résultat de la recherche du relai"
    ''' <summary>
    ''' Fills FlowLayoutPanel1 with one card per hop. The first card is always module 0, then any
    ''' relays, then the selected module GZ_sel. Signal values are shown as -90 + 3 × (RSSI − 1)
    ''' dBm. For example, a raw reply byte of 50 becomes RSSI 18 and is shown as -39 dBm; a raw
    ''' value outside 32..63 becomes 0 and shows -93 dBm.
    ''' </summary>
    Sub Afficher_Resultat()
        Dim R_String As String = ""
        Dim R_int As Integer

        Dim UC As New UC_SearchMod
        UC.Label1.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Name
        Form1.Get_GZ_Type(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).MAC, R_String, R_int)
        UC.PictureBox1.Image = Form1.ImageListRelai.Images(R_int)
        UC.PictureBox2.Image = My.Resources.Search_Wave1

        ' With no relay the first hop uses RSSI, taken from reply codes 85/91. Otherwise it uses
        ' RSSI1 from a code-89 reply.
        If Search_Relais_Count = 0 Then 'Direct
            If RSSI > 32 Then RSSI = 32
            UC.Label3.Text = String.Format("{0} dBm", -90 + (3 * (RSSI - 1)))
        Else
            If RSSI1 > 32 Then RSSI1 = 32
            UC.Label3.Text = String.Format("{0} dBm", -90 + (3 * (RSSI1 - 1)))
        End If
        FlowLayoutPanel1.Controls.Add(UC)

        '******************************************
        If Index_rel1 = -1 Or Index_rel2 = -1 Then 'C'est un relai inconnu
            '******************************************
            Dim MAC_rel As ULong
            ' Only one unknown relay card is shown. Relay 1 takes priority when both indices are
            ' -1.
            If Index_rel1 = -1 Then
                MAC_rel = MAC_rel1
            Else
                MAC_rel = MAC_rel2
            End If

            Dim UC5 As New UC_SearchMod
            L_Info.Text = LG_Search_Relay_Err(LG_Sel)
            L_Info.ForeColor = Color.FromArgb(255, 64, 64)
            UC5.Label1.Text = LG_Inconnu(LG_Sel) & " " & Conv_MAC2String(MAC_rel)
            UC5.PictureBox1.Image = My.Resources.M_UKN_40
            UC5.PictureBox3.Image = My.Resources.Search_Wave2
            UC5.PictureBox2.Image = My.Resources.Search_Wave1
            If RSSI2 > 32 Then RSSI2 = 32
            UC5.Label3.Text = String.Format("{0} dBm", -90 + (3 * (RSSI2 - 1)))


            FlowLayoutPanel1.Controls.Add(UC5)


            Dim UC2 As New UC_SearchMod
            UC2.Label1.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Name
            Form1.Get_GZ_Type(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).MAC, R_String, R_int)
            UC2.PictureBox1.Image = Form1.ImageListRelai.Images(R_int)
            UC2.PictureBox3.Image = My.Resources.Search_Wave2
            UC2.Label3.Text = ""
            FlowLayoutPanel1.Controls.Add(UC2)

        Else   'C'est un relai connu
            '********************
            If Search_Relais_Count = 0 Then 'Direct
                Dim UC2 As New UC_SearchMod
                UC2.Label1.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Name
                Form1.Get_GZ_Type(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).MAC, R_String, R_int)
                UC2.PictureBox1.Image = Form1.ImageListRelai.Images(R_int)
                UC2.PictureBox3.Image = My.Resources.Search_Wave2
                UC2.Label3.Text = ""
                FlowLayoutPanel1.Controls.Add(UC2)


            ElseIf Search_Relais_Count = 1 Then 'Relai 1 relai
                Dim UC3 As New UC_SearchMod
                UC3.Label1.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(Index_rel1).Name
                Form1.Get_GZ_Type(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(Index_rel1).MAC, R_String, R_int)
                UC3.PictureBox1.Image = Form1.ImageListRelai.Images(R_int)
                UC3.PictureBox3.Image = My.Resources.Search_Wave2
                UC3.PictureBox2.Image = My.Resources.Search_Wave1
                If RSSI2 > 32 Then RSSI2 = 32
                UC3.Label3.Text = String.Format("{0} dBm", -90 + (3 * (RSSI2 - 1)))
                FlowLayoutPanel1.Controls.Add(UC3)

                Dim UC2 As New UC_SearchMod
                UC2.Label1.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Name
                Form1.Get_GZ_Type(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).MAC, R_String, R_int)
                UC2.PictureBox1.Image = Form1.ImageListRelai.Images(R_int)
                UC2.PictureBox3.Image = My.Resources.Search_Wave2
                UC2.Label3.Text = ""
                FlowLayoutPanel1.Controls.Add(UC2)


            ElseIf Search_Relais_Count = 2 Then 'Relai 2 relais
                Dim UC31 As New UC_SearchMod
                UC31.Label1.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(Index_rel1).Name
                Form1.Get_GZ_Type(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(Index_rel1).MAC, R_String, R_int)
                UC31.PictureBox1.Image = Form1.ImageListRelai.Images(R_int)
                UC31.PictureBox3.Image = My.Resources.Search_Wave2
                UC31.PictureBox2.Image = My.Resources.Search_Wave1
                If RSSI2 > 32 Then RSSI2 = 32
                UC31.Label3.Text = String.Format("{0} dBm", -90 + (3 * (RSSI2 - 1)))
                FlowLayoutPanel1.Controls.Add(UC31)

                Dim UC32 As New UC_SearchMod
                UC32.Label1.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(Index_rel2).Name
                Form1.Get_GZ_Type(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(Index_rel2).MAC, R_String, R_int)
                UC32.PictureBox1.Image = Form1.ImageListRelai.Images(R_int)
                UC32.PictureBox3.Image = My.Resources.Search_Wave2
                UC32.PictureBox2.Image = My.Resources.Search_Wave1
                ' In two-relay mode RSSI3 belongs to the second relay hop. It is read from reply
                ' byte 18.
                If RSSI3 > 32 Then RSSI3 = 32
                UC32.Label3.Text = String.Format("{0} dBm", -90 + (3 * (RSSI3 - 1)))
                FlowLayoutPanel1.Controls.Add(UC32)

                Dim UC2 As New UC_SearchMod
                UC2.Label1.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Name
                Form1.Get_GZ_Type(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).MAC, R_String, R_int)
                UC2.PictureBox1.Image = Form1.ImageListRelai.Images(R_int)
                UC2.PictureBox3.Image = My.Resources.Search_Wave2
                UC2.Label3.Text = ""
                FlowLayoutPanel1.Controls.Add(UC2)

            End If
        End If

    End Sub
#End Region

#Region "Gestion des 3 modes de recherche"
    ''' <summary>
    ''' First stage. It sends direct status frames and counts successful replies. After 30 of them
    ''' the search succeeds with no relay. Search_GZ returns 1 only for a reply with code 80 and
    ''' byte 17 equal to 1, so each such reply counts as a miss. Over 15 misses, the search moves to
    ''' the one-relay stage when the group has more than one module. Otherwise it ends, and counts
    ''' as a success if at least one direct reply came back.
    ''' </summary>
    Sub Gerer_Mode_Direct()

        Dim Err As Integer

        Search_Relais_Count = 0 '0 relais

        Err = Search_GZ()

        If Err = 0 Then  ' Réception OK
            Search_Step = Search_Step + 1
            If Search_Step = 30 Then
                Search_Result = True
                Search_Mode = 4
            End If
        ElseIf Err = 1 Then  ' Pas de réponse
            Search_Err_Count = Search_Err_Count + 1
            If Search_Err_Count > 15 Then
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 1 Then
                    Search_Err_Count = 0
                    Search_Relais_Count = 1
                    Search_Mode = 1
                    Search_Step = 0
                    L_Status.Text = LG_Search_R1(LG_Sel)
                Else
                    Search_Mode = 4
                    If Search_Step > 0 Then
                        Search_Result = True
                    Else
                        Search_Result = False
                    End If
                End If
            End If
        ElseIf Err = 2 Then  ' Pas de connexion
            ' Err 2 means the last of the 5 attempts in Search_GZ got no reply or could not
            ' connect. Later stages end the search in the same way.
            Search_Mode = 4
            Search_Result = False
        End If

    End Sub
    ''' <summary>
    ''' Sends relay-search frames (Cmd_Search_Statut_GZ, since Search_Relais_Count is now 1). A
    ''' single good reply means Search_GZ has already stored the relay index on the module. Control
    ''' then passes to the link test in mode 3 with fresh counters.
    ''' </summary>
    Sub Gerer_Mode_1Relais()
        Dim Err As Integer

        Err = Search_GZ()

        If Err = 0 Then  ' Réception OK
            Search_Mode = 3
            Search_Err_Count = 0
            Search_Step = 0

        ElseIf Err = 1 Then  ' Pas de réponse
            Search_Err_Count = Search_Err_Count + 1
            ' Equality is tested, so exactly the fourth miss triggers the switch. The counter is
            ' reset on the switch, so it cannot run past the limit unnoticed.
            If Search_Err_Count = 4 Then
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 1 Then
                    Search_Err_Count = 0
                    Search_Relais_Count = 2
                    Search_Mode = 2
                    L_Status.Text = LG_Search_R2(LG_Sel)
                Else
                    Search_Mode = 4
                    Search_Result = True
                End If
            End If
        ElseIf Err = 2 Then  ' Pas de connexion
            Search_Mode = 4
            Search_Result = False
        End If

    End Sub
    ''' <summary>
    ''' Last relay stage. A good reply leads to the link test, as in one-relay mode, while 6 misses
    ''' end the search as a failure.
    ''' </summary>
    Sub Gerer_Mode_2Relais()

        Dim Err As Integer

        Err = Search_GZ()

        If Err = 0 Then  ' Réception OK
            Search_Mode = 3
            Search_Err_Count = 0
            Search_Step = 0

        ElseIf Err = 1 Then  ' Pas de réponse
            Search_Err_Count = Search_Err_Count + 1
            If Search_Err_Count = 6 Then
                Search_Mode = 4
                Search_Result = False
            End If
        ElseIf Err = 2 Then  ' Pas de connexion
            Search_Mode = 4
            Search_Result = False
        End If

    End Sub
    ''' <summary>
    ''' Confirms a route found by a relay stage. Because Search_Mode is 3, Search_GZ sends direct
    ''' status frames, and LAN_Get_Statut_GZ includes the relay MACs stored by the previous stage.
    ''' It needs 30 good replies; more than 20 misses fail.
    ''' </summary>
    Sub Gerer_Test_Com()

        Dim Err As Integer

        Err = Search_GZ()
        If Err = 0 Then  ' Réception OK
            Search_Step = Search_Step + 1
            If Search_Step = 30 Then
                Search_Result = True
                Search_Mode = 4
            End If
        ElseIf Err = 1 Then  ' Pas de réponse
            Search_Err_Count = Search_Err_Count + 1
            If Search_Err_Count > 20 Then
                Search_Result = False
                Search_Mode = 4
            End If

        ElseIf Err = 2 Then  ' Pas de connexion
            Search_Mode = 4
            Search_Result = False
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Restores the repeater indices in both branches, so a cancelled search leaves the route as it
    ''' was before the dialog opened.
    ''' </summary>
    Private Sub But_Annuler_Click(sender As Object, e As EventArgs) Handles But_Annuler.Click

        ' While a frame is awaited the flag breaks the wait loop in Search_GZ, which then closes
        ' the dialog.
        If Send_Pending Then
            AnnulerSearchRelais = True
        Else
            Timer1.Stop()
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind = Index_rel1_Mem
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF2_ind = Index_rel2_Mem

    End Sub

#Region "Commande de recherche de la GZ"
    ''' <summary>
    ''' Sends one request and returns 0 when a reply was parsed, 1 for a code-80 reply with byte 17
    ''' equal to 1, and 2 when no reply came or a code-80 reply has another byte-17 value. Any other
    ''' reply code also returns 0, because Err starts at 0. Send_Pending stays True for the whole
    ''' call so Cancel knows a wait is in progress.
    ''' </summary>
    Function Search_GZ() As Integer '0=OK, 1=NotOK, 2=NotConnected
        Dim R As Boolean = True
        Dim Err As Integer
        Err = 0
        Send_Pending = True
        Dim GZ_IP As String
        Dim Rep_nb As Integer
        ' Bit 0 of the entry's Flags picks the remote address over the group's local IP. IPType
        ' records which one was used, so error messages can tell local from remote.
        If (RGZ(ResGZ_sel).Flags And 1) = 0 Then
            GZ_IP = RGZ(ResGZ_sel).Groups(GroupGZ_sel).IP
            IPType = 0
        Else
            GZ_IP = RGZ(ResGZ_sel).IP_Distante
            IPType = 1
        End If

        Rep_nb = 5

        ' The all-zero address skips sending entirely. Comm_Result stays 1, which takes the
        ' no-reply branch below and returns 2.
        If GZ_IP = "0.0.0.0" Then
            R = False
            Comm_Result = 1
        Else
            ' Up to 5 attempts. The loop only leaves early on reply codes 89, 85 or 91. With any
            ' other result the last attempt's Comm_Result decides the outcome below.
            For i = 1 To Rep_nb

                ' Preset so that an attempt skipped because the worker is busy is treated as
                ' failed.
                Comm_Result = 1

                If BackgroundWorker1.IsBusy <> True Then
                    ' The value -1 marks an answer still pending. BW1_RunWorkerCompleted replaces
                    ' it with the worker's Result (0, 2 or 3).
                    Comm_Result = -1

                    ' Direct searches and the link test send the status frame built from stored
                    ' relays. Relay stages send the relay-search command instead.
                    If Search_Relais_Count = 0 Or Search_Mode = 3 Then  'Direct
                        LAN_Get_Statut_GZ(GZ_IP, ResGZ_sel, GroupGZ_sel, GZ_sel)
                    Else
                        Cmd_Search_Statut_GZ(GZ_IP, ResGZ_sel, GroupGZ_sel, GZ_sel)
                    End If

                    ' The reply arrives through RunWorkerCompleted, which runs on the UI thread.
                    ' DoEvents must keep pumping messages here, or Comm_Result would stay -1 for
                    ' good. Cancel sets AnnulerSearchRelais, which ends the search without
                    ' parsing and closes the dialog.
                    Do
                        Application.DoEvents()
                        ' Checking Comm_Result before the cancel flag means a reply that arrives
                        ' together with a cancel request is still processed.
                        If Comm_Result <> -1 Then Exit Do
                        If AnnulerSearchRelais = True Then
                            AnnulerSearchRelais = False
                            Send_Pending = False
                            DialogResult = Windows.Forms.DialogResult.Cancel
                            Return 2
                        End If
                    Loop

                    If Comm_Result = 0 Then   ' Réception OK
                        ' Reply byte 1 holds the reply code. These three codes carry usable data,
                        ' so the remaining attempts are skipped.
                        If ((Comm_Lan.RX_Buf(1) = 89) Or (Comm_Lan.RX_Buf(1) = 85)) Or (Comm_Lan.RX_Buf(1) = 91) Then
                            'Réception de la trame OK
                            'Sauf si un seul relai ou direct, le relai ou la GZ peuvent répondre ultérieurement
                            GoTo SortieFor
                        ElseIf Comm_Lan.RX_Buf(1) = 80 Then
                            'Commande bien reçue mais GZ non connecté à internet car il devrait renvoyé un statut 2
                            If Comm_Lan.RX_Buf(9 + 8) <> 1 Then   ' GZ situé sur une IP privée
                                If IPType = 0 Then
                                    L_Status.Text = LG_Connexion_LAN_Err(LG_Sel)
                                    L_Status.ForeColor = Color.Red
                                Else
                                    L_Status.Text = LG_Connexion_WAN_Err(LG_Sel)
                                    L_Status.ForeColor = Color.Red
                                End If
                            End If
                        End If
                    Else  ' Réception NOK
                        If IPType = 0 Then
                            L_Status.Text = LG_Connexion_LAN_Err(LG_Sel)
                            L_Status.ForeColor = Color.Red
                        Else
                            L_Status.Text = LG_Connexion_WAN_Err(LG_Sel)
                            L_Status.ForeColor = Color.Red
                        End If
                    End If
                Else
                    ' A busy worker still holds a previous request. The thread waits half a second
                    ' and tries again on the next pass.
                    R = False
                    Threading.Thread.Sleep(500)
                End If
                ' Thread.Sleep runs on the UI thread, so the form is unresponsive for these pauses
                ' between attempts.
                Threading.Thread.Sleep(75)

            Next
SortieFor:
        End If

        If Comm_Result = 0 Then  ' Réception OK


            If (Comm_Lan.RX_Buf(1) = 85) Or (Comm_Lan.RX_Buf(1) = 91) Then
                ' Raw signal bytes are valid from 32 to 63 and are stored offset by 32, giving
                ' 0..31. Anything else becomes 0. For example, a raw 40 becomes 8.
                RSSI = Comm_Lan.RX_Buf(17)
                If (RSSI < 32) Or (RSSI > 63) Then
                    RSSI = 0
                Else
                    RSSI = RSSI - 32
                End If
                Err = 0
            ElseIf Comm_Lan.RX_Buf(1) = 89 Then

                ' Relay 1's MAC comes from bytes 6..9, least significant first. If byte 9 equals
                ' &H9E, only bytes 6..8 are used, on top of the first fixed base; otherwise all
                ' four bytes are added to the second base. For example, bytes 6..8 = 01 02 03 give
                ' low bits &H030201. Bytes 10..13 give relay 2 the same way.
                If Comm_Lan.RX_Buf(9) = &H9E Then
                    MAC_rel1 = &HDCAD9E000000UL + CULng(CLng(Comm_Lan.RX_Buf(6)) Or CLng(Comm_Lan.RX_Buf(7)) << 8 Or CLng(Comm_Lan.RX_Buf(8)) << 16)
                Else
                    MAC_rel1 = &H300000000000UL + CULng(CLng(Comm_Lan.RX_Buf(6)) Or CLng(Comm_Lan.RX_Buf(7)) << 8 Or CLng(Comm_Lan.RX_Buf(8)) << 16 Or CLng(Comm_Lan.RX_Buf(9)) << 24)
                End If

                If Comm_Lan.RX_Buf(13) = &H9E Then
                    MAC_rel2 = &HDCAD9E000000UL + CULng(CLng(Comm_Lan.RX_Buf(10)) Or CLng(Comm_Lan.RX_Buf(11)) << 8 Or CLng(Comm_Lan.RX_Buf(12)) << 16)
                Else
                    MAC_rel2 = &H300000000000UL + CULng(CLng(Comm_Lan.RX_Buf(10)) Or CLng(Comm_Lan.RX_Buf(11)) << 8 Or CLng(Comm_Lan.RX_Buf(12)) << 16 Or CLng(Comm_Lan.RX_Buf(13)) << 24)
                End If


                RSSI1 = Comm_Lan.RX_Buf(16)
                If (RSSI1 < 32) Or (RSSI1 > 63) Then
                    RSSI1 = 0
                Else
                    RSSI1 = RSSI1 - 32
                End If


                RSSI2 = Comm_Lan.RX_Buf(17)
                If (RSSI2 < 32) Or (RSSI2 > 63) Then
                    RSSI2 = 0
                Else
                    RSSI2 = RSSI2 - 32
                End If

                RSSI3 = Comm_Lan.RX_Buf(18)
                If (RSSI3 < 32) Or (RSSI3 > 63) Then
                    RSSI3 = 0
                Else
                    RSSI3 = RSSI3 - 32
                End If

                ' The found index is written straight onto the module. LAN_Get_Statut_GZ then
                ' routes the link-test frames through this relay, and Cancel puts back the saved
                ' value.
                Index_rel1 = Get_Module_Index(MAC_rel1)
                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind = Index_rel1

                Index_rel2 = 0

                ' The second relay is only resolved in two-relay mode. Otherwise Index_rel2 stays
                ' 0, so Afficher_Resultat cannot report it as unknown.
                If Search_Relais_Count = 2 Then
                    Index_rel2 = Get_Module_Index(MAC_rel2)
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF2_ind = Index_rel2
                End If
                Err = 0   'OK

            ElseIf Comm_Lan.RX_Buf(1) = 80 Then
                If Comm_Lan.RX_Buf(9 + 8) = 1 Then
                    'GZ connectée à internet directement
                    'C'est pas possible, on affiche les statuts
                    'Si recherche avec compteur on affiche le résultat
                    Err = 1  ' Pas de réponse

                Else  'Faut passer à l'ip Wan
                    If IPType = 0 Then
                        L_Status.Text = LG_Connexion_LAN_Err(LG_Sel)
                        L_Status.ForeColor = Color.Red
                        Err = 2  ' Pas de connexion
                    Else
                        L_Status.Text = LG_Connexion_WAN_Err(LG_Sel)
                        L_Status.ForeColor = Color.Red
                        Err = 2  ' Pas de connexion
                    End If
                End If
            End If
            L_Status.Refresh()
            Send_Pending = False

        Else   '  Réception NOK
            If IPType = 0 Then
                L_Status.Text = LG_Connexion_LAN_Err(LG_Sel)
                L_Status.ForeColor = Color.Red
                L_Status.Refresh()
                Send_Pending = False
                'Erreur : "Connexion LAN  impossible. Passez par internet"
                Search_GZ = 2 'Pas de connexion

            Else
                L_Status.Text = LG_Connexion_WAN_Err(LG_Sel)
                L_Status.ForeColor = Color.Red
                L_Status.Refresh()
                Send_Pending = False
                'Erreur : "Connexion internet impossible. Passez par LAN"
                Search_GZ = 2 'Pas de connexion
            End If
            Exit Function
        End If

        Search_GZ = Err

    End Function
    ''' <summary>
    ''' Builds the 31-byte relay-search frame. Bytes 0..1 are 16 and 14, bytes 2..5 are the low 4
    ''' bytes of the module's MAC, byte 6 is the frame counter, byte 7 the relay count, byte 8 the
    ''' group's module count, bytes 9..25 are zero and byte 26 is 255. Then come the checksum, 16
    ''' and 255. It only starts the worker; Search_GZ waits for the answer.
    ''' </summary>
    Sub Cmd_Search_Statut_GZ(IP As String, R As Integer, G As Integer, Z As Integer)
        Dim MAC As ULong
        Dim CRC16 As UInt16

        MAC = RGZ(R).Groups(G).Priz(Z).MAC

        Comm_Lan.IP = IP
        Comm_Lan.Port = RGZ(R).Groups(G).Port

        Comm_Lan.TX_Buf(0) = 16
        Comm_Lan.TX_Buf(1) = 14

        Comm_Lan.TX_Buf(2) = MAC And &HFF
        Comm_Lan.TX_Buf(3) = (MAC >> 8) And &HFF
        Comm_Lan.TX_Buf(4) = (MAC >> 16) And &HFF
        Comm_Lan.TX_Buf(5) = (MAC >> 24) And &HFF

        'Numero de trame
        LAN_trame_Count = LAN_trame_Count + 1
        Comm_Lan.TX_Buf(6) = LAN_trame_Count
        Comm_Lan.TX_Buf(7) = Search_Relais_Count '0=Direct, 1=1Relai, 2=2Relais
        Comm_Lan.TX_Buf(8) = RGZ(R).Groups(G).Priz_Count  'Nombre de Relai à tester
        'Relais connus: Direct si 0 relai
        Comm_Lan.TX_Buf(9) = 0
        Comm_Lan.TX_Buf(10) = 0
        Comm_Lan.TX_Buf(11) = 0
        Comm_Lan.TX_Buf(12) = 0
        Comm_Lan.TX_Buf(13) = 0
        Comm_Lan.TX_Buf(14) = 0
        Comm_Lan.TX_Buf(15) = 0
        Comm_Lan.TX_Buf(16) = 0

        Comm_Lan.TX_Buf(17) = 0
        Comm_Lan.TX_Buf(18) = 0
        Comm_Lan.TX_Buf(19) = 0
        Comm_Lan.TX_Buf(20) = 0
        Comm_Lan.TX_Buf(21) = 0
        Comm_Lan.TX_Buf(22) = 0
        Comm_Lan.TX_Buf(23) = 0
        Comm_Lan.TX_Buf(24) = 0
        Comm_Lan.TX_Buf(25) = 0
        Comm_Lan.TX_Buf(26) = 255

        ' The checksum is 65535 minus the byte sum over 2..26, stored low byte first. For example,
        ' a sum of 300 gives 65235 = &HFED3, written as &HD3, &HFE. After the loop i is 27, so the
        ' checksum lands in bytes 27..28 and the total size is 31.
        CRC16 = 0
        Dim i As Integer
        For i = 2 To 26
            CRC16 = CRC16 + Comm_Lan.TX_Buf(i)
        Next

        CRC16 = 65535 - CRC16

        Comm_Lan.TX_Buf(i + 0) = CRC16 And &HFF
        Comm_Lan.TX_Buf(i + 1) = (CRC16 >> 8) And &HFF

        Comm_Lan.TX_Buf(i + 2) = 16
        Comm_Lan.TX_Buf(i + 3) = 255

        Comm_Lan.TX_Size = i + 4
        Comm_Lan.RX_Size = 0
        Comm_Lan.Result = -1  ' Aucune reponse recue
        BackgroundWorker1.RunWorkerAsync(Comm_Lan)

    End Sub
    ''' <summary>
    ''' Builds the 22-byte status frame. Bytes 2..5 hold the module's MAC, 6..9 and 10..13 the MACs
    ''' of the stored relays, 15 the frame counter, and 14, 16 and 17 stay zero. The checksum over
    ''' bytes 2..17 sits in 18..19 and is followed by 16 and 255, as in Cmd_Search_Statut_GZ.
    ''' </summary>
    Sub LAN_Get_Statut_GZ(IP As String, R As Integer, G As Integer, Z As Integer)
        Dim MAC_GZ, MAC_rel1, MAC_rel2 As ULong
        Dim CRC16 As UInt16

        MAC_GZ = RGZ(R).Groups(G).Priz(Z).MAC

        MAC_rel1 = 0
        MAC_rel2 = 0
        ' A relay MAC is only sent when its index lies between 1 and Priz_Count − 1. Relay 2 also
        ' needs a valid relay 1. Otherwise zeros are sent, which is what a direct search uses.
        If (RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0) AndAlso (RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count) Then
            MAC_rel1 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC
            If (RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0) AndAlso (RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < RGZ(R).Groups(G).Priz_Count) Then
                MAC_rel2 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC
            End If
        End If

        Comm_Lan.IP = IP
        Comm_Lan.Port = RGZ(R).Groups(G).Port

        Comm_Lan.TX_Buf(0) = 16
        Comm_Lan.TX_Buf(1) = 12

        Comm_Lan.TX_Buf(2) = MAC_GZ And &HFF
        Comm_Lan.TX_Buf(3) = (MAC_GZ >> 8) And &HFF
        Comm_Lan.TX_Buf(4) = (MAC_GZ >> 16) And &HFF
        Comm_Lan.TX_Buf(5) = (MAC_GZ >> 24) And &HFF

        Comm_Lan.TX_Buf(6) = MAC_rel1 And &HFF
        Comm_Lan.TX_Buf(7) = (MAC_rel1 >> 8) And &HFF
        Comm_Lan.TX_Buf(8) = (MAC_rel1 >> 16) And &HFF
        Comm_Lan.TX_Buf(9) = (MAC_rel1 >> 24) And &HFF

        Comm_Lan.TX_Buf(10) = MAC_rel2 And &HFF
        Comm_Lan.TX_Buf(11) = (MAC_rel2 >> 8) And &HFF
        Comm_Lan.TX_Buf(12) = (MAC_rel2 >> 16) And &HFF
        Comm_Lan.TX_Buf(13) = (MAC_rel2 >> 24) And &HFF
        Comm_Lan.TX_Buf(14) = 0 'Pour incrémenter par console
        'last_frame_ID
        LAN_trame_Count = LAN_trame_Count + 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count
        Comm_Lan.TX_Buf(16) = 0 '16 bit haut
        Comm_Lan.TX_Buf(17) = 0 '16bit bas


        CRC16 = 0
        Dim i As Integer
        For i = 2 To 17
            CRC16 = CRC16 + Comm_Lan.TX_Buf(i)
        Next

        CRC16 = 65535 - CRC16

        Comm_Lan.TX_Buf(i + 0) = CRC16 And &HFF
        Comm_Lan.TX_Buf(i + 1) = (CRC16 >> 8) And &HFF

        Comm_Lan.TX_Buf(i + 2) = 16
        Comm_Lan.TX_Buf(i + 3) = 255

        Comm_Lan.TX_Size = i + 4
        Comm_Lan.RX_Size = 0
        Comm_Lan.Result = -1  ' Aucune reponse recue
        BackgroundWorker1.RunWorkerAsync(Comm_Lan)

    End Sub
#End Region

#Region "Envoyer et recevoir UDP"
    ''' <summary>
    ''' Runs off the UI thread on its own copy of the request. Result is 2 for an unparsable IP or a
    ''' connect/send failure, 3 when nothing arrives within TimeOutSocket, and 0 when a datagram is
    ''' received. RX_Size holds that datagram's length.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim Worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        Dim Comm_Lan_Th As New STR_Comm

        Comm_Lan_Th = DirectCast(e.Argument, STR_Comm)

        ' A TX_Size of 0 sends nothing and reports success. BW1_RunWorkerCompleted clears TX_Size
        ' after each exchange.
        If Comm_Lan_Th.TX_Size > 0 Then
            Dim ipep As IPEndPoint
            Dim s As Socket
            Dim ipaddr As IPAddress
            Dim r As Integer

            If Not IPAddress.TryParse(Comm_Lan_Th.IP, ipaddr) Then
                Comm_Lan_Th.Result = 2
                e.Result = Comm_Lan_Th
                Exit Sub
            End If
            ipep = New IPEndPoint(ipaddr, Comm_Lan_Th.Port)

            s = New Socket(ipep.AddressFamily, SocketType.Dgram, ProtocolType.Udp)
            s.ReceiveTimeout = TimeOutSocket
            s.SendTimeout = TimeOutSocket

            Try
                s.Connect(ipep)
                r = s.Send(Comm_Lan_Th.TX_Buf, 0, Comm_Lan_Th.TX_Size, SocketFlags.None)
                Try
                    Comm_Lan_Th.RX_Size = s.Receive(Comm_Lan_Th.RX_Buf)
                    Comm_Lan_Th.Result = 0
                Catch ex As Exception
                    Comm_Lan_Th.Result = 3
                End Try
            Catch ex As Exception
                Comm_Lan_Th.Result = 2
            End Try

            s.Close()
            s.Dispose()

        Else
            Comm_Lan_Th.Result = 0
        End If

        e.Result = Comm_Lan_Th
    End Sub
    Private Sub BW1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ' Runs on the UI thread. Copying the result into Comm_Lan and Comm_Result is what ends the
        ' wait loop in Search_GZ.
        Comm_Lan = DirectCast(e.Result, STR_Comm)
        Comm_Result = Comm_Lan.Result
        Comm_Lan.TX_Size = 0  '19/05/2014
    End Sub
#End Region

#Region "Rechercher le module dans la table des modules"
    ''' <summary>
    ''' Returns the position of the module with this MAC, skipping the selected module itself. It
    ''' returns -1 when no other module matches or the group has only one module.
    ''' </summary>
    Function Get_Module_Index(mac As ULong) As Integer
        Get_Module_Index = -1
        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 1 Then
            For i As Integer = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).MAC = mac Then
                    If i <> GZ_sel Then
                        Return i
                    End If
                End If
            Next
        End If
    End Function
#End Region

    ''' <summary>
    ''' With a result it closes with OK, keeping the repeater indices written by Search_GZ.
    ''' Otherwise it acts as Retry: it clears the indices and restarts the direct stage with all
    ''' counters reset.
    ''' </summary>
    Private Sub But_Ok_Click(sender As Object, e As EventArgs) Handles But_Ok.Click
        If Search_Result = True Then
            DialogResult = Windows.Forms.DialogResult.OK
        Else

            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind = 0
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF2_ind = 0
            L_Status.Text = LG_Search_Direct(LG_Sel)
            L_Status.ForeColor = Color.White

            Search_Relais_Count = 0
            Search_Mode = 0
            Search_Step = 0
            Search_Err_Count = 0
            Search_Result = False
            But_Rel1.Enabled = False
            But_Rel2.Enabled = False
            But_Ok.Enabled = False
            FlowLayoutPanel1.Controls.Clear()
            ProgressBar1.Style = ProgressBarStyle.Marquee
            Timer1.Start()

        End If
    End Sub
    ''' <summary>
    ''' Request and reply state for one UDP exchange. It is passed to BackgroundWorker1 and returned
    ''' through e.Result, then stored back in Comm_Lan.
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
    ''' Toggles OptionsPlus and swaps the arrow image. Both the button and its label share this
    ''' handler.
    ''' </summary>
    Private Sub But_GZ_Params_Plus_Click(sender As Object, e As EventArgs) Handles But_GZ_Params_Plus.Click, L_But_GZ_Params_Plus.Click
        If OptionsPlus = False Then

            OptionsPlus = True
            But_GZ_Params_Plus.Image = My.Resources.FlecheHaut
        Else
            OptionsPlus = False
            But_GZ_Params_Plus.Image = My.Resources.FlecheBas
        End If
    End Sub
    ''' <summary>
    ''' Holds the frame being built and the last reply received. It is replaced on each worker
    ''' completion.
    ''' </summary>
    Dim Comm_Lan As STR_Comm
    ''' <summary>
    ''' Outcome of the last exchange: -1 while waiting, 0 reply received, 1 not sent, 2 or 3
    ''' failure.
    ''' </summary>
    Dim Comm_Result As Integer
    Dim AnnulerSearchRelais As Boolean

    Dim Send_Pending As Boolean
    ''' <summary>
    ''' Number of relays in the current search (0, 1 or 2). It decides which frame Search_GZ sends
    ''' and how results are drawn.
    ''' </summary>
    Dim Search_Relais_Count As Byte
    ''' <summary>
    ''' Current state: 0 direct, 1 one relay, 2 two relays, 3 link test, 4 finished. Timer1_Tick
    ''' stops restarting the timer once it reaches 4.
    ''' </summary>
    Dim Search_Mode As Integer
    Dim Search_Step As Integer
    Dim Search_Err_Count As Integer
    Dim Search_Result As Boolean
    ''' <summary>
    ''' Signal levels stored as raw byte minus 32 (0..31): RSSI from 85/91 replies, RSSI1..3 from
    ''' bytes 16..18 of 89 replies.
    ''' </summary>
    Dim RSSI As Integer
    Dim RSSI1 As Integer
    Dim RSSI2 As Integer
    Dim RSSI3 As Integer
    ''' <summary>
    ''' Relay positions in the group's module list. A value of -1 marks a relay MAC that matched no
    ''' other module.
    ''' </summary>
    Dim Index_rel1 As Integer
    Dim Index_rel2 As Integer
    Dim Index_rel1_Mem As Integer
    Dim Index_rel2_Mem As Integer
    Dim OptionsPlus As Boolean = False
    ''' <summary>
    ''' Set to 0 for the local address and 1 for the remote one by Search_GZ.
    ''' </summary>
    Dim IPType As String
    Dim MAC_rel1 As ULong   'MAC sur 8 octets
    Dim MAC_rel2 As ULong   'MAC sur 8 octets
    Dim TimeOutSocket As Integer   '30102017   
    Dim toolTip1 As New ToolTip()

    ''' <summary>
    ''' Starts directly at the one-relay stage, skipping the direct search. Only possible after a
    ''' finished search with more than 2 modules. Stored repeater indices are cleared first so no
    ''' old route is used.
    ''' </summary>
    Private Sub But_Rel1_Click(sender As Object, e As EventArgs) Handles But_Rel1.Click
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF2_ind = 0
        L_Info.Text = LG_RF_Search_Info(LG_Sel)
        L_Info.ForeColor = Color.White
        L_Status.Text = LG_Search_R1(LG_Sel)
        L_Status.ForeColor = Color.White

        Search_Relais_Count = 1
        Search_Mode = 1
        Search_Step = 0
        Search_Err_Count = 0
        Search_Result = False

        Index_rel1 = 0
        Index_rel2 = 0

        But_Rel1.Enabled = False
        But_Rel2.Enabled = False
        But_Ok.Enabled = False
        AnnulerSearchRelais = False
        FlowLayoutPanel1.Controls.Clear()

        ProgressBar1.Style = ProgressBarStyle.Marquee
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Starts directly at the two-relay stage, in the same way as But_Rel1_Click, once a finished
    ''' search has enabled it for groups of more than 3 modules.
    ''' </summary>
    Private Sub But_Rel2_Click(sender As Object, e As EventArgs) Handles But_Rel2.Click

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF2_ind = 0
        L_Info.Text = LG_RF_Search_Info(LG_Sel)
        L_Info.ForeColor = Color.White
        L_Status.Text = LG_Search_R2(LG_Sel)
        L_Status.ForeColor = Color.White

        Search_Relais_Count = 2
        Search_Mode = 2
        Search_Step = 0
        Search_Err_Count = 0
        Search_Result = False

        Index_rel1 = 0
        Index_rel2 = 0

        But_Rel1.Enabled = False
        But_Rel2.Enabled = False
        But_Ok.Enabled = False
        AnnulerSearchRelais = False
        FlowLayoutPanel1.Controls.Clear()

        ProgressBar1.Style = ProgressBarStyle.Marquee
        Timer1.Start()
    End Sub
End Class
