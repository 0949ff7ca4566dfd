' Keeps the network tree view TV_Reseau, the global selection indices and the form's edit controls
' in step. TV_Reseau_AfterSelect maps the selected node back to network, group, location and
' module indices by repeating the walk that matches the tree layout. Set_Buttons_GZ_TreeView then
' enables, relabels and shows controls for that selection and the Privilege level, and finally
' refreshes the info panels through Aff_Reseau_Infos, Aff_Group_Infos and Aff_Priz_Infos. A right
' click filters the buttons of a context panel by the kind of node clicked, and expand or collapse
' events store each location node's state in its Deployed field. Aff_Reseau_Infos and
' Aff_Group_Infos clear Reseau_Event_EN while they write to controls and restore its earlier value
' afterwards.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Works out enabled state, captions and panel visibility from ResGZ_sel, GroupGZ_sel, GZ_sel
    ''' and LocGZ_Sel, where -1 means nothing is selected at that level. Edit actions are enabled
    ''' only when Privilege is 1, and any other value leaves them disabled. Captions come from the
    ''' LG_ tables indexed by LG_Sel, so they follow the chosen language.
    ''' </summary>
    Public Sub Set_Buttons_GZ_TreeView()

        'Place les boutons d'edition en fonction du noeud selectionné
        If ResGZ_sel >= 0 Then
            ' TV_Reseau_AfterSelect fills the indices from the top down, so a group or module
            ' selection always carries its network index too and also passes this test.
            But_Add_GZ_Group.Enabled = True
            If Privilege = 1 Then
                AjouterUnGroupeToolStripMenuItem1.Enabled = True
            Else
                AjouterUnGroupeToolStripMenuItem1.Enabled = False
            End If
            ToolStripMenuItem4.Enabled = True
            Panel_GZ_Reseau_Properties.Visible = True
            SynchroLANToolStripMenuItem.Enabled = True
            SynchroUSBToolStripMenuItem.Enabled = True
            ' A group, location or module is selected here, so the synchronisation captions name
            ' the group rather than the whole network.
            If GroupGZ_sel >= 0 Then
                SynchroLANToolStripMenuItem.Text = LG_GZ_SynchroniserLesGreenPrizGroupLAN(LG_Sel)
                SynchroUSBToolStripMenuItem.Text = LG_GZ_SynchroniserLesGreenPrizGroupUSB(LG_Sel)
                SupprimerLeRéseauToolStripMenuItem1.Enabled = False
                Panel_GZ_Group_Properties.Visible = True
                SynchroUSBToolStripMenuItem.Enabled = True

                ' Adding a module is offered only while the group holds 100 entries or fewer. For
                ' example, Priz_Count 100 passes and allows a 101st, while 101 disables both add
                ' controls.
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count < 101 Then
                    But_Add_Priz.Enabled = True
                    If Privilege = 1 Then
                        AjouterUneSelviVikEsclaveToolStripMenu.Enabled = True
                    Else
                        AjouterUneSelviVikEsclaveToolStripMenu.Enabled = False
                    End If
                Else
                    But_Add_Priz.Enabled = False
                    AjouterUneSelviVikEsclaveToolStripMenu.Enabled = False
                End If
                If GZ_sel >= 0 Then
                    ' A module node is selected. Network deletion stays off at every level below a
                    ' network node.
                    SupprimerLeRéseauToolStripMenuItem1.Enabled = False
                    Panel_GZ_Properties.Visible = True
                    If Privilege = 1 Then
                        AssocierUnCalendrierToolStripMenuItem.Enabled = True
                    Else
                        AssocierUnCalendrierToolStripMenuItem.Enabled = False
                    End If
                    AssocierUnCalendrierToolStripMenuItem.Text = LG_GZ_AssocierUnCalendrier(LG_Sel)
                    ' The module at index 0 is the first of its group, and its delete item stays
                    ' disabled whatever the privilege.
                    If GZ_sel > 0 Then 'on masque le bouton supprimer si defaut
                        If Privilege = 1 Then
                            SupprimerLaSelviVikToolStripMenuItem1.Enabled = True
                        Else
                            SupprimerLaSelviVikToolStripMenuItem1.Enabled = False
                        End If
                    Else
                        SupprimerLaSelviVikToolStripMenuItem1.Enabled = False
                    End If
                    ToolStripMenuItem4.Text = LG_GZ_AfficherProprietesGZ(LG_Sel)
                Else
                    ' Group or location node without a module. LocGZ_Sel 0 or more means a
                    ' location node here, because a module selection would also have set GZ_sel.
                    Panel_GZ_Properties.Visible = False
                    SupprimerLaSelviVikToolStripMenuItem1.Enabled = False

                    If Privilege = 1 Then
                        AssocierUnCalendrierToolStripMenuItem.Enabled = True
                    Else
                        AssocierUnCalendrierToolStripMenuItem.Enabled = False
                    End If
                    If LocGZ_Sel >= 0 Then
                        AssocierUnCalendrierToolStripMenuItem.Text = LG_GZ_AssocierUnCalendrierLoc(LG_Sel)
                    Else
                        AssocierUnCalendrierToolStripMenuItem.Text = LG_GZ_AssocierUnCalendrierGroup(LG_Sel)
                    End If
                    If LocGZ_Sel >= 0 Then
                        ToolStripMenuItem4.Text = LG_GZ_AfficherProprietesLoc(LG_Sel)
                    Else
                        ToolStripMenuItem4.Text = LG_GZ_AfficherProprietesGroup(LG_Sel)
                    End If
                End If
            Else
                ' Only the network node is selected. USB synchronisation and all module actions
                ' are off, while network deletion and calendar association depend on Privilege.
                SynchroLANToolStripMenuItem.Text = LG_GZ_SynchroniserLesGreenPrizResLAN(LG_Sel)
                SynchroUSBToolStripMenuItem.Text = LG_GZ_SynchroniserLesGreenPrizResUSB(LG_Sel)
                SynchroUSBToolStripMenuItem.Enabled = False
                But_Add_Priz.Enabled = False
                AjouterUneSelviVikEsclaveToolStripMenu.Enabled = False
                SupprimerLaSelviVikToolStripMenuItem1.Enabled = False
                Panel_GZ_Group_Properties.Visible = False
                Panel_GZ_Properties.Visible = False
                If Privilege = 1 Then
                    SupprimerLeRéseauToolStripMenuItem1.Enabled = True
                    AssocierUnCalendrierToolStripMenuItem.Enabled = True
                Else
                    SupprimerLeRéseauToolStripMenuItem1.Enabled = False
                    AssocierUnCalendrierToolStripMenuItem.Enabled = False
                End If
                AssocierUnCalendrierToolStripMenuItem.Text = LG_GZ_AssocierUnCalendrierRes(LG_Sel)
                ToolStripMenuItem4.Text = LG_GZ_AfficherProprietesRes(LG_Sel)
            End If
        Else ' Premiere initialisation
            ' No node matched, so all indices are -1. Every properties panel is hidden and every
            ' action is disabled.
            Panel_GZ_Reseau_Properties.Visible = False
            Panel_GZ_Group_Properties.Visible = False
            Panel_GZ_Properties.Visible = False
            SupprimerLeRéseauToolStripMenuItem1.Enabled = False
            But_Add_GZ_Group.Enabled = False
            AjouterUnGroupeToolStripMenuItem1.Enabled = False
            But_Add_Priz.Enabled = False
            AjouterUneSelviVikEsclaveToolStripMenu.Enabled = False
            SupprimerLaSelviVikToolStripMenuItem1.Enabled = False
            AssocierUnCalendrierToolStripMenuItem.Enabled = False
            AssocierUnCalendrierToolStripMenuItem.Text = LG_GZ_AssocierUnCalendrier(LG_Sel)
            SynchroLANToolStripMenuItem.Enabled = False
            SynchroUSBToolStripMenuItem.Enabled = False
            ToolStripMenuItem4.Enabled = False
            Actions_GZ_Renommer.Enabled = False
            Actions_GZ_Renommer.Text = LG_GZ_Rename_loc(LG_Sel)

        End If
        ' Renaming is decided from the deepest selected level upward. The order matters because a
        ' module selection also has its location, group and network indices set, so testing
        ' GroupGZ_sel first would treat a module as a group.
        If GZ_sel >= 0 Then
            If Privilege = 1 Then
                Actions_GZ_Renommer.Enabled = True
            Else
                Actions_GZ_Renommer.Enabled = False

            End If


            Actions_GZ_Renommer.Text = LG_GZ_Rename_GZ(LG_Sel)
            SupprimerLeGroupeToolStripMenuItem1.Enabled = False
            ToolStripMenuItem_ExportInfoNetwork.Enabled = False
        ElseIf LocGZ_Sel >= 0 Then  'renomage local
            ' Location nodes can't be renamed at any privilege, and export and group deletion stay
            ' off for them.
            Actions_GZ_Renommer.Enabled = False
            Actions_GZ_Renommer.Text = LG_GZ_Rename_loc(LG_Sel)
            SupprimerLeGroupeToolStripMenuItem1.Enabled = False
            ToolStripMenuItem_ExportInfoNetwork.Enabled = False
        ElseIf GroupGZ_sel >= 0 Then
            ToolStripMenuItem_ExportInfoNetwork.Enabled = False
            Actions_GZ_Renommer.Text = LG_GZ_Rename_Group(LG_Sel)
            If Privilege = 1 Then
                SupprimerLeGroupeToolStripMenuItem1.Enabled = True
                Actions_GZ_Renommer.Enabled = True
            Else
                SupprimerLeGroupeToolStripMenuItem1.Enabled = False
                Actions_GZ_Renommer.Enabled = False

            End If

        ElseIf ResGZ_sel >= 0 Then
            ' Network export is switched on only in this branch, for a privileged user whose
            ' selection is a bare network node.
            If Privilege = 1 Then
                Actions_GZ_Renommer.Enabled = True
                ToolStripMenuItem_ExportInfoNetwork.Enabled = True

            Else
                Actions_GZ_Renommer.Enabled = False
            End If
            Actions_GZ_Renommer.Text = LG_GZ_Rename_Res(LG_Sel)

            SupprimerLeGroupeToolStripMenuItem1.Enabled = False
        End If

        'Aff bouton Tv Err "ajouter" ou "descendre / monter"
        If GZ_sel >= 0 Then
            ' With a module selected, the up and down buttons move to the positions of the add and
            ' remove buttons and replace them, so both pairs share one spot in the layout.
            But_TVRes_Up.Location = But_TVRes_Plus.Location
            But_TVRes_Down.Location = But_TVRes_Moins.Location
            But_TVRes_Plus.Visible = False
            But_TVRes_Moins.Visible = False
            But_TVRes_Down.Visible = True
            But_TVRes_Up.Visible = True
        Else
            But_TVRes_Plus.Visible = True
            But_TVRes_Moins.Visible = True
            But_TVRes_Down.Visible = False
            But_TVRes_Up.Visible = False
        End If
        ' The info panels are refreshed last so they read the indices just evaluated.
        ' Aff_Reseau_Infos and Aff_Group_Infos return early when their level is not selected.
        Aff_Reseau_Infos()
        Aff_Group_Infos()
        Aff_Priz_Infos()

    End Sub
    ''' <summary>
    ''' On a right click, opens the context panel with only the actions whose button Tag fits the
    ''' kind of node clicked. SelectedNode is set first so the clicked node becomes the selection;
    ''' in WinForms this raises AfterSelect when the node changes, before the kind is worked out
    ''' below.
    ''' </summary>
    Private Sub TV_Reseau_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TV_Reseau.NodeMouseClick
        TV_Reseau.SelectedNode = e.Node

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Dim Sel_res As Boolean = False
            Dim Sel_group As Boolean = False
            Dim Sel_loc As Boolean = False
            Dim Sel_master As Boolean = False
            Dim Sel_Slave As Boolean = False
            Dim Sel_gz As Boolean = False
            'Selection si noeud reseau
            If RGZ_Count > 0 Then
                ' Walks the tree in the order it is laid out. Under a network node the groups come
                ' in order. Under a group, the modules with Location_Index 0 come first as direct
                ' children, then one node per location holding its modules. For example, two
                ' unplaced modules take children 0 and 1, so location 1 is child 2 and its first
                ' module is that node's child 0.
                For IRGZ = 0 To RGZ_Count - 1
                    If TV_Reseau.Nodes(IRGZ).IsSelected Then
                        Sel_res = True
                        Exit For
                    End If
                    If RGZ(IRGZ).Groups_Count > 0 Then
                        For IGROUPGZ = 0 To RGZ(IRGZ).Groups_Count - 1
                            If TV_Reseau.Nodes(IRGZ).Nodes(IGROUPGZ).IsSelected Then
                                Sel_group = True
                                GoTo Selection_Trouvee
                            End If
                            If RGZ(IRGZ).Groups(IGROUPGZ).Priz_Count > 0 Then
                                Dim inode_location As Integer = -1
                                Dim inode_priz As Integer = -1
                                ' ILOC runs from 0 to Nb_Location inclusive. Value 0 stands for
                                ' modules outside any location, and 1 to Nb_Location for the
                                ' location nodes.
                                For ILOC = 0 To RGZ(IRGZ).Groups(IGROUPGZ).Nb_Location
                                    'Invitation loc
                                    If ILOC > 0 Then
                                        ' inode_location counts direct children of the group node,
                                        ' and inode_priz restarts at -1 for each new location
                                        ' node.
                                        inode_location += 1
                                        inode_priz = -1
                                        If TV_Reseau.Nodes(IRGZ).Nodes(IGROUPGZ).Nodes(inode_location).IsSelected Then
                                            Sel_loc = True
                                            GoTo Selection_Trouvee
                                        End If
                                    End If

                                    For IPRIZ = 0 To RGZ(IRGZ).Groups(IGROUPGZ).Priz_Count - 1
                                        If RGZ(IRGZ).Groups(IGROUPGZ).Priz(IPRIZ).Location_Index = ILOC Then
                                            If ILOC = 0 Then
                                                inode_location += 1
                                                If TV_Reseau.Nodes(IRGZ).Nodes(IGROUPGZ).Nodes(inode_location).IsSelected Then
                                                    Sel_master = True
                                                    If GroupGZ_sel >= 0 Then
                                                        ' Master or slave is judged from the module at the
                                                        ' stored selection indices, not the loop indices.
                                                        ' Type 0 or 6 counts as master, matching tags
                                                        ' containing "maitre", and any other type counts as
                                                        ' slave.
                                                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = 0 Or RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = 6 Then
                                                            Sel_gz = True
                                                            GoTo Selection_Trouvee
                                                        Else
                                                            Sel_Slave = True
                                                            GoTo Selection_Trouvee
                                                        End If
                                                    Else
                                                        Sel_Slave = True
                                                        GoTo Selection_Trouvee
                                                    End If
                                                End If
                                            Else
                                                inode_priz += 1
                                                If TV_Reseau.Nodes(IRGZ).Nodes(IGROUPGZ).Nodes(inode_location).Nodes(inode_priz).IsSelected Then
                                                    Sel_master = True
                                                    If GroupGZ_sel >= 0 Then
                                                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = 0 Or RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = 6 Then
                                                            Sel_gz = True
                                                            GoTo Selection_Trouvee
                                                        Else
                                                            Sel_Slave = True
                                                            GoTo Selection_Trouvee
                                                        End If
                                                    Else
                                                        Sel_Slave = True
                                                        GoTo Selection_Trouvee
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Next
                                Next
                            End If
                        Next
                    End If
                Next
            End If
