''' <summary>
''' Consumption tab: the selection tree, the hourly buffer, the alerts and the collection state.
''' </summary>
Partial Public Class Form1

    ''' <summary>
    ''' True when the plug lies in the consumption selection: the plug, else its location, else
    ''' its group, else the whole network.
    ''' </summary>
    Private Function Priz_In_Conso_Sel(ByVal G As Integer, ByVal Z As Integer) As Boolean
        If GZConso_sel >= 0 Then Return G = GroupGZConso_sel And Z = GZConso_sel
        If GroupGZConso_sel >= 0 And G <> GroupGZConso_sel Then Return False
        If LocGZConso_Sel >= 0 Then Return RGZ(ResGZConso_sel).Groups(G).Priz(Z).Location_Index = LocGZConso_Sel
        Return True
    End Function

    ''' <summary>
    ''' Fills Consos_Watt, one slot an hour ending today at 23h, with the sum of the selected plugs
    ''' that pass the category filter.
    ''' </summary>
    Public Sub Calcul_Conso_GZ()
        Dim Nb_GZ As Integer = 0
        Dim GZ_Date_23h As Integer

        Consos_Date_23h = Date.Today.AddHours(23)
        For h As Integer = 0 To Consos_Watt.Length - 1
            Consos_Watt(h) = New Str_CalConso
            Consos_Watt(h).Flag_Hour = &HC0
        Next
        If ResGZConso_sel < 0 Or ResGZConso_sel >= RGZ_Count Then Exit Sub
        GZ_Date_23h = Convert_DateToGZDate(Consos_Date_23h)
        For G As Integer = 0 To RGZ(ResGZConso_sel).Groups_Count - 1
            For Z As Integer = 0 To RGZ(ResGZConso_sel).Groups(G).Priz_Count - 1
                RGZ(ResGZConso_sel).Groups(G).Priz(Z).Conso_Filter_Match = Not Check_Conso_Categories.Checked OrElse Categorie_Is_checked(ResGZConso_sel, G, Z)
                If Priz_In_Conso_Sel(G, Z) Then
                    Nb_GZ += 1
                    If RGZ(ResGZConso_sel).Groups(G).Priz(Z).Conso_Filter_Match Then Add_GZ_Conso(ResGZConso_sel, G, Z, GZ_Date_23h)
                End If
            Next
        Next
        If GZConso_sel >= 0 Then
            L_Consos_NbGZ.Text = LG_GZ_1GZ_Sel(LG_Sel)
        ElseIf LocGZConso_Sel >= 0 Then
            L_Consos_NbGZ.Text = String.Format(LG_GZ_xGZ_Sel_Loc(LG_Sel), Nb_GZ)
        ElseIf GroupGZConso_sel >= 0 Then
            L_Consos_NbGZ.Text = String.Format(LG_GZ_xGZ_Sel_Group(LG_Sel), Nb_GZ)
        Else
            L_Consos_NbGZ.Text = String.Format(LG_GZ_xGZ_Sel_Res(LG_Sel), Nb_GZ)
        End If
    End Sub

    ''' <summary>
    ''' Flags each plug whose alert is on and which passed its threshold in a record newer than the
    ''' last acknowledgement (both in quarter-hours since 2001).
    ''' </summary>
    Public Sub Control_Alerte_Conso()
        For R As Integer = 0 To RGZ_Count - 1
            For G As Integer = 0 To RGZ(R).Groups_Count - 1
                For Z As Integer = 0 To RGZ(R).Groups(G).Priz_Count - 1
                    With RGZ(R).Groups(G).Priz(Z)
                        .Conso_Alerte_Present = False
                        If .Conso_Alerte_En Then
                            For n As Integer = .Conso_Count - 1 To 0 Step -1
                                If .Conso_Last_GZDate - 4 * (.Conso_Count - 1 - n) <= Prefs_AlerteConso_Date_Acq Then Exit For
                                If Control_Seuil_Alerte(R, G, Z, n, .Conso_Alerte_kWh * 1000) Then
                                    .Conso_Alerte_Present = True
                                    Exit For
                                End If
                            Next
                        End If
                    End With
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Days since the consumption was last collected, over the plugs in service: green up to 30
    ''' days, orange up to the 40 days a plug keeps, red beyond, when data is being lost.
    ''' </summary>
    Public Sub Control_Date_Consommations()
        Dim Age_Max As Integer = -1
        Dim Maintenant As Integer = Convert_DateToGZDate(Date.Now)

        For R As Integer = 0 To RGZ_Count - 1
            For G As Integer = 0 To RGZ(R).Groups_Count - 1
                For Z As Integer = 0 To RGZ(R).Groups(G).Priz_Count - 1
                    With RGZ(R).Groups(G).Priz(Z)
                        If (.Param1 And Param1_HS) = 0 Then
                            If .Conso_Count > 0 Then
                                Age_Max = Math.Max(Age_Max, (Maintenant - .Conso_Last_GZDate) \ 96)
                            Else
                                Age_Max = Math.Max(Age_Max, 41)
                            End If
                        End If
                    End With
                Next
            Next
        Next
        Panel_TNCONS.Visible = True
        If Age_Max < 0 Then
            L_ATNCONS.Text = LG_Nocons(LG_Sel)
            Panel_TNCONS.BackgroundImage = My.Resources.BM_O1
            Set_Picto_Etat(Pic_Status_GZ_Conso, 7)
            Panel_alerte_date_conso.Visible = False
        ElseIf Age_Max <= 30 Then
            L_ATNCONS.Text = LG_alerteConsoDate0(LG_Sel)
            Panel_TNCONS.BackgroundImage = My.Resources.BM_V1
            Set_Picto_Etat(Pic_Status_GZ_Conso, 6)
            Panel_alerte_date_conso.Visible = False
        ElseIf Age_Max <= 40 Then
            L_ATNCONS.Text = LG_alerteConsoDate1(LG_Sel)
            Panel_TNCONS.BackgroundImage = My.Resources.BM_O1
            Set_Picto_Etat(Pic_Status_GZ_Conso, 7)
            Panel_alerte_date_conso.Visible = True
        Else
            L_ATNCONS.Text = LG_alerteConsoDate2(LG_Sel)
            Panel_TNCONS.BackgroundImage = My.Resources.BM_R1
            Set_Picto_Etat(Pic_Status_GZ_Conso, 8)
            Panel_alerte_date_conso.Visible = True
        End If
        PopUpNewsMonitoring()
    End Sub

    ''' <summary>
    ''' The consumption tree has the shape of the network tree, so it is cloned from it.
    ''' </summary>
    Public Sub Create_TreeView_Conso()
        TV_GZ_Conso.Nodes.Clear()
        For Each Nod As TreeNode In TV_Reseau.Nodes
            TV_GZ_Conso.Nodes.Add(CType(Nod.Clone(), TreeNode))
        Next
        ResGZConso_sel = -1
        GroupGZConso_sel = -1
        LocGZConso_Sel = -1
        GZConso_sel = -1
        Req_Rebuild_TV_conso = False
    End Sub

    Public Sub Set_Buttons_GZ_Conso_TreeView()
        But_Actions_Conso.Enabled = ResGZConso_sel >= 0
        But_TVConso_Plus.Enabled = ResGZConso_sel >= 0
        But_TVConso_Moins.Enabled = ResGZConso_sel >= 0
        But_Conso_live.Enabled = GZConso_sel >= 0
        If Privilege = 2 Or Privilege = 3 Then affectationPrivileges()
    End Sub
End Class
