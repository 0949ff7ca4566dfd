Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'Pic_Accueil
        '
        Me.Pic_Accueil.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Accueil.TabIndex = 16
        Me.Pic_Accueil.TabStop = False
        '
        'Panel_MenuBot
        '
        Me.Panel_MenuBot.BackColor = System.Drawing.Color.White
        Me.Panel_MenuBot.BackgroundImage = My.Resources.Resources.bg_menu_bot
        Me.Panel_MenuBot.Controls.Add(Me.Panel_Separation_ModeUser_Sauveg)
        Me.Panel_MenuBot.Controls.Add(Me.But_SaveBtnBtm)
        Me.Panel_MenuBot.Controls.Add(Me.Panel_SepConsoSync)
        Me.Panel_MenuBot.Controls.Add(Me.Panel_Title)
        Me.Panel_MenuBot.Controls.Add(Me.Panel_alerte_date_conso)
        Me.Panel_MenuBot.Controls.Add(Me.Pic_Status_GZ_Update)
        Me.Panel_MenuBot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_MenuBot.Location = New System.Drawing.Point(0, 692)
        Me.Panel_MenuBot.Name = "Panel_MenuBot"
        Me.Panel_MenuBot.Size = New System.Drawing.Size(1008, 35)
        Me.Panel_MenuBot.TabIndex = 20
        '
        'Panel_Separation_ModeUser_Sauveg
        '
        Me.Panel_Separation_ModeUser_Sauveg.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_Separation_ModeUser_Sauveg.Location = New System.Drawing.Point(634, 0)
        Me.Panel_Separation_ModeUser_Sauveg.Name = "Panel_Separation_ModeUser_Sauveg"
        Me.Panel_Separation_ModeUser_Sauveg.Size = New System.Drawing.Size(1, 35)
        Me.Panel_Separation_ModeUser_Sauveg.TabIndex = 21
        '
        'But_SaveBtnBtm
        '
        Me.But_SaveBtnBtm.BackColor = System.Drawing.Color.Transparent
        Me.But_SaveBtnBtm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_SaveBtnBtm.Dock = System.Windows.Forms.DockStyle.Right
        Me.But_SaveBtnBtm.FlatAppearance.BorderSize = 0
        Me.But_SaveBtnBtm.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_SaveBtnBtm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_SaveBtnBtm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_SaveBtnBtm.ForeColor = System.Drawing.Color.White
        Me.But_SaveBtnBtm.Image = My.Resources.Resources.top_save_h
        Me.But_SaveBtnBtm.Location = New System.Drawing.Point(635, 0)
        Me.But_SaveBtnBtm.Name = "But_SaveBtnBtm"
        Me.But_SaveBtnBtm.Size = New System.Drawing.Size(30, 35)
        Me.But_SaveBtnBtm.TabIndex = 20
        Me.But_SaveBtnBtm.UseVisualStyleBackColor = False
        '
        'Panel_SepConsoSync
        '
        Me.Panel_SepConsoSync.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_SepConsoSync.Location = New System.Drawing.Point(665, 0)
        Me.Panel_SepConsoSync.Name = "Panel_SepConsoSync"
        Me.Panel_SepConsoSync.Size = New System.Drawing.Size(1, 35)
        Me.Panel_SepConsoSync.TabIndex = 18
        '
        'Panel_Title
        '
        Me.Panel_Title.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Title.Controls.Add(Me.Pic_Silhouette)
        Me.Panel_Title.Controls.Add(Me.Panel_Separateur_date_user)
        Me.Panel_Title.Controls.Add(Me.Panel_Heure_Date_Bandeau)
        Me.Panel_Title.Controls.Add(Me.L_Mode_User)
        Me.Panel_Title.Controls.Add(Me.Pic_But_Change_User)
        Me.Panel_Title.Controls.Add(Me.L_Title_Name)
        Me.Panel_Title.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_Title.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Title.Name = "Panel_Title"
        Me.Panel_Title.Size = New System.Drawing.Size(461, 35)
        Me.Panel_Title.TabIndex = 14
        '
        'Pic_Silhouette
        '
        Me.Pic_Silhouette.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Silhouette.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Silhouette.Image = My.Resources.Resources.p_b_user
        Me.Pic_Silhouette.Location = New System.Drawing.Point(116, 6)
        Me.Pic_Silhouette.Name = "Pic_Silhouette"
        Me.Pic_Silhouette.Size = New System.Drawing.Size(26, 26)
        Me.Pic_Silhouette.TabIndex = 26
        Me.Pic_Silhouette.TabStop = False
        '
        'Panel_Separateur_date_user
        '
        Me.Panel_Separateur_date_user.BackColor = System.Drawing.Color.White
        Me.Panel_Separateur_date_user.Location = New System.Drawing.Point(81, 0)
        Me.Panel_Separateur_date_user.Name = "Panel_Separateur_date_user"
        Me.Panel_Separateur_date_user.Size = New System.Drawing.Size(1, 35)
        Me.Panel_Separateur_date_user.TabIndex = 25
        '
        'Panel_Heure_Date_Bandeau
        '
        Me.Panel_Heure_Date_Bandeau.Controls.Add(Me.L_Title_Hour2)
        Me.Panel_Heure_Date_Bandeau.Controls.Add(Me.L_Title_Date2)
        Me.Panel_Heure_Date_Bandeau.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_Heure_Date_Bandeau.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Heure_Date_Bandeau.Name = "Panel_Heure_Date_Bandeau"
        Me.Panel_Heure_Date_Bandeau.Size = New System.Drawing.Size(80, 35)
        Me.Panel_Heure_Date_Bandeau.TabIndex = 24
        '
        'L_Title_Hour2
        '
        Me.L_Title_Hour2.BackColor = System.Drawing.Color.Transparent
        Me.L_Title_Hour2.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_Title_Hour2.ForeColor = System.Drawing.Color.White
        Me.L_Title_Hour2.Location = New System.Drawing.Point(0, 5)
        Me.L_Title_Hour2.Name = "L_Title_Hour2"
        Me.L_Title_Hour2.Size = New System.Drawing.Size(80, 18)
        Me.L_Title_Hour2.TabIndex = 22
        Me.L_Title_Hour2.Text = "16h47"
        Me.L_Title_Hour2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Title_Date2
        '
        Me.L_Title_Date2.BackColor = System.Drawing.Color.Transparent
        Me.L_Title_Date2.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_Title_Date2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.L_Title_Date2.Location = New System.Drawing.Point(-1, 21)
        Me.L_Title_Date2.Name = "L_Title_Date2"
        Me.L_Title_Date2.Size = New System.Drawing.Size(81, 13)
        Me.L_Title_Date2.TabIndex = 21
        Me.L_Title_Date2.Text = "22 / 12 / 2011"
        Me.L_Title_Date2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Mode_User
        '
        Me.L_Mode_User.BackColor = System.Drawing.Color.Transparent
        Me.L_Mode_User.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Mode_User.ForeColor = System.Drawing.Color.White
        Me.L_Mode_User.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Mode_User.Location = New System.Drawing.Point(148, 19)
        Me.L_Mode_User.Name = "L_Mode_User"
        Me.L_Mode_User.Size = New System.Drawing.Size(160, 16)
        Me.L_Mode_User.TabIndex = 18
        Me.L_Mode_User.Text = "Mode admin / advanced user / user"
        '
        'Pic_But_Change_User
        '
        Me.Pic_But_Change_User.BackColor = System.Drawing.Color.Transparent
        Me.Pic_But_Change_User.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_But_Change_User.Image = My.Resources.Resources.p_b_dc
        Me.Pic_But_Change_User.Location = New System.Drawing.Point(86, 6)
        Me.Pic_But_Change_User.Name = "Pic_But_Change_User"
        Me.Pic_But_Change_User.Size = New System.Drawing.Size(26, 26)
        Me.Pic_But_Change_User.TabIndex = 15
        Me.Pic_But_Change_User.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Pic_But_Change_User, "Déconnexion")
        Me.Pic_But_Change_User.Visible = False
        '
        'L_Title_Name
        '
        Me.L_Title_Name.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.L_Title_Name.AutoSize = True
        Me.L_Title_Name.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_Title_Name.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Bold)
        Me.L_Title_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Title_Name.Location = New System.Drawing.Point(148, 6)
        Me.L_Title_Name.Name = "L_Title_Name"
        Me.L_Title_Name.Size = New System.Drawing.Size(337, 14)
        Me.L_Title_Name.TabIndex = 16
        Me.L_Title_Name.Text = "MMMMMMMMMMMMMMMMMMMMMMMMMMMMMM"
        Me.L_Title_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_alerte_date_conso
        '
        Me.Panel_alerte_date_conso.AllowDrop = True
        Me.Panel_alerte_date_conso.BackColor = System.Drawing.Color.Transparent
        Me.Panel_alerte_date_conso.BackgroundImage = My.Resources.Resources.bg_deg_v
        Me.Panel_alerte_date_conso.Controls.Add(Me.Pic_Informations)
        Me.Panel_alerte_date_conso.Controls.Add(Me.L_Alerte_Conso)
        Me.Panel_alerte_date_conso.Controls.Add(Me.Panel_Synchro)
        Me.Panel_alerte_date_conso.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_alerte_date_conso.Location = New System.Drawing.Point(666, 0)
        Me.Panel_alerte_date_conso.Name = "Panel_alerte_date_conso"
        Me.Panel_alerte_date_conso.Size = New System.Drawing.Size(242, 35)
        Me.Panel_alerte_date_conso.TabIndex = 17
        '
        'Pic_Informations
        '
        Me.Pic_Informations.Image = CType(resources.GetObject("Pic_Informations.Image"), System.Drawing.Image)
        Me.Pic_Informations.Location = New System.Drawing.Point(6, 10)
        Me.Pic_Informations.Name = "Pic_Informations"
        Me.Pic_Informations.Size = New System.Drawing.Size(15, 15)
        Me.Pic_Informations.TabIndex = 22
        Me.Pic_Informations.TabStop = False
        '
        'L_Alerte_Conso
        '
        Me.L_Alerte_Conso.BackColor = System.Drawing.Color.Transparent
        Me.L_Alerte_Conso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_Alerte_Conso.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_Alerte_Conso.ForeColor = System.Drawing.Color.White
        Me.L_Alerte_Conso.Location = New System.Drawing.Point(29, 0)
        Me.L_Alerte_Conso.Name = "L_Alerte_Conso"
        Me.L_Alerte_Conso.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.L_Alerte_Conso.Size = New System.Drawing.Size(211, 33)
        Me.L_Alerte_Conso.TabIndex = 21
        Me.L_Alerte_Conso.Text = "Vous devez collecter les consommations"
        Me.L_Alerte_Conso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Synchro
        '
        Me.Panel_Synchro.BackColor = System.Drawing.Color.White
        Me.Panel_Synchro.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_Synchro.Location = New System.Drawing.Point(241, 0)
        Me.Panel_Synchro.Name = "Panel_Synchro"
        Me.Panel_Synchro.Size = New System.Drawing.Size(1, 35)
        Me.Panel_Synchro.TabIndex = 23
        '
        'Pic_Status_GZ_Update
        '
        Me.Pic_Status_GZ_Update.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Status_GZ_Update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Status_GZ_Update.Dock = System.Windows.Forms.DockStyle.Right
        Me.Pic_Status_GZ_Update.Image = My.Resources.Resources.bg_deg_v_btn
        Me.Pic_Status_GZ_Update.Location = New System.Drawing.Point(908, 0)
        Me.Pic_Status_GZ_Update.Name = "Pic_Status_GZ_Update"
        Me.Pic_Status_GZ_Update.Size = New System.Drawing.Size(100, 35)
        Me.Pic_Status_GZ_Update.TabIndex = 12
        Me.Pic_Status_GZ_Update.TabStop = False
        '
        'Panel_TNCONS
        '
        Me.Panel_TNCONS.BackgroundImage = My.Resources.Resources.BM_V1
        Me.Panel_TNCONS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_TNCONS.Controls.Add(Me.Panel_Image_Status_Conso)
        Me.Panel_TNCONS.Controls.Add(Me.L_ATNCONS)
        Me.Panel_TNCONS.Controls.Add(Me.Panel_HandleBoxLATNCons)
        Me.Panel_TNCONS.Location = New System.Drawing.Point(222, 20)
        Me.Panel_TNCONS.Name = "Panel_TNCONS"
        Me.Panel_TNCONS.Size = New System.Drawing.Size(110, 110)
        Me.Panel_TNCONS.TabIndex = 21
        '
        'Panel_Image_Status_Conso
        '
        Me.Panel_Image_Status_Conso.BackgroundImage = My.Resources.Resources.p_bm_cons
        Me.Panel_Image_Status_Conso.Location = New System.Drawing.Point(32, 9)
        Me.Panel_Image_Status_Conso.Name = "Panel_Image_Status_Conso"
        Me.Panel_Image_Status_Conso.Size = New System.Drawing.Size(Cal_HeadW, Cal_HeadW)
        Me.Panel_Image_Status_Conso.TabIndex = 3
        '
        'L_ATNCONS
        '
        Me.L_ATNCONS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_ATNCONS.Font = New System.Drawing.Font("Arial", 7.0!)
        Me.L_ATNCONS.ForeColor = System.Drawing.Color.White
        Me.L_ATNCONS.Location = New System.Drawing.Point(12, 57)
        Me.L_ATNCONS.Name = "L_ATNCONS"
        Me.L_ATNCONS.Size = New System.Drawing.Size(86, 42)
        Me.L_ATNCONS.TabIndex = 2
        Me.L_ATNCONS.Text = "Aucune consommation"
        Me.L_ATNCONS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_HandleBoxLATNCons
        '
        Me.Panel_HandleBoxLATNCons.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.Panel_HandleBoxLATNCons.Location = New System.Drawing.Point(84, 0)
        Me.Panel_HandleBoxLATNCons.Name = "Panel_HandleBoxLATNCons"
        Me.Panel_HandleBoxLATNCons.Size = New System.Drawing.Size(25, 25)
        Me.Panel_HandleBoxLATNCons.TabIndex = 1
        '
        'Panel_TNSYNC
        '
        Me.Panel_TNSYNC.BackgroundImage = My.Resources.Resources.BM_V1
        Me.Panel_TNSYNC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_TNSYNC.Controls.Add(Me.Panel_Image_Status_Synchro)
        Me.Panel_TNSYNC.Controls.Add(Me.L_ATNSYNC)
        Me.Panel_TNSYNC.Controls.Add(Me.Panel_HandleBoxLATNSync)
        Me.Panel_TNSYNC.Location = New System.Drawing.Point(0, 20)
        Me.Panel_TNSYNC.Name = "Panel_TNSYNC"
        Me.Panel_TNSYNC.Size = New System.Drawing.Size(110, 110)
        Me.Panel_TNSYNC.TabIndex = 20
        '
        'Panel_Image_Status_Synchro
        '
        Me.Panel_Image_Status_Synchro.BackgroundImage = My.Resources.Resources.p_bm_s
        Me.Panel_Image_Status_Synchro.Location = New System.Drawing.Point(32, 9)
        Me.Panel_Image_Status_Synchro.Name = "Panel_Image_Status_Synchro"
        Me.Panel_Image_Status_Synchro.Size = New System.Drawing.Size(Cal_HeadW, Cal_HeadW)
        Me.Panel_Image_Status_Synchro.TabIndex = 3
        '
        'L_ATNSYNC
        '
        Me.L_ATNSYNC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_ATNSYNC.Font = New System.Drawing.Font("Arial", 7.0!)
        Me.L_ATNSYNC.ForeColor = System.Drawing.Color.White
        Me.L_ATNSYNC.Location = New System.Drawing.Point(10, 58)
        Me.L_ATNSYNC.Name = "L_ATNSYNC"
        Me.L_ATNSYNC.Size = New System.Drawing.Size(86, 41)
        Me.L_ATNSYNC.TabIndex = 2
        Me.L_ATNSYNC.Text = "Synchonisation nécessaire"
        Me.L_ATNSYNC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_HandleBoxLATNSync
        '
        Me.Panel_HandleBoxLATNSync.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.Panel_HandleBoxLATNSync.Location = New System.Drawing.Point(85, 0)
        Me.Panel_HandleBoxLATNSync.Name = "Panel_HandleBoxLATNSync"
        Me.Panel_HandleBoxLATNSync.Size = New System.Drawing.Size(25, 25)
        Me.Panel_HandleBoxLATNSync.TabIndex = 1
        '
        'Panel_TNCAL
        '
        Me.Panel_TNCAL.BackgroundImage = My.Resources.Resources.BM_B1
        Me.Panel_TNCAL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_TNCAL.Controls.Add(Me.Panel_Image_Status_Cal)
        Me.Panel_TNCAL.Controls.Add(Me.L_ATNCAL)
        Me.Panel_TNCAL.Controls.Add(Me.Panel_HandleBoxLATNCal)
        Me.Panel_TNCAL.Location = New System.Drawing.Point(111, 20)
        Me.Panel_TNCAL.Name = "Panel_TNCAL"
        Me.Panel_TNCAL.Size = New System.Drawing.Size(110, 110)
        Me.Panel_TNCAL.TabIndex = 19
        '
        'Panel_Image_Status_Cal
        '
        Me.Panel_Image_Status_Cal.BackgroundImage = My.Resources.Resources.p_bm_cal
        Me.Panel_Image_Status_Cal.Location = New System.Drawing.Point(32, 9)
        Me.Panel_Image_Status_Cal.Name = "Panel_Image_Status_Cal"
        Me.Panel_Image_Status_Cal.Size = New System.Drawing.Size(Cal_HeadW, Cal_HeadW)
        Me.Panel_Image_Status_Cal.TabIndex = 3
        '
        'L_ATNCAL
        '
        Me.L_ATNCAL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_ATNCAL.Font = New System.Drawing.Font("Arial", 7.0!)
        Me.L_ATNCAL.ForeColor = System.Drawing.Color.White
        Me.L_ATNCAL.Location = New System.Drawing.Point(10, 57)
        Me.L_ATNCAL.Name = "L_ATNCAL"
        Me.L_ATNCAL.Size = New System.Drawing.Size(86, 42)
        Me.L_ATNCAL.TabIndex = 2
        Me.L_ATNCAL.Text = "Au moins 1 calendrier arrive à expiration"
        Me.L_ATNCAL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_HandleBoxLATNCal
        '
        Me.Panel_HandleBoxLATNCal.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.Panel_HandleBoxLATNCal.Location = New System.Drawing.Point(84, 0)
        Me.Panel_HandleBoxLATNCal.Name = "Panel_HandleBoxLATNCal"
        Me.Panel_HandleBoxLATNCal.Size = New System.Drawing.Size(25, 25)
        Me.Panel_HandleBoxLATNCal.TabIndex = 1
        '
        'Panel_MAJLOG
        '
        Me.Panel_MAJLOG.BackgroundImage = My.Resources.Resources.BM_V1
        Me.Panel_MAJLOG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_MAJLOG.Controls.Add(Me.Panel_Image_MAJ_Soft)
        Me.Panel_MAJLOG.Controls.Add(Me.L_MAJL)
        Me.Panel_MAJLOG.Controls.Add(Me.Pic_HandleBoxLMAJLog)
        Me.Panel_MAJLOG.Location = New System.Drawing.Point(897, 20)
        Me.Panel_MAJLOG.Name = "Panel_MAJLOG"
        Me.Panel_MAJLOG.Size = New System.Drawing.Size(110, 110)
        Me.Panel_MAJLOG.TabIndex = 18
        '
        'Panel_Image_MAJ_Soft
        '
        Me.Panel_Image_MAJ_Soft.BackgroundImage = My.Resources.Resources.p_bm_l
        Me.Panel_Image_MAJ_Soft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Image_MAJ_Soft.Location = New System.Drawing.Point(32, 9)
        Me.Panel_Image_MAJ_Soft.Name = "Panel_Image_MAJ_Soft"
        Me.Panel_Image_MAJ_Soft.Size = New System.Drawing.Size(Cal_HeadW, Cal_HeadW)
        Me.Panel_Image_MAJ_Soft.TabIndex = 3
        '
        'L_MAJL
        '
        Me.L_MAJL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_MAJL.Font = New System.Drawing.Font("Arial", 7.0!)
        Me.L_MAJL.ForeColor = System.Drawing.Color.White
        Me.L_MAJL.Location = New System.Drawing.Point(10, 57)
        Me.L_MAJL.Name = "L_MAJL"
        Me.L_MAJL.Size = New System.Drawing.Size(86, 40)
        Me.L_MAJL.TabIndex = 2
        Me.L_MAJL.Text = "Mise(s) à jour disponible"
        Me.L_MAJL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pic_HandleBoxLMAJLog
        '
        Me.Pic_HandleBoxLMAJLog.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.Pic_HandleBoxLMAJLog.Location = New System.Drawing.Point(85, 0)
        Me.Pic_HandleBoxLMAJLog.Name = "Pic_HandleBoxLMAJLog"
        Me.Pic_HandleBoxLMAJLog.Size = New System.Drawing.Size(25, 25)
        Me.Pic_HandleBoxLMAJLog.TabIndex = 1
        '
        'Panel_MAJFIRM
        '
        Me.Panel_MAJFIRM.BackgroundImage = My.Resources.Resources.BM_V1
        Me.Panel_MAJFIRM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_MAJFIRM.Controls.Add(Me.Panel_Image_MAJ_Firm)
        Me.Panel_MAJFIRM.Controls.Add(Me.L_MAJF)
        Me.Panel_MAJFIRM.Controls.Add(Me.Panel_HandleBoxLMAJFirm)
        Me.Panel_MAJFIRM.Location = New System.Drawing.Point(786, 20)
        Me.Panel_MAJFIRM.Name = "Panel_MAJFIRM"
        Me.Panel_MAJFIRM.Size = New System.Drawing.Size(110, 110)
        Me.Panel_MAJFIRM.TabIndex = 17
        '
        'Panel_Image_MAJ_Firm
        '
        Me.Panel_Image_MAJ_Firm.BackgroundImage = My.Resources.Resources.p_bm_f
        Me.Panel_Image_MAJ_Firm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Image_MAJ_Firm.Location = New System.Drawing.Point(32, 9)
        Me.Panel_Image_MAJ_Firm.Name = "Panel_Image_MAJ_Firm"
        Me.Panel_Image_MAJ_Firm.Size = New System.Drawing.Size(Cal_HeadW, Cal_HeadW)
        Me.Panel_Image_MAJ_Firm.TabIndex = 2
        '
        'L_MAJF
        '
        Me.L_MAJF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_MAJF.Font = New System.Drawing.Font("Arial", 7.0!)
        Me.L_MAJF.ForeColor = System.Drawing.Color.White
        Me.L_MAJF.Location = New System.Drawing.Point(10, 57)
        Me.L_MAJF.Name = "L_MAJF"
        Me.L_MAJF.Size = New System.Drawing.Size(86, 41)
        Me.L_MAJF.TabIndex = 1
        Me.L_MAJF.Text = "Mise(s) à jour disponible"
        Me.L_MAJF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_HandleBoxLMAJFirm
        '
        Me.Panel_HandleBoxLMAJFirm.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.Panel_HandleBoxLMAJFirm.Location = New System.Drawing.Point(85, 0)
        Me.Panel_HandleBoxLMAJFirm.Name = "Panel_HandleBoxLMAJFirm"
        Me.Panel_HandleBoxLMAJFirm.Size = New System.Drawing.Size(25, 25)
        Me.Panel_HandleBoxLMAJFirm.TabIndex = 0
        '
        'Panel_BoxDocNotice
        '
        Me.Panel_BoxDocNotice.BackColor = System.Drawing.Color.White
        Me.Panel_BoxDocNotice.BackgroundImage = My.Resources.Resources.fd_block_acc
        Me.Panel_BoxDocNotice.Controls.Add(Me.L_NoticeAcc)
        Me.Panel_BoxDocNotice.Controls.Add(Me.Pic_HandleBoxDocNotice)
        Me.Panel_BoxDocNotice.Controls.Add(Me.Pic_Doc)
        Me.Panel_BoxDocNotice.Controls.Add(Me.Panel_BoxLSiteWeb)
        Me.Panel_BoxDocNotice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_BoxDocNotice.Location = New System.Drawing.Point(577, 467)
        Me.Panel_BoxDocNotice.Name = "Panel_BoxDocNotice"
        Me.Panel_BoxDocNotice.Size = New System.Drawing.Size(250, 100)
        Me.Panel_BoxDocNotice.TabIndex = 15
        Me.Panel_BoxDocNotice.Visible = False
        '
        'L_NoticeAcc
        '
        Me.L_NoticeAcc.BackColor = System.Drawing.Color.Transparent
        Me.L_NoticeAcc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_NoticeAcc.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_NoticeAcc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_NoticeAcc.Location = New System.Drawing.Point(84, 35)
        Me.L_NoticeAcc.Name = "L_NoticeAcc"
        Me.L_NoticeAcc.Size = New System.Drawing.Size(147, 33)
        Me.L_NoticeAcc.TabIndex = 7
        Me.L_NoticeAcc.Text = "Base documentaire"
        Me.L_NoticeAcc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pic_HandleBoxDocNotice
        '
        Me.Pic_HandleBoxDocNotice.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.Pic_HandleBoxDocNotice.Image = My.Resources.Resources.p_b_drag
        Me.Pic_HandleBoxDocNotice.Location = New System.Drawing.Point(221, 3)
        Me.Pic_HandleBoxDocNotice.Name = "Pic_HandleBoxDocNotice"
        Me.Pic_HandleBoxDocNotice.Size = New System.Drawing.Size(26, 26)
        Me.Pic_HandleBoxDocNotice.TabIndex = 0
        Me.Pic_HandleBoxDocNotice.TabStop = False
        '
        'Pic_Doc
        '
        Me.Pic_Doc.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Pic_Doc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Doc.Image = My.Resources.Resources.p_big_base
        Me.Pic_Doc.Location = New System.Drawing.Point(0, 0)
        Me.Pic_Doc.Name = "Pic_Doc"
        Me.Pic_Doc.Size = New System.Drawing.Size(80, 100)
        Me.Pic_Doc.TabIndex = 25
        Me.Pic_Doc.TabStop = False
        '
        'Panel_BoxLSiteWeb
        '
        Me.Panel_BoxLSiteWeb.BackColor = System.Drawing.Color.White
        Me.Panel_BoxLSiteWeb.BackgroundImage = My.Resources.Resources.fd_block_acc
        Me.Panel_BoxLSiteWeb.Controls.Add(Me.L_SiteAcc)
        Me.Panel_BoxLSiteWeb.Controls.Add(Me.Pic_HandleBoxLSiteWeb)
        Me.Panel_BoxLSiteWeb.Controls.Add(Me.Pic_Box30)
        Me.Panel_BoxLSiteWeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_BoxLSiteWeb.Location = New System.Drawing.Point(151, 67)
        Me.Panel_BoxLSiteWeb.Name = "Panel_BoxLSiteWeb"
        Me.Panel_BoxLSiteWeb.Size = New System.Drawing.Size(250, 100)
        Me.Panel_BoxLSiteWeb.TabIndex = 16
        '
        'L_SiteAcc
        '
        Me.L_SiteAcc.BackColor = System.Drawing.Color.Transparent
        Me.L_SiteAcc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_SiteAcc.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_SiteAcc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_SiteAcc.Location = New System.Drawing.Point(92, 6)
        Me.L_SiteAcc.Name = "L_SiteAcc"
        Me.L_SiteAcc.Size = New System.Drawing.Size(127, 89)
        Me.L_SiteAcc.TabIndex = 8
        Me.L_SiteAcc.Text = "Site Web*"
        Me.L_SiteAcc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pic_HandleBoxLSiteWeb
        '
        Me.Pic_HandleBoxLSiteWeb.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.Pic_HandleBoxLSiteWeb.Image = My.Resources.Resources.p_b_drag
        Me.Pic_HandleBoxLSiteWeb.Location = New System.Drawing.Point(221, 3)
        Me.Pic_HandleBoxLSiteWeb.Name = "Pic_HandleBoxLSiteWeb"
        Me.Pic_HandleBoxLSiteWeb.Size = New System.Drawing.Size(26, 26)
        Me.Pic_HandleBoxLSiteWeb.TabIndex = 0
        Me.Pic_HandleBoxLSiteWeb.TabStop = False
        '
        'Pic_Box30
        '
        Me.Pic_Box30.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Pic_Box30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Box30.Image = My.Resources.Resources.p_big_site
        Me.Pic_Box30.Location = New System.Drawing.Point(0, 0)
        Me.Pic_Box30.Name = "Pic_Box30"
        Me.Pic_Box30.Size = New System.Drawing.Size(80, 100)
        Me.Pic_Box30.TabIndex = 25
        Me.Pic_Box30.TabStop = False
        '
        'Panel_BoxComparateur
        '
        Me.Panel_BoxComparateur.BackColor = System.Drawing.Color.White
        Me.Panel_BoxComparateur.BackgroundImage = My.Resources.Resources.fd_block_acc
        Me.Panel_BoxComparateur.Controls.Add(Me.L_ComparateurAcc)
        Me.Panel_BoxComparateur.Controls.Add(Me.Pic_HandleBoxComparateur)
        Me.Panel_BoxComparateur.Controls.Add(Me.Pic_Balance)
        Me.Panel_BoxComparateur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_BoxComparateur.Location = New System.Drawing.Point(321, 467)
        Me.Panel_BoxComparateur.Name = "Panel_BoxComparateur"
        Me.Panel_BoxComparateur.Size = New System.Drawing.Size(250, 100)
        Me.Panel_BoxComparateur.TabIndex = 13
        Me.Panel_BoxComparateur.Visible = False
        '
        'L_ComparateurAcc
        '
        Me.L_ComparateurAcc.BackColor = System.Drawing.Color.Transparent
        Me.L_ComparateurAcc.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_ComparateurAcc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_ComparateurAcc.Location = New System.Drawing.Point(102, 37)
        Me.L_ComparateurAcc.Name = "L_ComparateurAcc"
        Me.L_ComparateurAcc.Size = New System.Drawing.Size(129, 33)
        Me.L_ComparateurAcc.TabIndex = 6
        Me.L_ComparateurAcc.Text = "Comparateur*"
        Me.L_ComparateurAcc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pic_HandleBoxComparateur
        '
        Me.Pic_HandleBoxComparateur.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.Pic_HandleBoxComparateur.Image = My.Resources.Resources.p_b_drag
        Me.Pic_HandleBoxComparateur.Location = New System.Drawing.Point(221, 3)
        Me.Pic_HandleBoxComparateur.Name = "Pic_HandleBoxComparateur"
        Me.Pic_HandleBoxComparateur.Size = New System.Drawing.Size(26, 26)
        Me.Pic_HandleBoxComparateur.TabIndex = 0
        Me.Pic_HandleBoxComparateur.TabStop = False
        '
        'Pic_Balance
        '
        Me.Pic_Balance.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Pic_Balance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Balance.Image = My.Resources.Resources.p_big_compare
        Me.Pic_Balance.Location = New System.Drawing.Point(0, 0)
        Me.Pic_Balance.Name = "Pic_Balance"
        Me.Pic_Balance.Size = New System.Drawing.Size(80, 100)
        Me.Pic_Balance.TabIndex = 24
        Me.Pic_Balance.TabStop = False
        '
        'Pic_i
        '
        Me.Pic_i.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_i.Image = My.Resources.Resources.p_big_info
        Me.Pic_i.Location = New System.Drawing.Point(0, 0)
        Me.Pic_i.Name = "Pic_i"
        Me.Pic_i.Size = New System.Drawing.Size(55, 100)
        Me.Pic_i.TabIndex = 23
        Me.Pic_i.TabStop = False
        '
        'Pic_HandleBoxReleveConso
        '
        Me.Pic_HandleBoxReleveConso.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.Pic_HandleBoxReleveConso.Image = My.Resources.Resources.p_b_drag
        Me.Pic_HandleBoxReleveConso.Location = New System.Drawing.Point(221, 3)
        Me.Pic_HandleBoxReleveConso.Name = "Pic_HandleBoxReleveConso"
        Me.Pic_HandleBoxReleveConso.Size = New System.Drawing.Size(26, 26)
        Me.Pic_HandleBoxReleveConso.TabIndex = 0
        Me.Pic_HandleBoxReleveConso.TabStop = False
        '
        'Panel_GZ_Reseau_Properties
        '
        Me.Panel_GZ_Reseau_Properties.BackColor = System.Drawing.Color.Transparent
        Me.Panel_GZ_Reseau_Properties.BackgroundImage = My.Resources.Resources.fd_accordeon
        Me.Panel_GZ_Reseau_Properties.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_GZ_Reseau_Properties.Controls.Add(Me.Pic_ModeDistantActif)
        Me.Panel_GZ_Reseau_Properties.Controls.Add(Me.L_Acces_Distant)
        Me.Panel_GZ_Reseau_Properties.Controls.Add(Me.But_SwitchLanOnOff)
        Me.Panel_GZ_Reseau_Properties.Controls.Add(Me.Panel_IP_Dist)
        Me.Panel_GZ_Reseau_Properties.Controls.Add(Me.Panel_Nom_Reseau)
        Me.Panel_GZ_Reseau_Properties.Controls.Add(Me.L_Res_Name)
        Me.Panel_GZ_Reseau_Properties.Controls.Add(Me.But_Reseau_Params_Plus)
        Me.Panel_GZ_Reseau_Properties.Controls.Add(Me.L_Title_Reseau)
        Me.Panel_GZ_Reseau_Properties.Controls.Add(Me.L_IP_Addr_Dist)
        Me.Panel_GZ_Reseau_Properties.Controls.Add(Me.Pic_Reseau)
        Me.Panel_GZ_Reseau_Properties.Font = New System.Drawing.Font("Roboto", 11.25!)
        Me.Panel_GZ_Reseau_Properties.Location = New System.Drawing.Point(3, 5)
        Me.Panel_GZ_Reseau_Properties.Name = "Panel_GZ_Reseau_Properties"
        Me.Panel_GZ_Reseau_Properties.Size = New System.Drawing.Size(726, 44)
        Me.Panel_GZ_Reseau_Properties.TabIndex = 6
        Me.Panel_GZ_Reseau_Properties.Visible = False
        '
        'Pic_ModeDistantActif
        '
        Me.Pic_ModeDistantActif.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic_ModeDistantActif.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_ModeDistantActif.Location = New System.Drawing.Point(482, 8)
        Me.Pic_ModeDistantActif.Name = "Pic_ModeDistantActif"
        Me.Pic_ModeDistantActif.Size = New System.Drawing.Size(30, 30)
        Me.Pic_ModeDistantActif.TabIndex = 88
        Me.Pic_ModeDistantActif.TabStop = False
        Me.Pic_ModeDistantActif.Visible = False
        '
        'L_Acces_Distant
        '
        Me.L_Acces_Distant.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_Acces_Distant.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.L_Acces_Distant.Location = New System.Drawing.Point(581, 15)
        Me.L_Acces_Distant.Name = "L_Acces_Distant"
        Me.L_Acces_Distant.Size = New System.Drawing.Size(105, 13)
        Me.L_Acces_Distant.TabIndex = 89
        Me.L_Acces_Distant.Text = "Accès distant"
        Me.L_Acces_Distant.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'But_SwitchLanOnOff
        '
        Me.But_SwitchLanOnOff.BackColor = System.Drawing.Color.Transparent
        Me.But_SwitchLanOnOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.But_SwitchLanOnOff.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_SwitchLanOnOff.FlatAppearance.BorderSize = 0
        Me.But_SwitchLanOnOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.But_SwitchLanOnOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.But_SwitchLanOnOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_SwitchLanOnOff.ForeColor = System.Drawing.Color.White
        Me.But_SwitchLanOnOff.Location = New System.Drawing.Point(635, 8)
        Me.But_SwitchLanOnOff.Name = "But_SwitchLanOnOff"
        Me.But_SwitchLanOnOff.Size = New System.Drawing.Size(86, 26)
        Me.But_SwitchLanOnOff.TabIndex = 82
        Me.But_SwitchLanOnOff.TabStop = False
        Me.But_SwitchLanOnOff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_SwitchLanOnOff.UseVisualStyleBackColor = False
        '
        'Panel_IP_Dist
        '
        Me.Panel_IP_Dist.BackColor = System.Drawing.Color.Transparent
        Me.Panel_IP_Dist.BackgroundImage = My.Resources.Resources.p_bloc_edit_m1
        Me.Panel_IP_Dist.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_IP_Dist.Controls.Add(Me.T_IP_Dist2)
        Me.Panel_IP_Dist.Controls.Add(Me.T_IP_Dist4)
        Me.Panel_IP_Dist.Controls.Add(Me.T_IP_Dist1)
        Me.Panel_IP_Dist.Controls.Add(Me.T_IP_Dist3)
        Me.Panel_IP_Dist.Location = New System.Drawing.Point(262, 86)
        Me.Panel_IP_Dist.Name = "Panel_IP_Dist"
        Me.Panel_IP_Dist.Size = New System.Drawing.Size(141, 30)
        Me.Panel_IP_Dist.TabIndex = 87
        '
        'T_IP_Dist2
        '
        Me.T_IP_Dist2.BackColor = System.Drawing.Color.White
        Me.T_IP_Dist2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_IP_Dist2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_IP_Dist2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.T_IP_Dist2.Location = New System.Drawing.Point(44, 9)
        Me.T_IP_Dist2.MaxLength = 3
        Me.T_IP_Dist2.Name = "T_IP_Dist2"
        Me.T_IP_Dist2.Size = New System.Drawing.Size(22, 15)
        Me.T_IP_Dist2.TabIndex = 3
        Me.T_IP_Dist2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'T_IP_Dist4
        '
        Me.T_IP_Dist4.BackColor = System.Drawing.Color.White
        Me.T_IP_Dist4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_IP_Dist4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_IP_Dist4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.T_IP_Dist4.Location = New System.Drawing.Point(104, 9)
        Me.T_IP_Dist4.MaxLength = 3
        Me.T_IP_Dist4.Name = "T_IP_Dist4"
        Me.T_IP_Dist4.Size = New System.Drawing.Size(22, 15)
        Me.T_IP_Dist4.TabIndex = 5
        Me.T_IP_Dist4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'T_IP_Dist1
        '
        Me.T_IP_Dist1.BackColor = System.Drawing.Color.White
        Me.T_IP_Dist1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_IP_Dist1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_IP_Dist1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.T_IP_Dist1.Location = New System.Drawing.Point(14, 9)
        Me.T_IP_Dist1.MaxLength = 3
        Me.T_IP_Dist1.Name = "T_IP_Dist1"
        Me.T_IP_Dist1.Size = New System.Drawing.Size(22, 15)
        Me.T_IP_Dist1.TabIndex = 0
        Me.T_IP_Dist1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'T_IP_Dist3
        '
        Me.T_IP_Dist3.BackColor = System.Drawing.Color.White
        Me.T_IP_Dist3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_IP_Dist3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_IP_Dist3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.T_IP_Dist3.Location = New System.Drawing.Point(74, 9)
        Me.T_IP_Dist3.MaxLength = 3
        Me.T_IP_Dist3.Name = "T_IP_Dist3"
        Me.T_IP_Dist3.Size = New System.Drawing.Size(22, 15)
        Me.T_IP_Dist3.TabIndex = 4
        Me.T_IP_Dist3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel_Nom_Reseau
        '
        Me.Panel_Nom_Reseau.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel_Nom_Reseau.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Nom_Reseau.Controls.Add(Me.T_Res_Name)
        Me.Panel_Nom_Reseau.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_Nom_Reseau.Location = New System.Drawing.Point(262, 56)
        Me.Panel_Nom_Reseau.Name = "Panel_Nom_Reseau"
        Me.Panel_Nom_Reseau.Size = New System.Drawing.Size(251, 25)
        Me.Panel_Nom_Reseau.TabIndex = 86
        '
        'T_Res_Name
        '
        Me.T_Res_Name.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.T_Res_Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_Res_Name.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Res_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.T_Res_Name.Location = New System.Drawing.Point(5, 5)
        Me.T_Res_Name.MaxLength = 30
        Me.T_Res_Name.Name = "T_Res_Name"
        Me.T_Res_Name.ReadOnly = True
        Me.T_Res_Name.Size = New System.Drawing.Size(235, 14)
        Me.T_Res_Name.TabIndex = 0
        Me.T_Res_Name.TabStop = False
        '
        'L_Res_Name
        '
        Me.L_Res_Name.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Res_Name.Location = New System.Drawing.Point(55, 58)
        Me.L_Res_Name.Name = "L_Res_Name"
        Me.L_Res_Name.Size = New System.Drawing.Size(204, 16)
        Me.L_Res_Name.TabIndex = 32
        Me.L_Res_Name.Text = "Nom du réseau :"
        Me.L_Res_Name.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'But_Reseau_Params_Plus
        '
        Me.But_Reseau_Params_Plus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Reseau_Params_Plus.FlatAppearance.BorderSize = 0
        Me.But_Reseau_Params_Plus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Reseau_Params_Plus.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Reseau_Params_Plus.Image = My.Resources.Resources.p_fleche_accordeon_b_g
        Me.But_Reseau_Params_Plus.Location = New System.Drawing.Point(2, 2)
        Me.But_Reseau_Params_Plus.Name = "But_Reseau_Params_Plus"
        Me.But_Reseau_Params_Plus.Size = New System.Drawing.Size(38, 38)
        Me.But_Reseau_Params_Plus.TabIndex = 29
        Me.But_Reseau_Params_Plus.TabStop = False
        Me.But_Reseau_Params_Plus.UseVisualStyleBackColor = True
        '
        'L_Title_Reseau
        '
        Me.L_Title_Reseau.AutoEllipsis = True
        Me.L_Title_Reseau.Font = New System.Drawing.Font("Roboto", 11.0!, System.Drawing.FontStyle.Bold)
        Me.L_Title_Reseau.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_Title_Reseau.Location = New System.Drawing.Point(78, 11)
        Me.L_Title_Reseau.Margin = New System.Windows.Forms.Padding(3)
        Me.L_Title_Reseau.Name = "L_Title_Reseau"
        Me.L_Title_Reseau.Size = New System.Drawing.Size(435, 30)
        Me.L_Title_Reseau.TabIndex = 20
        Me.L_Title_Reseau.Text = "---"
        '
        'L_IP_Addr_Dist
        '
        Me.L_IP_Addr_Dist.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_IP_Addr_Dist.Location = New System.Drawing.Point(52, 94)
        Me.L_IP_Addr_Dist.Name = "L_IP_Addr_Dist"
        Me.L_IP_Addr_Dist.Size = New System.Drawing.Size(208, 16)
        Me.L_IP_Addr_Dist.TabIndex = 18
        Me.L_IP_Addr_Dist.Text = "Adresse IP distante (optionnelle) :"
        Me.L_IP_Addr_Dist.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Pic_Reseau
        '
        Me.Pic_Reseau.Image = My.Resources.Resources.p_reseau_g
        Me.Pic_Reseau.Location = New System.Drawing.Point(43, 11)
        Me.Pic_Reseau.Name = "Pic_Reseau"
        Me.Pic_Reseau.Size = New System.Drawing.Size(24, 24)
        Me.Pic_Reseau.TabIndex = 12
        Me.Pic_Reseau.TabStop = False
        '
        'Panel_GZ_Group_Properties
        '
        Me.Panel_GZ_Group_Properties.BackColor = System.Drawing.Color.Transparent
        Me.Panel_GZ_Group_Properties.BackgroundImage = My.Resources.Resources.fd_accordeon
        Me.Panel_GZ_Group_Properties.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_GZ_Group_Properties.Controls.Add(Me.Panel_Nom_Groupe)
        Me.Panel_GZ_Group_Properties.Controls.Add(Me.But_SetDate)
        Me.Panel_GZ_Group_Properties.Controls.Add(Me.L_RFChannel_Value)
        Me.Panel_GZ_Group_Properties.Controls.Add(Me.L_RFChannel)
        Me.Panel_GZ_Group_Properties.Controls.Add(Me.But_Res_Prefs_group)
        Me.Panel_GZ_Group_Properties.Controls.Add(Me.L_IP_GZ_Value)
        Me.Panel_GZ_Group_Properties.Controls.Add(Me.L_Port_Value)
        Me.Panel_GZ_Group_Properties.Controls.Add(Me.But_Group_Params_Plus)
        Me.Panel_GZ_Group_Properties.Controls.Add(Me.Pic_Group)
        Me.Panel_GZ_Group_Properties.Controls.Add(Me.L_Title_Group)
        Me.Panel_GZ_Group_Properties.Controls.Add(Me.L_Port)
        Me.Panel_GZ_Group_Properties.Controls.Add(Me.L_IP_Addr)
        Me.Panel_GZ_Group_Properties.Controls.Add(Me.L_GroupName)
        Me.Panel_GZ_Group_Properties.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Panel_GZ_Group_Properties.Location = New System.Drawing.Point(3, 52)
        Me.Panel_GZ_Group_Properties.Name = "Panel_GZ_Group_Properties"
        Me.Panel_GZ_Group_Properties.Size = New System.Drawing.Size(726, 44)
        Me.Panel_GZ_Group_Properties.TabIndex = 6
        Me.Panel_GZ_Group_Properties.Visible = False
        '
        'Panel_Nom_Groupe
        '
        Me.Panel_Nom_Groupe.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Nom_Groupe.BackgroundImage = My.Resources.Resources.p_bloc_edit
        Me.Panel_Nom_Groupe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Nom_Groupe.Controls.Add(Me.T_GroupName)
        Me.Panel_Nom_Groupe.Location = New System.Drawing.Point(128, 51)
        Me.Panel_Nom_Groupe.Name = "Panel_Nom_Groupe"
        Me.Panel_Nom_Groupe.Size = New System.Drawing.Size(251, 30)
        Me.Panel_Nom_Groupe.TabIndex = 76
        '
        'T_GroupName
        '
        Me.T_GroupName.BackColor = System.Drawing.Color.White
        Me.T_GroupName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_GroupName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_GroupName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.T_GroupName.Location = New System.Drawing.Point(5, 7)
        Me.T_GroupName.MaxLength = 30
        Me.T_GroupName.Name = "T_GroupName"
        Me.T_GroupName.Size = New System.Drawing.Size(235, 14)
        Me.T_GroupName.TabIndex = 0
        Me.T_GroupName.TabStop = False
        '
        'But_SetDate
        '
        Me.But_SetDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_SetDate.FlatAppearance.BorderSize = 0
        Me.But_SetDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_SetDate.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_SetDate.Image = My.Resources.Resources.b_maj_h
        Me.But_SetDate.Location = New System.Drawing.Point(638, 4)
        Me.But_SetDate.Name = "But_SetDate"
        Me.But_SetDate.Size = New System.Drawing.Size(35, 35)
        Me.But_SetDate.TabIndex = 42
        Me.But_SetDate.TabStop = False
        Me.But_SetDate.UseVisualStyleBackColor = True
        '
        'L_RFChannel_Value
        '
        Me.L_RFChannel_Value.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_RFChannel_Value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_RFChannel_Value.Location = New System.Drawing.Point(468, 86)
        Me.L_RFChannel_Value.Name = "L_RFChannel_Value"
        Me.L_RFChannel_Value.Size = New System.Drawing.Size(39, 22)
        Me.L_RFChannel_Value.TabIndex = 64
        Me.L_RFChannel_Value.Text = "26"
        Me.L_RFChannel_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_RFChannel
        '
        Me.L_RFChannel.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_RFChannel.Location = New System.Drawing.Point(373, 90)
        Me.L_RFChannel.Name = "L_RFChannel"
        Me.L_RFChannel.Size = New System.Drawing.Size(94, 16)
        Me.L_RFChannel.TabIndex = 63
        Me.L_RFChannel.Text = "Canal RF :"
        Me.L_RFChannel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'But_Res_Prefs_group
        '
        Me.But_Res_Prefs_group.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Res_Prefs_group.FlatAppearance.BorderSize = 0
        Me.But_Res_Prefs_group.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Res_Prefs_group.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Res_Prefs_group.Image = My.Resources.Resources.b_param_plus
        Me.But_Res_Prefs_group.Location = New System.Drawing.Point(678, 4)
        Me.But_Res_Prefs_group.Name = "But_Res_Prefs_group"
        Me.But_Res_Prefs_group.Size = New System.Drawing.Size(35, 35)
        Me.But_Res_Prefs_group.TabIndex = 62
        Me.But_Res_Prefs_group.TabStop = False
        Me.But_Res_Prefs_group.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Res_Prefs_group.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.But_Res_Prefs_group.UseVisualStyleBackColor = True
        '
        'L_IP_GZ_Value
        '
        Me.L_IP_GZ_Value.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_IP_GZ_Value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_IP_GZ_Value.Location = New System.Drawing.Point(128, 86)
        Me.L_IP_GZ_Value.Name = "L_IP_GZ_Value"
        Me.L_IP_GZ_Value.Size = New System.Drawing.Size(117, 22)
        Me.L_IP_GZ_Value.TabIndex = 30
        Me.L_IP_GZ_Value.Text = "192.168.255.255"
        Me.L_IP_GZ_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Port_Value
        '
        Me.L_Port_Value.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.L_Port_Value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_Port_Value.Location = New System.Drawing.Point(307, 86)
        Me.L_Port_Value.Name = "L_Port_Value"
        Me.L_Port_Value.Size = New System.Drawing.Size(65, 22)
        Me.L_Port_Value.TabIndex = 29
        Me.L_Port_Value.Text = "Label2"
    End Sub
End Class
