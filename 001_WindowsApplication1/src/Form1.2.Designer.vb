Partial Class Form1
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        CType(Me.Pic_Rect_Separateur_NoirTV5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Rect_Separateur_NoirTV4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Rect_Separateur_Noir_TV3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Rect_Separateur_Noir_TV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Rect_Separateur_NoirTV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Souris_Click_Droit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Souris_Click_Gauche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Rect_Separateur_Noir_Cal3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Rect_Separateur_Noir_Cal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Rect_Separateur_Noir_Cal4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Rect_Separateur_Noir_Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Titre_Choix_Cal.SuspendLayout()
        Me.Panel_Titre_Debut_Cal.SuspendLayout()
        Me.Panel_Titre_Der_Modif_Cal.SuspendLayout()
        Me.Panel_Titre_Der_Event_Cal.SuspendLayout()
        Me.Panel_Titre_Fin_Cal.SuspendLayout()
        CType(Me.Pic_Centre_Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Calendar.SuspendLayout()
        CType(Me.Pic_Calendar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel_Titre_Conso_Cal.SuspendLayout()
        Me.Panel_Titre_Choix_Conso.SuspendLayout()
        Me.Panel_Conso_Moyenne.SuspendLayout()
        Me.Panel_Conso_Totale.SuspendLayout()
        CType(Me.Pic_Fly_Conso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Comparateur.SuspendLayout()
        CType(Me.Pic_Conso_Step_Compare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Bandeau_Titre_Conso.SuspendLayout()
        CType(Me.Pic_Consos_40_Days, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Conso_Courbe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Watt_Echelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Bandeau_Param.SuspendLayout()
        Me.Panel_TabParamConso.SuspendLayout()
        Me.Panel_TabParamGlobaux.SuspendLayout()
        Me.Panel_TabPersonnalisation.SuspendLayout()
        Me.TP_ParamGlobaux.SuspendLayout()
        Me.Panel_Tension_Perso.SuspendLayout()
        CType(Me.Num_U_Res, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Param_Reseau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_InfosValeurConv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Rappel_Expiration_Cal.SuspendLayout()
        CType(Me.Num_CalExpirAvert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_CO2.SuspendLayout()
        CType(Me.Num_CO2_Defaut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Tarif_kWh.SuspendLayout()
        CType(Me.Num_Tarif_KWh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Tension.SuspendLayout()
        Me.Panel_Chemin_Dossier_Config.SuspendLayout()
        Me.Panel_Titre_Calendrier.SuspendLayout()
        Me.Panel_Titre_Val_Conversion.SuspendLayout()
        Me.Panel_Titre_Tension_Reseau.SuspendLayout()
        Me.Panel_Titre_Dossier_Enregist.SuspendLayout()
        Me.TP_Personnalisation.SuspendLayout()
        CType(Me.Pic_Theme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Select_Theme.SuspendLayout()
        Me.Panel_Select_Langue.SuspendLayout()
        Me.Panel_Titre_Theme.SuspendLayout()
        Me.Panel_Titre_Date_Heure.SuspendLayout()
        Me.Panel_Titre_Langue.SuspendLayout()
        Me.TP_ParamConsommations.SuspendLayout()
        CType(Me.Pic_Image_Conso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DLConso.SuspendLayout()
        Me.Panel_ParamMonth.SuspendLayout()
        CType(Me.Num_AutoDnl_Jour, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_ParamHeure.SuspendLayout()
        CType(Me.Num_AutoDnl_Heure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Periodicite.SuspendLayout()
        Me.Panel_Jour_Semaine.SuspendLayout()
        Me.Panel_Titre_Telech_Auto_Conso.SuspendLayout()
        CType(Me.Pic_Infosdlauto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Amelioration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Bug, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_BQS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Decouvrez.SuspendLayout()
        Me.Panel_Versionning.SuspendLayout()
        Me.Panel_Utilisez.SuspendLayout()
        Me.Panel_Installez.SuspendLayout()
        Me.Panel_Achetez.SuspendLayout()
        Me.Panel_Depannez.SuspendLayout()
        CType(Me.Pic_Bversion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Up_Bar_Right, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Aide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Up_Bar_Left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_But_Add_User, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_But_Chg_Password, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_But_Chg_User, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_MenuTop.SuspendLayout()
        CType(Me.Pic_Newsmonitoring, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Tab_Aide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Tab_Accueil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Status_GZ_Config, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Status_GZ_Conso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Status_GZ_Calendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Tab_Prefs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Tab_Reseau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Tab_Calendrier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Tab_Conso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_LogoMySelviVik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TP_Accueil)
        Me.TabControl1.Controls.Add(Me.TP_Reseau)
        Me.TabControl1.Controls.Add(Me.TP_Calendrier)
        Me.TabControl1.Controls.Add(Me.TP_Conso)
        Me.TabControl1.Controls.Add(Me.TP_Prefs)
        Me.TabControl1.Controls.Add(Me.TP_Aide)
        Me.TabControl1.Controls.Add(Me.TP_Chgt_Utilisateur)
        Me.TabControl1.Font = New System.Drawing.Font("Roboto", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(10, 10)
        Me.TabControl1.Location = New System.Drawing.Point(-5, -15)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1018, 660)
        Me.TabControl1.TabIndex = 0
        '
        'TP_Accueil
        '
        Me.TP_Accueil.BackColor = System.Drawing.Color.Transparent
        Me.TP_Accueil.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.TP_Accueil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TP_Accueil.Controls.Add(Me.Panel_TNCONS)
        Me.TP_Accueil.Controls.Add(Me.Panel_TNSYNC)
        Me.TP_Accueil.Controls.Add(Me.Panel_TNCAL)
        Me.TP_Accueil.Controls.Add(Me.Panel_MAJLOG)
        Me.TP_Accueil.Controls.Add(Me.Panel_MAJFIRM)
        Me.TP_Accueil.Controls.Add(Me.Panel_BoxDocNotice)
        Me.TP_Accueil.Controls.Add(Me.Panel_BoxComparateur)
        Me.TP_Accueil.Controls.Add(Me.Panel_BoxReleveConso)
        Me.TP_Accueil.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TP_Accueil.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.TP_Accueil.Location = New System.Drawing.Point(4, 14)
        Me.TP_Accueil.Name = "TP_Accueil"
        Me.TP_Accueil.Size = New System.Drawing.Size(1010, 642)
        Me.TP_Accueil.TabIndex = 0
        '
        'Panel_BoxReleveConso
        '
        Me.Panel_BoxReleveConso.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_BoxReleveConso.Controls.Add(Me.Pic_i)
        Me.Panel_BoxReleveConso.Controls.Add(Me.L_ConsoRecupWidget)
        Me.Panel_BoxReleveConso.Controls.Add(Me.Pic_HandleBoxReleveConso)
        Me.Panel_BoxReleveConso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_BoxReleveConso.Location = New System.Drawing.Point(58, 488)
        Me.Panel_BoxReleveConso.Name = "Panel_BoxReleveConso"
        Me.Panel_BoxReleveConso.Size = New System.Drawing.Size(250, 100)
        Me.Panel_BoxReleveConso.TabIndex = 14
        Me.Panel_BoxReleveConso.Visible = False
        '
        'L_ConsoRecupWidget
        '
        Me.L_ConsoRecupWidget.BackColor = System.Drawing.Color.Transparent
        Me.L_ConsoRecupWidget.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_ConsoRecupWidget.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_ConsoRecupWidget.ForeColor = System.Drawing.Color.White
        Me.L_ConsoRecupWidget.Location = New System.Drawing.Point(53, 4)
        Me.L_ConsoRecupWidget.Name = "L_ConsoRecupWidget"
        Me.L_ConsoRecupWidget.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.L_ConsoRecupWidget.Size = New System.Drawing.Size(165, 91)
        Me.L_ConsoRecupWidget.TabIndex = 22
        Me.L_ConsoRecupWidget.Text = "Créez un réseau pour activer ce widget"
        Me.L_ConsoRecupWidget.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TP_Reseau
        '
        Me.TP_Reseau.BackColor = System.Drawing.Color.White
        Me.TP_Reseau.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TP_Reseau.Controls.Add(Me.Panel_Reseau)
        Me.TP_Reseau.Controls.Add(Me.Panel_TVRESVide)
        Me.TP_Reseau.Controls.Add(Me.Panel_Click_Droit_Res_Level1)
        Me.TP_Reseau.Controls.Add(Me.Panel_SeparationTreeView)
        Me.TP_Reseau.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.TP_Reseau.Location = New System.Drawing.Point(4, 14)
        Me.TP_Reseau.Name = "TP_Reseau"
        Me.TP_Reseau.Size = New System.Drawing.Size(1010, 642)
        Me.TP_Reseau.TabIndex = 1
        '
        'Panel_Reseau
        '
        Me.Panel_Reseau.Controls.Add(Me.Panel_GZ_Reseau_Properties)
        Me.Panel_Reseau.Controls.Add(Me.Panel_GZ_Group_Properties)
        Me.Panel_Reseau.Controls.Add(Me.Panel_GZ_Properties)
        Me.Panel_Reseau.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_Reseau.Location = New System.Drawing.Point(281, 0)
        Me.Panel_Reseau.Name = "Panel_Reseau"
        Me.Panel_Reseau.Size = New System.Drawing.Size(729, 642)
        Me.Panel_Reseau.TabIndex = 11
        '
        'Panel_GZ_Properties
        '
        Me.Panel_GZ_Properties.AutoScroll = True
        Me.Panel_GZ_Properties.BackColor = System.Drawing.Color.White
        Me.Panel_GZ_Properties.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_GZ_Properties.Controls.Add(Me.Panel_Reseau_5_Onglets)
        Me.Panel_GZ_Properties.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_GZ_Properties.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Panel_GZ_Properties.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Panel_GZ_Properties.Location = New System.Drawing.Point(0, 102)
        Me.Panel_GZ_Properties.Name = "Panel_GZ_Properties"
        Me.Panel_GZ_Properties.Size = New System.Drawing.Size(729, 540)
        Me.Panel_GZ_Properties.TabIndex = 5
        '
        'Panel_Reseau_5_Onglets
        '
        Me.Panel_Reseau_5_Onglets.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Reseau_5_Onglets.Controls.Add(Me.Panel_Info_Group)
        Me.Panel_Reseau_5_Onglets.Controls.Add(Me.TabControl_GZ_infos_modules)
        Me.Panel_Reseau_5_Onglets.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Reseau_5_Onglets.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Reseau_5_Onglets.Name = "Panel_Reseau_5_Onglets"
        Me.Panel_Reseau_5_Onglets.Size = New System.Drawing.Size(729, 527)
        Me.Panel_Reseau_5_Onglets.TabIndex = 72
        '
        'TabControl_GZ_infos_modules
        '
        Me.TabControl_GZ_infos_modules.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.TabControl_GZ_infos_modules.Controls.Add(Me.TP_GZ_Informations)
        Me.TabControl_GZ_infos_modules.Controls.Add(Me.TP_GZ_Params)
        Me.TabControl_GZ_infos_modules.Controls.Add(Me.TP_GZ_Appairage)
        Me.TabControl_GZ_infos_modules.Controls.Add(Me.TP_GZ_Accessory)
        Me.TabControl_GZ_infos_modules.Controls.Add(Me.TP_GZ_Relais)
        Me.TabControl_GZ_infos_modules.ImageList = Me.ImgListTabModules
        Me.TabControl_GZ_infos_modules.ItemSize = New System.Drawing.Size(55, 45)
        Me.TabControl_GZ_infos_modules.Location = New System.Drawing.Point(-1, -5)
        Me.TabControl_GZ_infos_modules.Name = "TabControl_GZ_infos_modules"
        Me.TabControl_GZ_infos_modules.SelectedIndex = 0
        Me.TabControl_GZ_infos_modules.Size = New System.Drawing.Size(735, 533)
        Me.TabControl_GZ_infos_modules.TabIndex = 71
        '
        'TP_GZ_Informations
        '
        Me.TP_GZ_Informations.BackColor = System.Drawing.Color.White
        Me.TP_GZ_Informations.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TP_GZ_Informations.Controls.Add(Me.L_VFirmw)
        Me.TP_GZ_Informations.Controls.Add(Me.But_Acces_Liste_Cal)
        Me.TP_GZ_Informations.Controls.Add(Me.Panel_Cal_Associe)
        Me.TP_GZ_Informations.Controls.Add(Me.L_TxtStatutGZ)
        Me.TP_GZ_Informations.Controls.Add(Me.But_location_List)
        Me.TP_GZ_Informations.Controls.Add(Me.But_ViewCal)
        Me.TP_GZ_Informations.Controls.Add(Me.L_GZ_PrizType)
        Me.TP_GZ_Informations.Controls.Add(Me.Panel_Titre_Cal_Associe)
        Me.TP_GZ_Informations.Controls.Add(Me.Panel_Titre_Categorie)
        Me.TP_GZ_Informations.Controls.Add(Me.Panel_Select_Localisation)
        Me.TP_GZ_Informations.Controls.Add(Me.Panel_Denomination)
        Me.TP_GZ_Informations.Controls.Add(Me.Panel_Titre_Localisation)
        Me.TP_GZ_Informations.Controls.Add(Me.Panel_Titre_Denomination)
        Me.TP_GZ_Informations.Controls.Add(Me.Panel_Info_Module)
        Me.TP_GZ_Informations.Controls.Add(Me.L_GZ_Type)
        Me.TP_GZ_Informations.Controls.Add(Me.Panel_Categories)
        Me.TP_GZ_Informations.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.TP_GZ_Informations.ImageIndex = 1
        Me.TP_GZ_Informations.Location = New System.Drawing.Point(4, 49)
        Me.TP_GZ_Informations.Name = "TP_GZ_Informations"
        Me.TP_GZ_Informations.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_GZ_Informations.Size = New System.Drawing.Size(727, 480)
        Me.TP_GZ_Informations.TabIndex = 0
        Me.TP_GZ_Informations.Text = "Informations"
        '
        'L_VFirmw
        '
        Me.L_VFirmw.AutoSize = True
        Me.L_VFirmw.Location = New System.Drawing.Point(527, 50)
        Me.L_VFirmw.Name = "L_VFirmw"
        Me.L_VFirmw.Size = New System.Drawing.Size(0, 14)
        Me.L_VFirmw.TabIndex = 84
        '
        'L_TxtStatutGZ
        '
        Me.L_TxtStatutGZ.AutoSize = True
        Me.L_TxtStatutGZ.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_TxtStatutGZ.Location = New System.Drawing.Point(33, 376)
        Me.L_TxtStatutGZ.Name = "L_TxtStatutGZ"
        Me.L_TxtStatutGZ.Size = New System.Drawing.Size(109, 13)
        Me.L_TxtStatutGZ.TabIndex = 79
        Me.L_TxtStatutGZ.Text = "12345678912345678"
        Me.L_TxtStatutGZ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.L_TxtStatutGZ.Visible = False
        '
        'L_GZ_PrizType
        '
        Me.L_GZ_PrizType.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_GZ_PrizType.Location = New System.Drawing.Point(52, 335)
        Me.L_GZ_PrizType.Name = "L_GZ_PrizType"
        Me.L_GZ_PrizType.Size = New System.Drawing.Size(63, 16)
        Me.L_GZ_PrizType.TabIndex = 14
        Me.L_GZ_PrizType.Text = "Multiprise"
        Me.L_GZ_PrizType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.L_GZ_PrizType.Visible = False
        '
        'L_GZ_Type
        '
        Me.L_GZ_Type.BackColor = System.Drawing.Color.Transparent
        Me.L_GZ_Type.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_GZ_Type.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_GZ_Type.Location = New System.Drawing.Point(6, 303)
        Me.L_GZ_Type.Name = "L_GZ_Type"
        Me.L_GZ_Type.Size = New System.Drawing.Size(152, 20)
        Me.L_GZ_Type.TabIndex = 8
        Me.L_GZ_Type.Text = "Etat bugs"
        Me.L_GZ_Type.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_GZ_Type.Visible = False
        '
        'Panel_Categories
        '
        Me.Panel_Categories.Controls.Add(Me.But_Add_Cat3)
        Me.Panel_Categories.Controls.Add(Me.But_Add_Cat2)
        Me.Panel_Categories.Controls.Add(Me.Panel_Select_Categorie3)
        Me.Panel_Categories.Controls.Add(Me.But_Add_Cat1)
        Me.Panel_Categories.Controls.Add(Me.Panel_Select_Categorie2)
        Me.Panel_Categories.Controls.Add(Me.Panel_Select_Categorie1)
        Me.Panel_Categories.Controls.Add(Me.Pic_Liaison_Cat2_3)
        Me.Panel_Categories.Controls.Add(Me.Pic_Liaison_Cat1_2)
        Me.Panel_Categories.Location = New System.Drawing.Point(173, 262)
        Me.Panel_Categories.Name = "Panel_Categories"
        Me.Panel_Categories.Size = New System.Drawing.Size(531, 109)
        Me.Panel_Categories.TabIndex = 64
        '
        'TP_GZ_Params
        '
        Me.TP_GZ_Params.AutoScroll = True
        Me.TP_GZ_Params.BackColor = System.Drawing.Color.White
        Me.TP_GZ_Params.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TP_GZ_Params.Controls.Add(Me.Panel_Config_Triphase)
        Me.TP_GZ_Params.Controls.Add(Me.Check_DRA_Effacement)
        Me.TP_GZ_Params.Controls.Add(Me.L_Commentaire_Genere_Seuil_Alerte)
        Me.TP_GZ_Params.Controls.Add(Me.Check_Alerte_kWh)
        Me.TP_GZ_Params.Controls.Add(Me.But_Forcer_MA_Temp)
        Me.TP_GZ_Params.Controls.Add(Me.Panel_Val_Report2)
        Me.TP_GZ_Params.Controls.Add(Me.Panel_Val_Report1)
        Me.TP_GZ_Params.Controls.Add(Me.Panel_Mode_Fonctionnement)
        Me.TP_GZ_Params.Controls.Add(Me.Panel_Val_Seuil_Depas)
        Me.TP_GZ_Params.Controls.Add(Me.Panel_Titre_Alerte_Conso)
        Me.TP_GZ_Params.Controls.Add(Me.Panel_Select_Report2)
        Me.TP_GZ_Params.Controls.Add(Me.Panel_Select_Report1)
        Me.TP_GZ_Params.Controls.Add(Me.Panel_Titre_Val_Report2)
        Me.TP_GZ_Params.Controls.Add(Me.Panel_Titre_Val_Report1)
        Me.TP_GZ_Params.Controls.Add(Me.Panel_Titre_Mode_Fonctionnement)
        Me.TP_GZ_Params.ImageIndex = 0
        Me.TP_GZ_Params.Location = New System.Drawing.Point(4, 49)
        Me.TP_GZ_Params.Name = "TP_GZ_Params"
        Me.TP_GZ_Params.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_GZ_Params.Size = New System.Drawing.Size(727, 480)
        Me.TP_GZ_Params.TabIndex = 1
        Me.TP_GZ_Params.Text = "Paramètres"
        '
        'Panel_Config_Triphase
        '
        Me.Panel_Config_Triphase.Controls.Add(Me.Panel_GZ_Triphase_Config_Cmd_Relay)
        Me.Panel_Config_Triphase.Controls.Add(Me.Panel_GZ_Triphase_Config_Coil_Type)
        Me.Panel_Config_Triphase.Controls.Add(Me.Panel_GZ_Triphase_Config_Titre)
        Me.Panel_Config_Triphase.Controls.Add(Me.Panel_GZ_Triphase_Config_Phase)
        Me.Panel_Config_Triphase.Location = New System.Drawing.Point(25, 298)
        Me.Panel_Config_Triphase.Name = "Panel_Config_Triphase"
        Me.Panel_Config_Triphase.Size = New System.Drawing.Size(679, 182)
        Me.Panel_Config_Triphase.TabIndex = 88
        '
        'Check_DRA_Effacement
        '
        Me.Check_DRA_Effacement.AutoSize = True
        Me.Check_DRA_Effacement.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Check_DRA_Effacement.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Check_DRA_Effacement.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Check_DRA_Effacement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check_DRA_Effacement.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_DRA_Effacement.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Check_DRA_Effacement.Location = New System.Drawing.Point(559, 262)
        Me.Check_DRA_Effacement.Name = "Check_DRA_Effacement"
        Me.Check_DRA_Effacement.Size = New System.Drawing.Size(38, 18)
        Me.Check_DRA_Effacement.TabIndex = 86
        Me.Check_DRA_Effacement.TabStop = False
        Me.Check_DRA_Effacement.Text = "---"
        Me.Check_DRA_Effacement.UseVisualStyleBackColor = True
        Me.Check_DRA_Effacement.Visible = False
        '
        'L_Commentaire_Genere_Seuil_Alerte
        '
        Me.L_Commentaire_Genere_Seuil_Alerte.BackColor = System.Drawing.Color.Transparent
        Me.L_Commentaire_Genere_Seuil_Alerte.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_Commentaire_Genere_Seuil_Alerte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Commentaire_Genere_Seuil_Alerte.Location = New System.Drawing.Point(27, 280)
        Me.L_Commentaire_Genere_Seuil_Alerte.Name = "L_Commentaire_Genere_Seuil_Alerte"
        Me.L_Commentaire_Genere_Seuil_Alerte.Size = New System.Drawing.Size(531, 20)
        Me.L_Commentaire_Genere_Seuil_Alerte.TabIndex = Cal_HeadW
        Me.L_Commentaire_Genere_Seuil_Alerte.Text = "Génère un seuil d'alerte consultable dans les histogrammes de consommation"
        '
        'Check_Alerte_kWh
        '
        Me.Check_Alerte_kWh.AutoSize = True
        Me.Check_Alerte_kWh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Check_Alerte_kWh.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Check_Alerte_kWh.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Check_Alerte_kWh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check_Alerte_kWh.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Alerte_kWh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Check_Alerte_kWh.Location = New System.Drawing.Point(28, 255)
        Me.Check_Alerte_kWh.Name = "Check_Alerte_kWh"
        Me.Check_Alerte_kWh.Size = New System.Drawing.Size(58, 18)
        Me.Check_Alerte_kWh.TabIndex = 75
        Me.Check_Alerte_kWh.TabStop = False
        Me.Check_Alerte_kWh.Text = "-------"
        Me.Check_Alerte_kWh.UseVisualStyleBackColor = True
        '
        'But_Forcer_MA_Temp
        '
        Me.But_Forcer_MA_Temp.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Forcer_MA_Temp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Forcer_MA_Temp.FlatAppearance.BorderSize = 0
        Me.But_Forcer_MA_Temp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Forcer_MA_Temp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Forcer_MA_Temp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Forcer_MA_Temp.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Forcer_MA_Temp.Location = New System.Drawing.Point(277, 38)
        Me.But_Forcer_MA_Temp.Name = "But_Forcer_MA_Temp"
        Me.But_Forcer_MA_Temp.Size = New System.Drawing.Size(30, 30)
        Me.But_Forcer_MA_Temp.TabIndex = 61
        Me.But_Forcer_MA_Temp.TabStop = False
        Me.But_Forcer_MA_Temp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Forcer_MA_Temp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.But_Forcer_MA_Temp.UseVisualStyleBackColor = False
        '
        'TP_GZ_Appairage
        '
        Me.TP_GZ_Appairage.BackColor = System.Drawing.Color.White
        Me.TP_GZ_Appairage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TP_GZ_Appairage.Controls.Add(Me.L_UnicID)
        Me.TP_GZ_Appairage.Controls.Add(Me.Panel_Doc_App_Esc_Pnl)
        Me.TP_GZ_Appairage.Controls.Add(Me.L_HowToAppair)
        Me.TP_GZ_Appairage.Controls.Add(Me.But_GZ_ReadMac)
        Me.TP_GZ_Appairage.Controls.Add(Me.Panel_Adresse_Mac)
        Me.TP_GZ_Appairage.Controls.Add(Me.Pic_Doc_App_Master_Pic)
        Me.TP_GZ_Appairage.Controls.Add(Me.Panel_Titre_Adresse_Mac)
        Me.TP_GZ_Appairage.ImageIndex = 2
        Me.TP_GZ_Appairage.Location = New System.Drawing.Point(4, 49)
        Me.TP_GZ_Appairage.Name = "TP_GZ_Appairage"
        Me.TP_GZ_Appairage.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_GZ_Appairage.Size = New System.Drawing.Size(727, 480)
        Me.TP_GZ_Appairage.TabIndex = 2
        Me.TP_GZ_Appairage.Text = "Appairage"
        '
        'L_UnicID
        '
        Me.L_UnicID.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_UnicID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.L_UnicID.Location = New System.Drawing.Point(25, 77)
        Me.L_UnicID.Name = "L_UnicID"
        Me.L_UnicID.Size = New System.Drawing.Size(144, 13)
        Me.L_UnicID.TabIndex = 134
        Me.L_UnicID.Text = "Label2"
        Me.L_UnicID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Doc_App_Esc_Pnl
        '
        Me.Panel_Doc_App_Esc_Pnl.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Doc_App_Esc_Pnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Doc_App_Esc_Pnl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_Doc_App_Esc_Pnl.Location = New System.Drawing.Point(25, 97)
        Me.Panel_Doc_App_Esc_Pnl.Name = "Panel_Doc_App_Esc_Pnl"
        Me.Panel_Doc_App_Esc_Pnl.Size = New System.Drawing.Size(683, 328)
        Me.Panel_Doc_App_Esc_Pnl.TabIndex = 85
        '
        'L_HowToAppair
        '
        Me.L_HowToAppair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_HowToAppair.ForeColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_HowToAppair.Location = New System.Drawing.Point(425, 54)
        Me.L_HowToAppair.Name = "L_HowToAppair"
        Me.L_HowToAppair.Size = New System.Drawing.Size(177, 14)
        Me.L_HowToAppair.TabIndex = 84
        Me.L_HowToAppair.Text = "Comment appairer un module ?"
        Me.L_HowToAppair.Visible = False
        '
        'But_GZ_ReadMac
        '
        Me.But_GZ_ReadMac.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_GZ_ReadMac.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_GZ_ReadMac.FlatAppearance.BorderSize = 0
        Me.But_GZ_ReadMac.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_GZ_ReadMac.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_GZ_ReadMac.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_GZ_ReadMac.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_GZ_ReadMac.ForeColor = System.Drawing.Color.White
        Me.But_GZ_ReadMac.Location = New System.Drawing.Point(175, 43)
        Me.But_GZ_ReadMac.Name = "But_GZ_ReadMac"
        Me.But_GZ_ReadMac.Size = New System.Drawing.Size(131, 30)
        Me.But_GZ_ReadMac.TabIndex = 57
        Me.But_GZ_ReadMac.TabStop = False
        Me.But_GZ_ReadMac.Text = "Appairer un module"
        Me.But_GZ_ReadMac.UseVisualStyleBackColor = False
        '
        'TP_GZ_Accessory
        '
        Me.TP_GZ_Accessory.BackColor = System.Drawing.Color.White
        Me.TP_GZ_Accessory.Controls.Add(Me.Panel_Accessory)
        Me.TP_GZ_Accessory.Controls.Add(Me.L_infos_accessory)
        Me.TP_GZ_Accessory.Controls.Add(Me.But_Manage_Accessories)
        Me.TP_GZ_Accessory.Location = New System.Drawing.Point(4, 49)
        Me.TP_GZ_Accessory.Name = "TP_GZ_Accessory"
        Me.TP_GZ_Accessory.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_GZ_Accessory.Size = New System.Drawing.Size(727, 480)
        Me.TP_GZ_Accessory.TabIndex = 5
        Me.TP_GZ_Accessory.Text = "Accessoires"
        '
        'Panel_Accessory
        '
        Me.Panel_Accessory.Controls.Add(Me.Panel_RF_Buttons)
        Me.Panel_Accessory.Controls.Add(Me.Panel_RF_Temperature)
        Me.Panel_Accessory.Controls.Add(Me.Pic_Info_dispo_Accessoires)
        Me.Panel_Accessory.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Panel_Accessory.Location = New System.Drawing.Point(8, 31)
        Me.Panel_Accessory.Name = "Panel_Accessory"
        Me.Panel_Accessory.Size = New System.Drawing.Size(712, 428)
        Me.Panel_Accessory.TabIndex = 102
        '
        'Panel_RF_Buttons
        '
        Me.Panel_RF_Buttons.Controls.Add(Me.Panel_Titre_BPRF)
        Me.Panel_RF_Buttons.Controls.Add(Me.Panel_FlowLayout1)
        Me.Panel_RF_Buttons.Controls.Add(Me.L_Accessory_Button_Config)
        Me.Panel_RF_Buttons.Controls.Add(Me.Panel_Mode_FCT_Bouton)
        Me.Panel_RF_Buttons.Location = New System.Drawing.Point(3, 3)
        Me.Panel_RF_Buttons.Name = "Panel_RF_Buttons"
        Me.Panel_RF_Buttons.Size = New System.Drawing.Size(702, 228)
        Me.Panel_RF_Buttons.TabIndex = 114
        '
        'Panel_FlowLayout1
        '
        Me.Panel_FlowLayout1.BackColor = System.Drawing.Color.White
        Me.Panel_FlowLayout1.Controls.Add(Me.Panel_RF_But1)
        Me.Panel_FlowLayout1.Controls.Add(Me.Panel_RF_But2)
        Me.Panel_FlowLayout1.Controls.Add(Me.Panel_RF_But3)
        Me.Panel_FlowLayout1.Controls.Add(Me.Panel_RF_But4)
        Me.Panel_FlowLayout1.Controls.Add(Me.Panel_RF_But5)
        Me.Panel_FlowLayout1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Panel_FlowLayout1.Location = New System.Drawing.Point(12, 39)
        Me.Panel_FlowLayout1.Name = "Panel_FlowLayout1"
        Me.Panel_FlowLayout1.Size = New System.Drawing.Size(346, 180)
        Me.Panel_FlowLayout1.TabIndex = 113
        '
        'L_Accessory_Button_Config
        '
        Me.L_Accessory_Button_Config.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Accessory_Button_Config.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Accessory_Button_Config.Location = New System.Drawing.Point(365, 46)
        Me.L_Accessory_Button_Config.Name = "L_Accessory_Button_Config"
        Me.L_Accessory_Button_Config.Size = New System.Drawing.Size(334, 20)
        Me.L_Accessory_Button_Config.TabIndex = 108
        Me.L_Accessory_Button_Config.Text = "Action bouton ON sur appui supérieur à 2 sec  :"
        Me.L_Accessory_Button_Config.Visible = False
        '
        'Panel_RF_Temperature
        '
        Me.Panel_RF_Temperature.Controls.Add(Me.Panel_RF_Temperature_Cfg)
        Me.Panel_RF_Temperature.Controls.Add(Me.Panel_Titre_CTRF)
        Me.Panel_RF_Temperature.Controls.Add(Me.Panel_RF_CT_Select)
        Me.Panel_RF_Temperature.Location = New System.Drawing.Point(3, 237)
        Me.Panel_RF_Temperature.Name = "Panel_RF_Temperature"
        Me.Panel_RF_Temperature.Size = New System.Drawing.Size(702, 169)
        Me.Panel_RF_Temperature.TabIndex = 115
        '
        'Panel_RF_Temperature_Cfg
        '
        Me.Panel_RF_Temperature_Cfg.Controls.Add(Me.Panel_Action_T_Haute)
        Me.Panel_RF_Temperature_Cfg.Controls.Add(Me.Panel_Action_T_Basse)
        Me.Panel_RF_Temperature_Cfg.Controls.Add(Me.Panel_RF_Temp_Lo)
        Me.Panel_RF_Temperature_Cfg.Controls.Add(Me.L_Accessory_Temp_Low_Config)
        Me.Panel_RF_Temperature_Cfg.Controls.Add(Me.Panel_RF_Temp_Hi)
        Me.Panel_RF_Temperature_Cfg.Controls.Add(Me.L_Accessory_Temp_High_Config)
        Me.Panel_RF_Temperature_Cfg.Location = New System.Drawing.Point(9, 76)
        Me.Panel_RF_Temperature_Cfg.Name = "Panel_RF_Temperature_Cfg"
        Me.Panel_RF_Temperature_Cfg.Size = New System.Drawing.Size(674, 83)
        Me.Panel_RF_Temperature_Cfg.TabIndex = 113
        '
        'L_Accessory_Temp_Low_Config
        '
        Me.L_Accessory_Temp_Low_Config.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Accessory_Temp_Low_Config.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Accessory_Temp_Low_Config.Location = New System.Drawing.Point(6, 53)
        Me.L_Accessory_Temp_Low_Config.Name = "L_Accessory_Temp_Low_Config"
        Me.L_Accessory_Temp_Low_Config.Size = New System.Drawing.Size(241, 20)
        Me.L_Accessory_Temp_Low_Config.TabIndex = 112
        Me.L_Accessory_Temp_Low_Config.Text = "Limite température basse :"
        Me.L_Accessory_Temp_Low_Config.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_Accessory_Temp_High_Config
        '
        Me.L_Accessory_Temp_High_Config.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Accessory_Temp_High_Config.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Accessory_Temp_High_Config.Location = New System.Drawing.Point(6, 12)
        Me.L_Accessory_Temp_High_Config.Name = "L_Accessory_Temp_High_Config"
        Me.L_Accessory_Temp_High_Config.Size = New System.Drawing.Size(241, 20)
        Me.L_Accessory_Temp_High_Config.TabIndex = 111
        Me.L_Accessory_Temp_High_Config.Text = "Limite température haute :"
        Me.L_Accessory_Temp_High_Config.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_infos_accessory
        '
        Me.L_infos_accessory.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_infos_accessory.ForeColor = System.Drawing.Color.Red
        Me.L_infos_accessory.Location = New System.Drawing.Point(6, 3)
        Me.L_infos_accessory.Name = "L_infos_accessory"
        Me.L_infos_accessory.Size = New System.Drawing.Size(532, 13)
        Me.L_infos_accessory.TabIndex = 100
        Me.L_infos_accessory.Text = "Label16"
        Me.L_infos_accessory.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TP_GZ_Relais
        '
        Me.TP_GZ_Relais.BackColor = System.Drawing.Color.White
        Me.TP_GZ_Relais.Controls.Add(Me.Pic_Art_Relais)
        Me.TP_GZ_Relais.Controls.Add(Me.But_SearchRelais)
        Me.TP_GZ_Relais.Controls.Add(Me.L_GZRelais1RF)
        Me.TP_GZ_Relais.Controls.Add(Me.L_GZRelais2RF)
        Me.TP_GZ_Relais.Controls.Add(Me.Panel_BlocRelaisRadio2)
        Me.TP_GZ_Relais.Controls.Add(Me.Panel_BlocRelaisRadio1)
        Me.TP_GZ_Relais.Controls.Add(Me.Panel_BlocTitreRelaisRadio)
        Me.TP_GZ_Relais.ImageIndex = 4
        Me.TP_GZ_Relais.Location = New System.Drawing.Point(4, 49)
        Me.TP_GZ_Relais.Name = "TP_GZ_Relais"
        Me.TP_GZ_Relais.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_GZ_Relais.Size = New System.Drawing.Size(727, 480)
        Me.TP_GZ_Relais.TabIndex = 4
        Me.TP_GZ_Relais.Text = "Pièces jointes"
        '
        'But_SearchRelais
        '
        Me.But_SearchRelais.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_SearchRelais.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_SearchRelais.FlatAppearance.BorderSize = 0
        Me.But_SearchRelais.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_SearchRelais.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_SearchRelais.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_SearchRelais.ForeColor = System.Drawing.Color.White
        Me.But_SearchRelais.Location = New System.Drawing.Point(25, 107)
        Me.But_SearchRelais.Name = "But_SearchRelais"
        Me.But_SearchRelais.Size = New System.Drawing.Size(251, 30)
        Me.But_SearchRelais.TabIndex = 70
        Me.But_SearchRelais.Text = "Rechercher automatiquement"
        Me.But_SearchRelais.UseVisualStyleBackColor = False
        '
        'L_GZRelais1RF
        '
        Me.L_GZRelais1RF.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_GZRelais1RF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_GZRelais1RF.Location = New System.Drawing.Point(22, 51)
        Me.L_GZRelais1RF.Name = "L_GZRelais1RF"
        Me.L_GZRelais1RF.Size = New System.Drawing.Size(100, 16)
        Me.L_GZRelais1RF.TabIndex = 68
        Me.L_GZRelais1RF.Text = "Relai 1 :"
        Me.L_GZRelais1RF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_GZRelais2RF
        '
        Me.L_GZRelais2RF.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_GZRelais2RF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_GZRelais2RF.Location = New System.Drawing.Point(285, 52)
        Me.L_GZRelais2RF.Name = "L_GZRelais2RF"
        Me.L_GZRelais2RF.Size = New System.Drawing.Size(102, 16)
        Me.L_GZRelais2RF.TabIndex = 69
        Me.L_GZRelais2RF.Text = "Relai 2 :"
        Me.L_GZRelais2RF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImgListTabModules
        '
        Me.ImgListTabModules.ImageStream = CType(resources.GetObject("ImgListTabModules.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgListTabModules.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgListTabModules.Images.SetKeyName(0, "p_av_tab_40x40.png")
        Me.ImgListTabModules.Images.SetKeyName(1, "p_mod_tab_40x40.png")
        Me.ImgListTabModules.Images.SetKeyName(2, "p_radio_40x40.png")
        Me.ImgListTabModules.Images.SetKeyName(3, "p_stat_tab_40x40.png")
        Me.ImgListTabModules.Images.SetKeyName(4, "p_trom_tab_40x40.png")
        '
        'Panel_TVRESVide
        '
        Me.Panel_TVRESVide.BackColor = System.Drawing.Color.White
        Me.Panel_TVRESVide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_TVRESVide.Controls.Add(Me.But_OpenPDFRéseau)
        Me.Panel_TVRESVide.Location = New System.Drawing.Point(277, 5)
        Me.Panel_TVRESVide.Name = "Panel_TVRESVide"
        Me.Panel_TVRESVide.Size = New System.Drawing.Size(10, 10)
        Me.Panel_TVRESVide.TabIndex = 12
        Me.Panel_TVRESVide.Visible = False
        '
        'But_OpenPDFRéseau
        '
        Me.But_OpenPDFRéseau.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_OpenPDFRéseau.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_OpenPDFRéseau.FlatAppearance.BorderSize = 0
        Me.But_OpenPDFRéseau.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_OpenPDFRéseau.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_OpenPDFRéseau.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_OpenPDFRéseau.ForeColor = System.Drawing.Color.White
        Me.But_OpenPDFRéseau.Location = New System.Drawing.Point(219, 259)
        Me.But_OpenPDFRéseau.Name = "But_OpenPDFRéseau"
        Me.But_OpenPDFRéseau.Size = New System.Drawing.Size(274, 50)
        Me.But_OpenPDFRéseau.TabIndex = 0
        Me.But_OpenPDFRéseau.Text = "Guide d'utilisation"
        Me.But_OpenPDFRéseau.UseVisualStyleBackColor = False
        '
        'Panel_Click_Droit_Res_Level1
        '
        Me.Panel_Click_Droit_Res_Level1.Controls.Add(Me.Panel_Click_Droit_Res_Level2)
        Me.Panel_Click_Droit_Res_Level1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_Click_Droit_Res_Level1.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Click_Droit_Res_Level1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_Click_Droit_Res_Level1.Name = "Panel_Click_Droit_Res_Level1"
        Me.Panel_Click_Droit_Res_Level1.Size = New System.Drawing.Size(260, 642)
        Me.Panel_Click_Droit_Res_Level1.TabIndex = 0
        '
        'Panel_Click_Droit_Res_Level2
        '
        Me.Panel_Click_Droit_Res_Level2.Controls.Add(Me.Panel_Click_Droit_Res_Level3)
        Me.Panel_Click_Droit_Res_Level2.Controls.Add(Me.Panel_Classement_TV)
        Me.Panel_Click_Droit_Res_Level2.Controls.Add(Me.Panel_GZ_Buttons)
        Me.Panel_Click_Droit_Res_Level2.Controls.Add(Me.TV_Reseau)
        Me.Panel_Click_Droit_Res_Level2.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Click_Droit_Res_Level2.Name = "Panel_Click_Droit_Res_Level2"
        Me.Panel_Click_Droit_Res_Level2.Size = New System.Drawing.Size(260, 640)
        Me.Panel_Click_Droit_Res_Level2.TabIndex = 10
        '
        'Panel_Click_Droit_Res_Level3
        '
        Me.Panel_Click_Droit_Res_Level3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.Panel_Click_Droit_Res_Level3.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.But_Res_Prefs_group_menu)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.Panel_Annul_Click_Droit_Reseau)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.Pic_Rect_Separateur_Noir_TV6)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.But_Exp_Inf_res)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.Pic_Rect_Separateur_NoirTV5)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.Pic_Rect_Separateur_NoirTV4)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.Pic_Rect_Separateur_Noir_TV3)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.Pic_Rect_Separateur_Noir_TV2)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.Pic_Rect_Separateur_NoirTV1)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.But_AssocierCalTVRes)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.But_Renommer)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.But_Sup_Module)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.But_Aff_Prop_Mod)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.But_Sup_Localisation)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.But_Sync_Clef_USB)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.But_Sync_USB)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.But_Sync_Res)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.But_Sup_Groupe)
        Me.Panel_Click_Droit_Res_Level3.Controls.Add(Me.But_Sup_Reseau)
        Me.Panel_Click_Droit_Res_Level3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Panel_Click_Droit_Res_Level3.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Click_Droit_Res_Level3.Name = "Panel_Click_Droit_Res_Level3"
        Me.Panel_Click_Droit_Res_Level3.Size = New System.Drawing.Size(260, 598)
        Me.Panel_Click_Droit_Res_Level3.TabIndex = 22
        Me.Panel_Click_Droit_Res_Level3.Visible = False
        '
        'Panel_Annul_Click_Droit_Reseau
        '
        Me.Panel_Annul_Click_Droit_Reseau.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel_Annul_Click_Droit_Reseau.Controls.Add(Me.But_ClosePanelClicDroitReseaux)
        Me.Panel_Annul_Click_Droit_Reseau.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Annul_Click_Droit_Reseau.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Annul_Click_Droit_Reseau.Name = "Panel_Annul_Click_Droit_Reseau"
        Me.Panel_Annul_Click_Droit_Reseau.Size = New System.Drawing.Size(260, 28)
        Me.Panel_Annul_Click_Droit_Reseau.TabIndex = 98
        '
        'Panel_Classement_TV
        '
        Me.Panel_Classement_TV.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel_Classement_TV.Controls.Add(Me.But_TVRes_Down)
        Me.Panel_Classement_TV.Controls.Add(Me.But_TVRes_Up)
        Me.Panel_Classement_TV.Controls.Add(Me.But_TVRes_Moins)
        Me.Panel_Classement_TV.Controls.Add(Me.But_TVRes_Plus)
        Me.Panel_Classement_TV.Controls.Add(Me.L_Info_GZ)
        Me.Panel_Classement_TV.Location = New System.Drawing.Point(1, 617)
        Me.Panel_Classement_TV.Name = "Panel_Classement_TV"
        Me.Panel_Classement_TV.Size = New System.Drawing.Size(260, 23)
        Me.Panel_Classement_TV.TabIndex = 7
        '
        'L_Info_GZ
        '
        Me.L_Info_GZ.AutoEllipsis = True
        Me.L_Info_GZ.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Info_GZ.ForeColor = System.Drawing.Color.White
        Me.L_Info_GZ.Location = New System.Drawing.Point(1, 3)
        Me.L_Info_GZ.Name = "L_Info_GZ"
        Me.L_Info_GZ.Size = New System.Drawing.Size(208, 15)
        Me.L_Info_GZ.TabIndex = 0
        '
        'Panel_GZ_Buttons
        '
        Me.Panel_GZ_Buttons.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel_GZ_Buttons.Controls.Add(Me.But_Add_Priz)
        Me.Panel_GZ_Buttons.Controls.Add(Me.But_Add_GZ_Group)
        Me.Panel_GZ_Buttons.Controls.Add(Me.But_Add_Reseau)
        Me.Panel_GZ_Buttons.Location = New System.Drawing.Point(0, 0)
        Me.Panel_GZ_Buttons.Name = "Panel_GZ_Buttons"
        Me.Panel_GZ_Buttons.Size = New System.Drawing.Size(260, 30)
        Me.Panel_GZ_Buttons.TabIndex = 3
        '
        'TV_Reseau
        '
        Me.TV_Reseau.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TV_Reseau.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TV_Reseau.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.TV_Reseau.HideSelection = False
        Me.TV_Reseau.ImageIndex = 0
        Me.TV_Reseau.ImageList = Me.ImageList_Picto16x16
        Me.TV_Reseau.Indent = 10
        Me.TV_Reseau.ItemHeight = 24
        Me.TV_Reseau.LineColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.TV_Reseau.Location = New System.Drawing.Point(0, 30)
        Me.TV_Reseau.Name = "TV_Reseau"
        Me.TV_Reseau.SelectedImageIndex = 0
        Me.TV_Reseau.Size = New System.Drawing.Size(260, 590)
        Me.TV_Reseau.TabIndex = 0
        '
        'ImageList_Picto16x16
        '
        Me.ImageList_Picto16x16.ImageStream = CType(resources.GetObject("ImageList_Picto16x16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Picto16x16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Picto16x16.Images.SetKeyName(0, "r_v.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(1, "g_v.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(2, "m_v.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(3, "e_v.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(4, "l_v.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(5, "c_v.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(6, "Priz_SlaveExt.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(7, "table.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(8, "table.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(9, "table.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(10, "r_r.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(11, "g_r.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(12, "m_r.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(13, "e_r.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(14, "l_r.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(15, "calender-72_Req.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(16, "Priz_Slave_Ext_Req.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(17, "c_o.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(18, "c_r.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(19, "table.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(20, "m_r.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(21, "e_r.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(22, "Priz_Slave_Ext_Err.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(23, "r_r.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(24, "g_r.png")
        Me.ImageList_Picto16x16.Images.SetKeyName(25, "l_r.png")
    End Sub

End Class
