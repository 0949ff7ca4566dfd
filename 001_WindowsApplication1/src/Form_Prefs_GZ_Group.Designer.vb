<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Prefs_GZ_Group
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Prefs_GZ_Group))
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.L_DRA_SiteNum = New System.Windows.Forms.Label()
        Me.L_DRA_SiteLabel = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.But_ok = New System.Windows.Forms.Button()
        Me.Num_DRA_Site = New System.Windows.Forms.NumericUpDown()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Num_Def_Rep_Off1 = New System.Windows.Forms.NumericUpDown()
        Me.L_Def_Rep_Off1 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Num_Def_Rep_Off2 = New System.Windows.Forms.NumericUpDown()
        Me.L_Def_Rep_Off2 = New System.Windows.Forms.Label()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.Check_NRJ_LAN_OFF = New System.Windows.Forms.CheckBox()
        Me.L_Report_Defaut = New System.Windows.Forms.Label()
        Me.Check_NRJ_Switch_OFF = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Check_Smartphone = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.T_Smartphone_Password = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel_Header.SuspendLayout()
        Me.Panel18.SuspendLayout()
        CType(Me.Num_DRA_Site, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.Num_Def_Rep_Off1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.Num_Def_Rep_Off2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Header.Controls.Add(Me.L_DRA_SiteNum)
        Me.Panel_Header.Controls.Add(Me.L_DRA_SiteLabel)
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.Num_DRA_Site)
        Me.Panel_Header.Controls.Add(Me.Button1)
        Me.Panel_Header.Controls.Add(Me.Panel9)
        Me.Panel_Header.Controls.Add(Me.Panel13)
        Me.Panel_Header.Controls.Add(Me.Panel15)
        Me.Panel_Header.Controls.Add(Me.Panel12)
        Me.Panel_Header.Controls.Add(Me.Panel7)
        Me.Panel_Header.Controls.Add(Me.Panel3)
        Me.Panel_Header.Controls.Add(Me.Panel4)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Check_NRJ_LAN_OFF)
        Me.Panel_Header.Controls.Add(Me.L_Report_Defaut)
        Me.Panel_Header.Controls.Add(Me.Check_NRJ_Switch_OFF)
        Me.Panel_Header.Controls.Add(Me.Label3)
        Me.Panel_Header.Controls.Add(Me.Label2)
        Me.Panel_Header.Controls.Add(Me.Check_Smartphone)
        Me.Panel_Header.Controls.Add(Me.Label6)
        Me.Panel_Header.Controls.Add(Me.T_Smartphone_Password)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(414, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'L_DRA_SiteNum
        '
        Me.L_DRA_SiteNum.BackColor = System.Drawing.Color.Transparent
        Me.L_DRA_SiteNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_DRA_SiteNum.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_DRA_SiteNum.ForeColor = System.Drawing.Color.White
        Me.L_DRA_SiteNum.Location = New System.Drawing.Point(176, 559)
        Me.L_DRA_SiteNum.Name = "L_DRA_SiteNum"
        Me.L_DRA_SiteNum.Size = New System.Drawing.Size(46, 19)
        Me.L_DRA_SiteNum.TabIndex = 53
        Me.L_DRA_SiteNum.Text = "---"
        Me.L_DRA_SiteNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.L_DRA_SiteNum.Visible = False
        '
        'L_DRA_SiteLabel
        '
        Me.L_DRA_SiteLabel.BackColor = System.Drawing.Color.Transparent
        Me.L_DRA_SiteLabel.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_DRA_SiteLabel.ForeColor = System.Drawing.Color.White
        Me.L_DRA_SiteLabel.Location = New System.Drawing.Point(133, 542)
        Me.L_DRA_SiteLabel.Name = "L_DRA_SiteLabel"
        Me.L_DRA_SiteLabel.Size = New System.Drawing.Size(155, 14)
        Me.L_DRA_SiteLabel.TabIndex = 52
        Me.L_DRA_SiteLabel.Text = "Numero du site pour le DRA"
        Me.L_DRA_SiteLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.L_DRA_SiteLabel.Visible = False
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.But_ok)
        Me.Panel18.Location = New System.Drawing.Point(5, 585)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(409, 55)
        Me.Panel18.TabIndex = 51
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.ForeColor = System.Drawing.Color.White
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(409, 1)
        Me.Panel10.TabIndex = 50
        '
        'But_ok
        '
        Me.But_ok.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_ok.FlatAppearance.BorderSize = 0
        Me.But_ok.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_ok.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_ok.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_ok.ForeColor = System.Drawing.Color.White
        Me.But_ok.Image = My.Resources.Resources.p_valid
        Me.But_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_ok.Location = New System.Drawing.Point(0, 0)
        Me.But_ok.Name = "But_ok"
        Me.But_ok.Size = New System.Drawing.Size(408, 55)
        Me.But_ok.TabIndex = 1
        Me.But_ok.Text = "Valider"
        Me.But_ok.UseVisualStyleBackColor = False
        '
        'Num_DRA_Site
        '
        Me.Num_DRA_Site.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Num_DRA_Site.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_DRA_Site.Location = New System.Drawing.Point(223, 559)
        Me.Num_DRA_Site.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Num_DRA_Site.Name = "Num_DRA_Site"
        Me.Num_DRA_Site.Size = New System.Drawing.Size(16, 19)
        Me.Num_DRA_Site.TabIndex = 54
        Me.Num_DRA_Site.Visible = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.p_deny
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(354, 467)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(45, 22)
        Me.Button1.TabIndex = 51
        Me.Button1.Text = "Annuler"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.Label5)
        Me.Panel9.Controls.Add(Me.Panel16)
        Me.Panel9.Location = New System.Drawing.Point(5, 364)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(653, 30)
        Me.Panel9.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(43, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(614, 30)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Application Smartphone"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Panel13
        '
        Me.Panel13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel13.BackColor = System.Drawing.Color.White
        Me.Panel13.Controls.Add(Me.Label4)
        Me.Panel13.Controls.Add(Me.Panel14)
        Me.Panel13.Location = New System.Drawing.Point(5, 280)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(411, 30)
        Me.Panel13.TabIndex = 47
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(43, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(581, 30)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = " Economie d'énergie"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Panel15
        '
        Me.Panel15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel15.BackColor = System.Drawing.Color.Transparent
        Me.Panel15.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel15.Location = New System.Drawing.Point(5, 310)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(411, 15)
        Me.Panel15.TabIndex = 46
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.White
        Me.Panel12.Controls.Add(Me.Panel11)
        Me.Panel12.Controls.Add(Me.Label1)
        Me.Panel12.Location = New System.Drawing.Point(5, 60)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(411, 30)
        Me.Panel12.TabIndex = 45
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
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(43, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(336, 30)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = " Report d'extinction"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel7.Location = New System.Drawing.Point(5, 92)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(411, 15)
        Me.Panel7.TabIndex = 41
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Num_Def_Rep_Off1)
        Me.Panel3.Controls.Add(Me.L_Def_Rep_Off1)
        Me.Panel3.Location = New System.Drawing.Point(173, 169)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(75, 19)
        Me.Panel3.TabIndex = 32
        '
        'Num_Def_Rep_Off1
        '
        Me.Num_Def_Rep_Off1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Num_Def_Rep_Off1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_Def_Rep_Off1.Location = New System.Drawing.Point(58, 0)
        Me.Num_Def_Rep_Off1.Maximum = New Decimal(New Integer() {48, 0, 0, 0})
        Me.Num_Def_Rep_Off1.Name = "Num_Def_Rep_Off1"
        Me.Num_Def_Rep_Off1.Size = New System.Drawing.Size(16, 19)
        Me.Num_Def_Rep_Off1.TabIndex = 26
        '
        'L_Def_Rep_Off1
        '
        Me.L_Def_Rep_Off1.BackColor = System.Drawing.Color.Transparent
        Me.L_Def_Rep_Off1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Def_Rep_Off1.ForeColor = System.Drawing.Color.White
        Me.L_Def_Rep_Off1.Location = New System.Drawing.Point(3, 0)
        Me.L_Def_Rep_Off1.Name = "L_Def_Rep_Off1"
        Me.L_Def_Rep_Off1.Size = New System.Drawing.Size(55, 17)
        Me.L_Def_Rep_Off1.TabIndex = 11
        Me.L_Def_Rep_Off1.Text = "1h15"
        Me.L_Def_Rep_Off1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Num_Def_Rep_Off2)
        Me.Panel4.Controls.Add(Me.L_Def_Rep_Off2)
        Me.Panel4.Location = New System.Drawing.Point(173, 233)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(75, 19)
        Me.Panel4.TabIndex = 33
        '
        'Num_Def_Rep_Off2
        '
        Me.Num_Def_Rep_Off2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Num_Def_Rep_Off2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_Def_Rep_Off2.Location = New System.Drawing.Point(58, 0)
        Me.Num_Def_Rep_Off2.Maximum = New Decimal(New Integer() {48, 0, 0, 0})
        Me.Num_Def_Rep_Off2.Name = "Num_Def_Rep_Off2"
        Me.Num_Def_Rep_Off2.Size = New System.Drawing.Size(16, 19)
        Me.Num_Def_Rep_Off2.TabIndex = 26
        '
        'L_Def_Rep_Off2
        '
        Me.L_Def_Rep_Off2.BackColor = System.Drawing.Color.Transparent
        Me.L_Def_Rep_Off2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Def_Rep_Off2.ForeColor = System.Drawing.Color.White
        Me.L_Def_Rep_Off2.Location = New System.Drawing.Point(3, 0)
        Me.L_Def_Rep_Off2.Name = "L_Def_Rep_Off2"
        Me.L_Def_Rep_Off2.Size = New System.Drawing.Size(55, 17)
        Me.L_Def_Rep_Off2.TabIndex = 11
        Me.L_Def_Rep_Off2.Text = "1h15"
        Me.L_Def_Rep_Off2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.L_Title.Size = New System.Drawing.Size(381, 32)
        Me.L_Title.TabIndex = 0
        Me.L_Title.Text = "- - -"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Check_NRJ_LAN_OFF
        '
        Me.Check_NRJ_LAN_OFF.AutoSize = True
        Me.Check_NRJ_LAN_OFF.BackColor = System.Drawing.Color.Transparent
        Me.Check_NRJ_LAN_OFF.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.Check_NRJ_LAN_OFF.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_NRJ_LAN_OFF.ForeColor = System.Drawing.Color.White
        Me.Check_NRJ_LAN_OFF.Location = New System.Drawing.Point(20, 327)
        Me.Check_NRJ_LAN_OFF.Name = "Check_NRJ_LAN_OFF"
        Me.Check_NRJ_LAN_OFF.Size = New System.Drawing.Size(381, 18)
        Me.Check_NRJ_LAN_OFF.TabIndex = 35
        Me.Check_NRJ_LAN_OFF.Text = "Mettre la connexion Ethernet hors tension lorsque la prise est ""Off"""
        Me.Check_NRJ_LAN_OFF.UseVisualStyleBackColor = False
        '
        'L_Report_Defaut
        '
        Me.L_Report_Defaut.BackColor = System.Drawing.Color.Transparent
        Me.L_Report_Defaut.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Report_Defaut.ForeColor = System.Drawing.Color.White
        Me.L_Report_Defaut.Location = New System.Drawing.Point(17, 116)
        Me.L_Report_Defaut.Name = "L_Report_Defaut"
        Me.L_Report_Defaut.Size = New System.Drawing.Size(509, 23)
        Me.L_Report_Defaut.TabIndex = 30
        Me.L_Report_Defaut.Text = "Valeur par défaut de la prise  pour tout le groupe de SelviVik :"
        '
        'Check_NRJ_Switch_OFF
        '
        Me.Check_NRJ_Switch_OFF.AutoSize = True
        Me.Check_NRJ_Switch_OFF.BackColor = System.Drawing.Color.Transparent
        Me.Check_NRJ_Switch_OFF.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.Check_NRJ_Switch_OFF.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_NRJ_Switch_OFF.ForeColor = System.Drawing.Color.White
        Me.Check_NRJ_Switch_OFF.Location = New System.Drawing.Point(22, 495)
        Me.Check_NRJ_Switch_OFF.Name = "Check_NRJ_Switch_OFF"
        Me.Check_NRJ_Switch_OFF.Size = New System.Drawing.Size(359, 18)
        Me.Check_NRJ_Switch_OFF.TabIndex = 36
        Me.Check_NRJ_Switch_OFF.Text = "Mettre le switch Ethernet hors tension lorsque la prise est ""Off"""
        Me.Check_NRJ_Switch_OFF.UseVisualStyleBackColor = False
        Me.Check_NRJ_Switch_OFF.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(123, 212)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(174, 16)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Valeur du report d'extinction 2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(126, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Valeur du report d'extinction 1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Check_Smartphone
        '
        Me.Check_Smartphone.AutoSize = True
        Me.Check_Smartphone.BackColor = System.Drawing.Color.Transparent
        Me.Check_Smartphone.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.Check_Smartphone.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Smartphone.ForeColor = System.Drawing.Color.White
        Me.Check_Smartphone.Location = New System.Drawing.Point(20, 411)
        Me.Check_Smartphone.Name = "Check_Smartphone"
        Me.Check_Smartphone.Size = New System.Drawing.Size(337, 18)
        Me.Check_Smartphone.TabIndex = 38
        Me.Check_Smartphone.Text = "Rendre visible le groupe de Selvivik par les smartphones"
        Me.Check_Smartphone.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(17, 441)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(138, 16)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Mot de passe :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'T_Smartphone_Password
        '
        Me.T_Smartphone_Password.BackColor = System.Drawing.Color.White
        Me.T_Smartphone_Password.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T_Smartphone_Password.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.T_Smartphone_Password.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.T_Smartphone_Password.Location = New System.Drawing.Point(165, 437)
        Me.T_Smartphone_Password.MaxLength = 10
        Me.T_Smartphone_Password.Name = "T_Smartphone_Password"
        Me.T_Smartphone_Password.Size = New System.Drawing.Size(169, 25)
        Me.T_Smartphone_Password.TabIndex = 39
        Me.T_Smartphone_Password.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Controls.Add(Me.Panel17)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(5, 639)
        Me.Panel8.TabIndex = 40
        '
        'Panel17
        '
        Me.Panel17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel17.BackColor = System.Drawing.Color.Transparent
        Me.Panel17.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel17.Location = New System.Drawing.Point(4, 395)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(411, 15)
        Me.Panel17.TabIndex = 48
        '
        'Form_Prefs_GZ_Group
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(444, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Prefs_GZ_Group"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Header.ResumeLayout(False)
        Me.Panel_Header.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        CType(Me.Num_DRA_Site, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.Num_Def_Rep_Off1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.Num_Def_Rep_Off2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Num_Def_Rep_Off2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents L_Def_Rep_Off2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Num_Def_Rep_Off1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents L_Def_Rep_Off1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents But_ok As System.Windows.Forms.Button
    Friend WithEvents L_Report_Defaut As System.Windows.Forms.Label
    Friend WithEvents Check_NRJ_LAN_OFF As System.Windows.Forms.CheckBox
    Friend WithEvents Check_NRJ_Switch_OFF As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Smartphone As System.Windows.Forms.CheckBox
    Friend WithEvents T_Smartphone_Password As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Num_DRA_Site As System.Windows.Forms.NumericUpDown
    Friend WithEvents L_DRA_SiteNum As System.Windows.Forms.Label
    Friend WithEvents L_DRA_SiteLabel As System.Windows.Forms.Label
End Class
