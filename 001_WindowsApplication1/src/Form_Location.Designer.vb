<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Location
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Location))
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.But_Location_Down = New System.Windows.Forms.Button()
        Me.But_Location_Up = New System.Windows.Forms.Button()
        Me.But_Modif = New System.Windows.Forms.Button()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.But_New = New System.Windows.Forms.Button()
        Me.But_Del = New System.Windows.Forms.Button()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.But_Ok = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.But_Sel = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Panel_Header.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Controls.Add(Me.But_Modif)
        Me.Panel_Header.Controls.Add(Me.Panel11)
        Me.Panel_Header.Controls.Add(Me.Panel13)
        Me.Panel_Header.Controls.Add(Me.Panel9)
        Me.Panel_Header.Controls.Add(Me.But_New)
        Me.Panel_Header.Controls.Add(Me.But_Del)
        Me.Panel_Header.Controls.Add(Me.Panel17)
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Panel7)
        Me.Panel_Header.Controls.Add(Me.ListBox1)
        Me.Panel_Header.Controls.Add(Me.But_Sel)
        Me.Panel_Header.Controls.Add(Me.TextBox1)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(400, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Panel8.Controls.Add(Me.But_Location_Down)
        Me.Panel8.Controls.Add(Me.But_Location_Up)
        Me.Panel8.Location = New System.Drawing.Point(119, 440)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(275, 35)
        Me.Panel8.TabIndex = 60
        '
        'But_Location_Down
        '
        Me.But_Location_Down.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Location_Down.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Location_Down.FlatAppearance.BorderSize = 0
        Me.But_Location_Down.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Location_Down.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Location_Down.Image = CType(resources.GetObject("But_Location_Down.Image"), System.Drawing.Image)
        Me.But_Location_Down.Location = New System.Drawing.Point(239, 0)
        Me.But_Location_Down.Name = "But_Location_Down"
        Me.But_Location_Down.Size = New System.Drawing.Size(35, 35)
        Me.But_Location_Down.TabIndex = 63
        Me.But_Location_Down.TabStop = False
        Me.But_Location_Down.UseVisualStyleBackColor = False
        '
        'But_Location_Up
        '
        Me.But_Location_Up.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Location_Up.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Location_Up.FlatAppearance.BorderSize = 0
        Me.But_Location_Up.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Location_Up.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Location_Up.Image = CType(resources.GetObject("But_Location_Up.Image"), System.Drawing.Image)
        Me.But_Location_Up.Location = New System.Drawing.Point(204, 0)
        Me.But_Location_Up.Name = "But_Location_Up"
        Me.But_Location_Up.Size = New System.Drawing.Size(35, 35)
        Me.But_Location_Up.TabIndex = 64
        Me.But_Location_Up.TabStop = False
        Me.But_Location_Up.UseVisualStyleBackColor = False
        '
        'But_Modif
        '
        Me.But_Modif.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Modif.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Modif.FlatAppearance.BorderSize = 0
        Me.But_Modif.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Modif.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Modif.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Modif.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Modif.ForeColor = System.Drawing.Color.White
        Me.But_Modif.Image = My.Resources.Resources.p_b_rename
        Me.But_Modif.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Modif.Location = New System.Drawing.Point(49, 440)
        Me.But_Modif.Name = "But_Modif"
        Me.But_Modif.Size = New System.Drawing.Size(35, 35)
        Me.But_Modif.TabIndex = 59
        Me.But_Modif.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Modif.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.But_Modif.UseVisualStyleBackColor = False
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.White
        Me.Panel11.Controls.Add(Me.Label2)
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.Location = New System.Drawing.Point(5, 60)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(465, 30)
        Me.Panel11.TabIndex = 58
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(43, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(418, 30)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Liste des localisations pour ce groupe*"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel12
        '
        Me.Panel12.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel12.Location = New System.Drawing.Point(18, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(30, 30)
        Me.Panel12.TabIndex = 30
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Transparent
        Me.Panel13.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel13.Location = New System.Drawing.Point(5, 91)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(465, 15)
        Me.Panel13.TabIndex = 57
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.Label1)
        Me.Panel9.Controls.Add(Me.Panel16)
        Me.Panel9.Location = New System.Drawing.Point(5, 484)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(465, 30)
        Me.Panel9.TabIndex = 56
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(43, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(344, 30)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Nom de la localisation*"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'But_New
        '
        Me.But_New.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_New.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_New.FlatAppearance.BorderSize = 0
        Me.But_New.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_New.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_New.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_New.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_New.ForeColor = System.Drawing.Color.White
        Me.But_New.Image = My.Resources.Resources.p_plus
        Me.But_New.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_New.Location = New System.Drawing.Point(14, 440)
        Me.But_New.Name = "But_New"
        Me.But_New.Size = New System.Drawing.Size(35, 35)
        Me.But_New.TabIndex = 15
        Me.But_New.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.But_New.UseVisualStyleBackColor = False
        '
        'But_Del
        '
        Me.But_Del.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Del.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Del.FlatAppearance.BorderSize = 0
        Me.But_Del.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Del.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Del.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Del.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Del.ForeColor = System.Drawing.Color.White
        Me.But_Del.Image = My.Resources.Resources.p_moins
        Me.But_Del.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Del.Location = New System.Drawing.Point(84, 440)
        Me.But_Del.Name = "But_Del"
        Me.But_Del.Size = New System.Drawing.Size(35, 35)
        Me.But_Del.TabIndex = 16
        Me.But_Del.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Del.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.But_Del.UseVisualStyleBackColor = False
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Transparent
        Me.Panel17.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel17.Location = New System.Drawing.Point(5, 514)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(465, 15)
        Me.Panel17.TabIndex = 55
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel18.Controls.Add(Me.But_Ok)
        Me.Panel18.Controls.Add(Me.Panel2)
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Location = New System.Drawing.Point(5, 588)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(395, 56)
        Me.Panel18.TabIndex = 52
        '
        'But_Ok
        '
        Me.But_Ok.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Ok.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Ok.FlatAppearance.BorderSize = 0
        Me.But_Ok.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Ok.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Ok.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Ok.ForeColor = System.Drawing.Color.White
        Me.But_Ok.Image = My.Resources.Resources.p_valid
        Me.But_Ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Ok.Location = New System.Drawing.Point(-2, 1)
        Me.But_Ok.Name = "But_Ok"
        Me.But_Ok.Size = New System.Drawing.Size(401, 55)
        Me.But_Ok.TabIndex = 59
        Me.But_Ok.Text = "Button1"
        Me.But_Ok.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Location = New System.Drawing.Point(200, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1, 100)
        Me.Panel2.TabIndex = 51
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.ForeColor = System.Drawing.Color.White
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(395, 1)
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
        Me.L_Title.Size = New System.Drawing.Size(375, 32)
        Me.L_Title.TabIndex = 0
        Me.L_Title.Text = "- - -"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(5, 639)
        Me.Panel7.TabIndex = 40
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.White
        Me.ListBox1.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 14
        Me.ListBox1.Location = New System.Drawing.Point(14, 114)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(380, 312)
        Me.ListBox1.TabIndex = 11
        '
        'But_Sel
        '
        Me.But_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sel.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Sel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Sel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Sel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Sel.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Sel.ForeColor = System.Drawing.Color.White
        Me.But_Sel.Location = New System.Drawing.Point(273, 591)
        Me.But_Sel.Name = "But_Sel"
        Me.But_Sel.Size = New System.Drawing.Size(120, 26)
        Me.But_Sel.TabIndex = 13
        Me.But_Sel.Text = "Sélectionner"
        Me.But_Sel.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(14, 536)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(379, 22)
        Me.TextBox1.TabIndex = 12
        '
        'Form_Location
        '
        Me.AcceptButton = Me.But_Ok
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(485, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Roboto", 9.75!)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Location"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Header.ResumeLayout(False)
        Me.Panel_Header.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents But_New As System.Windows.Forms.Button
    Friend WithEvents But_Del As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents But_Sel As System.Windows.Forms.Button
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents But_Ok As System.Windows.Forms.Button
    Friend WithEvents But_Modif As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents But_Location_Down As System.Windows.Forms.Button
    Friend WithEvents But_Location_Up As System.Windows.Forms.Button
End Class