Selection_Trouvee:
            ' Every button starts enabled and blue, then is greyed out when its Tag lacks the
            ' keyword for the kind found. The search jumps out as soon as one kind flag is set, so
            ' the ElseIf chain acts on at most one flag. If no kind was found, all buttons stay
            ' enabled.
            For Each ctrl As Control In Panel_Click_Droit_Res_Level3.Controls

                If TypeOf ctrl Is Button Then
                    ctrl.Enabled = True
                    ctrl.BackColor = bleu
                    If Not ctrl.Tag.ToString.ToLower.Contains("reseau") And Sel_res Then
                        ctrl.Enabled = False
                        ctrl.BackColor = grisclair
                    ElseIf Not ctrl.Tag.ToString.ToLower.Contains("group") And Sel_group Then
                        ctrl.Enabled = False
                        ctrl.BackColor = grisclair
                    ElseIf Not ctrl.Tag.ToString.ToLower.Contains("location") And Sel_loc Then
                        ctrl.Enabled = False
                        ctrl.BackColor = grisclair
                    ElseIf Not ctrl.Tag.ToString.ToLower.Contains("maitre") And Sel_gz Then
                        ctrl.Enabled = False
                        ctrl.BackColor = grisclair
                    ElseIf Not ctrl.Tag.ToString.ToLower.Contains("esclave") And Sel_Slave Then
                        ctrl.Enabled = False
                        ctrl.BackColor = grisclair
                    End If
                End If
            Next
            ' Called after the tag filtering, so the filter loop cannot overwrite what it changes.
            affectationPrivileges()
            Panel_Click_Droit_Res_Level3.Height = 640
            Panel_Click_Droit_Res_Level3.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Expanding or collapsing any node re-reads the state of every location node, not only the one
    ''' that changed.
    ''' </summary>
    Private Sub TV_Reseau_AfterCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV_Reseau.AfterCollapse
        TV_Memorize_Location_Deployed()
    End Sub
    Private Sub TV_Reseau_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV_Reseau.AfterExpand
        TV_Memorize_Location_Deployed()
    End Sub
    ''' <summary>
    ''' Stores IsExpanded of each location node in Location(ILOC - 1).Deployed. The Location array
    ''' starts at 0 while location numbers start at 1. Nothing is stored while
    ''' TV_Reseau_Deployement_Event_EN is False.
    ''' </summary>
    Public Sub TV_Memorize_Location_Deployed()
        If Not TV_Reseau_Deployement_Event_EN Then Exit Sub
        If RGZ_Count = 0 Then Exit Sub
        For IRES = 0 To RGZ_Count - 1

            ' Unlike the selection walks, this loop also walks groups with no modules, so their
            ' location nodes are saved too.
            If RGZ(IRES).Groups_Count > 0 Then
                For IGROUPGZ = 0 To RGZ(IRES).Groups_Count - 1
                    Dim inode_location As Integer = -1
                    Dim inode_priz As Integer = -1
                    For ILOC = 0 To RGZ(IRES).Groups(IGROUPGZ).Nb_Location
                        'Invitation loc
                        If ILOC > 0 Then
                            inode_location += 1
                            inode_priz = -1

                            If TV_Reseau.Nodes(IRES).Nodes(IGROUPGZ).Nodes(inode_location).IsExpanded Then
                                RGZ(IRES).Groups(IGROUPGZ).Location(ILOC - 1).Deployed = True

                            Else
                                RGZ(IRES).Groups(IGROUPGZ).Location(ILOC - 1).Deployed = False

                            End If
                        End If

                        For IPRIZ = 0 To RGZ(IRES).Groups(IGROUPGZ).Priz_Count - 1

                            ' A module whose Location_Index exceeds Nb_Location is counted at ILOC
                            ' 0 as a direct child of the group. This shifts the node index of
                            ' every location after it by one.
                            If RGZ(IRES).Groups(IGROUPGZ).Priz(IPRIZ).Location_Index = ILOC Or RGZ(IRES).Groups(IGROUPGZ).Priz(IPRIZ).Location_Index > RGZ(IRES).Groups(IGROUPGZ).Nb_Location Then
                                If ILOC = 0 Then
                                    inode_location += 1
                                Else
                                    inode_priz += 1
                                End If

                            End If
                        Next
                    Next
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps the selected node to ResGZ_sel, GroupGZ_sel, LocGZ_Sel and GZ_sel, then updates the
    ''' controls. The info tab control goes back to its first page even when events are disabled.
    ''' </summary>
    Private Sub TV_Reseau_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV_Reseau.AfterSelect
        TabControl_GZ_infos_modules.SelectedIndex = 0

        ' While Reseau_Event_EN is False, for example during Aff_Reseau_Infos, the indices and
        ' buttons are left as they are.
        If Not Reseau_Event_EN Then Exit Sub
        ' All indices are reset first, so any level not found stays -1, which
        ' Set_Buttons_GZ_TreeView reads as not selected.
        GroupGZ_sel = -1
        GZ_sel = -1
        ResGZ_sel = -1
        LocGZ_Sel = -1

        If RGZ_Count > 0 Then
            For IRESGZ = 0 To RGZ_Count - 1
                ' A match on a network node leaves every deeper index at -1.
                If TV_Reseau.Nodes(IRESGZ).IsSelected Then
                    ResGZ_sel = IRESGZ
                    Exit For
                End If
                If RGZ(IRESGZ).Groups_Count > 0 Then
                    For IGROUPGZ = 0 To RGZ(IRESGZ).Groups_Count - 1
                        If TV_Reseau.Nodes(IRESGZ).Nodes(IGROUPGZ).IsSelected Then
                            ResGZ_sel = IRESGZ
                            GroupGZ_sel = IGROUPGZ

                            GoTo Selection_Trouvee
                        End If
                        If RGZ(IRESGZ).Groups(IGROUPGZ).Priz_Count > 0 Then
                            Dim inode_location As Integer = -1
                            Dim inode_priz As Integer = -1
                            For ILOC = 0 To RGZ(IRESGZ).Groups(IGROUPGZ).Nb_Location
                                'Invitation loc
                                If ILOC > 0 Then
                                    inode_location += 1
                                    inode_priz = -1
                                    If TV_Reseau.Nodes(IRESGZ).Nodes(IGROUPGZ).Nodes(inode_location).IsSelected Then
                                        ResGZ_sel = IRESGZ
                                        GroupGZ_sel = IGROUPGZ
                                        LocGZ_Sel = ILOC
                                        GoTo Selection_Trouvee
                                    End If
                                End If

                                For IPRIZ = 0 To RGZ(IRESGZ).Groups(IGROUPGZ).Priz_Count - 1
                                    If RGZ(IRESGZ).Groups(IGROUPGZ).Priz(IPRIZ).Location_Index = ILOC Then
                                        ' A module outside any location gets LocGZ_Sel 0, so
                                        ' LocGZ_Sel 0 or more does not by itself mean a location
                                        ' node is selected.
                                        If ILOC = 0 Then
                                            inode_location += 1
                                            If TV_Reseau.Nodes(IRESGZ).Nodes(IGROUPGZ).Nodes(inode_location).IsSelected Then
                                                ResGZ_sel = IRESGZ
                                                GroupGZ_sel = IGROUPGZ
                                                GZ_sel = IPRIZ
                                                LocGZ_Sel = ILOC
                                                GoTo Selection_Trouvee
                                            End If
                                        Else
                                            inode_priz += 1
                                            If TV_Reseau.Nodes(IRESGZ).Nodes(IGROUPGZ).Nodes(inode_location).Nodes(inode_priz).IsSelected Then
                                                ResGZ_sel = IRESGZ
                                                GroupGZ_sel = IGROUPGZ
                                                GZ_sel = IPRIZ
                                                LocGZ_Sel = ILOC
                                                GoTo Selection_Trouvee
                                            End If
                                        End If
                                    End If
                                Next
                            Next
                        End If
                    Next
                End If
            Next
        End If
Selection_Trouvee:

        ' Runs even when nothing matched; that case takes the all-disabled branch.
        Set_Buttons_GZ_TreeView()
    End Sub

    ''' <summary>
    ''' Shows the empty-tree panel when TV_Reseau has no nodes. Only if a network is selected does
    ''' it go on to fill the network name and the remote-access controls.
    ''' </summary>
    Public Sub Aff_Reseau_Infos()


        If TV_Reseau.Nodes.Count = 0 Then 'Arbre reseau vide
            Panel_TVRESVide.Visible = True
            Pic_Status_GZ_Update.Image = My.Resources.bg_deg_v_btn
            ToolTip2.SetToolTip(Pic_Status_GZ_Update, LG_Res_Updated(LG_Sel))
            L_ATNSYNC.Enabled = False
            L_Consos_NbGZ.Visible = False
        Else
            Panel_TVRESVide.Visible = False
            L_ATNSYNC.Enabled = True
            L_Consos_NbGZ.Visible = True
        End If


        If ResGZ_sel < 0 Then Exit Sub
        ' Reseau_Event_EN is saved and cleared while controls are written, so handlers gated on
        ' it, such as TV_Reseau_AfterSelect, ignore these changes. The saved value is restored at
        ' the end rather than set to True, so a caller that had already cleared it keeps it
        ' cleared.
        Dim COM_Reseau_Event_EN As Boolean = Reseau_Event_EN
        Reseau_Event_EN = False
        L_Title_Reseau.Text = RGZ(ResGZ_sel).Name
        T_Res_Name.Text = RGZ(ResGZ_sel).Name

        'Info Ip Distante
        Aff_Ip_Dist(RGZ(ResGZ_sel).IP_Distante)

        ' Bit 0 of Flags marks remote mode as on. The image chosen here is replaced below when the
        ' remote IP is 0.0.0.0.
        If (RGZ(ResGZ_sel).Flags And 1) <> 0 Then But_SwitchLanOnOff.Image = My.Resources.s_r_o Else But_SwitchLanOnOff.Image = My.Resources.s_r_off

        'Switch lan Mode distant

        If RGZ(ResGZ_sel).IP_Distante = "0.0.0.0" Then
            But_SwitchLanOnOff.Visible = False
            L_Acces_Distant.Visible = False
            Pic_ModeDistantActif.Visible = False
            RGZ(ResGZ_sel).Flags = RGZ(ResGZ_sel).Flags And &HFFFFFFFE
            But_SwitchLanOnOff.Image = My.Resources.s_r_off
        Else
            But_SwitchLanOnOff.Visible = True
            L_Acces_Distant.Visible = True
            Pic_ModeDistantActif.Visible = False

            ' In this branch, bit 0 only chooses the tooltips and the background image;
            ' Pic_ModeDistantActif stays hidden in both cases.
            If (RGZ(ResGZ_sel).Flags And 1) <> 0 Then
                ToolTip1.SetToolTip(Pic_ModeDistantActif, LG_GZ_IpDistanteSelectionne(LG_Sel))
                ToolTip1.SetToolTip(L_Acces_Distant, LG_GZ_IpDistanteSelectionne(LG_Sel))
                ToolTip1.SetToolTip(But_SwitchLanOnOff, LG_GZ_IpDistanteSelectionne(LG_Sel))
                Pic_ModeDistantActif.BackgroundImage = My.Resources.p_infos_v
            Else
                ToolTip1.SetToolTip(Pic_ModeDistantActif, LG_GZ_IpDistanteNonSelectionne(LG_Sel))
                ToolTip1.SetToolTip(L_Acces_Distant, LG_GZ_IpDistanteNonSelectionne(LG_Sel))
                ToolTip1.SetToolTip(But_SwitchLanOnOff, LG_GZ_IpDistanteNonSelectionne(LG_Sel))

                Pic_ModeDistantActif.BackgroundImage = My.Resources.p_infos_o
            End If

        End If


        Reseau_Event_EN = COM_Reseau_Event_EN
    End Sub

    ''' <summary>
    ''' Writes the selected group's name, IP, port and RF channel into its panel, with
    ''' Reseau_Event_EN suppressed as in Aff_Reseau_Infos. Does nothing unless both a network and a
    ''' group are selected.
    ''' </summary>
    Public Sub Aff_Group_Infos()
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Then Exit Sub
        Dim COM_Reseau_Event_EN As Boolean = Reseau_Event_EN
        Reseau_Event_EN = False
        L_Title_Group.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Name
        T_GroupName.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Name
        L_IP_GZ_Value.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).IP
        L_Port_Value.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Port
        L_RFChannel_Value.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_Canal.ToString()
        Reseau_Event_EN = COM_Reseau_Event_EN
    End Sub

End Class
