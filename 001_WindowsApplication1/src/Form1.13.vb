' Fills and edits the detail panel for the output selected by the three indices ResGZ_sel,
' GroupGZ_sel and GZ_sel within Rgz, and keeps that output's record and its upload flags in step
' with the controls. Aff_Priz_Infos is the entry point: it refreshes every section through the
' Aff_ helpers and then picks the status picture with AFF_Defaut_Pictos. Each display helper saves
' Reseau_Event_EN, clears it while it sets controls, and restores it afterwards, so the change
' handlers ignore updates made by code. The handlers write the new value into the record, redraw
' their own section, mark the output (and output 0 of the group) as needing upload, and refresh
' the tree pictures with TV_Reseau_Set_Pictos. Param1 is shared as a bit field: 1 is the default
' on/off state, 2 the out-of-service flag, 4 the load-shedding flag and 8 the three-phase command
' relay choice.
Partial Public Class Form1
    Inherits Form

    Public Sub Aff_Priz_Infos()
        Dim i, j, Type As Integer
        Dim s As String
        Dim Alert As Boolean
        'Si aucune zone et aucun groupe de zone n'est sélectionnée
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub

        ' Keep the caller's flag so that nested helpers, which save and restore it themselves, end
        ' up giving back the value that was in force on entry; it is restored just before the
        ' status pictures are drawn.
        Alert = Reseau_Event_EN
        Reseau_Event_EN = False

        Dim ID As String = ""
        Get_GZ_Type(Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).MAC, ID, Type)
        L_TypeGZ.Text = ""
        ' The version text is only built when the major number is above 1; otherwise the label
        ' stays empty. Example: Hi_Firmware 2, Lo_Firmware 5, ID_Firmware "b" gives "V2.05b",
        ' since the minor number is right-aligned to two places and the padding space becomes a
        ' zero.
        If Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Hi_Firmware > 1 Then
            Dim v As String = ""
            ' "#" in ID_Firmware means there is no suffix, so nothing is appended after the minor
            ' number.
            If Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).ID_Firmware <> "#" Then
                v = Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).ID_Firmware
            End If
            L_TypeGZ.Text = String.Format("V{0}.{1,2}{2}", Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Hi_Firmware, Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Lo_Firmware, v).Replace(" ", "0")
        End If

        ' Type comes back from Get_GZ_Type for this MAC and is used directly as the picture index.
        Pic_Type_GZ.Image = ImageList_Type_GZ(Type)
        'Indique si la sortie est Maître ou esclave
        If GZ_sel = 0 Then L_GZ_PrizType.Text = LG_Master(LG_Sel) Else L_GZ_PrizType.Text = LG_Slave(LG_Sel)
        T_GZ_Name.Text = Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Name

        ' The MAC is written as 12 upper-case hex digits, with zeros replacing the left padding;
        ' for example &H1A2B gives "000000001A2B".
        s = String.Format("{0,12:X}", Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).MAC).Replace(" ", "0")
        MT_GZ_MAC.Text = s
        'Si la MAC est à 0, c'est que la sortie est à pairer: affichage du bouton 'Pairer avec module d'adresse inconnue'
        If MT_GZ_MAC.Text = "00:00:00:00:00:00" Then
            But_AppairIfModuleUnk.Visible = True
            L_TypeGZ.Visible = False
        Else
            But_AppairIfModuleUnk.Visible = False
            L_TypeGZ.Visible = True
        End If

        L_UnicID.Text = String.Format(LG_GZ_UnicID(LG_Sel), Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Unic_ID)

        'Affichage de la localisation de la sortie: normale ou secourue
        CB_Location_Event_EN = False
        ' The combo is refilled first, so the stored index can be checked against the current item
        ' count. An out-of-range index is reset to 0 in the record itself, not only on screen.
        Set_Combo_Locations()
        If Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Location_Index >= CB_Location.Items.Count Then Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Location_Index = 0
        CB_Location.SelectedIndex = Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Location_Index
        CB_Location_Event_EN = True


        'Affichage du calendrier associé
        Dim F As Boolean = False
        'Si la liste des groupes de calendriers n'est pas vide
        If Calendar_Groups_Count > 0 Then
            'pour chaque groupe de la liste: i->groupe, j->calendrier
            For i = 0 To Calendar_Groups_Count - 1
                'Si le groupe est vide on l'évite
                If Calendar_Groups(i).Count <= 0 Then Continue For
                'On recherche le groupe à afficher
                For j = 0 To Calendar_Groups(i).Count - 1
                    'On compare les noms des groupes
                    If Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Group = Calendar_Groups(i).Name Then
                        'Si ok on compare les noms des calendriers
                        Try
                            ' The Try covers a Calendar_Infos list that is shorter than Count: a
                            ' failed lookup is ignored and the search goes on with the next j.
                            Dim sj As String = Calendar_Groups(i).Calendar_Infos(j).Name
                            'Si c'est le bon calendrier, on l'affiche
                            If Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Name = sj Then
                                But_Sel_Calendar.Text = Calendar_Groups(i).Name & " • " & sj
                                F = True
                                ' Exit For only leaves the inner calendar loop; F then stops the
                                ' outer group loop.
                                Exit For 'On arrete la recherche car on a trouver
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                Next

                If F = True Then Exit For 'Si un calendrier est trouvé, on arrête la recherche
            Next
        End If
        'Si aucun calendrier n'est associé, on l'affiche puis on supprime le nom du calendrier
        If F = False Then
            But_Sel_Calendar.Text = LG_Aucun(LG_Sel)
            ' When the stored group and calendar pair is not found, the record is cleared to "#".
            ' AFF_Defaut_Pictos and the rest of the code read "#" as "no calendar", so a stale
            ' name is dropped as soon as the output is shown.
            Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Name = "#"
            But_ViewCal.Enabled = False
        Else
            But_ViewCal.Enabled = True
        End If

        'Affichage du report d'extinction 1
        Aff_Report_Extinction1()
        'Affichage du report d'extinction 2
        Aff_Report_Extinction2()
        'Affichage de l'état par défaut
        Aff_GZ_Default_State()
        'Affichage du statut HS de la sortie
        Aff_GZ_HS_State()
        'Affichage du statut délestable de la sortie
        Aff_GZ_DRAState()
        'Affichage des réglages d'alertes
        AFF_GZ_Alerte_Conso()
        'Affichage des relais associés à la zone
        Aff_GZ_Categorie()
        'Affichage des appareils de la catégorie
        Aff_list_GZ_Relais1()
        ' The three-phase panel is only filled and shown for output type 10; for other types it is
        ' just hidden, and its combos keep their last values.
        Aff_list_GZ_Relais2()
        'Affichage des réglages Triphasé si c'est un triphasé
        If Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = 10 Then
            Aff_Triphase_Config_Phase()
            Aff_Triphase_Config_Coil_Type()
            Aff_Triphase_Config_Cmd_Relay()
            Panel_Config_Triphase.Visible = True
        Else
            Panel_Config_Triphase.Visible = False
        End If
        'Affichage du mode de fonctionnement
        Aff_GZ_Mode()
        'Affichage des données de température
        Aff_GZ_Accessoire_Temperature()
        'Affichage des données des boutons RF
        Aff_GZ_Accessoire_BoutonRF()

        ' This is restored before AFF_Defaut_Pictos, which does not depend on the flag.
        Reseau_Event_EN = Alert

        'Affiche les pictogrammes
        AFF_Defaut_Pictos(ResGZ_sel, GroupGZ_sel, GZ_sel)
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order of priority and only the first match is shown: unpaired (MAC 0),
    ''' firmware too old, transfer error, upload needed, no calendar, calendar upload needed, and
    ''' otherwise OK. The two branches are the same except that, for output 0, a pending
    ''' Require_Upload_InfoGZ also counts as "upload needed".
    ''' </summary>
    Public Sub AFF_Defaut_Pictos(Res As Integer, G As Integer, Z As Integer)
        If Z = 0 Then
            If Rgz(Res).Groups(G).Priz(Z).MAC = 0 Then
                Pic_StatutGz.Image = My.Resources.p_alrt_r
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_StatutGZPairing(Langue.LG_Sel)))
                'Requiert un nouveau firmware pour manager le module
            ElseIf Rgz(Res).Groups(G).Priz(Z).Require_New_Firmware Then
                Pic_StatutGz.Image = My.Resources.p_alrt_r
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_StatutGZFirmware(Langue.LG_Sel)))
                'Erreur de transfert lors de la dernière synchronisation
            ElseIf Rgz(Res).Groups(G).Priz(Z).Default_Status <> 0 Then
                Pic_StatutGz.Image = My.Resources.p_alrt_r
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_ErreurTransfert(Langue.LG_Sel)))
                'Besoin de Synchronisation du produit: (Statut/Mode/Default)
            ElseIf Rgz(Res).Groups(G).Priz(Z).Require_Upload_Cfg Or Rgz(Res).Groups(G).Priz(0).Require_Upload_InfoGZ Then
                Pic_StatutGz.Image = My.Resources.p_sync_nec
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_SyncNec(Langue.LG_Sel)))
                'Pas de calendrier défini pour la sortie
            ElseIf Rgz(Res).Groups(G).Priz(Z).Calendar_Name = "#" Then
                Pic_StatutGz.Image = My.Resources.p_no_calendar
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_NocalGZ(Langue.LG_Sel)))
                'Besoin de synchronisation du calendrier
            ElseIf Rgz(Res).Groups(G).Priz(Z).Require_Upload_Calendar Then
                Pic_StatutGz.Image = My.Resources.p_no_calendar_sync
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_NocalGZSync(Langue.LG_Sel)))
            Else
                Pic_StatutGz.Image = My.Resources.p_atn_v
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_StatutGZOk(Langue.LG_Sel)))
            End If
        Else
            If Rgz(Res).Groups(G).Priz(Z).MAC = 0 Then
                Pic_StatutGz.Image = My.Resources.p_alrt_r
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_StatutGZPairing(Langue.LG_Sel)))
                'Requiert un nouveau firmware pour manager le module
            ElseIf Rgz(Res).Groups(G).Priz(Z).Require_New_Firmware Then
                Pic_StatutGz.Image = My.Resources.p_alrt_r
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_StatutGZFirmware(Langue.LG_Sel)))
                'Erreur de transfert lors de la dernière synchronisation
            ElseIf Rgz(Res).Groups(G).Priz(Z).Default_Status <> 0 Then
                Pic_StatutGz.Image = My.Resources.p_alrt_r
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_ErreurTransfert(Langue.LG_Sel)))
                'Besoin de Synchronisation du produit: (Statut/Mode/Default)
            ElseIf Rgz(Res).Groups(G).Priz(Z).Require_Upload_Cfg Then
                Pic_StatutGz.Image = My.Resources.p_sync_nec
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_SyncNec(Langue.LG_Sel)))
                'Pas de calendrier défini pour la sortie
            ElseIf Rgz(Res).Groups(G).Priz(Z).Calendar_Name = "#" Then
                Pic_StatutGz.Image = My.Resources.p_no_calendar
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_NocalGZ(Langue.LG_Sel)))
                'Besoin de synchronisation du calendrier
            ElseIf Rgz(Res).Groups(G).Priz(Z).Require_Upload_Calendar Then
                Pic_StatutGz.Image = My.Resources.p_no_calendar_sync
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_NocalGZSync(Langue.LG_Sel)))
            Else
                Pic_StatutGz.Image = My.Resources.p_atn_v
                ToolTip2.SetToolTip(Pic_StatutGz, String.Format(Langue.LG_StatutGZOk(Langue.LG_Sel)))
            End If
        End If
    End Sub

    Private Sub Check_GZ_HS_CheckedChanged(sender As Object, e As EventArgs) Handles Check_GZ_HS.CheckedChanged
        'Si aucune zone et aucun groupe de zone n'est sélectionnée
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub

        ' While a display helper is setting Check_GZ_HS from the record, the flag is False, so the
        ' record is not toggled back.
        If Reseau_Event_EN = False Then Exit Sub

        ' The new state is taken by flipping bit 2 in the record, not by reading the check box.
        ' Going back into service (bit cleared) marks the config, calendar and info as needing
        ' upload. Going out of service clears those flags, so no transfer is asked for. Both paths
        ' reset Default_Status to 0.
        If (Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 And 2) <> 0 Then
            Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 = Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 And Not 2
            Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Cfg = True
            Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Calendar = True
            Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_InfoGZ = True
            Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Default_Status = 0
        Else
            Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 = Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 Or 2
            Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Cfg = False
            Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Calendar = False
            Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_InfoGZ = False
            Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Default_Status = 0
        End If
        ' Output 0 always gets the info flag, because in AFF_Defaut_Pictos output 0 carries
        ' group-level changes.
        Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        Aff_GZ_HS_State()
        TV_Reseau_Set_Pictos()
    End Sub

    'Affiche l'état par défaut de la zone
    Public Sub Aff_GZ_Default_State()
        'Affichage de l'état marche forcée ou arret forcé de la sortie
        If (Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 And 1) <> 0 Then
            But_State_Default.Text = LG_Marche(LG_Sel)
            But_State_Default.TextAlign = ContentAlignment.MiddleLeft
            But_State_Default.BackgroundImage = My.Resources.s_on
        Else
            But_State_Default.Text = LG_Arret(LG_Sel)
            But_State_Default.TextAlign = ContentAlignment.MiddleRight
            But_State_Default.BackgroundImage = My.Resources.s_off
        End If
    End Sub

    'Affiche si la zone est HS ou non
    Public Sub Aff_GZ_HS_State()
        Dim es As Boolean
        Dim ID As String = ""
        ' Only ID is used here, so the type argument is a literal 0.
        Get_GZ_Type(Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).MAC, ID, 0)

        ' Setting Check_GZ_HS.Checked below raises CheckedChanged, so the flag is cleared to stop
        ' the handler from toggling bit 2 again.
        es = Reseau_Event_EN
        Reseau_Event_EN = False

        'Affichage du statut de la sortie: HS ou ok
        If (Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 And 2) <> 0 Then
            ' An out-of-service output has its tabs and buttons disabled; this includes the
            ' pairing button, even when Aff_Priz_Infos has just made it visible.
            Check_GZ_HS.Checked = True
            Panel_Tab_Relais.Enabled = False
            Panel_Tab_Appairage.Enabled = False
            Panel_Tab_Parametres.Enabled = False
            Panel_Tab_Accessory.Enabled = False
            But_GZ_Statut.Enabled = False
            But_GZ_Mode.Enabled = False
            But_ModeGrfk.Enabled = False
            But_AppairIfModuleUnk.Enabled = False
            But_State_Default.Enabled = False
        Else
            Check_GZ_HS.Checked = False
            Panel_Tab_Relais.Enabled = True
            Panel_Tab_Appairage.Enabled = True
            Panel_Tab_Parametres.Enabled = True
            Panel_Tab_Accessory.Enabled = True
            But_GZ_Statut.Enabled = True
            But_GZ_Mode.Enabled = True
            But_ModeGrfk.Enabled = True
            But_AppairIfModuleUnk.Enabled = True
            But_State_Default.Enabled = True
        End If

        'Cacher certains éléments pour le boitier Slim maitre
        If ID = "Boîtier Maître-Slim" Then
            But_GZ_Mode.Visible = False
            But_ModeGrfk.Visible = False
            L_GZ_DefaultState.Visible = False
            But_State_Default.Visible = False
            Panel_Cal_Associe.Visible = False
            Panel_Titre_Cal_Associe.Visible = False
            But_Sel_Calendar.Visible = False
            But_Acces_Liste_Cal.Visible = False
            But_ViewCal.Visible = False
            Panel_Titre_Categorie.Visible = False
            Panel_Categories.Visible = False
            Panel_Tab_Parametres.Visible = False
            Panel_Tab_Accessory.Visible = False
        Else
            But_GZ_Mode.Visible = True
            But_ModeGrfk.Visible = True
            L_GZ_DefaultState.Visible = True
            But_State_Default.Visible = True
            Panel_Cal_Associe.Visible = True
            Panel_Titre_Cal_Associe.Visible = True
            But_Sel_Calendar.Visible = True
            But_Acces_Liste_Cal.Visible = True
            But_ViewCal.Visible = True
            Panel_Titre_Categorie.Visible = True
            Panel_Categories.Visible = True
            Panel_Tab_Parametres.Visible = True
            Panel_Tab_Accessory.Visible = True
        End If


        Reseau_Event_EN = es


        ' This runs after all the Enabled and Visible changes above, so for privilege levels 2 and
        ' 3 affectationPrivileges acts on the state set here.
        If Privilege = 2 Or Privilege = 3 Then
            affectationPrivileges()
        End If
    End Sub

    'Affiche si la zone est délestable ou non
    Public Sub Aff_GZ_DRAState()
        Dim Al As Boolean = Reseau_Event_EN
        Reseau_Event_EN = False

        'Affichage du statut délestable de la sortie
        If (Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 And 4) <> 0 Then
            Check_DRA_Effacement.Checked = True
        Else
            Check_DRA_Effacement.Checked = False
        End If

        Reseau_Event_EN = Al
    End Sub

    Public Sub Aff_Triphase_Config_Phase()
        Dim Evb As Boolean = Reseau_Event_EN
        Reseau_Event_EN = False

        ' If the stored mode is outside the combo's range, setting SelectedIndex throws and the
        ' combo falls back to 0; the record is left unchanged.
        Try
            CB_GZ_Triphase_Config_Phase.SelectedIndex = Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Triphase_Phase_Mode
        Catch ex As Exception
            CB_GZ_Triphase_Config_Phase.SelectedIndex = 0
        End Try

        Reseau_Event_EN = Evb
    End Sub

    Public Sub Aff_Triphase_Config_Coil_Type()
        Dim Evb As Boolean = Reseau_Event_EN
        Reseau_Event_EN = False

        Try
            CB_GZ_Triphase_Config_Coil_Type.SelectedIndex = Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Triphase_Coil_Type
        Catch ex As Exception
            CB_GZ_Triphase_Config_Coil_Type.SelectedIndex = 0
        End Try

        Reseau_Event_EN = Evb
    End Sub

    Public Sub Aff_Triphase_Config_Cmd_Relay()
        Dim Evb As Boolean = Reseau_Event_EN
        Reseau_Event_EN = False

        ' Bit 8 of Param1 selects combo item 1; a cleared bit selects item 0.
        If (Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 And 8) <> 0 Then
            CB_GZ_Triphase_Config_Cmd_Relay.SelectedIndex = 1
        Else
            CB_GZ_Triphase_Config_Cmd_Relay.SelectedIndex = 0
        End If

        Reseau_Event_EN = Evb
    End Sub

    Private Sub CB_GZ_Triphase_Config_Phase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_GZ_Triphase_Config_Phase.SelectedIndexChanged
        'Si aucune zone et aucun groupe de zone n'est sélectionnée
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub

        If Reseau_Event_EN = False Then Exit Sub

        ' The combo's index is stored as the mode number, so the item order in the combo has to
        ' match the values the record expects.
        Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Triphase_Phase_Mode = CB_GZ_Triphase_Config_Phase.SelectedIndex
        ' Redisplaying here runs with the flag cleared, so it does not call this handler again.
        Aff_Triphase_Config_Phase()

        Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Cfg = True
        Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        TV_Reseau_Set_Pictos()
    End Sub

    Private Sub CB_GZ_Triphase_Config_Coil_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_GZ_Triphase_Config_Coil_Type.SelectedIndexChanged
        'Si aucune zone et aucun groupe de zone n'est sélectionnée
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub

        If Reseau_Event_EN = False Then Exit Sub

        Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Triphase_Coil_Type = CB_GZ_Triphase_Config_Coil_Type.SelectedIndex
        Aff_Triphase_Config_Coil_Type()

        Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Cfg = True
        Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        TV_Reseau_Set_Pictos()
    End Sub

    Private Sub CB_GZ_Triphase_Config_Cmd_Relay_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_GZ_Triphase_Config_Cmd_Relay.SelectedIndexChanged
        'Si aucune zone et aucun groupe de zone n'est sélectionnée
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub

        If Reseau_Event_EN = False Then Exit Sub

        ' Only bit 8 is changed; the other Param1 bits are kept by the And Not and Or masks.
        If CB_GZ_Triphase_Config_Cmd_Relay.SelectedIndex = 0 Then
            Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 = Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 And Not 8
        Else
            Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 = Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 Or 8
        End If
        Aff_Triphase_Config_Cmd_Relay()

        Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Cfg = True
        Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        TV_Reseau_Set_Pictos()
    End Sub

    Public Sub Aff_Report_Extinction1()
        Dim Alr As Boolean = Reseau_Event_EN
        Reseau_Event_EN = False
        ' 9,000,000,000 ticks is 900 seconds, so each index step is 15 minutes. In default mode
        ' the group's Report1_Index15mn is shown read-only. In custom mode the output's own
        ' Report_Time1 is shown and also loaded into the numeric box, in the same 15-minute steps.
        ' Example: index 34 gives 510 minutes, shown as "8h30".
        If Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time1_Default Then
            CB_GZ_ReportOff1.SelectedIndex = 0
            Panel_GZ_Report1.Enabled = False
            Dim tt As New TimeSpan(9000000000L * Rgz(ResGZ_sel).Groups(GroupGZ_sel).Report1_Index15mn)
            ' Minutes are always 0, 15, 30 or 45 and are padded to two digits ("1h00").
            ' TimeSpan.Hours leaves out whole days, so 96 steps (24 h) shows "0h00".
            L_GZ_Report_Off1.Text = String.Format("{0}h{1,2}", tt.Hours, tt.Minutes).Replace(" ", "0")
        Else
            CB_GZ_ReportOff1.SelectedIndex = 1
            Panel_GZ_Report1.Enabled = True
            Dim tt As New TimeSpan(9000000000L * Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time1)
            L_GZ_Report_Off1.Text = String.Format("{0}h{1,2}", tt.Hours, tt.Minutes).Replace(" ", "0")
            Num_GZ_Report_Off1.Value = Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time1
        End If

        Reseau_Event_EN = Alr
    End Sub

    Public Sub Aff_Report_Extinction2()
        Dim Alr As Boolean = Reseau_Event_EN
        Reseau_Event_EN = False

        ' This works the same way as Aff_Report_Extinction1, but uses the group's
        ' Report2_Index15mn and the output's Report_Time2 and Report_Time2_Default.
        If Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time2_Default Then
            CB_GZ_ReportOff2.SelectedIndex = 0
            Panel_GZ_Report2.Enabled = False
            Dim tt As New TimeSpan(9000000000L * Rgz(ResGZ_sel).Groups(GroupGZ_sel).Report2_Index15mn)
            L_GZ_Report_Off2.Text = String.Format("{0}h{1,2}", tt.Hours, tt.Minutes).Replace(" ", "0")
        Else
            CB_GZ_ReportOff2.SelectedIndex = 1
            Panel_GZ_Report2.Enabled = True
            ' The same 15-minute step applies; for example Report_Time2 = 6 gives 90 minutes,
            ' shown as "1h30".
            Dim tt As New TimeSpan(9000000000L * Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time2)
            L_GZ_Report_Off2.Text = String.Format("{0}h{1,2}", tt.Hours, tt.Minutes).Replace(" ", "0")
            Num_GZ_Report_Off2.Value = Rgz(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time2
        End If

        Reseau_Event_EN = Alr
    End Sub
End Class
