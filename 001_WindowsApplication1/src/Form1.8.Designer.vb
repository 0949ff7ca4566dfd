Partial Class Form1
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.But_Actions_Calendar_Import.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Actions_Calendar_Import.FlatAppearance.BorderSize = 0
        Me.But_Actions_Calendar_Import.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Calendar_Import.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Calendar_Import.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Actions_Calendar_Import.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Actions_Calendar_Import.ForeColor = System.Drawing.Color.White
        Me.But_Actions_Calendar_Import.Image = My.Resources.Resources.p_b_cal_imp
        Me.But_Actions_Calendar_Import.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Calendar_Import.Location = New System.Drawing.Point(0, 272)
        Me.But_Actions_Calendar_Import.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Actions_Calendar_Import.Name = "But_Actions_Calendar_Import"
        Me.But_Actions_Calendar_Import.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Actions_Calendar_Import.Size = New System.Drawing.Size(210, 30)
        Me.But_Actions_Calendar_Import.TabIndex = 96
        Me.But_Actions_Calendar_Import.TabStop = False
        Me.But_Actions_Calendar_Import.Tag = "group"
        Me.But_Actions_Calendar_Import.Text = "Importer"
        Me.But_Actions_Calendar_Import.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Actions_Calendar_Import.UseVisualStyleBackColor = False
        '
        'But_Actions_Calendar_Export
        '
        Me.But_Actions_Calendar_Export.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Actions_Calendar_Export.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Actions_Calendar_Export.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Actions_Calendar_Export.FlatAppearance.BorderSize = 0
        Me.But_Actions_Calendar_Export.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Calendar_Export.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Calendar_Export.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Actions_Calendar_Export.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Actions_Calendar_Export.ForeColor = System.Drawing.Color.White
        Me.But_Actions_Calendar_Export.Image = My.Resources.Resources.p_b_cal_exp
        Me.But_Actions_Calendar_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Calendar_Export.Location = New System.Drawing.Point(0, 241)
        Me.But_Actions_Calendar_Export.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Actions_Calendar_Export.Name = "But_Actions_Calendar_Export"
        Me.But_Actions_Calendar_Export.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Actions_Calendar_Export.Size = New System.Drawing.Size(210, 30)
        Me.But_Actions_Calendar_Export.TabIndex = 95
        Me.But_Actions_Calendar_Export.TabStop = False
        Me.But_Actions_Calendar_Export.Tag = "calendar"
        Me.But_Actions_Calendar_Export.Text = "Exporter"
        Me.But_Actions_Calendar_Export.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Actions_Calendar_Export.UseVisualStyleBackColor = False
        '
        'But_Actions_Param_Avance
        '
        Me.But_Actions_Param_Avance.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Actions_Param_Avance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Actions_Param_Avance.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Actions_Param_Avance.FlatAppearance.BorderSize = 0
        Me.But_Actions_Param_Avance.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Param_Avance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Param_Avance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Actions_Param_Avance.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Actions_Param_Avance.ForeColor = System.Drawing.Color.White
        Me.But_Actions_Param_Avance.Image = My.Resources.Resources.p_b_param
        Me.But_Actions_Param_Avance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Param_Avance.Location = New System.Drawing.Point(0, 196)
        Me.But_Actions_Param_Avance.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Actions_Param_Avance.Name = "But_Actions_Param_Avance"
        Me.But_Actions_Param_Avance.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Actions_Param_Avance.Size = New System.Drawing.Size(210, 30)
        Me.But_Actions_Param_Avance.TabIndex = 94
        Me.But_Actions_Param_Avance.TabStop = False
        Me.But_Actions_Param_Avance.Tag = "calendar"
        Me.But_Actions_Param_Avance.Text = "Paramètres avancés"
        Me.But_Actions_Param_Avance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Actions_Param_Avance.UseVisualStyleBackColor = False
        '
        'But_Actions_Renommer
        '
        Me.But_Actions_Renommer.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Actions_Renommer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Actions_Renommer.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Actions_Renommer.FlatAppearance.BorderSize = 0
        Me.But_Actions_Renommer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Renommer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Renommer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Actions_Renommer.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Actions_Renommer.ForeColor = System.Drawing.Color.White
        Me.But_Actions_Renommer.Image = My.Resources.Resources.p_b_rename
        Me.But_Actions_Renommer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Renommer.Location = New System.Drawing.Point(0, 151)
        Me.But_Actions_Renommer.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Actions_Renommer.Name = "But_Actions_Renommer"
        Me.But_Actions_Renommer.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Actions_Renommer.Size = New System.Drawing.Size(210, 30)
        Me.But_Actions_Renommer.TabIndex = 93
        Me.But_Actions_Renommer.TabStop = False
        Me.But_Actions_Renommer.Tag = "group calendar"
        Me.But_Actions_Renommer.Text = "Renommer"
        Me.But_Actions_Renommer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Actions_Renommer.UseVisualStyleBackColor = False
        '
        'But_Actions_Calendar_New_Group
        '
        Me.But_Actions_Calendar_New_Group.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Actions_Calendar_New_Group.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Actions_Calendar_New_Group.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Actions_Calendar_New_Group.FlatAppearance.BorderSize = 0
        Me.But_Actions_Calendar_New_Group.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Calendar_New_Group.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Calendar_New_Group.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Actions_Calendar_New_Group.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Actions_Calendar_New_Group.ForeColor = System.Drawing.Color.White
        Me.But_Actions_Calendar_New_Group.Image = My.Resources.Resources.p_b_grp_cal_plus
        Me.But_Actions_Calendar_New_Group.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Calendar_New_Group.Location = New System.Drawing.Point(0, 390)
        Me.But_Actions_Calendar_New_Group.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Actions_Calendar_New_Group.Name = "But_Actions_Calendar_New_Group"
        Me.But_Actions_Calendar_New_Group.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Actions_Calendar_New_Group.Size = New System.Drawing.Size(210, 30)
        Me.But_Actions_Calendar_New_Group.TabIndex = 89
        Me.But_Actions_Calendar_New_Group.TabStop = False
        Me.But_Actions_Calendar_New_Group.Tag = "group"
        Me.But_Actions_Calendar_New_Group.Text = "Nouveau groupe de calendriers"
        Me.But_Actions_Calendar_New_Group.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Actions_Calendar_New_Group.UseVisualStyleBackColor = False
        Me.But_Actions_Calendar_New_Group.Visible = False
        '
        'But_Actions_Group_Calendar_Del
        '
        Me.But_Actions_Group_Calendar_Del.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Actions_Group_Calendar_Del.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Actions_Group_Calendar_Del.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Actions_Group_Calendar_Del.FlatAppearance.BorderSize = 0
        Me.But_Actions_Group_Calendar_Del.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Group_Calendar_Del.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Group_Calendar_Del.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Actions_Group_Calendar_Del.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Actions_Group_Calendar_Del.ForeColor = System.Drawing.Color.White
        Me.But_Actions_Group_Calendar_Del.Image = My.Resources.Resources.p_b_grp_cal_moins
        Me.But_Actions_Group_Calendar_Del.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Group_Calendar_Del.Location = New System.Drawing.Point(0, 29)
        Me.But_Actions_Group_Calendar_Del.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Actions_Group_Calendar_Del.Name = "But_Actions_Group_Calendar_Del"
        Me.But_Actions_Group_Calendar_Del.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Actions_Group_Calendar_Del.Size = New System.Drawing.Size(210, 30)
        Me.But_Actions_Group_Calendar_Del.TabIndex = 90
        Me.But_Actions_Group_Calendar_Del.TabStop = False
        Me.But_Actions_Group_Calendar_Del.Tag = "group"
        Me.But_Actions_Group_Calendar_Del.Text = "Supprimer le groupe de calendriers"
        Me.But_Actions_Group_Calendar_Del.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Actions_Group_Calendar_Del.UseVisualStyleBackColor = False
        '
        'But_Actions_Calendar_New_Cal
        '
        Me.But_Actions_Calendar_New_Cal.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Actions_Calendar_New_Cal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Actions_Calendar_New_Cal.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Actions_Calendar_New_Cal.FlatAppearance.BorderSize = 0
        Me.But_Actions_Calendar_New_Cal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Calendar_New_Cal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Calendar_New_Cal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Actions_Calendar_New_Cal.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Actions_Calendar_New_Cal.ForeColor = System.Drawing.Color.White
        Me.But_Actions_Calendar_New_Cal.Image = My.Resources.Resources.p_b_cal_plus
        Me.But_Actions_Calendar_New_Cal.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Calendar_New_Cal.Location = New System.Drawing.Point(0, 421)
        Me.But_Actions_Calendar_New_Cal.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Actions_Calendar_New_Cal.Name = "But_Actions_Calendar_New_Cal"
        Me.But_Actions_Calendar_New_Cal.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Actions_Calendar_New_Cal.Size = New System.Drawing.Size(210, 30)
        Me.But_Actions_Calendar_New_Cal.TabIndex = 91
        Me.But_Actions_Calendar_New_Cal.TabStop = False
        Me.But_Actions_Calendar_New_Cal.Tag = "group calendar"
        Me.But_Actions_Calendar_New_Cal.Text = "Nouveau Calendrier"
        Me.But_Actions_Calendar_New_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Actions_Calendar_New_Cal.UseVisualStyleBackColor = False
        Me.But_Actions_Calendar_New_Cal.Visible = False
        '
        'But_Actions_Calendar_Dupliquer
        '
        Me.But_Actions_Calendar_Dupliquer.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Actions_Calendar_Dupliquer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Actions_Calendar_Dupliquer.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Actions_Calendar_Dupliquer.FlatAppearance.BorderSize = 0
        Me.But_Actions_Calendar_Dupliquer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Calendar_Dupliquer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actions_Calendar_Dupliquer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Actions_Calendar_Dupliquer.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Actions_Calendar_Dupliquer.ForeColor = System.Drawing.Color.White
        Me.But_Actions_Calendar_Dupliquer.Image = My.Resources.Resources.p_b_cal_dup
        Me.But_Actions_Calendar_Dupliquer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Calendar_Dupliquer.Location = New System.Drawing.Point(0, 75)
        Me.But_Actions_Calendar_Dupliquer.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Actions_Calendar_Dupliquer.Name = "But_Actions_Calendar_Dupliquer"
        Me.But_Actions_Calendar_Dupliquer.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.But_Actions_Calendar_Dupliquer.Size = New System.Drawing.Size(210, 30)
        Me.But_Actions_Calendar_Dupliquer.TabIndex = 92
        Me.But_Actions_Calendar_Dupliquer.TabStop = False
        Me.But_Actions_Calendar_Dupliquer.Tag = "calendar"
        Me.But_Actions_Calendar_Dupliquer.Text = "Dupliquer le calendrier"
        Me.But_Actions_Calendar_Dupliquer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Actions_Calendar_Dupliquer.UseVisualStyleBackColor = False
        '
        'But_Ajout_Groupe_Calendrier
        '
        Me.But_Ajout_Groupe_Calendrier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Ajout_Groupe_Calendrier.FlatAppearance.BorderSize = 0
        Me.But_Ajout_Groupe_Calendrier.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.But_Ajout_Groupe_Calendrier.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.But_Ajout_Groupe_Calendrier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Ajout_Groupe_Calendrier.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Ajout_Groupe_Calendrier.Image = My.Resources.Resources.p_grpcal_ajout
        Me.But_Ajout_Groupe_Calendrier.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Ajout_Groupe_Calendrier.Location = New System.Drawing.Point(44, 0)
        Me.But_Ajout_Groupe_Calendrier.Name = "But_Ajout_Groupe_Calendrier"
        Me.But_Ajout_Groupe_Calendrier.Size = New System.Drawing.Size(40, 29)
        Me.But_Ajout_Groupe_Calendrier.TabIndex = 12
        Me.But_Ajout_Groupe_Calendrier.TabStop = False
        Me.But_Ajout_Groupe_Calendrier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Ajout_Groupe_Calendrier.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.But_Ajout_Groupe_Calendrier.UseVisualStyleBackColor = True
        '
        'But_Ajout_Calendrier
        '
        Me.But_Ajout_Calendrier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Ajout_Calendrier.FlatAppearance.BorderSize = 0
        Me.But_Ajout_Calendrier.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.But_Ajout_Calendrier.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.But_Ajout_Calendrier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Ajout_Calendrier.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Ajout_Calendrier.Image = My.Resources.Resources.p_cal_ajout
        Me.But_Ajout_Calendrier.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Ajout_Calendrier.Location = New System.Drawing.Point(119, 0)
        Me.But_Ajout_Calendrier.Name = "But_Ajout_Calendrier"
        Me.But_Ajout_Calendrier.Size = New System.Drawing.Size(40, 29)
        Me.But_Ajout_Calendrier.TabIndex = 11
        Me.But_Ajout_Calendrier.TabStop = False
        Me.But_Ajout_Calendrier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Ajout_Calendrier.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.But_Ajout_Calendrier, "Ajouter un nouveau calendrier")
        Me.But_Ajout_Calendrier.UseVisualStyleBackColor = True
        '
        'But_Actions_Calendar
        '
        Me.But_Actions_Calendar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Actions_Calendar.Dock = System.Windows.Forms.DockStyle.Right
        Me.But_Actions_Calendar.FlatAppearance.BorderSize = 0
        Me.But_Actions_Calendar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Actions_Calendar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Actions_Calendar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Actions_Calendar.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Actions_Calendar.Image = My.Resources.Resources.p_b_menu
        Me.But_Actions_Calendar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Calendar.Location = New System.Drawing.Point(181, 0)
        Me.But_Actions_Calendar.Name = "But_Actions_Calendar"
        Me.But_Actions_Calendar.Size = New System.Drawing.Size(29, 29)
        Me.But_Actions_Calendar.TabIndex = 10
        Me.But_Actions_Calendar.TabStop = False
        Me.But_Actions_Calendar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Calendar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.But_Actions_Calendar.UseVisualStyleBackColor = True
        Me.But_Actions_Calendar.Visible = False
        '
        'But_Week_Prev
        '
        Me.But_Week_Prev.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Week_Prev.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Week_Prev.FlatAppearance.BorderSize = 0
        Me.But_Week_Prev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Week_Prev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Week_Prev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Week_Prev.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Week_Prev.ForeColor = System.Drawing.Color.White
        Me.But_Week_Prev.Image = My.Resources.Resources.p_b_7prec
        Me.But_Week_Prev.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Week_Prev.Location = New System.Drawing.Point(0, 423)
        Me.But_Week_Prev.Name = "But_Week_Prev"
        Me.But_Week_Prev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_Week_Prev.Size = New System.Drawing.Size(210, 30)
        Me.But_Week_Prev.TabIndex = 59
        Me.But_Week_Prev.TabStop = False
        Me.But_Week_Prev.Text = "Semaine précédente"
        Me.But_Week_Prev.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Week_Prev.UseVisualStyleBackColor = False
        '
        'But_Week_Next
        '
        Me.But_Week_Next.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Week_Next.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Week_Next.FlatAppearance.BorderSize = 0
        Me.But_Week_Next.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Week_Next.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Week_Next.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Week_Next.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Week_Next.ForeColor = System.Drawing.Color.White
        Me.But_Week_Next.Image = My.Resources.Resources.p_b_7suiv
        Me.But_Week_Next.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Week_Next.Location = New System.Drawing.Point(0, 485)
        Me.But_Week_Next.Name = "But_Week_Next"
        Me.But_Week_Next.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_Week_Next.Size = New System.Drawing.Size(210, 30)
        Me.But_Week_Next.TabIndex = 60
        Me.But_Week_Next.TabStop = False
        Me.But_Week_Next.Text = "Semaine suivante"
        Me.But_Week_Next.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Week_Next.UseVisualStyleBackColor = False
        '
        'Panel_Titre_Choix_Cal
        '
        Me.Panel_Titre_Choix_Cal.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Choix_Cal.BackgroundImage = My.Resources.Resources.actions_top_w
        Me.Panel_Titre_Choix_Cal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Choix_Cal.Controls.Add(Me.L_Choix)
        Me.Panel_Titre_Choix_Cal.Location = New System.Drawing.Point(0, 389)
        Me.Panel_Titre_Choix_Cal.Name = "Panel_Titre_Choix_Cal"
        Me.Panel_Titre_Choix_Cal.Size = New System.Drawing.Size(210, 30)
        Me.Panel_Titre_Choix_Cal.TabIndex = 94
        '
        'L_Choix
        '
        Me.L_Choix.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Choix.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_Choix.Location = New System.Drawing.Point(0, 2)
        Me.L_Choix.Name = "L_Choix"
        Me.L_Choix.Size = New System.Drawing.Size(182, 27)
        Me.L_Choix.TabIndex = 19
        Me.L_Choix.Text = "Actions"
        Me.L_Choix.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Titre_Debut_Cal
        '
        Me.Panel_Titre_Debut_Cal.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Debut_Cal.BackgroundImage = My.Resources.Resources.actions_top_w
        Me.Panel_Titre_Debut_Cal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Debut_Cal.Controls.Add(Me.L_Cal_Date_Debut)
        Me.Panel_Titre_Debut_Cal.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Titre_Debut_Cal.Name = "Panel_Titre_Debut_Cal"
        Me.Panel_Titre_Debut_Cal.Size = New System.Drawing.Size(208, 30)
        Me.Panel_Titre_Debut_Cal.TabIndex = 89
        '
        'L_Cal_Date_Debut
        '
        Me.L_Cal_Date_Debut.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Cal_Date_Debut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_Cal_Date_Debut.Location = New System.Drawing.Point(0, 2)
        Me.L_Cal_Date_Debut.Name = "L_Cal_Date_Debut"
        Me.L_Cal_Date_Debut.Size = New System.Drawing.Size(182, 27)
        Me.L_Cal_Date_Debut.TabIndex = 16
        Me.L_Cal_Date_Debut.Text = "Date de début :"
        Me.L_Cal_Date_Debut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Titre_Der_Modif_Cal
        '
        Me.Panel_Titre_Der_Modif_Cal.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Der_Modif_Cal.BackgroundImage = My.Resources.Resources.actions_top_w
        Me.Panel_Titre_Der_Modif_Cal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Der_Modif_Cal.Controls.Add(Me.L_Cal_Date_modif)
        Me.Panel_Titre_Der_Modif_Cal.Location = New System.Drawing.Point(0, 153)
        Me.Panel_Titre_Der_Modif_Cal.Name = "Panel_Titre_Der_Modif_Cal"
        Me.Panel_Titre_Der_Modif_Cal.Size = New System.Drawing.Size(210, 30)
        Me.Panel_Titre_Der_Modif_Cal.TabIndex = 92
        '
        'L_Cal_Date_modif
        '
        Me.L_Cal_Date_modif.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Bold)
        Me.L_Cal_Date_modif.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_Cal_Date_modif.Location = New System.Drawing.Point(0, 2)
        Me.L_Cal_Date_modif.Name = "L_Cal_Date_modif"
        Me.L_Cal_Date_modif.Size = New System.Drawing.Size(182, 27)
        Me.L_Cal_Date_modif.TabIndex = 19
        Me.L_Cal_Date_modif.Text = "Dernière modification du calendrier :"
        Me.L_Cal_Date_modif.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Titre_Der_Event_Cal
        '
        Me.Panel_Titre_Der_Event_Cal.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Der_Event_Cal.BackgroundImage = My.Resources.Resources.actions_top_w
        Me.Panel_Titre_Der_Event_Cal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Der_Event_Cal.Controls.Add(Me.L_Cal_Date_last_Event)
        Me.Panel_Titre_Der_Event_Cal.Location = New System.Drawing.Point(0, 51)
        Me.Panel_Titre_Der_Event_Cal.Name = "Panel_Titre_Der_Event_Cal"
        Me.Panel_Titre_Der_Event_Cal.Size = New System.Drawing.Size(210, 30)
        Me.Panel_Titre_Der_Event_Cal.TabIndex = 90
        '
        'L_Cal_Date_last_Event
        '
        Me.L_Cal_Date_last_Event.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Cal_Date_last_Event.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_Cal_Date_last_Event.Location = New System.Drawing.Point(0, 2)
        Me.L_Cal_Date_last_Event.Name = "L_Cal_Date_last_Event"
        Me.L_Cal_Date_last_Event.Size = New System.Drawing.Size(182, 27)
        Me.L_Cal_Date_last_Event.TabIndex = 21
        Me.L_Cal_Date_last_Event.Text = "Date de la dernière action :"
        Me.L_Cal_Date_last_Event.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Titre_Fin_Cal
        '
        Me.Panel_Titre_Fin_Cal.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Fin_Cal.BackgroundImage = My.Resources.Resources.actions_top_w
        Me.Panel_Titre_Fin_Cal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Fin_Cal.Controls.Add(Me.L_Cal_Date_End_Max)
        Me.Panel_Titre_Fin_Cal.Location = New System.Drawing.Point(0, 102)
        Me.Panel_Titre_Fin_Cal.Name = "Panel_Titre_Fin_Cal"
        Me.Panel_Titre_Fin_Cal.Size = New System.Drawing.Size(210, 30)
        Me.Panel_Titre_Fin_Cal.TabIndex = 91
        '
        'L_Cal_Date_End_Max
        '
        Me.L_Cal_Date_End_Max.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Cal_Date_End_Max.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_Cal_Date_End_Max.Location = New System.Drawing.Point(0, 2)
        Me.L_Cal_Date_End_Max.Name = "L_Cal_Date_End_Max"
        Me.L_Cal_Date_End_Max.Size = New System.Drawing.Size(182, 27)
        Me.L_Cal_Date_End_Max.TabIndex = 17
        Me.L_Cal_Date_End_Max.Text = "Date de fin maxi :"
        Me.L_Cal_Date_End_Max.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'But_Start_Cal
        '
        Me.But_Start_Cal.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Start_Cal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Start_Cal.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Start_Cal.FlatAppearance.BorderSize = 0
        Me.But_Start_Cal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Start_Cal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Start_Cal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Start_Cal.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Start_Cal.ForeColor = System.Drawing.Color.White
        Me.But_Start_Cal.Image = My.Resources.Resources.p_b_d_cal
        Me.But_Start_Cal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Start_Cal.Location = New System.Drawing.Point(0, 516)
        Me.But_Start_Cal.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Start_Cal.Name = "But_Start_Cal"
        Me.But_Start_Cal.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_Start_Cal.Size = New System.Drawing.Size(210, 30)
        Me.But_Start_Cal.TabIndex = 88
        Me.But_Start_Cal.TabStop = False
        Me.But_Start_Cal.Text = "Début du calendrier"
        Me.But_Start_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Start_Cal.UseVisualStyleBackColor = False
        '
        'But_Actual_Week
        '
        Me.But_Actual_Week.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Actual_Week.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Actual_Week.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Actual_Week.FlatAppearance.BorderSize = 0
        Me.But_Actual_Week.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actual_Week.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Actual_Week.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Actual_Week.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Actual_Week.ForeColor = System.Drawing.Color.White
        Me.But_Actual_Week.Image = My.Resources.Resources.p_b_sem_ac
        Me.But_Actual_Week.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Actual_Week.Location = New System.Drawing.Point(0, 454)
        Me.But_Actual_Week.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Actual_Week.Name = "But_Actual_Week"
        Me.But_Actual_Week.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_Actual_Week.Size = New System.Drawing.Size(210, 30)
        Me.But_Actual_Week.TabIndex = 87
        Me.But_Actual_Week.TabStop = False
        Me.But_Actual_Week.Text = "Semaine en cours"
        Me.But_Actual_Week.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actual_Week.UseVisualStyleBackColor = False
        '
        'But_Duplicate_Week_Cal
        '
        Me.But_Duplicate_Week_Cal.AccessibleDescription = ""
        Me.But_Duplicate_Week_Cal.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Duplicate_Week_Cal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Duplicate_Week_Cal.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Duplicate_Week_Cal.FlatAppearance.BorderSize = 0
        Me.But_Duplicate_Week_Cal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Duplicate_Week_Cal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Duplicate_Week_Cal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Duplicate_Week_Cal.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Duplicate_Week_Cal.ForeColor = System.Drawing.Color.White
        Me.But_Duplicate_Week_Cal.Image = My.Resources.Resources.p_b_d_s
        Me.But_Duplicate_Week_Cal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Duplicate_Week_Cal.Location = New System.Drawing.Point(0, 609)
        Me.But_Duplicate_Week_Cal.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Duplicate_Week_Cal.Name = "But_Duplicate_Week_Cal"
        Me.But_Duplicate_Week_Cal.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_Duplicate_Week_Cal.Size = New System.Drawing.Size(210, 30)
        Me.But_Duplicate_Week_Cal.TabIndex = 86
        Me.But_Duplicate_Week_Cal.TabStop = False
        Me.But_Duplicate_Week_Cal.Text = "Dupliquer la semaine en cours"
        Me.But_Duplicate_Week_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Duplicate_Week_Cal.UseVisualStyleBackColor = False
        '
        'But_End_Cal
        '
        Me.But_End_Cal.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_End_Cal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_End_Cal.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_End_Cal.FlatAppearance.BorderSize = 0
        Me.But_End_Cal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_End_Cal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_End_Cal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_End_Cal.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_End_Cal.ForeColor = System.Drawing.Color.White
        Me.But_End_Cal.Image = My.Resources.Resources.p_b_f_cal
        Me.But_End_Cal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_End_Cal.Location = New System.Drawing.Point(0, 547)
        Me.But_End_Cal.Margin = New System.Windows.Forms.Padding(1)
        Me.But_End_Cal.Name = "But_End_Cal"
        Me.But_End_Cal.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_End_Cal.Size = New System.Drawing.Size(210, 30)
        Me.But_End_Cal.TabIndex = 85
        Me.But_End_Cal.TabStop = False
        Me.But_End_Cal.Text = "Fin du calendrier"
        Me.But_End_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_End_Cal.UseVisualStyleBackColor = False
        '
        'But_Last_Action_Cal
        '
        Me.But_Last_Action_Cal.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Last_Action_Cal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Last_Action_Cal.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Last_Action_Cal.FlatAppearance.BorderSize = 0
        Me.But_Last_Action_Cal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Last_Action_Cal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Last_Action_Cal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Last_Action_Cal.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Last_Action_Cal.ForeColor = System.Drawing.Color.White
        Me.But_Last_Action_Cal.Image = My.Resources.Resources.p_b_d_ac_cal
        Me.But_Last_Action_Cal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Last_Action_Cal.Location = New System.Drawing.Point(-1, 578)
        Me.But_Last_Action_Cal.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Last_Action_Cal.Name = "But_Last_Action_Cal"
        Me.But_Last_Action_Cal.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_Last_Action_Cal.Size = New System.Drawing.Size(210, 30)
        Me.But_Last_Action_Cal.TabIndex = 84
        Me.But_Last_Action_Cal.TabStop = False
        Me.But_Last_Action_Cal.Text = "Dernière action du calendier"
        Me.But_Last_Action_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Last_Action_Cal.UseVisualStyleBackColor = False
        '
        'But_Actions_Week
        '
        Me.But_Actions_Week.FlatAppearance.BorderSize = 0
        Me.But_Actions_Week.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Actions_Week.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Actions_Week.Image = CType(resources.GetObject("But_Actions_Week.Image"), System.Drawing.Image)
        Me.But_Actions_Week.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Week.Location = New System.Drawing.Point(6, 2)
        Me.But_Actions_Week.Name = "But_Actions_Week"
        Me.But_Actions_Week.Size = New System.Drawing.Size(66, 23)
        Me.But_Actions_Week.TabIndex = 9
        Me.But_Actions_Week.TabStop = False
        Me.But_Actions_Week.Text = "Actions"
        Me.But_Actions_Week.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Week.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.But_Actions_Week.UseVisualStyleBackColor = True
        Me.But_Actions_Week.Visible = False
        '
        'Pic_Centre_Cal
        '
        Me.Pic_Centre_Cal.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Pic_Centre_Cal.Location = New System.Drawing.Point(3, 42)
        Me.Pic_Centre_Cal.Name = "Pic_Centre_Cal"
        Me.Pic_Centre_Cal.Size = New System.Drawing.Size(559, 1)
        Me.Pic_Centre_Cal.TabIndex = 11
        Me.Pic_Centre_Cal.TabStop = False
        '
        'Panel_Calendar
        '
        Me.Panel_Calendar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_Calendar.AutoScroll = True
        Me.Panel_Calendar.BackgroundImage = My.Resources.Resources.Logo_GZ_filigrane
        Me.Panel_Calendar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Calendar.Controls.Add(Me.Pic_Calendar)
        Me.Panel_Calendar.Location = New System.Drawing.Point(0, 43)
        Me.Panel_Calendar.Name = "Panel_Calendar"
        Me.Panel_Calendar.Size = New System.Drawing.Size(562, 576)
        Me.Panel_Calendar.TabIndex = 9
        '
        'Pic_Calendar
        '
        Me.Pic_Calendar.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Pic_Calendar.Location = New System.Drawing.Point(0, 0)
        Me.Pic_Calendar.Name = "Pic_Calendar"
        Me.Pic_Calendar.Size = New System.Drawing.Size(558, 576)
        Me.Pic_Calendar.TabIndex = 8
        Me.Pic_Calendar.TabStop = False
        '
        'Panel_Separation_Vert_Gauche_Cal
        '
        Me.Panel_Separation_Vert_Gauche_Cal.BackgroundImage = My.Resources.Resources.sep
        Me.Panel_Separation_Vert_Gauche_Cal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Separation_Vert_Gauche_Cal.Location = New System.Drawing.Point(210, 0)
        Me.Panel_Separation_Vert_Gauche_Cal.Name = "Panel_Separation_Vert_Gauche_Cal"
        Me.Panel_Separation_Vert_Gauche_Cal.Size = New System.Drawing.Size(15, 642)
        Me.Panel_Separation_Vert_Gauche_Cal.TabIndex = 34
        '
        'Panel_Separation_Vert_Droite_Cal
        '
        Me.Panel_Separation_Vert_Droite_Cal.BackgroundImage = My.Resources.Resources.sep_r
        Me.Panel_Separation_Vert_Droite_Cal.Location = New System.Drawing.Point(785, 0)
        Me.Panel_Separation_Vert_Droite_Cal.Name = "Panel_Separation_Vert_Droite_Cal"
        Me.Panel_Separation_Vert_Droite_Cal.Size = New System.Drawing.Size(15, 642)
        Me.Panel_Separation_Vert_Droite_Cal.TabIndex = 35
        '
        'Panel_Separartion_Verti_Droite
        '
        Me.Panel_Separartion_Verti_Droite.BackgroundImage = My.Resources.Resources.sep_r
        Me.Panel_Separartion_Verti_Droite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Separartion_Verti_Droite.Location = New System.Drawing.Point(785, 0)
        Me.Panel_Separartion_Verti_Droite.Name = "Panel_Separartion_Verti_Droite"
        Me.Panel_Separartion_Verti_Droite.Size = New System.Drawing.Size(15, 641)
        Me.Panel_Separartion_Verti_Droite.TabIndex = 13
        '
        'Panel_Separation_Verti_Gauche
        '
        Me.Panel_Separation_Verti_Gauche.BackgroundImage = My.Resources.Resources.sep
        Me.Panel_Separation_Verti_Gauche.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Separation_Verti_Gauche.Location = New System.Drawing.Point(205, 0)
        Me.Panel_Separation_Verti_Gauche.Name = "Panel_Separation_Verti_Gauche"
        Me.Panel_Separation_Verti_Gauche.Size = New System.Drawing.Size(15, 641)
        Me.Panel_Separation_Verti_Gauche.TabIndex = 12
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel7.BackgroundImage = My.Resources.Resources.fd_conso_moy
        Me.Panel7.Controls.Add(Me.L_Conso_Day_Moy2)
        Me.Panel7.ForeColor = System.Drawing.Color.White
        Me.Panel7.Location = New System.Drawing.Point(0, 413)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(210, 24)
        Me.Panel7.TabIndex = 110
        '
        'L_Conso_Day_Moy2
        '
        Me.L_Conso_Day_Moy2.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_Day_Moy2.Font = New System.Drawing.Font("Roboto", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Conso_Day_Moy2.ForeColor = System.Drawing.Color.White
        Me.L_Conso_Day_Moy2.Location = New System.Drawing.Point(0, 1)
        Me.L_Conso_Day_Moy2.Name = "L_Conso_Day_Moy2"
        Me.L_Conso_Day_Moy2.Size = New System.Drawing.Size(210, 22)
        Me.L_Conso_Day_Moy2.TabIndex = 61
        Me.L_Conso_Day_Moy2.Text = "999999.999 Kw"
        Me.L_Conso_Day_Moy2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel4.BackgroundImage = My.Resources.Resources.fd_conso_moy
        Me.Panel4.Controls.Add(Me.L_Conso_Day2)
        Me.Panel4.ForeColor = System.Drawing.Color.White
        Me.Panel4.Location = New System.Drawing.Point(0, 369)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(210, 24)
        Me.Panel4.TabIndex = 108
        '
        'L_Conso_Day2
        '
        Me.L_Conso_Day2.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_Day2.Font = New System.Drawing.Font("Roboto", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Conso_Day2.ForeColor = System.Drawing.Color.White
        Me.L_Conso_Day2.Location = New System.Drawing.Point(0, 1)
        Me.L_Conso_Day2.Name = "L_Conso_Day2"
        Me.L_Conso_Day2.Size = New System.Drawing.Size(210, 22)
        Me.L_Conso_Day2.TabIndex = 61
        Me.L_Conso_Day2.Text = "999999.999 Kw"
        Me.L_Conso_Day2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'But_Conso_live
        '
        Me.But_Conso_live.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Conso_live.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.But_Conso_live.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Conso_live.Enabled = False
        Me.But_Conso_live.FlatAppearance.BorderSize = 0
        Me.But_Conso_live.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ControlLightLight
        Me.But_Conso_live.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.But_Conso_live.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Conso_live.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Conso_live.Image = CType(resources.GetObject("But_Conso_live.Image"), System.Drawing.Image)
        Me.But_Conso_live.Location = New System.Drawing.Point(156, 66)
        Me.But_Conso_live.Name = "But_Conso_live"
        Me.But_Conso_live.Size = New System.Drawing.Size(26, 26)
        Me.But_Conso_live.TabIndex = 14
        Me.But_Conso_live.TabStop = False
        Me.But_Conso_live.UseVisualStyleBackColor = False
        Me.But_Conso_live.Visible = False
        '
        'But_Load_Conso
        '
        Me.But_Load_Conso.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Load_Conso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.But_Load_Conso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Load_Conso.FlatAppearance.BorderSize = 0
        Me.But_Load_Conso.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ControlLightLight
        Me.But_Load_Conso.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.But_Load_Conso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Load_Conso.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Load_Conso.Image = CType(resources.GetObject("But_Load_Conso.Image"), System.Drawing.Image)
        Me.But_Load_Conso.Location = New System.Drawing.Point(119, 66)
        Me.But_Load_Conso.Name = "But_Load_Conso"
        Me.But_Load_Conso.Size = New System.Drawing.Size(26, 26)
        Me.But_Load_Conso.TabIndex = 12
        Me.But_Load_Conso.TabStop = False
        Me.But_Load_Conso.UseVisualStyleBackColor = False
        Me.But_Load_Conso.Visible = False
        '
        'Panel_Titre_Conso_Cal
        '
        Me.Panel_Titre_Conso_Cal.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Conso_Cal.BackgroundImage = My.Resources.Resources.actions_top_w
        Me.Panel_Titre_Conso_Cal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Conso_Cal.Controls.Add(Me.But_Conso_Action)
        Me.Panel_Titre_Conso_Cal.Controls.Add(Me.L_Conso_Moy)
        Me.Panel_Titre_Conso_Cal.Location = New System.Drawing.Point(0, 166)
        Me.Panel_Titre_Conso_Cal.Name = "Panel_Titre_Conso_Cal"
        Me.Panel_Titre_Conso_Cal.Size = New System.Drawing.Size(210, 30)
        Me.Panel_Titre_Conso_Cal.TabIndex = 97
        '
        'But_Conso_Action
        '
        Me.But_Conso_Action.FlatAppearance.BorderSize = 0
        Me.But_Conso_Action.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Conso_Action.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Conso_Action.Image = CType(resources.GetObject("But_Conso_Action.Image"), System.Drawing.Image)
        Me.But_Conso_Action.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Conso_Action.Location = New System.Drawing.Point(6, 3)
        Me.But_Conso_Action.Name = "But_Conso_Action"
        Me.But_Conso_Action.Size = New System.Drawing.Size(67, 23)
        Me.But_Conso_Action.TabIndex = 10
        Me.But_Conso_Action.TabStop = False
        Me.But_Conso_Action.Text = "Actions"
        Me.But_Conso_Action.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Conso_Action.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.But_Conso_Action.UseVisualStyleBackColor = True
        Me.But_Conso_Action.Visible = False
        '
        'L_Conso_Moy
        '
        Me.L_Conso_Moy.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Bold)
        Me.L_Conso_Moy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_Conso_Moy.Location = New System.Drawing.Point(0, 2)
        Me.L_Conso_Moy.Name = "L_Conso_Moy"
        Me.L_Conso_Moy.Size = New System.Drawing.Size(182, 27)
        Me.L_Conso_Moy.TabIndex = 50
        Me.L_Conso_Moy.Text = "Conso :"
        Me.L_Conso_Moy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'But_Collecte_Conso
        '
        Me.But_Collecte_Conso.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Collecte_Conso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Collecte_Conso.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Collecte_Conso.FlatAppearance.BorderSize = 0
        Me.But_Collecte_Conso.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Collecte_Conso.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Collecte_Conso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Collecte_Conso.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Collecte_Conso.ForeColor = System.Drawing.Color.White
        Me.But_Collecte_Conso.Image = My.Resources.Resources.p_b_dl_conso
        Me.But_Collecte_Conso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Collecte_Conso.Location = New System.Drawing.Point(0, 518)
        Me.But_Collecte_Conso.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Collecte_Conso.Name = "But_Collecte_Conso"
        Me.But_Collecte_Conso.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_Collecte_Conso.Size = New System.Drawing.Size(210, 28)
        Me.But_Collecte_Conso.TabIndex = 100
        Me.But_Collecte_Conso.TabStop = False
        Me.But_Collecte_Conso.Text = "Récupérer les consommations"
        Me.But_Collecte_Conso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Collecte_Conso.UseVisualStyleBackColor = False
        '
        'But_Puissance_Instant
        '
        Me.But_Puissance_Instant.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Puissance_Instant.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Puissance_Instant.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Puissance_Instant.FlatAppearance.BorderSize = 0
        Me.But_Puissance_Instant.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Puissance_Instant.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
    End Sub

End Class
