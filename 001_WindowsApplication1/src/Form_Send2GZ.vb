' Pushes pending configuration, extended configuration, smartphone data and changed calendar weeks
' from the in-memory RGZ tree to the selected modules. It can send them over UDP, over a USB
' serial link, or write them as records appended to a file on a USB key. Send walks residences,
' groups and modules in order. For each step it builds a frame in the shared Comm_Lan buffer
' through a Write_ method, then pumps messages until Comm_Result leaves -1. LAN frames run on
' BackgroundWorker1, whose completion handler copies the reply back into Comm_Lan. Serial and key
' writes finish synchronously and set Comm_Result themselves. The load handler starts Timer1,
' whose first tick runs Send; after a clean run Timer1 ticks again and ends the dialog.
Imports System.IO.Ports
Public Class Form_Send2GZ

    ''' <summary>
    ''' Send and receive timeout, in milliseconds, for each UDP exchange. Send sets it to 2000
    ''' before the first frame, and BackgroundWorker1_DoWork reads it on the worker thread.
    ''' </summary>
    Private TimeOutSocket As Integer
    ''' <summary>
    ''' Midnight of the Monday of the week in which the form was loaded. Every 3-byte date index
    ''' sent to a module counts 15-minute steps (9,000,000,000 ticks) from this instant.
    ''' </summary>
    Private Date_Base As DateTime
    ''' <summary>
    ''' Calendar image with one row per 256-byte flash page, filled by Load_Calendar through
    ''' Put_GZ_Date and read row by row by Write_Flash_page_Calendar. Week k after
    ''' Calendar_Send_WeekInProgress starts at row 8*k.
    ''' </summary>
    Private Cal_Flash(,) As Byte
    ''' <summary>
    ''' Smartphone rows built by Smartphone_Make_Flash_pages: row 0 for the group, one row per
    ''' module, then a closing row. Each row is already a complete 194-byte frame body, with its
    ''' start byte, code, checksum and end bytes.
    ''' </summary>
    Private Smartphone_Flash_Buf(,) As Byte
    ''' <summary>
    ''' Outcome of the last Load_Calendar, one of the three Cal_Status constants. The calendar stage
    ''' of Send only sends pages when it is Cal_Status_Ok.
    ''' </summary>
    Private Cal_Status As Integer
    ''' <summary>
    ''' Path of the calendar now encoded in Cal_Flash, or "#" when there is none. Send compares it
    ''' with each module's calendar path, so modules sharing a calendar do not rebuild Cal_Flash.
    ''' </summary>
    Private Cal_Loaded As String
    ''' <summary>
    ''' Write cursors shared by Load_Calendar and Put_GZ_Date while Cal_Flash is built. GZ_Date_ind
    ''' is the quarter-hour index of the slot being encoded; page_Num and Page_Offset are the next
    ''' row and byte to write.
    ''' </summary>
    Private GZ_Date_ind As Integer
    ''' <summary>
    ''' Load_Calendar uses page_Num_ind to remember the first row of the week being encoded. Send
    ''' reuses it as the first Cal_Flash row of the week being sent.
    ''' </summary>
    Private page_Num_ind As Integer
    Private page_Num As Integer
    Private Page_Offset As Integer
    ''' <summary>
    ''' Cancel request raised by the quit button, or by the Escape handler, while Sending is True.
    ''' Every wait loop in Send polls it between DoEvents calls and jumps to Annule.
    ''' </summary>
    Private AnnulerSendGZ As Boolean
    Private USBDEV_RX_EVENT As Boolean
    ''' <summary>
    ''' Scratch buffer for the serial reads in USBDEV_Send_Trame, sized in the load handler to the
    ''' port's read buffer.
    ''' </summary>
    Private BufferRead() As Byte
    ''' <summary>
    ''' Name of the key file that Wr_USB_Key appends to, set by Send from the first module's MAC of
    ''' each group. While it is empty, Wr_USB_Key reports COMM_USBKEY_ERR_NOKEY.
    ''' </summary>
    Private USBKEY_File As String
    ''' <summary>
    ''' Folder of the key, found by Send through CleUSB_presente before any frame is written.
    ''' </summary>
    Private USBKEY_path As String
    ''' <summary>
    ''' True from the start of Send until a run fails or is cancelled. The quit button and Timer1
    ''' read it to choose between cancelling a run and closing the form.
    ''' </summary>
    Private Sending As Boolean
    ''' <summary>
    ''' Values of Cal_Status. Ok means the current date lies inside the calendar's range and
    ''' Cal_Flash was built. Expired means the date lies outside that range. Err means the file
    ''' could not be loaded.
    ''' </summary>
    Private Const Cal_Status_Ok As Integer = 2
    Private Const cal_Status_Expired As Integer = 1
    Private Const Cal_Status_Err As Integer = 0
    ''' <summary>
    ''' Results of the USB cable and USB key exchanges, read like the LAN ones: 0 success,
    ''' 3 no answer, anything else a failure; -1 is kept for "pending".
    ''' </summary>
    Enum Resultat_USBDEV As Integer
        COMM_USBDEV_OK = 0
        COMM_USBKEY_OK = 0
        COMM_USBDEV_ERR_CODE = 2
        COMM_USB_NO_ANSWER = 3
        COMM_USBKEY_ERR_NOKEY = 4
        COMM_USBKEY_ERR_WRITEFILE = 5
    End Enum

    ''' <summary>
    ''' Describes one exchange: the destination, the frame and its length, the reply buffer and the
    ''' result code. Being a structure, it is copied when boxed into the worker and copied back in
    ''' BW1_RunWorkerCompleted. The two byte arrays are references, so both copies share the same
    ''' buffers.
    ''' </summary>
    Structure STR_Comm
        Dim IP As String
        Dim Port As Integer
        Dim TX_Size As Integer
        Dim TX_Buf() As Byte
        Dim RX_Size As Integer
        Dim RX_Buf() As Byte
        Dim Answer_Size As Integer
        Dim Result As Integer
    End Structure

    ''' <summary>
    ''' The single exchange slot used by every Write_ method, USBDEV_Send_Trame and Wr_USB_Key, so
    ''' only one frame can be in flight. Send checks BackgroundWorker1.IsBusy before building the
    ''' next frame.
    ''' </summary>
    Dim Comm_Lan As STR_Comm
    ''' <summary>
    ''' Result of the last exchange as seen by Send's wait loops. Send sets it to -1 before each
    ''' Write_ call and waits until the completion handler, USBDEV_Send_Trame or Wr_USB_Key replaces
    ''' it. 0 means the reply arrived or the write succeeded, 3 means no answer, and other values
    ''' mean failure.
    ''' </summary>
    Dim Comm_Result As Integer

    ''' <summary>
    ''' Transport chosen by the caller before the form loads: "LAN", "USB" or "CLE_USB". The load
    ''' handler, Send and every Write_ method branch on it.
    ''' </summary>
    Public Com_Type As String
    ''' <summary>
    ''' Index of the residence to synchronise, or -1 for all residences. Sync_Group is a group index
    ''' within it, or -1 for all groups; the load handler forces it to -1 when Sync_Res is -1.
    ''' </summary>
    Public Sync_Res As Integer
    Public Sync_Group As Integer
    ''' <summary>
    ''' Number of modules with at least one pending upload, from Def_Count_Update. It is the maximum
    ''' of Progress_Bar1 and the total shown in L_count.
    ''' </summary>
    Dim Nb_GZ_2_Update As Integer

    ''' <summary>
    ''' Prepares the dialog: places it against the right edge of Form1, resets the status display,
    ''' sizes the buffers, computes Date_Base and the number of modules to update, then starts
    ''' Timer1 so Send runs once the form is up. For USB it first needs a selected residence and
    ''' group, and a serial port that answers with the first module's MAC. Declining the retry
    ''' prompt sets DialogResult to Cancel and returns before any of the later setup.
    ''' </summary>
    Private Sub Form_Send2GZ_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim Date_Synch As Date
        Dim I_Jour As Integer

        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        Me.Width = Panel_Header.Width
        Me.Panel_Header.BackColor = Color.FromArgb(9, 113, 228)

        ' A port left open by an earlier session is closed so that Rechercher_Module_maitre can
        ' reopen it.
        If SerialPort1.IsOpen Then
            SerialPort1.Close()
        End If

        USBDEV_RX_EVENT = False

        Pic_Status.Image = Nothing
        But_Sendf.Text = LG_Retry(LG_Sel)

        Select Case Com_Type
            Case "LAN"
                L_Title.Text = Intercaler_Espaces(LG_Sync_Title_LAN(LG_Sel))
                Pic_Tittle.Image = My.Resources.transfert_reseau
            Case "USB"
                ' Rechercher_Module_maitre reads ResGZ_sel and GroupGZ_sel to pick the MAC it must
                ' match, so both must be set.
                If ResGZ_sel = -1 Or GroupGZ_sel = -1 Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If
                L_Title.Text = Intercaler_Espaces(LG_Sync_Title_USB(LG_Sel))
                Pic_Tittle.Image = My.Resources.Symbol_USB
                ' Repeats the search until a port answers with the expected MAC. On success the
                ' port stays open for USBDEV_Send_Trame.
                While Not Rechercher_Module_maitre()
                    If MsgBox(LG_Sync_USB_Master_not_Found(LG_Sel), MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel) <> MsgBoxResult.Retry Then
                        Me.DialogResult = Windows.Forms.DialogResult.Cancel
                        Exit Sub
                    End If
                End While
            Case "CLE_USB"
                L_Title.Text = LG_Sync_Title_USBKey(LG_Sel)
                Pic_Tittle.Image = My.Resources.Symbol_USB
        End Select


        Sending = False

        T_Log.Text = ""
        L_count.Text = ""

        L_Status.Text = ""
        L_Status.ForeColor = Color.White
        L_count.ForeColor = Color.White
        ' A residence index of -1 means the whole network, so any group filter is dropped as well.
        If Sync_Res = -1 Then
            Sync_Group = -1
            L_Synch_What.Text = LG_Sync_All_Network(LG_Sel)
        Else
            If Sync_Group = -1 Then
                L_Synch_What.Text = LG_Synch(LG_Sel) & " : " & RGZ(Sync_Res).Name
            Else
                L_Synch_What.Text = LG_Synch(LG_Sel) & " : " & RGZ(Sync_Res).Name & " • " & RGZ(Sync_Res).Groups(Sync_Group).Name
            End If

        End If

        ' The reply buffer holds 221 bytes and the send buffer 301. The largest frame built here
        ' is a full calendar page: 19 header bytes, 256 data bytes, 2 checksum bytes and 2 end
        ' bytes, 279 in all.
        ReDim Comm_Lan.RX_Buf(220)
        ReDim Comm_Lan.TX_Buf(300)
        ' Calendar: 8 pages of 256 bytes for each of the 159 weeks, plus the page the last end
        ' marker may run into. Smartphone: one 194-byte page per plug, plus the group and end pages.
        ReDim Cal_Flash(8 * 159, 255)
        ReDim Smartphone_Flash_Buf(MAX_GZ + 1, 193)
        ' Serial replies are read whole from the port, up to its read buffer.
        ReDim BufferRead(SerialPort1.ReadBufferSize - 1)

        'Récup date de début de synchro
        Date_Synch = Date.Now
        ' DayOfWeek is 0 for Sunday, so subtracting 1 gives the days since Monday, with Sunday
        ' wrapped to 6. On a Wednesday the value is 2, and Date_Base becomes the Monday two days
        ' back at midnight.
        I_Jour = Date_Synch.DayOfWeek - 1
        If I_Jour < 0 Then I_Jour = 6
        Date_Base = New Date(Date_Synch.Year, Date_Synch.Month, Date_Synch.Day)
        Date_Base = Date_Base.Subtract(New System.TimeSpan(I_Jour, 0, 0, 0))

        ' Counting also clears Require_Upload_CfgExt on modules whose firmware is too old, before
        ' Send tests that flag.
        Nb_GZ_2_Update = Def_Count_Update()
        USBKEY_File = ""

        Progress_Bar2.Value = 0
        Progress_Bar1.Value = 0

        ' The retry button stays disabled until a run ends with errors.
        Me.But_Sendf.Enabled = False

        But_Quit1.Enabled = True
        But_Quit1.Text = LG_Cancel(LG_Sel)

        ' The first tick finds Sending False and calls Send.
        Me.Timer1.Start()
    End Sub


    ''' <summary>
    ''' Retry button: resets the label colours left red by a failed run, then runs Send again.
    ''' </summary>
    Private Sub But_Send_Click(sender As System.Object, e As System.EventArgs) Handles But_Sendf.Click
        L_Status.ForeColor = Color.White
        L_count.ForeColor = Color.White
        Send()
    End Sub

    ''' <summary>
    ''' Runs one synchronisation pass over the selected residences, groups and modules and shows the
    ''' outcome. For each module with work pending it runs, in order: the configuration frame, the
    ''' smartphone pages (first module only), the extended configuration and the flagged calendar
    ''' weeks. Each frame is tried up to Param_OK times, and the first module of a group may switch
    ''' between its local and remote address. Failures are written to T_Log and to bit 0 of
    ''' Default_Status. Any text left in T_Log marks the whole run as failed.
    ''' </summary>
    Public Sub Send()
        Dim R, G, Z As Integer
        Dim Val_Erreur As Byte, New_Param_Status As Integer
        Dim New_Major_Number, New_Minor_Number As Byte
        Dim Resultat As Boolean
        Dim Resultat_Cfg As Boolean
        Dim Resultat_CfgExt As Boolean
        Dim Resultat_Cal As Boolean
        Dim Firm_OK As Boolean
        Dim CreateFlash_pages As Boolean
        Dim Cal_File_Def As Boolean
        Dim Cal_Path As String

        Dim MAC As String
        Dim Firm As Integer

        Dim GZ_res_ind As Integer

        Dim IP As String
        Dim GZ_Is_RFset As Boolean
        Dim try_Count As Integer

        Dim Send_Count As Integer
        Dim Cal_Send_Count As Integer
        Dim Param_OK As Integer
        Dim d As TimeSpan
        Dim Ecart As Long
        Dim Ecart_Weeks As Integer
        Dim NbPages As Integer
        Dim Cal_Swap_Ind As Integer
        Dim Module_Cpt As Integer

        Dim Buffer As UInt64
        Dim Cpt_byte, Cpt_Offset, Cpt_byte_Page As Integer


        ' With the USB key as transport, the key must be present before anything else happens.
        ' Cancelling the prompt returns without changing any state.
        If Com_Type = "CLE_USB" Then

            'Recherche de la clé USB
            Do
                ' CleUSB_presente returns an empty string while no key is found. The prompt then
                ' repeats, with a 200 ms pause between checks.
                USBKEY_path = CleUSB_presente("MGZ")
                If USBKEY_path <> "" Then
                    Exit Do
                End If
                If MsgBox(LG_Sync_Insert_USBKey(LG_Sel), MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, LG_Sync_Title_USBKey(LG_Sel)) = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(200)
            Loop

            'Nettoyage de la clé
            If IO.Directory.Exists(USBKEY_path) Then
                Dim Fichier_Del As String
                ' Frame files from an earlier export (.GZ1 or .GZ2) are removed first, because
                ' Wr_USB_Key only appends. A file that cannot be deleted is left in place. The
                ' length test applies to the full path string.
                For Each Fichier_Del In IO.Directory.GetFiles(USBKEY_path)
                    Dim Size As Integer = Fichier_Del.Length
                    If Size > 12 AndAlso (Fichier_Del.Substring(Size - 4, 4).ToUpper = ".GZ2" Or Fichier_Del.Substring(Size - 4, 4).ToUpper = ".GZ1") Then
                        Try
                            IO.File.Delete(Fichier_Del)
                        Catch ex As Exception

                        End Try
                    End If
                Next
            End If

        End If

        But_Sendf.Enabled = False
        But_Sendf.Refresh()



        ' Clears any cancel request left from an earlier run before the wait loops start polling
        ' it.
        AnnulerSendGZ = False

        Pic_Status.Image = My.Resources.gear_refresh
        Pic_Status.Refresh()


        ' 2000 ms for both the send and the receive of each UDP exchange.
        TimeOutSocket = 2000

        page_Num = 0
        Page_Offset = 0
        GZ_Date_ind = 0

        page_Num_ind = 0

        IP = "0.0.0.0"
        Send_Count = 0

        Progress_Bar1.Value = Send_Count
        Progress_Bar1.Maximum = Nb_GZ_2_Update

        Progress_Bar2.Value = 0
        ' GZ_Is_RFset marks that the first module of the current group has already switched to its
        ' other address. It is cleared at each group and after each success, so every group gets
        ' at most one switch per stage.
        GZ_Is_RFset = False

        Sending = True

        ' No built path equals "#", so the first module with a calendar always loads its file.
        Cal_Status = Cal_Status_Err
        Cal_Loaded = "#"

        T_Log.Text = ""

        For R = 0 To RGZ_Count - 1
            Cal_File_Def = ((RGZ(R).Flags And 1) <> 0)
            If RGZ(R).Groups_Count > 0 Then
                ' Same residence and group filters as Def_Count_Update, so the counts in L_count
                ' and Progress_Bar1 match the modules visited.
                If Sync_Res < 0 OrElse R = Sync_Res Then
                    For G = 0 To RGZ(R).Groups_Count - 1
                        GZ_Is_RFset = False
                        ' Param_OK is the number of attempts per frame in every stage.
                        Param_OK = 5
                        If RGZ(R).Groups(G).Priz_Count > 0 Then
                            If Sync_Group < 0 OrElse G = Sync_Group Then
                                If Com_Type = "LAN" Then
                                    ' Bit 1 of the first module's Param1 excludes the whole group,
                                    ' as in Def_Count_Update.
                                    If ((RGZ(R).Groups(G).Priz(0).Param1 And 2) <> 0) Then Continue For
                                    ' For LAN, bit 0 of the residence Flags selects the remote
                                    ' address IP_Distante instead of the group IP. GZ_res_ind
                                    ' records the choice (0 local, 1 remote), so a failing first
                                    ' module knows which address to try instead.
                                    If ((RGZ(R).Flags) And 1) = 0 Then
                                        L_Title.Text = Intercaler_Espaces(LG_Sync_Title_LAN(LG_Sel))
                                        IP = RGZ(R).Groups(G).IP
                                        GZ_res_ind = 0
                                    Else
                                        L_Title.Text = Intercaler_Espaces(LG_Sync_Title_WAN(LG_Sel))
                                        IP = RGZ(R).IP_Distante
                                        GZ_res_ind = 1
                                    End If
                                    ' A group with no usable address is logged and skipped, and
                                    ' the run then ends as failed.
                                    If IP = "0.0.0.0" Then
                                        With T_Log
                                            .Text = .Text & "- " & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & " : " & LG_Err_IP(LG_Sel) & vbCrLf
                                            .Refresh()
                                        End With
                                        Continue For
                                    End If
                                End If
                                For Z = 0 To RGZ(R).Groups(G).Priz_Count - 1

                                    ' All frames of one group go to a single key file, named from
                                    ' characters 4 to 11 of the first module's MAC written as 12
                                    ' upper-case hex digits. For example, MAC 1A2B3C becomes
                                    ' 0000001A2B3C, giving the file 001A2B3C.gz1.
                                    If Com_Type = "CLE_USB" And Z = 0 Then
                                        MAC = String.Format("{0,12:X}", RGZ(R).Groups(G).Priz(Z).MAC).Replace(" ", "0")
                                        USBKEY_File = MAC.Substring(4, 8) & ".gz1"
                                    End If
                                    ' The same exclusion bit on the first module ends the module
                                    ' loop for the group.
                                    If Z = 0 Then
                                        If ((RGZ(R).Groups(G).Priz(Z).Param1 And 2) <> 0) Then Exit For
                                    End If
                                    ' The InfoGZ part of this test reads module 0 for every Z.
                                    ' Modules with a zero MAC or with bit 1 of Param1 set are
                                    ' filtered out just below.
                                    If RGZ(R).Groups(G).Priz(Z).Require_Upload_Calendar Or RGZ(R).Groups(G).Priz(Z).Require_Upload_Cfg Or RGZ(R).Groups(G).Priz(Z).Require_Upload_CfgExt Or RGZ(R).Groups(G).Priz(0).Require_Upload_InfoGZ _
                                        Then
                                        If RGZ(R).Groups(G).Priz(Z).MAC <> 0 AndAlso (RGZ(R).Groups(G).Priz(Z).Param1 And 2) = 0 Then
                                            Resultat = True
                                            ' Shows the count of modules finished so far, and the
                                            ' path of the module now being worked on.
                                            L_count.Text = String.Format("{0}/{1} :", Send_Count, Nb_GZ_2_Update)
                                            L_Status.Text = RGZ(R).Name & " / " & RGZ(R).Groups(G).Name & " / " & RGZ(R).Groups(G).Priz(Z).Name & "..."
                                            L_Status.Refresh()
                                            L_count.Refresh()

                                            ' Mise à jour de la configuration
                                            If RGZ(R).Groups(G).Priz(Z).Require_Upload_Cfg Or RGZ(R).Groups(G).Priz(Z).Require_Upload_Calendar Or RGZ(R).Groups(G).Priz(Z).Require_Upload_InfoGZ Then
                                                ' Write_Config reads Calendar_Send_DateNow and
                                                ' Calendar_Send_DateLastAction, so the module's
                                                ' calendar is loaded first. A calendar name of "#"
                                                ' means the module has none.
                                                If RGZ(R).Groups(G).Priz(Z).Calendar_Name <> "#" Then
                                                    Cal_Path = Folder_Files & "\MySelviVik\Calendar\" & RGZ(R).Groups(G).Priz(Z).Calendar_Group & "\" & RGZ(R).Groups(G).Priz(Z).Calendar_Name & ".cfg"
                                                    If Cal_Path <> Cal_Loaded Then
                                                        Load_Calendar(Cal_Path)
                                                    End If
                                                End If
