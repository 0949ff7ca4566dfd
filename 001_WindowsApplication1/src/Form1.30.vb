' Lets the form edit which accessories are linked to the selected entry
' RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel), and the high and low temperature thresholds of
' a linked RF temperature accessory. Control handlers copy the new control value into that entry,
' set Require_Upload_CfgExt, and refresh the tree icons through TV_Reseau_Set_Pictos. The shared
' flag Reseau_Event_EN gates every handler: the Aff_ routines clear it while they fill controls
' from stored data, then restore it, so their own changes are not written back.
' Aff_GZ_Accessoire_Temperature also fills RF_Temperature_Index, which maps combo positions to
' accessory indexes for the temperature combo handler.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '**********************************************************************************************************
    '*** Verifie si l'accessoire est associé à une priz
    '**********************************************************************************************************
    Public Function Accesssory_Associated(ByVal R As Integer, ByVal G As Integer, ByVal Z As Integer) As Boolean

        ' Negative indexes return False before any lookup. Any other failure inside the Try, such
        ' as an index past the array end, is swallowed and also gives False.
        If Z < 0 Then Return False
        If G < 0 Then Return False
        If R < 0 Then Return False

        'Verif Lien avec Thermo
        Try
            ' Returns True on the first non-zero MAC. A link is held as a MAC value, and zero
            ' means no link, so the temperature slot and the five button slots are each tested.
            If RGZ(R).Groups(G).Priz(Z).Accessory_Temperature_MAC <> 0 Then
                Return True
            End If

            'Verif Lien avec Button
            If RGZ(R).Groups(G).Priz(Z).Accessory_Button1_MAC <> 0 Then
                Return True
            End If

            If RGZ(R).Groups(G).Priz(Z).Accessory_Button2_MAC <> 0 Then
                Return True
            End If

            If RGZ(R).Groups(G).Priz(Z).Accessory_Button3_MAC <> 0 Then
                Return True
            End If

            If RGZ(R).Groups(G).Priz(Z).Accessory_Button4_MAC <> 0 Then
                Return True
            End If

            If RGZ(R).Groups(G).Priz(Z).Accessory_Button5_MAC <> 0 Then
                Return True
            End If
        Catch ex As Exception

        End Try

        ' Reached only when all six MACs are zero or the lookup threw.
        Return False
    End Function
#Region "Pincipale Primaire"


#Region "Boutton RF Config"

    Private Sub Combo_Accessory_Button_Config_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Accessory_Button_Config.SelectedIndexChanged
        ' Event is ignored while the form is filling its controls from stored data.
        If Reseau_Event_EN = False Then Exit Sub

        ' The combo position itself is stored as the configuration code, so the item order in the
        ' combo must match the codes expected elsewhere.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button_Config = CB_Accessory_Button_Config.SelectedIndex
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True

        TV_Reseau_Set_Pictos()
    End Sub

#End Region

