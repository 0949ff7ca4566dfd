''' <summary>
''' Runs as a hidden form reached through its context menu and, driven by Timer1, downloads hourly
''' energy records from every Priz of every network and group in Variables_Globales.RGZ over UDP.
''' Timer1_Tick reads Prefs_AutoDownload to decide when a full download is due, and counts down the
''' retry and save timers. Download walks the RGZ tree and Load_Conso picks one of three protocols
''' per Priz; each protocol builds a request in Comm_Lan, runs it on BackgroundWorker1 and pumps
''' messages until BW1_RunWorkerCompleted sets Comm_Result. The parsed records land in the 960-slot
''' ring Conso, described by Conso_Count, Conso_Offset and Conso_Date, and Update_GZ_Conso merges
''' that ring into the Priz history before the next Priz is read. Those form fields therefore hold
''' one Priz's data only between a Load_Conso call and its Update_GZ_Conso. Settings and download
''' state are kept in the current user's registry by Save_Config_Reg.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Send and receive timeout in milliseconds that BackgroundWorker1_DoWork applies to each UDP
    ''' socket; Download sets it to 6000 at the start of every pass.
    ''' </summary>
    Dim TimeOutSocket As Integer
    ''' <summary>
    ''' The one request/reply exchange shared by every Read_* builder and Read_Conso_Values_*
    ''' parser. Builders fill the target and TX_Buf, and BW1_RunWorkerCompleted replaces the whole
    ''' structure with the worker's result. The parsers then read RX_Buf and compare parts of it
    ''' with TX_Buf.
    ''' </summary>
    Dim Comm_Lan As STR_Comm
    ''' <summary>
    ''' Handshake with the worker: loaders set -1 before starting a request and spin on DoEvents
    ''' until BW1_RunWorkerCompleted copies the result here; 1 marks an attempt where the worker was
    ''' still busy.
    ''' </summary>
    Dim Comm_Result As Integer

    Dim Annuler As Boolean
    ''' <summary>
    ''' -1 means nothing is waiting to be saved. Download sets 0 after a pass so the next tick calls
    ''' Save_Consos, and a failed save re-arms it to 1800 ticks.
    ''' </summary>
    Dim Save_Consos_Timer As Integer = -1
    ''' <summary>
    ''' Ring of the records read from one Priz: Conso_Offset indexes the newest slot, and older
    ''' records are found by stepping backwards, wrapping from 0 to 959.
    ''' </summary>
    Private Conso(959) As Str_Energy ' 960 max 
    ''' <summary>
    ''' The 8-record and TPH loaders overwrite this with max_hours when they stop early, so
    ''' Update_GZ_Conso copies only the records actually read.
    ''' </summary>
    Private Conso_Count As Integer 'Nb de conso chargés
    ''' <summary>
    ''' Must be a ring slot from 0 to 959; every parser rejects a reply whose offset exceeds 959
    ''' with code 1.
    ''' </summary>
    Dim Conso_Offset As Integer 'Offset de stockage
    ''' <summary>
    ''' Date of the newest record in GZ date units, four per record as Update_GZ_Conso divides
    ''' differences by 4. It is replaced by the PC clock value when the device clock disagrees.
    ''' </summary>
    Dim Conso_Date As Integer 'Date courante
    ''' <summary>
    ''' Hour for which the schedule was last evaluated; -1 forces the first evaluation as soon as
    ''' minute 5 of any hour has passed.
    ''' </summary>
    Private Heure_actuelle As Integer = -1


    ''' <summary>
    ''' Hides and disposes Nti, then writes the settings and download state to the registry through
    ''' Save_Config_Reg, so a pending retry is still known at the next start.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Nti.Visible = False
        Nti.Dispose()
        Save_Config_Reg()
    End Sub
    ''' <summary>
    ''' Startup sequence: keep the form invisible, load settings and texts, size the exchange
    ''' buffers, decide whether a download is due at once, make the user choose a data folder if
    ''' none exists, then start Timer1, which does all further work.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is hidden and shrunk to zero size at the origin so that only the context menu
        ' is seen.
        Me.Hide()
        Me.Size = New Size(0, 0)
        Me.Visible = False
        Me.Location = New Point(0, 0)
        Load_Config_Form()

        ' RX_Buf holds 221 bytes and TX_Buf 301. Every request builder reallocates RX_Buf at this
        ' same size, and the largest request built here uses 27 bytes of TX_Buf.
        ReDim Comm_Lan.RX_Buf(220)
        ReDim Comm_Lan.TX_Buf(300)
        ' Menu captions come from language tables indexed by LG_Sel.
        ParamètresToolStripMenuItem.Text = LG_Menu_Params(LG_Sel)
        QuitterControlToolStripMenuItem.Text = LG_Menu_Quit(LG_Sel)
        ToolStripMenuItem2.Text = LG_Menu_About(LG_Sel)
        ' Form_Params.L_Err shows either the configuration-file error or the current automatic
        ' download period; the same text is rebuilt when the dialog is opened from the menu.
        If Load_Config_Prefs() = False Then
            Form_Params.L_Err.Text = LG_ErrConfigFile(LG_Sel)
        Else
            Form_Params.L_Err.Text = LG_AutoDwlPeriod(LG_Sel) + " " + LG_AutoDwlPeriodList(LG_Sel, Prefs_AutoDownload)
        End If
        ' Mode 1 acts only here at startup, queuing a full download when the last one
        ' (Date_Download) is at least one hour old. For example, a last download at 09:10 and a
        ' start at 10:20 give 1.17 hours, so Start_Download is set.
        If Variables_Globales.Prefs_AutoDownload = 1 Then 'une fois par jour
            'elapsed time > 1 heure
            Dim span As New TimeSpan(Date.Now.Ticks - Variables_Globales.Date_Download.Ticks)
            If span.TotalHours >= 1 Then
                Variables_Globales.Retry_Download_Timer = -1
                Variables_Globales.Start_Download = True
            End If

        End If
        ' A retry counter other than -1 at startup means the previous session ended with a
        ' download still owed. The counter is cleared and a full download is queued for the first
        ' tick rather than waiting out the countdown.
        If Variables_Globales.Start_Download = False Then
            If Variables_Globales.Retry_Download_Timer <> -1 Then
                Variables_Globales.Retry_Download_Timer = -1
                Variables_Globales.Start_Download = True

            End If
        End If

        ' Without the data folder there is nowhere to store consumption, so the settings dialog is
        ' shown modally first. The context menu is disabled meanwhile so the dialog cannot be
        ' opened a second time.
        If IO.Directory.Exists(Variables_Globales.Folder_Files + "\MySelviVik") = False Then
            Me.ContextMenuStrip1.Enabled = False
            Annuler = True
            Form_Params.ShowDialog()
            Me.ContextMenuStrip1.Enabled = True

        End If
        ' Timer1 only starts after the dialog has closed, so no download can begin while the
        ' folder is being chosen.
        Save_Soft_Version()
        Timer1.Start()


    End Sub

    Private Sub QuitterControlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitterControlToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The context menu stays disabled while the modal About box is open, so it cannot be opened
    ''' twice.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Me.ContextMenuStrip1.Enabled = False

        Form_About.ShowDialog()
        Me.ContextMenuStrip1.Enabled = True
    End Sub

    ''' <summary>
    ''' Reloads the preferences and refreshes the status text before opening the modal settings
    ''' dialog; Timer1_Tick does not start downloads while Form_Params is visible.
    ''' </summary>
    Private Sub ParamètresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParamètresToolStripMenuItem.Click
        Me.ContextMenuStrip1.Enabled = False
        Annuler = True


        If Load_Config_Prefs() = False Then
            Form_Params.L_Err.Text = LG_ErrConfigFile(LG_Sel)
        Else
            Form_Params.L_Err.Text = LG_AutoDwlPeriod(LG_Sel) + " " + LG_AutoDwlPeriodList(LG_Sel, Prefs_AutoDownload)
        End If
        Annuler = False
        Form_Params.ShowDialog()
        Me.ContextMenuStrip1.Enabled = True

    End Sub

    ''' <summary>
    ''' Writes the autostart flag, data folder, last full download time (as ticks) and retry counter
    ''' under a current-user registry key. It then adds or removes the MGZ_Download_Conso entry in
    ''' o_ClefRegistre according to CFG_Start_App_EN. Any exception stops the remaining writes and
    ''' is ignored.
    ''' </summary>
    Sub Save_Config_Reg()
        Dim cle As Microsoft.Win32.RegistryKey
        Dim o As Object

        Try
            cle = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")
            cle.SetValue("GZDC_CFG_Start_App_EN", Variables_Globales.CFG_Start_App_EN)
            cle.SetValue("GZDC_CFG_Folder", Variables_Globales.Folder_Files)
            cle.SetValue("GZDC_CFG_Date_Download", Variables_Globales.Date_Download.Ticks)
            ' The retry counter is stored under the Start_Download name; Form1_Load treats any
            ' value other than -1 as a download still owed.
            cle.SetValue("GZDC_CFG_Start_Download", Variables_Globales.Retry_Download_Timer)
            cle.Close()

            If Variables_Globales.CFG_Start_App_EN = True Then
                Variables_Globales.o_ClefRegistre.SetValue("MGZ_Download_Conso", Variables_Globales.str_ExAuto)

            Else
                ' The entry is read first so that DeleteValue is only called when it exists.
                o = Variables_Globales.o_ClefRegistre.GetValue("MGZ_Download_Conso")
                If o IsNot Nothing Then
                    Variables_Globales.o_ClefRegistre.DeleteValue("MGZ_Download_Conso")
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Each tick evaluates the schedule at most once per hour, then starts a full or retry
    ''' download, counts down the save and version timers, and finally clears the clock-mismatch
    ''' state.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '-1 = Ne pas télécharger -> Start_Download = False & 30x'='à l'heure/jour/mois
        '0 = Ne pas télécharger -> Start_Download = False & 30x'='à l'heure/jour/mois
        '1 = une fois par jour -> Start_Download & date_download.day<>date.now.day au démarrage de l'app
        '2 = Toutes les heures -> Start_Download = True@chaque heure
        '3 - Toutes les 24h -> Start_Download = True@heure=Date.Heure & date_download.day<>date.now.day
        '4 - une fois par semaine -> Start_Download = True@jour Prefs_AutoDownloadjour & Date_donload <> 7j
        '5 - Une fois par mois -> Start_Download = True@jour Prefs_AutoDownloadjour & Date_donload > 30j
        '6 - x Fois par mois avec x=Prefs_AutoDownloadJour -> Start_Download = True@jour Prefs_AutoDownloadjour & Date_donload > x j
        Timer1.Stop()
        ' Timer1 stays stopped for the whole tick because Download pumps messages with DoEvents,
        ' which would otherwise let further ticks run inside this one.
        Dim dtn As Date = Date.Now
        ' The schedule runs once per hour and only after minute 5. At 14:03 nothing happens; at
        ' 14:06 Heure_actuelle becomes 14 and the preferences are reloaded, so changes made in the
        ' dialog take effect from the next evaluated hour.
        If Heure_actuelle <> dtn.Hour Then
            If dtn.Minute > 5 Then
                Heure_actuelle = dtn.Hour
                Load_Config_Prefs()
                ' Modes -1 and 1 have no case here, so they never queue an hourly download; mode 1
                ' is handled once in Form1_Load.
                Select Case Variables_Globales.Prefs_AutoDownload
                    ' Mode 0 also cancels a pending retry, so a later failure countdown does not
                    ' restart downloads.
                    Case 0
                        Variables_Globales.Start_Download = False
                        Variables_Globales.Retry_Download_Timer = -1

                    Case 2

                        Variables_Globales.Start_Download = True
                        Variables_Globales.Retry_Download_Timer = -1
                    Case 3
                        ' Mode 3 fires only during the hour equal to Prefs_AutoDownloadHeure, and
                        ' that hour is evaluated once, so at most one full download runs per day.
                        If dtn.Hour = Variables_Globales.Prefs_AutoDownloadHeure Then
                            Variables_Globales.Start_Download = True
                            Variables_Globales.Retry_Download_Timer = -1


                        End If
                    Case 4
                        If dtn.Hour = Variables_Globales.Prefs_AutoDownloadHeure Then
                            ' DayOfWeek counts from Sunday as 0, so Prefs_AutoDownloadJour must
                            ' use the same numbering for this comparison to match.
                            If dtn.DayOfWeek = Variables_Globales.Prefs_AutoDownloadJour Then
                                Variables_Globales.Start_Download = True
                                Variables_Globales.Retry_Download_Timer = -1


                            End If
                        End If
                    Case 5
                        If dtn.Hour = Variables_Globales.Prefs_AutoDownloadHeure Then
                            ' Day of month: a Prefs_AutoDownloadJour of 31 never matches in
                            ' shorter months, and 29 to 31 can never match in February.
                            If dtn.Day = Variables_Globales.Prefs_AutoDownloadJour Then
                                Variables_Globales.Start_Download = True
                                Variables_Globales.Retry_Download_Timer = -1


                            End If

                        End If
                    Case 6
                        If dtn.Hour = Variables_Globales.Prefs_AutoDownloadHeure Then
                            ' Example: with Prefs_AutoDownloadJour at 3, a last full download 3.5
                            ' days ago fires, while one 2.9 days ago waits for the next day's
                            ' matching hour.
                            Dim span As New TimeSpan(dtn.Ticks - Variables_Globales.Date_Download.Ticks)
                            ' Whole days since the last full download, compared with
                            ' Prefs_AutoDownloadJour.
                            If span.TotalDays >= Convert.ToDouble(Variables_Globales.Prefs_AutoDownloadJour) Then
                                Variables_Globales.Start_Download = True
                                Variables_Globales.Retry_Download_Timer = -1

                            End If
                        End If
                End Select
            End If
        End If

        ' No download starts while the settings dialog is open; a queued Start_Download or an
        ' expired retry waits until the dialog closes.
        If Form_Params.Visible = False Then
            If Variables_Globales.Start_Download = True Then
                Variables_Globales.Start_Download = False
                Variables_Globales.Retry_Download_Timer = -1
                ' Date_Download is stamped with the tick's start time after the full pass,
                ' whatever its outcome. It is then saved again here, because Download's own save
                ' ran before this stamp.
                Download(True)
                Variables_Globales.Date_Download = dtn

                Save_Config_Reg()
            Else
                ' A pending retry counts down one per tick. When it reaches 0, only the Priz
                ' entries not yet at Conso_Status 2 are read again.
                If Variables_Globales.Retry_Download_Timer > 0 Then
                    Variables_Globales.Retry_Download_Timer -= 1


                End If
                If Variables_Globales.Retry_Download_Timer = 0 Then
                    Variables_Globales.Retry_Download_Timer = -1

                    Download(False)

                End If

            End If
        End If
        ' An armed save runs on the tick after it is set to 0. If it fails, it is attempted again
        ' every 1800 ticks until it succeeds.
        If Save_Consos_Timer > 0 Then Save_Consos_Timer -= 1
        If Save_Consos_Timer = 0 Then
            If Save_Consos() = True Then
                Save_Consos_Timer = -1
            Else
                Save_Consos_Timer = 1800 '30minutes/ca arrive qd c vide
            End If
        End If
        ' Every 60 ticks the software version is written again if ID.bin is missing from the
        ' download folder.
        Variables_Globales.Save_Version_Delay += 1

        If Variables_Globales.Save_Version_Delay = 60 Then
            Variables_Globales.Save_Version_Delay = 0
            If IO.File.Exists(Variables_Globales.Folder_Files + "\MySelviVik\DlConsos\ID.bin") = False Then
                Save_Soft_Version()
            End If
        End If
        'GESTION DEFAUT PILE
        Variables_Globales.DATEVALID = 0
        ' DATEVALID and VISUDATE are cleared after every tick, so clock-mismatch counting restarts
        ' and Update_GZ_Conso may show its warning once more during the next download.
        Variables_Globales.VISUDATE = False
        Timer1.Start()

    End Sub

    ''' <summary>
    ''' Reads every enabled Priz of every network and group, and merges each successful read with
    ''' Update_GZ_Conso. Download_All reloads the network configuration and reads all Priz;
    ''' otherwise only those whose Conso_Status is not 2 are read.
    ''' </summary>
    Public Sub Download(ByVal Download_All As Boolean)
        Dim Retry As Boolean
        Dim R, G, Z As Integer
        Dim rs As String

        If Download_All = True Then
            ' A full pass reloads RGZ and resets every Conso_Status to 0, so each Priz counts as
            ' unread.
            Load_All_Config_Reseau()
            If Variables_Globales.RGZ_Count > 0 Then

                For R = 0 To Variables_Globales.RGZ_Count - 1 Step 1
                    If Variables_Globales.RGZ(R).Groups_Count > 0 Then
                        For G = 0 To Variables_Globales.RGZ(R).Groups_Count - 1 Step 1
                            If Variables_Globales.RGZ(R).Groups(G).Priz_Count > 0 Then
                                For Z = 0 To Variables_Globales.RGZ(R).Groups(G).Priz_Count - 1 Step 1
                                    Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status = 0
                                Next
                            End If
                        Next
                    End If
                Next
            End If
        End If

        ' With no network configured, the retry is cancelled so Timer1_Tick does not call back.
        If Variables_Globales.RGZ_Count = 0 Then
            Variables_Globales.Retry_Download_Timer = -1
            Exit Sub
        End If
        ' The retry is armed before the pass and only cleared at the end when every read
        ' succeeded, so any failure leaves a partial retry 1800 ticks later.
        Variables_Globales.Retry_Download_Timer = 1800 '30 minutes (au cas ou...)
        TimeOutSocket = 6000
        Retry = False
        For R = 0 To Variables_Globales.RGZ_Count - 1 Step 1
            If Variables_Globales.RGZ(R).Groups_Count > 0 Then
                For G = 0 To Variables_Globales.RGZ(R).Groups_Count - 1 Step 1
                    If Variables_Globales.RGZ(R).Groups(G).Priz_Count > 0 Then
                        ' Bit 1 of Param1 on the first Priz disables the whole group; the same bit
                        ' on any other Priz skips only that Priz.
                        If (Variables_Globales.RGZ(R).Groups(G).Priz(0).Param1 And 2) = 0 Then '0=Enabled & prise de pilotage Ok
                            For Z = 0 To Variables_Globales.RGZ(R).Groups(G).Priz_Count - 1 Step 1
                                If (Variables_Globales.RGZ(R).Groups(G).Priz(Z).Param1 And 2) = 0 Then
                                    If (Download_All = True) Or Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status <> 2 Then
                                        rs = Load_Conso(R, G, Z)
                                        If rs = "OK" Then
                                            Update_GZ_Conso(R, G, Z)
                                        Else
                                            ' When the first Priz of a group cannot be reached
                                            ' through either address, the remaining Priz of that
                                            ' group are skipped and left for the retry.
                                            If rs = "ERR_COM_MASTER" AndAlso Z = 0 Then
                                                Retry = True
                                                Exit For
                                            Else
                                                ' CANCELED jumps past the arming of
                                                ' Save_Consos_Timer, so nothing from this pass is
                                                ' saved; other errors only mark the retry and let
                                                ' the loop continue.
                                                If rs = "CANCELED" Then
                                                    Retry = True
                                                    GoTo setting
                                                Else
                                                    Retry = True
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next
            End If
        Next
        ' Arms the save for the next tick.
        Save_Consos_Timer = 0
setting:
        If Retry = False Then
            Variables_Globales.Retry_Download_Timer = -1
        End If
        Save_Config_Reg()
    End Sub
    ''' <summary>
    ''' Chooses the protocol. Type 10 uses the three-phase TPH reader, Hi_Firmware below 3 uses the
    ''' 96-record reader, and anything else uses the 8-record reader. Each reader returns OK or an
    ''' error string that Download interprets.
    ''' </summary>
    Function Load_Conso(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer) As String

        Load_Conso = ""
        If Variables_Globales.RGZ(R).Groups(G).Priz(Z).Type = 10 Then
            Load_Conso = Load_Conso_TPH(R, G, Z)
            Exit Function
        End If
        If Variables_Globales.RGZ(R).Groups(G).Priz(Z).Hi_Firmware < 3 Then
            Load_Conso = Load_Conso_Monophase(R, G, Z)
            Exit Function
        Else
            Load_Conso = Load_Conso_Monophase_4x(R, G, Z)

            Exit Function

        End If

    End Function
    ''' <summary>
    ''' Reads the whole 960-slot ring in 10 blocks of 96 records, starting at slots 0, 96, up to
    ''' 864, and retries each block. If every attempt fails for the first Priz, the other network
    ''' address is tried once. If that address works, bit 0 of the network Flags is flipped so later
    ''' downloads start with it.
    ''' </summary>
    Function Load_Conso_Monophase(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer) As String
        Dim errcode As Integer
        Dim b_IP_Master As Boolean
        Dim IP As String
        Dim GRadio As Integer

        Dim isRadio As Boolean = (Variables_Globales.RGZ(R).Flags And 1)
        Dim RepeatCount As Integer
        Dim SC As Integer 'Start conso
        Dim I As Integer

        ' The first Priz gets 3 attempts per address, since a failure there leads to an address
        ' switch; the other Priz get 30 attempts.
        If Z = 0 Then RepeatCount = 3 Else RepeatCount = 30
        ' Bit 0 of the network Flags selects the remote address IP_Distante; when it is clear, the
        ' group's own IP is used.
        If (Variables_Globales.RGZ(R).Flags And 1) = 0 Then
            IP = Variables_Globales.RGZ(R).Groups(G).IP
            GRadio = 0
        Else
            IP = Variables_Globales.RGZ(R).IP_Distante
            GRadio = 1
        End If
        If IP = "0.0.0.0" Then Return "ERR_COM_MASTER"

        'Gestion COMM LAN

        SC = 0
        While True
            ' An attempt only sends when the worker is idle. Otherwise it waits 500 ms and the
            ' attempt counts as failed, with Comm_Result left at 1.
            For I = 1 To RepeatCount
                Comm_Result = 1
                If BackgroundWorker1.IsBusy = False Then
                    Comm_Result = -1
                    errcode = 1
                    Read_Conso_Monophase(SC, IP, R, G, Z)

                    ' Pumps messages until BW1_RunWorkerCompleted sets Comm_Result, which keeps
                    ' the UI responsive while the worker waits up to TimeOutSocket for the reply.
                    Do
                        System.Windows.Forms.Application.DoEvents()
                    Loop While Comm_Result = -1
                    If Comm_Result = 0 Then
                        'Traiter READ ici 
                        errcode = Read_Conso_Values_Monophase(SC)
                        If errcode = 0 Then
                            'Charge tout de suite
                            Exit For
                        End If
                    End If
                Else
                    System.Threading.Thread.Sleep(500)
                End If
                System.Threading.Thread.Sleep(10)
            Next
            If Z = 0 Then 'gestion IP_Master
                If I > RepeatCount Then 'attention en dessous de 3 assurer une double déclaration avant bloquage                

                    ' The address switch happens once per call. The group IP falls back to
                    ' IP_Distante if that is configured, otherwise the read fails; IP_Distante
                    ' falls back to the group IP. The same block is then tried again with a fresh
                    ' set of attempts.
                    If b_IP_Master = False Then
                        b_IP_Master = True
                        If GRadio = 0 Then
                            If Variables_Globales.RGZ(R).IP_Distante <> "0.0.0.0" Then
                                IP = Variables_Globales.RGZ(R).IP_Distante
                                Continue While
                            End If
                            Return "ERR_COM_MASTER"
                        Else
                            IP = Variables_Globales.RGZ(R).Groups(G).IP
                            Continue While
                        End If

                    End If
                End If
            End If
            If Comm_Result = 0 Then
                ' A success after the switch makes the other address the default by toggling bit
                ' 0, and b_IP_Master is cleared so this happens only once.
                If b_IP_Master = True And I <= RepeatCount Then
                    If (Variables_Globales.RGZ(R).Flags And 1) > 0 Then
                        'passage en local
                        Variables_Globales.RGZ(R).Flags = Variables_Globales.RGZ(R).Flags And &HFFFFFFFE
                    Else
                        Variables_Globales.RGZ(R).Flags = Variables_Globales.RGZ(R).Flags Or &H1
                    End If
                    b_IP_Master = False
                End If
                ' A reply arrived but the parser rejected it on the last attempt. The Priz is
                ' marked failed (status 1) with the parser's code; for example ERR_CODE_2 means a
                ' frame counter mismatch.
                If errcode <> 0 Then
                    Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_CODE_" + errcode.ToString
                End If
            Else
                ' Comm_Result 3 means no reply was received. Any other failure, including a worker
                ' that stayed busy, is reported as ERR_SOCKET.
                If Comm_Result = 3 Then
                    Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status = 1

                    Return "ERR_COM_MASTER"
                Else

                    Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_SOCKET"
                End If

            End If
            ' Example: after the block at 864, SC becomes 960, which ends the loop with all 960
            ' slots read.
            SC += 96
            If SC > 864 Then Exit While 'max 3 demi jours (24x12x3)
        End While
        ' Status 2 marks the Priz as read, so a retry pass skips it.
        Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status = 2

        Return "OK"
    End Function
    ''' <summary>
    ''' Merges the ring just read into the Priz history, whose last entry is dated
    ''' Conso_Last_GZDate. When the device date is newer, the history grows by one entry per 4 date
    ''' units; otherwise its tail is overwritten. In both cases the newest ring slot goes to the
    ''' last history entry and older slots are copied backwards from there.
    ''' </summary>
    Sub Update_GZ_Conso(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer)
        Dim d, rd As Date
        ' DATEVALID above 0 means a parser found the device clock disagreeing with the PC during
        ' this tick. The network and group are recorded, and the warning is shown at most once per
        ' tick through VISUDATE.
        If Variables_Globales.DATEVALID > 0 Then

            rd = Convert_GZDateToDate(Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate)
            d = Convert_GZDateToDate(Variables_Globales.saved_Conso_Date)
            Variables_Globales.ReseauDefautPile = R
            Variables_Globales.GroupeDefautPile = G
            If Variables_Globales.VISUDATE = False Then
                MsgBox(String.Format(LG_Textdefaut_Pile(Variables_Globales.LG_Sel), d.ToString("dd/MM/yyyy HH:mm"), Variables_Globales.RGZ(R).Groups(G).Name, rd.ToString("dd/MM/yyyy HH:mm")), MsgBoxStyle.Exclamation)

                Variables_Globales.VISUDATE = True
            End If

        End If

        ' A device date older than the stored one pulls the stored date back, which then sends the
        ' merge down the overwrite branch.
        If Conso_Date < Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate Then
            Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate = Conso_Date

        End If

        If Conso_Date > Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate AndAlso Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Count > 0 Then
            ' Example: a stored date of 1000 and a Conso_Date of 1012 give incr 3, so a history of
            ' 500 entries becomes 503. Because / yields a Double, a difference that is not a
            ' multiple of 4 is rounded, halves to even, so a difference of 6 gives 2.
            Dim incr As Integer = (Conso_Date - Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate) / 4 'Nb de nvelles consos
            Dim Newconso As Integer = Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Count + incr

            Dim i As Integer


            ' The history is capped at 87840 entries by shifting the oldest out. Example: 87839
            ' entries plus 3 gives 87842, which is capped to 87840, so each kept entry moves down
            ' by 2 and the 2 oldest are lost.
            If Newconso > 87840 Then 'trop de conso > max
                Newconso = 87840
                ReDim Preserve Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso(Newconso - 1)

                For i = 0 To Newconso - incr - 1
                    Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso(i) = Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso(i + Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Count + incr - Newconso)
                Next


            Else

                ReDim Preserve Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso(Newconso - 1)
            End If

            ' The incr new entries start empty (Flags_Hour 0), so hours that the ring does not
            ' cover stay marked as missing.
            For i = Newconso - incr To Newconso - 1
                Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso(i).Flags_Hour = 0
            Next

            If Conso_Count > 0 Then
                Dim Conso_offset_loc As Integer = Me.Conso_Offset


                ' Copies up to Conso_Count ring slots backwards from Conso_Offset into the tail of
                ' the history, wrapping the ring index from 0 to 959. Recent entries already
                ' stored are refreshed as well, and the index check stops at the start of a short
                ' history.
                For i = 0 To Me.Conso_Count - 1
                    If Newconso - 1 - i >= 0 Then
                        Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso(Newconso - 1 - i) = Me.Conso(Conso_offset_loc)
                        Conso_offset_loc -= 1
                        If Conso_offset_loc < 0 Then Conso_offset_loc = 959
                    End If
                Next
            End If
            Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Count = Newconso
            Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate = Me.Conso_Date

        Else
            ' The device is not newer, or the history is empty: the history is only grown to the
            ' ring size, and its last Conso_Count entries are overwritten by the ring.
            If Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Count < Me.Conso_Count Then
                ReDim Preserve Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso(Me.Conso_Count - 1)
                Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Count = Me.Conso_Count

            End If
            If Conso_Count > 0 Then
                Dim i As Integer
                Dim Conso_offset_loc As Integer = Me.Conso_Offset

                For i = 0 To Me.Conso_Count - 1
                    If Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Count - i - 1 >= 0 Then

                        Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso(Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Count - i - 1) = Me.Conso(Conso_offset_loc)
                        Conso_offset_loc -= 1
                        If Conso_offset_loc < 0 Then Conso_offset_loc = 959
                    End If
                Next
            End If

            Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate = Me.Conso_Date

        End If

    End Sub
    ''' <summary>
    ''' Builds the 22-byte request for 96 records starting at ring slot addr and starts
    ''' BackgroundWorker1 on it; Read_Conso_Values_Monophase parses the reply.
    ''' </summary>
    Sub Read_Conso_Monophase(ByVal addr As Integer, ByVal IP As String, ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer)
        Dim i As Integer
        Dim crc16 As UInt16
        Dim My_MAC As UInt64 = Variables_Globales.RGZ(R).Groups(G).Priz(Z).MAC
        Dim My_RF1 As UInt64
        Dim My_RF2 As UInt64

        Comm_Lan.IP = IP
        Comm_Lan.Port = Variables_Globales.RGZ(R).Groups(G).Port
        My_RF1 = 0
        My_RF2 = 0
        ' Repeater identifiers are sent only for indexes from 1 to Priz_Count - 1, and the second
        ' only when the first is used; otherwise those bytes stay 0.
        If Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 AndAlso Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < Variables_Globales.RGZ(R).Groups(G).Priz_Count Then
            My_RF1 = Variables_Globales.RGZ(R).Groups(G).Priz(Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC

            If Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0 AndAlso Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < Variables_Globales.RGZ(R).Groups(G).Priz_Count Then
                My_RF2 = Variables_Globales.RGZ(R).Groups(G).Priz(Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC

            End If
        End If

        ' A fresh zeroed RX_Buf means a parser never sees bytes left from an earlier reply.
        ReDim Comm_Lan.RX_Buf(220)
        ' Nouveau protocole 
        Comm_Lan.TX_Buf(0) = 16
        Comm_Lan.TX_Buf(1) = 6

        ' Only the low 32 bits of each MAC are sent, least significant byte first.
        Comm_Lan.TX_Buf(2) = (My_MAC) And &HFF
        Comm_Lan.TX_Buf(3) = (My_MAC >> 8) And &HFF
        Comm_Lan.TX_Buf(4) = (My_MAC >> 16) And &HFF
        Comm_Lan.TX_Buf(5) = (My_MAC >> 24) And &HFF


        Comm_Lan.TX_Buf(6) = (My_RF1) And &HFF
        Comm_Lan.TX_Buf(7) = (My_RF1 >> 8) And &HFF
        Comm_Lan.TX_Buf(8) = (My_RF1 >> 16) And &HFF
        Comm_Lan.TX_Buf(9) = (My_RF1 >> 24) And &HFF


        Comm_Lan.TX_Buf(10) = (My_RF2) And &HFF
        Comm_Lan.TX_Buf(11) = (My_RF2 >> 8) And &HFF
        Comm_Lan.TX_Buf(12) = (My_RF2 >> 16) And &HFF
        Comm_Lan.TX_Buf(13) = (My_RF2 >> 24) And &HFF

        Comm_Lan.TX_Buf(14) = 0

        ' LAN_trame_Count is incremented for each request, and the reply must echo it in byte 15.
        ' A reply to an earlier request is rejected with code 2.
        LAN_trame_Count += 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count

        ' Start slot, least significant byte first.
        Comm_Lan.TX_Buf(16) = (addr) And &HFF
        Comm_Lan.TX_Buf(17) = (addr >> 8) And &HFF

        ' The check word is 0xFFFF minus the 16-bit sum of bytes 2 to 17. For example, a sum of
        ' 300 gives 65235, sent as 0xD3 then 0xFE. The sum is at most 16 × 255 = 4080, so it
        ' cannot overflow UInt16.
        crc16 = 0

        'Calcul CRC16
        For i = 2 To 17
            crc16 += Comm_Lan.TX_Buf(i)
        Next
        crc16 = &HFFFF - crc16

        ' After the loop i is 18, so the check word fills bytes 18 and 19, the 0x10 0xFF end
        ' marker fills bytes 20 and 21, and TX_Size becomes 22.
        Comm_Lan.TX_Buf(i) = ((crc16)) And &HFF
        Comm_Lan.TX_Buf(i + 1) = ((crc16 >> 8)) And &HFF

        ' STOP
        Comm_Lan.TX_Buf(i + 2) = &H10
        Comm_Lan.TX_Buf(i + 3) = &HFF
        Comm_Lan.TX_Size = i + 4
        Comm_Lan.RX_Size = 0
        Comm_Lan.Result = -1

        ' The exchange runs on the worker while the caller waits for Comm_Result to leave -1.
        BackgroundWorker1.RunWorkerAsync(Comm_Lan)
    End Sub
    ''' <summary>
    ''' Validates a reply and stores its 96 records in Conso(addr) to Conso(addr + 95). Returns 0 on
    ''' success, 1 for a wrong reply code, MAC or offset, 2 for a frame counter mismatch, and 3 when
    ''' the device reports a non-zero status.
    ''' </summary>
    Function Read_Conso_Values_Monophase(ByVal addr As Integer) As Integer
        Dim comm_date As New DateTime(2001, 1, 1)
        Dim dtn As DateTime = Date.Now
        Dim dtn2 As New DateTime(dtn.Year, dtn.Month, dtn.Day, dtn.Hour, 0, 0, 0)
        ' The PC's current hour as quarter-hours since comm_date. For example, 2 h 40 min after it
        ' is truncated to 2 h, which gives 8.
        Dim actual_comm_Date As Integer = CInt((dtn2.Ticks - comm_date.Ticks) / (15 * 60 * 10 ^ 7))
        If Comm_Lan.RX_Buf(1) = &H51 Then

            For I As Integer = 2 To 5

                If Comm_Lan.RX_Buf(I) <> Comm_Lan.TX_Buf(I) Then
                    Return 1
                End If
            Next
            If Comm_Lan.RX_Buf(15) = LAN_trame_Count Then
                If Comm_Lan.RX_Buf(16) = 0 Then
                    ' The 24-bit device date is stored least significant byte first in bytes 17 to
                    ' 19; both it and the PC value are moved back by 4 before comparing.
                    Me.Conso_Date = ((Comm_Lan.RX_Buf(17)) Or (CInt(Comm_Lan.RX_Buf(18)) << 8) Or (CInt(Comm_Lan.RX_Buf(19)) << 16)) - 4
                    ' A device clock that disagrees counts as a mismatch. The device value is kept
                    ' in saved_Conso_Date for the warning, the PC value is used instead, and
                    ' reading goes on with the records.
                    If Conso_Date <> actual_comm_Date - 4 Then
                        'DEFAUT PILE 
                        Variables_Globales.DATEVALID = Variables_Globales.DATEVALID + 1
                        Variables_Globales.saved_Conso_Date = Conso_Date
                        Me.Conso_Date = actual_comm_Date - 4
                    Else
                        Variables_Globales.saved_Conso_Date = Me.Conso_Date
                    End If
                    Me.Conso_Count = ((Comm_Lan.RX_Buf(20)) Or (CInt(Comm_Lan.RX_Buf(21)) << 8))

                    Me.Conso_Offset = ((Comm_Lan.RX_Buf(22)) Or (CInt(Comm_Lan.RX_Buf(23)) << 8))
                    ' The offset must be a ring slot from 0 to 959 (0x3BF); the count is silently
                    ' capped at 960 (0x3C0).
                    If Me.Conso_Offset > &H3BF Then Return 1
                    If Me.Conso_Count > &H3C0 Then Me.Conso_Count = &H3C0
                    Dim k As Integer = 0
                    ' Each record is a 16-bit word, least significant byte first, starting at byte
                    ' 24. Since addr is at most 864, addr + 95 stays within the ring.
                    For J As Integer = 0 To 95
                        Dim val As Integer = ((Comm_Lan.RX_Buf(24 + k))) Or (CInt(Comm_Lan.RX_Buf(25 + k)) << 8)
                        ' Values above 0x3FFF mark an empty slot.
                        If val > &H3FFF Then

                            Me.Conso(addr + J).Flags_Hour = 0
                        Else
                            Me.Conso(addr + J).Flags_Hour = (1 << 0) Or (1 << 1) Or (1 << 2) Or (1 << 3)
                            Me.Conso(addr + J).Energy1.Type = 4
                            ' All four quarter values get the same amount, val / 317.3 × 1000 / 4
                            ' × the U_res factor, rounded. For example, val 3173 gives 2500 times
                            ' that factor.
                            Me.Conso(addr + J).Energy1.ValueP1_00 = Convert.ToInt32((Convert.ToDouble(val) / 317.3) * 1000 / 4 * Convert.ToDouble(U_res(Variables_Globales.RGZ_Params_Tension_Ind)))
                            Me.Conso(addr + J).Energy1.ValueP1_15 = Me.Conso(addr + J).Energy1.ValueP1_00
                            Me.Conso(addr + J).Energy1.ValueP1_30 = Me.Conso(addr + J).Energy1.ValueP1_00
                            Me.Conso(addr + J).Energy1.ValueP1_45 = Me.Conso(addr + J).Energy1.ValueP1_00
                            Me.Conso(addr + J).Energy2.Type = &HFF

                        End If
                        k += 2
                    Next
                Else

                    Return 3

                End If
                Return 0
            Else
                Return 2

            End If

        End If
        Return 1

    End Function
    ''' <summary>
    ''' Reads only the records missing since Conso_Last_GZDate, plus a margin of 8, in blocks of 8.
    ''' A header request with SC = -1 returns the date, count and newest slot, and sets SC to the
    ''' first slot wanted. Later requests advance SC by 8, wrapping at 960.
    ''' </summary>
    Function Load_Conso_Monophase_4x(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer) As String

        Dim err_code As Integer
        Dim b_IP_Master As Boolean
        Dim IP As String
        Dim GRadio As Integer

        Dim nehours As Integer
        Dim max_hours As Integer
        Dim firsthour As Integer

        Dim isRadio As Boolean = (Variables_Globales.RGZ(R).Flags And 1)
        Dim RepeatCount As Integer
        Dim SC As Integer 'Start conso
        Dim I As Integer

        ' The first Priz gets 5 attempts per address and the others get 10.
        If Z = 0 Then RepeatCount = 5 Else RepeatCount = 10
        If (Variables_Globales.RGZ(R).Flags And 1) = 0 Then
            IP = Variables_Globales.RGZ(R).Groups(G).IP
            GRadio = 0
        Else
            IP = Variables_Globales.RGZ(R).IP_Distante
            GRadio = 1
        End If
        If IP = "0.0.0.0" Then Return "ERR_COM_MASTER"

        ' Bit 1 of Param1 marks the Priz as unusable.
        If (Variables_Globales.RGZ(R).Groups(G).Priz(Z).Param1 And 2) Then Return "ERR_HS"
        ' Example: 40 date units since the last stored record give 40 / 4 + 8 = 18 records wanted;
        ' never fewer than 8 are wanted.
        max_hours = CInt((Convert_DateToGZDate(Date.Now) - Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate) / 4 + 8)
        If max_hours < 8 Then max_hours = 8
        nehours = max_hours
        ' SC = -1 requests the header; in the address bytes it is sent as 0xFF 0xFF.
        SC = -1
        firsthour = -1

        While True
            For I = 1 To RepeatCount
                Comm_Result = 1
                If BackgroundWorker1.IsBusy = False Then
                    Comm_Result = -1
                    err_code = 1
                    Read_Conso_Monophase_4x(SC, IP, R, G, Z)

                    Do
                        System.Windows.Forms.Application.DoEvents()
                    Loop While Comm_Result = -1
                    ' SC is passed by reference to the parser, whose header branch replaces -1
                    ' with the first slot to read.
                    If Comm_Result = 0 Then
                        'Traiter READ ici 
                        err_code = Read_Conso_Values_Monophase_4x(R, SC, max_hours)
                        If err_code = 0 Then
                            'Charge tout de suite
                            Exit For
                        End If

                    End If
                Else
                    System.Threading.Thread.Sleep(500)
                End If
                System.Threading.Thread.Sleep(10)
            Next
            If Z = 0 Then 'gestion IP_Master
                If I > RepeatCount Then 'attention en dessous de 4 assurer une double déclaration avant bloquage                

                    If b_IP_Master = False Then
                        b_IP_Master = True
                        If GRadio = 0 Then
                            If Variables_Globales.RGZ(R).IP_Distante <> "0.0.0.0" Then
                                IP = Variables_Globales.RGZ(R).IP_Distante
                                Continue While
                            End If
                            Return "ERR_COM_MASTER"
                        Else
                            IP = Variables_Globales.RGZ(R).Groups(G).IP
                            Continue While
                        End If

                    End If
                End If
            End If
            If Comm_Result = 0 Then
                If b_IP_Master = True And I <= RepeatCount Then
                    If (Variables_Globales.RGZ(R).Flags And 1) > 0 Then
                        'passage en local
                        Variables_Globales.RGZ(R).Flags = Variables_Globales.RGZ(R).Flags And &HFFFFFFFE
                    Else
                        Variables_Globales.RGZ(R).Flags = Variables_Globales.RGZ(R).Flags Or &H1
                    End If
                    b_IP_Master = False
                End If
                If err_code <> 0 Then
                    Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_CODE_" + err_code.ToString
                End If

            Else
                If Comm_Result = 3 Then
                    Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_COM_MASTER"
                Else
                    Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_SOCKET"
                End If

            End If
            ' Bookkeeping after each block; the header pass only sets firsthour to 0. Example:
            ' count 960, offset 5, 18 wanted. The header sets SC to 948; the blocks read 948 to
            ' 955, then 956 to 3, then 4 to 5, where the parser stops at the offset. nehours
            ' reaching -6 then sets Conso_Count to 18.
            If firsthour >= 0 Then
                nehours -= 8

                ' With fewer records on the device than wanted, the pass ends once firsthour
                ' covers Conso_Count. For example, a count of 10 ends after the second block.
                If firsthour + 8 >= Me.Conso_Count Then Exit While 'cool tout est chargé
                If nehours <= 0 Then
                    ' Limits the later merge to the records actually requested.
                    Me.Conso_Count = max_hours
                    Exit While
                End If
                SC += 8
                If SC >= &H3C0 Then
                    SC -= &H3C0
                End If
                firsthour += 8

                If firsthour >= &H3C0 Then Exit While

            Else
                firsthour = 0
            End If

        End While
        Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status = 2

        Return "OK"

    End Function

    ''' <summary>
    ''' Same frame as the 96-record request, but with command 0x60 and two extra zero bytes, so the
    ''' check word covers bytes 2 to 19 and TX_Size is 24.
    ''' </summary>
    Sub Read_Conso_Monophase_4x(ByVal addr As Integer, ByVal IP As String, ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer)
        Dim i As Integer
        Dim crc16 As UInt16
        Dim My_MAC As UInt64 = Variables_Globales.RGZ(R).Groups(G).Priz(Z).MAC
        Dim My_RF1 As UInt64
        Dim My_RF2 As UInt64

        Comm_Lan.IP = IP
        Comm_Lan.Port = Variables_Globales.RGZ(R).Groups(G).Port
        My_RF1 = 0
        My_RF2 = 0
        If Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 AndAlso Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < Variables_Globales.RGZ(R).Groups(G).Priz_Count Then
            My_RF1 = Variables_Globales.RGZ(R).Groups(G).Priz(Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC

            If Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0 AndAlso Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < Variables_Globales.RGZ(R).Groups(G).Priz_Count Then
                My_RF2 = Variables_Globales.RGZ(R).Groups(G).Priz(Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC

            End If
        End If

        ReDim Comm_Lan.RX_Buf(220)
        ' Nouveau protocole 
        Comm_Lan.TX_Buf(0) = 16
        Comm_Lan.TX_Buf(1) = &H60

        'START 4 OCTETS ID
        Comm_Lan.TX_Buf(2) = (My_MAC) And &HFF
        Comm_Lan.TX_Buf(3) = (My_MAC >> 8) And &HFF
        Comm_Lan.TX_Buf(4) = (My_MAC >> 16) And &HFF
        Comm_Lan.TX_Buf(5) = (My_MAC >> 24) And &HFF
        'START ID REPEATER
        Comm_Lan.TX_Buf(6) = (My_RF1) And &HFF
        Comm_Lan.TX_Buf(7) = (My_RF1 >> 8) And &HFF
        Comm_Lan.TX_Buf(8) = (My_RF1 >> 16) And &HFF
        Comm_Lan.TX_Buf(9) = (My_RF1 >> 24) And &HFF
        'START ID REPEATER
        Comm_Lan.TX_Buf(10) = (My_RF2) And &HFF
        Comm_Lan.TX_Buf(11) = (My_RF2 >> 8) And &HFF
        Comm_Lan.TX_Buf(12) = (My_RF2 >> 16) And &HFF
        Comm_Lan.TX_Buf(13) = (My_RF2 >> 24) And &HFF
        'RESERVED
        Comm_Lan.TX_Buf(14) = 0
        'REQUEST ID
        LAN_trame_Count += 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count
        'ADDRESS I
        Comm_Lan.TX_Buf(16) = (addr) And &HFF
        Comm_Lan.TX_Buf(17) = (addr >> 8) And &HFF

        Comm_Lan.TX_Buf(18) = 0
        Comm_Lan.TX_Buf(19) = 0

        crc16 = 0

        'Calcul CRC16
        For i = 2 To 19
            crc16 += Comm_Lan.TX_Buf(i)
        Next
        crc16 = &HFFFF - crc16

        Comm_Lan.TX_Buf(i) = ((crc16)) And &HFF
        Comm_Lan.TX_Buf(i + 1) = ((crc16 >> 8)) And &HFF

        ' STOP
        Comm_Lan.TX_Buf(i + 2) = &H10
        Comm_Lan.TX_Buf(i + 3) = &HFF
        Comm_Lan.TX_Size = i + 4
        Comm_Lan.RX_Size = 0
        Comm_Lan.Result = -1

        BackgroundWorker1.RunWorkerAsync(Comm_Lan)
    End Sub
    ''' <summary>
    ''' Validates a 0x61 reply. The header (addr -1 with byte 17 equal to 0) sets Conso_Date,
    ''' Conso_Count and Conso_Offset and points addr at the first wanted slot; a data reply stores
    ''' up to 8 records. Returns 0, 1 (wrong code, MAC or offset), 2 (frame counter), 3 (device
    ''' status, or data before the header) or 4 (clock mismatch).
    ''' </summary>
    Function Read_Conso_Values_Monophase_4x(ByVal R As Integer, ByRef addr As Integer, ByVal max_hours As Integer) As Integer

        If Comm_Lan.RX_Buf(1) = &H61 Then

            For I As Integer = 2 To 5

                If Comm_Lan.RX_Buf(I) <> Comm_Lan.TX_Buf(I) Then
                    Return 1
                End If
            Next
            If Comm_Lan.RX_Buf(15) = LAN_trame_Count Then
                If Comm_Lan.RX_Buf(16) = 0 Then
                    Dim i, nehours As Integer
                    If addr = -1 AndAlso Comm_Lan.RX_Buf(17) = 0 Then
                        'first read

                        Dim comm_date_now As Integer = Convert_DateToGZDate(Date.Now)

                        Conso_Date = ((Comm_Lan.RX_Buf(18)) Or (CInt(Comm_Lan.RX_Buf(19)) << 8) Or (CInt(Comm_Lan.RX_Buf(20)) << 16))
                        ' Unlike the 96-record parser, a clock mismatch rejects the header with
                        ' code 4. The loader retries and, while the dates keep differing, ends
                        ' with ERR_CODE_4; DATEVALID still records each mismatch for the warning.
                        If Conso_Date <> comm_date_now Then
                            'DEFAUT PILE 
                            Variables_Globales.DATEVALID = Variables_Globales.DATEVALID + 1
                            Variables_Globales.saved_Conso_Date = Conso_Date
                            Conso_Date = comm_date_now
                            Return 4
                        Else
                            Variables_Globales.saved_Conso_Date = Me.Conso_Date

                        End If
                        Conso_Count = ((Comm_Lan.RX_Buf(21)) Or (CInt(Comm_Lan.RX_Buf(22)) << 8))

                        Conso_Offset = ((Comm_Lan.RX_Buf(23)) Or (CInt(Comm_Lan.RX_Buf(24)) << 8))
                        If Conso_Offset > &H3BF Then Return 1

                        If Conso_Count > &H3C0 Then Conso_Count = &H3C0
                        nehours = Conso_Count
                        If nehours > max_hours Then nehours = max_hours


                        ' Steps back nehours - 1 slots from the newest, wrapping: offset 5 with 18
                        ' wanted gives -12 + 960 = 948.
                        addr = (Conso_Offset - (nehours - 1))
                        If addr < 0 Then addr += &H3C0
                    Else
                        ' A data reply to the header request: no block address yet, as 001 reads it.
                        If addr = -1 Then Return 3

                        ' Byte 17 of a data reply is non-zero when records follow; a zero stores
                        ' nothing and still returns 0.
                        If Comm_Lan.RX_Buf(17) > 0 Then
                            Dim a As Integer
                            Dim energy, tt As Double
                            a = addr
                            ' Eight records of 12 bytes each, from byte 18: a flags byte, a
                            ' multiplier byte, a 16-bit value in hundredths (tt), and four 16-bit
                            ' quarter values.
                            For i = 0 To 7

                                Me.Conso(a).Flags_Hour = (Comm_Lan.RX_Buf(18 + (i * 12)))
                                energy = Convert.ToDouble(Comm_Lan.RX_Buf(19 + (i * 12)))
                                tt = Convert.ToDouble((Comm_Lan.RX_Buf(20 + (i * 12))) Or (CInt(Comm_Lan.RX_Buf(21 + (i * 12))) << 8)) * 0.01
                                ' A tt of 0 or above 1000 falls back to the U_res factor.
                                If tt = 0 Or tt > 1000 Then tt = Convert.ToDouble(U_res(Variables_Globales.RGZ_Params_Tension_Ind))

                                Me.Conso(a).Energy1.Type = Variables_Globales.RGZ(R).EnrgeyType1
                                Me.Conso(a).Energy2.Type = Variables_Globales.RGZ(R).EnrgeyType2

                                ' Quarter value = raw × multiplier / 7139.25 × 1000 × tt, rounded.
                                ' For example, raw 7139 with multiplier 1 and tt 2.30 gives 2300.
                                Me.Conso(a).Energy1.ValueP1_00 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(22 + (i * 12)) Or (CInt(Comm_Lan.RX_Buf(23 + (i * 12))) << 8)) * energy / 7139.25) * 1000 * tt)
                                Me.Conso(a).Energy1.ValueP1_15 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(24 + (i * 12)) Or (CInt(Comm_Lan.RX_Buf(25 + (i * 12))) << 8)) * energy / 7139.25) * 1000 * tt)
                                Me.Conso(a).Energy1.ValueP1_30 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(26 + (i * 12)) Or (CInt(Comm_Lan.RX_Buf(27 + (i * 12))) << 8)) * energy / 7139.25) * 1000 * tt)
                                Me.Conso(a).Energy1.ValueP1_45 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(28 + (i * 12)) Or (CInt(Comm_Lan.RX_Buf(29 + (i * 12))) << 8)) * energy / 7139.25) * 1000 * tt)

                                ' The block stops at the newest slot, so a final partial block
                                ' writes only up to Conso_Offset.
                                If a = Me.Conso_Offset Then Exit For


                                a += 1
                                If a >= &H3C0 Then a = 0
                            Next
                        End If

                    End If
                Else
                    Return 3
                End If
                Return 0

            Else
                Return 2

            End If
        Else
            Return 1

        End If


    End Function
    ''' <summary>
    ''' Reads a three-phase Priz one record per request. It starts from the newest slot named by the
    ''' header and walks backwards through the ring until max_hours records, or the device's whole
    ''' count, have been read.
    ''' </summary>
    Function Load_Conso_TPH(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer) As String
        Dim err_code As Integer
        Dim b_IP_Master As Boolean
        Dim IP As String
        Dim GRadio As Integer

        Dim nehours As Integer
        Dim max_hours As Integer
        Dim firsthour As Integer

        Dim isRadio As Boolean = (Variables_Globales.RGZ(R).Flags And 1)
        Dim RepeatCount As Integer
        Dim SC As Integer 'Start conso
        Dim I As Integer

        If Z = 0 Then RepeatCount = 5 Else RepeatCount = 10
        If (Variables_Globales.RGZ(R).Flags And 1) = 0 Then
            IP = Variables_Globales.RGZ(R).Groups(G).IP
            GRadio = 0
        Else
            IP = Variables_Globales.RGZ(R).IP_Distante
            GRadio = 1
        End If
        If IP = "0.0.0.0" Then Return "ERR_COM_MASTER"

        If (Variables_Globales.RGZ(R).Groups(G).Priz(Z).Param1 And 2) Then Return "ERR_HS"
        ' One record per 4 date units plus one, with at least 2: for example, 8 units give 3
        ' records.
        max_hours = CInt((Convert_DateToGZDate(Date.Now) - Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate) / 4 + 1)
        If max_hours < 2 Then max_hours = 2 'au cas ou . 2 histoires
        nehours = max_hours

        SC = -1
        firsthour = -1
        While True
            For I = 1 To RepeatCount
                Comm_Result = 1
                If BackgroundWorker1.IsBusy = False Then
                    Comm_Result = -1
                    err_code = 1
                    Read_Conso_TPH(SC, IP, R, G, Z)

                    Do
                        System.Windows.Forms.Application.DoEvents()
                    Loop While Comm_Result = -1
                    If Comm_Result = 0 Then
                        'Traiter READ ici 
                        err_code = Read_Conso_Values_TPH(R, SC)
                        If err_code = 0 Then
                            'Charge tout de suite
                            Exit For
                        End If

                    End If
                Else
                    System.Threading.Thread.Sleep(500)
                End If
                System.Threading.Thread.Sleep(10)
            Next
            If Z = 0 Then 'gestion IP_Master
                If I > RepeatCount Then 'attention en dessous de 4 assurer une double déclaration avant bloquage                

                    If b_IP_Master = False Then
                        b_IP_Master = True
                        If GRadio = 0 Then
                            If Variables_Globales.RGZ(R).IP_Distante <> "0.0.0.0" Then
                                IP = Variables_Globales.RGZ(R).IP_Distante
                                Continue While
                            End If
                            Return "ERR_COM_MASTER"
                        Else
                            IP = Variables_Globales.RGZ(R).Groups(G).IP
                            Continue While
                        End If

                    End If
                End If
            End If
            If Comm_Result = 0 Then
                If b_IP_Master = True And I <= RepeatCount Then
                    If (Variables_Globales.RGZ(R).Flags And 1) > 0 Then
                        'passage en local
                        Variables_Globales.RGZ(R).Flags = Variables_Globales.RGZ(R).Flags And &HFFFFFFFE
                    Else
                        Variables_Globales.RGZ(R).Flags = Variables_Globales.RGZ(R).Flags Or &H1
                    End If
                    b_IP_Master = False
                End If
                If err_code <> 0 Then
                    Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_CODE_" + err_code.ToString
                End If

            Else
                If Comm_Result = 3 Then
                    Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_COM_MASTER"
                Else
                    Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                    Return "ERR_SOCKET"
                End If

            End If
            ' Example: 3 wanted with offset 1. The header leaves SC at 1, slots 1, 0 and 959 are
            ' then read, and nehours reaching 0 sets Conso_Count to 3. A device count of 0 ends
            ' the loop right after the header.
            If firsthour >= 0 Then
                nehours -= 1
            End If
            If firsthour + 1 >= Me.Conso_Count Then Exit While 'cool tout est chargé
            If nehours = 0 Then
                Me.Conso_Count = max_hours
                Exit While
            End If
            If firsthour >= 0 Then
                SC -= 1
                If SC < 0 Then SC = 959
            End If
            firsthour += 1
            ' Stops after 960 records, the whole ring.
            If firsthour > &H3BF Then Exit While


        End While
        Variables_Globales.RGZ(R).Groups(G).Priz(Z).Conso_Status = 2

        Return "OK"
    End Function
    ''' <summary>
    ''' Builds a 0x5E request for the record at slot addr, or for the header when addr is negative,
    ''' adding a phase selector and the network's two energy types. The check word covers bytes 2 to
    ''' 22 and TX_Size is 27.
    ''' </summary>
    Sub Read_Conso_TPH(ByVal addr As Integer, ByVal IP As String, ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer)
        Dim i As Integer
        Dim crc16 As UInt16
        Dim My_MAC As UInt64 = Variables_Globales.RGZ(R).Groups(G).Priz(Z).MAC
        Dim My_RF1 As UInt64
        Dim My_RF2 As UInt64

        Comm_Lan.IP = IP
        Comm_Lan.Port = Variables_Globales.RGZ(R).Groups(G).Port
        My_RF1 = 0
        My_RF2 = 0
        If Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 AndAlso Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < Variables_Globales.RGZ(R).Groups(G).Priz_Count Then
            My_RF1 = Variables_Globales.RGZ(R).Groups(G).Priz(Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC

            If Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0 AndAlso Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < Variables_Globales.RGZ(R).Groups(G).Priz_Count Then
                My_RF2 = Variables_Globales.RGZ(R).Groups(G).Priz(Variables_Globales.RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC

            End If
        End If

        ReDim Comm_Lan.RX_Buf(220)
        ' Nouveau protocole 
        Comm_Lan.TX_Buf(0) = 16
        Comm_Lan.TX_Buf(1) = &H5E

        'START 4 OCTETS ID
        Comm_Lan.TX_Buf(2) = (My_MAC) And &HFF
        Comm_Lan.TX_Buf(3) = (My_MAC >> 8) And &HFF
        Comm_Lan.TX_Buf(4) = (My_MAC >> 16) And &HFF
        Comm_Lan.TX_Buf(5) = (My_MAC >> 24) And &HFF
        'START ID REPEATER
        Comm_Lan.TX_Buf(6) = (My_RF1) And &HFF
        Comm_Lan.TX_Buf(7) = (My_RF1 >> 8) And &HFF
        Comm_Lan.TX_Buf(8) = (My_RF1 >> 16) And &HFF
        Comm_Lan.TX_Buf(9) = (My_RF1 >> 24) And &HFF
        'START ID REPEATER
        Comm_Lan.TX_Buf(10) = (My_RF2) And &HFF
        Comm_Lan.TX_Buf(11) = (My_RF2 >> 8) And &HFF
        Comm_Lan.TX_Buf(12) = (My_RF2 >> 16) And &HFF
        Comm_Lan.TX_Buf(13) = (My_RF2 >> 24) And &HFF
        'RESERVED
        Comm_Lan.TX_Buf(14) = 0
        'REQUEST ID
        LAN_trame_Count += 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count
        'ADDRESS I
        Comm_Lan.TX_Buf(16) = (addr) And &HFF
        Comm_Lan.TX_Buf(17) = (addr >> 8) And &HFF
        ' The header request sends phase 0; for data, Triphase_Phase_Mode 0, 1, 2 and 3 map to 1,
        ' 2, 3 and 3.
        If addr < 0 Then
            Comm_Lan.TX_Buf(18) = 0
        Else


            If Variables_Globales.RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode = 0 Then
                Comm_Lan.TX_Buf(18) = 1 'phase R
            End If
            If Variables_Globales.RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode = 1 Then
                Comm_Lan.TX_Buf(18) = 2 'phase S
            End If
            If Variables_Globales.RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode = 2 Then
                Comm_Lan.TX_Buf(18) = 3 'phase T
            End If
            If Variables_Globales.RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode = 3 Then
                Comm_Lan.TX_Buf(18) = 3
            End If
        End If
        Comm_Lan.TX_Buf(19) = Variables_Globales.RGZ(R).EnrgeyType1 '1 = KWH, 2 = EURO, 0 = CUSTOM
        Comm_Lan.TX_Buf(20) = Variables_Globales.RGZ(R).EnrgeyType2 '0 = RTC , 4 = DAY CONSO (pas de conso ==>00:00=Conso du Jour)
        Comm_Lan.TX_Buf(21) = 0
        Comm_Lan.TX_Buf(22) = 0

        crc16 = 0

        'Calcul CRC16
        For i = 2 To 22
            crc16 += Comm_Lan.TX_Buf(i)
        Next
        crc16 = &HFFFF - crc16

        Comm_Lan.TX_Buf(i) = ((crc16)) And &HFF
        Comm_Lan.TX_Buf(i + 1) = ((crc16 >> 8)) And &HFF

        ' STOP
        Comm_Lan.TX_Buf(i + 2) = &H10
        Comm_Lan.TX_Buf(i + 3) = &HFF
        Comm_Lan.TX_Size = i + 4
        Comm_Lan.RX_Size = 0
        Comm_Lan.Result = -1

        BackgroundWorker1.RunWorkerAsync(Comm_Lan)
    End Sub
    ''' <summary>
    ''' Validates a 0x5F reply. The header sets Conso_Date, Conso_Count and Conso_Offset and points
    ''' addr at the newest slot; a data reply stores one record in Conso(addr). The return codes are
    ''' those of the 8-record parser.
    ''' </summary>
    Function Read_Conso_Values_TPH(ByVal R As Integer, ByRef addr As Integer) As Integer

        If Comm_Lan.RX_Buf(1) = &H5F Then

            For I As Integer = 2 To 5

                If Comm_Lan.RX_Buf(I) <> Comm_Lan.TX_Buf(I) Then
                    Return 1
                End If
            Next
            If Comm_Lan.RX_Buf(15) = LAN_trame_Count Then
                If Comm_Lan.RX_Buf(16) = 0 Then
                    If addr = -1 AndAlso Comm_Lan.RX_Buf(17) = 0 Then
                        'first read
                        Dim comm_date_now As Integer = Convert_DateToGZDate(Date.Now)

                        Conso_Date = ((Comm_Lan.RX_Buf(18)) Or (CInt(Comm_Lan.RX_Buf(19)) << 8) Or (CInt(Comm_Lan.RX_Buf(20)) << 16))
                        If Conso_Date <> comm_date_now Then
                            'DEFAUT PILE 
                            Variables_Globales.DATEVALID = Variables_Globales.DATEVALID + 1
                            Variables_Globales.saved_Conso_Date = Conso_Date
                            Conso_Date = comm_date_now
                            Return 4
                        Else
                            Variables_Globales.saved_Conso_Date = Me.Conso_Date

                        End If
                        Conso_Count = ((Comm_Lan.RX_Buf(21)) Or (CInt(Comm_Lan.RX_Buf(22)) << 8))

                        Conso_Offset = ((Comm_Lan.RX_Buf(23)) Or (CInt(Comm_Lan.RX_Buf(24)) << 8))
                        If Conso_Offset > &H3BF Then Return 1
                        If Conso_Count > &H3C0 Then Conso_Count = &H3C0
                        addr = Conso_Offset
                    Else
                        ' A data reply to the header request: no block address yet, as 001 reads it.
                        If addr = -1 Then Return 3
                        ' Byte 17 gives the number of phases present, 1 to 3; any other value
                        ' stores nothing. Each phase takes 16 bytes, Energy1 then Energy2 quarter
                        ' values, from bytes 19, 35 and 51, and the scale byte tt follows the last
                        ' phase present (byte 35, 51 or 67).
                        If Comm_Lan.RX_Buf(17) > 0 AndAlso Comm_Lan.RX_Buf(17) < 4 Then
                            Dim tt As Double
                            If Comm_Lan.RX_Buf(17) = 1 Then
                                tt = Convert.ToDouble(Comm_Lan.RX_Buf(35))  'phase 1
                            ElseIf Comm_Lan.RX_Buf(17) = 2 Then
                                tt = Convert.ToDouble(Comm_Lan.RX_Buf(51))   'phase 2
                            Else
                                tt = Convert.ToDouble(Comm_Lan.RX_Buf(67))   'phase 3
                            End If


                            Me.Conso(addr).Flags_Hour = Comm_Lan.RX_Buf(18)

                            Me.Conso(addr).Energy1.Type = Variables_Globales.RGZ(R).EnrgeyType1
                            Me.Conso(addr).Energy2.Type = Variables_Globales.RGZ(R).EnrgeyType2
                            ' Value = raw × tt / 0.32, rounded: for example, raw 32 with tt 1
                            ' gives 100.
                            Me.Conso(addr).Energy1.ValueP1_00 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(19) Or (CInt(Comm_Lan.RX_Buf(20)) << 8)) * tt / 0.32))
                            Me.Conso(addr).Energy1.ValueP1_15 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(21) Or (CInt(Comm_Lan.RX_Buf(22)) << 8)) * tt / 0.32))
                            Me.Conso(addr).Energy1.ValueP1_30 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(23) Or (CInt(Comm_Lan.RX_Buf(24)) << 8)) * tt / 0.32))
                            Me.Conso(addr).Energy1.ValueP1_45 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(25) Or (CInt(Comm_Lan.RX_Buf(26)) << 8)) * tt / 0.32))

                            Me.Conso(addr).Energy2.ValueP1_00 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(27) Or (CInt(Comm_Lan.RX_Buf(28)) << 8)) * tt / 0.32))
                            Me.Conso(addr).Energy2.ValueP1_15 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(29) Or (CInt(Comm_Lan.RX_Buf(30)) << 8)) * tt / 0.32))
                            Me.Conso(addr).Energy2.ValueP1_30 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(31) Or (CInt(Comm_Lan.RX_Buf(32)) << 8)) * tt / 0.32))
                            Me.Conso(addr).Energy2.ValueP1_45 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(33) Or (CInt(Comm_Lan.RX_Buf(34)) << 8)) * tt / 0.32))

                            ' Phases not present are zeroed, so values from an earlier read of the
                            ' same slot do not remain.
                            If Comm_Lan.RX_Buf(17) > 1 Then
                                Me.Conso(addr).Energy1.ValueP2_00 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(35) Or (CInt(Comm_Lan.RX_Buf(36)) << 8)) * tt / 0.32))
                                Me.Conso(addr).Energy1.ValueP2_15 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(37) Or (CInt(Comm_Lan.RX_Buf(38)) << 8)) * tt / 0.32))
                                Me.Conso(addr).Energy1.ValueP2_30 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(39) Or (CInt(Comm_Lan.RX_Buf(40)) << 8)) * tt / 0.32))
                                Me.Conso(addr).Energy1.ValueP2_45 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(41) Or (CInt(Comm_Lan.RX_Buf(42)) << 8)) * tt / 0.32))

                                Me.Conso(addr).Energy2.ValueP2_00 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(43) Or (CInt(Comm_Lan.RX_Buf(44)) << 8)) * tt / 0.32))
                                Me.Conso(addr).Energy2.ValueP2_15 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(45) Or (CInt(Comm_Lan.RX_Buf(46)) << 8)) * tt / 0.32))
                                Me.Conso(addr).Energy2.ValueP2_30 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(47) Or (CInt(Comm_Lan.RX_Buf(48)) << 8)) * tt / 0.32))
                                Me.Conso(addr).Energy2.ValueP2_45 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(49) Or (CInt(Comm_Lan.RX_Buf(50)) << 8)) * tt / 0.32))
                            Else
                                Me.Conso(addr).Energy1.ValueP2_00 = 0
                                Me.Conso(addr).Energy1.ValueP2_15 = 0
                                Me.Conso(addr).Energy1.ValueP2_30 = 0
                                Me.Conso(addr).Energy1.ValueP2_45 = 0

                                Me.Conso(addr).Energy2.ValueP2_00 = 0
                                Me.Conso(addr).Energy2.ValueP2_15 = 0
                                Me.Conso(addr).Energy2.ValueP2_30 = 0
                                Me.Conso(addr).Energy2.ValueP2_45 = 0
                            End If
                            If Comm_Lan.RX_Buf(17) > 2 Then
                                Me.Conso(addr).Energy1.ValueP3_00 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(51) Or (CInt(Comm_Lan.RX_Buf(52)) << 8)) * tt / 0.32))
                                Me.Conso(addr).Energy1.ValueP3_15 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(53) Or (CInt(Comm_Lan.RX_Buf(54)) << 8)) * tt / 0.32))
                                Me.Conso(addr).Energy1.ValueP3_30 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(55) Or (CInt(Comm_Lan.RX_Buf(56)) << 8)) * tt / 0.32))
                                Me.Conso(addr).Energy1.ValueP3_45 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(57) Or (CInt(Comm_Lan.RX_Buf(58)) << 8)) * tt / 0.32))

                                Me.Conso(addr).Energy2.ValueP3_00 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(59) Or (CInt(Comm_Lan.RX_Buf(60)) << 8)) * tt / 0.32))
                                Me.Conso(addr).Energy2.ValueP3_15 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(61) Or (CInt(Comm_Lan.RX_Buf(62)) << 8)) * tt / 0.32))
                                Me.Conso(addr).Energy2.ValueP3_30 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(63) Or (CInt(Comm_Lan.RX_Buf(64)) << 8)) * tt / 0.32))
                                Me.Conso(addr).Energy2.ValueP3_45 = Convert.ToInt32((Convert.ToDouble(Comm_Lan.RX_Buf(65) Or (CInt(Comm_Lan.RX_Buf(66)) << 8)) * tt / 0.32))
                            Else
                                Me.Conso(addr).Energy1.ValueP3_00 = 0
                                Me.Conso(addr).Energy1.ValueP3_15 = 0
                                Me.Conso(addr).Energy1.ValueP3_30 = 0
                                Me.Conso(addr).Energy1.ValueP3_45 = 0

                                Me.Conso(addr).Energy2.ValueP3_00 = 0
                                Me.Conso(addr).Energy2.ValueP3_15 = 0
                                Me.Conso(addr).Energy2.ValueP3_30 = 0
                                Me.Conso(addr).Energy2.ValueP3_45 = 0
                            End If

                        End If

                    End If
                Else
                    Return 3
                End If
                Return 0

            Else
                Return 2

            End If
        Else
            Return 1

        End If
    End Function

    ''' <summary>
    ''' Runs on the worker thread. It sends TX_Size bytes of TX_Buf as one UDP datagram to IP and
    ''' Port, then waits for one reply datagram into RX_Buf, both limited by TimeOutSocket. Result
    ''' becomes 0 on a reply, 3 when receiving fails or times out, 2 when connecting or sending
    ''' fails, and 1 when the address or socket cannot be made. A TX_Size of 0 returns 0 without
    ''' sending.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        Dim arg As STR_Comm, arg2 As STR_Comm

        arg = CType(e.Argument, STR_Comm)

        arg2 = arg
        If arg2.TX_Size > 0 Then
            Try
                Dim ep As System.Net.IPEndPoint
                Dim i As Integer
                Dim IP As System.Net.IPAddress


                IP = System.Net.IPAddress.Parse(arg2.IP)

                ep = New System.Net.IPEndPoint(IP, arg2.Port)


                ' Connect on a UDP socket only fixes the remote endpoint used by Send and Receive;
                ' no packet is exchanged by it.
                Dim sck As New System.Net.Sockets.Socket(ep.AddressFamily, System.Net.Sockets.SocketType.Dgram, System.Net.Sockets.ProtocolType.Udp)
                sck.ReceiveTimeout = TimeOutSocket
                sck.SendTimeout = TimeOutSocket

                Try
                    sck.Connect(ep)
                    i = sck.Send(arg2.TX_Buf, 0, arg2.TX_Size, System.Net.Sockets.SocketFlags.None)

                    Try
                        arg2.RX_Size = sck.Receive(arg2.RX_Buf)
                        arg2.Result = 0
                    Catch ex As Exception
                        arg2.Result = 3
                    End Try
                Catch ex As Exception
                    arg2.Result = 2
                End Try

                sck.Close()
                sck.Dispose()
            Catch ex As Exception
                arg2.Result = 1
            End Try
        Else
            arg2.Result = 0
        End If
        ' The updated copy goes back through e.Result to BW1_RunWorkerCompleted.
        e.Result = arg2
    End Sub
    ''' <summary>
    ''' One exchange: the target address, the request bytes and their length, the reply bytes and
    ''' their length, and the outcome code.
    ''' </summary>
    Structure STR_Comm
        Dim IP As String
        Dim Port As Integer
        Dim TX_Size As Integer
        Dim TX_Buf() As Byte
        Dim RX_Size As Integer
        Dim RX_Buf() As Byte
        Dim Result As Integer 'Resultat de la comm (0=Ok, -1=Pas de comm, 1=Socket non cree, 2=Erreur envoi, 3=pas de reponse)
    End Structure
    ''' <summary>
    ''' Runs on the UI thread after DoWork. It stores the reply in Comm_Lan and publishes Result in
    ''' Comm_Result, which ends the loaders' DoEvents wait.
    ''' </summary>
    Private Sub BW1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        Comm_Lan = CType(e.Result, STR_Comm)

        Comm_Result = Comm_Lan.Result

        ' TX_Size 0 marks the request as consumed.
        Comm_Lan.TX_Size = 0

    End Sub

End Class
