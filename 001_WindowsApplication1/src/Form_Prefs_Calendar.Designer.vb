<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Prefs_Calendar
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Prefs_Calendar))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.infogestcal = New System.Windows.Forms.PictureBox()
        Me.InfoFeries = New System.Windows.Forms.PictureBox()
        Me.But_Modele_Calendrier = New System.Windows.Forms.Button()
        Me.L_End_Heure = New System.Windows.Forms.Label()
        Me.Check_Dim = New System.Windows.Forms.CheckBox()
        Me.L_Start_Heure = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Num_Work_End = New System.Windows.Forms.NumericUpDown()
        Me.L_Work_End = New System.Windows.Forms.Label()
        Me.Check_Sam = New System.Windows.Forms.CheckBox()
        Me.Panel_GZ_Report1 = New System.Windows.Forms.Panel()
        Me.Num_Work_Start = New System.Windows.Forms.NumericUpDown()
        Me.L_Work_Start = New System.Windows.Forms.Label()
        Me.L_WeekWork = New System.Windows.Forms.Label()
        Me.Check_Ven = New System.Windows.Forms.CheckBox()
        Me.But_Edit_Holidays = New System.Windows.Forms.Button()
        Me.Check_Jeu = New System.Windows.Forms.CheckBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.L_prefs_Holidays = New System.Windows.Forms.Label()
        Me.But_List_Holidays = New System.Windows.Forms.Button()
        Me.Check_Mer = New System.Windows.Forms.CheckBox()
        Me.Check_Mar = New System.Windows.Forms.CheckBox()
        Me.Combo_Holidays = New System.Windows.Forms.ComboBox()
        Me.Check_Lun = New System.Windows.Forms.CheckBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.L_Holidays = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.L_Pref_Heures = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.L_GestCal = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.But_Ok = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.CheckBox_Expir_Repeat_cal = New System.Windows.Forms.CheckBox()
        Me.Panel_Header.SuspendLayout()
        CType(Me.infogestcal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoFeries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.Num_Work_End, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_GZ_Report1.SuspendLayout()
        CType(Me.Num_Work_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Header.Controls.Add(Me.infogestcal)
        Me.Panel_Header.Controls.Add(Me.InfoFeries)
        Me.Panel_Header.Controls.Add(Me.But_Modele_Calendrier)
        Me.Panel_Header.Controls.Add(Me.L_End_Heure)
        Me.Panel_Header.Controls.Add(Me.Check_Dim)
        Me.Panel_Header.Controls.Add(Me.L_Start_Heure)
        Me.Panel_Header.Controls.Add(Me.Panel2)
        Me.Panel_Header.Controls.Add(Me.Check_Sam)
        Me.Panel_Header.Controls.Add(Me.Panel_GZ_Report1)
        Me.Panel_Header.Controls.Add(Me.L_WeekWork)
        Me.Panel_Header.Controls.Add(Me.Check_Ven)
        Me.Panel_Header.Controls.Add(Me.But_Edit_Holidays)
        Me.Panel_Header.Controls.Add(Me.Check_Jeu)
        Me.Panel_Header.Controls.Add(Me.Panel13)
        Me.Panel_Header.Controls.Add(Me.But_List_Holidays)
        Me.Panel_Header.Controls.Add(Me.Check_Mer)
        Me.Panel_Header.Controls.Add(Me.Check_Mar)
        Me.Panel_Header.Controls.Add(Me.Combo_Holidays)
        Me.Panel_Header.Controls.Add(Me.Check_Lun)
        Me.Panel_Header.Controls.Add(Me.Panel15)
        Me.Panel_Header.Controls.Add(Me.L_Holidays)
        Me.Panel_Header.Controls.Add(Me.Panel7)
        Me.Panel_Header.Controls.Add(Me.Panel12)
        Me.Panel_Header.Controls.Add(Me.Panel9)
        Me.Panel_Header.Controls.Add(Me.Panel17)
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Controls.Add(Me.CheckBox_Expir_Repeat_cal)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(466, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'infogestcal
        '
        Me.infogestcal.BackColor = System.Drawing.Color.Transparent
        Me.infogestcal.Image = My.Resources.Resources.p_infos_v
        Me.infogestcal.InitialImage = Nothing
        Me.infogestcal.Location = New System.Drawing.Point(88, 105)
        Me.infogestcal.Name = "infogestcal"
        Me.infogestcal.Size = New System.Drawing.Size(30, 30)
        Me.infogestcal.TabIndex = 140
        Me.infogestcal.TabStop = False
        '
        'InfoFeries
        '
        Me.InfoFeries.BackColor = System.Drawing.Color.Transparent
        Me.InfoFeries.Image = My.Resources.Resources.p_infos_v
        Me.InfoFeries.InitialImage = Nothing
        Me.InfoFeries.Location = New System.Drawing.Point(74, 409)
        Me.InfoFeries.Name = "InfoFeries"
        Me.InfoFeries.Size = New System.Drawing.Size(30, 30)
        Me.InfoFeries.TabIndex = 141
        Me.InfoFeries.TabStop = False
        '
        'But_Modele_Calendrier
        '
        Me.But_Modele_Calendrier.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Modele_Calendrier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Modele_Calendrier.FlatAppearance.BorderSize = 0
        Me.But_Modele_Calendrier.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Modele_Calendrier.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Modele_Calendrier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Modele_Calendrier.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Modele_Calendrier.ForeColor = System.Drawing.Color.White
        Me.But_Modele_Calendrier.Image = My.Resources.Resources.p_info
        Me.But_Modele_Calendrier.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Modele_Calendrier.Location = New System.Drawing.Point(236, 423)
        Me.But_Modele_Calendrier.Name = "But_Modele_Calendrier"
        Me.But_Modele_Calendrier.Size = New System.Drawing.Size(124, 30)
        Me.But_Modele_Calendrier.TabIndex = 69
        Me.But_Modele_Calendrier.Text = "..."
        Me.But_Modele_Calendrier.UseVisualStyleBackColor = False
        '
        'L_End_Heure
        '
        Me.L_End_Heure.BackColor = System.Drawing.Color.Transparent
        Me.L_End_Heure.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_End_Heure.ForeColor = System.Drawing.Color.White
        Me.L_End_Heure.Location = New System.Drawing.Point(185, 281)
        Me.L_End_Heure.Name = "L_End_Heure"
        Me.L_End_Heure.Size = New System.Drawing.Size(100, 19)
        Me.L_End_Heure.TabIndex = 53
        Me.L_End_Heure.Text = "Heure de fin"
        Me.L_End_Heure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Check_Dim
        '
        Me.Check_Dim.AutoEllipsis = True
        Me.Check_Dim.BackColor = System.Drawing.Color.Transparent
        Me.Check_Dim.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Dim.ForeColor = System.Drawing.Color.White
        Me.Check_Dim.Location = New System.Drawing.Point(391, 200)
        Me.Check_Dim.Name = "Check_Dim"
        Me.Check_Dim.Size = New System.Drawing.Size(60, 20)
        Me.Check_Dim.TabIndex = 60
        Me.Check_Dim.Text = "dim."
        Me.Check_Dim.UseVisualStyleBackColor = False
        '
        'L_Start_Heure
        '
        Me.L_Start_Heure.BackColor = System.Drawing.Color.Transparent
        Me.L_Start_Heure.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Start_Heure.ForeColor = System.Drawing.Color.White
        Me.L_Start_Heure.Location = New System.Drawing.Point(185, 230)
        Me.L_Start_Heure.Name = "L_Start_Heure"
        Me.L_Start_Heure.Size = New System.Drawing.Size(104, 19)
        Me.L_Start_Heure.TabIndex = 52
        Me.L_Start_Heure.Text = "Heure de début"
        Me.L_Start_Heure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Num_Work_End)
        Me.Panel2.Controls.Add(Me.L_Work_End)
        Me.Panel2.Location = New System.Drawing.Point(197, 303)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(75, 19)
        Me.Panel2.TabIndex = 33
        '
        'Num_Work_End
        '
        Me.Num_Work_End.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Num_Work_End.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_Work_End.Location = New System.Drawing.Point(58, 0)
        Me.Num_Work_End.Maximum = New Decimal(New Integer() {95, 0, 0, 0})
        Me.Num_Work_End.Name = "Num_Work_End"
        Me.Num_Work_End.Size = New System.Drawing.Size(16, 19)
        Me.Num_Work_End.TabIndex = 26
        '
        'L_Work_End
        '
        Me.L_Work_End.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Work_End.ForeColor = System.Drawing.Color.White
        Me.L_Work_End.Location = New System.Drawing.Point(3, 0)
        Me.L_Work_End.Name = "L_Work_End"
        Me.L_Work_End.Size = New System.Drawing.Size(55, 17)
        Me.L_Work_End.TabIndex = 11
        Me.L_Work_End.Text = "1h15"
        Me.L_Work_End.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Check_Sam
        '
        Me.Check_Sam.AutoEllipsis = True
        Me.Check_Sam.BackColor = System.Drawing.Color.Transparent
        Me.Check_Sam.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Sam.ForeColor = System.Drawing.Color.White
        Me.Check_Sam.Location = New System.Drawing.Point(331, 200)
        Me.Check_Sam.Name = "Check_Sam"
        Me.Check_Sam.Size = New System.Drawing.Size(60, 20)
        Me.Check_Sam.TabIndex = 59
        Me.Check_Sam.Text = "sam."
        Me.Check_Sam.UseVisualStyleBackColor = False
        '
        'Panel_GZ_Report1
        '
        Me.Panel_GZ_Report1.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Panel_GZ_Report1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_GZ_Report1.Controls.Add(Me.Num_Work_Start)
        Me.Panel_GZ_Report1.Controls.Add(Me.L_Work_Start)
        Me.Panel_GZ_Report1.Location = New System.Drawing.Point(197, 254)
        Me.Panel_GZ_Report1.Name = "Panel_GZ_Report1"
        Me.Panel_GZ_Report1.Size = New System.Drawing.Size(75, 19)
        Me.Panel_GZ_Report1.TabIndex = 51
        '
        'Num_Work_Start
        '
        Me.Num_Work_Start.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Num_Work_Start.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_Work_Start.Location = New System.Drawing.Point(58, 0)
        Me.Num_Work_Start.Maximum = New Decimal(New Integer() {95, 0, 0, 0})
        Me.Num_Work_Start.Name = "Num_Work_Start"
        Me.Num_Work_Start.Size = New System.Drawing.Size(16, 19)
        Me.Num_Work_Start.TabIndex = 26
        '
        'L_Work_Start
        '
        Me.L_Work_Start.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Work_Start.ForeColor = System.Drawing.Color.White
        Me.L_Work_Start.Location = New System.Drawing.Point(3, 0)
        Me.L_Work_Start.Name = "L_Work_Start"
        Me.L_Work_Start.Size = New System.Drawing.Size(55, 17)
        Me.L_Work_Start.TabIndex = 11
        Me.L_Work_Start.Text = "1h15"
        Me.L_Work_Start.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_WeekWork
        '
        Me.L_WeekWork.BackColor = System.Drawing.Color.Transparent
        Me.L_WeekWork.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_WeekWork.ForeColor = System.Drawing.Color.White
        Me.L_WeekWork.Location = New System.Drawing.Point(201, 537)
        Me.L_WeekWork.Name = "L_WeekWork"
        Me.L_WeekWork.Size = New System.Drawing.Size(194, 19)
        Me.L_WeekWork.TabIndex = 61
        Me.L_WeekWork.Text = "Semaine de travail :"
        Me.L_WeekWork.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_WeekWork.Visible = False
        '
        'Check_Ven
        '
        Me.Check_Ven.AutoEllipsis = True
        Me.Check_Ven.BackColor = System.Drawing.Color.Transparent
        Me.Check_Ven.Checked = True
        Me.Check_Ven.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Ven.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Ven.ForeColor = System.Drawing.Color.White
        Me.Check_Ven.Location = New System.Drawing.Point(271, 200)
        Me.Check_Ven.Name = "Check_Ven"
        Me.Check_Ven.Size = New System.Drawing.Size(60, 20)
        Me.Check_Ven.TabIndex = 58
        Me.Check_Ven.Text = "ven."
        Me.Check_Ven.UseVisualStyleBackColor = False
        '
        'But_Edit_Holidays
        '
        Me.But_Edit_Holidays.BackColor = System.Drawing.Color.Transparent
        Me.But_Edit_Holidays.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.But_Edit_Holidays.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Edit_Holidays.FlatAppearance.BorderSize = 0
        Me.But_Edit_Holidays.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Edit_Holidays.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Edit_Holidays.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Edit_Holidays.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.But_Edit_Holidays.ForeColor = System.Drawing.Color.White
        Me.But_Edit_Holidays.Image = My.Resources.Resources.p_b_rename
        Me.But_Edit_Holidays.Location = New System.Drawing.Point(364, 398)
        Me.But_Edit_Holidays.Name = "But_Edit_Holidays"
        Me.But_Edit_Holidays.Size = New System.Drawing.Size(26, 25)
        Me.But_Edit_Holidays.TabIndex = 67
        Me.But_Edit_Holidays.UseVisualStyleBackColor = False
        '
        'Check_Jeu
        '
        Me.Check_Jeu.AutoEllipsis = True
        Me.Check_Jeu.BackColor = System.Drawing.Color.Transparent
        Me.Check_Jeu.Checked = True
        Me.Check_Jeu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Jeu.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Jeu.ForeColor = System.Drawing.Color.White
        Me.Check_Jeu.Location = New System.Drawing.Point(211, 200)
        Me.Check_Jeu.Name = "Check_Jeu"
        Me.Check_Jeu.Size = New System.Drawing.Size(60, 20)
        Me.Check_Jeu.TabIndex = 57
        Me.Check_Jeu.Text = "jeu."
        Me.Check_Jeu.UseVisualStyleBackColor = False
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.White
        Me.Panel13.Controls.Add(Me.Panel14)
        Me.Panel13.Controls.Add(Me.L_prefs_Holidays)
        Me.Panel13.Location = New System.Drawing.Point(5, 339)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(465, 30)
        Me.Panel13.TabIndex = 60
        '
        'Panel14
        '
        Me.Panel14.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel14.Location = New System.Drawing.Point(18, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(30, 30)
        Me.Panel14.TabIndex = 30
        '
        'L_prefs_Holidays
        '
        Me.L_prefs_Holidays.BackColor = System.Drawing.Color.Transparent
        Me.L_prefs_Holidays.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_prefs_Holidays.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_prefs_Holidays.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_prefs_Holidays.Location = New System.Drawing.Point(49, 0)
        Me.L_prefs_Holidays.Name = "L_prefs_Holidays"
        Me.L_prefs_Holidays.Size = New System.Drawing.Size(407, 30)
        Me.L_prefs_Holidays.TabIndex = 62
        Me.L_prefs_Holidays.Text = "Jours fériés"
        Me.L_prefs_Holidays.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'But_List_Holidays
        '
        Me.But_List_Holidays.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_List_Holidays.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_List_Holidays.FlatAppearance.BorderSize = 0
        Me.But_List_Holidays.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_List_Holidays.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_List_Holidays.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_List_Holidays.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_List_Holidays.ForeColor = System.Drawing.Color.White
        Me.But_List_Holidays.Image = My.Resources.Resources.p_loupe_1616
        Me.But_List_Holidays.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_List_Holidays.Location = New System.Drawing.Point(110, 423)
        Me.But_List_Holidays.Name = "But_List_Holidays"
        Me.But_List_Holidays.Size = New System.Drawing.Size(124, 30)
        Me.But_List_Holidays.TabIndex = 65
        Me.But_List_Holidays.Text = "..."
        Me.But_List_Holidays.UseVisualStyleBackColor = False
        '
        'Check_Mer
        '
        Me.Check_Mer.AutoEllipsis = True
        Me.Check_Mer.BackColor = System.Drawing.Color.Transparent
        Me.Check_Mer.Checked = True
        Me.Check_Mer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Mer.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Mer.ForeColor = System.Drawing.Color.White
        Me.Check_Mer.Location = New System.Drawing.Point(154, 200)
        Me.Check_Mer.Name = "Check_Mer"
        Me.Check_Mer.Size = New System.Drawing.Size(60, 20)
        Me.Check_Mer.TabIndex = 56
        Me.Check_Mer.Text = "mer."
        Me.Check_Mer.UseVisualStyleBackColor = False
        '
        'Check_Mar
        '
        Me.Check_Mar.AutoEllipsis = True
        Me.Check_Mar.BackColor = System.Drawing.Color.Transparent
        Me.Check_Mar.Checked = True
        Me.Check_Mar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Mar.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Mar.ForeColor = System.Drawing.Color.White
        Me.Check_Mar.Location = New System.Drawing.Point(94, 200)
        Me.Check_Mar.Name = "Check_Mar"
        Me.Check_Mar.Size = New System.Drawing.Size(60, 20)
        Me.Check_Mar.TabIndex = 55
        Me.Check_Mar.Text = "mar."
        Me.Check_Mar.UseVisualStyleBackColor = False
        '
        'Combo_Holidays
        '
        Me.Combo_Holidays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Holidays.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Combo_Holidays.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Combo_Holidays.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Combo_Holidays.FormattingEnabled = True
        Me.Combo_Holidays.Location = New System.Drawing.Point(110, 398)
        Me.Combo_Holidays.Name = "Combo_Holidays"
        Me.Combo_Holidays.Size = New System.Drawing.Size(250, 22)
        Me.Combo_Holidays.TabIndex = 66
        '
        'Check_Lun
        '
        Me.Check_Lun.AutoEllipsis = True
        Me.Check_Lun.BackColor = System.Drawing.Color.Transparent
        Me.Check_Lun.Checked = True
        Me.Check_Lun.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Lun.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Lun.ForeColor = System.Drawing.Color.White
        Me.Check_Lun.Location = New System.Drawing.Point(34, 200)
        Me.Check_Lun.Name = "Check_Lun"
        Me.Check_Lun.Size = New System.Drawing.Size(60, 20)
        Me.Check_Lun.TabIndex = 54
        Me.Check_Lun.Text = "lun."
        Me.Check_Lun.UseVisualStyleBackColor = False
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Transparent
        Me.Panel15.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel15.Location = New System.Drawing.Point(5, 370)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(465, 15)
        Me.Panel15.TabIndex = 59
        '
        'L_Holidays
        '
        Me.L_Holidays.BackColor = System.Drawing.Color.Transparent
        Me.L_Holidays.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Holidays.ForeColor = System.Drawing.Color.White
        Me.L_Holidays.Location = New System.Drawing.Point(11, 566)
        Me.L_Holidays.Name = "L_Holidays"
        Me.L_Holidays.Size = New System.Drawing.Size(194, 19)
        Me.L_Holidays.TabIndex = 63
        Me.L_Holidays.Text = "Liste des jours fériés :"
        Me.L_Holidays.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Holidays.Visible = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.Controls.Add(Me.Panel11)
        Me.Panel7.Controls.Add(Me.L_Pref_Heures)
        Me.Panel7.Location = New System.Drawing.Point(5, 148)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(465, 30)
        Me.Panel7.TabIndex = 58
        '
        'Panel11
        '
        Me.Panel11.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel11.Location = New System.Drawing.Point(18, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(30, 30)
        Me.Panel11.TabIndex = 30
        '
        'L_Pref_Heures
        '
        Me.L_Pref_Heures.BackColor = System.Drawing.Color.Transparent
        Me.L_Pref_Heures.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_Pref_Heures.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Pref_Heures.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Pref_Heures.Location = New System.Drawing.Point(48, 0)
        Me.L_Pref_Heures.Name = "L_Pref_Heures"
        Me.L_Pref_Heures.Size = New System.Drawing.Size(410, 30)
        Me.L_Pref_Heures.TabIndex = 50
        Me.L_Pref_Heures.Text = " Préférence pour les heures de travail"
        Me.L_Pref_Heures.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Transparent
        Me.Panel12.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel12.Location = New System.Drawing.Point(5, 179)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(465, 15)
        Me.Panel12.TabIndex = 57
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.Panel16)
        Me.Panel9.Controls.Add(Me.L_GestCal)
        Me.Panel9.Location = New System.Drawing.Point(5, 60)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(465, 30)
        Me.Panel9.TabIndex = 56
        '
        'Panel16
        '
        Me.Panel16.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel16.Location = New System.Drawing.Point(18, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(30, 30)
        Me.Panel16.TabIndex = 30
        '
        'L_GestCal
        '
        Me.L_GestCal.BackColor = System.Drawing.Color.Transparent
        Me.L_GestCal.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_GestCal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_GestCal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_GestCal.Location = New System.Drawing.Point(49, 0)
        Me.L_GestCal.Margin = New System.Windows.Forms.Padding(0)
        Me.L_GestCal.Name = "L_GestCal"
        Me.L_GestCal.Size = New System.Drawing.Size(412, 28)
        Me.L_GestCal.TabIndex = 49
        Me.L_GestCal.Text = " Gestion du calendrier"
        Me.L_GestCal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Transparent
        Me.Panel17.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel17.Location = New System.Drawing.Point(5, 91)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(465, 15)
        Me.Panel17.TabIndex = 55
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel18.Controls.Add(Me.But_Ok)
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Location = New System.Drawing.Point(5, 588)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(461, 54)
        Me.Panel18.TabIndex = 52
        '
        'But_Ok
        '
        Me.But_Ok.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Ok.FlatAppearance.BorderSize = 0
        Me.But_Ok.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Ok.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Ok.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Ok.ForeColor = System.Drawing.Color.White
        Me.But_Ok.Image = My.Resources.Resources.p_valid
        Me.But_Ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Ok.Location = New System.Drawing.Point(0, 1)
        Me.But_Ok.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.But_Ok.Name = "But_Ok"
        Me.But_Ok.Size = New System.Drawing.Size(460, 53)
        Me.But_Ok.TabIndex = 51
        Me.But_Ok.Text = "Ok"
        Me.But_Ok.UseVisualStyleBackColor = False
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.ForeColor = System.Drawing.Color.White
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(461, 1)
        Me.Panel10.TabIndex = 50
        '
        'L_Title
        '
        Me.L_Title.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_Title.Font = New System.Drawing.Font("Roboto", 12.0!, System.Drawing.FontStyle.Bold)
        Me.L_Title.ForeColor = System.Drawing.Color.White
        Me.L_Title.Location = New System.Drawing.Point(18, 11)
        Me.L_Title.Name = "L_Title"
        Me.L_Title.Size = New System.Drawing.Size(433, 32)
        Me.L_Title.TabIndex = 49
        Me.L_Title.Text = "P a r a m è t r e s   a v a n c é s   d u   c a l e n d r i e r"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(5, 639)
        Me.Panel8.TabIndex = 40
        '
        'CheckBox_Expir_Repeat_cal
        '
        Me.CheckBox_Expir_Repeat_cal.AutoSize = True
        Me.CheckBox_Expir_Repeat_cal.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox_Expir_Repeat_cal.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.CheckBox_Expir_Repeat_cal.ForeColor = System.Drawing.Color.White
        Me.CheckBox_Expir_Repeat_cal.Location = New System.Drawing.Point(122, 111)
        Me.CheckBox_Expir_Repeat_cal.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBox_Expir_Repeat_cal.Name = "CheckBox_Expir_Repeat_cal"
        Me.CheckBox_Expir_Repeat_cal.Size = New System.Drawing.Size(229, 18)
        Me.CheckBox_Expir_Repeat_cal.TabIndex = 48
        Me.CheckBox_Expir_Repeat_cal.Text = "Ne jamais laisser un calendrier expirer"
        Me.CheckBox_Expir_Repeat_cal.UseVisualStyleBackColor = False
        '
        'Form_Prefs_Calendar
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(503, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Roboto", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Prefs_Calendar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Header.ResumeLayout(False)
        Me.Panel_Header.PerformLayout()
        CType(Me.infogestcal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoFeries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.Num_Work_End, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_GZ_Report1.ResumeLayout(False)
        CType(Me.Num_Work_Start, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CheckBox_Expir_Repeat_cal As System.Windows.Forms.CheckBox
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents But_Ok As System.Windows.Forms.Button
    Friend WithEvents L_GestCal As System.Windows.Forms.Label
    Friend WithEvents L_Pref_Heures As System.Windows.Forms.Label
    Friend WithEvents L_End_Heure As System.Windows.Forms.Label
    Friend WithEvents L_Start_Heure As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Num_Work_End As System.Windows.Forms.NumericUpDown
    Friend WithEvents L_Work_End As System.Windows.Forms.Label
    Friend WithEvents Panel_GZ_Report1 As System.Windows.Forms.Panel
    Friend WithEvents Num_Work_Start As System.Windows.Forms.NumericUpDown
    Friend WithEvents L_Work_Start As System.Windows.Forms.Label
    Friend WithEvents L_WeekWork As System.Windows.Forms.Label
    Friend WithEvents Check_Dim As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Sam As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Ven As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Jeu As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Mer As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Mar As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Lun As System.Windows.Forms.CheckBox
    Friend WithEvents L_Holidays As System.Windows.Forms.Label
    Friend WithEvents L_prefs_Holidays As System.Windows.Forms.Label
    Friend WithEvents But_List_Holidays As System.Windows.Forms.Button
    Friend WithEvents Combo_Holidays As System.Windows.Forms.ComboBox
    Friend WithEvents But_Edit_Holidays As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents But_Modele_Calendrier As System.Windows.Forms.Button
    Friend WithEvents infogestcal As System.Windows.Forms.PictureBox
    Friend WithEvents InfoFeries As System.Windows.Forms.PictureBox
End Class
