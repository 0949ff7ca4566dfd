' Drives the property panel for the entry picked in RGZ by the ResGZ_sel, GroupGZ_sel and GZ_sel
' indices: it toggles a default-state bit, runs three cascading category combo boxes and lets the
' user add or delete categories from a shared menu. Combo changes write into the selected Priz
' entry, clear the lower levels, refill the next combo from the Categories array, flag Priz(0) for
' upload and refresh the tree icons. The But_Add_Cat handlers must run before the menu items,
' because they set Form_New_Categorie.CatDepth, which decides which level is added to or deleted
' from. Additions keep each level sorted case-insensitively, and both additions and deletions then
' save the categories and rebuild the category tree.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Flips bit 0 of Param1 and keeps every other bit: 5 has bit 0 set, so 5 And &amp;HFFFFFFFE
    ''' gives 4; 4 has it clear, so 4 Or 1 gives 5.
    ''' </summary>
    Private Sub But_State_Default_Click(sender As System.Object, e As System.EventArgs) Handles But_State_Default.Click
        ' A negative index means no network, group or entry is selected, so there is no Priz
        ' element to change.
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Return

        If (RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 And 1) <> 0 Then
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 And &HFFFFFFFE
        Else
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param1 Or &H1
        End If
        ' The display is refreshed only after the bit changes, so it shows the new state.
        Aff_GZ_Default_State()
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Cfg = True
        ' This upload flag is set on element 0 of the group's Priz array, not on the selected
        ' entry, while the config flag above goes on the selected entry.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        ' Called after both flags are set, so the icons it draws can take them into account.
        TV_Reseau_Set_Pictos()
    End Sub

    ''' <summary>
    ''' Level 1 of the cascade: a new level-1 choice makes any stored level-2 and level-3 values
    ''' meaningless, so both are cleared before the new value is written.
    ''' </summary>
    Private Sub CB_GZ_Cat1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_GZ_Cat1.SelectedIndexChanged
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Return
        ' When Reseau_Event_EN is False the handler does nothing, so changing the selection from
        ' code does not write back into RGZ.
        If Reseau_Event_EN = False Then Return
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category2 = ""
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category3 = ""
        ' Index 0 is the "none" entry that the list builders add first, so only an index above 0
        ' is a real category.
        If CB_GZ_Cat1.SelectedIndex > 0 Then
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category1 = CB_GZ_Cat1.SelectedItem
            CB_GZ_Cat2.Visible = True
            But_Add_Cat2.Visible = True
            Pic_Liaison_Cat1_2.Visible = True
            Panel_Select_Categorie2.Visible = True
        Else
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category1 = ""
            CB_GZ_Cat2.Visible = False
            But_Add_Cat2.Visible = False
            Pic_Liaison_Cat1_2.Visible = False
            Panel_Select_Categorie2.Visible = False
            CB_GZ_Cat3.Visible = False
            But_Add_Cat3.Visible = False
            Pic_Liaison_Cat2_3.Visible = False
            Panel_Select_Categorie3.Visible = False
        End If
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        ' Items.Clear in the rebuild leaves no selection, so setting index 0 afterwards raises the
        ' level-2 handler, which clears Category2 and rebuilds level 3 in turn.
        Set_CB_Categorie2()
        CB_GZ_Cat2.SelectedIndex = 0
        TV_Reseau_Set_Pictos()
    End Sub
    ''' <summary>
    ''' Fills the level-2 combo for the current level-1 choice; combo index n maps to Categories(n -
    ''' 1) because of the leading "none" item, so level-1 index 3 lists the children of
    ''' Categories(2).
    ''' </summary>
    Sub Set_CB_Categorie2()
        CB_GZ_Cat2.Items.Clear()
        CB_GZ_Cat2.Items.Add(Lg_Aucune(LG_Sel))
        Dim Sel As Integer
        Sel = CB_GZ_Cat1.SelectedIndex
        If Sel > 0 Then
            If Categories(Sel - 1).Cat2_Count > 0 Then
                For i = 0 To Categories(Sel - 1).Cat2_Count - 1
                    CB_GZ_Cat2.Items.Add(Categories(Sel - 1).Cat2(i).Cat2_Name)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Level 2 of the cascade: it clears only Category3, leaving Category1 as it is.
    ''' </summary>
    Private Sub CB_GZ_Cat2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_GZ_Cat2.SelectedIndexChanged
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Return
        If Reseau_Event_EN = False Then Return
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category3 = ""
        If CB_GZ_Cat2.SelectedIndex > 0 Then
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category2 = CB_GZ_Cat2.SelectedItem
            CB_GZ_Cat3.Visible = True
            But_Add_Cat3.Visible = True
            Pic_Liaison_Cat2_3.Visible = True
            Panel_Select_Categorie3.Visible = True
        Else
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category2 = ""
            CB_GZ_Cat3.Visible = False
            But_Add_Cat3.Visible = False
            Pic_Liaison_Cat2_3.Visible = False
            Panel_Select_Categorie3.Visible = False
        End If
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        ' Rebuilds level 3 from the new level-2 choice; selecting index 0 then raises the level-3
        ' handler, which stores an empty Category3.
        Set_CB_Categorie3()
        CB_GZ_Cat3.SelectedIndex = 0
        TV_Reseau_Set_Pictos()
    End Sub
    ''' <summary>
    ''' Both indices are offset by one for the "none" items: level-1 index 2 and level-2 index 1
    ''' list Categories(1).Cat2(0).Cat3.
    ''' </summary>
    Sub Set_CB_Categorie3()
        CB_GZ_Cat3.Items.Clear()
        CB_GZ_Cat3.Items.Add(Lg_Aucune(LG_Sel))
        Dim Sel1, Sel2 As Integer
        Sel1 = CB_GZ_Cat1.SelectedIndex
        Sel2 = CB_GZ_Cat2.SelectedIndex
        If Sel1 > 0 And Sel2 > 0 Then
            ' Cat2_Count is checked before Cat2 is indexed, so a level-1 category with no children
            ' is never read into.
            If Categories(Sel1 - 1).Cat2_Count > 0 Then
                If Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count > 0 Then
                    For i = 0 To Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count - 1
                        CB_GZ_Cat3.Items.Add(Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(i).Cat3_Name)
                    Next
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Level 3 is the last level, so only Category3 is stored and nothing is cleared or rebuilt.
    ''' </summary>
    Private Sub CB_GZ_Cat3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_GZ_Cat3.SelectedIndexChanged
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Return
        If Reseau_Event_EN = False Then Return
        If CB_GZ_Cat3.SelectedIndex > 0 Then
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category3 = CB_GZ_Cat3.SelectedItem
        Else
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category3 = ""
        End If
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        TV_Reseau_Set_Pictos()
    End Sub

    ''' <summary>
    ''' Stores the entry's current level-1 value and depth 0 in Form_New_Categorie, so the shared
    ''' add and delete menu items act on level 1.
    ''' </summary>
    Private Sub But_Add_Cat1_Click(sender As System.Object, e As System.EventArgs) Handles But_Add_Cat1.Click
        Dim i As Integer
        Form_New_Categorie.CatSel1 = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category1
        Form_New_Categorie.CatSel2 = ""
        Form_New_Categorie.CatSel3 = ""
        Form_New_Categorie.CatDepth = 0

        Menu_Categories.Visible = True
        ' Delete is offered only when a real level-1 category is selected, not the "none" item.
        If CB_GZ_Cat1.SelectedIndex > 0 Then SupprimerCetteCatégorieToolStripMenuItem.Enabled = True Else SupprimerCetteCatégorieToolStripMenuItem.Enabled = False

        Dim PosTMP As Integer
        ' The screen Y below the button is the sum of the form top, the title bar height, fixed
        ' offsets and the tops of the nested panels and the button.
        PosTMP = Me.Top + TitlebarHeight + 60 + Panel_GZ_Properties.Top + Panel_Categories.Top + But_Add_Cat1.Top + 24
        ' Assigns the position up to 101 times and stops as soon as Top reads back as the value
        ' assigned.
        For i = 0 To 100
            Menu_Categories.Top = PosTMP
            ' Sets the menu's left edge from the button's position minus the menu width, with the
            ' fixed offsets written here.
            Menu_Categories.Left = Me.Left + BorderWidth + 438 + Panel_Categories.Left + But_Add_Cat1.Left - Menu_Categories.Width + 30
            If Menu_Categories.Top = PosTMP Then
                Exit For
            End If
        Next
        Menu_Categories.Refresh()
    End Sub

    ''' <summary>
    ''' Same as the level-1 button, but passes the level-1 and level-2 values with depth 1, and
    ''' enables delete only for a real level-2 selection.
    ''' </summary>
    Private Sub But_Add_Cat2_Click(sender As System.Object, e As System.EventArgs) Handles But_Add_Cat2.Click
        Dim i As Integer
        Form_New_Categorie.CatSel1 = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category1
        Form_New_Categorie.CatSel2 = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category2
        Form_New_Categorie.CatSel3 = ""
        Form_New_Categorie.CatDepth = 1

        Menu_Categories.Visible = True
        If CB_GZ_Cat2.SelectedIndex > 0 Then SupprimerCetteCatégorieToolStripMenuItem.Enabled = True Else SupprimerCetteCatégorieToolStripMenuItem.Enabled = False
        Dim PosTMP As Integer
        PosTMP = Me.Top + TitlebarHeight + 60 + Panel_GZ_Properties.Top + Panel_Categories.Top + But_Add_Cat2.Top + 24
        For i = 0 To 100
            Menu_Categories.Top = PosTMP
            Menu_Categories.Left = Me.Left + BorderWidth + 438 + Panel_Categories.Left + But_Add_Cat2.Left - Menu_Categories.Width + 30
            If Menu_Categories.Top = PosTMP Then
                Exit For
            End If
        Next
        Menu_Categories.Refresh()
    End Sub

    ''' <summary>
    ''' Same again for level 3: all three stored values are passed with depth 2.
    ''' </summary>
    Private Sub But_Add_Cat3_Click(sender As System.Object, e As System.EventArgs) Handles But_Add_Cat3.Click
        Dim i As Integer
        Form_New_Categorie.CatSel1 = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category1
        Form_New_Categorie.CatSel2 = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category2
        Form_New_Categorie.CatSel3 = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category3

        Form_New_Categorie.CatDepth = 2

        Menu_Categories.Visible = True
        If CB_GZ_Cat3.SelectedIndex > 0 Then SupprimerCetteCatégorieToolStripMenuItem.Enabled = True Else SupprimerCetteCatégorieToolStripMenuItem.Enabled = False

        Dim PosTMP As Integer
        PosTMP = Me.Top + TitlebarHeight + 60 + Panel_GZ_Properties.Top + Panel_Categories.Top + But_Add_Cat3.Top + 24
        For i = 0 To 100
            Menu_Categories.Top = PosTMP
            Menu_Categories.Left = Me.Left + BorderWidth + 438 + Panel_Categories.Left + But_Add_Cat3.Left - Menu_Categories.Width + 30
            If Menu_Categories.Top = PosTMP Then
                Exit For
            End If
        Next
        Menu_Categories.Refresh()
    End Sub

    ''' <summary>
    ''' Adds a category at the level given by CatDepth, which the last But_Add_Cat click set.
    ''' </summary>
    Private Sub NouvelleCatégorieToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NouvelleCatégorieToolStripMenuItem.Click
        Dim Newname As String
        Dim ResDia As DialogResult
        Form_New_Categorie.T_Category.Text = ""
        ' The entry dialog is shown through Form_Mask, and its text is read only when the result
        ' is OK.
        Form_Mask.Set_WinMask(Me, Form_New_Categorie)
        ResDia = Form_Mask.ShowDialog()
        If ResDia = Windows.Forms.DialogResult.OK Then
            Newname = Form_New_Categorie.T_Category.Text
            ' An empty name adds nothing.
            If Newname = "" Then Exit Sub
            If Form_New_Categorie.CatDepth = 0 Then
                If Categories_count > 0 Then
                    ' The duplicate check ignores case: entering "pumps" when "Pumps" exists
                    ' selects the existing item and adds nothing.
                    For i = 0 To Categories_count - 1
                        If Categories(i).Cat1_Name.ToUpper = Newname.ToUpper Then
                            CB_GZ_Cat1.SelectedIndex = i + 1
                            Exit Sub
                        End If
                    Next
                End If
                ' ReDim Preserve with the old count as upper bound adds exactly one slot, which
                ' the next lines fill after the count is raised.
                ReDim Preserve Categories(Categories_count)
                Categories_count = Categories_count + 1
                Categories(Categories_count - 1).Cat1_Name = Newname
                Categories(Categories_count - 1).Cat1_Checked = True
                Categories(Categories_count - 1).Cat2_Count = 0

                ' The new name goes to the end of the combo for now; the sort loop below rewrites
                ' every item in sorted order.
                CB_GZ_Cat1.Items.Add(Newname)

                Dim j As Integer
                Dim StrTMP As Str_Categorie
                ' Selection-style sort on upper-case names: after pass i, slot i holds the
                ' smallest remaining name, so combo item i + 1 can be written at once. B, C, A
                ' becomes A, C, B after pass 0 and A, B, C after pass 1.
                For i = 0 To Categories_count - 1
                    StrTMP = Categories(i)
                    For j = i To Categories_count - 1
                        If i <> j AndAlso Categories(j).Cat1_Name.ToUpper < StrTMP.Cat1_Name.ToUpper Then
                            Categories(i) = Categories(j)
                            Categories(j) = StrTMP
                            StrTMP = Categories(i)
                        End If
                    Next
                    CB_GZ_Cat1.Items(i + 1) = Categories(i).Cat1_Name
                    ' Selects the new entry wherever the sort placed it, which raises the level-1
                    ' change handler.
                    If Categories(i).Cat1_Name = Newname Then CB_GZ_Cat1.SelectedIndex = i + 1
                Next

                ' Saving and rebuilding happen only after the array is in its final sorted order.
                Save_Catégories()

                create_TV_Categories()
            ElseIf Form_New_Categorie.CatDepth = 1 Then
                Dim Sel1 As Integer
                Dim i, j As Integer
                Dim STRCAT2 As Str_Categorie2
                Sel1 = CB_GZ_Cat1.SelectedIndex
                If Sel1 > 0 Then
                    If Categories(Sel1 - 1).Cat2_Count > 0 Then
                        For i = 0 To Categories(Sel1 - 1).Cat2_Count - 1
                            If Categories(Sel1 - 1).Cat2(i).Cat2_Name.ToUpper = Newname.ToUpper Then
                                CB_GZ_Cat2.SelectedIndex = i + 1
                                Exit Sub
                            End If
                        Next
                    End If
                End If


                ' Grows the selected level-1 category's Cat2 array by one slot, as done for level
                ' 1.
                ReDim Preserve Categories(Sel1 - 1).Cat2(Categories(Sel1 - 1).Cat2_Count)
                Categories(Sel1 - 1).Cat2_Count = Categories(Sel1 - 1).Cat2_Count + 1
                Categories(Sel1 - 1).Cat2(Categories(Sel1 - 1).Cat2_Count - 1).Cat2_Name = Newname
                Categories(Sel1 - 1).Cat2(Categories(Sel1 - 1).Cat2_Count - 1).Cat2_Checked = True
                ' A new level-2 category starts with no level-3 children.
                Categories(Sel1 - 1).Cat2(Categories(Sel1 - 1).Cat2_Count - 1).Cat3_Count = 0

                CB_GZ_Cat2.Items.Add(Newname)

                ' Same sort as level 1, limited to the children of the selected level-1 category,
                ' rewriting CB_GZ_Cat2 as it goes.
                For i = 0 To Categories(Sel1 - 1).Cat2_Count - 1
                    STRCAT2 = Categories(Sel1 - 1).Cat2(i)
                    For j = i To Categories(Sel1 - 1).Cat2_Count - 1
                        If i <> j AndAlso Categories(Sel1 - 1).Cat2(j).Cat2_Name.ToUpper < STRCAT2.Cat2_Name.ToUpper Then
                            Categories(Sel1 - 1).Cat2(i) = Categories(Sel1 - 1).Cat2(j)
                            Categories(Sel1 - 1).Cat2(j) = STRCAT2
                            STRCAT2 = Categories(Sel1 - 1).Cat2(i)
                        End If
                    Next
                    CB_GZ_Cat2.Items(i + 1) = Categories(Sel1 - 1).Cat2(i).Cat2_Name
                    If Categories(Sel1 - 1).Cat2(i).Cat2_Name = Newname Then CB_GZ_Cat2.SelectedIndex = i + 1
                Next
                Save_Catégories()

                create_TV_Categories()
            ElseIf Form_New_Categorie.CatDepth = 2 Then
                Dim Sel1, Sel2 As Integer
                Dim i, j As Integer
                Dim STRCAT3 As Str_Categorie3
                Sel1 = CB_GZ_Cat1.SelectedIndex
                Sel2 = CB_GZ_Cat2.SelectedIndex

                If Sel1 > 0 And Sel2 > 0 Then
                    If Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count > 0 Then
                        For i = 0 To Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count - 1
                            If Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(i).Cat3_Name.ToUpper = Newname.ToUpper Then
                                CB_GZ_Cat3.SelectedIndex = i + 1
                                Exit Sub
                            End If
                        Next
                    End If
                End If


                ' The new level-3 entry gets a name and a checked flag only, since level 3 has no
                ' children.
                ReDim Preserve Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count)
                Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count = Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count + 1
                Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count - 1).Cat3_Name = Newname
                Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count - 1).Cat3_Checked = True
                CB_GZ_Cat3.Items.Add(Newname)

                ' Same sort again, on the level-3 children, rewriting CB_GZ_Cat3.
                For i = 0 To Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count - 1
                    STRCAT3 = Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(i)
                    For j = i To Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count - 1
                        If i <> j AndAlso Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(j).Cat3_Name.ToUpper < STRCAT3.Cat3_Name.ToUpper Then
                            Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(i) = Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(j)
                            Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(j) = STRCAT3
                            STRCAT3 = Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(i)
                        End If
                    Next
                    CB_GZ_Cat3.Items(i + 1) = Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(i).Cat3_Name
                    If Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(i).Cat3_Name = Newname Then CB_GZ_Cat3.SelectedIndex = i + 1
                Next
                Save_Catégories()

                create_TV_Categories()


            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the category selected at the level given by CatDepth, which the last But_Add_Cat
    ''' click set.
    ''' </summary>
    Private Sub SupprimerCetteCatégorieToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SupprimerCetteCatégorieToolStripMenuItem.Click
        Dim i, j As Integer
        If Form_New_Categorie.CatDepth = 0 Then
            If Categories_count > 0 Then
                For i = 0 To Categories_count - 1
                    ' A case-insensitive match is removed by moving each later element down one
                    ' slot and lowering the count; the array keeps its length, and loops bounded
                    ' by the count never read the extra slot.
                    If Categories(i).Cat1_Name.ToUpper = CB_GZ_Cat1.SelectedItem.ToUpper Then

                        Categories_count = Categories_count - 1
                        If i < Categories_count Then
                            For j = i To Categories_count - 1
                                Categories(j) = Categories(j + 1)
                            Next
                        End If
                    End If
                Next
            End If
            ' Removing by combo index depends on the combo order matching the array order, which
            ' the sorted insert keeps.
            CB_GZ_Cat1.Items.RemoveAt(CB_GZ_Cat1.SelectedIndex)
            ' Falls back to the "none" item before the panel is redisplayed, saved and the tree
            ' rebuilt.
            CB_GZ_Cat1.SelectedIndex = 0

            Aff_GZ_Categorie()

            Save_Catégories()

            create_TV_Categories()
        ElseIf Form_New_Categorie.CatDepth = 1 Then
            Dim Sel1 As Integer
            Sel1 = CB_GZ_Cat1.SelectedIndex
            If Sel1 > 0 Then
                If Categories(Sel1 - 1).Cat2_Count > 0 Then
                    For i = 0 To Categories(Sel1 - 1).Cat2_Count - 1
                        If Categories(Sel1 - 1).Cat2(i).Cat2_Name.ToUpper = CB_GZ_Cat2.SelectedItem.ToUpper Then
                            Categories(Sel1 - 1).Cat2_Count = Categories(Sel1 - 1).Cat2_Count - 1
                            If i < Categories(Sel1 - 1).Cat2_Count Then
                                For j = i To Categories(Sel1 - 1).Cat2_Count - 1
                                    Categories(Sel1 - 1).Cat2(j) = Categories(Sel1 - 1).Cat2(j + 1)
                                Next
                            End If
                        End If
                    Next

                End If
            End If
            CB_GZ_Cat2.Items.RemoveAt(CB_GZ_Cat2.SelectedIndex)
            CB_GZ_Cat2.SelectedIndex = 0

            Aff_GZ_Categorie()

            Save_Catégories()

            create_TV_Categories()
        ElseIf Form_New_Categorie.CatDepth = 2 Then
            Dim Sel1, Sel2 As Integer
            Sel1 = CB_GZ_Cat1.SelectedIndex
            Sel2 = CB_GZ_Cat2.SelectedIndex
            If Sel1 > 0 And Sel2 > 0 Then
                If Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count > 0 Then
                    For i = 0 To Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count - 1
                        If Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(i).Cat3_Name.ToUpper = CB_GZ_Cat3.SelectedItem.ToUpper Then
                            Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count = Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count - 1
                            If i < Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count Then
                                For j = i To Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3_Count - 1
                                    Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(j) = Categories(Sel1 - 1).Cat2(Sel2 - 1).Cat3(j + 1)
                                Next
                            End If
                        End If
                    Next

                End If
            End If
            CB_GZ_Cat3.Items.RemoveAt(CB_GZ_Cat3.SelectedIndex)
            CB_GZ_Cat3.SelectedIndex = 0

            Aff_GZ_Categorie()

            Save_Catégories()

            create_TV_Categories()
        End If
    End Sub

    ''' <summary>
    ''' ResGZ_sel of -1 means no network is selected; otherwise the selected node and every node
    ''' below it are expanded.
    ''' </summary>
    Private Sub But_TVRes_Plus_Click(sender As System.Object, e As System.EventArgs) Handles But_TVRes_Plus.Click
        If ResGZ_sel = -1 Then Exit Sub
        TV_Reseau.SelectedNode.ExpandAll()
    End Sub

    ''' <summary>
    ''' Menu version of the expand button, with the same guard.
    ''' </summary>
    Private Sub ToutDévelopperToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToutDévelopperToolStripMenuItem.Click
        If ResGZ_sel = -1 Then Exit Sub
        TV_Reseau.SelectedNode.ExpandAll()

    End Sub

    ''' <summary>
    ''' Collapse(False) also collapses the child nodes, so the next expand starts with the whole
    ''' subtree closed.
    ''' </summary>
    Private Sub But_TVRes_Moins_Click(sender As System.Object, e As System.EventArgs) Handles But_TVRes_Moins.Click
        If ResGZ_sel = -1 Then Exit Sub
        TV_Reseau.SelectedNode.Collapse(False)
    End Sub

    ''' <summary>
    ''' Menu version of the collapse button, with the same guard.
    ''' </summary>
    Private Sub ToutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToutRéduireToolStripMenuItem.Click
        If ResGZ_sel = -1 Then Exit Sub
        TV_Reseau.SelectedNode.Collapse(False)
    End Sub

End Class
