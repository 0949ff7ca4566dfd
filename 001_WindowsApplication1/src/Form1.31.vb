' Lets the user assign radio-type accessories of the selected group to five button slots of the
' selected Priz entry, and keeps the window at a fixed size. Make_List_RF_Buttons rebuilds the
' five CB_RF_Button combo boxes from the group picked by ResGZ_sel and GroupGZ_sel. It records, in
' that group's RF_But1_Index to RF_But5_Index arrays, which accessory each list position stands
' for, then stacks and sizes the button panels. Each combo's SelectedIndexChanged handler reads
' that mapping back to store or clear the accessory MAC on Priz(GZ_sel) and to set
' Require_Upload_CfgExt. The handlers then refresh through Aff_GZ_Accessoire_BoutonRF and
' TV_Reseau_Set_Pictos, and they do nothing unless Reseau_Event_EN is True. Because the handlers
' trust the stored mapping, the lists must be rebuilt whenever the selection or the group's
' accessories change.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the five slot lists and then arranges their panels, so a slot that already has an
    ''' accessory shows it as the selected item.
    ''' </summary>
    Sub Make_List_RF_Buttons()
        Dim Acc_index As Integer

        ' Position 0 of every list is the Lg_Aucun entry for LG_Sel, which the handlers treat as
        ' "no accessory"; real accessories start at position 1.
        CB_RF_Button1.Items.Clear()
        CB_RF_Button1.Items.Add(Lg_Aucun(LG_Sel))
        CB_RF_Button2.Items.Clear()
        CB_RF_Button2.Items.Add(Lg_Aucun(LG_Sel))
        CB_RF_Button3.Items.Clear()
        CB_RF_Button3.Items.Add(Lg_Aucun(LG_Sel))
        CB_RF_Button4.Items.Clear()
        CB_RF_Button4.Items.Add(Lg_Aucun(LG_Sel))
        CB_RF_Button5.Items.Clear()
        CB_RF_Button5.Items.Add(Lg_Aucun(LG_Sel))

        ' A value of 0 means no accessory in the group matched the slot's stored MAC, so the list
        ' falls back to position 0. The layout code below also uses a value above 0 as its test
        ' for an assigned slot.
        Dim But1_selindex As Integer = 0
        Dim But2_selindex As Integer = 0
        Dim But3_selindex As Integer = 0
        Dim But4_selindex As Integer = 0
        Dim But5_selindex As Integer = 0

        ' The info picture is visible only when the group has no accessories at all; in that case
        ' every list keeps only its position 0 entry.
        Pic_Info_dispo_Accessoires.Visible = True
        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count > 0 Then
            Pic_Info_dispo_Accessoires.Visible = False


            ' Accessories are visited in group order, so each list keeps that order with the
            ' ineligible ones skipped.
            For Acc_index = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count - 1
                'Selectionne seulement les accessoires RF
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).Type = 1 Or RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).Type = 3 Then

                    ' The accessory is offered to slot 1 only if its MAC is not held by any of the
                    ' other four slots, so one accessory can appear in just one slot's list, or in
                    ' all of them while unassigned.
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button2_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                    AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button3_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                    AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button4_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                    AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button5_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                    Then

                        Dim Acc_Name As String = Form_Accessoires.Get_Accessory_Name(Acc_index)

                        ' The index is written before Add, so list position k maps to
                        ' RF_But1_Index(k - 1). For example, with accessory 0 of Type 2, accessory
                        ' 1 of Type 1 and accessory 2 of Type 3, list 1 ends as none, 1, 2, and
                        ' RF_But1_Index holds 1 then 2.
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But1_Index(CB_RF_Button1.Items.Count - 1) = Acc_index

                        ' Items.Count taken before Add equals the position this name is about to
                        ' get. In the example above, if slot 1 holds accessory 2's MAC,
                        ' But1_selindex becomes 2.
                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button1_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC Then
                            But1_selindex = CB_RF_Button1.Items.Count
                        End If
                        CB_RF_Button1.Items.Add(Acc_Name)

                    End If

                    ' Same test for slot 2: the accessory is skipped if slots 1, 3, 4 or 5 already
                    ' hold its MAC.
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button1_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                   AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button3_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                   AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button4_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                   AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button5_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                   Then

                        Dim Acc_Name As String = Form_Accessoires.Get_Accessory_Name(Acc_index)

                        ' Keeps the same k - 1 offset that Combo_RF_Button2_SelectedIndexChanged
                        ' relies on.
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But2_Index(CB_RF_Button2.Items.Count - 1) = Acc_index

                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button2_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC Then
                            But2_selindex = CB_RF_Button2.Items.Count
                        End If


                        CB_RF_Button2.Items.Add(Acc_Name)

                    End If

                    ' Slot 3 excludes accessories held by slots 1, 2, 4 and 5.
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button1_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                   AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button2_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                   AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button4_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                   AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button5_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                   Then

                        Dim Acc_Name As String = Form_Accessoires.Get_Accessory_Name(Acc_index)

                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But3_Index(CB_RF_Button3.Items.Count - 1) = Acc_index

                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button3_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC Then
                            But3_selindex = CB_RF_Button3.Items.Count
                        End If


                        CB_RF_Button3.Items.Add(Acc_Name)

                    End If

                    ' Slot 4 excludes accessories held by slots 1, 2, 3 and 5.
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button1_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                  AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button2_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                  AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button3_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                  AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button5_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                  Then

                        Dim Acc_Name As String = Form_Accessoires.Get_Accessory_Name(Acc_index)

                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But4_Index(CB_RF_Button4.Items.Count - 1) = Acc_index

                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button4_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC Then
                            But4_selindex = CB_RF_Button4.Items.Count
                        End If


                        CB_RF_Button4.Items.Add(Acc_Name)

                    End If

                    ' Slot 5 excludes accessories held by slots 1 to 4.
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button1_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button2_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button3_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button4_MAC <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC _
                Then

                        Dim Acc_Name As String = Form_Accessoires.Get_Accessory_Name(Acc_index)

                        ' Each slot has its own mapping array, because each list can skip
                        ' different accessories and its positions then differ from the other
                        ' lists.
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But5_Index(CB_RF_Button5.Items.Count - 1) = Acc_index

                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button5_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Acc_index).MAC Then
                            But5_selindex = CB_RF_Button5.Items.Count
                        End If


                        CB_RF_Button5.Items.Add(Acc_Name)

                    End If

                End If

            Next Acc_index


        End If

        ' Clear reset each SelectedIndex to -1, so these assignments raise SelectedIndexChanged.
        ' The handlers return at once unless Reseau_Event_EN is True; otherwise they would store
        ' the MAC again and set Require_Upload_CfgExt.
        CB_RF_Button1.SelectedIndex = But1_selindex
        CB_RF_Button2.SelectedIndex = But2_selindex
        CB_RF_Button3.SelectedIndex = But3_selindex
        CB_RF_Button4.SelectedIndex = But4_selindex
        CB_RF_Button5.SelectedIndex = But5_selindex


        'Gestion de l'affichage des panels
        Dim Index As Integer = 0
        Dim AA As Integer
        Dim H_panel As Integer


        ' Only the first slot without an accessory gets a visible row with its add button. Later
        ' empty slots are collapsed to height 0, so the user sees one way to add at a time.
        Dim First_add_button As Boolean = True

        ' Assigned slots are moved to child positions 0, 1, 2 and so on in slot order, which
        ' stacks them at the top of the flow layout.
        If But1_selindex > 0 Then '1 = index chez L'equipement

            ' Looks for the panel by name among the first five children, because earlier calls may
            ' have reordered them.
            For AA = 0 To 4
                If Panel_FlowLayout1.Controls(AA).Name = "Panel_RF_But1" Then
                    Panel_RF_But1.Height = 36
                    ' SetChildIndex changes the order in which the flow layout places its
                    ' children. Index counts the assigned slots placed so far.
                    Panel_FlowLayout1.Controls.SetChildIndex(Panel_FlowLayout1.Controls(AA), Index)
                    Index = Index + 1
                    ' An assigned slot shows its list, not the add button.
                    But_RF_Button1_add.Visible = False
                    Exit For
                End If
            Next AA

        Else
            ' The first empty slot is not moved. It stays behind the assigned panels, since those
            ' were moved to the front.
            If First_add_button = False Then
                Panel_RF_But1.Height = 0
            Else
                Panel_RF_But1.Height = 36
                But_RF_Button1_add.Visible = True
                First_add_button = False
            End If
        End If

        If But2_selindex > 0 Then '1 = index chez L'equipement

            For AA = 0 To 4
                If Panel_FlowLayout1.Controls(AA).Name = "Panel_RF_But2" Then
                    Panel_RF_But2.Height = 36
                    Panel_FlowLayout1.Controls.SetChildIndex(Panel_FlowLayout1.Controls(AA), Index)
                    Index = Index + 1
                    But_RF_Button2_add.Visible = False
                    Exit For
                End If
            Next AA

        Else
            If First_add_button = False Then
                Panel_RF_But2.Height = 0
            Else
                Panel_RF_But2.Height = 36
                But_RF_Button2_add.Visible = True
                First_add_button = False
            End If
        End If

        If But3_selindex > 0 Then '1 = index chez L'equipement

            For AA = 0 To 4
                If Panel_FlowLayout1.Controls(AA).Name = "Panel_RF_But3" Then
                    Panel_RF_But3.Height = 36
                    Panel_FlowLayout1.Controls.SetChildIndex(Panel_FlowLayout1.Controls(AA), Index)
                    Index = Index + 1
                    But_RF_Button3_add.Visible = False
                    Exit For
                End If
            Next AA

        Else
            If First_add_button = False Then
                Panel_RF_But3.Height = 0
            Else
                Panel_RF_But3.Height = 36
                But_RF_Button3_add.Visible = True
                First_add_button = False
            End If
        End If

        If But4_selindex > 0 Then '1 = index chez L'equipement

            For AA = 0 To 4
                If Panel_FlowLayout1.Controls(AA).Name = "Panel_RF_But4" Then
                    Panel_RF_But4.Height = 36
                    Panel_FlowLayout1.Controls.SetChildIndex(Panel_FlowLayout1.Controls(AA), Index)
                    Index = Index + 1
                    But_RF_Button4_add.Visible = False
                    Exit For
                End If
            Next AA

        Else

            If First_add_button = False Then
                Panel_RF_But4.Height = 0
            Else
                Panel_RF_But4.Height = 36
                But_RF_Button4_add.Visible = True
                First_add_button = False
            End If
        End If

        If But5_selindex > 0 Then '1 = index chez L'equipement

            For AA = 0 To 4
                If Panel_FlowLayout1.Controls(AA).Name = "Panel_RF_But5" Then
                    Panel_RF_But5.Height = 36
                    Panel_FlowLayout1.Controls.SetChildIndex(Panel_FlowLayout1.Controls(AA), Index)
                    Index = Index + 1
                    But_RF_Button5_add.Visible = False
                    Exit For
                End If
            Next AA

        Else

            If First_add_button = False Then
                Panel_RF_But5.Height = 0
            Else

                Panel_RF_But5.Height = 36
                But_RF_Button5_add.Visible = True
                First_add_button = False
            End If
        End If
        ' Adds one row for the visible add panel when at least one slot is empty. With all five
        ' assigned, no add row exists and Index stays 5.
        If Index < 5 Then Index = Index + 1

        ' Every visible row is 36 high, plus 1. For example, with slots 1 and 3 assigned and slot
        ' 2 showing the add button, Index goes 2 to 3 and the height is 109.
        Panel_FlowLayout1.Height = Index * 36 + 1

        ' The outer panel ends 10 below the flow layout, but is never shorter than 110.
        H_panel = Panel_FlowLayout1.Top + Panel_FlowLayout1.Height + 10
        If H_panel < 110 Then H_panel = 110
        Panel_RF_Buttons.Height = H_panel

    End Sub

    ''' <summary>
    ''' Runs when the user picks another entry in slot 1's list, and also when code sets
    ''' SelectedIndex while Reseau_Event_EN is True.
    ''' </summary>
    Private Sub Combo_RF_Button1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_RF_Button1.SelectedIndexChanged
        If Reseau_Event_EN = False Then Exit Sub

        ' Position 0 means removal. Nothing happens if the slot had no MAC stored.
        If CB_RF_Button1.SelectedIndex = 0 Then
            'perte de l'accessoire
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button1_MAC <> 0 Then
                Dim AA As Integer
                ' Asks for confirmation with No as the default button. The returned MsgBoxResult
                ' is kept in an Integer and compared with Yes.
                AA = MsgBox(LG_Req_Disassociate_Accessory(LG_Sel), MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LG_Attention(LG_Sel))
                If AA = MsgBoxResult.Yes Then
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button1_MAC = 0
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True
                End If
                ' The refresh runs after either answer, not only when the MAC was cleared.
                Aff_GZ_Accessoire_BoutonRF()
                TV_Reseau_Set_Pictos()
            End If

        Else
            ' remplace l'accessoire actuel
            Dim myindex As Integer

            ' Position k maps through RF_But1_Index(k - 1), the offset set by
            ' Make_List_RF_Buttons. The list must therefore have been built for the current
            ' ResGZ_sel and GroupGZ_sel, or the wrong accessory is read.
            myindex = RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But1_Index(CB_RF_Button1.SelectedIndex - 1)
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button1_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(myindex).MAC
            ' Set even when the chosen accessory is the one already stored.
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True
            Aff_GZ_Accessoire_BoutonRF()
            TV_Reseau_Set_Pictos()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as slot 1, acting on Accessory_Button2_MAC through RF_But2_Index.
    ''' </summary>
    Private Sub Combo_RF_Button2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_RF_Button2.SelectedIndexChanged
        If Reseau_Event_EN = False Then Exit Sub

        If CB_RF_Button2.SelectedIndex = 0 Then
            'perte de l'accessoire
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button2_MAC <> 0 Then
                Dim AA As Integer
                AA = MsgBox(LG_Req_Disassociate_Accessory(LG_Sel), MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LG_Attention(LG_Sel))
                If AA = MsgBoxResult.Yes Then
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button2_MAC = 0
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True
                End If
                Aff_GZ_Accessoire_BoutonRF()
                TV_Reseau_Set_Pictos()
            End If

        Else
            ' remplace l'accessoire actuel
            Dim myindex As Integer

            myindex = RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But2_Index(CB_RF_Button2.SelectedIndex - 1)
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button2_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(myindex).MAC
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True
            Aff_GZ_Accessoire_BoutonRF()
            TV_Reseau_Set_Pictos()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as slot 1, acting on Accessory_Button3_MAC through RF_But3_Index.
    ''' </summary>
    Private Sub Combo_RF_Button3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_RF_Button3.SelectedIndexChanged
        If Reseau_Event_EN = False Then Exit Sub

        If CB_RF_Button3.SelectedIndex = 0 Then
            'perte de l'accessoire
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button3_MAC <> 0 Then
                Dim AA As Integer
                AA = MsgBox(LG_Req_Disassociate_Accessory(LG_Sel), MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LG_Attention(LG_Sel))
                If AA = MsgBoxResult.Yes Then
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button3_MAC = 0
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True
                End If
                Aff_GZ_Accessoire_BoutonRF()
                TV_Reseau_Set_Pictos()
            End If

        Else
            ' remplace l'accessoire actuel
            Dim myindex As Integer

            myindex = RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But3_Index(CB_RF_Button3.SelectedIndex - 1)
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button3_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(myindex).MAC
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True
            Aff_GZ_Accessoire_BoutonRF()
            TV_Reseau_Set_Pictos()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as slot 1, acting on Accessory_Button4_MAC through RF_But4_Index.
    ''' </summary>
    Private Sub Combo_RF_Button4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_RF_Button4.SelectedIndexChanged
        If Reseau_Event_EN = False Then Exit Sub

        If CB_RF_Button4.SelectedIndex = 0 Then
            'perte de l'accessoire
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button4_MAC <> 0 Then
                Dim AA As Integer
                AA = MsgBox(LG_Req_Disassociate_Accessory(LG_Sel), MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LG_Attention(LG_Sel))
                If AA = MsgBoxResult.Yes Then
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button4_MAC = 0
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True
                End If
                Aff_GZ_Accessoire_BoutonRF()
                TV_Reseau_Set_Pictos()
            End If

        Else
            ' remplace l'accessoire actuel
            Dim myindex As Integer

            myindex = RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But4_Index(CB_RF_Button4.SelectedIndex - 1)
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button4_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(myindex).MAC
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True
            Aff_GZ_Accessoire_BoutonRF()
            TV_Reseau_Set_Pictos()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as slot 1, acting on Accessory_Button5_MAC through RF_But5_Index.
    ''' </summary>
    Private Sub Combo_RF_Button5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_RF_Button5.SelectedIndexChanged
        If Reseau_Event_EN = False Then Exit Sub

        If CB_RF_Button5.SelectedIndex = 0 Then
            'perte de l'accessoire
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button5_MAC <> 0 Then
                Dim AA As Integer
                AA = MsgBox(LG_Req_Disassociate_Accessory(LG_Sel), MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LG_Attention(LG_Sel))
                If AA = MsgBoxResult.Yes Then
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button5_MAC = 0
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True
                End If
                Aff_GZ_Accessoire_BoutonRF()
                TV_Reseau_Set_Pictos()
            End If

        Else
            ' remplace l'accessoire actuel
            Dim myindex As Integer

            myindex = RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But5_Index(CB_RF_Button5.SelectedIndex - 1)
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button5_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(myindex).MAC
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True
            Aff_GZ_Accessoire_BoutonRF()
            TV_Reseau_Set_Pictos()
        End If
    End Sub


    ''' <summary>
    ''' Pins the form to a 1008 by 729 client area and records its frame sizes in W_border and
    ''' H_Caption.
    ''' </summary>
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Any outer width below 1000 is left alone and nothing is recorded.
        If Me.Width < 1000 Then Exit Sub
        Me.ClientSize = New Size(1008, 729)
        ' Half the difference between outer and client width gives the side border. For example,
        ' 1024 - 1008 = 16 gives 8; CInt rounds a half to the even number, so a difference of 17
        ' also gives 8.
        W_border = CInt((Me.Width - Me.ClientSize.Width) / 2)
        ' Caption height plus one border thickness.
        H_Caption = SystemInformation.CaptionHeight + W_border
        ' Equal minimum and maximum sizes stop the user from resizing the window afterwards.
        Me.MinimumSize = New Size(Me.Width, Me.Height)
        Me.MaximumSize = New Size(Me.Width, Me.Height)
    End Sub

End Class
