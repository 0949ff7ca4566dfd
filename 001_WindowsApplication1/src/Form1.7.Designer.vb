Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'Num_Accessory_Temp_High_Value
        '
        Me.Num_Accessory_Temp_High_Value.Name = "Num_Accessory_Temp_High_Value"
        Me.Num_Accessory_Temp_High_Value.Size = New System.Drawing.Size(76, 19)
        Me.Num_Accessory_Temp_High_Value.TabIndex = Cal_ColW
        Me.Num_Accessory_Temp_High_Value.TabStop = False
        Me.Num_Accessory_Temp_High_Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Num_Accessory_Temp_High_Value.Value = New Decimal(New Integer() {22, 0, 0, 0})
        '
        'Panel_Titre_CTRF
        '
        Me.Panel_Titre_CTRF.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_CTRF.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_CTRF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_CTRF.Controls.Add(Me.L_Titre_CT_RF)
        Me.Panel_Titre_CTRF.Location = New System.Drawing.Point(3, 3)
        Me.Panel_Titre_CTRF.Name = "Panel_Titre_CTRF"
        Me.Panel_Titre_CTRF.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_CTRF.TabIndex = 77
        '
        'L_Titre_CT_RF
        '
        Me.L_Titre_CT_RF.BackColor = System.Drawing.Color.Transparent
        Me.L_Titre_CT_RF.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_Titre_CT_RF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Titre_CT_RF.Location = New System.Drawing.Point(25, 0)
        Me.L_Titre_CT_RF.Name = "L_Titre_CT_RF"
        Me.L_Titre_CT_RF.Size = New System.Drawing.Size(399, 27)
        Me.L_Titre_CT_RF.TabIndex = 7
        Me.L_Titre_CT_RF.Text = "Capteur de température RF associé:"
        Me.L_Titre_CT_RF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_RF_CT_Select
        '
        Me.Panel_RF_CT_Select.BackColor = System.Drawing.Color.Transparent
        Me.Panel_RF_CT_Select.BackgroundImage = My.Resources.Resources.p_bloc_edit_l
        Me.Panel_RF_CT_Select.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_RF_CT_Select.Controls.Add(Me.But_RF_Temperature_add)
        Me.Panel_RF_CT_Select.Controls.Add(Me.CB_RF_Temperature)
        Me.Panel_RF_CT_Select.Location = New System.Drawing.Point(12, 44)
        Me.Panel_RF_CT_Select.Name = "Panel_RF_CT_Select"
        Me.Panel_RF_CT_Select.Size = New System.Drawing.Size(344, 31)
        Me.Panel_RF_CT_Select.TabIndex = 87
        '
        'But_RF_Temperature_add
        '
        Me.But_RF_Temperature_add.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_RF_Temperature_add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_RF_Temperature_add.FlatAppearance.BorderSize = 0
        Me.But_RF_Temperature_add.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RF_Temperature_add.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RF_Temperature_add.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_RF_Temperature_add.Font = New System.Drawing.Font("Roboto", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_RF_Temperature_add.ForeColor = System.Drawing.Color.White
        Me.But_RF_Temperature_add.Image = My.Resources.Resources.p_b_ajout_all
        Me.But_RF_Temperature_add.Location = New System.Drawing.Point(312, 0)
        Me.But_RF_Temperature_add.Name = "But_RF_Temperature_add"
        Me.But_RF_Temperature_add.Size = New System.Drawing.Size(29, 29)
        Me.But_RF_Temperature_add.TabIndex = 40
        Me.But_RF_Temperature_add.TabStop = False
        Me.But_RF_Temperature_add.UseVisualStyleBackColor = False
        '
        'CB_RF_Temperature
        '
        Me.CB_RF_Temperature.BackColor = System.Drawing.Color.White
        Me.CB_RF_Temperature.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_RF_Temperature.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_RF_Temperature.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CB_RF_Temperature.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_RF_Temperature.FormattingEnabled = True
        Me.CB_RF_Temperature.Location = New System.Drawing.Point(5, 3)
        Me.CB_RF_Temperature.Name = "CB_RF_Temperature"
        Me.CB_RF_Temperature.Size = New System.Drawing.Size(302, 23)
        Me.CB_RF_Temperature.TabIndex = 37
        Me.CB_RF_Temperature.TabStop = False
        '
        'Pic_Info_dispo_Accessoires
        '
        Me.Pic_Info_dispo_Accessoires.Location = New System.Drawing.Point(711, 3)
        Me.Pic_Info_dispo_Accessoires.Name = "Pic_Info_dispo_Accessoires"
        Me.Pic_Info_dispo_Accessoires.Size = New System.Drawing.Size(430, 50)
        Me.Pic_Info_dispo_Accessoires.TabIndex = 41
        Me.Pic_Info_dispo_Accessoires.TabStop = False
        '
        'But_Manage_Accessories
        '
        Me.But_Manage_Accessories.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Manage_Accessories.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Manage_Accessories.FlatAppearance.BorderSize = 0
        Me.But_Manage_Accessories.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Manage_Accessories.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Manage_Accessories.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Manage_Accessories.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Manage_Accessories.ForeColor = System.Drawing.Color.White
        Me.But_Manage_Accessories.Image = My.Resources.Resources.p_module_16
        Me.But_Manage_Accessories.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Manage_Accessories.Location = New System.Drawing.Point(538, 4)
        Me.But_Manage_Accessories.Name = "But_Manage_Accessories"
        Me.But_Manage_Accessories.Size = New System.Drawing.Size(182, 25)
        Me.But_Manage_Accessories.TabIndex = 100
        Me.But_Manage_Accessories.TabStop = False
        Me.But_Manage_Accessories.Text = "Accessoires..."
        Me.But_Manage_Accessories.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Manage_Accessories.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.But_Manage_Accessories.UseVisualStyleBackColor = False
        '
        'Pic_Art_Relais
        '
        Me.Pic_Art_Relais.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic_Art_Relais.Location = New System.Drawing.Point(26, 171)
        Me.Pic_Art_Relais.Name = "Pic_Art_Relais"
        Me.Pic_Art_Relais.Size = New System.Drawing.Size(678, 263)
        Me.Pic_Art_Relais.TabIndex = 85
        Me.Pic_Art_Relais.TabStop = False
        '
        'Panel_BlocRelaisRadio2
        '
        Me.Panel_BlocRelaisRadio2.BackColor = System.Drawing.Color.Transparent
        Me.Panel_BlocRelaisRadio2.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_BlocRelaisRadio2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_BlocRelaisRadio2.Controls.Add(Me.CB_GZRelais2RF)
        Me.Panel_BlocRelaisRadio2.Location = New System.Drawing.Point(288, 71)
        Me.Panel_BlocRelaisRadio2.Name = "Panel_BlocRelaisRadio2"
        Me.Panel_BlocRelaisRadio2.Size = New System.Drawing.Size(251, 30)
        Me.Panel_BlocRelaisRadio2.TabIndex = 84
        '
        'CB_GZRelais2RF
        '
        Me.CB_GZRelais2RF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_GZRelais2RF.DropDownWidth = 240
        Me.CB_GZRelais2RF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_GZRelais2RF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_GZRelais2RF.FormattingEnabled = True
        Me.CB_GZRelais2RF.Location = New System.Drawing.Point(5, 3)
        Me.CB_GZRelais2RF.Name = "CB_GZRelais2RF"
        Me.CB_GZRelais2RF.Size = New System.Drawing.Size(240, 22)
        Me.CB_GZRelais2RF.TabIndex = 67
        Me.CB_GZRelais2RF.TabStop = False
        '
        'Panel_BlocRelaisRadio1
        '
        Me.Panel_BlocRelaisRadio1.BackColor = System.Drawing.Color.Transparent
        Me.Panel_BlocRelaisRadio1.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_BlocRelaisRadio1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_BlocRelaisRadio1.Controls.Add(Me.CB_GZRelais1RF)
        Me.Panel_BlocRelaisRadio1.Location = New System.Drawing.Point(25, 71)
        Me.Panel_BlocRelaisRadio1.Name = "Panel_BlocRelaisRadio1"
        Me.Panel_BlocRelaisRadio1.Size = New System.Drawing.Size(251, 30)
        Me.Panel_BlocRelaisRadio1.TabIndex = 83
        '
        'CB_GZRelais1RF
        '
        Me.CB_GZRelais1RF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_GZRelais1RF.DropDownWidth = 240
        Me.CB_GZRelais1RF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_GZRelais1RF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_GZRelais1RF.FormattingEnabled = True
        Me.CB_GZRelais1RF.Location = New System.Drawing.Point(5, 3)
        Me.CB_GZRelais1RF.Name = "CB_GZRelais1RF"
        Me.CB_GZRelais1RF.Size = New System.Drawing.Size(240, 22)
        Me.CB_GZRelais1RF.TabIndex = 59
        Me.CB_GZRelais1RF.TabStop = False
        '
        'Panel_BlocTitreRelaisRadio
        '
        Me.Panel_BlocTitreRelaisRadio.BackColor = System.Drawing.Color.Transparent
        Me.Panel_BlocTitreRelaisRadio.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_BlocTitreRelaisRadio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_BlocTitreRelaisRadio.Controls.Add(Me.L_GZRelaisRF)
        Me.Panel_BlocTitreRelaisRadio.Location = New System.Drawing.Point(25, 7)
        Me.Panel_BlocTitreRelaisRadio.Name = "Panel_BlocTitreRelaisRadio"
        Me.Panel_BlocTitreRelaisRadio.Size = New System.Drawing.Size(530, 30)
        Me.Panel_BlocTitreRelaisRadio.TabIndex = 82
        '
        'L_GZRelaisRF
        '
        Me.L_GZRelaisRF.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_GZRelaisRF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_GZRelaisRF.Location = New System.Drawing.Point(25, 0)
        Me.L_GZRelaisRF.Name = "L_GZRelaisRF"
        Me.L_GZRelaisRF.Size = New System.Drawing.Size(452, 27)
        Me.L_GZRelaisRF.TabIndex = 58
        Me.L_GZRelaisRF.Text = "Utiliser le module suivant comme relai radio"
        Me.L_GZRelaisRF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'But_Res_Prefs_group_menu
        '
        Me.But_Res_Prefs_group_menu.AutoEllipsis = True
        Me.But_Res_Prefs_group_menu.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Res_Prefs_group_menu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Res_Prefs_group_menu.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Res_Prefs_group_menu.FlatAppearance.BorderSize = 0
        Me.But_Res_Prefs_group_menu.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Res_Prefs_group_menu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Res_Prefs_group_menu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Res_Prefs_group_menu.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Res_Prefs_group_menu.ForeColor = System.Drawing.Color.White
        Me.But_Res_Prefs_group_menu.Image = My.Resources.Resources.p_b_param
        Me.But_Res_Prefs_group_menu.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Res_Prefs_group_menu.Location = New System.Drawing.Point(0, 394)
        Me.But_Res_Prefs_group_menu.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Res_Prefs_group_menu.Name = "But_Res_Prefs_group_menu"
        Me.But_Res_Prefs_group_menu.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Res_Prefs_group_menu.Size = New System.Drawing.Size(260, 30)
        Me.But_Res_Prefs_group_menu.TabIndex = 110
        Me.But_Res_Prefs_group_menu.TabStop = False
        Me.But_Res_Prefs_group_menu.Tag = "groupe location maitre esclave"
        Me.But_Res_Prefs_group_menu.Text = "Préférences du groupe"
        Me.But_Res_Prefs_group_menu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Res_Prefs_group_menu.UseVisualStyleBackColor = False
        '
        'But_ClosePanelClicDroitReseaux
        '
        Me.But_ClosePanelClicDroitReseaux.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_ClosePanelClicDroitReseaux.Dock = System.Windows.Forms.DockStyle.Right
        Me.But_ClosePanelClicDroitReseaux.FlatAppearance.BorderSize = 0
        Me.But_ClosePanelClicDroitReseaux.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_ClosePanelClicDroitReseaux.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_ClosePanelClicDroitReseaux.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_ClosePanelClicDroitReseaux.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_ClosePanelClicDroitReseaux.Image = My.Resources.Resources.x_close
        Me.But_ClosePanelClicDroitReseaux.Location = New System.Drawing.Point(231, 0)
        Me.But_ClosePanelClicDroitReseaux.Name = "But_ClosePanelClicDroitReseaux"
        Me.But_ClosePanelClicDroitReseaux.Size = New System.Drawing.Size(29, 28)
        Me.But_ClosePanelClicDroitReseaux.TabIndex = 11
        Me.But_ClosePanelClicDroitReseaux.TabStop = False
        Me.But_ClosePanelClicDroitReseaux.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_ClosePanelClicDroitReseaux.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.But_ClosePanelClicDroitReseaux.UseVisualStyleBackColor = True
        '
        'Pic_Rect_Separateur_Noir_TV6
        '
        Me.Pic_Rect_Separateur_Noir_TV6.Image = My.Resources.Resources.sep_menu
        Me.Pic_Rect_Separateur_Noir_TV6.Location = New System.Drawing.Point(0, 471)
        Me.Pic_Rect_Separateur_Noir_TV6.Margin = New System.Windows.Forms.Padding(0)
        Me.Pic_Rect_Separateur_Noir_TV6.Name = "Pic_Rect_Separateur_Noir_TV6"
        Me.Pic_Rect_Separateur_Noir_TV6.Size = New System.Drawing.Size(260, 11)
        Me.Pic_Rect_Separateur_Noir_TV6.TabIndex = 108
        Me.Pic_Rect_Separateur_Noir_TV6.TabStop = False
        Me.Pic_Rect_Separateur_Noir_TV6.Visible = False
        '
        'But_Exp_Inf_res
        '
        Me.But_Exp_Inf_res.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Exp_Inf_res.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Exp_Inf_res.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Exp_Inf_res.FlatAppearance.BorderSize = 0
        Me.But_Exp_Inf_res.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Exp_Inf_res.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Exp_Inf_res.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Exp_Inf_res.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Exp_Inf_res.ForeColor = System.Drawing.Color.White
        Me.But_Exp_Inf_res.Image = My.Resources.Resources.p_b_export_res
        Me.But_Exp_Inf_res.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Exp_Inf_res.Location = New System.Drawing.Point(0, 439)
        Me.But_Exp_Inf_res.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Exp_Inf_res.Name = "But_Exp_Inf_res"
        Me.But_Exp_Inf_res.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Exp_Inf_res.Size = New System.Drawing.Size(260, 30)
        Me.But_Exp_Inf_res.TabIndex = 107
        Me.But_Exp_Inf_res.TabStop = False
        Me.But_Exp_Inf_res.Tag = "reseau"
        Me.But_Exp_Inf_res.Text = "Exporter infos réseau"
        Me.But_Exp_Inf_res.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Exp_Inf_res.UseVisualStyleBackColor = False
        '
        'Pic_Rect_Separateur_NoirTV5
        '
        Me.Pic_Rect_Separateur_NoirTV5.Image = My.Resources.Resources.sep_menu
        Me.Pic_Rect_Separateur_NoirTV5.Location = New System.Drawing.Point(0, 426)
        Me.Pic_Rect_Separateur_NoirTV5.Margin = New System.Windows.Forms.Padding(0)
        Me.Pic_Rect_Separateur_NoirTV5.Name = "Pic_Rect_Separateur_NoirTV5"
        Me.Pic_Rect_Separateur_NoirTV5.Size = New System.Drawing.Size(260, 11)
        Me.Pic_Rect_Separateur_NoirTV5.TabIndex = 106
        Me.Pic_Rect_Separateur_NoirTV5.TabStop = False
        '
        'Pic_Rect_Separateur_NoirTV4
        '
        Me.Pic_Rect_Separateur_NoirTV4.Image = My.Resources.Resources.sep_menu
        Me.Pic_Rect_Separateur_NoirTV4.Location = New System.Drawing.Point(0, 350)
        Me.Pic_Rect_Separateur_NoirTV4.Margin = New System.Windows.Forms.Padding(0)
        Me.Pic_Rect_Separateur_NoirTV4.Name = "Pic_Rect_Separateur_NoirTV4"
        Me.Pic_Rect_Separateur_NoirTV4.Size = New System.Drawing.Size(260, 11)
        Me.Pic_Rect_Separateur_NoirTV4.TabIndex = 105
        Me.Pic_Rect_Separateur_NoirTV4.TabStop = False
        '
        'Pic_Rect_Separateur_Noir_TV3
        '
        Me.Pic_Rect_Separateur_Noir_TV3.Image = My.Resources.Resources.sep_menu
        Me.Pic_Rect_Separateur_Noir_TV3.Location = New System.Drawing.Point(0, 243)
        Me.Pic_Rect_Separateur_Noir_TV3.Margin = New System.Windows.Forms.Padding(0)
        Me.Pic_Rect_Separateur_Noir_TV3.Name = "Pic_Rect_Separateur_Noir_TV3"
        Me.Pic_Rect_Separateur_Noir_TV3.Size = New System.Drawing.Size(260, 11)
        Me.Pic_Rect_Separateur_Noir_TV3.TabIndex = 104
        Me.Pic_Rect_Separateur_Noir_TV3.TabStop = False
        '
        'Pic_Rect_Separateur_Noir_TV2
        '
        Me.Pic_Rect_Separateur_Noir_TV2.Image = My.Resources.Resources.sep_menu
        Me.Pic_Rect_Separateur_Noir_TV2.Location = New System.Drawing.Point(0, 198)
        Me.Pic_Rect_Separateur_Noir_TV2.Margin = New System.Windows.Forms.Padding(0)
        Me.Pic_Rect_Separateur_Noir_TV2.Name = "Pic_Rect_Separateur_Noir_TV2"
        Me.Pic_Rect_Separateur_Noir_TV2.Size = New System.Drawing.Size(260, 11)
        Me.Pic_Rect_Separateur_Noir_TV2.TabIndex = 103
        Me.Pic_Rect_Separateur_Noir_TV2.TabStop = False
        '
        'Pic_Rect_Separateur_NoirTV1
        '
        Me.Pic_Rect_Separateur_NoirTV1.Image = My.Resources.Resources.sep_menu
        Me.Pic_Rect_Separateur_NoirTV1.Location = New System.Drawing.Point(2, 154)
        Me.Pic_Rect_Separateur_NoirTV1.Margin = New System.Windows.Forms.Padding(0)
        Me.Pic_Rect_Separateur_NoirTV1.Name = "Pic_Rect_Separateur_NoirTV1"
        Me.Pic_Rect_Separateur_NoirTV1.Size = New System.Drawing.Size(260, 11)
        Me.Pic_Rect_Separateur_NoirTV1.TabIndex = 102
        Me.Pic_Rect_Separateur_NoirTV1.TabStop = False
        '
        'But_AssocierCalTVRes
        '
        Me.But_AssocierCalTVRes.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_AssocierCalTVRes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_AssocierCalTVRes.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_AssocierCalTVRes.FlatAppearance.BorderSize = 0
        Me.But_AssocierCalTVRes.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_AssocierCalTVRes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_AssocierCalTVRes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_AssocierCalTVRes.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_AssocierCalTVRes.ForeColor = System.Drawing.Color.White
        Me.But_AssocierCalTVRes.Image = My.Resources.Resources.p_b_link_cal
        Me.But_AssocierCalTVRes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_AssocierCalTVRes.Location = New System.Drawing.Point(0, 211)
        Me.But_AssocierCalTVRes.Margin = New System.Windows.Forms.Padding(1)
        Me.But_AssocierCalTVRes.Name = "But_AssocierCalTVRes"
        Me.But_AssocierCalTVRes.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_AssocierCalTVRes.Size = New System.Drawing.Size(260, 30)
        Me.But_AssocierCalTVRes.TabIndex = 101
        Me.But_AssocierCalTVRes.TabStop = False
        Me.But_AssocierCalTVRes.Tag = "reseau groupe location maitre esclave"
        Me.But_AssocierCalTVRes.Text = "Associer un calendrier"
        Me.But_AssocierCalTVRes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_AssocierCalTVRes.UseVisualStyleBackColor = False
        '
        'But_Renommer
        '
        Me.But_Renommer.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Renommer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Renommer.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Renommer.FlatAppearance.BorderSize = 0
        Me.But_Renommer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Renommer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Renommer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Renommer.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Renommer.ForeColor = System.Drawing.Color.White
        Me.But_Renommer.Image = My.Resources.Resources.p_b_rename
        Me.But_Renommer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Renommer.Location = New System.Drawing.Point(0, 166)
        Me.But_Renommer.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Renommer.Name = "But_Renommer"
        Me.But_Renommer.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Renommer.Size = New System.Drawing.Size(260, 30)
        Me.But_Renommer.TabIndex = 100
        Me.But_Renommer.TabStop = False
        Me.But_Renommer.Tag = "reseau groupe maitre esclave"
        Me.But_Renommer.Text = "Renommer"
        Me.But_Renommer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Renommer.UseVisualStyleBackColor = False
        '
        'But_Sup_Module
        '
        Me.But_Sup_Module.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Sup_Module.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Sup_Module.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Sup_Module.FlatAppearance.BorderSize = 0
        Me.But_Sup_Module.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sup_Module.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sup_Module.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Sup_Module.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Sup_Module.ForeColor = System.Drawing.Color.White
        Me.But_Sup_Module.Image = My.Resources.Resources.p_b_supr_module
        Me.But_Sup_Module.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Sup_Module.Location = New System.Drawing.Point(0, 122)
        Me.But_Sup_Module.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Sup_Module.Name = "But_Sup_Module"
        Me.But_Sup_Module.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Sup_Module.Size = New System.Drawing.Size(260, 30)
        Me.But_Sup_Module.TabIndex = 99
        Me.But_Sup_Module.TabStop = False
        Me.But_Sup_Module.Tag = "esclave"
        Me.But_Sup_Module.Text = "Supprimer le module"
        Me.But_Sup_Module.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Sup_Module.UseVisualStyleBackColor = False
        '
        'But_Aff_Prop_Mod
        '
        Me.But_Aff_Prop_Mod.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Aff_Prop_Mod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Aff_Prop_Mod.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Aff_Prop_Mod.FlatAppearance.BorderSize = 0
        Me.But_Aff_Prop_Mod.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Aff_Prop_Mod.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Aff_Prop_Mod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Aff_Prop_Mod.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Aff_Prop_Mod.ForeColor = System.Drawing.Color.White
        Me.But_Aff_Prop_Mod.Image = My.Resources.Resources.p_b_statut
        Me.But_Aff_Prop_Mod.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Aff_Prop_Mod.Location = New System.Drawing.Point(0, 363)
        Me.But_Aff_Prop_Mod.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Aff_Prop_Mod.Name = "But_Aff_Prop_Mod"
        Me.But_Aff_Prop_Mod.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Aff_Prop_Mod.Size = New System.Drawing.Size(260, 30)
        Me.But_Aff_Prop_Mod.TabIndex = 97
        Me.But_Aff_Prop_Mod.TabStop = False
        Me.But_Aff_Prop_Mod.Tag = "reseau groupe location maitre esclave"
        Me.But_Aff_Prop_Mod.Text = "Afficher les propriétés modules de ce réseau"
        Me.But_Aff_Prop_Mod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Aff_Prop_Mod.UseVisualStyleBackColor = False
        '
        'But_Sup_Localisation
        '
        Me.But_Sup_Localisation.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Sup_Localisation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Sup_Localisation.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Sup_Localisation.FlatAppearance.BorderSize = 0
        Me.But_Sup_Localisation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sup_Localisation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sup_Localisation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Sup_Localisation.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Sup_Localisation.ForeColor = System.Drawing.Color.White
        Me.But_Sup_Localisation.Image = My.Resources.Resources.p_supr_loc
        Me.But_Sup_Localisation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Sup_Localisation.Location = New System.Drawing.Point(0, 91)
        Me.But_Sup_Localisation.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Sup_Localisation.Name = "But_Sup_Localisation"
        Me.But_Sup_Localisation.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Sup_Localisation.Size = New System.Drawing.Size(260, 30)
        Me.But_Sup_Localisation.TabIndex = 94
        Me.But_Sup_Localisation.TabStop = False
        Me.But_Sup_Localisation.Tag = "location"
        Me.But_Sup_Localisation.Text = "Supprimer la localisation"
        Me.But_Sup_Localisation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Sup_Localisation.UseVisualStyleBackColor = False
        '
        'But_Sync_Clef_USB
        '
        Me.But_Sync_Clef_USB.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Sync_Clef_USB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Sync_Clef_USB.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Sync_Clef_USB.FlatAppearance.BorderSize = 0
        Me.But_Sync_Clef_USB.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sync_Clef_USB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sync_Clef_USB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Sync_Clef_USB.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Sync_Clef_USB.ForeColor = System.Drawing.Color.White
        Me.But_Sync_Clef_USB.Image = My.Resources.Resources.p_b_sync_usb
        Me.But_Sync_Clef_USB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Sync_Clef_USB.Location = New System.Drawing.Point(0, 318)
        Me.But_Sync_Clef_USB.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Sync_Clef_USB.Name = "But_Sync_Clef_USB"
        Me.But_Sync_Clef_USB.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Sync_Clef_USB.Size = New System.Drawing.Size(260, 30)
        Me.But_Sync_Clef_USB.TabIndex = 93
        Me.But_Sync_Clef_USB.TabStop = False
        Me.But_Sync_Clef_USB.Tag = "reseau groupe location maitre esclave"
        Me.But_Sync_Clef_USB.Text = "Synchroniser par clé USB"
        Me.But_Sync_Clef_USB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Sync_Clef_USB.UseVisualStyleBackColor = False
        Me.But_Sync_Clef_USB.Visible = False
        '
        'But_Sync_USB
        '
        Me.But_Sync_USB.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Sync_USB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Sync_USB.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Sync_USB.FlatAppearance.BorderSize = 0
        Me.But_Sync_USB.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sync_USB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sync_USB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Sync_USB.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Sync_USB.ForeColor = System.Drawing.Color.White
        Me.But_Sync_USB.Image = My.Resources.Resources.p_b_sync_cabl_usb
        Me.But_Sync_USB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Sync_USB.Location = New System.Drawing.Point(0, 287)
        Me.But_Sync_USB.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Sync_USB.Name = "But_Sync_USB"
        Me.But_Sync_USB.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Sync_USB.Size = New System.Drawing.Size(260, 30)
        Me.But_Sync_USB.TabIndex = 92
        Me.But_Sync_USB.TabStop = False
        Me.But_Sync_USB.Tag = "groupe location maitre esclave"
        Me.But_Sync_USB.Text = "Synchroniser par l'USB"
        Me.But_Sync_USB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Sync_USB.UseVisualStyleBackColor = False
        '
        'But_Sync_Res
        '
        Me.But_Sync_Res.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Sync_Res.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Sync_Res.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Sync_Res.FlatAppearance.BorderSize = 0
        Me.But_Sync_Res.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sync_Res.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sync_Res.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Sync_Res.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Sync_Res.ForeColor = System.Drawing.Color.White
        Me.But_Sync_Res.Image = My.Resources.Resources.p_b__sync
        Me.But_Sync_Res.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Sync_Res.Location = New System.Drawing.Point(0, 256)
        Me.But_Sync_Res.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Sync_Res.Name = "But_Sync_Res"
        Me.But_Sync_Res.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Sync_Res.Size = New System.Drawing.Size(260, 30)
        Me.But_Sync_Res.TabIndex = 91
        Me.But_Sync_Res.TabStop = False
        Me.But_Sync_Res.Tag = "reseau groupe location maitre esclave"
        Me.But_Sync_Res.Text = "Synchroniser par le réseau"
        Me.But_Sync_Res.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Sync_Res.UseVisualStyleBackColor = False
        '
        'But_Sup_Groupe
        '
        Me.But_Sup_Groupe.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Sup_Groupe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Sup_Groupe.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Sup_Groupe.FlatAppearance.BorderSize = 0
        Me.But_Sup_Groupe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sup_Groupe.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sup_Groupe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Sup_Groupe.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Sup_Groupe.ForeColor = System.Drawing.Color.White
        Me.But_Sup_Groupe.Image = My.Resources.Resources.p_b_supr_grp
        Me.But_Sup_Groupe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Sup_Groupe.Location = New System.Drawing.Point(0, 60)
        Me.But_Sup_Groupe.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Sup_Groupe.Name = "But_Sup_Groupe"
        Me.But_Sup_Groupe.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Sup_Groupe.Size = New System.Drawing.Size(260, 30)
        Me.But_Sup_Groupe.TabIndex = 90
        Me.But_Sup_Groupe.TabStop = False
        Me.But_Sup_Groupe.Tag = "groupe maitre"
        Me.But_Sup_Groupe.Text = "Supprimer le groupe"
        Me.But_Sup_Groupe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Sup_Groupe.UseVisualStyleBackColor = False
        '
        'But_Sup_Reseau
        '
        Me.But_Sup_Reseau.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Sup_Reseau.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Sup_Reseau.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Sup_Reseau.FlatAppearance.BorderSize = 0
        Me.But_Sup_Reseau.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sup_Reseau.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sup_Reseau.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Sup_Reseau.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Sup_Reseau.ForeColor = System.Drawing.Color.White
        Me.But_Sup_Reseau.Image = My.Resources.Resources.p_b_supr_res
        Me.But_Sup_Reseau.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Sup_Reseau.Location = New System.Drawing.Point(0, 29)
        Me.But_Sup_Reseau.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Sup_Reseau.Name = "But_Sup_Reseau"
        Me.But_Sup_Reseau.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Sup_Reseau.Size = New System.Drawing.Size(260, 30)
        Me.But_Sup_Reseau.TabIndex = 89
        Me.But_Sup_Reseau.TabStop = False
        Me.But_Sup_Reseau.Tag = "reseau"
        Me.But_Sup_Reseau.Text = "Supprimer le réseau"
        Me.But_Sup_Reseau.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Sup_Reseau.UseVisualStyleBackColor = False
        '
        'But_TVRes_Down
        '
        Me.But_TVRes_Down.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_TVRes_Down.FlatAppearance.BorderSize = 0
        Me.But_TVRes_Down.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_TVRes_Down.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_TVRes_Down.Image = CType(resources.GetObject("But_TVRes_Down.Image"), System.Drawing.Image)
        Me.But_TVRes_Down.Location = New System.Drawing.Point(188, 1)
        Me.But_TVRes_Down.Name = "But_TVRes_Down"
        Me.But_TVRes_Down.Size = New System.Drawing.Size(21, 20)
        Me.But_TVRes_Down.TabIndex = 54
        Me.But_TVRes_Down.TabStop = False
        Me.But_TVRes_Down.UseVisualStyleBackColor = True
        '
        'But_TVRes_Up
        '
        Me.But_TVRes_Up.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_TVRes_Up.FlatAppearance.BorderSize = 0
        Me.But_TVRes_Up.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_TVRes_Up.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_TVRes_Up.Image = CType(resources.GetObject("But_TVRes_Up.Image"), System.Drawing.Image)
        Me.But_TVRes_Up.Location = New System.Drawing.Point(167, 1)
        Me.But_TVRes_Up.Name = "But_TVRes_Up"
        Me.But_TVRes_Up.Size = New System.Drawing.Size(21, 21)
        Me.But_TVRes_Up.TabIndex = 55
        Me.But_TVRes_Up.TabStop = False
        Me.But_TVRes_Up.UseVisualStyleBackColor = True
        '
        'But_TVRes_Moins
        '
        Me.But_TVRes_Moins.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_TVRes_Moins.FlatAppearance.BorderSize = 0
        Me.But_TVRes_Moins.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_TVRes_Moins.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_TVRes_Moins.Image = My.Resources.Resources.p_replier
        Me.But_TVRes_Moins.Location = New System.Drawing.Point(231, 1)
        Me.But_TVRes_Moins.Name = "But_TVRes_Moins"
        Me.But_TVRes_Moins.Size = New System.Drawing.Size(21, 20)
        Me.But_TVRes_Moins.TabIndex = 50
        Me.But_TVRes_Moins.TabStop = False
        Me.But_TVRes_Moins.UseVisualStyleBackColor = True
        '
        'But_TVRes_Plus
        '
        Me.But_TVRes_Plus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_TVRes_Plus.FlatAppearance.BorderSize = 0
        Me.But_TVRes_Plus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_TVRes_Plus.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_TVRes_Plus.Image = My.Resources.Resources.p_deployer
        Me.But_TVRes_Plus.Location = New System.Drawing.Point(210, 1)
        Me.But_TVRes_Plus.Name = "But_TVRes_Plus"
        Me.But_TVRes_Plus.Size = New System.Drawing.Size(21, 21)
        Me.But_TVRes_Plus.TabIndex = 51
        Me.But_TVRes_Plus.TabStop = False
        Me.But_TVRes_Plus.UseVisualStyleBackColor = True
        '
        'But_Add_Priz
        '
        Me.But_Add_Priz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Add_Priz.FlatAppearance.BorderSize = 0
        Me.But_Add_Priz.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.But_Add_Priz.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.But_Add_Priz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Add_Priz.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Add_Priz.Image = My.Resources.Resources.p_esclave_ajout_50x50
        Me.But_Add_Priz.Location = New System.Drawing.Point(172, 0)
        Me.But_Add_Priz.Name = "But_Add_Priz"
        Me.But_Add_Priz.Size = New System.Drawing.Size(40, 30)
        Me.But_Add_Priz.TabIndex = 56
        Me.But_Add_Priz.TabStop = False
        Me.ToolTip1.SetToolTip(Me.But_Add_Priz, "Ajouter un nouveau module Esclave")
        Me.But_Add_Priz.UseVisualStyleBackColor = True
        '
        'But_Add_GZ_Group
        '
        Me.But_Add_GZ_Group.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Add_GZ_Group.FlatAppearance.BorderSize = 0
        Me.But_Add_GZ_Group.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.But_Add_GZ_Group.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.But_Add_GZ_Group.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Add_GZ_Group.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Add_GZ_Group.Image = My.Resources.Resources.p_maitre_ajout_50x50
        Me.But_Add_GZ_Group.Location = New System.Drawing.Point(112, 0)
        Me.But_Add_GZ_Group.Name = "But_Add_GZ_Group"
        Me.But_Add_GZ_Group.Size = New System.Drawing.Size(40, 30)
        Me.But_Add_GZ_Group.TabIndex = 54
        Me.But_Add_GZ_Group.TabStop = False
        Me.ToolTip1.SetToolTip(Me.But_Add_GZ_Group, "Ajouter un nouveau module Maître")
        Me.But_Add_GZ_Group.UseVisualStyleBackColor = True
        '
        'But_Add_Reseau
        '
        Me.But_Add_Reseau.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Add_Reseau.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.But_Add_Reseau.FlatAppearance.BorderSize = 0
        Me.But_Add_Reseau.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.But_Add_Reseau.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.But_Add_Reseau.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Add_Reseau.Font = New System.Drawing.Font("Roboto", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Add_Reseau.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.But_Add_Reseau.Image = My.Resources.Resources.p_reseau_ajout_50x50
        Me.But_Add_Reseau.Location = New System.Drawing.Point(52, 0)
        Me.But_Add_Reseau.Name = "But_Add_Reseau"
        Me.But_Add_Reseau.Size = New System.Drawing.Size(40, 30)
        Me.But_Add_Reseau.TabIndex = 52
        Me.But_Add_Reseau.TabStop = False
        Me.ToolTip1.SetToolTip(Me.But_Add_Reseau, "Ajouter un nouveau réseau")
        Me.But_Add_Reseau.UseVisualStyleBackColor = True
        '
        'Panel_SeparationTreeView
        '
        Me.Panel_SeparationTreeView.BackColor = System.Drawing.Color.White
        Me.Panel_SeparationTreeView.BackgroundImage = My.Resources.Resources.sep
        Me.Panel_SeparationTreeView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_SeparationTreeView.Location = New System.Drawing.Point(260, 0)
        Me.Panel_SeparationTreeView.Name = "Panel_SeparationTreeView"
        Me.Panel_SeparationTreeView.Size = New System.Drawing.Size(15, 641)
        Me.Panel_SeparationTreeView.TabIndex = 10
        '
        'Pic_Souris_Click_Droit
        '
        Me.Pic_Souris_Click_Droit.BackgroundImage = My.Resources.Resources.img_howto_cal_cd
        Me.Pic_Souris_Click_Droit.Location = New System.Drawing.Point(331, 186)
        Me.Pic_Souris_Click_Droit.Name = "Pic_Souris_Click_Droit"
        Me.Pic_Souris_Click_Droit.Size = New System.Drawing.Size(125, 175)
        Me.Pic_Souris_Click_Droit.TabIndex = 23
        Me.Pic_Souris_Click_Droit.TabStop = False
        Me.Pic_Souris_Click_Droit.Visible = False
        '
        'Pic_Souris_Click_Gauche
        '
        Me.Pic_Souris_Click_Gauche.BackgroundImage = My.Resources.Resources.img_howto_cal_cg
        Me.Pic_Souris_Click_Gauche.Location = New System.Drawing.Point(107, 186)
        Me.Pic_Souris_Click_Gauche.Name = "Pic_Souris_Click_Gauche"
        Me.Pic_Souris_Click_Gauche.Size = New System.Drawing.Size(125, 175)
        Me.Pic_Souris_Click_Gauche.TabIndex = 22
        Me.Pic_Souris_Click_Gauche.TabStop = False
        Me.Pic_Souris_Click_Gauche.Visible = False
        '
        'Pic_Rect_Separateur_Noir_Cal3
        '
        Me.Pic_Rect_Separateur_Noir_Cal3.Image = My.Resources.Resources.sep_menu
        Me.Pic_Rect_Separateur_Noir_Cal3.Location = New System.Drawing.Point(-4, 183)
        Me.Pic_Rect_Separateur_Noir_Cal3.Margin = New System.Windows.Forms.Padding(0)
        Me.Pic_Rect_Separateur_Noir_Cal3.Name = "Pic_Rect_Separateur_Noir_Cal3"
        Me.Pic_Rect_Separateur_Noir_Cal3.Size = New System.Drawing.Size(260, 11)
        Me.Pic_Rect_Separateur_Noir_Cal3.TabIndex = 107
        Me.Pic_Rect_Separateur_Noir_Cal3.TabStop = False
        '
        'Pic_Rect_Separateur_Noir_Cal2
        '
        Me.Pic_Rect_Separateur_Noir_Cal2.Image = My.Resources.Resources.sep_menu
        Me.Pic_Rect_Separateur_Noir_Cal2.Location = New System.Drawing.Point(-4, 138)
        Me.Pic_Rect_Separateur_Noir_Cal2.Margin = New System.Windows.Forms.Padding(0)
        Me.Pic_Rect_Separateur_Noir_Cal2.Name = "Pic_Rect_Separateur_Noir_Cal2"
        Me.Pic_Rect_Separateur_Noir_Cal2.Size = New System.Drawing.Size(260, 11)
        Me.Pic_Rect_Separateur_Noir_Cal2.TabIndex = 106
        Me.Pic_Rect_Separateur_Noir_Cal2.TabStop = False
        '
        'Pic_Rect_Separateur_Noir_Cal4
        '
        Me.Pic_Rect_Separateur_Noir_Cal4.Image = My.Resources.Resources.sep_menu
        Me.Pic_Rect_Separateur_Noir_Cal4.Location = New System.Drawing.Point(-4, 228)
        Me.Pic_Rect_Separateur_Noir_Cal4.Margin = New System.Windows.Forms.Padding(0)
        Me.Pic_Rect_Separateur_Noir_Cal4.Name = "Pic_Rect_Separateur_Noir_Cal4"
        Me.Pic_Rect_Separateur_Noir_Cal4.Size = New System.Drawing.Size(260, 11)
        Me.Pic_Rect_Separateur_Noir_Cal4.TabIndex = 105
        Me.Pic_Rect_Separateur_Noir_Cal4.TabStop = False
        '
        'Pic_Rect_Separateur_Noir_Cal1
        '
        Me.Pic_Rect_Separateur_Noir_Cal1.Image = My.Resources.Resources.sep_menu
        Me.Pic_Rect_Separateur_Noir_Cal1.Location = New System.Drawing.Point(3, 61)
        Me.Pic_Rect_Separateur_Noir_Cal1.Margin = New System.Windows.Forms.Padding(0)
        Me.Pic_Rect_Separateur_Noir_Cal1.Name = "Pic_Rect_Separateur_Noir_Cal1"
        Me.Pic_Rect_Separateur_Noir_Cal1.Size = New System.Drawing.Size(260, 11)
        Me.Pic_Rect_Separateur_Noir_Cal1.TabIndex = 104
        Me.Pic_Rect_Separateur_Noir_Cal1.TabStop = False
        '
        'But_CloseOptions
        '
        Me.But_CloseOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_CloseOptions.Dock = System.Windows.Forms.DockStyle.Right
        Me.But_CloseOptions.FlatAppearance.BorderSize = 0
        Me.But_CloseOptions.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_CloseOptions.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_CloseOptions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_CloseOptions.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_CloseOptions.Image = My.Resources.Resources.x_close
        Me.But_CloseOptions.Location = New System.Drawing.Point(181, 0)
        Me.But_CloseOptions.Name = "But_CloseOptions"
        Me.But_CloseOptions.Size = New System.Drawing.Size(29, 28)
        Me.But_CloseOptions.TabIndex = 11
        Me.But_CloseOptions.TabStop = False
        Me.But_CloseOptions.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_CloseOptions.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.But_CloseOptions.UseVisualStyleBackColor = True
        '
        'But_Actions_Calendar_Del
        '
        Me.But_Actions_Calendar_Del.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Actions_Calendar_Del.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Actions_Calendar_Del.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Actions_Calendar_Del.FlatAppearance.BorderSize = 0
        Me.But_Actions_Calendar_Del.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Calendar_Del.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Calendar_Del.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Actions_Calendar_Del.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Actions_Calendar_Del.ForeColor = System.Drawing.Color.White
        Me.But_Actions_Calendar_Del.Image = My.Resources.Resources.p_b_cal_moins
        Me.But_Actions_Calendar_Del.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Calendar_Del.Location = New System.Drawing.Point(0, 106)
        Me.But_Actions_Calendar_Del.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Actions_Calendar_Del.Name = "But_Actions_Calendar_Del"
        Me.But_Actions_Calendar_Del.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Actions_Calendar_Del.Size = New System.Drawing.Size(210, 30)
        Me.But_Actions_Calendar_Del.TabIndex = 97
        Me.But_Actions_Calendar_Del.TabStop = False
        Me.But_Actions_Calendar_Del.Tag = "calendar"
        Me.But_Actions_Calendar_Del.Text = "Supprimer le calendrier"
        Me.But_Actions_Calendar_Del.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Actions_Calendar_Del.UseVisualStyleBackColor = False
        '
        'But_Actions_Calendar_Import
        '
        Me.But_Actions_Calendar_Import.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Actions_Calendar_Import.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub

End Class
