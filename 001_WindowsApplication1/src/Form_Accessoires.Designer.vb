<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Accessoires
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
        Me.components = New System.ComponentModel.Container
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Panel_Header = New System.Windows.Forms.Panel
        Me.Panel_Info = New System.Windows.Forms.Panel
        Me.L_Version = New System.Windows.Forms.Label
        Me.L_Version_lbl = New System.Windows.Forms.Label
        Me.L_Type = New System.Windows.Forms.Label
        Me.L_MAC = New System.Windows.Forms.Label
        Me.L_Name_lbl = New System.Windows.Forms.Label
        Me.L_MAC_lbl = New System.Windows.Forms.Label
        Me.L_Type_lbl = New System.Windows.Forms.Label
        Me.T_Name = New System.Windows.Forms.TextBox
        Me.ListBox_GZ_Asso = New System.Windows.Forms.ListBox
        Me.L_Gz_relation = New System.Windows.Forms.Label
        Me.L_Statut = New System.Windows.Forms.Label
        Me.Panel_Tools = New System.Windows.Forms.Panel
        Me.But_Del = New System.Windows.Forms.Button
        Me.But_Add_Accessoire = New System.Windows.Forms.Button
        Me.ListBox_Accessory = New System.Windows.Forms.ListBox
        Me.Panel_OK = New System.Windows.Forms.Panel
        Me.But_Sendf = New System.Windows.Forms.Button
        Me.L_Group_Name = New System.Windows.Forms.Label
        Me.L_Title = New System.Windows.Forms.Label
        Me.Panel_BandeauBlancGauche = New System.Windows.Forms.Panel
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Header.SuspendLayout()
        Me.Panel_Info.SuspendLayout()
        Me.Panel_Tools.SuspendLayout()
        Me.Panel_OK.SuspendLayout()
        Me.SuspendLayout()
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header.Controls.Add(Me.Panel_Info)
        Me.Panel_Header.Controls.Add(Me.ListBox_GZ_Asso)
        Me.Panel_Header.Controls.Add(Me.L_Gz_relation)
        Me.Panel_Header.Controls.Add(Me.L_Statut)
        Me.Panel_Header.Controls.Add(Me.Panel_Tools)
        Me.Panel_Header.Controls.Add(Me.ListBox_Accessory)
        Me.Panel_Header.Controls.Add(Me.Panel_OK)
        Me.Panel_Header.Controls.Add(Me.L_Group_Name)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Panel_BandeauBlancGauche)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(455, 639)
        Me.Panel_Header.TabIndex = 40
        '
        'Panel_Info
        '
        Me.Panel_Info.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Info.Controls.Add(Me.L_Version)
        Me.Panel_Info.Controls.Add(Me.L_Version_lbl)
        Me.Panel_Info.Controls.Add(Me.L_Type)
        Me.Panel_Info.Controls.Add(Me.L_MAC)
        Me.Panel_Info.Controls.Add(Me.L_Name_lbl)
        Me.Panel_Info.Controls.Add(Me.L_MAC_lbl)
        Me.Panel_Info.Controls.Add(Me.L_Type_lbl)
        Me.Panel_Info.Controls.Add(Me.T_Name)
        Me.Panel_Info.Location = New System.Drawing.Point(11, 298)
        Me.Panel_Info.Name = "Panel_Info"
        Me.Panel_Info.Size = New System.Drawing.Size(432, 69)
        Me.Panel_Info.TabIndex = 60
        '
        'L_Version
        '
        Me.L_Version.AutoEllipsis = True
        Me.L_Version.BackColor = System.Drawing.Color.Transparent
        Me.L_Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Version.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.L_Version.Location = New System.Drawing.Point(342, 24)
        Me.L_Version.Name = "L_Version"
        Me.L_Version.Size = New System.Drawing.Size(82, 18)
        Me.L_Version.TabIndex = 65
        '
        'L_Version_lbl
        '
        Me.L_Version_lbl.AutoEllipsis = True
        Me.L_Version_lbl.BackColor = System.Drawing.Color.Transparent
        Me.L_Version_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Version_lbl.ForeColor = System.Drawing.Color.White
        Me.L_Version_lbl.Location = New System.Drawing.Point(256, 24)
        Me.L_Version_lbl.Name = "L_Version_lbl"
        Me.L_Version_lbl.Size = New System.Drawing.Size(88, 18)
        Me.L_Version_lbl.TabIndex = 64
        Me.L_Version_lbl.Text = "Version :"
        Me.L_Version_lbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_Type
        '
        Me.L_Type.AutoEllipsis = True
        Me.L_Type.BackColor = System.Drawing.Color.Transparent
        Me.L_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Type.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.L_Type.Location = New System.Drawing.Point(115, 1)
        Me.L_Type.Name = "L_Type"
        Me.L_Type.Size = New System.Drawing.Size(309, 18)
        Me.L_Type.TabIndex = 63
        Me.L_Type.UseMnemonic = False
        '
        'L_MAC
        '
        Me.L_MAC.AutoEllipsis = True
        Me.L_MAC.BackColor = System.Drawing.Color.Transparent
        Me.L_MAC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_MAC.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.L_MAC.Location = New System.Drawing.Point(115, 24)
        Me.L_MAC.Name = "L_MAC"
        Me.L_MAC.Size = New System.Drawing.Size(119, 18)
        Me.L_MAC.TabIndex = 62
        '
        'L_Name_lbl
        '
        Me.L_Name_lbl.AutoEllipsis = True
        Me.L_Name_lbl.BackColor = System.Drawing.Color.Transparent
        Me.L_Name_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Name_lbl.ForeColor = System.Drawing.Color.White
        Me.L_Name_lbl.Location = New System.Drawing.Point(3, 46)
        Me.L_Name_lbl.Name = "L_Name_lbl"
        Me.L_Name_lbl.Size = New System.Drawing.Size(114, 18)
        Me.L_Name_lbl.TabIndex = 61
        Me.L_Name_lbl.Text = "Dénomination :"
        Me.L_Name_lbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_MAC_lbl
        '
        Me.L_MAC_lbl.AutoEllipsis = True
        Me.L_MAC_lbl.BackColor = System.Drawing.Color.Transparent
        Me.L_MAC_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_MAC_lbl.ForeColor = System.Drawing.Color.White
        Me.L_MAC_lbl.Location = New System.Drawing.Point(3, 24)
        Me.L_MAC_lbl.Name = "L_MAC_lbl"
        Me.L_MAC_lbl.Size = New System.Drawing.Size(114, 18)
        Me.L_MAC_lbl.TabIndex = 60
        Me.L_MAC_lbl.Text = "Adresse MAC :"
        Me.L_MAC_lbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_Type_lbl
        '
        Me.L_Type_lbl.AutoEllipsis = True
        Me.L_Type_lbl.BackColor = System.Drawing.Color.Transparent
        Me.L_Type_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Type_lbl.ForeColor = System.Drawing.Color.White
        Me.L_Type_lbl.Location = New System.Drawing.Point(3, 1)
        Me.L_Type_lbl.Name = "L_Type_lbl"
        Me.L_Type_lbl.Size = New System.Drawing.Size(114, 18)
        Me.L_Type_lbl.TabIndex = 59
        Me.L_Type_lbl.Text = "Type :"
        Me.L_Type_lbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'T_Name
        '
        Me.T_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T_Name.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.T_Name.Location = New System.Drawing.Point(118, 45)
        Me.T_Name.MaxLength = 60
        Me.T_Name.MinimumSize = New System.Drawing.Size(0, 20)
        Me.T_Name.Name = "T_Name"
        Me.T_Name.Size = New System.Drawing.Size(306, 21)
        Me.T_Name.TabIndex = 0
        Me.T_Name.Text = "--"
        Me.T_Name.WordWrap = False
        '
        'ListBox_GZ_Asso
        '
        Me.ListBox_GZ_Asso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox_GZ_Asso.FormattingEnabled = True
        Me.ListBox_GZ_Asso.ItemHeight = 15
        Me.ListBox_GZ_Asso.Location = New System.Drawing.Point(23, 491)
        Me.ListBox_GZ_Asso.Name = "ListBox_GZ_Asso"
        Me.ListBox_GZ_Asso.ScrollAlwaysVisible = True
        Me.ListBox_GZ_Asso.Size = New System.Drawing.Size(412, 79)
        Me.ListBox_GZ_Asso.TabIndex = 58
        '
        'L_Gz_relation
        '
        Me.L_Gz_relation.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L_Gz_relation.AutoEllipsis = True
        Me.L_Gz_relation.BackColor = System.Drawing.Color.Transparent
        Me.L_Gz_relation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Gz_relation.ForeColor = System.Drawing.Color.White
        Me.L_Gz_relation.Location = New System.Drawing.Point(23, 470)
        Me.L_Gz_relation.Name = "L_Gz_relation"
        Me.L_Gz_relation.Size = New System.Drawing.Size(412, 18)
        Me.L_Gz_relation.TabIndex = 57
        Me.L_Gz_relation.Text = "Gz Associé"
        '
        'L_Statut
        '
        Me.L_Statut.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L_Statut.AutoEllipsis = True
        Me.L_Statut.BackColor = System.Drawing.Color.Transparent
        Me.L_Statut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Statut.ForeColor = System.Drawing.Color.White
        Me.L_Statut.Location = New System.Drawing.Point(23, 367)
        Me.L_Statut.Name = "L_Statut"
        Me.L_Statut.Size = New System.Drawing.Size(412, 53)
        Me.L_Statut.TabIndex = 56
        Me.L_Statut.Text = "Statut"
        Me.L_Statut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Tools
        '
        Me.Panel_Tools.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Tools.Controls.Add(Me.But_Del)
        Me.Panel_Tools.Controls.Add(Me.But_Add_Accessoire)
        Me.Panel_Tools.Location = New System.Drawing.Point(23, 423)
        Me.Panel_Tools.Name = "Panel_Tools"
        Me.Panel_Tools.Size = New System.Drawing.Size(420, 35)
        Me.Panel_Tools.TabIndex = 54
        '
        'But_Del
        '
        Me.But_Del.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Del.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Del.FlatAppearance.BorderSize = 0
        Me.But_Del.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Del.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Del.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Del.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.But_Del.ForeColor = System.Drawing.Color.White
        Me.But_Del.Location = New System.Drawing.Point(256, 1)
        Me.But_Del.Name = "But_Del"
        Me.But_Del.Size = New System.Drawing.Size(156, 29)
        Me.But_Del.TabIndex = 38
        Me.But_Del.TabStop = False
        Me.But_Del.Text = "Supprimer"
        Me.But_Del.UseVisualStyleBackColor = False
        '
        'But_Add_Accessoire
        '
        Me.But_Add_Accessoire.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Add_Accessoire.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Add_Accessoire.FlatAppearance.BorderSize = 0
        Me.But_Add_Accessoire.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Add_Accessoire.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Add_Accessoire.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Add_Accessoire.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.But_Add_Accessoire.ForeColor = System.Drawing.Color.White
        Me.But_Add_Accessoire.Location = New System.Drawing.Point(0, 1)
        Me.But_Add_Accessoire.Name = "But_Add_Accessoire"
        Me.But_Add_Accessoire.Size = New System.Drawing.Size(156, 29)
        Me.But_Add_Accessoire.TabIndex = 37
        Me.But_Add_Accessoire.TabStop = False
        Me.But_Add_Accessoire.Text = "Ajouter un accessoire"
        Me.But_Add_Accessoire.UseVisualStyleBackColor = False
        '
        'ListBox_Accessory
        '
        Me.ListBox_Accessory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox_Accessory.ItemHeight = 16
        Me.ListBox_Accessory.Location = New System.Drawing.Point(23, 65)
        Me.ListBox_Accessory.Name = "ListBox_Accessory"
        Me.ListBox_Accessory.ScrollAlwaysVisible = True
        Me.ListBox_Accessory.Size = New System.Drawing.Size(412, 226)
        Me.ListBox_Accessory.TabIndex = 53
        '
        'Panel_OK
        '
        Me.Panel_OK.BackColor = System.Drawing.Color.White
        Me.Panel_OK.Controls.Add(Me.But_Sendf)
        Me.Panel_OK.Location = New System.Drawing.Point(5, 582)
        Me.Panel_OK.Name = "Panel_OK"
        Me.Panel_OK.Size = New System.Drawing.Size(449, 57)
        Me.Panel_OK.TabIndex = 52
        '
        'But_Sendf
        '
        Me.But_Sendf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Sendf.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Sendf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Sendf.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Sendf.FlatAppearance.BorderSize = 0
        Me.But_Sendf.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Sendf.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Sendf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Sendf.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.But_Sendf.ForeColor = System.Drawing.Color.White
        Me.But_Sendf.Image = My.Resources.Resources.p_valid
        Me.But_Sendf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Sendf.Location = New System.Drawing.Point(0, 1)
        Me.But_Sendf.Name = "But_Sendf"
        Me.But_Sendf.Size = New System.Drawing.Size(449, 57)
        Me.But_Sendf.TabIndex = 1
        Me.But_Sendf.Text = "Ok"
        Me.But_Sendf.UseVisualStyleBackColor = False
        '
        'L_Group_Name
        '
        Me.L_Group_Name.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L_Group_Name.AutoEllipsis = True
        Me.L_Group_Name.BackColor = System.Drawing.Color.Transparent
        Me.L_Group_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.L_Group_Name.ForeColor = System.Drawing.Color.White
        Me.L_Group_Name.Location = New System.Drawing.Point(5, 32)
        Me.L_Group_Name.Name = "L_Group_Name"
        Me.L_Group_Name.Size = New System.Drawing.Size(445, 22)
        Me.L_Group_Name.TabIndex = 11
        Me.L_Group_Name.Text = "Groupe"
        Me.L_Group_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Title
        '
        Me.L_Title.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_Title.Font = New System.Drawing.Font("Roboto", 12.0!, System.Drawing.FontStyle.Bold)
        Me.L_Title.ForeColor = System.Drawing.Color.White
        Me.L_Title.Location = New System.Drawing.Point(5, -4)
        Me.L_Title.Name = "L_Title"
        Me.L_Title.Size = New System.Drawing.Size(447, 32)
        Me.L_Title.TabIndex = 5
        Me.L_Title.Text = "Accessoires"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_BandeauBlancGauche
        '
        Me.Panel_BandeauBlancGauche.BackColor = System.Drawing.Color.White
        Me.Panel_BandeauBlancGauche.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_BandeauBlancGauche.Location = New System.Drawing.Point(0, 0)
        Me.Panel_BandeauBlancGauche.Name = "Panel_BandeauBlancGauche"
        Me.Panel_BandeauBlancGauche.Size = New System.Drawing.Size(5, 639)
        Me.Panel_BandeauBlancGauche.TabIndex = 40
        '
        'Form_Accessoires
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(455, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Accessoires"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Header.ResumeLayout(False)
        Me.Panel_Info.ResumeLayout(False)
        Me.Panel_Info.PerformLayout()
        Me.Panel_Tools.ResumeLayout(False)
        Me.Panel_OK.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel_OK As System.Windows.Forms.Panel
    Friend WithEvents But_Sendf As System.Windows.Forms.Button
    Friend WithEvents L_Group_Name As System.Windows.Forms.Label
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents Panel_BandeauBlancGauche As System.Windows.Forms.Panel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Panel_Tools As System.Windows.Forms.Panel
    Friend WithEvents ListBox_Accessory As System.Windows.Forms.ListBox
    Friend WithEvents But_Del As System.Windows.Forms.Button
    Friend WithEvents But_Add_Accessoire As System.Windows.Forms.Button
    Friend WithEvents T_Name As System.Windows.Forms.TextBox
    Friend WithEvents L_Statut As System.Windows.Forms.Label
    Friend WithEvents L_Gz_relation As System.Windows.Forms.Label
    Friend WithEvents ListBox_GZ_Asso As System.Windows.Forms.ListBox
    Friend WithEvents Panel_Info As System.Windows.Forms.Panel
    Friend WithEvents L_Name_lbl As System.Windows.Forms.Label
    Friend WithEvents L_MAC_lbl As System.Windows.Forms.Label
    Friend WithEvents L_Type_lbl As System.Windows.Forms.Label
    Friend WithEvents L_Version As System.Windows.Forms.Label
    Friend WithEvents L_Version_lbl As System.Windows.Forms.Label
    Friend WithEvents L_Type As System.Windows.Forms.Label
    Friend WithEvents L_MAC As System.Windows.Forms.Label
End Class
