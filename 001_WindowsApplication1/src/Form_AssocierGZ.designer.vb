Partial Class Form_AssocierGZ
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_AssocierGZ))
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.Panel_HowToInstallPush = New System.Windows.Forms.Panel()
        Me.L_HowToAppair = New System.Windows.Forms.Label()
        Me.InfoModuleElec = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel_MAC = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox_IndiceHard = New System.Windows.Forms.ComboBox()
        Me.But_Quit_WriteMac = New System.Windows.Forms.Button()
        Me.ADR_MAC = New System.Windows.Forms.MaskedTextBox()
        Me.But_WriteMAC = New System.Windows.Forms.Button()
        Me.Panel_Page2 = New System.Windows.Forms.Panel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.L_TxtAppairObl = New System.Windows.Forms.Label()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Num_CanalRF = New System.Windows.Forms.NumericUpDown()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Num_Port = New System.Windows.Forms.NumericUpDown()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.L_RF_Channel = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.L_Port = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.T_IP2 = New System.Windows.Forms.TextBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.L_IP_Addr = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.T_IP1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.T_IP3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.T_IP4 = New System.Windows.Forms.TextBox()
        Me.Panel_Page0 = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Panel_Pairing_Mod_Sel = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox_Pairing_Module = New System.Windows.Forms.ComboBox()
        Me.Panel_Pairing_Radio_But = New System.Windows.Forms.Panel()
        Me.RadioButton_Ass_RF = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Ass_USB = New System.Windows.Forms.RadioButton()
        Me.Panel_Page3 = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.L_Loadingtxt = New System.Windows.Forms.Label()
        Me.L_RF_Pairing_Statut = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.But_Quit = New System.Windows.Forms.Button()
        Me.But_Next = New System.Windows.Forms.Button()
        Me.But_Back = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.Panel_Page1 = New System.Windows.Forms.Panel()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.But_SearchModules = New System.Windows.Forms.Button()
        Me.L_Rechercher = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel_Header.SuspendLayout()
        Me.Panel_HowToInstallPush.SuspendLayout()
        Me.InfoModuleElec.SuspendLayout()
        Me.Panel_MAC.SuspendLayout()
        Me.Panel_Page2.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel21.SuspendLayout()
        CType(Me.Num_CanalRF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel20.SuspendLayout()
        CType(Me.Num_Port, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel_Page0.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel_Pairing_Mod_Sel.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Pairing_Radio_But.SuspendLayout()
        Me.Panel_Page3.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel18.SuspendLayout()
        Me.Panel_Page1.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1500
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Header.Controls.Add(Me.Panel_HowToInstallPush)
        Me.Panel_Header.Controls.Add(Me.InfoModuleElec)
        Me.Panel_Header.Controls.Add(Me.Panel_MAC)
        Me.Panel_Header.Controls.Add(Me.Panel_Page2)
        Me.Panel_Header.Controls.Add(Me.Panel_Page0)
        Me.Panel_Header.Controls.Add(Me.Panel_Page3)
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.But_Back)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Panel_Page1)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(987, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'Panel_HowToInstallPush
        '
        Me.Panel_HowToInstallPush.BackColor = System.Drawing.Color.Transparent
        Me.Panel_HowToInstallPush.BackgroundImage = My.Resources.Resources.howtoappradio
        Me.Panel_HowToInstallPush.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_HowToInstallPush.Controls.Add(Me.L_HowToAppair)
        Me.Panel_HowToInstallPush.Location = New System.Drawing.Point(14, 264)
        Me.Panel_HowToInstallPush.Name = "Panel_HowToInstallPush"
        Me.Panel_HowToInstallPush.Size = New System.Drawing.Size(430, 318)
        Me.Panel_HowToInstallPush.TabIndex = 42
        '
        'L_HowToAppair
        '
        Me.L_HowToAppair.AutoSize = True
        Me.L_HowToAppair.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_HowToAppair.ForeColor = System.Drawing.Color.White
        Me.L_HowToAppair.Location = New System.Drawing.Point(3, 3)
        Me.L_HowToAppair.Name = "L_HowToAppair"
        Me.L_HowToAppair.Size = New System.Drawing.Size(582, 14)
        Me.L_HowToAppair.TabIndex = 0
        Me.L_HowToAppair.Text = "Appuyez pendant 10 secondes sur le bouton ""F"" de votre module pour qu'il soit dété" & _
    "ctable par GarvaBex"
        Me.L_HowToAppair.Visible = False
        '
        'InfoModuleElec
        '
        Me.InfoModuleElec.BackColor = System.Drawing.Color.Orange
        Me.InfoModuleElec.Controls.Add(Me.Label10)
        Me.InfoModuleElec.Location = New System.Drawing.Point(5, 45)
        Me.InfoModuleElec.Name = "InfoModuleElec"
        Me.InfoModuleElec.Size = New System.Drawing.Size(450, 35)
        Me.InfoModuleElec.TabIndex = 54
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Image = My.Resources.Resources.p_info
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(42, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(375, 20)
        Me.Label10.TabIndex = 53
        Me.Label10.Text = "Assurez-vous que le module soit alimenté électriquement"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_MAC
        '
        Me.Panel_MAC.BackColor = System.Drawing.Color.Transparent
        Me.Panel_MAC.Controls.Add(Me.Label9)
        Me.Panel_MAC.Controls.Add(Me.ComboBox_IndiceHard)
        Me.Panel_MAC.Controls.Add(Me.But_Quit_WriteMac)
        Me.Panel_MAC.Controls.Add(Me.ADR_MAC)
        Me.Panel_MAC.Controls.Add(Me.But_WriteMAC)
        Me.Panel_MAC.Location = New System.Drawing.Point(6, 266)
        Me.Panel_MAC.Name = "Panel_MAC"
        Me.Panel_MAC.Size = New System.Drawing.Size(453, 84)
        Me.Panel_MAC.TabIndex = 38
        Me.Panel_MAC.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(133, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 20)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "Indice Hard :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox_IndiceHard
        '
        Me.ComboBox_IndiceHard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_IndiceHard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox_IndiceHard.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.ComboBox_IndiceHard.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ComboBox_IndiceHard.FormattingEnabled = True
        Me.ComboBox_IndiceHard.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.ComboBox_IndiceHard.Location = New System.Drawing.Point(233, 31)
        Me.ComboBox_IndiceHard.Name = "ComboBox_IndiceHard"
        Me.ComboBox_IndiceHard.Size = New System.Drawing.Size(50, 22)
        Me.ComboBox_IndiceHard.TabIndex = 51
        '
        'But_Quit_WriteMac
        '
        Me.But_Quit_WriteMac.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Quit_WriteMac.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Quit_WriteMac.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Quit_WriteMac.FlatAppearance.BorderSize = 0
        Me.But_Quit_WriteMac.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Quit_WriteMac.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Quit_WriteMac.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Quit_WriteMac.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Quit_WriteMac.ForeColor = System.Drawing.Color.White
        Me.But_Quit_WriteMac.Image = My.Resources.Resources.x_close
        Me.But_Quit_WriteMac.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Quit_WriteMac.Location = New System.Drawing.Point(233, 58)
        Me.But_Quit_WriteMac.Name = "But_Quit_WriteMac"
        Me.But_Quit_WriteMac.Size = New System.Drawing.Size(126, 23)
        Me.But_Quit_WriteMac.TabIndex = 50
        Me.But_Quit_WriteMac.Text = "Annuler"
        Me.But_Quit_WriteMac.UseVisualStyleBackColor = False
        '
        'ADR_MAC
        '
        Me.ADR_MAC.BeepOnError = True
        Me.ADR_MAC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ADR_MAC.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.ADR_MAC.ForeColor = System.Drawing.Color.Red
        Me.ADR_MAC.Location = New System.Drawing.Point(30, 2)
        Me.ADR_MAC.Mask = "AA:AA:AA:AA:AA:AA"
        Me.ADR_MAC.Name = "ADR_MAC"
        Me.ADR_MAC.Size = New System.Drawing.Size(396, 25)
        Me.ADR_MAC.TabIndex = 49
        Me.ADR_MAC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'But_WriteMAC
        '
        Me.But_WriteMAC.BackColor = System.Drawing.Color.Red
        Me.But_WriteMAC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_WriteMAC.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.But_WriteMAC.FlatAppearance.BorderSize = 0
        Me.But_WriteMAC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_WriteMAC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_WriteMAC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_WriteMAC.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_WriteMAC.ForeColor = System.Drawing.Color.White
        Me.But_WriteMAC.Location = New System.Drawing.Point(96, 58)
        Me.But_WriteMAC.Name = "But_WriteMAC"
        Me.But_WriteMAC.Size = New System.Drawing.Size(130, 23)
        Me.But_WriteMAC.TabIndex = 0
        Me.But_WriteMAC.Text = "Ré-écrire"
        Me.But_WriteMAC.UseVisualStyleBackColor = False
        '
        'Panel_Page2
        '
        Me.Panel_Page2.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Page2.Controls.Add(Me.PictureBox5)
        Me.Panel_Page2.Controls.Add(Me.L_TxtAppairObl)
        Me.Panel_Page2.Controls.Add(Me.Panel21)
        Me.Panel_Page2.Controls.Add(Me.Panel20)
        Me.Panel_Page2.Controls.Add(Me.Panel12)
        Me.Panel_Page2.Controls.Add(Me.Panel17)
        Me.Panel_Page2.Controls.Add(Me.Panel3)
        Me.Panel_Page2.Controls.Add(Me.Panel11)
        Me.Panel_Page2.Controls.Add(Me.T_IP2)
        Me.Panel_Page2.Controls.Add(Me.Panel13)
        Me.Panel_Page2.Controls.Add(Me.Label6)
        Me.Panel_Page2.Controls.Add(Me.Panel15)
        Me.Panel_Page2.Controls.Add(Me.T_IP1)
        Me.Panel_Page2.Controls.Add(Me.Label2)
        Me.Panel_Page2.Controls.Add(Me.Label5)
        Me.Panel_Page2.Controls.Add(Me.T_IP3)
        Me.Panel_Page2.Controls.Add(Me.Label4)
        Me.Panel_Page2.Controls.Add(Me.T_IP4)
        Me.Panel_Page2.Location = New System.Drawing.Point(486, 297)
        Me.Panel_Page2.Name = "Panel_Page2"
        Me.Panel_Page2.Size = New System.Drawing.Size(466, 329)
        Me.Panel_Page2.TabIndex = 43
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.infosor
        Me.PictureBox5.Location = New System.Drawing.Point(56, 91)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox5.TabIndex = 57
        Me.PictureBox5.TabStop = False
        '
        'L_TxtAppairObl
        '
        Me.L_TxtAppairObl.AutoSize = True
        Me.L_TxtAppairObl.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.L_TxtAppairObl.ForeColor = System.Drawing.Color.Orange
        Me.L_TxtAppairObl.Location = New System.Drawing.Point(97, 86)
        Me.L_TxtAppairObl.Name = "L_TxtAppairObl"
        Me.L_TxtAppairObl.Size = New System.Drawing.Size(764, 14)
        Me.L_TxtAppairObl.TabIndex = 56
        Me.L_TxtAppairObl.Text = "L'adresse IP est obligatoire ! L'adresse IP doit être valide et libre sur votre r" & _
    "éseau local. Reportez-vous au guide de démarrage rapide pour plus de précisions."
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.Num_CanalRF)
        Me.Panel21.Location = New System.Drawing.Point(127, 289)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(193, 37)
        Me.Panel21.TabIndex = 55
        '
        'Num_CanalRF
        '
        Me.Num_CanalRF.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Num_CanalRF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_CanalRF.Font = New System.Drawing.Font("Roboto", 15.0!)
        Me.Num_CanalRF.ForeColor = System.Drawing.Color.White
        Me.Num_CanalRF.Location = New System.Drawing.Point(49, 4)
        Me.Num_CanalRF.Maximum = New Decimal(New Integer() {26, 0, 0, 0})
        Me.Num_CanalRF.Minimum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.Num_CanalRF.Name = "Num_CanalRF"
        Me.Num_CanalRF.Size = New System.Drawing.Size(92, 28)
        Me.Num_CanalRF.TabIndex = 40
        Me.Num_CanalRF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Num_CanalRF.Value = New Decimal(New Integer() {26, 0, 0, 0})
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.Num_Port)
        Me.Panel20.Location = New System.Drawing.Point(127, 194)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(193, 37)
        Me.Panel20.TabIndex = 54
        '
        'Num_Port
        '
        Me.Num_Port.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Num_Port.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_Port.Font = New System.Drawing.Font("Roboto", 15.0!)
        Me.Num_Port.ForeColor = System.Drawing.Color.White
        Me.Num_Port.Location = New System.Drawing.Point(49, 4)
        Me.Num_Port.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.Num_Port.Name = "Num_Port"
        Me.Num_Port.Size = New System.Drawing.Size(92, 28)
        Me.Num_Port.TabIndex = 18
        Me.Num_Port.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.White
        Me.Panel12.Controls.Add(Me.L_RF_Channel)
        Me.Panel12.Controls.Add(Me.Panel16)
        Me.Panel12.Location = New System.Drawing.Point(-1, 240)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(466, 30)
        Me.Panel12.TabIndex = 53
        '
        'L_RF_Channel
        '
        Me.L_RF_Channel.BackColor = System.Drawing.Color.Transparent
        Me.L_RF_Channel.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_RF_Channel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_RF_Channel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_RF_Channel.Location = New System.Drawing.Point(43, 0)
        Me.L_RF_Channel.Name = "L_RF_Channel"
        Me.L_RF_Channel.Size = New System.Drawing.Size(198, 30)
        Me.L_RF_Channel.TabIndex = 36
        Me.L_RF_Channel.Text = " Economie d'énergie"
        Me.L_RF_Channel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Transparent
        Me.Panel17.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel17.Location = New System.Drawing.Point(-1, 270)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(466, 15)
        Me.Panel17.TabIndex = 52
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.L_Port)
        Me.Panel3.Controls.Add(Me.Panel9)
        Me.Panel3.Location = New System.Drawing.Point(-1, 145)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(466, 30)
        Me.Panel3.TabIndex = 51
        '
        'L_Port
        '
        Me.L_Port.BackColor = System.Drawing.Color.Transparent
        Me.L_Port.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_Port.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Port.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Port.Location = New System.Drawing.Point(43, 0)
        Me.L_Port.Name = "L_Port"
        Me.L_Port.Size = New System.Drawing.Size(198, 30)
        Me.L_Port.TabIndex = 36
        Me.L_Port.Text = " Economie d'énergie"
        Me.L_Port.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel9
        '
        Me.Panel9.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel9.Location = New System.Drawing.Point(18, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(30, 30)
        Me.Panel9.TabIndex = 30
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Transparent
        Me.Panel11.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel11.Location = New System.Drawing.Point(-1, 175)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(466, 15)
        Me.Panel11.TabIndex = 50
        '
        'T_IP2
        '
        Me.T_IP2.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.T_IP2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_IP2.Font = New System.Drawing.Font("Roboto", 15.0!)
        Me.T_IP2.ForeColor = System.Drawing.Color.White
        Me.T_IP2.Location = New System.Drawing.Point(155, 48)
        Me.T_IP2.MaxLength = 3
        Me.T_IP2.Name = "T_IP2"
        Me.T_IP2.Size = New System.Drawing.Size(50, 25)
        Me.T_IP2.TabIndex = 1
        Me.T_IP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.White
        Me.Panel13.Controls.Add(Me.L_IP_Addr)
        Me.Panel13.Controls.Add(Me.Panel14)
        Me.Panel13.Location = New System.Drawing.Point(-1, 1)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(466, 30)
        Me.Panel13.TabIndex = 49
        '
        'L_IP_Addr
        '
        Me.L_IP_Addr.BackColor = System.Drawing.Color.Transparent
        Me.L_IP_Addr.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_IP_Addr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_IP_Addr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_IP_Addr.Location = New System.Drawing.Point(43, 0)
        Me.L_IP_Addr.Name = "L_IP_Addr"
        Me.L_IP_Addr.Size = New System.Drawing.Size(423, 30)
        Me.L_IP_Addr.TabIndex = 36
        Me.L_IP_Addr.Text = " Economie d'énergie"
        Me.L_IP_Addr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Roboto", 15.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(271, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 24)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "."
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Transparent
        Me.Panel15.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel15.Location = New System.Drawing.Point(-1, 31)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(466, 15)
        Me.Panel15.TabIndex = 48
        '
        'T_IP1
        '
        Me.T_IP1.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.T_IP1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_IP1.Font = New System.Drawing.Font("Roboto", 15.0!)
        Me.T_IP1.ForeColor = System.Drawing.Color.White
        Me.T_IP1.Location = New System.Drawing.Point(90, 48)
        Me.T_IP1.MaxLength = 3
        Me.T_IP1.Name = "T_IP1"
        Me.T_IP1.Size = New System.Drawing.Size(50, 25)
        Me.T_IP1.TabIndex = 0
        Me.T_IP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(26, 301)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 14)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Label2"
        Me.Label2.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Roboto", 15.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(206, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 24)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "."
        '
        'T_IP3
        '
        Me.T_IP3.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.T_IP3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_IP3.Font = New System.Drawing.Font("Roboto", 15.0!)
        Me.T_IP3.ForeColor = System.Drawing.Color.White
        Me.T_IP3.Location = New System.Drawing.Point(216, 48)
        Me.T_IP3.MaxLength = 3
        Me.T_IP3.Name = "T_IP3"
        Me.T_IP3.Size = New System.Drawing.Size(50, 25)
        Me.T_IP3.TabIndex = 2
        Me.T_IP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Roboto", 15.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(141, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 24)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "."
        '
        'T_IP4
        '
        Me.T_IP4.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.T_IP4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_IP4.Font = New System.Drawing.Font("Roboto", 15.0!)
        Me.T_IP4.ForeColor = System.Drawing.Color.White
        Me.T_IP4.Location = New System.Drawing.Point(281, 48)
        Me.T_IP4.MaxLength = 3
        Me.T_IP4.Name = "T_IP4"
        Me.T_IP4.Size = New System.Drawing.Size(50, 25)
        Me.T_IP4.TabIndex = 3
        Me.T_IP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel_Page0
        '
        Me.Panel_Page0.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Page0.Controls.Add(Me.Panel22)
        Me.Panel_Page0.Controls.Add(Me.Panel24)
        Me.Panel_Page0.Controls.Add(Me.Panel_Pairing_Mod_Sel)
        Me.Panel_Page0.Controls.Add(Me.Panel_Pairing_Radio_But)
        Me.Panel_Page0.Location = New System.Drawing.Point(475, 47)
        Me.Panel_Page0.Name = "Panel_Page0"
        Me.Panel_Page0.Size = New System.Drawing.Size(466, 229)
        Me.Panel_Page0.TabIndex = 45
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.White
        Me.Panel22.Controls.Add(Me.Panel23)
        Me.Panel22.Controls.Add(Me.Label3)
        Me.Panel22.Location = New System.Drawing.Point(-1, 2)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(465, 30)
        Me.Panel22.TabIndex = 62
        Me.Panel22.Visible = False
        '
        'Panel23
        '
        Me.Panel23.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel23.Location = New System.Drawing.Point(18, 0)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(30, 30)
        Me.Panel23.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(50, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 23)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Label3"
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.Transparent
        Me.Panel24.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel24.Location = New System.Drawing.Point(2, 32)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(465, 15)
        Me.Panel24.TabIndex = 61
        Me.Panel24.Visible = False
        '
        'Panel_Pairing_Mod_Sel
        '
        Me.Panel_Pairing_Mod_Sel.Controls.Add(Me.PictureBox3)
        Me.Panel_Pairing_Mod_Sel.Controls.Add(Me.Label8)
        Me.Panel_Pairing_Mod_Sel.Controls.Add(Me.ComboBox_Pairing_Module)
        Me.Panel_Pairing_Mod_Sel.Location = New System.Drawing.Point(26, 79)
        Me.Panel_Pairing_Mod_Sel.Name = "Panel_Pairing_Mod_Sel"
        Me.Panel_Pairing_Mod_Sel.Size = New System.Drawing.Size(402, 122)
        Me.Panel_Pairing_Mod_Sel.TabIndex = 43
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(402, 1)
        Me.PictureBox3.TabIndex = 57
        Me.PictureBox3.TabStop = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(1, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(399, 57)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "Label8"
        '
        'ComboBox_Pairing_Module
        '
        Me.ComboBox_Pairing_Module.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Pairing_Module.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.ComboBox_Pairing_Module.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ComboBox_Pairing_Module.FormattingEnabled = True
        Me.ComboBox_Pairing_Module.Location = New System.Drawing.Point(41, 87)
        Me.ComboBox_Pairing_Module.Name = "ComboBox_Pairing_Module"
        Me.ComboBox_Pairing_Module.Size = New System.Drawing.Size(317, 22)
        Me.ComboBox_Pairing_Module.TabIndex = 0
        '
        'Panel_Pairing_Radio_But
        '
        Me.Panel_Pairing_Radio_But.Controls.Add(Me.RadioButton_Ass_RF)
        Me.Panel_Pairing_Radio_But.Controls.Add(Me.RadioButton_Ass_USB)
        Me.Panel_Pairing_Radio_But.Location = New System.Drawing.Point(40, 48)
        Me.Panel_Pairing_Radio_But.Name = "Panel_Pairing_Radio_But"
        Me.Panel_Pairing_Radio_But.Size = New System.Drawing.Size(373, 27)
        Me.Panel_Pairing_Radio_But.TabIndex = 42
        '
        'RadioButton_Ass_RF
        '
        Me.RadioButton_Ass_RF.AutoSize = True
        Me.RadioButton_Ass_RF.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton_Ass_RF.Checked = True
        Me.RadioButton_Ass_RF.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.RadioButton_Ass_RF.ForeColor = System.Drawing.Color.White
        Me.RadioButton_Ass_RF.Location = New System.Drawing.Point(7, 8)
        Me.RadioButton_Ass_RF.Name = "RadioButton_Ass_RF"
        Me.RadioButton_Ass_RF.Size = New System.Drawing.Size(139, 18)
        Me.RadioButton_Ass_RF.TabIndex = 1
        Me.RadioButton_Ass_RF.TabStop = True
        Me.RadioButton_Ass_RF.Text = "RadioButton_Ass_RF"
        Me.RadioButton_Ass_RF.UseVisualStyleBackColor = False
        '
        'RadioButton_Ass_USB
        '
        Me.RadioButton_Ass_USB.AutoSize = True
        Me.RadioButton_Ass_USB.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton_Ass_USB.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.RadioButton_Ass_USB.ForeColor = System.Drawing.Color.White
        Me.RadioButton_Ass_USB.Location = New System.Drawing.Point(223, 9)
        Me.RadioButton_Ass_USB.Name = "RadioButton_Ass_USB"
        Me.RadioButton_Ass_USB.Size = New System.Drawing.Size(147, 18)
        Me.RadioButton_Ass_USB.TabIndex = 0
        Me.RadioButton_Ass_USB.Text = "RadioButton_Ass_USB"
        Me.RadioButton_Ass_USB.UseVisualStyleBackColor = False
        Me.RadioButton_Ass_USB.Visible = False
        '
        'Panel_Page3
        '
        Me.Panel_Page3.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Page3.Controls.Add(Me.PictureBox4)
        Me.Panel_Page3.Controls.Add(Me.L_Loadingtxt)
        Me.Panel_Page3.Controls.Add(Me.L_RF_Pairing_Statut)
        Me.Panel_Page3.Controls.Add(Me.Label7)
        Me.Panel_Page3.Location = New System.Drawing.Point(482, 283)
        Me.Panel_Page3.Name = "Panel_Page3"
        Me.Panel_Page3.Size = New System.Drawing.Size(466, 229)
        Me.Panel_Page3.TabIndex = 46
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.l_spin_dot
        Me.PictureBox4.Location = New System.Drawing.Point(223, 78)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.TabIndex = 46
        Me.PictureBox4.TabStop = False
        '
        'L_Loadingtxt
        '
        Me.L_Loadingtxt.AutoSize = True
        Me.L_Loadingtxt.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Loadingtxt.ForeColor = System.Drawing.Color.White
        Me.L_Loadingtxt.Location = New System.Drawing.Point(187, 100)
        Me.L_Loadingtxt.Name = "L_Loadingtxt"
        Me.L_Loadingtxt.Size = New System.Drawing.Size(93, 14)
        Me.L_Loadingtxt.TabIndex = 45
        Me.L_Loadingtxt.Text = "Patientez S.V.P."
        Me.L_Loadingtxt.Visible = False
        '
        'L_RF_Pairing_Statut
        '
        Me.L_RF_Pairing_Statut.BackColor = System.Drawing.Color.Transparent
        Me.L_RF_Pairing_Statut.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_RF_Pairing_Statut.ForeColor = System.Drawing.Color.White
        Me.L_RF_Pairing_Statut.Location = New System.Drawing.Point(0, 28)
        Me.L_RF_Pairing_Statut.Name = "L_RF_Pairing_Statut"
        Me.L_RF_Pairing_Statut.Size = New System.Drawing.Size(463, 46)
        Me.L_RF_Pairing_Statut.TabIndex = 44
        Me.L_RF_Pairing_Statut.Text = "..."
        Me.L_RF_Pairing_Statut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(34, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(391, 52)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Label7"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.White
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.But_Quit)
        Me.Panel18.Controls.Add(Me.But_Next)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel18.Location = New System.Drawing.Point(5, 582)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(982, 57)
        Me.Panel18.TabIndex = 52
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.ForeColor = System.Drawing.Color.White
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(982, 1)
        Me.Panel10.TabIndex = 50
        '
        'But_Quit
        '
        Me.But_Quit.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Quit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Quit.FlatAppearance.BorderSize = 0
        Me.But_Quit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Quit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Quit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Quit.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Quit.ForeColor = System.Drawing.Color.White
        Me.But_Quit.Image = My.Resources.Resources.p_deny
        Me.But_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Quit.Location = New System.Drawing.Point(0, 0)
        Me.But_Quit.Name = "But_Quit"
        Me.But_Quit.Size = New System.Drawing.Size(224, 56)
        Me.But_Quit.TabIndex = 1
        Me.But_Quit.Text = "Annuler"
        Me.But_Quit.UseVisualStyleBackColor = False
        '
        'But_Next
        '
        Me.But_Next.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Next.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Next.FlatAppearance.BorderSize = 0
        Me.But_Next.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Next.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Next.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Next.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Next.ForeColor = System.Drawing.Color.White
        Me.But_Next.Image = My.Resources.Resources.p_valid
        Me.But_Next.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Next.Location = New System.Drawing.Point(225, 0)
        Me.But_Next.Name = "But_Next"
        Me.But_Next.Size = New System.Drawing.Size(225, 56)
        Me.But_Next.TabIndex = 36
        Me.But_Next.Text = "Next"
        Me.But_Next.UseVisualStyleBackColor = False
        '
        'But_Back
        '
        Me.But_Back.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Back.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Back.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Back.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Back.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Back.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Back.ForeColor = System.Drawing.Color.White
        Me.But_Back.Image = My.Resources.Resources.f_g_return
        Me.But_Back.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Back.Location = New System.Drawing.Point(4, 536)
        Me.But_Back.Name = "But_Back"
        Me.But_Back.Size = New System.Drawing.Size(451, 53)
        Me.But_Back.TabIndex = 44
        Me.But_Back.Text = "Back"
        Me.But_Back.UseVisualStyleBackColor = False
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
        'L_Title
        '
        Me.L_Title.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_Title.Font = New System.Drawing.Font("Roboto", 12.0!, System.Drawing.FontStyle.Bold)
        Me.L_Title.ForeColor = System.Drawing.Color.White
        Me.L_Title.Location = New System.Drawing.Point(18, 11)
        Me.L_Title.Name = "L_Title"
        Me.L_Title.Size = New System.Drawing.Size(954, 32)
        Me.L_Title.TabIndex = 32
        Me.L_Title.Text = "- - -"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Page1
        '
        Me.Panel_Page1.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Page1.Controls.Add(Me.Panel25)
        Me.Panel_Page1.Controls.Add(Me.Panel27)
        Me.Panel_Page1.Controls.Add(Me.ListBox1)
        Me.Panel_Page1.Controls.Add(Me.Panel1)
        Me.Panel_Page1.Location = New System.Drawing.Point(5, 48)
        Me.Panel_Page1.Name = "Panel_Page1"
        Me.Panel_Page1.Size = New System.Drawing.Size(466, 313)
        Me.Panel_Page1.TabIndex = 42
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.White
        Me.Panel25.Controls.Add(Me.Panel26)
        Me.Panel25.Controls.Add(Me.Label1)
        Me.Panel25.Location = New System.Drawing.Point(-1, 1)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(465, 30)
        Me.Panel25.TabIndex = 62
        '
        'Panel26
        '
        Me.Panel26.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel26.Location = New System.Drawing.Point(18, 0)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(30, 30)
        Me.Panel26.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(50, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(417, 30)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.Transparent
        Me.Panel27.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel27.Location = New System.Drawing.Point(-1, 31)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(465, 15)
        Me.Panel27.TabIndex = 61
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.ListBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 14
        Me.ListBox1.Location = New System.Drawing.Point(28, 75)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(396, 116)
        Me.ListBox1.TabIndex = 35
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.But_SearchModules)
        Me.Panel1.Controls.Add(Me.L_Rechercher)
        Me.Panel1.Location = New System.Drawing.Point(28, 45)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(396, 31)
        Me.Panel1.TabIndex = 39
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.Gray
        Me.PictureBox2.Location = New System.Drawing.Point(395, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1, 31)
        Me.PictureBox2.TabIndex = 41
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gray
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1, 31)
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        '
        'But_SearchModules
        '
        Me.But_SearchModules.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_SearchModules.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_SearchModules.FlatAppearance.BorderSize = 0
        Me.But_SearchModules.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_SearchModules.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_SearchModules.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_SearchModules.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_SearchModules.ForeColor = System.Drawing.Color.White
        Me.But_SearchModules.Image = My.Resources.Resources.p_loupe_1616
        Me.But_SearchModules.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_SearchModules.Location = New System.Drawing.Point(5, 1)
        Me.But_SearchModules.Name = "But_SearchModules"
        Me.But_SearchModules.Size = New System.Drawing.Size(385, 29)
        Me.But_SearchModules.TabIndex = 37
        Me.But_SearchModules.Text = "Search"
        Me.But_SearchModules.UseVisualStyleBackColor = False
        '
        'L_Rechercher
        '
        Me.L_Rechercher.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.L_Rechercher.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_Rechercher.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.L_Rechercher.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Rechercher.ForeColor = System.Drawing.Color.White
        Me.L_Rechercher.Location = New System.Drawing.Point(231, 8)
        Me.L_Rechercher.Name = "L_Rechercher"
        Me.L_Rechercher.Size = New System.Drawing.Size(154, 19)
        Me.L_Rechercher.TabIndex = 40
        Me.L_Rechercher.Text = "Rechercher"
        Me.L_Rechercher.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.Controls.Add(Me.Panel_Header)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1022, 766)
        Me.Panel6.TabIndex = 47
        '
        'Form_AssocierGZ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1022, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel6)
        Me.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_AssocierGZ"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Header.ResumeLayout(False)
        Me.Panel_HowToInstallPush.ResumeLayout(False)
        Me.Panel_HowToInstallPush.PerformLayout()
        Me.InfoModuleElec.ResumeLayout(False)
        Me.Panel_MAC.ResumeLayout(False)
        Me.Panel_MAC.PerformLayout()
        Me.Panel_Page2.ResumeLayout(False)
        Me.Panel_Page2.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel21.ResumeLayout(False)
        CType(Me.Num_CanalRF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel20.ResumeLayout(False)
        CType(Me.Num_Port, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel_Page0.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel_Pairing_Mod_Sel.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Pairing_Radio_But.ResumeLayout(False)
        Me.Panel_Pairing_Radio_But.PerformLayout()
        Me.Panel_Page3.ResumeLayout(False)
        Me.Panel_Page3.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        Me.Panel_Page1.ResumeLayout(False)
        Me.Panel25.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
