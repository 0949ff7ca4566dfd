' Reorders and edits entries of the network tree on the main form, all keyed by the shared
' selection fields ResGZ_sel, GroupGZ_sel, GZ_sel and LocGZ_Sel. The up and down buttons move the
' selected entry past the nearest entry with the same Location_Index by swapping two slots of
' RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz, then swap every repeater index that pointed at either
' slot. After a swap they refresh the list, raise the rebuild and upload flags, and replay the
' tree's layout to reselect the moved entry in TV_Reseau. A checkbox toggles the value-4 bit of
' the entry's Param1, a combo copies its text into Prefs_Monnaie, and Controle_Energy_Type fills
' in energy types for networks whose EnrgeyType1 is 255.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '******************* RESEAU MULTi GROUPES ************************

    Private Sub But_TVRes_Up_Click(sender As System.Object, e As System.EventArgs) Handles But_TVRes_Up.Click
        '******** MULTI-GROUP **********
        If GZ_sel < 1 Then
            GoTo Sel_TV
        End If
        ' Index 1 cannot move up because the only slot above it is the master at index 0; such
        ' cases skip straight to refocusing the tree.
        If GZ_sel <= 1 Then
            GoTo Sel_TV
        End If

        Dim Switched As Boolean = False
        Dim idx As Integer
        Dim PrizTemp As Str_priz
        ' Ends up holding the moved entry's new index, which the tree walk below matches to find
        ' the node to select.
        Dim FirstChildSelIdx As Integer

        If LocGZ_Sel = 0 Then
            ' Searches upward for the nearest entry that also has no location and swaps with it.
            ' If none is found nothing changes. Like the located branch, it stops at 1: the master
            ' at index 0 never moves.
            For idx = GZ_sel - 1 To 1 Step -1
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(idx).Location_Index = 0 Then
                    '************* Switch entries ***********
                    PrizTemp = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(idx)
                    ' The slot at idx is saved in PrizTemp before it is overwritten, so the two
                    ' whole Str_priz values trade places.
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(idx) = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel)
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel) = PrizTemp
                    FirstChildSelIdx = idx
                    Switched = True
                    '********* Change RepeaterRF1_ind and Repeater_RF2_ind if needed ****************
                    For I As Integer = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                        ' The entries at idx and GZ_sel have traded slots, so every repeater
                        ' reference in the group is swapped to match. For example, moving entry 3
                        ' up to 2 turns a RepeaterRF1_ind of 3 into 2 and one of 2 into 3. The
                        ' ElseIf keeps a value just changed from GZ_sel to idx from being flipped
                        ' back in the same pass.
                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = GZ_sel Then
                            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = idx
                        ElseIf RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = idx Then
                            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = GZ_sel
                        End If
                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = GZ_sel Then
                            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = idx
                        ElseIf RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = idx Then
                            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = GZ_sel
                        End If
                    Next
                    '********************************************************************************************
                    Exit For
                End If
            Next
        Else
            ' Entries of other locations in between are skipped. For example, GZ_sel 6 at location
            ' 2, with index 5 at location 1 and index 4 at location 2, swaps with 4. If no earlier
            ' entry shares the location, nothing changes.
            For idx = GZ_sel - 1 To 1 Step -1
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(idx).Location_Index = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Location_Index Then
                    '************* Switch entries ***********
                    PrizTemp = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(idx)
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(idx) = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel)
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel) = PrizTemp
                    FirstChildSelIdx = idx
                    Switched = True
                    '********* Change RepeaterRF1_ind and Repeater_RF2_ind if needed ****************
                    For I As Integer = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = GZ_sel Then
                            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = idx
                        ElseIf RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = idx Then
                            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = GZ_sel
                        End If
                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = GZ_sel Then
                            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = idx
                        ElseIf RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = idx Then
                            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = GZ_sel
                        End If
                    Next
                    '********************************************************************************************
                    Exit For
                End If
            Next
        End If

        ' The refresh, the flags and the reselection run only when a swap happened; otherwise the
        ' handler just refocuses the tree.
        If Switched = True Then
            Refresh_GZ_list_GZ_On_Group()
            Req_Rebuild_TV_conso = True
            ' The group's order has changed, so the upload flag is raised on its master entry at
            ' index 0.
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
            TV_Reseau_Set_Pictos()
            '********* Sel Node *************
            Dim TV_Loc_idx As Integer = -1
            Dim TV_Prod_idx As Integer = -1
            ' Replays the tree layout to find the moved entry's node. Pass 0 puts each unlocated
            ' entry directly under the group node, counting them in TV_Loc_idx. Each later pass
            ' adds one location node after those entries and counts its children in TV_Prod_idx.
            ' Example: Priz 0 and 1 at location 0, Priz 2 and 3 at location 1, Nb_Location 1. Priz
            ' 1 is group child 1, and Priz 3 is Nodes(2).Nodes(1).
            For TV_LocIdx As Integer = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location
                If TV_LocIdx > 0 Then
                    TV_Loc_idx += 1
                    TV_Prod_idx = -1
                End If
                For TV_PrizIdx As Integer = 0 To (RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1)
                    ' The Or test also counts entries whose Location_Index is above Nb_Location,
                    ' both in pass 0 and again in every later pass.
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(TV_PrizIdx).Location_Index = TV_LocIdx Or RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(TV_PrizIdx).Location_Index > RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location Then
                        TV_Prod_idx += 1
                        If TV_LocIdx = 0 Then
                            TV_Loc_idx += 1
                            If TV_PrizIdx = FirstChildSelIdx Then
                                ' In pass 0 the entry is a direct child of the group node at
                                ' position TV_Loc_idx.
                                TV_Reseau.SelectedNode = TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Nodes(TV_Loc_idx)
                                GoTo Sel_TV
                            Else
                                Continue For
                            End If
                        Else
                            If TV_PrizIdx = FirstChildSelIdx Then
                                ' Under a location, TV_Loc_idx is the location node's position and
                                ' TV_Prod_idx is the entry's position among that node's children.
                                TV_Reseau.SelectedNode = TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Nodes(TV_Loc_idx).Nodes(TV_Prod_idx)
                                GoTo Sel_TV
                            Else
                                Continue For
                            End If
                        End If
                    End If
                Next
            Next
        End If
