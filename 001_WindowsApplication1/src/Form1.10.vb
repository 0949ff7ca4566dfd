' Adds and deletes groups in the network record RGZ(ResGZ_sel), keeping its Groups array and the
' matching branch of the TV_Reseau tree in the same order. Add_GZ_Group writes a new group with
' one default Priz entry at index Groups_Count, adds group and master nodes to the tree, selects
' the group, and only then increments Groups_Count. Del_GZ_Group asks for confirmation, shifts
' later groups down over the selected one and removes its tree node by the same index. The button
' and menu handlers call these routines and then CheckIfNewInstall, and both routines set
' Req_Rebuild_TV_conso.
Imports System.Resources
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Groups_Count is the index of the new slot until the end: with 3 groups, the group is written
    ''' at index 3 and the count becomes 4 only after the tree and the selection are updated.
    ''' </summary>
    Sub Add_GZ_Group()
        Dim n As DateTime
        Dim epoch As DateTime
        Dim temps As TimeSpan
        Dim new_id As UInt32
        Dim tstart, tend, thour As Date

        ' Held False while the array and tree are half built, and set back to True only once the
        ' new group and its nodes exist.
        Reseau_Event_EN = False
        ' Preserve keeps the existing groups, and the upper bound Groups_Count adds exactly one
        ' slot at the end.
        ReDim Preserve RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count)
        RGZ = RGZ
        'attention seulement change la valeur entre parenthese !
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz_Count = 1            ' 1 priz par defaut dans un groupe
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).IP = "0.0.0.0"                '  .IP = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Port = 10000
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).RF_Canal = Generate_RF_Channel()
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).RF_ID = Generate_RF_ID()
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Modified = True

        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Name = LG_New_Group_Name(LG_Sel)
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Nb_Location = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Report1_Index15mn = 1   '6=30min*(6) 1=15min*(1) pour 4eme report 
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Report2_Index15mn = 4   '6=30min*(6) 1=15min*(1) pour 4eme report 
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Param_Flags = 0    '   pour eviter les fugitifs
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Accessory_Count = 0
        ' An upper bound of 0 gives exactly one Priz entry, matching Priz_Count = 1, so the
        ' Priz(0) fields below fill the group's only member.
        ReDim Preserve RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0)  '1 GZ par defaut dans un groupe


        ' An upper bound of 158 gives 159 Calendar_Update elements.
        ReDim Preserve RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Calendar_Update(158)
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Calendar_Group = "#"
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Calendar_Name = "#"
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Calendar_Params = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Category1 = "#"
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Category2 = "#"
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Category3 = "#"
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Category4 = "#"
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Category5 = "#"
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).MAC = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Name = LG_GZ_Master(LG_Sel)
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Location_Index = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Report_Time1_Default = True
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Report_Time1 = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Report_Time2_Default = True
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Report_Time2 = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Param1 = 1   'Widget off
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).GZ_Mode = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Default_Status = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).RepeaterRF1_ind = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).RepeaterRF2_ind = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Str_Free1 = "#"
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).ID_Firmware = "#"
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Hi_Firmware = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Lo_Firmware = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Type = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Location_Index = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Require_Upload_Calendar = True
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Require_Upload_Cfg = True
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Require_Upload_InfoGZ = True
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Calendar_Start_Date = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Triphase_Coil_Type = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Triphase_Phase_Mode = 0


        ' Unic_ID is the whole number of seconds from 1970-01-01 UTC to now, because
        ' Convert.ToUInt32 rounds TotalSeconds to the nearest integer.
        n = DateTime.UtcNow
        epoch = New DateTime(1970, 1, 1, 0, 0, 0)
        temps = n - epoch
        new_id = Convert.ToUInt32(temps.TotalSeconds)
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Unic_ID = new_id
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Conso_Count = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Accessory_Button1_MAC = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Accessory_Button2_MAC = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Accessory_Button3_MAC = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Accessory_Button4_MAC = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Accessory_Button5_MAC = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Accessory_Button_Config = 0
        ' Each combo box is reset to index 0 beside the field it shows, so the form matches the
        ' zeroed accessory settings.
        CB_Accessory_Button_Config.SelectedIndex = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Accessory_Temperature_MAC = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Accessory_Temperature_Hysteresis = 1
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Accessory_Temperature_Seuil_Haut = 22
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Accessory_Temperature_Seuil_Bas = 15
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Accessory_Temperature_Config_Seuil_Haut = 0
        CB_Accessory_Temp_High_Config.SelectedIndex = 0
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Accessory_Temperature_Config_Seuil_Bas = 0
        CB_Accessory_Temp_Low_Config.SelectedIndex = 0
        ' Conso_Last_GZDate counts 15-minute periods from 2001-01-01 to the start of the current
        ' local hour, and one period is 900 s × 10,000,000 ticks. Because thour falls on the hour,
        ' the result is a multiple of 4: 25 hours after tstart gives 100.
        tstart = New DateTime(2001, 1, 1)
        tend = DateTime.Now
        thour = New DateTime(tend.Year, tend.Month, tend.Day, tend.Hour, 0, 0, 0)
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Conso_Last_GZDate = (thour.Ticks - tstart.Ticks) / (900 * 10000000L)
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Conso_Alerte_En = False
        RGZ(ResGZ_sel).Groups(RGZ(ResGZ_sel).Groups_Count).Priz(0).Conso_Alerte_kWh = 1

        ' Create a TreeNode. 
        Dim NewGroupNode As New TreeNode(LG_New_Group_Name(LG_Sel))


        ' Usually, an element is added to the selected node.
        ' Please note that the collection is zero-based.
        TV_Reseau.Nodes(ResGZ_sel).Nodes.Add(NewGroupNode)
        'mettre a jour le tree view avec le 1er Priz de maitre du nouveau groupe 


        Dim NewMaitreNode As New TreeNode

        ' Nodes.Add returns the created node, and that node is the master node under the new
        ' group, mirroring Priz(0).
        NewMaitreNode = NewGroupNode.Nodes.Add(LG_GZ_Master(LG_Sel))

        ' Selection is set to the new index before the count grows, so Select_GZ_list_GZ_On_Group
        ' runs while Groups_Count still excludes the new group.
        GroupGZ_sel = RGZ(ResGZ_sel).Groups_Count
        GZ_sel = 0
        Select_GZ_list_GZ_On_Group()


        ' The increment comes last, and from here on the new group counts as a member of the
        ' network.
        RGZ(ResGZ_sel).Groups_Count = RGZ(ResGZ_sel).Groups_Count + 1
        TV_Reseau_Set_Pictos()
        Set_Buttons_GZ_TreeView()

        TV_Reseau.Select()   'pas le dernier choix car deja membre du Group de groupepreference


        Reseau_Event_EN = True
        Req_Rebuild_TV_conso = True

        ' A height of 44 marks the collapsed layout. Expanding to 120 adds 76 pixels, and
        ' Panel_GZ_Properties loses the same 76, so the two panels together keep their height.
        If Panel_GZ_Group_Properties.Height = 44 Then           ' Mode compressé
            Panel_GZ_Group_Properties.Height = 120
            But_Group_Params_Plus.Image = My.Resources.p_fleche_accordeon_t_g
            Panel_GZ_Properties.Height -= 76
        End If
        ' The properties panel is restacked 3 pixels below the group panel, whether or not it was
        ' expanded.
        Panel_GZ_Properties.Top = Panel_GZ_Group_Properties.Top + Panel_GZ_Group_Properties.Height + 3
        ' Focus moves to the name box with its default text selected, so typing replaces
        ' LG_New_Group_Name at once.
        T_GroupName.Focus()
        T_GroupName.SelectAll()
    End Sub

    ''' <summary>
    ''' The button and the context menu run the same sequence, with CheckIfNewInstall after the
    ''' change.
    ''' </summary>
    Private Sub But_Del_GZ_Group_Click(sender As Object, e As EventArgs) Handles But_Sup_Groupe.Click
        Del_GZ_Group()
        CheckIfNewInstall()   ' pour les deux
    End Sub

    Private Sub SupprimerLeGroupeToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SupprimerLeGroupeToolStripMenuItem1.Click
        Del_GZ_Group()
        CheckIfNewInstall()   ' pour les deux
    End Sub

    ''' <summary>
    ''' Deletes the group at GroupGZ_sel in the selected network, and the call exits at once when
    ''' the network has no groups.
    ''' </summary>
    Sub Del_GZ_Group()
        Dim result As DialogResult
        Dim i As Integer


        'minima 1 groupe par reseau
        If RGZ(ResGZ_sel).Groups_Count = 0 Then Exit Sub

        'confirmation demandée si tous les GZ dans le group 
        'sont hors ligne -> Del total 
        'sinon option peut etr choisi de ne supprimmer que 
        'ceux hors ligne... pas encore possible 
        '-> QUE les supprimmer tous si pas avertissement
        result = MsgBox(LG_Req_Del_Group(LG_Sel), MsgBoxStyle.Exclamation + vbYesNo + vbDefaultButton2, LG_Req_Del_Group_Title(LG_Sel))
        ' Nothing changes unless the user answers Yes, and No is the default button.
        If result = vbYes Then

            ' Later groups are copied down one place. With 4 groups, deleting index 1 copies 2→1
            ' and 3→2. The array is not resized, and index 3 lies past the new count.
            If RGZ(ResGZ_sel).Groups_Count > 1 Then
                If GroupGZ_sel < RGZ(ResGZ_sel).Groups_Count - 1 Then
                    For i = GroupGZ_sel To RGZ(ResGZ_sel).Groups_Count - 2
                        RGZ(ResGZ_sel).Groups(i) = RGZ(ResGZ_sel).Groups(i + 1)
                    Next
                End If
            End If
            ' With a single group, the shift is skipped and the count simply drops to 0.
            RGZ(ResGZ_sel).Groups_Count = RGZ(ResGZ_sel).Groups_Count - 1
            ' The tree node is removed by the same index as the array entry, which relies on the
            ' tree order matching the Groups order.
            TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Remove()
            ' When the last group is deleted, the selection becomes -1. With 4 groups, deleting
            ' index 3 leaves a count of 3, and 3 >= 3 clears the selection.
            If GroupGZ_sel >= RGZ(ResGZ_sel).Groups_Count Then GroupGZ_sel = -1
            Req_Rebuild_TV_conso = True
            Set_Buttons_GZ_TreeView()
            Control_Date_Consommations()
        End If
    End Sub

    ''' <summary>
    ''' Both this button and the menu item add a Priz through Add_Priz, followed by
    ''' CheckIfNewInstall.
    ''' </summary>
    Private Sub But_Add_Priz_Click(sender As Object, e As EventArgs) Handles But_Add_Priz.Click
        Add_Priz()
        CheckIfNewInstall()   ' pour les deux
    End Sub

    Private Sub AjouterUneSelviVikEsclaveToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AjouterUneSelviVikEsclaveToolStripMenu.Click
        Add_Priz()
        CheckIfNewInstall()   ' pour les deux
    End Sub

End Class
