' Adds and removes modules in the selected group of the selected network and keeps the network
' TreeView in step with the RGZ array. Add_Priz appends a module with default settings at index
' Priz_Count. Del_Priz shifts later entries down and renumbers repeater references. Both then
' rebuild the group's nodes through create_GZ_list_GZ_On_Group. ResGZ_sel, GroupGZ_sel, GZ_sel and
' LocGZ_Sel are selection state shared by these methods, and Reseau_Event_EN gates tree-driven
' updates while nodes are being rebuilt. The build, refresh and select methods walk the modules in
' the same order, so a node's position can be recomputed from the data alone.
Imports System.IO.Ports
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Tree-View Process"

#End Region 'Tree-View Process'

#Region "TreeView Resau Click Event"

#End Region 'TreeView Resau Click Event'

#Region "TreeView Resau Label Edit"

#End Region 'TreeView Resau Label Edit'

#Region "TreeView TD Label Edit"

#End Region 'TreeView TD Label Edit'

#Region "Specifique Du Trame 71 init"

    ''' <summary>
    ''' Appends a module to the selected group and makes it the selection. Tree events are turned
    ''' off before anything changes and stay off until the tree is rebuilt and the new node
    ''' selected, so code gated by Reseau_Event_EN does not act on a half-filled entry.
    ''' create_GZ_list_GZ_On_Group restores the flag value it found, which is still False here.
    ''' </summary>
    Public Sub Add_Priz()

        Dim Location As Integer
        Dim unic_id_DateTime As DateTime
        Dim unic_id_DateTime_Ref As DateTime
        Dim unict_id_long As UInt32


        'Cherche si déjà une Location 0
        'Si l'utilisateur clique à la verticale du priz, GZ_loc=-1, sauf si c'est la location 0 qui est sélectionnée ou si ce sont les dernieres qui sont sélectionné (plus haut que priz_count)   
        Reseau_Event_EN = False

        ' The new module takes the location of the current selection. A value of -1 means nothing
        ' usable was picked, so it falls back to location 0, the group's top level.
        If LocGZ_Sel >= 0 Then
            Location = LocGZ_Sel
        Else
            Location = 0

        End If

        'En cas de souris trop basse ou trop haute, LocGZ_Sel est egal à -1, c'est pour ca qu'+on le corrige apres le calcul precedent

        GZ_sel = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count

        ' GZ_sel becomes the index just past the last module (the old Priz_Count), and the array
        ' grows by one to hold it. Priz_Count itself is only increased after every field is set.
        ReDim Preserve RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel)

        ' Calendar_Update gets indexes 0 to 158.
        ReDim Preserve RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Update(158)

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Group = "#"
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Name = "#"
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Params = 0

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category1 = "#"
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category2 = "#"
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category3 = "#"
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category4 = "#"
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category5 = "#"

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).MAC = 0
        ' The default name is LG_GZ_Slave at index LG_Sel. At the end, focus goes to the name box
        ' so it can be changed.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Name = LG_GZ_Slave(LG_Sel)
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time1_Default = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time1 = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time2_Default = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time2 = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 = 1
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).GZ_Mode = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Default_Status = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF2_ind = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Str_Free1 = "#"
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).ID_Firmware = "#"
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Hi_Firmware = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Lo_Firmware = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = 1
        ' Location_Index ties the module to a node. 0 puts it directly under the group, and n puts
        ' it under the location node built from Location(n - 1).
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Location_Index = Location
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Calendar = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Cfg = True
        ' This flags entry 0, not the new entry. Del_Priz sets the same flag on entry 0 after a
        ' removal.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Start_Date = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Order_Num = Generate_Num_Order(ResGZ_sel, GroupGZ_sel)

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Triphase_Coil_Type = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Triphase_Phase_Mode = 0

        unic_id_DateTime = DateTime.UtcNow
        unic_id_DateTime_Ref = New DateTime(1970, 1, 1, 0, 0, 0)

        ' Whole seconds since 1970-01-01 UTC. Convert.ToUInt32 rounds the fractional seconds of
        ' the Double to the nearest integer.
        unict_id_long = Convert.ToUInt32(unic_id_DateTime.Subtract(unic_id_DateTime_Ref).TotalSeconds)

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Unic_ID = unict_id_long

        'Conso data...
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Conso_Count = 0

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button1_MAC = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button2_MAC = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button3_MAC = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button4_MAC = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button5_MAC = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button_Config = 0

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_MAC = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Hysteresis = 1
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Haut = 22
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Bas = 15
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Config_Seuil_Haut = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Config_Seuil_Bas = 0

        Dim date_ref As New Date(2001, 1, 1)
        Dim date_now As New Date
        Dim tmp1 As New Date

        date_now = DateTime.Now
        ' Current local time truncated to the start of the hour, e.g. 14:37:52 becomes 14:00:00.
        tmp1 = New Date(date_now.Year, date_now.Month, date_now.Day, date_now.Hour, 0, 0, 0)

        ' Ticks are 100 ns, so 9,000,000,000 ticks is 900 s, and the value counts quarter-hours
        ' since 2001-01-01 00:00. Because tmp1 is on the hour it is always a multiple of 4, e.g.
        ' 2001-01-01 01:00 gives 36,000,000,000 / 9,000,000,000 = 4.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Conso_Last_GZDate = (tmp1.Ticks - date_ref.Ticks) / 9000000000

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Conso_Alerte_En = False
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Conso_Alerte_kWh = 1 'à 10W, 24h, 1jour

        'End Add TD 
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count += 1

        ' Rebuilds the group's nodes with the new module counted, then selects its node.
        ' Select_GZ_list_GZ_On_Group also recomputes LocGZ_Sel from the data.
        create_GZ_list_GZ_On_Group()
        Select_GZ_list_GZ_On_Group()

        Req_Rebuild_TV_conso = True

        Set_Buttons_GZ_TreeView()
        TV_Reseau.Select()
        ' Events come back on only after the selection is in place. Focus then moves to the name
        ' box with its text selected, ready for renaming.
        Reseau_Event_EN = True
        T_GZ_Name.Focus()
        T_GZ_Name.SelectAll()


    End Sub