#Region "Module Velvidex Temperature Config"

    '************************************************************************************************************
    '*** Sélection de la configuration des relay ( aucun, buzzer, relay barriere  )
    '************************************************************************************************************
    Private Sub Combo_Accessory_Temp_Config_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Accessory_Temp_High_Config.SelectedIndexChanged
        If Reseau_Event_EN = False Then Exit Sub

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Config_Seuil_Haut = CB_Accessory_Temp_High_Config.SelectedIndex
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True

        ' Shows or hides the high-threshold panel to match the new configuration, where 0 hides
        ' it.
        RF_Temp_Set_Config_Object()
        TV_Reseau_Set_Pictos()
    End Sub


    Private Sub Num_Accessory_Temp_Value_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Num_Accessory_Temp_High_Value.ValueChanged
        If Reseau_Event_EN = False Then Exit Sub

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Haut = Num_Accessory_Temp_High_Value.Value
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True

        ' Keeps a gap of at least 2 between the thresholds: a high value of 22 caps the low
        ' control at 20. The low handler does the same in the other direction.
        Num_Accessory_Temp_Low_Value.Maximum = Num_Accessory_Temp_High_Value.Value - 2
        TV_Reseau_Set_Pictos()

    End Sub


    '************************************************************************************************************
    '*** Sélection de la configuration des relay ( aucun, buzzer, relay barriere  )
    '************************************************************************************************************
    Private Sub Combo_Accessory_Temp_Low_Config_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Accessory_Temp_Low_Config.SelectedIndexChanged
        If Reseau_Event_EN = False Then Exit Sub

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Config_Seuil_Bas = CB_Accessory_Temp_Low_Config.SelectedIndex
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True

        RF_Temp_Set_Config_Object()
        TV_Reseau_Set_Pictos()

    End Sub


    Private Sub Num_Accessory_Temp_Low_Value_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Num_Accessory_Temp_Low_Value.ValueChanged
        If Reseau_Event_EN = False Then Exit Sub

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Bas = Num_Accessory_Temp_Low_Value.Value
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True

        ' Mirror of the high handler: a low value of 15 forces the high control to be at least 17.
        Num_Accessory_Temp_High_Value.Minimum = Num_Accessory_Temp_Low_Value.Value + 2

        TV_Reseau_Set_Pictos()


    End Sub

    '************************************************************************************************************
    '*** Change l'accessoire controll par le groupe Temperature
    '************************************************************************************************************
    Private Sub Combo_RF_Temperature_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_RF_Temperature.SelectedIndexChanged
        Dim Index As Integer
        Dim rep As Microsoft.VisualBasic.MsgBoxResult
        Dim MSG As String


        If Reseau_Event_EN = False Then Exit Sub


        ' Position 0 is always the "none" entry that Aff_GZ_Accessoire_Temperature adds first, so
        ' real accessories start at position 1.
        If CB_RF_Temperature.SelectedIndex = 0 Then 'Aucun

            ' If nothing is linked, choosing "none" changes nothing and nothing is refreshed.
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_MAC <> 0 Then
                MSG = LG_Req_Disassociate_Accessory(LG_Sel)
                ' DefaultButton2 makes No the default answer, so pressing Enter keeps the link.
                rep = MsgBox(MSG, MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, LG_Attention(LG_Sel))
                If rep = MsgBoxResult.Yes Then
                    ' Unlinking resets the thresholds to the same defaults used elsewhere:
                    ' hysteresis 1, high 22, low 15, and both configurations 0.
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_MAC = 0
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Hysteresis = 1
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Haut = 22
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Bas = 15
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Config_Seuil_Haut = 0
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Config_Seuil_Bas = 0

                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True
                End If

                ' Runs on both Yes and No. On No, the rebuilt list selects the still-linked
                ' accessory again, which undoes the user's "none" choice.
                Aff_GZ_Accessoire_Temperature()
                TV_Reseau_Set_Pictos()
            End If
        Else

            ' Subtracts 1 to skip the "none" entry. For example, if accessory 0 is a button and
            ' accessory 1 is a type-3 sensor, combo position 1 reads RF_Temperature_Index(0),
            ' which holds 1.
            Index = RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_Temperature_Index(CB_RF_Temperature.SelectedIndex - 1)
            ' The link stores the accessory's MAC, not its list index, so it still matches after
            ' the accessory list is rebuilt.
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(Index).MAC
            ' Choosing a new sensor resets its thresholds and configurations to the defaults.
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Hysteresis = 1
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Haut = 22
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Bas = 15
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Config_Seuil_Haut = 0
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Config_Seuil_Bas = 0

            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True

            Aff_GZ_Accessoire_Temperature()
            TV_Reseau_Set_Pictos()

        End If
    End Sub

    Public Sub Aff_GZ_Accessoire_Temperature()
        Dim tmp As Boolean
        Dim Select_Index As Integer
        Dim str_Item As String
        Dim id As Integer
        Dim ex As Exception

        ' Saves the flag so the caller's state is restored at the end instead of being forced on.
        tmp = Reseau_Event_EN
        Reseau_Event_EN = False

        Select_Index = 0

        CB_RF_Temperature.Items.Clear()
        CB_RF_Temperature.Items.Add(Lg_Aucun(LG_Sel))

        ' Shown when the group has no accessories, and hidden as soon as at least one exists.
        Pic_Info_dispo_Accessoires.Visible = True 'Pas Dispo
        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count > 0 Then
            Pic_Info_dispo_Accessoires.Visible = False 'Dispo

            For id = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count - 1
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(id).Type = 2 Or  'KTX_RF
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(id).Type = 3 Then 'KWX_RF

                    str_Item = Form_Accessoires.Get_Accessory_Name(id)
                    ' Items.Count - 1, taken before the Add, is the new item's future position
                    ' minus one. This is exactly the slot the selection handler reads: for the
                    ' first sensor, Count is 1, so slot 0 is used and the item lands at position
                    ' 1.
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_Temperature_Index(CB_RF_Temperature.Items.Count - 1) = id

                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_MAC = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(id).MAC Then
                        ' Count taken before the Add is the position this item is about to get.
                        Select_Index = CB_RF_Temperature.Items.Count
                        ' Bounds are set before values so that the stored pair fits. A
                        ' NumericUpDown throws when Value is outside Minimum and Maximum; such
                        ' errors, or bad combo indexes, are swallowed and leave the controls
                        ' partly updated.
                        Try
                            Num_Accessory_Temp_Low_Value.Maximum = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Haut - 2
                            Num_Accessory_Temp_High_Value.Minimum = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Bas + 2

                            Num_Accessory_Temp_High_Value.Value = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Haut
                            Num_Accessory_Temp_Low_Value.Value = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Bas

                            CB_Accessory_Temp_High_Config.SelectedIndex = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Config_Seuil_Haut
                            CB_Accessory_Temp_Low_Config.SelectedIndex = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Config_Seuil_Bas
                        Catch ex
                        End Try

                    End If

                    CB_RF_Temperature.Items.Add(str_Item)


                End If

            Next
        Else
            ' With no accessories in the group, the link is cleared and the thresholds reset.
            ' Pending upload is cleared rather than set.
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_MAC = 0
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Hysteresis = 1
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Haut = 22
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Seuil_Bas = 15
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Config_Seuil_Haut = 0
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Temperature_Config_Seuil_Bas = 0

            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = False
        End If

        ' Stays 0 ("none") when no listed accessory's MAC matches. Because events are disabled,
        ' this selection does not trigger the unlink prompt.
        CB_RF_Temperature.SelectedIndex = Select_Index

        ' The add button is offered only when no temperature accessory is linked.
        If Select_Index = 0 Then
            But_RF_Temperature_add.Visible = True
        Else
            But_RF_Temperature_add.Visible = False
        End If


        ' Called after the selection is set, so the panels reflect the final combo state.
        RF_Temp_Set_Config_Object()


        Reseau_Event_EN = tmp

    End Sub

    Public Sub RF_Temp_Set_Config_Object()

        ' With "none" selected, the whole settings panel is hidden. Otherwise, each threshold
        ' panel is shown only when its configuration is non-zero.
        If CB_RF_Temperature.SelectedIndex = 0 Then
            Panel_RF_Temperature_Cfg.Visible = False

        Else
            Panel_RF_Temperature_Cfg.Visible = True

            If CB_Accessory_Temp_High_Config.SelectedIndex = 0 Then
                Panel_RF_Temp_Hi.Visible = False
            Else
                Panel_RF_Temp_Hi.Visible = True
            End If

            If CB_Accessory_Temp_Low_Config.SelectedIndex = 0 Then
                Panel_RF_Temp_Lo.Visible = False
            Else
                Panel_RF_Temp_Lo.Visible = True
            End If

        End If

    End Sub


    Public Sub Aff_GZ_Accessoire_BoutonRF()
        Dim tmp As Boolean

        tmp = Reseau_Event_EN
        Reseau_Event_EN = False

        ' The button list is rebuilt with events disabled, so that setting the stored index below
        ' does not trigger a write or an upload flag.
        Make_List_RF_Buttons()
        ' The stored configuration must be a valid position in the rebuilt list, or setting
        ' SelectedIndex fails.
        CB_Accessory_Button_Config.SelectedIndex = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Accessory_Button_Config
        Reseau_Event_EN = tmp

    End Sub

#End Region


#End Region

End Class