' Every path ends here, including the early exits, and gives TV_Reseau the keyboard focus.
Sel_TV:
        TV_Reseau.Select()
    End Sub

    Private Sub But_TVRes_Down_Click(sender As System.Object, e As System.EventArgs) Handles But_TVRes_Down.Click
        '********* MULTI GROUPE ***************
        If GZ_sel < 1 Then
            GoTo Sel_TV
        End If
        ' The master at index 0 never moves down, and a GZ_sel at or beyond Priz_Count is outside
        ' the group's entries.
        If GZ_sel >= RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count Then
            GoTo Sel_TV
        End If

        Dim Switched As Boolean = False
        Dim idx As Integer
        Dim PrizTemp As Str_priz
        Dim FirstChildSelIdx As Integer

        If LocGZ_Sel = 0 Then
            If GZ_sel > 0 Then
                ' Mirrors the upward search: finds the first later entry that also has no
                ' location, up to Priz_Count - 1; with no match nothing changes.
                For idx = GZ_sel + 1 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(idx).Location_Index = 0 Then
                        FirstChildSelIdx = idx
                        '************* Switch entries ***********
                        PrizTemp = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(idx)
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(idx) = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel)
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel) = PrizTemp
                        Switched = True
                        '********* Change RepeaterRF1_ind and Repeater_RF2_ind if needed ****************
                        For I As Integer = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = GZ_sel Then
                                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = idx
                            ElseIf RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = idx Then
                                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = GZ_sel
                            End If
                            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = GZ_sel Then
                                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = idx
                            ElseIf RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = idx Then
                                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = GZ_sel
                            End If
                        Next
                        '********************************************************************************************
                        Exit For
                    End If
                Next
            End If
        Else
            ' Finds the first later entry sharing the selected entry's Location_Index, passing
            ' over entries of other locations between them.
            For idx = GZ_sel + 1 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(idx).Location_Index = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Location_Index Then
                    ' Recorded before the swap because idx is where the selected entry will land.
                    FirstChildSelIdx = idx
                    '************* Switch entries ***********
                    PrizTemp = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(idx)
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(idx) = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel)
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel) = PrizTemp
                    Switched = True
                    '********* Change RepeaterRF1_ind and Repeater_RF2_ind if needed ****************
                    For I As Integer = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                        ' Same repeater remap as the up handler: references to GZ_sel and idx
                        ' trade values so they follow the swapped entries.
                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = GZ_sel Then
                            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = idx
                        ElseIf RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = idx Then
                            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF1_ind = GZ_sel
                        End If
                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = GZ_sel Then
                            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = idx
                        ElseIf RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = idx Then
                            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(I).RepeaterRF2_ind = GZ_sel
                        End If
                    Next
                    '********************************************************************************************
                    Exit For
                End If
            Next
        End If

        If Switched = True Then
            Refresh_GZ_list_GZ_On_Group()
            Req_Rebuild_TV_conso = True
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
            TV_Reseau_Set_Pictos()
            '********** Sel Node ***********
            Dim TV_Loc_idx As Integer = -1
            Dim TV_Prod_idx As Integer = -1
            ' Same layout replay as the up handler, here locating the entry's new lower slot.
            For TV_LocIdx As Integer = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location
                If TV_LocIdx > 0 Then
                    TV_Loc_idx += 1
                    TV_Prod_idx = -1
                End If
                For TV_PrizIdx As Integer = 0 To (RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1)
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(TV_PrizIdx).Location_Index = TV_LocIdx Or RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(TV_PrizIdx).Location_Index > RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location Then
                        TV_Prod_idx += 1
                        If TV_LocIdx = 0 Then
                            TV_Loc_idx += 1
                            If TV_PrizIdx = FirstChildSelIdx Then
                                TV_Reseau.SelectedNode = TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Nodes(TV_Loc_idx)
                                GoTo Sel_TV
                            Else
                                Continue For
                            End If
                        Else
                            If TV_PrizIdx = FirstChildSelIdx Then
                                TV_Reseau.SelectedNode = TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Nodes(TV_Loc_idx).Nodes(TV_Prod_idx)
                                GoTo Sel_TV
                            Else
                                Continue For
                            End If
                        End If
                    End If
                Next
            Next
        End If
