Imports System.Net.Sockets
Imports System.Net
''' <summary>
''' Downloads hourly consumption records from the plugs of RGZ(R).Groups(G).Priz(Z) over UDP and
''' merges them into each Priz's Conso history; it can also take the same records from .gz4 files on
''' a USB key. Timer1 fires once after Load, and its Tick handler picks a scope from the selection
''' indexes, then calls Load_Conso and, on "OK", Update_GZ_Conso for each eligible Priz. Each
''' Load_Conso variant builds a request in Comm_Lan, hands it to BackgroundWorker1, and spins on
''' DoEvents until RunWorkerCompleted publishes Comm_Result. Its parser then fills the 960-slot ring
''' Conso and sets Conso_Date, Conso_Count and Conso_Offset, which Update_GZ_Conso reads next. All
''' of this state is shared by the form's methods, so only one request may be in flight and each
''' parse must be merged before the next Priz is read.
''' </summary>
Public Class Form_Download_Conso


    ''' <summary>
    ''' Carries one request and its reply; a copy is passed to the worker and comes back through
    ''' e.Result.
    ''' </summary>
    Public Structure STR_Comm
        Dim IP As String
        Dim Port As Integer
        Dim TX_Size As Integer
        ''' <summary>
        ''' Sized to 301 bytes in Load; the frames built here use 22, 24 or 27 of them.
        ''' </summary>
        Dim TX_Buf() As Byte
        Dim RX_Size As Integer
        ''' <summary>
        ''' Reallocated to 221 bytes before each request so that no byte of an earlier reply can be
        ''' parsed again.
        ''' </summary>
        Dim RX_Buf() As Byte
        ''' <summary>
        ''' -1 pending, 0 datagram received, 2 connect or send failed, 3 receive failed or timed
        ''' out, 4 address parse or socket creation failed.
        ''' </summary>
        Dim Result As Integer
    End Structure

    ''' <summary>
    ''' Owned by the UI thread; the loaders fill it, and BW1_RunWorkerCompleted overwrites it with
    ''' the worker's copy.
    ''' </summary>
    Dim Comm_Lan As STR_Comm
    ''' <summary>
    ''' Loaders set it to -1 before a request and spin until the completion handler replaces it; 1
    ''' marks "worker busy, nothing sent".
    ''' </summary>
    Dim Comm_Result As Integer

    ''' <summary>
    ''' Set by the cancel button or Escape and polled inside every wait loop, which then returns
    ''' "CANCELED".
    ''' </summary>
    Dim AnnulerDownLoad As Boolean
    ''' <summary>
    ''' Ring of 960 hourly records (indexes 0 to 959) that every parser writes and Update_GZ_Conso
    ''' reads newest-first from Conso_Offset.
    ''' </summary>
    Dim Conso(959) As Str_Energy
    ''' <summary>
    ''' Number of valid hours in the ring (capped at 960), the ring index of the newest hour, and
    ''' the date of that hour as used by Update_GZ_Conso.
    ''' </summary>
    Dim Conso_Count As Integer
    Dim Conso_Offset As Integer
    Dim Conso_Date As Integer
    ''' <summary>
    ''' Becomes 1 when any Priz fails; the dialog then stays open showing the error instead of
    ''' closing with OK.
    ''' </summary>
    Dim Collecte As Integer
    ''' <summary>
    ''' Resets the per-session state and starts Timer1, so the download begins only after the form
    ''' has been shown.
    ''' </summary>
    Private Sub Form_Download_Conso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        Me.Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        Me.Width = Panel_Header.Width

        L_Title.Text = Intercaler_Espaces(LG_DlConso_Title(LG_Sel))
        But_Annuler.Text = LG_Cancel(LG_Sel)
        L_Status.ForeColor = Color.White
        L_Status.Text = ""
        AnnulerDownLoad = False
        ' Fresh buffers for the first request; each Read_* method reallocates RX_Buf again.
        ReDim Comm_Lan.RX_Buf(220)
        ReDim Comm_Lan.TX_Buf(300)
        ProgressBar1.Value = 0

        ' A stored last-download stamp later than now means the clock reads earlier than at that
        ' download; answering No leaves the form open without starting Timer1.
        If Conso_date_Last_Donwload > DateTime.Now.Ticks Then
            If MsgBox(LG_Conso_Date_Error(LG_Sel), vbYesNo + MsgBoxStyle.Critical) = MsgBoxResult.No Then Exit Sub
        End If
        Conso_date_Last_Donwload = DateTime.Now.Ticks
        ' DATEVALID counts device replies whose date disagreed with the PC clock in this session;
        ' VISUDATE makes Update_GZ_Conso flag the configuration upload only once.
        DATEVALID = 0

        VISUDATE = False
        saved_Conso_Date = 0
        Collecte = 0
        T_Log_conso_hs.Text = ""
        T_Log_conso_hs.Refresh()
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Runs once (the timer is stopped first) and takes the first selection index that is &gt;= 0:
    ''' single Priz, then location, then group, then the whole RGZ entry.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim status As String
        Timer1.Stop()
        If GZConso_sel >= 0 Then
            ' Bit value 2 of Param1 on Priz(0) skips the whole group; the same bit on a Priz skips
            ' that Priz, and Load_Conso returns "ERR_HS" for it.
            If (RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(0).Param1 And 2) = 0 Then
                If (RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Param1 And 2) = 0 Then
                    status = Load_Conso(ResGZConso_sel, GroupGZConso_sel, GZConso_sel)
                    If status = "OK" Then
                        Update_GZ_Conso(ResGZConso_sel, GroupGZConso_sel, GZConso_sel)
                    Else
                        T_Log_conso_hs.Text += LG_Err_Master(LG_Sel) + RGZ(ResGZConso_sel).Name + "/" + RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Name + "/" + RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Name + vbNewLine
                        T_Log_conso_hs.Refresh()
                        Collecte = 1
                    End If
                    ProgressBar1.Value = 1
                    ProgressBar1.Refresh()
                End If
                ProgressBar1.Maximum = 1
            End If

        ElseIf LocGZConso_Sel >= 0 Then
            ' Location scope: only eligible Priz whose Location_Index (1-based, 0 for none) names
            ' the node selected in Form1.TV_GZ_Conso are downloaded.
            Dim i As Integer
            Dim j As Integer
            Dim nb_cd As Integer
            If (RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(0).Param1 And 2) = 0 Then
                If RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz_Count > 0 Then
                    For i = 0 To RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz_Count - 1
                        If (RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(i).Param1 And 2) = 0 Then
                            If RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(i).Location_Index > 0 Then
                                ' Location_Index - 1 is the index into the group's Location array.
                                If RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Location(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(i).Location_Index - 1).Name = Form1.TV_GZ_Conso.SelectedNode.Text Then
                                    nb_cd += 1
                                End If
                            End If
                        End If
                    Next
                    ' The first pass only counts eligible Priz so that ProgressBar1.Maximum
                    ' matches the number of downloads the second pass starts.
                    ProgressBar1.Maximum = nb_cd
                    For j = 0 To RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz_Count - 1
                        If ((RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(j).Param1 And 2) = 0) Then
                            If RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(j).Location_Index Then
                                If RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Location(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(j).Location_Index - 1).Name = Form1.TV_GZ_Conso.SelectedNode.Text Then
                                    status = Load_Conso(ResGZConso_sel, GroupGZConso_sel, j)
                                    If status = "OK" Then
                                        Update_GZ_Conso(ResGZConso_sel, GroupGZConso_sel, j)
                                        ProgressBar1.Value += 1
                                        ProgressBar1.Refresh()
                                    Else
                                        T_Log_conso_hs.Text += LG_Err_Master(LG_Sel) + RGZ(ResGZConso_sel).Name + "/" + RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Name + "/" + RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(j).Name + vbNewLine
                                        T_Log_conso_hs.Refresh()
                                        Collecte = 1
                                    End If
                                    ' Priz 0 failing on the master ends the group; in this scope
                                    ' that only applies when Priz 0 belongs to the selected
                                    ' location.
                                    If status = "ERR_COM_MASTER" And j = 0 Then Exit For
                                    If status = "CANCELED" Then Exit For
                                    ' An "ERR_HS" result still advances the progress bar, so the
                                    ' bar can reach the count made in the first pass.
                                    If status = "ERR_HS" Then
                                        ProgressBar1.Value += 1
                                        ProgressBar1.Refresh()
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        ElseIf GroupGZConso_Sel >= 0 Then
            ' Group scope: counts the eligible Priz for the bar, then downloads them in index
            ' order.
            If RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz_Count > 0 Then
                Dim i As Integer
                Dim j As Integer
                ' When Priz(0) has bit 2 set, j stays 0 and nothing is downloaded for the group.
                If (RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(0).Param1 And 2) = 0 Then
                    For i = 0 To RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz_Count - 1
                        If (RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(i).Param1 And 2) = 0 Then j += 1
                    Next
                End If
                ProgressBar1.Maximum = j

                If (RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(0).Param1 And 2) = 0 Then
                    For i = 0 To RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz_Count - 1
                        If (RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(i).Param1 And 2) = 0 Then
                            status = Load_Conso(ResGZConso_sel, GroupGZConso_sel, i)
                            If status = "OK" Then
                                Update_GZ_Conso(ResGZConso_sel, GroupGZConso_sel, i)
                                ProgressBar1.Value += 1
                                ProgressBar1.Refresh()
                            Else
                                T_Log_conso_hs.Text += LG_Err_Master(LG_Sel) + RGZ(ResGZConso_sel).Name + "/" + RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Name + "/" + RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(i).Name + vbNewLine
                                T_Log_conso_hs.Refresh()
                                Collecte = 1

                            End If
                            ' Index 0 is the first Priz tried, so a master failure on it skips
                            ' every later Priz of the group.
                            If status = "ERR_COM_MASTER" And i = 0 Then Exit For
                            If status = "CANCELED" Then Exit For
                        End If
                    Next
                End If
            End If
        ElseIf ResGZConso_sel >= 0 Then
            ' RGZ entry scope: the eligible Priz of every group are counted, then each group is
            ' downloaded in turn.
            If RGZ(ResGZConso_sel).Groups_Count > 0 Then
                Dim i As Integer
                Dim j As Integer
                Dim k As Integer


                For i = 0 To RGZ(ResGZConso_sel).Groups_Count - 1
                    If (RGZ(ResGZConso_sel).Groups(i).Priz(0).Param1 And 2) = 0 Then
                        For j = 0 To RGZ(ResGZConso_sel).Groups(i).Priz_Count - 1
                            If (RGZ(ResGZConso_sel).Groups(i).Priz(j).Param1 And 2) = 0 Then k += 1
                        Next
                    End If
                Next

                ProgressBar1.Maximum = k
                For i = 0 To RGZ(ResGZConso_sel).Groups_Count - 1
                    If (RGZ(ResGZConso_sel).Groups(i).Priz(0).Param1 And 2) = 0 Then
                        If RGZ(ResGZConso_sel).Groups(i).Priz_Count > 0 Then
                            For j = 0 To RGZ(ResGZConso_sel).Groups(i).Priz_Count - 1

                                If (RGZ(ResGZConso_sel).Groups(i).Priz(j).Param1 And 2) = 0 Then
                                    status = Load_Conso(ResGZConso_sel, i, j)
                                    If status = "OK" Then
                                        Update_GZ_Conso(ResGZConso_sel, i, j)
                                        ProgressBar1.Value += 1
                                        ProgressBar1.Refresh()
                                    Else
                                        T_Log_conso_hs.Text += LG_Err_Master(LG_Sel) + RGZ(ResGZConso_sel).Name + "/" + RGZ(ResGZConso_sel).Groups(i).Name + "/" + RGZ(ResGZConso_sel).Groups(i).Priz(j).Name + vbNewLine
                                        T_Log_conso_hs.Refresh()
                                        Collecte = 1

                                    End If
                                    ' "ERR_COM_MASTER" on Priz 0 only leaves the current group;
                                    ' the outer loop goes on with the next group.
                                    If status = "ERR_COM_MASTER" And j = 0 Then Exit For
                                    If status = "CANCELED" Then Exit For
                                End If
                            Next
                            ' "CANCELED" must break both loops, so status is tested again after
                            ' the inner loop.
                            If status = "CANCELED" Then Exit For
                        End If
                    End If
                Next
            End If
        End If
        ' With any failure the cancel button becomes a close button and the log stays visible;
        ' otherwise DialogResult OK closes the modal form.
        If Collecte = 1 Then
            L_Status.Text = LG_Collecte_Err(LG_Sel)
            L_Status.ForeColor = Color.Red
            L_Status.Refresh()
            But_Annuler.Enabled = True
            But_Annuler.Text = LG_Close(LG_Sel)
        Else
            Me.DialogResult = DialogResult.OK
        End If
        AnnulerDownLoad = False

    End Sub
    ''' <summary>
    ''' Picks the protocol: Type 10 uses the one-hour-per-request exchange, Hi_Firmware below 3 the
    ''' 96-hour block exchange, and any other the 8-hour chunk exchange.
    ''' </summary>
    Public Function Load_Conso(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer) As String
        If RGZ(R).Groups(G).Priz(Z).Type = 10 Then
            Return Load_Conso_TPH(R, G, Z)
        ElseIf RGZ(R).Groups(G).Priz(Z).Hi_Firmware < 3 Then
            Return Load_Conso_Monophase(R, G, Z)
        Else
            Return Load_Conso_Monophase_4x(R, G, Z)
        End If
    End Function
    ''' <summary>
    ''' Reads the whole 960-slot ring as 10 blocks of 96 hours (addresses 0, 96, ..., 864), retrying
    ''' each block up to Nb_Repeat times, and returns "OK" or an error text for Timer1_Tick.
    ''' </summary>
    Public Function Load_Conso_Monophase(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer) As String
        Dim IP As String
        Dim Is_Phase As Boolean
        Dim errcode As Integer
        Dim GZFlag As Integer
        Dim Nb_Repeat As Integer
        Dim i As Integer
        Dim j As Integer
        Dim lan_repeat As Boolean

        lan_repeat = False
        Is_Phase = ((RGZ(R).Flags) And 1) <> 0
        ' Priz 0 gets 5 tries before the address fallback is tried; the others get 20 tries and
        ' have no fallback.
        If Z = 0 Then
            Nb_Repeat = 5
        Else
            Nb_Repeat = 20
        End If
        L_Status.Text = LG_DLCONSO(LG_Sel) + RGZ(R).Groups(G).Priz(Z).Name + "..."
        L_Status.Refresh()

        ' Bit value 1 of RGZ(R).Flags selects IP_Distante over the group IP; GZFlag records which
        ' one was tried first so the fallback can take the other.
        If (RGZ(R).Flags And 1) = 0 Then
            IP = RGZ(R).Groups(G).IP
            GZFlag = 0
        Else
            IP = RGZ(R).IP_Distante
            GZFlag = 1
        End If
        If IP = "0.0.0.0" Then
            Return "ERR_COM_MASTER"
        End If
        If (RGZ(R).Groups(G).Priz(Z).Param1 And 2) Then Return "ERR_HS"

        For j = 0 To 864 Step 96
8:
            For i = 1 To Nb_Repeat
                ' 1 stays only when the worker was still busy and nothing was sent; after the
                ' retries that case ends in "ERR_SOCKET".
                Comm_Result = 1
                If Not BackgroundWorker1.IsBusy() Then

                    ' errcode starts at 1 so that a try that never parses a reply still counts as
                    ' a failure.
                    Comm_Result = -1
                    errcode = 1
                    Read_EEP(j, IP, R, G, Z)
23:
                    ' DoEvents lets RunWorkerCompleted run on this UI thread and lets a cancel
                    ' click be handled; GoTo 23 repeats until Comm_Result leaves -1.
                    System.Windows.Forms.Application.DoEvents()
                    If AnnulerDownLoad Then
                        Return "CANCELED"
                    End If
                    If Comm_Result = -1 Then GoTo 23

                    ' errcode 0 exits the retry loop with i <= Nb_Repeat, and the test after the
                    ' loop relies on that to tell success from exhaustion.
                    If Comm_Result = 0 Then
                        errcode = Read_EEP_Values(j)
                        Select Case errcode
                            Case 0
                                Exit For
                            ' Code 1 (reply for another command or device) is retried without a
                            ' log line.
                            Case 1
                            Case 2
                                T_Log_conso_hs.Text += "erreur n° suivi trame" + vbNewLine
                                T_Log_conso_hs.Refresh()
                            Case 3
                                T_Log_conso_hs.Text += "erreur reponse commande conso trame" + vbNewLine
                                T_Log_conso_hs.Refresh()
                            Case Else
                                T_Log_conso_hs.Text += "erreur inconnue" + vbNewLine
                                T_Log_conso_hs.Refresh()
                        End Select
                    End If
                Else
                    System.Threading.Thread.Sleep(500)
                End If
                System.Threading.Thread.Sleep(50)

            Next i
            ' After all tries for Priz 0, the other address is tried once: with the group IP
            ' first, IP_Distante is used if set; otherwise the group IP is used. GoTo 8 repeats
            ' the same block.
            If Z = 0 And (i > Nb_Repeat) And (lan_repeat = False) Then
                lan_repeat = True
                If GZFlag = 0 Then
                    If RGZ(R).IP_Distante <> "0.0.0.0" Then
                        IP = RGZ(R).IP_Distante
                        GoTo 8
                    Else
                        Return "ERR_COM_MASTER"
                    End If
                Else
                    IP = RGZ(R).Groups(G).IP
                    GoTo 8
                End If
            Else
                ' A success reached on the fallback address flips bit 1 of RGZ(R).Flags and the
                ' Form1 button image, so later downloads start with the address that answered.
                If Comm_Result = 0 Then
                    If (lan_repeat = True And i <= Nb_Repeat) Then
                        If (RGZ(R).Flags And 1) Then
                            RGZ(R).Flags = (RGZ(R).Flags And &HFFFFFFFE)
                            Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_off
                        Else
                            RGZ(R).Flags = (RGZ(R).Flags Or 1)
                            Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_o
                        End If

                        lan_repeat = False
                    End If
                    ' Comm_Result 0 with a nonzero errcode means that replies came but none
                    ' parsed, e.g. "ERR_CODE_2" when every reply had a stale frame counter.
                    If errcode Then
                        RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                        Return "ERR_CODE_" + errcode.ToString()
                    End If
                ElseIf Comm_Result = 3 Then
                    RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_COM_MASTER"
                Else
                    RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_SOCKET"
                End If
            End If
        Next j
        ' Conso_Status 2 marks a completed download, 1 a failed one.
        RGZ(R).Groups(G).Priz(Z).Conso_Status = 2
        Return "OK"
    End Function

    ''' <summary>
    ''' Merges the ring filled by the last parse into Priz(Z).Conso, which holds at most 87840
    ''' hours, oldest first, and ends at Conso_Last_GZDate. Conso_Date differences are divided by 4
    ''' to get hours, matching the quarter-hour units built in Read_EEP_Values.
    ''' </summary>
    Public Sub Update_GZ_Conso(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer)
        Dim d1 As Date
        Dim d2 As Date
        Dim New_GZCount As Integer
        Dim i As Integer
        Dim j As Integer


        ' A device date mismatch in this session marks this Priz and Priz(0) for a configuration
        ' upload (once, through VISUDATE) and records R and G in ReseauDefautPile and
        ' GroupeDefautPile.
        If DATEVALID > 0 Then
            d2 = Convert_GZDateToDate(RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate)
            d1 = Convert_GZDateToDate(saved_Conso_Date)
            ReseauDefautPile = R
            GroupeDefautPile = G
            If VISUDATE = False Then
                VISUDATE = True
                RGZ(R).Groups(G).Priz(Z).Require_Upload_Cfg = True
                RGZ(R).Groups(G).Priz(0).Require_Upload_Cfg = True
            End If
        End If
        ' A download dated before the stored last date pulls that date back, so the overwrite
        ' branch below is taken instead of growing the history.
        If Conso_Date < RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate Then
            RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate = Conso_Date
        End If

        ' Growth branch, used only when the history is not empty and time has passed; an empty
        ' history goes to the overwrite branch.
        If Conso_Date > RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate AndAlso RGZ(R).Groups(G).Priz(Z).Conso_Count > 0 Then
            ' CInt rounds to nearest; e.g. stored date 1960 and Conso_Date 2000 give (40)/4 = 10
            ' new hours, so a history of 500 grows to i = 510.
            New_GZCount = CInt((Conso_Date - RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate) / 4)
            i = RGZ(R).Groups(G).Priz(Z).Conso_Count + New_GZCount


            ' At the cap the history is shifted left by the overflow; e.g. count 87840 plus 10 new
            ' gives source index j + 10, dropping the 10 oldest hours.
            If i > 87840 Then
                i = 87840
                ReDim Preserve RGZ(R).Groups(G).Priz(Z).Conso(i - 1)
                For j = 0 To i - New_GZCount - 1
                    RGZ(R).Groups(G).Priz(Z).Conso(j) = RGZ(R).Groups(G).Priz(Z).Conso(j + RGZ(R).Groups(G).Priz(Z).Conso_Count + New_GZCount - i)
                Next j
            Else
                ReDim Preserve RGZ(R).Groups(G).Priz(Z).Conso(i - 1)
            End If
            ' New slots start with Flags_Hour 0, so hours not covered by the ring remain marked
            ' empty.
            For j = i - New_GZCount To i - 1
                RGZ(R).Groups(G).Priz(Z).Conso(j).Flags_Hour = 0
            Next
            ' The ring is copied newest-first, walking back from Conso_Offset with wrap 0 to 959;
            ' e.g. offset 3 and count 6 take slots 3, 2, 1, 0, 959, 958 into positions i-1 to i-6.
            If (Conso_Count > 0) Then
                Dim offset As Integer
                offset = Conso_Offset
                For j = 0 To Conso_Count - 1
                    ' Skips ring entries that would fall before the start of a history shorter
                    ' than Conso_Count.
                    If (i - 1 - j) >= 0 Then
                        RGZ(R).Groups(G).Priz(Z).Conso(i - 1 - j) = Conso(offset)
                        offset -= 1
                        If offset < 0 Then offset = 959
                    End If
                Next
            End If
            RGZ(R).Groups(G).Priz(Z).Conso_Count = i
            RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate = Conso_Date
        Else
            ' Overwrite branch: the history grows to Conso_Count if it is shorter, then its last
            ' Conso_Count entries are replaced from the ring.
            If (RGZ(R).Groups(G).Priz(Z).Conso_Count < Conso_Count) Then
                ReDim Preserve RGZ(R).Groups(G).Priz(Z).Conso(Conso_Count - 1)
                RGZ(R).Groups(G).Priz(Z).Conso_Count = Conso_Count
            End If
            If Conso_Count > 0 Then
                Dim offset As Integer
                offset = Conso_Offset
                For j = 0 To Conso_Count - 1
                    If RGZ(R).Groups(G).Priz(Z).Conso_Count - j - 1 >= 0 Then
                        RGZ(R).Groups(G).Priz(Z).Conso(RGZ(R).Groups(G).Priz(Z).Conso_Count - j - 1) = Conso(offset)
                        offset -= 1
                        If offset < 0 Then offset = 959
                    End If
                Next j
            End If
            ' The date is set even when Conso_Count is 0, so the next growth is measured from this
            ' download.
            RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate = Conso_Date
        End If
    End Sub

    ''' <summary>
    ''' Also serves as the close button after a failed collection; an active wait loop returns
    ''' "CANCELED" at its next DoEvents poll.
    ''' </summary>
    Private Sub But_Annuler_Click(sender As Object, e As EventArgs) Handles But_Annuler.Click
        AnnulerDownLoad = True
        Me.DialogResult = DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' Builds the 96-hour block request (command 6) for address addr and starts it on the worker;
    ''' the caller must have checked that BackgroundWorker1 is not busy.
    ''' </summary>
    Public Sub Read_EEP(ByVal addr As Integer, ByVal IP As String, ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer)
        Dim MAC_PRIZ As ULong
        Dim key As UShort
        Dim i As Integer
        MAC_PRIZ = RGZ(R).Groups(G).Priz(Z).MAC
        Comm_Lan.IP = IP
        Comm_Lan.Port = RGZ(R).Groups(G).Port
        Dim MAC_PRIZ_REP1 As ULong = 0
        Dim MAC_PRIZ_REP2 As ULong = 0
        ' Repeater indexes point into the same group; 0 or an index past Priz_Count means none,
        ' and the second repeater is used only when the first is valid. An unused repeater is sent
        ' as four zero bytes.
        If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 Then
            If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count Then
                MAC_PRIZ_REP1 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC


                If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0 Then
                    If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < RGZ(R).Groups(G).Priz_Count Then
                        MAC_PRIZ_REP2 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC

                    End If
                End If
            End If
        End If

        ReDim Comm_Lan.RX_Buf(220)
        ' Frame layout: 16, command, target MAC low 32 bits least significant first (bytes 2-5),
        ' repeater 1 (6-9), repeater 2 (10-13), 0, frame counter, addr (16-17), checksum, then 16,
        ' 255.
        Comm_Lan.TX_Buf(0) = 16
        Comm_Lan.TX_Buf(1) = 6
        Comm_Lan.TX_Buf(2) = MAC_PRIZ And &HFF&
        Comm_Lan.TX_Buf(3) = (MAC_PRIZ >> 8) And &HFF&
        Comm_Lan.TX_Buf(4) = (MAC_PRIZ >> 16) And &HFF&
        Comm_Lan.TX_Buf(5) = (MAC_PRIZ >> 24) And &HFF&

        Comm_Lan.TX_Buf(6) = MAC_PRIZ_REP1 And &HFF&
        Comm_Lan.TX_Buf(7) = (MAC_PRIZ_REP1 >> 8) And &HFF&
        Comm_Lan.TX_Buf(8) = (MAC_PRIZ_REP1 >> 16) And &HFF&
        Comm_Lan.TX_Buf(9) = (MAC_PRIZ_REP1 >> 24) And &HFF&

        Comm_Lan.TX_Buf(10) = MAC_PRIZ_REP2 And &HFF&
        Comm_Lan.TX_Buf(11) = (MAC_PRIZ_REP2 >> 8) And &HFF&
        Comm_Lan.TX_Buf(12) = (MAC_PRIZ_REP2 >> 16) And &HFF&
        Comm_Lan.TX_Buf(13) = (MAC_PRIZ_REP2 >> 24) And &HFF&

        Comm_Lan.TX_Buf(14) = 0
        ' The reply parsers compare byte 15 of the reply with LAN_trame_Count and reject a
        ' mismatch as a stale reply.
        LAN_trame_Count += 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count

        Comm_Lan.TX_Buf(16) = addr And &HFF
        Comm_Lan.TX_Buf(17) = (addr >> 8) And &HFF

        ' Byte sum of bytes 2 to 17, at most 16 x 255 = 4080, so the UShort cannot overflow; e.g.
        ' a sum of &H0123 gives key &HFEDC, sent as DC FE.
        key = 0
        For i = 2 To 17
            key = key + Comm_Lan.TX_Buf(i)
        Next i
        key = &HFFFF - key
        ' After the For loop i is 18, so the checksum goes to bytes 18-19 and TX_Size becomes 22.
        Comm_Lan.TX_Buf(i) = key And &HFF
        Comm_Lan.TX_Buf(i + 1) = (key >> 8) And &HFF

        Comm_Lan.TX_Buf(i + 2) = 16
        Comm_Lan.TX_Buf(i + 3) = 255

        Comm_Lan.TX_Size = i + 4
        Comm_Lan.RX_Size = 0
        Comm_Lan.Result = -1
        ' The structure is boxed into the worker's argument; the worker's copy returns through
        ' e.Result in BW1_RunWorkerCompleted.
        BackgroundWorker1.RunWorkerAsync(Comm_Lan)
    End Sub

    ''' <summary>
    ''' Checks a command 6 reply and unpacks its 96 hour words into Conso(addr) to Conso(addr + 95);
    ''' returns 0 on success, 1 for a foreign reply, 2 for a stale counter and 3 for a device error
    ''' or a bad offset.
    ''' </summary>
    Public Function Read_EEP_Values(ByVal addr As Integer) As Integer
        Dim i As Integer
        Dim first As New Date(2001, 1, 1)
        Dim hour_zero As Date

        With Date.Now
            hour_zero = New Date(.Year, .Month, .Day, .Hour, 0, 0, 0)
        End With
        Dim cur_GZDate As Integer
        ' 9,000,000,000 ticks of 100 ns are 900 s, so cur_GZDate counts quarter hours from
        ' 2001-01-01 to the start of the current hour.
        cur_GZDate = (hour_zero.Ticks - first.Ticks) / 9000000000


        ' Only a reply with command byte 81 that echoes the target MAC bytes 2-5 is accepted.
        If ((Comm_Lan.RX_Buf(1) = 81) AndAlso (Comm_Lan.RX_Buf(2) = Comm_Lan.TX_Buf(2)) AndAlso (Comm_Lan.RX_Buf(3) = Comm_Lan.TX_Buf(3)) AndAlso (Comm_Lan.RX_Buf(4) = Comm_Lan.TX_Buf(4)) AndAlso (Comm_Lan.RX_Buf(5) = Comm_Lan.TX_Buf(5))) Then
            If Not (Comm_Lan.RX_Buf(15) = LAN_trame_Count) Then
                Return 2
            End If
            ' A nonzero status byte 16 from the device gives code 3.
            If (Comm_Lan.RX_Buf(16) = 0) Then
                ' The 3-byte date, least significant byte first, minus 4 quarters is one hour
                ' earlier; when it differs from the PC's previous hour, DATEVALID counts it and
                ' the PC date is used, so the history stays on the PC clock.
                Conso_Date = (Comm_Lan.RX_Buf(17) Or (CInt(Comm_Lan.RX_Buf(18)) << 8) Or (CInt(Comm_Lan.RX_Buf(19)) << 16)) - 4
                If Conso_Date <> (cur_GZDate - 4) Then
                    DATEVALID += 1
                    saved_Conso_Date = Conso_Date
                    Conso_Date = cur_GZDate - 4
                Else
                    saved_Conso_Date = Conso_Date
                End If
                ' Count and offset are read with every block, so the values from the last block
                ' are the ones Update_GZ_Conso sees.
                Conso_Count = Comm_Lan.RX_Buf(20) Or (CInt(Comm_Lan.RX_Buf(21)) << 8)
                Conso_Offset = Comm_Lan.RX_Buf(22) Or (CInt(Comm_Lan.RX_Buf(23)) << 8)
                ' An offset past 959 would index outside the ring, so the reply is rejected with
                ' code 3.
                If Conso_Offset > 959 Then Return 3
                If Conso_Count > 960 Then Conso_Count = 960
                ' Words start at byte 24; the last is at bytes 214-215, inside the 221-byte
                ' buffer, and addr + 95 is at most 959.
                For i = 0 To 95
                    Dim raw_value As Integer
                    raw_value = Comm_Lan.RX_Buf(24 + 2 * i) Or (CInt(Comm_Lan.RX_Buf(24 + 2 * i + 1)) << 8)
                    ' A raw word above 16383 marks the hour as empty (Flags_Hour 0), leaving its
                    ' energy fields unchanged.
                    If raw_value > 16383 Then
                        Conso(addr + i).Flags_Hour = 0
                    Else

                        Conso(addr + i).Flags_Hour = 15
                        Conso(addr + i).Energy1.Type = (4)
                        ' The scaled raw value is divided by 4 and the same result goes into all
                        ' four quarter fields.
                        Conso(addr + i).Energy1.ValueP1_00 = (CDbl(raw_value) / 317.3 * 1000 / 4 * CDbl(U_res(RGZ_Params_Tension_Ind)))
                        Conso(addr + i).Energy1.ValueP1_15 = Conso(addr + i).Energy1.ValueP1_00
                        Conso(addr + i).Energy1.ValueP1_30 = Conso(addr + i).Energy1.ValueP1_00
                        Conso(addr + i).Energy1.ValueP1_45 = Conso(addr + i).Energy1.ValueP1_00
                        Conso(addr + i).Energy2.Type = (255)
                    End If
                Next i
            Else
                Return 3
            End If
            Return 0
        Else
            Return 1
        End If

    End Function
    ''' <summary>
    ''' Runs on the worker thread and touches only its own copy of the structure: one UDP datagram
    ''' out and one in, each with a 2 s timeout.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim bw As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        Dim Comm As STR_Comm
        Comm = CType(e.Argument, STR_Comm)
        ' A zero TX_Size is returned as Result 0 without any network traffic.
        If Comm.TX_Size > 0 Then
            Try
                Dim ipadr As IPAddress = IPAddress.Parse(Comm.IP)

                Dim EP As New IPEndPoint(ipadr, Comm.Port)
                ' Connect on a UDP socket only fixes the default peer, so a failure there or in
                ' Send gives Result 2, and the socket is still closed afterwards.
                Dim s As New Socket(EP.AddressFamily, SocketType.Dgram, ProtocolType.Udp)

                Dim n As Integer
                s.ReceiveTimeout = 2000
                s.SendTimeout = 2000
                Try
                    s.Connect(EP)
                    n = s.Send(Comm.TX_Buf, 0, Comm.TX_Size, SocketFlags.None)
                    Try
                        ' Receive fills RX_Buf (221 bytes) with one datagram and RX_Size takes its
                        ' length.
                        Comm.RX_Size = s.Receive(Comm.RX_Buf)
                        Comm.Result = 0
                    Catch ex As Exception
                        ' A receive timeout or error gives 3, which the loaders report as
                        ' "ERR_COM_MASTER".
                        Comm.Result = 3
                    End Try
                Catch ex As Exception
                    Comm.Result = 2
                End Try
                s.Close()
                s.Dispose()
            Catch ex As Exception
                ' 4 covers a bad IP string, for which IPAddress.Parse throws, and any failure
                ' creating the socket.
                Comm.Result = 4
            End Try
        Else
            Comm.Result = 0
        End If
        e.Result = Comm
    End Sub

    ''' <summary>
    ''' Runs on the UI thread; replacing Comm_Lan and setting Comm_Result releases the DoEvents loop
    ''' in the loader that sent the request.
    ''' </summary>
    Private Sub BW1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Comm_Lan = CType(e.Result, STR_Comm)
        Comm_Result = Comm_Lan.Result
        ' Clearing TX_Size means a resend of this structure would make no network call unless a
        ' Read_* method rebuilds it.
        Comm_Lan.TX_Size = 0
    End Sub
    ''' <summary>
    ''' Collects from the USB key the consumption that the masters wrote back on it (see Load_Conso_Gz4).
    ''' </summary>
    Public Sub Load_Conso_USB_Key()
        ' An empty path means no key was found; the prompt repeats until a key is found or Cancel
        ' ends the import without reading anything.
        Dim Path As String = CleUSB_presente("MGZ")
        Do While Path = ""
            If MsgBox(LG_Sync_Insert_USBKey(LG_Sel), MsgBoxStyle.OkCancel + MsgBoxStyle.Information) = MsgBoxResult.Cancel Then Exit Sub
            Path = CleUSB_presente("MGZ")
        Loop
        Load_Conso_Gz4(Path)
    End Sub

    ''' <summary>
    ''' Reads the .gz4 files of the key folder Path. A master given a .gz3 (prepared by Form1) writes
    ''' back a .gz4 of the same name: for each of its plugs, the plug's ID (4 bytes, least significant
    ''' first, as in the .gz3), the device date of its current hour (3 bytes), the hour count (UInt16),
    ''' then that many hour records of the 0x60 download, oldest first, the last being the current
    ''' hour: flags, r, volts x 100 (UInt16), then the four quarters (UInt16 each).
    ''' </summary>
    Public Sub Load_Conso_Gz4(ByVal Path As String)
        ' DATEVALID is reset, and this import never increments it, so Update_GZ_Conso flags no
        ' configuration upload for it.
        DATEVALID = 0
        For R As Integer = 0 To RGZ_Count - 1
            For G As Integer = 0 To RGZ(R).Groups_Count - 1
                If RGZ(R).Groups(G).Priz_Count = 0 Then Continue For
                ' The file name is the low 32 bits of Priz(0).MAC as 8 uppercase hex digits; e.g.
                ' MAC &HA1B2C3D4 formats as "0000A1B2C3D4", giving "A1B2C3D4.gz4". Path must
                ' already end with a separator.
                Dim Fichier As String = Path & String.Format("{0,12:X}", RGZ(R).Groups(G).Priz(0).MAC).Replace(" ", "0").Substring(4, 8) & ".gz4"
                If Not IO.File.Exists(Fichier) Then Continue For
                Dim B() As Byte = IO.File.ReadAllBytes(Fichier)
                Dim k As Integer = 0
                ' A record needs at least its 9-byte header; trailing bytes shorter than that are
                ' ignored.
                Do While k + 9 <= B.Length
                    ' BitConverter reads in machine byte order, which is least significant byte
                    ' first on little-endian hardware.
                    Dim Id As UInteger = BitConverter.ToUInt32(B, k)
                    ' The device date is used as is: no one-hour shift and no comparison with the
                    ' PC clock, unlike the network parsers.
                    Conso_Date = B(k + 4) Or (CInt(B(k + 5)) << 8) Or (CInt(B(k + 6)) << 16)
                    Conso_Count = Math.Min(960, B(k + 7) Or (CInt(B(k + 8)) << 8))
                    ' The hours are stored in ring slots 0 to Conso_Count - 1 with the newest
                    ' last, so Update_GZ_Conso's backward copy from Conso_Offset reads them
                    ' newest-first.
                    Conso_Offset = Conso_Count - 1
                    k += 9
                    For h As Integer = 0 To Conso_Count - 1
                        ' Each hour record is 12 bytes: flags, r, volts x 100, then four quarter
                        ' words.
                        Dim a As Integer = k + 12 * h
                        ' A truncated record ends the whole import at once: this plug is not
                        ' merged and no later group or RGZ entry is read.
                        If a + 12 > B.Length Then Exit Sub
                        ' Volts x 100 as a UInt16; 0 or more than 1000 V is replaced by
                        ' U_res(RGZ_Params_Tension_Ind).
                        Dim Tension As Double = (B(a + 2) Or (CInt(B(a + 3)) << 8)) * 0.01
                        If Tension = 0 Or Tension > 1000 Then Tension = U_res(RGZ_Params_Tension_Ind)
                        ' Quarter q is the UInt16 at a + 4 + 2q, scaled by r, the fixed divisor
                        ' and the voltage, the same formula as in Read_Conso_Values_Monophase_4x.
                        Dim Quart = Function(q As Integer) (B(a + 4 + 2 * q) Or (CInt(B(a + 5 + 2 * q)) << 8)) * CDbl(B(a + 1)) / 7139.25 * 1000 * Tension
                        Conso(h).Flags_Hour = B(a)
                        Conso(h).Energy1.Type = RGZ(R).EnrgeyType1
                        Conso(h).Energy2.Type = RGZ(R).EnrgeyType2
                        Conso(h).Energy1.ValueP1_00 = Quart(0)
                        Conso(h).Energy1.ValueP1_15 = Quart(1)
                        Conso(h).Energy1.ValueP1_30 = Quart(2)
                        Conso(h).Energy1.ValueP1_45 = Quart(3)
                    Next
                    k += 12 * Conso_Count
                    ' Every Priz whose MAC has these low 32 bits gets the record merged and status
                    ' 2; an Id with no match is skipped.
                    For Z As Integer = 0 To RGZ(R).Groups(G).Priz_Count - 1
                        If (RGZ(R).Groups(G).Priz(Z).MAC And &HFFFFFFFFUL) = Id Then
                            Update_GZ_Conso(R, G, Z)
                            RGZ(R).Groups(G).Priz(Z).Conso_Status = 2
                        End If
                    Next
                Loop
            Next
        Next
    End Sub

    ''' <summary>
    ''' Escape is seen here even when a child control has focus, because Load sets KeyPreview.
    ''' </summary>
    Private Sub Form_Download_Conso_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then

            AnnulerDownLoad = True
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Reads the ring in chunks of 8 hours. A first request at address -1 returns the header (date,
    ''' count, offset) and the parser turns it into the start address. Later requests read 8 records
    ''' each until the needed hours or the whole ring are covered.
    ''' </summary>
    Public Function Load_Conso_Monophase_4x(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer) As String
        Dim IP As String
        Dim Is_Phase As Boolean
        Dim errcode As Integer
        Dim GZFlag As Integer
        Dim Nb_Repeat As Integer
        Dim i As Integer
        Dim j As Integer
        Dim lan_repeat As Boolean

        Dim loop_count As Integer
        Dim start_at As Integer
        Dim nb_h As Integer
        Dim read_count As Integer


        lan_repeat = False
        Is_Phase = ((RGZ(R).Flags) And 1) <> 0
        If Z = 0 Then
            Nb_Repeat = 5
        Else
            Nb_Repeat = 20
        End If
        L_Status.Text = LG_DLCONSO(LG_Sel) + RGZ(R).Groups(G).Priz(Z).Name + "..."
        L_Status.Refresh()

        If (RGZ(R).Flags And 1) = 0 Then
            IP = RGZ(R).Groups(G).IP
            GZFlag = 0
        Else
            IP = RGZ(R).IP_Distante
            GZFlag = 1
        End If
        If IP = "0.0.0.0" Then
            Return "ERR_COM_MASTER"
        End If
        If (RGZ(R).Groups(G).Priz(Z).Param1 And 2) Then Return "ERR_HS"
        ' Hours since the last stored date plus 8, at least 8; e.g. a difference of 40 gives 40 /
        ' 4 + 8 = 18 hours. A larger number than the device holds is cut to Conso_Count by the
        ' parser.
        nb_h = CInt((Convert_DateToGZDate(DateTime.Now) - RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate) / 4 + 8)
        If nb_h < 8 Then nb_h = 8
        loop_count = nb_h

        ' start_at -1 asks for the header; read_count -1 means the header has not been parsed yet.
        start_at = -1
        read_count = -1
        Do
            ' Same retry and wait pattern as Load_Conso_Monophase; each try resends the request at
            ' the current start_at.
            For j = 1 To Nb_Repeat
                Comm_Result = 1
                If Not BackgroundWorker1.IsBusy() Then
                    Comm_Result = -1
                    errcode = 1
                    Read_Conso_Monophase_4x(start_at, IP, R, G, Z)
