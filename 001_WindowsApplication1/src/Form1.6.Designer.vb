Partial Class Form1
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'CB_GZ_Triphase_Config_Coil_Type
        '
        Me.CB_GZ_Triphase_Config_Coil_Type.FormattingEnabled = True
        Me.CB_GZ_Triphase_Config_Coil_Type.Items.AddRange(New Object() {"Capteurs 80 A", "Capteurs 120 A", "Capteurs 200 A", "Capteurs 600 A"})
        Me.CB_GZ_Triphase_Config_Coil_Type.Location = New System.Drawing.Point(5, 3)
        Me.CB_GZ_Triphase_Config_Coil_Type.Name = "CB_GZ_Triphase_Config_Coil_Type"
        Me.CB_GZ_Triphase_Config_Coil_Type.Size = New System.Drawing.Size(240, 22)
        Me.CB_GZ_Triphase_Config_Coil_Type.TabIndex = 45
        Me.CB_GZ_Triphase_Config_Coil_Type.TabStop = False
        '
        'Panel_GZ_Triphase_Config_Titre
        '
        Me.Panel_GZ_Triphase_Config_Titre.BackColor = System.Drawing.Color.Transparent
        Me.Panel_GZ_Triphase_Config_Titre.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_GZ_Triphase_Config_Titre.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_GZ_Triphase_Config_Titre.Controls.Add(Me.Label1)
        Me.Panel_GZ_Triphase_Config_Titre.Location = New System.Drawing.Point(0, 1)
        Me.Panel_GZ_Triphase_Config_Titre.Name = "Panel_GZ_Triphase_Config_Titre"
        Me.Panel_GZ_Triphase_Config_Titre.Size = New System.Drawing.Size(530, 30)
        Me.Panel_GZ_Triphase_Config_Titre.TabIndex = 77
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(25, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(324, 27)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Configuration électrique"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_GZ_Triphase_Config_Phase
        '
        Me.Panel_GZ_Triphase_Config_Phase.BackColor = System.Drawing.Color.Transparent
        Me.Panel_GZ_Triphase_Config_Phase.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_GZ_Triphase_Config_Phase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_GZ_Triphase_Config_Phase.Controls.Add(Me.CB_GZ_Triphase_Config_Phase)
        Me.Panel_GZ_Triphase_Config_Phase.Location = New System.Drawing.Point(2, 38)
        Me.Panel_GZ_Triphase_Config_Phase.Name = "Panel_GZ_Triphase_Config_Phase"
        Me.Panel_GZ_Triphase_Config_Phase.Size = New System.Drawing.Size(251, 30)
        Me.Panel_GZ_Triphase_Config_Phase.TabIndex = 87
        '
        'CB_GZ_Triphase_Config_Phase
        '
        Me.CB_GZ_Triphase_Config_Phase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_GZ_Triphase_Config_Phase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_GZ_Triphase_Config_Phase.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.CB_GZ_Triphase_Config_Phase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_GZ_Triphase_Config_Phase.FormattingEnabled = True
        Me.CB_GZ_Triphase_Config_Phase.Items.AddRange(New Object() {"Monophasé (1P2W)", "Multi-phase (2P3W)", "Multi-phase (3P4W)", "Triphasé (3P4W)"})
        Me.CB_GZ_Triphase_Config_Phase.Location = New System.Drawing.Point(5, 3)
        Me.CB_GZ_Triphase_Config_Phase.Name = "CB_GZ_Triphase_Config_Phase"
        Me.CB_GZ_Triphase_Config_Phase.Size = New System.Drawing.Size(240, 22)
        Me.CB_GZ_Triphase_Config_Phase.TabIndex = 45
        Me.CB_GZ_Triphase_Config_Phase.TabStop = False
        '
        'Panel_Val_Report2
        '
        Me.Panel_Val_Report2.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Val_Report2.BackgroundImage = My.Resources.Resources.p_bloc_edit_s
        Me.Panel_Val_Report2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Val_Report2.Controls.Add(Me.Panel_GZ_Report2)
        Me.Panel_Val_Report2.Location = New System.Drawing.Point(279, 178)
        Me.Panel_Val_Report2.Name = "Panel_Val_Report2"
        Me.Panel_Val_Report2.Size = New System.Drawing.Size(81, 31)
        Me.Panel_Val_Report2.TabIndex = 1
        '
        'Panel_GZ_Report2
        '
        Me.Panel_GZ_Report2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.Panel_GZ_Report2.Controls.Add(Me.Num_GZ_Report_Off2)
        Me.Panel_GZ_Report2.Controls.Add(Me.L_GZ_Report_Off2)
        Me.Panel_GZ_Report2.ForeColor = System.Drawing.Color.White
        Me.Panel_GZ_Report2.Location = New System.Drawing.Point(5, 6)
        Me.Panel_GZ_Report2.Name = "Panel_GZ_Report2"
        Me.Panel_GZ_Report2.Size = New System.Drawing.Size(69, 19)
        Me.Panel_GZ_Report2.TabIndex = 50
        '
        'Num_GZ_Report_Off2
        '
        Me.Num_GZ_Report_Off2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Num_GZ_Report_Off2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_GZ_Report_Off2.Location = New System.Drawing.Point(54, 0)
        Me.Num_GZ_Report_Off2.Maximum = New Decimal(New Integer() {Cal_HeadW, 0, 0, 0})
        Me.Num_GZ_Report_Off2.Name = "Num_GZ_Report_Off2"
        Me.Num_GZ_Report_Off2.Size = New System.Drawing.Size(16, 18)
        Me.Num_GZ_Report_Off2.TabIndex = 26
        Me.Num_GZ_Report_Off2.TabStop = False
        '
        'L_GZ_Report_Off2
        '
        Me.L_GZ_Report_Off2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.L_GZ_Report_Off2.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_GZ_Report_Off2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_GZ_Report_Off2.Location = New System.Drawing.Point(3, 1)
        Me.L_GZ_Report_Off2.Name = "L_GZ_Report_Off2"
        Me.L_GZ_Report_Off2.Size = New System.Drawing.Size(55, 17)
        Me.L_GZ_Report_Off2.TabIndex = 11
        Me.L_GZ_Report_Off2.Text = "1h15"
        Me.L_GZ_Report_Off2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Val_Report1
        '
        Me.Panel_Val_Report1.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Val_Report1.BackgroundImage = My.Resources.Resources.p_bloc_edit_s
        Me.Panel_Val_Report1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Val_Report1.Controls.Add(Me.Panel_GZ_Report1)
        Me.Panel_Val_Report1.Location = New System.Drawing.Point(279, 108)
        Me.Panel_Val_Report1.Name = "Panel_Val_Report1"
        Me.Panel_Val_Report1.Size = New System.Drawing.Size(81, 31)
        Me.Panel_Val_Report1.TabIndex = 1
        '
        'Panel_GZ_Report1
        '
        Me.Panel_GZ_Report1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.Panel_GZ_Report1.Controls.Add(Me.Num_GZ_Report_Off1)
        Me.Panel_GZ_Report1.Controls.Add(Me.L_GZ_Report_Off1)
        Me.Panel_GZ_Report1.Location = New System.Drawing.Point(5, 6)
        Me.Panel_GZ_Report1.Name = "Panel_GZ_Report1"
        Me.Panel_GZ_Report1.Size = New System.Drawing.Size(69, 19)
        Me.Panel_GZ_Report1.TabIndex = 49
        '
        'Num_GZ_Report_Off1
        '
        Me.Num_GZ_Report_Off1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Num_GZ_Report_Off1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_GZ_Report_Off1.Location = New System.Drawing.Point(54, 0)
        Me.Num_GZ_Report_Off1.Maximum = New Decimal(New Integer() {Cal_HeadW, 0, 0, 0})
        Me.Num_GZ_Report_Off1.Name = "Num_GZ_Report_Off1"
        Me.Num_GZ_Report_Off1.Size = New System.Drawing.Size(16, 18)
        Me.Num_GZ_Report_Off1.TabIndex = 26
        Me.Num_GZ_Report_Off1.TabStop = False
        '
        'L_GZ_Report_Off1
        '
        Me.L_GZ_Report_Off1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.L_GZ_Report_Off1.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_GZ_Report_Off1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_GZ_Report_Off1.Location = New System.Drawing.Point(3, 1)
        Me.L_GZ_Report_Off1.Name = "L_GZ_Report_Off1"
        Me.L_GZ_Report_Off1.Size = New System.Drawing.Size(55, 17)
        Me.L_GZ_Report_Off1.TabIndex = 11
        Me.L_GZ_Report_Off1.Text = "1h15"
        Me.L_GZ_Report_Off1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Mode_Fonctionnement
        '
        Me.Panel_Mode_Fonctionnement.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Mode_Fonctionnement.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_Mode_Fonctionnement.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Mode_Fonctionnement.Controls.Add(Me.L_GZ_Info_Mode)
        Me.Panel_Mode_Fonctionnement.Location = New System.Drawing.Point(25, 38)
        Me.Panel_Mode_Fonctionnement.Name = "Panel_Mode_Fonctionnement"
        Me.Panel_Mode_Fonctionnement.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Mode_Fonctionnement.TabIndex = 85
        '
        'L_GZ_Info_Mode
        '
        Me.L_GZ_Info_Mode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_GZ_Info_Mode.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_GZ_Info_Mode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_GZ_Info_Mode.Location = New System.Drawing.Point(7, 7)
        Me.L_GZ_Info_Mode.Name = "L_GZ_Info_Mode"
        Me.L_GZ_Info_Mode.Size = New System.Drawing.Size(238, 16)
        Me.L_GZ_Info_Mode.TabIndex = 63
        Me.L_GZ_Info_Mode.Text = "---"
        Me.L_GZ_Info_Mode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Val_Seuil_Depas
        '
        Me.Panel_Val_Seuil_Depas.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Val_Seuil_Depas.BackgroundImage = My.Resources.Resources.p_bloc_edit_m
        Me.Panel_Val_Seuil_Depas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Val_Seuil_Depas.Controls.Add(Me.L_Unite_kWh)
        Me.Panel_Val_Seuil_Depas.Controls.Add(Me.Num_Alerte_kWh)
        Me.Panel_Val_Seuil_Depas.Location = New System.Drawing.Point(331, 250)
        Me.Panel_Val_Seuil_Depas.Name = "Panel_Val_Seuil_Depas"
        Me.Panel_Val_Seuil_Depas.Size = New System.Drawing.Size(145, 30)
        Me.Panel_Val_Seuil_Depas.TabIndex = 84
        '
        'L_Unite_kWh
        '
        Me.L_Unite_kWh.AutoSize = True
        Me.L_Unite_kWh.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Unite_kWh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Unite_kWh.Location = New System.Drawing.Point(105, 9)
        Me.L_Unite_kWh.Name = "L_Unite_kWh"
        Me.L_Unite_kWh.Size = New System.Drawing.Size(30, 14)
        Me.L_Unite_kWh.TabIndex = 74
        Me.L_Unite_kWh.Text = "kWh"
        '
        'Num_Alerte_kWh
        '
        Me.Num_Alerte_kWh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_Alerte_kWh.DecimalPlaces = 3
        Me.Num_Alerte_kWh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Num_Alerte_kWh.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Num_Alerte_kWh.Location = New System.Drawing.Point(7, 7)
        Me.Num_Alerte_kWh.Maximum = New Decimal(New Integer() {40, 0, 0, 65536})
        Me.Num_Alerte_kWh.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Num_Alerte_kWh.Name = "Num_Alerte_kWh"
        Me.Num_Alerte_kWh.Size = New System.Drawing.Size(98, 18)
        Me.Num_Alerte_kWh.TabIndex = Cal_ColW
        Me.Num_Alerte_kWh.TabStop = False
        Me.Num_Alerte_kWh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Num_Alerte_kWh.Value = New Decimal(New Integer() {40, 0, 0, 65536})
        '
        'Panel_Titre_Alerte_Conso
        '
        Me.Panel_Titre_Alerte_Conso.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Alerte_Conso.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_Alerte_Conso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Alerte_Conso.Controls.Add(Me.Panel3)
        Me.Panel_Titre_Alerte_Conso.Controls.Add(Me.L_TxtalerteConso)
        Me.Panel_Titre_Alerte_Conso.Location = New System.Drawing.Point(25, 215)
        Me.Panel_Titre_Alerte_Conso.Name = "Panel_Titre_Alerte_Conso"
        Me.Panel_Titre_Alerte_Conso.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_Alerte_Conso.TabIndex = 79
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(436, 36)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(225, 119)
        Me.Panel3.TabIndex = 88
        '
        'L_TxtalerteConso
        '
        Me.L_TxtalerteConso.BackColor = System.Drawing.Color.Transparent
        Me.L_TxtalerteConso.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_TxtalerteConso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_TxtalerteConso.Location = New System.Drawing.Point(27, 2)
        Me.L_TxtalerteConso.Name = "L_TxtalerteConso"
        Me.L_TxtalerteConso.Size = New System.Drawing.Size(372, 27)
        Me.L_TxtalerteConso.TabIndex = 47
        Me.L_TxtalerteConso.Text = "Alerte de consommation***"
        Me.L_TxtalerteConso.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Select_Report2
        '
        Me.Panel_Select_Report2.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Select_Report2.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_Select_Report2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Select_Report2.Controls.Add(Me.CB_GZ_ReportOff2)
        Me.Panel_Select_Report2.Location = New System.Drawing.Point(25, 178)
        Me.Panel_Select_Report2.Name = "Panel_Select_Report2"
        Me.Panel_Select_Report2.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Select_Report2.TabIndex = 83
        '
        'CB_GZ_ReportOff2
        '
        Me.CB_GZ_ReportOff2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_GZ_ReportOff2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_GZ_ReportOff2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.CB_GZ_ReportOff2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_GZ_ReportOff2.FormattingEnabled = True
        Me.CB_GZ_ReportOff2.Items.AddRange(New Object() {"Rep2", "Perso"})
        Me.CB_GZ_ReportOff2.Location = New System.Drawing.Point(5, 3)
        Me.CB_GZ_ReportOff2.Name = "CB_GZ_ReportOff2"
        Me.CB_GZ_ReportOff2.Size = New System.Drawing.Size(240, 22)
        Me.CB_GZ_ReportOff2.TabIndex = 47
        Me.CB_GZ_ReportOff2.TabStop = False
        '
        'Panel_Select_Report1
        '
        Me.Panel_Select_Report1.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Select_Report1.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_Select_Report1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Select_Report1.Controls.Add(Me.CB_GZ_ReportOff1)
        Me.Panel_Select_Report1.Location = New System.Drawing.Point(25, 108)
        Me.Panel_Select_Report1.Name = "Panel_Select_Report1"
        Me.Panel_Select_Report1.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Select_Report1.TabIndex = 82
        '
        'CB_GZ_ReportOff1
        '
        Me.CB_GZ_ReportOff1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_GZ_ReportOff1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_GZ_ReportOff1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.CB_GZ_ReportOff1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_GZ_ReportOff1.FormattingEnabled = True
        Me.CB_GZ_ReportOff1.Items.AddRange(New Object() {"Rep1", "Perso"})
        Me.CB_GZ_ReportOff1.Location = New System.Drawing.Point(5, 3)
        Me.CB_GZ_ReportOff1.Name = "CB_GZ_ReportOff1"
        Me.CB_GZ_ReportOff1.Size = New System.Drawing.Size(240, 22)
        Me.CB_GZ_ReportOff1.TabIndex = 45
        Me.CB_GZ_ReportOff1.TabStop = False
        '
        'Panel_Titre_Val_Report2
        '
        Me.Panel_Titre_Val_Report2.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Val_Report2.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_Val_Report2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Val_Report2.Controls.Add(Me.L_GZ_RepOff2)
        Me.Panel_Titre_Val_Report2.Location = New System.Drawing.Point(25, 144)
        Me.Panel_Titre_Val_Report2.Name = "Panel_Titre_Val_Report2"
        Me.Panel_Titre_Val_Report2.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_Val_Report2.TabIndex = 78
        '
        'L_GZ_RepOff2
        '
        Me.L_GZ_RepOff2.BackColor = System.Drawing.Color.Transparent
        Me.L_GZ_RepOff2.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_GZ_RepOff2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_GZ_RepOff2.Location = New System.Drawing.Point(25, 0)
        Me.L_GZ_RepOff2.Name = "L_GZ_RepOff2"
        Me.L_GZ_RepOff2.Size = New System.Drawing.Size(478, 27)
        Me.L_GZ_RepOff2.TabIndex = 46
        Me.L_GZ_RepOff2.Text = "Valeur du report d'extinction 2"
        Me.L_GZ_RepOff2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Titre_Val_Report1
        '
        Me.Panel_Titre_Val_Report1.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Val_Report1.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_Val_Report1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Val_Report1.Controls.Add(Me.L_GZ_RepOff1)
        Me.Panel_Titre_Val_Report1.Location = New System.Drawing.Point(25, Cal_ColW)
        Me.Panel_Titre_Val_Report1.Name = "Panel_Titre_Val_Report1"
        Me.Panel_Titre_Val_Report1.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_Val_Report1.TabIndex = 77
        '
        'L_GZ_RepOff1
        '
        Me.L_GZ_RepOff1.BackColor = System.Drawing.Color.Transparent
        Me.L_GZ_RepOff1.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_GZ_RepOff1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_GZ_RepOff1.Location = New System.Drawing.Point(25, 0)
        Me.L_GZ_RepOff1.Name = "L_GZ_RepOff1"
        Me.L_GZ_RepOff1.Size = New System.Drawing.Size(452, 27)
        Me.L_GZ_RepOff1.TabIndex = 44
        Me.L_GZ_RepOff1.Text = "Valeur du report d'extinction 1"
        Me.L_GZ_RepOff1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Titre_Mode_Fonctionnement
        '
        Me.Panel_Titre_Mode_Fonctionnement.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Mode_Fonctionnement.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_Mode_Fonctionnement.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Mode_Fonctionnement.Controls.Add(Me.L_GZ_Mode)
        Me.Panel_Titre_Mode_Fonctionnement.Location = New System.Drawing.Point(25, 4)
        Me.Panel_Titre_Mode_Fonctionnement.Name = "Panel_Titre_Mode_Fonctionnement"
        Me.Panel_Titre_Mode_Fonctionnement.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_Mode_Fonctionnement.TabIndex = 76
        '
        'L_GZ_Mode
        '
        Me.L_GZ_Mode.BackColor = System.Drawing.Color.Transparent
        Me.L_GZ_Mode.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_GZ_Mode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_GZ_Mode.Location = New System.Drawing.Point(25, 0)
        Me.L_GZ_Mode.Name = "L_GZ_Mode"
        Me.L_GZ_Mode.Size = New System.Drawing.Size(324, 27)
        Me.L_GZ_Mode.TabIndex = 62
        Me.L_GZ_Mode.Text = "Mode de fonctionnement"
        Me.L_GZ_Mode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Adresse_Mac
        '
        Me.Panel_Adresse_Mac.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Adresse_Mac.BackgroundImage = My.Resources.Resources.p_bloc_edit_m
        Me.Panel_Adresse_Mac.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Adresse_Mac.Controls.Add(Me.MT_GZ_MAC)
        Me.Panel_Adresse_Mac.Location = New System.Drawing.Point(25, 43)
        Me.Panel_Adresse_Mac.Name = "Panel_Adresse_Mac"
        Me.Panel_Adresse_Mac.Size = New System.Drawing.Size(144, 30)
        Me.Panel_Adresse_Mac.TabIndex = 133
        '
        'MT_GZ_MAC
        '
        Me.MT_GZ_MAC.BackColor = System.Drawing.Color.White
        Me.MT_GZ_MAC.BeepOnError = True
        Me.MT_GZ_MAC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MT_GZ_MAC.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.MT_GZ_MAC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.MT_GZ_MAC.Location = New System.Drawing.Point(12, 7)
        Me.MT_GZ_MAC.Mask = "AA:AA:AA:AA:AA:AA"
        Me.MT_GZ_MAC.MaximumSize = New System.Drawing.Size(1000, 1000)
        Me.MT_GZ_MAC.Name = "MT_GZ_MAC"
        Me.MT_GZ_MAC.ReadOnly = True
        Me.MT_GZ_MAC.Size = New System.Drawing.Size(120, 17)
        Me.MT_GZ_MAC.TabIndex = Cal_HeadW
        Me.MT_GZ_MAC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Pic_Doc_App_Master_Pic
        '
        Me.Pic_Doc_App_Master_Pic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic_Doc_App_Master_Pic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Doc_App_Master_Pic.Location = New System.Drawing.Point(25, 101)
        Me.Pic_Doc_App_Master_Pic.Name = "Pic_Doc_App_Master_Pic"
        Me.Pic_Doc_App_Master_Pic.Size = New System.Drawing.Size(683, 328)
        Me.Pic_Doc_App_Master_Pic.TabIndex = 82
        Me.Pic_Doc_App_Master_Pic.TabStop = False
        '
        'Panel_Titre_Adresse_Mac
        '
        Me.Panel_Titre_Adresse_Mac.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Adresse_Mac.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_Adresse_Mac.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Adresse_Mac.Controls.Add(Me.L_GZ_MAC)
        Me.Panel_Titre_Adresse_Mac.Location = New System.Drawing.Point(25, 7)
        Me.Panel_Titre_Adresse_Mac.Name = "Panel_Titre_Adresse_Mac"
        Me.Panel_Titre_Adresse_Mac.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_Adresse_Mac.TabIndex = 81
        '
        'L_GZ_MAC
        '
        Me.L_GZ_MAC.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_GZ_MAC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_GZ_MAC.Location = New System.Drawing.Point(25, 0)
        Me.L_GZ_MAC.Name = "L_GZ_MAC"
        Me.L_GZ_MAC.Size = New System.Drawing.Size(173, 27)
        Me.L_GZ_MAC.TabIndex = 43
        Me.L_GZ_MAC.Text = "Adresse MAC"
        Me.L_GZ_MAC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Titre_BPRF
        '
        Me.Panel_Titre_BPRF.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_BPRF.BackgroundImage = My.Resources.Resources.fd_titre_w
        Me.Panel_Titre_BPRF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_BPRF.Controls.Add(Me.L_Titre_BP_RF)
        Me.Panel_Titre_BPRF.Location = New System.Drawing.Point(3, 3)
        Me.Panel_Titre_BPRF.Name = "Panel_Titre_BPRF"
        Me.Panel_Titre_BPRF.Size = New System.Drawing.Size(530, 30)
        Me.Panel_Titre_BPRF.TabIndex = 75
        '
        'L_Titre_BP_RF
        '
        Me.L_Titre_BP_RF.BackColor = System.Drawing.Color.Transparent
        Me.L_Titre_BP_RF.Font = New System.Drawing.Font("Roboto", 12.0!)
        Me.L_Titre_BP_RF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Titre_BP_RF.Location = New System.Drawing.Point(25, 0)
        Me.L_Titre_BP_RF.Name = "L_Titre_BP_RF"
        Me.L_Titre_BP_RF.Size = New System.Drawing.Size(399, 27)
        Me.L_Titre_BP_RF.TabIndex = 7
        Me.L_Titre_BP_RF.Text = "Boutons poussoirs RF associés:"
        Me.L_Titre_BP_RF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_RF_But1
        '
        Me.Panel_RF_But1.BackColor = System.Drawing.Color.White
        Me.Panel_RF_But1.BackgroundImage = My.Resources.Resources.p_bloc_edit_l
        Me.Panel_RF_But1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_RF_But1.Controls.Add(Me.But_RF_Button1_add)
        Me.Panel_RF_But1.Controls.Add(Me.CB_RF_Button1)
        Me.Panel_RF_But1.Location = New System.Drawing.Point(0, 0)
        Me.Panel_RF_But1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_RF_But1.Name = "Panel_RF_But1"
        Me.Panel_RF_But1.Size = New System.Drawing.Size(344, 36)
        Me.Panel_RF_But1.TabIndex = 87
        '
        'But_RF_Button1_add
        '
        Me.But_RF_Button1_add.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_RF_Button1_add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_RF_Button1_add.FlatAppearance.BorderSize = 0
        Me.But_RF_Button1_add.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RF_Button1_add.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RF_Button1_add.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_RF_Button1_add.Font = New System.Drawing.Font("Roboto", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_RF_Button1_add.ForeColor = System.Drawing.Color.White
        Me.But_RF_Button1_add.Image = My.Resources.Resources.p_b_ajout_all
        Me.But_RF_Button1_add.Location = New System.Drawing.Point(312, 0)
        Me.But_RF_Button1_add.Name = "But_RF_Button1_add"
        Me.But_RF_Button1_add.Size = New System.Drawing.Size(29, 29)
        Me.But_RF_Button1_add.TabIndex = 38
        Me.But_RF_Button1_add.TabStop = False
        Me.But_RF_Button1_add.UseVisualStyleBackColor = False
        '
        'CB_RF_Button1
        '
        Me.CB_RF_Button1.BackColor = System.Drawing.Color.White
        Me.CB_RF_Button1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_RF_Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_RF_Button1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CB_RF_Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_RF_Button1.FormattingEnabled = True
        Me.CB_RF_Button1.Location = New System.Drawing.Point(5, 3)
        Me.CB_RF_Button1.Name = "CB_RF_Button1"
        Me.CB_RF_Button1.Size = New System.Drawing.Size(302, 23)
        Me.CB_RF_Button1.TabIndex = 36
        Me.CB_RF_Button1.TabStop = False
        '
        'Panel_RF_But2
        '
        Me.Panel_RF_But2.BackColor = System.Drawing.Color.White
        Me.Panel_RF_But2.BackgroundImage = My.Resources.Resources.p_bloc_edit_l
        Me.Panel_RF_But2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_RF_But2.Controls.Add(Me.But_RF_Button2_add)
        Me.Panel_RF_But2.Controls.Add(Me.CB_RF_Button2)
        Me.Panel_RF_But2.Location = New System.Drawing.Point(0, 36)
        Me.Panel_RF_But2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_RF_But2.Name = "Panel_RF_But2"
        Me.Panel_RF_But2.Size = New System.Drawing.Size(344, 36)
        Me.Panel_RF_But2.TabIndex = 88
        '
        'But_RF_Button2_add
        '
        Me.But_RF_Button2_add.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_RF_Button2_add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_RF_Button2_add.FlatAppearance.BorderSize = 0
        Me.But_RF_Button2_add.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RF_Button2_add.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RF_Button2_add.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_RF_Button2_add.Font = New System.Drawing.Font("Roboto", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_RF_Button2_add.ForeColor = System.Drawing.Color.White
        Me.But_RF_Button2_add.Image = My.Resources.Resources.p_b_ajout_all
        Me.But_RF_Button2_add.Location = New System.Drawing.Point(312, 0)
        Me.But_RF_Button2_add.Name = "But_RF_Button2_add"
        Me.But_RF_Button2_add.Size = New System.Drawing.Size(29, 29)
        Me.But_RF_Button2_add.TabIndex = 39
        Me.But_RF_Button2_add.TabStop = False
        Me.But_RF_Button2_add.UseVisualStyleBackColor = False
        '
        'CB_RF_Button2
        '
        Me.CB_RF_Button2.BackColor = System.Drawing.Color.White
        Me.CB_RF_Button2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_RF_Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_RF_Button2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CB_RF_Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_RF_Button2.FormattingEnabled = True
        Me.CB_RF_Button2.Location = New System.Drawing.Point(5, 3)
        Me.CB_RF_Button2.Name = "CB_RF_Button2"
        Me.CB_RF_Button2.Size = New System.Drawing.Size(302, 23)
        Me.CB_RF_Button2.TabIndex = 36
        Me.CB_RF_Button2.TabStop = False
        '
        'Panel_RF_But3
        '
        Me.Panel_RF_But3.BackColor = System.Drawing.Color.White
        Me.Panel_RF_But3.BackgroundImage = My.Resources.Resources.p_bloc_edit_l
        Me.Panel_RF_But3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_RF_But3.Controls.Add(Me.But_RF_Button3_add)
        Me.Panel_RF_But3.Controls.Add(Me.CB_RF_Button3)
        Me.Panel_RF_But3.Location = New System.Drawing.Point(0, 72)
        Me.Panel_RF_But3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_RF_But3.Name = "Panel_RF_But3"
        Me.Panel_RF_But3.Size = New System.Drawing.Size(344, 36)
        Me.Panel_RF_But3.TabIndex = 88
        '
        'But_RF_Button3_add
        '
        Me.But_RF_Button3_add.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_RF_Button3_add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_RF_Button3_add.FlatAppearance.BorderSize = 0
        Me.But_RF_Button3_add.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RF_Button3_add.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RF_Button3_add.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_RF_Button3_add.Font = New System.Drawing.Font("Roboto", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_RF_Button3_add.ForeColor = System.Drawing.Color.White
        Me.But_RF_Button3_add.Image = My.Resources.Resources.p_b_ajout_all
        Me.But_RF_Button3_add.Location = New System.Drawing.Point(312, 0)
        Me.But_RF_Button3_add.Name = "But_RF_Button3_add"
        Me.But_RF_Button3_add.Size = New System.Drawing.Size(29, 29)
        Me.But_RF_Button3_add.TabIndex = 39
        Me.But_RF_Button3_add.TabStop = False
        Me.But_RF_Button3_add.UseVisualStyleBackColor = False
        '
        'CB_RF_Button3
        '
        Me.CB_RF_Button3.BackColor = System.Drawing.Color.White
        Me.CB_RF_Button3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_RF_Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_RF_Button3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CB_RF_Button3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_RF_Button3.FormattingEnabled = True
        Me.CB_RF_Button3.Location = New System.Drawing.Point(5, 3)
        Me.CB_RF_Button3.Name = "CB_RF_Button3"
        Me.CB_RF_Button3.Size = New System.Drawing.Size(302, 23)
        Me.CB_RF_Button3.TabIndex = 36
        Me.CB_RF_Button3.TabStop = False
        '
        'Panel_RF_But4
        '
        Me.Panel_RF_But4.BackColor = System.Drawing.Color.White
        Me.Panel_RF_But4.BackgroundImage = My.Resources.Resources.p_bloc_edit_l
        Me.Panel_RF_But4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_RF_But4.Controls.Add(Me.But_RF_Button4_add)
        Me.Panel_RF_But4.Controls.Add(Me.CB_RF_Button4)
        Me.Panel_RF_But4.Location = New System.Drawing.Point(0, 108)
        Me.Panel_RF_But4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_RF_But4.Name = "Panel_RF_But4"
        Me.Panel_RF_But4.Size = New System.Drawing.Size(344, 36)
        Me.Panel_RF_But4.TabIndex = 89
        '
        'But_RF_Button4_add
        '
        Me.But_RF_Button4_add.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_RF_Button4_add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_RF_Button4_add.FlatAppearance.BorderSize = 0
        Me.But_RF_Button4_add.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RF_Button4_add.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RF_Button4_add.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_RF_Button4_add.Font = New System.Drawing.Font("Roboto", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_RF_Button4_add.ForeColor = System.Drawing.Color.White
        Me.But_RF_Button4_add.Image = My.Resources.Resources.p_b_ajout_all
        Me.But_RF_Button4_add.Location = New System.Drawing.Point(312, 0)
        Me.But_RF_Button4_add.Name = "But_RF_Button4_add"
        Me.But_RF_Button4_add.Size = New System.Drawing.Size(29, 29)
        Me.But_RF_Button4_add.TabIndex = 39
        Me.But_RF_Button4_add.TabStop = False
        Me.But_RF_Button4_add.UseVisualStyleBackColor = False
        '
        'CB_RF_Button4
        '
        Me.CB_RF_Button4.BackColor = System.Drawing.Color.White
        Me.CB_RF_Button4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_RF_Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_RF_Button4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CB_RF_Button4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_RF_Button4.FormattingEnabled = True
        Me.CB_RF_Button4.Location = New System.Drawing.Point(5, 3)
        Me.CB_RF_Button4.Name = "CB_RF_Button4"
        Me.CB_RF_Button4.Size = New System.Drawing.Size(302, 23)
        Me.CB_RF_Button4.TabIndex = 36
        Me.CB_RF_Button4.TabStop = False
        '
        'Panel_RF_But5
        '
        Me.Panel_RF_But5.BackColor = System.Drawing.Color.White
        Me.Panel_RF_But5.BackgroundImage = My.Resources.Resources.p_bloc_edit_l
        Me.Panel_RF_But5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_RF_But5.Controls.Add(Me.But_RF_Button5_add)
        Me.Panel_RF_But5.Controls.Add(Me.CB_RF_Button5)
        Me.Panel_RF_But5.Location = New System.Drawing.Point(0, 144)
        Me.Panel_RF_But5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_RF_But5.Name = "Panel_RF_But5"
        Me.Panel_RF_But5.Size = New System.Drawing.Size(344, 36)
        Me.Panel_RF_But5.TabIndex = 90
        '
        'But_RF_Button5_add
        '
        Me.But_RF_Button5_add.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_RF_Button5_add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_RF_Button5_add.FlatAppearance.BorderSize = 0
        Me.But_RF_Button5_add.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RF_Button5_add.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_RF_Button5_add.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_RF_Button5_add.Font = New System.Drawing.Font("Roboto", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_RF_Button5_add.ForeColor = System.Drawing.Color.White
        Me.But_RF_Button5_add.Image = My.Resources.Resources.p_b_ajout_all
        Me.But_RF_Button5_add.Location = New System.Drawing.Point(312, 0)
        Me.But_RF_Button5_add.Name = "But_RF_Button5_add"
        Me.But_RF_Button5_add.Size = New System.Drawing.Size(29, 29)
        Me.But_RF_Button5_add.TabIndex = 39
        Me.But_RF_Button5_add.TabStop = False
        Me.But_RF_Button5_add.UseVisualStyleBackColor = False
        '
        'CB_RF_Button5
        '
        Me.CB_RF_Button5.BackColor = System.Drawing.Color.White
        Me.CB_RF_Button5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_RF_Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_RF_Button5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CB_RF_Button5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_RF_Button5.FormattingEnabled = True
        Me.CB_RF_Button5.Location = New System.Drawing.Point(5, 3)
        Me.CB_RF_Button5.Name = "CB_RF_Button5"
        Me.CB_RF_Button5.Size = New System.Drawing.Size(302, 23)
        Me.CB_RF_Button5.TabIndex = 36
        Me.CB_RF_Button5.TabStop = False
        '
        'Panel_Mode_FCT_Bouton
        '
        Me.Panel_Mode_FCT_Bouton.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Mode_FCT_Bouton.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_Mode_FCT_Bouton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Mode_FCT_Bouton.Controls.Add(Me.CB_Accessory_Button_Config)
        Me.Panel_Mode_FCT_Bouton.Location = New System.Drawing.Point(368, 67)
        Me.Panel_Mode_FCT_Bouton.Name = "Panel_Mode_FCT_Bouton"
        Me.Panel_Mode_FCT_Bouton.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Mode_FCT_Bouton.TabIndex = 107
        Me.Panel_Mode_FCT_Bouton.Visible = False
        '
        'CB_Accessory_Button_Config
        '
        Me.CB_Accessory_Button_Config.BackColor = System.Drawing.Color.White
        Me.CB_Accessory_Button_Config.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Accessory_Button_Config.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Accessory_Button_Config.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CB_Accessory_Button_Config.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_Accessory_Button_Config.FormattingEnabled = True
        Me.CB_Accessory_Button_Config.Location = New System.Drawing.Point(5, 3)
        Me.CB_Accessory_Button_Config.Name = "CB_Accessory_Button_Config"
        Me.CB_Accessory_Button_Config.Size = New System.Drawing.Size(240, 23)
        Me.CB_Accessory_Button_Config.TabIndex = 36
        Me.CB_Accessory_Button_Config.TabStop = False
        Me.CB_Accessory_Button_Config.Visible = False
        '
        'Panel_Action_T_Haute
        '
        Me.Panel_Action_T_Haute.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Action_T_Haute.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_Action_T_Haute.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Action_T_Haute.Controls.Add(Me.CB_Accessory_Temp_High_Config)
        Me.Panel_Action_T_Haute.Location = New System.Drawing.Point(249, 7)
        Me.Panel_Action_T_Haute.Name = "Panel_Action_T_Haute"
        Me.Panel_Action_T_Haute.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Action_T_Haute.TabIndex = 86
        '
        'CB_Accessory_Temp_High_Config
        '
        Me.CB_Accessory_Temp_High_Config.BackColor = System.Drawing.Color.White
        Me.CB_Accessory_Temp_High_Config.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Accessory_Temp_High_Config.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Accessory_Temp_High_Config.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CB_Accessory_Temp_High_Config.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_Accessory_Temp_High_Config.FormattingEnabled = True
        Me.CB_Accessory_Temp_High_Config.Items.AddRange(New Object() {"Inactif", "OFF Forcé", "ON forcé"})
        Me.CB_Accessory_Temp_High_Config.Location = New System.Drawing.Point(5, 3)
        Me.CB_Accessory_Temp_High_Config.Name = "CB_Accessory_Temp_High_Config"
        Me.CB_Accessory_Temp_High_Config.Size = New System.Drawing.Size(240, 23)
        Me.CB_Accessory_Temp_High_Config.TabIndex = 36
        Me.CB_Accessory_Temp_High_Config.TabStop = False
        '
        'Panel_Action_T_Basse
        '
        Me.Panel_Action_T_Basse.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Action_T_Basse.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_Action_T_Basse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Action_T_Basse.Controls.Add(Me.CB_Accessory_Temp_Low_Config)
        Me.Panel_Action_T_Basse.Location = New System.Drawing.Point(249, 47)
        Me.Panel_Action_T_Basse.Name = "Panel_Action_T_Basse"
        Me.Panel_Action_T_Basse.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Action_T_Basse.TabIndex = 110
        '
        'CB_Accessory_Temp_Low_Config
        '
        Me.CB_Accessory_Temp_Low_Config.BackColor = System.Drawing.Color.White
        Me.CB_Accessory_Temp_Low_Config.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Accessory_Temp_Low_Config.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Accessory_Temp_Low_Config.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CB_Accessory_Temp_Low_Config.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_Accessory_Temp_Low_Config.FormattingEnabled = True
        Me.CB_Accessory_Temp_Low_Config.Items.AddRange(New Object() {"Inactif", "OFF Forcé", "ON forcé"})
        Me.CB_Accessory_Temp_Low_Config.Location = New System.Drawing.Point(5, 3)
        Me.CB_Accessory_Temp_Low_Config.Name = "CB_Accessory_Temp_Low_Config"
        Me.CB_Accessory_Temp_Low_Config.Size = New System.Drawing.Size(240, 23)
        Me.CB_Accessory_Temp_Low_Config.TabIndex = 36
        Me.CB_Accessory_Temp_Low_Config.TabStop = False
        '
        'Panel_RF_Temp_Lo
        '
        Me.Panel_RF_Temp_Lo.BackColor = System.Drawing.Color.Transparent
        Me.Panel_RF_Temp_Lo.BackgroundImage = My.Resources.Resources.p_bloc_edit_m
        Me.Panel_RF_Temp_Lo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_RF_Temp_Lo.Controls.Add(Me.L_Temp_Basse_degreC)
        Me.Panel_RF_Temp_Lo.Controls.Add(Me.Num_Accessory_Temp_Low_Value)
        Me.Panel_RF_Temp_Lo.Location = New System.Drawing.Point(507, 47)
        Me.Panel_RF_Temp_Lo.Name = "Panel_RF_Temp_Lo"
        Me.Panel_RF_Temp_Lo.Size = New System.Drawing.Size(145, 30)
        Me.Panel_RF_Temp_Lo.TabIndex = 109
        '
        'L_Temp_Basse_degreC
        '
        Me.L_Temp_Basse_degreC.AutoSize = True
        Me.L_Temp_Basse_degreC.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Temp_Basse_degreC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Temp_Basse_degreC.Location = New System.Drawing.Point(100, 6)
        Me.L_Temp_Basse_degreC.Name = "L_Temp_Basse_degreC"
        Me.L_Temp_Basse_degreC.Size = New System.Drawing.Size(19, 14)
        Me.L_Temp_Basse_degreC.TabIndex = 74
        Me.L_Temp_Basse_degreC.Text = "°C"
        '
        'Num_Accessory_Temp_Low_Value
        '
        Me.Num_Accessory_Temp_Low_Value.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_Accessory_Temp_Low_Value.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Num_Accessory_Temp_Low_Value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Num_Accessory_Temp_Low_Value.Location = New System.Drawing.Point(24, 6)
        Me.Num_Accessory_Temp_Low_Value.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Num_Accessory_Temp_Low_Value.Name = "Num_Accessory_Temp_Low_Value"
        Me.Num_Accessory_Temp_Low_Value.Size = New System.Drawing.Size(76, 19)
        Me.Num_Accessory_Temp_Low_Value.TabIndex = Cal_ColW
        Me.Num_Accessory_Temp_Low_Value.TabStop = False
        Me.Num_Accessory_Temp_Low_Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Num_Accessory_Temp_Low_Value.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Panel_RF_Temp_Hi
        '
        Me.Panel_RF_Temp_Hi.BackColor = System.Drawing.Color.Transparent
        Me.Panel_RF_Temp_Hi.BackgroundImage = My.Resources.Resources.p_bloc_edit_m
        Me.Panel_RF_Temp_Hi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_RF_Temp_Hi.Controls.Add(Me.L_Temp_Haut_degreC)
        Me.Panel_RF_Temp_Hi.Controls.Add(Me.Num_Accessory_Temp_High_Value)
        Me.Panel_RF_Temp_Hi.Location = New System.Drawing.Point(507, 7)
        Me.Panel_RF_Temp_Hi.Name = "Panel_RF_Temp_Hi"
        Me.Panel_RF_Temp_Hi.Size = New System.Drawing.Size(145, 30)
        Me.Panel_RF_Temp_Hi.TabIndex = 85
        '
        'L_Temp_Haut_degreC
        '
        Me.L_Temp_Haut_degreC.AutoSize = True
        Me.L_Temp_Haut_degreC.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Temp_Haut_degreC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Temp_Haut_degreC.Location = New System.Drawing.Point(100, 6)
        Me.L_Temp_Haut_degreC.Name = "L_Temp_Haut_degreC"
        Me.L_Temp_Haut_degreC.Size = New System.Drawing.Size(19, 14)
        Me.L_Temp_Haut_degreC.TabIndex = 74
        Me.L_Temp_Haut_degreC.Text = "°C"
        '
        'Num_Accessory_Temp_High_Value
        '
        Me.Num_Accessory_Temp_High_Value.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_Accessory_Temp_High_Value.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Num_Accessory_Temp_High_Value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Num_Accessory_Temp_High_Value.Location = New System.Drawing.Point(24, 6)
        Me.Num_Accessory_Temp_High_Value.Maximum = New Decimal(New Integer() {35, 0, 0, 0})
        Me.Num_Accessory_Temp_High_Value.Minimum = New Decimal(New Integer() {15, 0, 0, 0})
    End Sub

End Class
