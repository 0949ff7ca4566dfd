' Shows live consumption readings for one selected module by polling it about once a second over
' UDP. A timer tick calls Load_Conso_Live, which builds a request frame in Read_Conso_Live, hands
' it to BackgroundWorker1, and pumps UI messages until the completion handler copies the reply
' back into Comm_Lan and sets Comm_Result. Read_Conso_Values then checks and unpacks the reply
' into form fields, and Load_Conso_Live scales them onto either the three-phase panel or the
' single-output panel. The shared flag AnnulerConsoLive, set by the Quit button or Escape, ends
' polling and closes the dialog at the next check.
Option Explicit On
Option Infer Off

Imports System.Math
Imports System.IO.Ports
Imports System.Threading
Imports System.Net.Sockets

Public Class Form_Conso_Live

    ''' <summary>
    ''' Carries one request and its reply between the UI thread and BackgroundWorker1: the
    ''' destination, the bytes to send with their count, the receive buffer with the byte count
    ''' received, and a result code (0 exchanged, 2 bad address or send failure, 3 no reply, -1
    ''' still pending).
    ''' </summary>
    Structure STR_Comm
        Dim IP As String
        Dim Port As Integer
        Dim TX_Size As Integer
        Dim TX_Buf As Byte()
        Dim RX_Size As Integer
        Dim RX_Buf As Byte()
        Dim Result As Integer
    End Structure

    ''' <summary>
    ''' Raw per-phase values exactly as unpacked from a three-phase reply; they are scaled only when
    ''' displayed, energies by 3.2E-07, Volt by 0.01, Current and Cos by 0.001.
    ''' </summary>
    Structure STR_Triphase
        Dim kWh As Integer
        Dim VA As Integer
        Dim var As Integer
        Dim Volt As UShort
        Dim Cos As UInt32
        Dim Current As UInt32
    End Structure

    ''' <summary>
    ''' Indices of the module to poll, as the R, G and Z indices into RGZ; the caller must set them
    ''' before the form loads, because Load reads the module type through them.
    ''' </summary>
    Public ConsoLive_Res_sel, ConsoLive_Group_sel, ConsoLive_GZ_sel As Integer
    ''' <summary>
    ''' Frame number, 1 to 8, of the rotating status animation drawn by ChenillardStatutModule.
    ''' </summary>
    Dim picpointerval As Integer = 1
    ''' <summary>
    ''' Holds the last request built and, after BW1_RunWorkerCompleted, the reply that
    ''' Read_Conso_Values decodes.
    ''' </summary>
    Dim Comm_Lan As STR_Comm
    ''' <summary>
    ''' Outcome of the current exchange: -1 while the worker runs, otherwise the worker's Result
    ''' code; Load_Conso_Live waits on it changing from -1.
    ''' </summary>
    Dim Comm_Result As Integer
    ''' <summary>
    ''' Raw current reading from a single-output reply; divided by 317.3 and multiplied by 1000 it
    ''' gives milliamps.
    ''' </summary>
    Dim Conso_UAD As Integer
    Dim Etat_Out As Integer
    ''' <summary>
    ''' Line voltage in hundredths of a volt from a single-output reply; 0 makes the display fall
    ''' back to the configured voltage.
    ''' </summary>
    Dim Tension_reseau As Integer

    ''' <summary>
    ''' Three entries, indices 0 to 2, for phases A, B and C.
    ''' </summary>
    Dim Phase(2) As STR_Triphase
    Dim Frequency As UInt16
    Dim Temperature As Int16
    Dim Config_Phase_Mode As Byte   ' 0=monophase, 1=Biphase diphase, 2=Triphase, 3=triphase desequilibre 
    Dim Config_Coil_Type As Byte

    ''' <summary>
    ''' Cancel request checked before each poll and inside the wait loop; once set, Load_Conso_Live
    ''' returns "CANCELED" and the tick closes the dialog.
    ''' </summary>
    Dim AnnulerConsoLive As Boolean

    ''' <summary>
    ''' Send and receive timeout in milliseconds applied to the UDP socket, set to 2000 on load.
    ''' </summary>
    Dim TimeOutSocket As Integer
    '************************** FORM SUBS *****************************
    Dim TypeConnection As String = " "
    ''' <summary>
    ''' Sizes the buffers, places the form, fills the language texts, chooses the panel by module
    ''' type and starts the first poll 100 ms later.
    ''' </summary>
    Private Sub Form_Conso_Live_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Lets the form see Escape in KeyDown even when a child control has focus.
        KeyPreview = True
        TimeOutSocket = 2000
        ' Places the form against the right side of Form1, just under its caption, with the width
        ' of the single-output header.
        Me.Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        Me.Width = Panel_Header.Width
        ' Reply buffer of 221 bytes; the three-phase decode reads up to index 87.
        ReDim Comm_Lan.RX_Buf(220)
        ' Request buffer of 301 bytes; a read request uses only the first 22.
        ReDim Comm_Lan.TX_Buf(300)
        Panel_Header_Triphase.Location = Panel_Header.Location
        ' LANGUE
        L_Title.Text = Intercaler_Espaces(LG_Conso_realTime(LG_Sel))
        L_Title_Triphase.Text = Intercaler_Espaces(LG_Conso_realTime(LG_Sel))
        L_Conso_StatutCom.Text = LG_Conso_StatutCom(LG_Sel)
        L_Conso_StatutCom_Triphase.Text = LG_Conso_StatutCom(LG_Sel)
        L_Conso_GZ_Statut.Text = LG_Conso_GZ_Statut(LG_Sel)
        L_Conso_GZ_Statut_Triphase.Text = LG_Conso_GZ_Statut(LG_Sel)
        Label4.Text = LG_Conso_ModeTri(LG_Sel)
        L_Conso_kWh_Title.Text = LG_ConvertkWh(LG_Sel)
        L_PhaseA_Title.Text = LG_Conso_PhaseA(LG_Sel)
        L_PhaseB_Title.Text = LG_Conso_PhaseB(LG_Sel)
        L_PhaseC_Title.Text = LG_Conso_PhaseC(LG_Sel)

        ' Module type 10 is a three-phase meter and gets its own header panel; any other type uses
        ' the single-output panel, and both start with placeholder dashes until the first good
        ' reply.
        If RGZ(ConsoLive_Res_sel).Groups(ConsoLive_Group_sel).Priz(ConsoLive_GZ_sel).Type = 10 Then
            Panel_Header_Triphase.Visible = True
            Panel_Header.Visible = False
            L_Total_Active.Text = "---"
            L_Total_Reactive.Text = "---"
            L_Total_Apparent.Text = "---"
            L_PhaseA_kWh.Text = "---"
            L_PhaseB_kWh.Text = "---"
            L_PhaseC_kWh.Text = "---"
            L_PhaseA_var.Text = "---"
            L_PhaseB_var.Text = "---"
            L_PhaseC_var.Text = "---"
            L_PhaseA_VA.Text = "---"
            L_PhaseB_VA.Text = "---"
            L_PhaseC_VA.Text = "---"
            L_PhaseA_Volts.Text = "---"
            L_PhaseB_Volts.Text = "---"
            L_PhaseC_Volts.Text = "---"
            L_PhaseA_Current.Text = "---"
            L_PhaseB_Current.Text = "---"
            L_PhaseC_Current.Text = "---"
            L_PhaseA_Cos.Text = "---"
            L_PhaseB_Cos.Text = "---"
            L_PhaseC_Cos.Text = "---"
            L_Connexion_Statut_Triphase.Text = LG_Connexion_(LG_Sel)
            L_Connexion_Statut_Triphase.ForeColor = System.Drawing.Color.White
            L_Frequency.Text = "---"
            L_Mode_Triphase.Text = "---"
        Else
            Panel_Header_Triphase.Visible = False
            Panel_Header.Visible = True
            L_Out.Text = ""
            L_Watt.Text = "---"
            L_Kwh.Text = "---"
            L_Connexion_Statut.Text = LG_Connexion_(LG_Sel)
            L_Connexion_Statut.ForeColor = System.Drawing.Color.White
        End If
        But_Quit.Text = LG_Cancel(LG_Sel)
        AnnulerConsoLive = False
        ' First poll comes quickly; Timer1_Tick then re-arms the timer at 990 ms.
        Timer1.Interval = 100
        Timer1.Start()
        picpointerval = 1
    End Sub

    ''' <summary>
    ''' Runs one complete poll per tick and turns the returned code into the status text on both
    ''' headers.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Dim Value As String

        ' Stopped while polling, because Load_Conso_Live pumps messages with DoEvents and a
        ' running timer could otherwise start a second poll inside the first.
        Timer1.Stop()

        ChenillardStatutModule()

        ' LANGUE
        L_Title.Text = Intercaler_Espaces(LG_Conso_realTime(LG_Sel))
        L_Title.Refresh()

        Value = Load_Conso_Live(ConsoLive_Res_sel, ConsoLive_Group_sel, ConsoLive_GZ_sel)
        If Value = "OK" Then
            L_Connexion_Statut.Text = TypeConnection & LG_Connexion_Ok(LG_Sel)
            L_Connexion_Statut.ForeColor = System.Drawing.Color.FromArgb(169, 212, 45)
            L_Connexion_Statut_Triphase.Text = TypeConnection & LG_Connexion_Ok(LG_Sel)
            L_Connexion_Statut_Triphase.ForeColor = System.Drawing.Color.FromArgb(169, 212, 45)
        Else
            If Value = "CANCELED" Then
                ' Setting DialogResult closes a modally shown form; the timer is left stopped, so
                ' polling ends here.
                DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            Else

                ' Missing IP and UDP failures both show the connection error with the LAN or WAN
                ' tag; any "ERR_CODE_n", a reply that arrived but failed decoding, shows the RF
                ' error instead.
                If Value = "ERR_COM_MASTER" Or Value = "ERR_SOCKET" Then

                    L_Connexion_Statut.Text = LG_Conso_Connexion_err(LG_Sel) & TypeConnection
                    L_Connexion_Statut.ForeColor = System.Drawing.Color.Red
                    L_Connexion_Statut_Triphase.Text = LG_Conso_Connexion_err(LG_Sel) & TypeConnection
                    L_Connexion_Statut_Triphase.ForeColor = System.Drawing.Color.Red
                Else
                    L_Connexion_Statut.Text = LG_ConnexionRF_Err(LG_Sel)
                    L_Connexion_Statut.ForeColor = System.Drawing.Color.Red
                    L_Connexion_Statut_Triphase.Text = LG_ConnexionRF_Err(LG_Sel)
                    L_Connexion_Statut_Triphase.ForeColor = System.Drawing.Color.Red

                End If

            End If
        End If


        ' Later polls are spaced about a second apart, counted from the end of the previous one.
        Timer1.Interval = 990
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Polls module Z of group G at site R and returns "OK", "CANCELED", "ERR_COM_MASTER",
    ''' "ERR_SOCKET" or "ERR_CODE_n", where n is the Read_Conso_Values code. On success it also
    ''' fills the visible panel and sets the module's Conso_Status to 2; on any failure other than
    ''' cancel or a missing IP it sets Conso_Status to 1.
    ''' </summary>
    Function Load_Conso_Live(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer) As String
        Dim Ret, nb_rep As Integer
        Dim IP As String
        Dim Nb_Count As Integer

        ' Up to 5 tries when Z is 0 and up to 20 for any other module; a try ends early only when
        ' a reply decodes with code 0.
        If Z = 0 Then
            Nb_Count = 5
        Else
            Nb_Count = 20
        End If

        ' Bit 0 of the site flags clear means a local link to the group's own IP; set means the
        ' site's remote IP is used.
        If (RGZ(R).Flags And 1) = 0 Then
            IP = RGZ(R).Groups(G).IP
            TypeConnection = " LAN "
        Else
            IP = RGZ(R).IP_Distante
            TypeConnection = " WAN "
        End If

        If AnnulerConsoLive Then
            Return "CANCELED"
        End If

        If IP = "0.0.0.0" Then
            Return "ERR_COM_MASTER"
        End If
        ' case Pas de reponse priz
        '******************************************************
        For nb_rep = 1 To Nb_Count
            ' Reset each try so that a try where the worker was busy counts as unsent; if every
            ' try is skipped this way Comm_Result stays 1 and the call ends in "ERR_SOCKET".
            Comm_Result = 1 ' Impossible d'avoir un resultat ok sans envoyer
            Ret = 1

            If Not BackgroundWorker1.IsBusy Then
                ' Marks the exchange as pending; BW1_RunWorkerCompleted replaces it with the
                ' worker's result code, which ends the wait loop below.
                Comm_Result = -1

                Read_Conso_Live(IP, R, G, Z)

                Do
                    ' Keeps the form responsive and lets the completion event run on this UI
                    ' thread, since the worker can report back only through the message loop.
                    Application.DoEvents()
                    If AnnulerConsoLive Then
                        Return "CANCELED"
                    End If
                Loop Until Comm_Result <> -1

                ' Décodage trame reçue
                If Comm_Result = 0 Then
                    ' 0 means a matching reply was unpacked; 1 to 3 mean it was rejected and the
                    ' loop tries again.
                    Ret = Read_Conso_Values()

                    ' Si tous est ok on boucle pas
                    If Ret = 0 Then
                        Exit For
                    End If
                End If

            Else
                ' Gives a still-running earlier exchange time to finish before the next try.
                Thread.Sleep(500)
            End If
            Thread.Sleep(75)
        Next nb_rep
        '******************************************************
        ' Case No repeater RF
        If Comm_Result = 0 Then
            ' trame Envoyée et Reçue
            If Ret = 0 Then
                ' Décodage OK
                ' **************************************************************************************

                If RGZ(R).Groups(G).Priz(Z).Type = 10 Then
                    '******************************
                    '** MODULE TRIPHASE         ***
                    '******************************

                    ' Etat Sortie

                    If Etat_Out = 0 Then
                        L_Out_Triphase.Text = "OFF"
                        L_Out_Triphase.ForeColor = System.Drawing.Color.Red
                    Else
                        L_Out_Triphase.Text = "ON"
                        L_Out_Triphase.ForeColor = System.Drawing.Color.FromArgb(169, 212, 45)
                    End If

                    ' Calcule en kWh 
                    Dim val As Double
                    Dim phaseIndex As Integer
                    Dim Total_Active, Total_Reactive, Total_Apparent As Double

                    Total_Active = 0
                    Total_Reactive = 0
                    Total_Apparent = 0

                    ' For each phase, the values are scaled, shown on that phase's labels, and the
                    ' three energies are added into the totals. Example: kWh of 10000000 gives
                    ' 3.200, Volt 23000 gives 230.00, Current 5250 gives 5.250 and Cos 950 gives
                    ' 0.950.
                    For phaseIndex = 0 To 2

                        ' Active
                        val = Convert.ToDouble(Me.Phase(phaseIndex).kWh) * 3.2E-07
                        Total_Active += val

                        ' Phase A
                        If phaseIndex = 0 Then
                            L_PhaseA_kWh.Text = String.Format("{0:0.000}", val)
                        End If
                        ' Phase B
                        If phaseIndex = 1 Then
                            L_PhaseB_kWh.Text = String.Format("{0:0.000}", val)
                        End If
                        ' Phase C
                        If phaseIndex = 2 Then
                            L_PhaseC_kWh.Text = String.Format("{0:0.000}", val)
                        End If

                        ' Reactive
                        val = Convert.ToDouble(Me.Phase(phaseIndex).var) * 3.2E-07
                        Total_Reactive += val

                        ' Phase A
                        If phaseIndex = 0 Then
                            L_PhaseA_var.Text = String.Format("{0:0.000}", val)
                        End If
                        ' Phase B
                        If phaseIndex = 1 Then
                            L_PhaseB_var.Text = String.Format("{0:0.000}", val)
                        End If
                        ' Phase C
                        If phaseIndex = 2 Then
                            L_PhaseC_var.Text = String.Format("{0:0.000}", val)
                        End If

                        ' Apparent
                        val = Convert.ToDouble(Me.Phase(phaseIndex).VA) * 3.2E-07
                        Total_Apparent += val


                        ' Phase A
                        If phaseIndex = 0 Then
                            L_PhaseA_VA.Text = String.Format("{0:0.000}", val)
                        End If
                        ' Phase B
                        If phaseIndex = 1 Then
                            L_PhaseB_VA.Text = String.Format("{0:0.000}", val)
                        End If
                        ' Phase C
                        If phaseIndex = 2 Then
                            L_PhaseC_VA.Text = String.Format("{0:0.000}", val)
                        End If


                        ' Volts
                        val = Convert.ToDouble(Me.Phase(phaseIndex).Volt) * 0.01

                        ' Phase A
                        If phaseIndex = 0 Then
                            L_PhaseA_Volts.Text = String.Format("{0:0.00}", val)
                        End If
                        ' Phase B
                        If phaseIndex = 1 Then
                            L_PhaseB_Volts.Text = String.Format("{0:0.00}", val)
                        End If
                        ' Phase C
                        If phaseIndex = 2 Then
                            L_PhaseC_Volts.Text = String.Format("{0:0.00}", val)
                        End If

                        ' Current
                        val = Convert.ToDouble(Me.Phase(phaseIndex).Current) * 0.001

                        ' Phase A
                        If phaseIndex = 0 Then
                            L_PhaseA_Current.Text = String.Format("{0:0.000}", val)
                        End If
                        ' Phase B
                        If phaseIndex = 1 Then
                            L_PhaseB_Current.Text = String.Format("{0:0.000}", val)
                        End If
                        ' Phase C
                        If phaseIndex = 2 Then
                            L_PhaseC_Current.Text = String.Format("{0:0.000}", val)
                        End If


                        ' Cos
                        val = Convert.ToDouble(Me.Phase(phaseIndex).Cos) * 0.001

                        ' Phase A
                        If phaseIndex = 0 Then
                            L_PhaseA_Cos.Text = String.Format("{0:0.000}", val)
                        End If
                        ' Phase B
                        If phaseIndex = 1 Then
                            L_PhaseB_Cos.Text = String.Format("{0:0.000}", val)
                        End If
                        ' Phase C
                        If phaseIndex = 2 Then
                            L_PhaseC_Cos.Text = String.Format("{0:0.000}", val)
                        End If

                    Next

                    '-----
                    ' Total
                    L_Total_Active.Text = String.Format("{0:0.000}", Total_Active)
                    L_Total_Reactive.Text = String.Format("{0:0.000}", Total_Reactive)
                    L_Total_Apparent.Text = String.Format("{0:0.000}", Total_Apparent)

                    ' Frequency
                    val = Convert.ToDouble(Me.Frequency) * 0.01
                    L_Frequency.Text = String.Format("{0:0.00}", val)

                    ' Phase Mode
                    Select Case Me.Config_Phase_Mode
                        Case 0
                            L_Mode_Triphase.Text = LG_Triphase_Phase_Mode(LG_Sel, 0)
                            Panel_PhaseB.Visible = False
                            Panel_PhaseC.Visible = False
                        Case 1
                            L_Mode_Triphase.Text = LG_Triphase_Phase_Mode(LG_Sel, 1)
                            Panel_PhaseB.Visible = True
                            Panel_PhaseC.Visible = False
                        Case 2
                            L_Mode_Triphase.Text = LG_Triphase_Phase_Mode(LG_Sel, 2)
                            Panel_PhaseB.Visible = True
                            Panel_PhaseC.Visible = True
                        Case 3
                            L_Mode_Triphase.Text = LG_Triphase_Phase_Mode(LG_Sel, 3)
                            Panel_PhaseB.Visible = True
                            Panel_PhaseC.Visible = True

                        Case Else
                            Panel_PhaseB.Visible = True
                            Panel_PhaseC.Visible = True
                            L_Mode_Triphase.Text = "?"
                    End Select

                    '***************************
                Else
                    '******************************
                    '** MODULE SOUS CONTRAT      **
                    '******************************

                    If Etat_Out = 0 Then
                        ' With the output off, no power is computed and both readings show dashes.
                        L_Watt.Text = "- - -"
                        L_Kwh.Text = "- - -"

                        L_Out.Text = "OFF"
                        L_Out.ForeColor = System.Drawing.Color.Red
                    Else
                        Dim Current_mA As Double
                        Dim Tension_T As Double
                        Dim calcul As Double
                        Dim tmp As Integer


                        ' Converts the raw reading to milliamps and treats anything under 20 mA as
                        ' zero. Example: Conso_UAD 3173 gives 3173 / 317.3 * 1000 = 10000 mA.
                        Current_mA = Convert.ToDouble(Me.Conso_UAD) / 317.3 * 1000.0
                        If Current_mA < 20 Then Current_mA = 0


                        ' Uses the measured voltage when the module sent one, e.g. 23000 becomes
                        ' 230.0 V; otherwise the configured voltage from U_res at
                        ' RGZ_Params_Tension_Ind.
                        If Tension_reseau > 0 Then
                            Tension_T = Convert.ToDouble(Tension_reseau) / 100.0

                        Else
                            Tension_T = Convert.ToDouble(U_res(RGZ_Params_Tension_Ind))
                        End If

                        ' Both values come from mA times volts: with 10000 mA at 230 V, calcul is
                        ' 2.3 and tmp, shown as watts, is 2300.
                        calcul = Current_mA * Tension_T / 1000000.0
                        tmp = CInt((Current_mA * Tension_T) / 1000.0)


                        L_Kwh.Text = calcul.ToString("0.###")

                        L_Out.Text = "ON"

                        L_Out.ForeColor = System.Drawing.Color.FromArgb(169, 212, 45)
                        ' Watts
                        L_Watt.Text = tmp.ToString
                    End If

                End If

                ' **************************************************************************************
            Else

                ' Erreur No Response
                RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                Return "ERR_CODE_" & Ret.ToString
            End If

        Else
            ' Result 3 comes from the worker when the send succeeded but no reply was received
            ' before the timeout.
            If Comm_Result = 3 Then
                ' tROP DE donn

                RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                Return "ERR_COM_MASTER" ' max Size
            Else

                RGZ(R).Groups(G).Priz(Z).Conso_Status = 1
                Return "ERR_SOCKET"
            End If

        End If
        ' Reached only when a reply was received and decoded with code 0.
        RGZ(R).Groups(G).Priz(Z).Conso_Status = 2

        Return "OK"
    End Function

    ''' <summary>
    ''' Builds the read request for module Z and starts BackgroundWorker1 with a copy of Comm_Lan;
    ''' it returns at once, and the reply arrives later through BW1_RunWorkerCompleted. The caller
    ''' must make sure the worker is idle first, as RunWorkerAsync cannot start a worker that is
    ''' still busy.
    ''' </summary>
    Sub Read_Conso_Live(ByVal IP As String, ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer)
        Dim CRC16 As UShort
        Dim MAC As ULong
        Dim Taille As Integer
        Dim RF1_MAC, RF2_MAC As ULong

        MAC = RGZ(R).Groups(G).Priz(Z).MAC
        Comm_Lan.IP = IP
        Comm_Lan.Port = RGZ(R).Groups(G).Port

        ' Répéteur
        RF1_MAC = 0
        RF2_MAC = 0

        ' A repeater index is used only when it lies between 1 and Priz_Count - 1; the second
        ' repeater is looked up only when the first is valid, and any unused repeater is sent as
        ' MAC 0.
        If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind > 0 Then
            If RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind < RGZ(R).Groups(G).Priz_Count Then
                RF1_MAC = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF1_ind).MAC

                If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind > 0 Then
                    If RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind < RGZ(R).Groups(G).Priz_Count Then
                        RF2_MAC = RGZ(R).Groups(G).Priz(RGZ(R).Groups(G).Priz(Z).RepeaterRF2_ind).MAC
                    End If

                End If

            End If

        End If

        Comm_Lan.TX_Buf(0) = &H10                            ' Code access  
        Comm_Lan.TX_Buf(1) = &H7                             ' Frame ID

        ' Only the low 32 bits of each MAC go into the frame, least significant byte first; bytes
        ' 2 to 5 are echoed by the module and checked in Read_Conso_Values.
        Comm_Lan.TX_Buf(2) = CByte(MAC And &HFF)            ' Adresse MAC
        Comm_Lan.TX_Buf(3) = CByte((MAC >> 8) And &HFF)
        Comm_Lan.TX_Buf(4) = CByte((MAC >> 16) And &HFF)
        Comm_Lan.TX_Buf(5) = CByte((MAC >> 24) And &HFF)

        Comm_Lan.TX_Buf(6) = CByte(RF1_MAC And &HFF)            ' Adresse MAC
        Comm_Lan.TX_Buf(7) = CByte((RF1_MAC >> 8) And &HFF)
        Comm_Lan.TX_Buf(8) = CByte((RF1_MAC >> 16) And &HFF)
        Comm_Lan.TX_Buf(9) = CByte((RF1_MAC >> 24) And &HFF)

        Comm_Lan.TX_Buf(10) = CByte(RF2_MAC And &HFF)            ' Adresse MAC
        Comm_Lan.TX_Buf(11) = CByte((RF2_MAC >> 8) And &HFF)
        Comm_Lan.TX_Buf(12) = CByte((RF2_MAC >> 16) And &HFF)
        Comm_Lan.TX_Buf(13) = CByte((RF2_MAC >> 24) And &HFF)

        Comm_Lan.TX_Buf(14) = &H0                           ' STX 0

        ' The request number, echoed at reply byte 15, lets Read_Conso_Values reject a late reply
        ' to an earlier request.
        LAN_trame_Count += 1
        Comm_Lan.TX_Buf(15) = LAN_trame_Count               ' Trame count

        Comm_Lan.TX_Buf(16) = 0         ' Frame lenght
        Comm_Lan.TX_Buf(17) = 0         ' Option

        '--------------------------------
        ' Calcul CRC 
        CRC16 = 0
        For Taille = 2 To 17
            CRC16 += Comm_Lan.TX_Buf(Taille)                 ' Trame
        Next
        CRC16 = 65535 - CRC16

        ' When the For loop ends Taille is 18, so the checksum goes in bytes 18 and 19, the end
        ' codes in 20 and 21, and TX_Size is 22.
        Comm_Lan.TX_Buf(Taille) = CRC16 And &HFF                ' LSB  
        Comm_Lan.TX_Buf(Taille + 1) = CShort(CInt(CRC16) >> 8) And &HFF 'MSB
        '--------------------------------
        Comm_Lan.TX_Buf(Taille + 2) = &H10              ' Code access  STOP
        Comm_Lan.TX_Buf(Taille + 3) = &HFF              ' Code access  GO BACK to DEFAULT

        Comm_Lan.TX_Size = Taille + 4
        Comm_Lan.RX_Size = 0
        Comm_Lan.Result = -1   ' résultat indetr
        BackgroundWorker1.RunWorkerAsync(Comm_Lan)
    End Sub

    ''' <summary>
    ''' Checks the reply held in Comm_Lan against the request and unpacks it into the form fields.
    ''' Returns 1 for a wrong module MAC or unknown reply type, 2 for a wrong echoed frame ID or
    ''' request number, 3 when the module reports an error, and 0 after unpacking. Reply type
    ''' &amp;H52 is the single-output reading and &amp;H5D the three-phase reading.
    ''' </summary>
    Function Read_Conso_Values() As Integer
        If (Comm_Lan.RX_Buf(2) <> Comm_Lan.TX_Buf(2)) Or (Comm_Lan.RX_Buf(3) <> Comm_Lan.TX_Buf(3)) Or (Comm_Lan.RX_Buf(4) <> Comm_Lan.TX_Buf(4)) Or (Comm_Lan.RX_Buf(5) <> Comm_Lan.TX_Buf(5)) Then
            Return 1
        End If

        If (Comm_Lan.RX_Buf(1) <> &H52) And (Comm_Lan.RX_Buf(1) <> &H5D) Then
            Return 1
        End If

        ' Vérification Trame Count
        If Comm_Lan.RX_Buf(16) <> Comm_Lan.TX_Buf(1) Then   ' if r comm frame
            Return 2
        End If

        If Comm_Lan.RX_Buf(15) <> LAN_trame_Count Then      ' TC incorrect
            Return 2
        End If

        ' Vérification erreur 
        If (Comm_Lan.RX_Buf(17) <> 0) Then
            Return 3
        End If

        If Comm_Lan.RX_Buf(1) = &H52 Then
            ' Commande lecture conso 
            Conso_UAD = Comm_Lan.RX_Buf(18) Or (CInt(Comm_Lan.RX_Buf(19)) << 8)
            Etat_Out = Comm_Lan.RX_Buf(20)

            Tension_reseau = Comm_Lan.RX_Buf(25) Or (CInt(Comm_Lan.RX_Buf(26)) << 8)
        Else
            ' Commande Early Warning
            Etat_Out = Comm_Lan.RX_Buf(18)

            ' Three-phase layout, little-endian: byte 18 output state, then for phases A, B and C
            ' in turn three 4-byte energy counts (bytes 19 to 54), three 2-byte voltages (55 to
            ' 60), three 3-byte currents (61 to 69) and three 4-byte Cos values (70 to 81), then
            ' frequency, temperature, phase mode and coil type in bytes 82 to 87.
            Phase(0).kWh = CInt(Comm_Lan.RX_Buf(19)) Or CInt(CInt(Comm_Lan.RX_Buf(20)) << 8) Or CInt(CInt(Comm_Lan.RX_Buf(21)) << 16) Or CInt(CInt(Comm_Lan.RX_Buf(22)) << 24)
            Phase(1).kWh = CInt(Comm_Lan.RX_Buf(23)) Or CInt(CInt(Comm_Lan.RX_Buf(24)) << 8) Or CInt(CInt(Comm_Lan.RX_Buf(25)) << 16) Or CInt(CInt(Comm_Lan.RX_Buf(26)) << 24)
            Phase(2).kWh = CInt(Comm_Lan.RX_Buf(27)) Or CInt(CInt(Comm_Lan.RX_Buf(28)) << 8) Or CInt(CInt(Comm_Lan.RX_Buf(29)) << 16) Or CInt(CInt(Comm_Lan.RX_Buf(30)) << 24)

            Phase(0).var = CInt(Comm_Lan.RX_Buf(31)) Or CInt(CInt(Comm_Lan.RX_Buf(32)) << 8) Or CInt(CInt(Comm_Lan.RX_Buf(33)) << 16) Or CInt(CInt(Comm_Lan.RX_Buf(34)) << 24)
            Phase(1).var = CInt(Comm_Lan.RX_Buf(35)) Or CInt(CInt(Comm_Lan.RX_Buf(36)) << 8) Or CInt(CInt(Comm_Lan.RX_Buf(37)) << 16) Or CInt(CInt(Comm_Lan.RX_Buf(38)) << 24)
            Phase(2).var = CInt(Comm_Lan.RX_Buf(39)) Or CInt(CInt(Comm_Lan.RX_Buf(40)) << 8) Or CInt(CInt(Comm_Lan.RX_Buf(41)) << 16) Or CInt(CInt(Comm_Lan.RX_Buf(42)) << 24)

            Phase(0).VA = CInt(Comm_Lan.RX_Buf(43)) Or CInt(CInt(Comm_Lan.RX_Buf(44)) << 8) Or CInt(CInt(Comm_Lan.RX_Buf(45)) << 16) Or CInt(CInt(Comm_Lan.RX_Buf(46)) << 24)
            Phase(1).VA = CInt(Comm_Lan.RX_Buf(47)) Or CInt(CInt(Comm_Lan.RX_Buf(48)) << 8) Or CInt(CInt(Comm_Lan.RX_Buf(49)) << 16) Or CInt(CInt(Comm_Lan.RX_Buf(50)) << 24)
            Phase(2).VA = CInt(Comm_Lan.RX_Buf(51)) Or CInt(CInt(Comm_Lan.RX_Buf(52)) << 8) Or CInt(CInt(Comm_Lan.RX_Buf(53)) << 16) Or CInt(CInt(Comm_Lan.RX_Buf(54)) << 24)

            Phase(0).Volt = CUInt(Comm_Lan.RX_Buf(55)) Or CUInt(CUInt(Comm_Lan.RX_Buf(56)) << 8)
            Phase(1).Volt = CUInt(Comm_Lan.RX_Buf(57)) Or CUInt(CUInt(Comm_Lan.RX_Buf(58)) << 8)
            Phase(2).Volt = CUInt(Comm_Lan.RX_Buf(59)) Or CUInt(CUInt(Comm_Lan.RX_Buf(60)) << 8)

            Phase(0).Current = CUInt(Comm_Lan.RX_Buf(61)) Or CUInt(CUInt(Comm_Lan.RX_Buf(62)) << 8) Or CUInt(CUInt(Comm_Lan.RX_Buf(63)) << 16)
            Phase(1).Current = CUInt(Comm_Lan.RX_Buf(64)) Or CUInt(CUInt(Comm_Lan.RX_Buf(65)) << 8) Or CUInt(CUInt(Comm_Lan.RX_Buf(66)) << 16)
            Phase(2).Current = CUInt(Comm_Lan.RX_Buf(67)) Or CUInt(CUInt(Comm_Lan.RX_Buf(68)) << 8) Or CUInt(CUInt(Comm_Lan.RX_Buf(69)) << 16)

            Phase(0).Cos = CUInt(Comm_Lan.RX_Buf(70)) Or CUInt(CUInt(Comm_Lan.RX_Buf(71)) << 8) Or CUInt(CUInt(Comm_Lan.RX_Buf(72)) << 16) Or CUInt(CUInt(Comm_Lan.RX_Buf(73)) << 24)
            Phase(1).Cos = CUInt(Comm_Lan.RX_Buf(74)) Or CUInt(CUInt(Comm_Lan.RX_Buf(75)) << 8) Or CUInt(CUInt(Comm_Lan.RX_Buf(76)) << 16) Or CUInt(CUInt(Comm_Lan.RX_Buf(77)) << 24)
            Phase(2).Cos = CUInt(Comm_Lan.RX_Buf(78)) Or CUInt(CUInt(Comm_Lan.RX_Buf(79)) << 8) Or CUInt(CUInt(Comm_Lan.RX_Buf(80)) << 16) Or CUInt(CUInt(Comm_Lan.RX_Buf(81)) << 24)

            Frequency = CUInt(Comm_Lan.RX_Buf(82)) Or CUInt(CUInt(Comm_Lan.RX_Buf(83)) << 8)
            Temperature = CShort(Comm_Lan.RX_Buf(84)) Or (CShort(Comm_Lan.RX_Buf(85)) << 8)
            Config_Phase_Mode = Comm_Lan.RX_Buf(86)
            Config_Coil_Type = Comm_Lan.RX_Buf(87)
        End If


        Return 0
    End Function


    ''' <summary>
    ''' Runs on a worker thread, sends the request over UDP and waits for one datagram as the reply.
    ''' It sets Result 2 for an unparsable IP or a connect or send failure, 3 when no reply arrives
    ''' within TimeOutSocket, 0 on a complete exchange, and 0 without any I/O when TX_Size is 0. It
    ''' touches no controls; the outcome goes back through e.Result.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker
        Dim Cpar1 As STR_Comm
        Dim Taille As Integer

        worker = CType(sender, System.ComponentModel.BackgroundWorker)

        Cpar1 = CType(e.Argument, STR_Comm)

        If Cpar1.TX_Size > 0 Then
            Dim ipAddress As Net.IPAddress = Nothing
            If Not Net.IPAddress.TryParse(Cpar1.IP, ipAddress) Then
                Cpar1.Result = 2
                e.Result = Cpar1
                Exit Sub
            End If

            Dim Sck_RemoteEndPoint As Net.IPEndPoint
            Sck_RemoteEndPoint = New Net.IPEndPoint(ipAddress, Cpar1.Port)

            ' With UDP, Connect only records the default destination for Send and Receive; no
            ' handshake happens, so an unreachable module usually shows up as a receive timeout,
            ' giving Result 3.
            Dim socket As New Socket(Sck_RemoteEndPoint.AddressFamily, SocketType.Dgram, ProtocolType.Udp)
            socket.ReceiveTimeout = TimeOutSocket
            socket.SendTimeout = TimeOutSocket
            Try
                socket.Connect(Sck_RemoteEndPoint)
                ' Send request to the service.
                Taille = socket.Send(Cpar1.TX_Buf, 0, Cpar1.TX_Size, SocketFlags.None)
                ' Receive the response from the service.
                Try
                    Cpar1.RX_Size = socket.Receive(Cpar1.RX_Buf)
                    ' Echange OK
                    Cpar1.Result = 0
                Catch ex As Exception
                    Cpar1.Result = 3
                    Taille = Cpar1.RX_Buf.Count
                    ' Replaces the receive buffer with a new zero-filled array of the same length,
                    ' so no bytes from a failed exchange are left in it.
                    ReDim Cpar1.RX_Buf(Taille - 1)
                End Try

            Catch ex As Exception
                Cpar1.Result = 2
                Taille = Cpar1.RX_Buf.Count
                ReDim Cpar1.RX_Buf(Taille - 1)
            End Try

            socket.Close()
            socket.Dispose()


        Else
            Cpar1.Result = 0
        End If

        e.Result = Cpar1
    End Sub

    ''' <summary>
    ''' Raised on the UI thread once DoWork ends: copies the worker's struct back into Comm_Lan and
    ''' publishes its Result, which ends the wait loop in Load_Conso_Live. TX_Size is then cleared
    ''' so the struct no longer holds a pending request.
    ''' </summary>
    Private Sub BW1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Comm_Lan = CType(e.Result, STR_Comm)
        Comm_Result = Comm_Lan.Result
        Comm_Lan.TX_Size = 0
    End Sub

    Private Sub But_Ok_Click(sender As System.Object, e As System.EventArgs)
        AnnulerConsoLive = True
    End Sub

    Private Sub Form_Conso_Live_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            AnnulerConsoLive = True
        End If
    End Sub

    Private Sub But_Quit_Click(sender As System.Object, e As System.EventArgs) Handles But_Quit.Click
        AnnulerConsoLive = True
    End Sub

    ''' <summary>
    ''' Shows the next frame of the status animation on whichever header panel is visible, using
    ''' resources named "live_01_01" to "live_08_01"; the counter wraps from 8 back to 1.
    ''' </summary>
    Private Sub ChenillardStatutModule()
        Dim Str As String

        Str = "live_" & picpointerval.ToString("00") & "_01"

        If Panel_Header.Visible Then
            Pic_MovingStatus.Image = My.Resources.ResourceManager.GetObject(Str)
            Pic_MovingStatus.Refresh()
        Else
            Pic_MovingStatusTriphase.Image = My.Resources.ResourceManager.GetObject(Str)
            Pic_MovingStatusTriphase.Refresh()
        End If

        picpointerval += 1
        If picpointerval > 8 Then picpointerval = 1
    End Sub
End Class
