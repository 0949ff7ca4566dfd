''' <summary>
''' The network tab: networks, groups and plugs built from the buttons, the tree's right-click
''' panel, save and load.
''' </summary>
Public Class Network_Tests
    ''' <summary>
    ''' Logs in as admin, opens the network tab and answers the new-network dialog with "Maison". In
    ''' the tree, Nodes(0) is the network, its Nodes(0) is the group, and the group's children are
    ''' its plugs. The group node is selected before each plug is added, because adding works on the
    ''' selected node. The tests then find three plugs, so the group already holds one plug once the
    ''' network is created.
    ''' </summary>
    Private Shared Function Reseau_Avec_Deux_Prises() As WindowsApplication1.Form1
        Dim F = Connecter_Admin()
        F.TabControl1.SelectedIndex = WindowsApplication1.Variables_Globales.Onglets.Reseau
        Application.DoEvents()
        ' The handler is registered before the click that opens Form_New_Network. It fills in the
        ' name and closes the dialog with OK.
        Repondre("Form_New_Network", Sub(D)
                                        CType(D, WindowsApplication1.Form_New_Network).L_inputname_New.Text = "Maison"
                                        D.DialogResult = DialogResult.OK
                                    End Sub)
        Cliquer(F.But_Add_Reseau)
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0)
        Cliquer(F.But_Add_Priz)
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0)
        Cliquer(F.But_Add_Priz)
        Return F
    End Function

    <Fact>
    Public Sub A_Network_Built_And_Renamed_Is_Saved_And_Loaded_Back()
        Executer(Sub() A_Network_Built_And_Renamed_Is_Saved_And_Loaded_Back_Corps())
    End Sub

    Private Sub A_Network_Built_And_Renamed_Is_Saved_And_Loaded_Back_Corps()
        Dim F = Reseau_Avec_Deux_Prises()
        Assert.Equal(1, WindowsApplication1.Variables_Globales.RGZ_Count)
        Assert.Equal(1, WindowsApplication1.Variables_Globales.RGZ(0).Groups_Count)
        Assert.Equal(3, WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz_Count)

        ' Renaming the network node opens Form_NewGZ, not Form_New_Network, so the answer is set
        ' up for that dialog.
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0)
        Repondre("Form_NewGZ", Sub(D)
                                   CType(D, WindowsApplication1.Form_NewGZ).L_inputname_New.Text = "Chalet"
                                   D.DialogResult = DialogResult.OK
                               End Sub)
        Cliquer(F.But_Renommer)
        Assert.Equal("Chalet", WindowsApplication1.Variables_Globales.RGZ(0).Name)

        ' Setting the count to zero and RGZ to Nothing clears memory. The load must then rebuild
        ' the whole network, including its name and plug count, from the saved file.
        Assert.True(WindowsApplication1.Fichiers.Save_Config_Reseaux())
        WindowsApplication1.Variables_Globales.RGZ_Count = 0
        WindowsApplication1.Variables_Globales.RGZ = Nothing
        WindowsApplication1.Fichiers.Load_Config_Reseaux()
        Assert.Equal(1, WindowsApplication1.Variables_Globales.RGZ_Count)
        Assert.Equal("Chalet", WindowsApplication1.Variables_Globales.RGZ(0).Name)
        Assert.Equal(3, WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz_Count)
    End Sub

    <Fact>
    Public Sub A_Plug_Is_Deleted_From_The_Right_Click_Panel()
        Executer(Sub() A_Plug_Is_Deleted_From_The_Right_Click_Panel_Corps())
    End Sub

    Private Sub A_Plug_Is_Deleted_From_The_Right_Click_Panel_Corps()
        Dim F = Reseau_Avec_Deux_Prises()
        ' Create_TV_Reseau rebuilds the tree from RGZ, so Nodes(2) is the third plug when it is
        ' selected.
        F.Create_TV_Reseau()
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0).Nodes(2)
        ' The deletion asks for confirmation, answered Yes. Afterwards the group holds two plugs
        ' and the level-3 right-click panel is hidden.
        Repondre_Message(DialogResult.Yes)
        Cliquer(F.But_Sup_Module)
        Assert.Equal(2, WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz_Count)
        Assert.False(F.Panel_Click_Droit_Res_Level3.Visible)
    End Sub

    <Fact>
    Public Sub The_Network_Export_Holds_The_Confirmed_Password()
        Executer(Sub() The_Network_Export_Holds_The_Confirmed_Password_Corps())
    End Sub

    Private Sub The_Network_Export_Holds_The_Confirmed_Password_Corps()
        Reseau_Avec_Deux_Prises()
        Dim P As New WindowsApplication1.Form_CreatePassword
        P.Show()
        ' OK with both fields empty, and OK with "Tilleul" and "Tilleu", each leave DialogResult
        ' at None. Password_result stays empty until the two entries match.
        Cliquer(P.But_Ok)
        Assert.Equal(DialogResult.None, P.DialogResult)
        P.T_Password1.Text = "Tilleul"
        P.T_Password2.Text = "Tilleu"
        Cliquer(P.But_Ok)
        Assert.Equal(DialogResult.None, P.DialogResult)
        Assert.Equal("", P.Password_result)
        P.T_Password2.Text = "Tilleul"
        Cliquer(P.But_Ok)
        Assert.Equal(DialogResult.OK, P.DialogResult)
        Dim Fichier As String = IO.Path.Combine(Manager_Start_Tests.Dossier_Temporaire(), "Maison.gpzinw")
        ' Network 0, named "Maison" by the helper, is exported with the confirmed password.
        WindowsApplication1.Fichiers.ExportInfoFile(0, Fichier, P.Password_result)
        P.Close()
        ' BinaryReader.ReadString reads length-prefixed strings. The file must therefore begin
        ' with the "GZiV2.1" header and then the network name.
        Using Lecteur As New IO.BinaryReader(IO.File.OpenRead(Fichier))
            Assert.Equal("GZiV2.1", Lecteur.ReadString())
            Assert.Equal("Maison", Lecteur.ReadString())
        End Using
        ' The UTF-8 bytes of the confirmed password are the last in the file.
        Assert.EndsWith("Tilleul", Text.Encoding.UTF8.GetString(IO.File.ReadAllBytes(Fichier)))
    End Sub

    <Fact>
    Public Sub A_Location_Given_To_A_Plug_Is_Kept_After_Save_And_Load()
        Executer(Sub() A_Location_Given_To_A_Plug_Is_Kept_After_Save_And_Load_Corps())
    End Sub

    Private Sub A_Location_Given_To_A_Plug_Is_Kept_After_Save_And_Load_Corps()
        Dim F = Reseau_Avec_Deux_Prises()
        F.Create_TV_Reseau()
        ' Plug node 1 is selected. The location dialog adds "Salon" through But_New, and choosing
        ' combo item 1 gives that plug the first location.
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0).Nodes(1)
        Repondre("Form_Location", Sub(D)
                                      Dim L = CType(D, WindowsApplication1.Form_Location)
                                      Cliquer(L.But_New)
                                      L.TextBox1.Text = "Salon"
                                      D.DialogResult = DialogResult.OK
                                  End Sub)
        Cliquer(F.But_location_List)
        F.CB_Location.SelectedIndex = 1
        ' Location_Index is one more than the index in the group's Location array, and 0 for a
        ' plug without one. Here plug 1 holds 1, meaning "Salon" at Location(0), while plug 0
        ' keeps 0.
        Assert.Equal(1, WindowsApplication1.Variables_Globales.GZ_sel)
        Assert.Equal(1, WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(1).Location_Index)
        Assert.Equal(0, WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).Location_Index)
        Assert.True(WindowsApplication1.Fichiers.Save_Config_Reseaux())
        ' Only the count is reset here. Load_Config_Reseaux must rebuild the locations and each
        ' plug's Location_Index from the file.
        WindowsApplication1.Variables_Globales.RGZ_Count = 0
        WindowsApplication1.Fichiers.Load_Config_Reseaux()
        Dim Groupe = WindowsApplication1.Variables_Globales.RGZ(0).Groups(0)
        Assert.Equal(1, Groupe.Nb_Location)
        Assert.Equal("Salon", Groupe.Location(0).Name)
        Assert.Equal(1, Groupe.Priz(1).Location_Index)
    End Sub

    <Fact>
    Public Sub Locations_Reordered_And_A_Plug_Moved_Up_Keep_Each_Plug_In_Its_Place()
        Executer(Sub() Locations_Reordered_And_A_Plug_Moved_Up_Keep_Each_Plug_In_Its_Place_Corps())
    End Sub

    Private Sub Locations_Reordered_And_A_Plug_Moved_Up_Keep_Each_Plug_In_Its_Place_Corps()
        Dim F = Reseau_Avec_Deux_Prises()
        F.Create_TV_Reseau()
        ' Groupe reads RGZ again on each call, so it reaches the objects rebuilt by the load
        ' instead of the ones held before it.
        Dim Groupe = Function() WindowsApplication1.Variables_Globales.RGZ(0).Groups(0)
        Dim Maitre As String = Groupe().Priz(0).Name
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0).Nodes(1)
        Repondre("Form_Location", Sub(D)
                                      Dim L = CType(D, WindowsApplication1.Form_Location)
                                      Cliquer(L.But_New)
                                      L.TextBox1.Text = "Salon"
                                      Cliquer(L.But_New)
                                      L.TextBox1.Text = "Bureau"
                                      D.DialogResult = DialogResult.OK
                                  End Sub)
        Cliquer(F.But_location_List)
        F.CB_Location.SelectedIndex = 1

        ' Once plug 1 has a location, the second plug node of the tree stands for Priz(2), as
        ' GZ_sel 2 shows. Tree order is therefore not Priz order.
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0).Nodes(1)
        Assert.Equal(2, WindowsApplication1.Variables_Globales.GZ_sel)
        ' Moving this plug up leaves plug 0 first, with its name kept. Priz(2) is left with
        ' RepeaterRF1_ind 0.
        Cliquer(F.But_TVRes_Up)
        Assert.Equal(Maitre, Groupe().Priz(0).Name)
        Assert.Equal(0, Groupe().Priz(2).RepeaterRF1_ind)

        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0).Nodes(1)
        ' Combo item 2 gives this plug "Bureau". The dialog then moves "Bureau", at list index 1,
        ' above "Salon".
        F.CB_Location.SelectedIndex = 2
        Repondre("Form_Location", Sub(D)
                                      Dim L = CType(D, WindowsApplication1.Form_Location)
                                      L.ListBox1.SelectedIndex = 1
                                      Cliquer(L.But_Location_Up)
                                      D.DialogResult = DialogResult.OK
                                  End Sub)
        Cliquer(F.But_location_List)
        Assert.True(WindowsApplication1.Fichiers.Save_Config_Reseaux())
        WindowsApplication1.Variables_Globales.RGZ_Count = 0
        WindowsApplication1.Fichiers.Load_Config_Reseaux()
        ' Names are resolved through Location_Index - 1 after save and load. Each plug must still
        ' name its own location although the list order changed, so the reorder has to update
        ' every plug's index.
        Assert.Equal("Salon", Groupe().Location(Groupe().Priz(1).Location_Index - 1).Name)
        Assert.Equal("Bureau", Groupe().Location(Groupe().Priz(2).Location_Index - 1).Name)
    End Sub

    <Fact>
    Public Sub After_The_Last_Network_Is_Deleted_A_Group_Is_Added_To_The_Other()
        Executer(Sub() After_The_Last_Network_Is_Deleted_A_Group_Is_Added_To_The_Other_Corps())
    End Sub

    Private Sub After_The_Last_Network_Is_Deleted_A_Group_Is_Added_To_The_Other_Corps()
        Dim F = Reseau_Avec_Deux_Prises()
        Repondre("Form_New_Network", Sub(D)
                                        CType(D, WindowsApplication1.Form_New_Network).L_inputname_New.Text = "Chalet"
                                        D.DialogResult = DialogResult.OK
                                    End Sub)
        Cliquer(F.But_Add_Reseau)
        ' Nodes(1) is the second network, "Chalet". It is deleted after the Yes answer.
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(1)
        Repondre_Message(DialogResult.Yes)
        Cliquer(F.But_Sup_Reseau)
        Assert.Equal(1, WindowsApplication1.Variables_Globales.RGZ_Count)
        ' After the deletion, ResGZ_sel no longer points at index 1, which is past the one
        ' remaining network. The add-group button stays disabled until a network node is selected.
        Assert.True(WindowsApplication1.Variables_Globales.ResGZ_sel < 1)
        Assert.False(F.But_Add_GZ_Group.Enabled)

        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0)
        Cliquer(F.But_Add_GZ_Group)
        Assert.Equal(2, WindowsApplication1.Variables_Globales.RGZ(0).Groups_Count)
        ' The added group appears both in RGZ and as a second child of the network node.
        Assert.Equal(2, F.TV_Reseau.Nodes(0).Nodes.Count)

        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(1)
        ' Reports stays Nothing unless the preferences dialog opens for the new group. When it
        ' opens, it must show 1 and 4 in its two fields.
        Dim Reports As Decimal() = Nothing
        Repondre("Form_Prefs_GZ_Group", Sub(D)
                                            Dim P = CType(D, WindowsApplication1.Form_Prefs_GZ_Group)
                                            Reports = New Decimal() {P.Num_Def_Rep_Off1.Value, P.Num_Def_Rep_Off2.Value}
                                            D.DialogResult = DialogResult.OK
                                        End Sub)
        Cliquer(F.But_Res_Prefs_group)
        Assert.Equal(New Decimal() {1, 4}, Reports)
    End Sub

    <Fact>
    Public Sub A_Category_Given_To_A_Plug_Is_Kept_After_Save_And_Load()
        Executer(Sub() A_Category_Given_To_A_Plug_Is_Kept_After_Save_And_Load_Corps())
    End Sub

    Private Sub A_Category_Given_To_A_Plug_Is_Kept_After_Save_And_Load_Corps()
        Dim F = Reseau_Avec_Deux_Prises()
        ' The category count is reset, so "Chauffage" becomes Categories(0).
        WindowsApplication1.Variables_Globales.Categories_count = 0
        F.Create_TV_Reseau()
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0).Nodes(2)
        ' The category is given to the third plug, through But_Add_Cat1 followed by the
        ' new-category menu item, which opens Form_New_Categorie.
        Cliquer(F.But_Add_Cat1)
        Repondre("Form_New_Categorie", Sub(D)
                                           CType(D, WindowsApplication1.Form_New_Categorie).T_Category.Text = "Chauffage"
                                           D.DialogResult = DialogResult.OK
                                       End Sub)
        Cliquer(F.NouvelleCatégorieToolStripMenuItem)
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Categories_count)
        Assert.Equal("Chauffage", WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(2).Category1)
        Assert.True(WindowsApplication1.Fichiers.Save_Config_Reseaux())
        ' Categories are saved in their own file. Both files are loaded back, and both the plug's
        ' Category1 and the category list must hold "Chauffage".
        Assert.True(WindowsApplication1.Fichiers.Save_Catégories())
        WindowsApplication1.Variables_Globales.RGZ_Count = 0
        WindowsApplication1.Variables_Globales.Categories_count = 0
        WindowsApplication1.Fichiers.Load_Config_Reseaux()
        WindowsApplication1.Fichiers.Load_Catégories()
        Assert.Equal("Chauffage", WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(2).Category1)
        Assert.Equal("Chauffage", WindowsApplication1.Variables_Globales.Categories(0).Cat1_Name)
    End Sub
End Class
