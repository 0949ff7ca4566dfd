' Manages the form's network tree. Create_TV_Reseau rebuilds TV_Reseau from the RGZ array as
' network, group, optional location and priz levels. TV_Reseau_Set_Pictos then walks the same
' structure with the same counters to set each node's image and colour, the summary status picto
' and the sync banner. The add and delete routines keep RGZ, RGZ_Count and the top-level tree
' nodes in step, so a top-level node's index matches its RGZ index. Each sync entry point passes a
' target and link type to Form_Send2GZ, shows it through Form_Mask and refreshes the priz details
' afterward.
Imports System.Globalization
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.IO
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Synchro SelviVik"
    ''' <summary>
    ''' Sends the selected network and group over the LAN link. Form_Send2GZ is configured before
    ''' Form_Mask is shown, because Set_WinMask receives it already prepared. Aff_Priz_Infos runs
    ''' after the modal dialog closes, so the priz details reflect whatever the sync changed.
    ''' </summary>
    Private Sub SynchroLANToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SynchroLANToolStripMenuItem.Click, But_Sync_Res.Click
        Form_Send2GZ.Sync_Res = ResGZ_sel
        Form_Send2GZ.Sync_Group = GroupGZ_sel
        Form_Send2GZ.Com_Type = "LAN"
        Form_Mask.Set_WinMask(Me, Form_Send2GZ)
        Form_Mask.ShowDialog()
        Aff_Priz_Infos()
    End Sub

    ''' <summary>
    ''' Same sequence as the LAN handler, but Com_Type is "USB", so the same selected network and
    ''' group are sent over USB.
    ''' </summary>
    Private Sub SynchroUSBToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SynchroUSBToolStripMenuItem.Click, But_Sync_USB.Click
        Form_Send2GZ.Sync_Res = ResGZ_sel
        Form_Send2GZ.Sync_Group = GroupGZ_sel
        Form_Send2GZ.Com_Type = "USB"
        Form_Mask.Set_WinMask(Me, Form_Send2GZ)
        Form_Mask.ShowDialog()
        Aff_Priz_Infos()
    End Sub

    Private Sub SynchroKEYToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SynchroKEYToolStripMenuItem.Click, But_Sync_Clef_USB.Click
        ' The key variant passes -1 for both network and group instead of the current selection,
        ' so the send form gets no selected network or group for this link type.
        Form_Send2GZ.Sync_Res = -1
        Form_Send2GZ.Sync_Group = -1
        Form_Send2GZ.Com_Type = "CLE_USB"
        Form_Mask.Set_WinMask(Me, Form_Send2GZ)
        Form_Mask.ShowDialog()
        Aff_Priz_Infos()
    End Sub
#End Region

#Region "TV_Reseau construction"
    ''' <summary>
    ''' Rebuilds TV_Reseau in the order of RGZ, so node index gz matches RGZ(gz) and node index i
    ''' under it matches Groups(i). Picto setting and selection happen only when at least one
    ''' network exists.
    ''' </summary>
    Sub Create_TV_Reseau()

        Dim i, gz, cmpt_GroupsOn As Integer
        Dim nod_1_res As TreeNode
        Dim nod_2_grp As TreeNode
        Dim nod_2_grp_aff As TreeNode
        Dim nod_3_priz As TreeNode

        ' Events are muted and all selection indexes reset to -1 before the nodes are cleared, so
        ' no stale index points into the old tree while it is rebuilt.
        Reseau_Event_EN = False
        GZ_sel = -1
        GroupGZ_sel = -1
        ResGZ_sel = -1

        '----------------------------
        ' Construction TV des Reseaux
        '----------------------------
        TV_Reseau.Nodes.Clear()
        If RGZ_Count <> 0 Then
            For gz = 0 To RGZ_Count - 1
                nod_1_res = New TreeNode(RGZ(gz).Name)
                TV_Reseau.Nodes.Add(nod_1_res)

                If RGZ(gz).Groups_Count > 0 Then
                    For i = 0 To RGZ(gz).Groups_Count - 1
                        nod_2_grp = New TreeNode(RGZ(gz).Groups(i).Name)
                        TV_Reseau.Nodes.Item(gz).Nodes.Add(nod_2_grp)

                        'Affichage des prizs
                        If RGZ(gz).Groups(i).Priz_Count > 0 Then
                            ' cmpt_GroupsOn tracks the index of the last child added under the
                            ' group node, whether that child is a priz (loc 0) or a location node.
                            ' Location priz are attached under the node at that index.
                            cmpt_GroupsOn = -1
                            ' loc runs from 0 to Nb_Location inclusive. Loc 0 holds priz placed
                            ' directly under the group, and loc k > 0 creates a node named from
                            ' Location(k - 1). Example with Nb_Location = 2 and priz A, B, C at
                            ' indexes 0, 1, 2: A becomes child 0, Location(0) becomes child 1
                            ' holding B, and Location(1) becomes child 2 holding C.
                            For loc As Integer = 0 To RGZ(gz).Groups(i).Nb_Location
                                If loc > 0 Then
                                    cmpt_GroupsOn = cmpt_GroupsOn + 1
                                    nod_2_grp_aff = New TreeNode(RGZ(gz).Groups(i).Location(loc - 1).Name)
                                    TV_Reseau.Nodes.Item(gz).Nodes.Item(i).Nodes.Add(nod_2_grp_aff)
                                End If
                                For j = 0 To RGZ(gz).Groups(i).Priz_Count - 1
                                    ' A priz whose Location_Index exceeds Nb_Location matches
                                    ' every value of loc. It is therefore added directly under the
                                    ' group at loc 0 and again under each location node.
                                    If RGZ(gz).Groups(i).Priz(j).Location_Index = loc Or RGZ(gz).Groups(i).Priz(j).Location_Index > RGZ(gz).Groups(i).Nb_Location Then
                                        nod_3_priz = New TreeNode(RGZ(gz).Groups(i).Priz(j).Name)
                                        If loc = 0 Then
                                            TV_Reseau.Nodes.Item(gz).Nodes.Item(i).Nodes.Add(nod_3_priz)
                                            cmpt_GroupsOn = cmpt_GroupsOn + 1
                                        Else
                                            TV_Reseau.Nodes.Item(gz).Nodes.Item(i).Nodes.Item(cmpt_GroupsOn).Nodes.Add(nod_3_priz)
                                        End If
                                    End If
                                Next j
                            Next loc
                        End If
                    Next i
                End If
            Next gz

            ' Pictos are applied only after the whole tree exists, because TV_Reseau_Set_Pictos
            ' addresses nodes by the same computed indexes.
            TV_Reseau_Set_Pictos()

            '----------------------------
            ' Focus sur Premier Bloc
            '----------------------------
            Reseau_Event_EN = True
            ' The flag is set to True before the first network node is selected, so code that
            ' checks Reseau_Event_EN sees it enabled when this selection change occurs.
            TV_Reseau.SelectedNode = TV_Reseau.Nodes(0)
            But_Sel_Calendar.TextAlign = ContentAlignment.MiddleLeft
        End If

        ' Also reached when RGZ_Count is 0, so the flag never stays False after a rebuild of an
        ' empty tree.
        Reseau_Event_EN = True

    End Sub

