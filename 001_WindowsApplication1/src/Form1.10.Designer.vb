Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'Panel_Achetez
        '
        Me.Panel_Achetez.Size = New System.Drawing.Size(150, 150)
        Me.Panel_Achetez.TabIndex = 155
        '
        'L_TxtAchetez
        '
        Me.L_TxtAchetez.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_TxtAchetez.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_TxtAchetez.ForeColor = System.Drawing.Color.White
        Me.L_TxtAchetez.Location = New System.Drawing.Point(0, 114)
        Me.L_TxtAchetez.Name = "L_TxtAchetez"
        Me.L_TxtAchetez.Size = New System.Drawing.Size(150, 19)
        Me.L_TxtAchetez.TabIndex = 155
        Me.L_TxtAchetez.Text = "MMMMMMMMM"
        Me.L_TxtAchetez.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Depannez
        '
        Me.Panel_Depannez.BackgroundImage = My.Resources.Resources.p_n_reparez
        Me.Panel_Depannez.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Depannez.Controls.Add(Me.L_TxtDepannez)
        Me.Panel_Depannez.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_Depannez.Location = New System.Drawing.Point(168, 160)
        Me.Panel_Depannez.Name = "Panel_Depannez"
        Me.Panel_Depannez.Size = New System.Drawing.Size(150, 150)
        Me.Panel_Depannez.TabIndex = 157
        '
        'L_TxtDepannez
        '
        Me.L_TxtDepannez.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_TxtDepannez.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_TxtDepannez.ForeColor = System.Drawing.Color.White
        Me.L_TxtDepannez.Location = New System.Drawing.Point(0, 114)
        Me.L_TxtDepannez.Name = "L_TxtDepannez"
        Me.L_TxtDepannez.Size = New System.Drawing.Size(150, 19)
        Me.L_TxtDepannez.TabIndex = 154
        Me.L_TxtDepannez.Text = "MMMMMMMMM"
        Me.L_TxtDepannez.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pic_Bversion
        '
        Me.Pic_Bversion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Bversion.Image = My.Resources.Resources.b_patch_i
        Me.Pic_Bversion.Location = New System.Drawing.Point(338, 193)
        Me.Pic_Bversion.Name = "Pic_Bversion"
        Me.Pic_Bversion.Size = New System.Drawing.Size(330, 60)
        Me.Pic_Bversion.TabIndex = 151
        Me.Pic_Bversion.TabStop = False
        Me.Pic_Bversion.Visible = False
        '
        'Pic_Up_Bar_Right
        '
        Me.Pic_Up_Bar_Right.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Up_Bar_Right.Image = CType(resources.GetObject("Pic_Up_Bar_Right.Image"), System.Drawing.Image)
        Me.Pic_Up_Bar_Right.Location = New System.Drawing.Point(958, 407)
        Me.Pic_Up_Bar_Right.Name = "Pic_Up_Bar_Right"
        Me.Pic_Up_Bar_Right.Size = New System.Drawing.Size(10, 25)
        Me.Pic_Up_Bar_Right.TabIndex = 14
        Me.Pic_Up_Bar_Right.TabStop = False
        Me.Pic_Up_Bar_Right.Visible = False
        '
        'Pic_Aide
        '
        Me.Pic_Aide.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Aide.Location = New System.Drawing.Point(754, 407)
        Me.Pic_Aide.Name = "Pic_Aide"
        Me.Pic_Aide.Size = New System.Drawing.Size(149, 25)
        Me.Pic_Aide.TabIndex = 0
        Me.Pic_Aide.TabStop = False
        Me.Pic_Aide.Visible = False
        '
        'Pic_Up_Bar_Left
        '
        Me.Pic_Up_Bar_Left.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Up_Bar_Left.Image = CType(resources.GetObject("Pic_Up_Bar_Left.Image"), System.Drawing.Image)
        Me.Pic_Up_Bar_Left.Location = New System.Drawing.Point(942, 407)
        Me.Pic_Up_Bar_Left.Name = "Pic_Up_Bar_Left"
        Me.Pic_Up_Bar_Left.Size = New System.Drawing.Size(10, 25)
        Me.Pic_Up_Bar_Left.TabIndex = 13
        Me.Pic_Up_Bar_Left.TabStop = False
        Me.Pic_Up_Bar_Left.Visible = False
        '
        'Pic_But_Add_User
        '
        Me.Pic_But_Add_User.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_But_Add_User.Image = My.Resources.Resources.p_aduser_idle
        Me.Pic_But_Add_User.Location = New System.Drawing.Point(358, 158)
        Me.Pic_But_Add_User.Name = "Pic_But_Add_User"
        Me.Pic_But_Add_User.Size = New System.Drawing.Size(100, 100)
        Me.Pic_But_Add_User.TabIndex = 14
        Me.Pic_But_Add_User.TabStop = False
        '
        'Pic_But_Chg_Password
        '
        Me.Pic_But_Chg_Password.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_But_Chg_Password.Image = My.Resources.Resources.p_pwdch_idle
        Me.Pic_But_Chg_Password.Location = New System.Drawing.Point(544, 158)
        Me.Pic_But_Chg_Password.Name = "Pic_But_Chg_Password"
        Me.Pic_But_Chg_Password.Size = New System.Drawing.Size(100, 100)
        Me.Pic_But_Chg_Password.TabIndex = 12
        Me.Pic_But_Chg_Password.TabStop = False
        '
        'Pic_But_Chg_User
        '
        Me.Pic_But_Chg_User.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_But_Chg_User.Image = My.Resources.Resources.p_chuser_idle
        Me.Pic_But_Chg_User.Location = New System.Drawing.Point(446, 355)
        Me.Pic_But_Chg_User.Name = "Pic_But_Chg_User"
        Me.Pic_But_Chg_User.Size = New System.Drawing.Size(100, 100)
        Me.Pic_But_Chg_User.TabIndex = 13
        Me.Pic_But_Chg_User.TabStop = False
        Me.Pic_But_Chg_User.Visible = False
        '
        'Panel_MenuTop
        '
        Me.Panel_MenuTop.BackgroundImage = My.Resources.Resources.bg_menu_top
        Me.Panel_MenuTop.Controls.Add(Me.But_MGZPlus)
        Me.Panel_MenuTop.Controls.Add(Me.Pic_Newsmonitoring)
        Me.Panel_MenuTop.Controls.Add(Me.But_BtnSave)
        Me.Panel_MenuTop.Controls.Add(Me.Pic_Tab_Aide)
        Me.Panel_MenuTop.Controls.Add(Me.Pic_Tab_Accueil)
        Me.Panel_MenuTop.Controls.Add(Me.Pic_Status_GZ_Config)
        Me.Panel_MenuTop.Controls.Add(Me.Pic_Status_GZ_Conso)
        Me.Panel_MenuTop.Controls.Add(Me.Pic_Status_GZ_Calendar)
        Me.Panel_MenuTop.Controls.Add(Me.Pic_Tab_Prefs)
        Me.Panel_MenuTop.Controls.Add(Me.Pic_Tab_Reseau)
        Me.Panel_MenuTop.Controls.Add(Me.Pic_Tab_Calendrier)
        Me.Panel_MenuTop.Controls.Add(Me.Pic_Tab_Conso)
        Me.Panel_MenuTop.Controls.Add(Me.Pic_LogoMySelviVik)
        Me.Panel_MenuTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_MenuTop.Location = New System.Drawing.Point(0, 0)
        Me.Panel_MenuTop.Name = "Panel_MenuTop"
        Me.Panel_MenuTop.Size = New System.Drawing.Size(1008, 58)
        Me.Panel_MenuTop.TabIndex = 19
        '
        'But_MGZPlus
        '
        Me.But_MGZPlus.BackColor = System.Drawing.Color.Transparent
        Me.But_MGZPlus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.But_MGZPlus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_MGZPlus.FlatAppearance.BorderSize = 0
        Me.But_MGZPlus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.But_MGZPlus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.But_MGZPlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_MGZPlus.ForeColor = System.Drawing.Color.White
        Me.But_MGZPlus.Location = New System.Drawing.Point(831, 0)
        Me.But_MGZPlus.Name = "But_MGZPlus"
        Me.But_MGZPlus.Size = New System.Drawing.Size(40, 56)
        Me.But_MGZPlus.TabIndex = 23
        Me.But_MGZPlus.UseVisualStyleBackColor = False
        '
        'Pic_Newsmonitoring
        '
        Me.Pic_Newsmonitoring.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Pic_Newsmonitoring.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Newsmonitoring.Image = My.Resources.Resources.B_bullet
        Me.Pic_Newsmonitoring.Location = New System.Drawing.Point(920, -1)
        Me.Pic_Newsmonitoring.Margin = New System.Windows.Forms.Padding(0)
        Me.Pic_Newsmonitoring.Name = "Pic_Newsmonitoring"
        Me.Pic_Newsmonitoring.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Newsmonitoring.TabIndex = 22
        Me.Pic_Newsmonitoring.TabStop = False
        '
        'But_BtnSave
        '
        Me.But_BtnSave.BackColor = System.Drawing.Color.Transparent
        Me.But_BtnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_BtnSave.FlatAppearance.BorderSize = 0
        Me.But_BtnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_BtnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_BtnSave.ForeColor = System.Drawing.Color.White
        Me.But_BtnSave.Image = My.Resources.Resources.top_save
        Me.But_BtnSave.Location = New System.Drawing.Point(831, 0)
        Me.But_BtnSave.Name = "But_BtnSave"
        Me.But_BtnSave.Size = New System.Drawing.Size(30, 56)
        Me.But_BtnSave.TabIndex = 19
        Me.But_BtnSave.UseVisualStyleBackColor = False
        Me.But_BtnSave.Visible = False
        '
        'Pic_Tab_Aide
        '
        Me.Pic_Tab_Aide.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Pic_Tab_Aide.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Tab_Aide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Pic_Tab_Aide.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Tab_Aide.Location = New System.Drawing.Point(974, -2)
        Me.Pic_Tab_Aide.Name = "Pic_Tab_Aide"
        Me.Pic_Tab_Aide.Size = New System.Drawing.Size(30, 58)
        Me.Pic_Tab_Aide.TabIndex = 17
        Me.Pic_Tab_Aide.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Pic_Tab_Aide, "Boîte à outils")
        '
        'Pic_Tab_Accueil
        '
        Me.Pic_Tab_Accueil.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Tab_Accueil.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Pic_Tab_Accueil.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Tab_Accueil.Location = New System.Drawing.Point(908, -2)
        Me.Pic_Tab_Accueil.Name = "Pic_Tab_Accueil"
        Me.Pic_Tab_Accueil.Size = New System.Drawing.Size(30, 58)
        Me.Pic_Tab_Accueil.TabIndex = 11
        Me.Pic_Tab_Accueil.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Pic_Tab_Accueil, "Tableau de bord")
        '
        'Pic_Status_GZ_Config
        '
        Me.Pic_Status_GZ_Config.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Status_GZ_Config.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Status_GZ_Config.Image = My.Resources.Resources.p_res_v
        Me.Pic_Status_GZ_Config.Location = New System.Drawing.Point(287, 7)
        Me.Pic_Status_GZ_Config.Name = "Pic_Status_GZ_Config"
        Me.Pic_Status_GZ_Config.Size = New System.Drawing.Size(40, 40)
        Me.Pic_Status_GZ_Config.TabIndex = 9
        Me.Pic_Status_GZ_Config.TabStop = False
        '
        'Pic_Status_GZ_Conso
        '
        Me.Pic_Status_GZ_Conso.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Status_GZ_Conso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Status_GZ_Conso.Image = My.Resources.Resources.p_cons_v
        Me.Pic_Status_GZ_Conso.Location = New System.Drawing.Point(612, 7)
        Me.Pic_Status_GZ_Conso.Name = "Pic_Status_GZ_Conso"
        Me.Pic_Status_GZ_Conso.Size = New System.Drawing.Size(40, 40)
        Me.Pic_Status_GZ_Conso.TabIndex = 11
        Me.Pic_Status_GZ_Conso.TabStop = False
        '
        'Pic_Status_GZ_Calendar
        '
        Me.Pic_Status_GZ_Calendar.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Status_GZ_Calendar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Status_GZ_Calendar.Image = My.Resources.Resources.p_cal_v
        Me.Pic_Status_GZ_Calendar.Location = New System.Drawing.Point(438, 7)
        Me.Pic_Status_GZ_Calendar.Name = "Pic_Status_GZ_Calendar"
        Me.Pic_Status_GZ_Calendar.Size = New System.Drawing.Size(40, 40)
        Me.Pic_Status_GZ_Calendar.TabIndex = 10
        Me.Pic_Status_GZ_Calendar.TabStop = False
        '
        'Pic_Tab_Prefs
        '
        Me.Pic_Tab_Prefs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Pic_Tab_Prefs.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Tab_Prefs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Pic_Tab_Prefs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Tab_Prefs.Location = New System.Drawing.Point(941, -2)
        Me.Pic_Tab_Prefs.Name = "Pic_Tab_Prefs"
        Me.Pic_Tab_Prefs.Size = New System.Drawing.Size(30, 58)
        Me.Pic_Tab_Prefs.TabIndex = 16
        Me.Pic_Tab_Prefs.TabStop = False
        '
        'Pic_Tab_Reseau
        '
        Me.Pic_Tab_Reseau.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Tab_Reseau.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Pic_Tab_Reseau.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Tab_Reseau.Location = New System.Drawing.Point(285, 0)
        Me.Pic_Tab_Reseau.Name = "Pic_Tab_Reseau"
        Me.Pic_Tab_Reseau.Size = New System.Drawing.Size(140, 55)
        Me.Pic_Tab_Reseau.TabIndex = 12
        Me.Pic_Tab_Reseau.TabStop = False
        '
        'Pic_Tab_Calendrier
        '
        Me.Pic_Tab_Calendrier.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Tab_Calendrier.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Pic_Tab_Calendrier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Tab_Calendrier.Location = New System.Drawing.Point(434, 0)
        Me.Pic_Tab_Calendrier.Name = "Pic_Tab_Calendrier"
        Me.Pic_Tab_Calendrier.Size = New System.Drawing.Size(165, 55)
        Me.Pic_Tab_Calendrier.TabIndex = 13
        Me.Pic_Tab_Calendrier.TabStop = False
        '
        'Pic_Tab_Conso
        '
        Me.Pic_Tab_Conso.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Tab_Conso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Pic_Tab_Conso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Tab_Conso.Location = New System.Drawing.Point(608, 0)
        Me.Pic_Tab_Conso.Name = "Pic_Tab_Conso"
        Me.Pic_Tab_Conso.Size = New System.Drawing.Size(219, 55)
        Me.Pic_Tab_Conso.TabIndex = 14
        Me.Pic_Tab_Conso.TabStop = False
        '
        'Pic_LogoMySelviVik
        '
        Me.Pic_LogoMySelviVik.BackColor = System.Drawing.Color.Transparent
        Me.Pic_LogoMySelviVik.BackgroundImage = My.Resources.Resources.logo_mgz
        Me.Pic_LogoMySelviVik.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Pic_LogoMySelviVik.Location = New System.Drawing.Point(5, -1)
        Me.Pic_LogoMySelviVik.Name = "Pic_LogoMySelviVik"
        Me.Pic_LogoMySelviVik.Size = New System.Drawing.Size(171, 55)
        Me.Pic_LogoMySelviVik.TabIndex = 8
        Me.Pic_LogoMySelviVik.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Pic_LogoMySelviVik, "SelviVik")
        '
        'AjouterToolStripMenuItem
        '
        Me.AjouterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AjouterUnRéseauToolStripMenuItem1, Me.AjouterUnGroupeToolStripMenuItem1, Me.AjouterUneSelviVikEsclaveToolStripMenu})
        Me.AjouterToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.AjouterToolStripMenuItem.Image = CType(resources.GetObject("AjouterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AjouterToolStripMenuItem.Name = "AjouterToolStripMenuItem"
        Me.AjouterToolStripMenuItem.Size = New System.Drawing.Size(331, 26)
        Me.AjouterToolStripMenuItem.Text = "Ajouter"
        '
        'AjouterUnRéseauToolStripMenuItem1
        '
        Me.AjouterUnRéseauToolStripMenuItem1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.AjouterUnRéseauToolStripMenuItem1.Image = CType(resources.GetObject("AjouterUnRéseauToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AjouterUnRéseauToolStripMenuItem1.Name = "AjouterUnRéseauToolStripMenuItem1"
        Me.AjouterUnRéseauToolStripMenuItem1.Size = New System.Drawing.Size(245, 22)
        Me.AjouterUnRéseauToolStripMenuItem1.Text = "Ajouter un réseau*"
        '
        'AjouterUnGroupeToolStripMenuItem1
        '
        Me.AjouterUnGroupeToolStripMenuItem1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.AjouterUnGroupeToolStripMenuItem1.Image = CType(resources.GetObject("AjouterUnGroupeToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AjouterUnGroupeToolStripMenuItem1.Name = "AjouterUnGroupeToolStripMenuItem1"
        Me.AjouterUnGroupeToolStripMenuItem1.Size = New System.Drawing.Size(245, 22)
        Me.AjouterUnGroupeToolStripMenuItem1.Text = "Ajouter un groupe de SelviVik*"
        '
        'AjouterUneSelviVikEsclaveToolStripMenu
        '
        Me.AjouterUneSelviVikEsclaveToolStripMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.AjouterUneSelviVikEsclaveToolStripMenu.Image = CType(resources.GetObject("AjouterUneSelviVikEsclaveToolStripMenu.Image"), System.Drawing.Image)
        Me.AjouterUneSelviVikEsclaveToolStripMenu.Name = "AjouterUneSelviVikEsclaveToolStripMenu"
        Me.AjouterUneSelviVikEsclaveToolStripMenu.Size = New System.Drawing.Size(245, 22)
        Me.AjouterUneSelviVikEsclaveToolStripMenu.Text = "Ajouter une SelviVik Esclave*"
        '
        'SupprimerToolStripMenuItem
        '
        Me.SupprimerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SupprimerLeRéseauToolStripMenuItem1, Me.SupprimerLeGroupeToolStripMenuItem1, Me.SupprimerLaSelviVikToolStripMenuItem1})
        Me.SupprimerToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.SupprimerToolStripMenuItem.Image = CType(resources.GetObject("SupprimerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SupprimerToolStripMenuItem.Name = "SupprimerToolStripMenuItem"
        Me.SupprimerToolStripMenuItem.Size = New System.Drawing.Size(331, 26)
        Me.SupprimerToolStripMenuItem.Text = "Supprimer"
        '
        'SupprimerLeRéseauToolStripMenuItem1
        '
        Me.SupprimerLeRéseauToolStripMenuItem1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.SupprimerLeRéseauToolStripMenuItem1.Image = CType(resources.GetObject("SupprimerLeRéseauToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.SupprimerLeRéseauToolStripMenuItem1.Name = "SupprimerLeRéseauToolStripMenuItem1"
        Me.SupprimerLeRéseauToolStripMenuItem1.Size = New System.Drawing.Size(199, 22)
        Me.SupprimerLeRéseauToolStripMenuItem1.Text = "Supprimer le réseau*"
        '
        'SupprimerLeGroupeToolStripMenuItem1
        '
        Me.SupprimerLeGroupeToolStripMenuItem1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.SupprimerLeGroupeToolStripMenuItem1.Image = CType(resources.GetObject("SupprimerLeGroupeToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.SupprimerLeGroupeToolStripMenuItem1.Name = "SupprimerLeGroupeToolStripMenuItem1"
        Me.SupprimerLeGroupeToolStripMenuItem1.Size = New System.Drawing.Size(199, 22)
        Me.SupprimerLeGroupeToolStripMenuItem1.Text = "Supprimer le groupe*"
        '
        'SupprimerLaSelviVikToolStripMenuItem1
        '
        Me.SupprimerLaSelviVikToolStripMenuItem1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.SupprimerLaSelviVikToolStripMenuItem1.Image = CType(resources.GetObject("SupprimerLaSelviVikToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.SupprimerLaSelviVikToolStripMenuItem1.Name = "SupprimerLaSelviVikToolStripMenuItem1"
        Me.SupprimerLaSelviVikToolStripMenuItem1.Size = New System.Drawing.Size(199, 22)
        Me.SupprimerLaSelviVikToolStripMenuItem1.Text = "Supprimer la SelviVik*"
        '
        'Actions_GZ_Renommer
        '
        Me.Actions_GZ_Renommer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Actions_GZ_Renommer.Image = CType(resources.GetObject("Actions_GZ_Renommer.Image"), System.Drawing.Image)
        Me.Actions_GZ_Renommer.Name = "Actions_GZ_Renommer"
        Me.Actions_GZ_Renommer.Size = New System.Drawing.Size(331, 26)
        Me.Actions_GZ_Renommer.Text = "Renommer*"
        '
        'AssocierUnCalendrierToolStripMenuItem
        '
        Me.AssocierUnCalendrierToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.AssocierUnCalendrierToolStripMenuItem.Image = CType(resources.GetObject("AssocierUnCalendrierToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AssocierUnCalendrierToolStripMenuItem.Name = "AssocierUnCalendrierToolStripMenuItem"
        Me.AssocierUnCalendrierToolStripMenuItem.Size = New System.Drawing.Size(331, 26)
        Me.AssocierUnCalendrierToolStripMenuItem.Text = "Associer un calendrier..."
        '
        'SynchroniserToolStripMenuItem
        '
        Me.SynchroniserToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SynchroLANToolStripMenuItem, Me.SynchroUSBToolStripMenuItem, Me.SynchroKEYToolStripMenuItem})
        Me.SynchroniserToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.SynchroniserToolStripMenuItem.Image = CType(resources.GetObject("SynchroniserToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SynchroniserToolStripMenuItem.Name = "SynchroniserToolStripMenuItem"
        Me.SynchroniserToolStripMenuItem.Size = New System.Drawing.Size(331, 26)
        Me.SynchroniserToolStripMenuItem.Text = "Synchroniser...*"
        '
        'SynchroLANToolStripMenuItem
        '
        Me.SynchroLANToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.SynchroLANToolStripMenuItem.Image = CType(resources.GetObject("SynchroLANToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SynchroLANToolStripMenuItem.Name = "SynchroLANToolStripMenuItem"
        Me.SynchroLANToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SynchroLANToolStripMenuItem.Text = "Synchro LAN*"
        '
        'SynchroUSBToolStripMenuItem
        '
        Me.SynchroUSBToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.SynchroUSBToolStripMenuItem.Image = CType(resources.GetObject("SynchroUSBToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SynchroUSBToolStripMenuItem.Name = "SynchroUSBToolStripMenuItem"
        Me.SynchroUSBToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SynchroUSBToolStripMenuItem.Text = "Synchro USB*"
        '
        'SynchroKEYToolStripMenuItem
        '
        Me.SynchroKEYToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.SynchroKEYToolStripMenuItem.Image = CType(resources.GetObject("SynchroKEYToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SynchroKEYToolStripMenuItem.Name = "SynchroKEYToolStripMenuItem"
        Me.SynchroKEYToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SynchroKEYToolStripMenuItem.Text = "Synchro KEY*"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(331, 26)
        Me.ToolStripMenuItem4.Text = "Afficher les propriétés des modules de ce réseau"
        '
        'ToutDévelopperToolStripMenuItem
        '
        Me.ToutDévelopperToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToutDévelopperToolStripMenuItem.Image = CType(resources.GetObject("ToutDévelopperToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ToutDévelopperToolStripMenuItem.Name = "ToutDévelopperToolStripMenuItem"
        Me.ToutDévelopperToolStripMenuItem.Size = New System.Drawing.Size(331, 26)
        Me.ToutDévelopperToolStripMenuItem.Text = "Tout développer"
        '
        'ToutRéduireToolStripMenuItem
        '
        Me.ToutRéduireToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToutRéduireToolStripMenuItem.Image = CType(resources.GetObject("ToutRéduireToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ToutRéduireToolStripMenuItem.Name = "ToutRéduireToolStripMenuItem"
        Me.ToutRéduireToolStripMenuItem.Size = New System.Drawing.Size(331, 26)
        Me.ToutRéduireToolStripMenuItem.Text = "Tout  réduire"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PréparerUneCléEnVueDuneRécupérationToolStripMenuItem, Me.RécupérerLesConsomationÀPartirDuneCléUSBToolStripMenuItem})
        Me.ToolStripMenuItem3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(304, 26)
        Me.ToolStripMenuItem3.Text = "Récupérer les consommations par clé USB*"
        '
        'PréparerUneCléEnVueDuneRécupérationToolStripMenuItem
        '
        Me.PréparerUneCléEnVueDuneRécupérationToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.PréparerUneCléEnVueDuneRécupérationToolStripMenuItem.Image = CType(resources.GetObject("PréparerUneCléEnVueDuneRécupérationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PréparerUneCléEnVueDuneRécupérationToolStripMenuItem.Name = "PréparerUneCléEnVueDuneRécupérationToolStripMenuItem"
        Me.PréparerUneCléEnVueDuneRécupérationToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.PréparerUneCléEnVueDuneRécupérationToolStripMenuItem.Text = "Préparer une clé en vue d'une récupération...*"
        '
        'RécupérerLesConsomationÀPartirDuneCléUSBToolStripMenuItem
        '
        Me.RécupérerLesConsomationÀPartirDuneCléUSBToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.RécupérerLesConsomationÀPartirDuneCléUSBToolStripMenuItem.Image = CType(resources.GetObject("RécupérerLesConsomationÀPartirDuneCléUSBToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RécupérerLesConsomationÀPartirDuneCléUSBToolStripMenuItem.Name = "RécupérerLesConsomationÀPartirDuneCléUSBToolStripMenuItem"
        Me.RécupérerLesConsomationÀPartirDuneCléUSBToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.RécupérerLesConsomationÀPartirDuneCléUSBToolStripMenuItem.Text = "Récupérer les consomations à partir d'une clé USB*"
        '
        'Actions_Conso_ExpCSV
        '
        Me.Actions_Conso_ExpCSV.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Actions_Conso_ExpCSV1, Me.Actions_Conso_ExpCSV2})
        Me.Actions_Conso_ExpCSV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Actions_Conso_ExpCSV.Image = CType(resources.GetObject("Actions_Conso_ExpCSV.Image"), System.Drawing.Image)
        Me.Actions_Conso_ExpCSV.Name = "Actions_Conso_ExpCSV"
        Me.Actions_Conso_ExpCSV.Size = New System.Drawing.Size(304, 26)
        Me.Actions_Conso_ExpCSV.Text = "Exporter au format CSV"
        '
        'Actions_Conso_ExpCSV1
        '
        Me.Actions_Conso_ExpCSV1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Actions_Conso_ExpCSV1.Image = CType(resources.GetObject("Actions_Conso_ExpCSV1.Image"), System.Drawing.Image)
        Me.Actions_Conso_ExpCSV1.Name = "Actions_Conso_ExpCSV1"
        Me.Actions_Conso_ExpCSV1.Size = New System.Drawing.Size(414, 22)
        Me.Actions_Conso_ExpCSV1.Text = "Exporter les données de consommation par jours"
        '
        'Actions_Conso_ExpCSV2
        '
        Me.Actions_Conso_ExpCSV2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Actions_Conso_ExpCSV2.Image = CType(resources.GetObject("Actions_Conso_ExpCSV2.Image"), System.Drawing.Image)
        Me.Actions_Conso_ExpCSV2.Name = "Actions_Conso_ExpCSV2"
        Me.Actions_Conso_ExpCSV2.Size = New System.Drawing.Size(414, 22)
        Me.Actions_Conso_ExpCSV2.Text = "Exporter les données de consommation par heures (3 mois maxi)"
        '
        'EnvoyerParMailToolStripMenuItem
        '
        Me.EnvoyerParMailToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.EnvoyerParMailToolStripMenuItem.Image = CType(resources.GetObject("EnvoyerParMailToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EnvoyerParMailToolStripMenuItem.Name = "EnvoyerParMailToolStripMenuItem"
        Me.EnvoyerParMailToolStripMenuItem.Size = New System.Drawing.Size(304, 26)
        Me.EnvoyerParMailToolStripMenuItem.Text = "Envoyer par mail"
        '
        'AcquitterLesAlertesDeConsommationToolStripMenuItem
        '
        Me.AcquitterLesAlertesDeConsommationToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.AcquitterLesAlertesDeConsommationToolStripMenuItem.Image = CType(resources.GetObject("AcquitterLesAlertesDeConsommationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AcquitterLesAlertesDeConsommationToolStripMenuItem.Name = "AcquitterLesAlertesDeConsommationToolStripMenuItem"
        Me.AcquitterLesAlertesDeConsommationToolStripMenuItem.Size = New System.Drawing.Size(304, 26)
        Me.AcquitterLesAlertesDeConsommationToolStripMenuItem.Text = "Acquitter les alertes de consommation"
        '
        'Actions_Calendar_Add_Group
        '
        Me.Actions_Calendar_Add_Group.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Actions_Calendar_Add_Group.Image = CType(resources.GetObject("Actions_Calendar_Add_Group.Image"), System.Drawing.Image)
        Me.Actions_Calendar_Add_Group.Name = "Actions_Calendar_Add_Group"
        Me.Actions_Calendar_Add_Group.Size = New System.Drawing.Size(264, 26)
        Me.Actions_Calendar_Add_Group.Text = "Nouveau groupe de calendriers"
        '
        'Actions_Calendar_Del_Group
        '
        Me.Actions_Calendar_Del_Group.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Actions_Calendar_Del_Group.Image = CType(resources.GetObject("Actions_Calendar_Del_Group.Image"), System.Drawing.Image)
        Me.Actions_Calendar_Del_Group.Name = "Actions_Calendar_Del_Group"
        Me.Actions_Calendar_Del_Group.Size = New System.Drawing.Size(264, 26)
        Me.Actions_Calendar_Del_Group.Text = "Supprimer le groupe de calendriers"
        '
        'Actions_Calendar_Add
        '
        Me.Actions_Calendar_Add.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Actions_Calendar_Add.Image = CType(resources.GetObject("Actions_Calendar_Add.Image"), System.Drawing.Image)
        Me.Actions_Calendar_Add.Name = "Actions_Calendar_Add"
        Me.Actions_Calendar_Add.Size = New System.Drawing.Size(264, 26)
        Me.Actions_Calendar_Add.Text = "Nouveau calendrier"
        '
        'Actions_Calendar_Copy
        '
        Me.Actions_Calendar_Copy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Actions_Calendar_Copy.Image = CType(resources.GetObject("Actions_Calendar_Copy.Image"), System.Drawing.Image)
        Me.Actions_Calendar_Copy.Name = "Actions_Calendar_Copy"
        Me.Actions_Calendar_Copy.Size = New System.Drawing.Size(264, 26)
        Me.Actions_Calendar_Copy.Text = "Dupliquer le calendrier"
        '
        'Actions_Calendar_Rename
        '
        Me.Actions_Calendar_Rename.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Actions_Calendar_Rename.Image = CType(resources.GetObject("Actions_Calendar_Rename.Image"), System.Drawing.Image)
        Me.Actions_Calendar_Rename.Name = "Actions_Calendar_Rename"
        Me.Actions_Calendar_Rename.Size = New System.Drawing.Size(264, 26)
        Me.Actions_Calendar_Rename.Text = "Renommer le calendrier"
        '
        'Actions_Calendar_Del1
        '
        Me.Actions_Calendar_Del1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Actions_Calendar_Del1.Image = CType(resources.GetObject("Actions_Calendar_Del1.Image"), System.Drawing.Image)
        Me.Actions_Calendar_Del1.Name = "Actions_Calendar_Del1"
        Me.Actions_Calendar_Del1.Size = New System.Drawing.Size(264, 26)
        Me.Actions_Calendar_Del1.Text = "Supprimer le calendrier"
        '
        'Actions_Cal_ParamètresAvancés
        '
        Me.Actions_Cal_ParamètresAvancés.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Actions_Cal_ParamètresAvancés.Image = CType(resources.GetObject("Actions_Cal_ParamètresAvancés.Image"), System.Drawing.Image)
        Me.Actions_Cal_ParamètresAvancés.Name = "Actions_Cal_ParamètresAvancés"
        Me.Actions_Cal_ParamètresAvancés.Size = New System.Drawing.Size(264, 26)
        Me.Actions_Cal_ParamètresAvancés.Text = "Paramètres avancés"
        '
        'Actions_Cal_Export
        '
        Me.Actions_Cal_Export.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Actions_Cal_Export.Image = CType(resources.GetObject("Actions_Cal_Export.Image"), System.Drawing.Image)
        Me.Actions_Cal_Export.Name = "Actions_Cal_Export"
        Me.Actions_Cal_Export.Size = New System.Drawing.Size(264, 26)
        Me.Actions_Cal_Export.Text = "Exporter"
        '
        'Actions_Cal_Import
        '
        Me.Actions_Cal_Import.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Actions_Cal_Import.Image = CType(resources.GetObject("Actions_Cal_Import.Image"), System.Drawing.Image)
        Me.Actions_Cal_Import.Name = "Actions_Cal_Import"
        Me.Actions_Cal_Import.Size = New System.Drawing.Size(264, 26)
        Me.Actions_Cal_Import.Text = "Importer"
        '
        'Actions_Cal_Edit_Week_Start
        '
        Me.Actions_Cal_Edit_Week_Start.Image = CType(resources.GetObject("Actions_Cal_Edit_Week_Start.Image"), System.Drawing.Image)
        Me.Actions_Cal_Edit_Week_Start.Name = "Actions_Cal_Edit_Week_Start"
        Me.Actions_Cal_Edit_Week_Start.Size = New System.Drawing.Size(277, 26)
        Me.Actions_Cal_Edit_Week_Start.Text = "Aller au début du calendrier"
        '
        'Actions_Cal_Edit_Week_Run
        '
        Me.Actions_Cal_Edit_Week_Run.Image = CType(resources.GetObject("Actions_Cal_Edit_Week_Run.Image"), System.Drawing.Image)
        Me.Actions_Cal_Edit_Week_Run.Name = "Actions_Cal_Edit_Week_Run"
        Me.Actions_Cal_Edit_Week_Run.Size = New System.Drawing.Size(277, 26)
        Me.Actions_Cal_Edit_Week_Run.Text = "Aller à la semaine en cours"
        '
        'Actions_Cal_Edit_End_Action
        '
        Me.Actions_Cal_Edit_End_Action.Image = CType(resources.GetObject("Actions_Cal_Edit_End_Action.Image"), System.Drawing.Image)
        Me.Actions_Cal_Edit_End_Action.Name = "Actions_Cal_Edit_End_Action"
        Me.Actions_Cal_Edit_End_Action.Size = New System.Drawing.Size(277, 26)
        Me.Actions_Cal_Edit_End_Action.Text = "Aller à la dernière action du calendrier"
        '
        'Actions_Cal_Edit_End
        '
        Me.Actions_Cal_Edit_End.Image = CType(resources.GetObject("Actions_Cal_Edit_End.Image"), System.Drawing.Image)
        Me.Actions_Cal_Edit_End.Name = "Actions_Cal_Edit_End"
        Me.Actions_Cal_Edit_End.Size = New System.Drawing.Size(277, 26)
        Me.Actions_Cal_Edit_End.Text = "Aller à la fin du calendrier"
        '
        'Actions_Cal_Edit_Duplicate
        '
        Me.Actions_Cal_Edit_Duplicate.Image = CType(resources.GetObject("Actions_Cal_Edit_Duplicate.Image"), System.Drawing.Image)
        Me.Actions_Cal_Edit_Duplicate.Name = "Actions_Cal_Edit_Duplicate"
        Me.Actions_Cal_Edit_Duplicate.Size = New System.Drawing.Size(277, 26)
        Me.Actions_Cal_Edit_Duplicate.Text = "Dupliquer la semaine Affichée..."
        '
        'NouvelleCatégorieToolStripMenuItem
        '
        Me.NouvelleCatégorieToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.NouvelleCatégorieToolStripMenuItem.Image = My.Resources.Resources.p_plus_vert
        Me.NouvelleCatégorieToolStripMenuItem.Name = "NouvelleCatégorieToolStripMenuItem"
        Me.NouvelleCatégorieToolStripMenuItem.Size = New System.Drawing.Size(219, 26)
        Me.NouvelleCatégorieToolStripMenuItem.Text = "Nouvelle catégorie*"
        '
        'SupprimerCetteCatégorieToolStripMenuItem
        '
        Me.SupprimerCetteCatégorieToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.SupprimerCetteCatégorieToolStripMenuItem.Image = My.Resources.Resources.p_moins_rouge
        Me.SupprimerCetteCatégorieToolStripMenuItem.Name = "SupprimerCetteCatégorieToolStripMenuItem"
        Me.SupprimerCetteCatégorieToolStripMenuItem.Size = New System.Drawing.Size(219, 26)
        Me.SupprimerCetteCatégorieToolStripMenuItem.Text = "Supprimer cette catégorie*"
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1008, 727)
        Me.Controls.Add(Me.Panel_BigAccueil)
        Me.Controls.Add(Me.Panel_MenuBot)
        Me.Controls.Add(Me.Panel_TabCtrl)
        Me.Controls.Add(Me.Panel_MenuTop)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 768)
        Me.MinimumSize = New System.Drawing.Size(1024, 766)
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "MySelviVik - 2.2.17"
        Me.TabControl1.ResumeLayout(False)
        Me.TP_Accueil.ResumeLayout(False)
        Me.Panel_BoxReleveConso.ResumeLayout(False)
        Me.TP_Reseau.ResumeLayout(False)
        Me.Panel_Reseau.ResumeLayout(False)
        Me.Panel_GZ_Properties.ResumeLayout(False)
        Me.Panel_Reseau_5_Onglets.ResumeLayout(False)
        Me.TabControl_GZ_infos_modules.ResumeLayout(False)
        Me.TP_GZ_Informations.ResumeLayout(False)
        Me.TP_GZ_Informations.PerformLayout()
        Me.Panel_Categories.ResumeLayout(False)
        Me.TP_GZ_Params.ResumeLayout(False)
        Me.TP_GZ_Params.PerformLayout()
        Me.Panel_Config_Triphase.ResumeLayout(False)
        Me.TP_GZ_Appairage.ResumeLayout(False)
        Me.TP_GZ_Accessory.ResumeLayout(False)
        Me.Panel_Accessory.ResumeLayout(False)
        Me.Panel_RF_Buttons.ResumeLayout(False)
        Me.Panel_FlowLayout1.ResumeLayout(False)
        Me.Panel_RF_Temperature.ResumeLayout(False)
        Me.Panel_RF_Temperature_Cfg.ResumeLayout(False)
        Me.TP_GZ_Relais.ResumeLayout(False)
        Me.Panel_TVRESVide.ResumeLayout(False)
        Me.Panel_Click_Droit_Res_Level1.ResumeLayout(False)
        Me.Panel_Click_Droit_Res_Level2.ResumeLayout(False)
        Me.Panel_Click_Droit_Res_Level3.ResumeLayout(False)
        Me.Panel_Annul_Click_Droit_Reseau.ResumeLayout(False)
        Me.Panel_Classement_TV.ResumeLayout(False)
        Me.Panel_GZ_Buttons.ResumeLayout(False)
        Me.TP_Calendrier.ResumeLayout(False)
        Me.Panel_HowToCalendarEdit.ResumeLayout(False)
        Me.Panel_HowToCalendarEdit.PerformLayout()
        Me.Panel_Click_Droit_Cal.ResumeLayout(False)
        Me.Panel_OptionsActionsCalTreeView.ResumeLayout(False)
        Me.Panel_Annul_Click_Droit_Cal.ResumeLayout(False)
        Me.Panel_But_AddCal_AddGroupCal.ResumeLayout(False)
        Me.Panel_Info_Cal.ResumeLayout(False)
        Me.Panel_Month_Calendar.ResumeLayout(False)
        Me.Panel_Calendar_infos.ResumeLayout(False)
        Me.Panel_Cal_Expir.ResumeLayout(False)
        Me.Panel_Titre_Mois_Cal.ResumeLayout(False)
        Me.Panel_Week_Edit.ResumeLayout(False)
        Me.Panel_Cal_Week_Tittle.ResumeLayout(False)
        Me.TP_Conso.ResumeLayout(False)
        Me.Panel_RightConso.ResumeLayout(False)
        Me.Panel_RightConso.PerformLayout()
        Me.Panel_Cout_Moyen.ResumeLayout(False)
        Me.Panel_Conso_Cout_Total.ResumeLayout(False)
        Me.Panel_Cal_Conso.ResumeLayout(False)
        Me.Panel_TreeViewsConso.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel_USB_Collect.ResumeLayout(False)
        Me.Panel_Developper_P_M.ResumeLayout(False)
        Me.Panel_Filtres.ResumeLayout(False)
        Me.Panel_Filtres.PerformLayout()
        Me.Menu_Actions_Categories.ResumeLayout(False)
        Me.Panel_ConsoComparateur.ResumeLayout(False)
        Me.Panel_Comparateur1.ResumeLayout(False)
        Me.Panel_Pic_Conso.ResumeLayout(False)
        Me.P_Fly_Conso.ResumeLayout(False)
        Me.TP_Prefs.ResumeLayout(False)
        Me.Panel_Parametres_Generaux.ResumeLayout(False)
        Me.TabControl_ParamAll.ResumeLayout(False)
        Me.TP_Aide.ResumeLayout(False)
        Me.Panel_BoiteAOutils.ResumeLayout(False)
        Me.Panel_BoiteAOutils.PerformLayout()
        Me.Panel_Ame.ResumeLayout(False)
        Me.Panel_Bug.ResumeLayout(False)
        Me.Panel_QS.ResumeLayout(False)
        Me.Panel_Base_Doc.ResumeLayout(False)
        Me.TP_Chgt_Utilisateur.ResumeLayout(False)
        Me.Panel_GestionUser.ResumeLayout(False)
        Me.Menu_Action_Reseau.ResumeLayout(False)
        Me.Menu_Actions_Consos.ResumeLayout(False)
        Me.Menu_Actions_Calendar.ResumeLayout(False)
        Me.Panel_TabCtrl.ResumeLayout(False)
        Me.Menu_Actions_Calendar_Edit.ResumeLayout(False)
        Me.Menu_Categories.ResumeLayout(False)
        Me.Panel_BigAccueil.ResumeLayout(False)
        Me.Panel_Login_Drapeaux.ResumeLayout(False)
        Me.Panel_Zone_Login.ResumeLayout(False)
        Me.Panel_Zone_Login.PerformLayout()
        CType(Me.Pic_But_FR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_But_UK, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

End Class
