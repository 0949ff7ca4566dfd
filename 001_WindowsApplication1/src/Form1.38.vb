''' <summary>
''' Consumption tab: the selection in the consumption tree and the collection of the readings.
''' </summary>
Partial Public Class Form1

    ''' <summary>
    ''' Sets the consumption selection from the node, in the shape Create_TV_Reseau gives the tree:
    ''' network, group, then the group's plugs without a location followed by one node per location
    ''' holding its plugs (a plug whose location is out of range shows in every one).
    ''' </summary>
    Private Sub TV_GZ_Conso_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TV_GZ_Conso.AfterSelect
        If Conso_Event_EN = False Or Req_Rebuild_TV_conso Then Exit Sub
        ResGZConso_sel = -1
        GroupGZConso_sel = -1
        LocGZConso_Sel = -1
        GZConso_sel = -1
        Dim Chemin As New List(Of Integer)
        Dim Noeud As TreeNode = e.Node
        Do While Noeud IsNot Nothing
            Chemin.Insert(0, Noeud.Index)
            Noeud = Noeud.Parent
        Loop
        ResGZConso_sel = Chemin(0)
        If Chemin.Count > 1 Then GroupGZConso_sel = Chemin(1)
        If Chemin.Count > 2 Then
            Dim Lieux As New List(Of Integer)
            With RGZ(ResGZConso_sel).Groups(GroupGZConso_sel)
                For Z As Integer = 0 To .Priz_Count - 1
                    If .Priz(Z).Location_Index = 0 Or .Priz(Z).Location_Index > .Nb_Location Then Lieux.Add(Z)
                Next
                If Chemin(2) < Lieux.Count Then
                    GZConso_sel = Lieux(Chemin(2))
                Else
                    LocGZConso_Sel = Chemin(2) - Lieux.Count + 1
                    If Chemin.Count > 3 Then
                        Lieux.Clear()
                        For Z As Integer = 0 To .Priz_Count - 1
                            If .Priz(Z).Location_Index = LocGZConso_Sel Or .Priz(Z).Location_Index > .Nb_Location Then Lieux.Add(Z)
                        Next
                        GZConso_sel = Lieux(Chemin(3))
                    End If
                End If
            End With
        End If
        Calcul_Conso_GZ()
        AFF_Infos_RGZ_Conso()
        Aff_Conso_Range()
        Trace_Conso_31_Days()
        Set_Buttons_GZ_Conso_TreeView()
    End Sub

    ''' <summary>
    ''' Downloads the selection's consumption from the plugs, then recomputes and redraws in the
    ''' order the USB key import uses.
    ''' </summary>
    Private Sub But_Collecte_Conso_Click(sender As Object, e As EventArgs) Handles But_Collecte_Conso.Click, But_Load_Conso.Click
        If ResGZConso_sel = -1 Then Exit Sub
        Form_Mask.Set_WinMask(Me, Form_Download_Conso)
        Form_Mask.ShowDialog()
        Calcul_Conso_GZ()
        Control_Alerte_Conso()
        Control_Date_Consommations()
        AFF_Infos_RGZ_Conso()
        TV_Reseau_Conso_Set_Pictos()
    End Sub
End Class
