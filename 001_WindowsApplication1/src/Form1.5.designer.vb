Partial Class Form1
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        L_Port_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'But_Group_Params_Plus
        '
        But_Group_Params_Plus.Cursor = System.Windows.Forms.Cursors.Hand
        But_Group_Params_Plus.FlatAppearance.BorderSize = 0
        But_Group_Params_Plus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_Group_Params_Plus.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        But_Group_Params_Plus.Image = Global.WindowsApplication1.My.Resources.Resources.p_fleche_accordeon_b_g
        But_Group_Params_Plus.Location = New System.Drawing.Point(2, 2)
        But_Group_Params_Plus.Name = "But_Group_Params_Plus"
        But_Group_Params_Plus.Size = New System.Drawing.Size(38, 38)
        But_Group_Params_Plus.TabIndex = 27
        But_Group_Params_Plus.TabStop = False
        But_Group_Params_Plus.UseVisualStyleBackColor = True
        '
        'Pic_Group
        '
        Pic_Group.Image = Global.WindowsApplication1.My.Resources.Resources.p_groupe_g
        Pic_Group.Location = New System.Drawing.Point(43, 11)
        Pic_Group.Name = "Pic_Group"
        Pic_Group.Size = New System.Drawing.Size(24, 24)
        Pic_Group.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Pic_Group.TabIndex = 11
        Pic_Group.TabStop = False
        '
        'L_Title_Group
        '
        L_Title_Group.AutoEllipsis = True
        L_Title_Group.Font = New System.Drawing.Font("Roboto", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        L_Title_Group.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        L_Title_Group.Location = New System.Drawing.Point(78, 10)
        L_Title_Group.Margin = New System.Windows.Forms.Padding(3)
        L_Title_Group.Name = "L_Title_Group"
        L_Title_Group.Size = New System.Drawing.Size(488, 30)
        L_Title_Group.TabIndex = 3
        L_Title_Group.Text = "---"
        '
        'L_Port
        '
        L_Port.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        L_Port.Location = New System.Drawing.Point(247, 90)
        L_Port.Name = "L_Port"
        L_Port.Size = New System.Drawing.Size(57, 16)
        L_Port.TabIndex = 7
        L_Port.Text = "Port :"
        L_Port.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_IP_Addr
        '
        L_IP_Addr.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        L_IP_Addr.Location = New System.Drawing.Point(-1, 90)
        L_IP_Addr.Name = "L_IP_Addr"
        L_IP_Addr.Size = New System.Drawing.Size(128, 16)
        L_IP_Addr.TabIndex = 6
        L_IP_Addr.Text = "Adresse IP :"
        L_IP_Addr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_GroupName
        '
        L_GroupName.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        L_GroupName.Location = New System.Drawing.Point(1, 58)
        L_GroupName.Name = "L_GroupName"
        L_GroupName.Size = New System.Drawing.Size(126, 16)
        L_GroupName.TabIndex = 5
        L_GroupName.Text = "Nom du groupe :"
        L_GroupName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel_Info_Group
        '
        Panel_Info_Group.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_onglet
        Panel_Info_Group.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel_Info_Group.Controls.Add(Panel_Tab_Accessory)
        Panel_Info_Group.Controls.Add(Panel_Tab_Appairage)
        Panel_Info_Group.Controls.Add(Panel_Tab_Informations)
        Panel_Info_Group.Controls.Add(Panel_Tab_Parametres)
        Panel_Info_Group.Controls.Add(Panel_Tab_Relais)
        Panel_Info_Group.Location = New System.Drawing.Point(-1, 0)
        Panel_Info_Group.Name = "Panel_Info_Group"
        Panel_Info_Group.Size = New System.Drawing.Size(729, 45)
        Panel_Info_Group.TabIndex = 76
        '
        'Panel_Tab_Accessory
        '
        Panel_Tab_Accessory.BackColor = System.Drawing.Color.Transparent
        Panel_Tab_Accessory.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.onglet2_i
        Panel_Tab_Accessory.Controls.Add(L_TabAccessory)
        Panel_Tab_Accessory.Controls.Add(Pic_Accessory)
        Panel_Tab_Accessory.Cursor = System.Windows.Forms.Cursors.Hand
        Panel_Tab_Accessory.Location = New System.Drawing.Point(436, 4)
        Panel_Tab_Accessory.Name = "Panel_Tab_Accessory"
        Panel_Tab_Accessory.Size = New System.Drawing.Size(144, 40)
        Panel_Tab_Accessory.TabIndex = 76
        '
        'L_TabAccessory
        '
        L_TabAccessory.AutoSize = True
        L_TabAccessory.BackColor = System.Drawing.Color.Transparent
        L_TabAccessory.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        L_TabAccessory.Location = New System.Drawing.Point(40, 11)
        L_TabAccessory.Name = "L_TabAccessory"
        L_TabAccessory.Size = New System.Drawing.Size(71, 14)
        L_TabAccessory.TabIndex = 5
        L_TabAccessory.Text = "Accessoires"
        L_TabAccessory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_Accessory
        '
        Pic_Accessory.BackColor = System.Drawing.Color.Transparent
        Pic_Accessory.Image = Global.WindowsApplication1.My.Resources.Resources.p_module_24
        Pic_Accessory.Location = New System.Drawing.Point(14, 6)
        Pic_Accessory.Name = "Pic_Accessory"
        Pic_Accessory.Size = New System.Drawing.Size(24, 24)
        Pic_Accessory.TabIndex = 4
        Pic_Accessory.TabStop = False
        '
        'Panel_Tab_Appairage
        '
        Panel_Tab_Appairage.BackColor = System.Drawing.Color.White
        Panel_Tab_Appairage.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.onglet2_i
        Panel_Tab_Appairage.Controls.Add(L_TabAppairage)
        Panel_Tab_Appairage.Controls.Add(Pic_Appair)
        Panel_Tab_Appairage.Cursor = System.Windows.Forms.Cursors.Hand
        Panel_Tab_Appairage.Location = New System.Drawing.Point(292, 4)
        Panel_Tab_Appairage.Name = "Panel_Tab_Appairage"
        Panel_Tab_Appairage.Size = New System.Drawing.Size(144, 40)
        Panel_Tab_Appairage.TabIndex = 74
        '
        'L_TabAppairage
        '
        L_TabAppairage.AutoSize = True
        L_TabAppairage.BackColor = System.Drawing.Color.Transparent
        L_TabAppairage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        L_TabAppairage.Location = New System.Drawing.Point(40, 11)
        L_TabAppairage.Name = "L_TabAppairage"
        L_TabAppairage.Size = New System.Drawing.Size(63, 14)
        L_TabAppairage.TabIndex = 3
        L_TabAppairage.Text = "Appairage"
        L_TabAppairage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_Appair
        '
        Pic_Appair.BackColor = System.Drawing.Color.Transparent
        Pic_Appair.Image = Global.WindowsApplication1.My.Resources.Resources.p_appair_24
        Pic_Appair.Location = New System.Drawing.Point(14, 6)
        Pic_Appair.Name = "Pic_Appair"
        Pic_Appair.Size = New System.Drawing.Size(24, 24)
        Pic_Appair.TabIndex = 2
        Pic_Appair.TabStop = False
        '
        'Panel_Tab_Informations
        '
        Panel_Tab_Informations.BackColor = System.Drawing.Color.White
        Panel_Tab_Informations.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.onglet2_i
        Panel_Tab_Informations.Controls.Add(L_TabInformations)
        Panel_Tab_Informations.Controls.Add(Pic_Infos)
        Panel_Tab_Informations.Cursor = System.Windows.Forms.Cursors.Hand
        Panel_Tab_Informations.Location = New System.Drawing.Point(4, 4)
        Panel_Tab_Informations.Name = "Panel_Tab_Informations"
        Panel_Tab_Informations.Size = New System.Drawing.Size(144, 40)
        Panel_Tab_Informations.TabIndex = 72
        '
        'L_TabInformations
        '
        L_TabInformations.AutoSize = True
        L_TabInformations.BackColor = System.Drawing.Color.Transparent
        L_TabInformations.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        L_TabInformations.Location = New System.Drawing.Point(40, 11)
        L_TabInformations.Name = "L_TabInformations"
        L_TabInformations.Size = New System.Drawing.Size(76, 14)
        L_TabInformations.TabIndex = 1
        L_TabInformations.Text = "Informations"
        L_TabInformations.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_Infos
        '
        Pic_Infos.BackColor = System.Drawing.Color.Transparent
        Pic_Infos.Image = Global.WindowsApplication1.My.Resources.Resources.p_module_24
        Pic_Infos.Location = New System.Drawing.Point(14, 6)
        Pic_Infos.Name = "Pic_Infos"
        Pic_Infos.Size = New System.Drawing.Size(24, 24)
        Pic_Infos.TabIndex = 0
        Pic_Infos.TabStop = False
        '
        'Panel_Tab_Parametres
        '
        Panel_Tab_Parametres.BackColor = System.Drawing.Color.White
        Panel_Tab_Parametres.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.onglet2_i
        Panel_Tab_Parametres.Controls.Add(L_TabParam)
        Panel_Tab_Parametres.Controls.Add(Pic_Params)
        Panel_Tab_Parametres.Cursor = System.Windows.Forms.Cursors.Hand
        Panel_Tab_Parametres.Location = New System.Drawing.Point(148, 4)
        Panel_Tab_Parametres.Name = "Panel_Tab_Parametres"
        Panel_Tab_Parametres.Size = New System.Drawing.Size(144, 40)
        Panel_Tab_Parametres.TabIndex = Cal_ColW
        '
        'L_TabParam
        '
        L_TabParam.AutoSize = True
        L_TabParam.BackColor = System.Drawing.Color.Transparent
        L_TabParam.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        L_TabParam.Location = New System.Drawing.Point(40, 11)
        L_TabParam.Name = "L_TabParam"
        L_TabParam.Size = New System.Drawing.Size(69, 14)
        L_TabParam.TabIndex = 2
        L_TabParam.Text = "Paramètres"
        L_TabParam.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_Params
        '
        Pic_Params.BackColor = System.Drawing.Color.Transparent
        Pic_Params.Image = Global.WindowsApplication1.My.Resources.Resources.p_param_24
        Pic_Params.Location = New System.Drawing.Point(14, 6)
        Pic_Params.Name = "Pic_Params"
        Pic_Params.Size = New System.Drawing.Size(24, 24)
        Pic_Params.TabIndex = 1
        Pic_Params.TabStop = False
        '
        'Panel_Tab_Relais
        '
        Panel_Tab_Relais.BackColor = System.Drawing.Color.Transparent
        Panel_Tab_Relais.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.onglet2_i
        Panel_Tab_Relais.Controls.Add(L_PJTab)
        Panel_Tab_Relais.Controls.Add(Pic_Relais)
        Panel_Tab_Relais.Cursor = System.Windows.Forms.Cursors.Hand
        Panel_Tab_Relais.Location = New System.Drawing.Point(580, 4)
        Panel_Tab_Relais.Name = "Panel_Tab_Relais"
        Panel_Tab_Relais.Size = New System.Drawing.Size(144, 40)
        Panel_Tab_Relais.TabIndex = 75
        '
        'L_PJTab
        '
        L_PJTab.AutoSize = True
        L_PJTab.BackColor = System.Drawing.Color.Transparent
        L_PJTab.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        L_PJTab.Location = New System.Drawing.Point(40, 11)
        L_PJTab.Name = "L_PJTab"
        L_PJTab.Size = New System.Drawing.Size(63, 14)
        L_PJTab.TabIndex = 5
        L_PJTab.Text = "Mode relai"
        L_PJTab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_Relais
        '
        Pic_Relais.BackColor = System.Drawing.Color.Transparent
        Pic_Relais.Image = Global.WindowsApplication1.My.Resources.Resources.p_relais
        Pic_Relais.Location = New System.Drawing.Point(14, 6)
        Pic_Relais.Name = "Pic_Relais"
        Pic_Relais.Size = New System.Drawing.Size(24, 24)
        Pic_Relais.TabIndex = 4
        Pic_Relais.TabStop = False
        '
        'But_Acces_Liste_Cal
        '
        But_Acces_Liste_Cal.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        But_Acces_Liste_Cal.Cursor = System.Windows.Forms.Cursors.Hand
        But_Acces_Liste_Cal.FlatAppearance.BorderSize = 0
        But_Acces_Liste_Cal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_Acces_Liste_Cal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_Acces_Liste_Cal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_Acces_Liste_Cal.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        But_Acces_Liste_Cal.Image = Global.WindowsApplication1.My.Resources.Resources.p_b_link_cal
        But_Acces_Liste_Cal.Location = New System.Drawing.Point(425, 193)
        But_Acces_Liste_Cal.Margin = New System.Windows.Forms.Padding(0)
        But_Acces_Liste_Cal.Name = "But_Acces_Liste_Cal"
        But_Acces_Liste_Cal.Size = New System.Drawing.Size(30, 30)
        But_Acces_Liste_Cal.TabIndex = 83
        But_Acces_Liste_Cal.TabStop = False
        But_Acces_Liste_Cal.UseVisualStyleBackColor = False
        '
        'Panel_Cal_Associe
        '
        Panel_Cal_Associe.BackColor = System.Drawing.Color.Transparent
        Panel_Cal_Associe.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit
        Panel_Cal_Associe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel_Cal_Associe.Controls.Add(But_Sel_Calendar)
        Panel_Cal_Associe.Location = New System.Drawing.Point(173, 193)
        Panel_Cal_Associe.Name = "Panel_Cal_Associe"
        Panel_Cal_Associe.Size = New System.Drawing.Size(251, 30)
        Panel_Cal_Associe.TabIndex = 76
        '
        'But_Sel_Calendar
        '
        But_Sel_Calendar.AutoSize = True
        But_Sel_Calendar.BackColor = System.Drawing.Color.Transparent
        But_Sel_Calendar.Cursor = System.Windows.Forms.Cursors.Default
        But_Sel_Calendar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        But_Sel_Calendar.FlatAppearance.BorderSize = 0
        But_Sel_Calendar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        But_Sel_Calendar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        But_Sel_Calendar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_Sel_Calendar.Font = New System.Drawing.Font("Arial", 9.0!)
        But_Sel_Calendar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        But_Sel_Calendar.Location = New System.Drawing.Point(1, 2)
        But_Sel_Calendar.Name = "But_Sel_Calendar"
        But_Sel_Calendar.Size = New System.Drawing.Size(245, 27)
        But_Sel_Calendar.TabIndex = 38
        But_Sel_Calendar.TabStop = False
        But_Sel_Calendar.Text = "Aucun"
        But_Sel_Calendar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        But_Sel_Calendar.UseVisualStyleBackColor = False
        '
        'But_location_List
        '
        But_location_List.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        But_location_List.Cursor = System.Windows.Forms.Cursors.Hand
        But_location_List.FlatAppearance.BorderSize = 0
        But_location_List.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_location_List.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_location_List.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_location_List.Font = New System.Drawing.Font("Roboto", 12.0!)
        But_location_List.ForeColor = System.Drawing.Color.White
        But_location_List.Image = Global.WindowsApplication1.My.Resources.Resources.p_loc_edit
        But_location_List.Location = New System.Drawing.Point(425, 118)
        But_location_List.Name = "But_location_List"
        But_location_List.Size = New System.Drawing.Size(30, 30)
        But_location_List.TabIndex = 37
        But_location_List.TabStop = False
        But_location_List.UseVisualStyleBackColor = False
        '
        'But_ViewCal
        '
        But_ViewCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        But_ViewCal.Cursor = System.Windows.Forms.Cursors.Hand
        But_ViewCal.FlatAppearance.BorderSize = 0
        But_ViewCal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_ViewCal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_ViewCal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_ViewCal.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        But_ViewCal.Image = Global.WindowsApplication1.My.Resources.Resources.p_oeil
        But_ViewCal.Location = New System.Drawing.Point(456, 193)
        But_ViewCal.Margin = New System.Windows.Forms.Padding(0)
        But_ViewCal.Name = "But_ViewCal"
        But_ViewCal.Size = New System.Drawing.Size(30, 30)
        But_ViewCal.TabIndex = 66
        But_ViewCal.TabStop = False
        But_ViewCal.UseVisualStyleBackColor = False
        '
        'Panel_Titre_Cal_Associe
        '
        Panel_Titre_Cal_Associe.BackColor = System.Drawing.Color.Transparent
        Panel_Titre_Cal_Associe.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_titre_w
        Panel_Titre_Cal_Associe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel_Titre_Cal_Associe.Controls.Add(L_GZ_Calendar)
        Panel_Titre_Cal_Associe.Location = New System.Drawing.Point(173, 156)
        Panel_Titre_Cal_Associe.Name = "Panel_Titre_Cal_Associe"
        Panel_Titre_Cal_Associe.Size = New System.Drawing.Size(530, 30)
        Panel_Titre_Cal_Associe.TabIndex = 77
        '
        'L_GZ_Calendar
        '
        L_GZ_Calendar.BackColor = System.Drawing.Color.Transparent
        L_GZ_Calendar.Font = New System.Drawing.Font("Roboto", 12.0!)
        L_GZ_Calendar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        L_GZ_Calendar.Location = New System.Drawing.Point(24, 0)
        L_GZ_Calendar.Name = "L_GZ_Calendar"
        L_GZ_Calendar.Size = New System.Drawing.Size(184, 27)
        L_GZ_Calendar.TabIndex = 16
        L_GZ_Calendar.Text = "Calendrier associé :"
        L_GZ_Calendar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Titre_Categorie
        '
        Panel_Titre_Categorie.BackColor = System.Drawing.Color.Transparent
        Panel_Titre_Categorie.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_titre_w
        Panel_Titre_Categorie.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel_Titre_Categorie.Controls.Add(But_Info_Categorie)
        Panel_Titre_Categorie.Controls.Add(L_GZ_Cat1)
        Panel_Titre_Categorie.Location = New System.Drawing.Point(173, 229)
        Panel_Titre_Categorie.Name = "Panel_Titre_Categorie"
        Panel_Titre_Categorie.Size = New System.Drawing.Size(530, 30)
        Panel_Titre_Categorie.TabIndex = 76
        '
        'But_Info_Categorie
        '
        But_Info_Categorie.BackColor = System.Drawing.Color.Transparent
        But_Info_Categorie.Cursor = System.Windows.Forms.Cursors.Default
        But_Info_Categorie.FlatAppearance.BorderSize = 0
        But_Info_Categorie.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        But_Info_Categorie.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        But_Info_Categorie.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_Info_Categorie.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        But_Info_Categorie.Image = Global.WindowsApplication1.My.Resources.Resources.p_infos_v
        But_Info_Categorie.Location = New System.Drawing.Point(104, -4)
        But_Info_Categorie.Name = "But_Info_Categorie"
        But_Info_Categorie.Size = New System.Drawing.Size(30, 30)
        But_Info_Categorie.TabIndex = 141
        But_Info_Categorie.TabStop = False
        But_Info_Categorie.UseVisualStyleBackColor = False
        '
        'L_GZ_Cat1
        '
        L_GZ_Cat1.BackColor = System.Drawing.Color.Transparent
        L_GZ_Cat1.Font = New System.Drawing.Font("Roboto", 12.0!)
        L_GZ_Cat1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        L_GZ_Cat1.Location = New System.Drawing.Point(24, 0)
        L_GZ_Cat1.Name = "L_GZ_Cat1"
        L_GZ_Cat1.Size = New System.Drawing.Size(177, 27)
        L_GZ_Cat1.TabIndex = 15
        L_GZ_Cat1.Text = "Catégories :"
        L_GZ_Cat1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Select_Localisation
        '
        Panel_Select_Localisation.BackColor = System.Drawing.Color.Transparent
        Panel_Select_Localisation.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit
        Panel_Select_Localisation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel_Select_Localisation.Controls.Add(CB_Location)
        Panel_Select_Localisation.Location = New System.Drawing.Point(173, 118)
        Panel_Select_Localisation.Name = "Panel_Select_Localisation"
        Panel_Select_Localisation.Size = New System.Drawing.Size(251, 30)
        Panel_Select_Localisation.TabIndex = 76
        '
        'CB_Location
        '
        CB_Location.BackColor = System.Drawing.Color.White
        CB_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CB_Location.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        CB_Location.Font = New System.Drawing.Font("Arial", 9.0!)
        CB_Location.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        CB_Location.FormattingEnabled = True
        CB_Location.Items.AddRange(New Object() {"Aucune"})
        CB_Location.Location = New System.Drawing.Point(5, 3)
        CB_Location.Name = "CB_Location"
        CB_Location.Size = New System.Drawing.Size(240, 23)
        CB_Location.TabIndex = 36
        CB_Location.TabStop = False
        '
        'Panel_Denomination
        '
        Panel_Denomination.BackColor = System.Drawing.Color.Transparent
        Panel_Denomination.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit
        Panel_Denomination.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel_Denomination.Controls.Add(T_GZ_Name)
        Panel_Denomination.Location = New System.Drawing.Point(173, 43)
        Panel_Denomination.Name = "Panel_Denomination"
        Panel_Denomination.Size = New System.Drawing.Size(251, 32)
        Panel_Denomination.TabIndex = 75
        '
        'T_GZ_Name
        '
        T_GZ_Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        T_GZ_Name.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_GZ_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        T_GZ_Name.Location = New System.Drawing.Point(7, 8)
        T_GZ_Name.Margin = New System.Windows.Forms.Padding(0)
        T_GZ_Name.MaxLength = 30
        T_GZ_Name.Name = "T_GZ_Name"
        T_GZ_Name.Size = New System.Drawing.Size(235, 14)
        T_GZ_Name.TabIndex = 0
        '
        'Panel_Titre_Localisation
        '
        Panel_Titre_Localisation.BackColor = System.Drawing.Color.Transparent
        Panel_Titre_Localisation.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_titre_w
        Panel_Titre_Localisation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel_Titre_Localisation.Controls.Add(L_GZ_Localisation)
        Panel_Titre_Localisation.Location = New System.Drawing.Point(173, 82)
        Panel_Titre_Localisation.Name = "Panel_Titre_Localisation"
        Panel_Titre_Localisation.Size = New System.Drawing.Size(530, 30)
        Panel_Titre_Localisation.TabIndex = 75
        '
        'L_GZ_Localisation
        '
        L_GZ_Localisation.BackColor = System.Drawing.Color.Transparent
        L_GZ_Localisation.Font = New System.Drawing.Font("Roboto", 12.0!)
        L_GZ_Localisation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        L_GZ_Localisation.Location = New System.Drawing.Point(25, 0)
        L_GZ_Localisation.Name = "L_GZ_Localisation"
        L_GZ_Localisation.Size = New System.Drawing.Size(184, 27)
        L_GZ_Localisation.TabIndex = 35
        L_GZ_Localisation.Text = "Localisation :"
        L_GZ_Localisation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Titre_Denomination
        '
        Panel_Titre_Denomination.BackColor = System.Drawing.Color.Transparent
        Panel_Titre_Denomination.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_titre_w
        Panel_Titre_Denomination.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel_Titre_Denomination.Controls.Add(L_GZ_Name)
        Panel_Titre_Denomination.Location = New System.Drawing.Point(173, 7)
        Panel_Titre_Denomination.Name = "Panel_Titre_Denomination"
        Panel_Titre_Denomination.Size = New System.Drawing.Size(530, 30)
        Panel_Titre_Denomination.TabIndex = 74
        '
        'L_GZ_Name
        '
        L_GZ_Name.BackColor = System.Drawing.Color.Transparent
        L_GZ_Name.Font = New System.Drawing.Font("Roboto", 12.0!)
        L_GZ_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        L_GZ_Name.Location = New System.Drawing.Point(25, 0)
        L_GZ_Name.Name = "L_GZ_Name"
        L_GZ_Name.Size = New System.Drawing.Size(184, 27)
        L_GZ_Name.TabIndex = 7
        L_GZ_Name.Text = "Dénomination :"
        L_GZ_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Info_Module
        '
        Panel_Info_Module.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.panel_produit
        Panel_Info_Module.Controls.Add(L_TypeGZ)
        Panel_Info_Module.Controls.Add(Check_GZ_HS)
        Panel_Info_Module.Controls.Add(But_GZ_Mode)
        Panel_Info_Module.Controls.Add(But_AppairIfModuleUnk)
        Panel_Info_Module.Controls.Add(But_ModeGrfk)
        Panel_Info_Module.Controls.Add(Pic_StatutGz)
        Panel_Info_Module.Controls.Add(Pic_Type_GZ)
        Panel_Info_Module.Controls.Add(But_GZ_Statut)
        Panel_Info_Module.Controls.Add(But_State_Default)
        Panel_Info_Module.Controls.Add(L_GZ_DefaultState)
        Panel_Info_Module.Location = New System.Drawing.Point(6, 7)
        Panel_Info_Module.Name = "Panel_Info_Module"
        Panel_Info_Module.Size = New System.Drawing.Size(152, 290)
        Panel_Info_Module.TabIndex = Cal_ColW
        '
        'L_TypeGZ
        '
        L_TypeGZ.BackColor = System.Drawing.Color.Transparent
        L_TypeGZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        L_TypeGZ.Font = New System.Drawing.Font("Roboto", 7.0!)
        L_TypeGZ.Location = New System.Drawing.Point(30, 105)
        L_TypeGZ.Name = "L_TypeGZ"
        L_TypeGZ.Size = New System.Drawing.Size(49, 16)
        L_TypeGZ.TabIndex = 68
        L_TypeGZ.Text = "V.2.05B"
        L_TypeGZ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        ToolTip1.SetToolTip(L_TypeGZ, "Version Firmware du module")
        '
        'Check_GZ_HS
        '
        Check_GZ_HS.AutoSize = True
        Check_GZ_HS.BackColor = System.Drawing.Color.Transparent
        Check_GZ_HS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Check_GZ_HS.Font = New System.Drawing.Font("Roboto", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Check_GZ_HS.Location = New System.Drawing.Point(30, 234)
        Check_GZ_HS.Margin = New System.Windows.Forms.Padding(2)
        Check_GZ_HS.Name = "Check_GZ_HS"
        Check_GZ_HS.Size = New System.Drawing.Size(109, 17)
        Check_GZ_HS.TabIndex = 83
        Check_GZ_HS.Text = "Fuera de servicio"
        Check_GZ_HS.UseVisualStyleBackColor = False
        '
        'But_GZ_Mode
        '
        But_GZ_Mode.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        But_GZ_Mode.Cursor = System.Windows.Forms.Cursors.Default
        But_GZ_Mode.FlatAppearance.BorderSize = 0
        But_GZ_Mode.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_GZ_Mode.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_GZ_Mode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_GZ_Mode.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        But_GZ_Mode.ForeColor = System.Drawing.Color.White
        But_GZ_Mode.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        But_GZ_Mode.Location = New System.Drawing.Point(39, 154)
        But_GZ_Mode.Name = "But_GZ_Mode"
        But_GZ_Mode.Size = New System.Drawing.Size(62, 25)
        But_GZ_Mode.TabIndex = 82
        But_GZ_Mode.TabStop = False
        But_GZ_Mode.Text = "Mode"
        But_GZ_Mode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        But_GZ_Mode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        But_GZ_Mode.UseVisualStyleBackColor = False
        '
        'But_AppairIfModuleUnk
        '
        But_AppairIfModuleUnk.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer))
        But_AppairIfModuleUnk.Cursor = System.Windows.Forms.Cursors.Hand
        But_AppairIfModuleUnk.FlatAppearance.BorderSize = 0
        But_AppairIfModuleUnk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_AppairIfModuleUnk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_AppairIfModuleUnk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_AppairIfModuleUnk.ForeColor = System.Drawing.Color.White
        But_AppairIfModuleUnk.Location = New System.Drawing.Point(39, 100)
        But_AppairIfModuleUnk.Name = "But_AppairIfModuleUnk"
        But_AppairIfModuleUnk.Size = New System.Drawing.Size(85, 25)
        But_AppairIfModuleUnk.TabIndex = 81
        But_AppairIfModuleUnk.Text = "Appairer"
        But_AppairIfModuleUnk.UseVisualStyleBackColor = False
        But_AppairIfModuleUnk.Visible = False
        '
        'But_ModeGrfk
        '
        But_ModeGrfk.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        But_ModeGrfk.Cursor = System.Windows.Forms.Cursors.Hand
        But_ModeGrfk.FlatAppearance.BorderSize = 0
        But_ModeGrfk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_ModeGrfk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_ModeGrfk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_ModeGrfk.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        But_ModeGrfk.ForeColor = System.Drawing.Color.White
        But_ModeGrfk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        But_ModeGrfk.Location = New System.Drawing.Point(99, 154)
        But_ModeGrfk.Name = "But_ModeGrfk"
        But_ModeGrfk.Size = New System.Drawing.Size(25, 25)
        But_ModeGrfk.TabIndex = 80
        But_ModeGrfk.TabStop = False
        But_ModeGrfk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        But_ModeGrfk.UseVisualStyleBackColor = False
        '
        'Pic_StatutGz
        '
        Pic_StatutGz.Image = Global.WindowsApplication1.My.Resources.Resources.p_atn_v
        Pic_StatutGz.Location = New System.Drawing.Point(29, 20)
        Pic_StatutGz.Name = "Pic_StatutGz"
        Pic_StatutGz.Size = New System.Drawing.Size(21, 21)
        Pic_StatutGz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Pic_StatutGz.TabIndex = 78
        Pic_StatutGz.TabStop = False
        '
        'Pic_Type_GZ
        '
        Pic_Type_GZ.BackColor = System.Drawing.Color.Transparent
        Pic_Type_GZ.Location = New System.Drawing.Point(37, 24)
        Pic_Type_GZ.Name = "Pic_Type_GZ"
        Pic_Type_GZ.Size = New System.Drawing.Size(90, 90)
        Pic_Type_GZ.TabIndex = 16
        Pic_Type_GZ.TabStop = False
        '
        'But_GZ_Statut
        '
        But_GZ_Statut.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        But_GZ_Statut.Cursor = System.Windows.Forms.Cursors.Hand
        But_GZ_Statut.FlatAppearance.BorderSize = 0
        But_GZ_Statut.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_GZ_Statut.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_GZ_Statut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_GZ_Statut.Font = New System.Drawing.Font("Roboto", 9.0!)
        But_GZ_Statut.ForeColor = System.Drawing.Color.White
        But_GZ_Statut.Image = Global.WindowsApplication1.My.Resources.Resources.p_statut_1616
        But_GZ_Statut.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        But_GZ_Statut.Location = New System.Drawing.Point(39, 127)
        But_GZ_Statut.Name = "But_GZ_Statut"
        But_GZ_Statut.Size = New System.Drawing.Size(85, 25)
        But_GZ_Statut.TabIndex = 36
        But_GZ_Statut.TabStop = False
        But_GZ_Statut.Text = "Statut"
        But_GZ_Statut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        But_GZ_Statut.UseVisualStyleBackColor = False
        '
        'But_State_Default
        '
        But_State_Default.BackColor = System.Drawing.Color.White
        But_State_Default.Cursor = System.Windows.Forms.Cursors.Hand
        But_State_Default.FlatAppearance.BorderSize = 0
        But_State_Default.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        But_State_Default.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        But_State_Default.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_State_Default.ForeColor = System.Drawing.Color.White
        But_State_Default.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        But_State_Default.Location = New System.Drawing.Point(54, 203)
        But_State_Default.Name = "But_State_Default"
        But_State_Default.Size = New System.Drawing.Size(55, 25)
        But_State_Default.TabIndex = 52
        But_State_Default.TabStop = False
        But_State_Default.Text = "Button1"
        But_State_Default.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        But_State_Default.UseVisualStyleBackColor = False
        '
        'L_GZ_DefaultState
        '
        L_GZ_DefaultState.BackColor = System.Drawing.Color.Transparent
        L_GZ_DefaultState.Font = New System.Drawing.Font("Roboto", 8.0!)
        L_GZ_DefaultState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        L_GZ_DefaultState.Location = New System.Drawing.Point(35, 186)
        L_GZ_DefaultState.Name = "L_GZ_DefaultState"
        L_GZ_DefaultState.Size = New System.Drawing.Size(95, 12)
        L_GZ_DefaultState.TabIndex = 51
        L_GZ_DefaultState.Text = "Etat par défaut"
        L_GZ_DefaultState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'But_Add_Cat3
        '
        But_Add_Cat3.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        But_Add_Cat3.Cursor = System.Windows.Forms.Cursors.Hand
        But_Add_Cat3.FlatAppearance.BorderSize = 0
        But_Add_Cat3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_Add_Cat3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_Add_Cat3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_Add_Cat3.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        But_Add_Cat3.ForeColor = System.Drawing.Color.White
        But_Add_Cat3.Image = Global.WindowsApplication1.My.Resources.Resources.p_b_menu
        But_Add_Cat3.Location = New System.Drawing.Point(495, 69)
        But_Add_Cat3.Margin = New System.Windows.Forms.Padding(0)
        But_Add_Cat3.Name = "But_Add_Cat3"
        But_Add_Cat3.Size = New System.Drawing.Size(30, 30)
        But_Add_Cat3.TabIndex = 58
        But_Add_Cat3.TabStop = False
        But_Add_Cat3.UseVisualStyleBackColor = False
        '
        'But_Add_Cat2
        '
        But_Add_Cat2.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        But_Add_Cat2.Cursor = System.Windows.Forms.Cursors.Hand
        But_Add_Cat2.FlatAppearance.BorderSize = 0
        But_Add_Cat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_Add_Cat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_Add_Cat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_Add_Cat2.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        But_Add_Cat2.Image = Global.WindowsApplication1.My.Resources.Resources.p_b_menu
        But_Add_Cat2.Location = New System.Drawing.Point(360, 36)
        But_Add_Cat2.Margin = New System.Windows.Forms.Padding(0)
        But_Add_Cat2.Name = "But_Add_Cat2"
        But_Add_Cat2.Size = New System.Drawing.Size(30, 30)
        But_Add_Cat2.TabIndex = 57
        But_Add_Cat2.TabStop = False
        But_Add_Cat2.UseVisualStyleBackColor = False
        '
        'Panel_Select_Categorie3
        '
        Panel_Select_Categorie3.BackColor = System.Drawing.Color.Transparent
        Panel_Select_Categorie3.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit
        Panel_Select_Categorie3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel_Select_Categorie3.Controls.Add(Panel_CacheMisereCat2)
        Panel_Select_Categorie3.Location = New System.Drawing.Point(243, 69)
        Panel_Select_Categorie3.Name = "Panel_Select_Categorie3"
        Panel_Select_Categorie3.Size = New System.Drawing.Size(251, 30)
        Panel_Select_Categorie3.TabIndex = 79
        '
        'Panel_CacheMisereCat2
        '
        Panel_CacheMisereCat2.Controls.Add(CB_GZ_Cat3)
        Panel_CacheMisereCat2.Location = New System.Drawing.Point(5, 3)
        Panel_CacheMisereCat2.Name = "Panel_CacheMisereCat2"
        Panel_CacheMisereCat2.Size = New System.Drawing.Size(238, 20)
        Panel_CacheMisereCat2.TabIndex = 2
        '
        'CB_GZ_Cat3
        '
        CB_GZ_Cat3.BackColor = System.Drawing.Color.White
        CB_GZ_Cat3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CB_GZ_Cat3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        CB_GZ_Cat3.Font = New System.Drawing.Font("Arial", 9.0!)
        CB_GZ_Cat3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        CB_GZ_Cat3.FormattingEnabled = True
        CB_GZ_Cat3.Items.AddRange(New Object() {"Aucune"})
        CB_GZ_Cat3.Location = New System.Drawing.Point(-1, -1)
        CB_GZ_Cat3.Name = "CB_GZ_Cat3"
        CB_GZ_Cat3.Size = New System.Drawing.Size(240, 23)
        CB_GZ_Cat3.TabIndex = 20
        CB_GZ_Cat3.TabStop = False
        '
        'But_Add_Cat1
        '
        But_Add_Cat1.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        But_Add_Cat1.Cursor = System.Windows.Forms.Cursors.Hand
        But_Add_Cat1.FlatAppearance.BorderSize = 0
        But_Add_Cat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_Add_Cat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        But_Add_Cat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        But_Add_Cat1.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        But_Add_Cat1.Image = Global.WindowsApplication1.My.Resources.Resources.p_b_menu
        But_Add_Cat1.Location = New System.Drawing.Point(252, 3)
        But_Add_Cat1.Margin = New System.Windows.Forms.Padding(0)
        But_Add_Cat1.Name = "But_Add_Cat1"
        But_Add_Cat1.Size = New System.Drawing.Size(30, 30)
        But_Add_Cat1.TabIndex = 56
        But_Add_Cat1.TabStop = False
        But_Add_Cat1.UseVisualStyleBackColor = False
        '
        'Panel_Select_Categorie2
        '
        Panel_Select_Categorie2.BackColor = System.Drawing.Color.Transparent
        Panel_Select_Categorie2.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit
        Panel_Select_Categorie2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel_Select_Categorie2.Controls.Add(Panel_CachemisereCat)
        Panel_Select_Categorie2.Location = New System.Drawing.Point(108, 36)
        Panel_Select_Categorie2.Name = "Panel_Select_Categorie2"
        Panel_Select_Categorie2.Size = New System.Drawing.Size(251, 30)
        Panel_Select_Categorie2.TabIndex = 78
        '
        'Panel_CachemisereCat
        '
        Panel_CachemisereCat.Controls.Add(CB_GZ_Cat2)
        Panel_CachemisereCat.Location = New System.Drawing.Point(5, 3)
        Panel_CachemisereCat.Name = "Panel_CachemisereCat"
        Panel_CachemisereCat.Size = New System.Drawing.Size(238, 20)
        Panel_CachemisereCat.TabIndex = 19
        '
        'CB_GZ_Cat2
        '
        CB_GZ_Cat2.BackColor = System.Drawing.Color.White
        CB_GZ_Cat2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CB_GZ_Cat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        CB_GZ_Cat2.Font = New System.Drawing.Font("Arial", 9.0!)
        CB_GZ_Cat2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        CB_GZ_Cat2.FormattingEnabled = True
        CB_GZ_Cat2.Items.AddRange(New Object() {"Aucune"})
        CB_GZ_Cat2.Location = New System.Drawing.Point(-1, -1)
        CB_GZ_Cat2.Name = "CB_GZ_Cat2"
        CB_GZ_Cat2.Size = New System.Drawing.Size(240, 23)
        CB_GZ_Cat2.TabIndex = 18
        CB_GZ_Cat2.TabStop = False
        '
        'Panel_Select_Categorie1
        '
        Panel_Select_Categorie1.BackColor = System.Drawing.Color.Transparent
        Panel_Select_Categorie1.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit
        Panel_Select_Categorie1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel_Select_Categorie1.Controls.Add(CB_GZ_Cat1)
        Panel_Select_Categorie1.Location = New System.Drawing.Point(0, 3)
        Panel_Select_Categorie1.Name = "Panel_Select_Categorie1"
        Panel_Select_Categorie1.Size = New System.Drawing.Size(251, 30)
        Panel_Select_Categorie1.TabIndex = 77
        '
        'CB_GZ_Cat1
        '
        CB_GZ_Cat1.BackColor = System.Drawing.Color.White
        CB_GZ_Cat1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CB_GZ_Cat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        CB_GZ_Cat1.Font = New System.Drawing.Font("Arial", 9.0!)
        CB_GZ_Cat1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        CB_GZ_Cat1.FormattingEnabled = True
        CB_GZ_Cat1.Items.AddRange(New Object() {"Aucune"})
        CB_GZ_Cat1.Location = New System.Drawing.Point(5, 3)
        CB_GZ_Cat1.Name = "CB_GZ_Cat1"
        CB_GZ_Cat1.Size = New System.Drawing.Size(240, 23)
        CB_GZ_Cat1.TabIndex = 16
        CB_GZ_Cat1.TabStop = False
        '
        'Pic_Liaison_Cat2_3
        '
        Pic_Liaison_Cat2_3.Image = CType(resources.GetObject("Pic_Liaison_Cat2_3.Image"), System.Drawing.Image)
        Pic_Liaison_Cat2_3.Location = New System.Drawing.Point(225, 64)
        Pic_Liaison_Cat2_3.Name = "Pic_Liaison_Cat2_3"
        Pic_Liaison_Cat2_3.Size = New System.Drawing.Size(20, 20)
        Pic_Liaison_Cat2_3.TabIndex = 60
        Pic_Liaison_Cat2_3.TabStop = False
        '
        'Pic_Liaison_Cat1_2
        '
        Pic_Liaison_Cat1_2.Image = CType(resources.GetObject("Pic_Liaison_Cat1_2.Image"), System.Drawing.Image)
        Pic_Liaison_Cat1_2.Location = New System.Drawing.Point(85, 32)
        Pic_Liaison_Cat1_2.Name = "Pic_Liaison_Cat1_2"
        Pic_Liaison_Cat1_2.Size = New System.Drawing.Size(20, 20)
        Pic_Liaison_Cat1_2.TabIndex = 59
        Pic_Liaison_Cat1_2.TabStop = False
        '
        'Panel_GZ_Triphase_Config_Cmd_Relay
        '
        Panel_GZ_Triphase_Config_Cmd_Relay.BackColor = System.Drawing.Color.Transparent
        Panel_GZ_Triphase_Config_Cmd_Relay.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit
        Panel_GZ_Triphase_Config_Cmd_Relay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel_GZ_Triphase_Config_Cmd_Relay.Controls.Add(CB_GZ_Triphase_Config_Cmd_Relay)
        Panel_GZ_Triphase_Config_Cmd_Relay.Location = New System.Drawing.Point(2, 120)
        Panel_GZ_Triphase_Config_Cmd_Relay.Name = "Panel_GZ_Triphase_Config_Cmd_Relay"
        Panel_GZ_Triphase_Config_Cmd_Relay.Size = New System.Drawing.Size(251, 30)
        Panel_GZ_Triphase_Config_Cmd_Relay.TabIndex = 89
        '
        'CB_GZ_Triphase_Config_Cmd_Relay
        '
        CB_GZ_Triphase_Config_Cmd_Relay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CB_GZ_Triphase_Config_Cmd_Relay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        CB_GZ_Triphase_Config_Cmd_Relay.Font = New System.Drawing.Font("Roboto", 9.0!)
        CB_GZ_Triphase_Config_Cmd_Relay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        CB_GZ_Triphase_Config_Cmd_Relay.FormattingEnabled = True
        CB_GZ_Triphase_Config_Cmd_Relay.Items.AddRange(New Object() {"Commande relais sur sortie NO", "Commande relais sur sortie NF"})
        CB_GZ_Triphase_Config_Cmd_Relay.Location = New System.Drawing.Point(5, 3)
        CB_GZ_Triphase_Config_Cmd_Relay.Name = "CB_GZ_Triphase_Config_Cmd_Relay"
        CB_GZ_Triphase_Config_Cmd_Relay.Size = New System.Drawing.Size(240, 22)
        CB_GZ_Triphase_Config_Cmd_Relay.TabIndex = 45
        CB_GZ_Triphase_Config_Cmd_Relay.TabStop = False
        '
        'Panel_GZ_Triphase_Config_Coil_Type
        '
        Panel_GZ_Triphase_Config_Coil_Type.BackColor = System.Drawing.Color.Transparent
        Panel_GZ_Triphase_Config_Coil_Type.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit
        Panel_GZ_Triphase_Config_Coil_Type.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel_GZ_Triphase_Config_Coil_Type.Controls.Add(CB_GZ_Triphase_Config_Coil_Type)
        Panel_GZ_Triphase_Config_Coil_Type.Location = New System.Drawing.Point(2, 79)
        Panel_GZ_Triphase_Config_Coil_Type.Name = "Panel_GZ_Triphase_Config_Coil_Type"
        Panel_GZ_Triphase_Config_Coil_Type.Size = New System.Drawing.Size(251, 30)
        Panel_GZ_Triphase_Config_Coil_Type.TabIndex = 88
        '
        'CB_GZ_Triphase_Config_Coil_Type
        '
        CB_GZ_Triphase_Config_Coil_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CB_GZ_Triphase_Config_Coil_Type.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        CB_GZ_Triphase_Config_Coil_Type.Font = New System.Drawing.Font("Roboto", 9.0!)
        CB_GZ_Triphase_Config_Coil_Type.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
    End Sub

End Class