' Target of the address switch below: the whole configuration stage restarts with the other IP.
GetIP_retryAfterFirstFailed:
                                                Resultat_Cfg = True
                                                ' Each attempt builds and sends a frame, then pumps
                                                ' messages until Comm_Result leaves -1. If the
                                                ' worker is still busy, the attempt is spent waiting
                                                ' 500 ms instead. Leaving the loop early keeps
                                                ' try_Count at or below Param_OK; the test after the
                                                ' loop reads that as stopping before the attempts
                                                ' ran out.
                                                For try_Count = 1 To Param_OK
                                                    Comm_Result = 1
                                                    ' Both values start each attempt as a failure. A
                                                    ' busy worker, or a reply that does not match, then
                                                    ' leaves them at 1.
                                                    New_Param_Status = 1
                                                    If Not BackgroundWorker1.IsBusy() Then
                                                        Comm_Result = -1
                                                        Write_Config(IP, R, G, Z)
                                                        Do
                                                            Windows.Forms.Application.DoEvents()
                                                            If Comm_Result <> -1 Then Exit Do
                                                            ' Cancellation is only noticed here, between
                                                            ' DoEvents calls, while a frame is outstanding.
                                                            If AnnulerSendGZ = True Then GoTo Annule
                                                        Loop
                                                        If Comm_Result = 0 Then
                                                            ' The key transport reads no reply, so a successful
                                                            ' file write counts as accepted.
                                                            If Com_Type = "CLE_USB" Then
                                                                New_Param_Status = 0
                                                                Exit For
                                                            End If
                                                            New_Param_Status = Lire_Resultat_Simple(Val_Erreur, New_Major_Number, New_Minor_Number)
                                                            If New_Param_Status <> 0 Then
                                                                ' Status 99 means the module asked for its whole
                                                                ' calendar. Upload_full_Calendar flags every week,
                                                                ' and the frame itself counts as accepted, so the
                                                                ' calendar stage later in this pass finds all weeks
                                                                ' flagged.
                                                                If New_Param_Status = 99 Then
                                                                    Upload_full_Calendar(R, G, Z)
                                                                    New_Param_Status = 0
                                                                End If
                                                            End If
                                                            If New_Param_Status = 0 Then Exit For
                                                        End If
                                                        ' A failed key write is not retried.
                                                        If Com_Type = "CLE_USB" Then
                                                            Exit For
                                                        End If
                                                        ' Short pause before retrying a frame that failed or
                                                        ' was answered with an error status.
                                                        Threading.Thread.Sleep(50)
                                                    Else
                                                        Resultat_Cfg = False
                                                        Threading.Thread.Sleep(500)
                                                    End If
                                                Next
                                                ' try_Count reaches Param_OK+1 only when every
                                                ' attempt ran out. If that happens after the address
                                                ' switch (GZ_Is_RFset True), it also goes to the
                                                ' result block, which judges the last Comm_Result
                                                ' and status.
                                                If try_Count <= Param_OK OrElse GZ_Is_RFset = True Then GoTo Resultat_Config
                                                'Echec : Est-ce un GZ.RF.SET ?
                                                If Z = 0 Then
                                                    ' Only the first module of a group may switch
                                                    ' address. A failing first module moves from the
                                                    ' local address to the remote one when a remote IP
                                                    ' exists, or from the remote address back to the
                                                    ' group IP.
                                                    GZ_Is_RFset = True

                                                    'Cas GZ Basic
                                                    If GZ_res_ind = 0 Then
                                                        ' A first module with no remote IP to fall back on
                                                        ' is logged, and the whole group is skipped.
                                                        If RGZ(R).IP_Distante <> "0.0.0.0" Then
                                                            IP = RGZ(R).IP_Distante
                                                            L_Title.Text = Intercaler_Espaces(LG_Sync_Title_WAN(LG_Sel))
                                                            L_Title.Refresh()
                                                            GoTo GetIP_retryAfterFirstFailed
                                                        Else
                                                            T_Log.Text = T_Log.Text & LG_Err_Master(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                            T_Log.Refresh()
                                                            GoTo Suivant_Groupe
                                                        End If
                                                    Else
                                                        IP = RGZ(R).Groups(G).IP
                                                        L_Title.Text = Intercaler_Espaces(LG_Sync_Title_LAN(LG_Sel))
                                                        L_Title.Refresh()
                                                        GoTo GetIP_retryAfterFirstFailed
                                                    End If

                                                End If
                                                ' A module other than the first only logs the
                                                ' failure, then moves on to the next module.
                                                T_Log.Text = T_Log.Text & LG_Err_Master(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                T_Log.Refresh()
                                                GoTo Suivant_Module
Resultat_Config:
                                                If Comm_Result = 0 Then
                                                    'SuccÃ¨s
                                                    If (GZ_Is_RFset = True) And try_Count <= Param_OK Then

                                                        ' A success after the address switch flips bit 0 of
                                                        ' the residence Flags, so later groups and runs
                                                        ' start with the address that answered. It also
                                                        ' updates the LAN/remote button image on Form1.
                                                        If (RGZ(R).Flags And 1) <> 0 Then
                                                            RGZ(R).Flags = RGZ(R).Flags And (Not 1)
                                                            Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_off
                                                        Else
                                                            RGZ(R).Flags = RGZ(R).Flags Or 1
                                                            Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_o
                                                        End If
                                                    End If
                                                    ' Cleared as in the other stages, so the next stage's
                                                    ' success does not flip the flag back.
                                                    GZ_Is_RFset = False

                                                    ' Accepted: the configuration and memory-clear
                                                    ' requests are done, and bit 0 of Default_Status,
                                                    ' the module's error mark, is cleared.
                                                    If New_Param_Status = 0 Then
                                                        RGZ(R).Groups(G).Priz(Z).Require_Upload_Cfg = False
                                                        RGZ(R).Groups(G).Priz(Z).Require_Memory_Clear = False
                                                        RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status And (Not 1)

                                                        ' Erreur de status
                                                    ElseIf New_Param_Status = 1 Then
                                                        ' Status 1 comes from Lire_Resultat_Simple when the
                                                        ' reply's function byte or the echoed MAC does not
                                                        ' match.
                                                        Resultat = False
                                                        T_Log.Text = T_Log.Text & LG_Err_Master(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                        T_Log.Refresh()
                                                        RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status Or 1
                                                        GoTo Suivant_Module
                                                    Else
                                                        ' Any other value is the module's own status byte,
                                                        ' or 2 when the reply's frame counter or function
                                                        ' code differs. It is logged with its number.
                                                        Resultat = False
                                                        T_Log.Text = T_Log.Text & LG_Err_Code(LG_Sel) & New_Param_Status.ToString & " : " & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                        T_Log.Refresh()
                                                        RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status Or 1
                                                        GoTo Suivant_Module
                                                    End If
                                                Else
                                                    'Echec définitif
                                                    RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status Or 1
                                                    ' 3 is a reply timeout; anything else is a socket,
                                                    ' serial or key-write failure, including a worker
                                                    ' still busy on every attempt.
                                                    If Comm_Result = 3 Then
                                                        'Echec rÃ©ponse
                                                        T_Log.Text = T_Log.Text & LG_Err_Master(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                        T_Log.Refresh()
                                                        ' Exit For leaves the module loop, so the remaining
                                                        ' modules of the group are skipped.
                                                        Exit For
                                                    Else
                                                        'Echec socket
                                                        T_Log.Text = T_Log.Text & LG_Err_Socket(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                        T_Log.Refresh()
                                                        Exit For
                                                    End If
                                                End If
                                            End If ' Upload calendar or cfg or InfoGZ

' Reached by every module that got past the configuration stage, whether or not that stage ran.
Suivant:
                                            'Spécial smartphone (tous les modules sur un flash)
                                            If Z = 0 Then
                                                ' The version bytes of the first module's last reply
                                                ' decide whether smartphone pages are sent: reply
                                                ' byte 19 arrives in New_Major_Number and byte 18 in
                                                ' Val_Erreur. Pages are sent when the major value is
                                                ' at least 2, or at least 1 with Val_Erreur at least
                                                ' 10: 1 and 12 sends, 1 and 5 does not. With the USB
                                                ' key no reply is read, so both stay 0 and
                                                ' Require_Upload_InfoGZ is simply cleared.
                                                If New_Major_Number < 1 OrElse Val_Erreur < 10 Then
                                                    CreateFlash_pages = False
                                                Else
                                                    CreateFlash_pages = True
                                                End If
                                                If CreateFlash_pages Or New_Major_Number >= 2 Then
                                                    ' Pages are rebuilt for the whole group each time,
                                                    ' then sent to the first module. The loop covers
                                                    ' Priz_Count+2 rows: the group row, one row per
                                                    ' module and the closing row.
                                                    Smartphone_Make_Flash_pages(R, G)
                                                    For Module_Cpt = 0 To RGZ(R).Groups(G).Priz_Count + 1
' Target of the address switch: only the current page's attempts start over.
Send_Smartphone_retry:
                                                        For try_Count = 1 To Param_OK
                                                            Comm_Result = 1
                                                            New_Param_Status = 1
                                                            If Not BackgroundWorker1.IsBusy() Then
                                                                Comm_Result = -1
                                                                ' Every page is addressed to module 0 with a body of
                                                                ' 194 bytes.
                                                                Write_Flash_page_Smartphone(IP, Module_Cpt, 194, R, G, 0)
                                                                Do
                                                                    Windows.Forms.Application.DoEvents()
                                                                    If Comm_Result <> -1 Then Exit Do
                                                                    If AnnulerSendGZ = True Then GoTo Annule
                                                                Loop
                                                                If Comm_Result = 0 Then
                                                                    If Com_Type = "CLE_USB" Then
                                                                        New_Param_Status = 0
                                                                        Exit For
                                                                    End If
                                                                    New_Param_Status = Lire_Resultat_Simple(Val_Erreur, New_Major_Number, New_Minor_Number)
                                                                    If New_Param_Status = 0 Then Exit For
                                                                End If
                                                                If Com_Type = "CLE_USB" Then
                                                                    Exit For
                                                                End If
                                                                Threading.Thread.Sleep(50)
                                                            Else
                                                                Threading.Thread.Sleep(500)
                                                            End If
                                                        Next
                                                        ' Same address fallback as the configuration stage,
                                                        ' but only the current page is restarted. Without a
                                                        ' remote IP, the rest of this module is skipped.
                                                        If try_Count > Param_OK AndAlso Not GZ_Is_RFset Then
                                                            'Echec : Est-ce un GZ.RF.SET ?
                                                            If Z = 0 Then
                                                                GZ_Is_RFset = True
                                                                If GZ_res_ind = 0 Then
                                                                    If RGZ(R).IP_Distante = "0.0.0.0" Then
                                                                        GoTo Suivant_Module
                                                                    End If
                                                                    IP = RGZ(R).IP_Distante
                                                                    L_Title.Text = Intercaler_Espaces(LG_Sync_Title_WAN(LG_Sel))
                                                                    L_Title.Refresh()
                                                                    GoTo Send_Smartphone_retry
                                                                Else
                                                                    IP = RGZ(R).Groups(G).IP
                                                                    L_Title.Text = Intercaler_Espaces(LG_Sync_Title_LAN(LG_Sel))
                                                                    L_Title.Refresh()
                                                                    GoTo Send_Smartphone_retry
                                                                End If
                                                            End If
                                                            T_Log.Text = T_Log.Text & LG_Err_Master(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                            T_Log.Refresh()
                                                            GoTo Suivant_Module
                                                        End If
                                                        If Comm_Result = 0 Then
                                                            'SuccÃ¨s
                                                            If (GZ_Is_RFset = True) And try_Count <= Param_OK Then
                                                                ' Flips the residence's address choice after a
                                                                ' success on the switched address, as in the
                                                                ' configuration stage.
                                                                If (RGZ(R).Flags And 1) <> 0 Then
                                                                    RGZ(R).Flags = RGZ(R).Flags And (Not 1)
                                                                    Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_off
                                                                Else
                                                                    RGZ(R).Flags = RGZ(R).Flags Or 1
                                                                    Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_o
                                                                End If
                                                            End If
                                                            GZ_Is_RFset = False
                                                            If New_Param_Status = 0 Then
                                                                ' The request is cleared after every accepted page
                                                                ' and set again on any failure, so it stays clear
                                                                ' only when every page got through.
                                                                RGZ(R).Groups(G).Priz(Z).Require_Upload_InfoGZ = False
                                                            ElseIf New_Param_Status = 1 Then
                                                                Resultat = False
                                                                T_Log.Text = T_Log.Text & LG_Err_Master(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                                T_Log.Refresh()
                                                                RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status Or 1
                                                                RGZ(R).Groups(G).Priz(Z).Require_Upload_InfoGZ = True
                                                                GoTo Suivant_Module
                                                            Else
                                                                Resultat = False
                                                                T_Log.Text = T_Log.Text & LG_Err_Code(LG_Sel) & New_Param_Status.ToString & " : " & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                                T_Log.Refresh()
                                                                RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status Or 1
                                                                RGZ(R).Groups(G).Priz(Z).Require_Upload_InfoGZ = True
                                                                GoTo Suivant_Module
                                                            End If
                                                        Else
                                                            'Echec définitif
                                                            RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status Or 1
                                                            RGZ(R).Groups(G).Priz(Z).Require_Upload_InfoGZ = True
                                                            ' Communication failures while sending smartphone
                                                            ' pages skip the rest of the group.
                                                            If Comm_Result = 3 Then
                                                                'Echec rÃ©ponse
                                                                T_Log.Text = T_Log.Text & LG_Err_Master(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                                T_Log.Refresh()
                                                                GoTo Suivant_Groupe
                                                            Else
                                                                'Echec socket
                                                                T_Log.Text = T_Log.Text & LG_Err_Socket(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                                T_Log.Refresh()
                                                                GoTo Suivant_Groupe
                                                            End If
                                                        End If
                                                    Next
                                                Else
                                                    ' No smartphone pages are needed for this version of
                                                    ' the module, so the pending request is dropped.
                                                    RGZ(R).Groups(G).Priz(Z).Require_Upload_InfoGZ = False
                                                End If
                                            End If

                                            If RGZ(R).Groups(G).Priz(Z).Require_Upload_CfgExt Then
                                                ' Firmware is computed as Hi*100+Lo; for example Hi
                                                ' 2 and Lo 9 give 209. The first module needs at
                                                ' least 209 and the others at least 206, the same
                                                ' test Def_Count_Update applies.
                                                Firm = RGZ(R).Groups(G).Priz(Z).Hi_Firmware * 100 + RGZ(R).Groups(G).Priz(Z).Lo_Firmware
                                                Firm_OK = False
                                                If Z = 0 AndAlso Firm >= 209 Then
                                                    Firm_OK = True
                                                End If
                                                If Z > 0 AndAlso Firm >= 206 Then
                                                    Firm_OK = True
                                                End If

                                                If Firm_OK Then
' Target of the address switch: the whole extended configuration stage restarts with the other IP.
GetIP_retryExtAfterFirstFailed:
                                                    Resultat_CfgExt = True
                                                    For try_Count = 1 To Param_OK
                                                        Comm_Result = 1
                                                        New_Param_Status = 1
                                                        If Not BackgroundWorker1.IsBusy() Then
                                                            Comm_Result = -1
                                                            Write_ConfigExt(IP, R, G, Z)
                                                            Do
                                                                Windows.Forms.Application.DoEvents()
                                                                If Comm_Result <> -1 Then Exit Do
                                                                If AnnulerSendGZ = True Then GoTo Annule
                                                            Loop
                                                            If Comm_Result = 0 Then
                                                                If Com_Type = "CLE_USB" Then
                                                                    New_Param_Status = 0
                                                                    Exit For
                                                                End If
                                                                New_Param_Status = Lire_Resultat_Simple(Val_Erreur, New_Major_Number, New_Minor_Number)
                                                                If New_Param_Status = 0 Then Exit For
                                                            End If
                                                            If Com_Type = "CLE_USB" Then
                                                                Exit For
                                                            End If
                                                            Threading.Thread.Sleep(50)
                                                        Else
                                                            Resultat_CfgExt = False
                                                            Threading.Thread.Sleep(500)
                                                        End If
                                                    Next
                                                    ' Same attempt counting and address fallback as the
                                                    ' configuration stage.
                                                    If try_Count <= Param_OK OrElse GZ_Is_RFset = True Then GoTo Resultat_ConfigExt
                                                    'Echec : Est-ce un GZ.RF.SET ?
                                                    If Z = 0 Then
                                                        GZ_Is_RFset = True
                                                        If GZ_res_ind = 0 Then
                                                            If RGZ(R).IP_Distante = "0.0.0.0" Then
                                                                GoTo Suivant_Module
                                                            End If
                                                            IP = RGZ(R).IP_Distante
                                                            L_Title.Text = Intercaler_Espaces(LG_Sync_Title_WAN(LG_Sel))
                                                            L_Title.Refresh()
                                                            GoTo GetIP_retryExtAfterFirstFailed
                                                        Else
                                                            IP = RGZ(R).Groups(G).IP
                                                            L_Title.Text = Intercaler_Espaces(LG_Sync_Title_LAN(LG_Sel))
                                                            L_Title.Refresh()
                                                            GoTo GetIP_retryExtAfterFirstFailed
                                                        End If
                                                    End If
                                                    T_Log.Text = T_Log.Text & LG_Err_Master(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                    T_Log.Refresh()
                                                    GoTo Suivant_Module
Resultat_ConfigExt:
                                                    If Comm_Result = 0 Then
                                                        'SuccÃ¨s
                                                        If (GZ_Is_RFset = True) And try_Count <= Param_OK Then

                                                            ' Flips the residence's address choice after a
                                                            ' success on the switched address.
                                                            If (RGZ(R).Flags And 1) <> 0 Then
                                                                RGZ(R).Flags = RGZ(R).Flags And (Not 1)
                                                                Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_off
                                                            Else
                                                                RGZ(R).Flags = RGZ(R).Flags Or 1
                                                                Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_o
                                                            End If
                                                        End If
                                                        GZ_Is_RFset = False

                                                        ' Accepted: the request and the error mark are
                                                        ' cleared, and the failure branches are skipped.
                                                        If New_Param_Status = 0 Then
                                                            RGZ(R).Groups(G).Priz(Z).Require_Upload_CfgExt = False
                                                            RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status And (Not 1)
                                                            GoTo Suivant_CfgExt
                                                            ' Erreur de status
                                                        ElseIf New_Param_Status = 1 Then
                                                            Resultat = False
                                                            T_Log.Text = T_Log.Text & LG_Err_Master(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                            T_Log.Refresh()
                                                            RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status Or 1
                                                            GoTo Suivant_Module
                                                        Else
                                                            Resultat = False
                                                            T_Log.Text = T_Log.Text & LG_Err_Code(LG_Sel) & New_Param_Status.ToString & " : " & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                            T_Log.Refresh()
                                                            RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status Or 1
                                                            GoTo Suivant_Module
                                                        End If
                                                    Else
                                                        'Echec définitif
                                                        RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status Or 1
                                                        ' Failures of this stage leave the module loop and
                                                        ' skip the rest of the group.
                                                        If Comm_Result = 3 Then
                                                            'Echec rÃ©ponse
                                                            T_Log.Text = T_Log.Text & LG_Err_Master(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                            T_Log.Refresh()
                                                            Exit For
                                                        Else
                                                            'Echec socket
                                                            T_Log.Text = T_Log.Text & LG_Err_Socket(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                            T_Log.Refresh()
                                                            Exit For
                                                        End If
                                                    End If
                                                Else
                                                    ' Firmware too old for the extended frame: the
                                                    ' request is dropped instead of sent.
                                                    RGZ(R).Groups(G).Priz(Z).Require_Upload_CfgExt = False
                                                End If ' Upload cfgExt
                                            End If
Suivant_CfgExt:

                                            ' Calendar stage. It loads the file if needed and
                                            ' realigns the per-week update flags to the calendar's
                                            ' current start. It then sends the rows of each
                                            ' flagged week from Calendar_Send_WeekInProgress to
                                            ' Calendar_Send_WeekEnd.
                                            If RGZ(R).Groups(G).Priz(Z).Require_Upload_Calendar Then
                                                If RGZ(R).Groups(G).Priz(Z).Calendar_Name <> "#" Then

                                                    Cal_Path = Folder_Files & "\MySelviVik\Calendar\" & RGZ(R).Groups(G).Priz(Z).Calendar_Group & "\" & RGZ(R).Groups(G).Priz(Z).Calendar_Name & ".cfg"
                                                    If Cal_Path <> Cal_Loaded Then
                                                        Load_Calendar(Cal_Path)
                                                    End If

                                                    If Cal_Status = Cal_Status_Ok Then

                                                        'Déplacement d'index
                                                        Cal_Swap_Ind = 0
                                                        ' Calendar_Update(i) flags week i, counted from
                                                        ' Calendar_Start_Date, as needing upload. When the
                                                        ' calendar now starts later, the flags move down by
                                                        ' the number of weeks between the two starts. With a
                                                        ' 14-day gap, flag 5 becomes flag 3 and weeks 157
                                                        ' and 158 are cleared. A start 159 or more weeks
                                                        ' later, or any earlier start, clears every flag. A
                                                        ' stored start of 0 leaves the flags unchanged.
                                                        If RGZ(R).Groups(G).Priz(Z).Calendar_Start_Date <> 0 Then
                                                            Ecart = Calendar_Send_DateDébut.Ticks - RGZ(R).Groups(G).Priz(Z).Calendar_Start_Date
                                                            If Ecart > 0 Then
                                                                'Decalage vers le bas
                                                                d = New TimeSpan(Ecart)
                                                                ' CInt rounds the week count, so a gap under half a
                                                                ' week gives 0 and the copy leaves every flag in
                                                                ' place.
                                                                Ecart_Weeks = CInt(d.TotalDays / 7)
                                                                If Ecart_Weeks < 159 Then
                                                                    For Cal_Swap_Ind = 0 To 159 - Ecart_Weeks - 1
                                                                        RGZ(R).Groups(G).Priz(Z).Calendar_Update(Cal_Swap_Ind) = RGZ(R).Groups(G).Priz(Z).Calendar_Update(Cal_Swap_Ind + Ecart_Weeks)
                                                                    Next
                                                                    ' After the copy loop Cal_Swap_Ind is
                                                                    ' 159-Ecart_Weeks, so this clears the tail left
                                                                    ' empty by the shift.
                                                                    For id = Cal_Swap_Ind To 158
                                                                        RGZ(R).Groups(G).Priz(Z).Calendar_Update(id) = False
                                                                    Next
                                                                Else
                                                                    For Cal_Swap_Ind = 0 To 158
                                                                        RGZ(R).Groups(G).Priz(Z).Calendar_Update(Cal_Swap_Ind) = False
                                                                    Next
                                                                End If
                                                            ElseIf Ecart < 0 Then
                                                                'Decalage vers le haut ou initialisation (annÃ©e pas couverte par le cal)
                                                                For Cal_Swap_Ind = 0 To 158
                                                                    RGZ(R).Groups(G).Priz(Z).Calendar_Update(Cal_Swap_Ind) = False
                                                                Next
                                                            End If
                                                        End If
                                                        ' Stored in ticks, so the next run can measure the
                                                        ' shift again.
                                                        RGZ(R).Groups(G).Priz(Z).Calendar_Start_Date = Calendar_Send_DateDébut.Ticks
                                                        'Dénombrer les mises à jours
                                                        NbPages = 0
                                                        ' Counts the flagged weeks in the window; each one
                                                        ' is a single step of Progress_Bar2.
                                                        For Cal_Swap_Ind = Calendar_Send_WeekInProgress To Calendar_Send_WeekEnd
                                                            If RGZ(R).Groups(G).Priz(Z).Calendar_Update(Cal_Swap_Ind) = True Then NbPages = NbPages + 1
                                                        Next
                                                        'Remplir la barre de progression avec le contexte de progression
                                                        Progress_Bar2.Value = 0
                                                        Progress_Bar2.Maximum = NbPages

                                                        'Effectuer le transfert
                                                        'Critère arrÃªt boucle : a1) arrÃªt utilisateur (anomalie a2) Echec par socket a3) Timeout
                                                        Resultat_Cal = True
                                                        ' page_Num_ind is the first Cal_Flash row of week
                                                        ' Cal_Swap_Ind: 0 for Calendar_Send_WeekInProgress,
                                                        ' plus 8 for each later week, the layout
                                                        ' Load_Calendar used. It also advances past weeks
                                                        ' that are not sent.
                                                        page_Num_ind = 0
                                                        Cal_Send_Count = 0
                                                        For Cal_Swap_Ind = Calendar_Send_WeekInProgress To Calendar_Send_WeekEnd
                                                            If RGZ(R).Groups(G).Priz(Z).Calendar_Update(Cal_Swap_Ind) Then
                                                                Cpt_Offset = 0
                                                                Buffer = 0
                                                                If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 AndAlso RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count Then
                                                                    Buffer = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC
                                                                End If
                                                                ' Each week owns 8 rows, sent in order until the row
                                                                ' that holds the week's end marker.
                                                                For Cpt_byte_Page = 0 To 7
                                                                    For cpt_Byte = 0 To 255
                                                                        ' Finds how much of the row to send. Cpt_Offset
                                                                        ' counts consecutive 0xFF bytes until it sees three,
                                                                        ' the FF FF FF end entry; it then counts the three
                                                                        ' bytes of the entry that follows. At the sixth
                                                                        ' byte, cpt_Byte becomes a length: a marker at
                                                                        ' offsets 30-32 gives a 36-byte send. Without a
                                                                        ' marker the loop ends at 256, a full row. The count
                                                                        ' carries across rows, so a marker split between two
                                                                        ' rows is still found.
                                                                        If Cpt_Offset < 3 Then
                                                                            If Cal_Flash(page_Num_ind + Cpt_byte_Page, cpt_Byte) = 255 Then
                                                                                Cpt_Offset += 1
                                                                            Else
                                                                                Cpt_Offset = 0
                                                                            End If
                                                                        Else
                                                                            Cpt_Offset += 1
                                                                            If Cpt_Offset = 6 Then
                                                                                cpt_Byte += 1
                                                                                Exit For
                                                                            End If
                                                                        End If
                                                                    Next
Send_p_retry:
                                                                    ' Length of this row's send, fixed before the
                                                                    ' attempts so that a rerun after the address switch
                                                                    ' sends the same bytes.
                                                                    Dim cpt_byte1 As Integer = cpt_Byte
                                                                    For try_Count = 1 To Param_OK
                                                                        Comm_Result = 1
                                                                        New_Param_Status = 1
                                                                        If Not BackgroundWorker1.IsBusy() Then
                                                                            Comm_Result = -1
                                                                            ' The device page index is the Cal_Flash row itself.
                                                                            Write_Flash_page_Calendar(IP, page_Num_ind + Cpt_byte_Page, cpt_byte1, R, G, Z)
                                                                            Do
                                                                                Windows.Forms.Application.DoEvents()
                                                                                If Comm_Result <> -1 Then Exit Do
                                                                                If AnnulerSendGZ = True Then GoTo Annule
                                                                            Loop
                                                                            If Comm_Result = 0 Then
                                                                                If Com_Type = "CLE_USB" Then
                                                                                    New_Param_Status = 0
                                                                                    Exit For
                                                                                End If
                                                                                New_Param_Status = Lire_Resultat_Simple(Val_Erreur, New_Major_Number, New_Minor_Number)
                                                                                If New_Param_Status = 0 Then Exit For
                                                                            End If
                                                                            If Com_Type = "CLE_USB" Then
                                                                                Exit For
                                                                            End If
                                                                            Threading.Thread.Sleep(75)
                                                                        Else
                                                                            Resultat_Cal = False
                                                                            Threading.Thread.Sleep(500)
                                                                        End If
                                                                    Next
                                                                    ' Same attempt counting and address fallback as the
                                                                    ' configuration stage, restarting only this row.
                                                                    If try_Count <= Param_OK OrElse GZ_Is_RFset = True Then GoTo Suivant_Cal_Page
                                                                    'Echec : Est-ce un GZ.RF.SET ?
                                                                    If Z = 0 Then
                                                                        GZ_Is_RFset = True
                                                                        If GZ_res_ind = 0 Then
                                                                            If RGZ(R).IP_Distante = "0.0.0.0" Then
                                                                                GoTo Suivant_Module
                                                                            End If
                                                                            IP = RGZ(R).IP_Distante
                                                                            L_Title.Text = Intercaler_Espaces(LG_Sync_Title_WAN(LG_Sel))
                                                                            L_Title.Refresh()
                                                                            GoTo Send_p_retry
                                                                        Else
                                                                            IP = RGZ(R).Groups(G).IP
                                                                            L_Title.Text = Intercaler_Espaces(LG_Sync_Title_LAN(LG_Sel))
                                                                            L_Title.Refresh()
                                                                            GoTo Send_p_retry
                                                                        End If
                                                                    End If
                                                                    T_Log.Text = T_Log.Text & LG_Err_Master(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                                    T_Log.Refresh()
                                                                    GoTo Suivant_Module
Suivant_Cal_Page:
                                                                    If Comm_Result = 0 Then
                                                                        'SuccÃ¨s
                                                                        If (GZ_Is_RFset = True) And try_Count <= Param_OK Then
                                                                            ' Flips the residence's address choice after a
                                                                            ' success on the switched address.
                                                                            If (RGZ(R).Flags And 1) <> 0 Then
                                                                                RGZ(R).Flags = RGZ(R).Flags And (Not 1)
                                                                                Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_off
                                                                            Else
                                                                                RGZ(R).Flags = RGZ(R).Flags Or 1
                                                                                Form1.But_SwitchLanOnOff.Image = My.Resources.s_r_o
                                                                            End If
                                                                        End If
                                                                        GZ_Is_RFset = False
                                                                        ' The week flag is cleared after every accepted row
                                                                        ' and set again on any failure, so a partly sent
                                                                        ' week stays flagged for the next run.
                                                                        If New_Param_Status = 0 Then
                                                                            RGZ(R).Groups(G).Priz(Z).Calendar_Update(Cal_Swap_Ind) = False
                                                                            RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status And (Not 1)
                                                                        Else
                                                                            Resultat = False
                                                                            RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status Or 1
                                                                            RGZ(R).Groups(G).Priz(Z).Calendar_Update(Cal_Swap_Ind) = True
                                                                            If New_Param_Status = 1 Then
                                                                                'CRC Reçu erroné
                                                                                T_Log.Text = T_Log.Text & LG_Err_Master(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                                                T_Log.Refresh()
                                                                                GoTo Suivant_Module
                                                                            Else
                                                                                'Code erreur
                                                                                T_Log.Text = T_Log.Text & LG_Err_Code(LG_Sel) & New_Param_Status.ToString & " : " & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                                                T_Log.Refresh()
                                                                                GoTo Suivant_Module
                                                                            End If
                                                                        End If
                                                                    Else
                                                                        'Echec définitif
                                                                        RGZ(R).Groups(G).Priz(Z).Default_Status = RGZ(R).Groups(G).Priz(Z).Default_Status Or 1
                                                                        RGZ(R).Groups(G).Priz(Z).Calendar_Update(Cal_Swap_Ind) = True
                                                                        ' Communication failures on a calendar row skip the
                                                                        ' rest of the group, leaving the week flagged.
                                                                        If Comm_Result = 3 Then
                                                                            'Echec rÃ©ponse
                                                                            T_Log.Text = T_Log.Text & LG_Err_Master(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                                            T_Log.Refresh()
                                                                            GoTo Suivant_Groupe
                                                                        Else
                                                                            'Echec socket
                                                                            T_Log.Text = T_Log.Text & LG_Err_Socket(LG_Sel) & RGZ(R).Name & "/" & RGZ(R).Groups(G).Name & "/" & RGZ(R).Groups(G).Priz(Z).Name & vbCrLf
                                                                            T_Log.Refresh()
                                                                            GoTo Suivant_Groupe
                                                                        End If
                                                                    End If
                                                                    ' Stops after the row that holds the end marker;
                                                                    ' rows past it are not sent.
                                                                    If Cpt_Offset = 6 Then Exit For
                                                                Next
                                                                Progress_Bar2.Value += 1
                                                                Cal_Send_Count += 1
                                                            End If
                                                            page_Num_ind += 8
                                                        Next
                                                        ' After the week loop, Cal_Swap_Ind is
                                                        ' Calendar_Send_WeekEnd+1. So this loop, and the one
                                                        ' below, mark weeks outside the window as not
                                                        ' needing upload.
                                                        For Cal_Swap_Ind = Cal_Swap_Ind To 158
                                                            RGZ(R).Groups(G).Priz(Z).Calendar_Update(Cal_Swap_Ind) = False
                                                        Next
                                                        If Calendar_Send_WeekInProgress > 0 Then
                                                            For Cal_Swap_Ind = 0 To Calendar_Send_WeekInProgress - 1
                                                                RGZ(R).Groups(G).Priz(Z).Calendar_Update(Cal_Swap_Ind) = False
                                                            Next
                                                        End If
                                                        ' Failures that jumped away above never reach this
                                                        ' point, so their Require_Upload_Calendar stays set
                                                        ' for a later run.
                                                        If Resultat_Cal Then
                                                            RGZ(R).Groups(G).Priz(Z).Require_Upload_Calendar = False
                                                        Else
                                                            Resultat = False
                                                        End If
                                                    ElseIf Cal_Status = cal_Status_Expired Then
                                                        RGZ(R).Groups(G).Priz(Z).Require_Upload_Calendar = False
                                                        For id = 0 To 158
                                                            RGZ(R).Groups(G).Priz(Z).Calendar_Update(id) = False
                                                        Next
                                                    End If
                                                End If
                                            End If
                                            ' A module counts as done only when no stage set
                                            ' Resultat to False, and the count never passes the
                                            ' total shown.
                                            If Resultat AndAlso Send_Count < Nb_GZ_2_Update Then Send_Count += 1
                                        Else
                                            'Erreur MAC
                                        End If
                                    End If
Suivant_Module:
                                    ' Also reached by every GoTo Suivant_Module, so the bar
                                    ' follows the count even after a failed module.
                                    Progress_Bar1.Value = Send_Count
                                Next
                            End If
                        End If
Suivant_Groupe:
                    Next
                End If
            End If
        Next
        ' A run succeeds only if nothing was logged. Success leaves Sending True and restarts
        ' Timer1, whose next tick ends the dialog with OK. After errors the form stays open, with
        ' the retry button enabled and the quit button labelled Close.
        If T_Log.Text = "" Then
            L_Status.Text = LG_Sync_Ok(LG_Sel)
            L_Status.ForeColor = Color.FromArgb(169, 212, 45)
            L_count.ForeColor = Color.FromArgb(169, 212, 45)
            Pic_Status.Image = My.Resources.check2
            But_Sendf.Enabled = False
            Timer1.Start()
        Else
            L_Status.Text = LG_Sync_Err(LG_Sel)
            L_Status.ForeColor = Color.Red
            L_count.ForeColor = Color.Red
            Panel_Header.BackColor = Color.FromArgb(189, 22, 34)
            Pic_Status.Image = My.Resources.warning
            But_Sendf.Enabled = True
            Sending = False
            But_Quit1.Text = LG_Close(LG_Sel)
        End If

        ' Skips the cancellation block.
        GoTo Suivant_GZ
Annule:   'Annul utilisateur
        L_Status.Text = LG_Sync_Abort(LG_Sel)
        L_Status.ForeColor = Color.White
        L_count.ForeColor = Color.White
        Panel_Header.BackColor = Color.FromArgb(189, 22, 34)
        Pic_Status.Image = My.Resources.warning
        ' Cancellation ends the dialog with OK. The flags keep whatever state the frames already
        ' accepted gave them.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Sending = False

Suivant_GZ:
        L_count.Text = String.Format("{0}/{1} :", Send_Count, Nb_GZ_2_Update)
        ' Refreshes the status icons in Form1's tree after the flags changed.
        Form1.TV_Reseau_Set_Pictos()

    End Sub

    ''' <summary>
    ''' Loads a calendar file and, when the current date lies inside its range, encodes each week
    ''' from Calendar_Send_WeekInProgress to Calendar_Send_WeekEnd into Cal_Flash. Each week becomes
    ''' 8 rows of 3-byte change entries. If the load fails, the path is logged and Cal_Status
    ''' becomes Err. Outside the range, Cal_Status becomes Expired and Cal_Flash is left untouched.
    ''' </summary>
    Public Sub Load_Calendar(Cal_Path As String)
        Dim GZ_State As Byte

        'Loading file
        If Not Load_Calendrier_For_Send(Cal_Path) Then
            ' Resetting Cal_Loaded makes the next module with the same path try the file again.
            Cal_Loaded = "#"
            Cal_Status = Cal_Status_Err
            T_Log.Text &= Langue.LG_Err_Cal(Langue.LG_Sel) & Cal_Path & vbCrLf
            T_Log.Refresh()
        Else
            ' Set even when the calendar turns out expired, so the next module using it does not
            ' reload it.
            Cal_Loaded = Cal_Path

            'Checking Expiration
            If Calendar_Send_DateNow >= Calendar_Send_DateDébut AndAlso Calendar_Send_DateNow < Calendar_Send_DateLastAction Then

                'Generating Flash
                page_Num = 0
                ' Quarter-hour index of Calendar_Send_DateNow from Date_Base, since 9,000,000,000
                ' ticks make 15 minutes; CInt rounds. If Calendar_Send_DateNow is Tuesday 10:00 of
                ' the base week, the index is (24+10)*4 = 136.
                Dim delta_date As Long = Calendar_Send_DateNow.Ticks - Date_Base.Ticks
                Dim GZ_Date As Integer = CInt(delta_date / 9000000000L)

                ' Each week starts on its own 8-row boundary, whatever the previous week used. A
                ' week has 672 slots, so it holds at most 672 entries plus the end marker and the
                ' next-change entry. That is 674 * 3 = 2022 bytes, which fits in 8 * 256 = 2048.
                For calendar_ind = Calendar_Send_WeekInProgress To Calendar_Send_WeekEnd
                    page_Num_ind = page_Num
                    GZ_Date_ind = GZ_Date
                    Page_Offset = 0
                    For W_Day = 0 To 6
                        For Q_Hour = 0 To 95
                            ' The first slot of each week always gets an entry giving the starting
                            ' state. Later slots get one only when the state changes, so GZ_State
                            ' always holds the last state written.
                            If W_Day = 0 AndAlso Q_Hour = 0 Then
                                If Calendar_Send(calendar_ind, W_Day, Q_Hour) = 1 Then
                                    GZ_State = 1
                                    Put_GZ_Date(page_Num, Page_Offset, GZ_State, GZ_Date_ind)
                                Else
                                    GZ_State = 0
                                    Put_GZ_Date(page_Num, Page_Offset, GZ_State, GZ_Date_ind)
                                End If

                            Else

                                If Calendar_Send(calendar_ind, W_Day, Q_Hour) <> GZ_State Then
                                    GZ_State = Calendar_Send(calendar_ind, W_Day, Q_Hour)
                                    Put_GZ_Date(page_Num, Page_Offset, GZ_State, GZ_Date_ind)
                                End If
                            End If
                            ' Moves on one quarter hour per slot, 96 per day.
                            GZ_Date_ind += 1
                        Next
                    Next

                    ' Ajout de la date fictive de fin de semaine
                    Put_GZ_Date(page_Num, Page_Offset, 1, 8388607)
                    ' Index of the first slot after this week, in the following weeks, whose state
                    ' differs from the week's last state. The entry written after the end marker
                    ' records that change with the flipped state, e.g. a week ending in state 0
                    ' whose next 1 comes at index 700 gets an entry 700 with state 1.
                    Dim Tmp As Integer = Get_Date_Next_Change(calendar_ind, Calendar_Send_WeekEnd, GZ_State, GZ_Date_ind)
                    Dim Final_State As Byte
                    Final_State = GZ_State Xor 1

                    ' Ajout du changement d'état en cours de week
                    Put_GZ_Date(page_Num, Page_Offset, Final_State, Tmp)

                    ' 672 = 7 days * 96 quarter hours: the first index of the next week.
                    GZ_Date += 672
                    ' The next week starts 8 rows after this week's first row; the rows this week
                    ' left unused keep their earlier contents.
                    page_Num = page_Num_ind + 8
                Next
                ' The end marker is index 8388607, the largest 23-bit value. With state 1 it
                ' encodes as FF FF FF, which Send's row scan uses to find the end of a week.
                Cal_Status = Cal_Status_Ok
            Else
                Cal_Status = cal_Status_Expired
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans weeks C_Start+1 to C_End slot by slot, counting from index C_Date_Ind, and returns the
    ''' index of the first slot whose state differs from C_State. If every later slot matches, the
    ''' result is one past the last week. For the last week (C_Start = C_End) it returns C_Date_Ind.
    ''' Example: from index 700 with state 0, if the next week's first two slots are 0 and the third
    ''' is 1, the result is 702.
    ''' </summary>
    Public Function Get_Date_Next_Change(C_Start As Integer, C_End As Integer, C_State As Byte, C_Date_Ind As Integer) As Integer
        'recherche du premier bit != de state
        Get_Date_Next_Change = C_Date_Ind
        Dim From_State As Byte = C_State
        Dim ii As Integer
        Dim jj As Integer
        Dim kk As Integer

        If C_Start = C_End Then Exit Function
        For ii = C_Start + 1 To C_End
            For jj = 0 To 6
                For kk = 0 To 95
                    If Calendar_Send(ii, jj, kk) <> From_State Then Exit Function
                    Get_Date_Next_Change += 1
                Next
            Next
        Next
    End Function

    ''' <summary>
    ''' Writes one 3-byte entry at Page/Offset and advances both; when Offset reaches 256 it moves
    ''' to the next row, so an entry may straddle two rows. The bytes are the low byte, the middle
    ''' byte, then the top 7 bits with bit 7 set for state 1. Index 1000 (0x3E8) with state 1 gives
    ''' E8 03 80. Only the low 23 bits of the index are kept.
    ''' </summary>
    Public Sub Put_GZ_Date(ByRef Page As Integer, ByRef Offset As Integer, State As Byte, Cal_Date_index As Integer)

        Cal_Flash(Page, Offset) = Cal_Date_index And 255
        Offset += 1
        If Offset = 256 Then
            Offset = 0
            Page += 1
        End If

        Cal_Flash(Page, Offset) = (Cal_Date_index >> 8) And 255
        Offset += 1
        If Offset = 256 Then
            Offset = 0
            Page += 1
        End If

        If State = 1 Then
            Cal_Flash(Page, Offset) = ((Cal_Date_index >> 16) And 127) + 128
        Else
            Cal_Flash(Page, Offset) = (Cal_Date_index >> 16) And 127
        End If
        Offset += 1
        If Offset = 256 Then
            Offset = 0
            Page += 1
        End If
    End Sub

    ''' <summary>
    ''' Builds the 48-byte configuration frame (function 3) for module Z in Comm_Lan and hands it to
    ''' the transport chosen by Com_Type. The frame carries the current date and time, the
    ''' calendar's current and end quarter-hour indices counted from Date_Base, the mode and its
    ''' date, group flags, report times and the memory-clear request.
    ''' </summary>
    Public Sub Write_Config(IP As String, R As Integer, G As Integer, Z As Integer)
        Dim TX_mac, RX_mac, MAC_Ttl, MAC_Rf1, MAC_Rf2 As UInt64
        Dim Xor16 As UInt16
        Dim D_Now As Date
        Dim Temp_Byte As Byte
        Dim Day_Week As Integer
        Dim Temp_Date As Integer
        Dim Ecart As Long
        Dim Days_Params As Byte
        Dim cpt_Byte As Integer


        TX_mac = RGZ(R).Groups(G).Priz(Z).MAC
        Comm_Lan.IP = IP
        Comm_Lan.Port = RGZ(R).Groups(G).Port

        MAC_Rf1 = 0
        MAC_Rf2 = 0
        ' Repeater MACs come from other modules of the same group, by index. Index 0 and
        ' out-of-range values mean no repeater, and a second repeater is only taken when a first
        ' exists.
        If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 AndAlso RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count Then
            MAC_Rf1 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC
            If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0 AndAlso RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < RGZ(R).Groups(G).Priz_Count Then
                MAC_Rf2 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC
            End If
        End If

        ' Header shared by every frame: 0x10 to start, then the function code. Bytes 2-5 hold the
        ' low 32 bits of the target MAC, low byte first. Bytes 6-9 and 10-13 hold the two repeater
        ' MACs.
        Comm_Lan.TX_Buf(0) = &H10
        Comm_Lan.TX_Buf(1) = &H3      'Function Trame
        Comm_Lan.TX_Buf(2) = TX_mac And &HFF& 'FF_MAC_L2
        Comm_Lan.TX_Buf(3) = (TX_mac >> 8) And &HFF&    'FF_MAC_L1
        Comm_Lan.TX_Buf(4) = (TX_mac >> 16) And &HFF&    'FF_MAC_H1
        Comm_Lan.TX_Buf(5) = (TX_mac >> 24) And &HFF&    'FF_MAC_H2
        Comm_Lan.TX_Buf(6) = MAC_Rf1 And &HFF&
        Comm_Lan.TX_Buf(7) = (MAC_Rf1 >> 8) And &HFF&
        Comm_Lan.TX_Buf(8) = (MAC_Rf1 >> 16) And &HFF&
        Comm_Lan.TX_Buf(9) = (MAC_Rf1 >> 24) And &HFF&
        Comm_Lan.TX_Buf(10) = MAC_Rf2 And &HFF&
        Comm_Lan.TX_Buf(11) = (MAC_Rf2 >> 8) And &HFF&
        Comm_Lan.TX_Buf(12) = (MAC_Rf2 >> 16) And &HFF&
        Comm_Lan.TX_Buf(13) = (MAC_Rf2 >> 24) And &HFF&
        Comm_Lan.TX_Buf(14) = 0
        ' Each frame carries a new counter value in byte 15; Lire_Resultat_Simple only accepts a
        ' reply that echoes it.
        LAN_trame_Count += 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count
        Comm_Lan.TX_Buf(16) = RGZ(R).Groups(G).Priz(Z).Calendar_Params

        'GZ Time
        D_Now = Date.Now
        ' The year is sent as its offset from 2000, and years before 2000 as 0.
        If D_Now.Year >= 2000 Then
            Temp_Byte = D_Now.Year - 2000
        Else
            Temp_Byte = 0
        End If
        Comm_Lan.TX_Buf(17) = ConvByte2BCD(Temp_Byte)
        Comm_Lan.TX_Buf(18) = ConvByte2BCD(D_Now.Month)
        Comm_Lan.TX_Buf(19) = ConvByte2BCD(D_Now.Day)
        Comm_Lan.TX_Buf(20) = ConvByte2BCD(D_Now.Hour)
        Comm_Lan.TX_Buf(21) = ConvByte2BCD(D_Now.Minute)
        Comm_Lan.TX_Buf(22) = ConvByte2BCD(D_Now.Second)
        ' DayOfWeek is 0 for Sunday, so Sunday is mapped to 7, making Monday to Sunday run 1 to 7.
        Day_Week = D_Now.DayOfWeek
        If Day_Week = 0 Then Day_Week = 7
        Comm_Lan.TX_Buf(23) = ConvByte2BCD(Day_Week)

        If RGZ(R).Groups(G).Priz(Z).Calendar_Name <> "#" Then
            ' Current quarter-hour index from Date_Base, the same origin Load_Calendar used for
            ' the Cal_Flash entries. 0xFFFFFF is sent when the module has no calendar.
            Ecart = Calendar_Send_DateNow.Ticks - Date_Base.Ticks
            Temp_Date = CInt(Ecart / 9000000000)
        Else
            Temp_Date = &HFFFFFF
        End If

        ' Each index goes out as 3 bytes, low byte first.
        Comm_Lan.TX_Buf(24) = Temp_Date And 255
        Comm_Lan.TX_Buf(25) = (Temp_Date >> 8) And 255
        Comm_Lan.TX_Buf(26) = (Temp_Date >> 16) And 255

        If RGZ(R).Groups(G).Priz(Z).Calendar_Name <> "#" Then
            Dim DateDD As DateTime
            ' The end index is the last quarter hour of the calendar's last day: Date_LastAction
            ' plus 23 h 45 min.
            DateDD = Calendar_Send_DateLastAction.Add(New System.TimeSpan(23, 45, 0))
            Ecart = DateDD.Ticks - Date_Base.Ticks
            Temp_Date = CInt(Ecart / 9000000000)
        Else
            Temp_Date = &HFFFFFF
        End If

        Comm_Lan.TX_Buf(27) = Temp_Date And 255
        Comm_Lan.TX_Buf(28) = (Temp_Date >> 8) And 255
        Comm_Lan.TX_Buf(29) = (Temp_Date >> 16) And 255

        Comm_Lan.TX_Buf(30) = RGZ(R).Groups(G).Priz(Z).Param1

        Comm_Lan.TX_Buf(31) = RGZ(R).Groups(G).Priz(Z).GZ_Mode
        ' Modes 1 and 2 carry a date in Param_Mode, in ticks, sent as an index from Date_Base.
        ' Other modes send 0xFFFFFF.
        If RGZ(R).Groups(G).Priz(Z).GZ_Mode = 1 Or RGZ(R).Groups(G).Priz(Z).GZ_Mode = 2 Then
            Ecart = RGZ(R).Groups(G).Priz(Z).Param_Mode - Date_Base.Ticks
            Temp_Date = CInt(Ecart / 9000000000)
        Else
            Temp_Date = &HFFFFFF
        End If
        Comm_Lan.TX_Buf(32) = Temp_Date And 255
        Comm_Lan.TX_Buf(33) = (Temp_Date >> 8) And 255
        Comm_Lan.TX_Buf(34) = (Temp_Date >> 16) And 255

        Days_Params = 0
        ' Only bit 0 of RGZ_params is forwarded.
        If RGZ_params And 1 Then Days_Params += 1

        Comm_Lan.TX_Buf(35) = Days_Params
        Comm_Lan.TX_Buf(36) = RGZ(R).Groups(G).Param_Flags

        ' Report times use the group's defaults unless the module overrides them.
        If RGZ(R).Groups(G).Priz(Z).Report_Time1_Default Then
            Comm_Lan.TX_Buf(37) = RGZ(R).Groups(G).Report1_Index15mn
        Else
            Comm_Lan.TX_Buf(37) = RGZ(R).Groups(G).Priz(Z).Report_Time1
        End If

        If RGZ(R).Groups(G).Priz(Z).Report_Time2_Default Then
            Comm_Lan.TX_Buf(38) = RGZ(R).Groups(G).Report2_Index15mn
        Else
            Comm_Lan.TX_Buf(38) = RGZ(R).Groups(G).Priz(Z).Report_Time2
        End If

        ' Follows Require_Memory_Clear, which Send clears once this frame is accepted.
        If RGZ(R).Groups(G).Priz(Z).Require_Memory_Clear Then
            Comm_Lan.TX_Buf(39) = 1
        Else
            Comm_Lan.TX_Buf(39) = 0
        End If

        Comm_Lan.TX_Buf(40) = RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode
        Comm_Lan.TX_Buf(41) = RGZ(R).Groups(G).Priz(Z).Triphase_Coil_Type

        Comm_Lan.TX_Buf(42) = 0     'Accessory_Config
        Comm_Lan.TX_Buf(43) = 0     'Live (set in the device config) Must be zero to save de config.


        'CRC
        Xor16 = 0
        ' Checksum: bytes 2-43 are summed in 16 bits and the sum is subtracted from 65535. A sum
        ' of 0x1234 gives 0xEDCB, stored as CB ED. After the loop cpt_Byte is 44, the first free
        ' position.
        For cpt_Byte = 2 To 43 'In the modulo2 computation
            Xor16 += Comm_Lan.TX_Buf(cpt_Byte)
        Next
        Xor16 = 65535 - Xor16

        Comm_Lan.TX_Buf(cpt_Byte) = Xor16 And 255
        Comm_Lan.TX_Buf(cpt_Byte + 1) = (Xor16 >> 8) And 255
        Comm_Lan.TX_Buf(cpt_Byte + 2) = &H10 'End of trame
        Comm_Lan.TX_Buf(cpt_Byte + 3) = &HFF 'End of trame


        ' 48 bytes: 44 of body, 2 of checksum, then the 0x10 0xFF end.
        Comm_Lan.TX_Size = cpt_Byte + 4
        Comm_Lan.RX_Size = 0

        Comm_Lan.Result = -1
        Comm_Lan.Answer_Size = 28

        ' LAN returns at once while the worker runs. USB and key finish before returning and set
        ' Comm_Result themselves.
        Select Case Com_Type
            Case "LAN"
                BackgroundWorker1.RunWorkerAsync(Comm_Lan)
            Case "USB"
                USBDEV_Send_Trame()
            Case "CLE_USB"
                Wr_USB_Key(R, G, Z)
        End Select
        Exit Sub

    End Sub
    ''' <summary>
    ''' Builds the 54-byte extended configuration frame (function 0x24), with the same header as
    ''' Write_Config. The body holds the temperature accessory's MAC, its high and low thresholds
    ''' with their config bytes, the hysteresis, the button config and five button MACs, each MAC as
    ''' 4 bytes low first. The checksum covers bytes 2-49 and sits at 50-51, before the 0x10 0xFF
    ''' end.
    ''' </summary>
    Public Sub Write_ConfigExt(IP As String, R As Integer, G As Integer, Z As Integer)
        Dim TX_mac, RX_mac, MAC_Ttl, MAC_Rf1, MAC_Rf2 As UInt64
        Dim Xor16 As UInt16
        Dim Buffer As Integer
        Dim Var_Word As UInt16
        Dim cpt_Byte As Integer


        TX_mac = RGZ(R).Groups(G).Priz(Z).MAC
        Comm_Lan.IP = IP
        Comm_Lan.Port = RGZ(R).Groups(G).Port

        MAC_Rf1 = 0
        MAC_Rf2 = 0
        If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 AndAlso RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count Then
            MAC_Rf1 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC
            If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0 AndAlso RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < RGZ(R).Groups(G).Priz_Count Then
                MAC_Rf2 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC
            End If
        End If

        Comm_Lan.TX_Buf(0) = &H10
        Comm_Lan.TX_Buf(1) = &H24      'Function Trame
        Comm_Lan.TX_Buf(2) = TX_mac And &HFF& 'FF_MAC_L2
        Comm_Lan.TX_Buf(3) = (TX_mac >> 8) And &HFF&    'FF_MAC_L1
        Comm_Lan.TX_Buf(4) = (TX_mac >> 16) And &HFF&    'FF_MAC_H1
        Comm_Lan.TX_Buf(5) = (TX_mac >> 24) And &HFF&    'FF_MAC_H2
        Comm_Lan.TX_Buf(6) = MAC_Rf1 And &HFF&
        Comm_Lan.TX_Buf(7) = (MAC_Rf1 >> 8) And &HFF&
        Comm_Lan.TX_Buf(8) = (MAC_Rf1 >> 16) And &HFF&
        Comm_Lan.TX_Buf(9) = (MAC_Rf1 >> 24) And &HFF&
        Comm_Lan.TX_Buf(10) = MAC_Rf2 And &HFF&
        Comm_Lan.TX_Buf(11) = (MAC_Rf2 >> 8) And &HFF&
        Comm_Lan.TX_Buf(12) = (MAC_Rf2 >> 16) And &HFF&
        Comm_Lan.TX_Buf(13) = (MAC_Rf2 >> 24) And &HFF&
        Comm_Lan.TX_Buf(14) = 0
        LAN_trame_Count += 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count

        Comm_Lan.TX_Buf(16) = RGZ(R).Groups(G).Priz(Z).Accessory_Temperature_MAC And &HFF&
        Comm_Lan.TX_Buf(17) = (RGZ(R).Groups(G).Priz(Z).Accessory_Temperature_MAC >> 8) And &HFF&
        Comm_Lan.TX_Buf(18) = (RGZ(R).Groups(G).Priz(Z).Accessory_Temperature_MAC >> 16) And &HFF&
        Comm_Lan.TX_Buf(19) = (RGZ(R).Groups(G).Priz(Z).Accessory_Temperature_MAC >> 24) And &HFF&

        ' Thresholds are 16-bit words, low byte first.
        Var_Word = RGZ(R).Groups(G).Priz(Z).Accessory_Temperature_Seuil_Haut
        Comm_Lan.TX_Buf(20) = Var_Word And 255
        Comm_Lan.TX_Buf(21) = (Var_Word >> 8) And 255

        Comm_Lan.TX_Buf(22) = RGZ(R).Groups(G).Priz(Z).Accessory_Temperature_Config_Seuil_Haut
        Var_Word = RGZ(R).Groups(G).Priz(Z).Accessory_Temperature_Seuil_Bas
        Comm_Lan.TX_Buf(23) = Var_Word And 255
        Comm_Lan.TX_Buf(24) = (Var_Word >> 8) And 255

        Comm_Lan.TX_Buf(25) = RGZ(R).Groups(G).Priz(Z).Accessory_Temperature_Config_Seuil_Bas
        Comm_Lan.TX_Buf(26) = RGZ(R).Groups(G).Priz(Z).Accessory_Temperature_Hysteresis

        Comm_Lan.TX_Buf(27) = RGZ(R).Groups(G).Priz(Z).Accessory_Button_Config

        Comm_Lan.TX_Buf(28) = RGZ(R).Groups(G).Priz(Z).Accessory_Button1_MAC And &HFF&
        Comm_Lan.TX_Buf(29) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button1_MAC >> 8) And &HFF&
        Comm_Lan.TX_Buf(30) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button1_MAC >> 16) And &HFF&
        Comm_Lan.TX_Buf(31) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button1_MAC >> 24) And &HFF&

        Comm_Lan.TX_Buf(32) = RGZ(R).Groups(G).Priz(Z).Accessory_Button2_MAC And &HFF&
        Comm_Lan.TX_Buf(33) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button2_MAC >> 8) And &HFF&
        Comm_Lan.TX_Buf(34) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button2_MAC >> 16) And &HFF&
        Comm_Lan.TX_Buf(35) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button2_MAC >> 24) And &HFF&

        Comm_Lan.TX_Buf(36) = RGZ(R).Groups(G).Priz(Z).Accessory_Button3_MAC And &HFF&
        Comm_Lan.TX_Buf(37) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button3_MAC >> 8) And &HFF&
        Comm_Lan.TX_Buf(38) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button3_MAC >> 16) And &HFF&
        Comm_Lan.TX_Buf(39) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button3_MAC >> 24) And &HFF&

        Comm_Lan.TX_Buf(40) = RGZ(R).Groups(G).Priz(Z).Accessory_Button4_MAC And &HFF&
        Comm_Lan.TX_Buf(41) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button4_MAC >> 8) And &HFF&
        Comm_Lan.TX_Buf(42) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button4_MAC >> 16) And &HFF&
        Comm_Lan.TX_Buf(43) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button4_MAC >> 24) And &HFF&

        Comm_Lan.TX_Buf(44) = RGZ(R).Groups(G).Priz(Z).Accessory_Button5_MAC And &HFF&
        Comm_Lan.TX_Buf(45) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button5_MAC >> 8) And &HFF&
        Comm_Lan.TX_Buf(46) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button5_MAC >> 16) And &HFF&
        Comm_Lan.TX_Buf(47) = (RGZ(R).Groups(G).Priz(Z).Accessory_Button5_MAC >> 24) And &HFF&


        ' Bytes 48-49 are zero padding inside the checksummed range.
        Comm_Lan.TX_Buf(48) = 0     'Add for CRC
        Comm_Lan.TX_Buf(49) = 0     'Add for CRC


        'CRC
        Xor16 = 0
        For cpt_Byte = 2 To 49 'In the modulo2 computation
            Xor16 += Comm_Lan.TX_Buf(cpt_Byte)
        Next
        Xor16 = 65535 - Xor16

        Comm_Lan.TX_Buf(cpt_Byte) = Xor16 And 255
        Comm_Lan.TX_Buf(cpt_Byte + 1) = (Xor16 >> 8) And 255
        Comm_Lan.TX_Buf(cpt_Byte + 2) = &H10 'End of trame
        Comm_Lan.TX_Buf(cpt_Byte + 3) = &HFF 'End of trame


        ' 54 bytes: 50 of body, 2 of checksum, 2 of end.
        Comm_Lan.TX_Size = cpt_Byte + 4
        Comm_Lan.RX_Size = 0

        Comm_Lan.Result = -1
        Comm_Lan.Answer_Size = 28

        Select Case Com_Type
            Case "LAN"
                BackgroundWorker1.RunWorkerAsync(Comm_Lan)
            Case "USB"
                USBDEV_Send_Trame()
            Case "CLE_USB"
                Wr_USB_Key(R, G, Z)
        End Select
        Exit Sub

    End Sub

    ''' <summary>
    ''' Builds a calendar page frame (function 4) holding the first page_Size bytes of Cal_Flash row
    ''' Page_Offset. The parameter Page_Offset hides the field of the same name, so the field is
    ''' untouched. Bytes 16-17 hold the row index low first, byte 18 the size, and data starts at
    ''' 19. A full 256-byte page gives a 279-byte frame, and its size byte holds 256 And 255 = 0.
    ''' </summary>
    Public Sub Write_Flash_page_Calendar(IP As String, Page_Offset As Integer, page_Size As Integer, R As Integer, G As Integer, Z As Integer)
        Dim TX_mac, RX_mac, MAC_Ttl, MAC_Rf1, MAC_Rf2 As UInt64
        Dim Xor16 As UInt16
        Dim cpt_Byte As Integer
        Dim cpt As Integer

        TX_mac = RGZ(R).Groups(G).Priz(Z).MAC
        Comm_Lan.IP = IP
        Comm_Lan.Port = RGZ(R).Groups(G).Port

        MAC_Rf1 = 0
        MAC_Rf2 = 0
        If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 AndAlso RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count Then
            MAC_Rf1 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC
            If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0 AndAlso RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < RGZ(R).Groups(G).Priz_Count Then
                MAC_Rf2 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC
            End If
        End If

        Comm_Lan.TX_Buf(0) = &H10
        Comm_Lan.TX_Buf(1) = 4      'Function Trame
        Comm_Lan.TX_Buf(2) = TX_mac And &HFF& 'FF_MAC_L2
        Comm_Lan.TX_Buf(3) = (TX_mac >> 8) And &HFF&    'FF_MAC_L1
        Comm_Lan.TX_Buf(4) = (TX_mac >> 16) And &HFF&    'FF_MAC_H1
        Comm_Lan.TX_Buf(5) = (TX_mac >> 24) And &HFF&    'FF_MAC_H2
        Comm_Lan.TX_Buf(6) = MAC_Rf1 And &HFF&
        Comm_Lan.TX_Buf(7) = (MAC_Rf1 >> 8) And &HFF&
        Comm_Lan.TX_Buf(8) = (MAC_Rf1 >> 16) And &HFF&
        Comm_Lan.TX_Buf(9) = (MAC_Rf1 >> 24) And &HFF&
        Comm_Lan.TX_Buf(10) = MAC_Rf2 And &HFF&
        Comm_Lan.TX_Buf(11) = (MAC_Rf2 >> 8) And &HFF&
        Comm_Lan.TX_Buf(12) = (MAC_Rf2 >> 16) And &HFF&
        Comm_Lan.TX_Buf(13) = (MAC_Rf2 >> 24) And &HFF&
        Comm_Lan.TX_Buf(14) = 0
        LAN_trame_Count += 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count
        Comm_Lan.TX_Buf(16) = Page_Offset And 255
        Comm_Lan.TX_Buf(17) = (Page_Offset >> 8) And 255

        Comm_Lan.TX_Buf(18) = page_Size And 255

        For cpt_Byte = 0 To page_Size - 1
            Comm_Lan.TX_Buf(19 + cpt_Byte) = Cal_Flash(Page_Offset, cpt_Byte)
        Next
        ' cpt_Byte equals page_Size after the loop, so this is the index just past the data.
        cpt_Byte += 19

        'CRC
        Xor16 = 0
        ' The checksum covers everything from byte 2 to the last data byte, then stands right
        ' after the data.
        For cpt = 2 To cpt_Byte - 1 'In the modulo2 computation
            Xor16 += Comm_Lan.TX_Buf(cpt)
        Next
        Xor16 = 65535 - Xor16

        Comm_Lan.TX_Buf(cpt_Byte) = Xor16 And 255
        Comm_Lan.TX_Buf(cpt_Byte + 1) = (Xor16 >> 8) And 255
        Comm_Lan.TX_Buf(cpt_Byte + 2) = &H10 'End of trame
        Comm_Lan.TX_Buf(cpt_Byte + 3) = &HFF 'End of trame


        Comm_Lan.TX_Size = cpt_Byte + 4
        Comm_Lan.RX_Size = 0

        Comm_Lan.Result = -1
        Comm_Lan.Answer_Size = 28

        Select Case Com_Type
            Case "LAN"
                BackgroundWorker1.RunWorkerAsync(Comm_Lan)
            Case "USB"
                USBDEV_Send_Trame()
            Case "CLE_USB"
                Wr_USB_Key(R, G, Z)
        End Select


        Exit Sub

    End Sub

    '#Return 99= Demande de transfert du calendrier complet
    Public Function Lire_Resultat_Simple(ByRef verlo As Byte, ByRef verhi As Byte, ByRef verhard As Byte) As Integer

        ' Checks the reply in Comm_Lan.RX_Buf against the frame just sent. Byte 1 must be 0x50 and
        ' bytes 2-5 must echo the target MAC, otherwise the result is 1. Reply bytes 18-20 are
        ' then handed back through the ByRef arguments. If byte 16 echoes the function code and
        ' byte 15 the frame counter, the module's status byte 17 is returned (0 accepted, 99 full
        ' calendar wanted); otherwise 2.
        If Comm_Lan.RX_Buf(1) = &H50 AndAlso _
                Comm_Lan.RX_Buf(2) = Comm_Lan.TX_Buf(2) AndAlso _
                Comm_Lan.RX_Buf(3) = Comm_Lan.TX_Buf(3) AndAlso _
                Comm_Lan.RX_Buf(4) = Comm_Lan.TX_Buf(4) AndAlso _
                Comm_Lan.RX_Buf(5) = Comm_Lan.TX_Buf(5) Then

            verlo = Comm_Lan.RX_Buf(18)
            verhi = Comm_Lan.RX_Buf(19)
            verhard = Comm_Lan.RX_Buf(20)

            If Comm_Lan.RX_Buf(16) = Comm_Lan.TX_Buf(1) AndAlso _
                Comm_Lan.RX_Buf(15) = LAN_trame_Count Then
                Return Comm_Lan.RX_Buf(17)
            Else
                Return 2

            End If
        Else
            Return 1
        End If

    End Function


    ''' <summary>
    ''' Worker-thread body for LAN. It sends the frame in one UDP datagram to IP:Port and waits for
    ''' one datagram back into RX_Buf, both limited by TimeOutSocket. Result becomes 2 for an
    ''' unparsable address or a send failure, 3 when nothing arrives in time, and 0 when any
    ''' datagram arrives. The changed copy goes back through e.Result; no control is touched from
    ''' this thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker = DirectCast(sender, System.ComponentModel.BackgroundWorker)
        ' Unboxing gives a copy of the structure, but its RX_Buf and TX_Buf are the same arrays
        ' Comm_Lan holds.
        Dim Arg_Comm As STR_Comm = DirectCast(e.Argument, STR_Comm)

        With Arg_Comm

            If .TX_Size > 0 Then
                Dim IP As System.Net.IPAddress = Nothing
                If Not System.Net.IPAddress.TryParse(.IP, IP) Then
                    .Result = 2
                    e.Result = Arg_Comm
                    Exit Sub
                End If
                Dim localEndPoint As New System.Net.IPEndPoint(IP, .Port)
                Dim sender1 As New System.Net.Sockets.Socket(localEndPoint.AddressFamily, System.Net.Sockets.SocketType.Dgram, System.Net.Sockets.ProtocolType.Udp)
                Dim cpt_Byte As Integer

                ' Set a time-out interval of TimeOutSocket milliseconds.
                sender1.ReceiveTimeout = TimeOutSocket
                sender1.SendTimeout = TimeOutSocket


                Try
                    ' On a UDP socket, Connect only fixes the default peer, and Receive then takes
                    ' datagrams from that address only.
                    sender1.Connect(localEndPoint)
                    cpt_Byte = sender1.Send(.TX_Buf, 0, .TX_Size, Net.Sockets.SocketFlags.None)

                    ' Read in the message in buffer
                    Try
                        ' The received byte count is stored but the content is checked later, by
                        ' Lire_Resultat_Simple on the UI thread.
                        .RX_Size = sender1.Receive(.RX_Buf)
                        .Result = 0
                    Catch ex As Exception
                        .Result = 3
                    End Try
                Catch ex As Exception
                    .Result = 2
                End Try
                ' The socket is closed on every path after it was created, including after send
                ' and receive errors.
                sender1.Close()
                sender1.Dispose()
            End If
            e.Result = Arg_Comm
        End With
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork. It copies the returned structure back into Comm_Lan and
    ''' publishes its Result in Comm_Result, which ends the wait loop in Send. TX_Size is reset to 0
    ''' after each exchange, as the serial and key paths also do.
    ''' </summary>
    Private Sub BW1_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Comm_Lan = DirectCast(e.Result, STR_Comm)
        Comm_Result = Comm_Lan.Result
        Comm_Lan.TX_Size = 0
    End Sub

    ''' <summary>
    ''' Looks for the serial link to the selected group's first module. It lists serial ports from
    ''' the registry whose device name starts with "vcp", then opens each at 115200 baud, asks for
    ''' the MAC and waits 100 ms. It returns True, leaving the port open, only when the answer has
    ''' the expected layout, status "00" and the MAC of RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).
    ''' A missing registry key or any port error just moves on to the next candidate, and the result
    ''' is False when nothing matches.
    ''' </summary>
    Private Function Rechercher_Module_maitre() As Boolean

        Dim i As Integer
        ' Holds up to 256 port names; an exception past that ends the registry scan with the names
        ' found so far.
        Dim table_Com(255) As String
        Dim Line_Read As String
        Dim mam As Microsoft.Win32.RegistryKey
        Dim Name_Reg As String
        Dim Value_Reg As String

        Value_Reg = ""
        Name_Reg = ""
        i = 0

        Try
            mam = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("HARDWARE\DEVICEMAP\SERIALCOMM")
            For Each regELEMENT As String In mam.GetValueNames
                Value_Reg = CStr(mam.GetValue(regELEMENT, ""))
                Name_Reg = LCase(regELEMENT)
                ' Value names are lower-cased and the "\device\" prefix is removed before testing
                ' for "vcp". The value itself is the port name passed to SerialPort1.
                Name_Reg = Name_Reg.Replace("\device\", "")
                If Name_Reg.Length >= 4 Then
                    If LCase(Name_Reg.Substring(0, 3)) = "vcp" Then
                        table_Com(i) = Value_Reg
                        i += 1
                    End If
                End If
            Next
        Catch ex As Exception

        End Try

        If i > 0 Then
            Dim j As Integer
            For j = 0 To i - 1
                Try
                    SerialPort1.BaudRate = 115200
                    SerialPort1.PortName = table_Com(j)
                    SerialPort1.Open()
                    ' Discards old bytes, so the read below only sees the answer to this request.
                    SerialPort1.DiscardInBuffer()
                    Com_USB_Device.ComUSB_Send_Get_MAC(SerialPort1)
                    Threading.Thread.Sleep(100)
                    If SerialPort1.BytesToRead > 0 Then
                        Line_Read = SerialPort1.ReadExisting
                        ' Expected 23 characters: '#', two status characters that must be "00",
                        ' '-', 12 hex MAC characters, LF, 5 more characters, LF. The MAC at 4-15
                        ' is compared with the module MAC formatted as upper-case hex padded to
                        ' 12 digits.
                        If Line_Read.Length = 23 Then
                            If Line_Read.Substring(0, 1) = "#" AndAlso _
                                Line_Read.Substring(3, 1) = "-" AndAlso Line_Read.Substring(16, 1) = vbLf AndAlso Line_Read.Substring(22, 1) = vbLf Then
                                Dim MAC_Read As String = Line_Read.Substring(4, 12)
                                If Line_Read.Substring(1, 2) = "00" AndAlso MAC_Read = String.Format("{0,12:X}", RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).MAC).Replace(" ", "0") Then
                                    Return True
                                End If
                            End If
                        End If

                    End If
                Catch ex As Exception
                End Try
                ' Closed after every candidate that did not match, including after an exception,
                ' so PortName can be changed for the next one.
                If SerialPort1.IsOpen Then SerialPort1.Close()
                Threading.Thread.Sleep(10)
            Next

        End If
        Return False

    End Function

    ''' <summary>
    ''' While a run is in progress, the button only raises the cancel flag that Send's wait loops
    ''' poll. Otherwise it closes any open port and ends the dialog with OK.
    ''' </summary>
    Private Sub But_Quit_Click(sender As System.Object, e As System.EventArgs) Handles But_Quit1.Click
        If Sending = False Then
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            AnnulerSendGZ = True
        End If
    End Sub

    ''' <summary>
    ''' Sends Comm_Lan's frame on the open serial port and reads the reply into Comm_Lan.RX_Buf,
    ''' synchronously, for at most 1000 ms after the write. The result is COMM_USBDEV_ERR_CODE when
    ''' the port is closed or an exception occurs before the write. It is COMM_USB_NO_ANSWER when no
    ''' complete reply arrives, and COMM_USBDEV_OK when one does. DoEvents runs while waiting, so
    ''' the form keeps repainting and the quit button keeps working.
    ''' </summary>
    Public Sub USBDEV_Send_Trame()
        Dim caractere As Byte
        Dim Chrono As Stopwatch
        Dim TO_Send As Integer
        Dim Read_Size As Integer
        Dim Read_Buffer_cpt As Integer
        Dim cpt1 As Integer
        Dim Mask As Integer
        Dim First_Trame As Boolean
        Dim LowerBuff() As Byte
        Dim lowerBuff_cpt As Integer
        Dim myind As Integer


        Comm_Lan.Result = Resultat_USBDEV.COMM_USBDEV_ERR_CODE

        If Not SerialPort1.IsOpen Then
            GoTo invalid_end
        End If
        'Send Command
        Try

            lowerBuff_cpt = 0
            ' Byte stuffing: every 0x10 inside the body (index 2 to TX_Size-3) is doubled, while
            ' the leading 0x10 and the closing 0x10 0xFF stay single to mark the frame edges. The
            ' buffer, twice TX_Size plus one, covers the worst case. For example, 10 03 41 10 05
            ' goes out as 10 03 41 10 10 05.
            ReDim LowerBuff(Comm_Lan.TX_Size * 2)
            For myind = 0 To Comm_Lan.TX_Size - 1
                LowerBuff(lowerBuff_cpt) = Comm_Lan.TX_Buf(myind)
                lowerBuff_cpt += 1
                If myind > 1 AndAlso myind < (Comm_Lan.TX_Size - 2) Then
                    If Comm_Lan.TX_Buf(myind) = &H10 Then
                        LowerBuff(lowerBuff_cpt) = &H10
                        lowerBuff_cpt += 1
                    End If
                End If
            Next

            SerialPort1.Write(LowerBuff, 0, lowerBuff_cpt)
            Chrono = New Stopwatch
            First_Trame = False
            ' From here on, only a complete reply turns the result into success.
            Comm_Lan.Result = Resultat_USBDEV.COMM_USB_NO_ANSWER
            Read_Buffer_cpt = 0
            Chrono.Start()

            While True

                ' Get the Char
                Windows.Forms.Application.DoEvents()
                If SerialPort1.BytesToRead > 0 Then
                    TO_Send = SerialPort1.BytesToRead
                    Read_Size = SerialPort1.Read(BufferRead, 0, TO_Send)
                    If Read_Size > 0 Then
                        For cpt1 = 0 To Read_Size - 1
                            caractere = BufferRead(cpt1)
                            ' Receive state machine keyed on Read_Buffer_cpt. Position 0 waits for
                            ' 0x10, and position 1 must be 0x50 or the frame restarts. After that,
                            ' a 0x10 arms First_Trame: a second 0x10 stores a single 0x10, undoing
                            ' the stuffing, and 0xFF ends the frame.
                            Select Case Read_Buffer_cpt
                                Case 0
                                    If caractere = &H10 Then
                                        Comm_Lan.RX_Buf(Read_Buffer_cpt) = &H10
                                        Read_Buffer_cpt += 1
                                        First_Trame = False
                                    End If
                                Case 1
Case_cpt_1:
                                    Comm_Lan.RX_Buf(Read_Buffer_cpt) = caractere
                                    Read_Buffer_cpt += 1

                                    Select Case caractere
                                        Case &H50
                                            ' 0x1A = 26 bytes must be stored when 0xFF arrives.
                                            ' Stuffed 0x10 pairs count once, and the closing 0x10
                                            ' 0xFF is not stored.
                                            Mask = &H1A 'Taille trame
                                        Case Else
                                            Read_Buffer_cpt = 0
                                    End Select
                                Case Else
                                    If First_Trame = False Then
                                        If caractere <> &H10 Then
                                            Comm_Lan.RX_Buf(Read_Buffer_cpt) = caractere
                                            Read_Buffer_cpt += 1
                                            Continue For
                                        Else
                                            First_Trame = True
                                        End If
                                    Else
                                        If caractere = &H10 Then
                                            Comm_Lan.RX_Buf(Read_Buffer_cpt) = caractere
                                            Read_Buffer_cpt += 1
                                            First_Trame = False
                                        ElseIf caractere = &HFF Then

                                            'Test result
                                            If Read_Buffer_cpt = Mask Then
                                                ' A terminator at any other count does not end the
                                                ' read.
                                                Comm_Lan.Result = Resultat_USBDEV.COMM_USBDEV_OK
                                                Exit While
                                            End If
                                        Else
                                            ' Any other byte after a lone 0x10 discards what was
                                            ' stored, and that byte re-enters the function-code
                                            ' check.
                                            Read_Buffer_cpt = 0
                                            GoTo Case_cpt_1
                                        End If
                                    End If
                            End Select
                        Next
                    End If
                End If

                'Exit
                If Chrono.ElapsedMilliseconds > 1000 Then
                    'Attente d'un caractère si pas d'activité depuis 1000ms
                    Exit While
                End If
            End While
        Catch ex As Exception
        End Try

invalid_end:
        ' Publishes the result for Send's wait loop, as BW1_RunWorkerCompleted does for LAN.
        Comm_Result = Comm_Lan.Result
        Comm_Lan.TX_Size = 0
    End Sub

    ''' <summary>
    ''' Appends one record for the current frame to the group's key file. The record holds 0x55, R
    ''' and G as 16-bit values, Z as a byte, the frame length as 16 bits, the frame bytes, then
    ''' 0xAA, multi-byte values little-endian as BinaryWriter writes them. A 48-byte configuration
    ''' frame gives 1+2+2+1+2+48+1 = 57 bytes. The result is COMM_USBKEY_OK, COMM_USBKEY_ERR_NOKEY
    ''' when no file name is set, or COMM_USBKEY_ERR_WRITEFILE on any I/O error.
    ''' </summary>
    Public Sub Wr_USB_Key(R As Integer, G As Integer, Z As Integer)
        Dim Info_Stream As IO.FileStream = Nothing
        Dim USB_Writer As IO.BinaryWriter
        Dim Cpt_byte As Integer

        If USBKEY_File = "" Then
            Comm_Lan.Result = Resultat_USBDEV.COMM_USBKEY_ERR_NOKEY
        Else
            Try

                'Ouverture du fichier en mode Append
                Info_Stream = New IO.FileStream(USBKEY_path & USBKEY_File, IO.FileMode.Append)
                ' Append mode creates the file on first use; Send removed old frame files at the
                ' start of the run.
                USB_Writer = New IO.BinaryWriter(Info_Stream)

                'Ecriture du secteur de control début
                USB_Writer.Write(CByte(&H55))
                'Ecriture de l'index de résidence
                USB_Writer.Write(CUShort(R))
                'Ecriture de l'index de Groupe
                USB_Writer.Write(CUShort(G))
                'Ecriture de l'index du Z
                USB_Writer.Write(CByte(Z))
                'Ecriture du nombre de byte a transférer
                USB_Writer.Write(CUShort(Comm_Lan.TX_Size))
                For Cpt_byte = 0 To Comm_Lan.TX_Size - 1
                    USB_Writer.Write(CByte(Comm_Lan.TX_Buf(Cpt_byte)))
                Next
                'Ecriture du secteur de control de fin
                USB_Writer.Write(CByte(&HAA))

                USB_Writer.Close()
                Info_Stream.Close()
                Comm_Lan.Result = Resultat_USBDEV.COMM_USBKEY_OK

            Catch ex As Exception
                ' The stream is closed even after a failed write, so the file is not left open.
                Comm_Lan.Result = Resultat_USBDEV.COMM_USBKEY_ERR_WRITEFILE
                Try
                    If Info_Stream IsNot Nothing Then Info_Stream.Close()
                Catch
                End Try
            End Try
        End If

        ' Publishes the result for Send's wait loop, as the other transports do.
        Comm_Result = Comm_Lan.Result
        Comm_Lan.TX_Size = 0
    End Sub

    ''' <summary>
    ''' Counts the modules, in the selected residences and groups, that have something to upload, so
    ''' Progress_Bar1 and L_count have a total. As a side effect, it clears Require_Upload_CfgExt
    ''' for modules whose firmware is below 209 (first module) or 206 (others). A first module with
    ''' bit 1 of Param1 set excludes its whole group, a later one only itself. A zero MAC is never
    ''' counted.
    ''' </summary>
    Public Function Def_Count_Update() As Integer
        Dim R, G, Z As Integer
        Dim Firm As Integer
        Dim Resultat As Boolean

        Def_Count_Update = 0

        For R = 0 To RGZ_Count - 1
            If RGZ(R).Groups_Count > 0 Then
                If Sync_Res < 0 OrElse R = Sync_Res Then
                    For G = 0 To RGZ(R).Groups_Count - 1
                        If RGZ(R).Groups(G).Priz_Count > 0 Then
                            If Sync_Group < 0 OrElse G = Sync_Group Then
                                For Z = 0 To RGZ(R).Groups(G).Priz_Count - 1
                                    If ((RGZ(R).Groups(G).Priz(Z).Param1 And 2) = 0) Then
                                        'Pour le GZ
                                        If RGZ(R).Groups(G).Priz(Z).MAC <> 0 Then

                                            Firm = RGZ(R).Groups(G).Priz(Z).Hi_Firmware * 100 + RGZ(R).Groups(G).Priz(Z).Lo_Firmware

                                            Resultat = False
                                            If Z = 0 AndAlso Firm >= 209 Then
                                                Resultat = True
                                            End If
                                            If Z > 0 AndAlso Firm >= 206 Then
                                                Resultat = True
                                            End If

                                            If Resultat = False Then
                                                RGZ(R).Groups(G).Priz(Z).Require_Upload_CfgExt = False
                                            End If

                                            'Pour le Maitre
                                            If Z = 0 Then
                                                ' The first module also counts for a pending
                                                ' smartphone update, which only the first module
                                                ' receives.
                                                If RGZ(R).Groups(G).Priz(Z).Require_Upload_Cfg Or RGZ(R).Groups(G).Priz(Z).Require_Upload_CfgExt Or RGZ(R).Groups(G).Priz(Z).Require_Upload_Calendar Or RGZ(R).Groups(G).Priz(0).Require_Upload_InfoGZ Then
                                                    Def_Count_Update += 1
                                                End If

                                            Else 'Pour les Satelites
                                                If RGZ(R).Groups(G).Priz(Z).Require_Upload_Cfg Or RGZ(R).Groups(G).Priz(Z).Require_Upload_CfgExt Or RGZ(R).Groups(G).Priz(Z).Require_Upload_Calendar Then
                                                    Def_Count_Update += 1
                                                End If
                                            End If
                                        End If
                                    ElseIf Z = 0 Then
                                        'sortie de boucle Z
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Fills Smartphone_Flash_Buf for group G of residence R. Row 0 gets the residence and group
    ''' names, the module count and the smartphone password settings. One row per module follows,
    ''' with its MACs, type, calendar end index, parameters, texts, the group RF_ID, the voltage and
    ''' its ID. A last row has an all-zero body. Each row is a finished frame body with start byte,
    ''' code (115 for row 0, 113 for the others), checksum and 0x10 0xFF end.
    ''' </summary>
    Public Sub Smartphone_Make_Flash_pages(R As Integer, G As Integer)
        Dim Xor_16 As UInt16
        Dim D_string As Integer
        Dim UTF8 As New System.Text.UTF8Encoding
        Dim IB As Byte()
        Dim Z_lenght As Integer
        Dim Cpt_Byte As Integer
        Dim Idx As Integer

        Smartphone_Flash_Buf(0, 0) = &H10
        Smartphone_Flash_Buf(0, 1) = 115    'Nom de la résidence $73

        ' Names are encoded as UTF-8 and cut at 30 bytes. A shorter name gets a single zero
        ' terminator, and the bytes after it keep earlier contents of the shared buffer.
        IB = UTF8.GetBytes(RGZ(R).Name)
        Z_lenght = IB.Length
        If Z_lenght > 30 Then
            Z_lenght = 30
        End If
        For Cpt_Byte = 0 To Z_lenght - 1
            Smartphone_Flash_Buf(0, Cpt_Byte + 2) = IB(Cpt_Byte)
        Next
        ' After the copy loop, Cpt_Byte equals the copied length, 0 for an empty name.
        If Cpt_Byte < 30 Then
            Smartphone_Flash_Buf(0, Cpt_Byte + 2) = 0
        End If
        IB = UTF8.GetBytes(RGZ(R).Groups(G).Name)
        Z_lenght = IB.Length
        If Z_lenght > 30 Then
            Z_lenght = 30
        End If
        For Cpt_Byte = 0 To Z_lenght - 1
            Smartphone_Flash_Buf(0, Cpt_Byte + 32) = IB(Cpt_Byte)
        Next
        If Cpt_Byte < 30 Then
            Smartphone_Flash_Buf(0, Cpt_Byte + 32) = 0
        End If

        'Byte 62 : Ecriture du nombre de module dans le groupe
        Smartphone_Flash_Buf(0, 62) = RGZ(R).Groups(G).Priz_Count

        'Byte 63 à 72 : Password smartphone
        Idx = 0
        ' The password occupies bytes 63-72, in UTF-8, cut at 10 bytes. Idx stays 0 when there is
        ' none, so byte 63 becomes the terminator.
        If RGZ(R).Groups(G).Param_Smartphone_Password <> "" Then
            IB = UTF8.GetBytes(RGZ(R).Groups(G).Param_Smartphone_Password)
            Z_lenght = IB.Length
            If Z_lenght > 10 Then
                Z_lenght = 10
            End If
            For Idx = 0 To Z_lenght - 1
                Smartphone_Flash_Buf(0, Idx + 63) = IB(Idx)
            Next
        End If
        If Idx < 10 Then
            Smartphone_Flash_Buf(0, Idx + 63) = 0
        End If


        'Byte 73 (1byte) Etat du password
        If RGZ(R).Groups(G).Param_Smartphone_EN Then
            Smartphone_Flash_Buf(0, 73) = 1
        Else
            Smartphone_Flash_Buf(0, 73) = 0
        End If

        'CRC
        Xor_16 = 0
        ' Checksum over bytes 2-73, stored at 74-75 (Cpt_Byte is 74 after the loop), then the end
        ' bytes at 76-77. The rest of the 194-byte row is sent as it stands.
        For Cpt_Byte = 2 To 73 'In the modulo2 computation
            Xor_16 += Smartphone_Flash_Buf(0, Cpt_Byte)
        Next
        Xor_16 = 65535 - Xor_16

        Smartphone_Flash_Buf(0, Cpt_Byte) = Xor_16 And 255
        Smartphone_Flash_Buf(0, Cpt_Byte + 1) = (Xor_16 >> 8) And 255
        Smartphone_Flash_Buf(0, Cpt_Byte + 2) = &H10 'End of trame
        Smartphone_Flash_Buf(0, Cpt_Byte + 3) = &HFF 'End of trame

        Dim Page_Ind As Integer = 1
        Dim Date_Inc As Long
        Dim Delay_Calendar As Integer
        Dim MAC As UInt64
        Dim Calendar_Name As String
        Dim loop_break As Boolean
        Dim Temp_Byte As Byte
        Dim Repeater_RF1 As UInt64
        Dim Repeater_RF2 As UInt64
        Dim TempValInt As Integer
        Dim i_grp As Integer
        Dim i_cal As Integer



        ' Module rows start at 1, so row i_Z+1 describes module i_Z.
        If RGZ(R).Groups(G).Priz_Count > 0 Then
            For i_Z = 0 To RGZ(R).Groups(G).Priz_Count - 1
                MAC = RGZ(R).Groups(G).Priz(i_Z).MAC
                Repeater_RF1 = 0
                If RGZ(R).Groups(G).Priz(i_Z).RepeaterRF1_ind > 0 AndAlso RGZ(R).Groups(G).Priz(i_Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count Then
                    Repeater_RF1 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(i_Z).RepeaterRF1_ind).MAC
                End If

                Smartphone_Flash_Buf(Page_Ind, 0) = &H10
                Smartphone_Flash_Buf(Page_Ind, 1) = 113
                Smartphone_Flash_Buf(Page_Ind, 2) = MAC And 255
                Smartphone_Flash_Buf(Page_Ind, 3) = (MAC >> 8) And 255
                Smartphone_Flash_Buf(Page_Ind, 4) = (MAC >> 16) And 255
                Smartphone_Flash_Buf(Page_Ind, 5) = (MAC >> 24) And 255
                Smartphone_Flash_Buf(Page_Ind, 6) = Repeater_RF1 And 255
                Smartphone_Flash_Buf(Page_Ind, 7) = (Repeater_RF1 >> 8) And 255
                Smartphone_Flash_Buf(Page_Ind, 8) = (Repeater_RF1 >> 16) And 255
                Smartphone_Flash_Buf(Page_Ind, 9) = (Repeater_RF1 >> 24) And 255
                Smartphone_Flash_Buf(Page_Ind, 10) = RGZ(R).Groups(G).Priz(i_Z).Type
                Smartphone_Flash_Buf(Page_Ind, 11) = 0 'Réservé

                ' Ajout de la date de fin de semaine programmé
                Delay_Calendar = -1
                loop_break = False
                ' Looks up the module's calendar by group name and calendar name in
                ' Calendar_Groups to get its last action date. The end index is that date plus 23
                ' h 45 min, in quarter hours from Date_Base, as in Write_Config bytes 27-29.
                If RGZ(R).Groups(G).Priz(i_Z).Calendar_Name <> "#" AndAlso Calendar_Groups_Count > 0 Then
                    For i_grp = 0 To Calendar_Groups_Count - 1
                        If Calendar_Groups(i_grp).Count > 0 Then
                            For i_cal = 0 To Calendar_Groups(i_grp).Count - 1
                                If RGZ(R).Groups(G).Priz(i_Z).Calendar_Group = Calendar_Groups(i_grp).Name Then
                                    Try
                                        Calendar_Name = Calendar_Groups(i_grp).Calendar_Infos(i_cal).Name
                                        If RGZ(R).Groups(G).Priz(i_Z).Calendar_Name = Calendar_Name Then
                                            Date_Inc = Calendar_Groups(i_grp).Calendar_Infos(i_cal).Date_LastAction.Add(New System.TimeSpan(23, 45, 0)).Ticks - Date_Base.Ticks
                                            Delay_Calendar = CInt(Date_Inc / 9000000000)
                                            loop_break = True
                                            Exit For
                                        End If
                                    Catch ex As Exception

                                    End Try
                                End If
                            Next
                        End If
                        If loop_break Then Exit For
                    Next
                End If

                ' Sent as 4 bytes, low first. Without a matching calendar the value stays -1,
                ' which goes out as FF FF FF FF.
                Smartphone_Flash_Buf(Page_Ind, 12) = Delay_Calendar And 255
                Smartphone_Flash_Buf(Page_Ind, 13) = (Delay_Calendar >> 8) And 255
                Smartphone_Flash_Buf(Page_Ind, 14) = (Delay_Calendar >> 16) And 255
                Smartphone_Flash_Buf(Page_Ind, 15) = (Delay_Calendar >> 24) And 255

                Temp_Byte = RGZ(R).Groups(G).Priz(i_Z).Param1
                Smartphone_Flash_Buf(Page_Ind, 16) = Temp_Byte

                Temp_Byte = 0

                ' Only bit 0 of RGZ_params is forwarded, as in Write_Config byte 35.
                If RGZ_params And 1 Then Temp_Byte += 1

                Smartphone_Flash_Buf(Page_Ind, 17) = Temp_Byte
                Smartphone_Flash_Buf(Page_Ind, 18) = RGZ(R).Groups(G).Param_Flags
                Smartphone_Flash_Buf(Page_Ind, 19) = RGZ(R).Groups(G).Priz(i_Z).Calendar_Params

                If RGZ(R).Groups(G).Priz(i_Z).Report_Time1_Default Then
                    Smartphone_Flash_Buf(Page_Ind, 20) = RGZ(R).Groups(G).Report1_Index15mn
                Else
                    Smartphone_Flash_Buf(Page_Ind, 20) = RGZ(R).Groups(G).Priz(i_Z).Report_Time1
                End If

                If RGZ(R).Groups(G).Priz(i_Z).Report_Time2_Default Then
                    Smartphone_Flash_Buf(Page_Ind, 21) = RGZ(R).Groups(G).Report2_Index15mn
                Else
                    Smartphone_Flash_Buf(Page_Ind, 21) = RGZ(R).Groups(G).Priz(i_Z).Report_Time2
                End If


                ' Bytes 22-23 hold the value of Form1's calendar expiry warning control, as an
                ' integer.
                Smartphone_Flash_Buf(Page_Ind, 22) = CInt(Form1.Num_CalExpirAvert.Value) And 255
                Smartphone_Flash_Buf(Page_Ind, 23) = (CInt(Form1.Num_CalExpirAvert.Value) >> 8) And 255
                TempValInt = 0
                If RGZ(R).Groups(G).Priz(i_Z).Conso_Alerte_En Then
                    ' The consumption alert in kWh, scaled by 1000: 1.5 kWh gives 1500. It is 0
                    ' when the alert is off.
                    TempValInt = CInt(RGZ(R).Groups(G).Priz(i_Z).Conso_Alerte_kWh * 1000)
                Else
                    TempValInt = 0
                End If

                Smartphone_Flash_Buf(Page_Ind, 24) = TempValInt And 255
                Smartphone_Flash_Buf(Page_Ind, 25) = (TempValInt >> 8) And 255
                Smartphone_Flash_Buf(Page_Ind, 26) = (TempValInt >> 16) And 255
                Smartphone_Flash_Buf(Page_Ind, 27) = (TempValInt >> 24) And 255


                'Ecriture du nom
                'Index:   28--57 Nom du Magasin
                D_string = 0
                ' An empty name writes only a zero at byte 28.
                If RGZ(R).Groups(G).Priz(i_Z).Name <> "" Then
                    IB = UTF8.GetBytes(RGZ(R).Groups(G).Priz(i_Z).Name)
                    Z_lenght = IB.Length
                    If Z_lenght > 30 Then
                        Z_lenght = 30
                    End If
                    For D_string = 0 To Z_lenght - 1
                        Smartphone_Flash_Buf(Page_Ind, D_string + 28) = IB(D_string)
                    Next
                End If
                If D_string < 30 Then
                    Smartphone_Flash_Buf(Page_Ind, D_string + 28) = 0
                End If

                'Ecriture du lieu
                'Index:   58--87 Nom du Lieu (lieu du magasin)
                If RGZ(R).Groups(G).Priz(i_Z).Location_Index > 0 Then
                    ' Location_Index is 1-based, so entry Location_Index-1 is used. A value of 0
                    ' means no location and writes only a zero at byte 58.
                    IB = UTF8.GetBytes(RGZ(R).Groups(G).Location(RGZ(R).Groups(G).Priz(i_Z).Location_Index - 1).Name)
                    Z_lenght = IB.Length
                    If Z_lenght > 30 Then
                        Z_lenght = 30
                    End If
                    For D_string = 0 To Z_lenght - 1
                        Smartphone_Flash_Buf(Page_Ind, D_string + 58) = IB(D_string)
                    Next
                    If D_string < 30 Then
                        Smartphone_Flash_Buf(Page_Ind, D_string + 58) = 0
                    End If
                Else
                    Smartphone_Flash_Buf(Page_Ind, 58) = 0
                End If


                'Ecriture des catégories
                'Index:   88--177 Type de magasin
                IB = UTF8.GetBytes(RGZ(R).Groups(G).Priz(i_Z).Category1)
                ' Three category texts of 30 bytes each, at 88, 118 and 148, cut and terminated
                ' like the names.
                Z_lenght = IB.Length
                If Z_lenght > 30 Then
                    Z_lenght = 30
                End If
                For D_string = 0 To Z_lenght - 1
                    Smartphone_Flash_Buf(Page_Ind, D_string + 88) = IB(D_string)
                Next
                If D_string < 30 Then
                    Smartphone_Flash_Buf(Page_Ind, D_string + 88) = 0
                End If

                IB = UTF8.GetBytes(RGZ(R).Groups(G).Priz(i_Z).Category2)
                Z_lenght = IB.Length
                If Z_lenght > 30 Then
                    Z_lenght = 30
                End If
                For D_string = 0 To Z_lenght - 1
                    Smartphone_Flash_Buf(Page_Ind, D_string + 118) = IB(D_string)
                Next
                If D_string < 30 Then
                    Smartphone_Flash_Buf(Page_Ind, D_string + 118) = 0
                End If

                IB = UTF8.GetBytes(RGZ(R).Groups(G).Priz(i_Z).Category3)
                Z_lenght = IB.Length
                If Z_lenght > 30 Then
                    Z_lenght = 30
                End If
                For D_string = 0 To Z_lenght - 1
                    Smartphone_Flash_Buf(Page_Ind, D_string + 148) = IB(D_string)
                Next
                If D_string < 30 Then
                    Smartphone_Flash_Buf(Page_Ind, D_string + 148) = 0
                End If

                Smartphone_Flash_Buf(Page_Ind, 178) = RGZ(R).Groups(G).RF_ID And &HFF
                Smartphone_Flash_Buf(Page_Ind, 179) = (RGZ(R).Groups(G).RF_ID >> 8) And &HFF

                ' Bytes 180-181 hold the entry of U_res selected by RGZ_Params_Tension_Ind, low
                ' byte first.
                Smartphone_Flash_Buf(Page_Ind, 180) = U_res(RGZ_Params_Tension_Ind) And &HFF
                Smartphone_Flash_Buf(Page_Ind, 181) = (U_res(RGZ_Params_Tension_Ind) >> 8) And &HFF

                ' The second repeater is taken here even without a first one, unlike the frame
                ' builders.
                If RGZ(R).Groups(G).Priz(i_Z).RepeaterRF2_ind > 0 AndAlso RGZ(R).Groups(G).Priz(i_Z).RepeaterRF2_ind < RGZ(R).Groups(G).Priz_Count Then
                    Repeater_RF2 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(i_Z).RepeaterRF2_ind).MAC
                Else
                    Repeater_RF2 = 0
                End If
                Smartphone_Flash_Buf(Page_Ind, 182) = Repeater_RF2 And &HFF&
                Smartphone_Flash_Buf(Page_Ind, 183) = (Repeater_RF2 >> 8) And &HFF&
                Smartphone_Flash_Buf(Page_Ind, 184) = (Repeater_RF2 >> 16) And &HFF&
                Smartphone_Flash_Buf(Page_Ind, 185) = (Repeater_RF2 >> 24) And &HFF&

                Smartphone_Flash_Buf(Page_Ind, 186) = RGZ(R).Groups(G).Priz(i_Z).Unic_ID And &HFF&
                Smartphone_Flash_Buf(Page_Ind, 187) = (RGZ(R).Groups(G).Priz(i_Z).Unic_ID >> 8) And &HFF&
                Smartphone_Flash_Buf(Page_Ind, 188) = (RGZ(R).Groups(G).Priz(i_Z).Unic_ID >> 16) And &HFF&
                Smartphone_Flash_Buf(Page_Ind, 189) = (RGZ(R).Groups(G).Priz(i_Z).Unic_ID >> 24) And &HFF&


                'CRC
                Xor_16 = 0
                ' Checksum over bytes 2-189, stored at 190-191, followed by the end bytes.
                For Cpt_Byte = 2 To 189 'In the modulo2 computation
                    Xor_16 += Smartphone_Flash_Buf(Page_Ind, Cpt_Byte)
                Next
                Xor_16 = 65535 - Xor_16

                Smartphone_Flash_Buf(Page_Ind, 190) = Xor_16 And 255
                Smartphone_Flash_Buf(Page_Ind, 191) = (Xor_16 >> 8) And 255
                Smartphone_Flash_Buf(Page_Ind, 192) = &H10 'End of trame
                Smartphone_Flash_Buf(Page_Ind, 193) = &HFF 'End of trame
                Page_Ind += 1
            Next
        End If

        'Ajout d'une page vide (pour invalider pouvoir le parcourir aisément)
        Smartphone_Flash_Buf(Page_Ind, 0) = &H10
        ' Closing row: code 113 with an all-zero body, so its MAC reads as 0, and its checksum is
        ' 65535, stored as FF FF. Page_Ind is now Priz_Count+1, the last row Send's page loop
        ' sends.
        Smartphone_Flash_Buf(Page_Ind, 1) = 113

        'CRC
        Xor_16 = 0
        For Cpt_Byte = 2 To 189 'In the modulo2 computation
            Smartphone_Flash_Buf(Page_Ind, Cpt_Byte) = 0
            Xor_16 += Smartphone_Flash_Buf(Page_Ind, Cpt_Byte)
        Next
        Xor_16 = 65535 - Xor_16

        Smartphone_Flash_Buf(Page_Ind, 190) = Xor_16 And 255
        Smartphone_Flash_Buf(Page_Ind, 191) = (Xor_16 >> 8) And 255
        Smartphone_Flash_Buf(Page_Ind, 192) = &H10 'End of trame
        Smartphone_Flash_Buf(Page_Ind, 193) = &HFF 'End of trame

        If Smartphone_Flash_Buf(0, 0) <> &H10 Then
            If Form_Add_User.Decoder_String(Users(User_Selected).login) = "GzDebuger" Then
                MsgBox("Erreur lors de la génération des données Iphone", MsgBoxStyle.Critical)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds the smartphone page frame (function 8) for row Page_Offset of Smartphone_Flash_Buf,
    ''' addressed to module Z, which Send always passes as 0. Bytes 16-17 hold the device page
    ''' index, low first; byte 18 holds the size, byte 19 is zero, and data starts at 20. With
    ''' page_Size 194, the checksum covers bytes 2-213 and sits at 214-215, the end bytes are at
    ''' 216-217, and TX_Size is 218.
    ''' </summary>
    Public Sub Write_Flash_page_Smartphone(IP As String, Page_Offset As Integer, page_Size As Integer, R As Integer, G As Integer, Z As Integer)
        Dim TX_mac, RX_mac, MAC_Ttl, MAC_Rf1, MAC_Rf2 As UInt64
        Dim Xor16 As UInt16
        Dim Smartphone_Offset As Integer
        Dim cpt_Byte As Integer
        Dim cpt As Integer

        ' The device page index is Page_Offset+1272, where 1272 = 8*159, the number of calendar
        ' rows for 159 weeks.
        Smartphone_Offset = Page_Offset + 1272

        TX_mac = RGZ(R).Groups(G).Priz(Z).MAC

        MAC_Rf1 = 0
        MAC_Rf2 = 0
        If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 AndAlso RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count Then
            MAC_Rf1 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC
            If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0 AndAlso RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < RGZ(R).Groups(G).Priz_Count Then
                MAC_Rf2 = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC
            End If
        End If


        Comm_Lan.IP = IP
        Comm_Lan.Port = RGZ(R).Groups(G).Port

        Comm_Lan.TX_Buf(0) = &H10
        Comm_Lan.TX_Buf(1) = 8      'Function Trame
        Comm_Lan.TX_Buf(2) = TX_mac And &HFF& 'FF_MAC_L2
        Comm_Lan.TX_Buf(3) = (TX_mac >> 8) And &HFF&    'FF_MAC_L1
        Comm_Lan.TX_Buf(4) = (TX_mac >> 16) And &HFF&    'FF_MAC_H1
        Comm_Lan.TX_Buf(5) = (TX_mac >> 24) And &HFF&    'FF_MAC_H2
        Comm_Lan.TX_Buf(6) = MAC_Rf1 And &HFF& 'FF_MAC_L2
        Comm_Lan.TX_Buf(7) = (MAC_Rf1 >> 8) And &HFF&    'FF_MAC_L1
        Comm_Lan.TX_Buf(8) = (MAC_Rf1 >> 16) And &HFF&    'FF_MAC_H1
        Comm_Lan.TX_Buf(9) = (MAC_Rf1 >> 24) And &HFF&    'FF_MAC_H2
        Comm_Lan.TX_Buf(10) = MAC_Rf2 And &HFF& 'FF_MAC_L2
        Comm_Lan.TX_Buf(11) = (MAC_Rf2 >> 8) And &HFF&    'FF_MAC_L1
        Comm_Lan.TX_Buf(12) = (MAC_Rf2 >> 16) And &HFF&    'FF_MAC_H1
        Comm_Lan.TX_Buf(13) = (MAC_Rf2 >> 24) And &HFF&    'FF_MAC_H2
        Comm_Lan.TX_Buf(14) = 0
        LAN_trame_Count += 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count

        Comm_Lan.TX_Buf(16) = Smartphone_Offset And 255
        Comm_Lan.TX_Buf(17) = (Smartphone_Offset >> 8) And 255

        Comm_Lan.TX_Buf(18) = page_Size And 255
        Comm_Lan.TX_Buf(19) = 0

        For cpt_Byte = 0 To page_Size - 1
            Comm_Lan.TX_Buf(20 + cpt_Byte) = Smartphone_Flash_Buf(Page_Offset, cpt_Byte)
        Next

        ' cpt_Byte equals page_Size after the loop, so this is the index just past the data.
        cpt_Byte += 20

        'CRC
        Xor16 = 0
        For cpt = 2 To cpt_Byte - 1 'In the modulo2 computation
            Xor16 += Comm_Lan.TX_Buf(cpt)
        Next
        Xor16 = 65535 - Xor16

        Comm_Lan.TX_Buf(cpt_Byte) = Xor16 And 255
        Comm_Lan.TX_Buf(cpt_Byte + 1) = (Xor16 >> 8) And 255
        Comm_Lan.TX_Buf(cpt_Byte + 2) = &H10 'End of trame
        Comm_Lan.TX_Buf(cpt_Byte + 3) = &HFF 'End of trame

        Comm_Lan.TX_Size = cpt_Byte + 4
        Comm_Lan.RX_Size = 0

        Comm_Lan.Result = -1
        Comm_Lan.Answer_Size = 18
        Select Case Com_Type
            Case "LAN"
                BackgroundWorker1.RunWorkerAsync(Comm_Lan)
            Case "USB"
                USBDEV_Send_Trame()
            Case "CLE_USB"
                Wr_USB_Key(R, G, Z)
        End Select

    End Sub

    ''' <summary>
    ''' Escape raises the cancel flag while a run is in progress, and otherwise ends the dialog with
    ''' Cancel. KeyPreview, set at load, lets the form see keys before its controls do.
    ''' </summary>
    Private Sub Form_Send2GZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            If Sending = True Then
                AnnulerSendGZ = True
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If
    End Sub


    ''' <summary>
    ''' One-shot: the timer is stopped on every tick. The first tick after load finds Sending False
    ''' and starts Send. The tick after a successful run finds Sending still True and ends the
    ''' dialog with OK.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Me.Timer1.Stop()
        If Sending = False Then
            Send()
        Else
            Sending = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Flags all 159 weeks of module Z for upload and sets Require_Upload_Calendar; Send calls it
    ''' when a module answers with status 99. Only modules that have a calendar and a stored start
    ''' date are changed. An exception is swallowed.
    ''' </summary>
    Public Sub Upload_full_Calendar(R As Integer, G As Integer, Z As Integer)
        Dim Cpt As Integer
        Try
            If RGZ(R).Groups(G).Priz(Z).Calendar_Name <> "#" AndAlso RGZ(R).Groups(G).Priz(Z).Calendar_Start_Date <> 0 Then
                For Cpt = 0 To 158
                    RGZ(R).Groups(G).Priz(Z).Calendar_Update(Cpt) = True
                Next
                RGZ(R).Groups(G).Priz(Z).Require_Upload_Calendar = True
            End If
        Catch ex As Exception

        End Try


    End Sub
End Class
