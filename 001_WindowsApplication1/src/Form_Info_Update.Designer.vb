<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class Form_Info_Update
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
        Me.Pic_Capt_MJF1 = New System.Windows.Forms.PictureBox()
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.L_ATN_MGZF = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Pic_Capt_MJF3 = New System.Windows.Forms.PictureBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Pic_Capt_MJF2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.L_P2_MjF = New System.Windows.Forms.Label()
        Me.L_P1_MjF = New System.Windows.Forms.Label()
        Me.L_Intro_MjF = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.But_UpFirm_Retour = New System.Windows.Forms.Button()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        CType(Me.Pic_Capt_MJF1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Header.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.Pic_Capt_MJF3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.Pic_Capt_MJF2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pic_Capt_MJF1
        '
        Me.Pic_Capt_MJF1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic_Capt_MJF1.Location = New System.Drawing.Point(2, 2)
        Me.Pic_Capt_MJF1.Name = "Pic_Capt_MJF1"
        Me.Pic_Capt_MJF1.Size = New System.Drawing.Size(259, 45)
        Me.Pic_Capt_MJF1.TabIndex = 0
        Me.Pic_Capt_MJF1.TabStop = False
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.Controls.Add(Me.L_ATN_MGZF)
        Me.Panel_Header.Controls.Add(Me.Label1)
        Me.Panel_Header.Controls.Add(Me.Panel7)
        Me.Panel_Header.Controls.Add(Me.Panel6)
        Me.Panel_Header.Controls.Add(Me.Panel1)
        Me.Panel_Header.Controls.Add(Me.L_P2_MjF)
        Me.Panel_Header.Controls.Add(Me.L_P1_MjF)
        Me.Panel_Header.Controls.Add(Me.L_Intro_MjF)
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(466, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'L_ATN_MGZF
        '
        Me.L_ATN_MGZF.BackColor = System.Drawing.Color.Transparent
        Me.L_ATN_MGZF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_ATN_MGZF.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_ATN_MGZF.ForeColor = System.Drawing.Color.White
        Me.L_ATN_MGZF.Location = New System.Drawing.Point(17, 62)
        Me.L_ATN_MGZF.Name = "L_ATN_MGZF"
        Me.L_ATN_MGZF.Size = New System.Drawing.Size(432, 17)
        Me.L_ATN_MGZF.TabIndex = 60
        Me.L_ATN_MGZF.Text = "Attention ! Cette mise à jour est à utiliser avec précaution."
        Me.L_ATN_MGZF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Roboto", 7.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(17, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(432, 17)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "(Pour plus de détails, cliquez ici)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.Controls.Add(Me.Pic_Capt_MJF3)
        Me.Panel7.Location = New System.Drawing.Point(18, 446)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(433, 123)
        Me.Panel7.TabIndex = 58
        '
        'Pic_Capt_MJF3
        '
        Me.Pic_Capt_MJF3.Location = New System.Drawing.Point(2, 2)
        Me.Pic_Capt_MJF3.Name = "Pic_Capt_MJF3"
        Me.Pic_Capt_MJF3.Size = New System.Drawing.Size(429, 119)
        Me.Pic_Capt_MJF3.TabIndex = 1
        Me.Pic_Capt_MJF3.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.Pic_Capt_MJF2)
        Me.Panel6.Location = New System.Drawing.Point(129, 320)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(197, 35)
        Me.Panel6.TabIndex = 57
        '
        'Pic_Capt_MJF2
        '
        Me.Pic_Capt_MJF2.Location = New System.Drawing.Point(2, 2)
        Me.Pic_Capt_MJF2.Name = "Pic_Capt_MJF2"
        Me.Pic_Capt_MJF2.Size = New System.Drawing.Size(193, 31)
        Me.Pic_Capt_MJF2.TabIndex = 1
        Me.Pic_Capt_MJF2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Pic_Capt_MJF1)
        Me.Panel1.Location = New System.Drawing.Point(94, 175)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(263, 49)
        Me.Panel1.TabIndex = 56
        '
        'L_P2_MjF
        '
        Me.L_P2_MjF.BackColor = System.Drawing.Color.Transparent
        Me.L_P2_MjF.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_P2_MjF.ForeColor = System.Drawing.Color.White
        Me.L_P2_MjF.Location = New System.Drawing.Point(19, 386)
        Me.L_P2_MjF.Name = "L_P2_MjF"
        Me.L_P2_MjF.Size = New System.Drawing.Size(432, 51)
        Me.L_P2_MjF.TabIndex = 55
        Me.L_P2_MjF.Text = "Pour mettre à jour manuellement les Micrologiciels de vos modules, faites un clic " & _
    "droit sur un réseau, un groupe ou un module puis cliquez sur """"Propriété et mise" & _
    " à jour des Firmwares"""""
        '
        'L_P1_MjF
        '
        Me.L_P1_MjF.BackColor = System.Drawing.Color.Transparent
        Me.L_P1_MjF.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_P1_MjF.ForeColor = System.Drawing.Color.White
        Me.L_P1_MjF.Location = New System.Drawing.Point(19, 257)
        Me.L_P1_MjF.Name = "L_P1_MjF"
        Me.L_P1_MjF.Size = New System.Drawing.Size(432, 48)
        Me.L_P1_MjF.TabIndex = 54
        Me.L_P1_MjF.Text = "Pour mettre à jour manuellement les Micrologiciels de vos modules, faites un clic " & _
    "droit sur un réseau, un groupe ou un module puis cliquez sur """"Propriété et mise" & _
    " à jour des Firmwares"""""
        '
        'L_Intro_MjF
        '
        Me.L_Intro_MjF.BackColor = System.Drawing.Color.Transparent
        Me.L_Intro_MjF.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Intro_MjF.ForeColor = System.Drawing.Color.White
        Me.L_Intro_MjF.Location = New System.Drawing.Point(19, 119)
        Me.L_Intro_MjF.Name = "L_Intro_MjF"
        Me.L_Intro_MjF.Size = New System.Drawing.Size(432, 55)
        Me.L_Intro_MjF.TabIndex = 53
        Me.L_Intro_MjF.Text = "Pour mettre à jour manuellement les Micrologiciels de vos modules, faites un clic " & _
    "droit sur un réseau, un groupe ou un module puis cliquez sur """"Propriété et mise" & _
    " à jour des Firmwares"""""
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.But_UpFirm_Retour)
        Me.Panel18.Location = New System.Drawing.Point(5, 588)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(461, 56)
        Me.Panel18.TabIndex = 52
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
        'But_UpFirm_Retour
        '
        Me.But_UpFirm_Retour.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_UpFirm_Retour.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_UpFirm_Retour.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_UpFirm_Retour.FlatAppearance.BorderSize = 0
        Me.But_UpFirm_Retour.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_UpFirm_Retour.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_UpFirm_Retour.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_UpFirm_Retour.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_UpFirm_Retour.ForeColor = System.Drawing.Color.White
        Me.But_UpFirm_Retour.Image = My.Resources.Resources.p_valid
        Me.But_UpFirm_Retour.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_UpFirm_Retour.Location = New System.Drawing.Point(0, 1)
        Me.But_UpFirm_Retour.Name = "But_UpFirm_Retour"
        Me.But_UpFirm_Retour.Size = New System.Drawing.Size(463, 55)
        Me.But_UpFirm_Retour.TabIndex = 1
        Me.But_UpFirm_Retour.Text = "Retour au logiciel"
        Me.But_UpFirm_Retour.UseVisualStyleBackColor = False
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
        Me.L_Title.TabIndex = 36
        Me.L_Title.Text = "- - -"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'Form_Info_Update
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(557, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Info_Update"
        Me.Opacity = 0R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.Pic_Capt_MJF1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Header.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        CType(Me.Pic_Capt_MJF3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.Pic_Capt_MJF2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents But_UpFirm_Retour As System.Windows.Forms.Button
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents L_Intro_MjF As System.Windows.Forms.Label
    Friend WithEvents L_P1_MjF As System.Windows.Forms.Label
    Friend WithEvents L_P2_MjF As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Pic_Capt_MJF3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Pic_Capt_MJF2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Capt_MJF1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents L_ATN_MGZF As System.Windows.Forms.Label
End Class
