Partial Class Form1
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Panel_Tension.Size = New System.Drawing.Size(144, 30)
        Me.Panel_Tension.TabIndex = 130
        '
        'CB_TensionReseau
        '
        Me.CB_TensionReseau.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_TensionReseau.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_TensionReseau.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.CB_TensionReseau.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_TensionReseau.FormattingEnabled = True
        Me.CB_TensionReseau.Items.AddRange(New Object() {"100 Volts", "110 Volts", "115 Volts", "120 Volts", "127 Volts", "130 Volts", "220 Volts", "230 Volts", "240 Volts", "Personnalisé"})
        Me.CB_TensionReseau.Location = New System.Drawing.Point(4, 4)
        Me.CB_TensionReseau.Name = "CB_TensionReseau"
        Me.CB_TensionReseau.Size = New System.Drawing.Size(136, 22)
        Me.CB_TensionReseau.TabIndex = 104
        Me.CB_TensionReseau.TabStop = False
        '
        'Panel_Chemin_Dossier_Config
        '
        Me.Panel_Chemin_Dossier_Config.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Chemin_Dossier_Config.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_Chemin_Dossier_Config.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Chemin_Dossier_Config.Controls.Add(Me.L_Folder_Files)
        Me.Panel_Chemin_Dossier_Config.Location = New System.Drawing.Point(52, Cal_ColW)
        Me.Panel_Chemin_Dossier_Config.Name = "Panel_Chemin_Dossier_Config"
        Me.Panel_Chemin_Dossier_Config.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Chemin_Dossier_Config.TabIndex = 129
        '
        'L_Folder_Files
        '
        Me.L_Folder_Files.AutoEllipsis = True
        Me.L_Folder_Files.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Folder_Files.Location = New System.Drawing.Point(7, 3)
        Me.L_Folder_Files.Name = "L_Folder_Files"
        Me.L_Folder_Files.Size = New System.Drawing.Size(235, 23)
        Me.L_Folder_Files.TabIndex = 97
        Me.L_Folder_Files.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Titre_Calendrier
        '
        Me.Panel_Titre_Calendrier.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Calendrier.BackgroundImage = My.Resources.Resources.fd_title_png
        Me.Panel_Titre_Calendrier.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Calendrier.Controls.Add(Me.L_Prefs_Cal)
        Me.Panel_Titre_Calendrier.Location = New System.Drawing.Point(22, 402)
        Me.Panel_Titre_Calendrier.Name = "Panel_Titre_Calendrier"
        Me.Panel_Titre_Calendrier.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_Calendrier.TabIndex = 128
        '
        'L_Prefs_Cal
        '
        Me.L_Prefs_Cal.BackColor = System.Drawing.Color.Transparent
        Me.L_Prefs_Cal.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_Prefs_Cal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Prefs_Cal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Prefs_Cal.Location = New System.Drawing.Point(25, 0)
        Me.L_Prefs_Cal.Name = "L_Prefs_Cal"
        Me.L_Prefs_Cal.Size = New System.Drawing.Size(500, 27)
        Me.L_Prefs_Cal.TabIndex = 96
        Me.L_Prefs_Cal.Text = "Calendriers"
        Me.L_Prefs_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Titre_Val_Conversion
        '
        Me.Panel_Titre_Val_Conversion.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Val_Conversion.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_Val_Conversion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Val_Conversion.Controls.Add(Me.L_Prefs_Conv)
        Me.Panel_Titre_Val_Conversion.Location = New System.Drawing.Point(22, 218)
        Me.Panel_Titre_Val_Conversion.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.Panel_Titre_Val_Conversion.Name = "Panel_Titre_Val_Conversion"
        Me.Panel_Titre_Val_Conversion.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_Val_Conversion.TabIndex = 127
        '
        'L_Prefs_Conv
        '
        Me.L_Prefs_Conv.BackColor = System.Drawing.Color.Transparent
        Me.L_Prefs_Conv.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_Prefs_Conv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Prefs_Conv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Prefs_Conv.Location = New System.Drawing.Point(25, 0)
        Me.L_Prefs_Conv.Name = "L_Prefs_Conv"
        Me.L_Prefs_Conv.Size = New System.Drawing.Size(500, 27)
        Me.L_Prefs_Conv.TabIndex = 124
        Me.L_Prefs_Conv.Text = "Valeurs de conversion*"
        Me.L_Prefs_Conv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Titre_Tension_Reseau
        '
        Me.Panel_Titre_Tension_Reseau.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Tension_Reseau.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_Tension_Reseau.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Tension_Reseau.Controls.Add(Me.L_Prefs_Res_Elec)
        Me.Panel_Titre_Tension_Reseau.Location = New System.Drawing.Point(22, 117)
        Me.Panel_Titre_Tension_Reseau.Margin = New System.Windows.Forms.Padding(3, 25, 3, 3)
        Me.Panel_Titre_Tension_Reseau.Name = "Panel_Titre_Tension_Reseau"
        Me.Panel_Titre_Tension_Reseau.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_Tension_Reseau.TabIndex = 126
        '
        'L_Prefs_Res_Elec
        '
        Me.L_Prefs_Res_Elec.BackColor = System.Drawing.Color.Transparent
        Me.L_Prefs_Res_Elec.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_Prefs_Res_Elec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Prefs_Res_Elec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Prefs_Res_Elec.Location = New System.Drawing.Point(25, 0)
        Me.L_Prefs_Res_Elec.Name = "L_Prefs_Res_Elec"
        Me.L_Prefs_Res_Elec.Size = New System.Drawing.Size(500, 27)
        Me.L_Prefs_Res_Elec.TabIndex = 93
        Me.L_Prefs_Res_Elec.Text = "Réseau électrique"
        Me.L_Prefs_Res_Elec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Titre_Dossier_Enregist
        '
        Me.Panel_Titre_Dossier_Enregist.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Dossier_Enregist.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_Dossier_Enregist.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Dossier_Enregist.Controls.Add(Me.L_Prefs_ReqFile)
        Me.Panel_Titre_Dossier_Enregist.Location = New System.Drawing.Point(22, 40)
        Me.Panel_Titre_Dossier_Enregist.Name = "Panel_Titre_Dossier_Enregist"
        Me.Panel_Titre_Dossier_Enregist.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_Dossier_Enregist.TabIndex = 125
        '
        'L_Prefs_ReqFile
        '
        Me.L_Prefs_ReqFile.BackColor = System.Drawing.Color.Transparent
        Me.L_Prefs_ReqFile.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_Prefs_ReqFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Prefs_ReqFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Prefs_ReqFile.Location = New System.Drawing.Point(25, 0)
        Me.L_Prefs_ReqFile.Name = "L_Prefs_ReqFile"
        Me.L_Prefs_ReqFile.Size = New System.Drawing.Size(500, 27)
        Me.L_Prefs_ReqFile.TabIndex = 92
        Me.L_Prefs_ReqFile.Text = "Dossier d'enregistrement des fichiers de configuration"
        Me.L_Prefs_ReqFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Prefs_CO2
        '
        Me.L_Prefs_CO2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Prefs_CO2.Location = New System.Drawing.Point(288, 255)
        Me.L_Prefs_CO2.Name = "L_Prefs_CO2"
        Me.L_Prefs_CO2.Size = New System.Drawing.Size(154, 20)
        Me.L_Prefs_CO2.TabIndex = 115
        Me.L_Prefs_CO2.Text = "Rejet de CO2 par kWh :"
        Me.L_Prefs_CO2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Conso_Info
        '
        Me.L_Conso_Info.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_Info.Font = New System.Drawing.Font("Roboto", 7.0!)
        Me.L_Conso_Info.ForeColor = System.Drawing.Color.DarkGray
        Me.L_Conso_Info.Location = New System.Drawing.Point(50, 315)
        Me.L_Conso_Info.Name = "L_Conso_Info"
        Me.L_Conso_Info.Size = New System.Drawing.Size(563, 84)
        Me.L_Conso_Info.TabIndex = 114
        Me.L_Conso_Info.Text = resources.GetString("L_Conso_Info.Text")
        Me.L_Conso_Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Prefs_U_Price
        '
        Me.L_Prefs_U_Price.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Prefs_U_Price.Location = New System.Drawing.Point(49, 255)
        Me.L_Prefs_U_Price.Name = "L_Prefs_U_Price"
        Me.L_Prefs_U_Price.Size = New System.Drawing.Size(254, 20)
        Me.L_Prefs_U_Price.TabIndex = 105
        Me.L_Prefs_U_Price.Text = "Tarif du kWh :"
        Me.L_Prefs_U_Price.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Prefs_U_Elec
        '
        Me.L_Prefs_U_Elec.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Prefs_U_Elec.Location = New System.Drawing.Point(673, 78)
        Me.L_Prefs_U_Elec.Name = "L_Prefs_U_Elec"
        Me.L_Prefs_U_Elec.Size = New System.Drawing.Size(137, 19)
        Me.L_Prefs_U_Elec.TabIndex = 103
        Me.L_Prefs_U_Elec.Text = "Tension du réseau :"
        Me.L_Prefs_U_Elec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L_Prefs_U_Elec.Visible = False
        '
        'L_Prefs_Cal2
        '
        Me.L_Prefs_Cal2.BackColor = System.Drawing.Color.Transparent
        Me.L_Prefs_Cal2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Prefs_Cal2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Prefs_Cal2.Location = New System.Drawing.Point(248, 442)
        Me.L_Prefs_Cal2.Name = "L_Prefs_Cal2"
        Me.L_Prefs_Cal2.Size = New System.Drawing.Size(443, 24)
        Me.L_Prefs_Cal2.TabIndex = 102
        Me.L_Prefs_Cal2.Text = "jours avant l'expiration d'un calendrier."
        Me.L_Prefs_Cal2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Prefs_Cal1
        '
        Me.L_Prefs_Cal1.BackColor = System.Drawing.Color.Transparent
        Me.L_Prefs_Cal1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Prefs_Cal1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Prefs_Cal1.Location = New System.Drawing.Point(50, 442)
        Me.L_Prefs_Cal1.Name = "L_Prefs_Cal1"
        Me.L_Prefs_Cal1.Size = New System.Drawing.Size(146, 24)
        Me.L_Prefs_Cal1.TabIndex = 100
        Me.L_Prefs_Cal1.Text = "M'avertir au moins"
        Me.L_Prefs_Cal1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TP_Personnalisation
        '
        Me.TP_Personnalisation.BackgroundImage = My.Resources.Resources.fd_vague_bleue
        Me.TP_Personnalisation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TP_Personnalisation.Controls.Add(Me.Pic_Theme)
        Me.TP_Personnalisation.Controls.Add(Me.But_itheme)
        Me.TP_Personnalisation.Controls.Add(Me.But_Create_Theme)
        Me.TP_Personnalisation.Controls.Add(Me.Panel_Select_Theme)
        Me.TP_Personnalisation.Controls.Add(Me.Panel_Select_Langue)
        Me.TP_Personnalisation.Controls.Add(Me.Panel_Titre_Theme)
        Me.TP_Personnalisation.Controls.Add(Me.Panel_Titre_Date_Heure)
        Me.TP_Personnalisation.Controls.Add(Me.Panel_Titre_Langue)
        Me.TP_Personnalisation.Controls.Add(Me.L_Heure_été)
        Me.TP_Personnalisation.Controls.Add(Me.CB_Heure_été)
        Me.TP_Personnalisation.Controls.Add(Me.L_Prefs_Theme)
        Me.TP_Personnalisation.Controls.Add(Me.L_Prefs_LangueActuelle)
        Me.TP_Personnalisation.Controls.Add(Me.But_RefreshThemes)
        Me.TP_Personnalisation.Location = New System.Drawing.Point(4, 32)
        Me.TP_Personnalisation.Name = "TP_Personnalisation"
        Me.TP_Personnalisation.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Personnalisation.Size = New System.Drawing.Size(1007, 605)
        Me.TP_Personnalisation.TabIndex = 1
        Me.TP_Personnalisation.Text = "Personnalisation"
        Me.TP_Personnalisation.UseVisualStyleBackColor = True
        '
        'Pic_Theme
        '
        Me.Pic_Theme.BackgroundImage = My.Resources.Resources.art_theme
        Me.Pic_Theme.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic_Theme.Location = New System.Drawing.Point(608, 296)
        Me.Pic_Theme.Name = "Pic_Theme"
        Me.Pic_Theme.Size = New System.Drawing.Size(395, 307)
        Me.Pic_Theme.TabIndex = 143
        Me.Pic_Theme.TabStop = False
        '
        'But_itheme
        '
        Me.But_itheme.BackColor = System.Drawing.Color.Transparent
        Me.But_itheme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_itheme.FlatAppearance.BorderSize = 0
        Me.But_itheme.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.But_itheme.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.But_itheme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_itheme.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_itheme.Image = My.Resources.Resources.p_infos_v
        Me.But_itheme.Location = New System.Drawing.Point(432, Cal_ColW)
        Me.But_itheme.Name = "But_itheme"
        Me.But_itheme.Size = New System.Drawing.Size(30, 30)
        Me.But_itheme.TabIndex = 140
        Me.But_itheme.TabStop = False
        Me.But_itheme.UseVisualStyleBackColor = False
        '
        'But_Create_Theme
        '
        Me.But_Create_Theme.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Create_Theme.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.But_Create_Theme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Create_Theme.FlatAppearance.BorderSize = 0
        Me.But_Create_Theme.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Create_Theme.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Create_Theme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Create_Theme.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Create_Theme.ForeColor = System.Drawing.Color.White
        Me.But_Create_Theme.Location = New System.Drawing.Point(306, Cal_ColW)
        Me.But_Create_Theme.Name = "But_Create_Theme"
        Me.But_Create_Theme.Size = New System.Drawing.Size(90, 30)
        Me.But_Create_Theme.TabIndex = 123
        Me.But_Create_Theme.TabStop = False
        Me.But_Create_Theme.Text = "Parcourir"
        Me.But_Create_Theme.UseVisualStyleBackColor = False
        '
        'Panel_Select_Theme
        '
        Me.Panel_Select_Theme.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Select_Theme.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_Select_Theme.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Select_Theme.Controls.Add(Me.CB_Themes)
        Me.Panel_Select_Theme.Location = New System.Drawing.Point(52, Cal_ColW)
        Me.Panel_Select_Theme.Name = "Panel_Select_Theme"
        Me.Panel_Select_Theme.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Select_Theme.TabIndex = 135
        '
        'CB_Themes
        '
        Me.CB_Themes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Themes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Themes.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.CB_Themes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_Themes.FormattingEnabled = True
        Me.CB_Themes.Location = New System.Drawing.Point(5, 3)
        Me.CB_Themes.Name = "CB_Themes"
        Me.CB_Themes.Size = New System.Drawing.Size(240, 22)
        Me.CB_Themes.TabIndex = 122
        Me.CB_Themes.TabStop = False
        '
        'Panel_Select_Langue
        '
        Me.Panel_Select_Langue.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Select_Langue.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_Select_Langue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Select_Langue.Controls.Add(Me.CB_Langue)
        Me.Panel_Select_Langue.Location = New System.Drawing.Point(53, 228)
        Me.Panel_Select_Langue.Name = "Panel_Select_Langue"
        Me.Panel_Select_Langue.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Select_Langue.TabIndex = 134
        '
        'CB_Langue
        '
        Me.CB_Langue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Langue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Langue.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.CB_Langue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_Langue.FormattingEnabled = True
        Me.CB_Langue.Items.AddRange(New Object() {"Français", "English", "Deutsch", "Español", "Italiano"})
        Me.CB_Langue.Location = New System.Drawing.Point(5, 3)
        Me.CB_Langue.Name = "CB_Langue"
        Me.CB_Langue.Size = New System.Drawing.Size(240, 22)
        Me.CB_Langue.TabIndex = 121
        Me.CB_Langue.TabStop = False
        '
        'Panel_Titre_Theme
        '
        Me.Panel_Titre_Theme.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Theme.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_Theme.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Theme.Controls.Add(Me.L_Prefs_Themes)
        Me.Panel_Titre_Theme.Location = New System.Drawing.Point(22, 40)
        Me.Panel_Titre_Theme.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.Panel_Titre_Theme.Name = "Panel_Titre_Theme"
        Me.Panel_Titre_Theme.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_Theme.TabIndex = 133
        '
        'L_Prefs_Themes
        '
        Me.L_Prefs_Themes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Prefs_Themes.BackColor = System.Drawing.Color.Transparent
        Me.L_Prefs_Themes.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_Prefs_Themes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Prefs_Themes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Prefs_Themes.Location = New System.Drawing.Point(25, 0)
        Me.L_Prefs_Themes.Name = "L_Prefs_Themes"
        Me.L_Prefs_Themes.Size = New System.Drawing.Size(437, 27)
        Me.L_Prefs_Themes.TabIndex = 110
        Me.L_Prefs_Themes.Text = "Theme"
        Me.L_Prefs_Themes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Titre_Date_Heure
        '
        Me.Panel_Titre_Date_Heure.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Date_Heure.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_Date_Heure.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Date_Heure.Controls.Add(Me.L_Prefs_DateHeure)
        Me.Panel_Titre_Date_Heure.Location = New System.Drawing.Point(22, 117)
        Me.Panel_Titre_Date_Heure.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.Panel_Titre_Date_Heure.Name = "Panel_Titre_Date_Heure"
        Me.Panel_Titre_Date_Heure.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_Date_Heure.TabIndex = 132
        '
        'L_Prefs_DateHeure
        '
        Me.L_Prefs_DateHeure.BackColor = System.Drawing.Color.Transparent
        Me.L_Prefs_DateHeure.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_Prefs_DateHeure.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Prefs_DateHeure.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Prefs_DateHeure.Location = New System.Drawing.Point(25, 0)
        Me.L_Prefs_DateHeure.Name = "L_Prefs_DateHeure"
        Me.L_Prefs_DateHeure.Size = New System.Drawing.Size(385, 27)
        Me.L_Prefs_DateHeure.TabIndex = 127
        Me.L_Prefs_DateHeure.Text = "   Date et Heure"
        Me.L_Prefs_DateHeure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Titre_Langue
        '
        Me.Panel_Titre_Langue.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Langue.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_Langue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Langue.Controls.Add(Me.L_Prefs_Langue)
        Me.Panel_Titre_Langue.Location = New System.Drawing.Point(22, 195)
        Me.Panel_Titre_Langue.Name = "Panel_Titre_Langue"
        Me.Panel_Titre_Langue.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_Langue.TabIndex = 131
        '
        'L_Prefs_Langue
        '
        Me.L_Prefs_Langue.BackColor = System.Drawing.Color.Transparent
        Me.L_Prefs_Langue.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_Prefs_Langue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Prefs_Langue.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Prefs_Langue.Location = New System.Drawing.Point(25, 0)
        Me.L_Prefs_Langue.Name = "L_Prefs_Langue"
        Me.L_Prefs_Langue.Size = New System.Drawing.Size(385, 27)
        Me.L_Prefs_Langue.TabIndex = 120
        Me.L_Prefs_Langue.Text = "   Langue"
        Me.L_Prefs_Langue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Heure_été
        '
        Me.L_Heure_été.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_Heure_été.ForeColor = System.Drawing.Color.Silver
        Me.L_Heure_été.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.L_Heure_été.Location = New System.Drawing.Point(274, 156)
        Me.L_Heure_été.Name = "L_Heure_été"
        Me.L_Heure_été.Size = New System.Drawing.Size(278, 20)
        Me.L_Heure_été.TabIndex = 129
        Me.L_Heure_été.Text = "(heure d'été / heure d'hiver)*"
        Me.L_Heure_été.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_Heure_été
        '
        Me.CB_Heure_été.AutoSize = True
        Me.CB_Heure_été.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Heure_été.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_Heure_été.Location = New System.Drawing.Point(58, 157)
        Me.CB_Heure_été.Name = "CB_Heure_été"
        Me.CB_Heure_été.Size = New System.Drawing.Size(212, 18)
        Me.CB_Heure_été.TabIndex = 128
        Me.CB_Heure_été.TabStop = False
        Me.CB_Heure_été.Text = "Changement d'heure automatique*"
        Me.CB_Heure_été.UseVisualStyleBackColor = True
        '
        'L_Prefs_Theme
        '
        Me.L_Prefs_Theme.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Prefs_Theme.Location = New System.Drawing.Point(419, 486)
        Me.L_Prefs_Theme.Name = "L_Prefs_Theme"
        Me.L_Prefs_Theme.Size = New System.Drawing.Size(149, 20)
        Me.L_Prefs_Theme.TabIndex = 126
        Me.L_Prefs_Theme.Text = "Thème actuel* :"
        Me.L_Prefs_Theme.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Prefs_LangueActuelle
        '
        Me.L_Prefs_LangueActuelle.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Prefs_LangueActuelle.Location = New System.Drawing.Point(559, 383)
        Me.L_Prefs_LangueActuelle.Name = "L_Prefs_LangueActuelle"
        Me.L_Prefs_LangueActuelle.Size = New System.Drawing.Size(149, 20)
        Me.L_Prefs_LangueActuelle.TabIndex = 125
        Me.L_Prefs_LangueActuelle.Text = "Langue actuelle* :"
        Me.L_Prefs_LangueActuelle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L_Prefs_LangueActuelle.Visible = False
        '
        'But_RefreshThemes
        '
        Me.But_RefreshThemes.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_RefreshThemes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_RefreshThemes.FlatAppearance.BorderSize = 0
        Me.But_RefreshThemes.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RefreshThemes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RefreshThemes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_RefreshThemes.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_RefreshThemes.Image = My.Resources.Resources.p_refresh
        Me.But_RefreshThemes.Location = New System.Drawing.Point(399, Cal_ColW)
        Me.But_RefreshThemes.Name = "But_RefreshThemes"
        Me.But_RefreshThemes.Size = New System.Drawing.Size(30, 30)
        Me.But_RefreshThemes.TabIndex = 124
        Me.But_RefreshThemes.TabStop = False
        Me.But_RefreshThemes.UseVisualStyleBackColor = False
        '
        'TP_ParamConsommations
        '
        Me.TP_ParamConsommations.BackgroundImage = My.Resources.Resources.fd_vague_bleue
        Me.TP_ParamConsommations.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TP_ParamConsommations.Controls.Add(Me.Pic_Image_Conso)
        Me.TP_ParamConsommations.Controls.Add(Me.Check_BoxMGZRCInstall)
        Me.TP_ParamConsommations.Controls.Add(Me.Panel_DLConso)
        Me.TP_ParamConsommations.Controls.Add(Me.Panel_Titre_Telech_Auto_Conso)
        Me.TP_ParamConsommations.Controls.Add(Me.L_AutoDnl_Info)
        Me.TP_ParamConsommations.Location = New System.Drawing.Point(4, 32)
        Me.TP_ParamConsommations.Name = "TP_ParamConsommations"
        Me.TP_ParamConsommations.Size = New System.Drawing.Size(1007, 605)
        Me.TP_ParamConsommations.TabIndex = 2
        Me.TP_ParamConsommations.Text = "TabParamConsommations"
        Me.TP_ParamConsommations.UseVisualStyleBackColor = True
        '
        'Pic_Image_Conso
        '
        Me.Pic_Image_Conso.BackgroundImage = My.Resources.Resources.art_releve_conso
        Me.Pic_Image_Conso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic_Image_Conso.Location = New System.Drawing.Point(609, 296)
        Me.Pic_Image_Conso.Name = "Pic_Image_Conso"
        Me.Pic_Image_Conso.Size = New System.Drawing.Size(395, 307)
        Me.Pic_Image_Conso.TabIndex = 143
        Me.Pic_Image_Conso.TabStop = False
        '
        'Check_BoxMGZRCInstall
        '
        Me.Check_BoxMGZRCInstall.Location = New System.Drawing.Point(28, 110)
        Me.Check_BoxMGZRCInstall.Name = "Check_BoxMGZRCInstall"
        Me.Check_BoxMGZRCInstall.Size = New System.Drawing.Size(484, 24)
        Me.Check_BoxMGZRCInstall.TabIndex = 142
        Me.Check_BoxMGZRCInstall.Text = "Je dispose du logiciel GarvaBex Relevé de consommations"
        Me.Check_BoxMGZRCInstall.UseVisualStyleBackColor = True
        '
        'Panel_DLConso
        '
        Me.Panel_DLConso.Controls.Add(Me.But_SendInfoMGZRC)
        Me.Panel_DLConso.Controls.Add(Me.L_AutoDnl_Period)
        Me.Panel_DLConso.Controls.Add(Me.L_AutoDnl_Jour)
        Me.Panel_DLConso.Controls.Add(Me.Panel_ParamMonth)
        Me.Panel_DLConso.Controls.Add(Me.L_AutoDnl_Heure)
        Me.Panel_DLConso.Controls.Add(Me.Panel_ParamHeure)
        Me.Panel_DLConso.Controls.Add(Me.Panel_Periodicite)
        Me.Panel_DLConso.Controls.Add(Me.Panel_Jour_Semaine)
        Me.Panel_DLConso.Location = New System.Drawing.Point(20, 135)
        Me.Panel_DLConso.Name = "Panel_DLConso"
        Me.Panel_DLConso.Size = New System.Drawing.Size(532, 245)
        Me.Panel_DLConso.TabIndex = 141
        '
        'But_SendInfoMGZRC
        '
        Me.But_SendInfoMGZRC.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_SendInfoMGZRC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_SendInfoMGZRC.FlatAppearance.BorderSize = 0
        Me.But_SendInfoMGZRC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_SendInfoMGZRC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_SendInfoMGZRC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_SendInfoMGZRC.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.But_SendInfoMGZRC.ForeColor = System.Drawing.Color.White
        Me.But_SendInfoMGZRC.Location = New System.Drawing.Point(6, 140)
        Me.But_SendInfoMGZRC.Name = "But_SendInfoMGZRC"
        Me.But_SendInfoMGZRC.Size = New System.Drawing.Size(251, 30)
        Me.But_SendInfoMGZRC.TabIndex = 140
        Me.But_SendInfoMGZRC.Text = "Button28"
        Me.But_SendInfoMGZRC.UseVisualStyleBackColor = False
        '
        'L_AutoDnl_Period
        '
        Me.L_AutoDnl_Period.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_AutoDnl_Period.Location = New System.Drawing.Point(3, 10)
        Me.L_AutoDnl_Period.Name = "L_AutoDnl_Period"
        Me.L_AutoDnl_Period.Size = New System.Drawing.Size(118, 19)
        Me.L_AutoDnl_Period.TabIndex = 90
        Me.L_AutoDnl_Period.Text = "Périodicité :"
        Me.L_AutoDnl_Period.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_AutoDnl_Jour
        '
        Me.L_AutoDnl_Jour.AutoSize = True
        Me.L_AutoDnl_Jour.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_AutoDnl_Jour.Location = New System.Drawing.Point(276, 15)
        Me.L_AutoDnl_Jour.Name = "L_AutoDnl_Jour"
        Me.L_AutoDnl_Jour.Size = New System.Drawing.Size(34, 14)
        Me.L_AutoDnl_Jour.TabIndex = 93
        Me.L_AutoDnl_Jour.Text = "jour :"
        Me.L_AutoDnl_Jour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_ParamMonth
        '
        Me.Panel_ParamMonth.BackgroundImage = My.Resources.Resources.p_bloc_edit_s
        Me.Panel_ParamMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_ParamMonth.Controls.Add(Me.Num_AutoDnl_Jour)
        Me.Panel_ParamMonth.Location = New System.Drawing.Point(279, 33)
        Me.Panel_ParamMonth.Name = "Panel_ParamMonth"
        Me.Panel_ParamMonth.Size = New System.Drawing.Size(79, 30)
        Me.Panel_ParamMonth.TabIndex = 138
        '
        'Num_AutoDnl_Jour
        '
        Me.Num_AutoDnl_Jour.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_AutoDnl_Jour.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Num_AutoDnl_Jour.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Num_AutoDnl_Jour.Location = New System.Drawing.Point(5, 7)
        Me.Num_AutoDnl_Jour.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.Num_AutoDnl_Jour.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num_AutoDnl_Jour.Name = "Num_AutoDnl_Jour"
        Me.Num_AutoDnl_Jour.Size = New System.Drawing.Size(69, 18)
        Me.Num_AutoDnl_Jour.TabIndex = 92
        Me.Num_AutoDnl_Jour.TabStop = False
        Me.Num_AutoDnl_Jour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Num_AutoDnl_Jour.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'L_AutoDnl_Heure
        '
        Me.L_AutoDnl_Heure.AutoSize = True
        Me.L_AutoDnl_Heure.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_AutoDnl_Heure.Location = New System.Drawing.Point(3, 75)
        Me.L_AutoDnl_Heure.Name = "L_AutoDnl_Heure"
        Me.L_AutoDnl_Heure.Size = New System.Drawing.Size(43, 14)
        Me.L_AutoDnl_Heure.TabIndex = 95
        Me.L_AutoDnl_Heure.Text = "heure :"
        Me.L_AutoDnl_Heure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_ParamHeure
        '
        Me.Panel_ParamHeure.BackgroundImage = My.Resources.Resources.p_bloc_edit_s
        Me.Panel_ParamHeure.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_ParamHeure.Controls.Add(Me.L_Unite_heure)
        Me.Panel_ParamHeure.Controls.Add(Me.T_Num_AutoDnl_Heure)
        Me.Panel_ParamHeure.Controls.Add(Me.Num_AutoDnl_Heure)
        Me.Panel_ParamHeure.Location = New System.Drawing.Point(6, 92)
        Me.Panel_ParamHeure.Name = "Panel_ParamHeure"
        Me.Panel_ParamHeure.Size = New System.Drawing.Size(79, 30)
        Me.Panel_ParamHeure.TabIndex = 139
        '
        'L_Unite_heure
        '
        Me.L_Unite_heure.AutoSize = True
        Me.L_Unite_heure.Location = New System.Drawing.Point(40, 6)
        Me.L_Unite_heure.Name = "L_Unite_heure"
        Me.L_Unite_heure.Size = New System.Drawing.Size(14, 14)
        Me.L_Unite_heure.TabIndex = 99
        Me.L_Unite_heure.Text = "h"
        '
        'T_Num_AutoDnl_Heure
        '
        Me.T_Num_AutoDnl_Heure.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_Num_AutoDnl_Heure.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.T_Num_AutoDnl_Heure.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.T_Num_AutoDnl_Heure.Location = New System.Drawing.Point(6, 6)
        Me.T_Num_AutoDnl_Heure.MaxLength = 2
        Me.T_Num_AutoDnl_Heure.Name = "T_Num_AutoDnl_Heure"
        Me.T_Num_AutoDnl_Heure.Size = New System.Drawing.Size(53, 15)
        Me.T_Num_AutoDnl_Heure.TabIndex = 98
        Me.T_Num_AutoDnl_Heure.Text = "12"
        Me.T_Num_AutoDnl_Heure.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Num_AutoDnl_Heure
        '
        Me.Num_AutoDnl_Heure.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_AutoDnl_Heure.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Num_AutoDnl_Heure.ForeColor = System.Drawing.Color.White
        Me.Num_AutoDnl_Heure.Location = New System.Drawing.Point(3, 6)
        Me.Num_AutoDnl_Heure.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.Num_AutoDnl_Heure.Name = "Num_AutoDnl_Heure"
        Me.Num_AutoDnl_Heure.Size = New System.Drawing.Size(Cal_ColW, 18)
        Me.Num_AutoDnl_Heure.TabIndex = 96
        Me.Num_AutoDnl_Heure.TabStop = False
        Me.Num_AutoDnl_Heure.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Num_AutoDnl_Heure.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel_Periodicite
        '
        Me.Panel_Periodicite.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Periodicite.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_Periodicite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Periodicite.Controls.Add(Me.CB_AutoDnl_Period)
        Me.Panel_Periodicite.Location = New System.Drawing.Point(6, 33)
        Me.Panel_Periodicite.Name = "Panel_Periodicite"
        Me.Panel_Periodicite.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Periodicite.TabIndex = 135
        '
        'CB_AutoDnl_Period
        '
        Me.CB_AutoDnl_Period.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_AutoDnl_Period.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_AutoDnl_Period.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_AutoDnl_Period.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_AutoDnl_Period.FormattingEnabled = True
        Me.CB_AutoDnl_Period.Items.AddRange(New Object() {"100 Volts", "110 Volts", "115 Volts", "120 Volts", "127 Volts", "130 Volts", "220 Volts", "230 Volts", "240 Volts"})
        Me.CB_AutoDnl_Period.Location = New System.Drawing.Point(5, 3)
        Me.CB_AutoDnl_Period.Name = "CB_AutoDnl_Period"
        Me.CB_AutoDnl_Period.Size = New System.Drawing.Size(240, 22)
        Me.CB_AutoDnl_Period.TabIndex = 91
        Me.CB_AutoDnl_Period.TabStop = False
        '
        'Panel_Jour_Semaine
        '
        Me.Panel_Jour_Semaine.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Jour_Semaine.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_Jour_Semaine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Jour_Semaine.Controls.Add(Me.CB_AutoDnl_JourSemaine)
        Me.Panel_Jour_Semaine.Location = New System.Drawing.Point(279, 33)
        Me.Panel_Jour_Semaine.Name = "Panel_Jour_Semaine"
        Me.Panel_Jour_Semaine.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Jour_Semaine.TabIndex = 136
        '
        'CB_AutoDnl_JourSemaine
        '
        Me.CB_AutoDnl_JourSemaine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_AutoDnl_JourSemaine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_AutoDnl_JourSemaine.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.CB_AutoDnl_JourSemaine.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_AutoDnl_JourSemaine.FormattingEnabled = True
        Me.CB_AutoDnl_JourSemaine.Location = New System.Drawing.Point(5, 3)
        Me.CB_AutoDnl_JourSemaine.Name = "CB_AutoDnl_JourSemaine"
        Me.CB_AutoDnl_JourSemaine.Size = New System.Drawing.Size(240, 22)
        Me.CB_AutoDnl_JourSemaine.TabIndex = 97
        '
        'Panel_Titre_Telech_Auto_Conso
        '
        Me.Panel_Titre_Telech_Auto_Conso.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Telech_Auto_Conso.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_Telech_Auto_Conso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Telech_Auto_Conso.Controls.Add(Me.Pic_Infosdlauto)
        Me.Panel_Titre_Telech_Auto_Conso.Controls.Add(Me.L_Prefs_AutoDownload)
        Me.Panel_Titre_Telech_Auto_Conso.Location = New System.Drawing.Point(22, 40)
        Me.Panel_Titre_Telech_Auto_Conso.Name = "Panel_Titre_Telech_Auto_Conso"
        Me.Panel_Titre_Telech_Auto_Conso.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_Telech_Auto_Conso.TabIndex = 127
        '
        'Pic_Infosdlauto
        '
        Me.Pic_Infosdlauto.Image = My.Resources.Resources.p_infos_v
        Me.Pic_Infosdlauto.InitialImage = Nothing
        Me.Pic_Infosdlauto.Location = New System.Drawing.Point(404, -2)
        Me.Pic_Infosdlauto.Name = "Pic_Infosdlauto"
        Me.Pic_Infosdlauto.Size = New System.Drawing.Size(29, 30)
        Me.Pic_Infosdlauto.TabIndex = 137
        Me.Pic_Infosdlauto.TabStop = False
        Me.Pic_Infosdlauto.Visible = False
        '
        'L_Prefs_AutoDownload
        '
        Me.L_Prefs_AutoDownload.BackColor = System.Drawing.Color.Transparent
        Me.L_Prefs_AutoDownload.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_Prefs_AutoDownload.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Prefs_AutoDownload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Prefs_AutoDownload.Location = New System.Drawing.Point(25, 0)
        Me.L_Prefs_AutoDownload.Name = "L_Prefs_AutoDownload"
        Me.L_Prefs_AutoDownload.Size = New System.Drawing.Size(475, 27)
        Me.L_Prefs_AutoDownload.TabIndex = 89
        Me.L_Prefs_AutoDownload.Text = "Tél auto conso"
        Me.L_Prefs_AutoDownload.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_AutoDnl_Info
        '
        Me.L_AutoDnl_Info.BackColor = System.Drawing.Color.Transparent
        Me.L_AutoDnl_Info.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_AutoDnl_Info.ForeColor = System.Drawing.Color.Silver
        Me.L_AutoDnl_Info.Location = New System.Drawing.Point(23, 76)
        Me.L_AutoDnl_Info.Name = "L_AutoDnl_Info"
        Me.L_AutoDnl_Info.Size = New System.Drawing.Size(971, 30)
        Me.L_AutoDnl_Info.TabIndex = 94
        Me.L_AutoDnl_Info.Text = "Cette fonctionnalité nécessite l'installation du logiciel ""MGZ download conso"""
        Me.L_AutoDnl_Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_Amelioration
        '
        Me.Pic_Amelioration.Image = My.Resources.Resources.p_amelio
        Me.Pic_Amelioration.InitialImage = My.Resources.Resources.p_amelio
        Me.Pic_Amelioration.Location = New System.Drawing.Point(5, 5)
        Me.Pic_Amelioration.Name = "Pic_Amelioration"
        Me.Pic_Amelioration.Size = New System.Drawing.Size(75, 90)
        Me.Pic_Amelioration.TabIndex = 1
        Me.Pic_Amelioration.TabStop = False
        '
        'Pic_Bug
        '
        Me.Pic_Bug.Image = My.Resources.Resources.p_bug
        Me.Pic_Bug.InitialImage = My.Resources.Resources.p_bug
        Me.Pic_Bug.Location = New System.Drawing.Point(5, 5)
        Me.Pic_Bug.Name = "Pic_Bug"
        Me.Pic_Bug.Size = New System.Drawing.Size(75, 90)
        Me.Pic_Bug.TabIndex = 1
        Me.Pic_Bug.TabStop = False
        '
        'Pic_BQS
        '
        Me.Pic_BQS.Image = My.Resources.Resources.p_QS
        Me.Pic_BQS.InitialImage = My.Resources.Resources.p_QS
        Me.Pic_BQS.Location = New System.Drawing.Point(5, 5)
        Me.Pic_BQS.Name = "Pic_BQS"
        Me.Pic_BQS.Size = New System.Drawing.Size(75, 90)
        Me.Pic_BQS.TabIndex = 0
        Me.Pic_BQS.TabStop = False
        '
        'Panel_Decouvrez
        '
        Me.Panel_Decouvrez.BackgroundImage = My.Resources.Resources.p_n_decouvrez
        Me.Panel_Decouvrez.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Decouvrez.Controls.Add(Me.L_TxtDecouvrez)
        Me.Panel_Decouvrez.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_Decouvrez.Location = New System.Drawing.Point(12, 4)
        Me.Panel_Decouvrez.Name = "Panel_Decouvrez"
        Me.Panel_Decouvrez.Size = New System.Drawing.Size(150, 150)
        Me.Panel_Decouvrez.TabIndex = 154
        '
        'L_TxtDecouvrez
        '
        Me.L_TxtDecouvrez.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_TxtDecouvrez.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_TxtDecouvrez.ForeColor = System.Drawing.Color.White
        Me.L_TxtDecouvrez.Location = New System.Drawing.Point(0, 114)
        Me.L_TxtDecouvrez.Name = "L_TxtDecouvrez"
        Me.L_TxtDecouvrez.Size = New System.Drawing.Size(150, 19)
        Me.L_TxtDecouvrez.TabIndex = 155
        Me.L_TxtDecouvrez.Text = "MMMMMMMMM"
        Me.L_TxtDecouvrez.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Versionning
        '
        Me.Panel_Versionning.BackgroundImage = My.Resources.Resources.p_n_version
        Me.Panel_Versionning.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Versionning.Controls.Add(Me.L_TxtVersion)
        Me.Panel_Versionning.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_Versionning.Location = New System.Drawing.Point(324, 160)
        Me.Panel_Versionning.Name = "Panel_Versionning"
        Me.Panel_Versionning.Size = New System.Drawing.Size(150, 150)
        Me.Panel_Versionning.TabIndex = 158
        '
        'L_TxtVersion
        '
        Me.L_TxtVersion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_TxtVersion.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_TxtVersion.ForeColor = System.Drawing.Color.White
        Me.L_TxtVersion.Location = New System.Drawing.Point(0, 114)
        Me.L_TxtVersion.Name = "L_TxtVersion"
        Me.L_TxtVersion.Size = New System.Drawing.Size(150, 19)
        Me.L_TxtVersion.TabIndex = 153
        Me.L_TxtVersion.Text = "MMMMMMMMM"
        Me.L_TxtVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Utilisez
        '
        Me.Panel_Utilisez.BackgroundImage = My.Resources.Resources.p_n_utilisez
        Me.Panel_Utilisez.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Utilisez.Controls.Add(Me.L_TxtUtilisez)
        Me.Panel_Utilisez.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_Utilisez.Location = New System.Drawing.Point(12, 160)
        Me.Panel_Utilisez.Name = "Panel_Utilisez"
        Me.Panel_Utilisez.Size = New System.Drawing.Size(150, 150)
        Me.Panel_Utilisez.TabIndex = 156
        '
        'L_TxtUtilisez
        '
        Me.L_TxtUtilisez.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_TxtUtilisez.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_TxtUtilisez.ForeColor = System.Drawing.Color.White
        Me.L_TxtUtilisez.Location = New System.Drawing.Point(0, 114)
        Me.L_TxtUtilisez.Name = "L_TxtUtilisez"
        Me.L_TxtUtilisez.Size = New System.Drawing.Size(150, 19)
        Me.L_TxtUtilisez.TabIndex = 154
        Me.L_TxtUtilisez.Text = "MMMMMMMMM"
        Me.L_TxtUtilisez.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Installez
        '
        Me.Panel_Installez.BackgroundImage = My.Resources.Resources.p_n_installez
        Me.Panel_Installez.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Installez.Controls.Add(Me.L_TxtInstallez)
        Me.Panel_Installez.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_Installez.Location = New System.Drawing.Point(324, 4)
        Me.Panel_Installez.Name = "Panel_Installez"
        Me.Panel_Installez.Size = New System.Drawing.Size(150, 150)
        Me.Panel_Installez.TabIndex = 155
        '
        'L_TxtInstallez
        '
        Me.L_TxtInstallez.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_TxtInstallez.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_TxtInstallez.ForeColor = System.Drawing.Color.White
        Me.L_TxtInstallez.Location = New System.Drawing.Point(0, 114)
        Me.L_TxtInstallez.Name = "L_TxtInstallez"
        Me.L_TxtInstallez.Size = New System.Drawing.Size(150, 19)
        Me.L_TxtInstallez.TabIndex = 155
        Me.L_TxtInstallez.Text = "MMMMMMMMM"
        Me.L_TxtInstallez.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Achetez
        '
        Me.Panel_Achetez.BackgroundImage = My.Resources.Resources.p_n_achetez
        Me.Panel_Achetez.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Achetez.Controls.Add(Me.L_TxtAchetez)
        Me.Panel_Achetez.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_Achetez.Location = New System.Drawing.Point(168, 4)
        Me.Panel_Achetez.Name = "Panel_Achetez"
    End Sub
End Class