#End Region

#Region "TreeView Pictos"
    ''' <summary>
    ''' Must run after Create_TV_Reseau, because it repeats the same loc and priz walk and uses the
    ''' resulting counters as node indexes. For each priz it picks an image and colour, then rolls
    ''' the results up to location, group and network nodes. Sort_Etat, GZ_Modified and the error
    ''' count are totalled across all networks.
    ''' </summary>
    Sub TV_Reseau_Set_Pictos()
        If RGZ_Count = 0 Then Exit Sub
        Dim Cons_on_defaut As Boolean
        Dim Req_New_Firmware_defaut As Boolean
        Dim Cmpt_Err_SendCal_Curent_Res As Integer = 0
        Dim Res_Config_Res As Integer = 0

        ' GZ_Modified counts priz needing a config or calendar upload across every network, and it
        ' drives the banner text at the end. New firmware alone does not increment it.
        GZ_Modified = 0

        Dim Req_New_Calendar_Modif As Boolean
        Dim Cons_on_Modif As Boolean
        ' Sort_Etat is an overall severity of 0, 1 or 2 that only rises. An unvalidated calendar
        ' raises it to 1 only while it is below 2.
        Dim Sort_Etat As Integer = 0

        Dim Img_Etat_GZ As Integer

        'Affichage des picto de status
        For yy = 0 To RGZ_Count - 1
            ' These roll-up flags are per network, and Req_New_Firmware_defaut and Cons_on_defaut
            ' are reset per group at the top of the group loop.
            Dim Req_New_Firmware_Group As Boolean = False
            Dim Cons_on_Group As Boolean = False

            'Affichage des prizs
            If RGZ(yy).Groups_Count > 0 Then
                Req_New_Firmware_Group = False
                Cons_on_Group = False
                Dim cmpt_GroupsOn As Integer
                Dim Cmpt_Priz_on_Loc As Integer

                For i = 0 To RGZ(yy).Groups_Count - 1
                    Req_New_Firmware_defaut = False
                    Cons_on_defaut = False

                    If RGZ(yy).Groups(i).Priz_Count > 0 Then
                        cmpt_GroupsOn = -1
                        ' Cmpt_Priz_on_Loc is the index of the priz under the current location
                        ' node. It restarts at -1 for each location and advances once per matching
                        ' priz, mirroring how the nodes were added.
                        Cmpt_Priz_on_Loc = -1
                        For loc As Integer = 0 To RGZ(yy).Groups(i).Nb_Location
                            Req_New_Calendar_Modif = False
                            Cons_on_Modif = False
                            If loc > 0 Then
                                cmpt_GroupsOn = cmpt_GroupsOn + 1
                                Cmpt_Priz_on_Loc = -1
                            End If

                            For p = 0 To RGZ(yy).Groups(i).Priz_Count - 1
                                If RGZ(yy).Groups(i).Priz(p).Location_Index = loc Or RGZ(yy).Groups(i).Priz(p).Location_Index > RGZ(yy).Groups(i).Nb_Location Then
                                    '---------------------
                                    'Gestion des statuts
                                    '---------------------
                                    Cmpt_Priz_on_Loc = Cmpt_Priz_on_Loc + 1

                                    Dim Color_Etat As Color = Color.FromArgb(96, 96, 96)

                                    ' Priz 0 of a group uses the image set 76/12/30/2/78/20, and
                                    ' other priz use 75/13/31/3/77/21. Within each set the first
                                    ' matching test wins: Param1 bit 2, then new firmware, then
                                    ' config upload, then calendar "#", then calendar upload, then
                                    ' the plain state.
                                    If p = 0 Then 'priz central
                                        If (RGZ(yy).Groups(i).Priz(p).Param1 And 2) <> 0 Then 'Priz Central
                                            Img_Etat_GZ = 76
                                        ElseIf RGZ(yy).Groups(i).Priz(p).Require_New_Firmware = True Then ' Firmware
                                            Img_Etat_GZ = 12
                                            Req_New_Calendar_Modif = True
                                            Req_New_Firmware_defaut = True
                                            Req_New_Firmware_Group = True
                                            Color_Etat = Color.Red
                                            Sort_Etat = 2

                                        ElseIf RGZ(yy).Groups(i).Priz(p).Require_Upload_Cfg Or RGZ(yy).Groups(i).Priz(p).Require_Upload_InfoGZ Or RGZ(yy).Groups(i).Priz(p).Require_Upload_CfgExt Then 'Cfg
                                            Img_Etat_GZ = 12
                                            Req_New_Calendar_Modif = True
                                            Req_New_Firmware_defaut = True
                                            Req_New_Firmware_Group = True
                                            GZ_Modified = GZ_Modified + 1
                                            Sort_Etat = 2

                                        ElseIf RGZ(yy).Groups(i).Priz(p).Calendar_Name = "#" Then  'Calendar pas validé
                                            Img_Etat_GZ = 30
                                            If Sort_Etat < 2 Then Sort_Etat = 1

                                        ElseIf RGZ(yy).Groups(i).Priz(p).Require_Upload_Calendar = True Then 'Calendar requis mais CFg ok
                                            Img_Etat_GZ = 12
                                            Req_New_Calendar_Modif = True
                                            Req_New_Firmware_defaut = True
                                            Req_New_Firmware_Group = True
                                            GZ_Modified = GZ_Modified + 1
                                            Sort_Etat = 2
                                        Else
                                            'on_conso
                                            Img_Etat_GZ = 2
                                            If Accesssory_Associated(yy, i, p) = True Then Img_Etat_GZ = 78 'PictoStatut1
                                        End If

                                        ' A non-zero Default_Status overrides any image chosen
                                        ' above with 20, or 21 for other priz. Only status 1 adds
                                        ' to the sync-error count, and only priz 0 pushes
                                        ' Sort_Etat to 2 here.
                                        If RGZ(yy).Groups(i).Priz(p).Default_Status <> 0 Then 'Consommateur Actif par defaut
                                            Img_Etat_GZ = 20
                                            Cons_on_Modif = True
                                            Cons_on_defaut = True
                                            Cons_on_Group = True
                                            If RGZ(yy).Groups(i).Priz(p).Default_Status = 1 Then Cmpt_Err_SendCal_Curent_Res += 1
                                            Sort_Etat = 2
                                        ElseIf Not (RGZ(yy).Groups(i).Priz(p).Default_Status = 0) And (RGZ(yy).Groups(i).Priz(p).Param1 And 2) <> 0 Then 'Pictos Prizs off defaut
                                            Img_Etat_GZ = 76 'PictoStatut1
                                        End If
                                    Else
                                        If (RGZ(yy).Groups(i).Priz(p).Param1 And 2) <> 0 Then 'priz local associé
                                            Img_Etat_GZ = 75 'PictoLink1
                                        ElseIf RGZ(yy).Groups(i).Priz(p).Require_New_Firmware = True Then ' Firmware
                                            Img_Etat_GZ = 13
                                            Req_New_Calendar_Modif = True
                                            Req_New_Firmware_defaut = True
                                            Req_New_Firmware_Group = True
                                            Color_Etat = Color.Red
                                            Sort_Etat = 2

                                        ElseIf RGZ(yy).Groups(i).Priz(p).Require_Upload_Cfg Or RGZ(yy).Groups(i).Priz(p).Require_Upload_CfgExt Then ' CFg
                                            Img_Etat_GZ = 13
                                            Req_New_Calendar_Modif = True
                                            Req_New_Firmware_defaut = True
                                            Req_New_Firmware_Group = True
                                            GZ_Modified = GZ_Modified + 1
                                            Sort_Etat = 2

                                        ElseIf RGZ(yy).Groups(i).Priz(p).Calendar_Name = "#" Then 'Calendar pas validé
                                            Img_Etat_GZ = 31
                                            If Sort_Etat < 2 Then Sort_Etat = 1
                                        ElseIf RGZ(yy).Groups(i).Priz(p).Require_Upload_Calendar = True Then ' Calendar requis
                                            Img_Etat_GZ = 13
                                            Req_New_Calendar_Modif = True
                                            Req_New_Firmware_defaut = True
                                            Req_New_Firmware_Group = True
                                            GZ_Modified = GZ_Modified + 1
                                            Sort_Etat = 2
                                        Else
                                            'on_conso
                                            Img_Etat_GZ = 3
                                            If Accesssory_Associated(yy, i, p) = True Then Img_Etat_GZ = 77 'PictoStatut2
                                        End If

                                        If RGZ(yy).Groups(i).Priz(p).Default_Status <> 0 Then 'Consommateur Actif par defaut
                                            Img_Etat_GZ = 21
                                            Cons_on_Modif = True
                                            Cons_on_defaut = True
                                            Cons_on_Group = True
                                            If RGZ(yy).Groups(i).Priz(p).Default_Status = 1 Then Cmpt_Err_SendCal_Curent_Res += 1
                                        End If
                                    End If
                                    ' Colour is decided after the image. Param1 bit 2 forces
                                    ' Silver even on a firmware priz that was set Red above.
                                    ' Otherwise a MAC of 0 forces Red, and the default stays the
                                    ' dark grey set at the start.
                                    If (RGZ(yy).Groups(i).Priz(p).Param1 And 2) <> 0 Then
                                        Color_Etat = Color.Silver 'Priz Central associé gris
                                    ElseIf RGZ(yy).Groups(i).Priz(p).MAC = 0 Then
                                        Color_Etat = Color.Red
                                    End If
                                    ' At loc 0 the priz node is a direct child of the group, so
                                    ' cmpt_GroupsOn advances here exactly as it did when the nodes
                                    ' were built. At loc > 0 the node sits under location node
                                    ' cmpt_GroupsOn at Cmpt_Priz_on_Loc.
                                    If loc = 0 Then
                                        cmpt_GroupsOn = cmpt_GroupsOn + 1
                                        Me.TV_Reseau.Nodes.Item(yy).Nodes.Item(i).Nodes.Item(cmpt_GroupsOn).ImageIndex = Img_Etat_GZ
                                        Me.TV_Reseau.Nodes.Item(yy).Nodes.Item(i).Nodes.Item(cmpt_GroupsOn).SelectedImageIndex = Img_Etat_GZ
                                        Me.TV_Reseau.Nodes.Item(yy).Nodes.Item(i).Nodes.Item(cmpt_GroupsOn).ForeColor = Color_Etat
                                    Else
                                        Me.TV_Reseau.Nodes.Item(yy).Nodes.Item(i).Nodes.Item(cmpt_GroupsOn).Nodes.Item(Cmpt_Priz_on_Loc).ImageIndex = Img_Etat_GZ
                                        Me.TV_Reseau.Nodes.Item(yy).Nodes.Item(i).Nodes.Item(cmpt_GroupsOn).Nodes.Item(Cmpt_Priz_on_Loc).SelectedImageIndex = Img_Etat_GZ
                                        Me.TV_Reseau.Nodes.Item(yy).Nodes.Item(i).Nodes.Item(cmpt_GroupsOn).Nodes.Item(Cmpt_Priz_on_Loc).ForeColor = Color_Etat
                                    End If
                                End If
                                '------------------------------
                            Next p

                            ' A location node's image comes from flags gathered over its own priz
                            ' only. These flags are reset at the start of each loc, with active
                            ' consumption (25) taking precedence over pending updates (14) and the
                            ' normal state (4).
                            If loc > 0 Then
                                If Cons_on_Modif = True Then
                                    TV_Reseau.Nodes(yy).Nodes(i).Nodes(cmpt_GroupsOn).ImageIndex = 20 + 5
                                    TV_Reseau.Nodes(yy).Nodes(i).Nodes(cmpt_GroupsOn).SelectedImageIndex = 20 + 5
                                ElseIf Req_New_Calendar_Modif = True Then 'Nouveau Calendar
                                    TV_Reseau.Nodes(yy).Nodes(i).Nodes(cmpt_GroupsOn).ImageIndex = 12 + 2
                                    TV_Reseau.Nodes(yy).Nodes(i).Nodes(cmpt_GroupsOn).SelectedImageIndex = 12 + 2
                                Else
                                    TV_Reseau.Nodes(yy).Nodes(i).Nodes(cmpt_GroupsOn).ImageIndex = 2 + 2
                                    TV_Reseau.Nodes(yy).Nodes(i).Nodes(cmpt_GroupsOn).SelectedImageIndex = 2 + 2
                                End If
                            End If
                        Next loc
                    End If

                    ' Group image priority is active default status (24), then any pending
                    ' firmware, config or calendar update (11), then normal (1). Because both
                    ' flags are set for every update kind, image 11 covers uploads as well as
                    ' firmware.
                    If Cons_on_defaut = True Then
                        TV_Reseau.Nodes(yy).Nodes(i).ImageIndex = 20 + 4
                        TV_Reseau.Nodes(yy).Nodes(i).SelectedImageIndex = 20 + 4
                        Cons_on_Group = True
                    ElseIf Req_New_Firmware_defaut = True Then 'Nouveau Firmware
                        TV_Reseau.Nodes(yy).Nodes(i).ImageIndex = 9 + 2
                        TV_Reseau.Nodes(yy).Nodes(i).SelectedImageIndex = 9 + 2
                        Req_New_Firmware_Group = True
                    Else
                        TV_Reseau.Nodes(yy).Nodes(i).ImageIndex = 1
                        TV_Reseau.Nodes(yy).Nodes(i).SelectedImageIndex = 1
                    End If
                Next i
            End If

            ' The network node repeats the same priority with 23, 10 and 0, using flags
            ' accumulated over all its groups.
            If Cons_on_Group = True Then 'Group ON
                TV_Reseau.Nodes(yy).ImageIndex = 20 + 3
                TV_Reseau.Nodes(yy).SelectedImageIndex = 20 + 3
            ElseIf Req_New_Firmware_Group = True Then 'Nouveau Firmware
                TV_Reseau.Nodes(yy).ImageIndex = 9 + 1
                TV_Reseau.Nodes(yy).SelectedImageIndex = 9 + 1
            Else
                TV_Reseau.Nodes(yy).ImageIndex = 0
                TV_Reseau.Nodes(yy).SelectedImageIndex = 0
            End If
        Next yy

        ' Severity 0, 1 or 2 selects the green, orange or red network picto in Set_Picto_Etat.
        Set_Picto_Etat(Pic_Status_GZ_Config, Sort_Etat)

        If GZ_Modified > 0 Then
            L_Info_GZ.Text = String.Format(LG_GZ_Modified(LG_Sel), GZ_Modified)
        Else
            L_Info_GZ.Text = LG_GZ_Updated(LG_Sel)
        End If

        ' Sync errors (priz with Default_Status 1) take precedence over pending modifications in
        ' the banner. The tooltip shows the error count through the format string.
        If Cmpt_Err_SendCal_Curent_Res > 0 Then
            Panel_TNSYNC.BackgroundImage = My.Resources.BM_R1
            Panel_TNSYNC.Visible = True
            L_ATNSYNC.Text = LG_Sync_Err(LG_Sel)
            Pic_Status_GZ_Update.Image = My.Resources.bg_deg_r_btn
            ToolTip2.SetToolTip(Pic_Status_GZ_Update, String.Format(LG_n_Err_Synch(LG_Sel), Cmpt_Err_SendCal_Curent_Res))
        Else
            If GZ_Modified > 0 Then
                Panel_TNSYNC.BackgroundImage = My.Resources.BM_R1
                Panel_TNSYNC.Visible = True
                L_ATNSYNC.Text = LG_SyncNec(LG_Sel)
                Pic_Status_GZ_Update.Image = My.Resources.bg_deg_r_btn
                ToolTip2.SetToolTip(Pic_Status_GZ_Update, LG_Req_Synch(LG_Sel))
                Pic_Newsmonitoring.Image = My.Resources.B_bullet
            Else
                Panel_TNSYNC.BackgroundImage = My.Resources.BM_V1
                Panel_TNSYNC.Visible = True
                L_ATNSYNC.Text = LG_Sync_Ok(LG_Sel)
                Pic_Status_GZ_Update.Image = My.Resources.bg_deg_v_btn
                ToolTip2.SetToolTip(Pic_Status_GZ_Update, LG_Res_Updated(LG_Sel))
                ' When nothing is pending, the config picto is forced back to green. This replaces
                ' the orange set just above for an unvalidated calendar, and the red set for a
                ' firmware-only or default-status case.
                Set_Picto_Etat(Pic_Status_GZ_Config, 0)
            End If
        End If
        PopUpNewsMonitoring()
    End Sub


    ''' <summary>
    ''' Maps 0 to 8 onto three resource families: network (0–2), calendar (3–5) and consumption
    ''' (6–8), each in green, orange and red order. Any other index leaves the image unchanged.
    ''' </summary>
    Sub Set_Picto_Etat(ByRef ima As PictureBox, ind As Integer)
        Select Case ind
            Case 0
                ima.Image = My.Resources.p_res_v
            Case 1
                ima.Image = My.Resources.p_res_o
            Case 2
                ima.Image = My.Resources.p_res_r
            Case 3
                ima.Image = My.Resources.p_cal_v
            Case 4
                ima.Image = My.Resources.p_cal_o
            Case 5
                ima.Image = My.Resources.p_cal_r
            Case 6
                ima.Image = My.Resources.p_cons_v
            Case 7
                ima.Image = My.Resources.p_cons_o
            Case 8
                ima.Image = My.Resources.p_cons_r
        End Select

    End Sub
