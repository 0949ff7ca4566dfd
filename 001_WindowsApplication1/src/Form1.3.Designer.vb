Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'Panel_USB_Collect
        '
        Me.Panel_USB_Collect.Location = New System.Drawing.Point(6, 58)
        Me.Panel_USB_Collect.Name = "Panel_USB_Collect"
        Me.Panel_USB_Collect.Size = New System.Drawing.Size(193, 34)
        Me.Panel_USB_Collect.TabIndex = 15
        Me.Panel_USB_Collect.Visible = False
        '
        'Panel_Developper_P_M
        '
        Me.Panel_Developper_P_M.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel_Developper_P_M.Controls.Add(Me.L_Consos_NbGZ)
        Me.Panel_Developper_P_M.Controls.Add(Me.But_TVConso_Plus)
        Me.Panel_Developper_P_M.Controls.Add(Me.But_TVConso_Moins)
        Me.Panel_Developper_P_M.Controls.Add(Me.L_Info_Conso)
        Me.Panel_Developper_P_M.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Developper_P_M.Location = New System.Drawing.Point(0, 285)
        Me.Panel_Developper_P_M.Name = "Panel_Developper_P_M"
        Me.Panel_Developper_P_M.Size = New System.Drawing.Size(205, 25)
        Me.Panel_Developper_P_M.TabIndex = 3
        '
        'L_Consos_NbGZ
        '
        Me.L_Consos_NbGZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Consos_NbGZ.Font = New System.Drawing.Font("Arial", 7.0!)
        Me.L_Consos_NbGZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_Consos_NbGZ.Location = New System.Drawing.Point(1, 0)
        Me.L_Consos_NbGZ.Name = "L_Consos_NbGZ"
        Me.L_Consos_NbGZ.Size = New System.Drawing.Size(158, 26)
        Me.L_Consos_NbGZ.TabIndex = 0
        Me.L_Consos_NbGZ.Text = "100 module(s) sélectionné(s)"
        Me.L_Consos_NbGZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Info_Conso
        '
        Me.L_Info_Conso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.L_Info_Conso.AutoEllipsis = True
        Me.L_Info_Conso.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Info_Conso.Location = New System.Drawing.Point(1, 5)
        Me.L_Info_Conso.Name = "L_Info_Conso"
        Me.L_Info_Conso.Size = New System.Drawing.Size(200, 15)
        Me.L_Info_Conso.TabIndex = 0
        '
        'TV_GZ_Conso
        '
        Me.TV_GZ_Conso.AllowDrop = True
        Me.TV_GZ_Conso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TV_GZ_Conso.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TV_GZ_Conso.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TV_GZ_Conso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.TV_GZ_Conso.HideSelection = False
        Me.TV_GZ_Conso.ImageIndex = 0
        Me.TV_GZ_Conso.ImageList = Me.ImageList_Picto16x16
        Me.TV_GZ_Conso.Indent = 6
        Me.TV_GZ_Conso.ItemHeight = 24
        Me.TV_GZ_Conso.LineColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.TV_GZ_Conso.Location = New System.Drawing.Point(0, 0)
        Me.TV_GZ_Conso.Name = "TV_GZ_Conso"
        Me.TV_GZ_Conso.SelectedImageIndex = 0
        Me.TV_GZ_Conso.Size = New System.Drawing.Size(206, 283)
        Me.TV_GZ_Conso.TabIndex = 2
        '
        'Panel_Filtres
        '
        Me.Panel_Filtres.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Filtres.Controls.Add(Me.Check_Conso_Categories)
        Me.Panel_Filtres.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filtres.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_Filtres.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Filtres.Name = "Panel_Filtres"
        Me.Panel_Filtres.Size = New System.Drawing.Size(205, 26)
        Me.Panel_Filtres.TabIndex = 24
        '
        'Check_Conso_Categories
        '
        Me.Check_Conso_Categories.AutoSize = True
        Me.Check_Conso_Categories.Dock = System.Windows.Forms.DockStyle.Right
        Me.Check_Conso_Categories.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Conso_Categories.ForeColor = System.Drawing.Color.White
        Me.Check_Conso_Categories.Location = New System.Drawing.Point(118, 0)
        Me.Check_Conso_Categories.Name = "Check_Conso_Categories"
        Me.Check_Conso_Categories.Size = New System.Drawing.Size(87, 26)
        Me.Check_Conso_Categories.TabIndex = 0
        Me.Check_Conso_Categories.TabStop = False
        Me.Check_Conso_Categories.Text = "CheckBox1"
        Me.Check_Conso_Categories.UseVisualStyleBackColor = True
        '
        'TV_Categories
        '
        Me.TV_Categories.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TV_Categories.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TV_Categories.CheckBoxes = True
        Me.TV_Categories.ContextMenuStrip = Me.Menu_Actions_Categories
        Me.TV_Categories.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TV_Categories.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.TV_Categories.HideSelection = False
        Me.TV_Categories.ItemHeight = 18
        Me.TV_Categories.LineColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.TV_Categories.Location = New System.Drawing.Point(-1, 26)
        Me.TV_Categories.Name = "TV_Categories"
        Me.TV_Categories.Size = New System.Drawing.Size(206, 298)
        Me.TV_Categories.TabIndex = 22
        '
        'Menu_Actions_Categories
        '
        Me.Menu_Actions_Categories.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menu_Actions_Categories.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripSeparator9, Me.CocherToutLeGroupeToolStripMenuItem, Me.DécocherToutLeGroupeToolStripMenuItem})
        Me.Menu_Actions_Categories.Name = "Menu_Actions_Categories"
        Me.Menu_Actions_Categories.Size = New System.Drawing.Size(207, 114)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(203, 6)
        '
        'Panel_ConsoComparateur
        '
        Me.Panel_ConsoComparateur.BackColor = System.Drawing.Color.Transparent
        Me.Panel_ConsoComparateur.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_ConsoComparateur.Controls.Add(Me.Panel_Comparateur1)
        Me.Panel_ConsoComparateur.Controls.Add(Me.Panel_Bandeau_Vert_Ext_Droite)
        Me.Panel_ConsoComparateur.Location = New System.Drawing.Point(220, 0)
        Me.Panel_ConsoComparateur.Name = "Panel_ConsoComparateur"
        Me.Panel_ConsoComparateur.Size = New System.Drawing.Size(566, 641)
        Me.Panel_ConsoComparateur.TabIndex = 19
        '
        'Panel_Comparateur1
        '
        Me.Panel_Comparateur1.Controls.Add(Me.Panel_Pic_Conso)
        Me.Panel_Comparateur1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Comparateur1.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Comparateur1.Name = "Panel_Comparateur1"
        Me.Panel_Comparateur1.Size = New System.Drawing.Size(566, 641)
        Me.Panel_Comparateur1.TabIndex = 13
        '
        'Panel_Pic_Conso
        '
        Me.Panel_Pic_Conso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_Pic_Conso.AutoScroll = True
        Me.Panel_Pic_Conso.Controls.Add(Me.L_Ech30J_unit)
        Me.Panel_Pic_Conso.Controls.Add(Me.L_Ech30J_50pc)
        Me.Panel_Pic_Conso.Controls.Add(Me.L_Ech30J_100pc)
        Me.Panel_Pic_Conso.Controls.Add(Me.Pic_Fly_Conso)
        Me.Panel_Pic_Conso.Controls.Add(Me.P_Fly_Conso)
        Me.Panel_Pic_Conso.Controls.Add(Me.Panel_Comparateur)
        Me.Panel_Pic_Conso.Controls.Add(Me.Panel_Bandeau_Titre_Conso)
        Me.Panel_Pic_Conso.Controls.Add(Me.Pic_Consos_40_Days)
        Me.Panel_Pic_Conso.Controls.Add(Me.HScrollBar_Consos)
        Me.Panel_Pic_Conso.Controls.Add(Me.Pic_Conso_Courbe)
        Me.Panel_Pic_Conso.Controls.Add(Me.Pic_Watt_Echelle)
        Me.Panel_Pic_Conso.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_Pic_Conso.Location = New System.Drawing.Point(1, 1)
        Me.Panel_Pic_Conso.Name = "Panel_Pic_Conso"
        Me.Panel_Pic_Conso.Size = New System.Drawing.Size(568, 637)
        Me.Panel_Pic_Conso.TabIndex = 6
        '
        'L_Ech30J_unit
        '
        Me.L_Ech30J_unit.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Ech30J_unit.Location = New System.Drawing.Point(0, 363)
        Me.L_Ech30J_unit.Name = "L_Ech30J_unit"
        Me.L_Ech30J_unit.Size = New System.Drawing.Size(35, 10)
        Me.L_Ech30J_unit.TabIndex = 66
        Me.L_Ech30J_unit.Text = "KWH"
        '
        'L_Ech30J_50pc
        '
        Me.L_Ech30J_50pc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Ech30J_50pc.Location = New System.Drawing.Point(0, 397)
        Me.L_Ech30J_50pc.Name = "L_Ech30J_50pc"
        Me.L_Ech30J_50pc.Size = New System.Drawing.Size(34, 13)
        Me.L_Ech30J_50pc.TabIndex = 65
        Me.L_Ech30J_50pc.Text = "20000"
        Me.L_Ech30J_50pc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_Ech30J_100pc
        '
        Me.L_Ech30J_100pc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Ech30J_100pc.Location = New System.Drawing.Point(0, 373)
        Me.L_Ech30J_100pc.Name = "L_Ech30J_100pc"
        Me.L_Ech30J_100pc.Size = New System.Drawing.Size(34, 13)
        Me.L_Ech30J_100pc.TabIndex = 64
        Me.L_Ech30J_100pc.Text = "20000"
        Me.L_Ech30J_100pc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Fly_Conso
        '
        Me.P_Fly_Conso.Controls.Add(Me.L_Fly3)
        Me.P_Fly_Conso.Controls.Add(Me.L_Fly2)
        Me.P_Fly_Conso.Controls.Add(Me.L_Fly1)
        Me.P_Fly_Conso.Location = New System.Drawing.Point(243, 321)
        Me.P_Fly_Conso.Name = "P_Fly_Conso"
        Me.P_Fly_Conso.Size = New System.Drawing.Size(152, 56)
        Me.P_Fly_Conso.TabIndex = 62
        Me.P_Fly_Conso.Visible = False
        '
        'L_Fly3
        '
        Me.L_Fly3.BackColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.L_Fly3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Fly3.ForeColor = System.Drawing.Color.White
        Me.L_Fly3.Location = New System.Drawing.Point(1, 37)
        Me.L_Fly3.Name = "L_Fly3"
        Me.L_Fly3.Size = New System.Drawing.Size(150, 18)
        Me.L_Fly3.TabIndex = 2
        Me.L_Fly3.Text = "0.00 kW"
        Me.L_Fly3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'L_Fly2
        '
        Me.L_Fly2.BackColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.L_Fly2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Fly2.ForeColor = System.Drawing.Color.White
        Me.L_Fly2.Location = New System.Drawing.Point(1, 19)
        Me.L_Fly2.Name = "L_Fly2"
        Me.L_Fly2.Size = New System.Drawing.Size(150, 18)
        Me.L_Fly2.TabIndex = 1
        Me.L_Fly2.Text = "0.00 kW"
        Me.L_Fly2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'L_Fly1
        '
        Me.L_Fly1.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(29, Byte), Integer))
        Me.L_Fly1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Fly1.ForeColor = System.Drawing.Color.White
        Me.L_Fly1.Location = New System.Drawing.Point(1, 1)
        Me.L_Fly1.Name = "L_Fly1"
        Me.L_Fly1.Size = New System.Drawing.Size(150, 18)
        Me.L_Fly1.TabIndex = 0
        Me.L_Fly1.Text = "0.00 kW"
        Me.L_Fly1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'HScrollBar_Consos
        '
        Me.HScrollBar_Consos.LargeChange = 7
        Me.HScrollBar_Consos.Location = New System.Drawing.Point(34, 455)
        Me.HScrollBar_Consos.Maximum = 959
        Me.HScrollBar_Consos.Name = "HScrollBar_Consos"
        Me.HScrollBar_Consos.Size = New System.Drawing.Size(530, 15)
        Me.HScrollBar_Consos.TabIndex = 6
        '
        'TP_Prefs
        '
        Me.TP_Prefs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TP_Prefs.Controls.Add(Me.Panel_Parametres_Generaux)
        Me.TP_Prefs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.TP_Prefs.Location = New System.Drawing.Point(4, 14)
        Me.TP_Prefs.Name = "TP_Prefs"
        Me.TP_Prefs.Size = New System.Drawing.Size(1010, 642)
        Me.TP_Prefs.TabIndex = 6
        Me.TP_Prefs.UseVisualStyleBackColor = True
        '
        'Panel_Parametres_Generaux
        '
        Me.Panel_Parametres_Generaux.Controls.Add(Me.Panel_Bandeau_Param)
        Me.Panel_Parametres_Generaux.Controls.Add(Me.TabControl_ParamAll)
        Me.Panel_Parametres_Generaux.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Parametres_Generaux.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Parametres_Generaux.Name = "Panel_Parametres_Generaux"
        Me.Panel_Parametres_Generaux.Size = New System.Drawing.Size(1010, 642)
        Me.Panel_Parametres_Generaux.TabIndex = 1
        '
        'TabControl_ParamAll
        '
        Me.TabControl_ParamAll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl_ParamAll.Controls.Add(Me.TP_ParamGlobaux)
        Me.TabControl_ParamAll.Controls.Add(Me.TP_Personnalisation)
        Me.TabControl_ParamAll.Controls.Add(Me.TP_ParamConsommations)
        Me.TabControl_ParamAll.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.TabControl_ParamAll.ImageList = Me.ImgListTabModules
        Me.TabControl_ParamAll.Location = New System.Drawing.Point(-1, 4)
        Me.TabControl_ParamAll.Name = "TabControl_ParamAll"
        Me.TabControl_ParamAll.SelectedIndex = 0
        Me.TabControl_ParamAll.Size = New System.Drawing.Size(1015, 641)
        Me.TabControl_ParamAll.TabIndex = 0
        '
        'TP_Aide
        '
        Me.TP_Aide.Controls.Add(Me.Panel_BoiteAOutils)
        Me.TP_Aide.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.TP_Aide.Location = New System.Drawing.Point(4, 14)
        Me.TP_Aide.Name = "TP_Aide"
        Me.TP_Aide.Size = New System.Drawing.Size(1010, 642)
        Me.TP_Aide.TabIndex = 7
        Me.TP_Aide.UseVisualStyleBackColor = True
        '
        'Panel_BoiteAOutils
        '
        Me.Panel_BoiteAOutils.AutoScroll = True
        Me.Panel_BoiteAOutils.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_BoiteAOutils.Controls.Add(Me.Panel_Ame)
        Me.Panel_BoiteAOutils.Controls.Add(Me.Panel_Trait_Base_Doc)
        Me.Panel_BoiteAOutils.Controls.Add(Me.Panel_Bug)
        Me.Panel_BoiteAOutils.Controls.Add(Me.Panel_QS)
        Me.Panel_BoiteAOutils.Controls.Add(Me.L_Titre_Base_Documentaire)
        Me.Panel_BoiteAOutils.Controls.Add(Me.Panel_Pub_gamme)
        Me.Panel_BoiteAOutils.Controls.Add(Me.Panel_Pub_garanties)
        Me.Panel_BoiteAOutils.Controls.Add(Me.Panel_Base_Doc)
        Me.Panel_BoiteAOutils.Controls.Add(Me.L_Txtversion1)
        Me.Panel_BoiteAOutils.Controls.Add(Me.Pic_Bversion)
        Me.Panel_BoiteAOutils.Controls.Add(Me.L_Version)
        Me.Panel_BoiteAOutils.Controls.Add(Me.Pic_Up_Bar_Right)
        Me.Panel_BoiteAOutils.Controls.Add(Me.Pic_Aide)
        Me.Panel_BoiteAOutils.Controls.Add(Me.Pic_Up_Bar_Left)
        Me.Panel_BoiteAOutils.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_BoiteAOutils.Location = New System.Drawing.Point(0, 0)
        Me.Panel_BoiteAOutils.Name = "Panel_BoiteAOutils"
        Me.Panel_BoiteAOutils.Size = New System.Drawing.Size(1010, 642)
        Me.Panel_BoiteAOutils.TabIndex = 2
        '
        'Panel_Ame
        '
        Me.Panel_Ame.Controls.Add(Me.L_suggerer_une_amelioration)
        Me.Panel_Ame.Controls.Add(Me.Pic_Amelioration)
        Me.Panel_Ame.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_Ame.Location = New System.Drawing.Point(631, 23)
        Me.Panel_Ame.Name = "Panel_Ame"
        Me.Panel_Ame.Size = New System.Drawing.Size(215, 100)
        Me.Panel_Ame.TabIndex = 166
        '
        'L_suggerer_une_amelioration
        '
        Me.L_suggerer_une_amelioration.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_suggerer_une_amelioration.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.L_suggerer_une_amelioration.ForeColor = System.Drawing.Color.White
        Me.L_suggerer_une_amelioration.Location = New System.Drawing.Point(83, 23)
        Me.L_suggerer_une_amelioration.Name = "L_suggerer_une_amelioration"
        Me.L_suggerer_une_amelioration.Size = New System.Drawing.Size(129, 56)
        Me.L_suggerer_une_amelioration.TabIndex = 164
        Me.L_suggerer_une_amelioration.Text = "Suggérer une amélioration"
        Me.L_suggerer_une_amelioration.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Trait_Base_Doc
        '
        Me.Panel_Trait_Base_Doc.BackColor = System.Drawing.Color.White
        Me.Panel_Trait_Base_Doc.Location = New System.Drawing.Point(274, 171)
        Me.Panel_Trait_Base_Doc.Name = "Panel_Trait_Base_Doc"
        Me.Panel_Trait_Base_Doc.Size = New System.Drawing.Size(462, 1)
        Me.Panel_Trait_Base_Doc.TabIndex = 166
        '
        'Panel_Bug
        '
        Me.Panel_Bug.Controls.Add(Me.L_rapporter_un_bug)
        Me.Panel_Bug.Controls.Add(Me.Pic_Bug)
        Me.Panel_Bug.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_Bug.Location = New System.Drawing.Point(394, 23)
        Me.Panel_Bug.Name = "Panel_Bug"
        Me.Panel_Bug.Size = New System.Drawing.Size(215, 100)
        Me.Panel_Bug.TabIndex = 165
        '
        'L_rapporter_un_bug
        '
        Me.L_rapporter_un_bug.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_rapporter_un_bug.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.L_rapporter_un_bug.ForeColor = System.Drawing.Color.White
        Me.L_rapporter_un_bug.Location = New System.Drawing.Point(83, 23)
        Me.L_rapporter_un_bug.Name = "L_rapporter_un_bug"
        Me.L_rapporter_un_bug.Size = New System.Drawing.Size(129, 56)
        Me.L_rapporter_un_bug.TabIndex = 164
        Me.L_rapporter_un_bug.Text = "Rapporter un bug"
        Me.L_rapporter_un_bug.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_QS
        '
        Me.Panel_QS.Controls.Add(Me.Pic_BQS)
        Me.Panel_QS.Controls.Add(Me.L_demarrage_rapide)
        Me.Panel_QS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_QS.Location = New System.Drawing.Point(149, 23)
        Me.Panel_QS.Name = "Panel_QS"
        Me.Panel_QS.Size = New System.Drawing.Size(225, 100)
        Me.Panel_QS.TabIndex = 164
        '
        'L_demarrage_rapide
        '
        Me.L_demarrage_rapide.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_demarrage_rapide.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.L_demarrage_rapide.ForeColor = System.Drawing.Color.White
        Me.L_demarrage_rapide.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_demarrage_rapide.Location = New System.Drawing.Point(86, 5)
        Me.L_demarrage_rapide.Name = "L_demarrage_rapide"
        Me.L_demarrage_rapide.Size = New System.Drawing.Size(129, 90)
        Me.L_demarrage_rapide.TabIndex = 163
        Me.L_demarrage_rapide.Text = "Démarrage rapide"
        Me.L_demarrage_rapide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Titre_Base_Documentaire
        '
        Me.L_Titre_Base_Documentaire.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_Titre_Base_Documentaire.ForeColor = System.Drawing.Color.White
        Me.L_Titre_Base_Documentaire.Location = New System.Drawing.Point(262, 143)
        Me.L_Titre_Base_Documentaire.Name = "L_Titre_Base_Documentaire"
        Me.L_Titre_Base_Documentaire.Size = New System.Drawing.Size(483, 28)
        Me.L_Titre_Base_Documentaire.TabIndex = 162
        Me.L_Titre_Base_Documentaire.Text = "Base documentaire"
        Me.L_Titre_Base_Documentaire.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Pub_gamme
        '
        Me.Panel_Pub_gamme.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_Pub_gamme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_Pub_gamme.Location = New System.Drawing.Point(509, 505)
        Me.Panel_Pub_gamme.Name = "Panel_Pub_gamme"
        Me.Panel_Pub_gamme.Size = New System.Drawing.Size(500, 125)
        Me.Panel_Pub_gamme.TabIndex = 161
        '
        'Panel_Pub_garanties
        '
        Me.Panel_Pub_garanties.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_Pub_garanties.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_Pub_garanties.Location = New System.Drawing.Point(0, 505)
        Me.Panel_Pub_garanties.Name = "Panel_Pub_garanties"
        Me.Panel_Pub_garanties.Size = New System.Drawing.Size(500, 125)
        Me.Panel_Pub_garanties.TabIndex = 160
        '
        'Panel_Base_Doc
        '
        Me.Panel_Base_Doc.Controls.Add(Me.Panel_Decouvrez)
        Me.Panel_Base_Doc.Controls.Add(Me.Panel_Versionning)
        Me.Panel_Base_Doc.Controls.Add(Me.Panel_Utilisez)
        Me.Panel_Base_Doc.Controls.Add(Me.Panel_Installez)
        Me.Panel_Base_Doc.Controls.Add(Me.Panel_Achetez)
        Me.Panel_Base_Doc.Controls.Add(Me.Panel_Depannez)
        Me.Panel_Base_Doc.Location = New System.Drawing.Point(262, 183)
        Me.Panel_Base_Doc.Name = "Panel_Base_Doc"
        Me.Panel_Base_Doc.Size = New System.Drawing.Size(483, 316)
        Me.Panel_Base_Doc.TabIndex = 159
        '
        'L_Txtversion1
        '
        Me.L_Txtversion1.AutoSize = True
        Me.L_Txtversion1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_Txtversion1.Font = New System.Drawing.Font("Roboto", 13.0!)
        Me.L_Txtversion1.ForeColor = System.Drawing.Color.White
        Me.L_Txtversion1.Location = New System.Drawing.Point(412, 213)
        Me.L_Txtversion1.Name = "L_Txtversion1"
        Me.L_Txtversion1.Size = New System.Drawing.Size(105, 22)
        Me.L_Txtversion1.TabIndex = 152
        Me.L_Txtversion1.Text = "Versionning"
        Me.L_Txtversion1.Visible = False
        '
        'L_Version
        '
        Me.L_Version.BackColor = System.Drawing.Color.Transparent
        Me.L_Version.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_Version.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_Version.ForeColor = System.Drawing.Color.White
        Me.L_Version.Location = New System.Drawing.Point(775, 486)
        Me.L_Version.Name = "L_Version"
        Me.L_Version.Size = New System.Drawing.Size(230, 23)
        Me.L_Version.TabIndex = 8
        Me.L_Version.Text = "A propos de my gz"
        Me.L_Version.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TP_Chgt_Utilisateur
        '
        Me.TP_Chgt_Utilisateur.Controls.Add(Me.Panel_GestionUser)
        Me.TP_Chgt_Utilisateur.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.TP_Chgt_Utilisateur.Location = New System.Drawing.Point(4, 14)
        Me.TP_Chgt_Utilisateur.Name = "TP_Chgt_Utilisateur"
        Me.TP_Chgt_Utilisateur.Size = New System.Drawing.Size(1010, 642)
        Me.TP_Chgt_Utilisateur.TabIndex = 8
        Me.TP_Chgt_Utilisateur.UseVisualStyleBackColor = True
        '
        'Panel_GestionUser
        '
        Me.Panel_GestionUser.AutoScroll = True
        Me.Panel_GestionUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_GestionUser.Controls.Add(Me.L_But_Add_User)
        Me.Panel_GestionUser.Controls.Add(Me.L_But_Chg_PassWord)
        Me.Panel_GestionUser.Controls.Add(Me.L_But_Chg_User)
        Me.Panel_GestionUser.Controls.Add(Me.Pic_But_Add_User)
        Me.Panel_GestionUser.Controls.Add(Me.Pic_But_Chg_Password)
        Me.Panel_GestionUser.Controls.Add(Me.Pic_But_Chg_User)
        Me.Panel_GestionUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_GestionUser.Location = New System.Drawing.Point(0, 0)
        Me.Panel_GestionUser.Name = "Panel_GestionUser"
        Me.Panel_GestionUser.Size = New System.Drawing.Size(1010, 642)
        Me.Panel_GestionUser.TabIndex = 1
        '
        'L_But_Add_User
        '
        Me.L_But_Add_User.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_But_Add_User.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_But_Add_User.ForeColor = System.Drawing.Color.White
        Me.L_But_Add_User.Location = New System.Drawing.Point(330, 270)
        Me.L_But_Add_User.Name = "L_But_Add_User"
        Me.L_But_Add_User.Size = New System.Drawing.Size(157, 19)
        Me.L_But_Add_User.TabIndex = 7
        Me.L_But_Add_User.Text = "Ajouter un utilisateur"
        Me.L_But_Add_User.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_But_Chg_PassWord
        '
        Me.L_But_Chg_PassWord.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_But_Chg_PassWord.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_But_Chg_PassWord.ForeColor = System.Drawing.Color.White
        Me.L_But_Chg_PassWord.Location = New System.Drawing.Point(500, 270)
        Me.L_But_Chg_PassWord.Name = "L_But_Chg_PassWord"
        Me.L_But_Chg_PassWord.Size = New System.Drawing.Size(189, 19)
        Me.L_But_Chg_PassWord.TabIndex = 10
        Me.L_But_Chg_PassWord.Text = "Changer de mot de passe"
        Me.L_But_Chg_PassWord.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_But_Chg_User
        '
        Me.L_But_Chg_User.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_But_Chg_User.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_But_Chg_User.ForeColor = System.Drawing.Color.White
        Me.L_But_Chg_User.Location = New System.Drawing.Point(418, 467)
        Me.L_But_Chg_User.Name = "L_But_Chg_User"
        Me.L_But_Chg_User.Size = New System.Drawing.Size(156, 19)
        Me.L_But_Chg_User.TabIndex = 9
        Me.L_But_Chg_User.Text = "Changer d'utilisateur"
        Me.L_But_Chg_User.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.L_But_Chg_User.Visible = False
        '
        'Menu_Action_Reseau
        '
        Me.Menu_Action_Reseau.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menu_Action_Reseau.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AjouterToolStripMenuItem, Me.SupprimerToolStripMenuItem, Me.ToolStripSeparator3, Me.Actions_GZ_Renommer, Me.ToolStripSeparator5, Me.AssocierUnCalendrierToolStripMenuItem, Me.ToolStripSeparator6, Me.SynchroniserToolStripMenuItem, Me.ToolStripSeparator10, Me.ToolStripMenuItem4, Me.ToolStripSeparator4, Me.ToolStripMenuItem_ExportInfoNetwork, Me.ToolStripSeparator14, Me.ToutDévelopperToolStripMenuItem, Me.ToutRéduireToolStripMenuItem})
        Me.Menu_Action_Reseau.Name = "Menu_Action_Reseau"
        Me.Menu_Action_Reseau.Size = New System.Drawing.Size(332, 274)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(328, 6)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(328, 6)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(328, 6)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(328, 6)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(328, 6)
        '
        'ToolStripMenuItem_ExportInfoNetwork
        '
        Me.ToolStripMenuItem_ExportInfoNetwork.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripMenuItem_ExportInfoNetwork.Name = "ToolStripMenuItem_ExportInfoNetwork"
        Me.ToolStripMenuItem_ExportInfoNetwork.Size = New System.Drawing.Size(331, 26)
        Me.ToolStripMenuItem_ExportInfoNetwork.Text = "Update firmware*"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(328, 6)
        '
        'Menu_Actions_Consos
        '
        Me.Menu_Actions_Consos.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menu_Actions_Consos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripSeparator11, Me.Actions_Conso_ExpCSV, Me.EnvoyerParMailToolStripMenuItem, Me.ToolStripSeparator7, Me.AcquitterLesAlertesDeConsommationToolStripMenuItem})
        Me.Menu_Actions_Consos.Name = "Menu_Actions_Calendar_Edit"
        Me.Menu_Actions_Consos.Size = New System.Drawing.Size(305, 120)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(301, 6)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(301, 6)
        '
        'Menu_Actions_Calendar
        '
        Me.Menu_Actions_Calendar.BackColor = System.Drawing.Color.White
        Me.Menu_Actions_Calendar.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Menu_Actions_Calendar.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menu_Actions_Calendar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Actions_Calendar_Add_Group, Me.Actions_Calendar_Del_Group, Me.ToolStripSeparator1, Me.Actions_Calendar_Add, Me.Actions_Calendar_Copy, Me.Actions_Calendar_Rename, Me.Actions_Calendar_Del1, Me.ToolStripSeparator12, Me.Actions_Cal_ParamètresAvancés, Me.ToolStripSeparator13, Me.Actions_Cal_Export, Me.Actions_Cal_Import})
        Me.Menu_Actions_Calendar.Name = "ContextMenuStrip1"
        Me.Menu_Actions_Calendar.Size = New System.Drawing.Size(265, 256)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(261, 6)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(261, 6)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(261, 6)
        '
        'L_Err_log
        '
        Me.L_Err_log.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_Err_log.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Err_log.ForeColor = System.Drawing.Color.Red
        Me.L_Err_log.Location = New System.Drawing.Point(19, 123)
        Me.L_Err_log.Name = "L_Err_log"
        Me.L_Err_log.Size = New System.Drawing.Size(114, 23)
        Me.L_Err_log.TabIndex = 20
        Me.L_Err_log.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_But_Loose_PassWord
        '
        Me.L_But_Loose_PassWord.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_But_Loose_PassWord.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.L_But_Loose_PassWord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_But_Loose_PassWord.Location = New System.Drawing.Point(123, 128)
        Me.L_But_Loose_PassWord.Name = "L_But_Loose_PassWord"
        Me.L_But_Loose_PassWord.Size = New System.Drawing.Size(144, 15)
        Me.L_But_Loose_PassWord.TabIndex = 11
        Me.L_But_Loose_PassWord.Text = "Mot de passe oublié ?"
        Me.L_But_Loose_PassWord.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L_But_Loose_PassWord.Visible = False
        '
        'L_PassWord
        '
        Me.L_PassWord.AutoSize = True
        Me.L_PassWord.Font = New System.Drawing.Font("Roboto", 14.25!)
        Me.L_PassWord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_PassWord.Location = New System.Drawing.Point(7, 67)
        Me.L_PassWord.Name = "L_PassWord"
        Me.L_PassWord.Size = New System.Drawing.Size(126, 23)
        Me.L_PassWord.TabIndex = 4
        Me.L_PassWord.Text = "Mot de passe"
        '
        'L_Login
        '
        Me.L_Login.AutoSize = True
        Me.L_Login.Font = New System.Drawing.Font("Roboto", 14.25!)
        Me.L_Login.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Login.Location = New System.Drawing.Point(7, 8)
        Me.L_Login.Name = "L_Login"
        Me.L_Login.Size = New System.Drawing.Size(58, 23)
        Me.L_Login.TabIndex = 4
        Me.L_Login.Text = "Login"
        '
        'Panel_TabCtrl
        '
        Me.Panel_TabCtrl.BackColor = System.Drawing.Color.White
        Me.Panel_TabCtrl.Controls.Add(Me.TabControl1)
        Me.Panel_TabCtrl.Location = New System.Drawing.Point(0, 55)
        Me.Panel_TabCtrl.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Panel_TabCtrl.Name = "Panel_TabCtrl"
        Me.Panel_TabCtrl.Size = New System.Drawing.Size(1008, 640)
        Me.Panel_TabCtrl.TabIndex = 5
        '
        'Menu_Actions_Calendar_Edit
        '
        Me.Menu_Actions_Calendar_Edit.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menu_Actions_Calendar_Edit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Actions_Cal_Edit_Week_Start, Me.Actions_Cal_Edit_Week_Run, Me.Actions_Cal_Edit_End_Action, Me.Actions_Cal_Edit_End, Me.ToolStripSeparator2, Me.Actions_Cal_Edit_Duplicate})
        Me.Menu_Actions_Calendar_Edit.Name = "Menu_Actions_Calendar_Edit"
        Me.Menu_Actions_Calendar_Edit.Size = New System.Drawing.Size(278, 140)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(274, 6)
        '
        'Timer_1mn
        '
        Me.Timer_1mn.Enabled = True
        Me.Timer_1mn.Interval = 1000
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 7000
        Me.ToolTip2.InitialDelay = 5
        Me.ToolTip2.ReshowDelay = 100
        '
        'Menu_Categories
        '
        Me.Menu_Categories.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menu_Categories.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NouvelleCatégorieToolStripMenuItem, Me.ToolStripSeparator8, Me.SupprimerCetteCatégorieToolStripMenuItem})
        Me.Menu_Categories.Name = "Menu_Categories"
        Me.Menu_Categories.Size = New System.Drawing.Size(220, 62)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(216, 6)
        '
        'Timer_TV_Categories
        '
        Me.Timer_TV_Categories.Interval = 300
        '
        'ImageListSynchro
        '
        Me.ImageListSynchro.ImageStream = CType(resources.GetObject("ImageListSynchro.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListSynchro.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListSynchro.Images.SetKeyName(0, "bg_deg_o_btn.jpg")
        Me.ImageListSynchro.Images.SetKeyName(1, "bg_deg_r_btn.jpg")
        Me.ImageListSynchro.Images.SetKeyName(2, "bg_deg_v_btn.jpg")
        '
        'Panel_BigAccueil
        '
        Me.Panel_BigAccueil.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_BigAccueil.Controls.Add(Me.Panel_Login_Drapeaux)
        Me.Panel_BigAccueil.Controls.Add(Me.Panel_Zone_Login)
        Me.Panel_BigAccueil.Controls.Add(Me.Pic_Logo_Client)
        Me.Panel_BigAccueil.Controls.Add(Me.Pic_Accueil)
        Me.Panel_BigAccueil.Location = New System.Drawing.Point(0, 0)
        Me.Panel_BigAccueil.MaximumSize = New System.Drawing.Size(1010, 775)
        Me.Panel_BigAccueil.Name = "Panel_BigAccueil"
        Me.Panel_BigAccueil.Size = New System.Drawing.Size(10, 10)
        Me.Panel_BigAccueil.TabIndex = 21
        '
        'Panel_Login_Drapeaux
        '
        Me.Panel_Login_Drapeaux.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Panel_Login_Drapeaux.Controls.Add(Me.Pic_But_FR)
        Me.Panel_Login_Drapeaux.Controls.Add(Me.Pic_But_UK)
        Me.Panel_Login_Drapeaux.Controls.Add(Me.Pic_But_DE)
        Me.Panel_Login_Drapeaux.Controls.Add(Me.Pic_But_ES)
        Me.Panel_Login_Drapeaux.Controls.Add(Me.Pic_But_IT)
        Me.Panel_Login_Drapeaux.Location = New System.Drawing.Point(-99, 693)
        Me.Panel_Login_Drapeaux.Name = "Panel_Login_Drapeaux"
        Me.Panel_Login_Drapeaux.Size = New System.Drawing.Size(264, 35)
        Me.Panel_Login_Drapeaux.TabIndex = 79
        '
        'Panel_Zone_Login
        '
        Me.Panel_Zone_Login.Controls.Add(Me.L_Err_log)
        Me.Panel_Zone_Login.Controls.Add(Me.Pic_Home_But_Ok)
        Me.Panel_Zone_Login.Controls.Add(Me.Panel_Login_Pwd)
        Me.Panel_Zone_Login.Controls.Add(Me.L_But_Loose_PassWord)
        Me.Panel_Zone_Login.Controls.Add(Me.Panel_Login_Identifiant)
        Me.Panel_Zone_Login.Controls.Add(Me.L_PassWord)
        Me.Panel_Zone_Login.Controls.Add(Me.L_Login)
        Me.Panel_Zone_Login.Controls.Add(Me.But_Login_i_info)
        Me.Panel_Zone_Login.Location = New System.Drawing.Point(639, 509)
        Me.Panel_Zone_Login.Name = "Panel_Zone_Login"
        Me.Panel_Zone_Login.Size = New System.Drawing.Size(446, 147)
        Me.Panel_Zone_Login.TabIndex = 78
        '
        'ImageListRelai
        '
        Me.ImageListRelai.ImageStream = CType(resources.GetObject("ImageListRelai.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListRelai.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListRelai.Images.SetKeyName(0, "40-BM-40.png")
        Me.ImageListRelai.Images.SetKeyName(1, "40-BPM-40.png")
        Me.ImageListRelai.Images.SetKeyName(2, "40-BGV-40.png")
        Me.ImageListRelai.Images.SetKeyName(3, "40-BMP-40.png")
        Me.ImageListRelai.Images.SetKeyName(4, "40-BPE-40.png")
        Me.ImageListRelai.Images.SetKeyName(5, "M_EOEM_40.png")
        Me.ImageListRelai.Images.SetKeyName(6, "M_MOEM_40.png")
        Me.ImageListRelai.Images.SetKeyName(7, "40-BMS-40.png")
        Me.ImageListRelai.Images.SetKeyName(8, "M_UKN_40.png")
        Me.ImageListRelai.Images.SetKeyName(9, "40-BDIN-40.png")
        Me.ImageListRelai.Images.SetKeyName(10, "40-BDIN25A-40.png")
        Me.ImageListRelai.Images.SetKeyName(11, "40-BPOWERDIN-40.png")
        '
        'Timer_Cal_DDay
        '
        Me.Timer_Cal_DDay.Interval = 500
        '
        'Timer_Update
        '
        Me.Timer_Update.Interval = 5000
        '
        'Pic_But_FR
        '
        Me.Pic_But_FR.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Pic_But_FR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic_But_FR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_But_FR.Location = New System.Drawing.Point(103, 2)
        Me.Pic_But_FR.Name = "Pic_But_FR"
        Me.Pic_But_FR.Size = New System.Drawing.Size(30, 30)
        Me.Pic_But_FR.TabIndex = 17
        Me.Pic_But_FR.TabStop = False
        '
        'Pic_But_UK
        '
        Me.Pic_But_UK.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Pic_But_UK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic_But_UK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_But_UK.Location = New System.Drawing.Point(135, 2)
        Me.Pic_But_UK.Name = "Pic_But_UK"
        Me.Pic_But_UK.Size = New System.Drawing.Size(30, 30)
        Me.Pic_But_UK.TabIndex = 18
        Me.Pic_But_UK.TabStop = False
        '
        'Pic_But_DE
        '
        Me.Pic_But_DE.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Pic_But_DE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic_But_DE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_But_DE.Location = New System.Drawing.Point(167, 2)
        Me.Pic_But_DE.Name = "Pic_But_DE"
        Me.Pic_But_DE.Size = New System.Drawing.Size(30, 30)
        Me.Pic_But_DE.TabIndex = 21
        Me.Pic_But_DE.TabStop = False
        '
        'Pic_But_ES
        '
        Me.Pic_But_ES.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Pic_But_ES.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic_But_ES.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_But_ES.Location = New System.Drawing.Point(199, 2)
        Me.Pic_But_ES.Name = "Pic_But_ES"
        Me.Pic_But_ES.Size = New System.Drawing.Size(30, 30)
        Me.Pic_But_ES.TabIndex = 22
        Me.Pic_But_ES.TabStop = False
        '
        'Pic_But_IT
        '
        Me.Pic_But_IT.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Pic_But_IT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic_But_IT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_But_IT.Location = New System.Drawing.Point(231, 2)
        Me.Pic_But_IT.Name = "Pic_But_IT"
        Me.Pic_But_IT.Size = New System.Drawing.Size(30, 30)
        Me.Pic_But_IT.TabIndex = 22
        Me.Pic_But_IT.TabStop = False
        '
        'Pic_Home_But_Ok
        '
        Me.Pic_Home_But_Ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Home_But_Ok.Image = Global.WindowsApplication1.My.Resources.Resources.b_ok_hover
        Me.Pic_Home_But_Ok.Location = New System.Drawing.Point(299, 55)
        Me.Pic_Home_But_Ok.Name = "Pic_Home_But_Ok"
        Me.Pic_Home_But_Ok.Size = New System.Drawing.Size(40, 40)
        Me.Pic_Home_But_Ok.TabIndex = 8
        Me.Pic_Home_But_Ok.TabStop = False
        '
        'Panel_Login_Pwd
        '
        Me.Panel_Login_Pwd.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Login_Pwd.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit
        Me.Panel_Login_Pwd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Login_Pwd.Controls.Add(Me.T_PassWord)
        Me.Panel_Login_Pwd.Location = New System.Drawing.Point(19, 93)
        Me.Panel_Login_Pwd.Name = "Panel_Login_Pwd"
        Me.Panel_Login_Pwd.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Login_Pwd.TabIndex = 77
        '
        'T_PassWord
        '
        Me.T_PassWord.BackColor = System.Drawing.Color.White
        Me.T_PassWord.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_PassWord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.T_PassWord.Location = New System.Drawing.Point(7, 7)
        Me.T_PassWord.MaxLength = 15
        Me.T_PassWord.Name = "T_PassWord"
        Me.T_PassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.T_PassWord.Size = New System.Drawing.Size(235, 13)
        Me.T_PassWord.TabIndex = 1
        '
        'Panel_Login_Identifiant
        '
        Me.Panel_Login_Identifiant.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Login_Identifiant.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit
        Me.Panel_Login_Identifiant.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Login_Identifiant.Controls.Add(Me.T_Login)
        Me.Panel_Login_Identifiant.Location = New System.Drawing.Point(20, 34)
        Me.Panel_Login_Identifiant.Name = "Panel_Login_Identifiant"
        Me.Panel_Login_Identifiant.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Login_Identifiant.TabIndex = 76
        '
        'T_Login
        '
        Me.T_Login.BackColor = System.Drawing.Color.White
        Me.T_Login.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_Login.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.T_Login.Location = New System.Drawing.Point(7, 7)
        Me.T_Login.MaxLength = 30
        Me.T_Login.Name = "T_Login"
        Me.T_Login.Size = New System.Drawing.Size(235, 13)
        Me.T_Login.TabIndex = 0
        '
        'But_Login_i_info
        '
        Me.But_Login_i_info.BackColor = System.Drawing.Color.Transparent
        Me.But_Login_i_info.Cursor = System.Windows.Forms.Cursors.Default
        Me.But_Login_i_info.FlatAppearance.BorderSize = 0
        Me.But_Login_i_info.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.But_Login_i_info.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.But_Login_i_info.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Login_i_info.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Login_i_info.Image = Global.WindowsApplication1.My.Resources.Resources.p_infos_v
        Me.But_Login_i_info.Location = New System.Drawing.Point(267, 34)
        Me.But_Login_i_info.Name = "But_Login_i_info"
        Me.But_Login_i_info.Size = New System.Drawing.Size(30, 30)
        Me.But_Login_i_info.TabIndex = 142
        Me.But_Login_i_info.TabStop = False
        Me.But_Login_i_info.UseVisualStyleBackColor = False
        '
        'Pic_Logo_Client
        '
        Me.Pic_Logo_Client.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pic_Logo_Client.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Pic_Logo_Client.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Pic_Logo_Client.Location = New System.Drawing.Point(-361, -102)
        Me.Pic_Logo_Client.Name = "Pic_Logo_Client"
        Me.Pic_Logo_Client.Size = New System.Drawing.Size(370, 50)
        Me.Pic_Logo_Client.TabIndex = 19
        Me.Pic_Logo_Client.TabStop = False
        '
        'Pic_Accueil
        '
        Me.Pic_Accueil.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pic_Accueil.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Pic_Accueil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pic_Accueil.Location = New System.Drawing.Point(0, 0)
        Me.Pic_Accueil.Name = "Pic_Accueil"
        Me.Pic_Accueil.Size = New System.Drawing.Size(10, 10)
    End Sub

End Class
