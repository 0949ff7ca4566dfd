<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ROMS_Path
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_ROMS_Path))
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.But_Quit = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.But_SearchWeb = New System.Windows.Forms.Button()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.L_NumberFiles = New System.Windows.Forms.Label()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.L_Conso_StatutCom = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.But_Program = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.But_Cancel = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel4.SuspendLayout
        Me.Panel6.SuspendLayout
        Me.Panel1.SuspendLayout
        CType(Me.PictureBox17,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel2.SuspendLayout
        Me.Panel11.SuspendLayout
        Me.Panel18.SuspendLayout
        Me.SuspendLayout
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1022, 766)
        Me.Panel4.TabIndex = 48
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(68,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(102,Byte),Integer))
        Me.Panel6.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.FD_Pop_up
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.Controls.Add(Me.But_Quit)
        Me.Panel6.Controls.Add(Me.Panel1)
        Me.Panel6.Controls.Add(Me.L_Title)
        Me.Panel6.Controls.Add(Me.Panel11)
        Me.Panel6.Controls.Add(Me.Panel13)
        Me.Panel6.Controls.Add(Me.Panel18)
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(556, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(466, 766)
        Me.Panel6.TabIndex = 39
        '
        'But_Quit
        '
        Me.But_Quit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.But_Quit.BackColor = System.Drawing.Color.FromArgb(CType(CType(141,Byte),Integer), CType(CType(188,Byte),Integer), CType(CType(67,Byte),Integer))
        Me.But_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Quit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.But_Quit.FlatAppearance.BorderSize = 0
        Me.But_Quit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Quit.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.But_Quit.Location = New System.Drawing.Point(436, 557)
        Me.But_Quit.Name = "But_Quit"
        Me.But_Quit.Size = New System.Drawing.Size(25, 25)
        Me.But_Quit.TabIndex = 17
        Me.But_Quit.TabStop = false
        Me.But_Quit.UseVisualStyleBackColor = false
        Me.But_Quit.Visible = false
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.ListBox1)
        Me.Panel1.Controls.Add(Me.But_SearchWeb)
        Me.Panel1.Controls.Add(Me.PictureBox17)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.L_NumberFiles)
        Me.Panel1.Location = New System.Drawing.Point(22, 111)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(429, 597)
        Me.Panel1.TabIndex = 18
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = true
        Me.ListBox1.ItemHeight = 14
        Me.ListBox1.Location = New System.Drawing.Point(13, 59)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.ListBox1.Size = New System.Drawing.Size(406, 88)
        Me.ListBox1.Sorted = true
        Me.ListBox1.TabIndex = 71
        '
        'But_SearchWeb
        '
        Me.But_SearchWeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.But_SearchWeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(61,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(102,Byte),Integer))
        Me.But_SearchWeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_SearchWeb.FlatAppearance.BorderSize = 0
        Me.But_SearchWeb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(102,Byte),Integer))
        Me.But_SearchWeb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(102,Byte),Integer))
        Me.But_SearchWeb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_SearchWeb.Font = New System.Drawing.Font("Roboto", 9!)
        Me.But_SearchWeb.ForeColor = System.Drawing.Color.White
        Me.But_SearchWeb.Location = New System.Drawing.Point(27, 3)
        Me.But_SearchWeb.Name = "But_SearchWeb"
        Me.But_SearchWeb.Size = New System.Drawing.Size(378, 30)
        Me.But_SearchWeb.TabIndex = 43
        Me.But_SearchWeb.UseVisualStyleBackColor = false
        '
        'PictureBox17
        '
        Me.PictureBox17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.PictureBox17.BackColor = System.Drawing.Color.White
        Me.PictureBox17.Location = New System.Drawing.Point(0, 162)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(431, 1)
        Me.PictureBox17.TabIndex = 68
        Me.PictureBox17.TabStop = false
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Roboto", 9!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Label3"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.RadioButton2)
        Me.Panel2.Controls.Add(Me.RadioButton1)
        Me.Panel2.Location = New System.Drawing.Point(16, 184)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(414, 102)
        Me.Panel2.TabIndex = 50
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Roboto", 8!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(106,Byte),Integer), CType(CType(167,Byte),Integer), CType(CType(235,Byte),Integer))
        Me.Label2.Location = New System.Drawing.Point(22, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(391, 28)
        Me.Label2.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Roboto", 8!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(106,Byte),Integer), CType(CType(167,Byte),Integer), CType(CType(235,Byte),Integer))
        Me.Label1.Location = New System.Drawing.Point(22, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(391, 28)
        Me.Label1.TabIndex = 2
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = true
        Me.RadioButton2.Font = New System.Drawing.Font("Roboto", 9!)
        Me.RadioButton2.ForeColor = System.Drawing.Color.White
        Me.RadioButton2.Location = New System.Drawing.Point(5, 51)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(101, 18)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = true
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = true
        Me.RadioButton1.Checked = true
        Me.RadioButton1.Font = New System.Drawing.Font("Roboto", 9!)
        Me.RadioButton1.ForeColor = System.Drawing.Color.White
        Me.RadioButton1.Location = New System.Drawing.Point(5, 2)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(101, 18)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = true
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.UseVisualStyleBackColor = true
        '
        'L_NumberFiles
        '
        Me.L_NumberFiles.ForeColor = System.Drawing.Color.Gray
        Me.L_NumberFiles.Location = New System.Drawing.Point(6, 38)
        Me.L_NumberFiles.Name = "L_NumberFiles"
        Me.L_NumberFiles.Size = New System.Drawing.Size(402, 14)
        Me.L_NumberFiles.TabIndex = 49
        Me.L_NumberFiles.Text = "*"
        Me.L_NumberFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Title
        '
        Me.L_Title.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.L_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_Title.Font = New System.Drawing.Font("Roboto", 12!, System.Drawing.FontStyle.Bold)
        Me.L_Title.ForeColor = System.Drawing.Color.White
        Me.L_Title.Location = New System.Drawing.Point(18, 11)
        Me.L_Title.Name = "L_Title"
        Me.L_Title.Size = New System.Drawing.Size(433, 32)
        Me.L_Title.TabIndex = 16
        Me.L_Title.Text = "Update*"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.White
        Me.Panel11.Controls.Add(Me.L_Conso_StatutCom)
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.Location = New System.Drawing.Point(5, 60)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(465, 30)
        Me.Panel11.TabIndex = 60
        '
        'L_Conso_StatutCom
        '
        Me.L_Conso_StatutCom.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_StatutCom.Font = New System.Drawing.Font("Roboto", 14!)
        Me.L_Conso_StatutCom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112,Byte),Integer), CType(CType(112,Byte),Integer), CType(CType(112,Byte),Integer))
        Me.L_Conso_StatutCom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Conso_StatutCom.Location = New System.Drawing.Point(43, 0)
        Me.L_Conso_StatutCom.Name = "L_Conso_StatutCom"
        Me.L_Conso_StatutCom.Size = New System.Drawing.Size(418, 30)
        Me.L_Conso_StatutCom.TabIndex = 40
        Me.L_Conso_StatutCom.Text = "Sélection du type de mise à jour"
        Me.L_Conso_StatutCom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel12
        '
        Me.Panel12.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel12.Location = New System.Drawing.Point(18, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(30, 30)
        Me.Panel12.TabIndex = 30
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Transparent
        Me.Panel13.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_b
        Me.Panel13.Location = New System.Drawing.Point(5, 90)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(465, 15)
        Me.Panel13.TabIndex = 59
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(61,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(102,Byte),Integer))
        Me.Panel18.Controls.Add(Me.But_Program)
        Me.Panel18.Controls.Add(Me.Panel7)
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.But_Cancel)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel18.Location = New System.Drawing.Point(5, 713)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(461, 53)
        Me.Panel18.TabIndex = 52
        '
        'But_Program
        '
        Me.But_Program.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.But_Program.BackColor = System.Drawing.Color.FromArgb(CType(CType(112,Byte),Integer), CType(CType(112,Byte),Integer), CType(CType(112,Byte),Integer))
        Me.But_Program.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Program.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Program.FlatAppearance.BorderSize = 0
        Me.But_Program.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(102,Byte),Integer))
        Me.But_Program.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(102,Byte),Integer))
        Me.But_Program.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Program.Font = New System.Drawing.Font("Roboto", 9!)
        Me.But_Program.ForeColor = System.Drawing.Color.White
        Me.But_Program.Image = Global.WindowsApplication1.My.Resources.Resources.p_valid
        Me.But_Program.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Program.Location = New System.Drawing.Point(231, 1)
        Me.But_Program.Name = "But_Program"
        Me.But_Program.Size = New System.Drawing.Size(229, 53)
        Me.But_Program.TabIndex = 46
        Me.But_Program.Text = "Prog*"
        Me.But_Program.UseVisualStyleBackColor = false
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.Location = New System.Drawing.Point(230, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1, 100)
        Me.Panel7.TabIndex = 51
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
        'But_Cancel
        '
        Me.But_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.But_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(112,Byte),Integer), CType(CType(112,Byte),Integer), CType(CType(112,Byte),Integer))
        Me.But_Cancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.But_Cancel.FlatAppearance.BorderSize = 0
        Me.But_Cancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(102,Byte),Integer))
        Me.But_Cancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(102,Byte),Integer))
        Me.But_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Cancel.Font = New System.Drawing.Font("Roboto", 9!)
        Me.But_Cancel.ForeColor = System.Drawing.Color.White
        Me.But_Cancel.Image = Global.WindowsApplication1.My.Resources.Resources.p_deny
        Me.But_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Cancel.Location = New System.Drawing.Point(0, 0)
        Me.But_Cancel.Name = "But_Cancel"
        Me.But_Cancel.Size = New System.Drawing.Size(229, 53)
        Me.But_Cancel.TabIndex = 47
        Me.But_Cancel.Text = "Cancel*"
        Me.But_Cancel.UseVisualStyleBackColor = false
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(5, 766)
        Me.Panel8.TabIndex = 40
        '
        'Form_ROMS_Path
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = true
        Me.BackColor = System.Drawing.Color.Magenta
        Me.ClientSize = New System.Drawing.Size(1022, 766)
        Me.ControlBox = false
        Me.Controls.Add(Me.Panel4)
        Me.Font = New System.Drawing.Font("Roboto", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "Form_ROMS_Path"
        Me.ShowIcon = false
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TransparencyKey = System.Drawing.Color.Magenta
        Me.Panel4.ResumeLayout(false)
        Me.Panel6.ResumeLayout(false)
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        CType(Me.PictureBox17,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        Me.Panel11.ResumeLayout(false)
        Me.Panel18.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents But_Program As System.Windows.Forms.Button
    Friend WithEvents But_SearchWeb As System.Windows.Forms.Button
    Friend WithEvents But_Quit As System.Windows.Forms.Button
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents But_Cancel As System.Windows.Forms.Button
    Friend WithEvents L_NumberFiles As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents L_Conso_StatutCom As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
End Class