#End Region

#Region "Gestion des Reseaux"
    '--------------------------------
    ' Ajouter Reseau
    '--------------------------------
    Private Sub But_Add_Reseau_Click(sender As System.Object, e As System.EventArgs) Handles But_Add_Reseau.Click
        ' The count is captured first so that a group is added only when GZ_Add_Reseau actually
        ' appended a network. Cancelling leaves RGZ_Count unchanged and skips Add_GZ_Group. The
        ' menu variant below never adds a group.
        Dim Cmpt_GZ As Integer = RGZ_Count
        GZ_Add_Reseau()
        CheckIfNewInstall()
        If Cmpt_GZ < RGZ_Count Then
            Add_GZ_Group()
            CheckIfNewInstall()
        End If
    End Sub
    Private Sub AjouterUnRéseauToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AjouterUnRéseauToolStripMenuItem1.Click
        GZ_Add_Reseau()
        CheckIfNewInstall()
    End Sub

    ''' <summary>
    ''' Shows the new-network dialog through Form_Mask until the user cancels or enters a usable
    ''' name. It then appends one element to RGZ and one matching top-level node, and selects the
    ''' new network.
    ''' </summary>
    Sub GZ_Add_Reseau()
        Form_New_Network.L_Commentaire_New.Text = ""
        Form_New_Network.L_Title_New.Text = Intercaler_Espaces(LG_Title_NewRes(LG_Sel))
        Form_New_Network.Label1_New.Text = LG_NewRes(LG_Sel)
        Form_New_Network.But_Add_New.Text = LG_Add(LG_Sel)
        Form_New_Network.But_Quit_New.Text = LG_Cancel(LG_Sel)

        Form_Mask.Set_WinMask(Me, Form_New_Network)

        ' The loop re-shows the dialog after an empty or duplicate name. Any result other than 1
        ' or 2 falls through to Exit Do without adding anything.
        Do
            Form_New_Network.L_inputname_New.Text = ""
            Form_New_Network.L_inputname_New.MaxLength = 30
            ' The results compare against DialogResult values, where 1 is OK and 2 is Cancel.
            Select Case Form_Mask.ShowDialog()
                Case 2 ' Annule
                    Exit Sub
                Case 1 ' OK
                    If Form_New_Network.L_inputname_New.Text = "" Then
                        Form_New_Network.L_Commentaire_New.Text = LG_Commentaire(LG_Sel)
                        Form_New_Network.L_Commentaire_New.Refresh()
                        Continue Do
                    Else
                        Form_New_Network.L_Commentaire_New.Text = ""

                        Dim nod_1_res As TreeNode
                        Dim i As Integer

                        Reseau_Event_EN = False

                        If RGZ_Count > 0 Then
                            'Analyse Doublon Nom Reseau
                            For i = 0 To RGZ_Count - 1
                                ' The duplicate check ignores case, so "Home" and "HOME" clash.
                                If Form_New_Network.L_inputname_New.Text.ToUpper = RGZ(i).Name.ToUpper Then
                                    ' vbOKCancel Or vbYesNo combines 1 and 4 into 5, which MsgBox
                                    ' shows as Retry and Cancel buttons. Cancel abandons the add,
                                    ' and Retry re-shows the dialog with the name cleared.
                                    If MsgBox(LG_Reseau_Doublon(LG_Sel), vbOKCancel Or vbYesNo Or vbCritical, Nothing) = vbCancel Then
                                        Exit Sub
                                    Else
                                        Continue Do
                                    End If
                                End If
                            Next
                        End If

                        ' ReDim Preserve grows the array to RGZ_Count + 1 elements, so the new
                        ' network lands at index RGZ_Count before the count is incremented.
                        ReDim Preserve RGZ(RGZ_Count)
                        RGZ(RGZ_Count).Groups_Count = 0
                        RGZ(RGZ_Count).Name = Form_New_Network.L_inputname_New.Text
                        RGZ(RGZ_Count).IP_Distante = "0.0.0.0"
                        ' The combo index is translated to a stored type code: index 1 maps to 4
                        ' for the first field, and index 5 maps to 255 for the second. Any other
                        ' index, such as -1 when nothing is selected, leaves the field unassigned.
                        Select Case Form_New_Network.CB_Res_Energy1.SelectedIndex
                            Case 0
                                RGZ(RGZ_Count).EnrgeyType1 = 0
                            Case 1
                                RGZ(RGZ_Count).EnrgeyType1 = 4
                        End Select
                        Select Case Form_New_Network.CB_Res_Energy2.SelectedIndex
                            Case 0
                                RGZ(RGZ_Count).EnrgeyType2 = 0
                            Case 1
                                RGZ(RGZ_Count).EnrgeyType2 = 1
                            Case 2
                                RGZ(RGZ_Count).EnrgeyType2 = 2
                            Case 3
                                RGZ(RGZ_Count).EnrgeyType2 = 3
                            Case 4
                                RGZ(RGZ_Count).EnrgeyType2 = 4
                            Case 5
                                RGZ(RGZ_Count).EnrgeyType2 = 255
                        End Select

                        nod_1_res = New TreeNode(RGZ(RGZ_Count).Name)
                        nod_1_res.SelectedImageIndex = 0
                        nod_1_res.ImageIndex = 0
                        TV_Reseau.Nodes.Add(nod_1_res)
                        ' The node index RGZ_Count equals the new array index because the
                        ' top-level nodes parallel RGZ. The selection and ResGZ_sel are set before
                        ' the count is incremented.
                        TV_Reseau.SelectedNode = TV_Reseau.Nodes(RGZ_Count)
                        ResGZ_sel = RGZ_Count
                        RGZ_Count = RGZ_Count + 1

                        GroupGZ_sel = -1
                        GZ_sel = -1

                        Set_Buttons_GZ_TreeView()

                        TV_Reseau.Select()
                        Reseau_Event_EN = True

                        ' Only raises the flag for a later rebuild of the consumption tree;
                        ' nothing is rebuilt here.
                        Req_Rebuild_TV_conso = True
                    End If

            End Select
            Exit Do
        Loop

    End Sub

    '--------------------------------
    ' Suprimer Reseau
    '--------------------------------
    Private Sub But_Del_Reseau_Click(sender As System.Object, e As System.EventArgs) Handles But_Sup_Reseau.Click
        Del_Reseau()
    End Sub
    Private Sub SupprimerLeRéseauToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles SupprimerLeRéseauToolStripMenuItem1.Click
        Del_Reseau()
        CheckIfNewInstall()
    End Sub

    ''' <summary>
    ''' Requires confirmation, with No as the default button. It then removes the selected network
    ''' from RGZ and from the tree at the same index and deletes its two cfg files.
    ''' </summary>
    Sub Del_Reseau()
        If RGZ_Count = 0 Then Exit Sub
        If MsgBox(LG_Req_Del_Reseau(LG_Sel), vbYesNo Or vbExclamation Or vbDefaultButton2, LG_Req_Del_Reseau_Title(LG_Sel)) <> vbYes Then Exit Sub
        ' Both file paths are built from the name before the array shift, because afterward
        ' RGZ(ResGZ_sel) holds the next network.
        Dim Fich_GZ As String = Folder_Files & "\MySelviVik\Network\" & RGZ(ResGZ_sel).Name & ".cfg"
        Dim Fich_GZ2 As String = Folder_Files & "\MySelviVik\DlConsos\" & RGZ(ResGZ_sel).Name & ".cfg"
        Dim i As Integer

        If RGZ_Count > 1 Then
            If ResGZ_sel < RGZ_Count - 1 Then
                ' Each later network moves down one slot. The last array slot keeps a copy of the
                ' final network, but it falls outside RGZ_Count and is ignored.
                For i = ResGZ_sel To RGZ_Count - 2
                    RGZ(i) = RGZ(i + 1)
                Next
            End If
        End If
        RGZ_Count = RGZ_Count - 1
        TV_Reseau.Nodes(ResGZ_sel).Remove()
        ' Removing the last node may select nothing, so no index is left past the end.
        If ResGZ_sel >= RGZ_Count Then
            ResGZ_sel = -1
            GroupGZ_sel = -1
            GZ_sel = -1
        End If

        ' File deletion errors are swallowed, so a locked or missing file does not undo the
        ' in-memory removal that already happened.
        Try
            If File.Exists(Fich_GZ) Then File.Delete(Fich_GZ)
            If File.Exists(Fich_GZ2) Then File.Delete(Fich_GZ2)
        Catch ex As Exception
        End Try
        Req_Rebuild_TV_conso = True
        Set_Buttons_GZ_TreeView()
        Control_Date_Consommations()
    End Sub

#End Region

#Region "Add Groupes"
    ''' <summary>
    ''' Adds a group to the current selection, then runs CheckIfNewInstall, the same follow-up the
    ''' network handlers use.
    ''' </summary>
    Private Sub But_Add_GZ_Group_Click_1(sender As System.Object, e As System.EventArgs) Handles But_Add_GZ_Group.Click
        Add_GZ_Group()
        CheckIfNewInstall()
    End Sub

    ''' <summary>
    ''' Menu entry point with the same behaviour as the group button.
    ''' </summary>
    Private Sub AjouterToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AjouterUnGroupeToolStripMenuItem1.Click
        Add_GZ_Group()
        CheckIfNewInstall()
    End Sub

#End Region


End Class