Sel_TV:
        TV_Reseau.Select()
    End Sub

    Private Sub Check_DRA_Effacement_CheckedChanged(sender As Object, e As EventArgs) Handles Check_DRA_Effacement.CheckedChanged
        ' Any negative selection index exits before RGZ is indexed.
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then
            Exit Sub
        End If
        ' While Reseau_Event_EN is False, checkbox changes are not written back to Param1, so
        ' setting the box from code at those times leaves the data alone.
        If Not Reseau_Event_EN Then
            Exit Sub
        End If

        ' Only the value-4 bit of Param1 follows the checkbox; the other bits keep their values.
        If Check_DRA_Effacement.Checked Then
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 Or 4
        Else
            ' As an Integer, &HFFFFFFFB is every bit except the value-4 bit, so the And clears
            ' just that bit. For example, 7 becomes 3.
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 And &HFFFFFFFB
        End If
    End Sub

    Private Sub CB_Monnaie_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Monnaie.SelectedIndexChanged
        ' The combo's displayed text is stored as-is in Prefs_Monnaie.
        Prefs_Monnaie = CB_Monnaie.Text
    End Sub

    ''' <summary>
    ''' Goes through every network in RGZ and, for each whose EnrgeyType1 is 255, takes two combo
    ''' indexes from Form_Set_Energy_Type and maps them to EnrgeyType1 and EnrgeyType2. The loop
    ''' variable indexes networks, not locations. Once the dialog's repeat checkbox is ticked, later
    ''' networks reuse the last answers without showing the dialog.
    ''' </summary>
    Public Sub Controle_Energy_Type()
        If RGZ_Count = 0 Then
            Exit Sub
        End If

        ' Start at 5, so if the repeat box is already ticked before any dialog, EnrgeyType1 stays
        ' 255 and EnrgeyType2 becomes 255.
        Dim idx1 As Integer = 5
        Dim idx2 As Integer = 5

        For TV_LocIdx As Integer = 0 To RGZ_Count - 1
            If RGZ(TV_LocIdx).EnrgeyType1 = 255 Then
                ' With the repeat box ticked, idx1 and idx2 keep the answers from the last dialog
                ' shown in this call. For example, picking 1 and 2 and ticking the box gives each
                ' later 255 network &H4 and 2.
                If Not Form_Set_Energy_Type.Check_Repeat_Settings.Checked Then
                    Form_Set_Energy_Type.L_NetworkName.Text = Langue.LG_Sel_EnergyType_Network(Langue.LG_Sel) & RGZ(TV_LocIdx).Name
                    Form_Set_Energy_Type.ShowDialog()
                    idx1 = Form_Set_Energy_Type.CB_Res_Energy1.SelectedIndex
                    idx2 = Form_Set_Energy_Type.CB_Res_Energy2.SelectedIndex
                End If

                ' Index 0 gives 0 and index 1 gives &H4; any other index, such as -1 with no
                ' selection or the default 5, leaves EnrgeyType1 at 255.
                Select Case idx1
                    Case 0
                        RGZ(TV_LocIdx).EnrgeyType1 = 0
                    Case 1
                        RGZ(TV_LocIdx).EnrgeyType1 = &H4
                    Case Else
                End Select
                ' Indexes 0 to 4 map to the same values and 5 maps to 255; any other index leaves
                ' EnrgeyType2 unchanged.
                Select Case idx2
                    Case 0
                        RGZ(TV_LocIdx).EnrgeyType2 = 0
                    Case 1
                        RGZ(TV_LocIdx).EnrgeyType2 = 1
                    Case 2
                        RGZ(TV_LocIdx).EnrgeyType2 = 2
                    Case 3
                        RGZ(TV_LocIdx).EnrgeyType2 = 3
                    Case 4
                        RGZ(TV_LocIdx).EnrgeyType2 = 4
                    Case 5
                        RGZ(TV_LocIdx).EnrgeyType2 = 255
                    Case Else
                End Select
            End If
        Next
    End Sub
End Class
