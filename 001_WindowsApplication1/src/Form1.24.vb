' Handles the consumption tab of the main form: date-range pickers, category filtering, threshold
' checks, exports and dialogs opened from this tab. The category tree TV_Categories mirrors the
' Categories array index by index, and one extra "no category" node always sits last at index
' Categories_count. Check changes in the tree are copied into Categories, then the consumption
' figures, display, 31-day chart and network icons are refreshed in that order. The flags
' TV_Categories_Event, TV_Working and DTP_Conso_Day_Event stop handlers from reacting to changes
' made by code, which would otherwise recurse.
Imports System.Runtime.CompilerServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '*************************************************************************************************************
    '
    '
    ' Gestion des dates de la consommation
    '
    '
    '*************************************************************************************************************
    Private Sub DTP_Du_1_ValueChanged(sender As Object, e As EventArgs) Handles DTP_Du_1.ValueChanged
        ' Conso_Event_EN turns off all date handling while other code loads values.
        ' DTP_Conso_Day_Event is cleared below while the partner picker is moved, so the partner's
        ' own ValueChanged exits at once and does not push the range back.
        If Not Conso_Event_EN Then Exit Sub
        If Not DTP_Conso_Day_Event Then Exit Sub
        ' Keeps the range ordered (Du <= Au): moving the start past the end drags the end forward
        ' to the same date.
        If DTP_Du_1.Value > DTP_Au_1.Value Then
            DTP_Conso_Day_Event = False
            DTP_Au_1.Value = DTP_Du_1.Value
            DTP_Conso_Day_Event = True
        End If


        Aff_Conso_Range()
    End Sub
    Private Sub DTP_Au_1_ValueChanged(sender As Object, e As EventArgs) Handles DTP_Au_1.ValueChanged
        If Not Conso_Event_EN Then Exit Sub
        If Not DTP_Conso_Day_Event Then Exit Sub
        ' Mirror of the start-date rule: moving the end before the start pulls the start back to
        ' it.
        If DTP_Au_1.Value < DTP_Du_1.Value Then
            DTP_Conso_Day_Event = False

            DTP_Du_1.Value = DTP_Au_1.Value
            DTP_Conso_Day_Event = True
        End If


        Aff_Conso_Range()
    End Sub
    Private Sub DTP_Du_2_ValueChanged(sender As Object, e As EventArgs) Handles DTP_Du_2.ValueChanged
        If Not Conso_Event_EN Then Exit Sub
        If Not DTP_Conso_Day_Event Then Exit Sub
        ' Same ordering rule for the second pair of pickers, which have their own Du/Au controls
        ' but share the same guard flag.
        If DTP_Du_2.Value > DTP_Au_2.Value Then
            DTP_Conso_Day_Event = False
            DTP_Au_2.Value = DTP_Du_2.Value
            DTP_Conso_Day_Event = True
        End If


        Aff_Conso_Range()
    End Sub
    Private Sub DTP_Au_2_ValueChanged(sender As Object, e As EventArgs) Handles DTP_Au_2.ValueChanged
        If Not Conso_Event_EN Then Exit Sub
        If Not DTP_Conso_Day_Event Then Exit Sub
        ' If the second end date is set before its start, the start is pulled back to match it.
        If DTP_Au_2.Value < DTP_Du_2.Value Then
            DTP_Conso_Day_Event = False
            DTP_Du_2.Value = DTP_Au_2.Value
            DTP_Conso_Day_Event = True
        End If


        Aff_Conso_Range()
    End Sub
    Public Sub Aff_Conso_Range()

    End Sub

    ''' <summary>
    ''' Two buttons share this handler. The current network/group/zone selection is copied into
    ''' Form_Conso_Live before the modal Form_Mask is shown, so the live form opens with the
    ''' selection that was current when the button was clicked.
    ''' </summary>
    Private Sub But_Conso_live_Click(sender As Object, e As EventArgs) Handles But_Conso_live.Click, But_Puissance_Instant.Click
        Refresh_Max_DateTimePicker()
        Form_Conso_Live.ConsoLive_Res_sel = ResGZConso_sel
        Form_Conso_Live.ConsoLive_Group_sel = GroupGZConso_sel
        Form_Conso_Live.ConsoLive_GZ_sel = GZConso_sel
        Form_Mask.Set_WinMask(Me, Form_Conso_Live)
        Form_Mask.ShowDialog()
    End Sub


    Private Sub But_TVConso_Plus_Click(sender As Object, e As EventArgs) Handles But_TVConso_Plus.Click
        ' -1 in ResGZConso_sel means nothing is selected in the consumption tree, so there is no
        ' node to expand.
        If ResGZConso_sel = -1 Then Exit Sub
        TV_GZ_Conso.SelectedNode.ExpandAll()
    End Sub
    Private Sub But_TVConso_Moins_Click(sender As Object, e As EventArgs) Handles But_TVConso_Moins.Click
        ' Same no-selection guard as the expand button. Collapse(False) also collapses every child
        ' node.
        If ResGZConso_sel = -1 Then Exit Sub
        TV_GZ_Conso.SelectedNode.Collapse(False)
    End Sub
    ''' <summary>
    ''' Returns True when the peak power of one consumption entry is above seuil. Bits 1, 2, 4 and 8
    ''' of Flags_Hour mark which of the four quarter-hour slots (_00, _15, _30, _45) hold data. For
    ''' each phase, the maximum over the flagged slots is taken. If none of the four low bits is
    ''' set, the result is False.
    ''' </summary>
    Function Control_Seuil_Alerte(R As Integer, G As Integer, Z As Integer, GZ_n As Integer, seuil As Double) As Boolean

        If (RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Flags_Hour And 15) > 0 Then
            ' The maxima start at 0, so negative readings never become the peak.
            Dim somme, P1, p2, P3 As Double
            somme = 0
            P1 = 0
            p2 = 0
            P3 = 0
            If (RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Flags_Hour And 1) > 0 Then
                If RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP1_00 > P1 Then P1 = RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP1_00
                If RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP2_00 > p2 Then p2 = RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP2_00
                If RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP3_00 > P3 Then P3 = RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP3_00
            End If
            If (RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Flags_Hour And 2) > 0 Then
                If RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP1_15 > P1 Then P1 = RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP1_15
                If RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP2_15 > p2 Then p2 = RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP2_15
                If RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP3_15 > P3 Then P3 = RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP3_15
            End If
            If (RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Flags_Hour And 4) > 0 Then
                If RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP1_30 > P1 Then P1 = RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP1_30
                If RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP2_30 > p2 Then p2 = RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP2_30
                If RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP3_30 > P3 Then P3 = RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP3_30
            End If
            If (RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Flags_Hour And 8) > 0 Then
                If RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP1_45 > P1 Then P1 = RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP1_45
                If RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP2_45 > p2 Then p2 = RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP2_45
                If RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP3_45 > P3 Then P3 = RGZ(R).Groups(G).Priz(Z).Conso(GZ_n).Energy1.ValueP3_45

            End If
            ' Scales the raw peaks by 0.004. Example: a ValueP1_15 of 2500 gives P1 = 10.
            P1 = P1 * 0.004
            p2 = p2 * 0.004
            P3 = P3 * 0.004
            ' Only Type 10 uses the phase mode. Every other type compares phase 1 alone. For Type
            ' 10, mode 0 uses P1, mode 1 uses the larger of P1 and P2, mode 2 uses the largest of
            ' all three, and any other mode uses the sum. Example: with P1=10, P2=12, P3=8, mode 2
            ' gives 12 and mode 3 gives 30.
            If RGZ(R).Groups(G).Priz(Z).Type <> 10 Then
                somme = P1
            Else
                If RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode = 0 Then
                    somme = P1
                ElseIf RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode = 1 Then
                    somme = Math.Max(P1, p2)
                ElseIf RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode = 2 Then
                    somme = Math.Max(P1, p2)
                    somme = Math.Max(somme, P3)
                Else
                    somme = P1 + p2 + P3
                End If

            End If
            ' The comparison is strict, so a value exactly equal to seuil does not raise an alert.
            If somme > seuil Then Return True
        End If

        Return False
    End Function
    Private Sub L_Alerte_Conso_Click(sender As Object, e As EventArgs) Handles L_Alerte_Conso.Click, L_ATNCONS.Click
        ' Switches to the consumption tab only when it is not already shown, and then shows a
        ' localized message chosen by LG_Sel.
        If TabControl1.SelectedTab.Name <> TP_Conso.Name Then TabControl1.SelectedIndex = Onglets.Conso
        CheckIfNewInstall()
        MsgBox(LG_recupconsoclick(LG_Sel), MsgBoxStyle.Information)

    End Sub
    Private Sub TV_Categories_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TV_Categories.NodeMouseClick
        ' Selecting the node on any mouse click, including right-click, lets the group
        ' check/uncheck menu actions find it through IsSelected.
        TV_Categories.SelectedNode = e.Node
    End Sub

    Private Sub TV_Categories_MouseUp(sender As Object, e As MouseEventArgs) Handles TV_Categories.MouseUp

        ' Counts down mouse-ups after a check change. When the count reaches 0, a 5 ms one-shot
        ' timer writes the stored Categories states back onto the nodes. This undoes tree check
        ' changes that were not recorded through AfterCheck.
        If TV_Categories_DblClick_cnt > 0 Then
            TV_Categories_DblClick_cnt -= 1

            If TV_Categories_DblClick_cnt = 0 Then
                Timer_TV_Categories.Interval = 5
                Timer_TV_Categories.Start()
            End If
        End If

    End Sub


    Private Sub TV_Categories_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TV_Categories.AfterCheck
        ' TV_Categories_Event is false while create_TV_Categories rebuilds the tree. TV_Working
        ' stops re-entry while this handler, or the timer, sets checks itself.
        If Not TV_Categories_Event Then Exit Sub
        If TV_Working Then Exit Sub

        TV_Working = True
        ' Copies the check state of every node into the Categories model, whichever node fired,
        ' and greys out unchecked nodes. The tree must match the array shape exactly, or the index
        ' access fails.
        If Categories_count > 0 Then
            For i As Integer = 0 To Categories_count - 1
                Dim ch As Boolean = TV_Categories.Nodes(i).Checked
                Categories(i).Cat1_Checked = ch
                If Not ch Then TV_Categories.Nodes(i).ForeColor = Color.FromArgb(255, 140, 140, 140) Else TV_Categories.Nodes(i).ForeColor = Color.Empty

                If Categories(i).Cat2_Count > 0 Then
                    For j As Integer = 0 To Categories(i).Cat2_Count - 1
                        Dim ch2 As Boolean = TV_Categories.Nodes(i).Nodes(j).Checked
                        Categories(i).Cat2(j).Cat2_Checked = ch2
                        If Not ch2 Then TV_Categories.Nodes(i).Nodes(j).ForeColor = Color.FromArgb(255, 140, 140, 140) Else TV_Categories.Nodes(i).Nodes(j).ForeColor = Color.Empty

                        If Categories(i).Cat2(j).Cat3_Count > 0 Then
                            For k As Integer = 0 To Categories(i).Cat2(j).Cat3_Count - 1
                                Dim ch3 As Boolean = TV_Categories.Nodes(i).Nodes(j).Nodes(k).Checked
                                Categories(i).Cat2(j).Cat3(k).Cat3_Checked = ch3
                                If Not ch3 Then TV_Categories.Nodes(i).Nodes(j).Nodes(k).ForeColor = Color.FromArgb(255, 140, 140, 140) Else TV_Categories.Nodes(i).Nodes(j).Nodes(k).ForeColor = Color.Empty

                            Next
                        End If
                    Next
                End If
            Next
        End If
        ' The last node, at index Categories_count, is the "no category" entry and has its own
        ' flag.
        Categories_NoDef_Checked = TV_Categories.Nodes(Categories_count).Checked
        ' Recompute first, then display. Calcul_Conso_GZ must run before the display, chart and
        ' icon refreshes that follow it.
        Calcul_Conso_GZ()
        AFF_Infos_RGZ_Conso()
        Aff_Conso_Range()
        Trace_Conso_31_Days()
        TV_Reseau_Conso_Set_Pictos()
        TV_Working = False
        ' Arms the two-mouse-up countdown read by TV_Categories_MouseUp.
        TV_Categories_DblClick_cnt = 2

        ' Children are checked after TV_Working is cleared. Each child therefore fires this
        ' handler again, which cascades down the tree and refreshes the figures each time.
        Dim nd As TreeNode = e.Node
        Dim ich As Boolean = e.Node.Checked
        For Each l1 As TreeNode In nd.Nodes
            l1.Checked = ich

        Next

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Categories_SetCheckState(True)

    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Categories_SetCheckState(False)
    End Sub
    ''' <summary>
    ''' Checks or unchecks every node, including the "no category" node. Each assignment fires
    ''' AfterCheck, which keeps the Categories model in step.
    ''' </summary>
    Private Sub Categories_SetCheckState(Etat As Boolean)
        If Categories_count > 0 Then
            For i As Integer = 0 To Categories_count - 1
                TV_Categories.Nodes(i).Checked = Etat
                If Categories(i).Cat2_Count > 0 Then
                    For j As Integer = 0 To Categories(i).Cat2_Count - 1
                        TV_Categories.Nodes(i).Nodes(j).Checked = Etat
                        If Categories(i).Cat2(j).Cat3_Count > 0 Then
                            For k As Integer = 0 To Categories(i).Cat2(j).Cat3_Count - 1
                                TV_Categories.Nodes(i).Nodes(j).Nodes(k).Checked = Etat
                            Next
                        End If
                    Next
                End If
            Next
        End If
        TV_Categories.Nodes(Categories_count).Checked = Etat
    End Sub

    Private Sub CocherToutLeGroupeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CocherToutLeGroupeToolStripMenuItem.Click
        Categories_Set_group_Check_State(True)

    End Sub

    Private Sub DécocherToutLeGroupeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DécocherToutLeGroupeToolStripMenuItem.Click
        Categories_Set_group_Check_State(False)
    End Sub

    ''' <summary>
    ''' Applies the state only to the selected node's branch. A selected level-1 node sets itself
    ''' and all its descendants, then stops after that branch. A selected level-2 node sets itself
    ''' and its level-3 children, then stops. If a level-3 node is selected, nothing in the category
    ''' levels changes.
    ''' </summary>
    Private Sub Categories_Set_group_Check_State(Etat As Boolean)
        Dim Go_cat As Boolean = False
        Dim go_Cat2 As Boolean = False

        If Categories_count > 0 Then
            For i As Integer = 0 To Categories_count - 1
                If (TV_Categories.Nodes(i).IsSelected) Then Go_cat = True
                If Go_cat Then TV_Categories.Nodes(i).Checked = Etat
                If Categories(i).Cat2_Count > 0 Then
                    For j As Integer = 0 To Categories(i).Cat2_Count - 1
                        If (TV_Categories.Nodes(i).Nodes(j).IsSelected) Then go_Cat2 = True
                        If Go_cat Or go_Cat2 Then TV_Categories.Nodes(i).Nodes(j).Checked = Etat
                        If Categories(i).Cat2(j).Cat3_Count > 0 Then
                            For k As Integer = 0 To Categories(i).Cat2(j).Cat3_Count - 1
                                If Go_cat Or go_Cat2 Then TV_Categories.Nodes(i).Nodes(j).Nodes(k).Checked = Etat
                            Next
                        End If
                        ' Returns as soon as the selected level-2 branch is done, so later
                        ' siblings are not touched.
                        If go_Cat2 Then Exit Sub
                    Next
                End If
                If Go_cat Then Exit Sub
            Next
        End If
        ' Reached only when no level-1 or level-2 node was selected. Only then can the "no
        ' category" node be set.
        If TV_Categories.Nodes(Categories_count).IsSelected Then
            TV_Categories.Nodes(Categories_count).Checked = Etat
        End If

    End Sub

    ''' <summary>
    ''' Decides whether a zone passes the category filter by matching its Category1..3 names against
    ''' the tree model. The deepest level named on the zone decides. An empty Category2 uses the
    ''' level-1 check, and an empty Category3 uses the level-2 check. When a name is not found, or a
    ''' level has no children, the result falls through to Categories_NoDef_Checked.
    ''' </summary>
    Public Function Categorie_Is_checked(R As Integer, G As Integer, Z As Integer) As Boolean
        Dim Cat1 As String
        Dim Cat2 As String
        Dim Cat3 As String
        Dim R_Cat1_n As Integer
        Dim R_Cat2_n As Integer
        Dim Go_OK As Boolean = True
        Cat1 = (RGZ(R).Groups(G).Priz(Z).Category1)
        Cat2 = RGZ(R).Groups(G).Priz(Z).Category2
        Cat3 = RGZ(R).Groups(G).Priz(Z).Category3
        ' An empty Category1 skips matching, so the zone counts as uncategorized.
        If Cat1 <> "" Then
            If Categories_count > 0 Then
                For R_Cat1_n = 0 To Categories_count - 1
                    If Cat1 = Categories(R_Cat1_n).Cat1_Name Then
                        If Cat2 = "" Then
                            If Not Categories(R_Cat1_n).Cat1_Checked Then Return False Else Return True
                        End If
                        If Categories(R_Cat1_n).Cat2_Count > 0 Then
                            For R_Cat2_n = 0 To Categories(R_Cat1_n).Cat2_Count - 1
                                If Cat2 = Categories(R_Cat1_n).Cat2(R_Cat2_n).Cat2_Name Then
                                    If Cat3 = "" Then
                                        If Not Categories(R_Cat1_n).Cat2(R_Cat2_n).Cat2_Checked Then Return False Else Return True
                                    End If
                                    If Categories(R_Cat1_n).Cat2(R_Cat2_n).Cat3_Count > 0 Then
                                        For Z = 0 To Categories(R_Cat1_n).Cat2(R_Cat2_n).Cat3_Count - 1
                                            If Cat3 = Categories(R_Cat1_n).Cat2(R_Cat2_n).Cat3(Z).Cat3_Name Then
                                                Return Categories(R_Cat1_n).Cat2(R_Cat2_n).Cat3(Z).Cat3_Checked

                                            End If
                                        Next
                                    Else
                                        ' A matched level-2 entry with no level-3 children leaves
                                        ' only the inner loop. Scanning then goes on through the
                                        ' remaining level-1 entries.
                                        Exit For
                                    End If
                                End If

                            Next
                        Else
                            ' A matched level-1 entry with no level-2 children ends the search,
                            ' and the zone is treated as uncategorized.
                            Exit For
                        End If
                    End If

                Next
            End If
        End If
        ' Zones whose categories are empty or unknown follow the "no category" node.
        If Categories_NoDef_Checked Then Return True

        Return False
    End Function


    Private Sub Timer_TV_Categories_Tick(sender As Object, e As EventArgs) Handles Timer_TV_Categories.Tick
        ' The timer is stopped first so it runs only once per arming by the mouse-up countdown.
        Timer_TV_Categories.Stop()
        ' TV_Working makes the AfterCheck calls raised by these assignments return at once, so the
        ' model is read without being rewritten or recomputed.
        TV_Working = True
        If Categories_count > 0 Then
            For i As Integer = 0 To Categories_count - 1
                TV_Categories.Nodes(i).Checked = Categories(i).Cat1_Checked

                If Categories(i).Cat2_Count > 0 Then
                    For j As Integer = 0 To Categories(i).Cat2_Count - 1
                        TV_Categories.Nodes(i).Nodes(j).Checked = Categories(i).Cat2(j).Cat2_Checked
                        If Categories(i).Cat2(j).Cat3_Count > 0 Then
                            For k As Integer = 0 To Categories(i).Cat2(j).Cat3_Count - 1
                                TV_Categories.Nodes(i).Nodes(j).Nodes(k).Checked = Categories(i).Cat2(j).Cat3(k).Cat3_Checked
                            Next
                        End If
                    Next
                End If
            Next
        End If
        TV_Categories.Nodes(Categories_count).Checked = Categories_NoDef_Checked
        TV_Working = False
    End Sub

    Private Sub Check_Conso_Categories_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Conso_Categories.CheckedChanged
        ' Uses the same guard as the tree, so toggling the checkbox during a tree rebuild does not
        ' recompute. When on, it is drawn bold green; when off, white and regular.
        If Not TV_Categories_Event Then Exit Sub
        Calcul_Conso_GZ()
        AFF_Infos_RGZ_Conso()
        Aff_Conso_Range()
        Trace_Conso_31_Days()
        TV_Reseau_Conso_Set_Pictos()
        If Check_Conso_Categories.Checked Then
            Check_Conso_Categories.ForeColor = Color.FromArgb(169, 212, 45)
            Check_Conso_Categories.Font = New System.Drawing.Font(Check_Conso_Categories.Font, FontStyle.Bold)
        Else
            Check_Conso_Categories.ForeColor = Color.White
            Check_Conso_Categories.Font = New System.Drawing.Font(Check_Conso_Categories.Font, FontStyle.Regular)
        End If

    End Sub

    Public Sub create_TV_Categories()
        Dim nd As TreeNode
        ' Events stay off during the rebuild, so setting the initial checks does not fire the
        ' recompute chain in AfterCheck.
        TV_Categories_Event = False
        TV_Categories.Nodes.Clear()
        If Categories_count > 0 Then
            For cat1 As Integer = 0 To Categories_count - 1
                ' Nodes are added in array order, so node index i matches Categories(i) at every
                ' level, as the other handlers require.
                nd = New TreeNode(Categories(cat1).Cat1_Name)
                TV_Categories.Nodes.Add(nd)
                TV_Categories.Nodes(cat1).Checked = Categories(cat1).Cat1_Checked
                If Categories(cat1).Cat2_Count > 0 Then
                    For cat2 As Integer = 0 To Categories(cat1).Cat2_Count - 1
                        Dim nd2 As TreeNode
                        nd2 = New TreeNode(Categories(cat1).Cat2(cat2).Cat2_Name)
                        TV_Categories.Nodes(cat1).Nodes.Add(nd2)
                        TV_Categories.Nodes(cat1).Nodes(cat2).Checked = Categories(cat1).Cat2(cat2).Cat2_Checked
                        If Categories(cat1).Cat2(cat2).Cat3_Count > 0 Then
                            For cat3 As Integer = 0 To Categories(cat1).Cat2(cat2).Cat3_Count - 1
                                Dim nd3 As TreeNode
                                nd3 = New TreeNode(Categories(cat1).Cat2(cat2).Cat3(cat3).Cat3_Name)
                                TV_Categories.Nodes(cat1).Nodes(cat2).Nodes.Add(nd3)
                                TV_Categories.Nodes(cat1).Nodes(cat2).Nodes(cat3).Checked = Categories(cat1).Cat2(cat2).Cat3(cat3).Cat3_Checked
                            Next
                        End If

                    Next
                End If
            Next
        End If

        ' The italic "no category" node is added last, which puts it at index Categories_count
        ' whatever the number of categories.
        Dim Ndl As New TreeNode(LG_GZ_ssCategorie(LG_Sel))

        Ndl.NodeFont = New Font(TV_Categories.Font.FontFamily, TV_Categories.Font.Size, FontStyle.Italic)
        TV_Categories.Nodes.Add(Ndl)
        TV_Categories.Nodes(Categories_count).Checked = Categories_NoDef_Checked
        TV_Categories_Event = True

    End Sub

    Private Sub Actions_Conso_ExpCSV_Click(sender As Object, e As EventArgs) Handles Actions_Conso_ExpCSV.Click


    End Sub

    Private Sub DonnéesParHeuresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Actions_Conso_ExpCSV1.Click, But_Export_J.Click
        ' Needs a selected network that has at least one group. Otherwise the user gets a
        ' localized error and no dialog is shown.
        If ResGZConso_sel < 0 Then Exit Sub
        If RGZ(ResGZConso_sel).Groups_Count <= 0 Then
            MsgBox(LG_Err_Exp_CSV(LG_Sel), MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim saveFile As New SaveFileDialog
        saveFile.RestoreDirectory = True
        ' The default file name is the network name, a localized "day" suffix and .csv. Nothing is
        ' written if the dialog is cancelled.
        saveFile.FileName = RGZ(ResGZConso_sel).Name & LG_CSV_File_Day(LG_Sel) & ".csv"
        saveFile.Filter = "Fichiers CSV|*.csv"
        saveFile.CheckPathExists = True
        If saveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then Save_Conso_Csv(saveFile.FileName)
    End Sub

    Private Sub DonnéesParHeuresToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles Actions_Conso_ExpCSV2.Click, But_Export_H.Click
        ' Same guards as the daily export. This one writes the per-hour data through
        ' Save_Conso_Csv_Heures, and its error box also has a localized title.
        If ResGZConso_sel < 0 Then Exit Sub
        If RGZ(ResGZConso_sel).Groups_Count <= 0 Then
            MsgBox(LG_Err_Exp_CSV(LG_Sel), MsgBoxStyle.Exclamation, LG_Attention(LG_Sel))
            Exit Sub
        End If
        Dim saveFile As New SaveFileDialog
        saveFile.RestoreDirectory = True
        ' The default name uses the localized "hour" suffix in place of the "day" one.
        saveFile.FileName = RGZ(ResGZConso_sel).Name & LG_CSV_File_Hour(LG_Sel) & ".csv"
        saveFile.Filter = "Fichiers CSV|*.csv"
        saveFile.CheckPathExists = True
        If saveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then Save_Conso_Csv_Heures(saveFile.FileName)

    End Sub
    Private Sub EnvoyerParMailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnvoyerParMailToolStripMenuItem.Click

        ' Same export guards, then the selected user's mail settings are checked before the send
        ' form opens.
        If ResGZConso_sel < 0 Then Exit Sub
        If RGZ(ResGZConso_sel).Groups_Count <= 0 Then
            MsgBox(LG_Err_Exp_CSV(LG_Sel), MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If User_Selected < 0 Then GoTo abort
        ' "#" marks a mail setting that has not been filled in. No user selected, or any of the
        ' four fields set to "#", jumps to abort and shows a message in place of the mail form.
        If Users(User_Selected).Mail_address = "#" Then GoTo abort
        If Users(User_Selected).Mail_PassWord = "#" Then GoTo abort
        If Users(User_Selected).Mail_smtp = "#" Then GoTo abort
        If Users(User_Selected).Mail_UserName = "#" Then GoTo abort
        Form_Mask.Set_WinMask(Me, Form_SendMailFile)
        Form_Mask.ShowDialog()

        ' Keeps the success path from running into the abort message below.
        Exit Sub

abort:
        MsgBox(LG_MailnotDefined(LG_Sel), MsgBoxStyle.Information)

    End Sub

End Class
