''' <summary>
''' When the form loads, it fills two energy combo boxes from the LG_Energy_Type row picked by
''' LG_Sel, sets their default selections, and sets the button, label, checkbox and title texts from
''' arrays indexed by the same LG_Sel.
''' </summary>
Public Class Form_Set_Energy_Type

    Private Sub Form_Set_Energy_Type_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Clearing drops the designer's fixed items. In list 1, position 1 holds table column 4.
        CB_Res_Energy1.Items.Clear()
        CB_Res_Energy1.Items.Add(LG_Energy_Type(LG_Sel, 0))
        CB_Res_Energy1.Items.Add(LG_Energy_Type(LG_Sel, 4))
        ' The default for list 1 is the column 0 entry.
        CB_Res_Energy1.SelectedIndex = 0

        CB_Res_Energy2.Items.Clear()
        CB_Res_Energy2.Items.Add(LG_Energy_Type(LG_Sel, 0))
        CB_Res_Energy2.Items.Add(LG_Energy_Type(LG_Sel, 1))
        CB_Res_Energy2.Items.Add(LG_Energy_Type(LG_Sel, 2))
        CB_Res_Energy2.Items.Add(LG_Energy_Type(LG_Sel, 3))
        CB_Res_Energy2.Items.Add(LG_Energy_Type(LG_Sel, 4))
        ' In list 2, columns 0 to 4 are added in order, so each position equals its column index,
        ' and Lg_Aucune lands last at position 5.
        CB_Res_Energy2.Items.Add(Lg_Aucune(LG_Sel))



        ' Index 4 selects the LG_Energy_Type(LG_Sel, 4) entry, not Lg_Aucune; adding items above
        ' it shifts this default.
        CB_Res_Energy2.SelectedIndex = 4

        ' These texts are set only in this Load handler, so they reflect the LG_Sel value at load
        ' time.
        But_Ok.Text = LG_Ok(LG_Sel)


        L_Energy1_Title.Text = LG_Sel_Energy1_Title(LG_Sel)
        L_Energy2_Title.Text = LG_Sel_Energy2_Title(LG_Sel)
        L_Info_Energy1.Text = LG_Sel_Energy1_Info(LG_Sel)
        L_Info_Energy2.Text = LG_Sel_Energy2_Info(LG_Sel)
        L_EnergyType_Info.Text = LG_Sel_EnergyType_Info(LG_Sel)
        Check_Repeat_Settings.Text = LG_Sel_EnergyType_Repeat_Settings(LG_Sel)
        L_Tittle.Text = LG_Sel_EnergyType_Title(LG_Sel)

    End Sub
End Class
