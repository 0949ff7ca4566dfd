<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Add_User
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Add_User))
        Me.Panel_Add_User = New System.Windows.Forms.Panel()
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.Panel_SepVertAnnulValid = New System.Windows.Forms.Panel()
        Me.Panel_TitreDefMail = New System.Windows.Forms.Panel()
        Me.L_DefMail_lbl = New System.Windows.Forms.Label()
        Me.Panel_FlecheTitreMail = New System.Windows.Forms.Panel()
        Me.Panel_SepTitreMailInfo = New System.Windows.Forms.Panel()
        Me.Panel_TitreAPropos = New System.Windows.Forms.Panel()
        Me.L_APropos_lbl = New System.Windows.Forms.Label()
        Me.Panel_FlecheTitreAProposUtil = New System.Windows.Forms.Panel()
        Me.Panel_SepTitreAProposInfo = New System.Windows.Forms.Panel()
        Me.But_DelUser = New System.Windows.Forms.Button()
        Me.Panel_BoutonsBas = New System.Windows.Forms.Panel()
        Me.But_quit = New System.Windows.Forms.Button()
        Me.Panel_ButValid = New System.Windows.Forms.Panel()
        Me.But_Valider = New System.Windows.Forms.Button()
        Me.Panel_InfosMail = New System.Windows.Forms.Panel()
        Me.T_Mail_Password = New System.Windows.Forms.TextBox()
        Me.L_TexteMDP = New System.Windows.Forms.Label()
        Me.T_Mail_User = New System.Windows.Forms.TextBox()
        Me.L_TexteNomUtil = New System.Windows.Forms.Label()
        Me.L_SendMail = New System.Windows.Forms.Label()
        Me.But_Test_Mail = New System.Windows.Forms.Button()
        Me.T_Mail_Address = New System.Windows.Forms.TextBox()
        Me.L_TexteAdrMail = New System.Windows.Forms.Label()
        Me.T_Mail_SMTP = New System.Windows.Forms.TextBox()
        Me.L_TexteAdrSMTP = New System.Windows.Forms.Label()
        Me.Panel_AproposUtil = New System.Windows.Forms.Panel()
        Me.L_User_Profile = New System.Windows.Forms.Label()
        Me.Combo_privilege = New System.Windows.Forms.ComboBox()
        Me.Combo_Users = New System.Windows.Forms.ComboBox()
        Me.L_UserPassword2 = New System.Windows.Forms.Label()
        Me.L_UserPassword1 = New System.Windows.Forms.Label()
        Me.L_Login = New System.Windows.Forms.Label()
        Me.T_User_Password2 = New System.Windows.Forms.TextBox()
        Me.T_User_Password1 = New System.Windows.Forms.TextBox()
        Me.T_Login = New System.Windows.Forms.TextBox()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.Panel_BordGauche = New System.Windows.Forms.Panel()
        Me.Panel_Add_User.SuspendLayout()
        Me.Panel_Header.SuspendLayout()
        Me.Panel_TitreDefMail.SuspendLayout()
        Me.Panel_TitreAPropos.SuspendLayout()
        Me.Panel_BoutonsBas.SuspendLayout()
        Me.Panel_InfosMail.SuspendLayout()
        Me.Panel_AproposUtil.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Add_User
        '
        Me.Panel_Add_User.BackColor = System.Drawing.Color.Gray
        Me.Panel_Add_User.Controls.Add(Me.Panel_Header)
        Me.Panel_Add_User.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Add_User.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Add_User.Name = "Panel_Add_User"
        Me.Panel_Add_User.Size = New System.Drawing.Size(302, 639)
        Me.Panel_Add_User.TabIndex = 45
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header.Controls.Add(Me.Panel_SepVertAnnulValid)
        Me.Panel_Header.Controls.Add(Me.Panel_TitreDefMail)
        Me.Panel_Header.Controls.Add(Me.Panel_SepTitreMailInfo)
        Me.Panel_Header.Controls.Add(Me.Panel_TitreAPropos)
        Me.Panel_Header.Controls.Add(Me.Panel_SepTitreAProposInfo)
        Me.Panel_Header.Controls.Add(Me.But_DelUser)
        Me.Panel_Header.Controls.Add(Me.Panel_BoutonsBas)
        Me.Panel_Header.Controls.Add(Me.Panel_InfosMail)
        Me.Panel_Header.Controls.Add(Me.Panel_AproposUtil)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Panel_BordGauche)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(302, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'Panel_SepVertAnnulValid
        '
        Me.Panel_SepVertAnnulValid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_SepVertAnnulValid.BackColor = System.Drawing.Color.White
        Me.Panel_SepVertAnnulValid.Location = New System.Drawing.Point(153, 588)
        Me.Panel_SepVertAnnulValid.Name = "Panel_SepVertAnnulValid"
        Me.Panel_SepVertAnnulValid.Size = New System.Drawing.Size(1, 60)
        Me.Panel_SepVertAnnulValid.TabIndex = 51
        '
        'Panel_TitreDefMail
        '
        Me.Panel_TitreDefMail.BackColor = System.Drawing.Color.White
        Me.Panel_TitreDefMail.Controls.Add(Me.L_DefMail_lbl)
        Me.Panel_TitreDefMail.Controls.Add(Me.Panel_FlecheTitreMail)
        Me.Panel_TitreDefMail.Location = New System.Drawing.Point(5, 233)
        Me.Panel_TitreDefMail.Name = "Panel_TitreDefMail"
        Me.Panel_TitreDefMail.Size = New System.Drawing.Size(301, 30)
        Me.Panel_TitreDefMail.TabIndex = 56
        Me.Panel_TitreDefMail.Visible = False
        '
        'L_DefMail_lbl
        '
        Me.L_DefMail_lbl.BackColor = System.Drawing.Color.Transparent
        Me.L_DefMail_lbl.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_DefMail_lbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_DefMail_lbl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_DefMail_lbl.Location = New System.Drawing.Point(43, 0)
        Me.L_DefMail_lbl.Name = "L_DefMail_lbl"
        Me.L_DefMail_lbl.Size = New System.Drawing.Size(418, 30)
        Me.L_DefMail_lbl.TabIndex = 40
        Me.L_DefMail_lbl.Text = "Définition de l'adresse mail"
        Me.L_DefMail_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_FlecheTitreMail
        '
        Me.Panel_FlecheTitreMail.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel_FlecheTitreMail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_FlecheTitreMail.Location = New System.Drawing.Point(18, 0)
        Me.Panel_FlecheTitreMail.Name = "Panel_FlecheTitreMail"
        Me.Panel_FlecheTitreMail.Size = New System.Drawing.Size(30, 30)
        Me.Panel_FlecheTitreMail.TabIndex = 30
        '
        'Panel_SepTitreMailInfo
        '
        Me.Panel_SepTitreMailInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_SepTitreMailInfo.BackColor = System.Drawing.Color.Transparent
        Me.Panel_SepTitreMailInfo.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel_SepTitreMailInfo.Location = New System.Drawing.Point(5, 263)
        Me.Panel_SepTitreMailInfo.Name = "Panel_SepTitreMailInfo"
        Me.Panel_SepTitreMailInfo.Size = New System.Drawing.Size(301, 0)
        Me.Panel_SepTitreMailInfo.TabIndex = 55
        '
        'Panel_TitreAPropos
        '
        Me.Panel_TitreAPropos.BackColor = System.Drawing.Color.White
        Me.Panel_TitreAPropos.Controls.Add(Me.L_APropos_lbl)
        Me.Panel_TitreAPropos.Controls.Add(Me.Panel_FlecheTitreAProposUtil)
        Me.Panel_TitreAPropos.Location = New System.Drawing.Point(5, 52)
        Me.Panel_TitreAPropos.Name = "Panel_TitreAPropos"
        Me.Panel_TitreAPropos.Size = New System.Drawing.Size(301, 30)
        Me.Panel_TitreAPropos.TabIndex = 54
        '
        'L_APropos_lbl
        '
        Me.L_APropos_lbl.BackColor = System.Drawing.Color.Transparent
        Me.L_APropos_lbl.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_APropos_lbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_APropos_lbl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_APropos_lbl.Location = New System.Drawing.Point(43, 0)
        Me.L_APropos_lbl.Name = "L_APropos_lbl"
        Me.L_APropos_lbl.Size = New System.Drawing.Size(418, 30)
        Me.L_APropos_lbl.TabIndex = 40
        Me.L_APropos_lbl.Text = "A propos de l'utilisateur"
        Me.L_APropos_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_FlecheTitreAProposUtil
        '
        Me.Panel_FlecheTitreAProposUtil.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel_FlecheTitreAProposUtil.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_FlecheTitreAProposUtil.Location = New System.Drawing.Point(18, 0)
        Me.Panel_FlecheTitreAProposUtil.Name = "Panel_FlecheTitreAProposUtil"
        Me.Panel_FlecheTitreAProposUtil.Size = New System.Drawing.Size(30, 30)
        Me.Panel_FlecheTitreAProposUtil.TabIndex = 30
        '
        'Panel_SepTitreAProposInfo
        '
        Me.Panel_SepTitreAProposInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_SepTitreAProposInfo.BackColor = System.Drawing.Color.Transparent
        Me.Panel_SepTitreAProposInfo.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel_SepTitreAProposInfo.Location = New System.Drawing.Point(5, 82)
        Me.Panel_SepTitreAProposInfo.Name = "Panel_SepTitreAProposInfo"
        Me.Panel_SepTitreAProposInfo.Size = New System.Drawing.Size(301, 0)
        Me.Panel_SepTitreAProposInfo.TabIndex = 53
        '
        'But_DelUser
        '
        Me.But_DelUser.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.But_DelUser.BackColor = System.Drawing.Color.Red
        Me.But_DelUser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_DelUser.FlatAppearance.BorderSize = 0
        Me.But_DelUser.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.But_DelUser.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.But_DelUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_DelUser.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_DelUser.ForeColor = System.Drawing.Color.White
        Me.But_DelUser.Location = New System.Drawing.Point(5, 536)
        Me.But_DelUser.Name = "But_DelUser"
        Me.But_DelUser.Size = New System.Drawing.Size(297, 52)
        Me.But_DelUser.TabIndex = 38
        Me.But_DelUser.UseVisualStyleBackColor = False
        '
        'Panel_BoutonsBas
        '
        Me.Panel_BoutonsBas.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel_BoutonsBas.Controls.Add(Me.But_quit)
        Me.Panel_BoutonsBas.Controls.Add(Me.Panel_ButValid)
        Me.Panel_BoutonsBas.Controls.Add(Me.But_Valider)
        Me.Panel_BoutonsBas.Location = New System.Drawing.Point(5, 588)
        Me.Panel_BoutonsBas.Name = "Panel_BoutonsBas"
        Me.Panel_BoutonsBas.Size = New System.Drawing.Size(297, 53)
        Me.Panel_BoutonsBas.TabIndex = 52
        '
        'But_quit
        '
        Me.But_quit.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_quit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_quit.FlatAppearance.BorderSize = 0
        Me.But_quit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_quit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_quit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_quit.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_quit.ForeColor = System.Drawing.Color.White
        Me.But_quit.Image = My.Resources.Resources.p_deny
        Me.But_quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_quit.Location = New System.Drawing.Point(0, 1)
        Me.But_quit.Name = "But_quit"
        Me.But_quit.Size = New System.Drawing.Size(148, 52)
        Me.But_quit.TabIndex = 52
        Me.But_quit.Text = "Annuler"
        Me.But_quit.UseVisualStyleBackColor = False
        '
        'Panel_ButValid
        '
        Me.Panel_ButValid.BackColor = System.Drawing.Color.White
        Me.Panel_ButValid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_ButValid.ForeColor = System.Drawing.Color.White
        Me.Panel_ButValid.Location = New System.Drawing.Point(0, 0)
        Me.Panel_ButValid.Name = "Panel_ButValid"
        Me.Panel_ButValid.Size = New System.Drawing.Size(297, 1)
        Me.Panel_ButValid.TabIndex = 50
        '
        'But_Valider
        '
        Me.But_Valider.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Valider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Valider.FlatAppearance.BorderSize = 0
        Me.But_Valider.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Valider.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Valider.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Valider.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Valider.ForeColor = System.Drawing.Color.White
        Me.But_Valider.Image = My.Resources.Resources.p_valid
        Me.But_Valider.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Valider.Location = New System.Drawing.Point(149, 0)
        Me.But_Valider.Name = "But_Valider"
        Me.But_Valider.Size = New System.Drawing.Size(149, 53)
        Me.But_Valider.TabIndex = 1
        Me.But_Valider.Text = "Valider"
        Me.But_Valider.UseVisualStyleBackColor = False
        '
        'Panel_InfosMail
        '
        Me.Panel_InfosMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_InfosMail.BackColor = System.Drawing.Color.Transparent
        Me.Panel_InfosMail.Controls.Add(Me.T_Mail_Password)
        Me.Panel_InfosMail.Controls.Add(Me.L_TexteMDP)
        Me.Panel_InfosMail.Controls.Add(Me.T_Mail_User)
        Me.Panel_InfosMail.Controls.Add(Me.L_TexteNomUtil)
        Me.Panel_InfosMail.Controls.Add(Me.L_SendMail)
        Me.Panel_InfosMail.Controls.Add(Me.But_Test_Mail)
        Me.Panel_InfosMail.Controls.Add(Me.T_Mail_Address)
        Me.Panel_InfosMail.Controls.Add(Me.L_TexteAdrMail)
        Me.Panel_InfosMail.Controls.Add(Me.T_Mail_SMTP)
        Me.Panel_InfosMail.Controls.Add(Me.L_TexteAdrSMTP)
        Me.Panel_InfosMail.Location = New System.Drawing.Point(11, 277)
        Me.Panel_InfosMail.Name = "Panel_InfosMail"
        Me.Panel_InfosMail.Size = New System.Drawing.Size(286, 174)
        Me.Panel_InfosMail.TabIndex = 37
        Me.Panel_InfosMail.Visible = False
        '
        'T_Mail_Password
        '
        Me.T_Mail_Password.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_Mail_Password.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.T_Mail_Password.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.T_Mail_Password.Location = New System.Drawing.Point(113, 90)
        Me.T_Mail_Password.MaxLength = 256
        Me.T_Mail_Password.Name = "T_Mail_Password"
        Me.T_Mail_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.T_Mail_Password.Size = New System.Drawing.Size(168, 22)
        Me.T_Mail_Password.TabIndex = 7
        '
        'L_TexteMDP
        '
        Me.L_TexteMDP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_TexteMDP.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_TexteMDP.ForeColor = System.Drawing.Color.White
        Me.L_TexteMDP.Location = New System.Drawing.Point(-3, 93)
        Me.L_TexteMDP.Name = "L_TexteMDP"
        Me.L_TexteMDP.Size = New System.Drawing.Size(112, 16)
        Me.L_TexteMDP.TabIndex = 63
        Me.L_TexteMDP.Text = "Mot de passe :"
        Me.L_TexteMDP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'T_Mail_User
        '
        Me.T_Mail_User.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_Mail_User.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.T_Mail_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.T_Mail_User.Location = New System.Drawing.Point(113, 63)
        Me.T_Mail_User.MaxLength = 256
        Me.T_Mail_User.Name = "T_Mail_User"
        Me.T_Mail_User.Size = New System.Drawing.Size(168, 22)
        Me.T_Mail_User.TabIndex = 6
        '
        'L_TexteNomUtil
        '
        Me.L_TexteNomUtil.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_TexteNomUtil.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_TexteNomUtil.ForeColor = System.Drawing.Color.White
        Me.L_TexteNomUtil.Location = New System.Drawing.Point(-3, 66)
        Me.L_TexteNomUtil.Name = "L_TexteNomUtil"
        Me.L_TexteNomUtil.Size = New System.Drawing.Size(112, 16)
        Me.L_TexteNomUtil.TabIndex = 62
        Me.L_TexteNomUtil.Text = "Nom d'utilisateur :"
        Me.L_TexteNomUtil.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_SendMail
        '
        Me.L_SendMail.BackColor = System.Drawing.Color.Transparent
        Me.L_SendMail.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_SendMail.ForeColor = System.Drawing.Color.White
        Me.L_SendMail.Location = New System.Drawing.Point(27, 150)
        Me.L_SendMail.Name = "L_SendMail"
        Me.L_SendMail.Size = New System.Drawing.Size(231, 16)
        Me.L_SendMail.TabIndex = 61
        Me.L_SendMail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'But_Test_Mail
        '
        Me.But_Test_Mail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Test_Mail.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Test_Mail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Test_Mail.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.But_Test_Mail.FlatAppearance.BorderSize = 0
        Me.But_Test_Mail.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Test_Mail.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Test_Mail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Test_Mail.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Test_Mail.ForeColor = System.Drawing.Color.White
        Me.But_Test_Mail.Location = New System.Drawing.Point(113, 119)
        Me.But_Test_Mail.Name = "But_Test_Mail"
        Me.But_Test_Mail.Size = New System.Drawing.Size(168, 24)
        Me.But_Test_Mail.TabIndex = 60
        Me.But_Test_Mail.Text = "Envoi d'un mail de test"
        Me.But_Test_Mail.UseVisualStyleBackColor = False
        '
        'T_Mail_Address
        '
        Me.T_Mail_Address.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_Mail_Address.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.T_Mail_Address.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.T_Mail_Address.Location = New System.Drawing.Point(113, 9)
        Me.T_Mail_Address.MaxLength = 256
        Me.T_Mail_Address.Name = "T_Mail_Address"
        Me.T_Mail_Address.Size = New System.Drawing.Size(168, 22)
        Me.T_Mail_Address.TabIndex = 4
        '
        'L_TexteAdrMail
        '
        Me.L_TexteAdrMail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_TexteAdrMail.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_TexteAdrMail.ForeColor = System.Drawing.Color.White
        Me.L_TexteAdrMail.Location = New System.Drawing.Point(-3, 12)
        Me.L_TexteAdrMail.Name = "L_TexteAdrMail"
        Me.L_TexteAdrMail.Size = New System.Drawing.Size(112, 16)
        Me.L_TexteAdrMail.TabIndex = 58
        Me.L_TexteAdrMail.Text = "Adresse mail :"
        Me.L_TexteAdrMail.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'T_Mail_SMTP
        '
        Me.T_Mail_SMTP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_Mail_SMTP.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.T_Mail_SMTP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.T_Mail_SMTP.Location = New System.Drawing.Point(113, 36)
        Me.T_Mail_SMTP.MaxLength = 256
        Me.T_Mail_SMTP.Name = "T_Mail_SMTP"
        Me.T_Mail_SMTP.Size = New System.Drawing.Size(168, 22)
        Me.T_Mail_SMTP.TabIndex = 5
        '
        'L_TexteAdrSMTP
        '
        Me.L_TexteAdrSMTP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_TexteAdrSMTP.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_TexteAdrSMTP.ForeColor = System.Drawing.Color.White
        Me.L_TexteAdrSMTP.Location = New System.Drawing.Point(-3, 39)
        Me.L_TexteAdrSMTP.Name = "L_TexteAdrSMTP"
        Me.L_TexteAdrSMTP.Size = New System.Drawing.Size(112, 16)
        Me.L_TexteAdrSMTP.TabIndex = 59
        Me.L_TexteAdrSMTP.Text = "Adresse SMTP :"
        Me.L_TexteAdrSMTP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel_AproposUtil
        '
        Me.Panel_AproposUtil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_AproposUtil.BackColor = System.Drawing.Color.Transparent
        Me.Panel_AproposUtil.Controls.Add(Me.L_User_Profile)
        Me.Panel_AproposUtil.Controls.Add(Me.Combo_privilege)
        Me.Panel_AproposUtil.Controls.Add(Me.Combo_Users)
        Me.Panel_AproposUtil.Controls.Add(Me.L_UserPassword2)
        Me.Panel_AproposUtil.Controls.Add(Me.L_UserPassword1)
        Me.Panel_AproposUtil.Controls.Add(Me.L_Login)
        Me.Panel_AproposUtil.Controls.Add(Me.T_User_Password2)
        Me.Panel_AproposUtil.Controls.Add(Me.T_User_Password1)
        Me.Panel_AproposUtil.Controls.Add(Me.T_Login)
        Me.Panel_AproposUtil.Location = New System.Drawing.Point(11, 96)
        Me.Panel_AproposUtil.Name = "Panel_AproposUtil"
        Me.Panel_AproposUtil.Size = New System.Drawing.Size(286, 126)
        Me.Panel_AproposUtil.TabIndex = 36
        '
        'L_User_Profile
        '
        Me.L_User_Profile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_User_Profile.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_User_Profile.ForeColor = System.Drawing.Color.White
        Me.L_User_Profile.Location = New System.Drawing.Point(-4, 95)
        Me.L_User_Profile.Name = "L_User_Profile"
        Me.L_User_Profile.Size = New System.Drawing.Size(112, 16)
        Me.L_User_Profile.TabIndex = 43
        Me.L_User_Profile.Text = "Label3"
        Me.L_User_Profile.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Combo_privilege
        '
        Me.Combo_privilege.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_privilege.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_privilege.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Combo_privilege.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Combo_privilege.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Combo_privilege.FormattingEnabled = True
        Me.Combo_privilege.Items.AddRange(New Object() {"111111111111111", "222222222222", "333333333333333", "44444444444", "5555555", "666666"})
        Me.Combo_privilege.Location = New System.Drawing.Point(112, 92)
        Me.Combo_privilege.Name = "Combo_privilege"
        Me.Combo_privilege.Size = New System.Drawing.Size(168, 22)
        Me.Combo_privilege.TabIndex = 42
        '
        'Combo_Users
        '
        Me.Combo_Users.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Users.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Combo_Users.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Combo_Users.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Combo_Users.FormattingEnabled = True
        Me.Combo_Users.Items.AddRange(New Object() {"111111111111111", "222222222222", "333333333333333", "44444444444", "5555555", "666666"})
        Me.Combo_Users.Location = New System.Drawing.Point(112, 11)
        Me.Combo_Users.Name = "Combo_Users"
        Me.Combo_Users.Size = New System.Drawing.Size(168, 22)
        Me.Combo_Users.TabIndex = 41
        '
        'L_UserPassword2
        '
        Me.L_UserPassword2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_UserPassword2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_UserPassword2.ForeColor = System.Drawing.Color.White
        Me.L_UserPassword2.Location = New System.Drawing.Point(-4, 68)
        Me.L_UserPassword2.Name = "L_UserPassword2"
        Me.L_UserPassword2.Size = New System.Drawing.Size(112, 16)
        Me.L_UserPassword2.TabIndex = 5
        Me.L_UserPassword2.Text = "Label3"
        Me.L_UserPassword2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_UserPassword1
        '
        Me.L_UserPassword1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_UserPassword1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_UserPassword1.ForeColor = System.Drawing.Color.White
        Me.L_UserPassword1.Location = New System.Drawing.Point(-4, 41)
        Me.L_UserPassword1.Name = "L_UserPassword1"
        Me.L_UserPassword1.Size = New System.Drawing.Size(112, 16)
        Me.L_UserPassword1.TabIndex = 4
        Me.L_UserPassword1.Text = "Label2"
        Me.L_UserPassword1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_Login
        '
        Me.L_Login.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Login.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Login.ForeColor = System.Drawing.Color.White
        Me.L_Login.Location = New System.Drawing.Point(-4, 14)
        Me.L_Login.Name = "L_Login"
        Me.L_Login.Size = New System.Drawing.Size(112, 16)
        Me.L_Login.TabIndex = 3
        Me.L_Login.Text = "Label1"
        Me.L_Login.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'T_User_Password2
        '
        Me.T_User_Password2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_User_Password2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.T_User_Password2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.T_User_Password2.Location = New System.Drawing.Point(112, 65)
        Me.T_User_Password2.MaxLength = 20
        Me.T_User_Password2.Name = "T_User_Password2"
        Me.T_User_Password2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.T_User_Password2.Size = New System.Drawing.Size(168, 22)
        Me.T_User_Password2.TabIndex = 2
        '
        'T_User_Password1
        '
        Me.T_User_Password1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_User_Password1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.T_User_Password1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.T_User_Password1.Location = New System.Drawing.Point(112, 38)
        Me.T_User_Password1.MaxLength = 20
        Me.T_User_Password1.Name = "T_User_Password1"
        Me.T_User_Password1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.T_User_Password1.Size = New System.Drawing.Size(168, 22)
        Me.T_User_Password1.TabIndex = 1
        '
        'T_Login
        '
        Me.T_Login.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_Login.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.T_Login.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.T_Login.Location = New System.Drawing.Point(112, 11)
        Me.T_Login.MaxLength = 20
        Me.T_Login.Name = "T_Login"
        Me.T_Login.Size = New System.Drawing.Size(168, 22)
        Me.T_Login.TabIndex = 0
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
        Me.L_Title.Size = New System.Drawing.Size(269, 32)
        Me.L_Title.TabIndex = 34
        Me.L_Title.Text = "- - -"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_BordGauche
        '
        Me.Panel_BordGauche.BackColor = System.Drawing.Color.White
        Me.Panel_BordGauche.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_BordGauche.Location = New System.Drawing.Point(0, 0)
        Me.Panel_BordGauche.Name = "Panel_BordGauche"
        Me.Panel_BordGauche.Size = New System.Drawing.Size(5, 639)
        Me.Panel_BordGauche.TabIndex = 40
        '
        'Form_Add_User
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(302, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Add_User)
        Me.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Add_User"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Add_User.ResumeLayout(False)
        Me.Panel_Header.ResumeLayout(False)
        Me.Panel_TitreDefMail.ResumeLayout(False)
        Me.Panel_TitreAPropos.ResumeLayout(False)
        Me.Panel_BoutonsBas.ResumeLayout(False)
        Me.Panel_InfosMail.ResumeLayout(False)
        Me.Panel_InfosMail.PerformLayout()
        Me.Panel_AproposUtil.ResumeLayout(False)
        Me.Panel_AproposUtil.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents Panel_AproposUtil As System.Windows.Forms.Panel
    Friend WithEvents T_Login As System.Windows.Forms.TextBox
    Friend WithEvents L_UserPassword2 As System.Windows.Forms.Label
    Friend WithEvents L_UserPassword1 As System.Windows.Forms.Label
    Friend WithEvents L_Login As System.Windows.Forms.Label
    Friend WithEvents T_User_Password2 As System.Windows.Forms.TextBox
    Friend WithEvents T_User_Password1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel_InfosMail As System.Windows.Forms.Panel
    Friend WithEvents T_Mail_Password As System.Windows.Forms.TextBox
    Friend WithEvents L_TexteMDP As System.Windows.Forms.Label
    Friend WithEvents T_Mail_User As System.Windows.Forms.TextBox
    Friend WithEvents L_TexteNomUtil As System.Windows.Forms.Label
    Friend WithEvents L_SendMail As System.Windows.Forms.Label
    Friend WithEvents But_Test_Mail As System.Windows.Forms.Button
    Friend WithEvents T_Mail_Address As System.Windows.Forms.TextBox
    Friend WithEvents L_TexteAdrMail As System.Windows.Forms.Label
    Friend WithEvents T_Mail_SMTP As System.Windows.Forms.TextBox
    Friend WithEvents L_TexteAdrSMTP As System.Windows.Forms.Label
    Friend WithEvents But_DelUser As System.Windows.Forms.Button
    Friend WithEvents Combo_Users As System.Windows.Forms.ComboBox
    Friend WithEvents L_User_Profile As System.Windows.Forms.Label
    Friend WithEvents Combo_privilege As System.Windows.Forms.ComboBox
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel_BoutonsBas As System.Windows.Forms.Panel
    Friend WithEvents Panel_ButValid As System.Windows.Forms.Panel
    Friend WithEvents But_Valider As System.Windows.Forms.Button
    Friend WithEvents Panel_BordGauche As System.Windows.Forms.Panel
    Friend WithEvents Panel_Add_User As System.Windows.Forms.Panel
    Friend WithEvents But_quit As System.Windows.Forms.Button
    Friend WithEvents Panel_SepVertAnnulValid As System.Windows.Forms.Panel
    Friend WithEvents Panel_TitreAPropos As System.Windows.Forms.Panel
    Friend WithEvents L_APropos_lbl As System.Windows.Forms.Label
    Friend WithEvents Panel_FlecheTitreAProposUtil As System.Windows.Forms.Panel
    Friend WithEvents Panel_SepTitreAProposInfo As System.Windows.Forms.Panel
    Friend WithEvents Panel_TitreDefMail As System.Windows.Forms.Panel
    Friend WithEvents L_DefMail_lbl As System.Windows.Forms.Label
    Friend WithEvents Panel_FlecheTitreMail As System.Windows.Forms.Panel
    Friend WithEvents Panel_SepTitreMailInfo As System.Windows.Forms.Panel
End Class
