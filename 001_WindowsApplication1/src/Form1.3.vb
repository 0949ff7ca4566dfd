Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()

        ImageList_Picto16x16.Images.SetKeyName(26, "p_maitre_dl_conso.png")
        ImageList_Picto16x16.Images.SetKeyName(27, "p_esclave_dl_conso.png")
        ImageList_Picto16x16.Images.SetKeyName(28, "r_dl.png")
        ImageList_Picto16x16.Images.SetKeyName(29, "table.png")
        ImageList_Picto16x16.Images.SetKeyName(30, "m_o.png")
        ImageList_Picto16x16.Images.SetKeyName(31, "e_o.png")
        ImageList_Picto16x16.Images.SetKeyName(32, "r_nocal.png")
        ImageList_Picto16x16.Images.SetKeyName(33, "p_maitre_alrt_conso.png")
        ImageList_Picto16x16.Images.SetKeyName(34, "p_esclave_alrt_conso.png")
        ImageList_Picto16x16.Images.SetKeyName(35, "r_aconso.png")
        ImageList_Picto16x16.Images.SetKeyName(36, "p_reseau_alrt_conso.png")
        ImageList_Picto16x16.Images.SetKeyName(37, "p_groupe_alrt_conso.png")
        ImageList_Picto16x16.Images.SetKeyName(38, "p_loc_alrt_conso.png")
        ImageList_Picto16x16.Images.SetKeyName(39, "r_r.png")
        ImageList_Picto16x16.Images.SetKeyName(40, "Priz_Master_Err.png")
        ImageList_Picto16x16.Images.SetKeyName(41, "calender-1.png")
        ImageList_Picto16x16.Images.SetKeyName(42, "Priz_Slave_Err.png")
        ImageList_Picto16x16.Images.SetKeyName(43, "maitre_nocal.png")
        ImageList_Picto16x16.Images.SetKeyName(44, "e_anomalie.png")
        ImageList_Picto16x16.Images.SetKeyName(45, "environment_Err.png")
        ImageList_Picto16x16.Images.SetKeyName(46, "esclave_nocal.png")
        ImageList_Picto16x16.Images.SetKeyName(47, "Priz_Master_Req.png")
        ImageList_Picto16x16.Images.SetKeyName(Cal_HeadW, "lan16x16_atn.png")
        ImageList_Picto16x16.Images.SetKeyName(49, "e_dl.png")
        ImageList_Picto16x16.Images.SetKeyName(50, "lan16x16_rouge.png")
        ImageList_Picto16x16.Images.SetKeyName(51, "calender-3.png")
        ImageList_Picto16x16.Images.SetKeyName(52, "calender-2.png")
        ImageList_Picto16x16.Images.SetKeyName(53, "environment.png")
        ImageList_Picto16x16.Images.SetKeyName(54, "m_aconso.png")
        ImageList_Picto16x16.Images.SetKeyName(55, "lan16x16.png")
        ImageList_Picto16x16.Images.SetKeyName(56, "table_Err.png")
        ImageList_Picto16x16.Images.SetKeyName(57, "Priz_Master.png")
        ImageList_Picto16x16.Images.SetKeyName(58, "Priz_Slave.png")
        ImageList_Picto16x16.Images.SetKeyName(59, "m_dl.png")
        ImageList_Picto16x16.Images.SetKeyName(60, "enviro_aconso.png")
        ImageList_Picto16x16.Images.SetKeyName(61, "table.png")
        ImageList_Picto16x16.Images.SetKeyName(62, "table_Req.png")
        ImageList_Picto16x16.Images.SetKeyName(63, "lan16x16_alrt.png")
        ImageList_Picto16x16.Images.SetKeyName(64, "e_aconso.png")
        ImageList_Picto16x16.Images.SetKeyName(65, "g_o.png")
        ImageList_Picto16x16.Images.SetKeyName(66, "table_aconso.png")
        ImageList_Picto16x16.Images.SetKeyName(67, "l_o.png")
        ImageList_Picto16x16.Images.SetKeyName(68, "r_o.png")
        ImageList_Picto16x16.Images.SetKeyName(69, "p_groupe_dl_conso.png")
        ImageList_Picto16x16.Images.SetKeyName(70, "p_loc_dl_conso.png")
        ImageList_Picto16x16.Images.SetKeyName(71, "p_reseau_dl_conso.png")
        ImageList_Picto16x16.Images.SetKeyName(72, "g_cal_o.png")
        ImageList_Picto16x16.Images.SetKeyName(Cal_ColW, "g_cal_r.png")
        ImageList_Picto16x16.Images.SetKeyName(74, "g_cal_v.png")
        ImageList_Picto16x16.Images.SetKeyName(75, "p_esclave_inactif.png")
        ImageList_Picto16x16.Images.SetKeyName(76, "p_maitre_inactif.png")
        ImageList_Picto16x16.Images.SetKeyName(77, "e_v_acc.png")
        ImageList_Picto16x16.Images.SetKeyName(78, "m_v_acc.png")
        ImageList_Picto16x16.Images.SetKeyName(79, "m_v_acc.png")

        'Calendrier

        Me.TP_Calendrier.BackColor = Color.White
        Me.TP_Calendrier.Controls.Add(Me.Panel_HowToCalendarEdit)
        Me.TP_Calendrier.Controls.Add(Me.Panel_Click_Droit_Cal)
        Me.TP_Calendrier.Controls.Add(Me.Panel_Info_Cal)
        Me.TP_Calendrier.Controls.Add(Me.Panel_Week_Edit)
        Me.TP_Calendrier.Controls.Add(Me.Panel_Separation_Vert_Gauche_Cal)
        Me.TP_Calendrier.Controls.Add(Me.Panel_Separation_Vert_Droite_Cal)
        Me.TP_Calendrier.ForeColor = Color.FromArgb(112, 112, 112)
        Me.TP_Calendrier.Location = New System.Drawing.Point(4, 14)
        Me.TP_Calendrier.Name = "TP_Calendrier"
        Me.TP_Calendrier.Size = New System.Drawing.Size(1010, 642)
        Me.TP_Calendrier.TabIndex = 2
        '
        'Panel_HowToCalendarEdit
        '
        Me.Panel_HowToCalendarEdit.BackColor = System.Drawing.Color.Transparent
        Me.Panel_HowToCalendarEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_HowToCalendarEdit.Controls.Add(Me.But_OpenPDFCal)
        Me.Panel_HowToCalendarEdit.Controls.Add(Me.L_ModuleOFF)
        Me.Panel_HowToCalendarEdit.Controls.Add(Me.L_ModuleON)
        Me.Panel_HowToCalendarEdit.Controls.Add(Me.But_OkHowToCal)
        Me.Panel_HowToCalendarEdit.Controls.Add(Me.L_Calendar_Info_Edit_Right_But)
        Me.Panel_HowToCalendarEdit.Controls.Add(Me.L_Calendar_Info_Edit_Left_But)
        Me.Panel_HowToCalendarEdit.Controls.Add(Me.Check_BoxRememberNotShowHowToCalendarEdit)
        Me.Panel_HowToCalendarEdit.Controls.Add(Me.Pic_Souris_Click_Droit)
        Me.Panel_HowToCalendarEdit.Controls.Add(Me.Pic_Souris_Click_Gauche)
        Me.Panel_HowToCalendarEdit.Location = New System.Drawing.Point(225, 0)
        Me.Panel_HowToCalendarEdit.Name = "Panel_HowToCalendarEdit"
        Me.Panel_HowToCalendarEdit.Size = New System.Drawing.Size(560, 640)
        Me.Panel_HowToCalendarEdit.TabIndex = 23
        '
        'But_OpenPDFCal
        '
        Me.But_OpenPDFCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_OpenPDFCal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_OpenPDFCal.FlatAppearance.BorderSize = 0
        Me.But_OpenPDFCal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_OpenPDFCal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_OpenPDFCal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_OpenPDFCal.ForeColor = System.Drawing.Color.White
        Me.But_OpenPDFCal.Location = New System.Drawing.Point(143, 253)
        Me.But_OpenPDFCal.Name = "But_OpenPDFCal"
        Me.But_OpenPDFCal.Size = New System.Drawing.Size(274, 50)
        Me.But_OpenPDFCal.TabIndex = 85
        Me.But_OpenPDFCal.Text = "Guide d'utilisation"
        Me.But_OpenPDFCal.UseVisualStyleBackColor = False
        '
        'L_ModuleOFF
        '
        Me.L_ModuleOFF.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_ModuleOFF.Location = New System.Drawing.Point(301, 367)
        Me.L_ModuleOFF.Name = "L_ModuleOFF"
        Me.L_ModuleOFF.Size = New System.Drawing.Size(186, 51)
        Me.L_ModuleOFF.TabIndex = 84
        Me.L_ModuleOFF.Text = "Désactiver le module pour la plage horaire sélectionnée"
        Me.L_ModuleOFF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.L_ModuleOFF.Visible = False
        '
        'L_ModuleON
        '
        Me.L_ModuleON.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_ModuleON.Location = New System.Drawing.Point(77, 367)
        Me.L_ModuleON.Name = "L_ModuleON"
        Me.L_ModuleON.Size = New System.Drawing.Size(186, 51)
        Me.L_ModuleON.TabIndex = 83
        Me.L_ModuleON.Text = "Appliquer le mode de fonctionnement du module"
        Me.L_ModuleON.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.L_ModuleON.Visible = False
        '
        'But_OkHowToCal
        '
        Me.But_OkHowToCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_OkHowToCal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_OkHowToCal.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_OkHowToCal.FlatAppearance.BorderSize = 0
        Me.But_OkHowToCal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_OkHowToCal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_OkHowToCal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_OkHowToCal.ForeColor = System.Drawing.Color.White
        Me.But_OkHowToCal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_OkHowToCal.Location = New System.Drawing.Point(197, 509)
        Me.But_OkHowToCal.Name = "But_OkHowToCal"
        Me.But_OkHowToCal.Size = New System.Drawing.Size(163, 54)
        Me.But_OkHowToCal.TabIndex = 82
        Me.But_OkHowToCal.TabStop = False
        Me.But_OkHowToCal.Text = "OK"
        Me.But_OkHowToCal.UseVisualStyleBackColor = False
        Me.But_OkHowToCal.Visible = False
        '
        'L_Calendar_Info_Edit_Right_But
        '
        Me.L_Calendar_Info_Edit_Right_But.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Calendar_Info_Edit_Right_But.BackColor = System.Drawing.Color.White
        Me.L_Calendar_Info_Edit_Right_But.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Calendar_Info_Edit_Right_But.Location = New System.Drawing.Point(309, 76)
        Me.L_Calendar_Info_Edit_Right_But.Name = "L_Calendar_Info_Edit_Right_But"
        Me.L_Calendar_Info_Edit_Right_But.Size = New System.Drawing.Size(176, 57)
        Me.L_Calendar_Info_Edit_Right_But.TabIndex = 25
        Me.L_Calendar_Info_Edit_Right_But.Text = "Bouton gauche de la souris = passer à ON, bouton droit de la souris = passer à OFF"
        Me.L_Calendar_Info_Edit_Right_But.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.L_Calendar_Info_Edit_Right_But.Visible = False
        '
        'L_Calendar_Info_Edit_Left_But
        '
        Me.L_Calendar_Info_Edit_Left_But.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Calendar_Info_Edit_Left_But.BackColor = System.Drawing.Color.White
        Me.L_Calendar_Info_Edit_Left_But.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Calendar_Info_Edit_Left_But.Location = New System.Drawing.Point(82, 76)
        Me.L_Calendar_Info_Edit_Left_But.Name = "L_Calendar_Info_Edit_Left_But"
        Me.L_Calendar_Info_Edit_Left_But.Size = New System.Drawing.Size(176, 57)
        Me.L_Calendar_Info_Edit_Left_But.TabIndex = 22
        Me.L_Calendar_Info_Edit_Left_But.Text = "Bouton gauche de la souris = passer à ON, bouton droit de la souris = passer à OFF"
        Me.L_Calendar_Info_Edit_Left_But.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.L_Calendar_Info_Edit_Left_But.Visible = False
        '
        'Check_BoxRememberNotShowHowToCalendarEdit
        '
        Me.Check_BoxRememberNotShowHowToCalendarEdit.AutoSize = True
        Me.Check_BoxRememberNotShowHowToCalendarEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check_BoxRememberNotShowHowToCalendarEdit.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.Check_BoxRememberNotShowHowToCalendarEdit.Location = New System.Drawing.Point(172, 569)
        Me.Check_BoxRememberNotShowHowToCalendarEdit.Name = "Check_BoxRememberNotShowHowToCalendarEdit"
        Me.Check_BoxRememberNotShowHowToCalendarEdit.Size = New System.Drawing.Size(224, 17)
        Me.Check_BoxRememberNotShowHowToCalendarEdit.TabIndex = 24
        Me.Check_BoxRememberNotShowHowToCalendarEdit.Text = "Ne plus afficher cette fenêtre à l'avenir*"
        Me.Check_BoxRememberNotShowHowToCalendarEdit.UseVisualStyleBackColor = True
        Me.Check_BoxRememberNotShowHowToCalendarEdit.Visible = False
        '
        'Panel_Click_Droit_Cal
        '
        Me.Panel_Click_Droit_Cal.Controls.Add(Me.Panel_OptionsActionsCalTreeView)
        Me.Panel_Click_Droit_Cal.Controls.Add(Me.Panel_But_AddCal_AddGroupCal)
        Me.Panel_Click_Droit_Cal.Controls.Add(Me.TV_Calendriers)
        Me.Panel_Click_Droit_Cal.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_Click_Droit_Cal.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Click_Droit_Cal.Name = "Panel_Click_Droit_Cal"
        Me.Panel_Click_Droit_Cal.Size = New System.Drawing.Size(210, 642)
        Me.Panel_Click_Droit_Cal.TabIndex = 33
        '
        'Panel_OptionsActionsCalTreeView
        '
        Me.Panel_OptionsActionsCalTreeView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_OptionsActionsCalTreeView.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.Pic_Rect_Separateur_Noir_Cal3)
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.Pic_Rect_Separateur_Noir_Cal2)
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.Pic_Rect_Separateur_Noir_Cal4)
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.Pic_Rect_Separateur_Noir_Cal1)
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.Panel_Annul_Click_Droit_Cal)
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.But_Actions_Calendar_Del)
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.But_Actions_Calendar_Import)
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.But_Actions_Calendar_Export)
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.But_Actions_Param_Avance)
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.But_Actions_Renommer)
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.But_Actions_Calendar_New_Group)
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.But_Actions_Group_Calendar_Del)
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.But_Actions_Calendar_New_Cal)
        Me.Panel_OptionsActionsCalTreeView.Controls.Add(Me.But_Actions_Calendar_Dupliquer)
        Me.Panel_OptionsActionsCalTreeView.Location = New System.Drawing.Point(0, 1)
        Me.Panel_OptionsActionsCalTreeView.Name = "Panel_OptionsActionsCalTreeView"
        Me.Panel_OptionsActionsCalTreeView.Size = New System.Drawing.Size(210, 642)
        Me.Panel_OptionsActionsCalTreeView.TabIndex = 21
        Me.Panel_OptionsActionsCalTreeView.Visible = False
        '
        'Panel_Annul_Click_Droit_Cal
        '
        Me.Panel_Annul_Click_Droit_Cal.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel_Annul_Click_Droit_Cal.Controls.Add(Me.But_CloseOptions)
        Me.Panel_Annul_Click_Droit_Cal.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Annul_Click_Droit_Cal.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Annul_Click_Droit_Cal.Name = "Panel_Annul_Click_Droit_Cal"
        Me.Panel_Annul_Click_Droit_Cal.Size = New System.Drawing.Size(210, 28)
        Me.Panel_Annul_Click_Droit_Cal.TabIndex = 98
        '
        'Panel_But_AddCal_AddGroupCal
        '
        Me.Panel_But_AddCal_AddGroupCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel_But_AddCal_AddGroupCal.Controls.Add(Me.But_Ajout_Groupe_Calendrier)
        Me.Panel_But_AddCal_AddGroupCal.Controls.Add(Me.But_Ajout_Calendrier)
        Me.Panel_But_AddCal_AddGroupCal.Controls.Add(Me.But_Actions_Calendar)
        Me.Panel_But_AddCal_AddGroupCal.ForeColor = System.Drawing.Color.White
        Me.Panel_But_AddCal_AddGroupCal.Location = New System.Drawing.Point(0, 0)
        Me.Panel_But_AddCal_AddGroupCal.Name = "Panel_But_AddCal_AddGroupCal"
        Me.Panel_But_AddCal_AddGroupCal.Size = New System.Drawing.Size(210, 29)
        Me.Panel_But_AddCal_AddGroupCal.TabIndex = 14
        '
        'TV_Calendriers
        '
        Me.TV_Calendriers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TV_Calendriers.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TV_Calendriers.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TV_Calendriers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.TV_Calendriers.HideSelection = False
        Me.TV_Calendriers.ImageIndex = 0
        Me.TV_Calendriers.ImageList = ImageList_Picto16x16
        Me.TV_Calendriers.Indent = 6
        Me.TV_Calendriers.ItemHeight = 24
        Me.TV_Calendriers.LineColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.TV_Calendriers.Location = New System.Drawing.Point(0, 31)
        Me.TV_Calendriers.Name = "TV_Calendriers"
        Me.TV_Calendriers.SelectedImageIndex = 0
        Me.TV_Calendriers.Size = New System.Drawing.Size(210, 611)
        Me.TV_Calendriers.TabIndex = 20
        '
        'Panel_Info_Cal
        '
        Me.Panel_Info_Cal.Controls.Add(Me.DTP_Calendar)
        Me.Panel_Info_Cal.Controls.Add(Me.Panel_Month_Calendar)
        Me.Panel_Info_Cal.Controls.Add(Me.But_Week_Prev)
        Me.Panel_Info_Cal.Controls.Add(Me.But_Week_Next)
        Me.Panel_Info_Cal.Controls.Add(Me.Panel_Titre_Choix_Cal)
        Me.Panel_Info_Cal.Controls.Add(Me.Panel_Calendar_infos)
        Me.Panel_Info_Cal.Controls.Add(Me.But_Start_Cal)
        Me.Panel_Info_Cal.Controls.Add(Me.But_Actual_Week)
        Me.Panel_Info_Cal.Controls.Add(Me.But_Duplicate_Week_Cal)
        Me.Panel_Info_Cal.Controls.Add(Me.But_End_Cal)
        Me.Panel_Info_Cal.Controls.Add(Me.But_Last_Action_Cal)
        Me.Panel_Info_Cal.Controls.Add(Me.Panel_Cal_Expir)
        Me.Panel_Info_Cal.Controls.Add(Me.Panel_Titre_Mois_Cal)
        Me.Panel_Info_Cal.Location = New System.Drawing.Point(800, 0)
        Me.Panel_Info_Cal.Name = "Panel_Info_Cal"
        Me.Panel_Info_Cal.Size = New System.Drawing.Size(210, 642)
        Me.Panel_Info_Cal.TabIndex = 21
        '
        'DTP_Calendar
        '
        Me.DTP_Calendar.CalendarFont = New System.Drawing.Font("Roboto", 8.0!)
        Me.DTP_Calendar.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.DTP_Calendar.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.DTP_Calendar.CalendarTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.DTP_Calendar.Checked = False
        Me.DTP_Calendar.CustomFormat = " "
        Me.DTP_Calendar.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.DTP_Calendar.Location = New System.Drawing.Point(-1, 96)
        Me.DTP_Calendar.Name = "DTP_Calendar"
        Me.DTP_Calendar.Size = New System.Drawing.Size(210, 20)
        Me.DTP_Calendar.TabIndex = 15
        Me.DTP_Calendar.TabStop = False
        Me.DTP_Calendar.Visible = False
        '
        'Panel_Month_Calendar
        '
        Me.Panel_Month_Calendar.Controls.Add(Me.MonthCalendar1)
        Me.Panel_Month_Calendar.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Month_Calendar.Name = "Panel_Month_Calendar"
        Me.Panel_Month_Calendar.Size = New System.Drawing.Size(210, 135)
        Me.Panel_Month_Calendar.TabIndex = 96
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MonthCalendar1.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.MonthCalendar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.MonthCalendar1.Location = New System.Drawing.Point(-9, -6)
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 95
        Me.MonthCalendar1.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.MonthCalendar1.TrailingForeColor = System.Drawing.Color.Silver
        '
        'Panel_Calendar_infos
        '
        Me.Panel_Calendar_infos.Controls.Add(Me.Panel_Titre_Debut_Cal)
        Me.Panel_Calendar_infos.Controls.Add(Me.L_Calendar_Last_Modif)
        Me.Panel_Calendar_infos.Controls.Add(Me.L_Calendar_Date_start)
        Me.Panel_Calendar_infos.Controls.Add(Me.Panel_Titre_Der_Modif_Cal)
        Me.Panel_Calendar_infos.Controls.Add(Me.Panel_Titre_Der_Event_Cal)
        Me.Panel_Calendar_infos.Controls.Add(Me.Panel_Titre_Fin_Cal)
        Me.Panel_Calendar_infos.Controls.Add(Me.L_Calendar_Date_Last_Action)
        Me.Panel_Calendar_infos.Controls.Add(Me.L_Calendar_Date_End)
        Me.Panel_Calendar_infos.Location = New System.Drawing.Point(0, 181)
        Me.Panel_Calendar_infos.Name = "Panel_Calendar_infos"
        Me.Panel_Calendar_infos.Size = New System.Drawing.Size(210, 205)
        Me.Panel_Calendar_infos.TabIndex = 93
        '
        'L_Calendar_Last_Modif
        '
        Me.L_Calendar_Last_Modif.AutoEllipsis = True
        Me.L_Calendar_Last_Modif.Font = New System.Drawing.Font("Roboto", 8.0!, System.Drawing.FontStyle.Bold)
        Me.L_Calendar_Last_Modif.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Calendar_Last_Modif.Location = New System.Drawing.Point(0, 186)
        Me.L_Calendar_Last_Modif.Name = "L_Calendar_Last_Modif"
        Me.L_Calendar_Last_Modif.Size = New System.Drawing.Size(205, 15)
        Me.L_Calendar_Last_Modif.TabIndex = 18
        Me.L_Calendar_Last_Modif.Text = "Testtestestest"
        Me.L_Calendar_Last_Modif.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Calendar_Date_start
        '
        Me.L_Calendar_Date_start.AutoEllipsis = True
        Me.L_Calendar_Date_start.Font = New System.Drawing.Font("Roboto", 8.0!, System.Drawing.FontStyle.Bold)
        Me.L_Calendar_Date_start.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Calendar_Date_start.Location = New System.Drawing.Point(0, 33)
        Me.L_Calendar_Date_start.Name = "L_Calendar_Date_start"
        Me.L_Calendar_Date_start.Size = New System.Drawing.Size(205, 15)
        Me.L_Calendar_Date_start.TabIndex = 9
        Me.L_Calendar_Date_start.Text = "Testtestestest"
        Me.L_Calendar_Date_start.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Calendar_Date_Last_Action
        '
        Me.L_Calendar_Date_Last_Action.AutoEllipsis = True
        Me.L_Calendar_Date_Last_Action.Font = New System.Drawing.Font("Roboto", 8.0!, System.Drawing.FontStyle.Bold)
        Me.L_Calendar_Date_Last_Action.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Calendar_Date_Last_Action.Location = New System.Drawing.Point(0, 84)
        Me.L_Calendar_Date_Last_Action.Name = "L_Calendar_Date_Last_Action"
        Me.L_Calendar_Date_Last_Action.Size = New System.Drawing.Size(205, 15)
        Me.L_Calendar_Date_Last_Action.TabIndex = 20
        Me.L_Calendar_Date_Last_Action.Text = "Testtestestest"
        Me.L_Calendar_Date_Last_Action.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Calendar_Date_End
        '
        Me.L_Calendar_Date_End.AutoEllipsis = True
        Me.L_Calendar_Date_End.Font = New System.Drawing.Font("Roboto", 8.0!, System.Drawing.FontStyle.Bold)
        Me.L_Calendar_Date_End.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Calendar_Date_End.Location = New System.Drawing.Point(0, 135)
        Me.L_Calendar_Date_End.Name = "L_Calendar_Date_End"
        Me.L_Calendar_Date_End.Size = New System.Drawing.Size(205, 15)
        Me.L_Calendar_Date_End.TabIndex = 9
        Me.L_Calendar_Date_End.Text = "Testtestestest"
        Me.L_Calendar_Date_End.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Cal_Expir
        '
        Me.Panel_Cal_Expir.Controls.Add(Me.L_ExpirationLeft)
        Me.Panel_Cal_Expir.Location = New System.Drawing.Point(0, 143)
        Me.Panel_Cal_Expir.Name = "Panel_Cal_Expir"
        Me.Panel_Cal_Expir.Size = New System.Drawing.Size(210, 30)
        Me.Panel_Cal_Expir.TabIndex = 32
        '
        'L_ExpirationLeft
        '
        Me.L_ExpirationLeft.BackColor = System.Drawing.Color.Transparent
        Me.L_ExpirationLeft.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_ExpirationLeft.ForeColor = System.Drawing.Color.White
        Me.L_ExpirationLeft.Location = New System.Drawing.Point(2, 3)
        Me.L_ExpirationLeft.Name = "L_ExpirationLeft"
        Me.L_ExpirationLeft.Size = New System.Drawing.Size(205, 26)
        Me.L_ExpirationLeft.TabIndex = 22
        Me.L_ExpirationLeft.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Titre_Mois_Cal
        '
        Me.Panel_Titre_Mois_Cal.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Mois_Cal.Controls.Add(Me.But_Actions_Week)
        Me.Panel_Titre_Mois_Cal.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Titre_Mois_Cal.Name = "Panel_Titre_Mois_Cal"
        Me.Panel_Titre_Mois_Cal.Size = New System.Drawing.Size(210, 22)
        Me.Panel_Titre_Mois_Cal.TabIndex = 16
        '
        'Panel_Week_Edit
        '
        Me.Panel_Week_Edit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_Week_Edit.Controls.Add(Me.L_WeekofYear)
        Me.Panel_Week_Edit.Controls.Add(Me.Pic_Centre_Cal)
        Me.Panel_Week_Edit.Controls.Add(Me.Panel_Calendar)
        Me.Panel_Week_Edit.Controls.Add(Me.Panel_Cal_Week_Tittle)
        Me.Panel_Week_Edit.Location = New System.Drawing.Point(225, 3)
        Me.Panel_Week_Edit.Name = "Panel_Week_Edit"
        Me.Panel_Week_Edit.Size = New System.Drawing.Size(563, 649)
        Me.Panel_Week_Edit.TabIndex = 1
        Me.Panel_Week_Edit.Visible = False
        '
        'L_WeekofYear
        '
        Me.L_WeekofYear.BackColor = System.Drawing.Color.Transparent
        Me.L_WeekofYear.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_WeekofYear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_WeekofYear.Location = New System.Drawing.Point(7, 10)
        Me.L_WeekofYear.Name = "L_WeekofYear"
        Me.L_WeekofYear.Size = New System.Drawing.Size(35, 25)
        Me.L_WeekofYear.TabIndex = 12
        Me.L_WeekofYear.Text = "1"
        Me.L_WeekofYear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Cal_Week_Tittle
        '
        Me.Panel_Cal_Week_Tittle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_WD_7)
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_Cal_J7)
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_WD_5)
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_WD_6)
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_Cal_J5)
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_Cal_J6)
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_WD_3)
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_WD_4)
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_Cal_J3)
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_Cal_J4)
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_WD_1)
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_WD_2)
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_Cal_J1)
        Me.Panel_Cal_Week_Tittle.Controls.Add(Me.L_Cal_J2)
        Me.Panel_Cal_Week_Tittle.Location = New System.Drawing.Point(47, 3)
        Me.Panel_Cal_Week_Tittle.Name = "Panel_Cal_Week_Tittle"
        Me.Panel_Cal_Week_Tittle.Size = New System.Drawing.Size(512, 39)
        Me.Panel_Cal_Week_Tittle.TabIndex = 7
        '
        'L_WD_7
        '
        Me.L_WD_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_WD_7.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_WD_7.ForeColor = System.Drawing.Color.White
        Me.L_WD_7.Location = New System.Drawing.Point(439, 1)
        Me.L_WD_7.Name = "L_WD_7"
        Me.L_WD_7.Size = New System.Drawing.Size(72, 20)
        Me.L_WD_7.TabIndex = 16
        Me.L_WD_7.Text = "4"
        Me.L_WD_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Cal_J7
        '
        Me.L_Cal_J7.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Cal_J7.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Cal_J7.ForeColor = System.Drawing.Color.White
        Me.L_Cal_J7.Location = New System.Drawing.Point(439, 21)
        Me.L_Cal_J7.Name = "L_Cal_J7"
        Me.L_Cal_J7.Size = New System.Drawing.Size(72, 18)
        Me.L_Cal_J7.TabIndex = 15
        Me.L_Cal_J7.Text = "D."
        Me.L_Cal_J7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_WD_5
        '
        Me.L_WD_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_WD_5.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_WD_5.ForeColor = System.Drawing.Color.White
        Me.L_WD_5.Location = New System.Drawing.Point(293, 1)
        Me.L_WD_5.Name = "L_WD_5"
        Me.L_WD_5.Size = New System.Drawing.Size(72, 20)
        Me.L_WD_5.TabIndex = 12
        Me.L_WD_5.Text = "2"
        Me.L_WD_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_WD_6
        '
        Me.L_WD_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_WD_6.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_WD_6.ForeColor = System.Drawing.Color.White
        Me.L_WD_6.Location = New System.Drawing.Point(366, 1)
        Me.L_WD_6.Name = "L_WD_6"
        Me.L_WD_6.Size = New System.Drawing.Size(72, 20)
        Me.L_WD_6.TabIndex = 14
        Me.L_WD_6.Text = "3"
        Me.L_WD_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Cal_J5
        '
        Me.L_Cal_J5.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Cal_J5.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Cal_J5.ForeColor = System.Drawing.Color.White
        Me.L_Cal_J5.Location = New System.Drawing.Point(293, 21)
        Me.L_Cal_J5.Name = "L_Cal_J5"
        Me.L_Cal_J5.Size = New System.Drawing.Size(72, 18)
        Me.L_Cal_J5.TabIndex = 11
        Me.L_Cal_J5.Text = "V."
        Me.L_Cal_J5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Cal_J6
        '
        Me.L_Cal_J6.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Cal_J6.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Cal_J6.ForeColor = System.Drawing.Color.White
        Me.L_Cal_J6.Location = New System.Drawing.Point(366, 21)
        Me.L_Cal_J6.Name = "L_Cal_J6"
        Me.L_Cal_J6.Size = New System.Drawing.Size(72, 18)
        Me.L_Cal_J6.TabIndex = 13
        Me.L_Cal_J6.Text = "S."
        Me.L_Cal_J6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_WD_3
        '
        Me.L_WD_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_WD_3.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_WD_3.ForeColor = System.Drawing.Color.White
        Me.L_WD_3.Location = New System.Drawing.Point(147, 1)
        Me.L_WD_3.Name = "L_WD_3"
        Me.L_WD_3.Size = New System.Drawing.Size(72, 20)
        Me.L_WD_3.TabIndex = 8
        Me.L_WD_3.Text = "30"
        Me.L_WD_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_WD_4
        '
        Me.L_WD_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_WD_4.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_WD_4.ForeColor = System.Drawing.Color.White
        Me.L_WD_4.Location = New System.Drawing.Point(220, 1)
        Me.L_WD_4.Name = "L_WD_4"
        Me.L_WD_4.Size = New System.Drawing.Size(72, 20)
        Me.L_WD_4.TabIndex = 10
        Me.L_WD_4.Text = "1"
        Me.L_WD_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Cal_J3
        '
        Me.L_Cal_J3.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Cal_J3.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Cal_J3.ForeColor = System.Drawing.Color.White
        Me.L_Cal_J3.Location = New System.Drawing.Point(147, 21)
        Me.L_Cal_J3.Name = "L_Cal_J3"
        Me.L_Cal_J3.Size = New System.Drawing.Size(72, 18)
        Me.L_Cal_J3.TabIndex = 7
        Me.L_Cal_J3.Text = "M."
        Me.L_Cal_J3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Cal_J4
        '
        Me.L_Cal_J4.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Cal_J4.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Cal_J4.ForeColor = System.Drawing.Color.White
        Me.L_Cal_J4.Location = New System.Drawing.Point(220, 21)
        Me.L_Cal_J4.Name = "L_Cal_J4"
        Me.L_Cal_J4.Size = New System.Drawing.Size(72, 18)
        Me.L_Cal_J4.TabIndex = 9
        Me.L_Cal_J4.Text = "J."
        Me.L_Cal_J4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_WD_1
        '
        Me.L_WD_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_WD_1.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_WD_1.ForeColor = System.Drawing.Color.White
        Me.L_WD_1.Location = New System.Drawing.Point(1, 1)
        Me.L_WD_1.Name = "L_WD_1"
        Me.L_WD_1.Size = New System.Drawing.Size(72, 20)
        Me.L_WD_1.TabIndex = 4
        Me.L_WD_1.Text = "28"
        Me.L_WD_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_WD_2
        '
        Me.L_WD_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_WD_2.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_WD_2.ForeColor = System.Drawing.Color.White
        Me.L_WD_2.Location = New System.Drawing.Point(74, 1)
        Me.L_WD_2.Name = "L_WD_2"
        Me.L_WD_2.Size = New System.Drawing.Size(72, 20)
        Me.L_WD_2.TabIndex = 6
        Me.L_WD_2.Text = "29"
        Me.L_WD_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Cal_J1
        '
        Me.L_Cal_J1.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Cal_J1.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Cal_J1.ForeColor = System.Drawing.Color.White
        Me.L_Cal_J1.Location = New System.Drawing.Point(1, 21)
        Me.L_Cal_J1.Name = "L_Cal_J1"
        Me.L_Cal_J1.Size = New System.Drawing.Size(72, 18)
        Me.L_Cal_J1.TabIndex = 3
        Me.L_Cal_J1.Text = "L."
        Me.L_Cal_J1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Cal_J2
        '
        Me.L_Cal_J2.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Cal_J2.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Cal_J2.ForeColor = System.Drawing.Color.White
        Me.L_Cal_J2.Location = New System.Drawing.Point(74, 21)
        Me.L_Cal_J2.Name = "L_Cal_J2"
        Me.L_Cal_J2.Size = New System.Drawing.Size(72, 18)
        Me.L_Cal_J2.TabIndex = 5
        Me.L_Cal_J2.Text = "M."
        Me.L_Cal_J2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TP_Conso
        '
        Me.TP_Conso.BackColor = System.Drawing.Color.White
        Me.TP_Conso.Controls.Add(Me.Panel_Separartion_Verti_Droite)
        Me.TP_Conso.Controls.Add(Me.Panel_Separation_Verti_Gauche)
        Me.TP_Conso.Controls.Add(Me.Panel_RightConso)
        Me.TP_Conso.Controls.Add(Me.Panel_TreeViewsConso)
        Me.TP_Conso.Controls.Add(Me.Panel_ConsoComparateur)
        Me.TP_Conso.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TP_Conso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.TP_Conso.Location = New System.Drawing.Point(4, 14)
        Me.TP_Conso.Name = "TP_Conso"
        Me.TP_Conso.Size = New System.Drawing.Size(1010, 642)
        Me.TP_Conso.TabIndex = 3
        '
        'Panel_RightConso
        '
        Me.Panel_RightConso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_RightConso.Controls.Add(Me.L_ChoixConso)
        Me.Panel_RightConso.Controls.Add(Me.Panel7)
        Me.Panel_RightConso.Controls.Add(Me.L_T_Moy2)
        Me.Panel_RightConso.Controls.Add(Me.Panel4)
        Me.Panel_RightConso.Controls.Add(Me.L_T_Total2)
        Me.Panel_RightConso.Controls.Add(Me.L_T_Moy)
        Me.Panel_RightConso.Controls.Add(Me.Panel_Cout_Moyen)
        Me.Panel_RightConso.Controls.Add(Me.L_T_Total)
        Me.Panel_RightConso.Controls.Add(Me.Panel_Conso_Cout_Total)
        Me.Panel_RightConso.Controls.Add(Me.DTP_Conso_Day)
        Me.Panel_RightConso.Controls.Add(Me.Panel_Cal_Conso)
        Me.Panel_RightConso.Controls.Add(Me.L_DTP_Conso_Day2)
        Me.Panel_RightConso.Controls.Add(Me.Panel_Titre_Conso_Cal)
        Me.Panel_RightConso.Controls.Add(Me.But_Collecte_Conso)
        Me.Panel_RightConso.Controls.Add(Me.But_Puissance_Instant)
        Me.Panel_RightConso.Controls.Add(Me.But_Acquit_Alarm)
        Me.Panel_RightConso.Controls.Add(Me.But_Export_H)
        Me.Panel_RightConso.Controls.Add(Me.Panel_Titre_Choix_Conso)
        Me.Panel_RightConso.Controls.Add(Me.But_Export_J)
        Me.Panel_RightConso.Controls.Add(Me.Panel_Conso_Moyenne)
        Me.Panel_RightConso.Controls.Add(Me.Panel_Conso_Totale)
        Me.Panel_RightConso.Location = New System.Drawing.Point(800, 1)
        Me.Panel_RightConso.Name = "Panel_RightConso"
        Me.Panel_RightConso.Size = New System.Drawing.Size(210, 642)
        Me.Panel_RightConso.TabIndex = 20
        '
        'L_ChoixConso
        '
        Me.L_ChoixConso.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_ChoixConso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_ChoixConso.Location = New System.Drawing.Point(0, 460)
        Me.L_ChoixConso.Name = "L_ChoixConso"
        Me.L_ChoixConso.Size = New System.Drawing.Size(182, 22)
        Me.L_ChoixConso.TabIndex = 19
        Me.L_ChoixConso.Text = "Actions"
        Me.L_ChoixConso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_T_Moy2
        '
        Me.L_T_Moy2.AutoSize = True
        Me.L_T_Moy2.BackColor = System.Drawing.Color.Transparent
        Me.L_T_Moy2.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_T_Moy2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_T_Moy2.Location = New System.Drawing.Point(-1, 398)
        Me.L_T_Moy2.Name = "L_T_Moy2"
        Me.L_T_Moy2.Size = New System.Drawing.Size(151, 13)
        Me.L_T_Moy2.TabIndex = 111
        Me.L_T_Moy2.Text = "Energie moyenne secondaire"
        '
        'L_T_Total2
        '
        Me.L_T_Total2.AutoSize = True
        Me.L_T_Total2.BackColor = System.Drawing.Color.Transparent
        Me.L_T_Total2.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_T_Total2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_T_Total2.Location = New System.Drawing.Point(-1, 354)
        Me.L_T_Total2.Name = "L_T_Total2"
        Me.L_T_Total2.Size = New System.Drawing.Size(134, 13)
        Me.L_T_Total2.TabIndex = 109
        Me.L_T_Total2.Text = "Energie totale secondaire"
        '
        'L_T_Moy
        '
        Me.L_T_Moy.AutoSize = True
        Me.L_T_Moy.BackColor = System.Drawing.Color.Transparent
        Me.L_T_Moy.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_T_Moy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_T_Moy.Location = New System.Drawing.Point(-1, 287)
        Me.L_T_Moy.Name = "L_T_Moy"
        Me.L_T_Moy.Size = New System.Drawing.Size(211, 13)
        Me.L_T_Moy.TabIndex = 63
        Me.L_T_Moy.Text = "Consommation moyenne pour cette date"
        '
        'Panel_Cout_Moyen
        '
        Me.Panel_Cout_Moyen.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel_Cout_Moyen.Controls.Add(Me.L_Conso_Moyenne_soit)
        Me.Panel_Cout_Moyen.Controls.Add(Me.L_PrixCalcMoy)
        Me.Panel_Cout_Moyen.Location = New System.Drawing.Point(0, 329)
        Me.Panel_Cout_Moyen.Name = "Panel_Cout_Moyen"
        Me.Panel_Cout_Moyen.Size = New System.Drawing.Size(210, 20)
        Me.Panel_Cout_Moyen.TabIndex = 62
        '
        'L_Conso_Moyenne_soit
        '
        Me.L_Conso_Moyenne_soit.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_Moyenne_soit.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_Conso_Moyenne_soit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_Conso_Moyenne_soit.Location = New System.Drawing.Point(64, 0)
        Me.L_Conso_Moyenne_soit.Name = "L_Conso_Moyenne_soit"
        Me.L_Conso_Moyenne_soit.Size = New System.Drawing.Size(Cal_HeadW, 20)
        Me.L_Conso_Moyenne_soit.TabIndex = 109
        Me.L_Conso_Moyenne_soit.Text = "Soit"
        Me.L_Conso_Moyenne_soit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_PrixCalcMoy
        '
        Me.L_PrixCalcMoy.BackColor = System.Drawing.Color.Transparent
        Me.L_PrixCalcMoy.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_PrixCalcMoy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_PrixCalcMoy.Location = New System.Drawing.Point(103, 0)
        Me.L_PrixCalcMoy.Name = "L_PrixCalcMoy"
        Me.L_PrixCalcMoy.Size = New System.Drawing.Size(107, 20)
        Me.L_PrixCalcMoy.TabIndex = 107
        Me.L_PrixCalcMoy.Text = "30000.00 XOF"
        Me.L_PrixCalcMoy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_T_Total
        '
        Me.L_T_Total.AutoSize = True
        Me.L_T_Total.BackColor = System.Drawing.Color.Transparent
        Me.L_T_Total.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_T_Total.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_T_Total.Location = New System.Drawing.Point(1, 220)
        Me.L_T_Total.Name = "L_T_Total"
        Me.L_T_Total.Size = New System.Drawing.Size(194, 13)
        Me.L_T_Total.TabIndex = 62
        Me.L_T_Total.Text = "Consommation totale pour cette date"
        Me.L_T_Total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Conso_Cout_Total
        '
        Me.Panel_Conso_Cout_Total.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel_Conso_Cout_Total.Controls.Add(Me.L_Conso_Totale_soit)
        Me.Panel_Conso_Cout_Total.Controls.Add(Me.L_PrixCalcTot)
        Me.Panel_Conso_Cout_Total.Location = New System.Drawing.Point(0, 262)
        Me.Panel_Conso_Cout_Total.Name = "Panel_Conso_Cout_Total"
        Me.Panel_Conso_Cout_Total.Size = New System.Drawing.Size(210, 20)
        Me.Panel_Conso_Cout_Total.TabIndex = 107
        '
        'L_Conso_Totale_soit
        '
        Me.L_Conso_Totale_soit.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_Totale_soit.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_Conso_Totale_soit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_Conso_Totale_soit.Location = New System.Drawing.Point(64, 0)
        Me.L_Conso_Totale_soit.Name = "L_Conso_Totale_soit"
        Me.L_Conso_Totale_soit.Size = New System.Drawing.Size(Cal_HeadW, 20)
        Me.L_Conso_Totale_soit.TabIndex = 108
        Me.L_Conso_Totale_soit.Text = "Soit"
        Me.L_Conso_Totale_soit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_PrixCalcTot
        '
        Me.L_PrixCalcTot.BackColor = System.Drawing.Color.Transparent
        Me.L_PrixCalcTot.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_PrixCalcTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_PrixCalcTot.Location = New System.Drawing.Point(103, 0)
        Me.L_PrixCalcTot.Name = "L_PrixCalcTot"
        Me.L_PrixCalcTot.Size = New System.Drawing.Size(107, 20)
        Me.L_PrixCalcTot.TabIndex = 107
        Me.L_PrixCalcTot.Text = "30000.00 XOF"
        Me.L_PrixCalcTot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTP_Conso_Day
        '
        Me.DTP_Conso_Day.CalendarFont = New System.Drawing.Font("Roboto", 8.0!)
        Me.DTP_Conso_Day.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.DTP_Conso_Day.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.DTP_Conso_Day.CalendarTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.DTP_Conso_Day.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.DTP_Conso_Day.Location = New System.Drawing.Point(2, 98)
        Me.DTP_Conso_Day.Name = "DTP_Conso_Day"
        Me.DTP_Conso_Day.Size = New System.Drawing.Size(210, 20)
        Me.DTP_Conso_Day.TabIndex = 51
        Me.DTP_Conso_Day.TabStop = False
        Me.DTP_Conso_Day.Visible = False
        '
        'Panel_Cal_Conso
        '
        Me.Panel_Cal_Conso.Controls.Add(Me.But_Conso_live)
        Me.Panel_Cal_Conso.Controls.Add(Me.But_Load_Conso)
        Me.Panel_Cal_Conso.Controls.Add(Me.MonthCalendar2)
        Me.Panel_Cal_Conso.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Cal_Conso.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Cal_Conso.Name = "Panel_Cal_Conso"
        Me.Panel_Cal_Conso.Size = New System.Drawing.Size(210, 135)
        Me.Panel_Cal_Conso.TabIndex = 106
        '
        'MonthCalendar2
        '
        Me.MonthCalendar2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MonthCalendar2.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.MonthCalendar2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.MonthCalendar2.Location = New System.Drawing.Point(-9, -6)
        Me.MonthCalendar2.MaxSelectionCount = 1
        Me.MonthCalendar2.Name = "MonthCalendar2"
        Me.MonthCalendar2.TabIndex = 95
        Me.MonthCalendar2.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.MonthCalendar2.TrailingForeColor = System.Drawing.Color.Silver
        '
        'L_DTP_Conso_Day2
        '
        Me.L_DTP_Conso_Day2.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_DTP_Conso_Day2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_DTP_Conso_Day2.Location = New System.Drawing.Point(83, 199)
        Me.L_DTP_Conso_Day2.Name = "L_DTP_Conso_Day2"
        Me.L_DTP_Conso_Day2.Size = New System.Drawing.Size(125, 17)
        Me.L_DTP_Conso_Day2.TabIndex = 105
        Me.L_DTP_Conso_Day2.Text = "99 / 99 / 9999"
        Me.L_DTP_Conso_Day2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_TreeViewsConso
        '
        Me.Panel_TreeViewsConso.Controls.Add(Me.SplitContainer1)
        Me.Panel_TreeViewsConso.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_TreeViewsConso.Location = New System.Drawing.Point(0, 0)
        Me.Panel_TreeViewsConso.Name = "Panel_TreeViewsConso"
        Me.Panel_TreeViewsConso.Size = New System.Drawing.Size(205, 642)
        Me.Panel_TreeViewsConso.TabIndex = 18
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel_USB_Collect)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel_Developper_P_M)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TV_GZ_Conso)
        Me.SplitContainer1.Panel1MinSize = 70
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel_Filtres)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TV_Categories)
        Me.SplitContainer1.Panel2MinSize = 70
        Me.SplitContainer1.Size = New System.Drawing.Size(205, 642)
        Me.SplitContainer1.SplitterDistance = 310
        Me.SplitContainer1.TabIndex = 17
        Me.SplitContainer1.TabStop = False
        '
        'Panel_USB_Collect
        '
        Me.Panel_USB_Collect.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel_USB_Collect.Controls.Add(Me.But_Export_Res_Usb_Collect)
        Me.Panel_USB_Collect.Controls.Add(Me.But_Import_Res_Usb_Collect)
        Me.Panel_USB_Collect.ForeColor = System.Drawing.Color.White
    End Sub
End Class
