<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Set_Energy_Type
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
        Me.But_Ok = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Check_Repeat_Settings = New System.Windows.Forms.CheckBox()
        Me.L_NetworkName = New System.Windows.Forms.Label()
        Me.CB_Res_Energy1 = New System.Windows.Forms.ComboBox()
        Me.CB_Res_Energy2 = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.L_Energy1_Title = New System.Windows.Forms.Label()
        Me.L_Info_Energy1 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.L_Energy2_Title = New System.Windows.Forms.Label()
        Me.L_EnergyType_Info = New System.Windows.Forms.Label()
        Me.L_Info_Energy2 = New System.Windows.Forms.Label()
        Me.L_Tittle = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'But_Ok
        '
        Me.But_Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Ok.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Ok.FlatAppearance.BorderSize = 0
        Me.But_Ok.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Ok.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Ok.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Ok.ForeColor = System.Drawing.Color.White
        Me.But_Ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Ok.Location = New System.Drawing.Point(374, 335)
        Me.But_Ok.Name = "But_Ok"
        Me.But_Ok.Size = New System.Drawing.Size(102, 33)
        Me.But_Ok.TabIndex = 14
        Me.But_Ok.Text = "Ok*"
        Me.But_Ok.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.WindowsApplication1.My.Resources.Resources.warning
        Me.PictureBox1.Location = New System.Drawing.Point(10, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'Check_Repeat_Settings
        '
        Me.Check_Repeat_Settings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Check_Repeat_Settings.AutoSize = True
        Me.Check_Repeat_Settings.ForeColor = System.Drawing.Color.Silver
        Me.Check_Repeat_Settings.Location = New System.Drawing.Point(12, 344)
        Me.Check_Repeat_Settings.Name = "Check_Repeat_Settings"
        Me.Check_Repeat_Settings.Size = New System.Drawing.Size(15, 14)
        Me.Check_Repeat_Settings.TabIndex = 19
        Me.Check_Repeat_Settings.UseVisualStyleBackColor = True
        '
        'L_NetworkName
        '
        Me.L_NetworkName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_NetworkName.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_NetworkName.ForeColor = System.Drawing.Color.White
        Me.L_NetworkName.Location = New System.Drawing.Point(66, 11)
        Me.L_NetworkName.Name = "L_NetworkName"
        Me.L_NetworkName.Size = New System.Drawing.Size(414, 22)
        Me.L_NetworkName.TabIndex = 20
        Me.L_NetworkName.Text = "blabla"
        '
        'CB_Res_Energy1
        '
        Me.CB_Res_Energy1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Res_Energy1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Res_Energy1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.CB_Res_Energy1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_Res_Energy1.FormattingEnabled = True
        Me.CB_Res_Energy1.Items.AddRange(New Object() {"Monophasé (1P2W)", "Multi-phase (2P3W)", "Multi-phase (3P4W)", "Triphasé (3P4W)"})
        Me.CB_Res_Energy1.Location = New System.Drawing.Point(139, 149)
        Me.CB_Res_Energy1.Name = "CB_Res_Energy1"
        Me.CB_Res_Energy1.Size = New System.Drawing.Size(212, 22)
        Me.CB_Res_Energy1.TabIndex = 60
        Me.CB_Res_Energy1.TabStop = False
        '
        'CB_Res_Energy2
        '
        Me.CB_Res_Energy2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Res_Energy2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_Res_Energy2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.CB_Res_Energy2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CB_Res_Energy2.FormattingEnabled = True
        Me.CB_Res_Energy2.Items.AddRange(New Object() {"Monophasé (1P2W)", "Multi-phase (2P3W)", "Multi-phase (3P4W)", "Triphasé (3P4W)"})
        Me.CB_Res_Energy2.Location = New System.Drawing.Point(139, 252)
        Me.CB_Res_Energy2.Name = "CB_Res_Energy2"
        Me.CB_Res_Energy2.Size = New System.Drawing.Size(212, 22)
        Me.CB_Res_Energy2.TabIndex = 61
        Me.CB_Res_Energy2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.L_Energy1_Title)
        Me.Panel2.Location = New System.Drawing.Point(8, 92)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(472, 30)
        Me.Panel2.TabIndex = 63
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel3.Location = New System.Drawing.Point(18, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(30, 30)
        Me.Panel3.TabIndex = 30
        '
        'L_Energy1_Title
        '
        Me.L_Energy1_Title.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Energy1_Title.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_Energy1_Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Energy1_Title.Location = New System.Drawing.Point(49, 0)
        Me.L_Energy1_Title.Name = "L_Energy1_Title"
        Me.L_Energy1_Title.Size = New System.Drawing.Size(421, 30)
        Me.L_Energy1_Title.TabIndex = 3
        Me.L_Energy1_Title.Text = "L_Energy1_Title"
        Me.L_Energy1_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Info_Energy1
        '
        Me.L_Info_Energy1.BackColor = System.Drawing.Color.Transparent
        Me.L_Info_Energy1.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Info_Energy1.ForeColor = System.Drawing.Color.White
        Me.L_Info_Energy1.Location = New System.Drawing.Point(11, 123)
        Me.L_Info_Energy1.Name = "L_Info_Energy1"
        Me.L_Info_Energy1.Size = New System.Drawing.Size(469, 24)
        Me.L_Info_Energy1.TabIndex = 64
        Me.L_Info_Energy1.Text = "L_Info_Energy1"
        Me.L_Info_Energy1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.L_Energy2_Title)
        Me.Panel4.Location = New System.Drawing.Point(8, 195)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(472, 30)
        Me.Panel4.TabIndex = 65
        '
        'Panel5
        '
        Me.Panel5.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel5.Location = New System.Drawing.Point(18, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(30, 30)
        Me.Panel5.TabIndex = 30
        '
        'L_Energy2_Title
        '
        Me.L_Energy2_Title.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Energy2_Title.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_Energy2_Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Energy2_Title.Location = New System.Drawing.Point(49, 0)
        Me.L_Energy2_Title.Name = "L_Energy2_Title"
        Me.L_Energy2_Title.Size = New System.Drawing.Size(421, 30)
        Me.L_Energy2_Title.TabIndex = 3
        Me.L_Energy2_Title.Text = "L_Energy2_Title"
        Me.L_Energy2_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_EnergyType_Info
        '
        Me.L_EnergyType_Info.BackColor = System.Drawing.Color.Transparent
        Me.L_EnergyType_Info.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_EnergyType_Info.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.L_EnergyType_Info.Location = New System.Drawing.Point(12, 292)
        Me.L_EnergyType_Info.Name = "L_EnergyType_Info"
        Me.L_EnergyType_Info.Size = New System.Drawing.Size(461, 39)
        Me.L_EnergyType_Info.TabIndex = 66
        Me.L_EnergyType_Info.Text = "L_EnergyType_Info"
        Me.L_EnergyType_Info.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'L_Info_Energy2
        '
        Me.L_Info_Energy2.BackColor = System.Drawing.Color.Transparent
        Me.L_Info_Energy2.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Info_Energy2.ForeColor = System.Drawing.Color.White
        Me.L_Info_Energy2.Location = New System.Drawing.Point(9, 226)
        Me.L_Info_Energy2.Name = "L_Info_Energy2"
        Me.L_Info_Energy2.Size = New System.Drawing.Size(469, 24)
        Me.L_Info_Energy2.TabIndex = 67
        Me.L_Info_Energy2.Text = "L_Info_Energy2"
        Me.L_Info_Energy2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Tittle
        '
        Me.L_Tittle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Tittle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Tittle.ForeColor = System.Drawing.Color.White
        Me.L_Tittle.Location = New System.Drawing.Point(66, 33)
        Me.L_Tittle.Name = "L_Tittle"
        Me.L_Tittle.Size = New System.Drawing.Size(414, 59)
        Me.L_Tittle.TabIndex = 68
        Me.L_Tittle.Text = "blabla"
        '
        'Form_Set_Energy_Type
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(488, 380)
        Me.ControlBox = False
        Me.Controls.Add(Me.L_NetworkName)
        Me.Controls.Add(Me.L_Tittle)
        Me.Controls.Add(Me.L_Info_Energy2)
        Me.Controls.Add(Me.L_EnergyType_Info)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.L_Info_Energy1)
        Me.Controls.Add(Me.CB_Res_Energy1)
        Me.Controls.Add(Me.CB_Res_Energy2)
        Me.Controls.Add(Me.Check_Repeat_Settings)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.But_Ok)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Set_Energy_Type"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents But_Ok As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Check_Repeat_Settings As System.Windows.Forms.CheckBox
    Friend WithEvents L_NetworkName As System.Windows.Forms.Label
    Friend WithEvents CB_Res_Energy1 As System.Windows.Forms.ComboBox
    Friend WithEvents CB_Res_Energy2 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents L_Energy1_Title As System.Windows.Forms.Label
    Friend WithEvents L_Info_Energy1 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents L_Energy2_Title As System.Windows.Forms.Label
    Friend WithEvents L_EnergyType_Info As System.Windows.Forms.Label
    Friend WithEvents L_Info_Energy2 As System.Windows.Forms.Label
    Friend WithEvents L_Tittle As System.Windows.Forms.Label
End Class
