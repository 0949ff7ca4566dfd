Imports System.ComponentModel
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.But_Puissance_Instant.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Puissance_Instant.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Puissance_Instant.ForeColor = System.Drawing.Color.White
        Me.But_Puissance_Instant.Image = Global.WindowsApplication1.My.Resources.Resources.p_b_conso_direct
        Me.But_Puissance_Instant.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Puissance_Instant.Location = New System.Drawing.Point(0, 487)
        Me.But_Puissance_Instant.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Puissance_Instant.Name = "But_Puissance_Instant"
        Me.But_Puissance_Instant.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_Puissance_Instant.Size = New System.Drawing.Size(210, 28)
        Me.But_Puissance_Instant.TabIndex = 101
        Me.But_Puissance_Instant.TabStop = False
        Me.But_Puissance_Instant.Text = "Activité temps réel"
        Me.But_Puissance_Instant.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Puissance_Instant.UseVisualStyleBackColor = False
        '
        'But_Acquit_Alarm
        '
        Me.But_Acquit_Alarm.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Acquit_Alarm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Acquit_Alarm.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Acquit_Alarm.FlatAppearance.BorderSize = 0
        Me.But_Acquit_Alarm.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Acquit_Alarm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Acquit_Alarm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Acquit_Alarm.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Acquit_Alarm.ForeColor = System.Drawing.Color.White
        Me.But_Acquit_Alarm.Image = Global.WindowsApplication1.My.Resources.Resources.p_b_acquit_conso
        Me.But_Acquit_Alarm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Acquit_Alarm.Location = New System.Drawing.Point(-1, 610)
        Me.But_Acquit_Alarm.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Acquit_Alarm.Name = "But_Acquit_Alarm"
        Me.But_Acquit_Alarm.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_Acquit_Alarm.Size = New System.Drawing.Size(210, 28)
        Me.But_Acquit_Alarm.TabIndex = 99
        Me.But_Acquit_Alarm.TabStop = False
        Me.But_Acquit_Alarm.Text = "Acquitter les alertes"
        Me.But_Acquit_Alarm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Acquit_Alarm.UseVisualStyleBackColor = False
        '
        'But_Export_H
        '
        Me.But_Export_H.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Export_H.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Export_H.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Export_H.FlatAppearance.BorderSize = 0
        Me.But_Export_H.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Export_H.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Export_H.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Export_H.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Export_H.ForeColor = System.Drawing.Color.White
        Me.But_Export_H.Image = Global.WindowsApplication1.My.Resources.Resources.p_b_csv_24
        Me.But_Export_H.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Export_H.Location = New System.Drawing.Point(0, 580)
        Me.But_Export_H.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Export_H.Name = "But_Export_H"
        Me.But_Export_H.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_Export_H.Size = New System.Drawing.Size(210, 28)
        Me.But_Export_H.TabIndex = 97
        Me.But_Export_H.TabStop = False
        Me.But_Export_H.Text = "Exporter CSV 1/Heure"
        Me.But_Export_H.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Export_H.UseVisualStyleBackColor = False
        '
        'Panel_Titre_Choix_Conso
        '
        Me.Panel_Titre_Choix_Conso.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Titre_Choix_Conso.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.actions_top_w2
        Me.Panel_Titre_Choix_Conso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Titre_Choix_Conso.Controls.Add(Me.But_Actions_Conso)
        Me.Panel_Titre_Choix_Conso.Location = New System.Drawing.Point(0, 460)
        Me.Panel_Titre_Choix_Conso.Name = "Panel_Titre_Choix_Conso"
        Me.Panel_Titre_Choix_Conso.Size = New System.Drawing.Size(210, 22)
        Me.Panel_Titre_Choix_Conso.TabIndex = 96
        '
        'But_Actions_Conso
        '
        Me.But_Actions_Conso.Enabled = False
        Me.But_Actions_Conso.FlatAppearance.BorderSize = 0
        Me.But_Actions_Conso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Actions_Conso.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Actions_Conso.Image = CType(resources.GetObject("But_Actions_Conso.Image"), System.Drawing.Image)
        Me.But_Actions_Conso.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Conso.Location = New System.Drawing.Point(6, 3)
        Me.But_Actions_Conso.Name = "But_Actions_Conso"
        Me.But_Actions_Conso.Size = New System.Drawing.Size(67, 23)
        Me.But_Actions_Conso.TabIndex = 10
        Me.But_Actions_Conso.TabStop = False
        Me.But_Actions_Conso.Text = "Actions"
        Me.But_Actions_Conso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Actions_Conso.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.But_Actions_Conso.UseVisualStyleBackColor = True
        Me.But_Actions_Conso.Visible = False
        '
        'But_Export_J
        '
        Me.But_Export_J.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Export_J.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Export_J.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Export_J.FlatAppearance.BorderSize = 0
        Me.But_Export_J.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Export_J.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Export_J.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Export_J.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Export_J.ForeColor = System.Drawing.Color.White
        Me.But_Export_J.Image = Global.WindowsApplication1.My.Resources.Resources.p_b_csv_7
        Me.But_Export_J.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Export_J.Location = New System.Drawing.Point(0, 549)
        Me.But_Export_J.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Export_J.Name = "But_Export_J"
        Me.But_Export_J.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_Export_J.Size = New System.Drawing.Size(210, 28)
        Me.But_Export_J.TabIndex = 95
        Me.But_Export_J.TabStop = False
        Me.But_Export_J.Text = "Export CSV 1/Jour"
        Me.But_Export_J.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Export_J.UseVisualStyleBackColor = False
        '
        'Panel_Conso_Moyenne
        '
        Me.Panel_Conso_Moyenne.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel_Conso_Moyenne.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_conso_moy
        Me.Panel_Conso_Moyenne.Controls.Add(Me.L_Conso_Day_Moy)
        Me.Panel_Conso_Moyenne.ForeColor = System.Drawing.Color.White
        Me.Panel_Conso_Moyenne.Location = New System.Drawing.Point(0, 300)
        Me.Panel_Conso_Moyenne.Name = "Panel_Conso_Moyenne"
        Me.Panel_Conso_Moyenne.Size = New System.Drawing.Size(210, 29)
        Me.Panel_Conso_Moyenne.TabIndex = 72
        '
        'L_Conso_Day_Moy
        '
        Me.L_Conso_Day_Moy.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_Day_Moy.Font = New System.Drawing.Font("Roboto", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Conso_Day_Moy.ForeColor = System.Drawing.Color.White
        Me.L_Conso_Day_Moy.Location = New System.Drawing.Point(0, 2)
        Me.L_Conso_Day_Moy.Name = "L_Conso_Day_Moy"
        Me.L_Conso_Day_Moy.Size = New System.Drawing.Size(210, 25)
        Me.L_Conso_Day_Moy.TabIndex = 61
        Me.L_Conso_Day_Moy.Text = "999999.999 Kw"
        Me.L_Conso_Day_Moy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Conso_Totale
        '
        Me.Panel_Conso_Totale.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Conso_Totale.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_conso_tot
        Me.Panel_Conso_Totale.Controls.Add(Me.L_Conso_Day)
        Me.Panel_Conso_Totale.ForeColor = System.Drawing.Color.White
        Me.Panel_Conso_Totale.Location = New System.Drawing.Point(0, 233)
        Me.Panel_Conso_Totale.Name = "Panel_Conso_Totale"
        Me.Panel_Conso_Totale.Size = New System.Drawing.Size(210, 29)
        Me.Panel_Conso_Totale.TabIndex = 71
        '
        'L_Conso_Day
        '
        Me.L_Conso_Day.AutoEllipsis = True
        Me.L_Conso_Day.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_Day.Font = New System.Drawing.Font("Roboto", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Conso_Day.ForeColor = System.Drawing.Color.White
        Me.L_Conso_Day.Location = New System.Drawing.Point(0, 2)
        Me.L_Conso_Day.Name = "L_Conso_Day"
        Me.L_Conso_Day.Size = New System.Drawing.Size(209, 25)
        Me.L_Conso_Day.TabIndex = 52
        Me.L_Conso_Day.Text = "999 999 Kw"
        Me.L_Conso_Day.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'But_Export_Res_Usb_Collect
        '
        Me.But_Export_Res_Usb_Collect.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Export_Res_Usb_Collect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Export_Res_Usb_Collect.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Export_Res_Usb_Collect.FlatAppearance.BorderSize = 0
        Me.But_Export_Res_Usb_Collect.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.But_Export_Res_Usb_Collect.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.But_Export_Res_Usb_Collect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Export_Res_Usb_Collect.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Export_Res_Usb_Collect.ForeColor = System.Drawing.Color.White
        Me.But_Export_Res_Usb_Collect.Image = Global.WindowsApplication1.My.Resources.Resources.p_b_usb_exp
        Me.But_Export_Res_Usb_Collect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Export_Res_Usb_Collect.Location = New System.Drawing.Point(44, 0)
        Me.But_Export_Res_Usb_Collect.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Export_Res_Usb_Collect.Name = "But_Export_Res_Usb_Collect"
        Me.But_Export_Res_Usb_Collect.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_Export_Res_Usb_Collect.Size = New System.Drawing.Size(40, 29)
        Me.But_Export_Res_Usb_Collect.TabIndex = 103
        Me.But_Export_Res_Usb_Collect.TabStop = False
        Me.But_Export_Res_Usb_Collect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Export_Res_Usb_Collect.UseVisualStyleBackColor = False
        Me.But_Export_Res_Usb_Collect.Visible = False
        '
        'But_Import_Res_Usb_Collect
        '
        Me.But_Import_Res_Usb_Collect.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Import_Res_Usb_Collect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Import_Res_Usb_Collect.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Import_Res_Usb_Collect.FlatAppearance.BorderSize = 0
        Me.But_Import_Res_Usb_Collect.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.But_Import_Res_Usb_Collect.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.But_Import_Res_Usb_Collect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Import_Res_Usb_Collect.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Import_Res_Usb_Collect.ForeColor = System.Drawing.Color.White
        Me.But_Import_Res_Usb_Collect.Image = Global.WindowsApplication1.My.Resources.Resources.p_b_usb_imp
        Me.But_Import_Res_Usb_Collect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Import_Res_Usb_Collect.Location = New System.Drawing.Point(119, 0)
        Me.But_Import_Res_Usb_Collect.Margin = New System.Windows.Forms.Padding(1)
        Me.But_Import_Res_Usb_Collect.Name = "But_Import_Res_Usb_Collect"
        Me.But_Import_Res_Usb_Collect.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.But_Import_Res_Usb_Collect.Size = New System.Drawing.Size(40, 29)
        Me.But_Import_Res_Usb_Collect.TabIndex = 104
        Me.But_Import_Res_Usb_Collect.TabStop = False
        Me.But_Import_Res_Usb_Collect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Import_Res_Usb_Collect.UseVisualStyleBackColor = False
        Me.But_Import_Res_Usb_Collect.Visible = False
        '
        'But_TVConso_Plus
        '
        Me.But_TVConso_Plus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_TVConso_Plus.FlatAppearance.BorderSize = 0
        Me.But_TVConso_Plus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_TVConso_Plus.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_TVConso_Plus.Image = Global.WindowsApplication1.My.Resources.Resources.p_deployer
        Me.But_TVConso_Plus.Location = New System.Drawing.Point(158, 3)
        Me.But_TVConso_Plus.Name = "But_TVConso_Plus"
        Me.But_TVConso_Plus.Size = New System.Drawing.Size(21, 21)
        Me.But_TVConso_Plus.TabIndex = 1
        Me.But_TVConso_Plus.TabStop = False
        Me.But_TVConso_Plus.UseVisualStyleBackColor = True
        '
        'But_TVConso_Moins
        '
        Me.But_TVConso_Moins.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_TVConso_Moins.FlatAppearance.BorderSize = 0
        Me.But_TVConso_Moins.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_TVConso_Moins.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_TVConso_Moins.Image = Global.WindowsApplication1.My.Resources.Resources.p_replier
        Me.But_TVConso_Moins.Location = New System.Drawing.Point(180, 3)
        Me.But_TVConso_Moins.Name = "But_TVConso_Moins"
        Me.But_TVConso_Moins.Size = New System.Drawing.Size(21, 21)
        Me.But_TVConso_Moins.TabIndex = 2
        Me.But_TVConso_Moins.TabStop = False
        Me.But_TVConso_Moins.UseVisualStyleBackColor = True
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripMenuItem1.Image = Global.WindowsApplication1.My.Resources.Resources.p_cat_select
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(206, 26)
        Me.ToolStripMenuItem1.Text = "Tout cocher"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ToolStripMenuItem2.Image = Global.WindowsApplication1.My.Resources.Resources.p_cat_deselect
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(206, 26)
        Me.ToolStripMenuItem2.Text = "Tout décocher"
        '
        'CocherToutLeGroupeToolStripMenuItem
        '
        Me.CocherToutLeGroupeToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CocherToutLeGroupeToolStripMenuItem.Image = Global.WindowsApplication1.My.Resources.Resources.p_cat_all_select
        Me.CocherToutLeGroupeToolStripMenuItem.Name = "CocherToutLeGroupeToolStripMenuItem"
        Me.CocherToutLeGroupeToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
        Me.CocherToutLeGroupeToolStripMenuItem.Text = "Cocher tout le groupe"
        '
        'DécocherToutLeGroupeToolStripMenuItem
        '
        Me.DécocherToutLeGroupeToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.DécocherToutLeGroupeToolStripMenuItem.Image = Global.WindowsApplication1.My.Resources.Resources.p_catall_deselect
        Me.DécocherToutLeGroupeToolStripMenuItem.Name = "DécocherToutLeGroupeToolStripMenuItem"
        Me.DécocherToutLeGroupeToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
        Me.DécocherToutLeGroupeToolStripMenuItem.Text = "Décocher tout le groupe"
        '
        'Pic_Fly_Conso
        '
        Me.Pic_Fly_Conso.BackColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Pic_Fly_Conso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Pic_Fly_Conso.Image = CType(resources.GetObject("Pic_Fly_Conso.Image"), System.Drawing.Image)
        Me.Pic_Fly_Conso.Location = New System.Drawing.Point(307, 377)
        Me.Pic_Fly_Conso.Name = "Pic_Fly_Conso"
        Me.Pic_Fly_Conso.Size = New System.Drawing.Size(9, 5)
        Me.Pic_Fly_Conso.TabIndex = 63
        Me.Pic_Fly_Conso.TabStop = False
        Me.Pic_Fly_Conso.Visible = False
        '
        'Panel_Comparateur
        '
        Me.Panel_Comparateur.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.panel_comparateur
        Me.Panel_Comparateur.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Comparateur.Controls.Add(Me.Panel_Conso_NB_GZ)
        Me.Panel_Comparateur.Controls.Add(Me.L_Titre_Comparateur)
        Me.Panel_Comparateur.Controls.Add(Me.DTP_Du_2)
        Me.Panel_Comparateur.Controls.Add(Me.DTP_Au_2)
        Me.Panel_Comparateur.Controls.Add(Me.DTP_Du_1)
        Me.Panel_Comparateur.Controls.Add(Me.L_Comp_Date_au)
        Me.Panel_Comparateur.Controls.Add(Me.DTP_Au_1)
        Me.Panel_Comparateur.Controls.Add(Me.L_Comp_Date_Du)
        Me.Panel_Comparateur.Controls.Add(Me.But_Comparateur)
        Me.Panel_Comparateur.Controls.Add(Me.L_Comp_Conso)
        Me.Panel_Comparateur.Controls.Add(Me.L_Date_Du)
        Me.Panel_Comparateur.Controls.Add(Me.L_Date_au)
        Me.Panel_Comparateur.Controls.Add(Me.L_Conso)
        Me.Panel_Comparateur.Controls.Add(Me.Pic_Conso_Step_Compare)
        Me.Panel_Comparateur.Location = New System.Drawing.Point(1, 473)
        Me.Panel_Comparateur.Name = "Panel_Comparateur"
        Me.Panel_Comparateur.Size = New System.Drawing.Size(562, 164)
        Me.Panel_Comparateur.TabIndex = 61
        '
        'Panel_Conso_NB_GZ
        '
        Me.Panel_Conso_NB_GZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_Conso_NB_GZ.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel_Conso_NB_GZ.Font = New System.Drawing.Font("Roboto", 8.0!)
        Me.Panel_Conso_NB_GZ.Location = New System.Drawing.Point(322, 8)
        Me.Panel_Conso_NB_GZ.Name = "Panel_Conso_NB_GZ"
        Me.Panel_Conso_NB_GZ.Size = New System.Drawing.Size(205, 15)
        Me.Panel_Conso_NB_GZ.TabIndex = 26
        Me.Panel_Conso_NB_GZ.Visible = False
        '
        'L_Titre_Comparateur
        '
        Me.L_Titre_Comparateur.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_Titre_Comparateur.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_Titre_Comparateur.Location = New System.Drawing.Point(49, 8)
        Me.L_Titre_Comparateur.Name = "L_Titre_Comparateur"
        Me.L_Titre_Comparateur.Size = New System.Drawing.Size(214, 18)
        Me.L_Titre_Comparateur.TabIndex = 61
        Me.L_Titre_Comparateur.Text = "Comparateur"
        '
        'DTP_Du_2
        '
        Me.DTP_Du_2.CalendarFont = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Du_2.CustomFormat = ""
        Me.DTP_Du_2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.DTP_Du_2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_Du_2.Location = New System.Drawing.Point(372, 61)
        Me.DTP_Du_2.Name = "DTP_Du_2"
        Me.DTP_Du_2.Size = New System.Drawing.Size(109, 22)
        Me.DTP_Du_2.TabIndex = 55
        '
        'DTP_Au_2
        '
        Me.DTP_Au_2.CalendarFont = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Au_2.CustomFormat = ""
        Me.DTP_Au_2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.DTP_Au_2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_Au_2.Location = New System.Drawing.Point(372, 89)
        Me.DTP_Au_2.Name = "DTP_Au_2"
        Me.DTP_Au_2.Size = New System.Drawing.Size(109, 22)
        Me.DTP_Au_2.TabIndex = 56
        '
        'DTP_Du_1
        '
        Me.DTP_Du_1.CalendarFont = New System.Drawing.Font("Roboto", 9.0!)
        Me.DTP_Du_1.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.DTP_Du_1.CustomFormat = ""
        Me.DTP_Du_1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.DTP_Du_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_Du_1.Location = New System.Drawing.Point(112, 61)
        Me.DTP_Du_1.Name = "DTP_Du_1"
        Me.DTP_Du_1.Size = New System.Drawing.Size(109, 22)
        Me.DTP_Du_1.TabIndex = 53
        '
        'L_Comp_Date_au
        '
        Me.L_Comp_Date_au.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Comp_Date_au.Location = New System.Drawing.Point(323, 93)
        Me.L_Comp_Date_au.Name = "L_Comp_Date_au"
        Me.L_Comp_Date_au.Size = New System.Drawing.Size(50, 16)
        Me.L_Comp_Date_au.TabIndex = 29
        Me.L_Comp_Date_au.Text = "au :"
        Me.L_Comp_Date_au.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DTP_Au_1
        '
        Me.DTP_Au_1.CalendarFont = New System.Drawing.Font("Roboto", 9.0!)
        Me.DTP_Au_1.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.DTP_Au_1.CustomFormat = ""
        Me.DTP_Au_1.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Au_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_Au_1.Location = New System.Drawing.Point(112, 89)
        Me.DTP_Au_1.Name = "DTP_Au_1"
        Me.DTP_Au_1.Size = New System.Drawing.Size(109, 22)
        Me.DTP_Au_1.TabIndex = 54
        '
        'L_Comp_Date_Du
        '
        Me.L_Comp_Date_Du.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Comp_Date_Du.Location = New System.Drawing.Point(323, 65)
        Me.L_Comp_Date_Du.Name = "L_Comp_Date_Du"
        Me.L_Comp_Date_Du.Size = New System.Drawing.Size(50, 16)
        Me.L_Comp_Date_Du.TabIndex = 38
        Me.L_Comp_Date_Du.Text = "Du :"
        Me.L_Comp_Date_Du.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'But_Comparateur
        '
        Me.But_Comparateur.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Comparateur.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.But_Comparateur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Comparateur.FlatAppearance.BorderSize = 0
        Me.But_Comparateur.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Comparateur.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Comparateur.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Comparateur.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Comparateur.ForeColor = System.Drawing.Color.White
        Me.But_Comparateur.Image = Global.WindowsApplication1.My.Resources.Resources.p_comp
        Me.But_Comparateur.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Comparateur.Location = New System.Drawing.Point(174, 130)
        Me.But_Comparateur.Name = "But_Comparateur"
        Me.But_Comparateur.Size = New System.Drawing.Size(210, 30)
        Me.But_Comparateur.TabIndex = 58
        Me.But_Comparateur.Text = "Résultat"
        Me.But_Comparateur.UseVisualStyleBackColor = False
        '
        'L_Comp_Conso
        '
        Me.L_Comp_Conso.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Comp_Conso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Comp_Conso.Location = New System.Drawing.Point(292, 40)
        Me.L_Comp_Conso.Name = "L_Comp_Conso"
        Me.L_Comp_Conso.Size = New System.Drawing.Size(237, 16)
        Me.L_Comp_Conso.TabIndex = 27
        Me.L_Comp_Conso.Text = "B"
        Me.L_Comp_Conso.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'L_Date_Du
        '
        Me.L_Date_Du.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Date_Du.Location = New System.Drawing.Point(63, 65)
        Me.L_Date_Du.Name = "L_Date_Du"
        Me.L_Date_Du.Size = New System.Drawing.Size(50, 16)
        Me.L_Date_Du.TabIndex = 22
        Me.L_Date_Du.Text = "Du :"
        Me.L_Date_Du.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_Date_au
        '
        Me.L_Date_au.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Date_au.Location = New System.Drawing.Point(62, 92)
        Me.L_Date_au.Name = "L_Date_au"
        Me.L_Date_au.Size = New System.Drawing.Size(50, 16)
        Me.L_Date_au.TabIndex = 24
        Me.L_Date_au.Text = "au :"
        Me.L_Date_au.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_Conso
        '
        Me.L_Conso.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Conso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Conso.Location = New System.Drawing.Point(35, 39)
        Me.L_Conso.Name = "L_Conso"
        Me.L_Conso.Size = New System.Drawing.Size(231, 17)
        Me.L_Conso.TabIndex = 39
        Me.L_Conso.Text = "A"
        Me.L_Conso.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Pic_Conso_Step_Compare
        '
        Me.Pic_Conso_Step_Compare.BackColor = System.Drawing.Color.LightGray
        Me.Pic_Conso_Step_Compare.Location = New System.Drawing.Point(4, 130)
        Me.Pic_Conso_Step_Compare.Name = "Pic_Conso_Step_Compare"
        Me.Pic_Conso_Step_Compare.Size = New System.Drawing.Size(47, 24)
        Me.Pic_Conso_Step_Compare.TabIndex = 60
        Me.Pic_Conso_Step_Compare.TabStop = False
        Me.Pic_Conso_Step_Compare.Visible = False
        '
        'Panel_Bandeau_Titre_Conso
        '
        Me.Panel_Bandeau_Titre_Conso.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Bandeau_Titre_Conso.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_titre_w
        Me.Panel_Bandeau_Titre_Conso.Controls.Add(Me.L_Conso_RGZ_Sel)
        Me.Panel_Bandeau_Titre_Conso.Location = New System.Drawing.Point(34, 8)
        Me.Panel_Bandeau_Titre_Conso.Name = "Panel_Bandeau_Titre_Conso"
        Me.Panel_Bandeau_Titre_Conso.Size = New System.Drawing.Size(523, 26)
        Me.Panel_Bandeau_Titre_Conso.TabIndex = 4
        '
        'L_Conso_RGZ_Sel
        '
        Me.L_Conso_RGZ_Sel.AutoEllipsis = True
        Me.L_Conso_RGZ_Sel.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_RGZ_Sel.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.L_Conso_RGZ_Sel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Conso_RGZ_Sel.Location = New System.Drawing.Point(25, 0)
        Me.L_Conso_RGZ_Sel.Name = "L_Conso_RGZ_Sel"
        Me.L_Conso_RGZ_Sel.Size = New System.Drawing.Size(497, 27)
        Me.L_Conso_RGZ_Sel.TabIndex = 13
        Me.L_Conso_RGZ_Sel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_Consos_40_Days
        '
        Me.Pic_Consos_40_Days.Location = New System.Drawing.Point(34, 377)
        Me.Pic_Consos_40_Days.Name = "Pic_Consos_40_Days"
        Me.Pic_Consos_40_Days.Size = New System.Drawing.Size(530, 80)
        Me.Pic_Consos_40_Days.TabIndex = 49
        Me.Pic_Consos_40_Days.TabStop = False
        '
        'Pic_Conso_Courbe
        '
        Me.Pic_Conso_Courbe.Location = New System.Drawing.Point(34, 40)
        Me.Pic_Conso_Courbe.Name = "Pic_Conso_Courbe"
        Me.Pic_Conso_Courbe.Size = New System.Drawing.Size(530, 324)
        Me.Pic_Conso_Courbe.TabIndex = 0
        Me.Pic_Conso_Courbe.TabStop = False
        '
        'Pic_Watt_Echelle
        '
        Me.Pic_Watt_Echelle.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Watt_Echelle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Pic_Watt_Echelle.Location = New System.Drawing.Point(0, 13)
        Me.Pic_Watt_Echelle.Name = "Pic_Watt_Echelle"
        Me.Pic_Watt_Echelle.Size = New System.Drawing.Size(34, 351)
        Me.Pic_Watt_Echelle.TabIndex = 5
        Me.Pic_Watt_Echelle.TabStop = False
        '
        'Panel_Bandeau_Vert_Ext_Droite
        '
        Me.Panel_Bandeau_Vert_Ext_Droite.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.sep_deg_tv
        Me.Panel_Bandeau_Vert_Ext_Droite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Bandeau_Vert_Ext_Droite.Location = New System.Drawing.Point(787, 1)
        Me.Panel_Bandeau_Vert_Ext_Droite.Name = "Panel_Bandeau_Vert_Ext_Droite"
        Me.Panel_Bandeau_Vert_Ext_Droite.Size = New System.Drawing.Size(5, 636)
        Me.Panel_Bandeau_Vert_Ext_Droite.TabIndex = 12
        '
        'Panel_Bandeau_Param
        '
        Me.Panel_Bandeau_Param.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_onglet_1024
        Me.Panel_Bandeau_Param.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Bandeau_Param.Controls.Add(Me.Panel_TabParamConso)
        Me.Panel_Bandeau_Param.Controls.Add(Me.Panel_TabParamGlobaux)
        Me.Panel_Bandeau_Param.Controls.Add(Me.Panel_TabPersonnalisation)
        Me.Panel_Bandeau_Param.Location = New System.Drawing.Point(-4, 3)
        Me.Panel_Bandeau_Param.Name = "Panel_Bandeau_Param"
        Me.Panel_Bandeau_Param.Size = New System.Drawing.Size(1018, 56)
        Me.Panel_Bandeau_Param.TabIndex = 134
        '
        'Panel_TabParamConso
        '
        Me.Panel_TabParamConso.BackColor = System.Drawing.Color.White
        Me.Panel_TabParamConso.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.onglet_i
        Me.Panel_TabParamConso.Controls.Add(Me.L_TxtPanelTabParamConso)
        Me.Panel_TabParamConso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_TabParamConso.Location = New System.Drawing.Point(388, 15)
        Me.Panel_TabParamConso.Name = "Panel_TabParamConso"
        Me.Panel_TabParamConso.Size = New System.Drawing.Size(175, 40)
        Me.Panel_TabParamConso.TabIndex = 74
        '
        'L_TxtPanelTabParamConso
        '
        Me.L_TxtPanelTabParamConso.BackColor = System.Drawing.Color.Transparent
        Me.L_TxtPanelTabParamConso.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.L_TxtPanelTabParamConso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_TxtPanelTabParamConso.Location = New System.Drawing.Point(14, 10)
        Me.L_TxtPanelTabParamConso.Name = "L_TxtPanelTabParamConso"
        Me.L_TxtPanelTabParamConso.Size = New System.Drawing.Size(147, 14)
        Me.L_TxtPanelTabParamConso.TabIndex = 3
        Me.L_TxtPanelTabParamConso.Text = "MMMMMMMMMMMMMM"
        Me.L_TxtPanelTabParamConso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_TabParamGlobaux
        '
        Me.Panel_TabParamGlobaux.BackColor = System.Drawing.Color.White
        Me.Panel_TabParamGlobaux.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.onglet_i
        Me.Panel_TabParamGlobaux.Controls.Add(Me.L_TxtPanelTabParamGlobaux)
        Me.Panel_TabParamGlobaux.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_TabParamGlobaux.Location = New System.Drawing.Point(38, 15)
        Me.Panel_TabParamGlobaux.Name = "Panel_TabParamGlobaux"
        Me.Panel_TabParamGlobaux.Size = New System.Drawing.Size(175, 40)
        Me.Panel_TabParamGlobaux.TabIndex = 72
        '
        'L_TxtPanelTabParamGlobaux
        '
        Me.L_TxtPanelTabParamGlobaux.BackColor = System.Drawing.Color.Transparent
        Me.L_TxtPanelTabParamGlobaux.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.L_TxtPanelTabParamGlobaux.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_TxtPanelTabParamGlobaux.Location = New System.Drawing.Point(14, 10)
        Me.L_TxtPanelTabParamGlobaux.Name = "L_TxtPanelTabParamGlobaux"
        Me.L_TxtPanelTabParamGlobaux.Size = New System.Drawing.Size(147, 14)
        Me.L_TxtPanelTabParamGlobaux.TabIndex = 1
        Me.L_TxtPanelTabParamGlobaux.Text = "MMMMMMMMMMMMMM"
        Me.L_TxtPanelTabParamGlobaux.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_TabPersonnalisation
        '
        Me.Panel_TabPersonnalisation.BackColor = System.Drawing.Color.White
        Me.Panel_TabPersonnalisation.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.onglet_i
        Me.Panel_TabPersonnalisation.Controls.Add(Me.L_TxtPanelTabPersonnalisation)
        Me.Panel_TabPersonnalisation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_TabPersonnalisation.Location = New System.Drawing.Point(213, 15)
        Me.Panel_TabPersonnalisation.Name = "Panel_TabPersonnalisation"
        Me.Panel_TabPersonnalisation.Size = New System.Drawing.Size(175, 40)
        Me.Panel_TabPersonnalisation.TabIndex = Cal_ColW
        '
        'L_TxtPanelTabPersonnalisation
        '
        Me.L_TxtPanelTabPersonnalisation.BackColor = System.Drawing.Color.Transparent
        Me.L_TxtPanelTabPersonnalisation.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.L_TxtPanelTabPersonnalisation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_TxtPanelTabPersonnalisation.Location = New System.Drawing.Point(14, 10)
        Me.L_TxtPanelTabPersonnalisation.Name = "L_TxtPanelTabPersonnalisation"
        Me.L_TxtPanelTabPersonnalisation.Size = New System.Drawing.Size(147, 14)
        Me.L_TxtPanelTabPersonnalisation.TabIndex = 2
        Me.L_TxtPanelTabPersonnalisation.Text = "MMMMMMMMMMMMMM"
        Me.L_TxtPanelTabPersonnalisation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TP_ParamGlobaux
        '
        Me.TP_ParamGlobaux.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_vague_bleue
        Me.TP_ParamGlobaux.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TP_ParamGlobaux.Controls.Add(Me.L_TensionVolt)
        Me.TP_ParamGlobaux.Controls.Add(Me.Panel_Tension_Perso)
        Me.TP_ParamGlobaux.Controls.Add(Me.Pic_Param_Reseau)
        Me.TP_ParamGlobaux.Controls.Add(Me.Pic_InfosValeurConv)
        Me.TP_ParamGlobaux.Controls.Add(Me.Panel_Rappel_Expiration_Cal)
        Me.TP_ParamGlobaux.Controls.Add(Me.Panel_CO2)
        Me.TP_ParamGlobaux.Controls.Add(Me.But_Chg_Folder_Files)
        Me.TP_ParamGlobaux.Controls.Add(Me.Panel_Tarif_kWh)
        Me.TP_ParamGlobaux.Controls.Add(Me.Panel_Tension)
        Me.TP_ParamGlobaux.Controls.Add(Me.Panel_Chemin_Dossier_Config)
        Me.TP_ParamGlobaux.Controls.Add(Me.Panel_Titre_Calendrier)
        Me.TP_ParamGlobaux.Controls.Add(Me.Panel_Titre_Val_Conversion)
        Me.TP_ParamGlobaux.Controls.Add(Me.Panel_Titre_Tension_Reseau)
        Me.TP_ParamGlobaux.Controls.Add(Me.Panel_Titre_Dossier_Enregist)
        Me.TP_ParamGlobaux.Controls.Add(Me.L_Prefs_CO2)
        Me.TP_ParamGlobaux.Controls.Add(Me.L_Conso_Info)
        Me.TP_ParamGlobaux.Controls.Add(Me.L_Prefs_U_Price)
        Me.TP_ParamGlobaux.Controls.Add(Me.L_Prefs_U_Elec)
        Me.TP_ParamGlobaux.Controls.Add(Me.L_Prefs_Cal2)
        Me.TP_ParamGlobaux.Controls.Add(Me.L_Prefs_Cal1)
        Me.TP_ParamGlobaux.Location = New System.Drawing.Point(4, 32)
        Me.TP_ParamGlobaux.Name = "TP_ParamGlobaux"
        Me.TP_ParamGlobaux.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_ParamGlobaux.Size = New System.Drawing.Size(1007, 605)
        Me.TP_ParamGlobaux.TabIndex = 0
        Me.TP_ParamGlobaux.Text = "Paramètres généraux"
        Me.TP_ParamGlobaux.UseVisualStyleBackColor = True
        '
        'L_TensionVolt
        '
        Me.L_TensionVolt.BackColor = System.Drawing.Color.Transparent
        Me.L_TensionVolt.Font = New System.Drawing.Font("Roboto", 7.0!)
        Me.L_TensionVolt.ForeColor = System.Drawing.Color.DarkGray
        Me.L_TensionVolt.Location = New System.Drawing.Point(50, 152)
        Me.L_TensionVolt.Name = "L_TensionVolt"
        Me.L_TensionVolt.Size = New System.Drawing.Size(531, 16)
        Me.L_TensionVolt.TabIndex = 143
        Me.L_TensionVolt.Text = resources.GetString("L_TensionVolt.Text")
        Me.L_TensionVolt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Tension_Perso
        '
        Me.Panel_Tension_Perso.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit_s
        Me.Panel_Tension_Perso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Tension_Perso.Controls.Add(Me.Num_U_Res)
        Me.Panel_Tension_Perso.Location = New System.Drawing.Point(199, 168)
        Me.Panel_Tension_Perso.Name = "Panel_Tension_Perso"
        Me.Panel_Tension_Perso.Size = New System.Drawing.Size(80, 32)
        Me.Panel_Tension_Perso.TabIndex = 135
        '
        'Num_U_Res
        '
        Me.Num_U_Res.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_U_Res.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Num_U_Res.Location = New System.Drawing.Point(4, 8)
        Me.Num_U_Res.Maximum = New Decimal(New Integer() {260, 0, 0, 0})
        Me.Num_U_Res.Minimum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Num_U_Res.Name = "Num_U_Res"
        Me.Num_U_Res.Size = New System.Drawing.Size(72, 18)
        Me.Num_U_Res.TabIndex = 143
        Me.Num_U_Res.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Num_U_Res.Value = New Decimal(New Integer() {230, 0, 0, 0})
        '
        'Pic_Param_Reseau
        '
        Me.Pic_Param_Reseau.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.art_params
        Me.Pic_Param_Reseau.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic_Param_Reseau.Location = New System.Drawing.Point(606, 294)
        Me.Pic_Param_Reseau.Name = "Pic_Param_Reseau"
        Me.Pic_Param_Reseau.Size = New System.Drawing.Size(395, 307)
        Me.Pic_Param_Reseau.TabIndex = 142
        Me.Pic_Param_Reseau.TabStop = False
        '
        'Pic_InfosValeurConv
        '
        Me.Pic_InfosValeurConv.Image = Global.WindowsApplication1.My.Resources.Resources.p_infos_v
        Me.Pic_InfosValeurConv.InitialImage = Nothing
        Me.Pic_InfosValeurConv.Location = New System.Drawing.Point(555, 218)
        Me.Pic_InfosValeurConv.Name = "Pic_InfosValeurConv"
        Me.Pic_InfosValeurConv.Size = New System.Drawing.Size(30, 30)
        Me.Pic_InfosValeurConv.TabIndex = 138
        Me.Pic_InfosValeurConv.TabStop = False
        Me.Pic_InfosValeurConv.Visible = False
        '
        'Panel_Rappel_Expiration_Cal
        '
        Me.Panel_Rappel_Expiration_Cal.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit_s
        Me.Panel_Rappel_Expiration_Cal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Rappel_Expiration_Cal.Controls.Add(Me.Num_CalExpirAvert)
        Me.Panel_Rappel_Expiration_Cal.Location = New System.Drawing.Point(161, 438)
        Me.Panel_Rappel_Expiration_Cal.Name = "Panel_Rappel_Expiration_Cal"
        Me.Panel_Rappel_Expiration_Cal.Size = New System.Drawing.Size(80, 32)
        Me.Panel_Rappel_Expiration_Cal.TabIndex = 134
        '
        'Num_CalExpirAvert
        '
        Me.Num_CalExpirAvert.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_CalExpirAvert.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Num_CalExpirAvert.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Num_CalExpirAvert.Location = New System.Drawing.Point(6, 7)
        Me.Num_CalExpirAvert.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.Num_CalExpirAvert.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num_CalExpirAvert.Name = "Num_CalExpirAvert"
        Me.Num_CalExpirAvert.Size = New System.Drawing.Size(71, 18)
        Me.Num_CalExpirAvert.TabIndex = 101
        Me.Num_CalExpirAvert.TabStop = False
        Me.Num_CalExpirAvert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Num_CalExpirAvert.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel_CO2
        '
        Me.Panel_CO2.BackColor = System.Drawing.Color.Transparent
        Me.Panel_CO2.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit_m
        Me.Panel_CO2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_CO2.Controls.Add(Me.L_Unite_CO2_Kg)
        Me.Panel_CO2.Controls.Add(Me.Num_CO2_Defaut)
        Me.Panel_CO2.Location = New System.Drawing.Point(291, 278)
        Me.Panel_CO2.Name = "Panel_CO2"
        Me.Panel_CO2.Size = New System.Drawing.Size(144, 30)
        Me.Panel_CO2.TabIndex = 133
        '
        'L_Unite_CO2_Kg
        '
        Me.L_Unite_CO2_Kg.BackColor = System.Drawing.Color.Transparent
        Me.L_Unite_CO2_Kg.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Unite_CO2_Kg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Unite_CO2_Kg.Location = New System.Drawing.Point(86, 2)
        Me.L_Unite_CO2_Kg.Name = "L_Unite_CO2_Kg"
        Me.L_Unite_CO2_Kg.Size = New System.Drawing.Size(38, 24)
        Me.L_Unite_CO2_Kg.TabIndex = 117
        Me.L_Unite_CO2_Kg.Text = "kg"
        Me.L_Unite_CO2_Kg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Num_CO2_Defaut
        '
        Me.Num_CO2_Defaut.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_CO2_Defaut.DecimalPlaces = 3
        Me.Num_CO2_Defaut.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Num_CO2_Defaut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Num_CO2_Defaut.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Num_CO2_Defaut.Location = New System.Drawing.Point(32, 6)
        Me.Num_CO2_Defaut.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Num_CO2_Defaut.Name = "Num_CO2_Defaut"
        Me.Num_CO2_Defaut.Size = New System.Drawing.Size(107, 18)
        Me.Num_CO2_Defaut.TabIndex = 116
        Me.Num_CO2_Defaut.TabStop = False
        Me.Num_CO2_Defaut.Value = New Decimal(New Integer() {85, 0, 0, 196608})
        '
        'But_Chg_Folder_Files
        '
        Me.But_Chg_Folder_Files.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Chg_Folder_Files.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Chg_Folder_Files.FlatAppearance.BorderSize = 0
        Me.But_Chg_Folder_Files.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Chg_Folder_Files.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Chg_Folder_Files.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Chg_Folder_Files.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Chg_Folder_Files.ForeColor = System.Drawing.Color.White
        Me.But_Chg_Folder_Files.Location = New System.Drawing.Point(306, Cal_ColW)
        Me.But_Chg_Folder_Files.Name = "But_Chg_Folder_Files"
        Me.But_Chg_Folder_Files.Size = New System.Drawing.Size(90, 30)
        Me.But_Chg_Folder_Files.TabIndex = 98
        Me.But_Chg_Folder_Files.TabStop = False
        Me.But_Chg_Folder_Files.Text = "Parcourir"
        Me.But_Chg_Folder_Files.UseVisualStyleBackColor = False
        '
        'Panel_Tarif_kWh
        '
        Me.Panel_Tarif_kWh.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Tarif_kWh.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit_m2
        Me.Panel_Tarif_kWh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Tarif_kWh.Controls.Add(Me.CB_Monnaie)
        Me.Panel_Tarif_kWh.Controls.Add(Me.Num_Tarif_KWh)
        Me.Panel_Tarif_kWh.Location = New System.Drawing.Point(50, 278)
        Me.Panel_Tarif_kWh.Name = "Panel_Tarif_kWh"
        Me.Panel_Tarif_kWh.Size = New System.Drawing.Size(164, 30)
        Me.Panel_Tarif_kWh.TabIndex = 132
        '
        'CB_Monnaie
        '
        Me.CB_Monnaie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Monnaie.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Monnaie.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.CB_Monnaie.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_Monnaie.FormattingEnabled = True
        Me.CB_Monnaie.Items.AddRange(New Object() {"€", "£", "$", "F.CFA", "F.CFP"})
        Me.CB_Monnaie.Location = New System.Drawing.Point(85, 3)
        Me.CB_Monnaie.Name = "CB_Monnaie"
        Me.CB_Monnaie.Size = New System.Drawing.Size(57, 22)
        Me.CB_Monnaie.TabIndex = 107
        Me.CB_Monnaie.TabStop = False
        '
        'Num_Tarif_KWh
        '
        Me.Num_Tarif_KWh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_Tarif_KWh.DecimalPlaces = 2
        Me.Num_Tarif_KWh.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Num_Tarif_KWh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Num_Tarif_KWh.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Num_Tarif_KWh.Location = New System.Drawing.Point(26, 6)
        Me.Num_Tarif_KWh.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Num_Tarif_KWh.Name = "Num_Tarif_KWh"
        Me.Num_Tarif_KWh.Size = New System.Drawing.Size(132, 18)
        Me.Num_Tarif_KWh.TabIndex = 106
        Me.Num_Tarif_KWh.TabStop = False
        Me.Num_Tarif_KWh.Value = New Decimal(New Integer() {14, 0, 0, 131072})
        '
        'Panel_Tension
        '
        Me.Panel_Tension.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Tension.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_bloc_edit_m
        Me.Panel_Tension.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Tension.Controls.Add(Me.CB_TensionReseau)
        Me.Panel_Tension.Location = New System.Drawing.Point(52, 169)
        Me.Panel_Tension.Name = "Panel_Tension"
    End Sub
End Class