#End Region 'Specifique Du Trame 71 init'


#Region "Detection Des Trames Sur Changement Dans Arbre Reseau"

    ''' <summary>
    ''' Both delete commands call Del_Priz and then CheckIfNewInstall. CheckIfNewInstall runs even
    ''' when the deletion was refused or cancelled.
    ''' </summary>
    Private Sub But_Del_Priz_Click(sender As Object, e As EventArgs) Handles But_Sup_Module.Click

        Del_Priz()
        CheckIfNewInstall()

    End Sub

    Private Sub SupprimerLaSelviVikToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SupprimerLaSelviVikToolStripMenuItem1.Click

        Del_Priz()
        CheckIfNewInstall()

    End Sub

    ''' <summary>
    ''' Removes the selected module GZ_sel from the selected group after confirmation. A group with
    ''' fewer than two modules is left untouched, and No is the dialog's default button.
    ''' </summary>
    Public Sub Del_Priz()

        Dim i, a, b, c As Integer

        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count < 2 Then Exit Sub

        If MsgBox(LG_Req_Del_Priz(LG_Sel), MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, LG_Req_Del_Priz_Title(LG_Sel)) = MsgBoxResult.Yes Then

            'Vérification si c'est un relais pour un autre GZ, et si on l'efface...
            If GZ_sel > 0 Then
                ' Runs only when the selected module is not entry 0. If another module uses it as
                ' RF repeater 1 or 2, a second confirmation is asked. No aborts the whole deletion
                ' with nothing changed, and Yes resets every such reference to 0. Once they are
                ' cleared no reference remains, so the question is asked at most once.
                For a = 1 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(a).RepeaterRF1_ind = GZ_sel Or RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(a).RepeaterRF2_ind = GZ_sel Then
                        If MsgBox(LG_Req_Del_Priz_Relais(LG_Sel), MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, LG_Req_Del_Priz_Title(LG_Sel)) = MsgBoxResult.Yes Then
                            'Effacement du relais GZ chez tous les autres GZ  
                            For b = 1 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(b).RepeaterRF1_ind = GZ_sel Then RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(b).RepeaterRF1_ind = 0
                                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(b).RepeaterRF2_ind = GZ_sel Then RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(b).RepeaterRF2_ind = 0
                            Next
                        Else
                            Exit Sub
                        End If
                    End If
                Next
            End If

            'Effacement de la ligne dans la Struct

            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 1 Then
                ' Closes the gap by moving each later entry down one slot. When the last entry is
                ' deleted nothing moves, and the decrement of Priz_Count below drops it.
                If GZ_sel < RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1 Then      ' Sauf si dernier
                    For i = GZ_sel To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 2
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i) = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i + 1)
                    Next
                End If

                'Rectification des indices des relais pour les autres GZ
                For c = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 2
                    ' Entries above GZ_sel moved down one place, so repeater indices that pointed
                    ' above it are lowered to match. Example: deleting entry 2 of 5, a module
                    ' whose RF1 repeater was 4 now points to 3. When GZ_sel > 0, references to 2
                    ' itself were already reset to 0 above.
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(c).RepeaterRF1_ind > GZ_sel AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(c).RepeaterRF1_ind > 0 Then RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(c).RepeaterRF1_ind -= 1
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(c).RepeaterRF2_ind > GZ_sel AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(c).RepeaterRF2_ind > 0 Then RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(c).RepeaterRF2_ind -= 1
                Next
            End If

            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
            ' The count drops only after the shift and renumbering, which both use the old count
            ' as their bound.
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count -= 1
            create_GZ_list_GZ_On_Group()
            ' Afterwards no module is selected: the group node becomes the selection and the
            ' module property panel is hidden.
            GZ_sel = -1

            'Selection du Groupe
            TV_Reseau.SelectedNode = TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel)
            TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Expand()

            Panel_GZ_Properties.Visible = False


            TV_Reseau_Set_Pictos()
            Set_Buttons_GZ_TreeView()

            Req_Rebuild_TV_conso = True
            Control_Date_Consommations()

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds every child node of the selected group from RGZ. Modules with Location_Index 0 go
    ''' directly under the group first. Then each location 1..Nb_Location gets a node with image 4
    ''' that holds its modules. A module whose Location_Index exceeds Nb_Location matches on every
    ''' pass, so it appears at the top level and again under each location node. Image 2 marks entry
    ''' 0 and image 3 the others.
    ''' </summary>
    Public Sub create_GZ_list_GZ_On_Group()

        Dim i, k, loca As Integer
        Dim Node_Loca, Node_Enf As TreeNode

        ' Both tree event flags are off during the rebuild. Reseau_Event_EN is put back to the
        ' value it had rather than forced to True, so a caller that turned it off keeps it off.
        TV_Reseau_Deployement_Event_EN = False
        ' Clearing the group's nodes moves the tree's selection; the selection indices must not follow it.
        Dim Evenements As Boolean = Reseau_Event_EN
        Reseau_Event_EN = False

        TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Nodes.Clear()
        ' k is the index of the last top-level child added under the group node. Example: two
        ' modules at location 0 take indexes 0 and 1, so the first location node gets k = 2 and
        ' its modules are added to Nodes(2).
        k = -1

        For loca = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location

            If loca > 0 Then
                k += 1
                Node_Loca = New TreeNode(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(loca - 1).Name)
                Node_Loca.ImageIndex = 4
                Node_Loca.SelectedImageIndex = 4
                TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Nodes.Add(Node_Loca)
            End If

            For i = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1

                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index = loca Or RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index > RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location Then    ' On traite seulement s'il correspond à la Loca où si l'index de la loc est suppérieur au nombre de la loc, c'est à dire que le gz est déconnecté

                    Node_Enf = New TreeNode(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Name)

                    If i = 0 Then
                        Node_Enf.ImageIndex = 2
                        Node_Enf.SelectedImageIndex = 2
                    Else
                        Node_Enf.ImageIndex = 3
                        Node_Enf.SelectedImageIndex = 3
                    End If

                    If loca = 0 Then
                        TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Nodes.Add(Node_Enf)
                        k += 1
                    Else
                        TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Nodes(k).Nodes.Add(Node_Enf)
                    End If

                End If

            Next i
            If loca > 0 Then
                ' A location marked Deployed is reopened with all its children.
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(loca - 1).Deployed = True Then TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Nodes(k).ExpandAll()
            End If
        Next loca

        TV_Reseau_Set_Pictos()

        TV_Reseau_Deployement_Event_EN = True
        Reseau_Event_EN = Evenements

    End Sub

    ''' <summary>
    ''' Renames the existing group nodes from the module names without rebuilding them. It walks the
    ''' data in the same order as create_GZ_list_GZ_On_Group, so it assumes the tree was built from
    ''' the same Priz and Location data. It does nothing while tree events are off or no module is
    ''' selected.
    ''' </summary>
    Public Sub Refresh_GZ_list_GZ_On_Group()

        Dim i, loca As Integer
        Dim index_loca_Tree, index_enf_Tree As Integer
        If Reseau_Event_EN = False Then Exit Sub

        If GZ_sel = -1 Then Exit Sub

        ' index_loca_Tree tracks top-level children the same way k does in the build.
        ' index_enf_Tree counts children inside the current location node and restarts at each
        ' location.
        index_loca_Tree = -1
        index_enf_Tree = -1

        For loca = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location

            If loca > 0 Then
                index_loca_Tree += 1
                index_enf_Tree = -1
            End If


            For i = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1

                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index = loca Or RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index > RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location Then    ' On traite seulement s'il correspond à la Loca où si l'index de la loc est suppérieur au nombre de la loc, c'est à dire que le gz est déconnecté

                    If loca = 0 Then
                        index_loca_Tree += 1
                        TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Nodes(index_loca_Tree).Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Name
                    Else
                        index_enf_Tree += 1
                        TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Nodes(index_loca_Tree).Nodes(index_enf_Tree).Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Name
                    End If
                End If
            Next i
        Next loca


    End Sub


    ''' <summary>
    ''' Selects the tree node of module GZ_sel and sets LocGZ_Sel to the location pass where it was
    ''' found, using the same walk as the build. If GZ_sel matches no node, LocGZ_Sel stays -1 and
    ''' the selection is unchanged. A module with Location_Index above Nb_Location matches on every
    ''' pass, so its last copy is selected and LocGZ_Sel ends as Nb_Location.
    ''' </summary>
    Public Sub Select_GZ_list_GZ_On_Group()

        Dim i, k, loca, index_GZ As Integer


        index_GZ = -1
        k = -1

        LocGZ_Sel = -1

        For loca = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location

            If loca > 0 Then
                index_GZ += 1
                k = -1
            End If

            For i = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1

                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index = loca Or RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index > RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location Then
                    If loca = 0 Then
                        index_GZ += 1
                        If GZ_sel = i Then
                            TV_Reseau.SelectedNode = TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Nodes(index_GZ)
                            LocGZ_Sel = loca
                        End If
                    Else
                        k += 1
                        If GZ_sel = i Then
                            TV_Reseau.SelectedNode = TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Nodes(index_GZ).Nodes(k)
                            LocGZ_Sel = loca
                        End If
                    End If
                End If
            Next i
        Next loca

    End Sub

#End Region ' Detection Des Trames Sur Changement Dans Arbre Reseau'

End Class