25:
                    System.Windows.Forms.Application.DoEvents()
                    If AnnulerDownLoad Then
                        Return "CANCELED"
                    End If
                    If Comm_Result = -1 Then GoTo 25
                    If Comm_Result = 0 Then
                        errcode = Read_Conso_Values_Monophase_4x(R, start_at, nb_h)
                        Select Case errcode
                            Case 0
                                Exit For
                            Case 1
                            Case 2
                                T_Log_conso_hs.Text += "erreur n° suivi trame" + vbNewLine
                                T_Log_conso_hs.Refresh()
                            Case 3
                                T_Log_conso_hs.Text += "erreur reponse commande conso trame" + vbNewLine
                                T_Log_conso_hs.Refresh()
                            ' Code 4 comes from a header whose date differs from the PC's; the
                            ' header is requested again on the next try.
                            Case 4
                                T_Log_conso_hs.Text += "erreur Date conso " + vbNewLine
                                T_Log_conso_hs.Refresh()
                            Case Else
                                T_Log_conso_hs.Text += "erreur inconnue" + vbNewLine
                                T_Log_conso_hs.Refresh()
                        End Select
                    End If
                Else
                    System.Threading.Thread.Sleep(500)
                End If
                System.Threading.Thread.Sleep(50)
            Next
            ' Fallback to the other address for Priz 0; the Do loop starts over with the same
            ' start_at and the same read_count.
            If Z = 0 And (j > Nb_Repeat) And (lan_repeat = False) Then
                lan_repeat = True
                If GZFlag = 0 Then
                    If RGZ(R).IP_Distante <> "0.0.0.0" Then
                        IP = RGZ(R).IP_Distante
                        Continue Do
                    Else
                        Return "ERR_COM_MASTER"
                    End If
                Else
                    IP = RGZ(R).Groups(G).IP
                End If
            Else
                If Comm_Result = 0 Then

                    If lan_repeat = True And j <= Nb_Repeat Then
                        If (RGZ(R).Flags And 1) Then
                            RGZ(R).Flags = (RGZ(R).Flags And &HFFFFFFFE)
                            Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_off
                        Else
                            RGZ(R).Flags = (RGZ(R).Flags Or 1)
                            Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_o
                        End If
                        lan_repeat = False
                    End If

                    If errcode Then
                        RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                        Return "ERR_CODE_" + errcode.ToString()
                    End If
                ElseIf Comm_Result = 3 Then
                    RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_COM_MASTER"
                Else
                    RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_SOCKET"
                End If
                ' After the header, read_count becomes 0 without moving start_at, so the first
                ' data request uses the start the parser computed. Each data reply then uses 8
                ' hours of the budget.
                If read_count >= 0 Then
                    loop_count -= 8
                    ' Stops when the records read cover Conso_Count; e.g. count 20 and budget 18
                    ' stop after the third chunk (0 + 8, 8 + 8, 16 + 8 >= 20).
                    If read_count + 8 >= Conso_Count Then Exit Do
                    ' With the budget used up, Conso_Count is cut to nb_h so that Update_GZ_Conso
                    ' copies only the hours requested; e.g. nb_h 8 with count 960 stops after one
                    ' chunk.
                    If loop_count <= 0 Then
                        Conso_Count = nb_h
                        Exit Do
                    End If
                    ' The start address wraps from 959 back to 0, and the loop stops once 960
                    ' hours have been read.
                    start_at += 8
                    If start_at >= 960 Then start_at -= 960
                    read_count += 8
                    If read_count >= 960 Then Exit Do
                Else
                    read_count = 0
                End If

            End If
        Loop
        RGZ(R).Groups(G).Priz(Z).Conso_Status = 2

        Return "OK"
    End Function
    ''' <summary>
    ''' Builds the 8-hour chunk request (command &amp;H60) for ring address addr, or the header
    ''' request when addr is -1, and starts it on the worker.
    ''' </summary>
    Public Sub Read_Conso_Monophase_4x(ByVal addr As Integer, ByVal IP As String, ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer)
        Dim MAC_PRIZ As ULong
        Dim key As UShort
        Dim i As Integer
        MAC_PRIZ = RGZ(R).Groups(G).Priz(Z).MAC
        Comm_Lan.IP = IP
        Comm_Lan.Port = RGZ(R).Groups(G).Port
        Dim MAC_PRIZ_REP1 As ULong = 0
        Dim MAC_PRIZ_REP2 As ULong = 0
        If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 Then
            If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count Then
                MAC_PRIZ_REP1 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC


                If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0 Then
                    If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < RGZ(R).Groups(G).Priz_Count Then
                        MAC_PRIZ_REP2 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC

                    End If
                End If
            End If
        End If

        ReDim Comm_Lan.RX_Buf(220)

        Comm_Lan.TX_Buf(0) = 16
        ' Same layout as Read_EEP up to byte 17, plus two zero bytes at 18-19.
        Comm_Lan.TX_Buf(1) = &H60
        Comm_Lan.TX_Buf(2) = MAC_PRIZ And &HFF&
        Comm_Lan.TX_Buf(3) = (MAC_PRIZ >> 8) And &HFF&
        Comm_Lan.TX_Buf(4) = (MAC_PRIZ >> 16) And &HFF&
        Comm_Lan.TX_Buf(5) = (MAC_PRIZ >> 24) And &HFF&

        Comm_Lan.TX_Buf(6) = MAC_PRIZ_REP1 And &HFF&
        Comm_Lan.TX_Buf(7) = (MAC_PRIZ_REP1 >> 8) And &HFF&
        Comm_Lan.TX_Buf(8) = (MAC_PRIZ_REP1 >> 16) And &HFF&
        Comm_Lan.TX_Buf(9) = (MAC_PRIZ_REP1 >> 24) And &HFF&

        Comm_Lan.TX_Buf(10) = MAC_PRIZ_REP2 And &HFF&
        Comm_Lan.TX_Buf(11) = (MAC_PRIZ_REP2 >> 8) And &HFF&
        Comm_Lan.TX_Buf(12) = (MAC_PRIZ_REP2 >> 16) And &HFF&
        Comm_Lan.TX_Buf(13) = (MAC_PRIZ_REP2 >> 24) And &HFF&

        Comm_Lan.TX_Buf(14) = 0
        LAN_trame_Count += 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count

        ' For addr -1 both bytes become 255, because -1 And &HFF is 255 and the arithmetic shift
        ' keeps -1.
        Comm_Lan.TX_Buf(16) = addr And &HFF
        Comm_Lan.TX_Buf(17) = (addr >> 8) And &HFF
        Comm_Lan.TX_Buf(18) = 0 'Type conso non utilisé pour le 4x avec GZDate coté GZ
        Comm_Lan.TX_Buf(19) = 0 'Type conso non utilisé pour le 4x avec GZDate coté GZ

        ' Checksum over bytes 2 to 19; i ends at 20, so the checksum is at 20-21 and TX_Size is
        ' 24.
        key = 0
        For i = 2 To 19
            key = key + Comm_Lan.TX_Buf(i)
        Next i
        key = &HFFFF - key
        Comm_Lan.TX_Buf(i) = key And &HFF
        Comm_Lan.TX_Buf(i + 1) = (key >> 8) And &HFF
        Comm_Lan.TX_Buf(i + 2) = 16
        Comm_Lan.TX_Buf(i + 3) = 255
        Comm_Lan.TX_Size = i + 4
        Comm_Lan.RX_Size = 0
        Comm_Lan.Result = -1
        BackgroundWorker1.RunWorkerAsync(Comm_Lan)
    End Sub
    ''' <summary>
    ''' Checks a &amp;H61 reply; a header reply sets addr (ByRef) to the first slot to read, and a
    ''' data reply writes up to 8 records into the ring from addr. Returns 0 to 4 like the other
    ''' parsers.
    ''' </summary>
    Public Function Read_Conso_Values_Monophase_4x(ByVal R As Integer, ByRef addr As Integer, ByVal max_hours As Integer) As Integer
        Dim i As Integer
        Dim nb_hours As Integer

        If ((Comm_Lan.RX_Buf(1) = &H61) AndAlso (Comm_Lan.RX_Buf(2) = Comm_Lan.TX_Buf(2)) AndAlso (Comm_Lan.RX_Buf(3) = Comm_Lan.TX_Buf(3)) AndAlso (Comm_Lan.RX_Buf(4) = Comm_Lan.TX_Buf(4)) AndAlso (Comm_Lan.RX_Buf(5) = Comm_Lan.TX_Buf(5))) Then
            If Not (Comm_Lan.RX_Buf(15) = LAN_trame_Count) Then
                Return 2
            End If
            If (Comm_Lan.RX_Buf(16) = 0) Then

                ' A reply counts as the header only while addr is still -1 and byte 17 is 0.
                If (addr = -1) AndAlso (Comm_Lan.RX_Buf(17) = 0) Then
                    Dim cdt As Integer

                    cdt = Convert_DateToGZDate(DateTime.Now)
                    Conso_Date = Comm_Lan.RX_Buf(18) Or (CInt(Comm_Lan.RX_Buf(19)) << 8) Or (CInt(Comm_Lan.RX_Buf(20)) << 16)
                    ' A device date other than the PC's current GZDate counts in DATEVALID and
                    ' fails the try with 4, before count and offset are read.
                    If (Conso_Date <> cdt) Then
                        DATEVALID += 1
                        saved_Conso_Date = Conso_Date
                        Conso_Date = cdt
                        Return 4
                    Else
                        saved_Conso_Date = Conso_Date
                    End If
                    ' Count at bytes 21-22 and offset at bytes 23-24, both least significant byte
                    ' first.
                    Conso_Count = Comm_Lan.RX_Buf(21) Or (CInt(Comm_Lan.RX_Buf(22)) << 8)
                    Conso_Offset = Comm_Lan.RX_Buf(23) Or (CInt(Comm_Lan.RX_Buf(24)) << 8)
                    If Conso_Offset > 959 Then Return 3

                    If Conso_Count > 960 Then Conso_Count = 960
                    nb_hours = Conso_Count

                    ' The number of hours requested is the smaller of the device count and the
                    ' caller's budget.
                    If nb_hours > max_hours Then nb_hours = max_hours

                    ' Starts nb_hours - 1 slots before the newest, with wrap; e.g. offset 5 and 8
                    ' hours give -2 + 960 = 958, so slots 958, 959 and 0 to 5 are read.
                    addr = (Conso_Offset - (nb_hours - 1))
                    If addr < 0 Then addr += 960
                    If addr >= 960 Then addr -= 960
                ElseIf addr < 0 Then
                    Return 3
                ElseIf (Comm_Lan.RX_Buf(17) > 0) Then

                    ' A data reply with a nonzero byte 17 holds 8 records of 12 bytes from byte
                    ' 18; the last ends at byte 113. With byte 17 at 0 nothing is written and the
                    ' result is still 0.
                    Dim r_value As Double
                    Dim coef_kwh As Double
                    Dim tension As Double
                    Dim u As Integer
                    u = addr
                    For i = 0 To 7
                        Dim idx_flags As Integer
                        ' Record layout: flags, r, volts x 100 (UInt16), then four quarter words.
                        idx_flags = 18 + (i * 12)
                        Conso(u).Flags_Hour = (Comm_Lan.RX_Buf(idx_flags))
                        r_value = CDbl(Comm_Lan.RX_Buf(idx_flags + 1))

                        tension = CDbl(Comm_Lan.RX_Buf(idx_flags + 2) Or (CInt(Comm_Lan.RX_Buf(idx_flags + 3)) << 8)) * 0.01

                        If tension = 0 Or tension > 1000 Then
                            tension = U_res(RGZ_Params_Tension_Ind)
                        End If
                        Conso(u).Energy1.Type = RGZ(R).EnrgeyType1
                        Conso(u).Energy2.Type = RGZ(R).EnrgeyType2

                        ' Each quarter is the UInt16 word times r, divided by the fixed divisor,
                        ' times 1000 and the voltage.
                        Conso(u).Energy1.ValueP1_00 = CDbl((Comm_Lan.RX_Buf(idx_flags + 4) Or (CDbl(Comm_Lan.RX_Buf(idx_flags + 5)) << 8))) * r_value / 7139.25 * 1000 * tension

                        Conso(u).Energy1.ValueP1_15 = CDbl((Comm_Lan.RX_Buf(idx_flags + 6) Or (CDbl(Comm_Lan.RX_Buf(idx_flags + 7)) << 8))) * r_value / 7139.25 * 1000 * tension

                        Conso(u).Energy1.ValueP1_30 = CDbl((Comm_Lan.RX_Buf(idx_flags + 8) Or (CDbl(Comm_Lan.RX_Buf(idx_flags + 9)) << 8))) * r_value / 7139.25 * 1000 * tension

                        Conso(u).Energy1.ValueP1_45 = CDbl((Comm_Lan.RX_Buf(idx_flags + 10) Or (CDbl(Comm_Lan.RX_Buf(idx_flags + 11)) << 8))) * r_value / 7139.25 * 1000 * tension

                        ' Writing stops at the newest slot, so a chunk that runs past Conso_Offset
                        ' leaves older ring slots unchanged.
                        If (u = Conso_Offset) Then Exit For
                        u += 1
                        If (u >= 960) Then u = 0

                    Next i
                End If
            Else
                Return 3
            End If

            Return 0
        Else
            Return 1
        End If

    End Function
    ''' <summary>
    ''' Three-phase variant: reads the header, then one record per request, starting at the newest
    ''' slot and walking backward until the budget or Conso_Count is reached.
    ''' </summary>
    Public Function Load_Conso_TPH(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer) As String
        Dim IP As String
        Dim Is_Phase As Boolean
        Dim errcode As Integer
        Dim GZFlag As Integer
        Dim Nb_Repeat As Integer
        Dim i As Integer
        Dim j As Integer
        Dim lan_repeat As Boolean

        Dim loop_count As Integer
        Dim start_at As Integer
        Dim nb_h As Integer
        Dim read_count As Integer


        lan_repeat = False
        Is_Phase = ((RGZ(R).Flags) And 1) <> 0
        If Z = 0 Then
            Nb_Repeat = 5
        Else
            Nb_Repeat = 20
        End If
        L_Status.Text = LG_DLCONSO(LG_Sel) + RGZ(R).Groups(G).Priz(Z).Name + "..."
        L_Status.Refresh()

        If (RGZ(R).Flags And 1) = 0 Then
            IP = RGZ(R).Groups(G).IP
            GZFlag = 0
        Else
            IP = RGZ(R).IP_Distante
            GZFlag = 1
        End If
        If IP = "0.0.0.0" Then
            Return "ERR_COM_MASTER"
        End If
        If (RGZ(R).Groups(G).Priz(Z).Param1 And 2) Then Return "ERR_HS"

        ' Hours since the last stored date plus 1, at least 2; one request is made per hour.
        nb_h = CInt((Convert_DateToGZDate(DateTime.Now) - RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate) / 4 + 1)
        If nb_h < 2 Then nb_h = 2
        loop_count = nb_h
        ' -1 marks the header request and the state before the header has been parsed, as in
        ' Load_Conso_Monophase_4x.
        start_at = -1
        read_count = -1

        Do
            For j = 1 To Nb_Repeat
                Comm_Result = 1
                If Not BackgroundWorker1.IsBusy() Then
                    Comm_Result = -1
                    errcode = 1

                    Read_Conso_TPH(start_at, IP, R, G, Z)
24:
                    System.Windows.Forms.Application.DoEvents()
                    If AnnulerDownLoad Then
                        Return "CANCELED"
                    End If
                    If Comm_Result = -1 Then GoTo 24
                    If Comm_Result = 0 Then

                        errcode = Read_Conso_Values_TPH(R, start_at)

                        Select Case errcode
                            Case 0
                                Exit For
                            Case 1
                            Case 2
                                T_Log_conso_hs.Text += "erreur n° suivi trame" + vbNewLine
                                T_Log_conso_hs.Refresh()
                            Case 3
                                T_Log_conso_hs.Text += "erreur reponse commande conso trame" + vbNewLine
                                T_Log_conso_hs.Refresh()
                            Case 4
                                T_Log_conso_hs.Text += "erreur Date conso " + vbNewLine
                                T_Log_conso_hs.Refresh()
                            Case Else
                                T_Log_conso_hs.Text += "erreur inconnue" + vbNewLine
                                T_Log_conso_hs.Refresh()
                        End Select
                    End If
                Else
                    System.Threading.Thread.Sleep(500)
                End If
                ' This variant waits 75 ms between tries, against 50 ms in the other two.
                System.Threading.Thread.Sleep(75)
            Next
            If Z = 0 And (j > Nb_Repeat) And (lan_repeat = False) Then
                lan_repeat = True
                If GZFlag = 0 Then
                    If RGZ(R).IP_Distante <> "0.0.0.0" Then
                        IP = RGZ(R).IP_Distante
                        Continue Do
                    Else
                        Return "ERR_COM_MASTER"
                    End If
                Else
                    IP = RGZ(R).Groups(G).IP
                End If
            Else
                If Comm_Result = 0 Then

                    If lan_repeat = True And j <= Nb_Repeat Then
                        If (RGZ(R).Flags And 1) Then
                            RGZ(R).Flags = (RGZ(R).Flags And &HFFFFFFFE)
                            Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_off
                        Else
                            RGZ(R).Flags = (RGZ(R).Flags Or 1)
                            Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_o
                        End If
                        lan_repeat = False
                    End If

                    If errcode Then
                        RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                        Return "ERR_CODE_" + errcode.ToString()
                    End If
                ElseIf Comm_Result = 3 Then
                    RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_COM_MASTER"
                Else
                    RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_SOCKET"
                End If
                ' The header pass uses no budget; each data reply uses one hour of it.
                If read_count >= 0 Then
                    loop_count -= 1
                End If
                ' A device count of 0 ends the loop right after the header; otherwise it stops
                ' once read_count + 1 records cover Conso_Count.
                If read_count + 1 >= Conso_Count Then Exit Do
                ' With the budget used, Conso_Count is cut to nb_h; e.g. nb_h 2 with count 100
                ' reads the newest slot and the one before it, then stops.
                If loop_count = 0 Then
                    Conso_Count = nb_h
                    Exit Do
                End If
                ' start_at is first moved after the first data record, walking back from
                ' Conso_Offset and wrapping from 0 to 959.
                If read_count >= 0 Then
                    start_at -= 1
                    If (start_at < 0) Then start_at = 959
                End If
                read_count += 1
                If read_count > 959 Then Exit Do

            End If
        Loop
        RGZ(R).Groups(G).Priz(Z).Conso_Status = 2

        Return "OK"

    End Function
    ''' <summary>
    ''' Builds the three-phase request (command &amp;H5E): the common header, then a mode byte, the
    ''' two energy types and two zero bytes. The checksum over bytes 2 to 22 goes to 23-24, so
    ''' TX_Size is 27.
    ''' </summary>
    Public Sub Read_Conso_TPH(ByVal addr As Integer, ByVal IP As String, ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer)
        Dim MAC_PRIZ As ULong
        Dim key As UShort
        Dim i As Integer
        MAC_PRIZ = RGZ(R).Groups(G).Priz(Z).MAC
        Comm_Lan.IP = IP
        Comm_Lan.Port = RGZ(R).Groups(G).Port
        Dim MAC_PRIZ_REP1 As ULong = 0
        Dim MAC_PRIZ_REP2 As ULong = 0
        If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 Then
            If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count Then
                MAC_PRIZ_REP1 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC


                If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0 Then
                    If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < RGZ(R).Groups(G).Priz_Count Then
                        MAC_PRIZ_REP2 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC

                    End If
                End If
            End If
        End If

        ReDim Comm_Lan.RX_Buf(220)

        Comm_Lan.TX_Buf(0) = 16
        Comm_Lan.TX_Buf(1) = &H5E
        Comm_Lan.TX_Buf(2) = MAC_PRIZ And &HFF&
        Comm_Lan.TX_Buf(3) = (MAC_PRIZ >> 8) And &HFF&
        Comm_Lan.TX_Buf(4) = (MAC_PRIZ >> 16) And &HFF&
        Comm_Lan.TX_Buf(5) = (MAC_PRIZ >> 24) And &HFF&

        Comm_Lan.TX_Buf(6) = MAC_PRIZ_REP1 And &HFF&
        Comm_Lan.TX_Buf(7) = (MAC_PRIZ_REP1 >> 8) And &HFF&
        Comm_Lan.TX_Buf(8) = (MAC_PRIZ_REP1 >> 16) And &HFF&
        Comm_Lan.TX_Buf(9) = (MAC_PRIZ_REP1 >> 24) And &HFF&

        Comm_Lan.TX_Buf(10) = MAC_PRIZ_REP2 And &HFF&
        Comm_Lan.TX_Buf(11) = (MAC_PRIZ_REP2 >> 8) And &HFF&
        Comm_Lan.TX_Buf(12) = (MAC_PRIZ_REP2 >> 16) And &HFF&
        Comm_Lan.TX_Buf(13) = (MAC_PRIZ_REP2 >> 24) And &HFF&

        Comm_Lan.TX_Buf(14) = 0
        LAN_trame_Count += 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count

        Comm_Lan.TX_Buf(16) = addr And &HFF
        Comm_Lan.TX_Buf(17) = (addr >> 8) And &HFF
        ' Byte 18 is 0 for the header request; for a data request, Triphase_Phase_Mode 0, 1, 2 and
        ' 3 give 1, 2, 3 and 3.
        If addr < 0 Then
            Comm_Lan.TX_Buf(18) = 0 'Type conso Classique ON/OFF
        ElseIf RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode = 0 Then
            Comm_Lan.TX_Buf(18) = 1 'Type conso connexion R ON/OFF
        ElseIf RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode = 1 Then
            Comm_Lan.TX_Buf(18) = 2 'Type conso connexion S ON/OFF
        ElseIf RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode = 2 Then
            Comm_Lan.TX_Buf(18) = 3 'Type conso connexion T ON/OFF
        ElseIf RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode = 3 Then
            Comm_Lan.TX_Buf(18) = 3 'Type conso connexion T ON/OFF

        End If
        ' The two energy types of RGZ(R) are sent, and the parser stores the same types into each
        ' record.
        Comm_Lan.TX_Buf(19) = RGZ(R).EnrgeyType1
        Comm_Lan.TX_Buf(20) = RGZ(R).EnrgeyType2

        Comm_Lan.TX_Buf(21) = 0
        Comm_Lan.TX_Buf(22) = 0

        ' Byte sum of bytes 2 to 22, at most 21 x 255 = 5355, so the UShort cannot overflow.
        key = 0
        For i = 2 To 22
            key = key + Comm_Lan.TX_Buf(i)
        Next i
        key = &HFFFF - key
        Comm_Lan.TX_Buf(i) = key And &HFF
        Comm_Lan.TX_Buf(i + 1) = (key >> 8) And &HFF
        Comm_Lan.TX_Buf(i + 2) = 16
        Comm_Lan.TX_Buf(i + 3) = 255
        Comm_Lan.TX_Size = i + 4
        Comm_Lan.RX_Size = 0
        Comm_Lan.Result = -1
        BackgroundWorker1.RunWorkerAsync(Comm_Lan)
    End Sub
    ''' <summary>
    ''' Checks a &amp;H5F reply; the header sets addr (ByRef) to the newest slot, and a data reply
    ''' fills one ring slot. Returns 0 to 4 like the other parsers.
    ''' </summary>
    Public Function Read_Conso_Values_TPH(ByVal R As Integer, ByRef addr As Integer) As Integer
        Dim i As Integer
        If ((Comm_Lan.RX_Buf(1) = &H5F) AndAlso (Comm_Lan.RX_Buf(2) = Comm_Lan.TX_Buf(2)) AndAlso (Comm_Lan.RX_Buf(3) = Comm_Lan.TX_Buf(3)) AndAlso (Comm_Lan.RX_Buf(4) = Comm_Lan.TX_Buf(4)) AndAlso (Comm_Lan.RX_Buf(5) = Comm_Lan.TX_Buf(5))) Then
            If Not (Comm_Lan.RX_Buf(15) = LAN_trame_Count) Then
                Return 2
            End If
            If (Comm_Lan.RX_Buf(16) = 0) Then

                ' Header when addr is still -1 and byte 17 is 0; the date, count and offset checks
                ' match Read_Conso_Values_Monophase_4x.
                If (addr = -1) AndAlso (Comm_Lan.RX_Buf(17) = 0) Then
                    Dim cdt As Integer

                    cdt = Convert_DateToGZDate(DateTime.Now)
                    Conso_Date = Comm_Lan.RX_Buf(18) Or (CInt(Comm_Lan.RX_Buf(19)) << 8) Or (CInt(Comm_Lan.RX_Buf(20)) << 16)
                    ' A date mismatch counts in DATEVALID and fails the try with 4, so count,
                    ' offset and addr are not set on that reply.
                    If (Conso_Date <> cdt) Then
                        DATEVALID += 1
                        saved_Conso_Date = Conso_Date
                        Conso_Date = cdt
                        Return 4
                    Else
                        saved_Conso_Date = Conso_Date
                    End If
                    Conso_Count = Comm_Lan.RX_Buf(21) Or (CInt(Comm_Lan.RX_Buf(22)) << 8)
                    Conso_Offset = Comm_Lan.RX_Buf(23) Or (CInt(Comm_Lan.RX_Buf(24)) << 8)
                    If Conso_Offset > 959 Then Return 3
                    If Conso_Count > 960 Then Conso_Count = 960
                    ' The walk starts at the newest slot itself, and Load_Conso_TPH then steps
                    ' backward one slot at a time.
                    addr = (Conso_Offset)
                ElseIf addr < 0 Then
                    Return 3
                ElseIf (Comm_Lan.RX_Buf(17) > 0) And (Comm_Lan.RX_Buf(17) < 4) Then

                    ' Byte 17 of 1, 2 or 3 tells how many 16-byte sets follow from byte 19; the r
                    ' byte sits right after the last set, at 35, 51 or 67. Other values write
                    ' nothing and still return 0.
                    Dim r_value As Double

                    If (Comm_Lan.RX_Buf(17) = 1) Then
                        r_value = CDbl(Comm_Lan.RX_Buf(35))
                    ElseIf (Comm_Lan.RX_Buf(17) = 2) Then
                        r_value = CDbl(Comm_Lan.RX_Buf(51))
                    Else
                        r_value = CDbl(Comm_Lan.RX_Buf(67))
                    End If

                    ' The flags are at byte 18, then each set holds four Energy1 and four Energy2
                    ' quarter words.
                    Conso(addr).Flags_Hour = (Comm_Lan.RX_Buf(18))
                    Conso(addr).Energy1.Type = RGZ(R).EnrgeyType1
                    Conso(addr).Energy2.Type = RGZ(R).EnrgeyType2

                    ' Each value is the UInt16 word times r divided by 0.32; e.g. word 32 with r 1
                    ' gives 100.
                    Conso(addr).Energy1.ValueP1_00 = CDbl((Comm_Lan.RX_Buf(19) Or (CDbl(Comm_Lan.RX_Buf(20)) << 8))) * r_value / 0.32

                    Conso(addr).Energy1.ValueP1_15 = CDbl((Comm_Lan.RX_Buf(21) Or (CDbl(Comm_Lan.RX_Buf(22)) << 8))) * r_value / 0.32

                    Conso(addr).Energy1.ValueP1_30 = CDbl((Comm_Lan.RX_Buf(23) Or (CDbl(Comm_Lan.RX_Buf(24)) << 8))) * r_value / 0.32

                    Conso(addr).Energy1.ValueP1_45 = CDbl((Comm_Lan.RX_Buf(25) Or (CDbl(Comm_Lan.RX_Buf(26)) << 8))) * r_value / 0.32


                    Conso(addr).Energy2.ValueP1_00 = CDbl((Comm_Lan.RX_Buf(27) Or (CDbl(Comm_Lan.RX_Buf(28)) << 8))) * r_value / 0.32

                    Conso(addr).Energy2.ValueP1_15 = CDbl((Comm_Lan.RX_Buf(29) Or (CDbl(Comm_Lan.RX_Buf(30)) << 8))) * r_value / 0.32

                    Conso(addr).Energy2.ValueP1_30 = CDbl((Comm_Lan.RX_Buf(31) Or (CDbl(Comm_Lan.RX_Buf(32)) << 8))) * r_value / 0.32

                    Conso(addr).Energy2.ValueP1_45 = CDbl((Comm_Lan.RX_Buf(33) Or (CDbl(Comm_Lan.RX_Buf(34)) << 8))) * r_value / 0.32


                    ' With byte 17 at 2 or 3 the second set (bytes 35 to 50) fills the P2 fields;
                    ' otherwise they are zeroed so that no values from an earlier use of the slot
                    ' remain.
                    If (Comm_Lan.RX_Buf(17) > 1) Then

                        Conso(addr).Energy1.ValueP2_00 = CDbl((Comm_Lan.RX_Buf(35) Or (CDbl(Comm_Lan.RX_Buf(36)) << 8))) * r_value / 0.32
                        Conso(addr).Energy1.ValueP2_15 = CDbl((Comm_Lan.RX_Buf(37) Or (CDbl(Comm_Lan.RX_Buf(38)) << 8))) * r_value / 0.32
                        Conso(addr).Energy1.ValueP2_30 = CDbl((Comm_Lan.RX_Buf(39) Or (CDbl(Comm_Lan.RX_Buf(40)) << 8))) * r_value / 0.32
                        Conso(addr).Energy1.ValueP2_45 = CDbl((Comm_Lan.RX_Buf(41) Or (CDbl(Comm_Lan.RX_Buf(42)) << 8))) * r_value / 0.32


                        Conso(addr).Energy2.ValueP2_00 = CDbl((Comm_Lan.RX_Buf(43) Or (CDbl(Comm_Lan.RX_Buf(44)) << 8))) * r_value / 0.32
                        Conso(addr).Energy2.ValueP2_15 = CDbl((Comm_Lan.RX_Buf(45) Or (CDbl(Comm_Lan.RX_Buf(46)) << 8))) * r_value / 0.32
                        Conso(addr).Energy2.ValueP2_30 = CDbl((Comm_Lan.RX_Buf(47) Or (CDbl(Comm_Lan.RX_Buf(48)) << 8))) * r_value / 0.32
                        Conso(addr).Energy2.ValueP2_45 = CDbl((Comm_Lan.RX_Buf(49) Or (CDbl(Comm_Lan.RX_Buf(50)) << 8))) * r_value / 0.32
                    Else
                        Conso(addr).Energy1.ValueP2_00 = 0
                        Conso(addr).Energy1.ValueP2_15 = 0
                        Conso(addr).Energy1.ValueP2_30 = 0
                        Conso(addr).Energy1.ValueP2_45 = 0

                        Conso(addr).Energy2.ValueP2_00 = 0
                        Conso(addr).Energy2.ValueP2_15 = 0
                        Conso(addr).Energy2.ValueP2_30 = 0
                        Conso(addr).Energy2.ValueP2_45 = 0

                    End If

                    ' The third set (bytes 51 to 66) is present only when byte 17 is 3; otherwise
                    ' the P3 fields are zeroed.
                    If (Comm_Lan.RX_Buf(17) > 2) Then

                        Conso(addr).Energy1.ValueP3_00 = CDbl((Comm_Lan.RX_Buf(51) Or (CDbl(Comm_Lan.RX_Buf(52)) << 8))) * r_value / 0.32
                        Conso(addr).Energy1.ValueP3_15 = CDbl((Comm_Lan.RX_Buf(53) Or (CDbl(Comm_Lan.RX_Buf(54)) << 8))) * r_value / 0.32
                        Conso(addr).Energy1.ValueP3_30 = CDbl((Comm_Lan.RX_Buf(55) Or (CDbl(Comm_Lan.RX_Buf(56)) << 8))) * r_value / 0.32
                        Conso(addr).Energy1.ValueP3_45 = CDbl((Comm_Lan.RX_Buf(57) Or (CDbl(Comm_Lan.RX_Buf(58)) << 8))) * r_value / 0.32

                        Conso(addr).Energy2.ValueP3_00 = CDbl((Comm_Lan.RX_Buf(59) Or (CDbl(Comm_Lan.RX_Buf(60)) << 8))) * r_value / 0.32
                        Conso(addr).Energy2.ValueP3_15 = CDbl((Comm_Lan.RX_Buf(61) Or (CDbl(Comm_Lan.RX_Buf(62)) << 8))) * r_value / 0.32
                        Conso(addr).Energy2.ValueP3_30 = CDbl((Comm_Lan.RX_Buf(63) Or (CDbl(Comm_Lan.RX_Buf(64)) << 8))) * r_value / 0.32
                        Conso(addr).Energy2.ValueP3_45 = CDbl((Comm_Lan.RX_Buf(65) Or (CDbl(Comm_Lan.RX_Buf(66)) << 8))) * r_value / 0.32
                    Else
                        Conso(addr).Energy1.ValueP3_00 = 0
                        Conso(addr).Energy1.ValueP3_15 = 0
                        Conso(addr).Energy1.ValueP3_30 = 0
                        Conso(addr).Energy1.ValueP3_45 = 0

                        Conso(addr).Energy2.ValueP3_00 = 0
                        Conso(addr).Energy2.ValueP3_15 = 0
                        Conso(addr).Energy2.ValueP3_30 = 0
                        Conso(addr).Energy2.ValueP3_45 = 0

                    End If
                End If
            Else
                Return 3
            End If
            Return 0
        Else
            Return 1
        End If

    End Function
End Class
