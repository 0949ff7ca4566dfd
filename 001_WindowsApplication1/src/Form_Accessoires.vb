''' <summary>
''' Lets the user view, add, rename and delete the accessories of the selected group,
''' RGZ(ResGZ_sel).Groups(GroupGZ_sel), and edits that shared data in place. Creat_Accessory_List
''' fills the list box and the Accessory_Idx table that maps each list position to an accessory
''' index. Select_Accessory then shows that accessory's details, and Create_Gz_Asso lists which Priz
''' entries point at its MAC. Adding goes through the modal Form_AssocierGZ, and deleting clears
''' every Priz link to the accessory's MAC before compacting the array. Form_Instancied acts as a
''' reentrancy flag: the handlers return early while it is False, so code that sets control values
''' itself clears it first.
''' </summary>
Public Class Form_Accessoires
    ''' <summary>
    ''' False while the form loads or while code writes to T_Name or the list, so
    ''' SelectedIndexChanged and TextChanged ignore those changes.
    ''' </summary>
    Dim Form_Instancied As Boolean
    ''' <summary>
    ''' Maps each list position to an accessory index; Creat_Accessory_List rebuilds it with one
    ''' entry per accessory in array order, so entry i holds i.
    ''' </summary>
    Dim Accessory_Idx() As Integer

    Private Sub Form_Accessoires_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form_Instancied = False
        ' Sets the left edge Panel_Header.Width pixels in from Form1's right edge less W_border,
        ' and the top 55 pixels below Form1's caption height.
        Me.Location = New System.Drawing.Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        ListBox_GZ_Asso.Visible = False
        L_Gz_relation.Visible = False

        ' Filled while Form_Instancied is False, so list changes during the rebuild do not reach
        ' Select_Accessory.
        Creat_Accessory_List()

        Form_Instancied = True

        '-------------
        'recuperation des traductions
        '-------------
        But_Add_Accessoire.Text = LG_Add_Accessory(LG_Sel)
        But_Del.Text = LG_Del(LG_Sel)
        L_Type_lbl.Text = LG_Type(LG_Sel)
        L_MAC_lbl.Text = LG_Mac_Add(LG_Sel)
        L_Name_lbl.Text = LG_Denomination(LG_Sel)
        L_Version_lbl.Text = LG_Version(LG_Sel)
        L_Group_Name.Text = RGZ(ResGZ_sel).Name & " • " & RGZ(ResGZ_sel).Groups(GroupGZ_sel).Name
        L_Title.Text = LG_AccessoryList(LG_Sel)
        But_Sendf.Text = LG_Ok(LG_Sel)

        Panel_Tools.Visible = True

        ' The flag is now True, so setting SelectedIndex also raises SelectedIndexChanged; with an
        ' empty list the detail panel and delete button stay hidden.
        If ListBox_Accessory.Items.Count > 0 Then
            ListBox_Accessory.SelectedIndex = 0
            Select_Accessory(0)
            But_Del.Visible = True
            Panel_Info.Visible = True
        Else
            But_Del.Visible = False
            Panel_Info.Visible = False
        End If

        But_Sendf.Width = Panel_OK.Width
        But_Sendf.Left = 0

        ListBox_Accessory.Focus()

    End Sub

    Private Sub But_Add_Accessoire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Add_Accessoire.Click
        Dim Count As Integer

        'Liste d'accessoires associable
        Count = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count
        ' Count is taken before the modal dialog. The list is rebuilt and its last entry selected
        ' only if the group's accessory count differs afterwards, and that selection raises
        ' SelectedIndexChanged and refreshes the details.
        Form_AssocierGZ.Is_Accessory = True
        Form_AssocierGZ.ShowDialog()
        If Count <> RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count Then
            Creat_Accessory_List()
            ListBox_Accessory.SelectedIndex = ListBox_Accessory.Items.Count - 1
        End If

    End Sub

    Public Sub Creat_Accessory_List()
        Dim i As Integer, j As Integer
        Dim lbl As String

        ' ReDim to Count - 1 gives an empty array when the group has no accessories (upper bound
        ' -1), so the array length matches the list length.
        ReDim Accessory_Idx(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count - 1)
        j = 0

        ListBox_Accessory.Items.Clear()

        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count > 0 Then
            'Maj de la liste box
            For i = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count - 1
                lbl = Get_Accessory_Name(i)
                ListBox_Accessory.Items.Add(lbl)
                Accessory_Idx(j) = i
                j += 1
            Next
        Else
            Panel_Info.Visible = False
        End If

        If ListBox_Accessory.Items.Count = 0 Then
            L_Statut.Text = LG_Accessory_List_View(LG_Sel)
            But_Sendf.Enabled = True
        Else
            L_Statut.Text = LG_Accessory_List_View(LG_Sel)
            But_Sendf.Enabled = True
        End If

    End Sub

    Private Sub ListBox_Accessory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox_Accessory.SelectedIndexChanged
        If Not Form_Instancied Then Exit Sub
        Select_Accessory(ListBox_Accessory.SelectedIndex)
    End Sub

    Public Sub Select_Accessory(ByVal i As Integer)
        Dim ACC_idx As Integer

        ' A SelectedIndex of -1 (nothing selected) hides the delete button and the detail panel
        ' instead of indexing Accessory_Idx.
        If i >= 0 Then
            But_Del.Visible = True
            Panel_Info.Visible = True

            ACC_idx = Accessory_Idx(i)
            ' TextChanged is kept from storing the displayed label as the accessory's name.
            Form_Instancied = False
            T_Name.Text = Get_Accessory_Name(ACC_idx)
            Form_Instancied = True
            L_Type.Text = Get_Accessory_Type_Name(ACC_idx)
            ' The minor firmware number is padded to two characters and the pad spaces become
            ' zeros: Hi 1 and Lo 5 give "v1. 5", then "v1.05"; Lo 12 gives "v1.12".
            L_Version.Text = String.Format("v{0}.{1,2}", RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(ACC_idx).Hi_Firmware, RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(ACC_idx).Lo_Firmware).Replace(" ", "0")
            L_MAC.Text = Conv_MAC2String(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(ACC_idx).MAC)
            ' Create_Gz_Asso reads ListBox_Accessory.SelectedIndex itself rather than i, so the
            ' list selection must already match i.
            Create_Gz_Asso()
        Else
            But_Del.Visible = False
            Panel_Info.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Returns the stored name, or the translated label for type 1, 2 or 3 when the stored name is
    ''' empty. Any other type with an empty name yields an empty string. Both the list entries and
    ''' the name box use it, so an unnamed accessory shows its type label.
    ''' </summary>
    Public Function Get_Accessory_Name(ByVal A As Integer) As String
        Dim name As String

        name = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(A).Name

        If name = "" Then
            Select Case RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(A).Type
                Case 1
                    name = LG_Accessory_Type1(LG_Sel)
                Case 2
                    name = LG_Accessory_Type2(LG_Sel)
                Case 3
                    name = LG_Accessory_Type3(LG_Sel)
            End Select
        End If
        Return name
    End Function

    ''' <summary>
    ''' Gives the translated label for types 1 to 3 and an empty string for any other type; unlike
    ''' Get_Accessory_Name it ignores the stored name.
    ''' </summary>
    Public Function Get_Accessory_Type_Name(ByVal A As Integer) As String
        Dim name As String = ""

        Select Case RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(A).Type
            Case 1
                name = LG_Accessory_Type1(LG_Sel)
            Case 2
                name = LG_Accessory_Type2(LG_Sel)
            Case 3
                name = LG_Accessory_Type3(LG_Sel)
        End Select
        Return name
    End Function

    Private Sub But_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Del.Click
        Dim i As Integer, acc_id As Integer, idx As Integer, j As Integer

        ' With an empty list there is no selection to map through Accessory_Idx.
        If ListBox_Accessory.Items.Count = 0 Then Exit Sub

        idx = ListBox_Accessory.SelectedIndex
        acc_id = Accessory_Idx(idx)

        If acc_id < 0 Then Exit Sub

        ' DefaultButton2 makes No the default, so pressing Enter leaves the accessory in place.
        If MsgBox(LG_Req_Del_Accessory(LG_Sel), MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LG_Req_Del_Accessory_Title(LG_Sel)) = MsgBoxResult.Yes Then
            'ajustement des dépendences
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 0 Then
                ' Any Priz whose temperature link or button 1-5 link holds this accessory's MAC
                ' gets that link reset to 0 and Require_Upload_CfgExt set, which flags its
                ' configuration for re-upload.
                For j = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1

                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Accessory_Temperature_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(acc_id).MAC Then
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Accessory_Temperature_MAC = 0
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Require_Upload_CfgExt = True
                    End If

                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Accessory_Button1_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(acc_id).MAC Then
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Accessory_Button1_MAC = 0
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Require_Upload_CfgExt = True
                    End If
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Accessory_Button2_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(acc_id).MAC Then
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Accessory_Button2_MAC = 0
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Require_Upload_CfgExt = True
                    End If
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Accessory_Button3_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(acc_id).MAC Then
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Accessory_Button3_MAC = 0
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Require_Upload_CfgExt = True
                    End If
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Accessory_Button4_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(acc_id).MAC Then
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Accessory_Button4_MAC = 0
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Require_Upload_CfgExt = True
                    End If
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Accessory_Button5_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(acc_id).MAC Then
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Accessory_Button5_MAC = 0
                        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Require_Upload_CfgExt = True
                    End If
                Next
            End If
            'suppression de l'accessoire
            If acc_id < RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count - 1 Then
                ' Shifts later accessories down one slot: with 4 accessories and acc_id 1, slots 2
                ' and 3 move to 1 and 2, then the count drops to 3. Deleting the last accessory
                ' skips the shift and only lowers the count.
                For i = acc_id To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count - 2
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(i) = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(i + 1)
                Next
            End If
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count -= 1
            ' Removing the item keeps list positions aligned with the compacted array.
            ListBox_Accessory.Items.RemoveAt(idx)
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count > 0 Then
                ' Keeps the same position if an item now sits there, otherwise moves to the new
                ' last item, so deleting position 3 of 4 selects position 2. Setting SelectedIndex
                ' refreshes the details through SelectedIndexChanged.
                If idx < ListBox_Accessory.Items.Count Then
                    ListBox_Accessory.SelectedIndex = idx
                Else
                    ListBox_Accessory.SelectedIndex = ListBox_Accessory.Items.Count - 1
                End If
            End If
        End If

    End Sub

    Private Sub T_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Name.TextChanged
        Dim idx As Integer, ACC_idx As Integer

        ' Skips changes made during loading or by Select_Accessory filling the box.
        If Not Form_Instancied Then Exit Sub

        idx = ListBox_Accessory.SelectedIndex
        ACC_idx = Accessory_Idx(idx)

        If ACC_idx < 0 Then Exit Sub

        ' The flag stays cleared while the list entry is rewritten, so neither this handler nor
        ' SelectedIndexChanged reacts to it. An emptied name shows the type label in the list
        ' through Get_Accessory_Name.
        Form_Instancied = False
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(ACC_idx).Name = T_Name.Text
        ListBox_Accessory.Items(idx) = Get_Accessory_Name(ACC_idx)
        Form_Instancied = True

    End Sub

    Public Sub Create_Gz_Asso()
        Dim PC_idx As Integer, idx As Integer, ACC_idx As Integer

        idx = ListBox_Accessory.SelectedIndex
        ListBox_GZ_Asso.Items.Clear()
        ' With no selection the index becomes -1, which skips the scan and hides the association
        ' list.
        If idx >= 0 Then ACC_idx = Accessory_Idx(idx) Else ACC_idx = -1

        If ACC_idx >= 0 Then
            ' Adds one line per link, so a Priz can appear several times if several of its buttons
            ' and its temperature link hold this MAC; the LG_Button_num format receives the button
            ' number 1-5.
            For PC_idx = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(PC_idx).Accessory_Button1_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(ACC_idx).MAC Then
                    ListBox_GZ_Asso.Items.Add(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(PC_idx).Name & String.Format(LG_Button_num(LG_Sel), 1))
                End If
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(PC_idx).Accessory_Button2_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(ACC_idx).MAC Then
                    ListBox_GZ_Asso.Items.Add(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(PC_idx).Name & String.Format(LG_Button_num(LG_Sel), 2))
                End If
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(PC_idx).Accessory_Button3_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(ACC_idx).MAC Then
                    ListBox_GZ_Asso.Items.Add(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(PC_idx).Name & String.Format(LG_Button_num(LG_Sel), 3))
                End If
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(PC_idx).Accessory_Button4_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(ACC_idx).MAC Then
                    ListBox_GZ_Asso.Items.Add(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(PC_idx).Name & String.Format(LG_Button_num(LG_Sel), 4))
                End If
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(PC_idx).Accessory_Button5_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(ACC_idx).MAC Then
                    ListBox_GZ_Asso.Items.Add(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(PC_idx).Name & String.Format(LG_Button_num(LG_Sel), 5))
                End If
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(PC_idx).Accessory_Temperature_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(ACC_idx).MAC Then
                    ListBox_GZ_Asso.Items.Add(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(PC_idx).Name & LG_Tsensor(LG_Sel))
                End If
            Next
        End If

        ' The label and the list are shown only when at least one link was found.
        If ListBox_GZ_Asso.Items.Count > 0 Then
            L_Gz_relation.Text = LG_Accessory_Asso(LG_Sel)
            ListBox_GZ_Asso.Visible = True
            L_Gz_relation.Visible = True
        Else
            L_Gz_relation.Text = LG_Accessory_NoAsso(LG_Sel)
            ListBox_GZ_Asso.Visible = False
            L_Gz_relation.Visible = False
        End If
    End Sub

End Class
