<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_New_Categorie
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_New_Categorie))
        Me.L_Title = New System.Windows.Forms.Label()
        Me.But_Ok = New System.Windows.Forms.Button()
        Me.T_Category = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.But_Quit = New System.Windows.Forms.Button()
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel_Header.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.SuspendLayout()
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
        Me.L_Title.Size = New System.Drawing.Size(217, 32)
        Me.L_Title.TabIndex = 24
        Me.L_Title.Text = "- - -"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'But_Ok
        '
        Me.But_Ok.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Ok.FlatAppearance.BorderSize = 0
        Me.But_Ok.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Ok.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Ok.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Ok.ForeColor = System.Drawing.Color.White
        Me.But_Ok.Image = My.Resources.Resources.p_valid
        Me.But_Ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Ok.Location = New System.Drawing.Point(123, 0)
        Me.But_Ok.Name = "But_Ok"
        Me.But_Ok.Size = New System.Drawing.Size(121, 53)
        Me.But_Ok.TabIndex = 27
        Me.But_Ok.Text = "Ok"
        Me.But_Ok.UseVisualStyleBackColor = False
        '
        'T_Category
        '
        Me.T_Category.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T_Category.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.T_Category.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.T_Category.Location = New System.Drawing.Point(22, 113)
        Me.T_Category.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T_Category.MaxLength = 30
        Me.T_Category.Name = "T_Category"
        Me.T_Category.Size = New System.Drawing.Size(212, 22)
        Me.T_Category.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(50, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 23)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Label1"
        '
        'But_Quit
        '
        Me.But_Quit.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Quit.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        Me.But_Quit.Size = New System.Drawing.Size(122, 53)
        Me.But_Quit.TabIndex = 31
        Me.But_Quit.TabStop = False
        Me.But_Quit.Text = "Annuler"
        Me.But_Quit.UseVisualStyleBackColor = False
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header.Controls.Add(Me.Panel9)
        Me.Panel_Header.Controls.Add(Me.Panel17)
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.T_Category)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(250, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.Panel16)
        Me.Panel9.Controls.Add(Me.Label1)
        Me.Panel9.Location = New System.Drawing.Point(5, 60)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(465, 30)
        Me.Panel9.TabIndex = 56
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
        Me.Panel17.Location = New System.Drawing.Point(5, 91)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(465, 15)
        Me.Panel17.TabIndex = 55
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel18.Controls.Add(Me.Panel1)
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.But_Ok)
        Me.Panel18.Controls.Add(Me.But_Quit)
        Me.Panel18.Location = New System.Drawing.Point(5, 588)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(245, 53)
        Me.Panel18.TabIndex = 52
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(122, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 100)
        Me.Panel1.TabIndex = 51
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.ForeColor = System.Drawing.Color.White
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(245, 1)
        Me.Panel10.TabIndex = 50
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
        'Form_New_Categorie
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(285, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Roboto", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_New_Categorie"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Header.ResumeLayout(False)
        Me.Panel_Header.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents But_Quit As System.Windows.Forms.Button
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents But_Ok As System.Windows.Forms.Button
    Friend WithEvents T_Category As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
End Class
