' Handles the consumption view of the form: a tree whose top, group, location and leaf nodes
' mirror the RGZ array with its Groups and Priz entries, an hourly energy array and a 31-column
' chart. Add_GZ_Conso walks one Priz's records backwards in time into the shared Consos_Watt array
' and leaves Conso_GZ_Delta_Index for its callers. TV_Reseau_Conso_Set_Pictos first refreshes each
' Priz's Conso_Status against the current hour, then sets icons and colours, raising alerts up
' from leaf to location, group and top node. AFF_Infos_RGZ_Conso writes the selection path into a
' label, calls the scale and chart routines, and enables buttons depending on whether the tree has
' any nodes. The tree handlers do nothing while Req_Rebuild_TV_conso is set, because the nodes are
' found by position from the RGZ data and could be out of step with it.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub TV_GZ_Conso_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TV_GZ_Conso.NodeMouseClick
        ' Makes any mouse button, not only the left one, select the clicked node, but only while
        ' consumption events are enabled and no rebuild of the tree is pending.
        If Conso_Event_EN = False Then Exit Sub
        If Req_Rebuild_TV_conso = True Then Exit Sub
        TV_GZ_Conso.SelectedNode = e.Node
    End Sub

    ''' <summary>
    ''' Dates here count 15-minute units, and each record covers one hour, so both date cursors step
    ''' by 4. The slot cursor W starts at 87839 and moves down one slot per hour from Conso_Date.
    ''' The record cursor i2 starts at the newest record, whose date is Conso_Last_GZDate, and moves
    ''' down only when the slot date equals the record date. Records therefore land only when the
    ''' two dates meet on the same 4-step grid. If Conso_Date is below the last record date, or
    ''' differs from it by a value that is not a multiple of 4, nothing is written and the loop runs
    ''' until W drops below 0.
    ''' </summary>
    Sub Add_GZ_Conso(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer, ByVal Conso_Date As Integer)
        Dim W As Integer
        Dim L_Conso_Date As Integer
        Dim i2 As Integer
        Dim V_Flags_Hour As Byte


        L_Conso_Date = RGZ(R).Groups(G).Priz(Z).Conso_Last_GZDate

        ' With no records the sub returns at once and Conso_GZ_Delta_Index keeps whatever value it
        ' held before.
        If RGZ(R).Groups(G).Priz(Z).Conso_Count <= 0 Then
            Exit Sub
        End If

        i2 = RGZ(R).Groups(G).Priz(Z).Conso_Count - 1
        W = 92159 - 4320

        While (1 = 1)
            ' Example: Conso_Date 1000 and last record date 992 skip slots 87839 and 87838 (dates
            ' 1000 and 996), then record i2 goes into slot 87837.
            If Conso_Date = L_Conso_Date Then
                V_Flags_Hour = RGZ(R).Groups(G).Priz(Z).Conso(i2).Flags_Hour
                ' The low four bits of Flags_Hour mark which quarters of the hour (:00, :15, :30,
                ' :45) hold data. Only those quarters are added.
                If (V_Flags_Hour And &HF) > 0 Then

                    ' Keeps the slot's own quarter bits, adds this record's bits, and clears the
                    ' slot's upper bits.
                    Consos_Watt(W).Flag_Hour = (Consos_Watt(W).Flag_Hour And &HF) Or (V_Flags_Hour And &HF)

                    ' For any type other than 10, only phase 1 of Energy1 is used. Each value is
                    ' divided by 1000 before it is summed into the slot.
                    If RGZ(R).Groups(G).Priz(Z).Type <> 10 Then

                        If (V_Flags_Hour And 1) Then
                            Consos_Watt(W).NRJ1_00 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP1_00 / 1000
                            ' For network energy types 4 and 0, the same Energy1 value is also
                            ' summed into the second series, so both series carry it.
                            If RGZ(R).EnrgeyType2 = 4 Or RGZ(R).EnrgeyType2 = 0 Then
                                Consos_Watt(W).NRJ2_00 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP1_00 / 1000
                            End If
                        End If
                        If (V_Flags_Hour And 2) Then
                            Consos_Watt(W).NRJ1_15 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP1_15 / 1000
                            If RGZ(R).EnrgeyType2 = 4 Or RGZ(R).EnrgeyType2 = 0 Then
                                Consos_Watt(W).NRJ2_15 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP1_15 / 1000
                            End If
                        End If
                        If (V_Flags_Hour And 4) Then
                            Consos_Watt(W).NRJ1_30 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP1_30 / 1000
                            If RGZ(R).EnrgeyType2 = 4 Or RGZ(R).EnrgeyType2 = 0 Then
                                Consos_Watt(W).NRJ2_30 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP1_30 / 1000
                            End If
                        End If
                        If (V_Flags_Hour And 8) Then
                            Consos_Watt(W).NRJ1_45 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP1_45 / 1000
                            If RGZ(R).EnrgeyType2 = 4 Or RGZ(R).EnrgeyType2 = 0 Then
                                Consos_Watt(W).NRJ2_45 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP1_45 / 1000
                            End If
                        End If
                    Else
                        'Conso produit
                        If (V_Flags_Hour And 1) Then
                            Consos_Watt(W).NRJ1_00 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP1_00 / 1000
                            Consos_Watt(W).NRJ2_00 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy2.ValueP1_00 / 1000
                        End If
                        If (V_Flags_Hour And 2) Then
                            Consos_Watt(W).NRJ1_15 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP1_15 / 1000
                            Consos_Watt(W).NRJ2_15 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy2.ValueP1_15 / 1000
                        End If
                        If (V_Flags_Hour And 4) Then
                            Consos_Watt(W).NRJ1_30 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP1_30 / 1000
                            Consos_Watt(W).NRJ2_30 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy2.ValueP1_30 / 1000
                        End If
                        If (V_Flags_Hour And 8) Then
                            Consos_Watt(W).NRJ1_45 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP1_45 / 1000
                            Consos_Watt(W).NRJ2_45 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy2.ValueP1_45 / 1000
                        End If

                        ' Type 10 sums Energy1 into series 1 and Energy2 into series 2. Phase 2 is
                        ' added when Triphase_Phase_Mode is 1 or more, and phase 3 is added only
                        ' when it is 2 or more.
                        If RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode >= 1 Then
                            If (V_Flags_Hour And 1) Then
                                Consos_Watt(W).NRJ1_00 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP2_00 / 1000
                                Consos_Watt(W).NRJ2_00 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy2.ValueP2_00 / 1000
                            End If
                            If (V_Flags_Hour And 2) Then
                                Consos_Watt(W).NRJ1_15 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP2_15 / 1000
                                Consos_Watt(W).NRJ2_15 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy2.ValueP2_15 / 1000
                            End If
                            If (V_Flags_Hour And 4) Then
                                Consos_Watt(W).NRJ1_30 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP2_30 / 1000
                                Consos_Watt(W).NRJ2_30 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy2.ValueP2_30 / 1000
                            End If
                            If (V_Flags_Hour And 8) Then
                                Consos_Watt(W).NRJ1_45 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP2_45 / 1000
                                Consos_Watt(W).NRJ2_45 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy2.ValueP2_45 / 1000
                            End If
                        End If

                        If RGZ(R).Groups(G).Priz(Z).Triphase_Phase_Mode >= 2 Then
                            If (V_Flags_Hour And 1) Then
                                Consos_Watt(W).NRJ1_00 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP3_00 / 1000
                                Consos_Watt(W).NRJ2_00 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy2.ValueP3_00 / 1000
                            End If
                            If (V_Flags_Hour And 2) Then
                                Consos_Watt(W).NRJ1_15 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP3_15 / 1000
                                Consos_Watt(W).NRJ2_15 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy2.ValueP3_15 / 1000
                            End If
                            If (V_Flags_Hour And 4) Then
                                Consos_Watt(W).NRJ1_30 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP3_30 / 1000
                                Consos_Watt(W).NRJ2_30 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy2.ValueP3_30 / 1000
                            End If
                            If (V_Flags_Hour And 8) Then
                                Consos_Watt(W).NRJ1_45 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy1.ValueP3_45 / 1000
                                Consos_Watt(W).NRJ2_45 += RGZ(R).Groups(G).Priz(Z).Conso(i2).Energy2.ValueP3_45 / 1000
                            End If
                        End If

                    End If
                Else
                    ' A record with no quarter bits leaves the slot's sums alone and only turns a
                    ' slot flag of &HC0 into &H80.
                    If Consos_Watt(W).Flag_Hour = &HC0 Then
                        Consos_Watt(W).Flag_Hour = &H80
                    End If
                End If

                L_Conso_Date -= 4
                i2 -= 1
                ' Leaving here skips the W decrement below, so W still points at the slot just
                ' written. The delta index computed after the loop relies on this.
                If i2 < 0 Then Exit While
            End If

            Conso_Date -= 4
            W -= 1
            If W < 0 Then Exit While

        End While
        ' This is one above the lowest slot this call wrote, or 0 when the slots ran out; the
        ' callers add the 1 back. Example: one record whose date equals Conso_Date is written at
        ' 87839, so the index becomes 87840.
        Conso_GZ_Delta_Index = W + 1
    End Sub


    ''' <summary>
    ''' The whole tree is restyled from the data on each call. It assumes the node order that the
    ''' tree build produced: top node per RGZ, then group node, then, under each group, first one
    ''' node per Priz that has no location and then one node per location holding its Priz nodes.
    ''' </summary>
    Sub TV_Reseau_Conso_Set_Pictos()
        Dim i, ir As Integer
        Dim Date_2001 As DateTime
        Dim DateJ_2001 As DateTime
        Dim Location_Index As Integer
        Dim Priz_Index As Integer
        Dim Color_Pictos As Color
        Dim G_Alert, L_Alert As Boolean
        Dim Parent_Alert As Boolean
        Dim Image_Index As Integer

        If RGZ_Count = 0 Then Exit Sub
        If Req_Rebuild_TV_conso = True Then Exit Sub

        'Calcul JPA
        Date_2001 = New DateTime(2001, 1, 1)
        With Date.Now
            DateJ_2001 = New DateTime(.Year, .Month, .Day, .Hour, 0, 0, 0)
        End With
        ' A tick is 100 ns, so 9,000,000,000 ticks make 15 minutes, and i counts quarter-hours
        ' from 2001-01-01 to the start of the current hour. Minutes are zeroed, so i is always a
        ' multiple of 4 and equals a record date for the current hour.
        i = (DateJ_2001.Ticks - Date_2001.Ticks) / 9000000000

        For ir = 0 To RGZ_Count - 1
            Parent_Alert = False

            If RGZ(ir).Groups_Count > 0 Then
                Parent_Alert = False
                For ig = 0 To RGZ(ir).Groups_Count - 1

                    G_Alert = False

                    If RGZ(ir).Groups(ig).Priz_Count > 0 Then
                        Location_Index = -1
                        Priz_Index = -1

                        ' The pass at il 0 handles Priz entries placed directly under the group.
                        ' Passes 1 to Nb_Location each handle one location node. The
                        ' Location_Index variable counts group children in that same order.
                        For il = 0 To RGZ(ir).Groups(ig).Nb_Location
                            L_Alert = False

                            If il > 0 Then
                                Location_Index += 1
                                Priz_Index = -1
                            End If

                            For iz = 0 To RGZ(ir).Groups(ig).Priz_Count - 1
                                ' An entry matches its own location's pass, and also every pass
                                ' when its Location_Index exceeds Nb_Location.
                                If RGZ(ir).Groups(ig).Priz(iz).Location_Index = il Or RGZ(ir).Groups(ig).Priz(iz).Location_Index > RGZ(ir).Groups(ig).Nb_Location Then

                                    Priz_Index += 1

                                    'ajustement index Consos
                                    If RGZ(ir).Groups(ig).Priz(iz).Conso_Status <> 1 Then
                                        ' A status of 1 is left untouched. Otherwise the status
                                        ' becomes 2 when the newest record is for the current
                                        ' hour, and 0 when it is not.
                                        If RGZ(ir).Groups(ig).Priz(iz).Conso_Last_GZDate <> i Then
                                            RGZ(ir).Groups(ig).Priz(iz).Conso_Status = 0
                                        Else
                                            RGZ(ir).Groups(ig).Priz(iz).Conso_Status = 2
                                        End If
                                    End If

                                    ' The first Priz of a group uses its own icon set. For both
                                    ' sets the order of precedence is: Param1 bit &H2, then status
                                    ' 1, then alert, then status 2, then the default icon.
                                    If iz = 0 Then
                                        If (RGZ(ir).Groups(ig).Priz(iz).Param1 And &H2) <> 0 Then
                                            Image_Index = 76
                                        ElseIf RGZ(ir).Groups(ig).Priz(iz).Conso_Status = 1 Then
                                            Image_Index = 20
                                        ElseIf RGZ(ir).Groups(ig).Priz(iz).Conso_Alerte_Present = True Then
                                            Image_Index = 33
                                            ' An alert sets all three flags, so the location,
                                            ' group and top node also get alert icons.
                                            G_Alert = True
                                            L_Alert = True
                                            Parent_Alert = True
                                        ElseIf RGZ(ir).Groups(ig).Priz(iz).Conso_Status = 2 Then
                                            Image_Index = 26
                                        Else
                                            Image_Index = 2
                                        End If
                                    Else
                                        If (RGZ(ir).Groups(ig).Priz(iz).Param1 And &H2) <> 0 Then
                                            Image_Index = 75
                                        ElseIf RGZ(ir).Groups(ig).Priz(iz).Conso_Status = 1 Then
                                            Image_Index = 21
                                        ElseIf RGZ(ir).Groups(ig).Priz(iz).Conso_Alerte_Present = True Then
                                            Image_Index = 34
                                            G_Alert = True
                                            L_Alert = True
                                            Parent_Alert = True
                                        ElseIf RGZ(ir).Groups(ig).Priz(iz).Conso_Status = 2 Then
                                            Image_Index = 27
                                        Else
                                            Image_Index = 3
                                        End If
                                    End If

                                    ' A filter match gives darker grey text. Param1 bit &H2 then
                                    ' overrides this with silver, and a MAC of 0 overrides it with
                                    ' red.
                                    If RGZ(ir).Groups(ig).Priz(iz).Conso_Filter_Match = True Then
                                        Color_Pictos = Color.FromArgb(96, 96, 96)
                                    Else
                                        Color_Pictos = Color.FromArgb(160, 160, 160)
                                    End If

                                    If (RGZ(ir).Groups(ig).Priz(iz).Param1 And &H2) <> 0 Then
                                        Color_Pictos = Color.Silver
                                    ElseIf RGZ(ir).Groups(ig).Priz(iz).MAC = 0 Then
                                        Color_Pictos = Color.Red
                                    End If

                                    ' In the direct pass each matching entry takes the next group
                                    ' child. Inside a location it takes the next child of that
                                    ' location node.
                                    If il = 0 Then
                                        Location_Index += 1
                                        TV_GZ_Conso.Nodes(ir).Nodes(ig).Nodes(Location_Index).ImageIndex = Image_Index
                                        TV_GZ_Conso.Nodes(ir).Nodes(ig).Nodes(Location_Index).SelectedImageIndex = Image_Index
                                        TV_GZ_Conso.Nodes(ir).Nodes(ig).Nodes(Location_Index).ForeColor = Color_Pictos
                                    Else
                                        TV_GZ_Conso.Nodes(ir).Nodes(ig).Nodes(Location_Index).Nodes(Priz_Index).ImageIndex = Image_Index
                                        TV_GZ_Conso.Nodes(ir).Nodes(ig).Nodes(Location_Index).Nodes(Priz_Index).SelectedImageIndex = Image_Index
                                        TV_GZ_Conso.Nodes(ir).Nodes(ig).Nodes(Location_Index).Nodes(Priz_Index).ForeColor = Color_Pictos
                                    End If
                                End If
                            Next

                            ' Location nodes are re-iconed after their children: 38 if any child
                            ' raised an alert, 4 otherwise.
                            If il > 0 Then
                                If L_Alert Then
                                    TV_GZ_Conso.Nodes(ir).Nodes(ig).Nodes(Location_Index).ImageIndex = 38
                                    TV_GZ_Conso.Nodes(ir).Nodes(ig).Nodes(Location_Index).SelectedImageIndex = 38
                                Else
                                    TV_GZ_Conso.Nodes(ir).Nodes(ig).Nodes(Location_Index).ImageIndex = 4
                                    TV_GZ_Conso.Nodes(ir).Nodes(ig).Nodes(Location_Index).SelectedImageIndex = 4
                                End If
                            End If
                        Next
                    End If


                    If G_Alert Then
                        TV_GZ_Conso.Nodes(ir).Nodes(ig).ImageIndex = 37
                        TV_GZ_Conso.Nodes(ir).Nodes(ig).SelectedImageIndex = 37
                        Parent_Alert = True
                    Else
                        TV_GZ_Conso.Nodes(ir).Nodes(ig).ImageIndex = 1
                        TV_GZ_Conso.Nodes(ir).Nodes(ig).SelectedImageIndex = 1

                    End If

                Next
            End If

            If Parent_Alert Then
                TV_GZ_Conso.Nodes(ir).ImageIndex = 36
                TV_GZ_Conso.Nodes(ir).SelectedImageIndex = 36
            Else
                TV_GZ_Conso.Nodes(ir).ImageIndex = 0
                TV_GZ_Conso.Nodes(ir).SelectedImageIndex = 0
            End If

        Next
    End Sub


    ''' <summary>
    ''' The label shows the selection as parts joined by " • ". Only the parts whose selection index
    ''' is 0 or more are included, and no group part is added without a network.
    ''' </summary>
    Sub AFF_Infos_RGZ_Conso()

        If ResGZConso_sel >= 0 Then
            L_Conso_RGZ_Sel.Text = RGZ(ResGZConso_sel).Name

            If GroupGZConso_sel >= 0 Then
                L_Conso_RGZ_Sel.Text &= " • " & RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Name

                ' When a location is selected with no Priz, its name comes from the selected tree
                ' node, because only a Priz's Location_Index leads back to Groups.Location.
                If LocGZConso_Sel >= 0 AndAlso GZConso_sel = -1 Then
                    L_Conso_RGZ_Sel.Text &= " • " & TV_GZ_Conso.SelectedNode.Text
                End If

                If GZConso_sel >= 0 Then
                    ' Location_Index is 1-based here: 0 means no location, and index n reads
                    ' Location(n - 1).
                    If RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Location_Index > 0 Then
                        L_Conso_RGZ_Sel.Text &= " • " & RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Location(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Location_Index - 1).Name
                    End If
                    L_Conso_RGZ_Sel.Text &= " • " & RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Name
                End If

            End If
        End If


        ' The redraw runs in this order: GetMaxDay, then the scale, then the chart.
        GetMaxDay()

        Trace_Echelle_Conso()

        Trace_Conso()
        If TV_GZ_Conso.Nodes.Count = 0 Then
            But_Puissance_Instant.Enabled = False
            But_Puissance_Instant.BackColor = bleu
        Else
            ' The live and instant-power buttons are enabled only when a single Priz is selected.
            ' This code never turns them off when the tree has nodes.
            If GZConso_sel >= 0 Then

                But_Conso_live.Enabled = True
                But_Puissance_Instant.Enabled = True

            End If
            But_Puissance_Instant.BackColor = bleu
        End If


        If TV_GZ_Conso.Nodes.Count = 0 Then
            But_Collecte_Conso.Enabled = False
            But_Collecte_Conso.BackColor = bleu

            But_Export_Res_Usb_Collect.Enabled = False
            But_Import_Res_Usb_Collect.Enabled = False

            But_Export_J.Enabled = False
            But_Export_J.BackColor = bleu

            But_Export_H.Enabled = False
            But_Export_H.BackColor = bleu

            But_Acquit_Alarm.Enabled = False
            But_Acquit_Alarm.BackColor = bleu

            But_Comparateur.Enabled = False
            But_Comparateur.BackColor = bleu

        Else
            But_Collecte_Conso.Enabled = True
            But_Collecte_Conso.BackColor = bleu

            But_Export_Res_Usb_Collect.Enabled = True
            But_Import_Res_Usb_Collect.Enabled = True

            But_Export_J.Enabled = True
            But_Export_J.BackColor = bleu

            But_Export_H.Enabled = True
            But_Export_H.BackColor = bleu

            But_Acquit_Alarm.Enabled = True
            But_Acquit_Alarm.BackColor = bleu

            But_Comparateur.Enabled = True
            But_Comparateur.BackColor = bleu
        End If

        ' affectationPrivileges runs after all the enabling above, so what it sets for privilege
        ' levels 2 and 3 takes effect last.
        If Privilege = 2 Or Privilege = 3 Then
            affectationPrivileges()
        End If

    End Sub

    Private Sub Pic_Consos_40_Days_MouseDown(sender As Object, e As MouseEventArgs) Handles Pic_Consos_40_Days.MouseDown
        Dim max As Integer
        Dim X_Sel As Integer
        Dim Date_sel As Integer

        ' The chart shows 31 day columns, with column 15 mapped to the scroll bar's current Value.
        ' The start day is Value minus 15, limited to the range 0 to 3629.
        max = HScrollBar_Consos.Value - 15
        If max < 0 Then max = 0
        If max > 3629 Then max = 3629

        ' Each column is 17 pixels wide after a 2-pixel margin. Fix truncates toward zero, so X of
        ' 0 or 1 still gives column 0. Example: Value 100 and a click at X 53 give a start of 85
        ' and column 3, so Value becomes 88.
        X_Sel = Fix((e.X - 2) / 17)
        If X_Sel >= 0 And X_Sel < 31 Then
            Date_sel = max + X_Sel
            HScrollBar_Consos.Value = Date_sel
        End If
    End Sub

End Class
